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

    ''' <summary>The texts of the message boxes shown during the test, in order.</summary>
    Public Messages As New List(Of String)
    ''' <summary>How the test answers a message box.</summary>
    Public Answer As DialogResult
    ''' <summary>What the test does with another modal window once it is open.</summary>
    Public OnModal As Action(Of Form)

    ''' <summary>Runs body with the prepared main form; what it throws fails the test.</summary>
    Public Sub Run(ByVal body As Action(Of Form1))
        Dim failure As ExceptionDispatchInfo = Nothing
        Messages.Clear() : Answer = DialogResult.No : OnModal = Nothing
        Dim worker As New Thread(Sub()
                                     Try
                                         Dim watcher As New System.Windows.Forms.Timer() With {.Interval = 200, .Enabled = True}
                                         AddHandler watcher.Tick, AddressOf WatchModals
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

    ' Answers message boxes (recording their text) and hands other modal windows to OnModal.
    Private Sub WatchModals(ByVal sender As Object, ByVal e As EventArgs)
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not open.Modal OrElse Equals(open.Tag, "seen") Then Continue For
            open.Tag = "seen"
            If open.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(open.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(open)))
                open.DialogResult = Answer
            ElseIf OnModal IsNot Nothing Then
                OnModal(open)
            End If
        Next
    End Sub

    Private Function Prepare() As Form1
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(Path.GetTempPath(), "rsv123-" & Guid.NewGuid().ToString("N")))
        Dim f As Form1 = Forms.Form1
        Directory.CreateDirectory(ProgramFolder(f))
        CreateSettings()
        f.settingsxml1 = Path.Combine(ProgramFolder(f), "Rooms.xml")
        f.myPath = Path.Combine(ProgramFolder(f), "Data01955.accdb")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data01955.accdb"), f.myPath)
        f.MyConnection = Activator.CreateInstance(GetType(Form1).GetField("MyConnection").FieldType, "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & f.myPath & ";")
        f.MyConnection.Open()
        ReadSettings()
        ' What Form1_Shown does: the day view shows today.
        f.YearBox1.Text = Date.Now.Year : f.MonthBox1.Text = Date.Now.Month : f.DayBox1.Text = Date.Now.Day
        Return f
    End Function

    Public ReadOnly Property Forms As RSV123.My.MyProject.MyForms
        Get
            Return RSV123.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Adds a room to the room list as Rooms.xml would hold it, and saves the list.</summary>
    Public Sub AddRoom(ByVal f As Form1, ByVal name As String, ByVal key As String)
        Dim item As ListViewItem = f.ListView2.Items.Add(name)
        For Each value As String In {key, "0,0,0", "0", "0", "0", "0", "0"}
            item.SubItems.Add(value)
        Next
        f.RoomsSave()
    End Sub

    ''' <summary>Adds a customer row to the data file.</summary>
    Public Sub AddCustomer(ByVal f As Form1, ByVal key As String, ByVal number As String, ByVal first As String, ByVal last As String, ByVal city As String, ByVal province As String)
        Query(f, "Insert INTO Customers (cTSecs,cNumber,cFirst,cLast,cCity,cProvince,cCardNum,cYear,cMonth,cDay) VALUES (?,?,?,?,?,?,?,?,?,?)", key, number, first, last, city, province, "1111,2222,3333,4444", "2030", "6", "15")
    End Sub

    ''' <summary>Adds a booking row to the data file, from hour h1 of day d1 to hour h2 of day d2.</summary>
    Public Sub AddBooking(ByVal f As Form1, ByVal room As String, ByVal d1 As Date, ByVal h1 As Integer, ByVal d2 As Date, ByVal h2 As Integer, ByVal number As String, ByVal customer As String, ByVal name As String)
        Query(f, "Insert INTO Rooms (sTsecs,eTsecs,RSVSecs,RoomSecs,Customer,Notes,RSVNum,x1,x2,x3,x4,x5) VALUES (?,?,?,?,?,?,?,?,'0','0','0','0')", f.tSecs1980(d1.Year, d1.Month, d1.Day, h1), f.tSecs1980(d2.Year, d2.Month, d2.Day, h2), "V" & number, room, name, "", number, customer)
    End Sub

    Public Function ProgramFolder(ByVal f As Form1) As String
        Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), f.CompanyFolder, f.AppFolder)
    End Function

    ''' <summary>Clicks a control of the main window, which is never shown (PerformClick needs it shown).</summary>
    Public Sub Press(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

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
