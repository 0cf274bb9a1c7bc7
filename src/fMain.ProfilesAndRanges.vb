' Manages scan profiles and their frequency and symbol-rate ranges, and steps through a
' multi-satellite scan. Rows of lstScanProf are built, edited, reordered and deleted here, and
' whole profiles are saved, opened, deleted and auto-saved through SaveGlobalProfile and
' OpenGlobalProfile. The up-down handlers keep each range's start and stop in order, and
' SetLNBConfig sets the LNB preset and the frequency limits. Entry 0 of cGlobalProfiles is the
' multi-satellite mode, which switches the form to lstProfiles and tab 4. Form fields such as
' iLastItemScanned, LastProfileItem, LostFocusForSave and LNBMode carry state between these
' handlers.
Imports System.ComponentModel
Imports System.IO
Imports System.Threading
Imports Microsoft.Win32


Partial Public Class fMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts the next checked profile in lstProfiles at or after iLastItemScanned, or ends or
    ''' restarts the run. Each call starts at most one StartBlindScan and moves iLastItemScanned
    ''' past it, so it must be called again for the next profile. Example with three profiles and
    ''' only index 1 checked, starting at 0: index 0 is skipped, index 1 is scanned and the index
    ''' becomes 2. On the next call index 2 is skipped, the index becomes 3, and 3 &gt; 2 ends or
    ''' loops the run.
    ''' </summary>
    Private Sub MultSatScan()
        Do
            ' A pending stop request only re-enables the controls, and nothing more is scanned.
            If bStopMltScan Then
                Call EnabledDisabledControls(True)
                Call ElementosEnabled(True)
            ElseIf cGlobalProfiles.SelectedIndex = 0 Then
                ' The loop variable is never read; iLastItemScanned drives the walk. The bound
                ' runs past the list end, so the guard below prevents an out-of-range item access.
                For index = iLastItemScanned To lstProfiles.Items.Count + 1
                    If lstProfiles.Items.Count - 1 >= iLastItemScanned Then
                        If lstProfiles.Items.Item(iLastItemScanned).Checked Then
                            iScanItem = iLastItemScanned
                            Call StartBlindScan(lstProfiles.Items.Item(iLastItemScanned).Text)
                            iLastItemScanned += 1
                            Exit For
                        Else
                            iLastItemScanned += 1
                        End If
                    End If

                    ' Reached after an unchecked item or after the last item, but not after a scan
                    ' was started, because Exit For skips this check.
                    If iLastItemScanned > lstProfiles.Items.Count - 1 Then
                        If chkLoopScan.Checked And lstProfiles.CheckedItems.Count > 0 Then
                            Call SendReport("Infinite LOOP ON ...", True)
                            iLastItemScanned = 0
                            ' Restarts the For from index 0, which is why the loop is wrapped in a
                            ' Do. Without looping, or with no profile checked, the run ends once the
                            ' index passes the last profile.
                            Continue Do
                        Else
                            Call SendReport("End Multi-Scan.", True)
                            btnStart.Enabled = True
                            Call ElementosEnabled(True)
                            Exit For
                        End If
                    End If
                Next
            End If
            ' Ends after a single pass unless Continue Do restarted the walk from index 0.
            Exit Do
        Loop
    End Sub

    Private Sub cSatList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cSatList.SelectedIndexChanged
        Try
            ' Each SatList entry is semicolon-separated, with field 0 the position and field 2 the
            ' name. An entry with fewer than three fields throws, and the error goes to
            ' SendReport.
            Dim _sat() As String = Strings.Split(SatList(cSatList.SelectedIndex).ToString, ";")
            txtSatPos.Text = _sat(0)
            txtSatName.Text = _sat(2)
        Catch ex As Exception
            SendReport("cSatList_SelectedIndexChanged() " & Err.Description, False)
        End Try


    End Sub

    Private Sub btnAddScanProf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddScanProf.Click
        Dim LSIT = New ListViewItem

        ' Row layout is "start-stop", steps, "srstart-srstop", polarization, with the current
        ' LNBMode in Tag. lstScanProf_SelectedIndexChanged splits the first and third columns on
        ' "-", so this order must stay. Example: 10700 to 11700, step 4, SR 2000 to 45000 gives
        ' "10700-11700", "4", "2000-45000".
        LSIT.Text = nFecStart.Value & "-" & nFecStop.Value
        LSIT.SubItems.Add(nSteps.Value)
        LSIT.SubItems.Add(nSRStart.Value & "-" & nSRStop.Value)
        LSIT.SubItems.Add(cPol.Text)
        LSIT.Tag = LNBMode
        LSIT.Checked = True

        lstScanProf.Items.Add(LSIT)

    End Sub

    Private Sub btnDeleteScanProf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteScanProf.Click

        Try
            ' SelectedItems(0) throws when nothing is selected, and the catch then shows the error
            ' status.
            lstScanProf.Items(lstScanProf.SelectedItems(0).Index).Remove()

            If lstScanProf.Items.Count > 0 Then
                ' Selecting the last remaining row keeps a selection, so the edit buttons stay
                ' usable.
                lstScanProf.Items(lstScanProf.Items.Count - 1).Selected = True
            End If
            lblstatus_1.Text = "Profile deleted"
        Catch ex As Exception
            Beep()
            lblstatus_1.Text = "Error: Profile cannot delete"
        End Try

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        Me.Close()
    End Sub

    Private Sub AboutEBSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutEBSToolStripMenuItem.Click

        fAbout.ShowDialog()

    End Sub

    Private Sub cDevices_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cDevices.SelectedIndexChanged
    End Sub

    Private Sub btnExplore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExplore.Click
        ' Show the dialog.
        Dim result As DialogResult = tpFolder.ShowDialog()
        ' Test result.
        If result = Windows.Forms.DialogResult.OK Then
            ' The chosen folder is stored with a trailing backslash.
            txtTPDir.Text = tpFolder.SelectedPath & "\"
        End If
    End Sub

    ''' <summary>
    ''' Checks in order that a name exists, that at least one range row exists, and that the
    ''' satellite position is valid, then saves. It adds the name to the combo only if it isn't
    ''' already listed.
    ''' </summary>
    Private Sub btnSaveProf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveProf.Click
        Dim ProfileName As String = LimpiarCadena(cGlobalProfiles.Text)
        Dim isInList As Boolean
        Dim i As Integer

        If ProfileName = "" Then
            MsgBox("Please, set name for profile before save it!", vbExclamation)
            ' On an empty name the satellite name is put in as a suggestion, and focus returns to
            ' the combo.
            cGlobalProfiles.Text = txtSatName.Text
            cGlobalProfiles.Focus()
            Exit Sub
        ElseIf lstScanProf.Items.Count = 0 Then
            TabControl1.SelectedIndex = 1
            MsgBox("No defined ranges to scan!", MsgBoxStyle.Exclamation, "Scan Range error")
            Exit Sub
        Else
            If IsNumeric(txtSatPos.Text) Then
                ' The position must be exactly four characters and from 0 to 3600. "0192" passes,
                ' "192" fails on length, and "3601" fails on range.
                If CDbl(txtSatPos.Text) >= 0 And CDbl(txtSatPos.Text) <= 3600 And txtSatPos.Text.Length = 4 Then
                Else
                    MsgBox("Only numeric values are allowed on SatID." & vbCrLf & vbCrLf & _
                           "Example: '0192' (= 19.2º East)", MsgBoxStyle.Exclamation, "Invalid values")
                    Exit Sub
                End If
            Else
                MsgBox("Only numeric values are allowed on SatID." & vbCrLf & vbCrLf & _
                       "Example: '0192' (= 19.2º East)", MsgBoxStyle.Exclamation, "Invalid values")
                Exit Sub
            End If
        End If

        If SaveGlobalProfile(ProfileName, False) Then

            isInList = False

            ' Plain linear search for the name with no early exit. A match means the save
            ' overwrote an existing profile.
            For i = 0 To cGlobalProfiles.Items.Count - 1
                If cGlobalProfiles.Items.Item(i) = ProfileName Then
                    isInList = True
                End If
            Next

            If Not isInList Then
                cGlobalProfiles.Items.Add(ProfileName)
                lblstatus_1.Text = "Profile " & ProfileName & " saved!"
                ' After a save the combo goes back to list-only, so the name can't be typed over
                ' by accident.
                cGlobalProfiles.DropDownStyle = ComboBoxStyle.DropDownList
            Else
                lblstatus_1.Text = "Profile " & ProfileName & " overwritten!"
                cGlobalProfiles.DropDownStyle = ComboBoxStyle.DropDownList
            End If

            cGlobalProfiles.Text = ProfileName

            btnStart.Enabled = True
        Else
            lblstatus_1.Text = "Error saving this global user profile!"
        End If


    End Sub

    Private Sub cGlobalProfiles_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cGlobalProfiles.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Escape) Then
            ' Escape in the combo acts like the New profile button.
            Call btnNewProfile_Click(sender, e)
        End If

    End Sub

    Private Sub cGlobalProfiles_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cGlobalProfiles.LostFocus
        ' Marks that the combo lost focus. cGlobalProfiles_SelectionChangeCommitted auto-saves
        ' only while this is set, then clears it.
        LostFocusForSave = True
    End Sub

    Private Sub cGlobalProfiles_MeasureItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles cGlobalProfiles.MeasureItem

    End Sub

    Private Sub cGlobalProfiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cGlobalProfiles.SelectedIndexChanged
        ' Index 0 is the multi-satellite entry. It enables the profile checklist, locks the
        ' single-profile editing buttons and shows tab 4.
        If cGlobalProfiles.SelectedIndex = 0 Then
            With Me
                Try


                    .lstProfiles.Enabled = True

                    .EnabledDisabledControls(False)
                    .btnRemoveProf.Enabled = False
                    .btnRenameProfile.Enabled = False
                    .btnSaveProf.Enabled = False
                    .btnNewProfile.Enabled = False

                    ' The multi-satellite profile list is saved each time this entry is chosen.
                    Call SaveProfilesMultiSat()
                    .btnStart.Enabled = True

                    .lblstatus_1.Text = "Multi Satellite Scanner"

                    .TabControl1.SelectedIndex = 4

                Catch ex As Exception
                    SendReport("cGlobalProfiles_SelectedIndexChanged() " & Err.Description, False)
                End Try

            End With
        Else
            ' Remembers which profile the controls now hold, so the auto-save in
            ' cGlobalProfiles_SelectionChangeCommitted writes them back to the same profile.
            LastProfileItem = cGlobalProfiles.SelectedIndex

            With Me
                .lstProfiles.Enabled = False

                .EnabledDisabledControls(True)
                LastProfile = cGlobalProfiles.Text
                ' Mono raises this with no selection when the chosen entry is removed; no profile is opened then.
                If cGlobalProfiles.SelectedIndex <> -1 Then Call OpenGlobalProfile(cGlobalProfiles.Text, False)

                If cGlobalProfiles.Text = "" Then
                    .btnStart.Enabled = False
                Else
                    .btnStart.Enabled = True
                    .btnRemoveProf.Enabled = True
                    .btnRenameProfile.Enabled = True
                    .btnSaveProf.Enabled = True
                    .btnNewProfile.Enabled = True
                End If

                ' Leaves the multi-satellite tab when a single profile is chosen.
                If .TabControl1.SelectedIndex = 4 Then
                    .TabControl1.SelectedIndex = 0
                End If

                Call GetReports()

            End With
        End If

    End Sub

    Private Sub MenuStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    Private Sub lstScanProf_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstScanProf.DragDrop
        Try


            Dim dragIndex, dropIndex As Integer
            Dim lst As ListView = CType(sender, ListView)
            Dim dropPoint As New Point(e.X, e.Y)
            dropPoint = lst.PointToClient(dropPoint)
            ' dragIndex holds the client X and dropIndex the client Y of the drop point. Both are
            ' passed together to GetItemAt.
            dragIndex = dropPoint.X
            dropIndex = dropPoint.Y

            If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem", False) Then

                Dim SelectItem As Windows.Forms.ListViewItem
                Dim Clicked As ListViewItem

                SelectItem = CType(e.Data.GetData("System.Windows.Forms.ListViewItem"),  _
                ListViewItem)
                Clicked = DirectCast(sender, ListView).GetItemAt(dragIndex, dropIndex)
                ' A clone is inserted at the target row and the original is then removed. With
                ' rows A,B,C, dragging A onto C gives A,B,A',C and then B,A',C, and dragging C
                ' onto A gives C',A,B. A drop below the last row finds no item, throws, and shows
                ' the message box.
                lst.Items.Insert(Clicked.Index, SelectItem.Clone)
                ' Remove dragged Object.
                SelectItem.Remove()

            End If
        Catch ex As Exception
            MsgBox("Can not drag and drop here.", MsgBoxStyle.Critical, "Drag'n'Drop")
        End Try

    End Sub

    Private Sub lstScanProf_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstScanProf.DragEnter

        ' Every drag over the list is accepted as a move.
        e.Effect = DragDropEffects.Move
    End Sub

    Private Sub lstScanProf_ItemDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lstScanProf.ItemDrag
        ' The ListViewItem itself is the drag data, which is why the drop checks for that type
        ' name.
        Me.DoDragDrop(e.Item, DragDropEffects.Move)

    End Sub

    Private Sub lstScanProf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstScanProf.SelectedIndexChanged
        Try
            If lstScanProf.SelectedIndices.Count > 0 Then
                ' Parses the row layout written by btnAddScanProf_Click and btnUpdate_Click back
                ' into the controls. Each assignment fires the ValueChanged handlers, and nFecStop
                ' is then overwritten with the row's own value. A value outside a control's range
                ' throws, and the error is logged through DebugLog.
                Dim Rng() As String = Strings.Split(lstScanProf.SelectedItems(0).SubItems(0).Text, "-")
                Dim SRng() As String = Strings.Split(lstScanProf.SelectedItems(0).SubItems(2).Text, "-")

                nFecStart.Value = Rng(0)
                nFecStop.Value = Rng(1)
                nSRStart.Value = SRng(0)
                nSRStop.Value = SRng(1)
                nSteps.Value = lstScanProf.SelectedItems(0).SubItems(1).Text
                cPol.Text = lstScanProf.SelectedItems(0).SubItems(3).Text

                btnDeleteScanProf.Enabled = True
                btnUpdate.Enabled = True

            Else
                btnUpdate.Enabled = False
                btnDeleteScanProf.Enabled = False
            End If

        Catch ex As Exception
            DebugLog("lstScanProf_IndexChange", ex.StackTrace & vbCrLf & Err.Description)
        End Try


    End Sub

    Private Sub nFecStart_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nFecStart.ValueChanged
        Try

            ' Keeps start below stop. When start reaches stop, stop is pushed up by one step. For
            ' example, start 11700 with stop 11700 and step 4 gives stop 11704. These assignments
            ' re-enter the handlers, which stop once start is below stop. Any exception is
            ' ignored.
            If nFecStart.Value >= nFecStop.Value Then

                If nFecStart.Value + nSteps.Value <= nFecStop.Maximum Then
                    nFecStop.Value = nFecStart.Value + nSteps.Value

                Else
                    ' When stop would pass its maximum, stop is pinned there and start is pulled
                    ' back a step. With maximum 12750 and step 4, start 12750 becomes 12746.
                    nFecStop.Value = nFecStop.Maximum

                    nFecStart.Value = nFecStart.Value - nSteps.Value

                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub nFecStop_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nFecStop.ValueChanged
        Try

            ' Mirror of nFecStart_ValueChanged: start is pulled down a step, or pinned to its
            ' minimum with stop pushed up. With minimum 10700 and step 4, stop 10700 gives start
            ' 10700 and stop 10704.
            If nFecStart.Value >= nFecStop.Value Then

                If nFecStop.Value - nSteps.Value >= nFecStart.Minimum Then
                    nFecStart.Value = nFecStop.Value - nSteps.Value

                Else
                    nFecStart.Value = nFecStart.Minimum

                    nFecStop.Value = nFecStop.Value + nSteps.Value
                End If
            End If

        Catch ex As Exception
            ' On any failure, stop falls back to the current start value.
            nFecStop.Value = nFecStart.Value

        End Try

    End Sub

    Private Sub nSRStart_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nSRStart.ValueChanged
        Try

            ' Unlike frequency, the symbol-rate range may have start equal to stop.
            If nSRStart.Value > nSRStop.Value Then

                nSRStop.Value = nSRStart.Value
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub nSRStop_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nSRStop.ValueChanged
        Try

            If nSRStop.Value < nSRStart.Value Then

                nSRStart.Value = nSRStop.Value
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads the LO values and frequency limits for the named band and disables the LO controls.
    ''' Only "All", or any unknown name, enables them and leaves their values as they were. Changing
    ''' Minimum or Maximum clamps the current Value into the new range, which can fire the
    ''' ValueChanged handlers.
    ''' </summary>
    Private Sub SetLNBConfig(ByVal LNBMode1 As String)

        nLOF1.Enabled = False
        nLOF2.Enabled = False
        nLOFSW.Enabled = False

        Select Case LNBMode1
            Case "KU-Linear"
                nLOF1.Value = 9750
                nLOFSW.Value = 11700
                nLOF2.Value = 10600

                nFecStart.Minimum = 10700
                nFecStart.Maximum = 12750

                ' Stop gets the same limits as start, so both ends of a range share one band.
                nFecStop.Minimum = nFecStart.Minimum
                nFecStop.Maximum = nFecStart.Maximum
            Case "KU-Circular"
                nLOF1.Value = 10750
                nLOFSW.Value = 0
                nLOF2.Value = 0

                nFecStart.Minimum = 11700
                nFecStart.Maximum = 12900

                nFecStop.Minimum = nFecStart.Minimum
                nFecStop.Maximum = nFecStart.Maximum

            Case "C-Band"
                nLOF1.Value = 5150
                nLOFSW.Value = 0
                nLOF2.Value = 0

                nFecStart.Minimum = 3000
                nFecStart.Maximum = 4200

                nFecStop.Minimum = nFecStart.Minimum
                nFecStop.Maximum = nFecStart.Maximum

            Case "DSS"
                nLOF1.Value = 11250
                nLOFSW.Value = 0
                nLOF2.Value = 0

                nFecStart.Minimum = 12200
                nFecStart.Maximum = 13400

                nFecStop.Minimum = nFecStart.Minimum
                nFecStop.Maximum = nFecStart.Maximum
            Case "LBand"
                nLOF1.Value = 0
                nLOFSW.Value = 0
                nLOF2.Value = 0

                nFecStart.Minimum = 950
                nFecStart.Maximum = 2150

                nFecStop.Minimum = nFecStart.Minimum
                nFecStop.Maximum = nFecStart.Maximum

            Case Else
                'All
                nFecStart.Minimum = 0
                ' Frequency limits are opened up so any range can be entered.
                nFecStart.Maximum = 50000

                nFecStop.Minimum = nFecStart.Minimum
                nFecStop.Maximum = nFecStart.Maximum

                nLOF1.Enabled = True
                nLOF2.Enabled = True
                nLOFSW.Enabled = True


        End Select
        box6.Text = LNBMode1

        ' LNBMode is stored in Tag of each row that btnAddScanProf_Click adds.
        LNBMode = LNBMode1

    End Sub

    Private Sub KULinearToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KULinearToolStripMenuItem.Click

        Call SetLNBConfig("KU-Linear")
    End Sub

    Private Sub KUCircularToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KUCircularToolStripMenuItem.Click

        Call SetLNBConfig("KU-Circular")

    End Sub

    Private Sub CBandToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBandToolStripMenuItem.Click
        Call SetLNBConfig("C-Band")

    End Sub

    Private Sub btnRemoveProf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveProf.Click
        Dim Res As DialogResult
        Try


            If cGlobalProfiles.Items.Count >= 1 Then

                ' Only the profile named in the combo text is affected, after a Yes answer.
                Res = MsgBox("Delete profile: " & cGlobalProfiles.Text & vbCrLf & vbCrLf & "Are you sure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete Profile")

                If Res = DialogResult.Yes Then
                    ' The profile file is the combo text plus ".ini" under RutaProfiles.
                    IO.File.Delete(RutaProfiles & cGlobalProfiles.Text & ".ini")

                    SendReport("Profile deleted (" & cGlobalProfiles.Text & ")", False)

                    cGlobalProfiles.Items.Remove(cGlobalProfiles.SelectedItem)

                    If cGlobalProfiles.Items.Count >= 1 Then
                        ' After deletion the last remaining profile is shown. With none left, the
                        ' text is cleared and the delete button is disabled.
                        cGlobalProfiles.Text = cGlobalProfiles.Items.Item(cGlobalProfiles.Items.Count - 1).ToString
                    Else
                        LastProfile = ""
                        cGlobalProfiles.Text = LastProfile
                        btnRemoveProf.Enabled = False
                    End If

                End If
            Else
                LastProfile = ""
                cGlobalProfiles.Text = LastProfile
                btnRemoveProf.Enabled = False
            End If

        Catch ex As Exception
            ' Any failure is reported, and the combo is reset to no profile.
            SendReport("Error deleting profile (" & cGlobalProfiles.Text & ")", False)
            SendReport(Err.Description, False)
            LastProfile = ""
            cGlobalProfiles.Text = LastProfile
            btnRemoveProf.Enabled = False
            Beep()
        End Try
    End Sub

    Private Sub cGlobalProfiles_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cGlobalProfiles.SelectionChangeCommitted, cGlobalProfiles.DropDown
        'If changed profile name is raised from, save all profile setting before.
        ' Opening the list saves as well: Mono raises SelectionChangeCommitted only after
        ' SelectedIndexChanged has loaded the chosen profile into the controls.
        If chkSaveGlobalProfBefore.Checked And Not LastProfileItem = 0 And LostFocusForSave Then
            ' Saves the on-screen settings under the profile at LastProfileItem before they are
            ' replaced. This runs only with the option checked, when the previous profile isn't
            ' the multi-satellite entry 0, and after the combo lost focus.
            SaveGlobalProfile(cGlobalProfiles.Items.Item(LastProfileItem), False)
            lblstatus_1.Text = "Auto-Save ON"
        End If
        LostFocusForSave = False

    End Sub

    Private Sub cGlobalProfiles_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cGlobalProfiles.TextChanged
        ' Empty text disables the save, remove and rename buttons.
        If cGlobalProfiles.Text = String.Empty Then
            btnRemoveProf.Enabled = False
            btnRenameProfile.Enabled = False
            btnSaveProf.Enabled = False
        ElseIf cGlobalProfiles.SelectedIndex = 0 Then
            btnSaveProf.Enabled = False
            btnStart.Enabled = False
        Else
            ' Typing a name blocks Start until the profile is saved, which btnSaveProf_Click
            ' re-enables.
            btnStart.Enabled = False
            btnSaveProf.Enabled = True
            EnabledDisabledControls(True)
        End If


    End Sub

#Region "TIMER"
    Private Sub tCrono_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tCrono.Tick
        ' The divisors treat each tick as a tenth of a second: 36000 ticks per hour, 600 per
        ' minute, 10 per second. For example, Icnt 37250 gives 1, 62 mod 60 = 2 and 3725 mod 60 =
        ' 5, which shows "01:02:05". Hours wrap at 24.
        Icnt = Icnt + 1
        Tiempo = Format(Int(Icnt / 36000) Mod 24, "00") & ":" & _
                 Format(Int(Icnt / 600) Mod 60, "00") & ":" & _
                 Format(Int(Icnt / 10) Mod 60, "00")


        lblstatus_2.Text = "Scanning " & txtSatName.Text & " ... " & Tiempo & " (ETA: " & ETA & ")"
    End Sub
#End Region

    Private Sub AlwaysOnTopToolStripMenuItem_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlwaysOnTopToolStripMenuItem.CheckStateChanged
        ' TopMost follows the menu item's check state.
        If AlwaysOnTopToolStripMenuItem.Checked Then
            Me.TopMost = True

        Else
            Me.TopMost = False

        End If
    End Sub

    Private Sub DSSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DSSToolStripMenuItem.Click
        Call SetLNBConfig("DSS")

    End Sub

    Private Sub LBandToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBandToolStripMenuItem.Click
        Call SetLNBConfig("LBand")

    End Sub

    Private Sub btnRange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRange.Click
        ' Loads the predefined range file named after the satellite position. The True flag
        ' selects that mode in OpenGlobalProfile.
        Call OpenGlobalProfile(txtSatPos.Text, True)
    End Sub

    Private Sub txtSatPos_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSatPos.LostFocus
        ' Same position check as in btnSaveProf_Click, but it only warns and keeps the text.
        If IsNumeric(txtSatPos.Text) Then
            If CDbl(txtSatPos.Text) >= 0 And CDbl(txtSatPos.Text) <= 3600 And txtSatPos.Text.Length = 4 Then
            Else
                MsgBox("Only numeric values are allowed on SatID." & vbCrLf & vbCrLf & "Example: '0192' (= 19.2º East)", MsgBoxStyle.Exclamation, "Invalid values")
            End If
        Else
            MsgBox("Only numeric values are allowed on SatID." & vbCrLf & vbCrLf & "Example: '0192' (= 19.2º East)", MsgBoxStyle.Exclamation, "Invalid values")
        End If

    End Sub

    Private Sub tScan_Layout(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles tScan.Layout

        ' The predefined-range button is enabled only when a file named after the position exists
        ' under RutaRanges. This is checked each time the scan tab lays out.
        If IO.File.Exists(RutaRanges & txtSatPos.Text & ".ini") Then
            btnRange.Text = "Predefined range"
            btnRange.Enabled = True
        Else
            btnRange.Enabled = False
            btnRange.Text = "Not avaliable"
        End If

    End Sub

    Private Sub HomepageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomepageToolStripMenuItem.Click
        Try
            ' Failure to open the browser only beeps.
            Process.Start("http://www.software-home.example/software/easy-blindscan/")
        Catch ex As Exception
            Beep()
        End Try

    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Try
            ' Rewrites the selected row in the same layout used by btnAddScanProf_Click. With no
            ' selection, the throw is caught and an error status is shown.
            lstScanProf.SelectedItems.Item(0).Text = nFecStart.Value & "-" & nFecStop.Value
            lstScanProf.SelectedItems.Item(0).SubItems(1).Text = nSteps.Value
            lstScanProf.SelectedItems.Item(0).SubItems(2).Text = nSRStart.Value & "-" & nSRStop.Value
            lstScanProf.SelectedItems.Item(0).SubItems(3).Text = cPol.Text
            lblstatus_1.Text = "Scan-range updated"

        Catch ex As Exception
            Beep()
            lblstatus_1.Text = "Error: Scan-range updated"

        End Try
    End Sub

    Private Sub txtSatName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSatName.TextChanged

    End Sub

    Private Sub mUpdatePredefined_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        ' Saves under the satellite position with the True flag, as OpenGlobalProfile's
        ' counterpart for predefined ranges.
        Call SaveGlobalProfile(txtSatPos.Text, True)


    End Sub

    Private Sub AllowAllFreqToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllowAllFreqToolStripMenuItem.Click
        ' "All" goes to the Case Else branch of SetLNBConfig.
        Call SetLNBConfig("All")
    End Sub

    Private Sub DeviceOptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        fOptions.ShowDialog()
    End Sub

    Private Sub btnReportsTxt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReportsTxt.Click
        ' Show the dialog.
        Dim result As DialogResult = tpFolder.ShowDialog()
        ' Test result.
        If result = Windows.Forms.DialogResult.OK Then
            ' The reports folder is stored with a trailing backslash.
            txtReportTxt.Text = tpFolder.SelectedPath & "\"
        End If
    End Sub

    Private Sub cSatReports_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cSatReports.DropDown

    End Sub

    Private Sub cSatReports_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cSatReports.SelectedIndexChanged
        ' The combo stays disabled while work_loadsatreport loads the chosen report. A new run
        ' starts only if the worker is idle.
        cSatReports.Enabled = False
        If Not work_loadsatreport.IsBusy Then
            work_loadsatreport.RunWorkerAsync()
        End If

        ' The summary and comment panels are hidden while the new report loads.
        pGenealReport.Hide()
        pComments.Hide()

    End Sub


    Private Sub SupportForumToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupportForumToolStripMenuItem.Click
        Try
            Process.Start("http://www.dvbhispano.com/foro/viewtopic.php?f=35&t=1603")

        Catch ex As Exception
            ' Failure to open the browser only beeps.
            Beep()
        End Try

    End Sub

    Private Sub Label33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearAll.Click
        Dim Res As DialogResult

        ' Clearing all reports needs a Yes answer.
        Res = MsgBox("Delete all satellite reports" & vbCrLf & vbCrLf & "Are you sure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete all sat reports")

        If Res = DialogResult.Yes Then

            Call ClearAllSatReports()

        End If
    End Sub

    Private Sub tReport_Layout(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles tReport.Layout
        ' Puts the caret at the end of the reports box and scrolls there, so the newest text is
        ' visible.
        txtReports.SelectionLength = 0
        txtReports.SelectionStart = Len(txtReports.Text)

        txtReports.ScrollToCaret()


    End Sub

    Private Sub OptionsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Shows the options window modelessly with this form as owner, and selects the first tree
        ' node. If it is already visible, nothing happens.
        If Not fOptions.Visible Then
            fOptions.Show(Me)
            fOptions.tree.SelectedNode = fOptions.tree.Nodes(0)
        End If

    End Sub
End Class
