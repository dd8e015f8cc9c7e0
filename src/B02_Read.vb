Imports System.IO
Imports System.Xml

''' <summary>
''' The application's settings, kept in Settings.xml beside Rooms.xml. set001 to set016 hold
''' Data/Set01 to Data/Set16; set0a to set0d hold the main window's WinLeft, WinTop, WinWidth and
''' WinHeight.
''' </summary>
Module B02_Read

    Public set001, set002, set003, set004, set005, set006, set007, set008 As String
    Public set009, set010, set011, set012, set013, set014, set015, set016 As String
    Public set0a, set0b, set0c, set0d As String

    ''' <summary>
    ''' Points Form1.settingsxml0 at the settings file and writes the file when it is missing: "0"
    ''' (use the default) for every SetNN, and the main window at 360, 240 with its minimum size.
    ''' </summary>
    Public Sub CreateSettings()
        Form1.settingsxml0 = Path.GetFullPath(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\" + Form1.CompanyFolder + "\" + Form1.AppFolder + "\" + "Settings.xml")
        If File.Exists(Form1.settingsxml0) Then Exit Sub
        Dim xmlDoc As New XmlDocument()
        Dim root As XmlNode = xmlDoc.AppendChild(xmlDoc.CreateElement("Data"))
        For i As Integer = 1 To 16
            root.AppendChild(xmlDoc.CreateElement("Set" & Format(i, "00"))).InnerText = "0"
        Next
        root.AppendChild(xmlDoc.CreateElement("WinLeft")).InnerText = "360"
        root.AppendChild(xmlDoc.CreateElement("WinTop")).InnerText = "240"
        root.AppendChild(xmlDoc.CreateElement("WinWidth")).InnerText = "806"
        root.AppendChild(xmlDoc.CreateElement("WinHeight")).InnerText = "555"
        xmlDoc.Save(Form1.settingsxml0)
    End Sub

    Public Sub ReadSettings()
        Dim xmlDoc As New XmlDocument()
        xmlDoc.Load(Form1.settingsxml0)
        Dim d As XmlNode = xmlDoc.SelectSingleNode("Data")
        set001 = d("Set01").InnerText : set002 = d("Set02").InnerText : set003 = d("Set03").InnerText : set004 = d("Set04").InnerText
        set005 = d("Set05").InnerText : set006 = d("Set06").InnerText : set007 = d("Set07").InnerText : set008 = d("Set08").InnerText
        set009 = d("Set09").InnerText : set010 = d("Set10").InnerText : set011 = d("Set11").InnerText : set012 = d("Set12").InnerText
        set013 = d("Set13").InnerText : set014 = d("Set14").InnerText : set015 = d("Set15").InnerText : set016 = d("Set16").InnerText
        set0a = d("WinLeft").InnerText : set0b = d("WinTop").InnerText : set0c = d("WinWidth").InnerText : set0d = d("WinHeight").InnerText
    End Sub

    ''' <summary>
    ''' The n-th field of s split at sep, counted from 1. Empty fields count, so ",,," has four;
    ''' past the last field it gives "".
    ''' </summary>
    Public Function NthField(ByVal s As String, ByVal sep As String, ByVal n As Integer) As String
        Dim fields() As String = Split(s, sep)
        If n < 1 Or n > fields.Length Then Return ""
        Return fields(n - 1)
    End Function

End Module
