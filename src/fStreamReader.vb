Public Class fStreamReader

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cBDAType.SelectedIndexChanged

    End Sub

    Private Sub boxStreamReader_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles boxStreamReader.Enter

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub fStreamReader_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Match the main window's TopMost setting so this dialog is not left behind it.
        Me.TopMost = fMain.TopMost
        OpenDeviceConfig()
    End Sub

    Private Sub OpenDeviceConfig()
        ' The file name is appended directly, so RutaSoftware must end with a path separator.
        Dim iniFile As String = RutaSoftware & "StreamReader.ini"
        Dim BDAType, Modulation, Inversion, pilot, RollOff As Integer
        ' Each stored number is the item index of its list, so the order of the Items in each
        ' combo box is the file format. Reordering or inserting items changes what existing files
        ' mean, and a stored index past the last item makes SelectedIndex throw.
        BDAType = LeerINI(iniFile, "StreamReader", "BDAType", 0)
        cBDAType.SelectedIndex = BDAType
        Modulation = LeerINI(iniFile, "StreamReader", "Modulation", 0)
        cMod.SelectedIndex = Modulation
        Inversion = LeerINI(iniFile, "StreamReader", "Inversion", 0)
        cSpectral.SelectedIndex = Inversion
        pilot = LeerINI(iniFile, "StreamReader", "Pilot", 0)
        cS2Pilot.SelectedIndex = pilot
        RollOff = LeerINI(iniFile, "StreamReader", "RollOff", 0)
        cS2rolloff.SelectedIndex = RollOff
        ' The check boxes store CheckState as a number: 0 is unchecked and 1 is checked. The
        ' defaults of 1 start Direct HW Control, Voltage Boost and LNB Power checked.
        chkDirectHW.CheckState = LeerINI(iniFile, "StreamReader", "HWControl", 1)
        chkVoltageBoost.CheckState = LeerINI(iniFile, "StreamReader", "VoltBoost", 1)
        chkTrickApsk.CheckState = LeerINI(iniFile, "StreamReader", "TrickAPSK", 0)
        chkLnbPower.CheckState = LeerINI(iniFile, "StreamReader", "LNBPower", 1)
        chkLNBPoweroff.CheckState = LeerINI(iniFile, "StreamReader", "LNBPwrOff", 0)
        fMain.SendReport("Device configuration readed from the StreamReader.ini", False)
    End Sub
    Private Sub SaveDeviceConfig()
        Dim iniFile As String = RutaSoftware & "StreamReader.ini"
        GuardarINI(iniFile, "StreamReader", "BDAType", cBDAType.SelectedIndex)
        GuardarINI(iniFile, "StreamReader", "Modulation", cMod.SelectedIndex)
        GuardarINI(iniFile, "StreamReader", "Inversion", cSpectral.SelectedIndex)
        GuardarINI(iniFile, "StreamReader", "Pilot", cS2Pilot.SelectedIndex)
        GuardarINI(iniFile, "StreamReader", "RollOff", cS2rolloff.SelectedIndex)
        GuardarINI(iniFile, "StreamReader", "HWControl", chkDirectHW.CheckState)
        GuardarINI(iniFile, "StreamReader", "VoltBoost", chkVoltageBoost.CheckState)
        GuardarINI(iniFile, "StreamReader", "TrickAPSK", chkTrickApsk.CheckState)
        GuardarINI(iniFile, "StreamReader", "LNBPower", chkLnbPower.CheckState)
        GuardarINI(iniFile, "StreamReader", "LNBPwrOff", chkLNBPoweroff.CheckState)
        fMain.SendReport("Device config. saved!", False)
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveDeviceConfig()
    End Sub
End Class
