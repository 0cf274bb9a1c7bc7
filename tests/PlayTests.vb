''' <summary>
''' These tests cover copying report rows and starting external players from the satellite report
''' list. WithReport resets the program folder with the given EBS.ini lines, writes a report of two
''' transponders, creates a profile and loads that report before the steps run. Shell scripts made
''' by Recorder act as the players, and Recorded returns the argument lines they received, so each
''' test checks how a player's argument pattern was filled in. The registry test creates the default
''' options form and clears it afterwards, so later tests get a new one.
''' </summary>
Public Class PlayTests

    ''' <summary>
    ''' Runs the steps on the main form with a profile and its report of two transponders shown.
    ''' </summary>
    Private Shared Sub WithReport(ByVal steps As Action(Of EasyBlindScan.fMain), ParamArray ebsLines() As String)
        Fresh(ebsLines)
        WriteReport("0192_2026-01-01_10.00.00", 5, "10744 H 22000", "11362 V 27500")
        WithMain(Sub(f)
                     ScanTests.NewProfile(f, "Astra", "Astra 1", "Horizontal")
                     ReportTests.Load(f, "0192_2026-01-01_10.00.00")
                     steps(f)
                 End Sub)
    End Sub

    ''' <summary>
    ''' Copies with the pattern of the EBS.ini that the program ships with (a new user has saved none).
    ''' </summary>
    <Fact>
    Public Sub CopyUsesTheShippedPatternOnTheSelectedRows()
        ' The path climbs three folders from the test folder to the source EBS.ini. Its single
        ' CopyPattern line is handed to WithReport and lands under [General].
        Dim shipped As String = Array.Find(File.ReadAllLines(Folder & "../../../src/EBS.ini"), Function(l) l.StartsWith("CopyPattern="))
        WithReport(Sub(f)
                       Assert.False(f.CopyToolStripMenuItem.Enabled)
                       f.lstSatReport.Items(0).Selected = True
                       f.lstSatReport.Items(1).Selected = True
                       f.CopyToolStripMenuItem.PerformClick()
                       ' Each selected row becomes one CRLF-ended line, in list order.
                       Assert.Equal("10744 H 22000 DVB-S2/8PSK 3/4" & vbCrLf & "11362 V 27500 DVB-S2/8PSK 3/4" & vbCrLf, Clipboard.GetText)
                       Assert.Equal("Copied to clipboard", f.lblstatus_1.Text)
                   End Sub, shipped)
    End Sub

    <Fact>
    Public Sub PlayFillsTheArgumentPatternOfEachPlayer()
        Dim main As String = Recorder("ebs-main-player")
        Dim second As String = Recorder("ebs-second-player")
        WithReport(Sub(f)
                       Assert.Equal("Play with ebs-main-player", f.PlayToolStripMenuItem.Text)
                       Assert.True(f.btnRun.Enabled)
                       f.lstSatReport.Items(0).Selected = True
                       ' OnDoubleClick is protected and is invoked through reflection. A
                       ' double-click plays the selected row with the main player.
                       f.lstSatReport.GetType.GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.lstSatReport, {EventArgs.Empty})
                       ' The pattern resolves as {0}=10744, {2}=H and {1}=22000. {4} and {13} give
                       ' 0, {14} gives the satellite name with its space turned into "_",
                       ' {16}/{17}/{18} give 9750/10600/11700, and {19} gives 0192.
                       Assert.Equal({"10744 H 22000 0 0 Astra_1 9750 10600 11700 0192"}, Recorded(main))
                       Assert.Equal("Playing with ebs-main-player [10744]", f.lblstatus_1.Text)

                       f.Play2ToolStripMenuItem.PerformClick()
                       ' This player has kHz=1, so {16} becomes 9750 × 1000 = 9750000. {15} gives
                       ' the card name with its spaces turned into "_".
                       Assert.Equal({"-f 10744 -l 9750000 Stand-in_DVB-S2_card"}, Recorded(second))

                       f.lstSatReport.SelectedItems.Clear()
                       f.btnRun.PerformClick()
                       ' With no row selected, Run starts the optional player without blocking, so
                       ' the test waits for the second recorded line. That line is the main
                       ' window's handle in decimal.
                       Pump(Function() Recorded(second).Length = 2)
                       Assert.Equal(CStr(CInt(f.Handle)), Recorded(second)(1))
                   End Sub, "[Player]", "path=" & main, "arg={0} {2} {1} {4} {13} {14} {16} {17} {18} {19}", "kHz=0", "closeapp=1", "[Player1]", "path=" & second, "arg=-f {0} -l {16} {15}", "kHz=1", "closeapp=0")
    End Sub

    <Fact>
    Public Sub TSReaderModeWritesTheRegistry()
        Dim main As String = Recorder("ebs-main-player")
        WithReport(Sub(f)
                       Try
                           ' Reading the default instance creates the options form without showing
                           ' it. Checking this item turns on the registry mode for the main
                           ' player.
                           EasyBlindScan.My.MyProject.Forms.fOptions.TSReaderRegeditModToolStripMenuItem.Checked = True
                           f.lstSatReport.Items(1).Selected = True
                           f.PlayToolStripMenuItem.PerformClick()
                           ' Recorded waits until the player has run, so the registry values are
                           ' in place before they are read.
                           Recorded(main)
                           Dim key As String = "HKEY_CURRENT_USER\SOFTWARE\COOL.STF\TSReader"
                           ' Row 1 is "11362 V 27500". The vertical polarization is stored as 0,
                           ' and the -1 defaults would show that a value is missing.
                           Assert.Equal({11362, 0, 27500}, {My.Computer.Registry.GetValue(key, "LastFrequency", -1), My.Computer.Registry.GetValue(key, "LastPolarity", -1), My.Computer.Registry.GetValue(key, "LastSymbolRate", -1)})
                       Finally
                           EasyBlindScan.My.MyProject.Forms.fOptions = Nothing
                       End Try
                   End Sub, "[Player]", "path=" & main, "arg=", "kHz=0", "TSReaderHack=1")
    End Sub

    <Fact>
    Public Sub MissingPlayerIsReported()
        WithReport(Sub(f)
                       f.lstSatReport.Items(0).Selected = True
                       Dim said = Answering(Sub() f.PlayToolStripMenuItem.PerformClick(), Sub(d) d.DialogResult = DialogResult.OK)
                       ' The path points at a file that does not exist, so the single message box
                       ' reports it instead of starting anything.
                       Assert.Equal("Player no found!", Message(Assert.Single(said)))
                   End Sub, "[Player]", "path=" & Folder & "no-such-player")
    End Sub

    <Fact>
    Public Sub OptionalPlayerStartsAfterAScanThatFoundTransponders()
        Dim second As String = Recorder("ebs-second-player")
        Fresh("[Player1]", "path=" & second, "arg={0}")
        WithMain(Sub(f)
                     ScanTests.NewProfile(f, "Astra", "Astra 1", "Horizontal")
                     f.TabControl1.SelectedTab = f.tConfig
                     ' With this option checked, a scan that finds transponders starts the
                     ' optional player once it has finished.
                     f.chkRunExe.Checked = True
                     f.btnStart.PerformClick()
                     ' Recorded waits for the script's file. Single makes sure the optional player
                     ' ran exactly once.
                     Assert.Single(Recorded(second))
                 End Sub)
    End Sub

End Class
