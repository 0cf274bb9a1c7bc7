Imports System.Runtime.InteropServices
Partial Public Class fMain
    Inherits System.Windows.Forms.Form

#Region " Load Configuration "

    Private Sub LoadConfig()
        Try
            ' LoadConfig reads every setting from the INI file at RutaConfig, using the current
            ' control value or a fixed default whenever a key is missing. Any exception jumps to
            ' the Catch, so the settings after the failing line keep their designer values.
            SendReport("LoadConfig()", True)
            Dim iAux As Integer
            ' Top and Left default to -1 when absent, which leaves the designer position in place
            ' on a first run.
            iAux = CInt(INI.IniGet(RutaConfig, "Window", "Top", -1))
            Dim iAux2 As Integer
            iAux2 = CInt(INI.IniGet(RutaConfig, "Window", "Left", -1))
            If iAux >= 0 Or iAux2 >= 0 Then
                Me.Left = iAux2
                Me.Top = iAux
            End If
            ' Missing size keys fall back to the form's current Height and Width, so they change
            ' nothing.
            Me.Height = CInt(INI.IniGet(RutaConfig, "Window", "Height", Me.Height))
            Me.Width = CInt(INI.IniGet(RutaConfig, "Window", "Width", Me.Width))
            ' The stored integer is the FormWindowState value written by SaveConfig, for example 2
            ' for Maximized.
            Me.WindowState = INI.IniGet(RutaConfig, "Window", "State", 0)
            ' The report text box is sized from tReport: 28 pixels shorter and 5 narrower, with
            ' the same top-left corner.
            Me.txtReports.Height = Me.tReport.Height - 28
            Me.txtReports.Width = Me.tReport.Width - 5
            Me.txtReports.Top = Me.tReport.Top
            Me.txtReports.Left = Me.tReport.Left
            Me.AlwaysOnTopToolStripMenuItem.CheckState = INI.IniGet(RutaConfig, "General", "AlwaysOnTop", 0)
            Me.chkViewDOSWindow.CheckState = INI.IniGet(RutaConfig, "General", "ViewDOS", 0)
            Dim sLat As String = INI.IniGet(RutaConfig, "General", "Lat", CStr(Me.nLat.Value))
            Dim sLong As String = INI.IniGet(RutaConfig, "General", "Long", CStr(Me.nLong.Value))
            ' The values are stored in tenths. The current culture's separator is put back before
            ' the last character, so "415" becomes "41.5".
            Me.nLat.Value = CDec(sLat.Insert(sLat.Length - 1, Application.CurrentCulture.NumberFormat.NumberDecimalSeparator))
            Me.nLong.Value = CDec(sLong.Insert(sLong.Length - 1, Application.CurrentCulture.NumberFormat.NumberDecimalSeparator))
            LastProfile = INI.IniGet(RutaConfig, "General", "LastProfile", "")
            Me.chkSaveGlobalProfBefore.CheckState = INI.IniGet(RutaConfig, "General", "SaveWhenBlindScan", 0)
            ' Mode is an index into cLaunchMode's items, not text. The default of 2 picks the
            ' third entry, which TheProcess maps to a normal window.
            Me.cLaunchMode.Text = Me.cLaunchMode.Items(CInt(INI.IniGet(RutaConfig, "General", "Mode", 2)))

            Dim sPlayer As String = INI.IniGet(RutaConfig, "Player", "path", "")
            ' Only an existing file counts as a configured player. Otherwise the menu shows
            ' "(...)".
            If System.IO.File.Exists(sPlayer) Then
                Me.PlayToolStripMenuItem.Text = "Play with " & System.IO.Path.GetFileNameWithoutExtension(sPlayer)
            Else
                Me.PlayToolStripMenuItem.Text = "Play with (...)"
            End If

            Dim sPlayer2 As String = INI.IniGet(RutaConfig, "Player1", "path", "")
            ' btnRun is usable only when the second player's executable exists, and its caption is
            ' that file's name without extension.
            If System.IO.File.Exists(sPlayer2) Then
                Me.btnRun.Enabled = True
                Me.btnRun.Text = System.IO.Path.GetFileNameWithoutExtension(sPlayer2)
                Me.Play2ToolStripMenuItem.Text = "Play with " & System.IO.Path.GetFileNameWithoutExtension(sPlayer2)
            Else
                Me.Play2ToolStripMenuItem.Text = "Play with (...)"
                Me.btnRun.Enabled = False
            End If

            CopyPattern = INI.IniGet(RutaConfig, "General", "CopyPattern", "")

            Me.txtNick.Text = INI.IniGet(RutaConfig, "Report", "NickName", Environment.UserName)
            Me.txtDishInfo.Text = INI.IniGet(RutaConfig, "Report", "DishInfo", "Undefined")
            Me.cCountryRep.Text = INI.IniGet(RutaConfig, "Report", "Country", "Undefined")
            Me.cCityRep.Text = INI.IniGet(RutaConfig, "Report", "City", "Undefined")
            ' The Accuracy threshold defaults to 500 when the key is absent.
            Me.dUmbral = INI.IniGet(RutaConfig, "Report", "Accuracy", 500)
            ' Colours are stored as ARGB integers, so Color.Black.ToArgb and similar values are
            ' both the defaults and the stored format.
            TPNewClr = Color.FromArgb(INI.IniGet(RutaConfig, "Report", "ColorTPNew", Color.Black.ToArgb))
            TPOldClr = Color.FromArgb(INI.IniGet(RutaConfig, "Report", "ColorTPOld", Color.Gray.ToArgb))
            TPBackColor = Color.FromArgb(INI.IniGet(RutaConfig, "Report", "ColorTPBackColor", Color.White.ToArgb))

            Me.chkCompareReports.CheckState = INI.IniGet(RutaConfig, "General", "CompareReports", 0)
            Me.chkSatFeedsCheck.CheckState = INI.IniGet(RutaConfig, "General", "CheckSatFeeds", 1)

            Me.pGenealReport.Hide()
            Me.pComments.Hide()

            'Donation
            If CDbl(INI.IniGet(RutaConfig, "General", "Donation", 0)) = 0 Then
                Dim iAnswer As DialogResult = CType(MsgBox("Hello, " & vbCrLf & vbCrLf & _
                                                                  "I try to keep this program as free. " & _
                                                                  "I've worked a long time on it and " & _
                                                                  "spend many hours a week dedicated to " & _
                                                                  "this software. " & vbCrLf & "I'll ask " & _
                                                                  "nothing in return for it, but I help a lot if you " & _
                                                                  "invite me a beer as a thank you. " & _
                                                                  "Please considire a donation to Obvitro-Software." & vbCrLf & _
                                                                  "I'll be very grateful.", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Help me"), DialogResult)
                If iAnswer = System.Windows.Forms.DialogResult.Yes Then
                    ' Answering Yes opens the donation page through the shell's default handler.
                    System.Diagnostics.Process.Start("http://obvitro-soft.com/donation/")
                End If
            End If
        Catch ex As Exception
            ' Errors go to the report with the stack trace. The False flag is used here for
            ' failures and True for trace messages.
            SendReport("LoadConfig() " & ex.StackTrace & vbCrLf & Err.Description, False)
        End Try
    End Sub

#End Region

#Region " Save Config "

    ''' <summary>
    ''' SaveConfig is the counterpart of LoadConfig and writes the same sections and keys, plus
    ''' AppPath and AppPathArgs, which LoadConfig does not read.
    ''' </summary>
    Private Sub SaveConfig()
        Try
            SendReport("SaveConfig()", True)
            ' Position and size are written only in the Normal state. When the form is maximized
            ' or minimized, the last normal bounds already in the file are kept, and State alone
            ' records the mode.
            If WindowState = FormWindowState.Normal Then
                INI.IniWrite(RutaConfig, "Window", "Left", CStr(Me.Left))
                INI.IniWrite(RutaConfig, "Window", "Top", CStr(Me.Top))
                INI.IniWrite(RutaConfig, "Window", "Height", CStr(Me.Height))
                INI.IniWrite(RutaConfig, "Window", "Width", CStr(Me.Width))
            End If
            INI.IniWrite(RutaConfig, "Window", "State", CInt(WindowState))
            INI.IniWrite(RutaConfig, "General", "AlwaysOnTop", CStr(Me.AlwaysOnTopToolStripMenuItem.CheckState))
            INI.IniWrite(RutaConfig, "General", "ViewDOS", CStr(Me.chkViewDOSWindow.CheckState))
            ' Coordinates are saved in tenths as whole numbers, e.g. 41.5 becomes "415", which
            ' avoids storing the culture's decimal separator.
            INI.IniWrite(RutaConfig, "General", "Lat", CStr(CInt(nLat.Value * 10)))
            INI.IniWrite(RutaConfig, "General", "Long", CStr(CInt(nLong.Value * 10)))
            INI.IniWrite(RutaConfig, "General", "LastProfile", cGlobalProfiles.Text)
            INI.IniWrite(RutaConfig, "General", "SaveWhenBlindScan", CStr(chkSaveGlobalProfBefore.CheckState))
            INI.IniWrite(RutaConfig, "General", "AppPath", exePath)
            INI.IniWrite(RutaConfig, "General", "AppPathArgs", exeArgum)

            INI.IniWrite(RutaConfig, "General", "Mode", CStr(cLaunchMode.SelectedIndex))
            INI.IniWrite(RutaConfig, "General", "CompareReports", CStr(chkCompareReports.CheckState))
            INI.IniWrite(RutaConfig, "General", "CheckSatFeeds", CStr(chkSatFeedsCheck.CheckState))
            ' Writing 1 here turns off the donation prompt in LoadConfig for later runs.
            INI.IniWrite(RutaConfig, "General", "Donation", "1")

            INI.IniWrite(RutaConfig, "Report", "NickName", Me.txtNick.Text)
            INI.IniWrite(RutaConfig, "Report", "DishInfo", Me.txtDishInfo.Text)
            INI.IniWrite(RutaConfig, "Report", "Country", Me.cCountryRep.Text)
            INI.IniWrite(RutaConfig, "Report", "City", Me.cCityRep.Text)
        Catch ex As Exception
            SendReport("SaveConfig() " & Err.Description, False)
        End Try
    End Sub

#End Region

#Region " Sat, City, Country, DVB, Profiles, Utilities "

    ''' <summary>
    ''' GetDeviceList fills cDevices from the streamreader.log file in the startup folder. Forze
    ''' deletes that file first, so an old list is not reused.
    ''' </summary>
    Public Sub GetDeviceList(ByVal Forze As Boolean)
        Try
            SendReport("GetDeviceList()", True)
            Dim sTempFile As String = Application.StartupPath & "\streamreader.log"
            If Forze Then
                System.IO.File.Delete(sTempFile)
            End If

            Dim sData As String = String.Empty
            Me.cDevices.Items.Clear()

            Dim iCount As Integer = 0

            ' When no log exists, CheckForDVB is asked, and a False result shows an error and then
            ' ends the whole application with End.
            If Not System.IO.File.Exists(sTempFile) Then
                Dim bDVB As Boolean = StreamReaderCrazy.CheckForDVB
                SendReport("CheckForDVB = " & CStr(bDVB), True)
                If Not bDVB Then
                    Me.cDevices.Enabled = False
                    MsgBox("Not found any compatible DVB card!", MsgBoxStyle.Critical)
                    End
                End If
            End If

            If System.IO.File.Exists(sTempFile) Then
                Dim sReader As New System.IO.StreamReader(sTempFile)
                sData = sReader.ReadToEnd
                sReader.Close()

                ' Only the pieces before the last one are visited, so the text after the final
                ' line break is skipped.
                Dim sArray() As String = Split(sData, vbCrLf)

                For x As Long = 0 To UBound(sArray) - 1
                    If Not sArray(x) = String.Empty Then
                        ' A device line carries "Name:" at character 10, and the device name
                        ' starts at character 16.
                        If sArray(x).Substring(10, 5) = "Name:" Then
                            Me.cDevices.Items.Add(sArray(x).Substring(16))
                        ElseIf sArray(x).IndexOf("Available BDA-devices:") > 1 Then
                            iCount += 1
                            If iCount = 2 Then Exit For
                        End If
                    End If
                Next

                If Me.cDevices.Items.Count >= 1 Then
                    SendReport("Devices found: " & CStr(Me.cDevices.Items.Count), True)
                    ' Selecting index 0 picks the first device by default. If no device was found,
                    ' the application ends, as it does when the card check fails.
                    Me.cDevices.SelectedIndex = 0
                Else
                    Me.cDevices.Enabled = False
                    MsgBox("Not found any compatible DVB card!", MsgBoxStyle.Critical)
                    End
                End If
            Else
                Me.cDevices.Enabled = False
                SendReport("Impossible get dvb-devices! file does not exist!", False)
            End If
        Catch ex As Exception
            SendReport("GetDeviceList() " & Err.Description, False)
        End Try
    End Sub

    ''' <summary>
    ''' GetSatList reads allsats.txt, where each line has comma-space separated fields. For a line
    ''' "A, B, C", SatList gets "A;B;C" and cSatList shows "C    [B]", so the two lists share the
    ''' same index order.
    ''' </summary>
    Private Sub GetSatList()
        SendReport("GetSatList()", True)

        Dim sSats As String = Application.StartupPath & "\allsats.txt"
        Dim sData As String = String.Empty
        If System.IO.File.Exists(sSats) Then
            Dim sReader As New System.IO.StreamReader(sSats)
            sData = sReader.ReadToEnd
            sReader.Close()

            Dim sArray() As String = Split(sData, vbCrLf)

            For x As Long = 0 To UBound(sArray) - 1
                If Not sArray(x) = String.Empty Then
                    Dim aux() As String = Split(sArray(x), ", ")
                    SatList.Add(aux(0) & ";" & aux(1) & ";" & aux(2))
                    cSatList.Items.Add(aux(2) & Space(4) & "[" & aux(1) & "]")
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The country list is loaded only once per combo box, because a box that already has items
    ''' returns at once.
    ''' </summary>
    Private Sub GetCountryList(ByVal CountryListBox As Windows.Forms.ComboBox)
        SendReport("GetCountryList()", True)

        If CountryListBox.Items.Count > 0 Then Exit Sub
        Dim sCountryList As String = String.Empty
        Dim sCityList As String = Application.StartupPath & "\CityList.txt"

        If System.IO.File.Exists(sCityList) Then
            Dim sReader As New System.IO.StreamReader(sCityList)
            ' The file text is kept in the shared sData, which GetCityList later splits.
            ' GetCountryList must therefore have read the file before cities are requested.
            sData = sReader.ReadToEnd
            sReader.Close()

            Dim sArray() As String = Split(sData, vbCrLf)

            For x As Long = 0 To UBound(sArray) - 1
                If Not sArray(x) = String.Empty Then
                    ' CityList.txt is tab separated as country, city, latitude, longitude.
                    Dim sCountry() As String = Split(sArray(x), vbTab)
                    ' sCountryList is a pipe-wrapped record of countries already added. After "X"
                    ' it holds "|X|", so a later line for X is skipped and each country appears
                    ' once.
                    If sCountryList.IndexOf("|" & sCountry(0) & "|") < 0 Then
                        CountryListBox.Items.Add(sCountry(0))
                        sCountryList &= "|" & sCountry(0) & "|"
                    End If
                End If
            Next
        Else
            MsgBox("File Does Not Exist")
            Me.lblstatus_1.Text = "Impossible get citylist!"
        End If
    End Sub

    ''' <summary>
    ''' GetCityList rebuilds the city box from the cached file text. CityListLat and CitylistLong
    ''' are cleared and refilled in step, so index n in all three refers to the same city.
    ''' </summary>
    Private Sub GetCityList(ByVal CityListBox As Windows.Forms.ComboBox, ByVal Country As String)
        SendReport("GetCityList(" & Country & ")", True)

        CityListBox.Items.Clear()
        CityListLat.Clear()
        CitylistLong.Clear()

        Dim sArray() As String = Split(sData, vbCrLf)

        For x As Long = 0 To UBound(sArray) - 1
            If Not sArray(x) = String.Empty Then
                Dim sData() As String = Split(sArray(x), vbTab)
                If sData(0) = Country Then
                    CityListBox.Items.Add(sData(1))
                    CityListLat.Add(sData(2))
                    CitylistLong.Add(sData(3))
                End If
            End If
        Next

        If CityListBox.Items.Count >= 1 Then
            CityListBox.Enabled = True
            ' Selecting the first city enables the box and gives it a default choice whenever the
            ' country has cities.
            CityListBox.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' GetProfiles rebuilds GlobalProfiles from the saved Multisat order. It drops names whose .ini
    ''' file is gone and appends .ini files found in RutaProfiles that are not yet listed.
    ''' </summary>
    Private Sub GetProfiles(Optional ByVal Reload As Boolean = False)
        Try
            SendReport("GetProfiles()", True)
            GlobalProfiles.Clear()

            Dim x As Integer = 0

            ' Keys item_0, item_1 and so on are read until the first empty one, up to item_100, so
            ' at most 101 saved names are taken.
            Do
                Dim aux3 As String = INI.IniGet(RutaConfig, "Multisat", "item_" & CStr(x), "")
                If Not aux3 = String.Empty Then
                    GlobalProfiles.Add(aux3)
                Else
                    Exit Do
                End If
                x += 1
            Loop Until x > 100

            Dim ProfilesToAdd As New ArrayList

            For Each sProfile As String In My.Computer.FileSystem.GetFiles(RutaProfiles, FileIO.SearchOption.SearchTopLevelOnly, "*.ini")
                If GlobalProfiles.IndexOf(System.IO.Path.GetFileNameWithoutExtension(sProfile)) = -1 Then
                    ProfilesToAdd.Add(System.IO.Path.GetFileNameWithoutExtension(sProfile))
                End If
            Next

            'borrar perfiles no validos
            For x2 As Integer = GlobalProfiles.Count - 1 To 0 Step -1
                If Not System.IO.File.Exists(RutaProfiles & GlobalProfiles(x2) & ".ini") Then
                    SendReport("GlobalProfiles Array list deleting ..(index: " & CStr(x2) & "): " & RutaProfiles & GlobalProfiles(x2) & ".ini", True)
                    GlobalProfiles.RemoveAt(x2)
                    SendReport("GlobalProfile delete ok (index: " & CStr(x2) & ")", True)
                End If
            Next

            'add nuevos perfiles
            For x3 As Integer = 0 To ProfilesToAdd.Count - 1
                GlobalProfiles.Add(ProfilesToAdd(x3))
            Next

            Me.cGlobalProfiles.Items.Clear()
            Me.lstProfiles.Items.Clear()

            ' The placeholder takes combo index 0, so profile n in lstProfiles is item n+1 in
            ' cGlobalProfiles. TheProcess treats index 0 as multi-satellite scanning.
            Me.cGlobalProfiles.Items.Add("<Multi-Satellite Scanning>")

            For x4 As Integer = 0 To GlobalProfiles.Count - 1
                Dim i As New ListViewItem
                i.Text = CStr(GlobalProfiles(x4))
                ' The "-" sub-item is the status column that TheProcess later overwrites with scan
                ' progress.
                i.SubItems.Add("-")
                ' The check mark comes from each profile's own EBS chk key, which
                ' SaveProfilesMultiSat writes back.
                i.Checked = CBool(INI.IniGet(RutaProfiles & i.Text & ".ini", "EBS", "chk", "False"))
                Me.lstProfiles.Items.Add(i)
                Me.cGlobalProfiles.Items.Add(GlobalProfiles(x4))
            Next

            ' On reload, both branches select the placeholder. Otherwise the last profile from
            ' LoadConfig is restored by its text.
            If Reload Then
                If LastProfile = "" Then
                    Me.cGlobalProfiles.Text = cGlobalProfiles.Items(0)
                Else
                    Me.cGlobalProfiles.Text = cGlobalProfiles.Items(0)
                End If
            Else
                Me.cGlobalProfiles.Text = LastProfile
            End If

            ' A count of 1 means only the placeholder is present, so there are no profiles yet.
            If Me.cGlobalProfiles.Items.Count = 1 Then
                Me.lblstatus_1.Text = "Please, create a profile first."
            Else
                Me.lblstatus_1.Text = "Click in the button " & btnStart.Text & " to begin."
            End If
        Catch ex As Exception
            SendReport("GetProfiles() Error: " & Err.Description & vbCrLf & ex.StackTrace, True)
        End Try
    End Sub

    ''' <summary>
    ''' The MultiSat section is deleted and rewritten from the list's current order, so removed or
    ''' reordered items do not linger. An empty list leaves the section untouched.
    ''' </summary>
    Private Sub SaveProfilesMultiSat()
        SendReport("SaveProfilesMultiSat()", True)
        If lstProfiles.Items.Count >= 1 Then
            INI.IniDeleteSection(RutaConfig, "MultiSat")
            For x As Integer = 0 To Me.lstProfiles.Items.Count - 1
                If IO.File.Exists(RutaProfiles & lstProfiles.Items(x).Text & ".ini") Then
                    INI.IniWrite(RutaProfiles & lstProfiles.Items(x).text & ".ini", "EBS", "chk", CStr(Me.lstProfiles.Items(x).Checked))
                    INI.IniWrite(RutaConfig, "MultiSat", "item_" & CStr(x), Me.lstProfiles.Items(x).text)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The six group boxes are switched together, e.g. disabled while a scan runs and re-enabled
    ''' afterwards.
    ''' </summary>
    Private Sub EnabledDisabledControls(ByVal Valor As Boolean)
        box1.Enabled = Valor
        box2.Enabled = Valor
        box3.Enabled = Valor
        box4.Enabled = Valor
        box5.Enabled = Valor
        box6.Enabled = Valor
    End Sub

#End Region

#Region " Handler output "

    Public Sub OutputHandler(ByVal sendingProcess As Object, _
       ByVal line As System.Diagnostics.DataReceivedEventArgs)

        If Not String.IsNullOrEmpty(line.Data) Then
        End If
    End Sub

    Public Sub AddText(ByVal text As String)
        ' Each call appends one line to DOSOutput, ending with the platform's newline.
        DOSOutput &= text & Environment.NewLine
    End Sub

#End Region

#Region " TheProcess (multi-thread) "

    ''' <summary>
    ''' TheProcess runs BLScan.exe from the startup folder with BLArguments, blocks until it exits,
    ''' and stores its exit code in ExitCode.
    ''' </summary>
    Private Sub TheProcess()
        SendReport("TheProcess - BLScan", True)
        Dim p As New Process

        ' This runs off the UI thread, so the controls are read and changed on the UI thread
        ' through Invoke.
        Me.Invoke(New MethodInvoker(Sub()
            If cGlobalProfiles.SelectedIndex = 0 Then
                Dim x As ListViewItem = lstProfiles.Items(iScanItem)
                ' Tag counts how often this row has been scanned. Starting from Nothing, the
                ' late-bound addition makes the first pass 1.
                x.Tag += 1
                lstProfiles.Items(iScanItem).SubItems(1).Text = "Scanning ..."
            End If

            p.StartInfo.WorkingDirectory = Application.StartupPath
            p.StartInfo.FileName = IO.Path.Combine(Application.StartupPath, "BLScan.exe")
            p.StartInfo.Arguments = BLArguments
            ' Launch mode 0 maximizes the window, 1 minimizes it, and 2 or any other index uses a
            ' normal window.
            Select Case Me.cLaunchMode.SelectedIndex
                Case 0
                    p.StartInfo.WindowStyle = ProcessWindowStyle.Maximized
                Case 1
                    p.StartInfo.WindowStyle = ProcessWindowStyle.Minimized
                Case 2
                    p.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                Case Else
                    p.StartInfo.WindowStyle = ProcessWindowStyle.Normal
            End Select

            SendReport("Shell execute: " & CStr(Not chkViewDOSWindow.Checked), True)
            ' Showing DOS output turns off shell execution, which redirection requires, hides the
            ' console and captures its streams. Otherwise the shell starts the program with the
            ' chosen window style.
            p.StartInfo.UseShellExecute = Not chkViewDOSWindow.Checked
            p.StartInfo.CreateNoWindow = chkViewDOSWindow.Checked
            p.StartInfo.RedirectStandardInput = Me.chkViewDOSWindow.Checked
            p.StartInfo.RedirectStandardOutput = Me.chkViewDOSWindow.Checked
        End Sub))
        p.Start()

        p.PriorityClass = ProcessPriorityClass.Normal
        BLScanHandle = p.Handle

        ' The output is read to its end before WaitForExit, so the child cannot stall on a full
        ' output pipe. The call blocks until BLScan closes its output.
        If p.StartInfo.RedirectStandardOutput Then DOSOutput = p.StandardOutput.ReadToEnd()

        p.WaitForExit()

        ' The exit code is read before Dispose, because it cannot be read from the Process object
        ' afterwards.
        ExitCode = p.ExitCode
        p.Dispose()

        Me.Invoke(New MethodInvoker(Sub()
            ' In multi-satellite mode the row reports the total count, e.g. "Done. (2 times)"
            ' after the second scan.
            If cGlobalProfiles.SelectedIndex = 0 Then
                lstProfiles.Items(iScanItem).SubItems(1).Text = "Done. (" & lstProfiles.Items(iScanItem).Tag & " times)"
            End If
        End Sub))
    End Sub
#End Region

End Class
