Partial Class fMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMain))
        Me.box1 = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.btnReportsTxt = New System.Windows.Forms.Button()
        Me.txtTPDir = New System.Windows.Forms.TextBox()
        Me.txtReportTxt = New System.Windows.Forms.TextBox()
        Me.btnExplore = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cSatList = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cDevices = New System.Windows.Forms.ComboBox()
        Me.chkRunExe = New System.Windows.Forms.CheckBox()
        Me.chkLoop = New System.Windows.Forms.CheckBox()
        Me.nMinSNRDVBS2 = New System.Windows.Forms.NumericUpDown()
        Me.nMinSNRDVBS = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cInfoFormat = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cIniFormat = New System.Windows.Forms.ComboBox()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.box2 = New System.Windows.Forms.GroupBox()
        Me.txtSatPos = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtSatName = New System.Windows.Forms.TextBox()
        Me.box6 = New System.Windows.Forms.GroupBox()
        Me.cPol = New System.Windows.Forms.ComboBox()
        Me.lstScanProf = New System.Windows.Forms.ListView()
        Me.columnFreq = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.columnStep = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.columnSR = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.columnPol = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnSavePredefinedRange = New System.Windows.Forms.Button()
        Me.nFecStop = New System.Windows.Forms.NumericUpDown()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.nSteps = New System.Windows.Forms.NumericUpDown()
        Me.btnDeleteScanProf = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btnRange = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.nSRStart = New System.Windows.Forms.NumericUpDown()
        Me.btnAddScanProf = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.nFecStart = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.nSRStop = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cGlobalProfiles = New System.Windows.Forms.ComboBox()
        Me.btnSaveProf = New System.Windows.Forms.Button()
        Me.btnRemoveProf = New System.Windows.Forms.Button()
        Me.work_blscan = New System.ComponentModel.BackgroundWorker()
        Me.sStatus = New System.Windows.Forms.StatusStrip()
        Me.lbl_livefeeds_link = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbl_chat_link = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblstatus_1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblstatus_2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlwaysOnTopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.chkViewDOSWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.cLaunchMode = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.chkSaveGlobalProfBefore = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.OptionsToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DonationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HomepageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupportForumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutEBSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tConfig = New System.Windows.Forms.TabPage()
        Me.box4 = New System.Windows.Forms.GroupBox()
        Me.nDiseqc11 = New System.Windows.Forms.NumericUpDown()
        Me.nDiseqc10 = New System.Windows.Forms.NumericUpDown()
        Me.chkTone = New System.Windows.Forms.CheckBox()
        Me.chkDiseqc11 = New System.Windows.Forms.CheckBox()
        Me.chkDiseqc10 = New System.Windows.Forms.CheckBox()
        Me.nToneBurst = New System.Windows.Forms.NumericUpDown()
        Me.box5 = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.nStartWait = New System.Windows.Forms.NumericUpDown()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.boxUSALS = New System.Windows.Forms.GroupBox()
        Me.cCityList = New System.Windows.Forms.ComboBox()
        Me.cCountryList = New System.Windows.Forms.ComboBox()
        Me.cLat = New System.Windows.Forms.ComboBox()
        Me.cLong = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.nLong = New System.Windows.Forms.NumericUpDown()
        Me.nLat = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.nWait = New System.Windows.Forms.NumericUpDown()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.nD12Pos = New System.Windows.Forms.NumericUpDown()
        Me.rDISEQC12pos = New System.Windows.Forms.RadioButton()
        Me.rSG2100 = New System.Windows.Forms.RadioButton()
        Me.rSTABUSALS = New System.Windows.Forms.RadioButton()
        Me.rDisabled = New System.Windows.Forms.RadioButton()
        Me.box3 = New System.Windows.Forms.GroupBox()
        Me.chk22khz = New System.Windows.Forms.CheckBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.btnLNB = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.nLOF1 = New System.Windows.Forms.NumericUpDown()
        Me.nLOFSW = New System.Windows.Forms.NumericUpDown()
        Me.nLOF2 = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tScan = New System.Windows.Forms.TabPage()
        Me.tSatReport = New System.Windows.Forms.TabPage()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lbl_losttps = New System.Windows.Forms.Label()
        Me.lbl_timeelpased = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.lbl_newtps = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lbl_totaltps = New System.Windows.Forms.Label()
        Me.chkSatFeedsCheck = New System.Windows.Forms.CheckBox()
        Me.chkCompareReports = New System.Windows.Forms.CheckBox()
        Me.btnSendReport = New System.Windows.Forms.Button()
        Me.pGenealReport = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtNick = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtDishInfo = New System.Windows.Forms.TextBox()
        Me.cCityRep = New System.Windows.Forms.ComboBox()
        Me.cCountryRep = New System.Windows.Forms.ComboBox()
        Me.btnCloseGeneralInfo = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.pComments = New System.Windows.Forms.Panel()
        Me.btnExtraReportInfo = New System.Windows.Forms.Button()
        Me.picType = New System.Windows.Forms.PictureBox()
        Me.btnCancelReport = New System.Windows.Forms.Button()
        Me.lbl_report_title = New System.Windows.Forms.Label()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.cFrecType = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.btnUpd = New System.Windows.Forms.Button()
        Me.btnClearAll = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cSatReports = New System.Windows.Forms.ComboBox()
        Me.lstSatReport = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.popupSatReport = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PatternConfigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PlayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Play2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.AddReportToOtherUsersAboutThisFrequencyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImgBroadcastType = New System.Windows.Forms.ImageList(Me.components)
        Me.tReport = New System.Windows.Forms.TabPage()
        Me.txtReports = New System.Windows.Forms.TextBox()
        Me.tMultiScan = New System.Windows.Forms.TabPage()
        Me.btnUpdateSatprof = New System.Windows.Forms.Button()
        Me.chkLoopScan = New System.Windows.Forms.CheckBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lstProfiles = New System.Windows.Forms.ListView()
        Me.clmName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.clmStatus = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.popupMultiSat = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SelectNoneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConfigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.img_tabcontrol = New System.Windows.Forms.ImageList(Me.components)
        Me.tpFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.menuLNB = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KULinearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KUCircularToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CBandToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DSSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LBandToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.AllowAllFreqToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tCrono = New System.Windows.Forms.Timer(Me.components)
        Me.exeDialog = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnNewProfile = New System.Windows.Forms.Button()
        Me.btnRenameProfile = New System.Windows.Forms.Button()
        Me.picInfo = New System.Windows.Forms.PictureBox()
        Me.btnRun = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.work_sendreport = New System.ComponentModel.BackgroundWorker()
        Me.work_loadsatreport = New System.ComponentModel.BackgroundWorker()
        Me.box1.SuspendLayout()
        CType(Me.nMinSNRDVBS2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nMinSNRDVBS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.box2.SuspendLayout()
        Me.box6.SuspendLayout()
        CType(Me.nFecStop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nSteps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nSRStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nFecStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nSRStop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sStatus.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tConfig.SuspendLayout()
        Me.box4.SuspendLayout()
        CType(Me.nDiseqc11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nDiseqc10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nToneBurst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.box5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nStartWait, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.boxUSALS.SuspendLayout()
        CType(Me.nLong, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nLat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nWait, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nD12Pos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.box3.SuspendLayout()
        CType(Me.nLOF1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nLOFSW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nLOF2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tScan.SuspendLayout()
        Me.tSatReport.SuspendLayout()
        Me.pGenealReport.SuspendLayout()
        Me.pComments.SuspendLayout()
        CType(Me.picType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popupSatReport.SuspendLayout()
        Me.tReport.SuspendLayout()
        Me.tMultiScan.SuspendLayout()
        Me.popupMultiSat.SuspendLayout()
        Me.menuLNB.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.picInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'box1
        '
        Me.box1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.box1.Controls.Add(Me.Label24)
        Me.box1.Controls.Add(Me.Label21)
        Me.box1.Controls.Add(Me.btnReportsTxt)
        Me.box1.Controls.Add(Me.txtTPDir)
        Me.box1.Controls.Add(Me.txtReportTxt)
        Me.box1.Controls.Add(Me.btnExplore)
        Me.box1.Controls.Add(Me.Label10)
        Me.box1.Controls.Add(Me.cSatList)
        Me.box1.Controls.Add(Me.Label1)
        Me.box1.Controls.Add(Me.Label2)
        Me.box1.Controls.Add(Me.cDevices)
        Me.box1.ForeColor = System.Drawing.Color.Blue
        Me.box1.Location = New System.Drawing.Point(12, 6)
        Me.box1.Name = "box1"
        Me.box1.Size = New System.Drawing.Size(329, 189)
        Me.box1.TabIndex = 5
        Me.box1.TabStop = False
        Me.box1.Text = "General Options"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(12, 90)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(50, 15)
        Me.Label24.TabIndex = 16
        Me.Label24.Text = "Output:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(14, 147)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(72, 13)
        Me.Label21.TabIndex = 15
        Me.Label21.Text = "Reports (txt):"
        '
        'btnReportsTxt
        '
        Me.btnReportsTxt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnReportsTxt.Location = New System.Drawing.Point(279, 147)
        Me.btnReportsTxt.Name = "btnReportsTxt"
        Me.btnReportsTxt.Size = New System.Drawing.Size(25, 22)
        Me.btnReportsTxt.TabIndex = 14
        Me.btnReportsTxt.Text = "..."
        Me.btnReportsTxt.UseVisualStyleBackColor = True
        '
        'txtTPDir
        '
        Me.txtTPDir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtTPDir.Location = New System.Drawing.Point(145, 117)
        Me.txtTPDir.Name = "txtTPDir"
        Me.txtTPDir.Size = New System.Drawing.Size(132, 22)
        Me.txtTPDir.TabIndex = 0
        '
        'txtReportTxt
        '
        Me.txtReportTxt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtReportTxt.Location = New System.Drawing.Point(145, 147)
        Me.txtReportTxt.Name = "txtReportTxt"
        Me.txtReportTxt.Size = New System.Drawing.Size(132, 22)
        Me.txtReportTxt.TabIndex = 13
        '
        'btnExplore
        '
        Me.btnExplore.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnExplore.Location = New System.Drawing.Point(279, 118)
        Me.btnExplore.Name = "btnExplore"
        Me.btnExplore.Size = New System.Drawing.Size(25, 22)
        Me.btnExplore.TabIndex = 2
        Me.btnExplore.Text = "..."
        Me.btnExplore.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(14, 51)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 13)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Satellite:"
        '
        'cSatList
        '
        Me.cSatList.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cSatList.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cSatList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cSatList.FormattingEnabled = True
        Me.cSatList.Location = New System.Drawing.Point(110, 48)
        Me.cSatList.Name = "cSatList"
        Me.cSatList.Size = New System.Drawing.Size(194, 21)
        Me.cSatList.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(14, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Device:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(14, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Transponders (*.ini):"
        '
        'cDevices
        '
        Me.cDevices.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cDevices.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cDevices.FormattingEnabled = True
        Me.cDevices.Location = New System.Drawing.Point(110, 21)
        Me.cDevices.Name = "cDevices"
        Me.cDevices.Size = New System.Drawing.Size(194, 21)
        Me.cDevices.TabIndex = 1
        '
        'chkRunExe
        '
        Me.chkRunExe.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRunExe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRunExe.Location = New System.Drawing.Point(15, 39)
        Me.chkRunExe.Name = "chkRunExe"
        Me.chkRunExe.Size = New System.Drawing.Size(299, 17)
        Me.chkRunExe.TabIndex = 16
        Me.chkRunExe.Text = "Start Optional Player when scan ends"
        Me.chkRunExe.UseVisualStyleBackColor = True
        '
        'chkLoop
        '
        Me.chkLoop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLoop.Location = New System.Drawing.Point(15, 11)
        Me.chkLoop.Name = "chkLoop"
        Me.chkLoop.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkLoop.Size = New System.Drawing.Size(299, 23)
        Me.chkLoop.TabIndex = 12
        Me.chkLoop.Text = "Loop Mode"
        Me.chkLoop.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLoop.UseVisualStyleBackColor = True
        '
        'nMinSNRDVBS2
        '
        Me.nMinSNRDVBS2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nMinSNRDVBS2.Location = New System.Drawing.Point(263, 66)
        Me.nMinSNRDVBS2.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nMinSNRDVBS2.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.nMinSNRDVBS2.Name = "nMinSNRDVBS2"
        Me.nMinSNRDVBS2.Size = New System.Drawing.Size(51, 22)
        Me.nMinSNRDVBS2.TabIndex = 9
        Me.nMinSNRDVBS2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nMinSNRDVBS2.Value = New Decimal(New Integer() {100, 0, 0, -2147483648})
        '
        'nMinSNRDVBS
        '
        Me.nMinSNRDVBS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nMinSNRDVBS.Location = New System.Drawing.Point(136, 67)
        Me.nMinSNRDVBS.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nMinSNRDVBS.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.nMinSNRDVBS.Name = "nMinSNRDVBS"
        Me.nMinSNRDVBS.Size = New System.Drawing.Size(51, 22)
        Me.nMinSNRDVBS.TabIndex = 7
        Me.nMinSNRDVBS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nMinSNRDVBS.Value = New Decimal(New Integer() {100, 0, 0, -2147483648})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(212, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "DVB-S2:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(16, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(107, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Min SNR for DVB-S:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(16, 156)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(68, 13)
        Me.Label23.TabIndex = 11
        Me.Label23.Text = "Info format:"
        '
        'cInfoFormat
        '
        Me.cInfoFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cInfoFormat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cInfoFormat.FormattingEnabled = True
        Me.cInfoFormat.Items.AddRange(New Object() {"", "RFLevel, SNR. Default.", "Time, Date.", "RFLevel, SNR; Time, Date."})
        Me.cInfoFormat.Location = New System.Drawing.Point(112, 157)
        Me.cInfoFormat.Name = "cInfoFormat"
        Me.cInfoFormat.Size = New System.Drawing.Size(202, 21)
        Me.cInfoFormat.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 129)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "INI format:"
        '
        'cIniFormat
        '
        Me.cIniFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cIniFormat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cIniFormat.FormattingEnabled = True
        Me.cIniFormat.Items.AddRange(New Object() {"Technotrend", "AltDVB", "DVBDream", "DVBViewer", "SichboPVR"})
        Me.cIniFormat.Location = New System.Drawing.Point(112, 127)
        Me.cIniFormat.Name = "cIniFormat"
        Me.cIniFormat.Size = New System.Drawing.Size(202, 21)
        Me.cIniFormat.TabIndex = 3
        '
        'btnStart
        '
        Me.btnStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStart.Enabled = False
        Me.btnStart.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStart.Image = CType(resources.GetObject("btnStart.Image"), System.Drawing.Image)
        Me.btnStart.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStart.Location = New System.Drawing.Point(550, 10)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(137, 35)
        Me.btnStart.TabIndex = 6
        Me.btnStart.Text = "Start Blind-Scan!"
        Me.btnStart.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'box2
        '
        Me.box2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.box2.Controls.Add(Me.chkRunExe)
        Me.box2.Controls.Add(Me.chkLoop)
        Me.box2.Controls.Add(Me.txtSatPos)
        Me.box2.Controls.Add(Me.Label23)
        Me.box2.Controls.Add(Me.Label25)
        Me.box2.Controls.Add(Me.cInfoFormat)
        Me.box2.Controls.Add(Me.cIniFormat)
        Me.box2.Controls.Add(Me.txtSatName)
        Me.box2.Controls.Add(Me.Label3)
        Me.box2.Controls.Add(Me.nMinSNRDVBS2)
        Me.box2.Controls.Add(Me.Label4)
        Me.box2.Controls.Add(Me.Label5)
        Me.box2.Controls.Add(Me.nMinSNRDVBS)
        Me.box2.ForeColor = System.Drawing.Color.Blue
        Me.box2.Location = New System.Drawing.Point(347, 6)
        Me.box2.Name = "box2"
        Me.box2.Size = New System.Drawing.Size(329, 189)
        Me.box2.TabIndex = 7
        Me.box2.TabStop = False
        Me.box2.Text = "Advance"
        '
        'txtSatPos
        '
        Me.txtSatPos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSatPos.Location = New System.Drawing.Point(269, 96)
        Me.txtSatPos.MaxLength = 4
        Me.txtSatPos.Name = "txtSatPos"
        Me.txtSatPos.Size = New System.Drawing.Size(45, 22)
        Me.txtSatPos.TabIndex = 17
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(16, 99)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(77, 13)
        Me.Label25.TabIndex = 16
        Me.Label25.Text = "Sat Name (ini)"
        '
        'txtSatName
        '
        Me.txtSatName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSatName.Location = New System.Drawing.Point(112, 96)
        Me.txtSatName.Name = "txtSatName"
        Me.txtSatName.Size = New System.Drawing.Size(151, 22)
        Me.txtSatName.TabIndex = 14
        '
        'box6
        '
        Me.box6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.box6.Controls.Add(Me.cPol)
        Me.box6.Controls.Add(Me.lstScanProf)
        Me.box6.Controls.Add(Me.btnSavePredefinedRange)
        Me.box6.Controls.Add(Me.nFecStop)
        Me.box6.Controls.Add(Me.btnUpdate)
        Me.box6.Controls.Add(Me.Label14)
        Me.box6.Controls.Add(Me.Label28)
        Me.box6.Controls.Add(Me.nSteps)
        Me.box6.Controls.Add(Me.btnDeleteScanProf)
        Me.box6.Controls.Add(Me.Label13)
        Me.box6.Controls.Add(Me.Label19)
        Me.box6.Controls.Add(Me.Label17)
        Me.box6.Controls.Add(Me.btnRange)
        Me.box6.Controls.Add(Me.Label12)
        Me.box6.Controls.Add(Me.Label16)
        Me.box6.Controls.Add(Me.nSRStart)
        Me.box6.Controls.Add(Me.btnAddScanProf)
        Me.box6.Controls.Add(Me.Label20)
        Me.box6.Controls.Add(Me.nFecStart)
        Me.box6.Controls.Add(Me.Label11)
        Me.box6.Controls.Add(Me.nSRStop)
        Me.box6.Controls.Add(Me.Label18)
        Me.box6.Controls.Add(Me.Label15)
        Me.box6.ForeColor = System.Drawing.Color.Blue
        Me.box6.Location = New System.Drawing.Point(7, 6)
        Me.box6.Name = "box6"
        Me.box6.Size = New System.Drawing.Size(675, 429)
        Me.box6.TabIndex = 8
        Me.box6.TabStop = False
        '
        'cPol
        '
        Me.cPol.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cPol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cPol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cPol.FormattingEnabled = True
        Me.cPol.Items.AddRange(New Object() {"Horizontal", "Vertical", "Left", "Right"})
        Me.cPol.Location = New System.Drawing.Point(115, 68)
        Me.cPol.Name = "cPol"
        Me.cPol.Size = New System.Drawing.Size(193, 21)
        Me.cPol.TabIndex = 5
        '
        'lstScanProf
        '
        Me.lstScanProf.AllowDrop = True
        Me.lstScanProf.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.lstScanProf.CheckBoxes = True
        Me.lstScanProf.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.columnFreq, Me.columnStep, Me.columnSR, Me.columnPol})
        Me.lstScanProf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lstScanProf.FullRowSelect = True
        Me.lstScanProf.GridLines = True
        Me.lstScanProf.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstScanProf.HideSelection = False
        Me.lstScanProf.Location = New System.Drawing.Point(7, 128)
        Me.lstScanProf.MultiSelect = False
        Me.lstScanProf.Name = "lstScanProf"
        Me.lstScanProf.ShowGroups = False
        Me.lstScanProf.Size = New System.Drawing.Size(660, 295)
        Me.lstScanProf.TabIndex = 0
        Me.lstScanProf.UseCompatibleStateImageBehavior = False
        Me.lstScanProf.View = System.Windows.Forms.View.Details
        '
        'columnFreq
        '
        Me.columnFreq.Text = "Frequency in Mhz (Min-Max)"
        Me.columnFreq.Width = 195
        '
        'columnStep
        '
        Me.columnStep.Text = "Steps in Mhz"
        Me.columnStep.Width = 116
        '
        'columnSR
        '
        Me.columnSR.Text = "SymbolRate in KS (Min-Max)"
        Me.columnSR.Width = 173
        '
        'columnPol
        '
        Me.columnPol.Text = "Polarisation"
        Me.columnPol.Width = 145
        '
        'btnSavePredefinedRange
        '
        Me.btnSavePredefinedRange.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSavePredefinedRange.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSavePredefinedRange.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSavePredefinedRange.Location = New System.Drawing.Point(484, 100)
        Me.btnSavePredefinedRange.Name = "btnSavePredefinedRange"
        Me.btnSavePredefinedRange.Size = New System.Drawing.Size(183, 22)
        Me.btnSavePredefinedRange.TabIndex = 27
        Me.btnSavePredefinedRange.Text = "Save/Update Predefined range"
        Me.btnSavePredefinedRange.UseVisualStyleBackColor = True
        '
        'nFecStop
        '
        Me.nFecStop.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.nFecStop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nFecStop.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nFecStop.Location = New System.Drawing.Point(228, 29)
        Me.nFecStop.Maximum = New Decimal(New Integer() {12750, 0, 0, 0})
        Me.nFecStop.Minimum = New Decimal(New Integer() {10700, 0, 0, 0})
        Me.nFecStop.Name = "nFecStop"
        Me.nFecStop.Size = New System.Drawing.Size(80, 22)
        Me.nFecStop.TabIndex = 12
        Me.nFecStop.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nFecStop.Value = New Decimal(New Integer() {12750, 0, 0, 0})
        '
        'btnUpdate
        '
        Me.btnUpdate.Enabled = False
        Me.btnUpdate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUpdate.Location = New System.Drawing.Point(88, 100)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(75, 22)
        Me.btnUpdate.TabIndex = 26
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(201, 34)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(21, 13)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "to:"
        '
        'Label28
        '
        Me.Label28.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(616, 76)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(32, 13)
        Me.Label28.TabIndex = 28
        Me.Label28.Text = "Mhz."
        '
        'nSteps
        '
        Me.nSteps.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.nSteps.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nSteps.Location = New System.Drawing.Point(420, 69)
        Me.nSteps.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nSteps.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nSteps.Name = "nSteps"
        Me.nSteps.Size = New System.Drawing.Size(190, 22)
        Me.nSteps.TabIndex = 22
        Me.nSteps.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nSteps.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'btnDeleteScanProf
        '
        Me.btnDeleteScanProf.Enabled = False
        Me.btnDeleteScanProf.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteScanProf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDeleteScanProf.Image = CType(resources.GetObject("btnDeleteScanProf.Image"), System.Drawing.Image)
        Me.btnDeleteScanProf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeleteScanProf.Location = New System.Drawing.Point(169, 100)
        Me.btnDeleteScanProf.Name = "btnDeleteScanProf"
        Me.btnDeleteScanProf.Size = New System.Drawing.Size(75, 22)
        Me.btnDeleteScanProf.TabIndex = 24
        Me.btnDeleteScanProf.Text = "Delete"
        Me.btnDeleteScanProf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeleteScanProf.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(75, 34)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 13)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "Start:"
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(354, 11)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(105, 13)
        Me.Label19.TabIndex = 14
        Me.Label19.Text = "Symbol rate range:"
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(506, 34)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(18, 13)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "to"
        '
        'btnRange
        '
        Me.btnRange.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRange.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRange.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRange.Location = New System.Drawing.Point(366, 100)
        Me.btnRange.Name = "btnRange"
        Me.btnRange.Size = New System.Drawing.Size(112, 22)
        Me.btnRange.TabIndex = 25
        Me.btnRange.Text = "Predefined range"
        Me.btnRange.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(41, 11)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(95, 13)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Frecuency range:"
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(616, 34)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(22, 13)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "KS."
        '
        'nSRStart
        '
        Me.nSRStart.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.nSRStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nSRStart.Increment = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nSRStart.Location = New System.Drawing.Point(420, 29)
        Me.nSRStart.Maximum = New Decimal(New Integer() {50000, 0, 0, 0})
        Me.nSRStart.Minimum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nSRStart.Name = "nSRStart"
        Me.nSRStart.Size = New System.Drawing.Size(80, 22)
        Me.nSRStart.TabIndex = 17
        Me.nSRStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nSRStart.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'btnAddScanProf
        '
        Me.btnAddScanProf.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddScanProf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAddScanProf.Image = CType(resources.GetObject("btnAddScanProf.Image"), System.Drawing.Image)
        Me.btnAddScanProf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddScanProf.Location = New System.Drawing.Point(7, 100)
        Me.btnAddScanProf.Name = "btnAddScanProf"
        Me.btnAddScanProf.Size = New System.Drawing.Size(75, 22)
        Me.btnAddScanProf.TabIndex = 23
        Me.btnAddScanProf.Text = "Add new"
        Me.btnAddScanProf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddScanProf.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(354, 54)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(72, 13)
        Me.Label20.TabIndex = 21
        Me.Label20.Text = "Steps (Mhz):"
        '
        'nFecStart
        '
        Me.nFecStart.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.nFecStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nFecStart.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nFecStart.Location = New System.Drawing.Point(115, 29)
        Me.nFecStart.Maximum = New Decimal(New Integer() {12750, 0, 0, 0})
        Me.nFecStart.Minimum = New Decimal(New Integer() {10700, 0, 0, 0})
        Me.nFecStart.Name = "nFecStart"
        Me.nFecStart.Size = New System.Drawing.Size(80, 22)
        Me.nFecStart.TabIndex = 11
        Me.nFecStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nFecStart.Value = New Decimal(New Integer() {10700, 0, 0, 0})
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(41, 54)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Polarization:"
        '
        'nSRStop
        '
        Me.nSRStop.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.nSRStop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nSRStop.Increment = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nSRStop.Location = New System.Drawing.Point(530, 29)
        Me.nSRStop.Maximum = New Decimal(New Integer() {50000, 0, 0, 0})
        Me.nSRStop.Minimum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nSRStop.Name = "nSRStop"
        Me.nSRStop.Size = New System.Drawing.Size(80, 22)
        Me.nSRStop.TabIndex = 18
        Me.nSRStop.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nSRStop.Value = New Decimal(New Integer() {50000, 0, 0, 0})
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(380, 34)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(34, 13)
        Me.Label18.TabIndex = 15
        Me.Label18.Text = "Start:"
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(314, 34)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(32, 13)
        Me.Label15.TabIndex = 13
        Me.Label15.Text = "Mhz."
        '
        'cGlobalProfiles
        '
        Me.cGlobalProfiles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cGlobalProfiles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cGlobalProfiles.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cGlobalProfiles.FormattingEnabled = True
        Me.cGlobalProfiles.Location = New System.Drawing.Point(39, 19)
        Me.cGlobalProfiles.MaxDropDownItems = 15
        Me.cGlobalProfiles.Name = "cGlobalProfiles"
        Me.cGlobalProfiles.Size = New System.Drawing.Size(241, 23)
        Me.cGlobalProfiles.TabIndex = 9
        '
        'btnSaveProf
        '
        Me.btnSaveProf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveProf.Enabled = False
        Me.btnSaveProf.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSaveProf.Image = CType(resources.GetObject("btnSaveProf.Image"), System.Drawing.Image)
        Me.btnSaveProf.Location = New System.Drawing.Point(344, 19)
        Me.btnSaveProf.Name = "btnSaveProf"
        Me.btnSaveProf.Size = New System.Drawing.Size(23, 23)
        Me.btnSaveProf.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.btnSaveProf, "Save profile")
        Me.btnSaveProf.UseVisualStyleBackColor = False
        '
        'btnRemoveProf
        '
        Me.btnRemoveProf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveProf.Enabled = False
        Me.btnRemoveProf.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRemoveProf.Image = CType(resources.GetObject("btnRemoveProf.Image"), System.Drawing.Image)
        Me.btnRemoveProf.Location = New System.Drawing.Point(286, 19)
        Me.btnRemoveProf.Name = "btnRemoveProf"
        Me.btnRemoveProf.Size = New System.Drawing.Size(23, 23)
        Me.btnRemoveProf.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.btnRemoveProf, "Remove profile")
        Me.btnRemoveProf.UseVisualStyleBackColor = False
        '
        'sStatus
        '
        Me.sStatus.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.sStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbl_livefeeds_link, Me.lbl_chat_link, Me.lblstatus_1, Me.lblstatus_2})
        Me.sStatus.Location = New System.Drawing.Point(0, 575)
        Me.sStatus.Name = "sStatus"
        Me.sStatus.Size = New System.Drawing.Size(714, 24)
        Me.sStatus.TabIndex = 17
        Me.sStatus.Text = "StatusStrip1"
        '
        'lbl_livefeeds_link
        '
        Me.lbl_livefeeds_link.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.lbl_livefeeds_link.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.lbl_livefeeds_link.IsLink = True
        Me.lbl_livefeeds_link.Name = "lbl_livefeeds_link"
        Me.lbl_livefeeds_link.Size = New System.Drawing.Size(57, 19)
        Me.lbl_livefeeds_link.Text = "SatFeeds"
        '
        'lbl_chat_link
        '
        Me.lbl_chat_link.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.lbl_chat_link.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.lbl_chat_link.IsLink = True
        Me.lbl_chat_link.Name = "lbl_chat_link"
        Me.lbl_chat_link.Size = New System.Drawing.Size(36, 19)
        Me.lbl_chat_link.Text = "Chat"
        '
        'lblstatus_1
        '
        Me.lblstatus_1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.lblstatus_1.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.lblstatus_1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstatus_1.Name = "lblstatus_1"
        Me.lblstatus_1.Size = New System.Drawing.Size(303, 19)
        Me.lblstatus_1.Spring = True
        Me.lblstatus_1.Text = "-"
        '
        'lblstatus_2
        '
        Me.lblstatus_2.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.lblstatus_2.Name = "lblstatus_2"
        Me.lblstatus_2.Size = New System.Drawing.Size(303, 19)
        Me.lblstatus_2.Spring = True
        Me.lblstatus_2.Text = "-"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(714, 24)
        Me.MenuStrip1.TabIndex = 18
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "&Exit"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlwaysOnTopToolStripMenuItem, Me.ToolStripSeparator2, Me.chkViewDOSWindow, Me.cLaunchMode, Me.ToolStripSeparator4, Me.chkSaveGlobalProfBefore, Me.ToolStripSeparator10, Me.OptionsToolStripMenuItem2})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.OptionsToolStripMenuItem.Text = "&Options"
        '
        'AlwaysOnTopToolStripMenuItem
        '
        Me.AlwaysOnTopToolStripMenuItem.CheckOnClick = True
        Me.AlwaysOnTopToolStripMenuItem.Name = "AlwaysOnTopToolStripMenuItem"
        Me.AlwaysOnTopToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.AlwaysOnTopToolStripMenuItem.Text = "Always on top"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(209, 6)
        '
        'chkViewDOSWindow
        '
        Me.chkViewDOSWindow.CheckOnClick = True
        Me.chkViewDOSWindow.Name = "chkViewDOSWindow"
        Me.chkViewDOSWindow.Size = New System.Drawing.Size(212, 22)
        Me.chkViewDOSWindow.Text = "Read DOS Window output"
        '
        'cLaunchMode
        '
        Me.cLaunchMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cLaunchMode.Items.AddRange(New Object() {"Maximized", "Minimized", "Normal"})
        Me.cLaunchMode.Name = "cLaunchMode"
        Me.cLaunchMode.Size = New System.Drawing.Size(121, 23)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(209, 6)
        '
        'chkSaveGlobalProfBefore
        '
        Me.chkSaveGlobalProfBefore.CheckOnClick = True
        Me.chkSaveGlobalProfBefore.Name = "chkSaveGlobalProfBefore"
        Me.chkSaveGlobalProfBefore.Size = New System.Drawing.Size(212, 22)
        Me.chkSaveGlobalProfBefore.Text = "Auto-Save"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(209, 6)
        '
        'OptionsToolStripMenuItem2
        '
        Me.OptionsToolStripMenuItem2.Image = CType(resources.GetObject("OptionsToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.OptionsToolStripMenuItem2.Name = "OptionsToolStripMenuItem2"
        Me.OptionsToolStripMenuItem2.Size = New System.Drawing.Size(212, 22)
        Me.OptionsToolStripMenuItem2.Text = "Options ..."
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DonationsToolStripMenuItem, Me.HomepageToolStripMenuItem, Me.SupportForumToolStripMenuItem, Me.ToolStripSeparator3, Me.AboutEBSToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'DonationsToolStripMenuItem
        '
        Me.DonationsToolStripMenuItem.Name = "DonationsToolStripMenuItem"
        Me.DonationsToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.DonationsToolStripMenuItem.Text = "Donations"
        '
        'HomepageToolStripMenuItem
        '
        Me.HomepageToolStripMenuItem.Name = "HomepageToolStripMenuItem"
        Me.HomepageToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.HomepageToolStripMenuItem.Text = "Homepage"
        '
        'SupportForumToolStripMenuItem
        '
        Me.SupportForumToolStripMenuItem.Name = "SupportForumToolStripMenuItem"
        Me.SupportForumToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SupportForumToolStripMenuItem.Text = "Support forum"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(149, 6)
        '
        'AboutEBSToolStripMenuItem
        '
        Me.AboutEBSToolStripMenuItem.Name = "AboutEBSToolStripMenuItem"
        Me.AboutEBSToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AboutEBSToolStripMenuItem.Text = "About EBS"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.tConfig)
        Me.TabControl1.Controls.Add(Me.tScan)
        Me.TabControl1.Controls.Add(Me.tSatReport)
        Me.TabControl1.Controls.Add(Me.tReport)
        Me.TabControl1.Controls.Add(Me.tMultiScan)
        Me.TabControl1.ImageList = Me.img_tabcontrol
        Me.TabControl1.Location = New System.Drawing.Point(9, 34)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(696, 468)
        Me.TabControl1.TabIndex = 19
        '
        'tConfig
        '
        Me.tConfig.Controls.Add(Me.box4)
        Me.tConfig.Controls.Add(Me.box5)
        Me.tConfig.Controls.Add(Me.box3)
        Me.tConfig.Controls.Add(Me.box1)
        Me.tConfig.Controls.Add(Me.box2)
        Me.tConfig.ImageIndex = 0
        Me.tConfig.Location = New System.Drawing.Point(4, 25)
        Me.tConfig.Name = "tConfig"
        Me.tConfig.Padding = New System.Windows.Forms.Padding(3)
        Me.tConfig.Size = New System.Drawing.Size(688, 439)
        Me.tConfig.TabIndex = 0
        Me.tConfig.Text = "1 - General"
        Me.tConfig.UseVisualStyleBackColor = True
        '
        'box4
        '
        Me.box4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.box4.Controls.Add(Me.nDiseqc11)
        Me.box4.Controls.Add(Me.nDiseqc10)
        Me.box4.Controls.Add(Me.chkTone)
        Me.box4.Controls.Add(Me.chkDiseqc11)
        Me.box4.Controls.Add(Me.chkDiseqc10)
        Me.box4.Controls.Add(Me.nToneBurst)
        Me.box4.ForeColor = System.Drawing.Color.Blue
        Me.box4.Location = New System.Drawing.Point(12, 324)
        Me.box4.Name = "box4"
        Me.box4.Size = New System.Drawing.Size(290, 109)
        Me.box4.TabIndex = 23
        Me.box4.TabStop = False
        Me.box4.Text = "DISEqC 1.0/1.1 && ToneBurst"
        '
        'nDiseqc11
        '
        Me.nDiseqc11.Enabled = False
        Me.nDiseqc11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nDiseqc11.Location = New System.Drawing.Point(218, 77)
        Me.nDiseqc11.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.nDiseqc11.Name = "nDiseqc11"
        Me.nDiseqc11.Size = New System.Drawing.Size(44, 22)
        Me.nDiseqc11.TabIndex = 31
        Me.nDiseqc11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nDiseqc10
        '
        Me.nDiseqc10.Enabled = False
        Me.nDiseqc10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nDiseqc10.Location = New System.Drawing.Point(218, 51)
        Me.nDiseqc10.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nDiseqc10.Name = "nDiseqc10"
        Me.nDiseqc10.Size = New System.Drawing.Size(44, 22)
        Me.nDiseqc10.TabIndex = 30
        Me.nDiseqc10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkTone
        '
        Me.chkTone.AutoSize = True
        Me.chkTone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTone.Location = New System.Drawing.Point(17, 26)
        Me.chkTone.Name = "chkTone"
        Me.chkTone.Size = New System.Drawing.Size(132, 17)
        Me.chkTone.TabIndex = 29
        Me.chkTone.Text = "ToneBurst switch port:"
        Me.chkTone.UseVisualStyleBackColor = True
        '
        'chkDiseqc11
        '
        Me.chkDiseqc11.AutoSize = True
        Me.chkDiseqc11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDiseqc11.Location = New System.Drawing.Point(17, 80)
        Me.chkDiseqc11.Name = "chkDiseqc11"
        Me.chkDiseqc11.Size = New System.Drawing.Size(103, 17)
        Me.chkDiseqc11.TabIndex = 28
        Me.chkDiseqc11.Text = "DiSEqC 1.1 Port"
        Me.chkDiseqc11.UseVisualStyleBackColor = True
        '
        'chkDiseqc10
        '
        Me.chkDiseqc10.AutoSize = True
        Me.chkDiseqc10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDiseqc10.Location = New System.Drawing.Point(17, 52)
        Me.chkDiseqc10.Name = "chkDiseqc10"
        Me.chkDiseqc10.Size = New System.Drawing.Size(106, 17)
        Me.chkDiseqc10.TabIndex = 27
        Me.chkDiseqc10.Text = "DiSEqC 1.0 Port:"
        Me.chkDiseqc10.UseVisualStyleBackColor = True
        '
        'nToneBurst
        '
        Me.nToneBurst.Enabled = False
        Me.nToneBurst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nToneBurst.Location = New System.Drawing.Point(218, 25)
        Me.nToneBurst.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nToneBurst.Name = "nToneBurst"
        Me.nToneBurst.Size = New System.Drawing.Size(44, 22)
        Me.nToneBurst.TabIndex = 25
        Me.nToneBurst.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'box5
        '
        Me.box5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.box5.BackColor = System.Drawing.Color.Transparent
        Me.box5.Controls.Add(Me.PictureBox1)
        Me.box5.Controls.Add(Me.nStartWait)
        Me.box5.Controls.Add(Me.Label34)
        Me.box5.Controls.Add(Me.boxUSALS)
        Me.box5.Controls.Add(Me.nWait)
        Me.box5.Controls.Add(Me.Label26)
        Me.box5.Controls.Add(Me.nD12Pos)
        Me.box5.Controls.Add(Me.rDISEQC12pos)
        Me.box5.Controls.Add(Me.rSG2100)
        Me.box5.Controls.Add(Me.rSTABUSALS)
        Me.box5.Controls.Add(Me.rDisabled)
        Me.box5.ForeColor = System.Drawing.Color.Blue
        Me.box5.Location = New System.Drawing.Point(308, 198)
        Me.box5.Name = "box5"
        Me.box5.Size = New System.Drawing.Size(368, 235)
        Me.box5.TabIndex = 22
        Me.box5.TabStop = False
        Me.box5.Text = "Positioner"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(269, 147)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(93, 76)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 30
        Me.PictureBox1.TabStop = False
        '
        'nStartWait
        '
        Me.nStartWait.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nStartWait.Location = New System.Drawing.Point(212, 202)
        Me.nStartWait.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nStartWait.Name = "nStartWait"
        Me.nStartWait.Size = New System.Drawing.Size(51, 22)
        Me.nStartWait.TabIndex = 29
        Me.nStartWait.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nStartWait.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(20, 205)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(187, 13)
        Me.Label34.TabIndex = 28
        Me.Label34.Text = "StartWait (Useful for some motors):"
        '
        'boxUSALS
        '
        Me.boxUSALS.Controls.Add(Me.cCityList)
        Me.boxUSALS.Controls.Add(Me.cCountryList)
        Me.boxUSALS.Controls.Add(Me.cLat)
        Me.boxUSALS.Controls.Add(Me.cLong)
        Me.boxUSALS.Controls.Add(Me.Label6)
        Me.boxUSALS.Controls.Add(Me.nLong)
        Me.boxUSALS.Controls.Add(Me.nLat)
        Me.boxUSALS.Controls.Add(Me.Label7)
        Me.boxUSALS.Location = New System.Drawing.Point(129, 10)
        Me.boxUSALS.Name = "boxUSALS"
        Me.boxUSALS.Size = New System.Drawing.Size(233, 96)
        Me.boxUSALS.TabIndex = 27
        Me.boxUSALS.TabStop = False
        Me.boxUSALS.Text = "USALS"
        '
        'cCityList
        '
        Me.cCityList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cCityList.Enabled = False
        Me.cCityList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cCityList.FormattingEnabled = True
        Me.cCityList.Location = New System.Drawing.Point(119, 19)
        Me.cCityList.Name = "cCityList"
        Me.cCityList.Size = New System.Drawing.Size(100, 21)
        Me.cCityList.TabIndex = 28
        '
        'cCountryList
        '
        Me.cCountryList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cCountryList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cCountryList.FormattingEnabled = True
        Me.cCountryList.Location = New System.Drawing.Point(15, 19)
        Me.cCountryList.Name = "cCountryList"
        Me.cCountryList.Size = New System.Drawing.Size(100, 21)
        Me.cCountryList.TabIndex = 27
        '
        'cLat
        '
        Me.cLat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cLat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLat.FormattingEnabled = True
        Me.cLat.Items.AddRange(New Object() {"North", "South"})
        Me.cLat.Location = New System.Drawing.Point(152, 45)
        Me.cLat.Name = "cLat"
        Me.cLat.Size = New System.Drawing.Size(67, 21)
        Me.cLat.TabIndex = 25
        '
        'cLong
        '
        Me.cLong.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cLong.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cLong.FormattingEnabled = True
        Me.cLong.Items.AddRange(New Object() {"East", "West"})
        Me.cLong.Location = New System.Drawing.Point(152, 69)
        Me.cLong.Name = "cLong"
        Me.cLong.Size = New System.Drawing.Size(67, 21)
        Me.cLong.TabIndex = 26
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(12, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Longitude:"
        '
        'nLong
        '
        Me.nLong.DecimalPlaces = 1
        Me.nLong.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nLong.Location = New System.Drawing.Point(81, 69)
        Me.nLong.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nLong.Minimum = New Decimal(New Integer() {9999, 0, 0, -2147483648})
        Me.nLong.Name = "nLong"
        Me.nLong.Size = New System.Drawing.Size(65, 22)
        Me.nLong.TabIndex = 17
        Me.nLong.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nLat
        '
        Me.nLat.DecimalPlaces = 1
        Me.nLat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nLat.Location = New System.Drawing.Point(81, 46)
        Me.nLat.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nLat.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.nLat.Name = "nLat"
        Me.nLat.Size = New System.Drawing.Size(65, 22)
        Me.nLat.TabIndex = 15
        Me.nLat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(12, 53)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Latitude:"
        '
        'nWait
        '
        Me.nWait.Enabled = False
        Me.nWait.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nWait.Location = New System.Drawing.Point(212, 174)
        Me.nWait.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.nWait.Name = "nWait"
        Me.nWait.Size = New System.Drawing.Size(51, 22)
        Me.nWait.TabIndex = 24
        Me.nWait.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nWait.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(20, 177)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(184, 13)
        Me.Label26.TabIndex = 23
        Me.Label26.Text = "Wait time for motor stabilize (sec.):"
        '
        'nD12Pos
        '
        Me.nD12Pos.Enabled = False
        Me.nD12Pos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nD12Pos.Location = New System.Drawing.Point(212, 147)
        Me.nD12Pos.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nD12Pos.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.nD12Pos.Name = "nD12Pos"
        Me.nD12Pos.Size = New System.Drawing.Size(51, 22)
        Me.nD12Pos.TabIndex = 22
        Me.nD12Pos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nD12Pos.Value = New Decimal(New Integer() {1, 0, 0, -2147483648})
        '
        'rDISEQC12pos
        '
        Me.rDISEQC12pos.AutoSize = True
        Me.rDISEQC12pos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rDISEQC12pos.Location = New System.Drawing.Point(19, 149)
        Me.rDISEQC12pos.Name = "rDISEQC12pos"
        Me.rDISEQC12pos.Size = New System.Drawing.Size(145, 17)
        Me.rDISEQC12pos.TabIndex = 21
        Me.rDISEQC12pos.Text = "Use DiSEqC 1.2 Position:"
        Me.rDISEQC12pos.UseVisualStyleBackColor = True
        '
        'rSG2100
        '
        Me.rSG2100.AutoSize = True
        Me.rSG2100.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rSG2100.Location = New System.Drawing.Point(19, 126)
        Me.rSG2100.Name = "rSG2100"
        Me.rSG2100.Size = New System.Drawing.Size(127, 17)
        Me.rSG2100.TabIndex = 20
        Me.rSG2100.Text = "Use SG2100 GOTOX"
        Me.rSG2100.UseVisualStyleBackColor = True
        '
        'rSTABUSALS
        '
        Me.rSTABUSALS.AutoSize = True
        Me.rSTABUSALS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rSTABUSALS.Location = New System.Drawing.Point(19, 103)
        Me.rSTABUSALS.Name = "rSTABUSALS"
        Me.rSTABUSALS.Size = New System.Drawing.Size(113, 17)
        Me.rSTABUSALS.TabIndex = 19
        Me.rSTABUSALS.Text = "Use STAB USALS"
        Me.rSTABUSALS.UseVisualStyleBackColor = True
        '
        'rDisabled
        '
        Me.rDisabled.AutoSize = True
        Me.rDisabled.Checked = True
        Me.rDisabled.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rDisabled.Location = New System.Drawing.Point(19, 33)
        Me.rDisabled.Name = "rDisabled"
        Me.rDisabled.Size = New System.Drawing.Size(69, 17)
        Me.rDisabled.TabIndex = 18
        Me.rDisabled.TabStop = True
        Me.rDisabled.Text = "Disabled."
        Me.rDisabled.UseVisualStyleBackColor = True
        '
        'box3
        '
        Me.box3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.box3.Controls.Add(Me.chk22khz)
        Me.box3.Controls.Add(Me.Label32)
        Me.box3.Controls.Add(Me.Label31)
        Me.box3.Controls.Add(Me.Label30)
        Me.box3.Controls.Add(Me.btnLNB)
        Me.box3.Controls.Add(Me.Label22)
        Me.box3.Controls.Add(Me.Label9)
        Me.box3.Controls.Add(Me.nLOF1)
        Me.box3.Controls.Add(Me.nLOFSW)
        Me.box3.Controls.Add(Me.nLOF2)
        Me.box3.Controls.Add(Me.Label8)
        Me.box3.ForeColor = System.Drawing.Color.Blue
        Me.box3.Location = New System.Drawing.Point(12, 198)
        Me.box3.Name = "box3"
        Me.box3.Size = New System.Drawing.Size(290, 120)
        Me.box3.TabIndex = 21
        Me.box3.TabStop = False
        Me.box3.Text = "LNB"
        '
        'chk22khz
        '
        Me.chk22khz.AutoEllipsis = True
        Me.chk22khz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk22khz.Location = New System.Drawing.Point(15, 94)
        Me.chk22khz.Name = "chk22khz"
        Me.chk22khz.Size = New System.Drawing.Size(220, 19)
        Me.chk22khz.TabIndex = 31
        Me.chk22khz.Text = "Contionous 22Khz (SingleBand LNB)"
        Me.chk22khz.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(165, 74)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(29, 13)
        Me.Label32.TabIndex = 30
        Me.Label32.Text = "Mhz"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(165, 49)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(29, 13)
        Me.Label31.TabIndex = 29
        Me.Label31.Text = "Mhz"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(165, 23)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(29, 13)
        Me.Label30.TabIndex = 28
        Me.Label30.Text = "Mhz"
        '
        'btnLNB
        '
        Me.btnLNB.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLNB.Image = CType(resources.GetObject("btnLNB.Image"), System.Drawing.Image)
        Me.btnLNB.Location = New System.Drawing.Point(256, 92)
        Me.btnLNB.Name = "btnLNB"
        Me.btnLNB.Size = New System.Drawing.Size(21, 21)
        Me.btnLNB.TabIndex = 27
        Me.btnLNB.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(12, 48)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(50, 13)
        Me.Label22.TabIndex = 26
        Me.Label22.Text = "LOF SW:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(12, 71)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 13)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "LOF 2:"
        '
        'nLOF1
        '
        Me.nLOF1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nLOF1.Location = New System.Drawing.Point(70, 19)
        Me.nLOF1.Maximum = New Decimal(New Integer() {15000, 0, 0, 0})
        Me.nLOF1.Name = "nLOF1"
        Me.nLOF1.Size = New System.Drawing.Size(89, 22)
        Me.nLOF1.TabIndex = 24
        Me.nLOF1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nLOF1.Value = New Decimal(New Integer() {9750, 0, 0, 0})
        '
        'nLOFSW
        '
        Me.nLOFSW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nLOFSW.Location = New System.Drawing.Point(70, 44)
        Me.nLOFSW.Maximum = New Decimal(New Integer() {15000, 0, 0, 0})
        Me.nLOFSW.Name = "nLOFSW"
        Me.nLOFSW.Size = New System.Drawing.Size(89, 22)
        Me.nLOFSW.TabIndex = 23
        Me.nLOFSW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nLOFSW.Value = New Decimal(New Integer() {11700, 0, 0, 0})
        '
        'nLOF2
        '
        Me.nLOF2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nLOF2.Location = New System.Drawing.Point(70, 69)
        Me.nLOF2.Maximum = New Decimal(New Integer() {15000, 0, 0, 0})
        Me.nLOF2.Name = "nLOF2"
        Me.nLOF2.Size = New System.Drawing.Size(89, 22)
        Me.nLOF2.TabIndex = 22
        Me.nLOF2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nLOF2.Value = New Decimal(New Integer() {10600, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(12, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 13)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "LOF 1:"
        '
        'tScan
        '
        Me.tScan.Controls.Add(Me.box6)
        Me.tScan.ImageIndex = 1
        Me.tScan.Location = New System.Drawing.Point(4, 25)
        Me.tScan.Name = "tScan"
        Me.tScan.Padding = New System.Windows.Forms.Padding(3)
        Me.tScan.Size = New System.Drawing.Size(688, 439)
        Me.tScan.TabIndex = 1
        Me.tScan.Text = "2 - Scan range"
        Me.tScan.UseVisualStyleBackColor = True
        '
        'tSatReport
        '
        Me.tSatReport.Controls.Add(Me.Label41)
        Me.tSatReport.Controls.Add(Me.lbl_losttps)
        Me.tSatReport.Controls.Add(Me.lbl_timeelpased)
        Me.tSatReport.Controls.Add(Me.Label45)
        Me.tSatReport.Controls.Add(Me.Label43)
        Me.tSatReport.Controls.Add(Me.lbl_newtps)
        Me.tSatReport.Controls.Add(Me.Label42)
        Me.tSatReport.Controls.Add(Me.lbl_totaltps)
        Me.tSatReport.Controls.Add(Me.chkSatFeedsCheck)
        Me.tSatReport.Controls.Add(Me.chkCompareReports)
        Me.tSatReport.Controls.Add(Me.btnSendReport)
        Me.tSatReport.Controls.Add(Me.pGenealReport)
        Me.tSatReport.Controls.Add(Me.pComments)
        Me.tSatReport.Controls.Add(Me.btnUpd)
        Me.tSatReport.Controls.Add(Me.btnClearAll)
        Me.tSatReport.Controls.Add(Me.Label27)
        Me.tSatReport.Controls.Add(Me.cSatReports)
        Me.tSatReport.Controls.Add(Me.lstSatReport)
        Me.tSatReport.ImageIndex = 2
        Me.tSatReport.Location = New System.Drawing.Point(4, 25)
        Me.tSatReport.Name = "tSatReport"
        Me.tSatReport.Padding = New System.Windows.Forms.Padding(3)
        Me.tSatReport.Size = New System.Drawing.Size(688, 439)
        Me.tSatReport.TabIndex = 5
        Me.tSatReport.Text = "Reports"
        Me.tSatReport.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(174, 36)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(31, 13)
        Me.Label41.TabIndex = 44
        Me.Label41.Text = "Lost:"
        '
        'lbl_losttps
        '
        Me.lbl_losttps.BackColor = System.Drawing.Color.Black
        Me.lbl_losttps.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_losttps.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_losttps.ForeColor = System.Drawing.Color.Lime
        Me.lbl_losttps.Location = New System.Drawing.Point(213, 33)
        Me.lbl_losttps.Name = "lbl_losttps"
        Me.lbl_losttps.Size = New System.Drawing.Size(38, 18)
        Me.lbl_losttps.TabIndex = 43
        Me.lbl_losttps.Text = "-"
        Me.lbl_losttps.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_timeelpased
        '
        Me.lbl_timeelpased.BackColor = System.Drawing.Color.Black
        Me.lbl_timeelpased.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_timeelpased.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_timeelpased.ForeColor = System.Drawing.Color.Lime
        Me.lbl_timeelpased.Location = New System.Drawing.Point(339, 33)
        Me.lbl_timeelpased.Name = "lbl_timeelpased"
        Me.lbl_timeelpased.Size = New System.Drawing.Size(79, 18)
        Me.lbl_timeelpased.TabIndex = 42
        Me.lbl_timeelpased.Text = "-"
        Me.lbl_timeelpased.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(257, 36)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(76, 13)
        Me.Label45.TabIndex = 41
        Me.Label45.Text = "Time elapsed:"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(91, 36)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(33, 13)
        Me.Label43.TabIndex = 40
        Me.Label43.Text = "New:"
        '
        'lbl_newtps
        '
        Me.lbl_newtps.BackColor = System.Drawing.Color.Black
        Me.lbl_newtps.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_newtps.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_newtps.ForeColor = System.Drawing.Color.Lime
        Me.lbl_newtps.Location = New System.Drawing.Point(130, 33)
        Me.lbl_newtps.Name = "lbl_newtps"
        Me.lbl_newtps.Size = New System.Drawing.Size(38, 18)
        Me.lbl_newtps.TabIndex = 39
        Me.lbl_newtps.Text = "-"
        Me.lbl_newtps.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(6, 36)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(35, 13)
        Me.Label42.TabIndex = 38
        Me.Label42.Text = "Total:"
        '
        'lbl_totaltps
        '
        Me.lbl_totaltps.BackColor = System.Drawing.Color.Black
        Me.lbl_totaltps.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_totaltps.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_totaltps.ForeColor = System.Drawing.Color.Lime
        Me.lbl_totaltps.Location = New System.Drawing.Point(47, 33)
        Me.lbl_totaltps.Name = "lbl_totaltps"
        Me.lbl_totaltps.Size = New System.Drawing.Size(38, 18)
        Me.lbl_totaltps.TabIndex = 37
        Me.lbl_totaltps.Text = "-"
        Me.lbl_totaltps.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkSatFeedsCheck
        '
        Me.chkSatFeedsCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkSatFeedsCheck.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkSatFeedsCheck.Image = CType(resources.GetObject("chkSatFeedsCheck.Image"), System.Drawing.Image)
        Me.chkSatFeedsCheck.Location = New System.Drawing.Point(599, 6)
        Me.chkSatFeedsCheck.Name = "chkSatFeedsCheck"
        Me.chkSatFeedsCheck.Size = New System.Drawing.Size(23, 23)
        Me.chkSatFeedsCheck.TabIndex = 36
        Me.ToolTip1.SetToolTip(Me.chkSatFeedsCheck, "Show reports from other users (http://satfeeds.info)")
        Me.chkSatFeedsCheck.UseVisualStyleBackColor = True
        '
        'chkCompareReports
        '
        Me.chkCompareReports.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkCompareReports.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkCompareReports.Image = CType(resources.GetObject("chkCompareReports.Image"), System.Drawing.Image)
        Me.chkCompareReports.Location = New System.Drawing.Point(628, 6)
        Me.chkCompareReports.Name = "chkCompareReports"
        Me.chkCompareReports.Size = New System.Drawing.Size(23, 23)
        Me.chkCompareReports.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.chkCompareReports, "Compare differences between the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "last blind-scan report and this.")
        Me.chkCompareReports.UseVisualStyleBackColor = True
        '
        'btnSendReport
        '
        Me.btnSendReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSendReport.Enabled = False
        Me.btnSendReport.Image = CType(resources.GetObject("btnSendReport.Image"), System.Drawing.Image)
        Me.btnSendReport.Location = New System.Drawing.Point(656, 6)
        Me.btnSendReport.Name = "btnSendReport"
        Me.btnSendReport.Size = New System.Drawing.Size(23, 23)
        Me.btnSendReport.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.btnSendReport, "Send report to http://satfeeds.info!")
        Me.btnSendReport.UseVisualStyleBackColor = True
        '
        'pGenealReport
        '
        Me.pGenealReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pGenealReport.Controls.Add(Me.Label40)
        Me.pGenealReport.Controls.Add(Me.txtNick)
        Me.pGenealReport.Controls.Add(Me.Label37)
        Me.pGenealReport.Controls.Add(Me.Label38)
        Me.pGenealReport.Controls.Add(Me.txtDishInfo)
        Me.pGenealReport.Controls.Add(Me.cCityRep)
        Me.pGenealReport.Controls.Add(Me.cCountryRep)
        Me.pGenealReport.Controls.Add(Me.btnCloseGeneralInfo)
        Me.pGenealReport.Controls.Add(Me.Label39)
        Me.pGenealReport.Location = New System.Drawing.Point(0, 286)
        Me.pGenealReport.Name = "pGenealReport"
        Me.pGenealReport.Size = New System.Drawing.Size(688, 77)
        Me.pGenealReport.TabIndex = 33
        '
        'Label40
        '
        Me.Label40.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(44, 30)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(61, 13)
        Me.Label40.TabIndex = 35
        Me.Label40.Text = "NickName:"
        '
        'txtNick
        '
        Me.txtNick.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtNick.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNick.Location = New System.Drawing.Point(47, 45)
        Me.txtNick.MaxLength = 15
        Me.txtNick.Name = "txtNick"
        Me.txtNick.Size = New System.Drawing.Size(97, 23)
        Me.txtNick.TabIndex = 34
        '
        'Label37
        '
        Me.Label37.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(410, 29)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(94, 13)
        Me.Label37.TabIndex = 33
        Me.Label37.Text = "Country and city:"
        '
        'Label38
        '
        Me.Label38.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(147, 29)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(103, 13)
        Me.Label38.TabIndex = 32
        Me.Label38.Text = "Dish size and type:"
        '
        'txtDishInfo
        '
        Me.txtDishInfo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtDishInfo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDishInfo.Location = New System.Drawing.Point(150, 45)
        Me.txtDishInfo.MaxLength = 50
        Me.txtDishInfo.Name = "txtDishInfo"
        Me.txtDishInfo.Size = New System.Drawing.Size(252, 23)
        Me.txtDishInfo.TabIndex = 31
        '
        'cCityRep
        '
        Me.cCityRep.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cCityRep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cCityRep.FormattingEnabled = True
        Me.cCityRep.Location = New System.Drawing.Point(519, 47)
        Me.cCityRep.MaxLength = 30
        Me.cCityRep.Name = "cCityRep"
        Me.cCityRep.Size = New System.Drawing.Size(100, 21)
        Me.cCityRep.TabIndex = 30
        '
        'cCountryRep
        '
        Me.cCountryRep.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cCountryRep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cCountryRep.FormattingEnabled = True
        Me.cCountryRep.Location = New System.Drawing.Point(413, 47)
        Me.cCountryRep.MaxLength = 30
        Me.cCountryRep.Name = "cCountryRep"
        Me.cCountryRep.Size = New System.Drawing.Size(100, 21)
        Me.cCountryRep.TabIndex = 29
        '
        'btnCloseGeneralInfo
        '
        Me.btnCloseGeneralInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseGeneralInfo.FlatAppearance.BorderSize = 0
        Me.btnCloseGeneralInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseGeneralInfo.Image = CType(resources.GetObject("btnCloseGeneralInfo.Image"), System.Drawing.Image)
        Me.btnCloseGeneralInfo.Location = New System.Drawing.Point(654, 3)
        Me.btnCloseGeneralInfo.Name = "btnCloseGeneralInfo"
        Me.btnCloseGeneralInfo.Size = New System.Drawing.Size(29, 26)
        Me.btnCloseGeneralInfo.TabIndex = 6
        Me.btnCloseGeneralInfo.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(5, 4)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(137, 17)
        Me.Label39.TabIndex = 5
        Me.Label39.Text = "General information:"
        '
        'pComments
        '
        Me.pComments.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pComments.Controls.Add(Me.btnExtraReportInfo)
        Me.pComments.Controls.Add(Me.picType)
        Me.pComments.Controls.Add(Me.btnCancelReport)
        Me.pComments.Controls.Add(Me.lbl_report_title)
        Me.pComments.Controls.Add(Me.btnSubmit)
        Me.pComments.Controls.Add(Me.cFrecType)
        Me.pComments.Controls.Add(Me.Label36)
        Me.pComments.Controls.Add(Me.Label35)
        Me.pComments.Controls.Add(Me.txtNote)
        Me.pComments.Location = New System.Drawing.Point(0, 362)
        Me.pComments.Name = "pComments"
        Me.pComments.Size = New System.Drawing.Size(688, 77)
        Me.pComments.TabIndex = 8
        '
        'btnExtraReportInfo
        '
        Me.btnExtraReportInfo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnExtraReportInfo.Image = CType(resources.GetObject("btnExtraReportInfo.Image"), System.Drawing.Image)
        Me.btnExtraReportInfo.Location = New System.Drawing.Point(535, 43)
        Me.btnExtraReportInfo.Name = "btnExtraReportInfo"
        Me.btnExtraReportInfo.Size = New System.Drawing.Size(26, 23)
        Me.btnExtraReportInfo.TabIndex = 8
        Me.btnExtraReportInfo.Text = "C"
        Me.btnExtraReportInfo.UseVisualStyleBackColor = True
        '
        'picType
        '
        Me.picType.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.picType.Location = New System.Drawing.Point(505, 43)
        Me.picType.Name = "picType"
        Me.picType.Size = New System.Drawing.Size(24, 24)
        Me.picType.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picType.TabIndex = 7
        Me.picType.TabStop = False
        '
        'btnCancelReport
        '
        Me.btnCancelReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelReport.FlatAppearance.BorderSize = 0
        Me.btnCancelReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelReport.Image = CType(resources.GetObject("btnCancelReport.Image"), System.Drawing.Image)
        Me.btnCancelReport.Location = New System.Drawing.Point(654, 4)
        Me.btnCancelReport.Name = "btnCancelReport"
        Me.btnCancelReport.Size = New System.Drawing.Size(29, 26)
        Me.btnCancelReport.TabIndex = 6
        Me.btnCancelReport.UseVisualStyleBackColor = True
        '
        'lbl_report_title
        '
        Me.lbl_report_title.AutoSize = True
        Me.lbl_report_title.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_report_title.Location = New System.Drawing.Point(5, 4)
        Me.lbl_report_title.Name = "lbl_report_title"
        Me.lbl_report_title.Size = New System.Drawing.Size(301, 17)
        Me.lbl_report_title.TabIndex = 5
        Me.lbl_report_title.Text = "Add report to other users about this frequency:"
        '
        'btnSubmit
        '
        Me.btnSubmit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSubmit.Image = CType(resources.GetObject("btnSubmit.Image"), System.Drawing.Image)
        Me.btnSubmit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSubmit.Location = New System.Drawing.Point(567, 44)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(88, 23)
        Me.btnSubmit.TabIndex = 4
        Me.btnSubmit.Text = "Submit!"
        Me.btnSubmit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'cFrecType
        '
        Me.cFrecType.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cFrecType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cFrecType.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cFrecType.FormattingEnabled = True
        Me.cFrecType.Items.AddRange(New Object() {"Undefined (Default)", "Regular broadcast", "News [FEED]", "Sport [FEED]", "Entertainment [FEED]", "Fixed feed [various]", "Test card or unknown feed type", "Data channels only", "Strange Signal", "New channel(s) [Regular Broadcast]"})
        Me.cFrecType.Location = New System.Drawing.Point(323, 44)
        Me.cFrecType.Name = "cFrecType"
        Me.cFrecType.Size = New System.Drawing.Size(176, 23)
        Me.cFrecType.TabIndex = 3
        '
        'Label36
        '
        Me.Label36.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(320, 30)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(86, 13)
        Me.Label36.TabIndex = 2
        Me.Label36.Text = "Broadcast type:"
        '
        'Label35
        '
        Me.Label35.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(34, 30)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(179, 13)
        Me.Label35.TabIndex = 1
        Me.Label35.Text = "Description about this frequency:"
        '
        'txtNote
        '
        Me.txtNote.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtNote.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.Location = New System.Drawing.Point(37, 44)
        Me.txtNote.MaxLength = 100
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(275, 23)
        Me.txtNote.TabIndex = 0
        '
        'btnUpd
        '
        Me.btnUpd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpd.Image = CType(resources.GetObject("btnUpd.Image"), System.Drawing.Image)
        Me.btnUpd.Location = New System.Drawing.Point(541, 6)
        Me.btnUpd.Name = "btnUpd"
        Me.btnUpd.Size = New System.Drawing.Size(23, 23)
        Me.btnUpd.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.btnUpd, "Update report list and satfeeds.info list")
        Me.btnUpd.UseVisualStyleBackColor = True
        '
        'btnClearAll
        '
        Me.btnClearAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearAll.Image = CType(resources.GetObject("btnClearAll.Image"), System.Drawing.Image)
        Me.btnClearAll.Location = New System.Drawing.Point(570, 6)
        Me.btnClearAll.Name = "btnClearAll"
        Me.btnClearAll.Size = New System.Drawing.Size(23, 23)
        Me.btnClearAll.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.btnClearAll, "Delete all reports on the list")
        Me.btnClearAll.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 11)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(50, 13)
        Me.Label27.TabIndex = 4
        Me.Label27.Text = "Reports:"
        '
        'cSatReports
        '
        Me.cSatReports.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cSatReports.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cSatReports.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cSatReports.FormattingEnabled = True
        Me.cSatReports.Items.AddRange(New Object() {""})
        Me.cSatReports.Location = New System.Drawing.Point(62, 6)
        Me.cSatReports.Name = "cSatReports"
        Me.cSatReports.Size = New System.Drawing.Size(474, 23)
        Me.cSatReports.Sorted = True
        Me.cSatReports.TabIndex = 3
        '
        'lstSatReport
        '
        Me.lstSatReport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstSatReport.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14})
        Me.lstSatReport.ContextMenuStrip = Me.popupSatReport
        Me.lstSatReport.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSatReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lstSatReport.FullRowSelect = True
        Me.lstSatReport.GridLines = True
        Me.lstSatReport.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstSatReport.HideSelection = False
        Me.lstSatReport.Location = New System.Drawing.Point(0, 54)
        Me.lstSatReport.Name = "lstSatReport"
        Me.lstSatReport.ShowGroups = False
        Me.lstSatReport.Size = New System.Drawing.Size(688, 385)
        Me.lstSatReport.SmallImageList = Me.ImgBroadcastType
        Me.lstSatReport.TabIndex = 2
        Me.lstSatReport.UseCompatibleStateImageBehavior = False
        Me.lstSatReport.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Frequency (Mhz)"
        Me.ColumnHeader1.Width = 111
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.DisplayIndex = 2
        Me.ColumnHeader2.Text = "SR (KS)"
        Me.ColumnHeader2.Width = 73
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.DisplayIndex = 1
        Me.ColumnHeader3.Text = "Polarization"
        Me.ColumnHeader3.Width = 86
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Modulation"
        Me.ColumnHeader4.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Spectrum"
        Me.ColumnHeader5.Width = 76
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "FEC"
        Me.ColumnHeader6.Width = 48
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "RollOff"
        Me.ColumnHeader7.Width = 52
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Pilot"
        Me.ColumnHeader8.Width = 44
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "CM"
        Me.ColumnHeader9.Width = 41
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "RFLevel"
        Me.ColumnHeader10.Width = 56
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "SNR"
        Me.ColumnHeader11.Width = 58
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Carrier"
        Me.ColumnHeader12.Width = 86
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "BitRate"
        Me.ColumnHeader13.Width = 80
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "User Reports"
        Me.ColumnHeader14.Width = 100
        '
        'popupSatReport
        '
        Me.popupSatReport.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem, Me.PatternConfigToolStripMenuItem, Me.ToolStripSeparator1, Me.PlayToolStripMenuItem, Me.Play2ToolStripMenuItem, Me.ToolStripSeparator8, Me.AddReportToOtherUsersAboutThisFrequencyToolStripMenuItem})
        Me.popupSatReport.Name = "popupSatReport"
        Me.popupSatReport.Size = New System.Drawing.Size(150, 126)
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Enabled = False
        Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'PatternConfigToolStripMenuItem
        '
        Me.PatternConfigToolStripMenuItem.Image = CType(resources.GetObject("PatternConfigToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PatternConfigToolStripMenuItem.Name = "PatternConfigToolStripMenuItem"
        Me.PatternConfigToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.PatternConfigToolStripMenuItem.Text = "Pattern config"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(146, 6)
        '
        'PlayToolStripMenuItem
        '
        Me.PlayToolStripMenuItem.Enabled = False
        Me.PlayToolStripMenuItem.Image = CType(resources.GetObject("PlayToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PlayToolStripMenuItem.Name = "PlayToolStripMenuItem"
        Me.PlayToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.PlayToolStripMenuItem.Text = "Play"
        '
        'Play2ToolStripMenuItem
        '
        Me.Play2ToolStripMenuItem.Enabled = False
        Me.Play2ToolStripMenuItem.Image = CType(resources.GetObject("Play2ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Play2ToolStripMenuItem.Name = "Play2ToolStripMenuItem"
        Me.Play2ToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.Play2ToolStripMenuItem.Text = "Play 2"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(146, 6)
        '
        'AddReportToOtherUsersAboutThisFrequencyToolStripMenuItem
        '
        Me.AddReportToOtherUsersAboutThisFrequencyToolStripMenuItem.Enabled = False
        Me.AddReportToOtherUsersAboutThisFrequencyToolStripMenuItem.Image = CType(resources.GetObject("AddReportToOtherUsersAboutThisFrequencyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddReportToOtherUsersAboutThisFrequencyToolStripMenuItem.Name = "AddReportToOtherUsersAboutThisFrequencyToolStripMenuItem"
        Me.AddReportToOtherUsersAboutThisFrequencyToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.AddReportToOtherUsersAboutThisFrequencyToolStripMenuItem.Text = "Add report ..."
        '
        'ImgBroadcastType
        '
        Me.ImgBroadcastType.ImageStream = CType(resources.GetObject("ImgBroadcastType.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgBroadcastType.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgBroadcastType.Images.SetKeyName(0, "0.png")
        Me.ImgBroadcastType.Images.SetKeyName(1, "1.png")
        Me.ImgBroadcastType.Images.SetKeyName(2, "2.png")
        Me.ImgBroadcastType.Images.SetKeyName(3, "3.png")
        Me.ImgBroadcastType.Images.SetKeyName(4, "4.png")
        Me.ImgBroadcastType.Images.SetKeyName(5, "5.png")
        Me.ImgBroadcastType.Images.SetKeyName(6, "6.png")
        Me.ImgBroadcastType.Images.SetKeyName(7, "7.png")
        Me.ImgBroadcastType.Images.SetKeyName(8, "8.png")
        Me.ImgBroadcastType.Images.SetKeyName(9, "9.png")
        Me.ImgBroadcastType.Images.SetKeyName(10, "10.png")
        '
        'tReport
        '
        Me.tReport.BackColor = System.Drawing.Color.Transparent
        Me.tReport.Controls.Add(Me.txtReports)
        Me.tReport.ImageIndex = 3
        Me.tReport.Location = New System.Drawing.Point(4, 25)
        Me.tReport.Name = "tReport"
        Me.tReport.Padding = New System.Windows.Forms.Padding(3)
        Me.tReport.Size = New System.Drawing.Size(688, 439)
        Me.tReport.TabIndex = 4
        Me.tReport.Text = "General report"
        '
        'txtReports
        '
        Me.txtReports.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReports.Location = New System.Drawing.Point(6, 6)
        Me.txtReports.Multiline = True
        Me.txtReports.Name = "txtReports"
        Me.txtReports.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtReports.Size = New System.Drawing.Size(459, 99)
        Me.txtReports.TabIndex = 0
        '
        'tMultiScan
        '
        Me.tMultiScan.Controls.Add(Me.btnUpdateSatprof)
        Me.tMultiScan.Controls.Add(Me.chkLoopScan)
        Me.tMultiScan.Controls.Add(Me.Label33)
        Me.tMultiScan.Controls.Add(Me.lstProfiles)
        Me.tMultiScan.ImageIndex = 6
        Me.tMultiScan.Location = New System.Drawing.Point(4, 25)
        Me.tMultiScan.Name = "tMultiScan"
        Me.tMultiScan.Size = New System.Drawing.Size(688, 439)
        Me.tMultiScan.TabIndex = 6
        Me.tMultiScan.Text = "Multi-Sat Scanner"
        Me.tMultiScan.UseVisualStyleBackColor = True
        '
        'btnUpdateSatprof
        '
        Me.btnUpdateSatprof.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdateSatprof.Image = CType(resources.GetObject("btnUpdateSatprof.Image"), System.Drawing.Image)
        Me.btnUpdateSatprof.Location = New System.Drawing.Point(656, 11)
        Me.btnUpdateSatprof.Name = "btnUpdateSatprof"
        Me.btnUpdateSatprof.Size = New System.Drawing.Size(23, 23)
        Me.btnUpdateSatprof.TabIndex = 64
        Me.ToolTip1.SetToolTip(Me.btnUpdateSatprof, "Refresh Sat Profiles list")
        Me.btnUpdateSatprof.UseVisualStyleBackColor = True
        '
        'chkLoopScan
        '
        Me.chkLoopScan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkLoopScan.AutoSize = True
        Me.chkLoopScan.Location = New System.Drawing.Point(558, 15)
        Me.chkLoopScan.Name = "chkLoopScan"
        Me.chkLoopScan.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkLoopScan.Size = New System.Drawing.Size(92, 17)
        Me.chkLoopScan.TabIndex = 63
        Me.chkLoopScan.Text = "Infinite Loop"
        Me.chkLoopScan.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(3, 2)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(560, 32)
        Me.Label33.TabIndex = 62
        Me.Label33.Text = "Tip: Only the checked satellites will be scanned." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tip: Drag and drop is " &
    "supported. You can change the scan order."
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstProfiles
        '
        Me.lstProfiles.AllowDrop = True
        Me.lstProfiles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.lstProfiles.CheckBoxes = True
        Me.lstProfiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmName, Me.clmStatus})
        Me.lstProfiles.ContextMenuStrip = Me.popupMultiSat
        Me.lstProfiles.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lstProfiles.FullRowSelect = True
        Me.lstProfiles.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstProfiles.HideSelection = False
        Me.lstProfiles.Location = New System.Drawing.Point(2, 42)
        Me.lstProfiles.MultiSelect = False
        Me.lstProfiles.Name = "lstProfiles"
        Me.lstProfiles.ShowGroups = False
        Me.lstProfiles.Size = New System.Drawing.Size(685, 394)
        Me.lstProfiles.TabIndex = 61
        Me.lstProfiles.UseCompatibleStateImageBehavior = False
        Me.lstProfiles.View = System.Windows.Forms.View.Details
        '
        'clmName
        '
        Me.clmName.Text = "Satellite Profile"
        Me.clmName.Width = 329
        '
        'clmStatus
        '
        Me.clmStatus.Text = "Status"
        Me.clmStatus.Width = 315
        '
        'popupMultiSat
        '
        Me.popupMultiSat.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectNoneToolStripMenuItem, Me.SelectAllToolStripMenuItem, Me.ToolStripSeparator7, Me.ConfigToolStripMenuItem})
        Me.popupMultiSat.Name = "popupMultiSat"
        Me.popupMultiSat.Size = New System.Drawing.Size(136, 76)
        '
        'SelectNoneToolStripMenuItem
        '
        Me.SelectNoneToolStripMenuItem.Name = "SelectNoneToolStripMenuItem"
        Me.SelectNoneToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.SelectNoneToolStripMenuItem.Text = "Select none"
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select all"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(132, 6)
        '
        'ConfigToolStripMenuItem
        '
        Me.ConfigToolStripMenuItem.Image = CType(resources.GetObject("ConfigToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ConfigToolStripMenuItem.Name = "ConfigToolStripMenuItem"
        Me.ConfigToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.ConfigToolStripMenuItem.Text = "Config"
        '
        'img_tabcontrol
        '
        Me.img_tabcontrol.ImageStream = CType(resources.GetObject("img_tabcontrol.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.img_tabcontrol.TransparentColor = System.Drawing.Color.Transparent
        Me.img_tabcontrol.Images.SetKeyName(0, "1-PCI-card.png")
        Me.img_tabcontrol.Images.SetKeyName(1, "antenna.png")
        Me.img_tabcontrol.Images.SetKeyName(2, "gpm_statistics.png")
        Me.img_tabcontrol.Images.SetKeyName(3, "my_reports.png")
        Me.img_tabcontrol.Images.SetKeyName(4, "satellite_24_hot.png")
        Me.img_tabcontrol.Images.SetKeyName(5, "LNB.png")
        Me.img_tabcontrol.Images.SetKeyName(6, "satellite_24_hot.png")
        '
        'menuLNB
        '
        Me.menuLNB.DropShadowEnabled = False
        Me.menuLNB.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KULinearToolStripMenuItem, Me.KUCircularToolStripMenuItem, Me.CBandToolStripMenuItem, Me.DSSToolStripMenuItem, Me.LBandToolStripMenuItem, Me.ToolStripSeparator5, Me.AllowAllFreqToolStripMenuItem})
        Me.menuLNB.Name = "menuLNB"
        Me.menuLNB.ShowImageMargin = False
        Me.menuLNB.ShowItemToolTips = False
        Me.menuLNB.Size = New System.Drawing.Size(197, 142)
        '
        'KULinearToolStripMenuItem
        '
        Me.KULinearToolStripMenuItem.Name = "KULinearToolStripMenuItem"
        Me.KULinearToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.KULinearToolStripMenuItem.Text = "KU-Linear (Universal)"
        '
        'KUCircularToolStripMenuItem
        '
        Me.KUCircularToolStripMenuItem.Name = "KUCircularToolStripMenuItem"
        Me.KUCircularToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.KUCircularToolStripMenuItem.Text = "KU-Circular (Standard, USA)"
        '
        'CBandToolStripMenuItem
        '
        Me.CBandToolStripMenuItem.Name = "CBandToolStripMenuItem"
        Me.CBandToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.CBandToolStripMenuItem.Text = "C-Band"
        '
        'DSSToolStripMenuItem
        '
        Me.DSSToolStripMenuItem.Name = "DSSToolStripMenuItem"
        Me.DSSToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.DSSToolStripMenuItem.Text = "DSS"
        '
        'LBandToolStripMenuItem
        '
        Me.LBandToolStripMenuItem.Name = "LBandToolStripMenuItem"
        Me.LBandToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.LBandToolStripMenuItem.Text = "L-Band"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(193, 6)
        '
        'AllowAllFreqToolStripMenuItem
        '
        Me.AllowAllFreqToolStripMenuItem.Name = "AllowAllFreqToolStripMenuItem"
        Me.AllowAllFreqToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.AllowAllFreqToolStripMenuItem.Text = "Costum"
        '
        'exeDialog
        '
        Me.exeDialog.FileName = "OpenFileDialog1"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnNewProfile)
        Me.GroupBox2.Controls.Add(Me.btnRenameProfile)
        Me.GroupBox2.Controls.Add(Me.cGlobalProfiles)
        Me.GroupBox2.Controls.Add(Me.btnSaveProf)
        Me.GroupBox2.Controls.Add(Me.btnRemoveProf)
        Me.GroupBox2.Controls.Add(Me.btnStart)
        Me.GroupBox2.Controls.Add(Me.picInfo)
        Me.GroupBox2.Controls.Add(Me.btnRun)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(5, 508)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(696, 51)
        Me.GroupBox2.TabIndex = 56
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Global Satellite Profiles:"
        '
        'btnNewProfile
        '
        Me.btnNewProfile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNewProfile.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnNewProfile.Image = CType(resources.GetObject("btnNewProfile.Image"), System.Drawing.Image)
        Me.btnNewProfile.Location = New System.Drawing.Point(10, 19)
        Me.btnNewProfile.Name = "btnNewProfile"
        Me.btnNewProfile.Size = New System.Drawing.Size(23, 23)
        Me.btnNewProfile.TabIndex = 59
        Me.ToolTip1.SetToolTip(Me.btnNewProfile, "New profile")
        Me.btnNewProfile.UseVisualStyleBackColor = False
        '
        'btnRenameProfile
        '
        Me.btnRenameProfile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRenameProfile.Enabled = False
        Me.btnRenameProfile.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRenameProfile.Image = CType(resources.GetObject("btnRenameProfile.Image"), System.Drawing.Image)
        Me.btnRenameProfile.Location = New System.Drawing.Point(315, 19)
        Me.btnRenameProfile.Name = "btnRenameProfile"
        Me.btnRenameProfile.Size = New System.Drawing.Size(23, 23)
        Me.btnRenameProfile.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.btnRenameProfile, "Rename")
        Me.btnRenameProfile.UseVisualStyleBackColor = False
        '
        'picInfo
        '
        Me.picInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picInfo.Image = CType(resources.GetObject("picInfo.Image"), System.Drawing.Image)
        Me.picInfo.Location = New System.Drawing.Point(375, 13)
        Me.picInfo.Name = "picInfo"
        Me.picInfo.Size = New System.Drawing.Size(21, 35)
        Me.picInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picInfo.TabIndex = 58
        Me.picInfo.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picInfo, resources.GetString("picInfo.ToolTip"))
        '
        'btnRun
        '
        Me.btnRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRun.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRun.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRun.Location = New System.Drawing.Point(407, 10)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(137, 35)
        Me.btnRun.TabIndex = 57
        Me.btnRun.Text = "-"
        Me.btnRun.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 200
        Me.ToolTip1.AutoPopDelay = 20000
        Me.ToolTip1.BackColor = System.Drawing.Color.White
        Me.ToolTip1.InitialDelay = 200
        Me.ToolTip1.ReshowDelay = 40
        '
        'work_loadsatreport
        '
        Me.work_loadsatreport.WorkerReportsProgress = True
        Me.work_loadsatreport.WorkerSupportsCancellation = True
        '
        'fMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(714, 599)
        Me.Controls.Add(Me.sStatus)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(730, 637)
        Me.Name = "fMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Easy BlindScan"
        Me.box1.ResumeLayout(False)
        Me.box1.PerformLayout()
        CType(Me.nMinSNRDVBS2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nMinSNRDVBS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.box2.ResumeLayout(False)
        Me.box2.PerformLayout()
        Me.box6.ResumeLayout(False)
        Me.box6.PerformLayout()
        CType(Me.nFecStop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nSteps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nSRStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nFecStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nSRStop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sStatus.ResumeLayout(False)
        Me.sStatus.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tConfig.ResumeLayout(False)
        Me.box4.ResumeLayout(False)
        Me.box4.PerformLayout()
        CType(Me.nDiseqc11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nDiseqc10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nToneBurst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.box5.ResumeLayout(False)
        Me.box5.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nStartWait, System.ComponentModel.ISupportInitialize).EndInit()
        Me.boxUSALS.ResumeLayout(False)
        Me.boxUSALS.PerformLayout()
        CType(Me.nLong, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nLat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nWait, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nD12Pos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.box3.ResumeLayout(False)
        Me.box3.PerformLayout()
        CType(Me.nLOF1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nLOFSW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nLOF2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tScan.ResumeLayout(False)
        Me.tSatReport.ResumeLayout(False)
        Me.tSatReport.PerformLayout()
        Me.pGenealReport.ResumeLayout(False)
        Me.pGenealReport.PerformLayout()
        Me.pComments.ResumeLayout(False)
        Me.pComments.PerformLayout()
        CType(Me.picType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popupSatReport.ResumeLayout(False)
        Me.tReport.ResumeLayout(False)
        Me.tReport.PerformLayout()
        Me.tMultiScan.ResumeLayout(False)
        Me.tMultiScan.PerformLayout()
        Me.popupMultiSat.ResumeLayout(False)
        Me.menuLNB.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.picInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
