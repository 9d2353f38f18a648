' Shows a tabbed dialog that edits the settings held in App.Configuration and writes them back
' when OK passes validation. OnLoad creates the FormValidator, registers the configuration text
' boxes with their stored values and rules, and opens the General tab. Menu buttons in tlpMenu and
' tab pages in tbcPanels are paired only by name, so btnX shows tabX and tabX highlights btnX. OK
' checks the fields one at a time in a fixed order and stops at the first failure, showing its
' tab; if all pass, it saves every field and closes the dialog. The password change and the
' verbose logging switch take effect at once, whether the dialog later ends with OK or Cancel.
Imports RenleTro.Logger
Imports RenleTro.Windows.Forms
Imports RenleTro.Utility
Imports RenleTro.CabineTrack.Syritec.Core
Imports MELLELIO.CabineTrack

''' <summary>
''' Frm to configure program options
''' </summary>
Public Class FrmOptions

    Private ReadOnly mRFIDCtrl As LLRPControl = Nothing
    ''' <summary>
    ''' When True, OnLoad disables every tab page, so none of the fields on them can be edited.
    ''' </summary>
    Private ReadOnly mViewOnly As Boolean = False

    Private ReadOnly mOskbOptions As New OnScreenKeyboardButton
    ''' <summary>
    ''' Created in OnLoad. It must exist before LoadControls registers rules and before
    ''' ValidateOptionsInput queries them.
    ''' </summary>
    Private MValidator As FormValidator

    ''' <summary>
    ''' The tab page now shown. UpdateActivePanel compares against it to skip repeat work and to end
    ''' its indirect recursion through UpdateMenuButtons.
    ''' </summary>
    Private mActivePanel As TabPage = Nothing

    ''' <summary>
    ''' Default Constructor
    ''' </summary>
    ''' <param name="ViewOnly">True if this is view only else object starts editable</param>
    ''' <param name="mRFIDCtrl">Reference to the main applications RFIDReader control</param>
    ''' <remarks></remarks>
    Public Sub New(ViewOnly As Boolean, ByRef mRFIDCtrl As LLRPControl)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.mViewOnly = ViewOnly
        ' The parameter is ByRef, but this stores the caller's reference in a read-only field that
        ' can only be set here.
        Me.mRFIDCtrl = mRFIDCtrl
    End Sub

    ''' <summary>
    ''' Control initialization
    ''' </summary>
    Protected Overrides Sub OnLoad(e As EventArgs)

        MyBase.OnLoad(e)
        lblVersion.Text = "Version: " & My.Application.Info.Version.ToString()
        ' Disabling a TabPage also disables every control inside it.
        For Each tab As Control In tbcPanels.TabPages
            tab.Enabled = Not mViewOnly
        Next

        ' Clearing the remembered panel makes the General tab count as a change, so it is selected
        ' and its heading label is set.
        mActivePanel = Nothing
        UpdateMenuButtons(btnGeneral)
        UpdateActivePanel(btnGeneral)

        'validation
        MValidator = New FormValidator
        ' Wired before LoadControls so that focus moves made by the validator switch to the tab
        ' holding the invalid field.
        AddHandler MValidator.MovingFocusToControl, AddressOf MValidator_MovingFocusToControl
        LoadControls()
    End Sub

    ''' <summary>
    ''' Registers the input rules and loads the current configuration into the controls
    ''' </summary>
    Private Sub LoadControls()

        ' Each Add call pairs a control with its stored value and a rule that IsControlValid
        ' checks later. The order here does not set the order of the error messages;
        ' ValidateOptionsInput does.
        MValidator.AddNotBlank(txtCoreEndpointName, App.Configuration.CoreEndPointName)
        MValidator.AddNotBlank(txtPortalName, App.Configuration.Portal_Name)
        ' The pattern allows one to six digits and nothing else. So "0" and "999999" pass, while a
        ' blank box, "-5" or "1234567" fail.
        MValidator.AddCustomRegEx(txtTimeResetCounter, App.Configuration.Time_Reset_Count, "^[0-9]{1,6}$", False)
        MValidator.AddCustomRegEx(txtPortalResetCounter, App.Configuration.Portal_Reset_Count, "^[0-9]{1,6}$", False)
        MValidator.AddCustomRegEx(txtCoreCallDuration, App.Configuration.Core_Call_Duration, "^[0-9]{1,6}$", False)
        ' Whole numbers from 1 to 99999 only.
        MValidator.AddInteger(txtRescanResetTimer, App.Configuration.RescanResetTmr, 1, 99999, False, False)
        ' A stored font size that matches none of the items "Small", "Medium" or "Large" leaves
        ' nothing selected.
        cbFontSize.SelectedItem = App.Configuration.View_Font_Size
        ' Setting Checked to a value different from the current one raises CheckedChanged, so
        ' ChangeLoggingMode switches the loggers during loading.
        cbEnableVerboseLogging.Checked = App.Configuration.VerboseLoggingEnabled

        MValidator.AddDouble(txtAnt1RFIDPower, App.Configuration.Ant1TxPower_dBm, 10, 32, 5, False, False)
        MValidator.AddDouble(txtAnt2RFIDPower, App.Configuration.Ant2TxPower_dBm, 10, 32, 5, False, False)
        MValidator.AddDouble(txtAnt3RFIDPower, App.Configuration.Ant3TxPower_dBm, 10, 32, 5, False, False)
        MValidator.AddDouble(txtAnt4RFIDPower, App.Configuration.Ant4TxPower_dBm, 10, 32, 5, False, False)

        MValidator.AddDouble(txtAnt1RxSensitivity, App.Configuration.Ant1RxSens_dBm, -80, -30, 5, False, False)
        MValidator.AddDouble(txtAnt2RxSensitivity, App.Configuration.Ant2RxSens_dBm, -80, -30, 5, False, False)
        MValidator.AddDouble(txtAnt3RxSensitivity, App.Configuration.Ant3RxSens_dBm, -80, -30, 5, False, False)
        MValidator.AddDouble(txtAnt4RxSensitivity, App.Configuration.Ant4RxSens_dBm, -80, -30, 5, False, False)

        MValidator.AddNotBlank(txtUserId1, App.Configuration.Ant1UserId)
        MValidator.AddNotBlank(txtUserId2, App.Configuration.Ant2UserId)
        MValidator.AddNotBlank(txtUserId3, App.Configuration.Ant3UserId)
        MValidator.AddNotBlank(txtUserId4, App.Configuration.Ant4UserId)

        ' The antenna enable boxes have no rule; they are copied straight to and from the
        ' configuration.
        cbEnableAnt1.Checked = App.Configuration.Ant1Enabled
        cbEnableAnt2.Checked = App.Configuration.Ant2Enabled
        cbEnableAnt3.Checked = App.Configuration.Ant3Enabled
        cbEnableAnt4.Checked = App.Configuration.Ant4Enabled

        ' An IPv4 address, with a port where the reader does not listen on the LLRP port.
        MValidator.AddCustomRegEx(txtReaderIP, App.Configuration.Impinj_Reader_Address, "^((25[0-5]|2[0-4][0-9]|1?[0-9]?[0-9])\.){3}(25[0-5]|2[0-4][0-9]|1?[0-9]?[0-9])(:[0-9]{1,5})?$", False)

    End Sub


    ''' <summary>
    ''' Ok to save changes
    ''' </summary>
    Private Sub btnOK_Click(c As Object, e As EventArgs) Handles btnOK.Click

        ' On failure DialogResult stays unset, so the modal dialog remains open with the bad field
        ' selected. Saving happens before the result is set, and setting it closes the dialog.
        If ValidateOptionsInput() Then
            SaveOption()
            DialogResult = DialogResult.OK
        End If

    End Sub

    ''' <summary>
    ''' Bail out and don't update configuration
    ''' </summary>
    Private Sub btnCancel_Click(c As Object, e As EventArgs) Handles btnCancel.Click
        ' Nothing is written here. A password already changed, or a logging mode already switched,
        ' stays in effect.
        DialogResult = DialogResult.Cancel
    End Sub

#Region "Navigation Buttons"

    ''' <summary>
    ''' One handler for all three menu buttons. Each button's name after "btn" must match a tab
    ''' named "tab" plus the same text.
    ''' </summary>
    Private Sub btnNavigateButtons_Click(c As Object, e As EventArgs) Handles _
         btnGeneral.Click, btnRFIDReader.Click, btnSecurity.Click

        'de-select other option buttons
        Dim b As Button = TryCast(c, Button)

        ' If the sender is not a Button, TryCast yields Nothing, and UpdateMenuButtons only clears
        ' the highlights.
        UpdateMenuButtons(b)

    End Sub

#End Region

    Private Sub btnSetNewPassword_Click(sender As Object, e As EventArgs) Handles btnSetNewPassword.Click

        ' The stored value is the SHA-256 result of the password, so the typed text is hashed the
        ' same way and the two results are compared.
        If RenleTro.Utility.Security.EncryptStringSHA256(txtCurrentPassword.Text) = App.Configuration.InstalledResourceCode Then

            ' Two blank boxes count as matching, so an empty new password is accepted.
            If txtNewPassword1.Text = txtNewPassword2.Text Then
                App.Configuration.InstalledResourceCode = RenleTro.Utility.Security.EncryptStringSHA256(txtNewPassword1.Text)
                ' The configuration is written at once, apart from the OK button, so the new
                ' password holds even if the dialog is cancelled.
                App.Configuration.Write()
                ' The boxes are cleared only on success; after a failed attempt the typed text
                ' stays for correction.
                txtCurrentPassword.Text = Nothing
                txtNewPassword1.Text = Nothing
                txtNewPassword2.Text = Nothing
            Else
                BigMessageBox.Show("New password does not match", "Security", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        Else
            BigMessageBox.Show("Current password is incorrect.", "Security", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Move focus to field with invalid input
    ''' </summary>
    Public Sub MValidator_MovingFocusToControl(Ctrl As Control)

        ' Only a control whose direct parent is a TabPage switches tabs. For a control nested in a
        ' panel inside the tab, TryCast gives Nothing and the view stays where it is.
        UpdateActivePanel(TryCast(Ctrl.Parent, TabPage), Nothing)

    End Sub

    ''' <summary>
    ''' Redisplay the active panel
    ''' </summary>
    ''' <param name="c"></param>
    Private Sub UpdateActivePanel(c As Button)

        If c IsNot Nothing Then
            ' Strips the three-letter "btn" prefix: btnRFIDReader gives tabRFIDReader, which is
            ' then searched for depth-first inside tbcPanels.
            Dim p As TabPage = TryCast(GetControlByName(tbcPanels, "tab" & c.Name.Substring(3)), TabPage)
            UpdateActivePanel(p, c)
        End If

    End Sub

    ''' <summary>
    ''' Updates active panel and controls associated with it.
    ''' </summary>
    '''<param name="p">TabPage to display</param>
    Private Sub UpdateActivePanel(p As TabPage, mButton As Button)
        ' Nothing, or the panel already shown, leaves the tab, the highlight and the heading
        ' untouched.
        If p IsNot Nothing AndAlso Not p.Equals(mActivePanel) Then
            tbcPanels.SelectedTab = p
            ' Recorded before UpdateMenuButtons runs. That call comes back here through
            ' UpdateActivePanel(Button) with the same panel and stops at the check above instead
            ' of looping.
            mActivePanel = p

            ' When the call comes from the validator, no button is passed, so the menu button is
            ' found from the panel name instead, and highlighted as a click would.
            If mButton Is Nothing Then
                mButton = GetControlByName(tlpMenu, GetButtonNameFromPanel(p))
                UpdateMenuButtons(mButton)
            End If

            If mButton IsNot Nothing Then
                ' For example, btnGeneral with the text "General" gives the heading "General
                ' Options".
                lblOptionName.Text = mButton.Text & " Options"
            Else
                lblOptionName.Text = "Unknown"
            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs on every change of the box, including the one made in LoadControls, so logging changes
    ''' at once and not only when OK is pressed.
    ''' </summary>
    Private Sub ChangeLoggingMode(c As Object, e As EventArgs) Handles cbEnableVerboseLogging.CheckedChanged
        If cbEnableVerboseLogging.Checked Then
            ' Image 0 marks verbose (Debug level) logging and image 1 marks normal (Trace level)
            ' logging.
            cbEnableVerboseLogging.ImageIndex = 0
            AppLogger.Add(New FileLogger(LogLevel.Debug))
            AppLogger.Remove(New FileLogger(LogLevel.Trace))
        Else
            cbEnableVerboseLogging.ImageIndex = 1
            AppLogger.Add(New FileLogger(LogLevel.Trace))
            AppLogger.Remove(New FileLogger(LogLevel.Debug))

        End If
    End Sub

    ''' <summary>
    ''' Validates configuration input data
    ''' </summary>
    ''' <returns>True if data valid</returns>
    Private Function ValidateOptionsInput() As Boolean

        ' Checks run in this fixed order and stop at the first invalid field. Only one message
        ' appears per OK click: it selects that field's tab by key name, puts focus in the field
        ' and leads to a False return.
        If Not MValidator.IsControlValid(txtCoreEndpointName) Then
            BigMessageBox.Show("Please enter a valid Host / IP for the Access API Core Endpoint", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabGeneral")
            txtCoreEndpointName.Select()
        ElseIf Not MValidator.IsControlValid(txtTimeResetCounter) Then
            BigMessageBox.Show("The number of time reset attempts must be s number within the range (0 - 999999)", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabGeneral")
            txtTimeResetCounter.Select()
        ElseIf Not MValidator.IsControlValid(txtPortalResetCounter) Then
            BigMessageBox.Show("The number of portal reset attempts mustbe s number within the range (0 - 999999)", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabGeneral")
            txtPortalResetCounter.Select()


        ElseIf Not MValidator.IsControlValid(txtRescanResetTimer) Then
            BigMessageBox.Show("The number of milliseconds required for a rescan must be an integer greater than zero.", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabGeneral")
            txtRescanResetTimer.Select()

        ElseIf Not MValidator.IsControlValid(txtCoreCallDuration) Then
            BigMessageBox.Show(" The duration of core calls must be a numberin the range (0 - 999999)", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabGeneral")
            txtCoreCallDuration.Select()

        ElseIf Not MValidator.IsControlValid(txtPortalName) Then
            BigMessageBox.Show("Please enter a valid name for this portal.", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabGeneral")
            txtPortalName.Select()

        ElseIf Not MValidator.IsControlValid(txtAnt1RFIDPower) Then
            BigMessageBox.Show("The power setting for antenna one must be between 10 and 32.5", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabRFIDReader")
            txtAnt1RFIDPower.Select()

        ElseIf Not MValidator.IsControlValid(txtAnt2RFIDPower) Then
            BigMessageBox.Show("The power setting for antenna two must be between 10 and 32.5", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabRFIDReader")
            txtAnt2RFIDPower.Select()

        ElseIf Not MValidator.IsControlValid(txtAnt3RFIDPower) Then
            BigMessageBox.Show("The power setting for antenna three must be between 10 and 32.5", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabRFIDReader")
            txtAnt3RFIDPower.Select()

        ElseIf Not MValidator.IsControlValid(txtAnt4RFIDPower) Then
            BigMessageBox.Show("The power setting for antenna four must be between 10 and 32.5", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabRFIDReader")
            txtAnt4RFIDPower.Select()

        ElseIf Not MValidator.IsControlValid(txtAnt1RxSensitivity) Then
            BigMessageBox.Show("The RF sensivity for antenna one must be between -80 and -30", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabRFIDReader")
            txtAnt1RxSensitivity.Select()

        ElseIf Not MValidator.IsControlValid(txtAnt2RxSensitivity) Then
            BigMessageBox.Show("The RF sensivity for antenna two must be between -80 and -30", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabRFIDReader")
            txtAnt2RxSensitivity.Select()

        ElseIf Not MValidator.IsControlValid(txtAnt3RxSensitivity) Then
            BigMessageBox.Show("The RF sensivity for antenna three must be between -80 and -30", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabRFIDReader")
            txtAnt3RxSensitivity.Select()

        ElseIf Not MValidator.IsControlValid(txtAnt4RxSensitivity) Then
            BigMessageBox.Show("The RF sensivity for antenna four must be between -80 and -30", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabRFIDReader")
            txtAnt4RxSensitivity.Select()

        ElseIf Not MValidator.IsControlValid(txtReaderIP) Then
            BigMessageBox.Show("The impinj reader will not work unless it has a valid IP Address.", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabRFIDReader")
            txtReaderIP.Select()

        ElseIf Not MValidator.IsControlValid(txtUserId1) Then
            BigMessageBox.Show("The impinj reader will not work unless all 4 user codes are set", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabRFIDReader")
            txtUserId1.Select()

        ElseIf Not MValidator.IsControlValid(txtUserId2) Then
            BigMessageBox.Show("The impinj reader will not work unless all 4 user codes are set", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabRFIDReader")
            txtUserId2.Select()

        ElseIf Not MValidator.IsControlValid(txtUserId3) Then
            BigMessageBox.Show("The impinj reader will not work unless all 4 user codes are set", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabRFIDReader")
            txtUserId3.Select()

        ElseIf Not MValidator.IsControlValid(txtUserId4) Then
            BigMessageBox.Show("The impinj reader will not work unless all 4 user codes are set", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbcPanels.SelectedTab = tbcPanels.TabPages("tabRFIDReader")
            txtUserId4.Select()

        Else
            ' Reached only when every check above has passed.
            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' Save options 
    ''' </summary>
    Private Sub SaveOption()

        ' Assumes ValidateOptionsInput has passed. Otherwise the CInt and CDbl conversions below
        ' would throw on text that is not a number.
        App.Configuration.CoreEndPointName = txtCoreEndpointName.Text
        App.Configuration.Time_Reset_Count = txtTimeResetCounter.Text
        App.Configuration.Portal_Reset_Count = txtPortalResetCounter.Text
        App.Configuration.Core_Call_Duration = txtCoreCallDuration.Text
        ' Validation limits this to 1 to 99999, so CInt cannot overflow here.
        App.Configuration.RescanResetTmr = CInt(txtRescanResetTimer.Text)
        App.Configuration.VerboseLoggingEnabled = cbEnableVerboseLogging.Checked
        App.Configuration.Portal_Name = txtPortalName.Text
        App.Configuration.View_Font_Size = CStr(cbFontSize.SelectedItem)

        App.Configuration.Ant1TxPower_dBm = CDbl(txtAnt1RFIDPower.Text)
        App.Configuration.Ant2TxPower_dBm = CDbl(txtAnt2RFIDPower.Text)
        App.Configuration.Ant3TxPower_dBm = CDbl(txtAnt3RFIDPower.Text)
        App.Configuration.Ant4TxPower_dBm = CDbl(txtAnt4RFIDPower.Text)

        ' The sensitivity is parsed as a Double and then rounded to a whole number by CInt, which
        ' rounds halves to even. So "-45.5" is stored as -46 and "-44.5" as -44.
        App.Configuration.Ant1RxSens_dBm = CInt(CDbl(txtAnt1RxSensitivity.Text))
        App.Configuration.Ant2RxSens_dBm = CInt(CDbl(txtAnt2RxSensitivity.Text))
        App.Configuration.Ant3RxSens_dBm = CInt(CDbl(txtAnt3RxSensitivity.Text))
        App.Configuration.Ant4RxSens_dBm = CInt(CDbl(txtAnt4RxSensitivity.Text))

        App.Configuration.Ant1UserId = txtUserId1.Text
        App.Configuration.Ant2UserId = txtUserId2.Text
        App.Configuration.Ant3UserId = txtUserId3.Text
        App.Configuration.Ant4UserId = txtUserId4.Text

        App.Configuration.Ant1Enabled = cbEnableAnt1.Checked
        App.Configuration.Ant2Enabled = cbEnableAnt2.Checked
        App.Configuration.Ant3Enabled = cbEnableAnt3.Checked
        App.Configuration.Ant4Enabled = cbEnableAnt4.Checked

        App.Configuration.Impinj_Reader_Address = txtReaderIP.Text
        ' A single write persists all the fields above together.
        App.Configuration.Write()

    End Sub

    ''' <summary>
    ''' Finds a button's tab
    ''' </summary>
    ''' <param name="c">control to find</param>
    ''' <param name="name">Name of control</param>
    ''' <returns>The button</returns>
    ''' <remarks>Only works if applied to button on control panel</remarks>
    Private Function GetControlByName(c As TableLayoutPanel, name As String) As Button

        ' The cast to Control makes the call pick the general overload and not this one, which
        ' would otherwise call itself without end. A match that is not a Button, or a Nothing
        ' panel, gives Nothing.
        Return If(c Is Nothing, Nothing, TryCast(GetControlByName(DirectCast(c, Control), name), Button))

    End Function

    ''' <summary>
    ''' Perform depth first search to find a control by its name
    ''' </summary>
    ''' <param name="c">Control to to be searched</param>
    ''' <param name="name">Control's name</param>
    ''' <returns>The control</returns>
    Private Function GetControlByName(c As Control, name As String) As Control

        ' Direct children are checked first, so a match one level down wins over a deeper control
        ' with the same name.
        For Each ctrl As Control In c.Controls
            If ctrl.Name = name Then Return ctrl
        Next
        ' Then each child is searched in turn, and the first match found at any depth is returned.
        For Each ctrl As Control In c.Controls
            Dim child As Control = GetControlByName(ctrl, name)
            If child IsNot Nothing Then
                Return child
            End If
        Next

        ' No control of that name anywhere below c.
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns name of a menu button given a control panel
    ''' </summary>
    ''' <param name="p">Panel</param>
    ''' <returns>The name of the menu button</returns>
    Private Function GetButtonNameFromPanel(p As TabPage) As String

        ' The reverse of the mapping in UpdateActivePanel: tabGeneral gives btnGeneral. A panel
        ' name shorter than three characters makes Substring throw.
        Return "btn" & p.Name.Substring(3)

    End Function

    ''' <summary>
    ''' Selects control panel (tab), if any button is null, then deselects current button
    ''' </summary>
    ''' <param name="c">Button that got the click</param>
    Private Sub UpdateMenuButtons(ByVal c As Button)

        ' The typed loop variable means tlpMenu must hold only Buttons; any other control there
        ' raises an InvalidCastException.
        For Each mTabButton As Button In tlpMenu.Controls
            mTabButton.BackColor = SystemColors.Control
        Next

        If c IsNot Nothing Then
            c.BackColor = Color.LightGreen
            ' Highlighting the button also shows its matching tab, so a click and the load-time
            ' call both keep the button and the panel in step.
            UpdateActivePanel(c)
        End If

    End Sub

End Class
