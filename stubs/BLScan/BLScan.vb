' Stand-in for BLScan.exe, the scanner program that drives the DVB card: no card can be reached
' here. It reads the profile that EasyBlindScan hands it and "tunes" the simulated sky of
' BLScan.sky.txt: each carrier of the profile's satellite that falls in a checked scan range is
' written to the report that EasyBlindScan reads.
'
' Exit codes: 0 after a scan, -1 when the profile can't be read or has no checked range (the
' config error), -2 when the profile names no device.
Module BLScan

    Private ReadOnly Separator As String = New String("-"c, 40)

    Function Main(ByVal args() As String) As Integer
        Dim Ini As New cIniArray
        Dim Folder As String = AppDomain.CurrentDomain.BaseDirectory
        Dim Watch As Stopwatch = Stopwatch.StartNew
        Dim Profile As String = FindProfile(Folder, If(args.Length > 0, args(0), ""))
        If Profile = String.Empty Then
            Console.WriteLine("Profile not found: " & String.Join(" ", args))
            Return -1
        End If
        If CInt(Ini.IniGet(Profile, "Options", "Device", "-1")) < 0 Then
            Console.WriteLine("No device.")
            Return -2
        End If

        Dim SatPos As String = Ini.IniGet(Profile, "SatInfo", "SatPos", "")
        Dim Ranges As New List(Of String)
        For Each Section As String In Ini.IniGetSections(Profile)
            If Section.StartsWith("scan", StringComparison.OrdinalIgnoreCase) And Not Section.EndsWith("_") Then Ranges.Add(Section)
        Next
        If Ranges.Count = 0 Then
            Console.WriteLine("No scan range.")
            Return -1
        End If

        Dim Report As New Text.StringBuilder
        Dim Found As Integer = 0
        For Each Range As String In Ranges
            Dim Start As Double = Val(Ini.IniGet(Profile, Range, "Start", "0"))
            Dim [Stop] As Double = Val(Ini.IniGet(Profile, Range, "Stop", "0"))
            Dim MinSR As Double = Val(Ini.IniGet(Profile, Range, "MinSR", "0"))
            Dim MaxSR As Double = Val(Ini.IniGet(Profile, Range, "MaxSR", "0"))
            Dim Pol As String = Polarization(Ini.IniGet(Profile, Range, "Pol", ""))
            Console.WriteLine("Scanning " & Start & "-" & [Stop] & " MHz, " & MinSR & "-" & MaxSR & " kS/s, " & Pol)
            For Each Carrier As String() In Sky(Folder, SatPos)
                Dim Freq As Double = Val(Carrier(1))
                Dim SR As Double = Val(Carrier(3))
                If Freq >= Start And Freq <= [Stop] And SR >= MinSR And SR <= MaxSR And Carrier(2) = Pol Then
                    Console.WriteLine("Found " & Carrier(1) & " " & Carrier(2) & " " & Carrier(3))
                    Report.Append(Transponder(Carrier)).Append(Separator).Append(vbCrLf)
                    Found += 1
                End If
            Next
        Next
        Report.Append("Total Scan Time = " & CLng(Math.Ceiling(Watch.Elapsed.TotalSeconds)) & "s" & vbCrLf)

        Dim ReportDir As String = Ini.IniGet(Profile, "Options", "ReportDir", "").Replace("\", "/")
        Dim ReportFile As String = ReportDir & SatPos & ".txt"
        If Ini.IniGet(Profile, "Options", "Loop", "0") = "1" Then
            Dim n As Integer = 1
            Do While File.Exists(ReportDir & SatPos & "_" & n & ".txt")
                n += 1
            Loop
            ReportFile = ReportDir & SatPos & "_" & n & ".txt"
        End If
        File.WriteAllText(ReportFile, Report.ToString)
        Console.WriteLine("Transponders found: " & Found)
        Return 0
    End Function

    ''' <summary>
    ''' The profile path as given, or in the profiles folder: under Mono the "\" of
    ''' "profiles\name.ini" is taken as an escape and "profilesname.ini" arrives.
    ''' </summary>
    Private Function FindProfile(ByVal Folder As String, ByVal Arg As String) As String
        Arg = Arg.Replace("\", "/")
        For Each Candidate As String In {Arg, Folder & Arg, Folder & "profiles/" & Mid(Arg, Len("profiles") + 1)}
            If Arg <> String.Empty AndAlso File.Exists(Candidate) Then Return Candidate
        Next
        Return String.Empty
    End Function

    ''' <summary>
    ''' The polarization letter of a range: a name ("Horizontal") or a code 0 to 3.
    ''' </summary>
    Private Function Polarization(ByVal Pol As String) As String
        Select Case Pol
            Case "0" : Return "H"
            Case "1" : Return "V"
            Case "2" : Return "L"
            Case "3" : Return "R"
        End Select
        Return Left(Pol, 1).ToUpper
    End Function

    Private Function Sky(ByVal Folder As String, ByVal SatPos As String) As List(Of String())
        Dim Carriers As New List(Of String())
        For Each Line As String In File.ReadAllLines(Folder & "BLScan.sky.txt")
            Dim Fields() As String = Line.Split(";"c)
            If Not Line.StartsWith("#") And Fields.Length >= 12 AndAlso Fields(0) = SatPos Then Carriers.Add(Fields)
        Next
        Return Carriers
    End Function

    ''' <summary>
    ''' One transponder block of the report. The carrier width and the bit rate follow from the
    ''' symbol rate, the roll-off, the modulation and the FEC.
    ''' </summary>
    Private Function Transponder(ByVal c() As String) As String
        Dim SR As Double = Val(c(3))
        Dim Fec() As String = c(6).Split("/"c)
        Dim BitsPerSymbol As Integer = 2
        If c(5).EndsWith("8PSK") Then BitsPerSymbol = 3
        If c(5).EndsWith("16APSK") Then BitsPerSymbol = 4
        If c(5).EndsWith("32APSK") Then BitsPerSymbol = 5
        Dim BitRate As Double = SR * BitsPerSymbol * Val(Fec(0)) / Val(Fec(1)) / 1000
        Dim Lines() As String = {
            "Frequency: " & c(1) & " Mhz",
            "Symbol rate: " & c(3) & " KS",
            "Polarization: " & c(2),
            "Spectrum: " & c(4),
            "Standard/Modulation: " & c(5),
            "FEC: " & c(6),
            "RollOff: " & c(7),
            "Pilot: " & c(8),
            "Coding mode: " & c(9),
            "RF-Level: " & c(10),
            "Signal/Noise: " & c(11),
            "Carrier width: " & Format(SR * (1 + Val(c(7))) / 1000, "0.00") & " MHz",
            "BitRate: " & Format(BitRate, "0.00") & " Mbps"}
        Return String.Join(vbCrLf, Lines) & vbCrLf
    End Function

End Module
