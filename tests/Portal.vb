Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program as a user runs it: FrmMain on the test's thread, its settings in a temporary data
''' folder, a reader served on 127.0.0.1 and the Core's orders file beside the program.
''' </summary>
Public NotInheritable Class Portal
    Implements IDisposable

    Public Shared ReadOnly DataHome As String = Path.Combine(Path.GetTempPath(), "scanning-portal-tests-" & Process.GetCurrentProcess().Id)
    Public Const Password As String = "portal-test"

    ''' <summary>
    ''' The dialog watchers still waiting, stopped when the test ends.
    ''' </summary>
    Private Shared ReadOnly Watchers As New List(Of Timer)

    Public ReadOnly Reader As New TcpListener(IPAddress.Loopback, 0)
    Public Form As FrmMain
    Private mConnection As TcpClient
    Private mWriter As StreamWriter

    Shared Sub New()
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", DataHome)
        Environment.SetEnvironmentVariable("MONO_EVENTLOG_TYPE", "local:" & Path.Combine(DataHome, "eventlog"))
    End Sub

    ''' <summary>
    ''' Settings back to their defaults, with the reader at this listener, the password Password, and
    ''' then the test's own changes.
    ''' </summary>
    Public Sub New(Optional configure As Action(Of AppConfig) = Nothing)
        Reader.Start()
        Dim config As AppConfig = App.Configuration
        config.SetDefaults()
        config.Impinj_Reader_Address = "127.0.0.1:" & CType(Reader.LocalEndpoint, IPEndPoint).Port
        config.PrinterIPAddress = "127.0.0.1"
        config.InstalledResourceCode = RenleTro.Utility.Security.EncryptStringSHA256(Password)
        config.Previous_Time_Interval = Date.Now
        If configure IsNot Nothing Then configure(config)
        config.Write()
    End Sub

    Public Shared ReadOnly Property SettingsFile As String
        Get
            Return Path.Combine(GlobalFunctions.GetAppDataFolder(), "ScanningPortal.xml")
        End Get
    End Property

    ''' <summary>
    ''' A value as ScanningPortal.xml holds it.
    ''' </summary>
    Public Shared Function Setting(key As String) As String
        Return XDocument.Load(SettingsFile).Descendants("add").First(Function(e) e.@key = key).@value
    End Function

    ''' <summary>
    ''' How many event log entries have this id.
    ''' </summary>
    Public Shared Function EventLogEntries(id As Integer) As Integer
        Dim folder As String = Path.Combine(DataHome, "eventlog", FrmMain.EVENTLOGGER_LOGNAME)
        If Not Directory.Exists(folder) Then Return 0
        Return Directory.GetFiles(folder, "*.log").Count(Function(f) File.ReadAllText(f).Contains("InstanceID: " & id & vbLf))
    End Function

    ''' <summary>
    ''' Opens the main window and, unless told not to, waits until the reader is connected and Core
    ''' has signed in.
    ''' </summary>
    Public Sub Start(Optional waitForCore As Boolean = True)
        Form = New FrmMain()
        Form.Show()
        If waitForCore Then
            Accept()
            WaitFor(Function() Form.lblCoreStatus.BackColor = Color.LimeGreen, "Core signs in")
        End If
    End Sub

    ''' <summary>
    ''' Takes the connection of the next reader control, and returns it.
    ''' </summary>
    Public Function Accept() As TcpClient
        WaitFor(Function() Reader.Pending(), "a reader control connects")
        mConnection = Reader.AcceptTcpClient()
        mWriter = New StreamWriter(mConnection.GetStream()) With {.AutoFlush = True}
        Return mConnection
    End Function

    Public Sub DropReader()
        mConnection.Close()
    End Sub

    ''' <summary>
    ''' True once the reader control has closed its connection (the newest, where none is named).
    ''' </summary>
    Public Function ReaderClosed(Optional connection As TcpClient = Nothing) As Boolean
        Dim buffer(0) As Byte
        If connection Is Nothing Then connection = mConnection
        Return connection.Client.Poll(1000000, Net.Sockets.SelectMode.SelectRead) AndAlso connection.Client.Receive(buffer) = 0
    End Function

    ''' <summary>
    ''' Tag reports, as "EPC antenna RSSI" lines.
    ''' </summary>
    Public Sub Send(ParamArray lines As String())
        For Each line As String In lines
            mWriter.WriteLine(line)
        Next
    End Sub

    ''' <summary>
    ''' A Tag128 of the README's layout.
    ''' </summary>
    Public Shared Function Tag(type As Integer, seq As Integer) As String
        Return "C5" & type.ToString("X2") & seq.ToString("X8") & New String("0"c, 20)
    End Function

    Public Function Rows() As List(Of DataGridViewRow)
        Return Form.dgvTagItems.Rows.Cast(Of DataGridViewRow)().ToList()
    End Function

    Public Shared Sub WaitFor(condition As Func(Of Boolean), what As String, Optional ms As Integer = 10000)
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do Until condition()
            Assert.True(watch.ElapsedMilliseconds < ms, "Timed out waiting until " & what)
            Pump(20)
        Loop
    End Sub

    ''' <summary>
    ''' Keeps the windows running for a while, to let what would happen happen.
    ''' </summary>
    Public Shared Sub Pump(ms As Integer)
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While watch.ElapsedMilliseconds < ms
    End Sub

    ''' <summary>
    ''' Runs answer on the first visible form of type T that isIt takes, from inside the modal loop
    ''' that shows it. Gives up after 20 s.
    ''' </summary>
    Public Shared Sub WhenShown(Of T As Form)(answer As Action(Of T), Optional isIt As Func(Of T, Boolean) = Nothing)
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Dim timer As New Timer With {.Interval = 100}
        Watchers.Add(timer)
        AddHandler timer.Tick, Sub()
                                   Dim frm As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible AndAlso (isIt Is Nothing OrElse isIt(f)))
                                   If frm IsNot Nothing OrElse watch.ElapsedMilliseconds > 20000 Then timer.Dispose()
                                   If frm IsNot Nothing Then answer(frm)
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' Hands on the text and caption of the next message box, which is then answered OK.
    ''' </summary>
    Public Shared Sub WhenMessageShown(answer As Action(Of String, String))
        WhenShown(Of Form)(Sub(box)
                               Dim text As String = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                               box.DialogResult = DialogResult.OK
                               answer(text, box.Text)
                           End Sub, Function(f) f.GetType().Name = "MessageBoxForm")
    End Sub

    ''' <summary>
    ''' Menu, Options..., the password typed and OK (Cancel where typed is Nothing); answer then
    ''' works the Options dialog. Returns once the dialogs are closed and the rebuilt reader is
    ''' connected (unless told not to wait), with its connection.
    ''' </summary>
    Public Function OpenOptions(answer As Action(Of FrmOptions), Optional typed As String = Password, Optional waitForReader As Boolean = True) As TcpClient
        WhenShown(Of FrmEnterPassword)(Sub(frm)
                                           frm.txtPassword.Text = typed
                                           If typed Is Nothing Then frm.btnCancel.PerformClick() Else frm.btnOK.PerformClick()
                                       End Sub)
        If answer IsNot Nothing Then WhenShown(answer)
        Form.btnMenu.PerformClick()
        Form.mnuOptions.PerformClick()
        Return If(waitForReader, Accept(), Nothing)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Form IsNot Nothing AndAlso Not Form.IsDisposed Then
            Form.Close()
            Form.Dispose()
        End If
        If mConnection IsNot Nothing Then mConnection.Close()
        Reader.Stop()
        Watchers.ForEach(Sub(timer) timer.Dispose())
        Watchers.Clear()
    End Sub
End Class
