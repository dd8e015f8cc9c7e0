' Partial main window class that declares the form's controls and holds app-wide public state:
' settings strings, folder names, title and description texts, OLE DB data objects, a highlight
' color and a download flag. Its constructor and Dispose handle only setup and teardown of the
' form's components.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.Xml


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ReserveHideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CNumberBoxF1 As FocusedTBox.FocusedTexBox
    Friend WithEvents HourButton1 As System.Windows.Forms.Button
    Friend WithEvents HourButton2 As System.Windows.Forms.Button
    Friend WithEvents HoursBoxF1 As FocusedTBox.FocusedTexBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DateBoxF1 As FocusedTBox.FocusedTexBox
    Friend WithEvents DateBoxF2 As FocusedTBox.FocusedTexBox
    Friend WithEvents RSVBoxF1 As FocusedTBox.FocusedTexBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents RSVTSecBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ManageReserveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Form9HBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Form9Box1 As System.Windows.Forms.TextBox
    Friend WithEvents Form9WBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Form9TBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Form9LBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ManageRoomsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2a As System.Windows.Forms.Panel
    Friend WithEvents Panel2b As System.Windows.Forms.Panel
    Friend WithEvents RSVButton1 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CustomerButton1 As System.Windows.Forms.Button


#Region "Settings xml"


    ''' <summary>
    ''' All three settings strings start as Nothing, because no initializer is given.
    ''' </summary>
    Public settingsxml0 As String
    Public settingsxml1 As String
    Public settingsxml2 As String
#End Region


#Region "Folders"

    Public CompanyFolder As String = "Brightfield"
    Public AppFolder As String = "RSV123"
    ''' <summary>
    ''' Unlike the two folder names above it, myPath has no default and stays Nothing until some
    ''' code assigns it.
    ''' </summary>
    Public myPath As String
#End Region

#Region "Texts"

    Public AppTitle As String = "RSV123"
    Public AppVersion As String = "1.0.0b"
    Public AppCopyright As String = "2012 © Brightfield"
    ''' <summary>
    ''' Instance field initializers run in declaration order. AppTitle is therefore already set when
    ''' this line concatenates it. If it were moved below this line, the description would begin
    ''' with an empty title.
    ''' </summary>
    Public AppDescription As String = AppTitle & " is an easy solution to managing and organizing hotel room reservations."
#End Region

#Region "Database"

    ''' <summary>
    ''' The connection starts as Nothing, while DS1 below is created with the form. Any use of
    ''' MyConnection before it is assigned raises a NullReferenceException.
    ''' </summary>
    Public MyConnection As OleDbConnection
    Private MyAdapter1 As OleDbDataAdapter
    Private DS1 As New DataSet() 'einen dataset erstellen um die daten hinzuzufügen

#End Region

#Region "Colors"

    Dim Color1 As Color = Color.HotPink

#End Region

    ''' <summary>
    ''' Starts False on every new Form1 instance.
    ''' </summary>
    Private IsDownloaded As Boolean = False

    ''' <summary>
    ''' The constructor does nothing besides InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the components throws.
        Try
            ' When disposing is False, the call comes from finalization and managed components are
            ' left alone. The null check covers a form with no component container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
