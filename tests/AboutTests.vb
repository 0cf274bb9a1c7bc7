''' <summary>
''' Opens Help &gt; About from the menu; the dialog handler reads the version label and presses OK.
''' The test then checks that exactly one fAbout was shown, that its text starts with "Version " and
''' that it ended hidden.
''' </summary>
Public Class AboutTests

    <Fact>
    Public Sub HelpAboutOpensAndCloses()
        Fresh()
        WithMain(Sub(f)
                     Dim shown As String = Nothing
                     Dim dialogs = Answering(Sub() f.AboutEBSToolStripMenuItem.PerformClick(),
                                             Sub(d)
                                                 shown = CType(d, EasyBlindScan.fAbout).lblVersion.Text
                                                 CType(d, EasyBlindScan.fAbout).btnOK.PerformClick()
                                             End Sub)
                     Assert.IsType(Of EasyBlindScan.fAbout)(Assert.Single(dialogs))
                     Assert.StartsWith("Version ", shown)
                     Assert.False(dialogs(0).Visible)
                 End Sub)
    End Sub

End Class
