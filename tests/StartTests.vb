''' <summary>
''' Checks that the main form, after Fresh and with one profile file written, opens at 714x599 or
''' larger, shows the card and one satellite per allsats.txt line, and lists the profile after the
''' multi-satellite entry.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainWindowLoadsCardsSatellitesAndProfiles()
        Fresh()
        File.WriteAllText(Folder & "profiles/Astra.ini", "[SatInfo]" & vbCrLf & "SatPos=0192" & vbCrLf)
        WithMain(Sub(f)
                     Assert.True(f.ClientSize.Width >= 714 And f.ClientSize.Height >= 599)
                     Assert.Equal("Stand-in DVB-S2 card", f.cDevices.Text)
                     Assert.Equal(File.ReadAllLines(Folder & "allsats.txt").Length, f.cSatList.Items.Count)
                     Assert.Equal("Hot Bird 13    [13.0E]", f.cSatList.Items(2))
                     Assert.Equal({"<Multi-Satellite Scanning>", "Astra"}, f.cGlobalProfiles.Items.Cast(Of String).ToArray)
                     Assert.Equal("Astra", f.lstProfiles.Items(0).Text)
                 End Sub)
    End Sub

End Class
