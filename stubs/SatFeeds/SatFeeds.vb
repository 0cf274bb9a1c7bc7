' Stand-in for the on-line SatFeeds service, which can't be reached from here: a small HTTP server
' on 127.0.0.1 that keeps the transponder reports of the users while it runs. The program reaches
' it through the standard proxy setting (http_proxy), so its requests arrive as
' "GET http://satfeeds.info/save.php?... HTTP/1.1".
'
'   save.php?satid=..&freq=..&pol=..&...&report=<note>&btype=<type>&user=..  stores a report: a new
'       satid + frequency + polarization is inserted (INSERT_REG_OK), a known one is updated
'       (UPDATE_REG_OK); without satid, freq or pol nothing is stored (INSERT_REG_FAIL).
'   index.php?satid=..  lists the reports of that satellite by frequency, a line each (LF), fields
'       split by "|": 0 freq, 1 pol, 2 sr, 3 fec, 4 modu, 5 inver, 6 rolloff, 7 pilot, 8 codemode,
'       9 rflevel, 10 snr, 11 user, 12 carrier, 13 bitrate, 14 report, 15 btype.
'
' Port: the first argument, else 8088.
Module SatFeeds

    Private ReadOnly Fields() As String = {"freq", "pol", "sr", "fec", "modu", "inver", "rolloff", "pilot", "codemode", "rflevel", "snr", "user", "carrier", "bitrate", "report", "btype"}
    Private ReadOnly Reports As New Dictionary(Of String, List(Of Dictionary(Of String, String)))

    Sub Main(ByVal args() As String)
        Dim Server As New TcpListener(IPAddress.Loopback, If(args.Length > 0, CInt(args(0)), 8088))
        Server.Start()
        Console.WriteLine("SatFeeds stand-in on " & Server.LocalEndpoint.ToString)
        Do
            Using Client As TcpClient = Server.AcceptTcpClient()
                Try
                    Serve(Client.GetStream)
                Catch ex As IOException
                    Console.WriteLine(ex.Message)
                End Try
            End Using
        Loop
    End Sub

    Private Sub Serve(ByVal Stream As NetworkStream)
        Dim Reader As New StreamReader(Stream)
        Dim RequestLine() As String = Reader.ReadLine().Split(" "c)
        Do While Reader.ReadLine() <> String.Empty
        Loop
        Dim Target As String = RequestLine(1)
        Dim Query As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        If Target.Contains("?") Then
            For Each Pair As String In Target.Substring(Target.IndexOf("?") + 1).Split("&"c)
                Dim Parts() As String = Pair.Split({"="c}, 2)
                Query(Parts(0)) = Uri.UnescapeDataString(If(Parts.Length > 1, Parts(1), ""))
            Next
            Target = Target.Substring(0, Target.IndexOf("?"))
        End If
        Console.WriteLine(RequestLine(0) & " " & RequestLine(1))

        Dim Status As String = "200 OK"
        Dim Body As String
        If Target.EndsWith("/save.php") Then
            Body = Save(Query)
        ElseIf Target.EndsWith("/index.php") Then
            Body = List(Query)
        Else
            Status = "404 Not Found"
            Body = "Not found"
        End If
        Dim Bytes() As Byte = Text.Encoding.UTF8.GetBytes(Body)
        Dim Head As String = "HTTP/1.1 " & Status & vbCrLf & "Content-Type: text/plain; charset=utf-8" & vbCrLf & "Content-Length: " & Bytes.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf
        Stream.Write(Text.Encoding.ASCII.GetBytes(Head), 0, Head.Length)
        Stream.Write(Bytes, 0, Bytes.Length)
    End Sub

    Private Function Value(ByVal Query As Dictionary(Of String, String), ByVal Name As String) As String
        Dim Found As String = Nothing
        If Query.TryGetValue(Name, Found) Then Return Found
        Return String.Empty
    End Function

    Private Function Save(ByVal Query As Dictionary(Of String, String)) As String
        Dim SatID As String = Value(Query, "satid")
        If SatID = String.Empty Or Value(Query, "freq") = String.Empty Or Value(Query, "pol") = String.Empty Then Return "INSERT_REG_FAIL"
        If Not Reports.ContainsKey(SatID) Then Reports(SatID) = New List(Of Dictionary(Of String, String))
        Dim Record As New Dictionary(Of String, String)
        For Each Name As String In Fields
            Record(Name) = Value(Query, Name).Replace("|", "/").Replace(vbLf, " ")
        Next
        For i As Integer = 0 To Reports(SatID).Count - 1
            If Reports(SatID)(i)("freq") = Record("freq") And Reports(SatID)(i)("pol") = Record("pol") Then
                Reports(SatID)(i) = Record
                Return "UPDATE_REG_OK"
            End If
        Next
        Reports(SatID).Add(Record)
        Return "INSERT_REG_OK"
    End Function

    Private Function List(ByVal Query As Dictionary(Of String, String)) As String
        Dim Lines As New Text.StringBuilder
        If Reports.ContainsKey(Value(Query, "satid")) Then
            Dim Records As New List(Of Dictionary(Of String, String))(Reports(Value(Query, "satid")))
            Records.Sort(Function(a, b) Val(a("freq")).CompareTo(Val(b("freq"))))
            For Each Record As Dictionary(Of String, String) In Records
                Dim Line As New List(Of String)
                For Each Name As String In Fields
                    Line.Add(Record(Name))
                Next
                Lines.Append(String.Join("|", Line.ToArray)).Append(vbLf)
            Next
        End If
        Return Lines.ToString
    End Function

End Module
