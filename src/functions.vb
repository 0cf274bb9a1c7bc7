' Shared application state and general helpers live here, alongside accessors for app settings and
' resources and declarations for a native stream-reading library. Most helpers wrap a file,
' registry or process call in Try/Catch. On failure they log details through DebugLog and return a
' value such as "?", False or a default, so callers must check results rather than catch
' exceptions. The registry readers and writers share one per-user key built from the application
' title, with an optional subkey passed ByRef that is cleared after each call. Native tuner calls
' address a device by its numeric ID, and SmartDeviceInfo mirrors the device record the library
' exchanges.
Imports System.Text
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.FileIO

''' <summary>
''' Module-level fields are shared by every form and routine in the program, so a value set in one
''' place is seen everywhere until it is overwritten.
''' </summary>
Module func

#Region "Variables"

    Public DebugAll As Boolean = False
    ''' <summary>
    ''' Created once when the module loads and reused for the program's lifetime.
    ''' </summary>
    Public INI As New cIniArray
    Public HTMLCode As String
    ''' <summary>
    ''' Only declared here; it stays Nothing until some caller creates a Stopwatch for it.
    ''' </summary>
    Public cronoDbg As Stopwatch
    Dim CronoElapsed As Long
    Public bCrono As Boolean
    ''' <summary>
    ''' A Short, so the count cannot exceed 32767 without overflowing.
    ''' </summary>
    Public ItemsSeleccionados As Short = 0

    Public DOSOutput As String
    Public BLArguments As String
    Public LastProfile As String
    Public ResultName As String
    Public LNBMode As String

    ''' <summary>
    ''' Holds one "ID|From|To" string per setRutas call. Entries are only ever appended, so repeated
    ''' calls with the same ID leave duplicates.
    ''' </summary>
    Public RutasArray As New ArrayList
    Public exePath As String
    Public exeArgum As String
    Public exeON As String

    Public ExitCode As Integer = 0

    Public TranspondersCount As Integer = 0
    Public iGetReportItemCount As Integer = 0

    Public InstDetect As New ArrayList
    Public UpdRes As String = "compr"
    Public sOperaPrefsMods As String = String.Empty
    Public SatList As New ArrayList
    Public CityListLat As New ArrayList
    Public CitylistLong As New ArrayList


    Public TPNewClr As Color
    Public TPOldClr As Color
    Public TPBackColor As Color
    Public LastSatID As Integer

    Public HTMLCodeReports As String


#End Region


#Region "Ajustes Iniciales"

#Region "Setear ruta de archivos"
    ''' <summary>
    ''' Each route starts as an empty string until it is assigned.
    ''' </summary>
    Public RutaProfiles As String = String.Empty
    Public RutaRanges As String = String.Empty
    Public RutaSoftware As String = String.Empty
    Public RutaConfig As String = String.Empty
    Public RutaTransponders As String = String.Empty
    Public RutaReports As String = String.Empty



#End Region

#End Region


    ''' <summary>
    ''' Doubled backslashes are collapsed once, so "C:\\Data\\x" becomes "C:\Data\x". Each call then
    ''' logs both paths and appends one record.
    ''' </summary>
    Sub setRutas(ByVal ElementID As Integer, ByVal Desde As String, ByVal Hasta As String)
        Desde = Desde.Replace("\\", "\")
        Hasta = Hasta.Replace("\\", "\")
        DebugLog("setRutas", "From: " & Desde & vbCrLf & "To: " & Hasta)
        ' Readers of RutasArray must split this record on "|" and take ID, source and destination
        ' in that order.
        RutasArray.Add(ElementID & "|" & Desde & "|" & Hasta)
    End Sub


#Region "Funciones-Generales"


    ''' <summary>
    ''' Generate MD5 Hash from a text string
    ''' </summary>
    Public Function GenerateHash(ByVal SourceText As String) As String
        ' UnicodeEncoding hashes the UTF-16 little-endian bytes, so the result differs from
        ' hashing the same text as ASCII or UTF-8.
        Dim Ue As New UnicodeEncoding
        Dim ByteSourceText As Byte() = Ue.GetBytes(SourceText)
        Dim Md5 As New System.Security.Cryptography.MD5CryptoServiceProvider
        Dim ByteHash As Byte() = Md5.ComputeHash(ByteSourceText)
        ' The 16-byte digest is Base64-encoded into a 24-character string ending in "==".
        Return Convert.ToBase64String(ByteHash)
    End Function


    ''' <summary>
    ''' Gives exactly the same output as GenerateHash for the same input: UTF-16 bytes, then MD5,
    ''' then Base64.
    ''' </summary>
    Public Function GenerateMD5(ByVal sCadena As String) As String
        Dim ue As UnicodeEncoding
        ue = New UnicodeEncoding()
        Dim byteHash() As Byte
        Dim md5 As System.Security.Cryptography.MD5CryptoServiceProvider
        md5 = New System.Security.Cryptography.MD5CryptoServiceProvider()
        byteHash = md5.ComputeHash(ue.GetBytes(sCadena))
        Return Convert.ToBase64String(byteHash)
    End Function

    ''' <summary>
    ''' Hashes "pass|crestID" as ASCII and returns 32 uppercase hex digits, unlike the Base64
    ''' helpers above. ASCIIEncoding turns non-ASCII characters into "?", so inputs that differ only
    ''' in such characters hash the same.
    ''' </summary>
    Public Function MD5Hash(ByVal pass As String, ByVal crestID As String) As String
        Dim text As String = pass + "|" + crestID

        Dim ByteSourceText As Byte() = New System.Text.ASCIIEncoding().GetBytes(text)

        Dim ByteHash As Byte() = _
        New System.Security.Cryptography.MD5CryptoServiceProvider().ComputeHash(ByteSourceText)

        Dim Output As New StringBuilder()

        For Each b As Byte In ByteHash
            ' "x2" gives two lowercase hex digits per byte, e.g. 10 becomes "0a", which ToUpper
            ' turns into "0A". The final ToUpper on the whole string therefore changes nothing.
            Output.Append(b.ToString("x2").ToUpper())
        Next

        Return Output.ToString().ToUpper()

    End Function

    ''' <summary>
    ''' Walks the groups in the current process token. It returns True at the first group whose SID
    ''' is the local Administrator account or the built-in Administrators group, and False
    ''' otherwise.
    ''' </summary>
    Public Function IsRunningAsLocalAdmin() As Boolean
        Dim identity As System.Security.Principal.WindowsIdentity = System.Security.Principal.WindowsIdentity.GetCurrent
        For Each reference As System.Security.Principal.IdentityReference In identity.Groups
            ' Only references that can become a SecurityIdentifier are translated and compared.
            If reference.IsValidTargetType(GetType(System.Security.Principal.SecurityIdentifier)) Then
                Dim sid As System.Security.Principal.SecurityIdentifier = TryCast(reference.Translate(GetType(System.Security.Principal.SecurityIdentifier)), System.Security.Principal.SecurityIdentifier)
                If sid.IsWellKnown(System.Security.Principal.WellKnownSidType.AccountAdministratorSid) OrElse sid.IsWellKnown(System.Security.Principal.WellKnownSidType.BuiltinAdministratorsSid) Then
                    DebugLog("RunningAsLocalAdmin", "True")
                    Return True
                End If
            End If
        Next reference
        DebugLog("RunningAsLocalAdmin", "False")
        Return False
    End Function

    ''' <summary>
    ''' Debug.WriteLine only runs in builds with the DEBUG symbol, so these messages vanish from
    ''' release builds. Each entry is the title, a colon, a line break, the text and a blank line.
    ''' </summary>
    Public Sub DebugLog(ByVal sTitle As String, ByVal sText As String)
        System.Diagnostics.Debug.WriteLine(sTitle & ":" & vbCrLf & sText & vbCrLf)
    End Sub

    ''' <summary>
    ''' Picks the largest unit the value reaches and formats it with two decimals: 1536 gives "1.50
    ''' KB", 3221225472 gives "3.00 GB" and 500 gives "500 Bytes". Format uses the current culture's
    ''' decimal separator.
    ''' </summary>
    Public Function SetBytes(ByVal Bytes As Long) As String
        ' Any runtime error during conversion jumps to L0 and yields "0 Bytes".
        On Error GoTo L0
        Const lKB As Long = 1024
        Const lMB As Long = 1048576
        Const lGB As Long = 1073741824
        Dim res As String = "NULL Bytes"

        If Bytes >= lGB Then
            Return Format(Bytes / lKB / lKB / lKB, "#0.00") & " GB"

        ElseIf Bytes >= lMB Then
            Return Format(Bytes / lKB / lKB, "#0.00") & " MB"

        ElseIf Bytes >= lKB Then
            Return Format(Bytes / lKB, "#0.00") & " KB"

        ElseIf Bytes < lKB Then
            Return Fix(Bytes) & " Bytes"
        End If

        Return res
L0:
        Return "0 Bytes"
    End Function


    ''' <summary>
    ''' Splits the path on backslashes. With RutaCompleta it drops the last segment and keeps the
    ''' trailing separator, so "C:\a\b\f.txt" gives "C:\a\b\". Otherwise BackCount counts back from
    ''' the end: 0 gives "f.txt" and 1 gives "b". A BackCount past the start raises an index error
    ''' that is caught and returns "?".
    ''' </summary>
    Public Function UltimaCarpeta(ByVal Ruta As String, Optional ByVal BackCount As Short = 0, Optional ByVal RutaCompleta As Boolean = False) As String
        Try
            Dim strArr() As String = Split(Ruta, "\")
            If RutaCompleta = True Then
                Dim Last As String = strArr(UBound(strArr))
                Return Left(Ruta, Ruta.Length - Last.Length)
            Else
                Return strArr(UBound(strArr) - BackCount)
            End If
        Catch ex As Exception
            DebugLog("UltimaCarpeta", ex.ToString & ex.StackTrace)
            Return "?"
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the path from segment BackCount onward, putting a backslash before each segment:
    ''' "C:\a\b\c" with 2 gives "\b\c". A BackCount of 0 returns an empty string. So does one beyond
    ''' the last segment, because the loop never runs.
    ''' </summary>
    Public Function UltimaCarpetaEx(ByVal Ruta As String, Optional ByVal BackCount As Long = 0) As String
        Try
            If BackCount = 0 Then Return String.Empty
            If InStr(Ruta, "\") >= 1 Then
                Dim strArr() As String = Split(Ruta, "\")
                Dim newRuta As String = String.Empty
                For i As Integer = CInt(BackCount) To UBound(strArr)
                    newRuta = newRuta & "\" & strArr(i)
                Next
                Return newRuta
            Else
                ' With no backslash the text is split on "}" and the part after the last brace is
                ' returned, e.g. "x}y" gives "y". Text without a brace comes back whole.
                Dim strArr() As String = Split(Ruta, "}")
                Return strArr(UBound(strArr))
            End If
        Catch ex As Exception
            DebugLog("UltimaCarpetaEx", ex.ToString & ex.StackTrace)
            Return "\"
        End Try
    End Function

    ''' <summary>
    ''' Overwrites an existing destination; any failure returns False without logging.
    ''' </summary>
    Public Function Mover(ByVal De As String, ByVal Hasta As String) As Boolean
        Try
            My.Computer.FileSystem.MoveFile(De, Hasta, True)
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A source ending in "*" is treated as a name filter: "C:\in\log*" copies every file in
    ''' "C:\in\" whose name contains "log" anywhere, not only at the start. Hasta then loses its
    ''' last segment and serves as the target folder, and files keep their names. Other sources are
    ''' copied file to file, overwriting the target.
    ''' </summary>
    Public Function Copiar(ByVal De As String, ByVal Hasta As String) As Boolean
        Try
            If Right(De, 1) = "*" Then
                Dim FileList() As String = System.IO.Directory.GetFiles(UltimaCarpeta(De, 0, True))
                For Each S As String In FileList
                    Dim fi As New FileInfo(S)

                    Dim NomFich As String = Replace(UltimaCarpeta(De, 0, False), "*", "")
                    If InStr(fi.Name, NomFich) >= 1 Then
                        My.Computer.FileSystem.CopyFile(fi.FullName, UltimaCarpeta(Hasta, 0, True) & "\" & fi.Name, True)
                    End If
                Next
                Return True
            Else
                My.Computer.FileSystem.CopyFile(De, Hasta, True)
                Return True
            End If
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sums file lengths in the folder and, through recursion, in every subfolder. The recursive
    ''' call uses the default, so all levels below the first are always included. An access error is
    ''' logged and stops the summing, and the partial total found so far is returned.
    ''' </summary>
    Public Function TamañoCarpeta(ByVal DirPath As String, _
    Optional ByVal IncludeSubFolders As Boolean = True) As Long
        ' The function name doubles as the running total.
        TamañoCarpeta = 0
        Dim ThisDir As System.IO.DirectoryInfo
        ThisDir = New System.IO.DirectoryInfo(DirPath)
        Dim ThisFile As System.IO.FileInfo
        Dim ThisSubDir As System.IO.DirectoryInfo
        Try
            For Each ThisFile In ThisDir.GetFiles()
                TamañoCarpeta += ThisFile.Length
            Next
            If IncludeSubFolders Then
                For Each ThisSubDir In ThisDir.GetDirectories()
                    TamañoCarpeta += TamañoCarpeta(ThisSubDir.FullName)
                Next
            End If
        Catch ex As Exception
            DebugLog("TamañoCarpeta", ex.ToString & ex.StackTrace)
        End Try
    End Function

    Public Function CopiarCarpeta(ByVal De As String, ByVal Hasta As String) As Boolean
        Try
            ' Overwrite True merges into an existing destination, replacing files that have the
            ' same name.
            My.Computer.FileSystem.CopyDirectory(De, Hasta, True)
            Return True
        Catch ex As Exception
            DebugLog("CopiarCarpeta", ex.ToString & ex.StackTrace)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Ruta has no declared type, so it is passed as Object. Missing parent folders are created as
    ''' well.
    ''' </summary>
    Public Function CrearCarpeta(ByVal Ruta) As Boolean
        Try
            My.Computer.FileSystem.CreateDirectory(Ruta)
            Return True
        Catch ex As Exception
            DebugLog("CrearCarpeta", ex.ToString & ex.StackTrace)
            Return False
        End Try
    End Function

    Public Function BorrarCarpeta(ByVal Ruta As String) As Boolean
        Try
            ' The recursive delete removes all contents. A missing folder raises an error and
            ' returns False.
            IO.Directory.Delete(Ruta, True)
            Return True
        Catch ex As Exception
            DebugLog("BorrarCarpeta", ex.ToString & ex.StackTrace)
            Return False
        End Try
    End Function

    Public Function BorrarArchivo(ByVal Ruta As String) As Boolean
        Try
            ' File.Delete does not fail on a missing file, so True is also returned when nothing
            ' existed.
            IO.File.Delete(Ruta)
            Return True
        Catch ex As Exception
            DebugLog("BorrarArchivo", ex.ToString & ex.StackTrace)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A trailing backslash selects deletion of the folder and its whole contents, e.g. "C:\x\".
    ''' Anything else, e.g. "C:\x.dll", is deleted as a file. Failures return False without logging.
    ''' </summary>
    Public Function BorrarEngine(ByVal Ruta As String) As Boolean
        If Ruta.Substring(Ruta.ToString.Length - 1, 1) = "\" Then
            Try
                IO.Directory.Delete(Ruta, True)
                Return True
            Catch ex As Exception
                Return False
            End Try
        Else
            Try
                IO.File.Delete(Ruta)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End If
    End Function

    ''' <summary>
    ''' Compares each process name with ProcName minus ".exe", and the match is exact and
    ''' case-sensitive. The loop continues after a match, so with cerrar every matching process is
    ''' killed, not just the first. Returns False when none matched.
    ''' </summary>
    Public Function EXEisRunning(ByVal ProcName As String, Optional ByVal cerrar As Boolean = False) As Boolean
        Dim arrProcess As Process() = Process.GetProcesses
        For Each p As Process In arrProcess
            If Not p Is Nothing Then
                If p.ProcessName = Replace(ProcName, ".exe", "") Then
                    If cerrar Then
                        p.Kill()
                    End If
                    EXEisRunning = True
                End If
            End If
        Next
        Return EXEisRunning
    End Function

    Public Function IsValidEmail(ByVal emailAddress As String) As Boolean
        Dim pattern As String = "^[a-zA-Z][\w\.-]*[a-zA-Z0-9]@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$"
        Dim emailAddressMatch As Match = Regex.Match(emailAddress, pattern)
        If emailAddressMatch.Success Then
            IsValidEmail = True
        Else
            IsValidEmail = False
        End If
    End Function

    ''' <summary>
    ''' Returns the text between the first leftChart and the last rightChart: "key[value]x" with "["
    ''' and "]" gives "value". The +1 skips only one character, so a multi-character left delimiter
    ''' leaves its tail in the result. A missing delimiter raises an exception to the caller.
    ''' </summary>
    Function GetStrPart(ByVal Str As String, ByVal leftChart As String, ByVal rightChart As String) As String
        Str = Str.Substring(Str.IndexOf(leftChart) + 1, Str.LastIndexOf(rightChart) - Str.IndexOf(leftChart) - 1)
        Return Str
    End Function

#End Region


#Region "Guardar"

    ''' <summary>
    ''' Writes a string value under the current user's key for this application title, creating the
    ''' key if needed. SubCarpeta is ByRef: it gets a leading backslash for the path and is set to
    ''' "" afterwards. This happens on success and failure alike, so the caller's variable is
    ''' cleared.
    ''' </summary>
    Public Function GuardarREG(ByVal Titulo As String, ByVal Parametro As String, Optional ByRef SubCarpeta As String = "") As Boolean
        Try
            Dim Raiz As Microsoft.Win32.RegistryKey
            Raiz = Microsoft.Win32.Registry.CurrentUser
            If SubCarpeta <> String.Empty Then
                SubCarpeta = "\" & SubCarpeta
            End If
            Using miClave As Microsoft.Win32.RegistryKey = Raiz.CreateSubKey("Software\Obvitro-Software\" & My.Application.Info.Title & SubCarpeta)
                miClave.SetValue(Titulo, Parametro)
                SubCarpeta = ""
                DebugLog("GuardarREG", "Titulo: " & Titulo & vbCrLf & "Parametro: " & Parametro & vbCrLf & "Subkey:" & miClave.ToString)
                Return True
            End Using
        Catch
            SubCarpeta = ""
            DebugLog("GuardarREG", Err.Description)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Turns arbitrary text into a file-name-safe string: spaces become underscores, colons become
    ''' dots and slashes become hyphens. Every character outside letters, digits and "_-.," is then
    ''' dropped, so "Scan 12:30/B!" becomes "Scan_12.30-B".
    ''' </summary>
    Public Function LimpiarCadena(ByVal Micadena As String) As String
        Dim permitidos As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789_-.,"
        Micadena = Replace(Micadena, " ", "_")
        Micadena = Replace(Micadena, ":", ".")
        Micadena = Replace(Micadena, "/", "-")
        Return FilterString(Micadena, permitidos)
    End Function

    Private Function FilterString(ByRef text As String, ByRef ValidChars As String) As String

        ' Returns text, with all chars that are not in ValidChars removed
        Dim EndStr As String = "", i As Integer
        For i = 1 To Len(text)
            ' InStr returns the position or 0, and a nonzero position counts as True, so only
            ' characters found in ValidChars are kept. The comparison is binary by default, so
            ' case matters.
            If InStr(ValidChars, Mid(text, i, 1)) Then
                EndStr = EndStr & Mid(text, i, 1)
            End If
        Next i
        FilterString = EndStr

    End Function


#End Region


#Region "Leer"

    ''' <summary>
    ''' Reads a value from the same key GuardarREG writes. A missing key leaves miClave Nothing, the
    ''' next call throws, and DefaultResult is returned ("1" unless the caller passes another).
    ''' SubCarpeta is cleared afterwards, just as in GuardarREG.
    ''' </summary>
    Public Function LeerREG(ByVal Titulo As String, Optional ByRef DefaultResult As String = "1", Optional ByRef SubCarpeta As String = "") As String
        Try
            Dim Valor As String = ""
            If SubCarpeta <> String.Empty Then
                SubCarpeta = "\" & SubCarpeta
            End If
            Dim miClave As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Obvitro-Software\" & My.Application.Info.Title & SubCarpeta, True)
            Dim myReadValue As Microsoft.Win32.RegistryKey
            myReadValue = miClave.GetValue("Software\Obvitro-Software\" & My.Application.Info.Title & SubCarpeta)
            ' GetValue returns DefaultResult when the value name is absent, so a key that exists
            ' without that value also yields the default.
            Valor = miClave.GetValue(Titulo, DefaultResult)
            miClave.Close()
            SubCarpeta = ""
            Return Valor
        Catch
            SubCarpeta = ""
            DebugLog("UltimaCarpeta", Err.Description)
            Return DefaultResult
        End Try
    End Function

    ''' <summary>
    ''' Works like LeerREG, but Lugar is any subkey path under the current user, with no application
    ''' prefix and no subfolder handling.
    ''' </summary>
    Public Function LeerREGEx(ByVal Lugar As String, ByVal Titulo As String, Optional ByRef DefaultResult As String = "1") As String
        Try
            Dim Valor As String = ""
            Dim miClave As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(Lugar, True)
            Dim myReadValue As Microsoft.Win32.RegistryKey
            myReadValue = miClave.GetValue(Lugar)
            Valor = miClave.GetValue(Titulo, DefaultResult)
            miClave.Close()
            Return Valor
        Catch
            DebugLog("LeerREGEx", Err.Description)
            Return DefaultResult
        End Try
    End Function

#End Region

    ''' <summary>
    ''' A minor version not listed under major 5 or 6 leaves "Unknown".
    ''' </summary>
    Function GetOSVersion() As String
        ' Reads the platform first, then the major and minor version numbers, and maps known pairs
        ' to a name. For example, Win32NT 6.1 gives "Windows 7", while major 10 falls to Case
        ' Else.
        Dim OSver As String = "Unknown"
        Select Case Environment.OSVersion.Platform
            Case PlatformID.Win32S
                OSver = "Win 3.1"
            Case PlatformID.Win32Windows 'Win 9X, Win ME
                Select Case Environment.OSVersion.Version.Minor
                    Case 0 : OSver = "Windows 95"
                    Case 10 : OSver = "Windows 98"
                    Case 90 : OSver = "Winndows ME"
                    Case Else : OSver = "Unknown"
                End Select
            Case PlatformID.Win32NT 'Win NT, 2000, XP, 2003, Vista, Win7
                Select Case Environment.OSVersion.Version.Major
                    Case 3 'a winnt 3.51
                        OSver = "Windows NT 3.51"
                    Case 4 'a winnt 4.0
                        OSver = "Windows NT 4.0"
                    Case 5 'h2000, xp, 2003
                        Select Case Environment.OSVersion.Version.Minor
                            Case 0 : OSver = "Windows 2000"
                            Case 1 : OSver = "Windows XP"
                            Case 2 : OSver = "Windows 2003"
                        End Select
                    Case 6
                        Select Case Environment.OSVersion.Version.Minor
                            Case 0 : OSver = "Windows Vista"
                            Case 1 : OSver = "Windows 7"
                            Case 2 : OSver = "Windows 8**"
                        End Select
                    Case Else
                        OSver = "Unknown"
                End Select
            Case PlatformID.WinCE
                OSver = "Win CE"
        End Select
        Return OSver
    End Function

End Module

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                ' The manager is created on first access and cached, so later reads return the
                ' same one.
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    ' Looks up resources named by the root namespace plus ".Resources" in the
                    ' assembly that holds this module.
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("EasyBlindScan.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property
    End Module
End Namespace

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' A single shared instance wrapped by Synchronized, so settings access from several
        ''' threads goes through one lock.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            ' Saves only when the application is configured to save settings on exit.
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        ''' <summary>
        ''' The first read hooks AutoSaveSettings to application shutdown. Checking addedHandler
        ''' both before and inside the lock adds the handler only once, even if threads race.
        ''' </summary>
        Public Shared ReadOnly Property [Default]() As MySettings
            Get

#If _MyType = "WindowsForms" Then
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.EasyBlindScan.My.MySettings
            Get
                ' Every My.Settings access goes through Default, so the first use also arranges
                ' saving on exit.
                Return Global.EasyBlindScan.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace

''' <summary>
''' Declares entry points of a native stream-reading library, plus the structure and enum it uses
''' and a helper that names a device type. Device calls take a numeric device ID. SetRemoteCallback
''' registers a managed delegate, which the library calls with a key string and the pointer given at
''' registration.
''' </summary>
Module StreamReaderCrazy

#Region "StreamReader"

#Region "Declaraciones"

    ''' <summary>
    ''' Matches the library path written in every Declare below, so moving the DLL means changing
    ''' all of them.
    ''' </summary>
    Public Const sDLL As String = "\StreamReader.dll"

#End Region

#Region "AP Callback Function"

    ''' <summary>
    ''' Managed code must keep the delegate referenced for as long as the library may call it,
    ''' because the garbage collector does not track the native copy.
    ''' </summary>
    Public Declare Sub SetRemoteCallback Lib "\StreamReader.dll" (ByVal ulDeviceID As Integer, ByVal CallbackFunction As MyCallBack, ByVal pObj As IntPtr)

    Public Declare Sub ShowSettings Lib "\StreamReader.dll" (ByVal ulDeviceID As Integer)

    Public Declare Function GetSignalQuality Lib "\StreamReader.dll" (ByVal ulDeviceID As Integer) As Long

    Public Declare Function GetSignalStrength Lib "\StreamReader.dll" (ByVal ulDeviceID As Integer) As Long

    Delegate Sub MyCallBack(ByVal Key As String, ByVal pObj As IntPtr)

    ''' <summary>
    ''' A second overload with the same name: it takes only the device ID and returns an Integer.
    ''' </summary>
    Public Declare Function SetRemoteCallback Lib "\StreamReader.dll" (ByVal ulDeviceID As Integer) As Integer

#End Region

#Region "Enums"

    ''' <summary>
    ''' Members take the values 0 to 3 in order, which GetDVBType relies on.
    ''' </summary>
    Enum DeviceType
        DEV_SATELLITE
        DEV_TERRESTRIAL
        DEV_CABLE
        DEV_ATSC
    End Enum

#End Region

#Region "Estructuras"

    ''' <summary>
    ''' Sequential ANSI layout keeps the fields in the order the native record expects. Each
    ''' ByValTStr string is an inline buffer of fixed size that includes the terminating null, so
    ''' longer text is truncated when marshalled.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)> _
       Structure SmartDeviceInfo

        'basic device information
        <MarshalAs(UnmanagedType.ByValTStr, sizeconst:=128)> _
        Dim Name As String 'name of device
        <MarshalAs(UnmanagedType.ByValTStr, sizeconst:=128)> _
        Dim Revision As String 'software/driver revision
        <MarshalAs(UnmanagedType.ByValTStr, sizeconst:=128)> _
        Dim Tuner As String 'tuner name or @npos for a motorized device 

        'hardware information
        <MarshalAs(UnmanagedType.ByValTStr, sizeconst:=32)> _
        Dim DllName As String 'DLL serving the device
        Dim hInst As Integer 'handle to the dll module

        'chipset capabilities
        Dim bHasQuality As Boolean 'returns true if GetSignalQuality callback is available
        Dim bHasLevel As Boolean 'returns true if GetSignalStrength callback is available
        Dim bHasFullTS As Boolean 'returns true if full TS is supported

        'geometry
        Dim Type As DeviceType 'DeviceType:unknown,[satellite,terrestrial,cable]
        Dim DeviceID As Integer 'capture filter device as number eg. 0-15 ,as displayed in graphedit
        Dim DeviceNr As Short
        Dim VersionNr As Short
        Dim iDiseqc As Byte

    End Structure

#End Region

#Region "Declaraciones"

    Public Declare Function GetSignal Lib "\StreamReader.dll" () As Long
    ''' <summary>
    ''' TypeID is a Single compared with the enum values: 0 gives "DVB-S" and 2 gives "DVB-C".
    ''' Values such as 1.5 or 7 match nothing and give "UNKNOWN DEV.".
    ''' </summary>
    Public Function GetDVBType(ByVal TypeID As Single) As String
        Dim Res As String = "UNKNOWN DEV."
        Select Case TypeID
            Case DeviceType.DEV_SATELLITE
                Return "DVB-S"
            Case DeviceType.DEV_TERRESTRIAL
                Return "DVB-T"
            Case DeviceType.DEV_CABLE
                Return "DVB-C"
            Case DeviceType.DEV_ATSC
                Return "ATSC"
            Case Else
                Return Res
        End Select
    End Function
    ''' <summary>
    ''' One device record shared by the whole program, starting with default field values.
    ''' </summary>
    Public info As New SmartDeviceInfo

#End Region

#End Region

#Region "Declarations"

    ''' <summary>
    ''' Boolean results from these entry points are read as 4-byte Win32 BOOL values.
    ''' </summary>
    Public Declare Function StartDVBEx Lib "\StreamReader.dll" (ByVal ulDeviceID As Integer) As Boolean
    Public Declare Function StopDVB Lib "\StreamReader.dll" () As Boolean
    Public Declare Function CheckForDVB Lib "\StreamReader.dll" () As Boolean
#End Region

End Module
