' Runs a scanning portal form that reads tags through an LLRP reader control, shows each newly
' seen tag in a grid and forwards it to a core client service. Reader events are moved to the UI
' thread and filtered through a shared TagManager and a bad-tag list. Accepted tags are queued in
' gblCoreActivities, tmrPrepTagsForCore turns that queue into Observation records in
' ObservationList, and tmrCoreCall sends the batch and writes the response fields back into
' matching grid rows. The core client is created only after the reader reports it is connected and
' Idle, and reading is enabled once the core reports a successful authentication. Several timers
' reset the session view, the daily count and the queues, and the reader and core are torn down
' and rebuilt when settings or the connection change.
Imports System.Globalization
Imports Westwind.Utilities
Imports RenleTro.Logger
Imports RenleTro.CabineTrack.Syritec.Core
Imports MELLELIO.CabineTrack.TagStructure

''' <summary>
''' Reader and core event handlers re-post themselves with BeginInvoke when called off the UI
''' thread, so they change form state on the UI thread, alongside the Tick handlers of the form's
''' timers.
''' </summary>
Public Class FrmMain

    '////////////////////////////////////////////////////////////////////
    '////////////////////////////////////////////////////////////////////
    '//// LLRP feature
    '////////////////////////////////////////////////////////////////////
    '////////////////////////////////////////////////////////////////////
#Region "Member Variables"
    ''' <summary>
    ''' Replaced by each SetUpRFIDReader and set to Nothing by ShutdownRFIDReader. Every caller of
    ''' SetUpRFIDReader in this form runs ShutdownRFIDReader first, or starts from nothing in
    ''' OnLoad, so the old control's handlers are detached before the field is overwritten.
    ''' </summary>
    Protected mRFIDCtrl As LLRPControl
    ''' <summary>
    ''' Written by both reader event handlers; the status handler sets it True whatever state is
    ''' reported.
    ''' </summary>
    Protected mRFIDCtrl_isConnected As Boolean
    ''' <summary>
    ''' Latest state reported by the reader's StatusChange event; Idle together with a live
    ''' connection triggers creation of the core client.
    ''' </summary>
    Protected RFIDCtrlState As LLRPControl.CtrlState

    ''' <summary>
    ''' Set True by SetUpRFIDReader and False when the options menu opens, it decides whether a
    ''' tmrReaderStartupExpire tick shows the reader error message. It is Shared, so every instance
    ''' of the form sees the same value.
    ''' </summary>
    Protected Shared mReaderCanError As Boolean = False
    ''' <summary>
    ''' Lets a disconnect re-arm tmrReaderStartupExpire only once per connected period: it is set on
    ''' connect and cleared by the first disconnect that follows, so repeated disconnect reports do
    ''' not restart the timer.
    ''' </summary>
    Protected ReaderConnectionStatusWasConnected As Boolean

    ''' <summary>
    ''' Each reported tag's hex string goes through AddTag, and only a TagStatus.New result adds a
    ''' row and queues the tag. The portal and daily resets replace this instance with a new one
    ''' built from the same configuration.
    ''' </summary>
    Protected Shared mTagMgr As TagManager

    ''' <summary>
    ''' Session count shown in lblTagCount; the daily total lives in
    ''' App.Configuration.Tags_Read_Count, is written out with App.Configuration.Write and is shown
    ''' again by RestoreWindowState.
    ''' </summary>
    Protected numTagsRead As Integer

    '////////////////////////////////////////////////////////////////////
    '//// List of bad tags
    '////////////////////////////////////////////////////////////////////
    Protected mBadTagList As New List(Of LLRPControl.TagActivity)


#End Region

    '/////////////////////////////////////////////////////////////////
    '/////// Member Definitions
    '/////////////////////////////////////////////////////////////////
#Region "Member Definitions"

    ''' <summary>
    ''' Nothing until the reader reports connected and Idle; RFIDCtrl_StatusChange creates it then,
    ''' tear_Down_Core sets it back to Nothing, and tmrCoreCall skips the send while it is Nothing.
    ''' </summary>
    Private mCoreCtrl As RenleTro.CabineTrack.Syritec.Core.CoreClientControl
    ''' <summary>
    ''' Mirrors the core client's last connection report; while it is False the authentication
    ''' handler appends extra text to the response's ErrMsg.
    ''' </summary>
    Private mCoreCtrlAuthenticated As Boolean
    ''' <summary>
    ''' True after an authentication response without error. RFIDCtrl_TagsObserved ignores whole
    ''' batches while it is False, and SetUpRFIDReader needs it True to enable reading straight
    ''' away.
    ''' </summary>
    Private gblCoreStatus As Boolean
    ''' <summary>
    ''' Queue of newly seen TagActivity objects waiting to become observations:
    ''' RFIDCtrl_TagsObserved adds to it, tmrPrepTagsForCore removes from it, and the portal and
    ''' daily resets clear it.
    ''' </summary>
    Private gblCoreActivities As New ArrayList
    ''' <summary>
    ''' Batch sent by the next tmrCoreCall tick; that tick replaces it with an empty list, and the
    ''' portal reset clears it.
    ''' </summary>
    Private ObservationList As New List(Of RenleTro.CabineTrack.Syritec.Core.Observation)
    ''' <summary>
    ''' Latch for CheckCountReset: once a reset fires it stays True until a tick on which neither
    ''' reset condition holds, so the same reset time cannot clear the counts on two ticks in a row.
    ''' </summary>
    Private mResetTmr As Boolean
    Private lastFinish As String
    ''' <summary>
    ''' Point size for the fonts of newly inserted grid cells, taken from View_Font_Size: Small
    ''' gives 14, Medium 18, Large 22, and anything else 18.
    ''' </summary>
    Private dataFontSize As Single
#End Region

    '/////////////////////////////////////////////////////////////////
    '/////// Constants for Event logging mechanism and member variable
    '/////////////////////////////////////////////////////////////////
    Public Const EVENTLOGGER_SOURCE As String = "Syritec.ScanningPortal"
    Public Const EVENTLOGGER_LOGNAME As String = "Syritec"
#Region "Member Definitions"
    ''' <summary>
    ''' Only its Source is used, passed to the static EventLog.WriteEntry with numeric event IDs: 1
    ''' and 2 for core authentication success and failure, 3 and 4 for reader connect and
    ''' disconnect.
    ''' </summary>
    Public elog As EventLog
#End Region

    ''' <summary>
    ''' Set on every reader disconnect report; the next connect report rebuilds the reader control
    ''' and then clears it.
    ''' </summary>
    Private mReaderWasDisconnected As Boolean


    ''' <summary>
    ''' Order matters here: the file logger is added before anything can log, the base OnLoad runs
    ''' before counters and labels are restored, and the event source is registered before the
    ''' Windows event log logger and elog use it.
    ''' </summary>
    Protected Overrides Sub OnLoad(e As EventArgs)
        ' Verbose configuration gives a Debug-level file logger; otherwise the logger's default
        ' level is used.
        If App.Configuration.VerboseLoggingEnabled Then AppLogger.Add(New FileLogger(LogLevel.Debug)) Else AppLogger.Add(New FileLogger())
        MyBase.OnLoad(e)
        RestoreWindowState()

        ' Initialization Code should be implemented here, such as Control Initialization, OpenConnection, etc.
        If Not EventLog.SourceExists(EVENTLOGGER_SOURCE) Then EventLog.CreateEventSource(EVENTLOGGER_SOURCE, EVENTLOGGER_LOGNAME)
        ' The source is registered only when missing; elog and the event log logger below both
        ' write under EVENTLOGGER_SOURCE.
        elog = New EventLog(EVENTLOGGER_LOGNAME) With {.Source = EVENTLOGGER_SOURCE}
        AppLogger.Add(New WindowsEventLogLogger(LogLevel.Verbose, EVENTLOGGER_SOURCE, "[1966]"))
        Try
            ' If SetUpRFIDReader throws, the catch below also skips creating the TagManager. Its
            ' arguments are in milliseconds: 0, RescanResetTmr (the same value later assigned to
            ' Remove_TimeOut), the scan time, and half the scan time. "/" is floating division, so
            ' RFID_ScanTime_Sec = 5 gives 5000 and 2500.
            SetUpRFIDReader()

            'sets the amount of time that must elapse (in millisecionds) with a tag considered new 
            ' Parameter in milliseconds
            mTagMgr = New TagManager(0, App.Configuration.RescanResetTmr * 1000, App.Configuration.RFID_ScanTime_Sec * 1000, (App.Configuration.RFID_ScanTime_Sec / 2) * 1000)

        Catch ex As Exception
            ' Logged and swallowed; the font size, the antenna check and the timers below still
            ' run.
            AppLogger.LogMsg(LogLevel.RuntimeError, "FrmMain.OnLoad", ex.Message + vbNewLine + ex.ToString)
        End Try

        ' Same mapping as in the options handler; the two must change together.
        Select Case App.Configuration.View_Font_Size
            Case "Small"
                Me.dataFontSize = 14
            Case "Medium"
                Me.dataFontSize = 18
            Case "Large"
                Me.dataFontSize = 22
            Case Else
                Me.dataFontSize = 18
        End Select


        ' Uses And, so all four settings are read; when no antenna maps to a user id, the one-shot
        ' tmrAntennaIDReset shows a notice once the form is up.
        If App.Configuration.Ant1UserId = "No Action" And App.Configuration.Ant2UserId = "No Action" And App.Configuration.Ant3UserId = "No Action" And App.Configuration.Ant4UserId = "No Action" Then

            Me.tmrAntennaIDReset.Enabled = True

        End If

        ' Starts polling for the daily count reset; each tick also stamps Previous_Time_Interval.
        Me.tmrCountResetCheck.Enabled = True
        Tag128Factory.Register()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Shuts down in a fixed order: window state is saved, the core client is torn down, the
    ''' TagManager is dropped and the reader is shut down, each teardown sleeping 2.5 seconds after
    ''' its own wait. Afterwards every process with the name given here whose MainWindowTitle is
    ''' empty is killed.
    ''' </summary>
    Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
        MyBase.OnFormClosing(e)
        SaveWindowState()
        tear_Down_Core()
        mTagMgr = Nothing
        ShutdownRFIDReader()

        Dim ProcsArr() = Process.GetProcessesByName("Syritec.ScanningPortal")
        For Each p As Process In ProcsArr
            If p.MainWindowTitle = "" Then

                p.Kill()

            End If

        Next
    End Sub

    Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
        MyBase.OnFormClosed(e)
        ' Compulsory Shutdown Code should be implemented here, such as CloseConnection, Stop Threads, etc.

    End Sub

    Private Sub btnMenu_Click(sender As Object, e As EventArgs) Handles btnMenu.Click
        ' Opens the menu upward and to the right from the button's top-left corner.
        cmsMenu.Show(btnMenu.PointToScreen(New Point(0, 0)), ToolStripDropDownDirection.AboveRight)
    End Sub

    Private Sub btnStartStopScan_Click(sender As Object, e As EventArgs) Handles btnStartStopScan.Click
        ' The button text holds the scan state: "Start Scan" means stopped, and any other text is
        ' taken as running, so the other branch disables the core timer and reading.
        If btnStartStopScan.Text = "Start Scan" Then
            tmrCoreCall.Enabled = True
            mRFIDCtrl.EnableRead(LLRPControl.CtrlEventId.EnableRead)
            btnStartStopScan.BackColor = Color.SteelBlue
            btnStartStopScan.Text = "[2356]"
        Else
            tmrCoreCall.Enabled = False
            mRFIDCtrl.DisableRead()
            btnStartStopScan.BackColor = Color.LightSteelBlue
            btnStartStopScan.Text = "Start Scan"
        End If
    End Sub

    ''' <summary>
    ''' Requires the password first. CheckPasswordEntry has already rebuilt the reader on a failed
    ''' or cancelled entry, so this handler only returns then. On success it stops and shuts down
    ''' the reader, shows the options dialog, rebuilds the reader and applies only the settings
    ''' whose text changed. An exception at any step is logged and skips the remaining steps.
    ''' </summary>
    Private Sub mnuOptions_Click(sender As Object, e As EventArgs) Handles mnuOptions.Click
        Try
            ' Keeps tmrReaderStartupExpire from showing the reader error while the reader is down
            ' for the dialog; SetUpRFIDReader sets it True again.
            mReaderCanError = False
            ' Holds the stored SHA-256 result that the entered password is compared with.
            Dim encryptedPassword As String = App.Configuration.InstalledResourceCode
            Dim passwordOk As Boolean
            Dim cancelled As Boolean = False
            passwordOk = CheckPasswordEntry(encryptedPassword, cancelled)
            If Not passwordOk Then
                Return
            End If
            mRFIDCtrl.DisableRead()
            btnStartStopScan.Text = "Start Scan"
            btnStartStopScan.BackColor = Color.LightSteelBlue
            ShutdownRFIDReader()
            ' Not passwordOk is always False here, since a failed check has already returned.
            Using frm As New FrmOptions(Not passwordOk, mRFIDCtrl)
                ' Snapshots taken before the dialog; each later block compares the text with them
                ' and runs only when the dialog changed that setting.
                Dim oldEndPointName As String = App.Configuration.CoreEndPointName
                Dim oldResetCount As String = App.Configuration.Portal_Reset_Count
                Dim oldCallDuration As String = App.Configuration.Core_Call_Duration
                Dim oldPortalName As String = App.Configuration.Portal_Name
                frm.ShowDialog()
                ' A changed endpoint tears down the core client; with mCoreCtrl Nothing,
                ' RFIDCtrl_StatusChange builds a new one for the new endpoint when the rebuilt
                ' reader reports connected and Idle. The reader is rebuilt in both branches.
                If oldEndPointName <> App.Configuration.CoreEndPointName Then
                    tear_Down_Core()
                    SetUpRFIDReader()
                Else
                    SetUpRFIDReader()
                End If
                Dim resetSeconds As Long
                Dim resetSpan As TimeSpan
                ' ParseExact tries the two formats with the invariant culture and throws
                ' FormatException on any other text, which the outer catch logs, skipping the
                ' steps after it. A parsed span of 90 seconds gives an Interval of 90000;
                ' CInt(resetSeconds) * 1000 overflows above 2147483 seconds. The timer stays
                ' disabled until the next matching core response restarts it.
                If oldResetCount <> App.Configuration.Portal_Reset_Count Then
                    tmrPortalReset.Enabled = False
                    resetSpan = TimeSpan.ParseExact(App.Configuration.Portal_Reset_Count, New String() {"[2378]", "[2394]"}, CultureInfo.InvariantCulture)
                    resetSeconds = CLng(resetSpan.TotalSeconds)
                    tmrPortalReset.Interval = CInt(resetSeconds) * 1000
                End If
                If oldCallDuration <> App.Configuration.Core_Call_Duration Then
                    ' Whole seconds to milliseconds: "5" gives 5000, and non-integer text throws
                    ' FormatException.
                    tmrCoreCall.Interval = Integer.Parse(App.Configuration.Core_Call_Duration) * 1000
                End If
                If oldPortalName <> App.Configuration.Portal_Name Then
                    lblPortalName.Text = App.Configuration.Portal_Name
                    ' Centres the label: CInt rounds half to even, so a 1025-pixel form and a
                    ' 200-pixel label give 512.5 - 100 = 412.5, stored as 412.
                    lblPortalName.Left = CInt(Me.Width / 2 - lblPortalName.Width / 2)
                End If
                Select Case App.Configuration.View_Font_Size
                    Case "Small"
                        Me.dataFontSize = 14
                    Case "Medium"
                        Me.dataFontSize = 18
                    Case "Large"
                        Me.dataFontSize = 22
                    Case Else
                        Me.dataFontSize = 18
                End Select
                ' Applies the antenna settings to the new reader control at once; the connect
                ' handler applies them again on each connection.
                ConfigureAntennas()
                ' Updates the existing TagManager in place instead of constructing a new one, as
                ' the resets do.
                mTagMgr.Remove_TimeOut = App.Configuration.RescanResetTmr * 1000
            End Using
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.RuntimeError, "[2408]", ex)
        End Try
    End Sub

    Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Armed by SetUpRFIDReader and by the first disconnect after a connect, and disabled by the
    ''' connect handler. When it fires with mReaderCanError set, it disables itself and shows the
    ''' error. If the reader is still disconnected the status label turns red, and a connection seen
    ''' since the last disconnect re-arms the timer for one more round.
    ''' </summary>
    Private Sub tmrReaderStartupExpire_Tick(sender As Object, e As EventArgs) Handles tmrReaderStartupExpire.Tick
        If mReaderCanError Then
            tmrReaderStartupExpire.Enabled = False
            AppLogger.LogMsg(LogLevel.Verbose, "[2490]")
            RenleTro.Windows.Forms.BigMessageBox.Show("[2562]", "[2622]", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            If Not mRFIDCtrl.IsConnected Then
                lblReaderStatus.Text = String.Format(lblReaderStatus.Tag.ToString(), "[2650]")
                lblReaderStatus.BackColor = Color.Red
                lblReaderStatus.ForeColor = Color.White
                If ReaderConnectionStatusWasConnected Then
                    tmrReaderStartupExpire.Enabled = True
                    ReaderConnectionStatusWasConnected = False
                    AppLogger.LogMsg(LogLevel.Verbose, "[2678]", ReaderConnectionStatusWasConnected.ToString())
                End If
            End If
        End If
    End Sub

    Private Sub tmrCountResetCheck_Tick(sender As Object, e As EventArgs) Handles tmrCountResetCheck.Tick
        ' Runs the daily reset check on every tick.
        CheckCountReset()
    End Sub

    Private Sub tmrAntennaIDReset_Tick(sender As Object, e As EventArgs) Handles tmrAntennaIDReset.Tick
        ' Disabled before the message box, so the notice is shown once.
        tmrAntennaIDReset.Enabled = False
        RenleTro.Windows.Forms.BigMessageBox.Show("[2942]", "[3260]", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
    End Sub

    ''' <summary>
    ''' Clears the session view and both queues but leaves the daily count. tmrCoreCall restarts
    ''' this timer on each matching core response, and RFIDCtrl_TagsObserved stops it whenever a tag
    ''' passes the bad-tag check. It therefore fires only after a full Interval with no such tag
    ''' since the last response. A fresh TagManager is built with the configured timings.
    ''' </summary>
    Private Sub tmrPortalReset_Tick(sender As Object, e As EventArgs) Handles tmrPortalReset.Tick
        tmrPortalReset.Enabled = False
        numTagsRead = 0
        lblTagCount.Text = String.Format(lblTagCount.Tag.ToString(), numTagsRead)
        lblTagCount.Left = CInt(Me.Width / 2 - lblTagCount.Width / 2)
        dgvTagItems.Rows.Clear()
        gblCoreActivities.Clear()
        ObservationList.Clear()
        ' Maximum is kept at RowCount + 3, so after a clear it is 3.
        dgvScrollBar.Maximum = dgvTagItems.RowCount + 3
        tmrPrepTagsForCore.Enabled = False
        tmrCoreCall.Enabled = False
        mTagMgr = New TagManager(0, App.Configuration.RescanResetTmr * 1000, App.Configuration.RFID_ScanTime_Sec * 1000, (App.Configuration.RFID_ScanTime_Sec / 2) * 1000)
    End Sub

    ''' <summary>
    ''' One-shot: it disables itself and is enabled again by tmrPrepTagsForCore or the Start button.
    ''' A match fills columns 4, 3 and 2 from BDTER, Finish and MATNR. A cell keeps its old value
    ''' when the response value is Nothing, or when BDTER formats to the excluded text.
    ''' </summary>
    Private Sub tmrCoreCall_Tick(sender As Object, e As EventArgs) Handles tmrCoreCall.Tick
        Dim response As lstScanObservationResponse = Nothing
        tmrCoreCall.Enabled = False
        If mCoreCtrl IsNot Nothing AndAlso mCoreCtrl.LogPortalObservation(ObservationList, response) AndAlso response IsNot Nothing Then
            For Each obsResponse As ScanObservationResponse In response.lstScanObsvResp
                For Each row As DataGridViewRow In dgvTagItems.Rows
                    ' The first cell is passed through Replace, LTrim and Replace before being
                    ' compared with SeqNo, in a nested loop over every response entry and every
                    ' grid row.
                    If Replace(LTrim(Replace(CStr(row.Cells(0).Value), "[3300]", "[3306]")), "[3306]", "[3300]") = obsResponse.SeqNo Then
                        If obsResponse.BDTER.ToString("[3312]") <> "[3336]" Then
                            row.Cells(4).Value = obsResponse.BDTER.ToString("[3312]")
                        End If
                        If obsResponse.Finish IsNot Nothing Then
                            row.Cells(3).Value = obsResponse.Finish
                        End If
                        If obsResponse.MATNR IsNot Nothing Then
                            row.Cells(2).Value = obsResponse.MATNR
                        End If
                        lastFinish = obsResponse.Finish
                        ' Disabling and then enabling restarts the interval, so the portal reset
                        ' counts from the latest matching response.
                        tmrPortalReset.Enabled = False
                        tmrPortalReset.Enabled = True
                    End If
                Next
            Next
        End If
        ' Replaced whether or not the call succeeded, or a core client existed, so each batch is
        ' offered to the core service at most once.
        ObservationList = New List(Of Observation)()
    End Sub

    ''' <summary>
    ''' Works on a ToArray snapshot because items are removed from gblCoreActivities inside the
    ''' loop. Each activity becomes one Observation stamped with Now, its antenna's configured user
    ''' id (ports 1 to 4, otherwise "No Action") and RSSI text. Setting tmrCoreCall.Enabled to True
    ''' for each item does not restart a timer that is already running. The timer re-enables itself
    ''' at the end, so it keeps draining the queue until a reset or an exception stops it;
    ''' RFIDCtrl_TagsObserved restarts it for every new tag.
    ''' </summary>
    Private Sub tmrPrepTagsForCore_Tick(sender As Object, e As EventArgs) Handles tmrPrepTagsForCore.Tick
        Try
            tmrPrepTagsForCore.Enabled = False
            For Each activity As LLRPControl.TagActivity In gblCoreActivities.ToArray()
                ' When the conversion yields Nothing, the GetHexStringFull call below throws. The
                ' activity is removed only after its observation is added, so it stays queued and
                ' is retried when the timer next runs.
                Dim tagData As Tag128 = Tag128.TryConvertTagHexToTag128(activity.EPCTag.GetHexStringFull())
                Dim userId As String = ""
                Select Case activity.Antenna
                    Case 1
                        userId = App.Configuration.Ant1UserId
                    Case 2
                        userId = App.Configuration.Ant2UserId
                    Case 3
                        userId = App.Configuration.Ant3UserId
                    Case 4
                        userId = App.Configuration.Ant4UserId
                    Case Else
                        userId = "No Action"
                End Select
                ' The observation carries the converted tag's full hex string, not the raw EPC
                ' string it was built from.
                Dim obs As New Observation(Now, tagData.GetHexStringFull(), "[3360]", activity.Antenna, Observation.ObservationType.Portal, userId, 0, activity.RSSI.ToString())
                ObservationList.Add(obs)
                tmrCoreCall.Enabled = True
                gblCoreActivities.Remove(activity)
                If gblCoreActivities.Count = 0 Then
                    Exit For
                End If
            Next
            tmrPrepTagsForCore.Enabled = True
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.RuntimeError, "[3378]", ex)
        End Try
    End Sub

    Private Sub dgvScrollBar_Scroll(sender As Object, e As ScrollEventArgs) Handles dgvScrollBar.Scroll
        ' FirstDisplayedScrollingRowIndex is -1 when no row is shown, so the scroll bar moves the
        ' grid only when the grid has visible rows.
        If dgvTagItems.FirstDisplayedScrollingRowIndex >= 0 Then
            dgvTagItems.FirstDisplayedScrollingRowIndex = e.NewValue
        End If
    End Sub

    Private Sub dgvTagItems_Scroll(sender As Object, e As ScrollEventArgs) Handles dgvTagItems.Scroll
        ' Only vertical scrolls move the bar; a horizontal NewValue is a pixel offset.
        If e.ScrollOrientation = ScrollOrientation.VerticalScroll Then dgvScrollBar.Value = e.NewValue
    End Sub

    ''' <summary>
    ''' Restores counters and labels rather than window bounds. When at least one full day has
    ''' passed since the stamp in Previous_Time_Interval, the daily count and the grid are cleared.
    ''' For example, 08:00 one day to 07:59 the next gives Days = 0 and no clear here, which leaves
    ''' that case to CheckCountReset. The portal reset interval is parsed again, labels are centred
    ''' and the configuration is written back.
    ''' </summary>
    Protected Sub RestoreWindowState()
        Dim currentTime As DateTime = DateTime.Now
        Dim previousTime As DateTime = App.Configuration.Previous_Time_Interval
        Dim elapsed As TimeSpan = currentTime - previousTime
        If elapsed.Days >= 1 Then
            numTagsRead = 0
            App.Configuration.Tags_Read_Count = 0
            dgvTagItems.Rows.Clear()
            dgvScrollBar.Maximum = dgvTagItems.RowCount + 3
        End If
        tmrPortalReset.Enabled = False
        ' A text that matches neither format is logged and leaves the designer Interval.
        Try
            ' A parsed span of 90 seconds gives an Interval of 90000 ms.
            Dim resetSeconds As Long = CLng(TimeSpan.ParseExact(App.Configuration.Portal_Reset_Count, New String() {"[2378]", "[2394]"}, CultureInfo.InvariantCulture).TotalSeconds)
            tmrPortalReset.Interval = CInt(resetSeconds) * 1000
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.RuntimeError, "FrmMain.RestoreWindowState", ex)
        End Try
        ' The session count starts at 0 on each run; only the daily count carries over.
        lblTagCount.Text = String.Format(lblTagCount.Tag.ToString(), 0)
        lblTagCount.Left = CInt(Me.Width / 2 - lblTagCount.Width / 2)
        lblDailyTagCount.Text = String.Format(lblDailyTagCount.Tag.ToString(), App.Configuration.Tags_Read_Count)
        lblDailyTagCount.Left = CInt(Me.Width / 2 - lblDailyTagCount.Width / 2)
        lblPortalName.Text = App.Configuration.Portal_Name
        lblPortalName.Left = CInt(Me.Width / 2 - lblPortalName.Width / 2)
        App.Configuration.Write()
    End Sub

    Protected Sub SaveWindowState()
        ' When the window is maximised or minimised, RestoreBounds holds the normal-size
        ' rectangle, so the normal size is what gets stored.
        If WindowState = FormWindowState.Normal Then
            App.Configuration.Bounds = Me.Bounds
        Else
            App.Configuration.Bounds = RestoreBounds
        End If
        App.Configuration.WindowState = WindowState
        ' This stamp feeds the one-day check in RestoreWindowState and is the start of the window
        ' that CheckCountReset examines.
        App.Configuration.Previous_Time_Interval = DateTime.Now
        App.Configuration.Write()
    End Sub

    ''' <summary>
    ''' Compares the SHA-256 result of the entry with the stored value. Returns False on a wrong
    ''' entry, a cancel or an exception, and sets Cancelled only on cancel. Wrong and cancelled
    ''' entries rebuild the reader here (ShutdownRFIDReader, then SetUpRFIDReader), so the caller
    ''' just returns.
    ''' </summary>
    Protected Function CheckPasswordEntry(EncryptedValidPassword As String, Optional ByRef Cancelled As Boolean = False) As Boolean
        Dim isValid As Boolean = False
        Try
            Using frm As New FrmEnterPassword()
                If frm.ShowDialog() = DialogResult.OK Then
                    If RenleTro.Utility.Security.EncryptStringSHA256(frm.Password) = EncryptedValidPassword Then
                        isValid = True
                    Else
                        MessageBox.Show("[3464]", "[3502]", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        ShutdownRFIDReader()
                        SetUpRFIDReader()
                    End If
                Else
                    Cancelled = True
                    ShutdownRFIDReader()
                    SetUpRFIDReader()
                End If
            End Using
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.RuntimeError, "[3522]", ex)
        End Try
        Return isValid
    End Function

    ''' <summary>
    ''' Treats the span from the previous tick (Previous_Time_Interval) to now as a window. When the
    ''' configured Time_Reset_Count falls inside it, the session and daily counts, the grid, the
    ''' activity queue and the TagManager are reset. Both times are formatted with the same pattern
    ''' and compared as text with Time_Reset_Count. Unlike the portal reset, this leaves
    ''' ObservationList alone. Every tick writes the configuration, which stamps the start of the
    ''' next window.
    ''' </summary>
    Private Sub CheckCountReset()
        Dim currentTime As String = DateTime.Now.ToString("[3614]")
        Dim previousTime As String = App.Configuration.Previous_Time_Interval.ToString("[3614]")
        ' First case: the reset time lies between the previous and current formatted times,
        ' inclusive, and the latch is open. The latch matters when two ticks format to the same
        ' text, which would otherwise match the same reset time twice.
        If App.Configuration.Time_Reset_Count >= previousTime And App.Configuration.Time_Reset_Count <= currentTime And Not mResetTmr Then
            numTagsRead = 0
            lblTagCount.Text = String.Format(lblTagCount.Tag.ToString(), numTagsRead)
            lblTagCount.Left = CInt(Me.Width / 2 - lblTagCount.Width / 2)
            lblDailyTagCount.Text = String.Format(lblDailyTagCount.Tag.ToString(), numTagsRead)
            lblDailyTagCount.Left = CInt(Me.Width / 2 - lblDailyTagCount.Width / 2)
            App.Configuration.Tags_Read_Count = 0
            dgvTagItems.Rows.Clear()
            gblCoreActivities.Clear()
            dgvScrollBar.Maximum = dgvTagItems.RowCount + 3
            mTagMgr = New TagManager(0, App.Configuration.RescanResetTmr * 1000, App.Configuration.RFID_ScanTime_Sec * 1000, (App.Configuration.RFID_ScanTime_Sec / 2) * 1000)
            tmrPrepTagsForCore.Enabled = False
            tmrCoreCall.Enabled = False
            mResetTmr = True
        ElseIf App.Configuration.Time_Reset_Count <= previousTime And App.Configuration.Time_Reset_Count <= currentTime And currentTime < previousTime Then
            numTagsRead = 0
            lblTagCount.Text = String.Format(lblTagCount.Tag.ToString(), numTagsRead)
            lblTagCount.Left = CInt(Me.Width / 2 - lblTagCount.Width / 2)
            lblDailyTagCount.Text = String.Format(lblDailyTagCount.Tag.ToString(), numTagsRead)
            lblDailyTagCount.Left = CInt(Me.Width / 2 - lblDailyTagCount.Width / 2)
            App.Configuration.Tags_Read_Count = 0
            dgvTagItems.Rows.Clear()
            gblCoreActivities.Clear()
            dgvScrollBar.Maximum = dgvTagItems.RowCount + 3
            mTagMgr = New TagManager(0, App.Configuration.RescanResetTmr * 1000, App.Configuration.RFID_ScanTime_Sec * 1000, (App.Configuration.RFID_ScanTime_Sec / 2) * 1000)
            tmrPrepTagsForCore.Enabled = False
            tmrCoreCall.Enabled = False
            mResetTmr = True
        Else
            ' Reopens the latch only on a tick that matches neither case.
            mResetTmr = False
        End If
        App.Configuration.Previous_Time_Interval = DateTime.Now
        App.Configuration.Write()
    End Sub

    ''' <summary>
    ''' Builds a new reader control for the configured address. When a control already exists,
    ''' ShutdownRFIDReader must run first, because the field is overwritten without detaching the
    ''' old handlers. Reader mode, search mode and session are mapped from configuration text, with
    ''' AutoSet, Single_Target and Session1 as defaults. Configuration and handlers are set before
    ''' Start. Reading starts at once only when the core is authenticated and the core status label
    ''' matches the given text.
    ''' </summary>
    Private Sub SetUpRFIDReader()
        mRFIDCtrl = New LLRPControl(App.Configuration.Impinj_Reader_Address)
        Dim rfidMode As New LLRPControl.RFIDMode()
        Select Case App.Configuration.RFID_ReaderMode
            Case "[3628]"
                rfidMode.ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.MaxThroughput
            Case "[3658]"
                rfidMode.ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.HybridMode
            Case "[3682]"
                rfidMode.ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.DenseReader_M4
            Case "[3714]"
                rfidMode.ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.DenseReader_M8
            Case "[3746]"
                rfidMode.ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.MaxMiller
            Case "[764]"
                rfidMode.ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.AutoSet
            Case "[3768]"
                rfidMode.ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.AutoSet_Statid
            Case "[3800]"
                rfidMode.ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.AutoSet_Static_Fast
            Case "[3842]"
                rfidMode.ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.AutoSet_Static_DRM
            Case Else
                rfidMode.ReaderMode = LLRPControl.RFIDMode.RFIDModeIdentifier.AutoSet
        End Select
        Select Case App.Configuration.RFID_SearchMode
            Case "[3882]"
                rfidMode.SearchMode = LLRPControl.RFIDMode.RFIDSearchMode.Reader_Selected
            Case "[3916]"
                rfidMode.SearchMode = LLRPControl.RFIDMode.RFIDSearchMode.Single_Target
            Case "[782]"
                rfidMode.SearchMode = LLRPControl.RFIDMode.RFIDSearchMode.Dual_Target
            Case "[3946]"
                rfidMode.SearchMode = LLRPControl.RFIDMode.RFIDSearchMode.Single_Target_With_Suppression
            Case Else
                rfidMode.SearchMode = LLRPControl.RFIDMode.RFIDSearchMode.Single_Target
        End Select
        Select Case App.Configuration.RFID_Session
            Case "[4010]"
                rfidMode.Session = LLRPControl.RFIDMode.RFIDSession.Session0
            Case "[808]"
                rfidMode.Session = LLRPControl.RFIDMode.RFIDSession.Session1
            Case "[4030]"
                rfidMode.Session = LLRPControl.RFIDMode.RFIDSession.Session2
            Case "[4050]"
                rfidMode.Session = LLRPControl.RFIDMode.RFIDSession.Session3
            Case Else
                rfidMode.Session = LLRPControl.RFIDMode.RFIDSession.Session1
        End Select
        mRFIDCtrl.SetRFIDConfig(rfidMode.ReaderMode, rfidMode.Session, rfidMode.SearchMode)
        AddHandler mRFIDCtrl.ConnectionStatusChanged, AddressOf RFIDCtrl_ConnectionStatusChanged
        AddHandler mRFIDCtrl.StatusChange, AddressOf RFIDCtrl_StatusChange
        AddHandler mRFIDCtrl.TagsObserved, AddressOf RFIDCtrl_TagsObserved
        mRFIDCtrl.Start()
        If gblCoreStatus And lblCoreStatus.Text = "[4070]" Then
            mRFIDCtrl.EnableRead(LLRPControl.CtrlEventId.EnableRead)
        End If
        ' Arms the startup expiry check; unless a connect report disables the timer first, its
        ' tick shows the reader error.
        mReaderCanError = True
        tmrReaderStartupExpire.Enabled = True
    End Sub

    ''' <summary>
    ''' Detaches the handlers first, so no new events from the old control reach the form, though
    ''' reports already posted with BeginInvoke still run. It then asks the control to stop within
    ''' 2000 ms, blocks the calling thread for 2.5 s and forces Shutdown if the control is still
    ''' running. An exception before the last assignment leaves the old control in mRFIDCtrl.
    ''' </summary>
    Private Sub ShutdownRFIDReader()
        Try
            If mRFIDCtrl IsNot Nothing Then
                RemoveHandler mRFIDCtrl.ConnectionStatusChanged, AddressOf RFIDCtrl_ConnectionStatusChanged
                RemoveHandler mRFIDCtrl.StatusChange, AddressOf RFIDCtrl_StatusChange
                RemoveHandler mRFIDCtrl.TagsObserved, AddressOf RFIDCtrl_TagsObserved
                mRFIDCtrl.ShutdownWithWait(2000)
                Threading.Thread.Sleep(2500)
                If mRFIDCtrl.IsRunning Then
                    mRFIDCtrl.Shutdown()
                End If
            End If
            mRFIDCtrl = Nothing
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.RuntimeError, "[4106]", ex.Message + vbNewLine + ex.ToString)
        End Try
    End Sub

    Private Sub RFIDCtrl_ConnectionStatusChanged(isConnected As Boolean)
        Try
            If Me.InvokeRequired Then
                ' Re-posts the same call to the UI thread and returns at once; the UI-thread call
                ' does the work.
                Me.BeginInvoke(New LLRPControl.ConnectionStatusChangedDelegate(AddressOf RFIDCtrl_ConnectionStatusChanged), New Object() {isConnected})
            Else
                mRFIDCtrl_isConnected = isConnected
                AppLogger.LogMsg(LogLevel.Verbose, "[4190]", mRFIDCtrl_isConnected.ToString())
                If isConnected Then
                    ' The first connect after a disconnect replaces the control entirely. The flag
                    ' is cleared after SetUpRFIDReader, so a later connect report does not rebuild
                    ' again unless another disconnect comes first.
                    If mReaderWasDisconnected Then
                        ShutdownRFIDReader()
                        SetUpRFIDReader()
                        mReaderWasDisconnected = False
                    End If
                    lblReaderStatus.Text = String.Format(lblReaderStatus.Tag.ToString(), "[4338]")
                    lblReaderStatus.BackColor = Color.LimeGreen
                    lblReaderStatus.ForeColor = Color.Black
                    ' A connection stops the startup expiry timer, so no reader error is shown,
                    ' and the antenna settings are reapplied to the connected control.
                    tmrReaderStartupExpire.Enabled = False
                    ConfigureAntennas()
                    ReaderConnectionStatusWasConnected = True
                    Dim message As String = "[4360]" + App.Configuration.Portal_Name + "[4398]"
                    EventLog.WriteEntry(elog.Source, message, EventLogEntryType.Information, 3)
                Else
                    lblReaderStatus.Text = String.Format(lblReaderStatus.Tag.ToString(), "[2650]")
                    lblReaderStatus.BackColor = Color.Red
                    lblReaderStatus.ForeColor = Color.White
                    mReaderWasDisconnected = True
                    ' Only the first disconnect after a connect re-arms the startup expiry timer.
                    If ReaderConnectionStatusWasConnected Then
                        tmrReaderStartupExpire.Enabled = True
                        ReaderConnectionStatusWasConnected = False
                        AppLogger.LogMsg(LogLevel.Verbose, "[2678]", ReaderConnectionStatusWasConnected.ToString())
                    End If
                    Dim message As String = "[4360]" + App.Configuration.Portal_Name + "[4424]"
                    EventLog.WriteEntry(elog.Source, message, EventLogEntryType.Information, 4)
                End If
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.RuntimeError, "[4452]", ex.Message + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Uses mRFIDCtrl rather than sender for the connection state. While the reader is
    ''' disconnected, it kills every process with the name given here whose MainWindowTitle is
    ''' empty. A connected reader in Idle state with no core client triggers SetUpCore with the
    ''' reader's activation key, so a client is created only when none exists.
    ''' </summary>
    Private Sub RFIDCtrl_StatusChange(sender As LLRPControl, state As LLRPControl.CtrlState)
        Dim isConnected As Boolean
        Dim procsArr As Process()
        Try
            If Me.InvokeRequired Then
                Me.BeginInvoke(New LLRPControl.StatusChangeDelegate(AddressOf RFIDCtrl_StatusChange), New Object() {sender, state})
            Else
                isConnected = mRFIDCtrl.IsConnected
                RFIDCtrlState = state
                If Not isConnected Then
                    procsArr = Process.GetProcessesByName("Syritec.ScanningPortal")
                    For Each proc As Process In procsArr
                        If proc.MainWindowTitle = "" Then
                            proc.Kill()
                        End If
                    Next
                End If
                If isConnected AndAlso RFIDCtrlState = LLRPControl.CtrlState.Idle AndAlso mCoreCtrl Is Nothing Then
                    SetUpCore(mRFIDCtrl.ActivationKey)
                End If
                mRFIDCtrl_isConnected = True
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.RuntimeError, "[4574]", ex.Message + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the reader's antenna list and then sets ports 1 to 4 from configuration: enabled
    ''' flag, transmit power and receive sensitivity in dBm.
    ''' </summary>
    Private Sub ConfigureAntennas()
        mRFIDCtrl.ClearAntennaConfiguration()
        mRFIDCtrl.SetAntennaConfiguration(1, App.Configuration.Ant1Enabled, App.Configuration.Ant1TxPower_dBm, App.Configuration.Ant1RxSens_dBm)
        mRFIDCtrl.SetAntennaConfiguration(2, App.Configuration.Ant2Enabled, App.Configuration.Ant2TxPower_dBm, App.Configuration.Ant2RxSens_dBm)
        mRFIDCtrl.SetAntennaConfiguration(3, App.Configuration.Ant3Enabled, App.Configuration.Ant3TxPower_dBm, App.Configuration.Ant3RxSens_dBm)
        mRFIDCtrl.SetAntennaConfiguration(4, App.Configuration.Ant4Enabled, App.Configuration.Ant4TxPower_dBm, App.Configuration.Ant4RxSens_dBm)
    End Sub

    ''' <summary>
    ''' Whole batches are dropped while gblCoreStatus is False, so tags read before authentication
    ''' are not queued. Each tag is passed to AddTag, checked against the bad-tag list, converted,
    ''' and used to delay pending timers. Only a TagStatus.New result adds a row at the top, queues
    ''' the activity and raises both counts.
    ''' </summary>
    Private Sub RFIDCtrl_TagsObserved(sender As Object, tags As ArrayList)
        Dim activity As LLRPControl.TagActivity = Nothing
        Dim tagData As Tag128
        Dim status As TagManager.TagStatus
        Try
            If Me.InvokeRequired Then
                Me.BeginInvoke(New LLRPControl.TagObservedDelegate(AddressOf RFIDCtrl_TagsObserved), New Object() {sender, tags})
            Else
                If tags.Count > 0 And gblCoreStatus Then
                    For Each activity In tags
                        ' AddTag runs before the bad-tag check, so tags on that list are still
                        ' passed to the TagManager.
                        status = mTagMgr.AddTag(activity.EPCTag.GetHexStringFull())
                        Dim isBadTag As Boolean = False
                        For Each badTag As LLRPControl.TagActivity In mBadTagList
                            If badTag.EPCTag.GetHexStringFull() = activity.EPCTag.GetHexStringFull() Then
                                isBadTag = True
                                Exit For
                            End If
                        Next
                        If isBadTag Then Continue For
                        ' If the conversion yields Nothing, reading SeqId below throws; the catch
                        ' then lists this tag as bad, and the rest of the batch is not processed.
                        tagData = Tag128.TryConvertTagHexToTag128(activity.EPCTag.GetHexStringFull())
                        Dim seqId = tagData.SeqId
                        Dim tagTypeValue = tagData.TagType
                        ' Restarting a running core-call timer delays the send while tags keep
                        ' arriving; a stopped timer stays stopped.
                        If tmrCoreCall.Enabled Then
                            tmrCoreCall.Enabled = False
                            tmrCoreCall.Enabled = True
                        End If
                        ' Any accepted tag stops the portal reset; only a matching core response
                        ' starts it again.
                        If tmrPortalReset.Enabled Then
                            tmrPortalReset.Enabled = False
                        End If
                        If status = TagManager.TagStatus.New Then
                            ' The newest tag goes at the top with SeqId, TagType and an empty
                            ' third value, and all five cells get the configured font size.
                            dgvTagItems.Rows.Insert(0, New Object() {tagData.SeqId, tagData.TagType, ""})
                            dgvTagItems.Rows(0).Cells(0).Style.Font = New Font("Segoe UI", dataFontSize, FontStyle.Regular)
                            dgvTagItems.Rows(0).Cells(1).Style.Font = New Font("Segoe UI", dataFontSize, FontStyle.Regular)
                            dgvTagItems.Rows(0).Cells(2).Style.Font = New Font("Segoe UI", dataFontSize, FontStyle.Regular)
                            dgvTagItems.Rows(0).Cells(3).Style.Font = New Font("Segoe UI", dataFontSize, FontStyle.Regular)
                            dgvTagItems.Rows(0).Cells(4).Style.Font = New Font("Segoe UI", dataFontSize, FontStyle.Regular)
                            dgvScrollBar.Maximum = dgvTagItems.RowCount + 3
                            gblCoreActivities.Add(activity)
                            numTagsRead += 1
                            ' The configuration is written for every new tag, so the stored daily
                            ' count keeps up with each read.
                            App.Configuration.Tags_Read_Count += 1
                            lblTagCount.Text = String.Format(lblTagCount.Tag.ToString(), numTagsRead)
                            lblTagCount.Left = CInt(Me.Width / 2 - lblTagCount.Width / 2)
                            lblDailyTagCount.Text = String.Format(lblDailyTagCount.Tag.ToString(), App.Configuration.Tags_Read_Count)
                            lblDailyTagCount.Left = CInt(Me.Width / 2 - lblDailyTagCount.Width / 2)
                            App.Configuration.Write()
                            ' Disabling and re-enabling restarts the interval, so preparation runs
                            ' one Interval after the latest new tag.
                            tmrPrepTagsForCore.Enabled = False
                            tmrPrepTagsForCore.Enabled = True
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            ' activity holds the tag being processed, or Nothing if the failure came before the
            ' loop assigned one.
            AppLogger.LogMsg(LogLevel.RuntimeError, "[4672]", ex)
            mBadTagList.Add(activity)
        End Try
    End Sub

    ''' <summary>
    ''' Any existing client is shut down with a 500 ms pause before the new one is built; the
    ''' handlers are attached before Start.
    ''' </summary>
    Private Sub SetUpCore(activationKey As String)
        Try
            If mCoreCtrl IsNot Nothing Then
                mCoreCtrl.Shutdown()
                Threading.Thread.Sleep(500)
                mCoreCtrl = Nothing
            End If
            mCoreCtrl = New CoreClientControl(App.Configuration.CoreEndPointName, activationKey)
            AddHandler mCoreCtrl.ConnectionStatusChanged, AddressOf CoreCtrl_ConnectionStatusChanged
            AddHandler mCoreCtrl.AuthenticationChanged, AddressOf CoreCtrl_AuthenticationChanged
            mCoreCtrl.Start()
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.RuntimeError, "[4754]", ex.Message + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Detaches the handlers, waits up to 2000 ms for shutdown, sleeps 2.5 s on the calling thread,
    ''' then calls Shutdown again without checking and shows the core as down. gblCoreStatus is left
    ''' unchanged, so tag batches are still accepted until an authentication report says otherwise.
    ''' </summary>
    Private Sub tear_Down_Core()
        Try
            If mCoreCtrl IsNot Nothing Then
                RemoveHandler mCoreCtrl.ConnectionStatusChanged, AddressOf CoreCtrl_ConnectionStatusChanged
                RemoveHandler mCoreCtrl.AuthenticationChanged, AddressOf CoreCtrl_AuthenticationChanged
                mCoreCtrl.ShutdownWithWait(2000)
                Threading.Thread.Sleep(2500)
                mCoreCtrl.Shutdown()
            End If
            mCoreCtrl = Nothing
            lblCoreStatus.Text = String.Format(lblCoreStatus.Tag.ToString(), "[2650]")
            lblCoreStatus.BackColor = Color.Red
            lblCoreStatus.ForeColor = Color.White
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.RuntimeError, "[4846]", ex.Message + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A Nothing response is replaced by one built with ErrorCode.Unknown. gblCoreStatus follows
    ''' IsError. A success turns the status label green, enables reading on the reader and logs
    ''' event 1. A failure turns the label red and logs event 2 but does not disable reading;
    ''' RFIDCtrl_TagsObserved then drops incoming batches.
    ''' </summary>
    Private Sub CoreCtrl_AuthenticationChanged(sender As Object, response As CoreAuthResponse)
        Try
            If Me.InvokeRequired Then
                Me.BeginInvoke(New CoreClientControl.AuthenticationChangedDelegate(AddressOf CoreCtrl_AuthenticationChanged), New Object() {sender, response})
            Else
                If response Is Nothing Then
                    response = New CoreAuthResponse(ErrorCode.Unknown, "[4926]")
                End If
                AppLogger.LogMsg(LogLevel.Verbose, "[4974]", response.ErrMsg.ToString())
                ' The extra text is appended after the message has been logged, so it appears only
                ' in the response object.
                If Not mCoreCtrlAuthenticated Then
                    response.ErrMsg += "[5116]"
                End If
                gblCoreStatus = Not response.IsError
                If gblCoreStatus Then
                    lblCoreStatus.Text = String.Format(lblCoreStatus.Tag.ToString(), "[4338]")
                    lblCoreStatus.BackColor = Color.LimeGreen
                    lblCoreStatus.ForeColor = Color.Black
                    mRFIDCtrl.EnableRead(LLRPControl.CtrlEventId.EnableRead)
                    Dim message As String = "[5168]" + App.Configuration.Portal_Name + "[4398]"
                    EventLog.WriteEntry(elog.Source, message, EventLogEntryType.Information, 1)
                Else
                    lblCoreStatus.Text = String.Format(lblCoreStatus.Tag.ToString(), "[2650]")
                    lblCoreStatus.BackColor = Color.Red
                    lblCoreStatus.ForeColor = Color.White
                    Dim message As String = "[5168]" + App.Configuration.Portal_Name + "[4424]"
                    EventLog.WriteEntry(elog.Source, message, EventLogEntryType.Information, 2)
                End If
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.RuntimeError, "[5202]", ex.Message + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Only records the connection flag that the authentication handler checks; the status labels
    ''' are left untouched.
    ''' </summary>
    Private Sub CoreCtrl_ConnectionStatusChanged(sender As Object, isConnected As Boolean)
        Try
            If Me.InvokeRequired Then
                Me.BeginInvoke(New CoreClientControl.ConnectionStatusChangedDelegate(AddressOf CoreCtrl_ConnectionStatusChanged), New Object() {sender, isConnected})
            Else
                AppLogger.LogMsg(LogLevel.Verbose, "[5320]", isConnected.ToString())
                mCoreCtrlAuthenticated = isConnected
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.RuntimeError, "[5454]", ex.Message + vbNewLine + ex.ToString)
        End Try
    End Sub

End Class
