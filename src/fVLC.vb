''' <summary>
''' A settings dialog for an external player. On load it fills the path, argument and "kHz" controls
''' from the "Player" section of the INI file at RutaConfig. The user can browse for the executable
''' or pick a preset argument template from a popup menu. Apply saves the three values and leaves
''' the dialog open; Button1 saves the same values and then closes it.
''' </summary>
Public Class fVLC

    Private LastPos As Integer = 0

    Private Sub btnArg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPath.Click
        ' The path box changes only when the dialog returns OK, so cancelling keeps the current
        ' text.
        Dim resp As DialogResult = fileDialog.ShowDialog
        If resp = DialogResult.OK Then
            txtVLCPath.Text = fileDialog.FileName
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' These keys must match the ones read in fVLC_Load, or saved values will not load back.
        INI.IniWrite(RutaConfig, "Player", "path", txtVLCPath.Text)
        INI.IniWrite(RutaConfig, "Player", "arg", txtArg.Text)
        ' CheckState is stored as a number and read back on load with a default of 0, which is
        ' Unchecked.
        INI.IniWrite(RutaConfig, "Player", "kHz", chkkHz.CheckState)

        Me.Close()

    End Sub

    Private Sub fVLC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Copying fMain's TopMost stops the dialog from opening behind a topmost main window.
        Me.TopMost = fMain.TopMost

        ' The default applies only when the key is absent from the INI file.
        txtVLCPath.Text = INI.IniGet(RutaConfig, "Player", "path", "C:\Program Files\VideoLAN\VLC\vlc.exe")
        txtArg.Text = INI.IniGet(RutaConfig, "Player", "arg", "")
        chkkHz.CheckState = INI.IniGet(RutaConfig, "Player", "kHz", 0)
    End Sub

    Private Sub mVLCdemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mVLCdemo.Click
        ' This template is identical to the one in VLC12xDemoToolStripMenuItem_Click, so a change
        ' to one should be made in both.
        txtArg.Text = "dvb-s:// :dvb-frequency={0} :dvb-srate={1} :dvb-polarisation={2} :dvb-lnb-lof1={16} :dvb-lnb-lof2={17} :dvb-lnb-slof={18} :meta-title={0},{2},{1},{3}_[{14}/{15}] :meta-author=Obvitro-Software :meta-artist=RF:{9},_SNR:{10} :meta-copyright=Easy_BlindScan :dvb-inversion={4} :input-timeshift-path=C:\ :input-record-path=C:\ :no-input-record-native"
        chkkHz.Checked = True
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        INI.IniWrite(RutaConfig, "Player", "path", txtVLCPath.Text)
        INI.IniWrite(RutaConfig, "Player", "arg", txtArg.Text)
        INI.IniWrite(RutaConfig, "Player", "kHz", chkkHz.CheckState)
    End Sub

    Private Sub btnArg_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArg.Click

    End Sub

    Private Sub btnArg_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnArg.MouseClick
        ' Only a left click opens the popup, at the click point relative to the button.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            popupMenu.Show(sender, e.Location)
        End If
    End Sub

    Private Sub VLC12xDemoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VLC12xDemoToolStripMenuItem.Click
        txtArg.Text = "dvb-s:// :dvb-frequency={0} :dvb-srate={1} :dvb-polarisation={2} :dvb-lnb-lof1={16} :dvb-lnb-lof2={17} :dvb-lnb-slof={18} :meta-title={0},{2},{1},{3}_[{14}/{15}] :meta-author=Obvitro-Software :meta-artist=RF:{9},_SNR:{10} :meta-copyright=Easy_BlindScan :dvb-inversion={4} :input-timeshift-path=C:\ :input-record-path=C:\ :no-input-record-native"
        chkkHz.Checked = True
    End Sub
End Class
