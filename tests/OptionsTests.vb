Imports System.Drawing

Public Class OptionsTests

    ''' <summary>
    ''' Opens Options > Options... and runs the steps inside the dialog, as a user would.
    ''' </summary>
    Private Shared Sub InOptions(ByVal f As EasyBlindScan.fMain, ByVal steps As Action(Of EasyBlindScan.fOptions))
        ' Every modal dialog that the menu click opens goes to the handler. The options dialog
        ' receives the steps, which must close it through Save or Cancel; any other modal is
        ' closed with OK so the click can return.
        Answering(Sub() f.OptionsToolStripMenuItem2.PerformClick(),
                  Sub(d) If TypeOf d Is EasyBlindScan.fOptions Then steps(CType(d, EasyBlindScan.fOptions)) Else d.DialogResult = DialogResult.OK)
    End Sub

    Private Shared Function Node(ByVal o As EasyBlindScan.fOptions, ByVal text As String) As TreeNode
        ' Only top-level nodes are searched. Single throws if no node, or more than one, has this
        ' text.
        Return o.tree.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = text)
    End Function

    <Fact>
    Public Sub DeviceSettingsAndDeviceList()
        Fresh()
        WithMain(Sub(f)
                     Dim shownPilot As Integer = -1
                     InOptions(f, Sub(o)
                                      o.cBDAType.SelectedIndex = 1
                                      o.cS2Pilot.SelectedIndex = 2
                                      o.chkLnbPower.Checked = False
                                      ' The button's result appears on the main form's status
                                      ' label, which is checked after the dialog has closed.
                                      o.btnStopDevice.PerformClick()
                                      Environment.SetEnvironmentVariable("EBS_DVB_CARDS", "Card A;Card B")
                                      o.btnRefreshDevList.PerformClick()
                                      o.btnSave.PerformClick()
                                  End Sub)
                     Assert.Equal("Stop device: True", f.lblstatus_1.Text)
                     Assert.Equal({"Card A", "Card B"}, f.cDevices.Items.Cast(Of String).ToArray)
                     Dim ini As New EasyBlindScan.cIniArray
                     ' The saved values are the combo indexes and the checkbox as text: index 1
                     ' gives "1", index 2 gives "2", and unchecked LNB power gives "0".
                     Assert.Equal({"1", "2", "0"}, {ini.IniGet(Folder & "StreamReader.ini", "StreamReader", "BDAType", ""), ini.IniGet(Folder & "StreamReader.ini", "StreamReader", "Pilot", ""), ini.IniGet(Folder & "StreamReader.ini", "StreamReader", "LNBPower", "")})
                     ' Opening the dialog a second time shows that it reloads the saved pilot
                     ' index. Cancel then closes it without writing.
                     InOptions(f, Sub(o)
                                      shownPilot = o.cS2Pilot.SelectedIndex
                                      o.btnCancel.PerformClick()
                                  End Sub)
                     Assert.Equal(2, shownPilot)
                 End Sub)
    End Sub

    <Fact>
    Public Sub PlayerPagesAndPresets()
        Dim player As String = Recorder("ebs-main-player")
        ' The [Player1] section seeds the optional player's page, so the test can check that "old"
        ' is loaded into its argument box.
        Fresh("[Player1]", "path=" & player, "arg=old", "closeapp=0")
        WithMain(Sub(f)
                     Dim optionalArg As String = Nothing
                     InOptions(f, Sub(o)
                                      o.tree.SelectedNode = Node(o, "Optional Player")
                                      optionalArg = o.txtArg.Text
                                      o.tree.SelectedNode = Node(o, "Main Player")
                                      o.txtVLCPath.Text = player
                                      ' This preset fills in the main player's argument pattern.
                                      ' Save then writes the values that the next assertion
                                      ' expects.
                                      o.TSReaderDemoToolStripMenuItem.PerformClick()
                                      o.btnSave.PerformClick()
                                  End Sub)
                     Assert.Equal("old", optionalArg)
                     Dim ini As New EasyBlindScan.cIniArray
                     Assert.Equal({player, "{0} {2} {1} {18} 0", "0"}, {ini.IniGet(Folder & "EBS.ini", "Player", "path", ""), ini.IniGet(Folder & "EBS.ini", "Player", "arg", ""), ini.IniGet(Folder & "EBS.ini", "Player", "kHz", "")})
                     ' The main form's play menu takes its caption from the player's file name.
                     Assert.Equal("Play with ebs-main-player", f.PlayToolStripMenuItem.Text)

                     InOptions(f, Sub(o)
                                      o.tree.SelectedNode = Node(o, "Main Player")
                                      o.mVLCdemo.PerformClick()
                                      ' This preset turns the kHz option on, unlike the previous
                                      ' one, which saved kHz=0.
                                      Assert.True(o.chkkHz.Checked)
                                      o.TSReaderRegeditModToolStripMenuItem.Checked = True
                                      ' Checking the registry-mode item empties and disables the
                                      ' argument box and clears kHz.
                                      Assert.Equal({"", "False", "False"}, {o.txtArg.Text, CStr(o.txtArg.Enabled), CStr(o.chkkHz.Checked)})
                                      o.btnSave.PerformClick()
                                  End Sub)
                     Assert.Equal("1", ini.IniGet(Folder & "EBS.ini", "Player", "TSReaderHack", ""))
                 End Sub)
    End Sub

    <Fact>
    Public Sub CopyPatternPreviewAndReportSettings()
        ' CompareReports=1 makes the list compare the loaded report with the older report of the
        ' same satellite. The second report adds 10760 to the 10744 that both reports hold.
        Fresh("CompareReports=1")
        WriteReport("0192_2026-01-01_10.00.00", 5, "10744 H 22000")
        WriteReport("0192_2026-01-02_10.00.00", 5, "10744 H 22000", "10760 H 22000")
        WithMain(Sub(f)
                     ScanTests.NewProfile(f, "Astra", "Astra 1", "Horizontal")
                     ReportTests.Load(f, "0192_2026-01-02_10.00.00")
                     ' With the default accuracy, 10760 is not counted as new next to 10744. After
                     ' Accuracy 10 is saved further down, the same row counts as new ("1").
                     Assert.Equal("0", f.lbl_newtps.Text)
                     Dim hint As String = Nothing
                     InOptions(f, Sub(o)
                                      ' No CopyPattern has been saved, so the box shows the
                                      ' program's built-in default.
                                      Assert.Equal("{0} {2} {1} {3} {5}{13}", o.txtCopyPattern.Text)
                                      ' With no report row selected, the preview box holds a hint
                                      ' instead of sample output.
                                      hint = o.txtCopyResults.Text
                                      o.btnCancel.PerformClick()
                                  End Sub)
                     Assert.Equal("Select first any item on Satellite Reports tab", hint)

                     f.lstSatReport.Items(1).Selected = True
                     Dim preview As String = Nothing
                     ' This menu item returns without waiting for the options form to close, so
                     ' the form is reached through its default instance. Its tree is already on
                     ' the copy-pattern page.
                     f.PatternConfigToolStripMenuItem.PerformClick()
                     Dim o2 = EasyBlindScan.My.MyProject.Forms.fOptions
                     Try
                         Assert.Equal("Copy Pattern", o2.tree.SelectedNode.Text)
                         ' The preview applies the current pattern to the selected row, one
                         ' CRLF-ended line per row.
                         Assert.Equal("10760 H 22000 DVB-S2/8PSK 3/4" & vbCrLf, o2.txtCopyResults.Text)
                         o2.txtCopyPattern.Text = "{0}/{2}"
                         ' Editing the pattern refreshes the preview at once. Here {0} gives the
                         ' frequency and {2} the polarization, so the result is "10760/H".
                         preview = o2.txtCopyResults.Text
                         o2.tUmbral.Value = 10
                         o2.btnColorNew.BackColor = Color.Red
                         o2.btnSave.PerformClick()
                     Finally
                         ' Clearing the default instance, even when an assertion fails, makes
                         ' later tests get a new options form.
                         EasyBlindScan.My.MyProject.Forms.fOptions = Nothing
                     End Try
                     Assert.Equal("10760/H", preview)
                     Dim ini As New EasyBlindScan.cIniArray
                     ' The color is stored as its ARGB integer written as text.
                     Assert.Equal({"{0}/{2}", "10", CStr(Color.Red.ToArgb)}, {ini.IniGet(Folder & "EBS.ini", "General", "CopyPattern", ""), ini.IniGet(Folder & "EBS.ini", "Report", "Accuracy", ""), ini.IniGet(Folder & "EBS.ini", "Report", "ColorTPNew", "")})
                     Assert.Equal("1", f.lbl_newtps.Text)
                     Assert.Equal(Color.Red.ToArgb, f.lstSatReport.Items(1).ForeColor.ToArgb)
                     ' The main form picks up the new pattern without a restart.
                     Assert.Equal("{0}/{2}", f.CopyPattern)
                 End Sub)
    End Sub

    <Fact>
    Public Sub OptionsMenuAndLog()
        Fresh()
        WithMain(Sub(f)
                     f.AlwaysOnTopToolStripMenuItem.Checked = True
                     Assert.True(f.TopMost)
                     f.AlwaysOnTopToolStripMenuItem.Checked = False
                     Assert.False(f.TopMost)

                     ScanTests.NewProfile(f, "Astra", "Astra 1", "Horizontal")
                     f.chkViewDOSWindow.Checked = True
                     ' This launch mode, together with the DOS window option, is expected to put
                     ' the scanner's console output into the log box.
                     f.cLaunchMode.SelectedIndex = 1
                     f.btnStart.PerformClick()
                     ' The wait ends once the status shows the scan step and the report loader has
                     ' gone idle, so the log text is complete.
                     Pump(Function() f.lblstatus_2.Text.StartsWith("BLScan") And Not f.work_loadsatreport.IsBusy)
                     Assert.Contains("DOS Output:", f.txtReports.Text)
                     Assert.Contains("Transponders found: 3", f.txtReports.Text)

                     ' OnDoubleClick is protected, so it is invoked through reflection to act as a
                     ' user's double-click. A double-click clears the log.
                     f.txtReports.GetType.GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.txtReports, {EventArgs.Empty})
                     Assert.Equal("", f.txtReports.Text)
                 End Sub)
    End Sub

    ''' <summary>
    ''' Mono here starts no browser for an address, so each link takes the code's own way out:
    ''' the menu links beep, the status-bar links show the address.
    ''' </summary>
    <Fact>
    Public Sub HelpLinksFallBackWithoutABrowser()
        Fresh()
        WithMain(Sub(f)
                     Dim shown As New List(Of String)
                     ' The three menu links open no dialog. Only the two status-bar links show a
                     ' message box, and each one is recorded and closed with OK in click order.
                     Answering(Sub()
                                   f.DonationsToolStripMenuItem.PerformClick()
                                   f.HomepageToolStripMenuItem.PerformClick()
                                   f.SupportForumToolStripMenuItem.PerformClick()
                                   f.lbl_livefeeds_link.PerformClick()
                                   f.lbl_chat_link.PerformClick()
                               End Sub, Sub(d)
                                            shown.Add(Message(d))
                                            d.DialogResult = DialogResult.OK
                                        End Sub)
                     Assert.Equal({"http://satfeeds.info", "http://satfeeds.info/chat/index.php"}, shown)
                 End Sub)
    End Sub

End Class
