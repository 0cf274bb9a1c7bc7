Imports System.IO

''' <summary>
''' INI file engine in managed code. Section and key names match without regard to case, as the
''' Windows profile functions do. Files are written with CRLF line ends and keep the order of the
''' sections and keys already there.
''' </summary>
Public Class cIniArray

    ''' <summary>
    ''' Returns the stored text, or sDefault when the file, the section or the key is missing.
    ''' </summary>
    Public Function IniGet(ByVal sFileName As String, ByVal sSection As String, ByVal sKeyName As String, Optional ByVal sDefault As String = "") As String
        Dim Lines As List(Of String) = LeerLineas(sFileName)
        Dim iKey As Integer = BuscarClave(Lines, BuscarSeccion(Lines, sSection), sKeyName)
        If iKey < 0 Then Return sDefault
        Return Lines(iKey).Substring(Lines(iKey).IndexOf("=") + 1).Trim
    End Function

    ''' <summary>
    ''' Writes the key and returns 1, or 0 when the file cannot be written. With bDisabled the key
    ''' goes into the section named sSection &amp; "_".
    ''' </summary>
    Public Function IniWrite(ByVal sFileName As String, ByVal sSection As String, ByVal sKeyName As String, ByVal sValue As String, Optional ByVal bDisabled As Boolean = False) As Integer
        Try
            If bDisabled Then sSection &= "_"
            Dim Lines As List(Of String) = LeerLineas(sFileName)
            Dim iSection As Integer = BuscarSeccion(Lines, sSection)
            If iSection < 0 Then
                Lines.Add("[" & sSection & "]")
                iSection = Lines.Count - 1
            End If
            Dim iKey As Integer = BuscarClave(Lines, iSection, sKeyName)
            If iKey >= 0 Then
                Lines(iKey) = Lines(iKey).Substring(0, Lines(iKey).IndexOf("=")).Trim & "=" & sValue
            Else
                Lines.Insert(FinSeccion(Lines, iSection), sKeyName & "=" & sValue)
            End If
            GuardarLineas(sFileName, Lines)
            Return 1
        Catch ex As Exception
            Debug.WriteLine("IniWrite: " & ex.Message)
            Return 0
        End Try
    End Function

    Public Function IniGetSections(ByVal sFileName As String) As String()
        Dim Sections As New List(Of String)
        For Each sLine As String In LeerLineas(sFileName)
            If EsSeccion(sLine) Then Sections.Add(NombreSeccion(sLine))
        Next
        Return Sections.ToArray
    End Function

    Public Sub IniDeleteSection(ByVal sFileName As String, ByVal sSection As String)
        Dim Lines As List(Of String) = LeerLineas(sFileName)
        Dim iSection As Integer = BuscarSeccion(Lines, sSection)
        If iSection < 0 Then Exit Sub
        Lines.RemoveRange(iSection, FinSeccion(Lines, iSection) - iSection)
        GuardarLineas(sFileName, Lines)
    End Sub

    Private Function LeerLineas(ByVal sFileName As String) As List(Of String)
        Dim Lines As New List(Of String)
        If File.Exists(sFileName) Then
            For Each sLine As String In File.ReadAllText(sFileName).Replace(vbCr, "").Split(CChar(vbLf))
                Lines.Add(sLine)
            Next
            If Lines(Lines.Count - 1) = String.Empty Then Lines.RemoveAt(Lines.Count - 1)
        End If
        Return Lines
    End Function

    Private Sub GuardarLineas(ByVal sFileName As String, ByVal Lines As List(Of String))
        File.WriteAllText(sFileName, String.Join(vbCrLf, Lines.ToArray) & vbCrLf)
    End Sub

    Private Function EsSeccion(ByVal sLine As String) As Boolean
        Return sLine.Trim.StartsWith("[") And sLine.Trim.EndsWith("]")
    End Function

    Private Function NombreSeccion(ByVal sLine As String) As String
        Return sLine.Trim.Substring(1, sLine.Trim.Length - 2).Trim
    End Function

    ''' <summary>
    ''' The index of the section's header line, or -1.
    ''' </summary>
    Private Function BuscarSeccion(ByVal Lines As List(Of String), ByVal sSection As String) As Integer
        For i As Integer = 0 To Lines.Count - 1
            If EsSeccion(Lines(i)) AndAlso String.Equals(NombreSeccion(Lines(i)), sSection, StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' The index of the key's line inside the section that starts at iSection, or -1.
    ''' </summary>
    Private Function BuscarClave(ByVal Lines As List(Of String), ByVal iSection As Integer, ByVal sKeyName As String) As Integer
        If iSection < 0 Then Return -1
        For i As Integer = iSection + 1 To FinSeccion(Lines, iSection) - 1
            Dim iEqual As Integer = Lines(i).IndexOf("=")
            If iEqual > 0 AndAlso Not Lines(i).TrimStart.StartsWith(";") AndAlso String.Equals(Lines(i).Substring(0, iEqual).Trim, sKeyName, StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' The index just past the last key of the section, before any blank lines that end it.
    ''' </summary>
    Private Function FinSeccion(ByVal Lines As List(Of String), ByVal iSection As Integer) As Integer
        Dim iEnd As Integer = iSection + 1
        Do While iEnd < Lines.Count AndAlso Not EsSeccion(Lines(iEnd))
            iEnd += 1
        Loop
        Do While iEnd > iSection + 1 AndAlso Lines(iEnd - 1).Trim = String.Empty
            iEnd -= 1
        Loop
        Return iEnd
    End Function

End Class
