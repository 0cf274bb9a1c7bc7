' Runs the main form's startup and shutdown. On load it logs version and environment details,
' refreshes the device and satellite lists, sets default selections and folder paths, loads the
' configuration, makes sure the profiles folder exists and lists the profiles, timing the whole
' sequence. On close it saves the configuration and the multi-satellite profiles, optionally saves
' the current global profile, and then ends the process. ElementosEnabled locks or unlocks the
' profile and menu controls together, and PlaySound maps a numeric code to a system sound.
Imports EasyBlindScan.func
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Diagnostics
Partial Public Class fMain
    Inherits System.Windows.Forms.Form

#Region "General|Startup"

    ''' <summary>
    ''' The profile combo and both menus always follow the flag, but the four profile buttons change
    ''' only when the selected profile index is not 0. With index 0 selected, calling this with
    ''' False leaves those buttons as they were.
    ''' </summary>
    Private Sub ElementosEnabled(ByVal Enabled As Boolean)
        Me.cGlobalProfiles.Enabled = Enabled
        If cGlobalProfiles.SelectedIndex <> 0 Then
            btnSaveProf.Enabled = Enabled
            btnRemoveProf.Enabled = Enabled
            btnRenameProfile.Enabled = Enabled
            btnNewProfile.Enabled = Enabled
        End If

        OptionsToolStripMenuItem.Enabled = Enabled
        FileToolStripMenuItem.Enabled = Enabled
    End Sub

    ''' <summary>
    ''' Saving happens in FormClosed, after the form has already committed to closing, so nothing
    ''' here can cancel the shutdown.
    ''' </summary>
    Private Sub fMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SaveConfig()
        SaveProfilesMultiSat()
        If chkSaveGlobalProfBefore.Checked Then
            ' Si sale sin guardar lo que haya en el profile lo guarda
            SaveGlobalProfile(cGlobalProfiles.Text, False)
        End If
        End
    End Sub

    Private Sub fMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    ''' <summary>
    ''' Only code 0 gives the Asterisk sound. Every other value, for example 5 through Case Else,
    ''' plays Hand.
    ''' </summary>
    Public Sub PlaySound(ByVal SoundID As Long)

        Select Case SoundID
            Case 0
                My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Asterisk)
            Case -1
                My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Hand)
            Case -2
                My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Hand)
            Case -3
                My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Hand)
            Case -4
                My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Hand)
            Case Else
                My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Hand)
        End Select

    End Sub

    Private Sub fMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The stopwatch started here supplies the total load time logged at the end.
            temporizador = System.Diagnostics.Stopwatch.StartNew
            SendReport("-> EBS Started." & vbNewLine, True)
            Me.Text = My.Application.Info.ProductName & " " & My.Application.Info.Version.ToString()
            SendReport(Application.ProductName & " " & My.Application.Info.Version.ToString & " [" & My.Application.Info.Copyright & "]", False)
            SendReport(".NET Framework Environment: " & System.Environment.Version.ToString, False)
            Dim FileVersionInfo As FileVersionInfo

            ' Each version lookup has its own Try. If a file is missing or its version data cannot
            ' be read or formatted, only a fixed fallback line is logged and loading continues.
            Try

                FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(Application.StartupPath & "\BLScan.exe")
                SendReport(FileVersionInfo.ProductName & " " & FileVersionInfo.ProductVersion.ToString & " [" & FileVersionInfo.LegalCopyright.ToString & "]", False)

            Catch ex As Exception

                SendReport("BLScan for EBS. Error getting version info", False)

            End Try

            Try

                FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(Application.StartupPath & "\Streamreader.dll")
                SendReport(FileVersionInfo.ProductName & " " & FileVersionInfo.ProductVersion & " [" & FileVersionInfo.LegalCopyright & "]", False)

            Catch ex As Exception

                SendReport("StreamReader for EBS. Error getting version info", False)

            End Try

            SendReport("OS: " & GetOSVersion(), False)

            ' Actualiza la lista de dispositivos USB conectados
            GetDeviceList(False)

            ' Actualiza el listado de satelites
            GetSatList()

            ' These indexes assume each combo already holds enough items, and cIniFormat and
            ' cInfoFormat need at least two. An out-of-range index throws and jumps to the outer
            ' Catch, which skips the rest of the load.
            cPol.SelectedIndex = 0
            cIniFormat.SelectedIndex = 1
            cInfoFormat.SelectedIndex = 1
            cSatList.SelectedIndex = 0
            cLat.SelectedIndex = 0
            cLong.SelectedIndex = 0

            ' Fijamos las rutas importantes del programa
            RutaProfiles = Application.StartupPath & "\profiles\"
            RutaRanges = Application.StartupPath & "\ranges\"
            RutaSoftware = Application.StartupPath & "\"
            RutaConfig = Application.StartupPath & "\EBS.ini"
            RutaTransponders = Application.StartupPath & "\transponders\"
            RutaReports = Application.StartupPath & "\reports\"

            ' Cargamos la configuracion
            LoadConfig()

            ' Only the profiles folder is created at startup. The other folders are just assigned
            ' as paths.
            If Not Directory.Exists(RutaProfiles) Then
                Directory.CreateDirectory(RutaProfiles)
            End If

            ' Actualizamos el listado de perfiles disponibles en la interfaz
            GetProfiles(False)

            lblstatus_2.Text = "Ready!"
            SendReport("Load done.", False)
            SendReport("Elapsed: " & temporizador.Elapsed.ToString, False)
        Catch ex As Exception

            ' Any failure in the steps above is logged here with its description, and the
            ' remaining steps, including the Ready status, are skipped.
            SendReport("Load() " & Err.Description, False)

        End Try

    End Sub
#End Region

End Class
