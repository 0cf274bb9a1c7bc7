Imports System.Net

''' <summary>
''' Runs the SatFeeds stand-in on a free local port; the program reaches it through the proxy
''' setting, as with http_proxy.
''' </summary>
Public Class SatFeedsServer
    Implements IDisposable

    Private ReadOnly Server As Process

    Public Sub New()
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Server = Process.Start(New ProcessStartInfo("mono", "SatFeeds.exe " & port) With {.UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = Folder})
        Server.StandardOutput.ReadLine()
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & port)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Kill()
    End Sub

End Class

''' <summary>
''' One SatFeedsServer is created before the first test here and shared by both tests, so its port
''' and the process-wide proxy stay the same across them.
''' </summary>
Public Class SatFeedsTests
    Implements IClassFixture(Of SatFeedsServer)

    ''' <summary>
    ''' Sets the type index and note, then submits for the row already selected; the status label is
    ''' cleared first so the text returned comes only from this submission. Pump is given the
    ''' condition that the submit button is enabled again and the work_sendreport worker is idle.
    ''' </summary>
    Private Shared Function Submit(ByVal f As EasyBlindScan.fMain, ByVal type As Integer, ByVal note As String) As String
        f.cFrecType.SelectedIndex = type
        f.txtNote.Text = note
        f.lblstatus_1.Text = ""
        f.btnSubmit.PerformClick()
        Pump(Function() f.btnSubmit.Enabled And Not f.work_sendreport.IsBusy)
        Return f.lblstatus_1.Text
    End Function

    ''' <summary>
    ''' Runs the steps on the main form with a report shown, its first row chosen and the report
    ''' panel open.
    ''' </summary>
    Private Shared Sub WithReport(ByVal steps As Action(Of EasyBlindScan.fMain))
        ' Builds a report file with two rows (10744 and 11362), loads it through a new profile and
        ' opens the send panel for row 0, which every Submit in these tests targets.
        Fresh("[Report]", "NickName=tester", "Accuracy=2")
        WriteReport("0192_2026-01-01_10.00.00", 5, "10744 H 22000", "11362 H 22000")
        WithMain(Sub(f)
                     ScanTests.NewProfile(f, "Astra", "Astra 1", "Horizontal")
                     ReportTests.Load(f, "0192_2026-01-01_10.00.00")
                     f.lstSatReport.Items(0).Selected = True
                     f.btnSendReport.PerformClick()
                     steps(f)
                 End Sub)
    End Sub

    <Fact>
    Public Sub SubmittedReportIsFoundByTheLookUp()
        WithReport(Sub(f)
                       ' The first submit for a row inserts and the second updates; the row's
                       ' image index follows the chosen type (2 here), and the note column shows
                       ' the text as typed.
                       Assert.Equal("Inserted it the record successfully ", Submit(f, 2, "News feed"))
                       Assert.Equal(2, f.lstSatReport.Items(0).ImageIndex)
                       Assert.Equal("Update it the record successfully ", Submit(f, 3, "Sport #1 feed & more"))
                       Assert.Equal("Sport #1 feed & more", f.lstSatReport.Items(0).SubItems(13).Text)

                       ' With the check on, reloading the report fills the note column from the
                       ' server. Loading "<unselect>" first makes the second Load a change of
                       ' report.
                       f.chkSatFeedsCheck.Checked = True
                       ReportTests.Load(f, "<unselect>")
                       ReportTests.Load(f, "0192_2026-01-01_10.00.00")
                       ' The note comes back with "&" as "and", type 3 as the image index, while
                       ' row 1, never sent, stays empty with image 0.
                       Assert.Equal("Sport #1 feed and more", f.lstSatReport.Items(0).SubItems(13).Text)
                       Assert.Equal(3, f.lstSatReport.Items(0).ImageIndex)
                       Assert.Equal("", f.lstSatReport.Items(1).SubItems(13).Text)
                       Assert.Equal(0, f.lstSatReport.Items(1).ImageIndex)
                       Assert.True(Control.CheckForIllegalCrossThreadCalls)
                   End Sub)
    End Sub

    <Fact>
    Public Sub MissingNoteOrTypeIsRefused()
        WithReport(Sub(f)
                       ' An empty note and type index 0 are each refused with their own message,
                       ' and neither writes a note into row 0.
                       Assert.Equal("Error: Some report data are not set yet", Submit(f, 2, ""))
                       Assert.Equal("Error: Please select another item in the dropdown menu.", Submit(f, 0, "A note"))
                       Assert.Equal("", f.lstSatReport.Items(0).SubItems(13).Text)
                   End Sub)
    End Sub

End Class
