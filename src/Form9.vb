' Declares the designer-managed half of a Windows Forms window: its controls, menu items, two
' background workers, a timer and a folder dialog, plus private arrays and scalar fields that hold
' the form's working state. The constructor builds the controls by calling InitializeComponent,
' and Dispose releases the components container before the base form cleans up. Controls declared
' WithEvents can have handlers bound by Handles clauses in the other part of the class. Work on
' SyncWorker or SecondWorker runs off the UI thread, while PollTimer ticks on it, so state read by
' both sides crosses threads.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach through Handles clauses; if one of these fields is
    ''' reassigned, VB detaches those handlers from the old control and attaches them to the new
    ''' one.
    ''' </summary>
    Friend WithEvents P2 As System.Windows.Forms.PictureBox
    Friend WithEvents P1 As System.Windows.Forms.PictureBox
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents VScrollBar2 As System.Windows.Forms.VScrollBar
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents SzinkronizálásToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÖsszehasonlításToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SzinkronizálásToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BalOldalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TallózásToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TörlésToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JobbOldalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TallózásToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TörlésToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeállításokToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BalNyílToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EgyenlőToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JobbNyílToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KijelöltFájlokTörléseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BezárásToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KijelöltToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JobbraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÜresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BalraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MegfordítToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MjMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MbMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents modpan As System.Windows.Forms.Panel
    Friend WithEvents modositva As System.Windows.Forms.Label
    Friend WithEvents BeállításokToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MódosításDátumánakMegjelenítéseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SssMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RrrrMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MmmmMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents folyamat As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    ''' <summary>
    ''' DoWork runs on a thread-pool thread, so it must not touch controls directly. ProgressChanged
    ''' and RunWorkerCompleted are raised through the synchronization context of the thread that
    ''' called RunWorkerAsync, which is the UI thread when the form starts the worker.
    ''' </summary>
    Friend WithEvents SyncWorker As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread through the message loop, so Tick
    ''' handlers may use controls but freeze the window for as long as they run.
    ''' </summary>
    Friend WithEvents PollTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' The same threading rules as SyncWorker apply here.
    ''' </summary>
    Friend WithEvents SecondWorker As System.ComponentModel.BackgroundWorker

    Private _elementIndex As Double
    Private _remainingText As String
    Private _extraTokens As Double
    ''' <summary>
    ''' VB array bounds are upper indices, so this holds 10001 strings, indices 0 to 10000, all
    ''' Nothing until assigned.
    ''' </summary>
    Private vege(10000) As String
    Private kiment As String
    Private _extensionCount As String
    Private _currentToken As String
    ''' <summary>
    ''' Entries is 4 by 100002 strings (upper bounds 3 and 100001), all Nothing at start; an index
    ''' past either bound throws IndexOutOfRangeException.
    ''' </summary>
    Private Entries(3, 100001) As String
    Private mindene As Boolean
    Private Items As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
    Private _currentIndex As Integer
    Private balMaradek As String
    Private balMappa As String
    Private jobbMaradek As String
    Private jobbMappa As String
    Private talalte As Boolean
    Private _stateText As String
    Private _stateText1 As String
    Private _sourceSide1 As String
    Private _sourceSide2 As String
    Private _seconds1 As Double
    Private _seconds2 As Double
    Private _newerSide As String
    Private val As Double
    Private hollenyom As Double
    Private holfelenged As Double
    ''' <summary>
    ''' Each selection array holds 100001 flags, indices 0 to 100000, all False at start;
    ''' SelectedLeft and SelectedRight have the same size.
    ''' </summary>
    Private SelectedLeft(100000) As Boolean
    Private SelectedRight(100000) As Boolean
    Private lenyom As Boolean
    ''' <summary>
    ''' Rows is 4 by 100001, one slot shorter in its second dimension than Entries, so index 100001
    ''' is valid in Entries but throws here.
    ''' </summary>
    Private Rows(3, 100000) As String
    ''' <summary>
    ''' Eleven slots, indices 0 to 10.
    ''' </summary>
    Private Status(10) As String
    Private li2selit As String
    Private li1selit As String
    ''' <summary>
    ''' The main window, taken on the UI thread in StartSync. osszhas runs on SyncWorker's thread,
    ''' where Form1 alone would name a new, hidden Form1 of that thread.
    ''' </summary>
    Private foablak As Form1

    ''' <summary>
    ''' Field initializers have already run by this point. Controls exist only after
    ''' InitializeComponent, so any setup code that uses them must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components can be Nothing. When disposing is False, the call comes from
            ' finalization, where other managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base form dispose its controls and window handle even if disposing
            ' the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
