Imports System.Threading.Timer
Imports System.Threading


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fMain
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Holds the main form's controls, declared WithEvents so their events can be handled through
    ''' Handles clauses, plus class-level state for scans, profiles, reports and timing.
    ''' </summary>
    Friend WithEvents DonationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents btnNewProfile As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents box4 As System.Windows.Forms.GroupBox
    Friend WithEvents nDiseqc11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nDiseqc10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkTone As System.Windows.Forms.CheckBox
    Friend WithEvents chkDiseqc11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDiseqc10 As System.Windows.Forms.CheckBox
    Friend WithEvents nToneBurst As System.Windows.Forms.NumericUpDown
    Friend WithEvents box5 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents nStartWait As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents boxUSALS As System.Windows.Forms.GroupBox
    Friend WithEvents cCityList As System.Windows.Forms.ComboBox
    Friend WithEvents cCountryList As System.Windows.Forms.ComboBox
    Friend WithEvents cLat As System.Windows.Forms.ComboBox
    Friend WithEvents cLong As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents nLong As System.Windows.Forms.NumericUpDown
    Friend WithEvents nLat As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents nWait As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents nD12Pos As System.Windows.Forms.NumericUpDown
    Friend WithEvents rDISEQC12pos As System.Windows.Forms.RadioButton
    Friend WithEvents rSG2100 As System.Windows.Forms.RadioButton
    Friend WithEvents rSTABUSALS As System.Windows.Forms.RadioButton
    Friend WithEvents rDisabled As System.Windows.Forms.RadioButton
    Friend WithEvents box3 As System.Windows.Forms.GroupBox
    Friend WithEvents chk22khz As System.Windows.Forms.CheckBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents btnLNB As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents nLOF1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nLOFSW As System.Windows.Forms.NumericUpDown
    Friend WithEvents nLOF2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label

    ''' <summary>
    ''' Fields declared with Dim at class level are Private to the form, and String fields such as
    ''' this start as Nothing until assigned.
    ''' </summary>
    Dim sData As String
    Dim Icnt As Long
    Dim Tiempo As String, sTime As String, ReportExitCode As String
    Dim ShowStatusInfo As Boolean
    Dim TempTab As TabPage
    ''' <summary>
    ''' Integer fields start at 0, so these two indexes read as 0 before any code sets them.
    ''' </summary>
    Dim iLastItemScanned As Integer
    Dim iScanItem As Integer
    ''' <summary>
    ''' Boolean fields start as False, so this flag is unset until code assigns True.
    ''' </summary>
    Dim bStopMltScan As Boolean
    ''' <summary>
    ''' CopyPattern, temporizador and dUmbral are Public, so code outside this class can read and
    ''' change them directly.
    ''' </summary>
    Public CopyPattern As String
    ''' <summary>
    ''' ReportFiles has no initializer and stays Nothing until a list is assigned, unlike
    ''' GlobalProfiles, which receives its ArrayList when the form instance is constructed.
    ''' </summary>
    Dim ReportFiles As ArrayList
    Dim GlobalProfiles As New ArrayList
    ''' <summary>
    ''' An IntPtr field starts as IntPtr.Zero until a handle is stored in it.
    ''' </summary>
    Dim BLScanHandle As IntPtr
    ''' <summary>
    ''' Stays Nothing until a Stopwatch instance is assigned, so members such as Elapsed cannot be
    ''' read before that.
    ''' </summary>
    Public temporizador As Stopwatch
    Dim ETA As String
    ''' <summary>
    ''' A Decimal field defaults to 0 until it is set.
    ''' </summary>
    Public dUmbral As Decimal
    Dim LastProfileItem As Integer
    ''' <summary>
    ''' Like the other Boolean fields, this starts as False.
    ''' </summary>
    Dim LostFocusForSave As Boolean

End Class
