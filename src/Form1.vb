Imports System.Collections.ObjectModel
Imports com.jscape.util

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so that handlers in the partial class can attach to it
    ''' with a Handles clause. Assigning a new instance to one of these fields detaches those
    ''' handlers from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    ''' <summary>
    ''' Show the folder dialog only from the UI thread. It needs an STA thread and fails when called
    ''' from a BackgroundWorker's DoWork.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread. A slow handler freezes the form and delays
    ''' the following ticks instead of running them in parallel. The same applies to every
    ''' System.Windows.Forms.Timer in this class.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    ''' <summary>
    ''' The tray icon stays on screen until Visible is set to False or the component is disposed. If
    ''' the process ends without either, a stale icon can remain in the notification area until the
    ''' pointer passes over it.
    ''' </summary>
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KilépésToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents BeállításokToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents autostart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisszaállításAlapállapotbaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FűToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MódosításokMentéseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeállításokToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModifyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ValidateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BiztonságiMásolóIndításaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FájlokToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HozzáadásToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SzinkronizálásToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SzinkronizálásToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MásolásToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FTPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IdőzítésToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SúgóToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents FelülírásMegerősítéseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VS1 As System.Windows.Forms.VScrollBar
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ProcessWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents megjelenit As System.Windows.Forms.Timer
    Friend WithEvents SFTPMentésToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SyncWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents eltuntet As System.Windows.Forms.Timer
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents STARTING As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' The STARTING worker declared above and this timer have separate threading rules. Work in
    ''' this Tick handler runs on the UI thread, and work in STARTING's DoWork does not.
    ''' </summary>
    Friend WithEvents START As System.Windows.Forms.Timer

    Public FadeOpacity As Double
    Private filename As String
    Private CopyCommand As String
    Private WorkTicks As Double
    Private UpdateTicks As Double
    ''' <summary>
    ''' A Double holds whole numbers exactly only up to 9,007,199,254,740,992 (2^53). Byte totals
    ''' below that add up without rounding.
    ''' </summary>
    Private ExtensionCount As Double
    Private startList() As String
    ''' <summary>
    ''' Because these credential fields are Public and have no property wrapper, any code holding a
    ''' reference to this form can read or replace them without validation.
    ''' </summary>
    Public FtpUser As String
    Public FtpPassword As String
    Public FirstToken As String
    Public eredmeny As Integer
    Public form5m As Boolean
    Public ablakmeretx As Double
    Public Message As String
    Public hovamentgyakori As String
    Public ablakmerety As Double
    Private almappa As String
    Public eredmeny1 As Integer
    ''' <summary>
    ''' A ReadOnlyCollection blocks adding and removing through this reference only. Changes made to
    ''' the list it wraps still show through it.
    ''' </summary>
    Private Entries As ReadOnlyCollection(Of String)
    Private osszesFajl As Boolean
    Private CurrentLine As String
    Private ItemOffset As Double
    Public mindigUjabbnal As Boolean
    Public mindigRegebbinel As Boolean
    Private CurrentEntryPart As String
    Public mittoltfel As String
    Private utperc As Integer
    Private ShiftIndex As Double
    Private hiba As Boolean
    Private buffer As String
    ''' <summary>
    ''' If these Double fields are turned into array indexes, CInt rounds half to even. For example,
    ''' 2.5 becomes 2 and 3.5 becomes 4, so a fractional value can land on a neighbouring item.
    ''' </summary>
    Private ItemCursor As Double
    Public IsManual As Boolean
    Private mostigennem As Boolean
    Private ElementIndex As Double
    Private ForrasFajl As String
    Private CelFajl As String
    Private filenum As Double
    Private mindene As Boolean
    Private buffer1 As String
    Private MirrorPath As String
    Private buffer2 As String
    Private ParsedToken As String
    Private masol As String
    Private masol1 As String
    Private masol2 As String
    Private talalte As Boolean
    Private CopyCount As Double
    Private ExtraText As String
    ''' <summary>
    ''' Boolean fields start as False, and Integer and Double fields start as 0, until something
    ''' assigns them. Both schedule flags therefore read as off until a value is loaded.
    ''' </summary>
    Public FrequentSyncEnabled As Boolean
    Public RareSyncEnabled As Boolean
    Public FrequentSchedule As String
    Public FrequentCount As Integer
    Private utora As Integer
    Public idozit As String
    Public perc As Double
    Public Hours As Double
    Public utana As Boolean
    Public lastment As String
    Public hovamentritka As String
    Public feladat As String
    Public program As String
    Public Filter As String
    Private _sourceTimeText As String
    Private _targetTimeText As String
    Private _sourceSeconds As Double
    Private _targetSeconds As Double
    Private _sourceTimePart As String
    Private _targetTimePart As String
    Public lastmentdate As String
    Private YearValue As Double
    Private MonthValue As Double
    Private DayValue As Double
    Private Hour As Double
    Private Pause As Double
    Private YearValueSecond As Double
    Private MonthValueSecond As Double
    Private DayValueSecond As Double
    Public mire As Double
    Public megjelen As Integer
    Public csomagolboo As Boolean
    Private FinishText As String
    Private kiment As String
    Private AddToList As Boolean
    Private timer2enabled As Boolean
    Private IdleTicks As Double
    Private StartUpdateTicks As Double
    Public felhasznalonev As String
    Public fajlkuldment As String
    Private PlkText As String
    Public FrequencyValue As Double
    Public gyakoritimer As Double
    Public HeightValue As Double
    Public WidthValue As Double
    Public merre As Integer
    Public jelez As Integer
    Private ReceivedCount As Double
    Private LetoltottNevek As String
    Private FirstIndex As Integer
    Private ContentBuffer As String
    Private EnteredUserName As String
    ''' <summary>
    ''' Like the FTP credentials above, this is a plain public field that other forms can read or
    ''' overwrite directly.
    ''' </summary>
    Public Password As String
    Private OtherText As String
    Private csekolhate As Boolean
    Private IsMs As Boolean
    Private gorgetettLista As Object

End Class
