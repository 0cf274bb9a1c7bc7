''' <summary>
''' Runs the program's own forms in the test's folder, which holds a copy of the program's folder
''' (the test runner starts from there, so Application.StartupPath is that folder).
''' </summary>
Module Program

    Public ReadOnly Folder As String = Application.StartupPath & "/"

    ''' <summary>
    ''' A clean program folder: no profiles, reports or ranges, the stand-in card, and an EBS.ini
    ''' with the given lines (no window size saved, the donation prompt already answered, no
    ''' SatFeeds look-up). Controls reached from another thread throw, as under a debugger.
    ''' </summary>
    Public Sub Fresh(ParamArray ebsLines() As String)
        For Each sub_ As String In {"profiles", "reports", "ranges"}
            If Directory.Exists(Folder & sub_) Then Directory.Delete(Folder & sub_, True)
            Directory.CreateDirectory(Folder & sub_)
        Next
        File.Delete(Folder & "streamreader.log")
        File.Delete(Folder & "StreamReader.ini")
        Environment.SetEnvironmentVariable("EBS_DVB_CARDS", "Stand-in DVB-S2 card")
        Control.CheckForIllegalCrossThreadCalls = True
        File.WriteAllText(Folder & "EBS.ini", "[General]" & vbCrLf & "Donation=1" & vbCrLf & "CheckSatFeeds=0" & vbCrLf & String.Join(vbCrLf, ebsLines) & vbCrLf)
    End Sub

    ''' <summary>
    ''' Shows the program's main form (its default instance, which the other forms call) and
    ''' waits until it has loaded.
    ''' </summary>
    Public Function Open() As EasyBlindScan.fMain
        Dim f As EasyBlindScan.fMain = EasyBlindScan.My.MyProject.Forms.fMain
        f.Show()
        Pump(Function() f.lblstatus_2.Text = "Ready!")
        Return f
    End Function

    ''' <summary>
    ''' Drops the main form without closing it (closing ends the process, as File > Exit does).
    ''' </summary>
    Public Sub Drop()
        EasyBlindScan.My.MyProject.Forms.fMain.Hide()
        EasyBlindScan.My.MyProject.Forms.fMain = Nothing
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Lets the forms run until the condition holds; fails after the timeout.
    ''' </summary>
    Public Sub Pump(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 20)
        Dim limit As Date = Now.AddSeconds(seconds)
        Do Until condition()
            If Now > limit Then Throw New TimeoutException("condition not reached")
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' Runs the action; each modal dialog that it opens (MsgBox, InputBox, ShowDialog) is handed
    ''' to answer, which must close it. Returns the dialogs in the order they came.
    ''' </summary>
    Public Function Answering(ByVal action As Action, ByVal answer As Action(Of Form)) As List(Of Form)
        Dim seen As New List(Of Form)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each d As Form In Application.OpenForms
                                   If d.Modal AndAlso d.Visible AndAlso Not seen.Contains(d) Then
                                       seen.Add(d)
                                       answer(d)
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
        End Try
        Return seen
    End Function

    ''' <summary>
    ''' The message that a MsgBox dialog shows.
    ''' </summary>
    Public Function Message(ByVal box As Form) As String
        Return CStr(box.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
    End Function

    ''' <summary>
    ''' A scanner report in the form that LoadSatReport reads; each transponder is
    ''' "frequency polarization symbol-rate".
    ''' </summary>
    Public Sub WriteReport(ByVal name As String, ByVal seconds As Integer, ParamArray transponders() As String)
        Dim text As New Text.StringBuilder
        For Each tp As String In transponders
            Dim f() As String = tp.Split(" "c)
            text.Append("Frequency: " & f(0) & " Mhz" & vbCrLf & "Symbol rate: " & f(2) & " KS" & vbCrLf & "Polarization: " & f(1) & vbCrLf)
            text.Append("Spectrum: Normal" & vbCrLf & "Standard/Modulation: DVB-S2/8PSK" & vbCrLf & "FEC: 3/4" & vbCrLf & "RollOff: 0.35" & vbCrLf & "Pilot: On" & vbCrLf)
            text.Append("Coding mode: CCM" & vbCrLf & "RF-Level: -50 dBm" & vbCrLf & "Signal/Noise: 11.0 dB" & vbCrLf & "Carrier width: 37.13 MHz" & vbCrLf & "BitRate: 61.88 Mbps" & vbCrLf)
            text.Append(New String("-"c, 40) & vbCrLf)
        Next
        File.WriteAllText(Folder & "reports/" & name & ".txt", text.ToString & "Total Scan Time = " & seconds & "s" & vbCrLf)
    End Sub

    ''' <summary>
    ''' A program of our own in the test folder that appends its arguments, a line a run, to
    ''' name &amp; ".args"; returns its path.
    ''' </summary>
    Public Function Recorder(ByVal name As String) As String
        Dim script As String = Folder & name
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo ""$*"" >> """ & script & ".args""" & vbLf)
        File.Delete(script & ".args")
        Process.Start("chmod", "+x " & script).WaitForExit()
        Return script
    End Function

    ''' <summary>
    ''' The argument lines that the recorder has received so far (waits for the first).
    ''' </summary>
    Public Function Recorded(ByVal script As String) As String()
        Pump(Function() File.Exists(script & ".args"))
        Threading.Thread.Sleep(100)
        Return File.ReadAllLines(script & ".args")
    End Function

    Private ReadOnly Work As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly Ui As Threading.Thread = StartUi()

    Private Function StartUi() As Threading.Thread
        Dim t As New Threading.Thread(Sub()
                                          For Each job As Action In Work.GetConsumingEnumerable()
                                              job()
                                          Next
                                      End Sub) With {.IsBackground = True}
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Runs a test's body on the one thread that holds all the forms, as the program's own UI
    ''' thread does (the default form instances are per thread).
    ''' </summary>
    Public Sub OnUi(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim done As New Threading.ManualResetEventSlim
        Work.Add(Sub()
                     Try
                         body()
                     Catch ex As Exception
                         failure = ex
                     Finally
                         done.Set()
                     End Try
                 End Sub)
        done.Wait()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Opens the main form on the UI thread, runs the steps on it and drops it again.
    ''' </summary>
    Public Sub WithMain(ByVal steps As Action(Of EasyBlindScan.fMain))
        OnUi(Sub()
                 Dim f = Open()
                 Try
                     steps(f)
                 Finally
                     Drop()
                 End Try
             End Sub)
    End Sub

End Module
