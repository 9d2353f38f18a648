<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOptions))
        Me.tabRFIDReader = New System.Windows.Forms.TabPage()
        Me.cbEnableAnt4 = New System.Windows.Forms.CheckBox()
        Me.cbEnableAnt3 = New System.Windows.Forms.CheckBox()
        Me.cbEnableAnt2 = New System.Windows.Forms.CheckBox()
        Me.cbEnableAnt1 = New System.Windows.Forms.CheckBox()
        Me.txtAnt4RFIDPower = New System.Windows.Forms.TextBox()
        Me.txtAnt3RFIDPower = New System.Windows.Forms.TextBox()
        Me.txtAnt2RFIDPower = New System.Windows.Forms.TextBox()
        Me.txtUserId4 = New System.Windows.Forms.TextBox()
        Me.txtUserId3 = New System.Windows.Forms.TextBox()
        Me.txtUserId2 = New System.Windows.Forms.TextBox()
        Me.lblUserId = New System.Windows.Forms.Label()
        Me.txtUserId1 = New System.Windows.Forms.TextBox()
        Me.txtAnt4RxSensitivity = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblAntenna4 = New System.Windows.Forms.Label()
        Me.lblAnt4RG900PowerUoM = New System.Windows.Forms.Label()
        Me.txtAnt3RxSensitivity = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblAntenna3 = New System.Windows.Forms.Label()
        Me.lblAnt3RG900PowerUoM = New System.Windows.Forms.Label()
        Me.lblAntenna2 = New System.Windows.Forms.Label()
        Me.txtAnt2RxSensitivity = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblSensitivityTitle = New System.Windows.Forms.Label()
        Me.lblAnt2RG900PowerUoM = New System.Windows.Forms.Label()
        Me.lblAntenna1 = New System.Windows.Forms.Label()
        Me.txtAnt1RxSensitivity = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblPowerTitle = New System.Windows.Forms.Label()
        Me.txtAnt1RFIDPower = New System.Windows.Forms.TextBox()
        Me.lblAnt1RG900PowerUoM = New System.Windows.Forms.Label()
        Me.txtReaderIP = New System.Windows.Forms.TextBox()
        Me.lblIPAddress = New System.Windows.Forms.Label()
        Me.tabDatabase = New System.Windows.Forms.TabPage()
        Me.lblSQLConnectionString = New System.Windows.Forms.Label()
        Me.txtSQLConnectionString = New System.Windows.Forms.TextBox()
        Me.btnSQLTest = New System.Windows.Forms.Button()
        Me.tabEmailNotification = New System.Windows.Forms.TabPage()
        Me.chkEnableEmailNotifications = New System.Windows.Forms.CheckBox()
        Me.lblSMTPServerName = New System.Windows.Forms.Label()
        Me.txtSMTPServerName = New System.Windows.Forms.TextBox()
        Me.lblFromAdrs = New System.Windows.Forms.Label()
        Me.txtFromAddress = New System.Windows.Forms.TextBox()
        Me.lblToAddress = New System.Windows.Forms.Label()
        Me.txtToAddress = New System.Windows.Forms.TextBox()
        Me.lblSubject = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.btnSendTestEmail = New System.Windows.Forms.Button()
        Me.tbcPanels = New System.Windows.Forms.TabControl()
        Me.tabGeneral = New System.Windows.Forms.TabPage()
        Me.lblRescanResetTimer = New System.Windows.Forms.Label()
        Me.txtRescanResetTimer = New System.Windows.Forms.TextBox()
        Me.lblPortalName = New System.Windows.Forms.Label()
        Me.txtPortalName = New System.Windows.Forms.TextBox()
        Me.lblCoreCallDuration = New System.Windows.Forms.Label()
        Me.txtCoreCallDuration = New System.Windows.Forms.TextBox()
        Me.lblPortalResetCounter = New System.Windows.Forms.Label()
        Me.txtPortalResetCounter = New System.Windows.Forms.TextBox()
        Me.lblTimeResetCounter = New System.Windows.Forms.Label()
        Me.txtTimeResetCounter = New System.Windows.Forms.TextBox()
        Me.lblHostIPAdrs = New System.Windows.Forms.Label()
        Me.txtCoreEndpointName = New System.Windows.Forms.TextBox()
        Me.tabSecurity = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblCurrentPassword = New System.Windows.Forms.Label()
        Me.btnSetNewPassword = New System.Windows.Forms.Button()
        Me.txtNewPassword2 = New System.Windows.Forms.TextBox()
        Me.lblNewPassword2 = New System.Windows.Forms.Label()
        Me.txtNewPassword1 = New System.Windows.Forms.TextBox()
        Me.lblNewPassword1 = New System.Windows.Forms.Label()
        Me.txtCurrentPassword = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtPassword2Current = New System.Windows.Forms.TextBox()
        Me.txtPassword2New1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPassword2New2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnSetNewPassword2 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbEnableVerboseLogging = New System.Windows.Forms.CheckBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnSecurity = New System.Windows.Forms.Button()
        Me.btnRFIDReader = New System.Windows.Forms.Button()
        Me.btnGeneral = New System.Windows.Forms.Button()
        Me.tlpMenu = New System.Windows.Forms.TableLayoutPanel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblSeparator = New System.Windows.Forms.Label()
        Me.lblOptionName = New System.Windows.Forms.Label()
        Me.oskbOptions = New RenleTro.OnScreenKeyboardButton()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.cbFontSize = New System.Windows.Forms.ComboBox()
        Me.lblDGVFontSize = New System.Windows.Forms.Label()
        Me.tabRFIDReader.SuspendLayout()
        Me.tabDatabase.SuspendLayout()
        Me.tabEmailNotification.SuspendLayout()
        Me.tbcPanels.SuspendLayout()
        Me.tabGeneral.SuspendLayout()
        Me.tabSecurity.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.tlpMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabRFIDReader
        '
        Me.tabRFIDReader.Controls.Add(Me.cbEnableAnt4)
        Me.tabRFIDReader.Controls.Add(Me.cbEnableAnt3)
        Me.tabRFIDReader.Controls.Add(Me.cbEnableAnt2)
        Me.tabRFIDReader.Controls.Add(Me.cbEnableAnt1)
        Me.tabRFIDReader.Controls.Add(Me.txtAnt4RFIDPower)
        Me.tabRFIDReader.Controls.Add(Me.txtAnt3RFIDPower)
        Me.tabRFIDReader.Controls.Add(Me.txtAnt2RFIDPower)
        Me.tabRFIDReader.Controls.Add(Me.txtUserId4)
        Me.tabRFIDReader.Controls.Add(Me.txtUserId3)
        Me.tabRFIDReader.Controls.Add(Me.txtUserId2)
        Me.tabRFIDReader.Controls.Add(Me.lblUserId)
        Me.tabRFIDReader.Controls.Add(Me.txtUserId1)
        Me.tabRFIDReader.Controls.Add(Me.txtAnt4RxSensitivity)
        Me.tabRFIDReader.Controls.Add(Me.Label16)
        Me.tabRFIDReader.Controls.Add(Me.lblAntenna4)
        Me.tabRFIDReader.Controls.Add(Me.lblAnt4RG900PowerUoM)
        Me.tabRFIDReader.Controls.Add(Me.txtAnt3RxSensitivity)
        Me.tabRFIDReader.Controls.Add(Me.Label12)
        Me.tabRFIDReader.Controls.Add(Me.lblAntenna3)
        Me.tabRFIDReader.Controls.Add(Me.lblAnt3RG900PowerUoM)
        Me.tabRFIDReader.Controls.Add(Me.lblAntenna2)
        Me.tabRFIDReader.Controls.Add(Me.txtAnt2RxSensitivity)
        Me.tabRFIDReader.Controls.Add(Me.Label8)
        Me.tabRFIDReader.Controls.Add(Me.lblSensitivityTitle)
        Me.tabRFIDReader.Controls.Add(Me.lblAnt2RG900PowerUoM)
        Me.tabRFIDReader.Controls.Add(Me.lblAntenna1)
        Me.tabRFIDReader.Controls.Add(Me.txtAnt1RxSensitivity)
        Me.tabRFIDReader.Controls.Add(Me.Label6)
        Me.tabRFIDReader.Controls.Add(Me.lblPowerTitle)
        Me.tabRFIDReader.Controls.Add(Me.txtAnt1RFIDPower)
        Me.tabRFIDReader.Controls.Add(Me.lblAnt1RG900PowerUoM)
        Me.tabRFIDReader.Controls.Add(Me.txtReaderIP)
        Me.tabRFIDReader.Controls.Add(Me.lblIPAddress)
        Me.tabRFIDReader.Location = New System.Drawing.Point(4, 5)
        Me.tabRFIDReader.Name = "tabRFIDReader"
        Me.tabRFIDReader.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRFIDReader.Size = New System.Drawing.Size(564, 359)
        Me.tabRFIDReader.TabIndex = 4
        Me.tabRFIDReader.Text = "RFID Reader"
        Me.tabRFIDReader.UseVisualStyleBackColor = True
        '
        'cbEnableAnt4
        '
        Me.cbEnableAnt4.AutoSize = True
        Me.cbEnableAnt4.Location = New System.Drawing.Point(19, 329)
        Me.cbEnableAnt4.Name = "cbEnableAnt4"
        Me.cbEnableAnt4.Size = New System.Drawing.Size(65, 17)
        Me.cbEnableAnt4.TabIndex = 88
        Me.cbEnableAnt4.Text = "Enabled"
        Me.cbEnableAnt4.UseVisualStyleBackColor = True
        '
        'cbEnableAnt3
        '
        Me.cbEnableAnt3.AutoSize = True
        Me.cbEnableAnt3.Location = New System.Drawing.Point(19, 270)
        Me.cbEnableAnt3.Name = "cbEnableAnt3"
        Me.cbEnableAnt3.Size = New System.Drawing.Size(65, 17)
        Me.cbEnableAnt3.TabIndex = 87
        Me.cbEnableAnt3.Text = "Enabled"
        Me.cbEnableAnt3.UseVisualStyleBackColor = True
        '
        'cbEnableAnt2
        '
        Me.cbEnableAnt2.AutoSize = True
        Me.cbEnableAnt2.Location = New System.Drawing.Point(19, 209)
        Me.cbEnableAnt2.Name = "cbEnableAnt2"
        Me.cbEnableAnt2.Size = New System.Drawing.Size(65, 17)
        Me.cbEnableAnt2.TabIndex = 86
        Me.cbEnableAnt2.Text = "Enabled"
        Me.cbEnableAnt2.UseVisualStyleBackColor = True
        '
        'cbEnableAnt1
        '
        Me.cbEnableAnt1.AutoSize = True
        Me.cbEnableAnt1.Location = New System.Drawing.Point(19, 148)
        Me.cbEnableAnt1.Name = "cbEnableAnt1"
        Me.cbEnableAnt1.Size = New System.Drawing.Size(65, 17)
        Me.cbEnableAnt1.TabIndex = 85
        Me.cbEnableAnt1.Text = "Enabled"
        Me.cbEnableAnt1.UseVisualStyleBackColor = True
        '
        'txtAnt4RFIDPower
        '
        Me.txtAnt4RFIDPower.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnt4RFIDPower.Location = New System.Drawing.Point(144, 300)
        Me.txtAnt4RFIDPower.Name = "txtAnt4RFIDPower"
        Me.txtAnt4RFIDPower.Size = New System.Drawing.Size(57, 29)
        Me.txtAnt4RFIDPower.TabIndex = 84
        '
        'txtAnt3RFIDPower
        '
        Me.txtAnt3RFIDPower.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnt3RFIDPower.Location = New System.Drawing.Point(144, 241)
        Me.txtAnt3RFIDPower.Name = "txtAnt3RFIDPower"
        Me.txtAnt3RFIDPower.Size = New System.Drawing.Size(57, 29)
        Me.txtAnt3RFIDPower.TabIndex = 83
        '
        'txtAnt2RFIDPower
        '
        Me.txtAnt2RFIDPower.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnt2RFIDPower.Location = New System.Drawing.Point(144, 180)
        Me.txtAnt2RFIDPower.Name = "txtAnt2RFIDPower"
        Me.txtAnt2RFIDPower.Size = New System.Drawing.Size(57, 29)
        Me.txtAnt2RFIDPower.TabIndex = 82
        '
        'txtUserId4
        '
        Me.txtUserId4.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserId4.Location = New System.Drawing.Point(457, 298)
        Me.txtUserId4.MaxLength = 3
        Me.txtUserId4.Name = "txtUserId4"
        Me.txtUserId4.Size = New System.Drawing.Size(57, 29)
        Me.txtUserId4.TabIndex = 81
        '
        'txtUserId3
        '
        Me.txtUserId3.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserId3.Location = New System.Drawing.Point(457, 241)
        Me.txtUserId3.MaxLength = 3
        Me.txtUserId3.Name = "txtUserId3"
        Me.txtUserId3.Size = New System.Drawing.Size(57, 29)
        Me.txtUserId3.TabIndex = 80
        '
        'txtUserId2
        '
        Me.txtUserId2.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserId2.Location = New System.Drawing.Point(457, 180)
        Me.txtUserId2.MaxLength = 3
        Me.txtUserId2.Name = "txtUserId2"
        Me.txtUserId2.Size = New System.Drawing.Size(57, 29)
        Me.txtUserId2.TabIndex = 79
        '
        'lblUserId
        '
        Me.lblUserId.AutoSize = True
        Me.lblUserId.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserId.Location = New System.Drawing.Point(434, 74)
        Me.lblUserId.Name = "lblUserId"
        Me.lblUserId.Size = New System.Drawing.Size(113, 24)
        Me.lblUserId.TabIndex = 78
        Me.lblUserId.Text = "User Codes"
        '
        'txtUserId1
        '
        Me.txtUserId1.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserId1.Location = New System.Drawing.Point(457, 119)
        Me.txtUserId1.MaxLength = 3
        Me.txtUserId1.Name = "txtUserId1"
        Me.txtUserId1.Size = New System.Drawing.Size(57, 29)
        Me.txtUserId1.TabIndex = 77
        '
        'txtAnt4RxSensitivity
        '
        Me.txtAnt4RxSensitivity.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnt4RxSensitivity.Location = New System.Drawing.Point(304, 298)
        Me.txtAnt4RxSensitivity.Name = "txtAnt4RxSensitivity"
        Me.txtAnt4RxSensitivity.Size = New System.Drawing.Size(57, 29)
        Me.txtAnt4RxSensitivity.TabIndex = 74
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(367, 303)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(49, 24)
        Me.Label16.TabIndex = 76
        Me.Label16.Text = "dBm"
        '
        'lblAntenna4
        '
        Me.lblAntenna4.AutoSize = True
        Me.lblAntenna4.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAntenna4.Location = New System.Drawing.Point(15, 302)
        Me.lblAntenna4.Name = "lblAntenna4"
        Me.lblAntenna4.Size = New System.Drawing.Size(101, 24)
        Me.lblAntenna4.TabIndex = 73
        Me.lblAntenna4.Text = "Antenna 4"
        '
        'lblAnt4RG900PowerUoM
        '
        Me.lblAnt4RG900PowerUoM.AutoSize = True
        Me.lblAnt4RG900PowerUoM.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnt4RG900PowerUoM.Location = New System.Drawing.Point(209, 303)
        Me.lblAnt4RG900PowerUoM.Name = "lblAnt4RG900PowerUoM"
        Me.lblAnt4RG900PowerUoM.Size = New System.Drawing.Size(49, 24)
        Me.lblAnt4RG900PowerUoM.TabIndex = 75
        Me.lblAnt4RG900PowerUoM.Text = "dBm"
        '
        'txtAnt3RxSensitivity
        '
        Me.txtAnt3RxSensitivity.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnt3RxSensitivity.Location = New System.Drawing.Point(304, 241)
        Me.txtAnt3RxSensitivity.Name = "txtAnt3RxSensitivity"
        Me.txtAnt3RxSensitivity.Size = New System.Drawing.Size(57, 29)
        Me.txtAnt3RxSensitivity.TabIndex = 70
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(367, 244)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 24)
        Me.Label12.TabIndex = 72
        Me.Label12.Text = "dBm"
        '
        'lblAntenna3
        '
        Me.lblAntenna3.AutoSize = True
        Me.lblAntenna3.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAntenna3.Location = New System.Drawing.Point(15, 243)
        Me.lblAntenna3.Name = "lblAntenna3"
        Me.lblAntenna3.Size = New System.Drawing.Size(101, 24)
        Me.lblAntenna3.TabIndex = 69
        Me.lblAntenna3.Text = "Antenna 3"
        '
        'lblAnt3RG900PowerUoM
        '
        Me.lblAnt3RG900PowerUoM.AutoSize = True
        Me.lblAnt3RG900PowerUoM.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnt3RG900PowerUoM.Location = New System.Drawing.Point(209, 244)
        Me.lblAnt3RG900PowerUoM.Name = "lblAnt3RG900PowerUoM"
        Me.lblAnt3RG900PowerUoM.Size = New System.Drawing.Size(49, 24)
        Me.lblAnt3RG900PowerUoM.TabIndex = 71
        Me.lblAnt3RG900PowerUoM.Text = "dBm"
        '
        'lblAntenna2
        '
        Me.lblAntenna2.AutoSize = True
        Me.lblAntenna2.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAntenna2.Location = New System.Drawing.Point(15, 182)
        Me.lblAntenna2.Name = "lblAntenna2"
        Me.lblAntenna2.Size = New System.Drawing.Size(101, 24)
        Me.lblAntenna2.TabIndex = 67
        Me.lblAntenna2.Text = "Antenna 2"
        '
        'txtAnt2RxSensitivity
        '
        Me.txtAnt2RxSensitivity.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnt2RxSensitivity.Location = New System.Drawing.Point(304, 180)
        Me.txtAnt2RxSensitivity.Name = "txtAnt2RxSensitivity"
        Me.txtAnt2RxSensitivity.Size = New System.Drawing.Size(57, 29)
        Me.txtAnt2RxSensitivity.TabIndex = 65
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(367, 183)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 24)
        Me.Label8.TabIndex = 68
        Me.Label8.Text = "dBm"
        '
        'lblSensitivityTitle
        '
        Me.lblSensitivityTitle.AutoSize = True
        Me.lblSensitivityTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSensitivityTitle.Location = New System.Drawing.Point(281, 74)
        Me.lblSensitivityTitle.Name = "lblSensitivityTitle"
        Me.lblSensitivityTitle.Size = New System.Drawing.Size(102, 24)
        Me.lblSensitivityTitle.TabIndex = 64
        Me.lblSensitivityTitle.Text = "Sensitivity"
        '
        'lblAnt2RG900PowerUoM
        '
        Me.lblAnt2RG900PowerUoM.AutoSize = True
        Me.lblAnt2RG900PowerUoM.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnt2RG900PowerUoM.Location = New System.Drawing.Point(209, 183)
        Me.lblAnt2RG900PowerUoM.Name = "lblAnt2RG900PowerUoM"
        Me.lblAnt2RG900PowerUoM.Size = New System.Drawing.Size(49, 24)
        Me.lblAnt2RG900PowerUoM.TabIndex = 66
        Me.lblAnt2RG900PowerUoM.Text = "dBm"
        '
        'lblAntenna1
        '
        Me.lblAntenna1.AutoSize = True
        Me.lblAntenna1.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAntenna1.Location = New System.Drawing.Point(15, 121)
        Me.lblAntenna1.Name = "lblAntenna1"
        Me.lblAntenna1.Size = New System.Drawing.Size(101, 24)
        Me.lblAntenna1.TabIndex = 62
        Me.lblAntenna1.Text = "Antenna 1"
        '
        'txtAnt1RxSensitivity
        '
        Me.txtAnt1RxSensitivity.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnt1RxSensitivity.Location = New System.Drawing.Point(304, 119)
        Me.txtAnt1RxSensitivity.Name = "txtAnt1RxSensitivity"
        Me.txtAnt1RxSensitivity.Size = New System.Drawing.Size(57, 29)
        Me.txtAnt1RxSensitivity.TabIndex = 61
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(209, 122)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 24)
        Me.Label6.TabIndex = 63
        Me.Label6.Text = "dBm"
        '
        'lblPowerTitle
        '
        Me.lblPowerTitle.AutoSize = True
        Me.lblPowerTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPowerTitle.Location = New System.Drawing.Point(140, 73)
        Me.lblPowerTitle.Name = "lblPowerTitle"
        Me.lblPowerTitle.Size = New System.Drawing.Size(69, 24)
        Me.lblPowerTitle.TabIndex = 58
        Me.lblPowerTitle.Text = "Power"
        '
        'txtAnt1RFIDPower
        '
        Me.txtAnt1RFIDPower.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnt1RFIDPower.Location = New System.Drawing.Point(144, 119)
        Me.txtAnt1RFIDPower.Name = "txtAnt1RFIDPower"
        Me.txtAnt1RFIDPower.Size = New System.Drawing.Size(57, 29)
        Me.txtAnt1RFIDPower.TabIndex = 59
        '
        'lblAnt1RG900PowerUoM
        '
        Me.lblAnt1RG900PowerUoM.AutoSize = True
        Me.lblAnt1RG900PowerUoM.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnt1RG900PowerUoM.Location = New System.Drawing.Point(367, 122)
        Me.lblAnt1RG900PowerUoM.Name = "lblAnt1RG900PowerUoM"
        Me.lblAnt1RG900PowerUoM.Size = New System.Drawing.Size(49, 24)
        Me.lblAnt1RG900PowerUoM.TabIndex = 60
        Me.lblAnt1RG900PowerUoM.Text = "dBm"
        '
        'txtReaderIP
        '
        Me.txtReaderIP.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReaderIP.Location = New System.Drawing.Point(278, 25)
        Me.txtReaderIP.Name = "txtReaderIP"
        Me.txtReaderIP.Size = New System.Drawing.Size(181, 29)
        Me.txtReaderIP.TabIndex = 30
        '
        'lblIPAddress
        '
        Me.lblIPAddress.AutoSize = True
        Me.lblIPAddress.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIPAddress.Location = New System.Drawing.Point(99, 28)
        Me.lblIPAddress.Name = "lblIPAddress"
        Me.lblIPAddress.Size = New System.Drawing.Size(173, 24)
        Me.lblIPAddress.TabIndex = 29
        Me.lblIPAddress.Text = "Impinj IP Address"
        '
        'tabDatabase
        '
        Me.tabDatabase.Controls.Add(Me.lblSQLConnectionString)
        Me.tabDatabase.Controls.Add(Me.txtSQLConnectionString)
        Me.tabDatabase.Controls.Add(Me.btnSQLTest)
        Me.tabDatabase.Location = New System.Drawing.Point(4, 5)
        Me.tabDatabase.Name = "tabDatabase"
        Me.tabDatabase.Size = New System.Drawing.Size(564, 359)
        Me.tabDatabase.TabIndex = 5
        Me.tabDatabase.Text = "Database"
        Me.tabDatabase.UseVisualStyleBackColor = True
        '
        'lblSQLConnectionString
        '
        Me.lblSQLConnectionString.AutoSize = True
        Me.lblSQLConnectionString.Location = New System.Drawing.Point(12, 28)
        Me.lblSQLConnectionString.Name = "lblSQLConnectionString"
        Me.lblSQLConnectionString.Size = New System.Drawing.Size(191, 13)
        Me.lblSQLConnectionString.TabIndex = 0
        Me.lblSQLConnectionString.Text = "MS SQL Database Connection String:"
        '
        'txtSQLConnectionString
        '
        Me.txtSQLConnectionString.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSQLConnectionString.Location = New System.Drawing.Point(15, 47)
        Me.txtSQLConnectionString.Name = "txtSQLConnectionString"
        Me.txtSQLConnectionString.Size = New System.Drawing.Size(516, 20)
        Me.txtSQLConnectionString.TabIndex = 0
        '
        'btnSQLTest
        '
        Me.btnSQLTest.Location = New System.Drawing.Point(15, 73)
        Me.btnSQLTest.Name = "btnSQLTest"
        Me.btnSQLTest.Size = New System.Drawing.Size(148, 23)
        Me.btnSQLTest.TabIndex = 1
        Me.btnSQLTest.Text = "Test Database Connection"
        Me.btnSQLTest.UseVisualStyleBackColor = True
        '
        'tabEmailNotification
        '
        Me.tabEmailNotification.Controls.Add(Me.chkEnableEmailNotifications)
        Me.tabEmailNotification.Controls.Add(Me.lblSMTPServerName)
        Me.tabEmailNotification.Controls.Add(Me.txtSMTPServerName)
        Me.tabEmailNotification.Controls.Add(Me.lblFromAdrs)
        Me.tabEmailNotification.Controls.Add(Me.txtFromAddress)
        Me.tabEmailNotification.Controls.Add(Me.lblToAddress)
        Me.tabEmailNotification.Controls.Add(Me.txtToAddress)
        Me.tabEmailNotification.Controls.Add(Me.lblSubject)
        Me.tabEmailNotification.Controls.Add(Me.txtSubject)
        Me.tabEmailNotification.Controls.Add(Me.btnSendTestEmail)
        Me.tabEmailNotification.Location = New System.Drawing.Point(4, 5)
        Me.tabEmailNotification.Name = "tabEmailNotification"
        Me.tabEmailNotification.Size = New System.Drawing.Size(564, 359)
        Me.tabEmailNotification.TabIndex = 6
        Me.tabEmailNotification.Text = "Email Notification"
        Me.tabEmailNotification.UseVisualStyleBackColor = True
        '
        'chkEnableEmailNotifications
        '
        Me.chkEnableEmailNotifications.AutoSize = True
        Me.chkEnableEmailNotifications.Location = New System.Drawing.Point(12, 18)
        Me.chkEnableEmailNotifications.Name = "chkEnableEmailNotifications"
        Me.chkEnableEmailNotifications.Size = New System.Drawing.Size(151, 17)
        Me.chkEnableEmailNotifications.TabIndex = 0
        Me.chkEnableEmailNotifications.Text = "Enable Email Notifications"
        Me.chkEnableEmailNotifications.UseVisualStyleBackColor = True
        '
        'lblSMTPServerName
        '
        Me.lblSMTPServerName.AutoSize = True
        Me.lblSMTPServerName.Location = New System.Drawing.Point(28, 45)
        Me.lblSMTPServerName.Name = "lblSMTPServerName"
        Me.lblSMTPServerName.Size = New System.Drawing.Size(102, 13)
        Me.lblSMTPServerName.TabIndex = 1
        Me.lblSMTPServerName.Text = "SMTP Server Name "
        '
        'txtSMTPServerName
        '
        Me.txtSMTPServerName.Location = New System.Drawing.Point(31, 63)
        Me.txtSMTPServerName.Name = "txtSMTPServerName"
        Me.txtSMTPServerName.Size = New System.Drawing.Size(316, 20)
        Me.txtSMTPServerName.TabIndex = 2
        '
        'lblFromAdrs
        '
        Me.lblFromAdrs.AutoSize = True
        Me.lblFromAdrs.Location = New System.Drawing.Point(28, 89)
        Me.lblFromAdrs.Name = "lblFromAdrs"
        Me.lblFromAdrs.Size = New System.Drawing.Size(74, 13)
        Me.lblFromAdrs.TabIndex = 3
        Me.lblFromAdrs.Text = "From Address"
        '
        'txtFromAddress
        '
        Me.txtFromAddress.Location = New System.Drawing.Point(31, 107)
        Me.txtFromAddress.Name = "txtFromAddress"
        Me.txtFromAddress.Size = New System.Drawing.Size(316, 20)
        Me.txtFromAddress.TabIndex = 4
        '
        'lblToAddress
        '
        Me.lblToAddress.AutoSize = True
        Me.lblToAddress.Location = New System.Drawing.Point(28, 133)
        Me.lblToAddress.Name = "lblToAddress"
        Me.lblToAddress.Size = New System.Drawing.Size(64, 13)
        Me.lblToAddress.TabIndex = 5
        Me.lblToAddress.Text = "To Address"
        '
        'txtToAddress
        '
        Me.txtToAddress.Location = New System.Drawing.Point(31, 151)
        Me.txtToAddress.Name = "txtToAddress"
        Me.txtToAddress.Size = New System.Drawing.Size(316, 20)
        Me.txtToAddress.TabIndex = 6
        '
        'lblSubject
        '
        Me.lblSubject.AutoSize = True
        Me.lblSubject.Location = New System.Drawing.Point(28, 177)
        Me.lblSubject.Name = "lblSubject"
        Me.lblSubject.Size = New System.Drawing.Size(46, 13)
        Me.lblSubject.TabIndex = 7
        Me.lblSubject.Text = "Subject "
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(31, 195)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(316, 20)
        Me.txtSubject.TabIndex = 8
        '
        'btnSendTestEmail
        '
        Me.btnSendTestEmail.Location = New System.Drawing.Point(31, 230)
        Me.btnSendTestEmail.Name = "btnSendTestEmail"
        Me.btnSendTestEmail.Size = New System.Drawing.Size(107, 23)
        Me.btnSendTestEmail.TabIndex = 9
        Me.btnSendTestEmail.Text = "Send Test Email"
        Me.btnSendTestEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSendTestEmail.UseVisualStyleBackColor = True
        '
        'tbcPanels
        '
        Me.tbcPanels.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbcPanels.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.tbcPanels.Controls.Add(Me.tabGeneral)
        Me.tbcPanels.Controls.Add(Me.tabRFIDReader)
        Me.tbcPanels.Controls.Add(Me.tabSecurity)
        Me.tbcPanels.Controls.Add(Me.tabDatabase)
        Me.tbcPanels.Controls.Add(Me.tabEmailNotification)
        Me.tbcPanels.ItemSize = New System.Drawing.Size(0, 1)
        Me.tbcPanels.Location = New System.Drawing.Point(197, 42)
        Me.tbcPanels.Name = "tbcPanels"
        Me.tbcPanels.SelectedIndex = 0
        Me.tbcPanels.Size = New System.Drawing.Size(572, 368)
        Me.tbcPanels.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tbcPanels.TabIndex = 22
        Me.tbcPanels.TabStop = False
        '
        'tabGeneral
        '
        Me.tabGeneral.Controls.Add(Me.cbFontSize)
        Me.tabGeneral.Controls.Add(Me.lblDGVFontSize)
        Me.tabGeneral.Controls.Add(Me.lblRescanResetTimer)
        Me.tabGeneral.Controls.Add(Me.txtRescanResetTimer)
        Me.tabGeneral.Controls.Add(Me.lblPortalName)
        Me.tabGeneral.Controls.Add(Me.txtPortalName)
        Me.tabGeneral.Controls.Add(Me.lblCoreCallDuration)
        Me.tabGeneral.Controls.Add(Me.txtCoreCallDuration)
        Me.tabGeneral.Controls.Add(Me.lblPortalResetCounter)
        Me.tabGeneral.Controls.Add(Me.txtPortalResetCounter)
        Me.tabGeneral.Controls.Add(Me.lblTimeResetCounter)
        Me.tabGeneral.Controls.Add(Me.txtTimeResetCounter)
        Me.tabGeneral.Controls.Add(Me.lblHostIPAdrs)
        Me.tabGeneral.Controls.Add(Me.txtCoreEndpointName)
        Me.tabGeneral.Location = New System.Drawing.Point(4, 5)
        Me.tabGeneral.Name = "tabGeneral"
        Me.tabGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGeneral.Size = New System.Drawing.Size(564, 359)
        Me.tabGeneral.TabIndex = 2
        Me.tabGeneral.Text = "General"
        Me.tabGeneral.UseVisualStyleBackColor = True
        '
        'lblRescanResetTimer
        '
        Me.lblRescanResetTimer.AutoSize = True
        Me.lblRescanResetTimer.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRescanResetTimer.Location = New System.Drawing.Point(267, 294)
        Me.lblRescanResetTimer.Name = "lblRescanResetTimer"
        Me.lblRescanResetTimer.Size = New System.Drawing.Size(291, 24)
        Me.lblRescanResetTimer.TabIndex = 30
        Me.lblRescanResetTimer.Text = "Rescan Reset Timer (milliseconds)"
        '
        'txtRescanResetTimer
        '
        Me.txtRescanResetTimer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRescanResetTimer.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRescanResetTimer.Location = New System.Drawing.Point(366, 321)
        Me.txtRescanResetTimer.Name = "txtRescanResetTimer"
        Me.txtRescanResetTimer.Size = New System.Drawing.Size(69, 29)
        Me.txtRescanResetTimer.TabIndex = 31
        Me.txtRescanResetTimer.Text = "2000"
        '
        'lblPortalName
        '
        Me.lblPortalName.AutoSize = True
        Me.lblPortalName.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPortalName.Location = New System.Drawing.Point(129, 62)
        Me.lblPortalName.Name = "lblPortalName"
        Me.lblPortalName.Size = New System.Drawing.Size(118, 24)
        Me.lblPortalName.TabIndex = 28
        Me.lblPortalName.Text = "Portal Name"
        '
        'txtPortalName
        '
        Me.txtPortalName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPortalName.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPortalName.Location = New System.Drawing.Point(253, 59)
        Me.txtPortalName.MaxLength = 20
        Me.txtPortalName.Name = "txtPortalName"
        Me.txtPortalName.Size = New System.Drawing.Size(258, 29)
        Me.txtPortalName.TabIndex = 29
        '
        'lblCoreCallDuration
        '
        Me.lblCoreCallDuration.AutoSize = True
        Me.lblCoreCallDuration.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCoreCallDuration.Location = New System.Drawing.Point(10, 294)
        Me.lblCoreCallDuration.Name = "lblCoreCallDuration"
        Me.lblCoreCallDuration.Size = New System.Drawing.Size(251, 24)
        Me.lblCoreCallDuration.TabIndex = 5
        Me.lblCoreCallDuration.Text = "Core Call Duration(seconds)"
        '
        'txtCoreCallDuration
        '
        Me.txtCoreCallDuration.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoreCallDuration.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCoreCallDuration.Location = New System.Drawing.Point(95, 321)
        Me.txtCoreCallDuration.Name = "txtCoreCallDuration"
        Me.txtCoreCallDuration.Size = New System.Drawing.Size(69, 29)
        Me.txtCoreCallDuration.TabIndex = 6
        Me.txtCoreCallDuration.Text = "120"
        '
        'lblPortalResetCounter
        '
        Me.lblPortalResetCounter.AutoSize = True
        Me.lblPortalResetCounter.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPortalResetCounter.Location = New System.Drawing.Point(91, 145)
        Me.lblPortalResetCounter.Name = "lblPortalResetCounter"
        Me.lblPortalResetCounter.Size = New System.Drawing.Size(375, 24)
        Me.lblPortalResetCounter.TabIndex = 3
        Me.lblPortalResetCounter.Text = "Number Portal Reset Attempts"
        '
        'txtPortalResetCounter
        '
        Me.txtPortalResetCounter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPortalResetCounter.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPortalResetCounter.Location = New System.Drawing.Point(157, 172)
        Me.txtPortalResetCounter.Name = "txtPortalResetCounter"
        Me.txtPortalResetCounter.Size = New System.Drawing.Size(206, 29)
        Me.txtPortalResetCounter.TabIndex = 4
        Me.txtPortalResetCounter.Text = "2"
        '
        'lblTimeResetCounter
        '
        Me.lblTimeResetCounter.AutoSize = True
        Me.lblTimeResetCounter.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeResetCounter.Location = New System.Drawing.Point(62, 221)
        Me.lblTimeResetCounter.Name = "lblTimeResetCounter"
        Me.lblTimeResetCounter.Size = New System.Drawing.Size(454, 24)
        Me.lblTimeResetCounter.TabIndex = 1
        Me.lblTimeResetCounter.Text = "Number Time Reset Attempts per Hour"
        '
        'txtTimeResetCounter
        '
        Me.txtTimeResetCounter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTimeResetCounter.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimeResetCounter.Location = New System.Drawing.Point(157, 248)
        Me.txtTimeResetCounter.Name = "txtTimeResetCounter"
        Me.txtTimeResetCounter.Size = New System.Drawing.Size(206, 29)
        Me.txtTimeResetCounter.TabIndex = 2
        Me.txtTimeResetCounter.Text = "5"
        '
        'lblHostIPAdrs
        '
        Me.lblHostIPAdrs.AutoSize = True
        Me.lblHostIPAdrs.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHostIPAdrs.Location = New System.Drawing.Point(54, 13)
        Me.lblHostIPAdrs.Name = "lblHostIPAdrs"
        Me.lblHostIPAdrs.Size = New System.Drawing.Size(193, 24)
        Me.lblHostIPAdrs.TabIndex = 0
        Me.lblHostIPAdrs.Text = "Core Endpoint Name"
        '
        'txtCoreEndpointName
        '
        Me.txtCoreEndpointName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoreEndpointName.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCoreEndpointName.Location = New System.Drawing.Point(253, 10)
        Me.txtCoreEndpointName.Name = "txtCoreEndpointName"
        Me.txtCoreEndpointName.Size = New System.Drawing.Size(258, 29)
        Me.txtCoreEndpointName.TabIndex = 0
        '
        'tabSecurity
        '
        Me.tabSecurity.Controls.Add(Me.GroupBox1)
        Me.tabSecurity.Controls.Add(Me.GroupBox2)
        Me.tabSecurity.Location = New System.Drawing.Point(4, 5)
        Me.tabSecurity.Name = "tabSecurity"
        Me.tabSecurity.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSecurity.Size = New System.Drawing.Size(564, 359)
        Me.tabSecurity.TabIndex = 1
        Me.tabSecurity.Text = "Security"
        Me.tabSecurity.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblCurrentPassword)
        Me.GroupBox1.Controls.Add(Me.btnSetNewPassword)
        Me.GroupBox1.Controls.Add(Me.txtNewPassword2)
        Me.GroupBox1.Controls.Add(Me.lblNewPassword2)
        Me.GroupBox1.Controls.Add(Me.txtNewPassword1)
        Me.GroupBox1.Controls.Add(Me.lblNewPassword1)
        Me.GroupBox1.Controls.Add(Me.txtCurrentPassword)
        Me.GroupBox1.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(461, 173)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "QR Code"
        '
        'lblCurrentPassword
        '
        Me.lblCurrentPassword.AutoSize = True
        Me.lblCurrentPassword.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentPassword.Location = New System.Drawing.Point(83, 28)
        Me.lblCurrentPassword.Name = "lblCurrentPassword"
        Me.lblCurrentPassword.Size = New System.Drawing.Size(139, 20)
        Me.lblCurrentPassword.TabIndex = 0
        Me.lblCurrentPassword.Text = "Current Password:"
        '
        'btnSetNewPassword
        '
        Me.btnSetNewPassword.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetNewPassword.Location = New System.Drawing.Point(228, 129)
        Me.btnSetNewPassword.Name = "btnSetNewPassword"
        Me.btnSetNewPassword.Size = New System.Drawing.Size(196, 37)
        Me.btnSetNewPassword.TabIndex = 0
        Me.btnSetNewPassword.Text = "Set New Password"
        Me.btnSetNewPassword.UseVisualStyleBackColor = True
        '
        'txtNewPassword2
        '
        Me.txtNewPassword2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNewPassword2.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewPassword2.Location = New System.Drawing.Point(228, 93)
        Me.txtNewPassword2.Name = "txtNewPassword2"
        Me.txtNewPassword2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtNewPassword2.Size = New System.Drawing.Size(218, 29)
        Me.txtNewPassword2.TabIndex = 6
        '
        'lblNewPassword2
        '
        Me.lblNewPassword2.AutoSize = True
        Me.lblNewPassword2.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewPassword2.Location = New System.Drawing.Point(38, 98)
        Me.lblNewPassword2.Name = "lblNewPassword2"
        Me.lblNewPassword2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNewPassword2.Size = New System.Drawing.Size(184, 20)
        Me.lblNewPassword2.TabIndex = 4
        Me.lblNewPassword2.Text = "Confirm New Password:"
        '
        'txtNewPassword1
        '
        Me.txtNewPassword1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNewPassword1.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewPassword1.Location = New System.Drawing.Point(228, 57)
        Me.txtNewPassword1.Name = "txtNewPassword1"
        Me.txtNewPassword1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtNewPassword1.Size = New System.Drawing.Size(218, 29)
        Me.txtNewPassword1.TabIndex = 5
        '
        'lblNewPassword1
        '
        Me.lblNewPassword1.AutoSize = True
        Me.lblNewPassword1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewPassword1.Location = New System.Drawing.Point(105, 62)
        Me.lblNewPassword1.Name = "lblNewPassword1"
        Me.lblNewPassword1.Size = New System.Drawing.Size(117, 20)
        Me.lblNewPassword1.TabIndex = 2
        Me.lblNewPassword1.Text = "New Password:"
        '
        'txtCurrentPassword
        '
        Me.txtCurrentPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCurrentPassword.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurrentPassword.Location = New System.Drawing.Point(228, 23)
        Me.txtCurrentPassword.Name = "txtCurrentPassword"
        Me.txtCurrentPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtCurrentPassword.Size = New System.Drawing.Size(218, 29)
        Me.txtCurrentPassword.TabIndex = 4
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtPassword2Current)
        Me.GroupBox2.Controls.Add(Me.txtPassword2New1)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtPassword2New2)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.btnSetNewPassword2)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(3, 182)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(461, 178)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "User Code"
        Me.GroupBox2.Visible = False
        '
        'txtPassword2Current
        '
        Me.txtPassword2Current.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPassword2Current.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword2Current.Location = New System.Drawing.Point(225, 28)
        Me.txtPassword2Current.Name = "txtPassword2Current"
        Me.txtPassword2Current.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword2Current.Size = New System.Drawing.Size(218, 29)
        Me.txtPassword2Current.TabIndex = 0
        '
        'txtPassword2New1
        '
        Me.txtPassword2New1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPassword2New1.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword2New1.Location = New System.Drawing.Point(225, 62)
        Me.txtPassword2New1.Name = "txtPassword2New1"
        Me.txtPassword2New1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword2New1.Size = New System.Drawing.Size(218, 29)
        Me.txtPassword2New1.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(80, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(139, 20)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Current Password:"
        '
        'txtPassword2New2
        '
        Me.txtPassword2New2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPassword2New2.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword2New2.Location = New System.Drawing.Point(225, 98)
        Me.txtPassword2New2.Name = "txtPassword2New2"
        Me.txtPassword2New2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword2New2.Size = New System.Drawing.Size(218, 29)
        Me.txtPassword2New2.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(35, 103)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(184, 20)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Confirm New Password:"
        '
        'btnSetNewPassword2
        '
        Me.btnSetNewPassword2.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetNewPassword2.Location = New System.Drawing.Point(225, 134)
        Me.btnSetNewPassword2.Name = "btnSetNewPassword2"
        Me.btnSetNewPassword2.Size = New System.Drawing.Size(196, 37)
        Me.btnSetNewPassword2.TabIndex = 4
        Me.btnSetNewPassword2.Text = "Set New Password"
        Me.btnSetNewPassword2.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(102, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 20)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "New Password:"
        '
        'cbEnableVerboseLogging
        '
        Me.cbEnableVerboseLogging.Appearance = System.Windows.Forms.Appearance.Button
        Me.cbEnableVerboseLogging.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbEnableVerboseLogging.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEnableVerboseLogging.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbEnableVerboseLogging.ImageIndex = 1
        Me.cbEnableVerboseLogging.ImageList = Me.ImageList1
        Me.cbEnableVerboseLogging.Location = New System.Drawing.Point(197, 425)
        Me.cbEnableVerboseLogging.Name = "cbEnableVerboseLogging"
        Me.cbEnableVerboseLogging.Size = New System.Drawing.Size(273, 49)
        Me.cbEnableVerboseLogging.TabIndex = 27
        Me.cbEnableVerboseLogging.Text = "Enable Verbose Logging"
        Me.cbEnableVerboseLogging.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbEnableVerboseLogging.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cbEnableVerboseLogging.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "ico_checked.png")
        Me.ImageList1.Images.SetKeyName(1, "ico_unchecked.png")
        '
        'btnSecurity
        '
        Me.btnSecurity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSecurity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSecurity.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSecurity.Location = New System.Drawing.Point(3, 103)
        Me.btnSecurity.Name = "btnSecurity"
        Me.btnSecurity.Size = New System.Drawing.Size(182, 44)
        Me.btnSecurity.TabIndex = 3
        Me.btnSecurity.Text = "Security"
        Me.btnSecurity.UseVisualStyleBackColor = True
        '
        'btnRFIDReader
        '
        Me.btnRFIDReader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRFIDReader.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRFIDReader.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRFIDReader.Location = New System.Drawing.Point(3, 53)
        Me.btnRFIDReader.Name = "btnRFIDReader"
        Me.btnRFIDReader.Size = New System.Drawing.Size(182, 44)
        Me.btnRFIDReader.TabIndex = 1
        Me.btnRFIDReader.Text = "RFID Reader"
        Me.btnRFIDReader.UseVisualStyleBackColor = True
        '
        'btnGeneral
        '
        Me.btnGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnGeneral.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGeneral.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGeneral.Location = New System.Drawing.Point(3, 3)
        Me.btnGeneral.Name = "btnGeneral"
        Me.btnGeneral.Size = New System.Drawing.Size(182, 44)
        Me.btnGeneral.TabIndex = 0
        Me.btnGeneral.Text = "General"
        Me.btnGeneral.UseVisualStyleBackColor = True
        '
        'tlpMenu
        '
        Me.tlpMenu.ColumnCount = 1
        Me.tlpMenu.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMenu.Controls.Add(Me.btnSecurity, 0, 2)
        Me.tlpMenu.Controls.Add(Me.btnRFIDReader, 0, 1)
        Me.tlpMenu.Controls.Add(Me.btnGeneral, 0, 0)
        Me.tlpMenu.Location = New System.Drawing.Point(7, 12)
        Me.tlpMenu.Name = "tlpMenu"
        Me.tlpMenu.RowCount = 6
        Me.tlpMenu.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.87765!))
        Me.tlpMenu.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.87763!))
        Me.tlpMenu.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.87764!))
        Me.tlpMenu.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.4557!))
        Me.tlpMenu.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.45569!))
        Me.tlpMenu.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.45569!))
        Me.tlpMenu.Size = New System.Drawing.Size(188, 300)
        Me.tlpMenu.TabIndex = 17
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(548, 429)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(99, 41)
        Me.btnOK.TabIndex = 18
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(669, 429)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(99, 41)
        Me.btnCancel.TabIndex = 20
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblSeparator
        '
        Me.lblSeparator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSeparator.Location = New System.Drawing.Point(201, 413)
        Me.lblSeparator.Name = "lblSeparator"
        Me.lblSeparator.Size = New System.Drawing.Size(567, 2)
        Me.lblSeparator.TabIndex = 21
        '
        'lblOptionName
        '
        Me.lblOptionName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOptionName.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.lblOptionName.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOptionName.Location = New System.Drawing.Point(201, 12)
        Me.lblOptionName.Margin = New System.Windows.Forms.Padding(3)
        Me.lblOptionName.Name = "lblOptionName"
        Me.lblOptionName.Size = New System.Drawing.Size(568, 24)
        Me.lblOptionName.TabIndex = 19
        Me.lblOptionName.Text = "OPTION NAME"
        '
        'oskbOptions
        '
        Me.oskbOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.oskbOptions.FocusControl = Me.oskbOptions
        Me.oskbOptions.Location = New System.Drawing.Point(487, 429)
        Me.oskbOptions.Name = "oskbOptions"
        Me.oskbOptions.Size = New System.Drawing.Size(43, 41)
        Me.oskbOptions.TabIndex = 89
        Me.oskbOptions.TabStop = False
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(41, 443)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(107, 16)
        Me.lblVersion.TabIndex = 90
        Me.lblVersion.Text = "Version: 1.0.0.0"
        '
        'cbFontSize
        '
        Me.cbFontSize.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFontSize.FormattingEnabled = True
        Me.cbFontSize.Items.AddRange(New Object() {"Small", "Medium", "Large"})
        Me.cbFontSize.Location = New System.Drawing.Point(286, 105)
        Me.cbFontSize.Name = "cbFontSize"
        Me.cbFontSize.Size = New System.Drawing.Size(121, 32)
        Me.cbFontSize.TabIndex = 39
        '
        'lblDGVFontSize
        '
        Me.lblDGVFontSize.AutoSize = True
        Me.lblDGVFontSize.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDGVFontSize.Location = New System.Drawing.Point(93, 108)
        Me.lblDGVFontSize.Name = "lblDGVFontSize"
        Me.lblDGVFontSize.Size = New System.Drawing.Size(187, 24)
        Me.lblDGVFontSize.TabIndex = 38
        Me.lblDGVFontSize.Text = "Data Table View Font"
        '
        'FrmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(776, 482)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.oskbOptions)
        Me.Controls.Add(Me.tbcPanels)
        Me.Controls.Add(Me.cbEnableVerboseLogging)
        Me.Controls.Add(Me.tlpMenu)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblSeparator)
        Me.Controls.Add(Me.lblOptionName)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmOptions"
        Me.Text = "Options"
        Me.tabRFIDReader.ResumeLayout(False)
        Me.tabRFIDReader.PerformLayout()
        Me.tabDatabase.ResumeLayout(False)
        Me.tabDatabase.PerformLayout()
        Me.tabEmailNotification.ResumeLayout(False)
        Me.tabEmailNotification.PerformLayout()
        Me.tbcPanels.ResumeLayout(False)
        Me.tabGeneral.ResumeLayout(False)
        Me.tabGeneral.PerformLayout()
        Me.tabSecurity.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.tlpMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tabRFIDReader As TabPage
    Friend WithEvents tabDatabase As TabPage
    Friend WithEvents lblSQLConnectionString As Label
    Friend WithEvents txtSQLConnectionString As TextBox
    Friend WithEvents btnSQLTest As Button
    Friend WithEvents tabEmailNotification As TabPage
    Friend WithEvents chkEnableEmailNotifications As CheckBox
    Friend WithEvents lblSMTPServerName As Label
    Friend WithEvents txtSMTPServerName As TextBox
    Friend WithEvents lblFromAdrs As Label
    Friend WithEvents txtFromAddress As TextBox
    Friend WithEvents lblToAddress As Label
    Friend WithEvents txtToAddress As TextBox
    Friend WithEvents lblSubject As Label
    Friend WithEvents txtSubject As TextBox
    Friend WithEvents btnSendTestEmail As Button
    Friend WithEvents tbcPanels As TabControl
    Friend WithEvents tabGeneral As TabPage
    Friend WithEvents lblTimeResetCounter As Label
    Friend WithEvents txtTimeResetCounter As TextBox
    Friend WithEvents lblHostIPAdrs As Label
    Friend WithEvents txtCoreEndpointName As TextBox
    Friend WithEvents tabSecurity As TabPage
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lblCurrentPassword As Label
    Friend WithEvents btnSetNewPassword As Button
    Friend WithEvents txtNewPassword2 As TextBox
    Friend WithEvents lblNewPassword2 As Label
    Friend WithEvents txtNewPassword1 As TextBox
    Friend WithEvents lblNewPassword1 As Label
    Friend WithEvents txtCurrentPassword As TextBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents txtPassword2Current As TextBox
    Friend WithEvents txtPassword2New1 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtPassword2New2 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents btnSetNewPassword2 As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents btnSecurity As Button
    Friend WithEvents btnRFIDReader As Button
    Friend WithEvents btnGeneral As Button
    Friend WithEvents tlpMenu As TableLayoutPanel
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents lblSeparator As Label
    Friend WithEvents lblOptionName As Label
    Friend WithEvents lblPortalResetCounter As Label
    Friend WithEvents txtPortalResetCounter As TextBox
    Friend WithEvents lblCoreCallDuration As Label
    Friend WithEvents txtCoreCallDuration As TextBox
    Friend WithEvents cbEnableVerboseLogging As CheckBox
    Friend WithEvents lblPortalName As Label
    Friend WithEvents txtPortalName As TextBox
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents txtReaderIP As TextBox
    Friend WithEvents lblIPAddress As Label
    Friend WithEvents txtAnt4RFIDPower As TextBox
    Friend WithEvents txtAnt3RFIDPower As TextBox
    Friend WithEvents txtAnt2RFIDPower As TextBox
    Friend WithEvents txtUserId4 As TextBox
    Friend WithEvents txtUserId3 As TextBox
    Friend WithEvents txtUserId2 As TextBox
    Friend WithEvents lblUserId As Label
    Friend WithEvents txtUserId1 As TextBox
    Friend WithEvents txtAnt4RxSensitivity As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents lblAntenna4 As Label
    Friend WithEvents lblAnt4RG900PowerUoM As Label
    Friend WithEvents txtAnt3RxSensitivity As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents lblAntenna3 As Label
    Friend WithEvents lblAnt3RG900PowerUoM As Label
    Friend WithEvents lblAntenna2 As Label
    Friend WithEvents txtAnt2RxSensitivity As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents lblSensitivityTitle As Label
    Friend WithEvents lblAnt2RG900PowerUoM As Label
    Friend WithEvents lblAntenna1 As Label
    Friend WithEvents txtAnt1RxSensitivity As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents lblPowerTitle As Label
    Friend WithEvents txtAnt1RFIDPower As TextBox
    Friend WithEvents lblAnt1RG900PowerUoM As Label
    Friend WithEvents cbEnableAnt4 As CheckBox
    Friend WithEvents cbEnableAnt3 As CheckBox
    Friend WithEvents cbEnableAnt2 As CheckBox
    Friend WithEvents cbEnableAnt1 As CheckBox
    Friend WithEvents oskbOptions As RenleTro.OnScreenKeyboardButton
    Friend WithEvents lblVersion As Label
    Friend WithEvents lblRescanResetTimer As Label
    Friend WithEvents txtRescanResetTimer As TextBox
    Friend WithEvents cbFontSize As ComboBox
    Friend WithEvents lblDGVFontSize As Label
End Class
