<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fOptions
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Device Settings")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Main Player")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Optional Player")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Copy Pattern")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Satellite Reports")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fOptions))
        Me.exeDialog = New System.Windows.Forms.OpenFileDialog
        Me.tree = New System.Windows.Forms.TreeView
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.pSatelliteReports = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.chkCloseInstance = New System.Windows.Forms.CheckBox
        Me.chkkHz = New System.Windows.Forms.CheckBox
        Me.btnArg = New System.Windows.Forms.Button
        Me.txtArg = New System.Windows.Forms.TextBox
        Me.picInfo = New System.Windows.Forms.PictureBox
        Me.box1 = New System.Windows.Forms.GroupBox
        Me.txtVLCPath = New System.Windows.Forms.TextBox
        Me.btnPath = New System.Windows.Forms.Button
        Me.pDevConfig = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnStopDevice = New System.Windows.Forms.Button
        Me.btnRefreshDevList = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.chkLNBPoweroff = New System.Windows.Forms.CheckBox
        Me.chkLnbPower = New System.Windows.Forms.CheckBox
        Me.chkVoltageBoost = New System.Windows.Forms.CheckBox
        Me.chkDirectHW = New System.Windows.Forms.CheckBox
        Me.chkTrickApsk = New System.Windows.Forms.CheckBox
        Me.cS2rolloff = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cS2Pilot = New System.Windows.Forms.ComboBox
        Me.cSpectral = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cMod = New System.Windows.Forms.ComboBox
        Me.cBDAType = New System.Windows.Forms.ComboBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fileDialog = New System.Windows.Forms.OpenFileDialog
        Me.popupMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mVLCdemo = New System.Windows.Forms.ToolStripMenuItem
        Me.TSReaderDemoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TSReaderRegeditModToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.pCopyPattern = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCopyResults = New System.Windows.Forms.TextBox
        Me.lblCopyPatternSample = New System.Windows.Forms.Label
        Me.txtCopyPattern = New System.Windows.Forms.TextBox
        Me.lbl_title = New System.Windows.Forms.Label
        Me.pSatRep = New System.Windows.Forms.Panel
        Me.btnBackColorList = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnColorOld = New System.Windows.Forms.Button
        Me.btnColorNew = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lbl_acurracy = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.tUmbral = New System.Windows.Forms.TrackBar
        Me.dlgColor = New System.Windows.Forms.ColorDialog
        Me.pSatelliteReports.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.box1.SuspendLayout()
        Me.pDevConfig.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popupMenu.SuspendLayout()
        Me.pCopyPattern.SuspendLayout()
        Me.pSatRep.SuspendLayout()
        CType(Me.tUmbral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'exeDialog
        '
        Me.exeDialog.FileName = "OpenFileDialog1"
        '
        'tree
        '
        Me.tree.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tree.FullRowSelect = True
        Me.tree.HideSelection = False
        Me.tree.Location = New System.Drawing.Point(6, 12)
        Me.tree.Name = "tree"
        TreeNode1.Name = "nDev"
        TreeNode1.Text = "Device Settings"
        TreeNode2.Name = "nMainPlayer"
        TreeNode2.Text = "Main Player"
        TreeNode3.Name = "nOptionalPlayer"
        TreeNode3.Text = "Optional Player"
        TreeNode4.Name = "nPattern"
        TreeNode4.Text = "Copy Pattern"
        TreeNode5.Name = "nSatRep"
        TreeNode5.Text = "Satellite Reports"
        Me.tree.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4, TreeNode5})
        Me.tree.Scrollable = False
        Me.tree.ShowLines = False
        Me.tree.ShowPlusMinus = False
        Me.tree.ShowRootLines = False
        Me.tree.Size = New System.Drawing.Size(132, 315)
        Me.tree.TabIndex = 11
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(559, 313)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(66, 21)
        Me.btnSave.TabIndex = 13
        Me.btnSave.Text = "&OK"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(487, 313)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(66, 21)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'pSatelliteReports
        '
        Me.pSatelliteReports.Controls.Add(Me.GroupBox1)
        Me.pSatelliteReports.Controls.Add(Me.box1)
        Me.pSatelliteReports.Location = New System.Drawing.Point(144, 31)
        Me.pSatelliteReports.Name = "pSatelliteReports"
        Me.pSatelliteReports.Size = New System.Drawing.Size(481, 279)
        Me.pSatelliteReports.TabIndex = 15
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.chkCloseInstance)
        Me.GroupBox1.Controls.Add(Me.chkkHz)
        Me.GroupBox1.Controls.Add(Me.btnArg)
        Me.GroupBox1.Controls.Add(Me.txtArg)
        Me.GroupBox1.Controls.Add(Me.picInfo)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 56)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(475, 220)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Command-Line"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(241, 188)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(15, 23)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 31
        Me.PictureBox2.TabStop = False
        '
        'chkCloseInstance
        '
        Me.chkCloseInstance.AutoSize = True
        Me.chkCloseInstance.Location = New System.Drawing.Point(6, 191)
        Me.chkCloseInstance.Name = "chkCloseInstance"
        Me.chkCloseInstance.Size = New System.Drawing.Size(219, 17)
        Me.chkCloseInstance.TabIndex = 30
        Me.chkCloseInstance.Text = "Close all instances before opening again."
        Me.chkCloseInstance.UseVisualStyleBackColor = True
        '
        'chkkHz
        '
        Me.chkkHz.AutoSize = True
        Me.chkkHz.Location = New System.Drawing.Point(6, 168)
        Me.chkkHz.Name = "chkkHz"
        Me.chkkHz.Size = New System.Drawing.Size(358, 17)
        Me.chkkHz.TabIndex = 29
        Me.chkkHz.Text = "Send variables in kHz for Frecuency and LOF's (For VLC, for example)."
        Me.chkkHz.UseVisualStyleBackColor = True
        '
        'btnArg
        '
        Me.btnArg.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnArg.Image = CType(resources.GetObject("btnArg.Image"), System.Drawing.Image)
        Me.btnArg.Location = New System.Drawing.Point(448, 141)
        Me.btnArg.Name = "btnArg"
        Me.btnArg.Size = New System.Drawing.Size(21, 21)
        Me.btnArg.TabIndex = 28
        Me.btnArg.UseVisualStyleBackColor = True
        '
        'txtArg
        '
        Me.txtArg.Location = New System.Drawing.Point(6, 19)
        Me.txtArg.MaxLength = 500
        Me.txtArg.Multiline = True
        Me.txtArg.Name = "txtArg"
        Me.txtArg.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtArg.Size = New System.Drawing.Size(436, 143)
        Me.txtArg.TabIndex = 3
        '
        'picInfo
        '
        Me.picInfo.Image = CType(resources.GetObject("picInfo.Image"), System.Drawing.Image)
        Me.picInfo.Location = New System.Drawing.Point(448, 16)
        Me.picInfo.Name = "picInfo"
        Me.picInfo.Size = New System.Drawing.Size(21, 27)
        Me.picInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picInfo.TabIndex = 7
        Me.picInfo.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picInfo, resources.GetString("picInfo.ToolTip"))
        '
        'box1
        '
        Me.box1.Controls.Add(Me.txtVLCPath)
        Me.box1.Controls.Add(Me.btnPath)
        Me.box1.Location = New System.Drawing.Point(3, 3)
        Me.box1.Name = "box1"
        Me.box1.Size = New System.Drawing.Size(475, 47)
        Me.box1.TabIndex = 5
        Me.box1.TabStop = False
        Me.box1.Text = "Player Path"
        '
        'txtVLCPath
        '
        Me.txtVLCPath.Location = New System.Drawing.Point(6, 19)
        Me.txtVLCPath.Name = "txtVLCPath"
        Me.txtVLCPath.Size = New System.Drawing.Size(436, 22)
        Me.txtVLCPath.TabIndex = 1
        '
        'btnPath
        '
        Me.btnPath.Location = New System.Drawing.Point(448, 19)
        Me.btnPath.Name = "btnPath"
        Me.btnPath.Size = New System.Drawing.Size(21, 20)
        Me.btnPath.TabIndex = 0
        Me.btnPath.Text = ".."
        Me.btnPath.UseVisualStyleBackColor = True
        '
        'pDevConfig
        '
        Me.pDevConfig.Controls.Add(Me.GroupBox2)
        Me.pDevConfig.Controls.Add(Me.PictureBox1)
        Me.pDevConfig.Controls.Add(Me.chkLNBPoweroff)
        Me.pDevConfig.Controls.Add(Me.chkLnbPower)
        Me.pDevConfig.Controls.Add(Me.chkVoltageBoost)
        Me.pDevConfig.Controls.Add(Me.chkDirectHW)
        Me.pDevConfig.Controls.Add(Me.chkTrickApsk)
        Me.pDevConfig.Controls.Add(Me.cS2rolloff)
        Me.pDevConfig.Controls.Add(Me.Label5)
        Me.pDevConfig.Controls.Add(Me.cS2Pilot)
        Me.pDevConfig.Controls.Add(Me.cSpectral)
        Me.pDevConfig.Controls.Add(Me.Label4)
        Me.pDevConfig.Controls.Add(Me.Label3)
        Me.pDevConfig.Controls.Add(Me.Label2)
        Me.pDevConfig.Controls.Add(Me.Label6)
        Me.pDevConfig.Controls.Add(Me.cMod)
        Me.pDevConfig.Controls.Add(Me.cBDAType)
        Me.pDevConfig.Location = New System.Drawing.Point(144, 31)
        Me.pDevConfig.Name = "pDevConfig"
        Me.pDevConfig.Size = New System.Drawing.Size(481, 279)
        Me.pDevConfig.TabIndex = 17
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnStopDevice)
        Me.GroupBox2.Controls.Add(Me.btnRefreshDevList)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 207)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(309, 63)
        Me.GroupBox2.TabIndex = 32
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Misc"
        '
        'btnStopDevice
        '
        Me.btnStopDevice.Location = New System.Drawing.Point(160, 24)
        Me.btnStopDevice.Name = "btnStopDevice"
        Me.btnStopDevice.Size = New System.Drawing.Size(133, 25)
        Me.btnStopDevice.TabIndex = 1
        Me.btnStopDevice.Text = "Stop() Device"
        Me.btnStopDevice.UseVisualStyleBackColor = True
        '
        'btnRefreshDevList
        '
        Me.btnRefreshDevList.Location = New System.Drawing.Point(14, 24)
        Me.btnRefreshDevList.Name = "btnRefreshDevList"
        Me.btnRefreshDevList.Size = New System.Drawing.Size(133, 25)
        Me.btnRefreshDevList.TabIndex = 0
        Me.btnRefreshDevList.Text = "Refresh device list"
        Me.btnRefreshDevList.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(446, 247)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(26, 29)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 31
        Me.PictureBox1.TabStop = False
        '
        'chkLNBPoweroff
        '
        Me.chkLNBPoweroff.AutoSize = True
        Me.chkLNBPoweroff.Location = New System.Drawing.Point(257, 156)
        Me.chkLNBPoweroff.Name = "chkLNBPoweroff"
        Me.chkLNBPoweroff.Size = New System.Drawing.Size(143, 17)
        Me.chkLNBPoweroff.TabIndex = 30
        Me.chkLNBPoweroff.Text = "Power-off LNB on stop"
        Me.chkLNBPoweroff.UseVisualStyleBackColor = True
        '
        'chkLnbPower
        '
        Me.chkLnbPower.AutoSize = True
        Me.chkLnbPower.Location = New System.Drawing.Point(152, 179)
        Me.chkLnbPower.Name = "chkLnbPower"
        Me.chkLnbPower.Size = New System.Drawing.Size(81, 17)
        Me.chkLnbPower.TabIndex = 29
        Me.chkLnbPower.Text = "LNB Power"
        Me.chkLnbPower.UseVisualStyleBackColor = True
        '
        'chkVoltageBoost
        '
        Me.chkVoltageBoost.AutoSize = True
        Me.chkVoltageBoost.Location = New System.Drawing.Point(152, 156)
        Me.chkVoltageBoost.Name = "chkVoltageBoost"
        Me.chkVoltageBoost.Size = New System.Drawing.Size(99, 17)
        Me.chkVoltageBoost.TabIndex = 28
        Me.chkVoltageBoost.Text = "Voltage Boost"
        Me.chkVoltageBoost.UseVisualStyleBackColor = True
        '
        'chkDirectHW
        '
        Me.chkDirectHW.AutoSize = True
        Me.chkDirectHW.Location = New System.Drawing.Point(12, 179)
        Me.chkDirectHW.Name = "chkDirectHW"
        Me.chkDirectHW.Size = New System.Drawing.Size(120, 17)
        Me.chkDirectHW.TabIndex = 27
        Me.chkDirectHW.Text = "Direct HW Control"
        Me.chkDirectHW.UseVisualStyleBackColor = True
        '
        'chkTrickApsk
        '
        Me.chkTrickApsk.AutoSize = True
        Me.chkTrickApsk.Location = New System.Drawing.Point(12, 156)
        Me.chkTrickApsk.Name = "chkTrickApsk"
        Me.chkTrickApsk.Size = New System.Drawing.Size(77, 17)
        Me.chkTrickApsk.TabIndex = 26
        Me.chkTrickApsk.Text = "Trick APSK"
        Me.chkTrickApsk.UseVisualStyleBackColor = True
        '
        'cS2rolloff
        '
        Me.cS2rolloff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cS2rolloff.FormattingEnabled = True
        Me.cS2rolloff.Items.AddRange(New Object() {"Autodetect", "0.20", "0.25", "0.35"})
        Me.cS2rolloff.Location = New System.Drawing.Point(117, 126)
        Me.cS2rolloff.Name = "cS2rolloff"
        Me.cS2rolloff.Size = New System.Drawing.Size(280, 21)
        Me.cS2rolloff.TabIndex = 25
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 129)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 13)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "DVB-S2 Rolloff:"
        '
        'cS2Pilot
        '
        Me.cS2Pilot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cS2Pilot.FormattingEnabled = True
        Me.cS2Pilot.Items.AddRange(New Object() {"Autodetect", "OFF", "ON"})
        Me.cS2Pilot.Location = New System.Drawing.Point(117, 99)
        Me.cS2Pilot.Name = "cS2Pilot"
        Me.cS2Pilot.Size = New System.Drawing.Size(280, 21)
        Me.cS2Pilot.TabIndex = 23
        '
        'cSpectral
        '
        Me.cSpectral.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cSpectral.FormattingEnabled = True
        Me.cSpectral.Items.AddRange(New Object() {"Autodetect", "NORMAL", "INVERTED"})
        Me.cSpectral.Location = New System.Drawing.Point(117, 72)
        Me.cSpectral.Name = "cSpectral"
        Me.cSpectral.Size = New System.Drawing.Size(280, 21)
        Me.cSpectral.TabIndex = 22
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "DVB-S2 Pilot:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Spectral inversion:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Modulation:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "BDA Type:"
        '
        'cMod
        '
        Me.cMod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cMod.FormattingEnabled = True
        Me.cMod.Items.AddRange(New Object() {"Autodetect", "QPSK, DVB-S, S", "8PSK, DVB-S2, S2", "16APSK", "32APSK", "QPSK2, QPSK-S2", "QPSK-T, QPSK_T", "8PSK-T, 8PSK_T", "16PSK-T, 16PSK_T", "DirecTV, DSS"})
        Me.cMod.Location = New System.Drawing.Point(117, 45)
        Me.cMod.Name = "cMod"
        Me.cMod.Size = New System.Drawing.Size(280, 21)
        Me.cMod.TabIndex = 17
        '
        'cBDAType
        '
        Me.cBDAType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cBDAType.FormattingEnabled = True
        Me.cBDAType.Items.AddRange(New Object() {"Autodetect", "WIN7 - Microsoft Windows 7 BDA extension", "TT - Technotrend BDA API", "TH - Twinhan(Azurewave) BDA extension", "TV - TeVii BDA API", "TBS - Turbosight BDA extension (CX2388x based)", "QBOX - Turbosight-QBOX BDA extension (Cypress FX2 based)", "TBS_NXP - Turbosight-NXP BDA extension (SAA7160 based)", "DW - DvbWorld BDA extension", "CXT - Conexant BDA extension", "HAUP - Hauppauge BDA extension", "OMC - Omicom BDA extension"})
        Me.cBDAType.Location = New System.Drawing.Point(117, 18)
        Me.cBDAType.Name = "cBDAType"
        Me.cBDAType.Size = New System.Drawing.Size(280, 21)
        Me.cBDAType.TabIndex = 16
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 200
        Me.ToolTip1.AutoPopDelay = 20000
        Me.ToolTip1.BackColor = System.Drawing.Color.White
        Me.ToolTip1.InitialDelay = 200
        Me.ToolTip1.ReshowDelay = 40
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Help:"
        '
        'fileDialog
        '
        Me.fileDialog.FileName = "vlc.exe"
        '
        'popupMenu
        '
        Me.popupMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mVLCdemo, Me.TSReaderDemoToolStripMenuItem, Me.TSReaderRegeditModToolStripMenuItem})
        Me.popupMenu.Name = "popupMenu"
        Me.popupMenu.Size = New System.Drawing.Size(203, 70)
        '
        'mVLCdemo
        '
        Me.mVLCdemo.Name = "mVLCdemo"
        Me.mVLCdemo.Size = New System.Drawing.Size(202, 22)
        Me.mVLCdemo.Text = "VLC 1.0.x - 1.1.x (Demo)"
        '
        'TSReaderDemoToolStripMenuItem
        '
        Me.TSReaderDemoToolStripMenuItem.Name = "TSReaderDemoToolStripMenuItem"
        Me.TSReaderDemoToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.TSReaderDemoToolStripMenuItem.Text = "TSReader (Demo)"
        '
        'TSReaderRegeditModToolStripMenuItem
        '
        Me.TSReaderRegeditModToolStripMenuItem.CheckOnClick = True
        Me.TSReaderRegeditModToolStripMenuItem.Name = "TSReaderRegeditModToolStripMenuItem"
        Me.TSReaderRegeditModToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.TSReaderRegeditModToolStripMenuItem.Text = "TSReader (Regedit mod)"
        '
        'pCopyPattern
        '
        Me.pCopyPattern.Controls.Add(Me.Label1)
        Me.pCopyPattern.Controls.Add(Me.txtCopyResults)
        Me.pCopyPattern.Controls.Add(Me.lblCopyPatternSample)
        Me.pCopyPattern.Controls.Add(Me.txtCopyPattern)
        Me.pCopyPattern.Location = New System.Drawing.Point(144, 31)
        Me.pCopyPattern.Name = "pCopyPattern"
        Me.pCopyPattern.Size = New System.Drawing.Size(481, 279)
        Me.pCopyPattern.TabIndex = 18
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 126)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Result:"
        '
        'txtCopyResults
        '
        Me.txtCopyResults.BackColor = System.Drawing.SystemColors.Control
        Me.txtCopyResults.Location = New System.Drawing.Point(12, 142)
        Me.txtCopyResults.Multiline = True
        Me.txtCopyResults.Name = "txtCopyResults"
        Me.txtCopyResults.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCopyResults.Size = New System.Drawing.Size(460, 128)
        Me.txtCopyResults.TabIndex = 2
        '
        'lblCopyPatternSample
        '
        Me.lblCopyPatternSample.Location = New System.Drawing.Point(9, 4)
        Me.lblCopyPatternSample.Name = "lblCopyPatternSample"
        Me.lblCopyPatternSample.Size = New System.Drawing.Size(460, 40)
        Me.lblCopyPatternSample.TabIndex = 1
        Me.lblCopyPatternSample.Text = resources.GetString("lblCopyPatternSample.Text")
        '
        'txtCopyPattern
        '
        Me.txtCopyPattern.Location = New System.Drawing.Point(12, 56)
        Me.txtCopyPattern.Multiline = True
        Me.txtCopyPattern.Name = "txtCopyPattern"
        Me.txtCopyPattern.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCopyPattern.Size = New System.Drawing.Size(460, 62)
        Me.txtCopyPattern.TabIndex = 0
        '
        'lbl_title
        '
        Me.lbl_title.AutoSize = True
        Me.lbl_title.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_title.Location = New System.Drawing.Point(150, 9)
        Me.lbl_title.Name = "lbl_title"
        Me.lbl_title.Size = New System.Drawing.Size(36, 17)
        Me.lbl_title.TabIndex = 19
        Me.lbl_title.Text = "Title"
        '
        'pSatRep
        '
        Me.pSatRep.Controls.Add(Me.btnBackColorList)
        Me.pSatRep.Controls.Add(Me.Label10)
        Me.pSatRep.Controls.Add(Me.btnColorOld)
        Me.pSatRep.Controls.Add(Me.btnColorNew)
        Me.pSatRep.Controls.Add(Me.Label9)
        Me.pSatRep.Controls.Add(Me.Label8)
        Me.pSatRep.Controls.Add(Me.lbl_acurracy)
        Me.pSatRep.Controls.Add(Me.Label7)
        Me.pSatRep.Controls.Add(Me.tUmbral)
        Me.pSatRep.Location = New System.Drawing.Point(144, 31)
        Me.pSatRep.Name = "pSatRep"
        Me.pSatRep.Size = New System.Drawing.Size(481, 279)
        Me.pSatRep.TabIndex = 20
        '
        'btnBackColorList
        '
        Me.btnBackColorList.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnBackColorList.Location = New System.Drawing.Point(433, 201)
        Me.btnBackColorList.Name = "btnBackColorList"
        Me.btnBackColorList.Size = New System.Drawing.Size(36, 24)
        Me.btnBackColorList.TabIndex = 8
        Me.btnBackColorList.Text = "..."
        Me.btnBackColorList.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(11, 207)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(202, 13)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "Back color of the Satellite Reports list:"
        '
        'btnColorOld
        '
        Me.btnColorOld.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnColorOld.Location = New System.Drawing.Point(433, 172)
        Me.btnColorOld.Name = "btnColorOld"
        Me.btnColorOld.Size = New System.Drawing.Size(36, 24)
        Me.btnColorOld.TabIndex = 6
        Me.btnColorOld.Text = "..."
        Me.btnColorOld.UseVisualStyleBackColor = True
        '
        'btnColorNew
        '
        Me.btnColorNew.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnColorNew.Location = New System.Drawing.Point(433, 142)
        Me.btnColorNew.Name = "btnColorNew"
        Me.btnColorNew.Size = New System.Drawing.Size(36, 24)
        Me.btnColorNew.TabIndex = 5
        Me.btnColorNew.Text = "..."
        Me.btnColorNew.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(11, 178)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(189, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Color for yet existing transponders:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 148)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(153, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Color for new transponders:"
        '
        'lbl_acurracy
        '
        Me.lbl_acurracy.AutoSize = True
        Me.lbl_acurracy.Location = New System.Drawing.Point(11, 75)
        Me.lbl_acurracy.Name = "lbl_acurracy"
        Me.lbl_acurracy.Size = New System.Drawing.Size(150, 13)
        Me.lbl_acurracy.TabIndex = 2
        Me.lbl_acurracy.Text = "0 Khz (Less is more accuracy)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(352, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Accuracy (For comparison with last scan and SatFeeds.info reports):"
        '
        'tUmbral
        '
        Me.tUmbral.AutoSize = False
        Me.tUmbral.Location = New System.Drawing.Point(12, 27)
        Me.tUmbral.Maximum = 1000
        Me.tUmbral.Name = "tUmbral"
        Me.tUmbral.Size = New System.Drawing.Size(460, 42)
        Me.tUmbral.TabIndex = 0
        Me.tUmbral.TickFrequency = 100
        Me.tUmbral.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'fOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(637, 339)
        Me.Controls.Add(Me.pSatRep)
        Me.Controls.Add(Me.lbl_title)
        Me.Controls.Add(Me.tree)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.pSatelliteReports)
        Me.Controls.Add(Me.pDevConfig)
        Me.Controls.Add(Me.pCopyPattern)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.pSatelliteReports.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.box1.ResumeLayout(False)
        Me.box1.PerformLayout()
        Me.pDevConfig.ResumeLayout(False)
        Me.pDevConfig.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popupMenu.ResumeLayout(False)
        Me.pCopyPattern.ResumeLayout(False)
        Me.pCopyPattern.PerformLayout()
        Me.pSatRep.ResumeLayout(False)
        Me.pSatRep.PerformLayout()
        CType(Me.tUmbral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents exeDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tree As System.Windows.Forms.TreeView
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents pSatelliteReports As System.Windows.Forms.Panel
    Friend WithEvents pDevConfig As System.Windows.Forms.Panel
    Friend WithEvents chkLNBPoweroff As System.Windows.Forms.CheckBox
    Friend WithEvents chkLnbPower As System.Windows.Forms.CheckBox
    Friend WithEvents chkVoltageBoost As System.Windows.Forms.CheckBox
    Friend WithEvents chkDirectHW As System.Windows.Forms.CheckBox
    Friend WithEvents chkTrickApsk As System.Windows.Forms.CheckBox
    Friend WithEvents cS2rolloff As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cS2Pilot As System.Windows.Forms.ComboBox
    Friend WithEvents cSpectral As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cMod As System.Windows.Forms.ComboBox
    Friend WithEvents cBDAType As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents chkCloseInstance As System.Windows.Forms.CheckBox
    Friend WithEvents chkkHz As System.Windows.Forms.CheckBox
    Friend WithEvents btnArg As System.Windows.Forms.Button
    Friend WithEvents txtArg As System.Windows.Forms.TextBox
    Friend WithEvents picInfo As System.Windows.Forms.PictureBox
    Friend WithEvents box1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtVLCPath As System.Windows.Forms.TextBox
    Friend WithEvents btnPath As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents fileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents popupMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mVLCdemo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSReaderDemoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSReaderRegeditModToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnRefreshDevList As System.Windows.Forms.Button
    Friend WithEvents btnStopDevice As System.Windows.Forms.Button
    Friend WithEvents pCopyPattern As System.Windows.Forms.Panel
    Friend WithEvents lblCopyPatternSample As System.Windows.Forms.Label
    Friend WithEvents txtCopyPattern As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCopyResults As System.Windows.Forms.TextBox
    Friend WithEvents lbl_title As System.Windows.Forms.Label
    Friend WithEvents pSatRep As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tUmbral As System.Windows.Forms.TrackBar
    Friend WithEvents lbl_acurracy As System.Windows.Forms.Label
    Friend WithEvents btnColorOld As System.Windows.Forms.Button
    Friend WithEvents btnColorNew As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dlgColor As System.Windows.Forms.ColorDialog
    Friend WithEvents btnBackColorList As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
