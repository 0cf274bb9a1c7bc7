' Saves the main form's settings to an INI profile, loads them back, and deletes stored satellite
' reports. SaveGlobalProfile and OpenGlobalProfile mirror each other. One reads the controls and
' writes keys under Options, SatInfo, numbered Scan sections and EBS; the other reads the same
' keys back into the controls, with a default for each missing key. With OnlyRange set, both use
' RutaRanges instead of RutaProfiles and skip the Options and SatInfo sections. Both check the
' transponder and report folders the same way, and both share the form fields LNBMode and
' LastProfile. Each returns True on success and False after reporting any exception.
Imports System.IO
Imports System.IO.Ports
Imports System.Runtime.InteropServices

Partial Public Class fMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False if the first key cannot be written or if any step throws; keys written before
    ''' the failure stay in the file.
    ''' </summary>
    Private Function SaveGlobalProfile(ProfileName As String, Optional OnlyRange As Boolean = False) As Boolean

        Try
            ' The file name is built from the name after LimpiarCadena, so the cleaned name is the
            ' one on disk.
            ProfileName = LimpiarCadena(ProfileName)
            Dim ProfileFile As String

            If OnlyRange Then
                ProfileFile = RutaRanges & ProfileName & ".ini"
            Else
                ProfileFile = RutaProfiles & ProfileName & ".ini"
            End If

            Dim INISection As String = "Options"
            Dim Operation As Integer
            Dim i As Integer
            Dim j As Integer


            If Not OnlyRange Then

                ' Only this first write has its result checked. A return of 0 stops the save
                ' before any other key is written.
                Operation = INI.IniWrite(ProfileFile, INISection, "Device", cDevices.SelectedIndex)
                If Operation = 0 Then
                    SendReport("Error: The general profile could not be saved (" & ProfileName & ")")
                    Return False
                End If

                INI.IniWrite(ProfileFile, INISection, "Loop", chkLoop.CheckState)

                ' A missing transponder folder falls back to RutaTransponders. An existing folder
                ' is also refused if it is one of the profile, range or report folders, so the
                ' folders never overlap.
                If Not Directory.Exists(txtTPDir.Text) Then
                    SendReport("Directory TPDir: " & txtTPDir.Text & " no longer exists!")
                    txtTPDir.Text = RutaTransponders
                    SendReport("Directory TPDir: Change to " & txtTPDir.Text)
                    INI.IniWrite(ProfileFile, INISection, "TPDir", txtTPDir.Text)

                Else
                    If txtTPDir.Text = RutaProfiles _
                    Or txtTPDir.Text = RutaRanges _
                    Or txtTPDir.Text = RutaReports Then
                        MsgBox("This path is not allowed: " & txtTPDir.Text & vbCrLf & "Updated to: " & RutaTransponders, vbExclamation, "Transponders")
                        txtTPDir.Text = RutaTransponders
                    End If

                End If

                ' Same rules as the transponder folder, with RutaReports as the fallback and the
                ' transponder folder among the refused paths.
                If Not Directory.Exists(txtReportTxt.Text) Then
                    SendReport("Directory ReportDir: " & txtReportTxt.Text & " no longer exists!")
                    txtReportTxt.Text = RutaReports
                    SendReport("Directory ReportDir: Change to " & txtReportTxt.Text)
                    INI.IniWrite(ProfileFile, INISection, "ReportDir", txtReportTxt.Text)
                Else
                    If txtReportTxt.Text = RutaProfiles _
                    Or txtReportTxt.Text = RutaRanges _
                    Or txtReportTxt.Text = RutaTransponders Then
                        MsgBox("This path is not allowed: " & txtReportTxt.Text & vbCrLf & "Updated to: " & RutaReports, vbExclamation, "Reports")
                        txtReportTxt.Text = RutaReports
                    End If

                End If


                ' Both folders are written again here, after checking, so the file holds the final
                ' values whether or not they were changed above.
                INI.IniWrite(ProfileFile, INISection, "TPDir", txtTPDir.Text)
                INI.IniWrite(ProfileFile, INISection, "ReportDir", txtReportTxt.Text)

                INI.IniWrite(ProfileFile, INISection, "IniFormat", cIniFormat.SelectedIndex)
                ' The constant "1" is written here, not cInfoFormat's selection; OpenGlobalProfile
                ' loads this key into cInfoFormat.
                INI.IniWrite(ProfileFile, INISection, "InfoFormat", "1")


                INI.IniWrite(ProfileFile, INISection, "MinSNR1", nMinSNRDVBS.Value)
                INI.IniWrite(ProfileFile, INISection, "MinSNR2", nMinSNRDVBS2.Value)


                ' The value is stored in tenths, as digits only (the controls show one decimal). The
                ' loader puts the separator back before the last character: 40.4 is stored as "404"
                ' and read back as "40" + separator + "4".
                INI.IniWrite(ProfileFile, INISection, "Lat", CInt(nLat.Value * 10))
                INI.IniWrite(ProfileFile, INISection, "Long", CInt(nLong.Value * 10))

                INI.IniWrite(ProfileFile, INISection, "StartWait", nStartWait.Value)

                INISection = "SatInfo"

                INI.IniWrite(ProfileFile, INISection, "SatPos", txtSatPos.Text)
                INI.IniWrite(ProfileFile, INISection, "SatName", txtSatName.Text)

                INI.IniWrite(ProfileFile, INISection, "LOF1", nLOF1.Value)
                INI.IniWrite(ProfileFile, INISection, "LOF2", nLOF2.Value)
                INI.IniWrite(ProfileFile, INISection, "LOFSW", nLOFSW.Value)

                INI.IniWrite(ProfileFile, INISection, "LNBMode", LNBMode)

                INI.IniWrite(ProfileFile, INISection, "DiseqC", nDiseqc10.Value)
                INI.IniWrite(ProfileFile, INISection, "ToneBurst", nToneBurst.Value)
                INI.IniWrite(ProfileFile, INISection, "Diseqc11", nDiseqc11.Value)
                INI.IniWrite(ProfileFile, INISection, "22Khz", chk22khz.CheckState)
                ' The position is also copied to EBS/Diseqc12ex, while Diseqc12 gets -1 when
                ' another mode is selected. The loader uses that copy when Diseqc12 is -1, so the
                ' last position survives a mode change.
                If rDISEQC12pos.Checked Then
                    INI.IniWrite(ProfileFile, INISection, "Diseqc12", nD12Pos.Value)

                    INI.IniWrite(ProfileFile, "EBS", "Diseqc12ex", nD12Pos.Value)
                Else
                    INI.IniWrite(ProfileFile, INISection, "Diseqc12", -1)
                End If
                ' Rotor mode code: 1 for STAB USALS, 2 for SG2100, 0 otherwise. The loader uses 0
                ' together with Diseqc12 to choose between DiSEqC 1.2 position and disabled.
                j = 0
                If rSTABUSALS.Checked Then
                    j = 1
                Else
                    If rSG2100.Checked Then
                        j = 2
                    Else
                        j = 0
                    End If

                End If
                INI.IniWrite(ProfileFile, INISection, "USALS", j)

                INI.IniWrite(ProfileFile, INISection, "Wait", nWait.Value)

            End If

            INISection = "Scan"
            ' Every section whose name starts with "scan" (any case) is deleted first, so rows
            ' removed from the list leave no stale sections behind.
            For Each tmpSection In INI.IniGetSections(ProfileFile)
                If tmpSection.StartsWith("scan", StringComparison.OrdinalIgnoreCase) Then INI.IniDeleteSection(ProfileFile, tmpSection)
            Next

            Dim pos As Integer = 0


            ' Column layout: item text "start-stop", SubItems(1) step, SubItems(2) "minSR-maxSR",
            ' SubItems(3) polarization. A cell without "-" makes index 1 out of range, and the
            ' Catch ends the save with False.
            For i = 0 To lstScanProf.Items.Count - 1

                Dim FreqSplit() As String = Split(lstScanProf.Items.Item(i).Text, "-")
                Dim SRSplit() As String = Split(lstScanProf.Items.Item(i).SubItems(2).Text, "-")
                ' Checked rows are numbered by pos, which counts only checked rows, and unchecked
                ' rows by their row index i. The last argument is Not Checked, so it is True only
                ' for unchecked rows; on load, sections ending in "_" come back unchecked.
                If lstScanProf.Items(i).Checked Then
                    INI.IniWrite(ProfileFile, INISection & pos, "Pol", lstScanProf.Items.Item(i).SubItems(3).Text, Not lstScanProf.Items(i).Checked)
                    INI.IniWrite(ProfileFile, INISection & pos, "Start", FreqSplit(0), Not lstScanProf.Items(i).Checked)
                    INI.IniWrite(ProfileFile, INISection & pos, "Stop", FreqSplit(1), Not lstScanProf.Items(i).Checked)
                    INI.IniWrite(ProfileFile, INISection & pos, "Step", lstScanProf.Items.Item(i).SubItems(1).Text, Not lstScanProf.Items(i).Checked)
                    INI.IniWrite(ProfileFile, INISection & pos, "MinSR", SRSplit(0), Not lstScanProf.Items(i).Checked)
                    INI.IniWrite(ProfileFile, INISection & pos, "MaxSR", SRSplit(1), Not lstScanProf.Items(i).Checked)

                    pos = pos + 1
                Else

                    INI.IniWrite(ProfileFile, INISection & i, "Pol", lstScanProf.Items.Item(i).SubItems(3).Text, Not lstScanProf.Items(i).Checked)
                    INI.IniWrite(ProfileFile, INISection & i, "Start", FreqSplit(0), Not lstScanProf.Items(i).Checked)
                    INI.IniWrite(ProfileFile, INISection & i, "Stop", FreqSplit(1), Not lstScanProf.Items(i).Checked)
                    INI.IniWrite(ProfileFile, INISection & i, "Step", lstScanProf.Items.Item(i).SubItems(1).Text, Not lstScanProf.Items(i).Checked)
                    INI.IniWrite(ProfileFile, INISection & i, "MinSR", SRSplit(0), Not lstScanProf.Items(i).Checked)
                    INI.IniWrite(ProfileFile, INISection & i, "MaxSR", SRSplit(1), Not lstScanProf.Items(i).Checked)
                End If

            Next

            ' The EBS keys and LastProfile are written only for full profiles, never for range
            ' files.
            If Not OnlyRange Then

                INISection = "EBS"

                INI.IniWrite(ProfileFile, INISection, "SatItem", cSatList.Text)
                INI.IniWrite(ProfileFile, INISection, "RunApp", chkRunExe.CheckState)

                LastProfile = ProfileName
                SendReport("Profile saved (" & ProfileName & ")")
            Else
                SendReport("Predefined-range updated!")
            End If



            Return True
        Catch ex As Exception
            ' The description is reported first; the stack trace goes out in a second call with
            ' the extra True argument.
            SendReport("SaveGlobalProfile() " & Err.Description)
            SendReport("SaveGlobalProfile() " & ex.StackTrace & Err.Description, True)
            Return False

        End Try

    End Function

    Private Function OpenGlobalProfile(ProfileName As String, Optional OnlyRange As Boolean = False) As Boolean
        Try

            ' The call and its arguments are logged with the True flag before anything is read.
            SendReport("OpenGlobalProfile(ProfileName: " & ProfileName & ", OnlyRange: " & OnlyRange & ")", True)


            Dim ProfileFile As String


            ' Unlike the save, the name is used as given, without LimpiarCadena.
            If OnlyRange Then
                ProfileFile = RutaRanges & ProfileName & ".ini"
            Else
                ProfileFile = RutaProfiles & ProfileName & ".ini"
            End If


            Dim INISection As String = "Options"

            If Not OnlyRange Then

                ' A missing key gives -1. An index past the end of the device list is also turned
                ' into -1, and SelectedIndex -1 leaves no device selected.
                Dim tmpNumeric As Long = INI.IniGet(ProfileFile, INISection, "Device", -1)

                If cDevices.Items.Count - 1 < tmpNumeric Then
                    tmpNumeric = -1
                    SendReport("Device ID not found in this system. Please refresh your device list or change it for other DevID")
                End If

                cDevices.SelectedIndex = tmpNumeric

                chkLoop.CheckState = INI.IniGet(ProfileFile, INISection, "Loop", 0)

                ' A missing key gives an empty string, which fails Directory.Exists, so the
                ' fallback folder is used and written back to the profile.
                txtTPDir.Text = INI.IniGet(ProfileFile, INISection, "TPDir", "")

                If Not Directory.Exists(txtTPDir.Text) Then
                    SendReport("Directory TPDir: " & txtTPDir.Text & " no longer exists!")
                    txtTPDir.Text = RutaTransponders
                    SendReport("Directory TPDir: Change to " & txtTPDir.Text)
                    INI.IniWrite(ProfileFile, INISection, "TPDir", txtTPDir.Text)

                Else
                    ' On load a refused folder is replaced silently, with no message box and no
                    ' write to the file.
                    If txtTPDir.Text = RutaProfiles _
                    Or txtTPDir.Text = RutaRanges _
                    Or txtTPDir.Text = RutaReports Then
                        txtTPDir.Text = RutaTransponders
                    End If
                End If

                ' The default is RutaProfiles, which is one of the refused folders. A missing key
                ' therefore ends as RutaReports whether or not that folder exists.
                txtReportTxt.Text = INI.IniGet(ProfileFile, INISection, "ReportDir", RutaProfiles)
                If Not Directory.Exists(txtReportTxt.Text) Then
                    SendReport("Directory ReportDir: " & txtReportTxt.Text & " no longer exists!")
                    txtReportTxt.Text = RutaReports
                    SendReport("Directory ReportDir: Change to " & txtReportTxt.Text)
                    INI.IniWrite(ProfileFile, INISection, "ReportDir", txtReportTxt.Text)

                Else
                    If txtReportTxt.Text = RutaProfiles _
                    Or txtReportTxt.Text = RutaRanges _
                    Or txtReportTxt.Text = RutaTransponders Then
                        txtReportTxt.Text = RutaReports
                    End If
                End If

                cIniFormat.SelectedIndex = INI.IniGet(ProfileFile, INISection, "IniFormat", 1)
                cInfoFormat.SelectedIndex = INI.IniGet(ProfileFile, INISection, "InfoFormat", 1)

                ' A value outside a NumericUpDown's Minimum..Maximum makes the Value setter throw.
                ' The Catch then returns False, leaving only the controls already set changed.
                nMinSNRDVBS.Value = INI.IniGet(ProfileFile, INISection, "MinSNR1", -100)
                nMinSNRDVBS2.Value = INI.IniGet(ProfileFile, INISection, "MinSNR2", -100)

                ' The default is the control's own value in tenths, so a missing key leaves the
                ' control as it was.
                Dim nLatIniStr As String = INI.IniGet(ProfileFile, INISection, "Lat", CInt(nLat.Value * 10))
                Dim nLongIniStr As String = INI.IniGet(ProfileFile, INISection, "Long", CInt(nLong.Value * 10))

                ' The current culture's decimal separator is used so the string converts back to
                ' Decimal under that culture. For example, a stored "-5" becomes "-" + separator +
                ' "5", which is -0.5.
                nLat.Value = nLatIniStr.Insert(nLatIniStr.Length - 1, Application.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                nLong.Value = nLongIniStr.Insert(nLongIniStr.Length - 1, Application.CurrentCulture.NumberFormat.NumberDecimalSeparator)

                nStartWait.Value = INI.IniGet(ProfileFile, INISection, "StartWait", 0)

                INISection = "SatInfo"
                txtSatPos.Text = INI.IniGet(ProfileFile, INISection, "SatPos", "")
                txtSatName.Text = INI.IniGet(ProfileFile, INISection, "SatName", "")

                LNBMode = INI.IniGet(ProfileFile, INISection, "LNBMode", "All")

                ' This runs before the LOF fields are read, so the three values from the file are
                ' assigned after whatever this call does.
                SetLNBConfig(LNBMode)

                nLOF1.Value = INI.IniGet(ProfileFile, INISection, "LOF1", 9750)
                nLOF2.Value = INI.IniGet(ProfileFile, INISection, "LOF2", 10600)
                nLOFSW.Value = INI.IniGet(ProfileFile, INISection, "LOFSW", 11700)

                nDiseqc10.Value = INI.IniGet(ProfileFile, INISection, "DiseqC", 0)

                nToneBurst.Value = INI.IniGet(ProfileFile, INISection, "ToneBurst", 0)

                nDiseqc11.Value = INI.IniGet(ProfileFile, INISection, "Diseqc11", 0)

                chk22khz.CheckState = INI.IniGet(ProfileFile, INISection, "22Khz", 0)
                ' The raw text is compared with "-1". That value means the rotor-position mode was
                ' off at save time, so the position comes from the EBS copy, defaulting to 0.
                Dim d12StrValue As String = (INI.IniGet(ProfileFile, INISection, "Diseqc12", -1))
                If d12StrValue = "-1" Then
                    nD12Pos.Value = INI.IniGet(ProfileFile, "EBS", "Diseqc12ex", 0)
                Else
                    nD12Pos.Value = INI.IniGet(ProfileFile, INISection, "Diseqc12", -1)
                End If

                Dim iUSALS As Integer = 0
                ' Any code other than 1 or 2 selects the DiSEqC 1.2 position when a position was
                ' stored, and disabled otherwise.
                iUSALS = INI.IniGet(ProfileFile, INISection, "USALS", 0)
                If iUSALS = 1 Then
                    rSTABUSALS.Checked = True
                Else
                    If iUSALS = 2 Then
                        rSG2100.Checked = True
                    Else
                        If Not d12StrValue = "-1" Then
                            rDISEQC12pos.Checked = True
                        Else
                            rDisabled.Checked = True
                        End If
                    End If
                End If

                nWait.Value = INI.IniGet(ProfileFile, INISection, "Wait", 5)

            End If


            INISection = "Scan"
            ' The list is rebuilt from the file in the order IniGetSections returns the sections.
            lstScanProf.Items.Clear()

            For Each tmpSection In INI.IniGetSections(ProfileFile)
                If tmpSection.StartsWith("scan", StringComparison.OrdinalIgnoreCase) Then
                    Dim tmpLST As New ListViewItem
                    ' Subitems are added in the same column order that SaveGlobalProfile reads
                    ' from, so a saved list loads back into matching columns.
                    tmpLST.Text = INI.IniGet(ProfileFile, tmpSection, "Start", "") & "-" & INI.IniGet(ProfileFile, tmpSection, "Stop", "")
                    tmpLST.SubItems.Add(INI.IniGet(ProfileFile, tmpSection, "Step", ""))
                    ' A missing MaxSR falls back to the upper limit of nSRStop.
                    tmpLST.SubItems.Add(INI.IniGet(ProfileFile, tmpSection, "MinSR", "") & "-" & INI.IniGet(ProfileFile, tmpSection, "MaxSR", nSRStop.Maximum))
                    Dim tmpPol As String = INI.IniGet(ProfileFile, tmpSection, "Pol", "")
                    ' Numeric codes 0 to 3 and letters H, V, L, R become display names; any other
                    ' text is shown unchanged. "Rigth" is kept as spelled because that exact text
                    ' is what the list holds.
                    If tmpPol = "H" Or tmpPol = "0" Then tmpPol = "Horizontal"
                    If tmpPol = "V" Or tmpPol = "1" Then tmpPol = "Vertical"
                    If tmpPol = "L" Or tmpPol = "2" Then tmpPol = "Left"
                    If tmpPol = "R" Or tmpPol = "3" Then tmpPol = "Rigth"
                    tmpLST.SubItems.Add(tmpPol)

                    ' A section name ending in "_" marks a row that was unchecked.
                    tmpLST.Checked = Not tmpSection.EndsWith("_")

                    lstScanProf.Items.Add(tmpLST)

                End If

            Next

            ' These keys are read for range files too. SaveGlobalProfile writes EBS keys only for
            ' full profiles, so loading a range file gives "<unselect>" and 0 unless the keys are
            ' there.
            INISection = "EBS"

            cSatList.Text = INI.IniGet(ProfileFile, INISection, "SatItem", "<unselect>")

            chkRunExe.CheckState = INI.IniGet(ProfileFile, INISection, "RunApp", 0)

            SendReport("Profile loaded (" & ProfileName & ")")
            Return True
        Catch ex As Exception
            ' The stack trace goes both to the report and to DebugLog, and the method returns
            ' False.
            SendReport("OpenGlobalProfile() " & ex.StackTrace & Err.Description)
            DebugLog("OpenGlobalProfile", ex.StackTrace & vbCrLf & Err.Description)
            Return False

        End Try

    End Function

    Public Sub ClearAllSatReports()
        ' Only the top level of RutaReports is searched, not the folder in txtReportTxt, and only
        ' *.txt files. With no Try here, a failed delete propagates to the caller.
        For Each FoundFile In My.Computer.FileSystem.GetFiles(RutaReports, FileIO.SearchOption.SearchTopLevelOnly, "*.txt")
            ' A report belongs to the position when the first four characters of its file name
            ' exactly match txtSatPos. A shorter name is compared whole.
            If Strings.Left(Path.GetFileNameWithoutExtension(FoundFile), 4) = txtSatPos.Text Then File.Delete(FoundFile)
        Next
        ' The combo box is reset to the single "<unselect>" entry and that entry is selected, so
        ' no deleted report stays listed.
        cSatReports.Items.Clear()
        cSatReports.Items.Add("<unselect>")
        cSatReports.Text = cSatReports.Items(0)
        SendReport("All reports have been eliminated.")

    End Sub


End Class
