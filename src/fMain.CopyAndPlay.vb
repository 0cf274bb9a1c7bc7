' Handles the main form's satellite report list: menu clicks, copying selected rows through a
' pattern, moving saved loop report files, reordering the profile list by drag and drop, renaming
' profiles, and starting an external player with the selected row's values. CopyPatternR and
' PlayInter both build text with String.Format, where numbered placeholders index into the report
' row's columns and a few form fields. PlayInter reads its settings from the RutaConfig INI file,
' using the player ID as the section. Which menu items and buttons are enabled follows the report
' list's selection and whether the scan worker is busy.
Imports System.IO
Imports System.Threading


Partial Public Class fMain
    Inherits System.Windows.Forms.Form

    Private Sub RefreshDeviceListToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub StopDeviceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub PatternConfigToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PatternConfigToolStripMenuItem.Click
        ' The options window only opens when it is not already visible, and node 3 of its tree is
        ' selected after it is shown.
        If fOptions.Visible = False Then
            fOptions.Show(Me)
            fOptions.tree.SelectedNode = fOptions.tree.Nodes(3)
        End If
    End Sub
    ''' <summary>
    ''' Placeholders {0} to {12} are the row's columns 0 to 12, {13} NewLine, {14} LF, {15} CR, {16}
    ''' Tab, {17} satellite position, {18} satellite name and {19} device text. With several rows
    ''' selected, each row's result is appended in selection order with no separator, so the pattern
    ''' must supply its own line break, for example "{0} {2}{13}".
    ''' </summary>
    Public Function CopyPatternR(ByVal sPattern As String) As String
        Try
            Dim sRet As String = String.Empty
            Dim PosSelected As Integer
            ' No selection returns "ERR". Any exception, such as a placeholder above {19} or a row
            ' with fewer than 13 columns, returns the fixed message instead.
            Dim Selected As Long = lstSatReport.SelectedItems.Count
            If Selected = 1 Then
                PosSelected = lstSatReport.SelectedItems(0).Index
                sRet = String.Format(sPattern, lstSatReport.Items(PosSelected).SubItems(0).Text, lstSatReport.Items(PosSelected).SubItems(1).Text, lstSatReport.Items(PosSelected).SubItems(2).Text, lstSatReport.Items(PosSelected).SubItems(3).Text, lstSatReport.Items(PosSelected).SubItems(4).Text, lstSatReport.Items(PosSelected).SubItems(5).Text, lstSatReport.Items(PosSelected).SubItems(6).Text, lstSatReport.Items(PosSelected).SubItems(7).Text, lstSatReport.Items(PosSelected).SubItems(8).Text, lstSatReport.Items(PosSelected).SubItems(9).Text, lstSatReport.Items(PosSelected).SubItems(10).Text, lstSatReport.Items(PosSelected).SubItems(11).Text, lstSatReport.Items(PosSelected).SubItems(12).Text, ControlChars.NewLine, vbLf, vbCr, vbTab, txtSatPos.Text, txtSatName.Text, cDevices.Text)
            ElseIf Selected > 1 Then
                Dim k As Integer
                For k = 0 To CInt(Selected) - 1
                    PosSelected = lstSatReport.SelectedItems(k).Index
                    sRet = sRet & String.Format(sPattern, lstSatReport.Items(PosSelected).SubItems(0).Text, lstSatReport.Items(PosSelected).SubItems(1).Text, lstSatReport.Items(PosSelected).SubItems(2).Text, lstSatReport.Items(PosSelected).SubItems(3).Text, lstSatReport.Items(PosSelected).SubItems(4).Text, lstSatReport.Items(PosSelected).SubItems(5).Text, lstSatReport.Items(PosSelected).SubItems(6).Text, lstSatReport.Items(PosSelected).SubItems(7).Text, lstSatReport.Items(PosSelected).SubItems(8).Text, lstSatReport.Items(PosSelected).SubItems(9).Text, lstSatReport.Items(PosSelected).SubItems(10).Text, lstSatReport.Items(PosSelected).SubItems(11).Text, lstSatReport.Items(PosSelected).SubItems(12).Text, ControlChars.NewLine, vbLf, vbCr, vbTab, txtSatPos.Text, txtSatName.Text, cDevices.Text)
                Next
            Else
                Return "ERR"
            End If
            Return sRet
        Catch ex As Exception
            Return "Variable incomplete or incorrect."
        End Try
    End Function

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        Clipboard.Clear()
        ' Whatever CopyPatternR returns, including "ERR" or the error message, is put on the
        ' clipboard.
        Clipboard.SetText(CopyPatternR(CopyPattern))
        lblstatus_1.Text = "Copied to clipboard"
    End Sub

    Private Sub btnUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpd.Click

        Dim Loop_DirPath As String
        Dim Loop_File As String
        Dim Loop_NewFilename As String
        Try
            'Force Open Search
            If chkSatFeedsCheck.Checked = True Then
                ' This runs a feed search for the current position before any files are handled,
                ' whenever the checkbox is set.
                SearchSatFeedsItem(txtSatPos.Text, 0, "V", dUmbral, True)
            End If
            'Loop Backups
            If Directory.Exists(txtReportTxt.Text) Then
                Loop_DirPath = txtReportTxt.Text
            ElseIf Directory.Exists(RutaReports) Then
                Loop_DirPath = RutaReports
            Else : Exit Sub
            End If
            ' The number of files in the folder sets the highest index tried. For example, 3 files
            ' make the loop look for <pos>_1.txt to <pos>_3.txt, whatever the files are actually
            ' named.
            Dim iLoopFILES As Integer = Directory.GetFiles(Loop_DirPath).Length
            SendReport("Files on " & txtReportTxt.Text & ": " & iLoopFILES, True)
            For Loop_INI As Long = 1 To iLoopFILES
                ' The directory and file name are joined by plain concatenation, so both folder
                ' paths must already end with a separator.
                Loop_File = Loop_DirPath & txtSatPos.Text & "_" & Loop_INI & ".txt"
                ' The index is padded to three digits, so for position "19.2E" with index 4 the
                ' target is RutaReports & "19.2E_LOOP_004.txt".
                Loop_NewFilename = RutaReports & txtSatPos.Text & "_LOOP_" & Loop_INI.ToString("000") & ".txt"
                If File.Exists(Loop_File) Then
                    ' Files already in the reports folder are renamed in place. Files from another
                    ' folder are copied, and an existing target is overwritten.
                    If Loop_DirPath = RutaReports Then
                        File.Move(Loop_File, Loop_NewFilename)
                    Else
                        File.Copy(Loop_File, Loop_NewFilename, True)
                    End If
                    SendReport("Copy/move reports (Loop mode on): " & Loop_File & " -->  " & Loop_NewFilename, True)
                End If
            Next

            ' The report list is reloaded only after all moves and copies finish. Any exception
            ' skips this step and is logged with the Err description.
            GetReports()
        Catch ex As Exception
            SendReport("Update button error: " & Err.Description, False)
        End Try


    End Sub

    Private Sub lstProfiles_DragDrop(ByVal sender As Object, _
                        ByVal e As System.Windows.Forms.DragEventArgs) Handles lstProfiles.DragDrop
        Try
            Dim x As Integer
            Dim y As Integer

            Dim listView As ListView


            listView = CType(sender, ListView)

            ' Drop coordinates arrive in screen space and must be converted to the list's client
            ' space before GetItemAt can find the target row.
            x = listView.PointToClient(New Point(e.X, e.Y)).X
            y = listView.PointToClient(New Point(e.X, e.Y)).Y

            If (e.Data.GetDataPresent("System.Windows.Forms.ListViewItem", False)) Then

                Dim draggedItem As ListViewItem
                Dim dropTarget As ListViewItem

                draggedItem = CType(e.Data.GetData("System.Windows.Forms.ListViewItem"), ListViewItem)
                ' GetItemAt returns Nothing when the drop lands below the last row. The following
                ' .Index call then throws, and the catch shows the message box.
                dropTarget = CType(sender, ListView).GetItemAt(x, y)
                ' A clone is inserted at the target's index before the dragged item is removed.
                ' The original can't be inserted twice, because a ListViewItem belongs to only one
                ' list.
                listView.Items.Insert(dropTarget.Index, draggedItem.Clone())

                ' Remove the drag node.
                draggedItem.Remove()
            End If

        Catch ex As Exception
            MsgBox("Can not drag and drop here.", MsgBoxStyle.Critical, Title:="Drag'n'Drop")
        End Try
    End Sub

    Private Sub lstProfiles_DragEnter(ByVal sender As Object, _
                            ByVal e As System.Windows.Forms.DragEventArgs) _
           Handles lstProfiles.DragEnter

        ' Every drag entering the list is accepted as a move, without checking the data format.
        ' The format check happens only on drop.
        e.Effect = DragDropEffects.Move

    End Sub

    Private Sub lstProfiles_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lstProfiles.ItemDrag
        ' The dragged ListViewItem itself is the drag data. The drop handler reads it back by its
        ' full type name.
        DoDragDrop(e.Item, DragDropEffects.Move)
    End Sub

    Private Sub lstProfiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstProfiles.SelectedIndexChanged
    End Sub

    Private Sub SelectNoneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectNoneToolStripMenuItem.Click

        ' These set only the check boxes, not the selection.
        For I = 0 To lstProfiles.Items.Count - 1
            lstProfiles.Items(I).Checked = False
        Next
    End Sub
    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        For I = 0 To lstProfiles.Items.Count - 1
            lstProfiles.Items(I).Checked = True
        Next
    End Sub

    Private Sub ConfigToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigToolStripMenuItem.Click
        Try
            ' With nothing selected, SelectedItems(0) throws, and the user only hears a beep.
            ' Otherwise the profile combo takes the row's text, and the first tab is shown.
            cGlobalProfiles.Text = lstProfiles.Items(lstProfiles.SelectedItems(0).Index).Text
            TabControl1.SelectedIndex = 0
        Catch ex As Exception
            Beep()
        End Try
    End Sub
    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click
        PlayInter("Player1")

    End Sub

    Private Sub txtOpenExe_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

   
    Private Sub lstSatReport_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSatReport.DoubleClick
        PlayInter("Player")
    End Sub
    Private Sub PlayInter(ByVal PlayerID As String)
        ' Missing keys fall back to defaults: an empty path, an empty argument pattern, kHz 0 and
        ' closeapp 1. A non-numeric kHz or closeapp value makes CInt throw.
        Dim RutaPlayer As String = INI.IniGet(RutaConfig, PlayerID, "path", "")
        Dim Player_ARG As String = INI.IniGet(RutaConfig, PlayerID, "arg", "")
        Dim InKHz As Integer = CInt(INI.IniGet(RutaConfig, PlayerID, "kHz", "0"))
        Dim CloseApp As Integer = CInt(INI.IniGet(RutaConfig, PlayerID, "closeapp", "1"))

        ' With a selection, only the first selected row feeds the command line. With no selection,
        ' the player gets only this form's window handle.
        If lstSatReport.SelectedItems.Count >= 1 Then 'Use Selected vars
            If File.Exists(RutaPlayer) Then
                Dim CommandLine As String = Player_ARG
                Dim frec As Long
                Dim FrecStr As String = String.Empty
                ' "Mhz" is stripped from column 0. In kHz mode the culture's decimal separator is
                ' removed, so "11727.5" becomes "117275". In mode 0, CType converts the text to a
                ' Long and rounds away any fraction. Any other kHz value leaves FrecStr empty.
                Dim FR As String = Trim(Replace(lstSatReport.SelectedItems(0).SubItems(0).Text, "Mhz", ""))
                If InKHz = 1 Then
                    FR = Replace(FR, System.Windows.Forms.Application.CurrentCulture.NumberFormat.NumberDecimalSeparator, "")
                    FrecStr = FR
                End If
                If InKHz = 0 Then
                    frec = CType(FR, Long)
                    FrecStr = CStr(frec)
                End If


                Dim SR As String = Trim(Replace(lstSatReport.SelectedItems(0).SubItems(1).Text, "KS", ""))
                ' Only the first character of the polarity column is kept, such as "V" from
                ' "Vertical". An empty column makes Substring throw.
                Dim PO As String = Trim(lstSatReport.SelectedItems(0).SubItems(2).Text.Substring(0, 1))
                Dim FE As String = Trim(lstSatReport.SelectedItems(0).SubItems(3).Text)
                Dim SUV As String = Trim(lstSatReport.SelectedItems(0).SubItems(4).Text)
                ' Spectrum inversion is mapped to "1" for Inverted and "0" for Normal. Any other
                ' text, including empty, becomes "2".
                If SUV = "Inverted" Then SUV = "1" Else If SUV = "Normal" Then SUV = "0" Else SUV = "2"
                Dim MO As String = Trim(lstSatReport.SelectedItems(0).SubItems(5).Text)
                Dim LN As String = Trim(lstSatReport.SelectedItems(0).SubItems(6).Text)
                Dim ID As String = Trim(lstSatReport.SelectedItems(0).SubItems(7).Text)
                ' These free-text columns and the names below are passed through LimpiarCadena
                ' before being placed on the command line.
                Dim SG As String = LimpiarCadena(Trim(lstSatReport.SelectedItems(0).SubItems(8).Text))
                Dim SM As String = LimpiarCadena(Trim(lstSatReport.SelectedItems(0).SubItems(9).Text))
                Dim NI As String = LimpiarCadena(Trim(lstSatReport.SelectedItems(0).SubItems(10).Text))
                Dim OP As String = LimpiarCadena(Trim(lstSatReport.SelectedItems(0).SubItems(11).Text))
                Dim SS As String = LimpiarCadena(Trim(lstSatReport.SelectedItems(0).SubItems(12).Text))
                ' {13} in the argument pattern is the device combo's index, not its text. The text
                ' goes into {15}.
                Dim CM As String = Trim(cDevices.SelectedIndex)
                Dim SN As String = LimpiarCadena(txtSatName.Text)
                Dim DN As String = LimpiarCadena(cDevices.Text)
                Dim LOFL As String = nLOF1.Value
                ' In kHz mode the LNB values are scaled by 1000, so a low LOF of 9750 becomes
                ' 9750000. Otherwise the numeric control's value is used as it stands.
                If InKHz = 1 Then LOFL = CDbl(LOFL) * 1000


                Dim LOFH As String = nLOF2.Value
                If InKHz = 1 Then LOFH = CDbl(LOFH) * 1000


                Dim TH As String = nLOFSW.Value
                If InKHz = 1 Then TH = CDbl(TH) * 1000

                Dim SI As String = txtSatPos.Text


                Dim PolaridadTsReader As Integer
                ' V and L map to 0, and H and R map to 1. Any other letter leaves the Integer
                ' default of 0.
                Select Case PO

                    Case "V" : PolaridadTsReader = 0
                    Case "H" : PolaridadTsReader = 1
                    Case "L" : PolaridadTsReader = 0
                    Case "R" : PolaridadTsReader = 1

                End Select

                ' Frequency, polarity and symbol rate are written as DWORD values under the
                ' current user's registry hive, only when that option is checked in the options
                ' form.
                If fOptions.TSReaderRegeditModToolStripMenuItem.Checked = True Then
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\COOL.STF\TSReader", "LastFrequency", FrecStr, Microsoft.Win32.RegistryValueKind.DWord)
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\COOL.STF\TSReader", "LastPolarity", PolaridadTsReader, Microsoft.Win32.RegistryValueKind.DWord)
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\COOL.STF\TSReader", "LastSymbolRate", SR, Microsoft.Win32.RegistryValueKind.DWord)
                End If

                ' Player_ARG placeholders: {0} frequency, {1} symbol rate, {2} polarity letter,
                ' {3} FEC, {4} inversion, {5} modulation, {6}-{12} columns 6-12, {13} device
                ' index, {14} satellite name, {15} device name, {16} LOF low, {17} LOF high, {18}
                ' switch LOF, {19} satellite position.
                CommandLine = String.Format(Player_ARG, FrecStr, SR, PO, FE, SUV, MO, LN, ID, SG, SM, NI, OP, SS, CM, SN, DN, LOFL, LOFH, TH, SI)
                SendReport("Play: " & RutaPlayer, True)
                SendReport("Command-Line: " & CommandLine, True)
                ' When closeapp is 1, EXEisRunning is called with the player's file name and True
                ' before the new start. A half-second pause then separates that call from
                ' Process.Start.
                If CloseApp = 1 Then
                    EXEisRunning(Path.GetFileNameWithoutExtension(RutaPlayer), True)
                End If
                Thread.Sleep(500)
                Process.Start(RutaPlayer, CommandLine)
                lblstatus_1.Text = "Playing with " & Path.GetFileNameWithoutExtension(RutaPlayer) & " [" & lstSatReport.SelectedItems(0).SubItems(0).Text & "]"
            Else
                SendReport("Play: " & RutaPlayer & " not found!", False)
                MsgBox("Player no found!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Title:="Player no found")
            End If
        Else

            If File.Exists(RutaPlayer) Then
                If CloseApp = 1 Then
                    EXEisRunning(Path.GetFileNameWithoutExtension(RutaPlayer), True)
                End If
                Thread.Sleep(500)
                ' The form's window handle is passed as decimal text, and it is the player's only
                ' argument.
                Process.Start(RutaPlayer, CStr(CInt(Handle)))
                lblstatus_1.Text = "Playing with " & Path.GetFileNameWithoutExtension(RutaPlayer) & " [Unselected item - Vars OFF]"
            Else
                SendReport("Play: " & RutaPlayer & " not found!", False)
                MsgBox("Player no found!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Title:="Player no found")
            End If

        End If
    End Sub

    Private Sub lstSatReport_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSatReport.SelectedIndexChanged
        ' Copy, play and report actions need a selection and an idle scan worker. During a scan,
        ' selecting a row disables them and clears the status text.
        If lstSatReport.SelectedItems.Count >= 1 And work_blscan.IsBusy = False Then
            CopyToolStripMenuItem.Enabled = True
            PlayToolStripMenuItem.Enabled = True
            Play2ToolStripMenuItem.Enabled = True
            lbl_report_title.Text = "Add report to other users about " & lstSatReport.SelectedItems(0).Text & " " & lstSatReport.SelectedItems(0).SubItems(2).Text & ":"
            ' Column 13 holds the row's note, and it is shown both in the note box and in the
            ' status bar. The row's image index selects the frequency type.
            txtNote.Text = lstSatReport.SelectedItems(0).SubItems(13).Text
            cFrecType.SelectedIndex = lstSatReport.SelectedItems(0).ImageIndex
            btnSubmit.Enabled = True
            AddReportToOtherUsersAboutThisFrequencyToolStripMenuItem.Enabled = True
            btnSendReport.Enabled = True
            lblstatus_1.Text = lstSatReport.SelectedItems(0).SubItems(13).Text

        Else
            CopyToolStripMenuItem.Enabled = False
            PlayToolStripMenuItem.Enabled = False
            Play2ToolStripMenuItem.Enabled = False
            btnSubmit.Enabled = False
            AddReportToOtherUsersAboutThisFrequencyToolStripMenuItem.Enabled = False
            btnSendReport.Enabled = False
            lblstatus_1.Text = ""
        End If
    End Sub

    Private Sub VLCIntegrationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If fOptions.Visible = False Then
            fOptions.Show(Me)
        End If

    End Sub

    Private Sub PlayToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayToolStripMenuItem.Click
        PlayInter("Player")
    End Sub

    Private Sub txtReports_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReports.DoubleClick
        txtReports.Text = String.Empty
    End Sub

    Private Sub txtReports_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReports.TextChanged

    End Sub
 
    Private Sub PlayerConfigToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If fOptions.Visible = False Then
            ' Unlike the pattern menu, this selects the tree node before showing the options form.
            fOptions.tree.SelectedNode = fOptions.tree.Nodes(1)
            fOptions.Show(Me)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnRenameProfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRenameProfile.Click
        ' TopMost is dropped so the input box isn't hidden behind this form. Afterwards it is
        ' restored from the menu check, not from its earlier value.
        Me.TopMost = False
        Dim NewProfileName As String = InputBox("Rename Sat Profile:", "Rename", cGlobalProfiles.Text)
        NewProfileName = LimpiarCadena(NewProfileName)
        ' An empty name, which is also what a cancelled InputBox returns, or an unchanged name
        ' does nothing. The name is checked after LimpiarCadena has processed it.
        If NewProfileName <> String.Empty And NewProfileName <> cGlobalProfiles.Text Then
            Try
                ' Rename throws when a profile of the new name already exists.
                Rename(RutaProfiles & cGlobalProfiles.Text & ".ini", RutaProfiles & NewProfileName & ".ini")
                ' LastProfile is set to the new name before GetProfiles(False) reloads the profile
                ' list.
                LastProfile = NewProfileName
                GetProfiles(False)
            Catch ex As Exception
                SendReport("Error renaming profile (" & cGlobalProfiles.Text & "): " & Err.Description, False)
                Beep()
            End Try
        End If
        Me.TopMost = AlwaysOnTopToolStripMenuItem.Checked
    End Sub

    Private Sub lbl_chat_link_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_chat_link.Click
        Try
            ' The chat page is opened with the system's default handler. If that fails, the
            ' address is shown in a message box so it can be copied by hand.
            Process.Start("http://satfeeds.info/chat/index.php")
        Catch ex As Exception
            MsgBox("http://satfeeds.info/chat/index.php", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        ' RunWorkerAsync throws if the worker is already running, hence the IsBusy check. The
        ' button stays disabled while the report is sent in the background.
        If work_sendreport.IsBusy = False Then
            btnSubmit.Enabled = False
            lblstatus_1.Text = "Submitting report ..."
            work_sendreport.RunWorkerAsync()
        End If
    End Sub

End Class
