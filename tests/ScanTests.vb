''' <summary>
''' Drives fMain as a user would: NewProfile fills in and saves a profile, then each test starts a
''' scan and waits through Pump on button, label and background-worker state. The tests then check
''' the log text, the files in the reports folder and the list views. They cover a single scan, a
''' multi-satellite run over the checked profiles only, stopping a looping run and loop-mode output
''' that btnUpd files as a LOOP report.
''' </summary>
Public Class ScanTests

    ''' <summary>
    ''' Chooses a satellite, adds one scan range and saves the profile, as a user does on the
    ''' General and Scan range tabs.
    ''' </summary>
    Friend Shared Sub NewProfile(ByVal f As EasyBlindScan.fMain, ByVal name As String, ByVal satellite As String, ByVal pol As String)
        f.btnNewProfile.PerformClick()
        f.cGlobalProfiles.Text = name
        ' FindString returns the first item starting with the text, so "Astra 1" picks the first
        ' entry beginning that way.
        f.cSatList.SelectedIndex = f.cSatList.FindString(satellite)
        f.TabControl1.SelectedTab = f.tScan
        f.nFecStart.Value = 10700
        f.nFecStop.Value = 12750
        f.nSRStart.Value = 1000
        f.nSRStop.Value = 50000
        f.cPol.Text = pol
        ' The range set above becomes one entry via btnAddScanProf; it must be added before saving
        ' or the saved profile lacks it.
        f.btnAddScanProf.PerformClick()
        f.btnSaveProf.PerformClick()
    End Sub

    <Fact>
    Public Sub SingleScanFilesTheReportAndShowsItsRows()
        Fresh()
        WithMain(Sub(f)
                     NewProfile(f, "Astra", "Astra 1", "Horizontal")
                     Assert.True(f.btnStart.Enabled)
                     f.btnStart.PerformClick()
                     ' Finished means Start is enabled again and the second status label begins
                     ' with "BLScan".
                     Pump(Function() f.btnStart.Enabled And f.lblstatus_2.Text.StartsWith("BLScan"))
                     Assert.Contains("--> Starting BLScan (profiles\Astra.ini)", f.txtReports.Text)
                     Assert.Contains("BLScan = OK", f.txtReports.Text)
                     Dim filed = Directory.GetFiles(Folder & "reports")
                     ' Exactly one report file, named 0192_ plus a timestamp such as
                     ' 2026-01-01_10.00.00.
                     Assert.Matches("0192_\d{4}-\d\d-\d\d_\d\d\.\d\d\.\d\d\.txt$", Assert.Single(filed))
                     Assert.Equal(Path.GetFileNameWithoutExtension(filed(0)), f.cSatReports.Text)
                     Assert.Equal({"10744", "11362", "12515"}, f.lstSatReport.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray)
                     Assert.Equal("5632", f.lstSatReport.Items(2).SubItems(1).Text)
                     Assert.True(Control.CheckForIllegalCrossThreadCalls)
                 End Sub)
    End Sub

    <Fact>
    Public Sub MultiSatelliteRunScansTheCheckedProfilesInTurn()
        Fresh()
        WithMain(Sub(f)
                     NewProfile(f, "Astra", "Astra 1", "Horizontal")
                     NewProfile(f, "HotBird", "Hot Bird", "Vertical")
                     NewProfile(f, "Other", "Astra 2", "Vertical")
                     ' Index 0 is the multi-satellite entry, and btnUpdateSatprof lists the saved
                     ' profiles in lstProfiles.
                     f.cGlobalProfiles.SelectedIndex = 0
                     f.btnUpdateSatprof.PerformClick()
                     f.SelectAllToolStripMenuItem.PerformClick()
                     Dim status = Function(name As String) f.lstProfiles.FindItemWithText(name).SubItems(1).Text
                     ' Unchecked profiles are skipped, so "Other" keeps status "-" and adds no
                     ' report.
                     f.lstProfiles.FindItemWithText("Other").Checked = False
                     f.btnStart.PerformClick()
                     Assert.Equal("Stop", f.btnStart.Text)
                     ' Done means the worker is idle and two report files matching *_* exist, one
                     ' per checked profile.
                     Pump(Function() Not f.work_blscan.IsBusy AndAlso Directory.GetFiles(Folder & "reports", "*_*").Length = 2)
                     Assert.Equal("Done. (1 times)", status("Astra"))
                     Assert.Equal("Done. (1 times)", status("HotBird"))
                     Assert.Equal("-", status("Other"))
                     Dim filed = Directory.GetFiles(Folder & "reports").Select(Function(r) Path.GetFileName(r).Substring(0, 5)).OrderBy(Function(r) r)
                     Assert.Equal({"0130_", "0192_"}, filed)

                     f.SelectNoneToolStripMenuItem.PerformClick()
                     Assert.DoesNotContain(True, f.lstProfiles.Items.Cast(Of ListViewItem).Select(Function(i) i.Checked))
                     f.lstProfiles.FindItemWithText("Other").Selected = True
                     f.ConfigToolStripMenuItem.PerformClick()
                     Assert.Equal({"Other", "0282"}, {f.cGlobalProfiles.Text, f.txtSatPos.Text})
                     Assert.Same(f.tConfig, f.TabControl1.SelectedTab)
                 End Sub)
    End Sub

    <Fact>
    Public Sub StopEndsTheMultiSatelliteLoopAfterTheCurrentScan()
        Fresh()
        WithMain(Sub(f)
                     NewProfile(f, "Astra", "Astra 1", "Horizontal")
                     f.cGlobalProfiles.SelectedIndex = 0
                     f.btnUpdateSatprof.PerformClick()
                     f.chkLoopScan.Checked = True
                     f.btnStart.PerformClick()
                     ' With no profile checked, Start does nothing: the status stays "-" and the
                     ' button text is unchanged.
                     Assert.Equal({"-", "Start Blind-Scan!"}, {f.lstProfiles.Items(0).SubItems(1).Text, f.btnStart.Text})
                     f.SelectAllToolStripMenuItem.PerformClick()
                     f.btnStart.PerformClick()
                     ' The item's Tag counts completed scans; with loop on, waiting for 2 shows
                     ' the run repeats.
                     Pump(Function() CInt(f.lstProfiles.Items(0).Tag) >= 2)
                     ' Clicking during the run asks to stop, and the button shows "Waiting process
                     ' .." until the current scan ends.
                     f.btnStart.PerformClick()
                     Assert.Equal("Waiting process ..", f.btnStart.Text)
                     Pump(Function() f.btnStart.Text = "Start Blind-Scan" And Not f.work_blscan.IsBusy)
                     Dim times As Integer = CInt(f.lstProfiles.Items(0).Tag)
                     ' After the stop, waiting and pumping again must leave the count unchanged,
                     ' showing no further scan starts, and the status reports that final count.
                     Pump(Function() True)
                     Threading.Thread.Sleep(500)
                     Application.DoEvents()
                     Assert.Equal(times, CInt(f.lstProfiles.Items(0).Tag))
                     Assert.Equal("Done. (" & times & " times)", f.lstProfiles.Items(0).SubItems(1).Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub LoopModeResultsAreFiledByUpdate()
        Fresh()
        WithMain(Sub(f)
                     NewProfile(f, "Astra", "Astra 1", "Horizontal")
                     f.TabControl1.SelectedTab = f.tConfig
                     ' chkLoop is saved into the profile, so the scan writes 0192_1.txt instead of
                     ' a timestamped report.
                     f.chkLoop.Checked = True
                     f.btnSaveProf.PerformClick()
                     f.btnStart.PerformClick()
                     Pump(Function() f.btnStart.Enabled And Not f.work_blscan.IsBusy)
                     Assert.True(File.Exists(Folder & "reports/0192_1.txt"))
                     f.TabControl1.SelectedTab = f.tSatReport
                     ' btnUpd turns it into 0192_LOOP_001.txt, leaves it as the only file, selects
                     ' it and fills the total count label.
                     f.btnUpd.PerformClick()
                     Assert.Equal({"0192_LOOP_001.txt"}, Directory.GetFiles(Folder & "reports").Select(Function(r) Path.GetFileName(r)).ToArray)
                     Assert.Equal("0192_LOOP_001", f.cSatReports.Text)
                     Pump(Function() f.lbl_totaltps.Text = "3")
                 End Sub)
    End Sub

End Class
