' Sends a frequency report to an online feed service and looks up existing reports for the main
' form. A selected row of lstSatReport and the report-panel fields are checked, built into a query
' string and sent through GetHTML, and the token in the plain-text reply picks the status message
' and sound. SearchSatFeedsItem downloads one satellite's list from the service, caches it in
' HTMLCodeReports under LastSatID, and matches a frequency within a tolerance on the same
' polarization. SearchOnLastItem does a similar match against a local report file. The background
' workers hand report sending and loading back to the UI thread, and the other handlers toggle
' panels, keep paired checkbox and numeric controls in step and manage profiles.
Imports System.IO
Imports System.Net.WebClient
Imports System.Net
Imports System.Threading
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.CompilerServices
Imports System.ComponentModel


Partial Public Class fMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds and sends a report for the first selected row of lstSatReport. Columns are read by
    ''' fixed position: 0 frequency, 1 symbol rate, 2 polarization, 3 modulation, 4 inversion, 5
    ''' FEC, 6 roll-off, 7 pilot, 8 code mode, 9 RF level, 10 SNR, 11 carrier lock and 12 bit rate.
    ''' Column 13 receives the note after a successful save. Every failure is reported in
    ''' lblstatus_1 instead of being raised.
    ''' </summary>
    Private Sub SetReportSQL(ByVal ItemIndex As Integer)

        Dim URL As String = "http://satfeeds.info/save.php"
        ' The user agent is the assembly trademark and version joined by one space, and GetHTML
        ' sends it with each request.
        Dim useragent As String = My.Application.Info.Trademark & Space(1) & My.Application.Info.Version.ToString


        If lstSatReport.SelectedItems.Count >= 1 Then

            Dim sPar As String = String.Empty
            Dim sTabOK As String


            Dim sFrecuencia As String = String.Empty
            Dim uFrecuencia As String = Trim(Replace(lstSatReport.SelectedItems(0).SubItems(0).Text, "Mhz", ""))
            ' The server gets a dot as the decimal separator; for example "11012,5 Mhz" under a
            ' comma-decimal culture becomes "11012.5".
            sFrecuencia = Replace(uFrecuencia, Application.CurrentCulture.NumberFormat.NumberDecimalSeparator, ".")

            Dim sSR As String = Trim(Replace(lstSatReport.SelectedItems(0).SubItems(1).Text, "KS", ""))
            ' Only the first letter of the polarization cell is sent, so "Vertical" becomes "V".
            ' The cell must hold at least one character for Substring(0, 1).
            Dim sPol As String = Trim(lstSatReport.SelectedItems(0).SubItems(2).Text.Substring(0, 1))
            Dim sMod As String = Trim(lstSatReport.SelectedItems(0).SubItems(3).Text)
            Dim sIn As String = Trim(lstSatReport.SelectedItems(0).SubItems(4).Text)
            ' Inversion is sent as a code: "Inverted" gives 1, "Normal" gives 0, and any other
            ' text gives 2.
            If sIn = "Inverted" Then
                sIn = "1"
            ElseIf sIn = "Normal" Then
                sIn = "0"
            Else
                sIn = "2"
            End If
            Dim sFEC As String = Trim(lstSatReport.SelectedItems(0).SubItems(5).Text)
            Dim sROL As String = Trim(lstSatReport.SelectedItems(0).SubItems(6).Text)
            Dim sPil As String = Trim(lstSatReport.SelectedItems(0).SubItems(7).Text)
            Dim sCodeMod As String = LimpiarCadena(Trim(lstSatReport.SelectedItems(0).SubItems(8).Text))
            Dim sRFLevel As String = Trim(lstSatReport.SelectedItems(0).SubItems(9).Text)
            Dim sSNR As String = Trim(lstSatReport.SelectedItems(0).SubItems(10).Text)

            Dim sBitRate As String = Trim(lstSatReport.SelectedItems(0).SubItems(12).Text)
            Dim sCarrierLock As String = Trim(lstSatReport.SelectedItems(0).SubItems(11).Text)

            Dim sSatName As String = LimpiarCadena(txtSatName.Text)

            Dim lnbLof1 As String = nLOF1.Value
            Dim lnbLof2 As String = nLOF2.Value
            Dim lnbLofSW As String = nLOFSW.Value

            Dim IPolS As Integer

            ' V and L map to 0, and H and R map to 1. Any other letter leaves the default 0.
            Select Case sPol

                Case "V"
                    IPolS = 0
                Case "H"
                    IPolS = 1
                Case "L"
                    IPolS = 0
                Case "R"
                    IPolS = 1
            End Select

            ' A literal "&" in these values is sent as "and". The typed values are escaped when the
            ' query string is built.
            Dim sDishInfo As String = Replace(Trim(txtDishInfo.Text), "&", "and")

            Dim sCountry As String = Replace(Trim(cCountryRep.Text), "&", "and")
            Dim sCity As String = Replace(Trim(cCityRep.Text), "&", "and")
            Dim sDvbCard As String = Trim(cDevices.Text)
            Dim sNote As String = Replace(Trim(txtNote.Text), "&", "and")
            ' lType is the report type's selected index as text. Index 0 is refused below, and the
            ' same index sets the row's icon after a successful save.
            Dim lType As String = cFrecType.SelectedIndex

            'validar el satID y pasar la siguente accion del boton 

            Dim sSatID As String = cSatReports.Text.Substring(0, 4)
            ' The satellite ID is the first four characters of cSatReports and must be numeric and
            ' strictly between 0 and 4000. For example, "0192 ..." gives 192 and passes, while
            ' "0000" fails. Text shorter than four characters makes Substring throw.
            If IsNumeric(sSatID) Then
                If CDbl(sSatID) > 0 And CDbl(sSatID) < 4000 Then
                Else
                    lblstatus_1.Text = "Error: " & sSatID & " is not a valid SatID range!"
                    Exit Sub
                End If

            Else
                lblstatus_1.Text = "Error: " & sSatID & " is not a valid SatID range!"
                Exit Sub
            End If

            If cFrecType.SelectedIndex = 0 Then
                lblstatus_1.Text = "Error: Please select another item in the dropdown menu."
                Exit Sub
            End If

            ' And does not short-circuit, so all four checks are evaluated. Nickname and note must
            ' be non-empty, while dish, country, city and card may be blank.
            If IsNumeric(sFrecuencia) And IsNumeric(sSR) And txtNick.Text.Length > 0 And txtNote.Text.Length > 0 Then

                ' Only the free-text fields (note, nick, dish, country, city, card) go through
                ' Uri.EscapeDataString. Every other value is inserted exactly as read from the row
                ' and the form.
                sPar = String.Format("?satid={0}&freq={1}&pol={2}&sr={3}&fec={4}&modu={5}&inver={6}&rolloff={7}&pilot={8}&codemode={9}&rflevel={10}&snr={11}&version={12}&report={13}&btype={14}&user={15}&carrier={16}&bitrate={17}&dish={18}&country={19}&city={20}&dvbcard={21}", sSatID, sFrecuencia, sPol, sSR, sFEC, sMod, sIn, sROL, sPil, sCodeMod, sRFLevel, sSNR, My.Application.Info.Version.ToString, Uri.EscapeDataString(sNote), lType, Uri.EscapeDataString(txtNick.Text), sCarrierLock, sBitRate, Uri.EscapeDataString(sDishInfo), Uri.EscapeDataString(sCountry), Uri.EscapeDataString(sCity), Uri.EscapeDataString(sDvbCard))
                ' GetHTML returns the body text, or the error number as text if any exception
                ' occurs. That number matches none of the tokens below, so it ends in the
                ' unknown-error branch.
                sTabOK = GetHTML(URL & sPar, useragent)
                ' Tokens are found by substring search anywhere in the reply and tested in this
                ' order, so a reply holding several tokens takes the first branch that matches.
                If sTabOK.IndexOf("UPDATE_REG_OK") >= 0 Then

                    lblstatus_1.Text = "Update it the record successfully "
                    My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Exclamation)

                    ' On success the row's icon follows the chosen report type and column 13 shows
                    ' the note just sent, so the list reflects the saved report without reloading.
                    lstSatReport.SelectedItems(0).ImageIndex = cFrecType.SelectedIndex
                    lstSatReport.SelectedItems(0).SubItems(13).Text = txtNote.Text

                ElseIf sTabOK.IndexOf("INSERT_REG_OK") >= 0 Then

                    lblstatus_1.Text = "Inserted it the record successfully "
                    My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Exclamation)

                    lstSatReport.SelectedItems(0).ImageIndex = cFrecType.SelectedIndex
                    lstSatReport.SelectedItems(0).SubItems(13).Text = txtNote.Text

                ElseIf sTabOK.IndexOf("UPDATE_REG_FAIL") >= 0 Then

                    My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Hand)
                    lblstatus_1.Text = "Failed to update the record."

                ElseIf sTabOK.IndexOf("INSERT_REG_FAIL") >= 0 Then

                    My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Hand)
                    lblstatus_1.Text = "Failed to insert the record"

                ElseIf sTabOK.IndexOf("VERSION_FAIL") >= 0 Then

                    My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Hand)
                    lblstatus_1.Text = "Error: Software version disabled in server"
                Else

                    My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Hand)
                    lblstatus_1.Text = "¡Unknown error!"

                End If

            Else

                lblstatus_1.Text = "Error: Some report data are not set yet"

            End If

        Else

            lblstatus_1.Text = "Error: Select one item for do a report"

        End If

    End Sub


    ''' <summary>
    ''' Performs a blocking GET and returns the whole body as a string. It uses the given user agent
    ''' and default credentials, follows redirects and has a 6000 ms timeout. The call, the response
    ''' and any failure are logged through SendReport. Called on the UI thread, it freezes the form
    ''' until the reply arrives or the timeout expires.
    ''' </summary>
    Function GetHTML(ByVal URL As String, ByVal UserAgent As String) As String

        Try
            SendReport("GetHTML: " & URL, True)

            ' DoEvents lets pending UI messages run, such as painting a status text set just
            ' before the call, before the request blocks.
            Application.DoEvents()


            Dim mStream As System.IO.Stream
            Dim mStreamReader As System.IO.StreamReader

            Dim instr As String

            Dim myHttpWebRequestWithDisplayName As HttpWebRequest = CType(WebRequest.Create(URL), HttpWebRequest)
            myHttpWebRequestWithDisplayName.UserAgent = UserAgent
            myHttpWebRequestWithDisplayName.AllowAutoRedirect = True
            myHttpWebRequestWithDisplayName.UseDefaultCredentials = True
            myHttpWebRequestWithDisplayName.Timeout = 6000

            ' GetResponse raises a WebException for timeouts and for error HTTP statuses, which
            ' sends control to the Catch below.
            Using myHttpWebResponse As HttpWebResponse = CType(myHttpWebRequestWithDisplayName.GetResponse, HttpWebResponse)

                'Obtenemos la respuesta en binario y la ponemos en el stream para poder leerla
                mStream = myHttpWebResponse.GetResponseStream()
                mStreamReader = New StreamReader(mStream)

                ' The array has 257 elements because VB bounds are inclusive, but each Read fills
                ' at most 256. Chunks are appended until Read returns 0 at the end of the stream.
                Dim chars(256) As Char
                Dim len As Integer
                len = mStreamReader.Read(chars, 0, 256)

                instr = ""
                While len > 0
                    Dim str As New [String](chars, 0, len)
                    instr += str
                    len = mStreamReader.Read(chars, 0, 256)
                End While

                mStreamReader.Close()
                mStream.Close()
                myHttpWebResponse.Close()

                Dim headers As String = myHttpWebResponse.Headers.ToString
                Dim codeStatus As String = CInt(myHttpWebResponse.StatusCode)
                'Acciones finales
                SendReport("HTTPCall USERAGENT" & vbCrLf & myHttpWebRequestWithDisplayName.UserAgent, True)
                SendReport("HTTPCall StatusCODE" & vbCrLf & codeStatus, True)
                SendReport("HTTPCall GET" & vbCrLf & headers, True)
                SendReport("HTTPCall RETURN" & vbCrLf & instr, True)

                Return instr
            End Using

        Catch ex As Exception

            SendReport("HTTPCall ERR" & vbCrLf & ex.ToString & ex.StackTrace, True)
            ' Err.Number is an Integer converted to the String return type, so callers get a
            ' numeric code as text instead of a body.
            Return Err.Number

        End Try

    End Function


    Private Sub btnCancelReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelReport.Click

        ' Cancelling hides both the general-info panel and the comments panel.
        pGenealReport.Hide()
        pComments.Hide()

    End Sub

    Private Sub AddReportToOtherUsersAboutThisFrequencyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddReportToOtherUsersAboutThisFrequencyToolStripMenuItem.Click
        pComments.Show()
    End Sub

    Private Sub cFrecType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cFrecType.SelectedIndexChanged
        ' ImgBroadcastType is indexed by the report type index, the same index SetReportSQL stores
        ' as the row's ImageIndex. The image list and the dropdown items must therefore stay in
        ' the same order.
        picType.Image = ImgBroadcastType.Images(cFrecType.SelectedIndex)
    End Sub


    ''' <summary>
    ''' Looks up an online report for a frequency on one satellite. The list is fetched only when
    ''' forced, when nothing has been fetched yet (LastSatID 0), or when the satellite changed.
    ''' Otherwise the HTMLCodeReports text from an earlier call is reused. Returns fields 15 and 14
    ''' of the first matching line joined by "|". It returns an empty string when nothing matches,
    ''' when the ID is not numeric or when an exception occurs.
    ''' </summary>
    Private Function SearchSatFeedsItem(ByVal tSatID As String, ByVal myFrec As Decimal, ByVal myPol As String, ByVal lUmbral As Double, Optional ByVal ForzarActualizar As Boolean = False) As String
        'Valor del Umbral 1000
        'myPol = V/H/R/L
        'busca en satfeeds.info sobre esta misma frecuencia y si la encuentra devuelve los datos
        Try

            Dim useragent As String = My.Application.Info.Trademark & Space(1) & My.Application.Info.Version.ToString

            Dim URL As String = "http://satfeeds.info/index.php?satid=" & tSatID & "&var=freq&order=ASC&limit=1000&mode=dev"
            Dim sURL As String = "http://satfeeds.info"

            ' A non-numeric ID returns before the cache or LastSatID is touched.
            If IsNumeric(tSatID) Then


                If ForzarActualizar Then

                    lblstatus_1.Text = "Please wait. Getting reports from " & sURL & " ..."
                    HTMLCodeReports = GetHTML(URL, useragent)
                    LastSatID = tSatID

                Else

                    If LastSatID = 0 Then
                        lblstatus_1.Text = "Please wait. Getting reports from " & sURL & " ..."
                        HTMLCodeReports = GetHTML(URL, useragent)
                        LastSatID = tSatID

                    ElseIf LastSatID <> tSatID Then

                        lblstatus_1.Text = "Please wait. Getting reports from " & sURL & " ..."
                        HTMLCodeReports = GetHTML(URL, useragent)
                        LastSatID = tSatID

                    End If

                End If

            Else

                Return String.Empty
            End If

            Dim mArray As String()
            ' The reply holds one record per line with "|"-separated fields: field 0 is the
            ' frequency and field 1 the polarization letter.
            mArray = Split(HTMLCodeReports, vbLf)

            Dim ix As Integer
            ' The loop stops before the last segment after the final line feed, which is empty
            ' when the reply ends with a newline.
            For ix = 0 To UBound(mArray) - 1

                If Trim(mArray(ix)) <> String.Empty Then

                    Dim eArray As String() = Split(mArray(ix), "|")
                    If IsNumeric(eArray(0)) Then

                        Dim ValorTemp As Decimal

                        ' This is the absolute difference between the requested frequency and
                        ' field 0, using implicit string-to-number conversion. For example, myFrec
                        ' 11012 and a field of "11014" give 2, which is accepted when lUmbral is
                        ' at least 2.
                        If myFrec > eArray(0) Then

                            ValorTemp = myFrec - eArray(0)

                        ElseIf eArray(0) > myFrec Then

                            ValorTemp = eArray(0) - myFrec

                        Else
                            ValorTemp = 0
                        End If

                        ' Polarization must match exactly, including case. A matching line with
                        ' fewer than 16 fields throws here, and the Catch logs it and the result
                        ' is an empty string.
                        If ValorTemp <= lUmbral And eArray(1) = myPol Then
                            Return eArray(15) & "|" & eArray(14)
                        End If

                    End If

                End If

            Next

            ' The status text is cleared only when the whole list was scanned without a match.
            lblstatus_1.Text = String.Empty

        Catch ex As Exception

            SendReport("SearchSatFeedsItem: " & Err.Description & ex.StackTrace, True)

        End Try

        Return String.Empty

    End Function

    ''' <summary>
    ''' Checks the local report file for this satellite, named RutaReports plus the ID plus ".txt".
    ''' Blocks in that file are separated by a 40-dash line and carry "Frequency: ", "Symbol rate: "
    ''' and "Polarization: " lines. Results are codes as text: "-1" if the file is missing, "-2" if
    ''' a block is within lUmbral on the same polarization letter, "-3" if nothing matches. With
    ''' GetNumTPs it returns the block array's upper bound instead. lstSatReport is cleared whenever
    ''' the file exists.
    ''' </summary>
    Private Function SearchOnLastItem(ByVal tSatID As String, ByVal myFrec As Decimal, ByVal myPol As String, ByVal lUmbral As Double, Optional ByVal GetNumTPs As Boolean = False) As String
        Dim ReportFile As String = RutaReports & tSatID & ".txt"
        Dim sFile As String = String.Empty
        'CargarReporte 
        Dim satQRG As String
        Dim satSR As String
        Dim satPol As String

        If File.Exists(ReportFile) Then

            Dim sr As New System.IO.StreamReader(ReportFile)
            sFile = sr.ReadToEnd
            sr.Close()

            lstSatReport.Items.Clear()

            Dim ReportBlocks As String() = Split(sFile, "----------------------------------------")

            If GetNumTPs Then
                ' UBound equals the number of separator lines; for example, three blocks with two
                ' separators give 2. A file ending in a separator adds a trailing empty block to
                ' that count.
                Return UBound(ReportBlocks)
            End If

            Dim ix As Long
            For ix = 0 To UBound(ReportBlocks)

                ' These values are reset for each block, so a block missing a field doesn't
                ' inherit the previous block's value.
                satQRG = "-"
                satSR = "-"
                satPol = "-"

                If ReportBlocks(ix) <> String.Empty Then

                    Dim mStr As String() = Split(ReportBlocks(ix), vbCrLf)
                    Dim i As Integer
                    Dim ipos As Integer = 0
                    Dim busstr As String = String.Empty
                    Dim OutStr As String = String.Empty

                    ' The last line of each block is not scanned, so a field on a block's final
                    ' line is not read.
                    For i = 0 To UBound(mStr) - 1

                        OutStr = String.Empty

                        busstr = "Frequency: "
                        OutStr = String.Empty
                        ' LastIndexOf takes the text after the last occurrence of the label on the
                        ' line.
                        ipos = mStr(i).ToString.LastIndexOf(busstr)

                        If ipos >= 0 Then

                            OutStr = mStr(i).Substring(ipos + busstr.Length)

                            satQRG = OutStr

                            satQRG = Trim(Replace(satQRG, "Mhz", ""))

                        End If

                        busstr = "Symbol rate: "
                        OutStr = String.Empty
                        ipos = mStr(i).ToString.LastIndexOf(busstr)
                        If ipos >= 0 Then

                            OutStr = mStr(i).Substring(ipos + busstr.Length)

                            satSR = OutStr
                            satSR = Trim(Replace(satSR, "KS", ""))

                        End If

                        busstr = "Polarization: "
                        OutStr = String.Empty
                        ipos = mStr(i).ToString.LastIndexOf(busstr)
                        If ipos >= 0 Then

                            OutStr = mStr(i).Substring(ipos + busstr.Length)

                            satPol = OutStr

                        End If

                    Next

                    ' Blocks without a frequency line are skipped.
                    If satQRG <> "-" Then

                        Dim bpSatQRG As Decimal
                        Dim Valorfinal As Decimal
                        ' Every separator is stripped before conversion, so "11012.5" becomes
                        ' 110125, and that number is what is compared with myFrec and lUmbral.
                        satQRG = Replace(satQRG, Application.CurrentCulture.NumberFormat.NumberDecimalSeparator, "")
                        bpSatQRG = CType(Replace(satQRG, ".", ""), Decimal)
                        bpSatQRG = CType(Replace(bpSatQRG, ",", ""), Decimal)

                        If myFrec > bpSatQRG Then
                            Valorfinal = myFrec - bpSatQRG
                        ElseIf bpSatQRG > myFrec Then
                            Valorfinal = bpSatQRG - myFrec
                        Else
                            Valorfinal = 0
                        End If

                        ' A satPol left at "-" yields "-" and matches no letter. An empty
                        ' polarization value makes Substring throw.
                        If Valorfinal <= lUmbral And satPol.Substring(0, 1) = myPol Then
                            Return -2

                        End If

                    End If

                End If

            Next

        Else

            Return -1
        End If

        Return -3

    End Function

    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub work_sendreport_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles work_sendreport.DoWork

        ' SetReportSQL reads and writes form controls, so it runs on the UI thread.
        Me.Invoke(New MethodInvoker(Sub() SetReportSQL(1)))

    End Sub

    ''' <summary>
    ''' Runs on the UI thread after the send finishes. It re-enables submit and shows the innermost
    ''' message of any exception that escaped DoWork.
    ''' </summary>
    Private Sub work_sendreport_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles work_sendreport.RunWorkerCompleted

        btnSubmit.Enabled = True
        If e.Error IsNot Nothing Then lblstatus_1.Text = "Error: " & e.Error.GetBaseException.Message

    End Sub

    Private Sub UserNameForReportsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' TopMost is turned off while the InputBox is open and then restored from the
        ' always-on-top menu item. The prompt defaults to the stored name or the Windows user
        ' name.
        TopMost = False

        Dim sName As String = InputBox("UserName for reports:", "UserName / NickName", INI.IniGet(RutaConfig, "General", "UserName", Environment.UserName))

        ' Cancel returns an empty string, so the stored name is kept.
        If sName <> String.Empty Then
            INI.IniWrite(RutaConfig, "General", "UserName", sName, False)
        End If

        TopMost = AlwaysOnTopToolStripMenuItem.Checked

    End Sub

    Private Sub fMain_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The last column takes the leftover width: form width minus the thirteen other columns
        ' minus 50. For example, width 1200 with columns totalling 900 gives 250, and a result of
        ' 120 or less leaves the column unchanged.
        Dim dWidth As Long = Me.Width - (ColumnHeader1.Width + ColumnHeader2.Width + ColumnHeader3.Width + ColumnHeader4.Width + ColumnHeader5.Width + ColumnHeader6.Width + ColumnHeader7.Width + ColumnHeader8.Width + ColumnHeader9.Width + ColumnHeader10.Width + ColumnHeader11.Width + ColumnHeader12.Width + ColumnHeader13.Width) - 50
        If dWidth > 120 Then

            ColumnHeader14.Width = dWidth

        End If

    End Sub

    Private Sub btnCloseGeneralInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseGeneralInfo.Click

        pGenealReport.Hide()
        btnSubmit.Enabled = True

    End Sub

    Private Sub btnExtraReportInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExtraReportInfo.Click

        ' Submit is disabled while the general-info panel is open. It is enabled again when the
        ' panel closes, here or through btnCloseGeneralInfo.
        If (pGenealReport.Visible = False) Then

            pGenealReport.Show()
            btnSubmit.Enabled = False

        Else

            pGenealReport.Hide()
            btnSubmit.Enabled = True

        End If


    End Sub

    Private Sub cCountryRep_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cCountryRep.DropDown
        ' The country list is refilled each time the dropdown opens, and choosing a country
        ' reloads the city list for it.
        GetCountryList(cCountryRep)
    End Sub

    Private Sub cCountryRep_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cCountryRep.SelectedIndexChanged
        GetCityList(cCityRep, cCountryRep.Text)
    End Sub

    Private Sub lbl_livefeeds_link_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_livefeeds_link.Click

        Try
            ' If the browser cannot be started, the address is shown in a message box instead.
            System.Diagnostics.Process.Start("http://satfeeds.info")
        Catch ex As Exception
            MsgBox("http://satfeeds.info", MsgBoxStyle.Information)
        End Try


    End Sub

    Private Sub btnSavePredefinedRange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavePredefinedRange.Click

        SaveGlobalProfile(txtSatPos.Text, True)

    End Sub

    Private Sub picType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picType.Click

    End Sub

    Private Sub btnSendReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendReport.Click

        ' Toggles the comments panel, and hiding it also hides the general-info panel.
        If pComments.Visible = True Then
            pComments.Hide()
            pGenealReport.Hide()
        Else
            pComments.Show()
        End If


    End Sub

    ''' <summary>
    ''' Cargar último satelite
    ''' Texto satelite
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub work_loadsatreport_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles work_loadsatreport.DoWork

        ' LoadSatReport reads and fills controls, so it runs on the UI thread. cSatReports is
        ' re-enabled in RunWorkerCompleted.
        Me.Invoke(New MethodInvoker(Sub() LoadSatReport(cSatReports.Text)))

    End Sub

    Private Sub work_loadsatreport_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles work_loadsatreport.ProgressChanged

    End Sub

    Private Sub work_loadsatreport_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles work_loadsatreport.RunWorkerCompleted

        cSatReports.Enabled = True

    End Sub

    Private Sub pComments_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles pComments.GotFocus

    End Sub

    Private Sub pComments_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pComments.Paint

    End Sub

    Private Sub pComments_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pComments.VisibleChanged

        ' Runs on every visibility change, so the note box gets focus each time the comments panel
        ' appears.
        txtNote.Focus()

    End Sub

    Private Sub OptionsToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem2.Click

        fOptions.ShowDialog(Me)

    End Sub

    ''' <summary>
    ''' Launches an external scanning program from a fixed working directory. With profile index 0,
    ''' the current scan row's Tag counter is incremented and its row is marked "Scanning ...". The
    ''' window style follows cLaunchMode: 0 maximized, 1 minimized, anything else normal. When
    ''' chkViewDOSWindow is checked, the program starts without shell execute, without a window and
    ''' with redirected input and output. The process handle is kept in BLScanHandle.
    ''' </summary>
    Private Sub Button1_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim p As New Process

        Me.CheckForIllegalCrossThreadCalls = False

        If cGlobalProfiles.SelectedIndex = 0 Then

            With lstProfiles.Items(iScanItem)
                .Tag += 1
                lstProfiles.Items(iScanItem).SubItems(1).Text = "Scanning ..."
            End With

        End If

        p.StartInfo.WorkingDirectory = "C:\dvbdream\"
        p.StartInfo.FileName = "dvbdream.exe"
        p.StartInfo.Arguments = ""

        Select Case cLaunchMode.SelectedIndex

            Case 0
                p.StartInfo.WindowStyle = ProcessWindowStyle.Maximized
            Case 1
                p.StartInfo.WindowStyle = ProcessWindowStyle.Minimized
            Case 2
                p.StartInfo.WindowStyle = ProcessWindowStyle.Normal
            Case Else
                p.StartInfo.WindowStyle = ProcessWindowStyle.Normal

        End Select

        SendReport("Shell execute: " & (Not chkViewDOSWindow.Checked), True)

        p.StartInfo.UseShellExecute = Not chkViewDOSWindow.Checked
        p.StartInfo.CreateNoWindow = chkViewDOSWindow.Checked
        p.StartInfo.RedirectStandardInput = chkViewDOSWindow.Checked
        p.StartInfo.RedirectStandardOutput = chkViewDOSWindow.Checked

        p.Start()
        ' The priority is set after Start because it applies to the running process.
        p.PriorityClass = ProcessPriorityClass.Normal

        BLScanHandle = p.Handle

    End Sub

    Private Sub btnUpdateSatprof_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateSatprof.Click

        ' LastProfile is set to the current profile name before GetProfiles(False) rebuilds the
        ' list.
        LastProfile = cGlobalProfiles.Text
        GetProfiles(False)

    End Sub

    Private Sub Play2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Play2ToolStripMenuItem.Click
        PlayInter("Player1")
    End Sub

    Private Sub DonationsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DonationsToolStripMenuItem.Click

        Try
            System.Diagnostics.Process.Start("http://donate.example/donation/")
        Catch ex As Exception
            Beep()
        End Try

    End Sub

    Private Sub pRange_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub btnNewProfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewProfile.Click

        ' A DropDownList style means no new profile is being typed. The first click switches to
        ' Simple so a name can be entered, and disables start, rename and remove. The next click
        ' cancels and enables those buttons again only when a real profile is selected (non-empty
        ' text, index not 0), then reopens that profile.
        Dim bTestProfile As Boolean = cGlobalProfiles.DropDownStyle = ComboBoxStyle.DropDownList

        If bTestProfile Then
            cGlobalProfiles.DropDownStyle = ComboBoxStyle.Simple
            btnStart.Enabled = False
            btnRenameProfile.Enabled = False
            btnRemoveProf.Enabled = False
            lblstatus_1.Text = "New Profile"
            cGlobalProfiles.Text = "Insert a name here"
            cGlobalProfiles.Focus()
        Else
            cGlobalProfiles.DropDownStyle = ComboBoxStyle.DropDownList
            lblstatus_1.Text = "New profile canceled."
            bTestProfile = cGlobalProfiles.Text <> String.Empty And Not cGlobalProfiles.SelectedIndex = 0
            If bTestProfile Then
                btnStart.Enabled = True
                btnRenameProfile.Enabled = True
                btnRemoveProf.Enabled = True
                OpenGlobalProfile(cGlobalProfiles.Text, False)
            Else
                btnStart.Enabled = False
                btnRenameProfile.Enabled = False
                btnRemoveProf.Enabled = False
            End If
        End If
 

    End Sub

    Private Sub btnLNB_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnLNB.MouseClick

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Only a left click opens the LNB menu, placed at the click position relative to the
            ' button.
            menuLNB.Show(sender, e.Location)
        End If

    End Sub

    Private Sub chkTone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTone.CheckedChanged

        ' Unchecking disables the numeric and resets it to 0. nToneBurst_ValueChanged then sets
        ' Checked to False, which it already is, so the two handlers don't loop.
        If chkTone.Checked Then
            nToneBurst.Enabled = True
        Else
            nToneBurst.Enabled = False
            nToneBurst.Value = 0
        End If

    End Sub

    Private Sub chkDiseqc10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDiseqc10.CheckedChanged

        ' Same pairing as the tone burst: unchecking disables the numeric and resets it to 0, and
        ' nDiseqc10_ValueChanged keeps the box unchecked.
        If chkDiseqc10.Checked Then
            nDiseqc10.Enabled = True
        Else
            nDiseqc10.Enabled = False
            nDiseqc10.Value = 0
        End If

    End Sub

    Private Sub chkDiseqc11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDiseqc11.CheckedChanged

        ' Unchecking disables the DiSEqC 1.1 numeric and resets it to 0.
        If chkDiseqc11.Checked Then
            nDiseqc11.Enabled = True
        Else
            nDiseqc11.Enabled = False
            nDiseqc11.Value = 0
        End If

    End Sub

    Private Sub nToneBurst_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nToneBurst.ValueChanged

        ' Any nonzero value checks the box, and chkTone_CheckedChanged then enables the numeric.
        If nToneBurst.Value = 0 Then
            chkTone.Checked = False
        Else
            chkTone.Checked = True
        End If

    End Sub

    Private Sub nDiseqc10_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nDiseqc10.ValueChanged

        ' Zero unchecks the box and any other value checks it, mirroring
        ' chkDiseqc10_CheckedChanged.
        If nDiseqc10.Value = 0 Then
            chkDiseqc10.Checked = False
        Else
            chkDiseqc10.Checked = True
        End If

    End Sub


End Class
