Imports System.Reflection
Imports RenleTro.CabineTrack.Syritec.Core
Imports RenleTro.Logger
Imports RenleTro.Utility

''' <summary>
''' One test a job of ../shared/JOBS.md, through FrmMain as the program joins it.
''' </summary>
Public Class JobTests

    <Fact>
    Public Sub Start_LoadsTheSettingsFileShowsCountsAndStartsTheReader()
        ' The lambda changes the configuration the Portal fixture writes before the start; the
        ' portal name and the daily count of 7 set here must then appear on the labels.
        Using portal As New Portal(Sub(config)
                                       config.Portal_Name = "Dock 4"
                                       config.Tags_Read_Count = 7
                                   End Sub)
            ' Only four settings in the file; the program fills in the rest with defaults.
            Dim settings As XDocument = XDocument.Load(Portal.SettingsFile)
            ' e.@key reads each add element's key attribute, and Remove on the query deletes every
            ' element whose key is not one of the four; Save then writes the trimmed document over
            ' the settings file.
            settings.Descendants("add").Where(Function(e) Not {"Impinj_Reader_Address", "Portal_Name", "Tags_Read_Count", "Previous_Time_Interval"}.Contains(e.@key)).Remove()
            settings.Save(Portal.SettingsFile)
            ' As at a start: the one configuration is created and read anew.
            GetType(App).GetField("mConfiguration", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, Nothing)
            ' App.Configuration builds an AppConfig and runs Initialize only while its shared
            ' field is Nothing, so this first read after clearing the field loads the trimmed
            ' file; the reader address survived the trim.
            Assert.StartsWith("127.0.0.1:", App.Configuration.Impinj_Reader_Address)
            ' Event log counts are taken before Start, so each later check compares against the
            ' entries already there rather than a fixed total.
            Dim connectEntries As Integer = Portal.EventLogEntries(0)
            portal.Start()
            Assert.Equal("Dock 4", portal.Form.lblPortalName.Text)
            Assert.Equal("Tags in Field: 0", portal.Form.lblTagCount.Text)
            Assert.Equal("Today: 7", portal.Form.lblDailyTagCount.Text)
            Assert.Equal("Medium", Portal.Setting("View_Font_Size"))
            Assert.True(portal.Form.tmrCountResetCheck.Enabled)
            ' FileLogger.LogFile is named from today's date, so a run that crosses midnight reads
            ' a different file from the one written at the start.
            Assert.Contains("FrmMain.RestoreWindowState", File.ReadAllText(FileLogger.LogFile))
            Assert.True(Portal.EventLogEntries(0) > connectEntries)
        End Using
    End Sub

    <Fact>
    Public Sub ReaderConnection_GreenThenLostThenRebuilt()
        Using portal As New Portal()
            ' Both counts are read before Start so the connect and the later drop can each be
            ' checked for exactly one new entry.
            Dim connected As Integer = Portal.EventLogEntries(3)
            Dim lost As Integer = Portal.EventLogEntries(4)
            portal.Start()
            Assert.Equal("Reader: [4338]", portal.Form.lblReaderStatus.Text)
            Assert.Equal(Color.LimeGreen, portal.Form.lblReaderStatus.BackColor)
            Assert.Equal(connected + 1, Portal.EventLogEntries(3))
            portal.DropReader()
            ' The stub's SetConnected raises ConnectionStatusChanged only when the state differs
            ' from the last one reported, so one drop gives one lost entry.
            Portal.WaitFor(Function() portal.Form.lblReaderStatus.BackColor = Color.Red, "the reader label turns red")
            Assert.Equal(lost + 1, Portal.EventLogEntries(4))
            ' The old control reconnects, and the form then builds a new one.
            portal.Accept()
            portal.Accept()
            ' After its read loop ends, the stub reader control reports Disconnected and sleeps
            ' its 3000 ms retry pause before connecting again, so the label cannot turn green
            ' sooner than that after the drop.
            Portal.WaitFor(Function() portal.Form.lblReaderStatus.BackColor = Color.LimeGreen, "the reader label turns green")
        End Using
    End Sub

    <Fact>
    Public Sub CoreSession_SignsInOnceTheReaderIsIdle()
        Using portal As New Portal()
            Dim online As Integer = Portal.EventLogEntries(1)
            portal.Start()
            ' In the stub, sign-in succeeds when the endpoint's csv file exists beside the test
            ' binaries and the activation key, which is the reader address, is not blank.
            Assert.Equal("Core: [4338]", portal.Form.lblCoreStatus.Text)
            Assert.Equal(online + 1, Portal.EventLogEntries(1))
        End Using
    End Sub

    <Fact>
    Public Sub Scanning_NewTagsAddRowsAndCounts()
        Using portal As New Portal()
            portal.Start()
            ' Each line follows the stub reader's "<EPC hex> <antenna> <RSSI>" form; a line from
            ' an antenna that is not enabled, or with an RSSI below that antenna's receive
            ' sensitivity, is dropped before it reaches the form.
            portal.Send(Portal.Tag(1, 1) & " 1 -50", Portal.Tag(2, 2) & " 2 -50", Portal.Tag(1, 3) & " 3 -50")
            Portal.WaitFor(Function() portal.Form.dgvTagItems.RowCount = 3, "three rows")
            ' Rows are newest first: with the tags sent in this order, column 0 reads 3, 2, 1 and
            ' column 1 reads 1, 2, 1, the reverse of the Tag arguments.
            Assert.Equal({"3", "2", "1"}, portal.Rows().Select(Function(r) CStr(r.Cells(0).Value)))
            Assert.Equal({"1", "2", "1"}, portal.Rows().Select(Function(r) CStr(r.Cells(1).Value)))
            Assert.Equal("Tags in Field: 3", portal.Form.lblTagCount.Text)
            Assert.Equal("Today: 3", portal.Form.lblDailyTagCount.Text)
            ' The daily count is also written to the settings file as it rises, not only shown.
            Assert.Equal("3", Portal.Setting("Tags_Read_Count"))
        End Using
    End Sub

    <Fact>
    Public Sub ReportingToCore_ObservationsCarryUserIdsAndTheAnswerFillsTheRows()
        Using portal As New Portal(Sub(config) config.Ant2UserId = "Dock Door")
            portal.Start()
            ' A one-minute interval keeps the Core call timer from ticking while the two
            ' observations gather and are read.
            portal.Form.tmrCoreCall.Interval = 60000
            portal.Send(Portal.Tag(1, 1) & " 1 -50", Portal.Tag(1, 99) & " 2 -50")
            Dim observations As List(Of Observation) = Nothing
            Portal.WaitFor(Function()
                               ' ObservationList is a non-public instance field, so it is read by
                               ' reflection on each poll until it holds both observations.
                               observations = CType(GetType(FrmMain).GetField("ObservationList", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(portal.Form), List(Of Observation))
                               Return observations.Count = 2
                           End Function, "two observations are prepared")
            ' Antenna 1 keeps the fixture's user id, shown as AUTO; antenna 2 carries the id set
            ' in the configuration above.
            Assert.Equal({"AUTO", "Dock Door"}, observations.Select(Function(o) o.UserId))
            portal.Form.tmrCoreCall.Interval = 200
            ' Row 1 is the first tag sent, since rows are newest first; its sequence number has a
            ' line in the orders file, so the stub fills the material number from that line's
            ' second field.
            Portal.WaitFor(Function() CStr(portal.Rows()(1).Cells(2).Value) = "100001", "Core answers")
            Assert.Equal("Satin Nickel", portal.Rows()(1).Cells(3).Value)
            Assert.Equal("[3312]", portal.Rows()(1).Cells(4).Value)
            ' The second tag's sequence number has no line in the orders file, so the stub answers
            ' with SeqNo only; its MATNR stays Nothing, which CStr turns into an empty string.
            Assert.Equal("", CStr(portal.Rows()(0).Cells(2).Value))
            Assert.True(portal.Form.tmrPortalReset.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub PortalReset_ClearsTheSessionButKeepsTheDailyCount()
        Using portal As New Portal()
            portal.Start()
            ' Short intervals let the Core call, and the reset that follows it, both happen within
            ' the waits below.
            portal.Form.tmrCoreCall.Interval = 200
            portal.Form.tmrPortalReset.Interval = 500
            portal.Send(Portal.Tag(1, 1) & " 1 -50")
            ' tmrPortalReset turning on is the sign that Core has answered; only then is the
            ' clearing of the rows awaited.
            Portal.WaitFor(Function() portal.Form.tmrPortalReset.Enabled, "Core answers")
            Portal.WaitFor(Function() portal.Form.dgvTagItems.RowCount = 0, "the rows clear")
            Assert.Equal("Tags in Field: 0", portal.Form.lblTagCount.Text)
            ' The reset empties the field count, but the daily count of 1 stays.
            Assert.Equal("Today: 1", portal.Form.lblDailyTagCount.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DailyReset_ClearsTheCountAfterADayDownAndTheCheckStampsTheTime()
        Using portal As New Portal(Sub(config)
                                       config.Tags_Read_Count = 9
                                       ' A last stamp 25 hours back means more than a day has
                                       ' passed, so the start must zero the count of 9 both on
                                       ' screen and in the file.
                                       config.Previous_Time_Interval = Date.Now.AddHours(-25)
                                   End Sub)
            portal.Start(False)
            Assert.Equal("Today: 0", portal.Form.lblDailyTagCount.Text)
            Assert.Equal("0", Portal.Setting("Tags_Read_Count"))
            ' before is taken after the start, so only a later tick of the check timer can move
            ' Previous_Time_Interval to it or past it.
            Dim before As Date = Date.Now
            portal.Form.tmrCountResetCheck.Interval = 100
            Portal.WaitFor(Function() App.Configuration.Previous_Time_Interval >= before, "the check runs")
        End Using
    End Sub

    <Fact>
    Public Sub Menu_OffersOptionsAndExit()
        Using portal As New Portal()
            portal.Start(False)
            portal.Form.btnMenu.PerformClick()
            Assert.True(portal.Form.cmsMenu.Visible)
            ' The middle item has empty text and sits between the two commands.
            Assert.Equal({"Options...", "", "Exit App"}, portal.Form.cmsMenu.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text))
            ' Closing the menu keeps it from staying open while the portal is disposed.
            portal.Form.cmsMenu.Close()
        End Using
    End Sub

    <Fact>
    Public Sub OptionsPassword_TheRightOneOpensOptions()
        Using portal As New Portal()
            portal.Start()
            Dim shown As Boolean = False
            ' OpenOptions hands the Options form to this lambda; shown becomes True only if the
            ' lambda ran, which the assertion below proves.
            portal.OpenOptions(Sub(frm)
                                   shown = True
                                   frm.btnCancel.PerformClick()
                               End Sub)
            Assert.True(shown)
        End Using
    End Sub

    <Fact>
    Public Sub OptionsDialog_ShowsPagesAndSettingsAndOkApplies()
        ' The stub Core client reaches an endpoint only when "<endpoint name>.csv" exists beside
        ' the program, so the main endpoint's orders file is copied under the new name; overwrite
        ' is on, so a rerun does not fail on the earlier copy.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "netTcp_CoreMain.csv"), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "netTcp_Spare.csv"), True)
        Using portal As New Portal(Sub(config) config.Portal_Name = "Dock 4")
            portal.Start()
            portal.OpenOptions(Sub(frm)
                                   Assert.Equal("General Options", frm.lblOptionName.Text)
                                   Assert.Equal("Dock 4", frm.txtPortalName.Text)
                                   Assert.Equal("Medium", frm.cbFontSize.SelectedItem)
                                   frm.btnRFIDReader.PerformClick()
                                   Assert.Equal("RFID Reader Options", frm.lblOptionName.Text)
                                   Assert.Same(frm.tabRFIDReader, frm.tbcPanels.SelectedTab)
                                   frm.txtPortalName.Text = "Dock 5"
                                   frm.txtCoreEndpointName.Text = "netTcp_Spare"
                                   ' A call duration of 3 becomes a timer interval of 3000,
                                   ' checked after OK.
                                   frm.txtCoreCallDuration.Text = "3"
                                   frm.cbFontSize.SelectedItem = "Large"
                                   frm.btnOK.PerformClick()
                               End Sub)
            Assert.Equal("Dock 5", portal.Form.lblPortalName.Text)
            Assert.Equal("Dock 5", Portal.Setting("Portal_Name"))
            Assert.Equal(3000, portal.Form.tmrCoreCall.Interval)
            ' The new endpoint brings a new Core session, which enables reads on the new reader.
            Portal.WaitFor(Function() portal.Form.lblCoreStatus.BackColor = Color.LimeGreen, "Core signs in again")
            portal.Send(Portal.Tag(1, 1) & " 1 -50")
            Portal.WaitFor(Function() portal.Form.dgvTagItems.RowCount = 1, "a row")
            ' The Large font size gives row cells a font size of 22.
            Assert.Equal(22, portal.Rows()(0).Cells(0).Style.Font.Size)
        End Using
    End Sub

    <Fact>
    Public Sub ChangePassword_StoresTheNewHashAtOnce()
        Using portal As New Portal()
            portal.Start(False)
            portal.OpenOptions(Sub(frm)
                                   frm.btnSecurity.PerformClick()
                                   frm.txtCurrentPassword.Text = Portal.Password
                                   frm.txtNewPassword1.Text = "new-pass"
                                   frm.txtNewPassword2.Text = "new-pass"
                                   frm.btnSetNewPassword.PerformClick()
                                   ' The new hash is already in the settings file while the dialog
                                   ' is still open.
                                   Assert.Equal(Security.EncryptStringSHA256("new-pass"), Portal.Setting("InstalledResourceCode"))
                                   frm.btnCancel.PerformClick()
                               End Sub)
            ' Cancelling the dialog afterwards leaves the new hash in place.
            Assert.Equal(Security.EncryptStringSHA256("new-pass"), Portal.Setting("InstalledResourceCode"))
        End Using
    End Sub

    <Fact>
    Public Sub VerboseLogging_TakesEffectAtOnce()
        Using portal As New Portal()
            portal.Start(False)
            ' FileLogger writes "time level source: text", so this counts the Verbose lines whose
            ' source is [4190].
            Dim verboseLines As Func(Of Integer) = Function() File.ReadAllLines(FileLogger.LogFile).Count(Function(l) l.Contains(" Verbose [4190]: "))
            Dim before As Integer = verboseLines()
            portal.OpenOptions(Sub(frm)
                                   frm.cbEnableVerboseLogging.Checked = True
                                   frm.btnOK.PerformClick()
                               End Sub)
            ' The stub logger writes a Verbose message only through a logger set to Verbose or
            ' Debug, so exactly one new line is awaited once OK rebuilds the reader with verbose
            ' logging on.
            Portal.WaitFor(Function() verboseLines() = before + 1, "the rebuilt reader's connect is logged")
            portal.OpenOptions(Sub(frm)
                                   frm.cbEnableVerboseLogging.Checked = False
                                   frm.btnCancel.PerformClick()
                               End Sub)
            ' The form gets a second to log anything further; after unchecking verbose logging and
            ' cancelling, the count must not move.
            Portal.Pump(1000)
            Assert.Equal(before + 1, verboseLines())
        End Using
    End Sub

    <Fact>
    Public Sub OnScreenKeyboard_StartsTheMachinesKeyboard()
        Using portal As New Portal()
            portal.Start(False)
            ' Other xvkbd processes may already be running, so the test waits for the count to
            ' rise rather than for one to exist.
            Dim keyboards As Integer = Process.GetProcessesByName("xvkbd").Length
            portal.OpenOptions(Sub(frm)
                                   frm.oskbOptions.PerformClick()
                                   frm.btnCancel.PerformClick()
                               End Sub)
            Portal.WaitFor(Function() Process.GetProcessesByName("xvkbd").Length > keyboards, "the keyboard runs")
            ' Every xvkbd process is killed, including any that ran before the test.
            For Each keyboard As Process In Process.GetProcessesByName("xvkbd")
                keyboard.Kill()
            Next
        End Using
    End Sub

    <Fact>
    Public Sub NoActionWarning_ShowsOnceWhenNoAntennaActs()
        Dim captions As New List(Of String)
        Using portal As New Portal(Sub(config)
                                       config.Ant1UserId = "No Action"
                                       config.Ant2UserId = "No Action"
                                       config.Ant3UserId = "No Action"
                                       config.Ant4UserId = "No Action"
                                   End Sub)
            ' Message box captions are collected; with all four antennas set to No Action, exactly
            ' one is awaited.
            Portal.WhenMessageShown(Sub(text, caption) captions.Add(caption))
            portal.Start(False)
            Portal.WaitFor(Function() captions.Count = 1, "the warning shows")
            Assert.Equal("[3260]", captions(0))
            ' With no acting antenna, the antenna ID reset timer must stay off.
            Assert.False(portal.Form.tmrAntennaIDReset.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub GridScrolling_TheBarAndTheGridFollowEachOther()
        Using portal As New Portal()
            portal.Start()
            portal.Send(Enumerable.Range(1, 12).Select(Function(i) Portal.Tag(1, i) & " 1 -50").ToArray())
            Portal.WaitFor(Function() portal.Form.dgvTagItems.RowCount = 12, "twelve rows")
            Assert.Equal(15, portal.Form.dgvScrollBar.Maximum)
            ' OnScroll is protected, so it is invoked by reflection, standing in for a drag of the
            ' bar's thumb to 4, which must make row 4 the first one shown in the grid.
            GetType(ScrollBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(portal.Form.dgvScrollBar, {New ScrollEventArgs(ScrollEventType.ThumbPosition, 4)})
            Assert.Equal(4, portal.Form.dgvTagItems.FirstDisplayedScrollingRowIndex)
            ' A vertical grid scroll to 2 must carry the bar to value 2.
            GetType(DataGridView).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(portal.Form.dgvTagItems, {New ScrollEventArgs(ScrollEventType.ThumbPosition, 4, 2, ScrollOrientation.VerticalScroll)})
            Assert.Equal(2, portal.Form.dgvScrollBar.Value)
            ' A horizontal scroll's pixel offset leaves the bar where it is.
            GetType(DataGridView).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(portal.Form.dgvTagItems, {New ScrollEventArgs(ScrollEventType.ThumbPosition, 0, 500, ScrollOrientation.HorizontalScroll)})
            Assert.Equal(2, portal.Form.dgvScrollBar.Value)
        End Using
    End Sub

    <Fact>
    Public Sub ExitApp_ShutsDownAndSavesTheWindowState()
        Using portal As New Portal(Sub(config) config.WindowState = FormWindowState.Maximized)
            portal.Start()
            Dim before As Date = Date.Now.AddSeconds(-1)
            portal.Form.mnuExit.PerformClick()
            Assert.True(portal.Form.IsDisposed)
            ' The configuration started the form maximized, yet Normal is what gets saved on exit.
            Assert.Equal("Normal", Portal.Setting("WindowState"))
            Assert.True(App.Configuration.Previous_Time_Interval >= before)
            ' The saved bounds must be a real rectangle, not all zeros.
            Assert.NotEqual("0, 0, 0, 0", Portal.Setting("Bounds"))
            ' ReaderClosed confirms that the exit also shut down the reader connection.
            Assert.True(portal.ReaderClosed())
        End Using
    End Sub

End Class
