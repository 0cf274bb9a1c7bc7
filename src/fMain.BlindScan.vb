' Runs a blind scan on a background worker and loads the resulting report into the transponder
' list. btnStart_Click either stops a multi-satellite run, starts one through MultSatScan, or
' calls StartBlindScan for the selected profile. StartBlindScan logs the ranges, estimates the
' ETA, removes the old result and starts work_blscan; DoWork deletes the result file and calls
' TheProcess. On completion, func.ExitCode is mapped to a status text and color, a successful
' result is renamed or copied to a timestamped report and selected in cSatReports, and MultSatScan
' is called again. LoadSatReport parses a report into lstSatReport and prints the pending status
' summary when the completion handler has left ShowStatusInfo set; sTime, ReportExitCode and
' func.TranspondersCount are shared between these steps.
Imports System.IO

Partial Public Class fMain
    Inherits Form

    ''' <summary>
    ''' Reads the report named after SatID from func.RutaReports and splits it into transponder
    ''' blocks. Each block with a frequency line becomes one row in lstSatReport, and the new, lost,
    ''' total and time labels are updated. When SatID is "&lt;unselect&gt;" or the file does not
    ''' exist, the list is cleared and the new and lost labels show "UNK".
    ''' </summary>
    Public Sub LoadSatReport(ByVal SatID As String)
        Try
            SendReport("LoadSatReport(" & SatID & ")", True)

            Dim lRutaSatReport As String = func.RutaReports & SatID & ".txt"
            Dim strLine As String = String.Empty
            Dim newtpcount As String
            Dim losttpcount As String
            Dim lFrecuency As String
            Dim lSymbolRate As String
            Dim lPolarizationAbbreviation As String
            Dim lSpectrum As String
            Dim lStandard As String
            Dim lErrorCorrection As String
            Dim lRolloff As String
            Dim lPilot As String
            Dim lCodingMode As String
            Dim lLevel As String
            Dim lStrength As String
            Dim lCarrierWidth As String
            Dim lBitRate As String

            ' Both counters are strings that hold either a number or "OFF". Their arithmetic
            ' depends on VB's implicit conversion between strings and numbers.
            newtpcount = 0
            losttpcount = 0

            lstSatReport.Items.Clear()

            If ((System.IO.File.Exists(lRutaSatReport)) And (SatID <> "<unselect>")) Then
                Dim objStreamReader As New StreamReader(lRutaSatReport)
                strLine = objStreamReader.ReadToEnd()
                objStreamReader.Close()
                lstSatReport.BackColor = func.TPBackColor

                ' Each piece between separator lines of forty dashes is one transponder block. N
                ' separators give N+1 pieces.
                Dim arrayReport() = Split(strLine, "----------------------------------------")
                ' Holds one item per separator. Example: 3 separators give 4 pieces (UBound 3) and
                ' items 0 to 2.
                Dim lLVI(UBound(arrayReport) - 1) As ListViewItem

                'inicializamos los items de los listview..
                For i As Integer = 0 To lLVI.Length - 1
                    ' Every slot gets an item even when its block yields no row. AddRange at 270
                    ' adds them all, so such items appear as empty rows and are counted at 272.
                    lLVI(i) = New ListViewItem
                Next

                Dim x As Long = 0
                For x = 0 To UBound(arrayReport)
                    ' Every field starts as "-" for each block, so a key missing from a block
                    ' shows as a dash. sTime is reset per piece, so only a time found in the final
                    ' piece survives the loop.
                    lFrecuency = "-"
                    lSymbolRate = "-"
                    lPolarizationAbbreviation = "-"
                    lStandard = "-"
                    lSpectrum = "-"
                    lErrorCorrection = "-"
                    lRolloff = "-"
                    lPilot = "-"
                    lCodingMode = "-"
                    lLevel = "-"
                    lStrength = "-"
                    lCarrierWidth = "-"
                    lBitRate = "-"
                    sTime = "0"

                    If arrayReport(x) <> String.Empty Then

                        'Frecuencia
                        Dim linesData() = Split(arrayReport(x), vbCrLf)
                        Dim pos As Integer = 0
                        Dim Sentence As String
                        Dim PalabraABuscar As String = String.Empty
                        For i As Integer = 0 To UBound(linesData) - 1
                            Sentence = String.Empty
                            'frecuencia
                            PalabraABuscar = "Frequency: "
                            Sentence = String.Empty
                            ' Every line is tested against every key, and a later line with the
                            ' same key overwrites the earlier value. The value is everything after
                            ' the key up to the line end, e.g. "Frequency: 11778 Mhz" gives
                            ' "11778" after the trim below.
                            pos = linesData(i).ToString().LastIndexOf(PalabraABuscar)
                            If (pos >= 0) Then
                                Sentence = linesData(i).Substring(pos + PalabraABuscar.Length)
                                lFrecuency = Sentence
                                lFrecuency = Trim(Replace(lFrecuency, "Mhz", ""))
                            End If

                            'symbolrate
                            PalabraABuscar = "Symbol rate: "
                            Sentence = String.Empty
                            pos = linesData(i).ToString().LastIndexOf(PalabraABuscar)
                            If (pos >= 0) Then
                                Sentence = linesData(i).Substring(pos + PalabraABuscar.Length)
                                lSymbolRate = Sentence
                                ' Example: "27500 KS" becomes "27500".
                                lSymbolRate = Trim(Replace(lSymbolRate, "KS", ""))
                            End If

                            'Polarization
                            PalabraABuscar = "Polarization: "
                            Sentence = String.Empty
                            pos = linesData(i).ToString().LastIndexOf(PalabraABuscar)
                            If (pos >= 0) Then
                                Sentence = linesData(i).Substring(pos + PalabraABuscar.Length)
                                lPolarizationAbbreviation = Sentence
                            End If

                            'Spectrum
                            PalabraABuscar = "Spectrum: "
                            Sentence = String.Empty
                            pos = linesData(i).ToString().LastIndexOf(PalabraABuscar)
                            If (pos >= 0) Then
                                Sentence = linesData(i).Substring(pos + PalabraABuscar.Length)
                                lSpectrum = Sentence
                            End If

                            'Standard
                            PalabraABuscar = "Standard/Modulation: "
                            Sentence = String.Empty
                            pos = linesData(i).ToString().LastIndexOf(PalabraABuscar)
                            If (pos >= 0) Then
                                Sentence = linesData(i).Substring(pos + PalabraABuscar.Length)
                                lStandard = Sentence
                            End If

                            'FEC
                            PalabraABuscar = "FEC: "
                            Sentence = String.Empty
                            pos = linesData(i).ToString().LastIndexOf(PalabraABuscar)
                            If (pos >= 0) Then
                                Sentence = linesData(i).Substring(pos + PalabraABuscar.Length)
                                lErrorCorrection = Sentence
                            End If

                            'RollOff
                            PalabraABuscar = "RollOff: "
                            Sentence = String.Empty
                            pos = linesData(i).ToString().LastIndexOf(PalabraABuscar)
                            If (pos >= 0) Then
                                Sentence = linesData(i).Substring(pos + PalabraABuscar.Length)
                                lRolloff = Sentence
                            End If

                            'Pilot
                            PalabraABuscar = "Pilot: "
                            Sentence = String.Empty
                            pos = linesData(i).ToString().LastIndexOf(PalabraABuscar)
                            If (pos >= 0) Then
                                Sentence = linesData(i).Substring(pos + PalabraABuscar.Length)
                                lPilot = Sentence
                            End If

                            'Coding Mode
                            PalabraABuscar = "Coding mode: "
                            Sentence = String.Empty
                            pos = linesData(i).ToString().LastIndexOf(PalabraABuscar)
                            If (pos >= 0) Then
                                Sentence = linesData(i).Substring(pos + PalabraABuscar.Length)
                                lCodingMode = Sentence
                            End If

                            'RF-Level
                            PalabraABuscar = "RF-Level: "
                            Sentence = String.Empty
                            pos = linesData(i).ToString().LastIndexOf(PalabraABuscar)
                            If (pos >= 0) Then
                                Sentence = linesData(i).Substring(pos + PalabraABuscar.Length)
                                lLevel = Sentence
                            End If

                            'Signal/Noise
                            PalabraABuscar = "Signal/Noise: "
                            Sentence = String.Empty
                            pos = linesData(i).ToString().LastIndexOf(PalabraABuscar)
                            If (pos >= 0) Then
                                Sentence = linesData(i).Substring(pos + PalabraABuscar.Length)
                                lStrength = Sentence
                            End If

                            'CarrierWidth
                            PalabraABuscar = "Carrier width: "
                            Sentence = String.Empty
                            pos = linesData(i).ToString().LastIndexOf(PalabraABuscar)
                            If (pos >= 0) Then
                                Sentence = linesData(i).Substring(pos + PalabraABuscar.Length)
                                lCarrierWidth = Sentence
                            End If

                            'BitRate
                            PalabraABuscar = "BitRate: "
                            Sentence = String.Empty
                            pos = linesData(i).ToString().LastIndexOf(PalabraABuscar)
                            If (pos >= 0) Then
                                Sentence = linesData(i).Substring(pos + PalabraABuscar.Length)
                                lBitRate = Sentence
                            End If

                            'time
                            PalabraABuscar = "Total Scan Time = "
                            Sentence = String.Empty
                            pos = linesData(i).ToString().LastIndexOf(PalabraABuscar)
                            If (pos >= 0) Then
                                Sentence = linesData(i).Substring(pos + PalabraABuscar.Length)
                                ' Keeps all but the final character of the text after the key.
                                sTime = Sentence.Substring(0, Sentence.Length - 1)
                            End If
                        Next

                        If lFrecuency <> "-" Then 'esto lo he metido para que no de error, ya que si venia un item con las /n/r originales el split me generó un linea con 0 caracteres y por lo tanto un error.
                            ' Turns the dot into the current culture's decimal separator, so the
                            ' conversions below parse the value in that culture.
                            lFrecuency = Replace(lFrecuency, ".", Application.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                            ' VB's string-to-Long conversion rounds to a whole number, e.g.
                            ' 11778.25 gives 11778. This value goes into the row Tag at 262.
                            Dim lFrecMHz As Long = CType(lFrecuency, Long)
                            ' Removes the decimal separator in either culture. In a dot culture,
                            ' "11778.25" becomes "1177825" here. In a comma culture, the Decimal
                            ' 11778.25 is converted back to "11778,25" on 207, and removing the
                            ' comma gives the same 1177825, so the key is the frequency's digits
                            ' without the separator.
                            Dim lFrecKey As Decimal = CType(Replace(lFrecuency, ".", ""), Decimal)
                            lFrecKey = CType(Replace(lFrecKey, ",", ""), Decimal)

                            Dim snr As Integer = 0
                            Dim infoadded As String = ""
                            If (chkSatFeedsCheck.Checked = True) Then
                                ' Needs SatID to have at least four characters. Only the first
                                ' letter of the polarization is passed, along with the key and
                                ' dUmbral. A non-empty result is split on "|": a numeric first
                                ' field becomes the row icon and the second field becomes the last
                                ' column.
                                Dim rInfo As String = SearchSatFeedsItem(SatID.Substring(0, 4), lFrecKey, lPolarizationAbbreviation.Substring(0, 1), dUmbral, False)
                                If rInfo <> String.Empty Then
                                    Dim ar() = Split(rInfo, "|")
                                    If IsNumeric(ar(0)) Then
                                        snr = ar(0)
                                    End If
                                    infoadded = ar(1)
                                End If
                            End If

                            'cargamos el resto de columnas.
                            'Buscamos en el anterior reporte si existe 
                            If chkCompareReports.Checked = True Then
                                ' Compares against the report one entry above the selected one in
                                ' cSatReports. The index is clamped to 0, which after GetReports
                                ' holds "<unselect>".
                                Dim iSearch As Long = cSatReports.SelectedIndex - 1
                                If iSearch < 0 Then iSearch = 0
                                ' The string result is compared with numbers through implicit
                                ' conversion: -2 colors the row as old, and -3 colors it as new
                                ' and counts it.
                                Dim itmpos As String = SearchOnLastItem(cSatReports.Items.Item(iSearch), lFrecKey, lPolarizationAbbreviation.Substring(0, 1), dUmbral, False)
                                If itmpos = -2 Then
                                    lLVI(x).ForeColor = func.TPOldClr
                                ElseIf itmpos = -3 Then
                                    lLVI(x).ForeColor = func.TPNewClr
                                    newtpcount = newtpcount + 1

                                End If

                                ' The second call, with True, returns a count. It is stored for
                                ' every row, so only the value from the last row with a frequency
                                ' reaches the adjustment at 273.
                                itmpos = SearchOnLastItem(cSatReports.Items.Item(iSearch), lFrecKey, lPolarizationAbbreviation.Substring(0, 1), dUmbral, True)
                                If itmpos >= 1 Then
                                    losttpcount = itmpos
                                Else
                                    losttpcount = 0
                                End If

                            Else
                                ' "OFF" fails IsNumeric at 273, so the labels show it unchanged.
                                newtpcount = "OFF"
                                losttpcount = "OFF"
                            End If

                            lLVI(x).Text = lFrecuency
                            lLVI(x).SubItems.Add(lSymbolRate)
                            lLVI(x).SubItems.Add(lPolarizationAbbreviation)
                            lLVI(x).SubItems.Add(lStandard)
                            lLVI(x).SubItems.Add(lSpectrum)
                            lLVI(x).SubItems.Add(lErrorCorrection)
                            lLVI(x).SubItems.Add(lRolloff)
                            lLVI(x).SubItems.Add(lPilot)
                            lLVI(x).SubItems.Add(lCodingMode)
                            lLVI(x).SubItems.Add(lLevel)
                            lLVI(x).SubItems.Add(lStrength)
                            lLVI(x).SubItems.Add(lCarrierWidth)
                            lLVI(x).SubItems.Add(lBitRate)
                            lLVI(x).SubItems.Add(infoadded)
                            ' Rounded MHz plus the first polarization letter, e.g. 11778 and "H"
                            ' give "11778H".
                            lLVI(x).Tag = lFrecMHz & lPolarizationAbbreviation.Substring(0, 1)
                            ' Stays 0 unless the feeds lookup returned a numeric first field.
                            lLVI(x).ImageIndex = snr

                        End If

                    End If
                Next

                ' Rows are added only after the whole file is parsed. If an exception occurs
                ' earlier, the list stays empty from 32 and the labels keep their old text.
                lstSatReport.Items.AddRange(lLVI)

                func.TranspondersCount = lstSatReport.Items.Count
                If IsNumeric(losttpcount) = True Then
                    ' Subtracts the rows in this report from the count returned at 236, with a
                    ' floor of zero. Example: 45 returned and 42 rows give 3 lost; 40 returned
                    ' give 0.
                    If losttpcount - func.TranspondersCount >= 0 Then
                        losttpcount = losttpcount - func.TranspondersCount
                    Else
                        losttpcount = 0
                    End If
                End If



                lbl_losttps.Text = losttpcount
                lbl_totaltps.Text = func.TranspondersCount
                lbl_timeelpased.Text = sTime
                lbl_newtps.Text = newtpcount
            Else
                lstSatReport.Items.Clear()
                sTime = "0"
                lbl_totaltps.Text = lstSatReport.Items.Count
                lbl_timeelpased.Text = sTime
                lbl_newtps.Text = "UNK"
                lbl_losttps.Text = "UNK"
            End If

            ' The completion handler sets this flag, and it is cleared here. The summary is
            ' therefore logged only on the first report load after a scan. The player starts only
            ' if at least one row exists, chkRunExe is checked and a profile other than index 0 is
            ' selected.
            If ShowStatusInfo = True Then
                ShowStatusInfo = False
                SendReport(vbTab & "Transponders found: " & func.TranspondersCount & ", total scan time: " & sTime, False)
                SendReport("<-- " & ReportExitCode & ". Time running: " & Tiempo & ", N-TP: " & func.TranspondersCount)
                lblstatus_2.Text = ReportExitCode & ". Time running: " & Tiempo & ", N-TP: " & func.TranspondersCount

                If ((func.TranspondersCount >= 1) And (chkRunExe.Checked = True) And (cGlobalProfiles.SelectedIndex <> 0)) Then
                    PlayInter("Player1")
                End If
            End If

            SendReport("LoadSatReport END(" & SatID & ")", True)
        Catch ex As Exception
            ' Errors are logged and not rethrown, so callers continue normally.
            SendReport("LoadSatReport() " & ex.StackTrace & vbCrLf & Err.Description())
        End Try

    End Sub
    ''' <summary>
    ''' Every message goes to the debug output with a millisecond timestamp. It is also appended to
    ''' txtReports unless SendToDebugOnly is True while func.DebugAll is False.
    ''' </summary>
    Public Sub SendReport(ByVal Texto As String, Optional ByVal SendToDebugOnly As Boolean = False)
        Dim Timer As String = Format(Now, "HH:mm:ss.fff")
        If func.DebugAll = False Then
            If SendToDebugOnly = True Then
                Debug.Write(Timer & ":" & vbTab & Texto & vbCrLf)
                Return
            End If
        End If
        Debug.Write(Timer & ":" & vbTab & Texto & vbCrLf)
        txtReports.Text &= Timer & ":" & vbTab & Texto & vbCrLf
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click

        lblstatus_1.Text = "..."

        ' While a run is active the button reads "Stop". Clicking it only raises bStopMltScan and
        ' changes the caption.
        If btnStart.Text = "Stop" Then
            bStopMltScan = True
            btnStart.Text = "Waiting process .."
            Exit Sub
        End If


        ' Index 0 starts a multi-satellite run. It resets every profile row's Tag and status
        ' column, writes loop=0 to each checked profile's ini file, and restarts MultSatScan from
        ' the first item.
        If cGlobalProfiles.SelectedIndex = 0 Then

            For i As Integer = 0 To lstProfiles.Items.Count - 1
                lstProfiles.Items(i).Tag = 0
                lstProfiles.Items(i).SubItems.Item(1).Text = "-"
                If lstProfiles.Items(i).Checked = True Then
                    func.INI.IniWrite(func.RutaProfiles & lstProfiles.Items(i).Text & ".ini", "Options", "loop", 0, False)
                End If
            Next

            iLastItemScanned = 0
            bStopMltScan = False
            MultSatScan()
        Else
            ' A single-profile run sets the flag before starting, because the completion handler
            ' calls MultSatScan after every scan.
            bStopMltScan = True
            StartBlindScan(cGlobalProfiles.Text)
        End If

    End Sub

    Private Sub StartBlindScan(ByVal Profile As String)
        ' Only one scan can run at a time. A second request while the worker is busy is only
        ' logged.
        If work_blscan.IsBusy <> True Then
            EnabledDisabledControls(False)

            ' The scanner receives a relative path "profiles\<name>.ini", built from the profile
            ' name after func.LimpiarCadena.
            func.BLArguments = "profiles\" & func.LimpiarCadena(Profile) & ".ini"
            ' In multi-satellite mode the button stays enabled as "Stop". Otherwise tab 3 is shown
            ' and the button stays disabled until the completion handler enables it again.
            If cGlobalProfiles.SelectedIndex = 0 Then
                OpenGlobalProfile(func.LimpiarCadena(Profile), False)
                btnStart.Text = "Stop"
                btnStart.Enabled = True
            Else
                TabControl1.SelectedIndex = 3
                btnStart.Text = "Running ..."
                btnStart.Enabled = False
            End If

            ' func.ResultName holds the satellite position, which names the result file deleted
            ' below.
            func.ResultName = txtSatPos.Text

            ' The profile is saved before launch so that the ini file on disk matches the form.
            If chkSaveGlobalProfBefore.Checked = True Then
                SaveGlobalProfile(Profile, False)
            End If

            SendReport("--> Starting BLScan (" & func.BLArguments & ")")
            SendReport(vbTab & "DVBCard: " & cDevices.Text & ", SatID: " & txtSatPos.Text)

            Dim ScanRange As Integer = 0
            Dim j As Integer = 0

            ' Logs only checked ranges, numbered from 0 in the order they appear.
            For j = 0 To lstScanProf.Items.Count - 1
                If lstScanProf.Items(j).Checked = True Then
                    SendReport(vbTab & vbTab & "Scan Range " & ScanRange & ": " & lstScanProf.Items(j).Text & " Mhz, " & lstScanProf.Items(j).SubItems.Item(2).Text & " Ks, " & lstScanProf.Items(j).SubItems.Item(3).Text & ", Steps: " & lstScanProf.Items(j).SubItems.Item(1).Text & " Mhz.")
                    ScanRange = ScanRange + 1
                End If
            Next

            'calculamos el tiempo estimado de scan.
            Dim TimeStep As String
            Dim GlobalSteps As String
            Dim StepArray() As String
            Dim SymbolRateArray() As String
            Dim mSecTime As Long
            Dim StepRange As String
            Dim TotalTime As Long
            For i As Integer = 0 To lstScanProf.Items.Count - 1
                ' Unchecked ranges are not scanned, so they add no time.
                If Not lstScanProf.Items(i).Checked Then Continue For
                ' The range text is "start-end" in MHz and column 1 is the step in MHz. The steps
                ' equal (end-start)/step, and each step costs a fixed number of milliseconds
                ' chosen by the first symbol rate in column 2.
                StepArray = Split(lstScanProf.Items(i).Text, "-")
                SymbolRateArray = Split(lstScanProf.Items(i).SubItems.Item(2).Text, "-")
                StepRange = lstScanProf.Items(i).SubItems.Item(1).Text
                GlobalSteps = StepArray(1) - StepArray(0)
                TimeStep = GlobalSteps / StepRange

                'esto que sigue abajo es solo una aproximacion del tiempo dedicado por .exe en un satconfig pentium3
                If SymbolRateArray(0) > 0 And SymbolRateArray(0) <= 5000 Then
                    mSecTime = 1250

                ElseIf SymbolRateArray(0) > 5000 And SymbolRateArray(0) <= 10000 Then
                    mSecTime = 1100

                ElseIf SymbolRateArray(0) > 10000 And SymbolRateArray(0) <= 20000 Then
                    mSecTime = 950

                ElseIf SymbolRateArray(0) > 20000 Then
                    mSecTime = 850

                End If

                TotalTime = TotalTime + (TimeStep * mSecTime)
            Next

            'incrementamos segun el nWait del form
            TotalTime = TotalTime + (nWait.Value * 1000) + (nStartWait.Value * 1000)

            ' Example: 175000 ms is shown as "00:02:55".
            ETA = mSecToHMS(TotalTime)

            ' The elapsed counter and stopwatch timer restart here. tCrono is stopped again in the
            ' completion handler.
            Icnt = 0
            tCrono.Stop()
            tCrono.Start()

            ElementosEnabled(False) 'para no poder tocar nada..


            ' Removes any earlier result under the reports folder, so a file found there
            ' afterwards was written by this run.
            If System.IO.File.Exists(func.RutaReports & func.ResultName & ".txt") Then System.IO.File.Delete(func.RutaReports & func.ResultName & ".txt")

            work_blscan.RunWorkerAsync()

        Else
            SendReport("Thread already in use!", True)
        End If

    End Sub

    ''' <summary>
    ''' Hours come from TotalHours truncated and are not wrapped at 24. Example: 90061000 ms gives
    ''' "25:01:01", and each part has at least two digits.
    ''' </summary>
    Private Function mSecToHMS(ByVal millSec As Double) As String
        Dim res As TimeSpan = TimeSpan.FromMilliseconds(millSec)
        Dim iHours As Integer = Math.Truncate(res.TotalHours)
        Dim sHou As String = Format(iHours, "0#") & ":"
        Dim sMin As String = Format(res.Minutes, "0#") & ":"
        Dim sSeg As String = Format(res.Seconds, "0#")
        Return sHou & sMin & sSeg

    End Function

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim res As Boolean
        ' Calls StreamReaderCrazy.StartDVBEx with 1 and shows the returned Boolean in a message
        ' box.
        res = StreamReaderCrazy.StartDVBEx(1)
        MsgBox(res)
    End Sub

    Private Sub work_blscan_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles work_blscan.DoWork
        ' DoWork runs on the worker thread, so it reads the text boxes through Me.Invoke. The path
        ' is the txtReportTxt folder plus the satellite position, the same path used at 546.
        Dim ResultFile As String = Me.Invoke(New Func(Of String)(Function() txtReportTxt.Text & txtSatPos.Text & ".txt"))
        If System.IO.File.Exists(ResultFile) Then
            System.IO.File.Delete(ResultFile)
        End If

        ' Control changes are marshalled to the UI thread before TheProcess runs on the worker
        ' thread.
        Me.Invoke(New MethodInvoker(Sub() lblstatus_2.ForeColor = Color.Black))
        TheProcess()
    End Sub

    ''' <summary>
    ''' Fills cSatReports with "&lt;unselect&gt;" and then the sorted report names that start with
    ''' the satellite position. When chkLoop is checked, the last name in sort order is selected;
    ''' with the yyyy-MM-dd HH.mm.ss suffix used at 560, that is the latest report. Otherwise
    ''' "&lt;unselect&gt;" is selected.
    ''' </summary>
    Private Sub GetReports()
        SendReport("GetReports()", True)
        Try

            cSatReports.Items.Clear()
            cSatReports.Items.Add("<unselect>")
            For Each foundFile As String In My.Computer.FileSystem.GetFiles(func.RutaReports, FileIO.SearchOption.SearchTopLevelOnly, "*.txt").OrderBy(Function(f) f)
                ' A file name shorter than four characters is compared whole.
                If Strings.Left(IO.Path.GetFileNameWithoutExtension(foundFile), 4) = txtSatPos.Text Then cSatReports.Items.Add(IO.Path.GetFileNameWithoutExtension(foundFile))
            Next

            If chkLoop.Checked = True Then
                cSatReports.Text = cSatReports.Items(cSatReports.Items.Count - 1)
            Else
                cSatReports.Text = cSatReports.Items(0)
            End If
        Catch ex As Exception
            SendReport("GetReports() Error: " & Err.Description, True)
        End Try



    End Sub

    ''' <summary>
    ''' Runs after the worker ends and updates controls directly. In multi-satellite mode, controls
    ''' stay disabled because MultSatScan is called again at 586.
    ''' </summary>
    Private Sub work_blscan_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles work_blscan.RunWorkerCompleted
        SendReport("BLScan worker_completed.", True)
        btnStart.Text = "Start Blind-Scan"
        ShowStatusInfo = True
        func.TranspondersCount = 0 'lo inicializamos aqui en force para luego saber si no se ha encontrado ninguna tp al acabar el scan y sino mostramos el diag informativo.
        lblstatus_2.Text = "Please wait ..."

        If cGlobalProfiles.SelectedIndex <> 0 Then
            btnStart.Enabled = True
            ElementosEnabled(True)
        End If

        ' The scanner's console output is logged once and then cleared, so the next run starts
        ' empty.
        Dim DOSStr As String = func.DOSOutput

        If Not DOSStr = String.Empty Then
            SendReport("DOS Output:" & vbCrLf & vbCrLf & DOSStr)
        End If
        func.DOSOutput = String.Empty

        tCrono.Stop()

        ' Any code other than 0 through -4 is reported as an abrupt end.
        Select Case func.ExitCode
            Case 0
                'SEARCH: possible transponders have been found. && Scan done successfully
                lblstatus_2.ForeColor = Color.Green
                ReportExitCode = "BLScan = OK"
            Case -1
                'ERROR_CONFIG: cannot set the configuration for device. Invalid params??
                lblstatus_2.ForeColor = Color.Red
                ReportExitCode = "BLScan = Config Error!"
            Case -2
                'no device
                lblstatus_2.ForeColor = Color.Red
                ReportExitCode = "BLScan = No device!"
            Case -3
                'cant start device
                lblstatus_2.ForeColor = Color.Red
                ReportExitCode = "BLScan = Can't start device!"
            Case -4
                'the driver don't support blind scan
                lblstatus_2.ForeColor = Color.Red
                ReportExitCode = "BLScan = BlindScan not supported!"
            Case Else
                'exe terminated abruptly
                lblstatus_2.ForeColor = Color.Red
                ReportExitCode = "BLScan = Ended abruptly!"
        End Select
        Dim ResultFile As String = txtReportTxt.Text & txtSatPos.Text & ".txt"

        ' Without a result file no report will be loaded, so the summary is written here and the
        ' flag is cleared. Otherwise the flag stays set for LoadSatReport.
        If ShowStatusInfo = True Then
            If Not System.IO.File.Exists(ResultFile) Then
                ShowStatusInfo = False
                SendReport(vbTab & "Transponders found: " & func.TranspondersCount & ", total scan time: " & sTime, False)
                SendReport("<-- " & ReportExitCode & ". Time running: " & Tiempo & ", N-TP: " & func.TranspondersCount)
                lblstatus_2.Text = ReportExitCode & ". Time running: " & Tiempo & ", N-TP: " & func.TranspondersCount
            End If
        End If

        If func.ExitCode = 0 Then
            If System.IO.File.Exists(ResultFile) Then
                Dim fecha As String
                ' The timestamp sorts in time order and uses dots because Windows file names
                ' cannot contain colons.
                fecha = String.Format("{0:yyyy-MM-dd HH.mm.ss}", DateTime.Now)
                Dim fOrigen As String = ResultFile
                Dim fDestino As String = func.RutaReports & func.LimpiarCadena(txtSatPos.Text & "_" & fecha & ".txt")
                If System.IO.File.Exists(fOrigen) Then
                    ' If the result already lies in the reports folder, it is renamed in place.
                    ' Otherwise it is copied with overwrite and the original stays. In both cases
                    ' the new name is added and selected through FindString, which takes the first
                    ' item beginning with that text.
                    If txtReportTxt.Text = func.RutaReports Then
                        SendReport("Rename Result file.", True)
                        Rename(fOrigen, fDestino)
                        cSatReports.Items.Add(IO.Path.GetFileNameWithoutExtension(fDestino))
                        cSatReports.Text = cSatReports.Items(cSatReports.FindString(IO.Path.GetFileNameWithoutExtension(fDestino)))
                    Else
                        SendReport("FileOrigen: " & fOrigen & " existe.", True)
                        SendReport("FileDestino: " & fDestino, True)
                        System.IO.File.Copy(fOrigen, fDestino, True)
                        cSatReports.Items.Add(IO.Path.GetFileNameWithoutExtension(fDestino))
                        cSatReports.Text = cSatReports.Items(cSatReports.FindString(IO.Path.GetFileNameWithoutExtension(fDestino)))
                    End If

                Else
                    SendReport("FileOrigen: " & fOrigen & " no existe.", True)
                    SendReport("FileDestino: " & fDestino, True)
                End If
            End If
        End If

        ' The sound depends on the exit code. MultSatScan is then called after every scan,
        ' whatever the mode or result.
        PlaySound(func.ExitCode)

        MultSatScan()

        ' Only a single-profile run gives control back to the user here.
        If cGlobalProfiles.SelectedIndex <> 0 Then EnabledDisabledControls(True)

    End Sub


End Class
