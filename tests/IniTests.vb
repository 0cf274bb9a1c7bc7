Imports EasyBlindScan

Public Class IniTests

    ''' <summary>
    ''' One parser instance serves each test; xUnit builds a new IniTests object for every test, so
    ''' this field and the constructor's cleanup are per test.
    ''' </summary>
    Private ReadOnly Ini As New cIniArray
    Private ReadOnly File_ As String = Path.Combine(Path.GetTempPath, "ebs-ini-test.ini")

    Public Sub New()
        ' Each test starts with no file at the temp path. File.Delete does not throw when the file
        ' is absent, so the first run works too.
        File.Delete(File_)
    End Sub

    <Fact>
    Public Sub NamesMatchWithoutCaseAndMissingGivesDefault()
        ' Reading from a file that does not exist yet returns the given default instead of
        ' failing.
        Assert.Equal("none", Ini.IniGet(File_, "MultiSat", "item_0", "none"))
        ' A successful write returns a nonzero value. WriteIntoMissingFolderFails shows that 0
        ' means the write failed.
        Assert.NotEqual(0, Ini.IniWrite(File_, "MultiSat", "item_0", "Astra"))
        Assert.Equal("Astra", Ini.IniGet(File_, "Multisat", "ITEM_0", "none"))
        Ini.IniWrite(File_, "Options", "Loop", "1")
        Ini.IniWrite(File_, "options", "loop", "0")
        ' The second write matched "Options"/"Loop" without regard to case and replaced the value
        ' in place. The first spelling of the section and key is kept, and every line ends in
        ' CRLF.
        Assert.Equal("[MultiSat]" & vbCrLf & "item_0=Astra" & vbCrLf & "[Options]" & vbCrLf & "Loop=0" & vbCrLf, File.ReadAllText(File_))
        Assert.Equal("none", Ini.IniGet(File_, "Options", "Stop", "none"))
    End Sub

    <Fact>
    Public Sub DisabledGoesToUnderscoreSectionAndOrderIsKept()
        Ini.IniWrite(File_, "Scan0", "Pol", "Horizontal")
        ' The trailing True stores the entry under the section name with "_" appended. The plain
        ' "Scan1" section then stays missing, so a read of it gives the default.
        Ini.IniWrite(File_, "Scan1", "Pol", "Vertical", True)
        ' A key added to an existing section goes inside that section, before the later [Scan1_]
        ' block. It is not appended at the end of the file.
        Ini.IniWrite(File_, "Scan0", "Start", "10700")
        Ini.IniWrite(File_, "Scan2", "Pol", "Left")
        Assert.Equal({"Scan0", "Scan1_", "Scan2"}, Ini.IniGetSections(File_))
        Assert.Equal("Vertical", Ini.IniGet(File_, "Scan1_", "Pol", ""))
        Assert.Equal("", Ini.IniGet(File_, "Scan1", "Pol", ""))
        Assert.StartsWith("[Scan0]" & vbCrLf & "Pol=Horizontal" & vbCrLf & "Start=10700" & vbCrLf & "[Scan1_]", File.ReadAllText(File_))
    End Sub

    <Fact>
    Public Sub DeleteSectionKeepsTheOthers()
        Ini.IniWrite(File_, "A", "k", "1")
        Ini.IniWrite(File_, "B", "k", "2")
        Ini.IniWrite(File_, "C", "k", "3")
        ' Deletion matches "b" to [B] without regard to case, and the other sections keep their
        ' order.
        Ini.IniDeleteSection(File_, "b")
        Assert.Equal({"A", "C"}, Ini.IniGetSections(File_))
        Assert.Equal("3", Ini.IniGet(File_, "C", "k", ""))
        ' A missing file gives an empty section list, not an exception.
        Assert.Empty(Ini.IniGetSections(File_ & ".missing"))
    End Sub

    <Fact>
    Public Sub WriteIntoMissingFolderFails()
        Assert.Equal(0, Ini.IniWrite(Path.Combine(Path.GetTempPath, "no-such-folder-ebs", "x.ini"), "A", "k", "1"))
    End Sub

End Class
