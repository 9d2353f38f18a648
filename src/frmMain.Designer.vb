<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmMain
    Inherits System.Windows.Forms.Form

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

    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.tmrReaderStartupExpire = New System.Windows.Forms.Timer(Me.components)
        Me.tmrCountResetCheck = New System.Windows.Forms.Timer(Me.components)
        Me.dgvTagItems = New System.Windows.Forms.DataGridView()
        Me.SeqNum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TagType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MaterialNum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemFinish = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BDTER = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmsMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblTagCount = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnMenu = New System.Windows.Forms.Button()
        Me.picMELLELIO = New System.Windows.Forms.PictureBox()
        Me.btnStartStopScan = New System.Windows.Forms.Button()
        Me.tmrPortalReset = New System.Windows.Forms.Timer(Me.components)
        Me.tmrCoreCall = New System.Windows.Forms.Timer(Me.components)
        Me.tmrPrepTagsForCore = New System.Windows.Forms.Timer(Me.components)
        Me.lblCoreStatus = New System.Windows.Forms.Label()
        Me.lblReaderStatus = New System.Windows.Forms.Label()
        Me.lblPortalName = New System.Windows.Forms.Label()
        Me.lblDailyTagCount = New System.Windows.Forms.Label()
        Me.dgvScrollBar = New System.Windows.Forms.VScrollBar()
        Me.tmrAntennaIDReset = New System.Windows.Forms.Timer(Me.components)
        CType(Me.dgvTagItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsMenu.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMELLELIO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrReaderStartupExpire
        '
        Me.tmrReaderStartupExpire.Interval = 15000
        '
        'tmrCountResetCheck
        '
        Me.tmrCountResetCheck.Interval = 60000
        '
        'dgvTagItems
        '
        Me.dgvTagItems.AllowUserToAddRows = False
        Me.dgvTagItems.AllowUserToDeleteRows = False
        Me.dgvTagItems.AllowUserToResizeRows = False
        Me.dgvTagItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvTagItems.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvTagItems.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvTagItems.BackgroundColor = System.Drawing.Color.LightSteelBlue
        Me.dgvTagItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTagItems.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvTagItems.ColumnHeadersHeight = 47
        Me.dgvTagItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTagItems.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SeqNum, Me.TagType, Me.MaterialNum, Me.ItemFinish, Me.BDTER})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTagItems.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvTagItems.Location = New System.Drawing.Point(18, 210)
        Me.dgvTagItems.MultiSelect = False
        Me.dgvTagItems.Name = "dgvTagItems"
        Me.dgvTagItems.ReadOnly = True
        Me.dgvTagItems.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvTagItems.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvTagItems.RowTemplate.Height = 50
        Me.dgvTagItems.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.dgvTagItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTagItems.Size = New System.Drawing.Size(1113, 537)
        Me.dgvTagItems.TabIndex = 88
        '
        'SeqNum
        '
        Me.SeqNum.FillWeight = 103.3774!
        Me.SeqNum.HeaderText = "No."
        Me.SeqNum.Name = "SeqNum"
        Me.SeqNum.ReadOnly = True
        Me.SeqNum.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SeqNum.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TagType
        '
        Me.TagType.FillWeight = 50.76142!
        Me.TagType.HeaderText = "Tag"
        Me.TagType.Name = "TagType"
        Me.TagType.ReadOnly = True
        Me.TagType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TagType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'MaterialNum
        '
        Me.MaterialNum.FillWeight = 127.7286!
        Me.MaterialNum.HeaderText = "Matl #"
        Me.MaterialNum.Name = "MaterialNum"
        Me.MaterialNum.ReadOnly = True
        '
        'ItemFinish
        '
        Me.ItemFinish.FillWeight = 83.46986!
        Me.ItemFinish.HeaderText = "Finish"
        Me.ItemFinish.Name = "ItemFinish"
        Me.ItemFinish.ReadOnly = True
        Me.ItemFinish.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ItemFinish.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'BDTER
        '
        Me.BDTER.FillWeight = 134.6627!
        Me.BDTER.HeaderText = "Time Read"
        Me.BDTER.Name = "BDTER"
        Me.BDTER.ReadOnly = True
        Me.BDTER.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cmsMenu
        '
        Me.cmsMenu.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions, Me.mnuSep1, Me.mnuExit})
        Me.cmsMenu.Name = "cmsMenu"
        Me.cmsMenu.Size = New System.Drawing.Size(167, 78)
        '
        'mnuOptions
        '
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(166, 34)
        Me.mnuOptions.Text = "Options..."
        '
        'mnuSep1
        '
        Me.mnuSep1.Name = "mnuSep1"
        Me.mnuSep1.Size = New System.Drawing.Size(163, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(166, 34)
        Me.mnuExit.Text = "Exit App"
        '
        'lblTagCount
        '
        Me.lblTagCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTagCount.AutoSize = True
        Me.lblTagCount.BackColor = System.Drawing.Color.AntiqueWhite
        Me.lblTagCount.Font = New System.Drawing.Font("Segoe UI", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTagCount.Location = New System.Drawing.Point(403, 784)
        Me.lblTagCount.Name = "lblTagCount"
        Me.lblTagCount.Size = New System.Drawing.Size(135, 55)
        Me.lblTagCount.TabIndex = 86
        Me.lblTagCount.Tag = "Tags in Field: {0}"
        Me.lblTagCount.Text = "Tags: 000"
        Me.lblTagCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.SyritecCabinet_Logo_2048x460
        Me.PictureBox1.Location = New System.Drawing.Point(1, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(308, 92)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 85
        Me.PictureBox1.TabStop = False
        '
        'btnMenu
        '
        Me.btnMenu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMenu.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnMenu.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenu.Image = CType(resources.GetObject("btnMenu.Image"), System.Drawing.Image)
        Me.btnMenu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMenu.Location = New System.Drawing.Point(967, 781)
        Me.btnMenu.Name = "btnMenu"
        Me.btnMenu.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.btnMenu.Size = New System.Drawing.Size(164, 73)
        Me.btnMenu.TabIndex = 83
        Me.btnMenu.Text = "Menu"
        Me.btnMenu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMenu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMenu.UseVisualStyleBackColor = False
        '
        'picMELLELIO
        '
        Me.picMELLELIO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picMELLELIO.Image = My.Resources.Resources.RenleTroRFIDLogo255x133
        Me.picMELLELIO.Location = New System.Drawing.Point(979, 0)
        Me.picMELLELIO.Name = "picMELLELIO"
        Me.picMELLELIO.Size = New System.Drawing.Size(164, 92)
        Me.picMELLELIO.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMELLELIO.TabIndex = 84
        Me.picMELLELIO.TabStop = False
        '
        'btnStartStopScan
        '
        Me.btnStartStopScan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStartStopScan.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnStartStopScan.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartStopScan.Location = New System.Drawing.Point(768, 788)
        Me.btnStartStopScan.Name = "btnStartStopScan"
        Me.btnStartStopScan.Size = New System.Drawing.Size(170, 58)
        Me.btnStartStopScan.TabIndex = 89
        Me.btnStartStopScan.Text = "Start Scan"
        Me.btnStartStopScan.UseVisualStyleBackColor = False
        Me.btnStartStopScan.Visible = False
        '
        'tmrPortalReset
        '
        Me.tmrPortalReset.Interval = 120000
        '
        'tmrCoreCall
        '
        Me.tmrCoreCall.Interval = 10000
        '
        'tmrPrepTagsForCore
        '
        Me.tmrPrepTagsForCore.Interval = 2000
        '
        'lblCoreStatus
        '
        Me.lblCoreStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCoreStatus.AutoSize = True
        Me.lblCoreStatus.BackColor = System.Drawing.Color.Red
        Me.lblCoreStatus.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCoreStatus.ForeColor = System.Drawing.Color.White
        Me.lblCoreStatus.Location = New System.Drawing.Point(12, 825)
        Me.lblCoreStatus.Name = "lblCoreStatus"
        Me.lblCoreStatus.Size = New System.Drawing.Size(279, 33)
        Me.lblCoreStatus.TabIndex = 91
        Me.lblCoreStatus.Tag = "Core: {0}"
        Me.lblCoreStatus.Text = "Core: Offline"
        '
        'lblReaderStatus
        '
        Me.lblReaderStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblReaderStatus.AutoSize = True
        Me.lblReaderStatus.BackColor = System.Drawing.Color.Red
        Me.lblReaderStatus.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReaderStatus.ForeColor = System.Drawing.Color.White
        Me.lblReaderStatus.Location = New System.Drawing.Point(12, 781)
        Me.lblReaderStatus.Name = "lblReaderStatus"
        Me.lblReaderStatus.Size = New System.Drawing.Size(311, 33)
        Me.lblReaderStatus.TabIndex = 90
        Me.lblReaderStatus.Tag = "Reader: {0}"
        Me.lblReaderStatus.Text = "Reader: Offline"
        '
        'lblPortalName
        '
        Me.lblPortalName.AutoSize = True
        Me.lblPortalName.BackColor = System.Drawing.Color.AntiqueWhite
        Me.lblPortalName.Font = New System.Drawing.Font("Segoe UI", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPortalName.Location = New System.Drawing.Point(403, 91)
        Me.lblPortalName.Name = "lblPortalName"
        Me.lblPortalName.Size = New System.Drawing.Size(155, 55)
        Me.lblPortalName.TabIndex = 92
        Me.lblPortalName.Tag = ""
        Me.lblPortalName.Text = "Portal Name"
        Me.lblPortalName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDailyTagCount
        '
        Me.lblDailyTagCount.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblDailyTagCount.AutoSize = True
        Me.lblDailyTagCount.BackColor = System.Drawing.Color.AntiqueWhite
        Me.lblDailyTagCount.Font = New System.Drawing.Font("Segoe UI", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDailyTagCount.Location = New System.Drawing.Point(440, 146)
        Me.lblDailyTagCount.Name = "lblDailyTagCount"
        Me.lblDailyTagCount.Size = New System.Drawing.Size(260, 55)
        Me.lblDailyTagCount.TabIndex = 93
        Me.lblDailyTagCount.Tag = "Today: {0}"
        Me.lblDailyTagCount.Text = "Tags Today: 000"
        Me.lblDailyTagCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dgvScrollBar
        '
        Me.dgvScrollBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvScrollBar.Location = New System.Drawing.Point(1097, 256)
        Me.dgvScrollBar.Name = "dgvScrollBar"
        Me.dgvScrollBar.Size = New System.Drawing.Size(34, 491)
        Me.dgvScrollBar.TabIndex = 94
        '
        'tmrAntennaIDReset
        '
        Me.tmrAntennaIDReset.Interval = 1000
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AntiqueWhite
        Me.ClientSize = New System.Drawing.Size(1143, 879)
        Me.Controls.Add(Me.dgvScrollBar)
        Me.Controls.Add(Me.lblDailyTagCount)
        Me.Controls.Add(Me.lblPortalName)
        Me.Controls.Add(Me.lblCoreStatus)
        Me.Controls.Add(Me.lblReaderStatus)
        Me.Controls.Add(Me.btnStartStopScan)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnMenu)
        Me.Controls.Add(Me.dgvTagItems)
        Me.Controls.Add(Me.lblTagCount)
        Me.Controls.Add(Me.picMELLELIO)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmMain"
        Me.Text = "Syritec.ScanningPortal"
        CType(Me.dgvTagItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsMenu.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMELLELIO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnMenu As System.Windows.Forms.Button
    Friend WithEvents tmrReaderStartupExpire As System.Windows.Forms.Timer
    Friend WithEvents tmrCountResetCheck As System.Windows.Forms.Timer
    Friend WithEvents dgvTagItems As System.Windows.Forms.DataGridView
    Friend WithEvents cmsMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblTagCount As System.Windows.Forms.Label
    Friend WithEvents picMELLELIO As System.Windows.Forms.PictureBox
    Friend WithEvents btnStartStopScan As System.Windows.Forms.Button
    Friend WithEvents tmrPortalReset As System.Windows.Forms.Timer
    Friend WithEvents tmrCoreCall As System.Windows.Forms.Timer
    Friend WithEvents tmrPrepTagsForCore As System.Windows.Forms.Timer
    Friend WithEvents lblCoreStatus As System.Windows.Forms.Label
    Friend WithEvents lblReaderStatus As System.Windows.Forms.Label
    Friend WithEvents lblPortalName As System.Windows.Forms.Label
    Friend WithEvents lblDailyTagCount As System.Windows.Forms.Label
    Friend WithEvents dgvScrollBar As System.Windows.Forms.VScrollBar
    Friend WithEvents SeqNum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TagType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MaterialNum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemFinish As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BDTER As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tmrAntennaIDReset As System.Windows.Forms.Timer
End Class
