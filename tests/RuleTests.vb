Imports System.Net.Sockets
Imports System.Reflection
Imports RenleTro.CabineTrack.Syritec.Core
Imports RenleTro.Logger
Imports RenleTro.Utility

''' <summary>
''' The rules, branches and error paths that the jobs rest on.
''' </summary>
Public Class RuleTests

    <Fact>
    Public Sub ReaderUnreachable_MessageAfterTheStartupTimeAndRedLabel()
        Using portal As New Portal()
            ' With the listener stopped, the port that the constructor wrote into the settings has
            ' nothing behind it, so every connection attempt by the reader control fails.
            portal.Reader.Stop()
            Dim caption As String = Nothing
            ' The watcher is a timer, so it ticks inside the message box's own modal loop and
            ' records the caption from there; arming it before Start means no box can appear
            ' unwatched.
            Portal.WhenMessageShown(Sub(text, shownCaption) caption = shownCaption)
            portal.Start(False)
            ' Start(False) skips Accept, which could never succeed here, and shortening the expiry
            ' timer after Show brings the message well inside WaitFor's 10 s default.
            portal.Form.tmrReaderStartupExpire.Interval = 300
            Portal.WaitFor(Function() caption IsNot Nothing, "the message shows")
            Assert.Equal("[2622]", caption)
            Assert.Equal("Reader: [2650]", portal.Form.lblReaderStatus.Text)
            Assert.Equal(Color.Red, portal.Form.lblReaderStatus.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub CoreRefused_RedLabelEntryTwoAndNoTagsTaken()
        ' The constructor writes this endpoint name into the settings before the form reads them,
        ' so Core is refused while the reader can still connect.
        Using portal As New Portal(Sub(config) config.CoreEndPointName = "netTcp_Nowhere")
            ' The event log lives under DataHome, which every test in this process shares, so the
            ' count is taken before start and the assertion checks a rise of exactly one.
            Dim offline As Integer = Portal.EventLogEntries(2)
            portal.Start(False)
            ' Start(False) does not accept, so the reader connection is taken here and only Core
            ' is failing.
            portal.Accept()
            Portal.WaitFor(Function() portal.Form.lblCoreStatus.Text = "Core: [2650]", "Core is refused")
            Assert.Equal(offline + 1, Portal.EventLogEntries(2))
            ' Tag(1, 1) is "C5" & "01" & "00000001" & twenty zeros, a 32-character EPC, reported
            ' on antenna 1 at -50.
            portal.Send(Portal.Tag(1, 1) & " 1 -50")
            ' No event marks a row that never appears, so the form is pumped for a fixed second
            ' before the check.
            Portal.Pump(1000)
            Assert.Equal(0, portal.Form.dgvTagItems.RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub Scanning_RepeatsBadTagsAndFilteredReadsAddNothing()
        ' Antenna 3 is switched off, so the later read on antenna 3 is expected to add no row.
        Using portal As New Portal(Sub(config) config.Ant3Enabled = False)
            portal.Start()
            ' Counts the file-log lines carrying this error code, and reads the file again on each
            ' call because the log grows during the test.
            Dim badTagErrors As Func(Of Integer) = Function() File.ReadAllLines(FileLogger.LogFile).Count(Function(l) l.Contains(" RuntimeError [4672]: "))
            Dim errors As Integer = badTagErrors()
            ' This has the same layout as Tag(1, 2), but with "C6" in place of the leading "C5".
            Dim badTag As String = "C6" & Portal.Tag(1, 2).Substring(2) & " 1 -50"
            ' Tag 1 is sent twice, then the bad tag, and exactly one error is expected for the bad
            ' tag.
            portal.Send(Portal.Tag(1, 1) & " 1 -50", Portal.Tag(1, 1) & " 1 -50", badTag)
            Portal.WaitFor(Function() badTagErrors() = errors + 1, "the bad tag fails")
            ' This sends the bad tag again, tag 3 on the disabled antenna, tag 4 on antenna 2 at
            ' -75 and tag 5 on antenna 2 at -60, and only tag 5 is expected to make a row.
            portal.Send(badTag, Portal.Tag(1, 3) & " 3 -50", Portal.Tag(1, 4) & " 2 -75", Portal.Tag(1, 5) & " 2 -60")
            Portal.WaitFor(Function() portal.Form.dgvTagItems.RowCount = 2, "the last tag's row")
            ' Cell 0 holds the sequence number with the newest row first, so tag 5 comes before
            ' tag 1, and the duplicate read of tag 1 made no second row.
            Assert.Equal({"5", "1"}, portal.Rows().Select(Function(r) CStr(r.Cells(0).Value)))
            ' The repeated bad tag logged no second error.
            Assert.Equal(errors + 1, badTagErrors())
        End Using
    End Sub

    <Fact>
    Public Sub OptionsValidation_FirstFailingFieldsMessageAndPageAndCancelSavesNothing()
        Using portal As New Portal()
            portal.Start(False)
            Dim messages As New List(Of String)
            ' OpenOptions answers the password dialog with Password and then runs this lambda
            ' inside the Options dialog's modal loop; after Cancel it still waits for the rebuilt
            ' reader to connect.
            portal.OpenOptions(Sub(frm)
                                   ' PerformClick on OK returns only once the message box is
                                   ' closed, so each press first arms a fresh watcher; each
                                   ' watcher disposes of itself after one box.
                                   Dim pressOk As Action = Sub()
                                                               Portal.WhenMessageShown(Sub(text, caption) messages.Add(text))
                                                               frm.btnOK.PerformClick()
                                                           End Sub
                                   ' Starting from another page shows that validation switches to
                                   ' the page of the failing field.
                                   frm.btnRFIDReader.PerformClick()
                                   frm.txtCoreEndpointName.Text = ""
                                   ' A blank portal name is also invalid, but only the Core
                                   ' endpoint's message is expected, because validation stops at
                                   ' the first failing field.
                                   frm.txtPortalName.Text = " "
                                   pressOk()
                                   Assert.Equal("Please enter a valid Host / IP for the Access API Core Endpoint", messages.Last())
                                   Assert.Same(frm.tabGeneral, frm.tbcPanels.SelectedTab)
                                   frm.txtCoreEndpointName.Text = "netTcp_CoreMain"
                                   frm.txtRescanResetTimer.Text = "0"
                                   frm.btnRFIDReader.PerformClick()
                                   pressOk()
                                   Assert.Equal("The number of milliseconds required for a rescan must be an integer greater than zero.", messages.Last())
                                   Assert.Same(frm.tabGeneral, frm.tbcPanels.SelectedTab)
                                   frm.txtRescanResetTimer.Text = "30"
                                   frm.txtPortalName.Text = "Dock 6"
                                   ' 32.6 is just above the upper bound of 32.5, and this field
                                   ' sits on the RFID Reader page.
                                   frm.txtAnt1RFIDPower.Text = "32.6"
                                   pressOk()
                                   Assert.Equal("The power setting for antenna one must be between 10 and 32.5", messages.Last())
                                   Assert.Same(frm.tabRFIDReader, frm.tbcPanels.SelectedTab)
                                   ' Each press gave exactly one message and no extra ones.
                                   Assert.Equal(3, messages.Count)
                                   frm.btnCancel.PerformClick()
                               End Sub)
            ' Cancel after the failed presses of OK leaves both the settings file and the main
            ' window with the default name.
            Assert.Equal("Portal Scan", Portal.Setting("Portal_Name"))
            Assert.Equal("Portal Scan", portal.Form.lblPortalName.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OptionsPassword_WrongShowsAMessageAndCancelReturns()
        Using portal As New Portal()
            portal.Start(False)
            Dim opened As Boolean = False
            ' This watcher stays armed for the whole test and would cancel the Options dialog, so
            ' opened staying False shows that neither attempt got past the password.
            Portal.WhenShown(Of FrmOptions)(Sub(frm)
                                                opened = True
                                                frm.btnCancel.PerformClick()
                                            End Sub)
            Dim caption As String = Nothing
            Portal.WhenMessageShown(Sub(text, shownCaption) caption = shownCaption)
            ' Both rebuild the reader: the control before each is shut down.
            Dim first As TcpClient = portal.Accept()
            ' A wrong password shows a message and no Options dialog, yet the reader is still
            ' rebuilt, so OpenOptions returns the new connection.
            Dim second As TcpClient = portal.OpenOptions(Nothing, "wrong")
            Assert.Equal("[3502]", caption)
            ' ReaderClosed polls for up to one second and is true only when a read returns zero
            ' bytes, meaning the peer has closed.
            Assert.True(portal.ReaderClosed(first))
            ' Typing Nothing presses Cancel in the password dialog, and the reader is rebuilt
            ' again; the connection accepted here becomes the newest one.
            portal.OpenOptions(Nothing, Nothing)
            Assert.False(opened)
            Assert.True(portal.ReaderClosed(second))
        End Using
    End Sub

    <Fact>
    Public Sub CoreCall_WithNoCoreClientAfterAnEndpointChangeDropsTheBatch()
        Using portal As New Portal()
            portal.Start()
            ' A 60 s interval keeps the batch waiting while the options are changed.
            portal.Form.tmrCoreCall.Interval = 60000
            portal.Send(Portal.Tag(1, 1) & " 1 -50")
            Portal.WaitFor(Function() portal.Form.tmrCoreCall.Enabled, "the batch waits for Core")
            ' With the reader gone, no new Core client is made after the old one is torn down.
            portal.OpenOptions(Sub(frm)
                                   frm.txtCoreEndpointName.Text = "netTcp_Spare"
                                   ' The listener is stopped inside the dialog, before OK, so the
                                   ' rebuilt reader cannot connect; for the same reason
                                   ' waitForReader is False, since Accept would time out.
                                   portal.Reader.Stop()
                                   frm.btnOK.PerformClick()
                               End Sub, waitForReader:=False)
            ' The shorter interval makes the pending call run now.
            portal.Form.tmrCoreCall.Interval = 100
            Portal.WaitFor(Function() Not portal.Form.tmrCoreCall.Enabled, "the core call runs")
            ' The batch is read from the form's private field by reflection.
            Dim observations As List(Of Observation) = CType(GetType(FrmMain).GetField("ObservationList", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(portal.Form), List(Of Observation))
            Assert.Empty(observations)
        End Using
    End Sub

    <Fact>
    Public Sub ChangePassword_MismatchOrWrongCurrentKeepsTheOld()
        Using portal As New Portal()
            portal.Start(False)
            Dim messages As New List(Of String)
            portal.OpenOptions(Sub(frm)
                                   ' The current password is right, but the two new ones differ by
                                   ' one letter.
                                   frm.btnSecurity.PerformClick()
                                   frm.txtCurrentPassword.Text = Portal.Password
                                   frm.txtNewPassword1.Text = "new-pass"
                                   frm.txtNewPassword2.Text = "new-pas"
                                   ' Each press shows its own modal box, so a new watcher is armed
                                   ' before each one.
                                   Portal.WhenMessageShown(Sub(text, caption) messages.Add(text))
                                   frm.btnSetNewPassword.PerformClick()
                                   ' The current password is wrong while the new ones now match,
                                   ' so only the current-password check can fail.
                                   frm.txtCurrentPassword.Text = "wrong"
                                   frm.txtNewPassword2.Text = "new-pass"
                                   Portal.WhenMessageShown(Sub(text, caption) messages.Add(text))
                                   frm.btnSetNewPassword.PerformClick()
                                   frm.btnCancel.PerformClick()
                               End Sub)
            Assert.Equal({"New password does not match", "Current password is incorrect."}, messages)
            ' The stored value still matches what the constructor wrote for Password.
            Assert.Equal(Security.EncryptStringSHA256(Portal.Password), Portal.Setting("InstalledResourceCode"))
        End Using
    End Sub

    <Fact>
    Public Sub FontSize_TheStoredNameSetsTheRowFont()
        Using portal As New Portal(Sub(config) config.View_Font_Size = "Small")
            portal.Start()
            portal.Send(Portal.Tag(1, 1) & " 1 -50")
            Portal.WaitFor(Function() portal.Form.dgvTagItems.RowCount = 1, "a row")
            ' The stored name "Small" is expected to give a 14-point font in the row's cell 4.
            Assert.Equal(14, portal.Rows()(0).Cells(4).Style.Font.Size)
        End Using
    End Sub

    <Fact>
    Public Sub DailyCount_KeptAfterLessThanADayDown()
        Using portal As New Portal(Sub(config)
                                       config.Tags_Read_Count = 9
                                       config.Previous_Time_Interval = Date.Now.AddHours(-13)
                                   End Sub)
            ' Thirteen hours is less than a day, so the count of 9 is expected to survive, and the
            ' label is read right after Show, with neither the reader nor Core connected.
            portal.Start(False)
            Assert.Equal("Today: 9", portal.Form.lblDailyTagCount.Text)
        End Using
    End Sub

End Class
