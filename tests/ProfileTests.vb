''' <summary>
''' These tests drive the main form's profile controls: creating, saving, loading, renaming and
''' removing profiles, and the auto-save that runs before a scan or when another profile is chosen.
''' Reply closes the dialog that a button opens. With text, it fills the dialog's text box as an
''' input answer; without, it returns the message box text. Each test then checks the status label,
''' the combo entries and the .ini files under the profiles folder, often by reading them back with
''' the parser.
''' </summary>
Public Class ProfileTests

    Private Shared Function Reply(ByVal d As Form, ByVal answer As DialogResult, Optional ByVal text As String = Nothing) As String
        Dim shown As String = Nothing
        ' Single throws unless the dialog holds exactly one text box. Only message boxes, read
        ' through Message, give a return value.
        If text IsNot Nothing Then d.Controls.OfType(Of TextBox).Single.Text = text Else shown = Message(d)
        d.DialogResult = answer
        Return shown
    End Function

    <Fact>
    Public Sub NewAndEscapeToggleTheNameBox()
        Fresh()
        WithMain(Sub(f)
                     f.btnNewProfile.PerformClick()
                     Assert.Equal(ComboBoxStyle.Simple, f.cGlobalProfiles.DropDownStyle)
                     Assert.Equal("Insert a name here", f.cGlobalProfiles.Text)
                     ' OnKeyPress is protected, so an Escape keypress is raised through
                     ' reflection. It brings the drop-down list back and cancels the new profile.
                     f.cGlobalProfiles.GetType.GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.cGlobalProfiles, {New KeyPressEventArgs(ChrW(Keys.Escape))})
                     Assert.Equal(ComboBoxStyle.DropDownList, f.cGlobalProfiles.DropDownStyle)
                     Assert.Equal("New profile canceled.", f.lblstatus_1.Text)
                     Assert.False(f.btnStart.Enabled)
                 End Sub)
    End Sub

    <Fact>
    Public Sub SaveChecksNameRangesAndSatID()
        Fresh()
        WithMain(Sub(f)
                     f.btnNewProfile.PerformClick()
                     f.cSatList.SelectedIndex = f.cSatList.FindString("Astra 1")
                     Dim messages As New List(Of String)
                     ' The lambda saves the profile and closes each message box with OK, so the
                     ' error texts collect in order.
                     Dim save = Sub() Answering(Sub() f.btnSaveProf.PerformClick(), Sub(d) messages.Add(Reply(d, DialogResult.OK)))

                     f.cGlobalProfiles.Text = "***"
                     save()
                     ' After the missing-name message, the test expects the name box to hold the
                     ' chosen satellite's name.
                     Assert.Equal("Astra 1", f.cGlobalProfiles.Text)
                     f.cGlobalProfiles.Text = "Astra"
                     save()
                     f.TabControl1.SelectedTab = f.tScan
                     ' With one range added, the SatID check is reached. Both "192" and "3601" are
                     ' rejected with the same text.
                     f.btnAddScanProf.PerformClick()
                     f.txtSatPos.Text = "192"
                     save()
                     f.txtSatPos.Text = "3601"
                     save()
                     Assert.Equal({"Please, set name for profile before save it!", "No defined ranges to scan!", "Only numeric values are allowed on SatID." & vbCrLf & vbCrLf & "Example: '0192' (= 19.2º East)", "Only numeric values are allowed on SatID." & vbCrLf & vbCrLf & "Example: '0192' (= 19.2º East)"}, messages)
                     ' None of the four rejected saves wrote a profile file.
                     Assert.Empty(Directory.GetFiles(Folder & "profiles"))

                     f.txtSatPos.Text = "0192"
                     save()
                     ' The count stays at 4, so a valid save shows no message box; only the status
                     ' label reports it.
                     Assert.Equal(4, messages.Count)
                     Assert.Equal("Profile Astra saved!", f.lblstatus_1.Text)
                     Assert.Equal("0192", New EasyBlindScan.cIniArray().IniGet(Folder & "profiles/Astra.ini", "SatInfo", "SatPos", ""))
                 End Sub)
    End Sub

    <Fact>
    Public Sub ChooseRenameAndRemoveProfiles()
        Fresh()
        WithMain(Sub(f)
                     ScanTests.NewProfile(f, "Astra", "Astra 1", "Horizontal")
                     ScanTests.NewProfile(f, "HotBird", "Hot Bird", "Vertical")
                     f.cGlobalProfiles.SelectedIndex = 0
                     ' Setting the combo text to an existing name loads that profile's satellite
                     ' fields.
                     f.cGlobalProfiles.Text = "Astra"
                     Assert.Equal("0192", f.txtSatPos.Text)
                     Assert.Equal("Astra 1", f.txtSatName.Text)
                     f.nLat.Value = 40D
                     f.nLong.Value = -6D
                     f.btnSaveProf.PerformClick()
                     ' A save under a name that already has a file reports "overwritten" instead
                     ' of "saved".
                     Assert.Equal("Profile Astra overwritten!", f.lblstatus_1.Text)
                     f.cGlobalProfiles.Text = "HotBird"
                     ' Switching to the other profile and back reloads the saved latitude and
                     ' longitude from the file.
                     f.cGlobalProfiles.Text = "Astra"
                     Assert.Equal({40D, -6D}, {f.nLat.Value, f.nLong.Value})

                     ' The space in the new name becomes "_" in both the file name and the combo
                     ' entry, and the old file is removed.
                     Answering(Sub() f.btnRenameProfile.PerformClick(), Sub(d) Reply(d, DialogResult.OK, "Astra 19E"))
                     Assert.True(File.Exists(Folder & "profiles/Astra_19E.ini"))
                     Assert.False(File.Exists(Folder & "profiles/Astra.ini"))
                     Assert.Equal("Astra_19E", f.cGlobalProfiles.Text)
                     Assert.Contains("Astra_19E", f.cGlobalProfiles.Items.Cast(Of String))
                     f.TopMost = True
                     ' A rename to a name already taken leaves both files and the current name
                     ' unchanged. The test also expects the form to stop being topmost.
                     Answering(Sub() f.btnRenameProfile.PerformClick(), Sub(d) Reply(d, DialogResult.OK, "HotBird"))
                     Assert.Equal({"Astra_19E.ini", "HotBird.ini"}, Directory.GetFiles(Folder & "profiles").Select(Function(p) Path.GetFileName(p)).OrderBy(Function(p) p))
                     Assert.Equal("Astra_19E", f.cGlobalProfiles.Text)
                     Assert.False(f.TopMost)

                     f.cGlobalProfiles.Text = "HotBird"
                     ' Choosing HotBird loads its satellite position from its file.
                     Assert.Equal("0130", f.txtSatPos.Text)
                     ' Answering No leaves the file in place; only Yes deletes it.
                     Answering(Sub() f.btnRemoveProf.PerformClick(), Sub(d) Reply(d, DialogResult.No))
                     Assert.True(File.Exists(Folder & "profiles/HotBird.ini"))
                     Dim asked As String = Nothing
                     Answering(Sub() f.btnRemoveProf.PerformClick(), Sub(d) asked = Reply(d, DialogResult.Yes))
                     Assert.Equal("Delete profile: HotBird" & vbCrLf & vbCrLf & "Are you sure?", asked)
                     Assert.False(File.Exists(Folder & "profiles/HotBird.ini"))
                     Assert.DoesNotContain("HotBird", f.cGlobalProfiles.Items.Cast(Of String))
                     ' GetFiles returns paths built from Folder, so the one remaining entry
                     ' compares equal to this string.
                     Assert.Equal({Folder & "profiles/Astra_19E.ini"}, Directory.GetFiles(Folder & "profiles"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub ScanSavesTheProfileFirstWhenAutoSaveIsOn()
        Fresh()
        WithMain(Sub(f)
                     ScanTests.NewProfile(f, "Astra", "Astra 1", "Horizontal")
                     f.chkSaveGlobalProfBefore.Checked = True
                     f.txtSatName.Text = "Astra 19.2E"
                     f.btnStart.PerformClick()
                     ' The wait ends once the scan worker is idle and Start is enabled again,
                     ' after the profile has been saved.
                     Pump(Function() f.btnStart.Enabled And Not f.work_blscan.IsBusy)
                     Assert.Equal("Astra 19.2E", New EasyBlindScan.cIniArray().IniGet(Folder & "profiles/Astra.ini", "SatInfo", "SatName", ""))
                 End Sub)
    End Sub

    <Fact>
    Public Sub ChoosingAnotherProfileSavesTheOneLeftWhenAutoSaveIsOn()
        Fresh()
        WithMain(Sub(f)
                     ScanTests.NewProfile(f, "Astra", "Astra 1", "Horizontal")
                     ScanTests.NewProfile(f, "HotBird", "Hot Bird", "Vertical")
                     f.cGlobalProfiles.Text = "Astra"
                     f.chkSaveGlobalProfBefore.Checked = True
                     ' Each named protected handler is invoked through reflection with empty event
                     ' args, in the order a user's focus change and drop-down selection would
                     ' raise them.
                     Dim raise = Sub(method As String) f.cGlobalProfiles.GetType.GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.cGlobalProfiles, {EventArgs.Empty})
                     raise("OnLostFocus")
                     f.TabControl1.SelectedTab = f.tScan
                     ' Unchecking Astra's first range before HotBird is chosen makes the auto-save
                     ' write that range as a disabled section.
                     f.lstScanProf.Items(0).Checked = False
                     raise("OnDropDown")
                     f.cGlobalProfiles.Text = "HotBird"
                     raise("OnSelectionChangeCommitted")
                     Assert.Equal("Auto-Save ON", f.lblstatus_1.Text)
                     Dim ini As New EasyBlindScan.cIniArray
                     ' The disabled range is saved under "Scan0_", the same underscore form that
                     ' IniWrite's disabled flag produces.
                     Assert.Equal({"Scan0_"}, ini.IniGetSections(Folder & "profiles/Astra.ini").Where(Function(s) s.StartsWith("Scan")).ToArray)
                     ' The profile switched to is loaded from its own file, unchanged.
                     Assert.Equal("0130", ini.IniGet(Folder & "profiles/HotBird.ini", "SatInfo", "SatPos", ""))
                 End Sub)
    End Sub

End Class
