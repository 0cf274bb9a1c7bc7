<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fVLC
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fVLC))
        Me.btnPath = New System.Windows.Forms.Button()
        Me.txtVLCPath = New System.Windows.Forms.TextBox()
        Me.box1 = New System.Windows.Forms.GroupBox()
        Me.txtArg = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkkHz = New System.Windows.Forms.CheckBox()
        Me.btnArg = New System.Windows.Forms.Button()
        Me.picInfo = New System.Windows.Forms.PictureBox()
        Me.popupMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mVLCdemo = New System.Windows.Forms.ToolStripMenuItem()
        Me.VLC12xDemoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.fileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnApply = New System.Windows.Forms.Button()
        Me.box1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popupMenu.SuspendLayout()
        Me.SuspendLayout()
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
        'txtVLCPath
        '
        Me.txtVLCPath.Location = New System.Drawing.Point(6, 19)
        Me.txtVLCPath.Name = "txtVLCPath"
        Me.txtVLCPath.Size = New System.Drawing.Size(436, 22)
        Me.txtVLCPath.TabIndex = 1
        '
        'box1
        '
        Me.box1.Controls.Add(Me.txtVLCPath)
        Me.box1.Controls.Add(Me.btnPath)
        Me.box1.Location = New System.Drawing.Point(10, 8)
        Me.box1.Name = "box1"
        Me.box1.Size = New System.Drawing.Size(475, 51)
        Me.box1.TabIndex = 2
        Me.box1.TabStop = False
        Me.box1.Text = "Player Path"
        '
        'txtArg
        '
        Me.txtArg.Location = New System.Drawing.Point(6, 19)
        Me.txtArg.MaxLength = 500
        Me.txtArg.Multiline = True
        Me.txtArg.Name = "txtArg"
        Me.txtArg.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtArg.Size = New System.Drawing.Size(436, 89)
        Me.txtArg.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkkHz)
        Me.GroupBox1.Controls.Add(Me.btnArg)
        Me.GroupBox1.Controls.Add(Me.txtArg)
        Me.GroupBox1.Controls.Add(Me.picInfo)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 67)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(475, 139)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Command-Line"
        '
        'chkkHz
        '
        Me.chkkHz.AutoSize = True
        Me.chkkHz.Location = New System.Drawing.Point(6, 116)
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
        Me.btnArg.Location = New System.Drawing.Point(448, 87)
        Me.btnArg.Name = "btnArg"
        Me.btnArg.Size = New System.Drawing.Size(21, 21)
        Me.btnArg.TabIndex = 28
        Me.btnArg.UseVisualStyleBackColor = True
        '
        'picInfo
        '
        Me.picInfo.Image = CType(resources.GetObject("picInfo.Image"), System.Drawing.Image)
        Me.picInfo.Location = New System.Drawing.Point(448, 15)
        Me.picInfo.Name = "picInfo"
        Me.picInfo.Size = New System.Drawing.Size(21, 27)
        Me.picInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picInfo.TabIndex = 7
        Me.picInfo.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picInfo, resources.GetString("picInfo.ToolTip"))
        '
        'popupMenu
        '
        Me.popupMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mVLCdemo, Me.VLC12xDemoToolStripMenuItem})
        Me.popupMenu.Name = "popupMenu"
        Me.popupMenu.Size = New System.Drawing.Size(199, 48)
        '
        'mVLCdemo
        '
        Me.mVLCdemo.Name = "mVLCdemo"
        Me.mVLCdemo.Size = New System.Drawing.Size(198, 22)
        Me.mVLCdemo.Text = "VLC 1.0.x - 1.1.x (Demo)"
        '
        'VLC12xDemoToolStripMenuItem
        '
        Me.VLC12xDemoToolStripMenuItem.Enabled = False
        Me.VLC12xDemoToolStripMenuItem.Name = "VLC12xDemoToolStripMenuItem"
        Me.VLC12xDemoToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.VLC12xDemoToolStripMenuItem.Text = "VLC 1.2.x (Demo)"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(430, 212)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(61, 25)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "&OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'fileDialog
        '
        Me.fileDialog.FileName = "vlc.exe"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 200
        Me.ToolTip1.AutoPopDelay = 20000
        Me.ToolTip1.BackColor = System.Drawing.Color.White
        Me.ToolTip1.InitialDelay = 200
        Me.ToolTip1.ReshowDelay = 40
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Variables / Values:"
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(363, 212)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(61, 25)
        Me.btnApply.TabIndex = 7
        Me.btnApply.Text = "&Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'fVLC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(497, 242)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.box1)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.Button1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fVLC"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Player"
        Me.box1.ResumeLayout(False)
        Me.box1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popupMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnPath As System.Windows.Forms.Button
    Friend WithEvents txtVLCPath As System.Windows.Forms.TextBox
    Friend WithEvents box1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtArg As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents popupMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mVLCdemo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents fileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents picInfo As System.Windows.Forms.PictureBox
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnArg As System.Windows.Forms.Button
    Friend WithEvents chkkHz As System.Windows.Forms.CheckBox
    Friend WithEvents VLC12xDemoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
