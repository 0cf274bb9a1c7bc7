Imports System.Drawing

Public Class ReportTests

    ''' <summary>
    ''' Switches to the report tab and waits until the loader is idle. It then clears the total
    ''' label as a marker, picks the report by name and waits until the loader has refilled the
    ''' label. The result is the first-column text, the frequency, of every row.
    ''' </summary>
    Friend Shared Function Load(ByVal f As EasyBlindScan.fMain, ByVal report As String) As String()
        f.TabControl1.SelectedTab = f.tSatReport
        Pump(Function() f.cSatReports.Enabled And Not f.work_loadsatreport.IsBusy)
        ' Without clearing the label, the wait below could end on the previous report's total
        ' before the new one loads.
        f.lbl_totaltps.Text = ""
        f.cSatReports.Text = report
        Pump(Function() f.cSatReports.Enabled And f.lbl_totaltps.Text <> "")
        Return f.lstSatReport.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray
    End Function

    <Fact>
    Public Sub ComparesWithThePreviousReport()
        ' Accuracy=2 and a red "new" color set the comparison that the assertions below expect.
        Fresh("CompareReports=1", "[Report]", "Accuracy=2", "ColorTPNew=" & Color.Red.ToArgb)
        WriteReport("0192_2026-01-02_10.00.00", 7, "10744 H 22000", "12515 H 5632")
        WriteReport("0192_2026-01-01_10.00.00", 5, "10744 H 22000", "11362 H 22000", "11597 V 22000")
        WriteReport("0130_2026-01-03_10.00.00", 5, "10719 V 27500")
        WithMain(Sub(f)
                     ScanTests.NewProfile(f, "Astra", "Astra 1", "Horizontal")
                     ' Only reports whose names start with the profile's position 0192 are listed,
                     ' after "<unselect>", in name order even though they were written newest
                     ' first.
                     Assert.Equal({"<unselect>", "0192_2026-01-01_10.00.00", "0192_2026-01-02_10.00.00"}, f.cSatReports.Items.Cast(Of String).ToArray)
                     Assert.Equal({"10744", "12515"}, Load(f, "0192_2026-01-02_10.00.00"))
                     ' Compared with the older report, 12515 is new and 11362 H is lost, while
                     ' 11597 V is not counted. The 7 comes from the report's total scan time line.
                     Assert.Equal({"2", "1", "1", "7"}, {f.lbl_totaltps.Text, f.lbl_newtps.Text, f.lbl_losttps.Text, f.lbl_timeelpased.Text})
                     Assert.Equal(Color.Gray.ToArgb, f.lstSatReport.Items(0).ForeColor.ToArgb)
                     Assert.Equal(Color.Red.ToArgb, f.lstSatReport.Items(1).ForeColor.ToArgb)
                     ' Sub-items 1 to 5 show the symbol rate, polarization, standard, spectrum and
                     ' FEC parsed from the report.
                     Assert.Equal({"22000", "H", "DVB-S2/8PSK", "Normal", "3/4"}, f.lstSatReport.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Skip(1).Take(5).Select(Function(s) s.Text).ToArray)

                     Assert.Equal(3, Load(f, "0192_2026-01-01_10.00.00").Length)
                     ' The oldest report has no earlier one to compare with, so both counts are 0.
                     Assert.Equal({"3", "0", "0"}, {f.lbl_totaltps.Text, f.lbl_newtps.Text, f.lbl_losttps.Text})

                     f.chkCompareReports.Checked = False
                     Load(f, "0192_2026-01-02_10.00.00")
                     ' With comparison turned off, both counters show "OFF" instead of numbers.
                     Assert.Equal({"OFF", "OFF"}, {f.lbl_newtps.Text, f.lbl_losttps.Text})

                     Assert.Empty(Load(f, "<unselect>"))
                     ' Choosing "<unselect>" empties the list. The total drops to 0 and the new
                     ' count shows "UNK".
                     Assert.Equal({"0", "UNK"}, {f.lbl_totaltps.Text, f.lbl_newtps.Text})
                     ' Loading in the background left cross-thread checking on, so any control
                     ' access from the worker would have thrown.
                     Assert.True(Control.CheckForIllegalCrossThreadCalls)
                 End Sub)
    End Sub

    <Fact>
    Public Sub ClearAllDeletesThisSatellitesReportsAfterYes()
        Fresh()
        WriteReport("0192_2026-01-01_10.00.00", 5, "10744 H 22000")
        WriteReport("0130_2026-01-03_10.00.00", 5, "10719 V 27500")
        WithMain(Sub(f)
                     ScanTests.NewProfile(f, "Astra", "Astra 1", "Horizontal")
                     f.TabControl1.SelectedTab = f.tSatReport
                     ' Answering No keeps both files.
                     Answering(Sub() f.btnClearAll.PerformClick(), Sub(d) d.DialogResult = DialogResult.No)
                     Assert.Equal(2, Directory.GetFiles(Folder & "reports").Length)
                     Dim asked = Answering(Sub() f.btnClearAll.PerformClick(), Sub(d) d.DialogResult = DialogResult.Yes)
                     Assert.Equal("Delete all satellite reports" & vbCrLf & vbCrLf & "Are you sure?", Message(asked(0)))
                     ' Answering Yes deletes only the reports of the profile's satellite, so the
                     ' 0130 report remains.
                     Assert.Equal({"0130_2026-01-03_10.00.00.txt"}, Directory.GetFiles(Folder & "reports").Select(Function(r) Path.GetFileName(r)).ToArray)
                     Assert.Equal({"<unselect>"}, f.cSatReports.Items.Cast(Of String).ToArray)
                 End Sub)
    End Sub

End Class
