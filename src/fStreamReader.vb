''' <summary>
''' Lets the user view and change stream reader device settings kept in StreamReader.ini under
''' RutaSoftware. On load the form matches fMain's TopMost setting and then fills its combo boxes
''' and check boxes from the file. Save writes the same ten keys back and closes the form, while
''' Cancel closes it without writing. Both directions use the StreamReader section, so key names
''' must stay identical in OpenDeviceConfig and SaveDeviceConfig.
''' </summary>
Public Class fStreamReader

    Private Sub cBDAType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cBDAType.SelectedIndexChanged

    End Sub

    Private Sub boxStreamReader_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles boxStreamReader.Enter

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub fStreamReader_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Matches fMain so this dialog is not hidden behind a topmost main window.
        Me.TopMost = fMain.TopMost
        OpenDeviceConfig()
    End Sub

    Private Sub OpenDeviceConfig()
        Dim iniFile As String = RutaSoftware & "StreamReader.ini"
        ' Combo boxes are stored by selected position, not item text, so reordering their items
        ' changes what saved values mean.
        cBDAType.SelectedIndex = INI.IniGet(iniFile, "StreamReader", "BDAType", 0)
        cMod.SelectedIndex = INI.IniGet(iniFile, "StreamReader", "Modulation", 0)
        cSpectral.SelectedIndex = INI.IniGet(iniFile, "StreamReader", "Inversion", 0)
        cS2Pilot.SelectedIndex = INI.IniGet(iniFile, "StreamReader", "Pilot", 0)
        cS2rolloff.SelectedIndex = INI.IniGet(iniFile, "StreamReader", "RollOff", 0)
        ' CheckState is kept as its integer value (0 unchecked, 1 checked, 2 indeterminate); these
        ' three check boxes pass 1 as IniGet's last argument, the others pass 0.
        chkDirectHW.CheckState = INI.IniGet(iniFile, "StreamReader", "HWControl", 1)
        chkVoltageBoost.CheckState = INI.IniGet(iniFile, "StreamReader", "VoltBoost", 1)
        chkTrickApsk.CheckState = INI.IniGet(iniFile, "StreamReader", "TrickAPSK", 0)
        chkLnbPower.CheckState = INI.IniGet(iniFile, "StreamReader", "LNBPower", 1)
        chkLNBPoweroff.CheckState = INI.IniGet(iniFile, "StreamReader", "LNBPwrOff", 0)
        fMain.SendReport("Device configuration readed from the StreamReader.ini", False)
    End Sub
    Private Sub SaveDeviceConfig()
        Dim iniFile As String = RutaSoftware & "StreamReader.ini"
        INI.IniWrite(iniFile, "StreamReader", "BDAType", cBDAType.SelectedIndex)
        INI.IniWrite(iniFile, "StreamReader", "Modulation", cMod.SelectedIndex)
        INI.IniWrite(iniFile, "StreamReader", "Inversion", cSpectral.SelectedIndex)
        INI.IniWrite(iniFile, "StreamReader", "Pilot", cS2Pilot.SelectedIndex)
        INI.IniWrite(iniFile, "StreamReader", "RollOff", cS2rolloff.SelectedIndex)
        INI.IniWrite(iniFile, "StreamReader", "HWControl", chkDirectHW.CheckState)
        INI.IniWrite(iniFile, "StreamReader", "VoltBoost", chkVoltageBoost.CheckState)
        INI.IniWrite(iniFile, "StreamReader", "TrickAPSK", chkTrickApsk.CheckState)
        INI.IniWrite(iniFile, "StreamReader", "LNBPower", chkLnbPower.CheckState)
        INI.IniWrite(iniFile, "StreamReader", "LNBPwrOff", chkLNBPoweroff.CheckState)
        fMain.SendReport("Device config. saved!", False)
        ' Closing here makes Save both persist the settings and dismiss the form, so btnSave_Click
        ' needs no Close of its own.
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveDeviceConfig()
    End Sub
End Class
