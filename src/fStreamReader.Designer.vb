<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fStreamReader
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fStreamReader))
        Me.boxStreamReader = New System.Windows.Forms.GroupBox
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.cMod = New System.Windows.Forms.ComboBox
        Me.cBDAType = New System.Windows.Forms.ComboBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.boxStreamReader.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'boxStreamReader
        '
        Me.boxStreamReader.Controls.Add(Me.chkLNBPoweroff)
        Me.boxStreamReader.Controls.Add(Me.chkLnbPower)
        Me.boxStreamReader.Controls.Add(Me.chkVoltageBoost)
        Me.boxStreamReader.Controls.Add(Me.chkDirectHW)
        Me.boxStreamReader.Controls.Add(Me.chkTrickApsk)
        Me.boxStreamReader.Controls.Add(Me.cS2rolloff)
        Me.boxStreamReader.Controls.Add(Me.Label5)
        Me.boxStreamReader.Controls.Add(Me.cS2Pilot)
        Me.boxStreamReader.Controls.Add(Me.cSpectral)
        Me.boxStreamReader.Controls.Add(Me.Label4)
        Me.boxStreamReader.Controls.Add(Me.Label3)
        Me.boxStreamReader.Controls.Add(Me.Label2)
        Me.boxStreamReader.Controls.Add(Me.Label1)
        Me.boxStreamReader.Controls.Add(Me.cMod)
        Me.boxStreamReader.Controls.Add(Me.cBDAType)
        Me.boxStreamReader.Location = New System.Drawing.Point(12, 12)
        Me.boxStreamReader.Name = "boxStreamReader"
        Me.boxStreamReader.Size = New System.Drawing.Size(424, 212)
        Me.boxStreamReader.TabIndex = 0
        Me.boxStreamReader.TabStop = False
        '
        'chkLNBPoweroff
        '
        Me.chkLNBPoweroff.AutoSize = True
        Me.chkLNBPoweroff.Location = New System.Drawing.Point(266, 164)
        Me.chkLNBPoweroff.Name = "chkLNBPoweroff"
        Me.chkLNBPoweroff.Size = New System.Drawing.Size(133, 17)
        Me.chkLNBPoweroff.TabIndex = 15
        Me.chkLNBPoweroff.Text = "Power-off LNB on stop"
        Me.chkLNBPoweroff.UseVisualStyleBackColor = True
        '
        'chkLnbPower
        '
        Me.chkLnbPower.AutoSize = True
        Me.chkLnbPower.Location = New System.Drawing.Point(161, 187)
        Me.chkLnbPower.Name = "chkLnbPower"
        Me.chkLnbPower.Size = New System.Drawing.Size(80, 17)
        Me.chkLnbPower.TabIndex = 14
        Me.chkLnbPower.Text = "LNB Power"
        Me.chkLnbPower.UseVisualStyleBackColor = True
        '
        'chkVoltageBoost
        '
        Me.chkVoltageBoost.AutoSize = True
        Me.chkVoltageBoost.Location = New System.Drawing.Point(161, 164)
        Me.chkVoltageBoost.Name = "chkVoltageBoost"
        Me.chkVoltageBoost.Size = New System.Drawing.Size(92, 17)
        Me.chkVoltageBoost.TabIndex = 13
        Me.chkVoltageBoost.Text = "Voltage Boost"
        Me.chkVoltageBoost.UseVisualStyleBackColor = True
        '
        'chkDirectHW
        '
        Me.chkDirectHW.AutoSize = True
        Me.chkDirectHW.Location = New System.Drawing.Point(21, 187)
        Me.chkDirectHW.Name = "chkDirectHW"
        Me.chkDirectHW.Size = New System.Drawing.Size(112, 17)
        Me.chkDirectHW.TabIndex = 12
        Me.chkDirectHW.Text = "Direct HW Control"
        Me.chkDirectHW.UseVisualStyleBackColor = True
        '
        'chkTrickApsk
        '
        Me.chkTrickApsk.AutoSize = True
        Me.chkTrickApsk.Location = New System.Drawing.Point(21, 164)
        Me.chkTrickApsk.Name = "chkTrickApsk"
        Me.chkTrickApsk.Size = New System.Drawing.Size(81, 17)
        Me.chkTrickApsk.TabIndex = 11
        Me.chkTrickApsk.Text = "Trick APSK"
        Me.chkTrickApsk.UseVisualStyleBackColor = True
        '
        'cS2rolloff
        '
        Me.cS2rolloff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cS2rolloff.FormattingEnabled = True
        Me.cS2rolloff.Items.AddRange(New Object() {"Autodetect", "0.20", "0.25", "0.35"})
        Me.cS2rolloff.Location = New System.Drawing.Point(126, 134)
        Me.cS2rolloff.Name = "cS2rolloff"
        Me.cS2rolloff.Size = New System.Drawing.Size(280, 21)
        Me.cS2rolloff.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 137)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "DVB-S2 Rolloff:"
        '
        'cS2Pilot
        '
        Me.cS2Pilot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cS2Pilot.FormattingEnabled = True
        Me.cS2Pilot.Items.AddRange(New Object() {"Autodetect", "OFF", "ON"})
        Me.cS2Pilot.Location = New System.Drawing.Point(126, 107)
        Me.cS2Pilot.Name = "cS2Pilot"
        Me.cS2Pilot.Size = New System.Drawing.Size(280, 21)
        Me.cS2Pilot.TabIndex = 8
        '
        'cSpectral
        '
        Me.cSpectral.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cSpectral.FormattingEnabled = True
        Me.cSpectral.Items.AddRange(New Object() {"Autodetect", "NORMAL", "INVERTED"})
        Me.cSpectral.Location = New System.Drawing.Point(126, 80)
        Me.cSpectral.Name = "cSpectral"
        Me.cSpectral.Size = New System.Drawing.Size(280, 21)
        Me.cSpectral.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "DVB-S2 Pilot:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Spectral inversion:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Modulation:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "BDA Type:"
        '
        'cMod
        '
        Me.cMod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cMod.FormattingEnabled = True
        Me.cMod.Items.AddRange(New Object() {"Autodetect", "QPSK, DVB-S, S", "8PSK, DVB-S2, S2", "16APSK", "32APSK", "QPSK2, QPSK-S2", "QPSK-T, QPSK_T", "8PSK-T, 8PSK_T", "16PSK-T, 16PSK_T", "DirecTV, DSS"})
        Me.cMod.Location = New System.Drawing.Point(126, 53)
        Me.cMod.Name = "cMod"
        Me.cMod.Size = New System.Drawing.Size(280, 21)
        Me.cMod.TabIndex = 1
        '
        'cBDAType
        '
        Me.cBDAType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cBDAType.FormattingEnabled = True
        Me.cBDAType.Items.AddRange(New Object() {"Autodetect", "WIN7 - Microsoft Windows 7 BDA extension", "TT - Technotrend BDA API", "TH - Twinhan(Azurewave) BDA extension", "TV - TeVii BDA API", "TBS - Turbosight BDA extension (CX2388x based)", "QBOX - Turbosight-QBOX BDA extension (Cypress FX2 based)", "TBS_NXP - Turbosight-NXP BDA extension (SAA7160 based)", "DW - DvbWorld BDA extension", "CXT - Conexant BDA extension", "HAUP - Hauppauge BDA extension", "OMC - Omicom BDA extension"})
        Me.cBDAType.Location = New System.Drawing.Point(126, 26)
        Me.cBDAType.Name = "cBDAType"
        Me.cBDAType.Size = New System.Drawing.Size(280, 21)
        Me.cBDAType.TabIndex = 0
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(361, 234)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 25)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(280, 234)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(24, 230)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(26, 29)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'fStreamReader
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(448, 267)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.boxStreamReader)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "fStreamReader"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "StreamReader Config"
        Me.boxStreamReader.ResumeLayout(False)
        Me.boxStreamReader.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents boxStreamReader As System.Windows.Forms.GroupBox
    Friend WithEvents cBDAType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cMod As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cS2Pilot As System.Windows.Forms.ComboBox
    Friend WithEvents cSpectral As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cS2rolloff As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkLNBPoweroff As System.Windows.Forms.CheckBox
    Friend WithEvents chkLnbPower As System.Windows.Forms.CheckBox
    Friend WithEvents chkVoltageBoost As System.Windows.Forms.CheckBox
    Friend WithEvents chkDirectHW As System.Windows.Forms.CheckBox
    Friend WithEvents chkTrickApsk As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
