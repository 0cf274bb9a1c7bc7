''' <summary>
''' Drives the main form's controls directly to check how they are coupled. Picking a satellite
''' fills its position and name, LNB menu items set oscillators and frequency limits, and positioner
''' options enable their own fields. Country and city choices fill the coordinates. The scan-range
''' tests add, select, update, delete and drag rows, keep start and stop values ordered, and save
''' predefined ranges under the satellite position. Protected On* methods are called through
''' reflection where no public trigger exists.
''' </summary>
Public Class EditTests

    ''' <summary>
    ''' Finds the non-public instance method of that name whose single parameter has exactly the
    ''' runtime type of e, so a DragEventArgs selects OnDragDrop(DragEventArgs); if no such method
    ''' exists GetMethod returns Nothing and the call throws.
    ''' </summary>
    Private Shared Sub Raise(ByVal target As Control, ByVal method As String, ByVal e As EventArgs)
        target.GetType.GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType}, Nothing).Invoke(target, {e})
    End Sub

    <Fact>
    Public Sub SatelliteListAndLnbMenu()
        Fresh()
        WithMain(Sub(f)
                     f.cSatList.SelectedIndex = f.cSatList.FindString("Hispasat")
                     Assert.Equal({"3300", "Hispasat 30W"}, {f.txtSatPos.Text, f.txtSatName.Text})

                     ' Clicks one LNB preset and returns LOF1, LOF switch, LOF2 and the frequency
                     ' limits, in the order of the expected arrays below.
                     Dim lnb = Function(item As ToolStripMenuItem)
                                   item.PerformClick()
                                   Return {f.nLOF1.Value, f.nLOFSW.Value, f.nLOF2.Value, f.nFecStart.Minimum, f.nFecStop.Maximum}
                               End Function
                     ' Ku linear is the only preset with two oscillators and a switch frequency;
                     ' every other preset zeroes LOFSW and LOF2.
                     Assert.Equal({9750D, 11700D, 10600D, 10700D, 12750D}, lnb(f.KULinearToolStripMenuItem))
                     ' LOF1 stays locked while a preset is active, and the allow-all-frequencies
                     ' item unlocks it again.
                     Assert.False(f.nLOF1.Enabled)
                     Assert.Equal({10750D, 0D, 0D, 11700D, 12900D}, lnb(f.KUCircularToolStripMenuItem))
                     Assert.Equal({5150D, 0D, 0D, 3000D, 4200D}, lnb(f.CBandToolStripMenuItem))
                     Assert.Equal({11250D, 0D, 0D, 12200D, 13400D}, lnb(f.DSSToolStripMenuItem))
                     Assert.Equal({0D, 0D, 0D, 950D, 2150D}, lnb(f.LBandToolStripMenuItem))
                     Assert.Equal("LBand", f.box6.Text)
                     Assert.Equal({0D, 0D, 0D, 0D, 50000D}, lnb(f.AllowAllFreqToolStripMenuItem))
                     Assert.True(f.nLOF1.Enabled)
                 End Sub)
    End Sub

    <Fact>
    Public Sub DiseqcPositionerAndUsalsSite()
        Fresh()
        WithMain(Sub(f)
                     ' Setting a DiSEqC 1.0 port checks its box; clearing the box resets the port
                     ' to 0 and disables it.
                     f.nDiseqc10.Value = 2
                     Assert.True(f.chkDiseqc10.Checked)
                     f.chkDiseqc10.Checked = False
                     Assert.Equal({0D, False}, {f.nDiseqc10.Value, CObj(f.nDiseqc10.Enabled)})
                     f.nToneBurst.Value = 1
                     f.nDiseqc11.Value = 3
                     Assert.True(f.chkTone.Checked And f.chkDiseqc11.Checked)
                     f.nDiseqc11.Value = 0
                     Assert.False(f.chkDiseqc11.Checked)

                     ' The positioner options exclude each other: DiSEqC 1.2 enables the position
                     ' and wait fields, SG2100 enables the USALS site box, and Disabled turns both
                     ' off.
                     f.rDISEQC12pos.Checked = True
                     Assert.True(f.nD12Pos.Enabled And f.nWait.Enabled And Not f.boxUSALS.Enabled)
                     f.rSG2100.Checked = True
                     Assert.True(f.boxUSALS.Enabled And Not f.nD12Pos.Enabled)
                     f.rDisabled.Checked = True
                     Assert.False(f.boxUSALS.Enabled Or f.nWait.Enabled)

                     f.rSTABUSALS.Checked = True
                     ' Raises the drop-down event the list would get when opened, before its items
                     ' are read.
                     Raise(f.cCountryList, "OnDropDown", EventArgs.Empty)
                     Assert.Equal({"Germany", "Spain", "United Kingdom", "Argentina", "Australia"}, f.cCountryList.Items.Cast(Of String).ToArray)
                     f.cCountryList.Text = "Spain"
                     Assert.Equal({"Madrid", "Barcelona", "Sevilla"}, f.cCityList.Items.Cast(Of String).ToArray)
                     f.cCityList.Text = "Sevilla"
                     ' Sevilla, 37.4 N and 6 W, comes back signed: the west longitude is -6 while
                     ' the hemisphere box shows West.
                     Assert.Equal({37.4D, -6D}, {f.nLat.Value, f.nLong.Value})
                     Assert.Equal({"North", "West"}, {f.cLat.Text, f.cLong.Text})
                     f.cCountryList.Text = "Argentina"
                     ' No city is picked for Argentina, yet choosing the country alone loads -34.6
                     ' and -58.4.
                     Assert.Equal({-34.6D, -58.4D}, {f.nLat.Value, f.nLong.Value})
                     Assert.Equal({"South", "West"}, {f.cLat.Text, f.cLong.Text})
                     ' Switching the hemisphere to North flips the latitude's sign, so -34.6
                     ' becomes 34.6.
                     f.cLat.Text = "North"
                     Assert.Equal(34.6D, f.nLat.Value)
                 End Sub)
    End Sub

    <Fact>
    Public Sub ScanRangesAddSelectUpdateDeleteAndDrag()
        Fresh()
        WithMain(Sub(f)
                     f.cSatList.SelectedIndex = f.cSatList.FindString("Astra 1")
                     f.TabControl1.SelectedTab = f.tScan
                     Dim rows = Function() f.lstScanProf.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & " " & i.SubItems(1).Text & " " & i.SubItems(2).Text & " " & i.SubItems(3).Text).ToArray
                     ' The delete button is forced on with no row to delete, so the test sees the
                     ' error message instead of a deletion.
                     f.btnDeleteScanProf.Enabled = True
                     f.btnDeleteScanProf.PerformClick()
                     Assert.Equal("Error: Profile cannot delete", f.lblstatus_1.Text)

                     ' Steps 4 and the 2000-30000 symbol-rate range are shared by all three rows
                     ' added next; only frequency and polarization change between them.
                     f.nFecStart.Value = 10700 : f.nFecStop.Value = 11700 : f.nSteps.Value = 4 : f.nSRStart.Value = 2000 : f.nSRStop.Value = 30000 : f.cPol.Text = "Vertical"
                     f.btnAddScanProf.PerformClick()
                     f.nFecStart.Value = 11700 : f.nFecStop.Value = 12750 : f.cPol.Text = "Horizontal"
                     f.btnAddScanProf.PerformClick()
                     f.cPol.Text = "Left"
                     f.btnAddScanProf.PerformClick()
                     Assert.Equal({"10700-11700 4 2000-30000 Vertical", "11700-12750 4 2000-30000 Horizontal", "11700-12750 4 2000-30000 Left"}, rows())

                     ' Selecting a row loads its values back into the editors, and Update then
                     ' writes the edited values into that same row.
                     f.lstScanProf.Items(0).Selected = True
                     Assert.Equal({10700D, 11700D, 2000D, 30000D}, {f.nFecStart.Value, f.nFecStop.Value, f.nSRStart.Value, f.nSRStop.Value})
                     Assert.Equal("Vertical", f.cPol.Text)
                     f.nFecStop.Value = 11000 : f.cPol.Text = "Right"
                     f.btnUpdate.PerformClick()
                     Assert.Equal("10700-11000 4 2000-30000 Right", rows()(0))

                     f.lstScanProf.Items(1).Selected = True
                     f.btnDeleteScanProf.PerformClick()
                     Assert.Equal("Profile deleted", f.lblstatus_1.Text)
                     Assert.Equal({"10700-11000 4 2000-30000 Right", "11700-12750 4 2000-30000 Left"}, rows())

                     ' The drop point lies 5 pixels inside the first row, in screen coordinates as
                     ' DragEventArgs expects, so dropping the second row there moves it to the
                     ' top.
                     Dim target As Drawing.Point = f.lstScanProf.PointToScreen(f.lstScanProf.Items(0).Bounds.Location + New Drawing.Size(5, 5))
                     Raise(f.lstScanProf, "OnDragDrop", New DragEventArgs(New DataObject(f.lstScanProf.Items(1)), 0, target.X, target.Y, DragDropEffects.Move, DragDropEffects.Move))
                     Assert.Equal({"11700-12750 4 2000-30000 Left", "10700-11000 4 2000-30000 Right"}, rows())
                 End Sub)
    End Sub

    <Fact>
    Public Sub RangePairsKeepTheirOrder()
        Fresh()
        WithMain(Sub(f)
                     f.TabControl1.SelectedTab = f.tScan
                     ' With 10 steps, a stop that is not above the start is pushed to start plus
                     ' 10: start 11500 over stop 11000 gives stop 11510.
                     f.nSteps.Value = 10
                     f.nFecStop.Value = 11000
                     f.nFecStart.Value = 11500
                     Assert.Equal({11500D, 11510D}, {f.nFecStart.Value, f.nFecStop.Value})
                     ' Stop cannot pass 12750, so a start of 12750 cannot keep its gap; the test
                     ' only requires start to stay within 10700-12740.
                     f.nFecStart.Value = 12750
                     Assert.Equal(12750D, f.nFecStop.Value)
                     Assert.InRange(f.nFecStart.Value, 10700D, 12740D)
                     f.nFecStart.Value = 10700
                     f.nFecStop.Value = 10700
                     Assert.Equal({10700D, 10710D}, {f.nFecStart.Value, f.nFecStop.Value})
                     ' A stop already above the start is kept even when it is less than 10 above
                     ' it, as 10705 over 10700 shows.
                     f.nFecStop.Value = 11000
                     f.nFecStop.Value = 10705
                     Assert.Equal({10700D, 10705D}, {f.nFecStart.Value, f.nFecStop.Value})
                     ' Symbol rates have no gap: a start above the stop drags the stop up to equal
                     ' it, and a stop below the start drags the start down.
                     f.nSRStop.Value = 20000
                     f.nSRStart.Value = 27500
                     Assert.Equal({27500D, 27500D}, {f.nSRStart.Value, f.nSRStop.Value})
                     f.nSRStop.Value = 5000
                     Assert.Equal({5000D, 5000D}, {f.nSRStart.Value, f.nSRStop.Value})
                 End Sub)
    End Sub

    <Fact>
    Public Sub PredefinedRangesSaveAndLoadBySatID()
        Fresh()
        WithMain(Sub(f)
                     ScanTests.NewProfile(f, "Astra", "Astra 1", "Vertical")
                     ' Saving writes the rows to ranges/<satellite position>.ini, here 0192 for
                     ' Astra 1, with the first row's polarization under Scan0.
                     f.btnSavePredefinedRange.PerformClick()
                     Assert.Equal("Vertical", New EasyBlindScan.cIniArray().IniGet(Folder & "ranges/0192.ini", "Scan0", "Pol", ""))
                     f.lstScanProf.Items.Clear()
                     ' With the list now empty, laying out the scan tab shows the Predefined range
                     ' button, and clicking it reloads the saved file for the current satellite.
                     Raise(f.tScan, "OnLayout", New LayoutEventArgs(f.tScan, ""))
                     Assert.Equal("Predefined range", f.btnRange.Text)
                     f.btnRange.PerformClick()
                     Assert.Equal("10700-12750", Assert.Single(f.lstScanProf.Items.Cast(Of ListViewItem)).Text)
                     Assert.Equal("Astra 1", f.txtSatName.Text)
                 End Sub)
    End Sub

End Class
