Imports System.Threading.Timer
Imports System.Threading


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fMain
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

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
    ''' Class-level Dim is Private, so only the fields marked Public below are visible outside this
    ''' form.
    ''' </summary>
    Dim sData As String
    Dim Icnt As Long
    ''' <summary>
    ''' All three start as Nothing. In Visual Basic, = treats Nothing as equal to "", so an unset
    ''' value and an empty string compare the same.
    ''' </summary>
    Dim Tiempo As String, sTime As String, ReportExitCode As String
    Dim ShowStatusInfo As Boolean
    ''' <summary>
    ''' Holds only a reference to a TabPage and is Nothing until assigned.
    ''' </summary>
    Dim TempTab As TabPage
    ''' <summary>
    ''' Starts at 0, the same as the first index of a list.
    ''' </summary>
    Dim iLastItemScanned As Integer
    ''' <summary>
    ''' Starts at 0.
    ''' </summary>
    Dim iScanItem As Integer
    ''' <summary>
    ''' Starts False.
    ''' </summary>
    Dim bStopMltScan As Boolean
    ''' <summary>
    ''' Public, so code outside this form can read and overwrite it. It stays Nothing until
    ''' assigned.
    ''' </summary>
    Public CopyPattern As String
    ''' <summary>
    ''' ArrayList is untyped, so each item read back needs a cast to its real type. The field is
    ''' Nothing until a list is created.
    ''' </summary>
    Dim ReportFiles As ArrayList
    ''' <summary>
    ''' Untyped items, like ReportFiles; the list is created here, so GetProfiles can clear and
    ''' fill it.
    ''' </summary>
    Dim GlobalProfiles As New ArrayList
    ''' <summary>
    ''' Starts as IntPtr.Zero until a value is stored.
    ''' </summary>
    Dim BLScanHandle As IntPtr
    ''' <summary>
    ''' Public and Nothing until a Stopwatch is created and assigned. Reading it before that throws
    ''' a NullReferenceException.
    ''' </summary>
    Public temporizador As Stopwatch
    Dim ETA As String
    ''' <summary>
    ''' Public and starts at 0 until set.
    ''' </summary>
    Public dUmbral As Decimal
    ''' <summary>
    ''' Starts at 0, which is also the index of the first item in a list.
    ''' </summary>
    Dim LastProfileItem As Integer
    ''' <summary>
    ''' Starts False.
    ''' </summary>
    Dim LostFocusForSave As Boolean

End Class
