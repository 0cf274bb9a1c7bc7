''' <summary>
''' Settings dialog that reads device settings from StreamReader.ini under RutaSoftware, and reads
''' player, report and copy-pattern settings from RutaConfig; it writes them back only when Save is
''' pressed. On load it fills the device controls, the copy-pattern preview, the colour buttons and
''' the accuracy slider, then selects the first tree node, which raises AfterSelect. The tree
''' selection decides which panel is shown and which player section is loaded, and LastItem
''' remembers that choice so Save writes the same section. Colours and the accuracy value are pushed
''' to the shared fields and to fMain only on Save, except the slider, which updates fMain.dUmbral
''' as it moves.
''' </summary>
Public Class fOptions
    ''' <summary>
    ''' First three letters of the selected tree node, lower-cased ("mai", "opt", "dev", "cop",
    ''' "sat"); btnSave_Click uses it to pick the player INI section.
    ''' </summary>
    Private LastItem As String
    ''' <summary>
    ''' The combo indexes and checkbox states are stored as plain integers in the "StreamReader"
    ''' section; a missing key falls back to the default given here, for example HWControl 1
    ''' (checked) or TrickAPSK 0.
    ''' </summary>
    Private Sub OpenDeviceConfig()
        Dim ruta = RutaSoftware & "StreamReader.ini"
        cBDAType.SelectedIndex = INI.IniGet(ruta, "StreamReader", "BDAType", 0)
        cMod.SelectedIndex = INI.IniGet(ruta, "StreamReader", "Modulation", 0)
        cSpectral.SelectedIndex = INI.IniGet(ruta, "StreamReader", "Inversion", 0)
        cS2Pilot.SelectedIndex = INI.IniGet(ruta, "StreamReader", "Pilot", 0)
        cS2rolloff.SelectedIndex = INI.IniGet(ruta, "StreamReader", "RollOff", 0)
        chkDirectHW.CheckState = INI.IniGet(ruta, "StreamReader", "HWControl", 1)
        chkVoltageBoost.CheckState = INI.IniGet(ruta, "StreamReader", "VoltBoost", 1)
        chkTrickApsk.CheckState = INI.IniGet(ruta, "StreamReader", "TrickAPSK", 0)
        chkLnbPower.CheckState = INI.IniGet(ruta, "StreamReader", "LNBPower", 1)
        chkLNBPoweroff.CheckState = INI.IniGet(ruta, "StreamReader", "LNBPwrOff", 0)
        fMain.SendReport("Device configuration readed from the StreamReader.ini", False)
    End Sub
    ''' <summary>
    ''' Mirrors OpenDeviceConfig key for key, so a key renamed in one method must be renamed in the
    ''' other. It ends by calling Close, and btnSave_Click still runs its remaining steps after this
    ''' call returns.
    ''' </summary>
    Private Sub SaveDeviceConfig()
        Dim ruta = RutaSoftware & "StreamReader.ini"
        INI.IniWrite(ruta, "StreamReader", "BDAType", cBDAType.SelectedIndex, False)
        INI.IniWrite(ruta, "StreamReader", "Modulation", cMod.SelectedIndex, False)
        INI.IniWrite(ruta, "StreamReader", "Inversion", cSpectral.SelectedIndex, False)
        INI.IniWrite(ruta, "StreamReader", "Pilot", cS2Pilot.SelectedIndex, False)
        INI.IniWrite(ruta, "StreamReader", "RollOff", cS2rolloff.SelectedIndex, False)
        INI.IniWrite(ruta, "StreamReader", "HWControl", chkDirectHW.CheckState, False)
        INI.IniWrite(ruta, "StreamReader", "VoltBoost", chkVoltageBoost.CheckState, False)
        INI.IniWrite(ruta, "StreamReader", "TrickAPSK", chkTrickApsk.CheckState, False)
        INI.IniWrite(ruta, "StreamReader", "LNBPower", chkLnbPower.CheckState, False)
        INI.IniWrite(ruta, "StreamReader", "LNBPwrOff", chkLNBPoweroff.CheckState, False)
        fMain.SendReport("Device config. saved!", False)
        Me.Close()
    End Sub
    Private Sub fOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TopMost = fMain.TopMost
        OpenDeviceConfig()
        ' The label's sample text is the default pattern when no CopyPattern key exists yet.
        ' Assigning the text already raises txtCopyPattern_TextChanged, so the preview below
        ' repeats that same computation.
        txtCopyPattern.Text = INI.IniGet(RutaConfig, "General", "CopyPattern", lblCopyPatternSample.Text)
        Dim CopyPatternOut As String = fMain.CopyPatternR(txtCopyPattern.Text)
        ' CopyPatternR returns the sentinel "ERR" when it cannot render the pattern, and a hint is
        ' shown instead of a preview.
        If CopyPatternOut = "ERR" Then
            txtCopyResults.Text = "Select first any item on Satellite Reports tab"
        Else
            txtCopyResults.Text = CopyPatternOut
        End If
        btnColorNew.BackColor = TPNewClr
        btnColorOld.BackColor = TPOldClr
        btnBackColorList.BackColor = TPBackColor
        ' Setting the value can raise tUmbral_ValueChanged, which writes the value back to
        ' fMain.dUmbral and refreshes the label.
        tUmbral.Value = fMain.dUmbral
        tree.ExpandAll()
        ' Selecting node 0 raises tree_AfterSelect, so the first panel and its player settings are
        ' loaded before the form is shown.
        tree.SelectedNode = tree.Nodes(0)
    End Sub
    ''' <summary>
    ''' PlayerID is the INI section name, "Player" or "Player1". Setting the TSReader menu item's
    ''' CheckState raises its CheckStateChanged handler, which may clear and disable the argument
    ''' box just filled.
    ''' </summary>
    Private Sub LoadPlayer(ByVal PlayerID As String)
        txtVLCPath.Text = INI.IniGet(RutaConfig, PlayerID, "path", "")
        txtArg.Text = INI.IniGet(RutaConfig, PlayerID, "arg", "")
        chkkHz.CheckState = INI.IniGet(RutaConfig, PlayerID, "kHz", 0)
        TSReaderRegeditModToolStripMenuItem.CheckState = INI.IniGet(RutaConfig, PlayerID, "TSReaderHack", 0)
        chkCloseInstance.CheckState = INI.IniGet(RutaConfig, PlayerID, "closeapp", 1)
        fMain.SendReport("LoadPlayer -> ID: " & PlayerID, True)
    End Sub
    Private Sub SavePlayer(ByVal PlayerID As String)
        INI.IniWrite(RutaConfig, PlayerID, "path", txtVLCPath.Text, False)
        INI.IniWrite(RutaConfig, PlayerID, "arg", txtArg.Text, False)
        INI.IniWrite(RutaConfig, PlayerID, "kHz", chkkHz.CheckState, False)
        INI.IniWrite(RutaConfig, PlayerID, "TSReaderHack", TSReaderRegeditModToolStripMenuItem.CheckState, False)
        INI.IniWrite(RutaConfig, PlayerID, "closeapp", chkCloseInstance.CheckState, False)
        ' The executable path is read back from the INI just written. For example, a path ending
        ' in vlc.exe that exists gives the menu text "Play with vlc", and a missing file gives
        ' "Play with (...)".
        If PlayerID = "Player" Then
            Dim path As String = INI.IniGet(RutaConfig, PlayerID, "path", "")
            If System.IO.File.Exists(path) Then
                fMain.PlayToolStripMenuItem.Text = "Play with " & System.IO.Path.GetFileNameWithoutExtension(path)
            Else
                fMain.PlayToolStripMenuItem.Text = "Play with (...)"
            End If
        End If

        ' The second player also drives fMain's run button, which is enabled only while its
        ' executable exists.
        If PlayerID = "Player1" Then
            Dim path As String = INI.IniGet(RutaConfig, PlayerID, "path", "")
            If System.IO.File.Exists(path) Then
                fMain.btnRun.Enabled = True
                fMain.btnRun.Text = System.IO.Path.GetFileNameWithoutExtension(path)
                fMain.Play2ToolStripMenuItem.Text = "Play with " & System.IO.Path.GetFileNameWithoutExtension(path)
            Else
                fMain.Play2ToolStripMenuItem.Text = "Play with (...)"
                fMain.btnRun.Enabled = False
            End If
        End If
        fMain.SendReport("SavePlayer -> ID: " & PlayerID, True)
    End Sub
    Private Sub tree_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tree.AfterSelect
        ' Substring(0, 3) needs node text of at least three characters, otherwise it throws.
        ' "Main..." maps to section "Player" and "Opt..." maps to "Player1"; both share one panel
        ' but load different sections.
        LastItem = e.Node.Text.Substring(0, 3).ToLower
        lbl_title.Text = e.Node.Text
        Select Case LastItem
            Case "mai"
                pSatelliteReports.BringToFront()
                LoadPlayer("Player")
            Case "opt"
                pSatelliteReports.BringToFront()
                LoadPlayer("Player1")
            Case "dev"
                pDevConfig.BringToFront()
            Case "cop"
                pCopyPattern.BringToFront()
            Case "sat"
                pSatRep.BringToFront()
            Case Else
                MsgBox("Select one node")
        End Select
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Save order: device INI, the player section picked by LastItem, then accuracy and colours in
    ''' "Report", a report reload, and the copy pattern. A "dev", "cop" or "sat" selection saves no
    ''' player section.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveDeviceConfig()
        If LastItem = "mai" Then
            SavePlayer("Player")
        ElseIf LastItem = "opt" Then
            SavePlayer("Player1")
        End If
        fMain.dUmbral = tUmbral.Value
        TPNewClr = btnColorNew.BackColor
        TPOldClr = btnColorOld.BackColor
        TPBackColor = btnBackColorList.BackColor
        INI.IniWrite(RutaConfig, "Report", "Accuracy", fMain.dUmbral, False)
        ' Colours are stored as ARGB integers from ToArgb.
        INI.IniWrite(RutaConfig, "Report", "ColorTPNew", TPNewClr.ToArgb, False)
        INI.IniWrite(RutaConfig, "Report", "ColorTPOld", TPOldClr.ToArgb, False)
        INI.IniWrite(RutaConfig, "Report", "ColorTPBackColor", TPBackColor.ToArgb, False)
        ' Reloads the currently chosen satellite report so the new colours and accuracy take
        ' effect at once.
        fMain.LoadSatReport(fMain.cSatReports.Text)
        INI.IniWrite(RutaConfig, "General", "CopyPattern", txtCopyPattern.Text, False)
        fMain.CopyPattern = txtCopyPattern.Text
        Me.Close()
    End Sub

    Private Sub mVLCdemo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mVLCdemo.Click
        ' The numbered placeholders in braces are filled in by code outside this form; this
        ' template expects frequencies in kHz, so the kHz box is checked with it.
        txtArg.Text = "dvb-s:// :dvb-frequency={0} :dvb-srate={1} :dvb-polarisation={2} :dvb-lnb-lof1={16} :dvb-lnb-lof2={17} :dvb-lnb-slof={18} :meta-title={0},{2},{1},{3}_[{14}/{15}] :meta-author=Obvitro-Software :meta-artist=RF:{9},_SNR:{10} :meta-copyright=Easy_BlindScan :dvb-inversion={4} :input-timeshift-path=C:\ :input-record-path=C:\ :no-input-record-native"
        chkkHz.Checked = True
    End Sub
    Private Sub btnArg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArg.Click

    End Sub

    Private Sub btnArg_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnArg.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Shows the template menu at the click point within the button, for the left button
            ' only.
            popupMenu.Show(sender, e.Location)
        End If
    End Sub
    Private Sub TSReaderRegeditModToolStripMenuItem_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSReaderRegeditModToolStripMenuItem.CheckStateChanged
        ' While the TSReader mode is checked, the argument text and the kHz box are cleared and
        ' locked, together with both template items. Unchecking unlocks them but does not restore
        ' the cleared text.
        If TSReaderRegeditModToolStripMenuItem.Checked Then
            chkkHz.Checked = False
            txtArg.Text = String.Empty
            txtArg.Enabled = False
            chkkHz.Enabled = False
            mVLCdemo.Enabled = False
            TSReaderDemoToolStripMenuItem.Enabled = False
        Else
            txtArg.Enabled = True
            chkkHz.Enabled = True
            mVLCdemo.Enabled = True
            TSReaderDemoToolStripMenuItem.Enabled = True
        End If
    End Sub

    Private Sub TSReaderRegeditModToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSReaderRegeditModToolStripMenuItem.Click
        ' Code. in CheckStateChanged
    End Sub

    Private Sub TSReaderDemoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSReaderDemoToolStripMenuItem.Click
        ' A positional argument template for TSReader that uses frequencies without the kHz
        ' conversion, so kHz is unchecked.
        txtArg.Text = "{0} {2} {1} {18} 0"
        chkkHz.Checked = False
    End Sub

    Private Sub btnPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPath.Click
        ' The path changes only when the dialog returns OK; it is written to the INI only by
        ' SavePlayer.
        Dim abrir As DialogResult = fileDialog.ShowDialog()
        If abrir = DialogResult.OK Then
            txtVLCPath.Text = fileDialog.FileName
        End If
    End Sub
    Private Sub btnSavePLYInte_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If LastItem = "mai" Then
            SavePlayer("Player")
        ElseIf LastItem = "opt" Then
            SavePlayer("Player1")
        End If
    End Sub
    Private Sub btnRefreshDevList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefreshDevList.Click
        fMain.GetDeviceList(True)
    End Sub
    Private Sub btnStopDevice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStopDevice.Click
        ' The status label shows whatever StopDVB returns.
        fMain.lblstatus_1.Text = "Stop device: " & StreamReaderCrazy.StopDVB()
    End Sub

    ''' <summary>
    ''' Re-renders the preview on every keystroke, using the same "ERR" sentinel check as the load
    ''' code.
    ''' </summary>
    Private Sub txtCopyPattern_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCopyPattern.TextChanged
        Dim CopyPatternOut As String = fMain.CopyPatternR(txtCopyPattern.Text)
        If CopyPatternOut = "ERR" Then
            txtCopyResults.Text = "Select first any item on Satellite Reports tab"
        Else
            txtCopyResults.Text = CopyPatternOut
        End If
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub txtVLCPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVLCPath.TextChanged

    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub GroupBox4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub tUmbral_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tUmbral.Scroll

    End Sub

    Private Sub tUmbral_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tUmbral.ValueChanged
        ' Writes the shared value immediately, so the new threshold stays in use for the session
        ' even if the dialog is cancelled; it is written to the INI only by Save.
        fMain.dUmbral = tUmbral.Value
        lbl_acurracy.Text = fMain.dUmbral & " kHz (Less is more accuracy)"
    End Sub

    Private Sub btnColorNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorNew.Click
        ' The dialog starts from the button's current colour, and only OK changes it. The shared
        ' TPNewClr changes only on Save; the two colour handlers below follow the same rule.
        dlgColor.Color = btnColorNew.BackColor
        Dim apply As DialogResult = dlgColor.ShowDialog
        If apply = Windows.Forms.DialogResult.OK Then
            btnColorNew.BackColor = dlgColor.Color
        End If
    End Sub

    Private Sub btnColorOld_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorOld.Click
        dlgColor.Color = btnColorOld.BackColor
        Dim apply As DialogResult = dlgColor.ShowDialog
        If apply = Windows.Forms.DialogResult.OK Then
            btnColorOld.BackColor = dlgColor.Color
        End If
    End Sub

    Private Sub btnBackColorList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackColorList.Click
        dlgColor.Color = btnBackColorList.BackColor
        Dim apply As DialogResult = dlgColor.ShowDialog
        If apply = Windows.Forms.DialogResult.OK Then
            btnBackColorList.BackColor = dlgColor.Color
        End If
    End Sub
End Class
