''' <summary>
''' Checks that File &gt; Exit, clicked in a separately started program, writes the window, general
''' and multi-sat settings and the profile options to disk, and that a later start reads them back.
''' Settings go straight into EBS.ini and the profile files first. After the process exits, both the
''' files and a freshly opened form are compared with those values.
''' </summary>
Public Class CloseTests

    ''' <summary>
    ''' File > Exit ends the process, so the program runs on its own here and a user's keys
    ''' (xdotool) click File > Exit.
    ''' </summary>
    <Fact>
    Public Sub ExitSavesSettingsOrderAndProfileForTheNextStart()
        OnUi(Sub()
                 Fresh()
                 Dim f = Open()
                 ScanTests.NewProfile(f, "Astra", "Astra 1", "Horizontal")
                 ScanTests.NewProfile(f, "HotBird", "Hot Bird", "Vertical")
                 Drop()
                 Dim ini As New EasyBlindScan.cIniArray
                 Dim ebs As String = Folder & "EBS.ini"
                 ' Each entry is split at "=" into key and value; the same five keys must read
                 ' back unchanged once the program has exited.
                 For Each setting As String In {"AlwaysOnTop=1", "ViewDOS=1", "Mode=0", "SaveWhenBlindScan=1", "LastProfile=Astra"}
                     ini.IniWrite(ebs, "General", setting.Split("="c)(0), setting.Split("="c)(1))
                 Next
                 ini.IniWrite(ebs, "MultiSat", "item_0", "HotBird")
                 ini.IniWrite(ebs, "MultiSat", "item_1", "Astra")
                 ' Only HotBird is marked checked, which later shows as the check pattern True,
                 ' False in the profile list.
                 ini.IniWrite(Folder & "profiles/HotBird.ini", "EBS", "chk", "True")
                 ' InfoFormat is written as 2 here but expected as 1 after exit, so the assertion
                 ' shows that Exit rewrote the Astra profile.
                 ini.IniWrite(Folder & "profiles/Astra.ini", "Options", "InfoFormat", "2")

                 Dim program = Process.Start(New ProcessStartInfo("mono", "EasyBlindScan.exe") With {.UseShellExecute = False, .WorkingDirectory = Folder})
                 Try
                     ' --sync waits until a visible window with that title exists. Coordinates are
                     ' relative to that window: the first click opens the File menu and the
                     ' second, 24 pixels lower, picks Exit. The last move takes the pointer out of
                     ' the way.
                     Process.Start("xdotool", "search --sync --onlyvisible --name ""^Easy BlindScan"" sleep 1 mousemove --window %1 29 13 click 1 sleep 1 mousemove --window %1 50 37 click 1 mousemove 0 0").WaitForExit()
                     ' The test fails if the program is still running 30 seconds after the clicks.
                     Assert.True(program.WaitForExit(30000))
                 Finally
                     ' A program left running after a failed wait is killed so it does not outlive
                     ' the test.
                     If Not program.HasExited Then program.Kill()
                 End Try

                 ' No window position was written above, so a Left value can only come from the
                 ' program on exit.
                 Assert.NotEqual("", ini.IniGet(ebs, "Window", "Left", ""))
                 Assert.Equal({"1", "1", "0", "1", "Astra"}, {"AlwaysOnTop", "ViewDOS", "Mode", "SaveWhenBlindScan", "LastProfile"}.Select(Function(k) ini.IniGet(ebs, "General", k, "")).ToArray)
                 Assert.Equal({"HotBird", "Astra"}, {ini.IniGet(ebs, "MultiSat", "item_0", ""), ini.IniGet(ebs, "MultiSat", "item_1", "")})
                 Assert.Equal("1", ini.IniGet(Folder & "profiles/Astra.ini", "Options", "InfoFormat", ""))

                 f = Open()
                 Try
                     Assert.True(f.TopMost And f.chkViewDOSWindow.Checked And f.chkSaveGlobalProfBefore.Checked)
                     Assert.Equal(0, f.cLaunchMode.SelectedIndex)
                     Assert.Equal({"HotBird", "Astra"}, f.lstProfiles.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray)
                     Assert.Equal({True, False}, f.lstProfiles.Items.Cast(Of ListViewItem).Select(Function(i) i.Checked).ToArray)
                     ' 0192 is the satellite position the Astra profile gets, as the ranges file
                     ' in EditTests shows, so LastProfile restored the profile together with its
                     ' satellite.
                     Assert.Equal({"Astra", "0192"}, {f.cGlobalProfiles.Text, f.txtSatPos.Text})
                 Finally
                     Drop()
                 End Try
             End Sub)
    End Sub

End Class
