Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports Mono.Data.Sqlite

' Form1, the settings module and the data file are shared by every form: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts a test behind the program's trial check (Form1_Load ends the program outside its trial
''' window): a fresh program folder under a temporary XDG_CONFIG_HOME, then what Form1_Load does
''' after its check. The forms of a test are default instances of one STA thread.
''' </summary>
Module Harness

    ''' <summary>Runs body with the prepared main form; what it throws fails the test.</summary>
    Public Sub Run(ByVal body As Action(Of Form1))
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim worker As New Thread(Sub()
                                     Try
                                         body(Prepare())
                                     Catch ex As Exception
                                         failure = ExceptionDispatchInfo.Capture(ex)
                                     End Try
                                 End Sub)
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        worker.Join()
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    Private Function Prepare() As Form1
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(Path.GetTempPath(), "rsv123-" & Guid.NewGuid().ToString("N")))
        Dim f As Form1 = RSV123.My.MyProject.Forms.Form1
        Directory.CreateDirectory(ProgramFolder(f))
        CreateSettings()
        f.settingsxml1 = Path.Combine(ProgramFolder(f), "Rooms.xml")
        f.myPath = Path.Combine(ProgramFolder(f), "Data01955.accdb")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data01955.accdb"), f.myPath)
        f.MyConnection = Activator.CreateInstance(GetType(Form1).GetField("MyConnection").FieldType, "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & f.myPath & ";")
        f.MyConnection.Open()
        ReadSettings()
        Return f
    End Function

    Public Function ProgramFolder(ByVal f As Form1) As String
        Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), f.CompanyFolder, f.AppFolder)
    End Function

    ''' <summary>Lets the forms' timers tick for ms milliseconds.</summary>
    Public Sub Pump(ByVal ms As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(ms)
        Do While Date.Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Reads the data file directly, "?" values bound in order.</summary>
    Public Function Query(ByVal f As Form1, ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Using conn As New SqliteConnection("Data Source=" & f.myPath)
            Using cmd As New SqliteCommand(sql, conn)
                For Each v As Object In values
                    cmd.Parameters.Add(New SqliteParameter() With {.Value = v})
                Next
                Dim table As New DataTable()
                Using adapter As New SqliteDataAdapter(cmd)
                    adapter.Fill(table)
                End Using
                Return table
            End Using
        End Using
    End Function

    ''' <summary>Sets one Data/NAME node of the settings file and reads the settings again.</summary>
    Public Sub SetSetting(ByVal f As Form1, ByVal name As String, ByVal value As String)
        Dim doc As New XmlDocument()
        doc.Load(f.settingsxml0)
        doc.SelectSingleNode("Data/" & name).InnerText = value
        doc.Save(f.settingsxml0)
        ReadSettings()
    End Sub

End Module
