Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents NewerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OlderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FelülírásMegerősítéseToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HcuMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HcrMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OlvassElToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NévjegyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents C1 As System.Windows.Forms.CheckBox
    Friend WithEvents C5 As System.Windows.Forms.CheckBox
    Friend WithEvents C4 As System.Windows.Forms.CheckBox
    Friend WithEvents C3 As System.Windows.Forms.CheckBox
    Friend WithEvents C2 As System.Windows.Forms.CheckBox
    Friend WithEvents ScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents D1 As System.Windows.Forms.LinkLabel
    Friend WithEvents C10 As System.Windows.Forms.CheckBox
    Friend WithEvents C9 As System.Windows.Forms.CheckBox
    Friend WithEvents C8 As System.Windows.Forms.CheckBox
    Friend WithEvents C7 As System.Windows.Forms.CheckBox
    Friend WithEvents C6 As System.Windows.Forms.CheckBox
    Friend WithEvents C14 As System.Windows.Forms.CheckBox
    Friend WithEvents C13 As System.Windows.Forms.CheckBox
    Friend WithEvents C12 As System.Windows.Forms.CheckBox
    Friend WithEvents C11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents D14 As System.Windows.Forms.LinkLabel
    Friend WithEvents D13 As System.Windows.Forms.LinkLabel
    Friend WithEvents D12 As System.Windows.Forms.LinkLabel
    Friend WithEvents D11 As System.Windows.Forms.LinkLabel
    Friend WithEvents D10 As System.Windows.Forms.LinkLabel
    Friend WithEvents D9 As System.Windows.Forms.LinkLabel
    Friend WithEvents D8 As System.Windows.Forms.LinkLabel
    Friend WithEvents D7 As System.Windows.Forms.LinkLabel
    Friend WithEvents D6 As System.Windows.Forms.LinkLabel
    Friend WithEvents D5 As System.Windows.Forms.LinkLabel
    Friend WithEvents D4 As System.Windows.Forms.LinkLabel
    Friend WithEvents D3 As System.Windows.Forms.LinkLabel
    Friend WithEvents D2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents F10 As System.Windows.Forms.CheckBox
    Friend WithEvents F9 As System.Windows.Forms.CheckBox
    Friend WithEvents F8 As System.Windows.Forms.CheckBox
    Friend WithEvents F7 As System.Windows.Forms.CheckBox
    Friend WithEvents F6 As System.Windows.Forms.CheckBox
    Friend WithEvents F5 As System.Windows.Forms.CheckBox
    Friend WithEvents F4 As System.Windows.Forms.CheckBox
    Friend WithEvents F3 As System.Windows.Forms.CheckBox
    Friend WithEvents F2 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FájlokToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HozzáadásToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgramHozzáadásaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SzűrőHozzáadásaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.FeladatÁtnevezéseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgramMentésÁtnevezéseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MódosításokMentéseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisszaállításAlapállapotbaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.KilépésToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SzinkronizálásToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SzinkronizálásToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MásolásToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FTPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SFTPMentésToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IdőzítésToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.BecsomagolásToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.KicsomagolásToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.showftp = New System.Windows.Forms.ToolStripMenuItem()
        Me.KapottFájlokKereséseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.BiztonságiMásolóIndításaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeállításokToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.autostart = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FelülírásMegerősítéseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewerMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OlderMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BecsomagolásToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZipMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SevenZipMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GzipMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Bzip2MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.AubejMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÚjFelhasználóToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BejelentkezésMásFelhasználóvalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Jelmod = New System.Windows.Forms.ToolStripMenuItem()
        Me.FELTOR = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.letoltkapottfile = New System.Windows.Forms.ToolStripMenuItem()
        Me.FájlLetöltésToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MindigJelezzeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CsakAkkorJelezzeHaAutomatikusanTöltiLeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SohaNeJelezzeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutomatikusFájlLetöltéseEseténToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÍrjaFelülACélhelyenLévőtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeÍrjaFelülACélhelyenLévőtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutomatikusanLetöltendőFájlokListájaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SúgóToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OlvassElToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FrissítésekKereséseAzInternetenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.NévjegyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FűToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.KicsomagolásToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.BeállításokToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FelülírásMegerősítéseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HcuMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HcrMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.JelszóMódosításaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModifyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ValidateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.KilépésToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CheckBoxOne = New System.Windows.Forms.CheckBox()
        Me.FtLinkOne = New System.Windows.Forms.LinkLabel()
        Me.SzLinkOne = New System.Windows.Forms.LinkLabel()
        Me.F2 = New System.Windows.Forms.CheckBox()
        Me.FtLinkTwo = New System.Windows.Forms.LinkLabel()
        Me.SzLinkTwo = New System.Windows.Forms.LinkLabel()
        Me.F3 = New System.Windows.Forms.CheckBox()
        Me.FtLinkThree = New System.Windows.Forms.LinkLabel()
        Me.SzLinkThree = New System.Windows.Forms.LinkLabel()
        Me.F4 = New System.Windows.Forms.CheckBox()
        Me.FtLinkFour = New System.Windows.Forms.LinkLabel()
        Me.SzLinkFour = New System.Windows.Forms.LinkLabel()
        Me.F5 = New System.Windows.Forms.CheckBox()
        Me.FtLinkFive = New System.Windows.Forms.LinkLabel()
        Me.SzLinkFive = New System.Windows.Forms.LinkLabel()
        Me.F6 = New System.Windows.Forms.CheckBox()
        Me.FtLinkSix = New System.Windows.Forms.LinkLabel()
        Me.SzLinkSix = New System.Windows.Forms.LinkLabel()
        Me.F7 = New System.Windows.Forms.CheckBox()
        Me.FtLinkSeven = New System.Windows.Forms.LinkLabel()
        Me.SzLinkSeven = New System.Windows.Forms.LinkLabel()
        Me.F8 = New System.Windows.Forms.CheckBox()
        Me.FtLinkEight = New System.Windows.Forms.LinkLabel()
        Me.SzLinkEight = New System.Windows.Forms.LinkLabel()
        Me.F9 = New System.Windows.Forms.CheckBox()
        Me.FtLinkNine = New System.Windows.Forms.LinkLabel()
        Me.SzLinkNine = New System.Windows.Forms.LinkLabel()
        Me.F10 = New System.Windows.Forms.CheckBox()
        Me.FtLinkTen = New System.Windows.Forms.LinkLabel()
        Me.SzLinkTen = New System.Windows.Forms.LinkLabel()
        Me.CheckBoxEleven = New System.Windows.Forms.CheckBox()
        Me.FtLinkEleven = New System.Windows.Forms.LinkLabel()
        Me.SzLinkEleven = New System.Windows.Forms.LinkLabel()
        Me.FirstScrollBar = New System.Windows.Forms.VScrollBar()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.OptionCheckBox1 = New System.Windows.Forms.CheckBox()
        Me.FdLinkOne = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.OptionCheckBox2 = New System.Windows.Forms.CheckBox()
        Me.FdLinkTwo = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.OptionCheckBox3 = New System.Windows.Forms.CheckBox()
        Me.FdLinkThree = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.OptionCheckBox4 = New System.Windows.Forms.CheckBox()
        Me.FdLinkFour = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.OptionCheckBox5 = New System.Windows.Forms.CheckBox()
        Me.FdLinkFive = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.OptionCheckBox6 = New System.Windows.Forms.CheckBox()
        Me.FdLinkSix = New System.Windows.Forms.LinkLabel()
        Me.ELinkSix = New System.Windows.Forms.LinkLabel()
        Me.OptionCheckBox7 = New System.Windows.Forms.CheckBox()
        Me.FdLinkSeven = New System.Windows.Forms.LinkLabel()
        Me.ELinkSeven = New System.Windows.Forms.LinkLabel()
        Me.OptionCheckBox8 = New System.Windows.Forms.CheckBox()
        Me.FdLinkEight = New System.Windows.Forms.LinkLabel()
        Me.ELinkEight = New System.Windows.Forms.LinkLabel()
        Me.OptionCheckBox9 = New System.Windows.Forms.CheckBox()
        Me.FdLinkNine = New System.Windows.Forms.LinkLabel()
        Me.ELinkNine = New System.Windows.Forms.LinkLabel()
        Me.Option10CheckBox = New System.Windows.Forms.CheckBox()
        Me.FdLinkTen = New System.Windows.Forms.LinkLabel()
        Me.ELinkTen = New System.Windows.Forms.LinkLabel()
        Me.Option11CheckBox = New System.Windows.Forms.CheckBox()
        Me.FileLinkLabel11 = New System.Windows.Forms.LinkLabel()
        Me.ELinkEleven = New System.Windows.Forms.LinkLabel()
        Me.ScrollBarThree = New System.Windows.Forms.VScrollBar()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.C1 = New System.Windows.Forms.CheckBox()
        Me.D1 = New System.Windows.Forms.LinkLabel()
        Me.C2 = New System.Windows.Forms.CheckBox()
        Me.D2 = New System.Windows.Forms.LinkLabel()
        Me.C3 = New System.Windows.Forms.CheckBox()
        Me.D3 = New System.Windows.Forms.LinkLabel()
        Me.C4 = New System.Windows.Forms.CheckBox()
        Me.D4 = New System.Windows.Forms.LinkLabel()
        Me.C5 = New System.Windows.Forms.CheckBox()
        Me.D5 = New System.Windows.Forms.LinkLabel()
        Me.C6 = New System.Windows.Forms.CheckBox()
        Me.D6 = New System.Windows.Forms.LinkLabel()
        Me.C7 = New System.Windows.Forms.CheckBox()
        Me.D7 = New System.Windows.Forms.LinkLabel()
        Me.C8 = New System.Windows.Forms.CheckBox()
        Me.D8 = New System.Windows.Forms.LinkLabel()
        Me.C9 = New System.Windows.Forms.CheckBox()
        Me.D9 = New System.Windows.Forms.LinkLabel()
        Me.C10 = New System.Windows.Forms.CheckBox()
        Me.D10 = New System.Windows.Forms.LinkLabel()
        Me.C11 = New System.Windows.Forms.CheckBox()
        Me.D11 = New System.Windows.Forms.LinkLabel()
        Me.C12 = New System.Windows.Forms.CheckBox()
        Me.D12 = New System.Windows.Forms.LinkLabel()
        Me.C13 = New System.Windows.Forms.CheckBox()
        Me.D13 = New System.Windows.Forms.LinkLabel()
        Me.C14 = New System.Windows.Forms.CheckBox()
        Me.D14 = New System.Windows.Forms.LinkLabel()
        Me.VS1 = New System.Windows.Forms.VScrollBar()
        Me.ScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.folyamat = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.megjelenit = New System.Windows.Forms.Timer(Me.components)
        Me.eltuntet = New System.Windows.Forms.Timer(Me.components)
        Me.START = New System.Windows.Forms.Timer(Me.components)
        Me.ProgressTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.LFEL = New System.Windows.Forms.Timer(Me.components)
        Me.Mp5Timer = New System.Windows.Forms.Timer(Me.components)
        Me.ProcessWorker = New System.ComponentModel.BackgroundWorker()
        Me.SyncWorker = New System.ComponentModel.BackgroundWorker()
        Me.STARTING = New System.ComponentModel.BackgroundWorker()
        Me.NewerWorker = New System.ComponentModel.BackgroundWorker()
        Me.OlderWorker = New System.ComponentModel.BackgroundWorker()
        Me.CombinedWorker = New System.ComponentModel.BackgroundWorker()
        Me.DefaultWorker = New System.ComponentModel.BackgroundWorker()
        Me.Worker5 = New System.ComponentModel.BackgroundWorker()
        Me.UpdateWorker = New System.ComponentModel.BackgroundWorker()
        Me.Worker7 = New System.ComponentModel.BackgroundWorker()
        Me.BWale = New System.ComponentModel.BackgroundWorker()
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FájlokToolStripMenuItem, Me.SzinkronizálásToolStripMenuItem, Me.BeállításokToolStripMenuItem, Me.SúgóToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(880, 24)
        Me.MenuStrip1.TabIndex = 9
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FájlokToolStripMenuItem
        '
        Me.FájlokToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HozzáadásToolStripMenuItem, Me.ProgramHozzáadásaToolStripMenuItem, Me.SzűrőHozzáadásaToolStripMenuItem, Me.ToolStripSeparator1, Me.FeladatÁtnevezéseToolStripMenuItem, Me.ProgramMentésÁtnevezéseToolStripMenuItem, Me.ToolStripSeparator2, Me.MódosításokMentéseToolStripMenuItem, Me.VisszaállításAlapállapotbaToolStripMenuItem, Me.ToolStripSeparator3, Me.KilépésToolStripMenuItem1})
        Me.FájlokToolStripMenuItem.Name = "FájlokToolStripMenuItem"
        Me.FájlokToolStripMenuItem.Size = New System.Drawing.Size(54, 20)
        Me.FájlokToolStripMenuItem.Text = "Fájlok"
        '
        'HozzáadásToolStripMenuItem
        '
        Me.HozzáadásToolStripMenuItem.Name = "HozzáadásToolStripMenuItem"
        Me.HozzáadásToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.HozzáadásToolStripMenuItem.Text = "Hozzáadás"
        '
        'ProgramHozzáadásaToolStripMenuItem
        '
        Me.ProgramHozzáadásaToolStripMenuItem.Name = "ProgramHozzáadásaToolStripMenuItem"
        Me.ProgramHozzáadásaToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.ProgramHozzáadásaToolStripMenuItem.Text = "Program hozzáadása"
        '
        'SzűrőHozzáadásaToolStripMenuItem
        '
        Me.SzűrőHozzáadásaToolStripMenuItem.Name = "SzűrőHozzáadásaToolStripMenuItem"
        Me.SzűrőHozzáadásaToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.SzűrőHozzáadásaToolStripMenuItem.Text = "Szűrő hozzáadása"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(250, 6)
        '
        'FeladatÁtnevezéseToolStripMenuItem
        '
        Me.FeladatÁtnevezéseToolStripMenuItem.Name = "FeladatÁtnevezéseToolStripMenuItem"
        Me.FeladatÁtnevezéseToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.FeladatÁtnevezéseToolStripMenuItem.Text = "Feladat átnevezése"
        '
        'ProgramMentésÁtnevezéseToolStripMenuItem
        '
        Me.ProgramMentésÁtnevezéseToolStripMenuItem.Name = "ProgramMentésÁtnevezéseToolStripMenuItem"
        Me.ProgramMentésÁtnevezéseToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.ProgramMentésÁtnevezéseToolStripMenuItem.Text = "Programmentés átnevezése"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(250, 6)
        '
        'MódosításokMentéseToolStripMenuItem
        '
        Me.MódosításokMentéseToolStripMenuItem.Name = "MódosításokMentéseToolStripMenuItem"
        Me.MódosításokMentéseToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.MódosításokMentéseToolStripMenuItem.Text = "Módosítások mentése"
        '
        'VisszaállításAlapállapotbaToolStripMenuItem
        '
        Me.VisszaállításAlapállapotbaToolStripMenuItem.Name = "VisszaállításAlapállapotbaToolStripMenuItem"
        Me.VisszaállításAlapállapotbaToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.VisszaállításAlapállapotbaToolStripMenuItem.Text = "Visszaállítás alapállapotba"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(250, 6)
        '
        'KilépésToolStripMenuItem1
        '
        Me.KilépésToolStripMenuItem1.Name = "KilépésToolStripMenuItem1"
        Me.KilépésToolStripMenuItem1.Size = New System.Drawing.Size(290, 22)
        Me.KilépésToolStripMenuItem1.Text = "Kilépés"
        '
        'SzinkronizálásToolStripMenuItem
        '
        Me.SzinkronizálásToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SzinkronizálásToolStripMenuItem1, Me.MásolásToolStripMenuItem, Me.FTPToolStripMenuItem, Me.SFTPMentésToolStripMenuItem, Me.IdőzítésToolStripMenuItem, Me.ToolStripSeparator4, Me.BecsomagolásToolStripMenuItem1, Me.KicsomagolásToolStripMenuItem, Me.ToolStripSeparator5, Me.showftp, Me.KapottFájlokKereséseToolStripMenuItem, Me.ToolStripSeparator6, Me.BiztonságiMásolóIndításaToolStripMenuItem})
        Me.SzinkronizálásToolStripMenuItem.Name = "SzinkronizálásToolStripMenuItem"
        Me.SzinkronizálásToolStripMenuItem.Size = New System.Drawing.Size(110, 20)
        Me.SzinkronizálásToolStripMenuItem.Text = "Szinkronizálás"
        '
        'SzinkronizálásToolStripMenuItem1
        '
        Me.SzinkronizálásToolStripMenuItem1.Name = "SzinkronizálásToolStripMenuItem1"
        Me.SzinkronizálásToolStripMenuItem1.Size = New System.Drawing.Size(290, 22)
        Me.SzinkronizálásToolStripMenuItem1.Text = "Szinkronizálás"
        '
        'MásolásToolStripMenuItem
        '
        Me.MásolásToolStripMenuItem.Name = "MásolásToolStripMenuItem"
        Me.MásolásToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.MásolásToolStripMenuItem.Text = "Másolás"
        '
        'FTPToolStripMenuItem
        '
        Me.FTPToolStripMenuItem.Name = "FTPToolStripMenuItem"
        Me.FTPToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.FTPToolStripMenuItem.Text = "FTP mentés"
        '
        'SFTPMentésToolStripMenuItem
        '
        Me.SFTPMentésToolStripMenuItem.Name = "SFTPMentésToolStripMenuItem"
        Me.SFTPMentésToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.SFTPMentésToolStripMenuItem.Text = "SFTP mentés"
        '
        'IdőzítésToolStripMenuItem
        '
        Me.IdőzítésToolStripMenuItem.Name = "IdőzítésToolStripMenuItem"
        Me.IdőzítésToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.IdőzítésToolStripMenuItem.Text = "Időzítés"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(250, 6)
        '
        'BecsomagolásToolStripMenuItem1
        '
        Me.BecsomagolásToolStripMenuItem1.Name = "BecsomagolásToolStripMenuItem1"
        Me.BecsomagolásToolStripMenuItem1.Size = New System.Drawing.Size(290, 22)
        Me.BecsomagolásToolStripMenuItem1.Text = "Becsomagolás"
        '
        'KicsomagolásToolStripMenuItem
        '
        Me.KicsomagolásToolStripMenuItem.Name = "KicsomagolásToolStripMenuItem"
        Me.KicsomagolásToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.KicsomagolásToolStripMenuItem.Text = "Kicsomagolás"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(250, 6)
        '
        'showftp
        '
        Me.showftp.Name = "showftp"
        Me.showftp.Size = New System.Drawing.Size(290, 22)
        Me.showftp.Text = "FTP hely megjelenítése"
        '
        'KapottFájlokKereséseToolStripMenuItem
        '
        Me.KapottFájlokKereséseToolStripMenuItem.Name = "KapottFájlokKereséseToolStripMenuItem"
        Me.KapottFájlokKereséseToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.KapottFájlokKereséseToolStripMenuItem.Text = "Kapott fájlok keresése"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(250, 6)
        '
        'BiztonságiMásolóIndításaToolStripMenuItem
        '
        Me.BiztonságiMásolóIndításaToolStripMenuItem.Name = "BiztonságiMásolóIndításaToolStripMenuItem"
        Me.BiztonságiMásolóIndításaToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.BiztonságiMásolóIndításaToolStripMenuItem.Text = "Biztonsági másoló indítása"
        '
        'BeállításokToolStripMenuItem
        '
        Me.BeállításokToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.autostart, Me.DeleteToolStripMenuItem, Me.FelülírásMegerősítéseToolStripMenuItem, Me.BecsomagolásToolStripMenuItem, Me.ToolStripSeparator7, Me.AubejMenuItem, Me.ÚjFelhasználóToolStripMenuItem, Me.BejelentkezésMásFelhasználóvalToolStripMenuItem, Me.Jelmod, Me.FELTOR, Me.ToolStripSeparator8, Me.letoltkapottfile})
        Me.BeállításokToolStripMenuItem.Name = "BeállításokToolStripMenuItem"
        Me.BeállításokToolStripMenuItem.Size = New System.Drawing.Size(89, 20)
        Me.BeállításokToolStripMenuItem.Text = "Beállítások"
        '
        'autostart
        '
        Me.autostart.Name = "autostart"
        Me.autostart.Size = New System.Drawing.Size(290, 22)
        Me.autostart.Text = "Automatikus indítás"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Checked = True
        Me.DeleteToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.DeleteToolStripMenuItem.Text = "Eltüntetés bezáráskor"
        '
        'FelülírásMegerősítéseToolStripMenuItem
        '
        Me.FelülírásMegerősítéseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewerMenuItem, Me.OlderMenuItem})
        Me.FelülírásMegerősítéseToolStripMenuItem.Name = "FelülírásMegerősítéseToolStripMenuItem"
        Me.FelülírásMegerősítéseToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.FelülírásMegerősítéseToolStripMenuItem.Text = "Felülírás megerősítése"
        '
        'NewerMenuItem
        '
        Me.NewerMenuItem.Checked = True
        Me.NewerMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.NewerMenuItem.Name = "NewerMenuItem"
        Me.NewerMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.NewerMenuItem.Text = "Ha a célhelyen újabb a fájl"
        '
        'OlderMenuItem
        '
        Me.OlderMenuItem.Checked = True
        Me.OlderMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OlderMenuItem.Name = "OlderMenuItem"
        Me.OlderMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.OlderMenuItem.Text = "Ha a célhelyen régebbi a fájl"
        '
        'BecsomagolásToolStripMenuItem
        '
        Me.BecsomagolásToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZipMenuItem, Me.SevenZipMenuItem, Me.GzipMenuItem, Me.Bzip2MenuItem, Me.TarMenuItem})
        Me.BecsomagolásToolStripMenuItem.Name = "BecsomagolásToolStripMenuItem"
        Me.BecsomagolásToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.BecsomagolásToolStripMenuItem.Text = "Becsomagolás"
        '
        'ZipMenuItem
        '
        Me.ZipMenuItem.Checked = True
        Me.ZipMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ZipMenuItem.Name = "ZipMenuItem"
        Me.ZipMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.ZipMenuItem.Text = "Zip"
        '
        'SevenZipMenuItem
        '
        Me.SevenZipMenuItem.Name = "SevenZipMenuItem"
        Me.SevenZipMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.SevenZipMenuItem.Text = "7z"
        '
        'GzipMenuItem
        '
        Me.GzipMenuItem.Name = "GzipMenuItem"
        Me.GzipMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.GzipMenuItem.Text = "Gzip"
        '
        'Bzip2MenuItem
        '
        Me.Bzip2MenuItem.Name = "Bzip2MenuItem"
        Me.Bzip2MenuItem.Size = New System.Drawing.Size(290, 22)
        Me.Bzip2MenuItem.Text = "Bzip2"
        '
        'TarMenuItem
        '
        Me.TarMenuItem.Name = "TarMenuItem"
        Me.TarMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.TarMenuItem.Text = "Tar"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(250, 6)
        '
        'AubejMenuItem
        '
        Me.AubejMenuItem.Name = "AubejMenuItem"
        Me.AubejMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.AubejMenuItem.Text = "Automatikus bejelentkezés"
        '
        'ÚjFelhasználóToolStripMenuItem
        '
        Me.ÚjFelhasználóToolStripMenuItem.Name = "ÚjFelhasználóToolStripMenuItem"
        Me.ÚjFelhasználóToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.ÚjFelhasználóToolStripMenuItem.Text = "Új felhasználó"
        '
        'BejelentkezésMásFelhasználóvalToolStripMenuItem
        '
        Me.BejelentkezésMásFelhasználóvalToolStripMenuItem.Name = "BejelentkezésMásFelhasználóvalToolStripMenuItem"
        Me.BejelentkezésMásFelhasználóvalToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.BejelentkezésMásFelhasználóvalToolStripMenuItem.Text = "Bejelentkezés más felhasználóval"
        '
        'Jelmod
        '
        Me.Jelmod.Name = "Jelmod"
        Me.Jelmod.Size = New System.Drawing.Size(290, 22)
        Me.Jelmod.Text = "Jelszó módosítása"
        '
        'FELTOR
        '
        Me.FELTOR.Name = "FELTOR"
        Me.FELTOR.Size = New System.Drawing.Size(290, 22)
        Me.FELTOR.Text = "Felhasználó törlése"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(250, 6)
        '
        'letoltkapottfile
        '
        Me.letoltkapottfile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FájlLetöltésToolStripMenuItem, Me.AutomatikusFájlLetöltéseEseténToolStripMenuItem, Me.AutomatikusanLetöltendőFájlokListájaToolStripMenuItem})
        Me.letoltkapottfile.Name = "letoltkapottfile"
        Me.letoltkapottfile.Size = New System.Drawing.Size(290, 22)
        Me.letoltkapottfile.Text = "Kapott fájlok letöltése"
        '
        'FájlLetöltésToolStripMenuItem
        '
        Me.FájlLetöltésToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MindigJelezzeToolStripMenuItem, Me.CsakAkkorJelezzeHaAutomatikusanTöltiLeToolStripMenuItem, Me.SohaNeJelezzeToolStripMenuItem})
        Me.FájlLetöltésToolStripMenuItem.Name = "FájlLetöltésToolStripMenuItem"
        Me.FájlLetöltésToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.FájlLetöltésToolStripMenuItem.Text = "Fájl letöltés"
        '
        'MindigJelezzeToolStripMenuItem
        '
        Me.MindigJelezzeToolStripMenuItem.Checked = True
        Me.MindigJelezzeToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MindigJelezzeToolStripMenuItem.Name = "MindigJelezzeToolStripMenuItem"
        Me.MindigJelezzeToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.MindigJelezzeToolStripMenuItem.Text = "Mindig jelezze"
        '
        'CsakAkkorJelezzeHaAutomatikusanTöltiLeToolStripMenuItem
        '
        Me.CsakAkkorJelezzeHaAutomatikusanTöltiLeToolStripMenuItem.Name = "CsakAkkorJelezzeHaAutomatikusanTöltiLeToolStripMenuItem"
        Me.CsakAkkorJelezzeHaAutomatikusanTöltiLeToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.CsakAkkorJelezzeHaAutomatikusanTöltiLeToolStripMenuItem.Text = "Csak akkor jelezze, ha automatikusan tölti le"
        '
        'SohaNeJelezzeToolStripMenuItem
        '
        Me.SohaNeJelezzeToolStripMenuItem.Name = "SohaNeJelezzeToolStripMenuItem"
        Me.SohaNeJelezzeToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.SohaNeJelezzeToolStripMenuItem.Text = "Soha ne jelezze"
        '
        'AutomatikusFájlLetöltéseEseténToolStripMenuItem
        '
        Me.AutomatikusFájlLetöltéseEseténToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÍrjaFelülACélhelyenLévőtToolStripMenuItem, Me.NeÍrjaFelülACélhelyenLévőtToolStripMenuItem})
        Me.AutomatikusFájlLetöltéseEseténToolStripMenuItem.Name = "AutomatikusFájlLetöltéseEseténToolStripMenuItem"
        Me.AutomatikusFájlLetöltéseEseténToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.AutomatikusFájlLetöltéseEseténToolStripMenuItem.Text = "Automatikus fájl letöltése esetén"
        '
        'ÍrjaFelülACélhelyenLévőtToolStripMenuItem
        '
        Me.ÍrjaFelülACélhelyenLévőtToolStripMenuItem.Name = "ÍrjaFelülACélhelyenLévőtToolStripMenuItem"
        Me.ÍrjaFelülACélhelyenLévőtToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.ÍrjaFelülACélhelyenLévőtToolStripMenuItem.Text = "Írja felül a célhelyen lévőt"
        '
        'NeÍrjaFelülACélhelyenLévőtToolStripMenuItem
        '
        Me.NeÍrjaFelülACélhelyenLévőtToolStripMenuItem.Checked = True
        Me.NeÍrjaFelülACélhelyenLévőtToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.NeÍrjaFelülACélhelyenLévőtToolStripMenuItem.Name = "NeÍrjaFelülACélhelyenLévőtToolStripMenuItem"
        Me.NeÍrjaFelülACélhelyenLévőtToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.NeÍrjaFelülACélhelyenLévőtToolStripMenuItem.Text = "Ne írja felül a célhelyen lévőt"
        '
        'AutomatikusanLetöltendőFájlokListájaToolStripMenuItem
        '
        Me.AutomatikusanLetöltendőFájlokListájaToolStripMenuItem.Name = "AutomatikusanLetöltendőFájlokListájaToolStripMenuItem"
        Me.AutomatikusanLetöltendőFájlokListájaToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.AutomatikusanLetöltendőFájlokListájaToolStripMenuItem.Text = "Automatikusan letöltendő fájlok listája"
        '
        'SúgóToolStripMenuItem
        '
        Me.SúgóToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OlvassElToolStripMenuItem, Me.FrissítésekKereséseAzInternetenToolStripMenuItem, Me.ToolStripSeparator9, Me.NévjegyToolStripMenuItem})
        Me.SúgóToolStripMenuItem.Name = "SúgóToolStripMenuItem"
        Me.SúgóToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.SúgóToolStripMenuItem.Text = "Súgó"
        '
        'OlvassElToolStripMenuItem
        '
        Me.OlvassElToolStripMenuItem.Name = "OlvassElToolStripMenuItem"
        Me.OlvassElToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.OlvassElToolStripMenuItem.Text = "Olvass el!"
        '
        'FrissítésekKereséseAzInternetenToolStripMenuItem
        '
        Me.FrissítésekKereséseAzInternetenToolStripMenuItem.Name = "FrissítésekKereséseAzInternetenToolStripMenuItem"
        Me.FrissítésekKereséseAzInternetenToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.FrissítésekKereséseAzInternetenToolStripMenuItem.Text = "Frissítések keresése az interneten"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(250, 6)
        '
        'NévjegyToolStripMenuItem
        '
        Me.NévjegyToolStripMenuItem.Name = "NévjegyToolStripMenuItem"
        Me.NévjegyToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.NévjegyToolStripMenuItem.Text = "Névjegy"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = My.Resources.PD50
        Me.NotifyIcon1.Text = "Szinkronizálás"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FűToolStripMenuItem, Me.ToolStripSeparator10, Me.KicsomagolásToolStripMenuItem1, Me.ToolStripMenuItem22, Me.ToolStripMenuItem17, Me.ToolStripSeparator11, Me.BeállításokToolStripMenuItem1, Me.ToolStripSeparator14, Me.KilépésToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(280, 176)
        '
        'FűToolStripMenuItem
        '
        Me.FűToolStripMenuItem.Name = "FűToolStripMenuItem"
        Me.FűToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.FűToolStripMenuItem.Text = "Megjelenítés"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(250, 6)
        '
        'KicsomagolásToolStripMenuItem1
        '
        Me.KicsomagolásToolStripMenuItem1.Name = "KicsomagolásToolStripMenuItem1"
        Me.KicsomagolásToolStripMenuItem1.Size = New System.Drawing.Size(290, 22)
        Me.KicsomagolásToolStripMenuItem1.Text = "Kicsomagolás"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(290, 22)
        Me.ToolStripMenuItem22.Text = "Kapott fájlok keresése"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(290, 22)
        Me.ToolStripMenuItem17.Text = "Frissítések keresése az interneten"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(250, 6)
        '
        'BeállításokToolStripMenuItem1
        '
        Me.BeállításokToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartToolStripMenuItem, Me.RemoveToolStripMenuItem, Me.FelülírásMegerősítéseToolStripMenuItem1, Me.ToolStripMenuItem1, Me.ToolStripSeparator12, Me.ToolStripMenuItem7, Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.ToolStripSeparator13, Me.ModifyToolStripMenuItem, Me.ValidateToolStripMenuItem})
        Me.BeállításokToolStripMenuItem1.Name = "BeállításokToolStripMenuItem1"
        Me.BeállításokToolStripMenuItem1.Size = New System.Drawing.Size(290, 22)
        Me.BeállításokToolStripMenuItem1.Text = "Beállítások"
        '
        'StartToolStripMenuItem
        '
        Me.StartToolStripMenuItem.Name = "StartToolStripMenuItem"
        Me.StartToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.StartToolStripMenuItem.Text = "Automatikus indítás"
        '
        'RemoveToolStripMenuItem
        '
        Me.RemoveToolStripMenuItem.Checked = True
        Me.RemoveToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RemoveToolStripMenuItem.Name = "RemoveToolStripMenuItem"
        Me.RemoveToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.RemoveToolStripMenuItem.Text = "Eltüntetés bezáráskor"
        '
        'FelülírásMegerősítéseToolStripMenuItem1
        '
        Me.FelülírásMegerősítéseToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HcuMenuItem, Me.HcrMenuItem})
        Me.FelülírásMegerősítéseToolStripMenuItem1.Name = "FelülírásMegerősítéseToolStripMenuItem1"
        Me.FelülírásMegerősítéseToolStripMenuItem1.Size = New System.Drawing.Size(290, 22)
        Me.FelülírásMegerősítéseToolStripMenuItem1.Text = "Felülírás megerősítése"
        '
        'HcuMenuItem
        '
        Me.HcuMenuItem.Checked = True
        Me.HcuMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HcuMenuItem.Name = "HcuMenuItem"
        Me.HcuMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.HcuMenuItem.Text = "Ha a célhelyen újabb a fájl"
        '
        'HcrMenuItem
        '
        Me.HcrMenuItem.Checked = True
        Me.HcrMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HcrMenuItem.Name = "HcrMenuItem"
        Me.HcrMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.HcrMenuItem.Text = "Ha a célhelyen régebbi a fájl"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(290, 22)
        Me.ToolStripMenuItem1.Text = "Becsomagolás"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Checked = True
        Me.ToolStripMenuItem2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(290, 22)
        Me.ToolStripMenuItem2.Text = "Zip"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(290, 22)
        Me.ToolStripMenuItem3.Text = "7z"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(290, 22)
        Me.ToolStripMenuItem4.Text = "Gzip"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(290, 22)
        Me.ToolStripMenuItem5.Text = "Bzip2"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(290, 22)
        Me.ToolStripMenuItem6.Text = "Tar"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(250, 6)
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(290, 22)
        Me.ToolStripMenuItem7.Text = "Automatikus bejelentkezés"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem18, Me.JelszóMódosításaToolStripMenuItem1, Me.ToolStripMenuItem20})
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(290, 22)
        Me.ToolStripMenuItem8.Text = "Felhasználó"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(290, 22)
        Me.ToolStripMenuItem18.Text = "Bejelentkezés más felhasználóval"
        '
        'JelszóMódosításaToolStripMenuItem1
        '
        Me.JelszóMódosításaToolStripMenuItem1.Name = "JelszóMódosításaToolStripMenuItem1"
        Me.JelszóMódosításaToolStripMenuItem1.Size = New System.Drawing.Size(290, 22)
        Me.JelszóMódosításaToolStripMenuItem1.Text = "Jelszó módosítása"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(290, 22)
        Me.ToolStripMenuItem20.Text = "Felhasználó törlése"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem11, Me.ToolStripMenuItem15, Me.ToolStripMenuItem10, Me.ToolStripMenuItem21})
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(290, 22)
        Me.ToolStripMenuItem9.Text = "Kapott fájlok letöltése"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem12, Me.ToolStripMenuItem13, Me.ToolStripMenuItem14})
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(290, 22)
        Me.ToolStripMenuItem11.Text = "Fájl letöltés"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Checked = True
        Me.ToolStripMenuItem12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(290, 22)
        Me.ToolStripMenuItem12.Text = "Mindig jelezze"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(290, 22)
        Me.ToolStripMenuItem13.Text = "Csak akkor jelezze, ha automatikusan tölti le"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(290, 22)
        Me.ToolStripMenuItem14.Text = "Soha ne jelezze"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem16, Me.ToolStripMenuItem19})
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(290, 22)
        Me.ToolStripMenuItem15.Text = "Automatikus fájl letöltése esetén"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(290, 22)
        Me.ToolStripMenuItem16.Text = "Írja felül a célhelyen lévőt"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Checked = True
        Me.ToolStripMenuItem19.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(290, 22)
        Me.ToolStripMenuItem19.Text = "Ne írja felül a célhelyen lévőt"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(290, 22)
        Me.ToolStripMenuItem10.Text = "Automatikusan letöltendő fájlok listája"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(290, 22)
        Me.ToolStripMenuItem21.Text = "Ellenőrzés gyakorisága"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(250, 6)
        '
        'ModifyToolStripMenuItem
        '
        Me.ModifyToolStripMenuItem.Name = "ModifyToolStripMenuItem"
        Me.ModifyToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.ModifyToolStripMenuItem.Text = "Módosítások mentése"
        '
        'ValidateToolStripMenuItem
        '
        Me.ValidateToolStripMenuItem.Name = "ValidateToolStripMenuItem"
        Me.ValidateToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.ValidateToolStripMenuItem.Text = "Visszaállítás alapállapotba"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(250, 6)
        '
        'KilépésToolStripMenuItem
        '
        Me.KilépésToolStripMenuItem.Name = "KilépésToolStripMenuItem"
        Me.KilépésToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.KilépésToolStripMenuItem.Text = "Kilépés"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.ProgressBar1)
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Controls.Add(Me.ProgressBar2)
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(230, 120)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(420, 120)
        Me.Panel5.TabIndex = 0
        Me.Panel5.Visible = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(398, 30)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Szinkronizálás folyamatban..."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Összesen:"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(90, 46)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(318, 20)
        Me.ProgressBar1.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Aktuális:"
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(90, 80)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(318, 20)
        Me.ProgressBar2.TabIndex = 4
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(290, 250)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(300, 50)
        Me.Panel4.TabIndex = 1
        Me.Panel4.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(250, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Becsomagolás folyamatban, kérem várjon..."
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.TextBox5)
        Me.Panel6.Controls.Add(Me.Button9)
        Me.Panel6.Controls.Add(Me.Button10)
        Me.Panel6.Controls.Add(Me.Button11)
        Me.Panel6.Controls.Add(Me.Button8)
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Location = New System.Drawing.Point(18, 312)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(565, 70)
        Me.Panel6.TabIndex = 2
        Me.Panel6.Visible = False
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(8, 8)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(547, 20)
        Me.TextBox5.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.TextBox5, "Az új feladat vagy program neve")
        '
        'Button9
        '
        Me.Button9.Enabled = False
        Me.Button9.Location = New System.Drawing.Point(8, 36)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(130, 26)
        Me.Button9.TabIndex = 1
        Me.Button9.Text = "Hozzáadás"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(144, 36)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(130, 26)
        Me.Button10.TabIndex = 2
        Me.Button10.Text = "Feladat átnevezése"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(280, 36)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(130, 26)
        Me.Button11.TabIndex = 3
        Me.Button11.Text = "Program átnevezése"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(416, 36)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(130, 26)
        Me.Button8.TabIndex = 4
        Me.Button8.Text = "Mégse"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 30)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(282, 380)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Feladatok"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.CheckBoxOne)
        Me.Panel2.Controls.Add(Me.FtLinkOne)
        Me.Panel2.Controls.Add(Me.SzLinkOne)
        Me.Panel2.Controls.Add(Me.F2)
        Me.Panel2.Controls.Add(Me.FtLinkTwo)
        Me.Panel2.Controls.Add(Me.SzLinkTwo)
        Me.Panel2.Controls.Add(Me.F3)
        Me.Panel2.Controls.Add(Me.FtLinkThree)
        Me.Panel2.Controls.Add(Me.SzLinkThree)
        Me.Panel2.Controls.Add(Me.F4)
        Me.Panel2.Controls.Add(Me.FtLinkFour)
        Me.Panel2.Controls.Add(Me.SzLinkFour)
        Me.Panel2.Controls.Add(Me.F5)
        Me.Panel2.Controls.Add(Me.FtLinkFive)
        Me.Panel2.Controls.Add(Me.SzLinkFive)
        Me.Panel2.Controls.Add(Me.F6)
        Me.Panel2.Controls.Add(Me.FtLinkSix)
        Me.Panel2.Controls.Add(Me.SzLinkSix)
        Me.Panel2.Controls.Add(Me.F7)
        Me.Panel2.Controls.Add(Me.FtLinkSeven)
        Me.Panel2.Controls.Add(Me.SzLinkSeven)
        Me.Panel2.Controls.Add(Me.F8)
        Me.Panel2.Controls.Add(Me.FtLinkEight)
        Me.Panel2.Controls.Add(Me.SzLinkEight)
        Me.Panel2.Controls.Add(Me.F9)
        Me.Panel2.Controls.Add(Me.FtLinkNine)
        Me.Panel2.Controls.Add(Me.SzLinkNine)
        Me.Panel2.Controls.Add(Me.F10)
        Me.Panel2.Controls.Add(Me.FtLinkTen)
        Me.Panel2.Controls.Add(Me.SzLinkTen)
        Me.Panel2.Controls.Add(Me.CheckBoxEleven)
        Me.Panel2.Controls.Add(Me.FtLinkEleven)
        Me.Panel2.Controls.Add(Me.SzLinkEleven)
        Me.Panel2.Controls.Add(Me.FirstScrollBar)
        Me.Panel2.Location = New System.Drawing.Point(6, 19)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(270, 224)
        Me.Panel2.TabIndex = 0
        '
        'CheckBoxOne
        '
        Me.CheckBoxOne.AutoEllipsis = True
        Me.CheckBoxOne.Location = New System.Drawing.Point(3, 2)
        Me.CheckBoxOne.Name = "CheckBoxOne"
        Me.CheckBoxOne.Size = New System.Drawing.Size(128, 17)
        Me.CheckBoxOne.TabIndex = 0
        Me.CheckBoxOne.Text = "CheckBoxOne"
        Me.CheckBoxOne.UseVisualStyleBackColor = True
        Me.CheckBoxOne.Visible = False
        '
        'FtLinkOne
        '
        Me.FtLinkOne.AutoSize = True
        Me.FtLinkOne.Location = New System.Drawing.Point(134, 4)
        Me.FtLinkOne.Name = "FtLinkOne"
        Me.FtLinkOne.Size = New System.Drawing.Size(40, 13)
        Me.FtLinkOne.TabIndex = 1
        Me.FtLinkOne.TabStop = True
        Me.FtLinkOne.Text = "Törlés"
        Me.FtLinkOne.Visible = False
        '
        'SzLinkOne
        '
        Me.SzLinkOne.AutoSize = True
        Me.SzLinkOne.Location = New System.Drawing.Point(178, 4)
        Me.SzLinkOne.Name = "SzLinkOne"
        Me.SzLinkOne.Size = New System.Drawing.Size(70, 13)
        Me.SzLinkOne.TabIndex = 2
        Me.SzLinkOne.TabStop = True
        Me.SzLinkOne.Text = "Szerkesztés"
        Me.SzLinkOne.Visible = False
        '
        'F2
        '
        Me.F2.AutoEllipsis = True
        Me.F2.Location = New System.Drawing.Point(3, 22)
        Me.F2.Name = "F2"
        Me.F2.Size = New System.Drawing.Size(128, 17)
        Me.F2.TabIndex = 3
        Me.F2.Text = "F2"
        Me.F2.UseVisualStyleBackColor = True
        Me.F2.Visible = False
        '
        'FtLinkTwo
        '
        Me.FtLinkTwo.AutoSize = True
        Me.FtLinkTwo.Location = New System.Drawing.Point(134, 24)
        Me.FtLinkTwo.Name = "FtLinkTwo"
        Me.FtLinkTwo.Size = New System.Drawing.Size(40, 13)
        Me.FtLinkTwo.TabIndex = 4
        Me.FtLinkTwo.TabStop = True
        Me.FtLinkTwo.Text = "Törlés"
        Me.FtLinkTwo.Visible = False
        '
        'SzLinkTwo
        '
        Me.SzLinkTwo.AutoSize = True
        Me.SzLinkTwo.Location = New System.Drawing.Point(178, 24)
        Me.SzLinkTwo.Name = "SzLinkTwo"
        Me.SzLinkTwo.Size = New System.Drawing.Size(70, 13)
        Me.SzLinkTwo.TabIndex = 5
        Me.SzLinkTwo.TabStop = True
        Me.SzLinkTwo.Text = "Szerkesztés"
        Me.SzLinkTwo.Visible = False
        '
        'F3
        '
        Me.F3.AutoEllipsis = True
        Me.F3.Location = New System.Drawing.Point(3, 42)
        Me.F3.Name = "F3"
        Me.F3.Size = New System.Drawing.Size(128, 17)
        Me.F3.TabIndex = 6
        Me.F3.Text = "F3"
        Me.F3.UseVisualStyleBackColor = True
        Me.F3.Visible = False
        '
        'FtLinkThree
        '
        Me.FtLinkThree.AutoSize = True
        Me.FtLinkThree.Location = New System.Drawing.Point(134, 44)
        Me.FtLinkThree.Name = "FtLinkThree"
        Me.FtLinkThree.Size = New System.Drawing.Size(40, 13)
        Me.FtLinkThree.TabIndex = 7
        Me.FtLinkThree.TabStop = True
        Me.FtLinkThree.Text = "Törlés"
        Me.FtLinkThree.Visible = False
        '
        'SzLinkThree
        '
        Me.SzLinkThree.AutoSize = True
        Me.SzLinkThree.Location = New System.Drawing.Point(178, 44)
        Me.SzLinkThree.Name = "SzLinkThree"
        Me.SzLinkThree.Size = New System.Drawing.Size(70, 13)
        Me.SzLinkThree.TabIndex = 8
        Me.SzLinkThree.TabStop = True
        Me.SzLinkThree.Text = "Szerkesztés"
        Me.SzLinkThree.Visible = False
        '
        'F4
        '
        Me.F4.AutoEllipsis = True
        Me.F4.Location = New System.Drawing.Point(3, 62)
        Me.F4.Name = "F4"
        Me.F4.Size = New System.Drawing.Size(128, 17)
        Me.F4.TabIndex = 9
        Me.F4.Text = "F4"
        Me.F4.UseVisualStyleBackColor = True
        Me.F4.Visible = False
        '
        'FtLinkFour
        '
        Me.FtLinkFour.AutoSize = True
        Me.FtLinkFour.Location = New System.Drawing.Point(134, 64)
        Me.FtLinkFour.Name = "FtLinkFour"
        Me.FtLinkFour.Size = New System.Drawing.Size(40, 13)
        Me.FtLinkFour.TabIndex = 10
        Me.FtLinkFour.TabStop = True
        Me.FtLinkFour.Text = "Törlés"
        Me.FtLinkFour.Visible = False
        '
        'SzLinkFour
        '
        Me.SzLinkFour.AutoSize = True
        Me.SzLinkFour.Location = New System.Drawing.Point(178, 64)
        Me.SzLinkFour.Name = "SzLinkFour"
        Me.SzLinkFour.Size = New System.Drawing.Size(70, 13)
        Me.SzLinkFour.TabIndex = 11
        Me.SzLinkFour.TabStop = True
        Me.SzLinkFour.Text = "Szerkesztés"
        Me.SzLinkFour.Visible = False
        '
        'F5
        '
        Me.F5.AutoEllipsis = True
        Me.F5.Location = New System.Drawing.Point(3, 82)
        Me.F5.Name = "F5"
        Me.F5.Size = New System.Drawing.Size(128, 17)
        Me.F5.TabIndex = 12
        Me.F5.Text = "F5"
        Me.F5.UseVisualStyleBackColor = True
        Me.F5.Visible = False
        '
        'FtLinkFive
        '
        Me.FtLinkFive.AutoSize = True
        Me.FtLinkFive.Location = New System.Drawing.Point(134, 84)
        Me.FtLinkFive.Name = "FtLinkFive"
        Me.FtLinkFive.Size = New System.Drawing.Size(40, 13)
        Me.FtLinkFive.TabIndex = 13
        Me.FtLinkFive.TabStop = True
        Me.FtLinkFive.Text = "Törlés"
        Me.FtLinkFive.Visible = False
        '
        'SzLinkFive
        '
        Me.SzLinkFive.AutoSize = True
        Me.SzLinkFive.Location = New System.Drawing.Point(178, 84)
        Me.SzLinkFive.Name = "SzLinkFive"
        Me.SzLinkFive.Size = New System.Drawing.Size(70, 13)
        Me.SzLinkFive.TabIndex = 14
        Me.SzLinkFive.TabStop = True
        Me.SzLinkFive.Text = "Szerkesztés"
        Me.SzLinkFive.Visible = False
        '
        'F6
        '
        Me.F6.AutoEllipsis = True
        Me.F6.Location = New System.Drawing.Point(3, 102)
        Me.F6.Name = "F6"
        Me.F6.Size = New System.Drawing.Size(128, 17)
        Me.F6.TabIndex = 15
        Me.F6.Text = "F6"
        Me.F6.UseVisualStyleBackColor = True
        Me.F6.Visible = False
        '
        'FtLinkSix
        '
        Me.FtLinkSix.AutoSize = True
        Me.FtLinkSix.Location = New System.Drawing.Point(134, 104)
        Me.FtLinkSix.Name = "FtLinkSix"
        Me.FtLinkSix.Size = New System.Drawing.Size(40, 13)
        Me.FtLinkSix.TabIndex = 16
        Me.FtLinkSix.TabStop = True
        Me.FtLinkSix.Text = "Törlés"
        Me.FtLinkSix.Visible = False
        '
        'SzLinkSix
        '
        Me.SzLinkSix.AutoSize = True
        Me.SzLinkSix.Location = New System.Drawing.Point(178, 104)
        Me.SzLinkSix.Name = "SzLinkSix"
        Me.SzLinkSix.Size = New System.Drawing.Size(70, 13)
        Me.SzLinkSix.TabIndex = 17
        Me.SzLinkSix.TabStop = True
        Me.SzLinkSix.Text = "Szerkesztés"
        Me.SzLinkSix.Visible = False
        '
        'F7
        '
        Me.F7.AutoEllipsis = True
        Me.F7.Location = New System.Drawing.Point(3, 122)
        Me.F7.Name = "F7"
        Me.F7.Size = New System.Drawing.Size(128, 17)
        Me.F7.TabIndex = 18
        Me.F7.Text = "F7"
        Me.F7.UseVisualStyleBackColor = True
        Me.F7.Visible = False
        '
        'FtLinkSeven
        '
        Me.FtLinkSeven.AutoSize = True
        Me.FtLinkSeven.Location = New System.Drawing.Point(134, 124)
        Me.FtLinkSeven.Name = "FtLinkSeven"
        Me.FtLinkSeven.Size = New System.Drawing.Size(40, 13)
        Me.FtLinkSeven.TabIndex = 19
        Me.FtLinkSeven.TabStop = True
        Me.FtLinkSeven.Text = "Törlés"
        Me.FtLinkSeven.Visible = False
        '
        'SzLinkSeven
        '
        Me.SzLinkSeven.AutoSize = True
        Me.SzLinkSeven.Location = New System.Drawing.Point(178, 124)
        Me.SzLinkSeven.Name = "SzLinkSeven"
        Me.SzLinkSeven.Size = New System.Drawing.Size(70, 13)
        Me.SzLinkSeven.TabIndex = 20
        Me.SzLinkSeven.TabStop = True
        Me.SzLinkSeven.Text = "Szerkesztés"
        Me.SzLinkSeven.Visible = False
        '
        'F8
        '
        Me.F8.AutoEllipsis = True
        Me.F8.Location = New System.Drawing.Point(3, 142)
        Me.F8.Name = "F8"
        Me.F8.Size = New System.Drawing.Size(128, 17)
        Me.F8.TabIndex = 21
        Me.F8.Text = "F8"
        Me.F8.UseVisualStyleBackColor = True
        Me.F8.Visible = False
        '
        'FtLinkEight
        '
        Me.FtLinkEight.AutoSize = True
        Me.FtLinkEight.Location = New System.Drawing.Point(134, 144)
        Me.FtLinkEight.Name = "FtLinkEight"
        Me.FtLinkEight.Size = New System.Drawing.Size(40, 13)
        Me.FtLinkEight.TabIndex = 22
        Me.FtLinkEight.TabStop = True
        Me.FtLinkEight.Text = "Törlés"
        Me.FtLinkEight.Visible = False
        '
        'SzLinkEight
        '
        Me.SzLinkEight.AutoSize = True
        Me.SzLinkEight.Location = New System.Drawing.Point(178, 144)
        Me.SzLinkEight.Name = "SzLinkEight"
        Me.SzLinkEight.Size = New System.Drawing.Size(70, 13)
        Me.SzLinkEight.TabIndex = 23
        Me.SzLinkEight.TabStop = True
        Me.SzLinkEight.Text = "Szerkesztés"
        Me.SzLinkEight.Visible = False
        '
        'F9
        '
        Me.F9.AutoEllipsis = True
        Me.F9.Location = New System.Drawing.Point(3, 162)
        Me.F9.Name = "F9"
        Me.F9.Size = New System.Drawing.Size(128, 17)
        Me.F9.TabIndex = 24
        Me.F9.Text = "F9"
        Me.F9.UseVisualStyleBackColor = True
        Me.F9.Visible = False
        '
        'FtLinkNine
        '
        Me.FtLinkNine.AutoSize = True
        Me.FtLinkNine.Location = New System.Drawing.Point(134, 164)
        Me.FtLinkNine.Name = "FtLinkNine"
        Me.FtLinkNine.Size = New System.Drawing.Size(40, 13)
        Me.FtLinkNine.TabIndex = 25
        Me.FtLinkNine.TabStop = True
        Me.FtLinkNine.Text = "Törlés"
        Me.FtLinkNine.Visible = False
        '
        'SzLinkNine
        '
        Me.SzLinkNine.AutoSize = True
        Me.SzLinkNine.Location = New System.Drawing.Point(178, 164)
        Me.SzLinkNine.Name = "SzLinkNine"
        Me.SzLinkNine.Size = New System.Drawing.Size(70, 13)
        Me.SzLinkNine.TabIndex = 26
        Me.SzLinkNine.TabStop = True
        Me.SzLinkNine.Text = "Szerkesztés"
        Me.SzLinkNine.Visible = False
        '
        'F10
        '
        Me.F10.AutoEllipsis = True
        Me.F10.Location = New System.Drawing.Point(3, 182)
        Me.F10.Name = "F10"
        Me.F10.Size = New System.Drawing.Size(128, 17)
        Me.F10.TabIndex = 27
        Me.F10.Text = "F10"
        Me.F10.UseVisualStyleBackColor = True
        Me.F10.Visible = False
        '
        'FtLinkTen
        '
        Me.FtLinkTen.AutoSize = True
        Me.FtLinkTen.Location = New System.Drawing.Point(134, 184)
        Me.FtLinkTen.Name = "FtLinkTen"
        Me.FtLinkTen.Size = New System.Drawing.Size(40, 13)
        Me.FtLinkTen.TabIndex = 28
        Me.FtLinkTen.TabStop = True
        Me.FtLinkTen.Text = "Törlés"
        Me.FtLinkTen.Visible = False
        '
        'SzLinkTen
        '
        Me.SzLinkTen.AutoSize = True
        Me.SzLinkTen.Location = New System.Drawing.Point(178, 184)
        Me.SzLinkTen.Name = "SzLinkTen"
        Me.SzLinkTen.Size = New System.Drawing.Size(70, 13)
        Me.SzLinkTen.TabIndex = 29
        Me.SzLinkTen.TabStop = True
        Me.SzLinkTen.Text = "Szerkesztés"
        Me.SzLinkTen.Visible = False
        '
        'CheckBoxEleven
        '
        Me.CheckBoxEleven.AutoEllipsis = True
        Me.CheckBoxEleven.Location = New System.Drawing.Point(3, 202)
        Me.CheckBoxEleven.Name = "CheckBoxEleven"
        Me.CheckBoxEleven.Size = New System.Drawing.Size(128, 17)
        Me.CheckBoxEleven.TabIndex = 30
        Me.CheckBoxEleven.Text = "CheckBoxEleven"
        Me.CheckBoxEleven.UseVisualStyleBackColor = True
        Me.CheckBoxEleven.Visible = False
        '
        'FtLinkEleven
        '
        Me.FtLinkEleven.AutoSize = True
        Me.FtLinkEleven.Location = New System.Drawing.Point(134, 204)
        Me.FtLinkEleven.Name = "FtLinkEleven"
        Me.FtLinkEleven.Size = New System.Drawing.Size(40, 13)
        Me.FtLinkEleven.TabIndex = 31
        Me.FtLinkEleven.TabStop = True
        Me.FtLinkEleven.Text = "Törlés"
        Me.FtLinkEleven.Visible = False
        '
        'SzLinkEleven
        '
        Me.SzLinkEleven.AutoSize = True
        Me.SzLinkEleven.Location = New System.Drawing.Point(178, 204)
        Me.SzLinkEleven.Name = "SzLinkEleven"
        Me.SzLinkEleven.Size = New System.Drawing.Size(70, 13)
        Me.SzLinkEleven.TabIndex = 32
        Me.SzLinkEleven.TabStop = True
        Me.SzLinkEleven.Text = "Szerkesztés"
        Me.SzLinkEleven.Visible = False
        '
        'FirstScrollBar
        '
        Me.FirstScrollBar.Enabled = False
        Me.FirstScrollBar.LargeChange = 10
        Me.FirstScrollBar.Location = New System.Drawing.Point(253, 0)
        Me.FirstScrollBar.Maximum = 0
        Me.FirstScrollBar.Name = "FirstScrollBar"
        Me.FirstScrollBar.Size = New System.Drawing.Size(17, 224)
        Me.FirstScrollBar.TabIndex = 33
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 249)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 25)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Hozzáadás"
        Me.Button1.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.Button1, "Új feladat hozzáadása")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Location = New System.Drawing.Point(301, 30)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(282, 380)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Programmentések"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.OptionCheckBox1)
        Me.Panel3.Controls.Add(Me.FdLinkOne)
        Me.Panel3.Controls.Add(Me.LinkLabel1)
        Me.Panel3.Controls.Add(Me.OptionCheckBox2)
        Me.Panel3.Controls.Add(Me.FdLinkTwo)
        Me.Panel3.Controls.Add(Me.LinkLabel2)
        Me.Panel3.Controls.Add(Me.OptionCheckBox3)
        Me.Panel3.Controls.Add(Me.FdLinkThree)
        Me.Panel3.Controls.Add(Me.LinkLabel3)
        Me.Panel3.Controls.Add(Me.OptionCheckBox4)
        Me.Panel3.Controls.Add(Me.FdLinkFour)
        Me.Panel3.Controls.Add(Me.LinkLabel4)
        Me.Panel3.Controls.Add(Me.OptionCheckBox5)
        Me.Panel3.Controls.Add(Me.FdLinkFive)
        Me.Panel3.Controls.Add(Me.LinkLabel5)
        Me.Panel3.Controls.Add(Me.OptionCheckBox6)
        Me.Panel3.Controls.Add(Me.FdLinkSix)
        Me.Panel3.Controls.Add(Me.ELinkSix)
        Me.Panel3.Controls.Add(Me.OptionCheckBox7)
        Me.Panel3.Controls.Add(Me.FdLinkSeven)
        Me.Panel3.Controls.Add(Me.ELinkSeven)
        Me.Panel3.Controls.Add(Me.OptionCheckBox8)
        Me.Panel3.Controls.Add(Me.FdLinkEight)
        Me.Panel3.Controls.Add(Me.ELinkEight)
        Me.Panel3.Controls.Add(Me.OptionCheckBox9)
        Me.Panel3.Controls.Add(Me.FdLinkNine)
        Me.Panel3.Controls.Add(Me.ELinkNine)
        Me.Panel3.Controls.Add(Me.Option10CheckBox)
        Me.Panel3.Controls.Add(Me.FdLinkTen)
        Me.Panel3.Controls.Add(Me.ELinkTen)
        Me.Panel3.Controls.Add(Me.Option11CheckBox)
        Me.Panel3.Controls.Add(Me.FileLinkLabel11)
        Me.Panel3.Controls.Add(Me.ELinkEleven)
        Me.Panel3.Controls.Add(Me.ScrollBarThree)
        Me.Panel3.Location = New System.Drawing.Point(6, 19)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(270, 224)
        Me.Panel3.TabIndex = 0
        '
        'OptionCheckBox1
        '
        Me.OptionCheckBox1.AutoEllipsis = True
        Me.OptionCheckBox1.Location = New System.Drawing.Point(3, 2)
        Me.OptionCheckBox1.Name = "OptionCheckBox1"
        Me.OptionCheckBox1.Size = New System.Drawing.Size(128, 17)
        Me.OptionCheckBox1.TabIndex = 0
        Me.OptionCheckBox1.Text = "OptionCheckBox1"
        Me.OptionCheckBox1.UseVisualStyleBackColor = True
        Me.OptionCheckBox1.Visible = False
        '
        'FdLinkOne
        '
        Me.FdLinkOne.AutoSize = True
        Me.FdLinkOne.Location = New System.Drawing.Point(134, 4)
        Me.FdLinkOne.Name = "FdLinkOne"
        Me.FdLinkOne.Size = New System.Drawing.Size(40, 13)
        Me.FdLinkOne.TabIndex = 1
        Me.FdLinkOne.TabStop = True
        Me.FdLinkOne.Text = "Törlés"
        Me.FdLinkOne.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(178, 4)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(70, 13)
        Me.LinkLabel1.TabIndex = 2
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Szerkesztés"
        Me.LinkLabel1.Visible = False
        '
        'OptionCheckBox2
        '
        Me.OptionCheckBox2.AutoEllipsis = True
        Me.OptionCheckBox2.Location = New System.Drawing.Point(3, 22)
        Me.OptionCheckBox2.Name = "OptionCheckBox2"
        Me.OptionCheckBox2.Size = New System.Drawing.Size(128, 17)
        Me.OptionCheckBox2.TabIndex = 3
        Me.OptionCheckBox2.Text = "OptionCheckBox2"
        Me.OptionCheckBox2.UseVisualStyleBackColor = True
        Me.OptionCheckBox2.Visible = False
        '
        'FdLinkTwo
        '
        Me.FdLinkTwo.AutoSize = True
        Me.FdLinkTwo.Location = New System.Drawing.Point(134, 24)
        Me.FdLinkTwo.Name = "FdLinkTwo"
        Me.FdLinkTwo.Size = New System.Drawing.Size(40, 13)
        Me.FdLinkTwo.TabIndex = 4
        Me.FdLinkTwo.TabStop = True
        Me.FdLinkTwo.Text = "Törlés"
        Me.FdLinkTwo.Visible = False
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(178, 24)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(70, 13)
        Me.LinkLabel2.TabIndex = 5
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Szerkesztés"
        Me.LinkLabel2.Visible = False
        '
        'OptionCheckBox3
        '
        Me.OptionCheckBox3.AutoEllipsis = True
        Me.OptionCheckBox3.Location = New System.Drawing.Point(3, 42)
        Me.OptionCheckBox3.Name = "OptionCheckBox3"
        Me.OptionCheckBox3.Size = New System.Drawing.Size(128, 17)
        Me.OptionCheckBox3.TabIndex = 6
        Me.OptionCheckBox3.Text = "OptionCheckBox3"
        Me.OptionCheckBox3.UseVisualStyleBackColor = True
        Me.OptionCheckBox3.Visible = False
        '
        'FdLinkThree
        '
        Me.FdLinkThree.AutoSize = True
        Me.FdLinkThree.Location = New System.Drawing.Point(134, 44)
        Me.FdLinkThree.Name = "FdLinkThree"
        Me.FdLinkThree.Size = New System.Drawing.Size(40, 13)
        Me.FdLinkThree.TabIndex = 7
        Me.FdLinkThree.TabStop = True
        Me.FdLinkThree.Text = "Törlés"
        Me.FdLinkThree.Visible = False
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(178, 44)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(70, 13)
        Me.LinkLabel3.TabIndex = 8
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Szerkesztés"
        Me.LinkLabel3.Visible = False
        '
        'OptionCheckBox4
        '
        Me.OptionCheckBox4.AutoEllipsis = True
        Me.OptionCheckBox4.Location = New System.Drawing.Point(3, 62)
        Me.OptionCheckBox4.Name = "OptionCheckBox4"
        Me.OptionCheckBox4.Size = New System.Drawing.Size(128, 17)
        Me.OptionCheckBox4.TabIndex = 9
        Me.OptionCheckBox4.Text = "OptionCheckBox4"
        Me.OptionCheckBox4.UseVisualStyleBackColor = True
        Me.OptionCheckBox4.Visible = False
        '
        'FdLinkFour
        '
        Me.FdLinkFour.AutoSize = True
        Me.FdLinkFour.Location = New System.Drawing.Point(134, 64)
        Me.FdLinkFour.Name = "FdLinkFour"
        Me.FdLinkFour.Size = New System.Drawing.Size(40, 13)
        Me.FdLinkFour.TabIndex = 10
        Me.FdLinkFour.TabStop = True
        Me.FdLinkFour.Text = "Törlés"
        Me.FdLinkFour.Visible = False
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Location = New System.Drawing.Point(178, 64)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(70, 13)
        Me.LinkLabel4.TabIndex = 11
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Szerkesztés"
        Me.LinkLabel4.Visible = False
        '
        'OptionCheckBox5
        '
        Me.OptionCheckBox5.AutoEllipsis = True
        Me.OptionCheckBox5.Location = New System.Drawing.Point(3, 82)
        Me.OptionCheckBox5.Name = "OptionCheckBox5"
        Me.OptionCheckBox5.Size = New System.Drawing.Size(128, 17)
        Me.OptionCheckBox5.TabIndex = 12
        Me.OptionCheckBox5.Text = "OptionCheckBox5"
        Me.OptionCheckBox5.UseVisualStyleBackColor = True
        Me.OptionCheckBox5.Visible = False
        '
        'FdLinkFive
        '
        Me.FdLinkFive.AutoSize = True
        Me.FdLinkFive.Location = New System.Drawing.Point(134, 84)
        Me.FdLinkFive.Name = "FdLinkFive"
        Me.FdLinkFive.Size = New System.Drawing.Size(40, 13)
        Me.FdLinkFive.TabIndex = 13
        Me.FdLinkFive.TabStop = True
        Me.FdLinkFive.Text = "Törlés"
        Me.FdLinkFive.Visible = False
        '
        'LinkLabel5
        '
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Location = New System.Drawing.Point(178, 84)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(70, 13)
        Me.LinkLabel5.TabIndex = 14
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "Szerkesztés"
        Me.LinkLabel5.Visible = False
        '
        'OptionCheckBox6
        '
        Me.OptionCheckBox6.AutoEllipsis = True
        Me.OptionCheckBox6.Location = New System.Drawing.Point(3, 102)
        Me.OptionCheckBox6.Name = "OptionCheckBox6"
        Me.OptionCheckBox6.Size = New System.Drawing.Size(128, 17)
        Me.OptionCheckBox6.TabIndex = 15
        Me.OptionCheckBox6.Text = "OptionCheckBox6"
        Me.OptionCheckBox6.UseVisualStyleBackColor = True
        Me.OptionCheckBox6.Visible = False
        '
        'FdLinkSix
        '
        Me.FdLinkSix.AutoSize = True
        Me.FdLinkSix.Location = New System.Drawing.Point(134, 104)
        Me.FdLinkSix.Name = "FdLinkSix"
        Me.FdLinkSix.Size = New System.Drawing.Size(40, 13)
        Me.FdLinkSix.TabIndex = 16
        Me.FdLinkSix.TabStop = True
        Me.FdLinkSix.Text = "Törlés"
        Me.FdLinkSix.Visible = False
        '
        'ELinkSix
        '
        Me.ELinkSix.AutoSize = True
        Me.ELinkSix.Location = New System.Drawing.Point(178, 104)
        Me.ELinkSix.Name = "ELinkSix"
        Me.ELinkSix.Size = New System.Drawing.Size(70, 13)
        Me.ELinkSix.TabIndex = 17
        Me.ELinkSix.TabStop = True
        Me.ELinkSix.Text = "Szerkesztés"
        Me.ELinkSix.Visible = False
        '
        'OptionCheckBox7
        '
        Me.OptionCheckBox7.AutoEllipsis = True
        Me.OptionCheckBox7.Location = New System.Drawing.Point(3, 122)
        Me.OptionCheckBox7.Name = "OptionCheckBox7"
        Me.OptionCheckBox7.Size = New System.Drawing.Size(128, 17)
        Me.OptionCheckBox7.TabIndex = 18
        Me.OptionCheckBox7.Text = "OptionCheckBox7"
        Me.OptionCheckBox7.UseVisualStyleBackColor = True
        Me.OptionCheckBox7.Visible = False
        '
        'FdLinkSeven
        '
        Me.FdLinkSeven.AutoSize = True
        Me.FdLinkSeven.Location = New System.Drawing.Point(134, 124)
        Me.FdLinkSeven.Name = "FdLinkSeven"
        Me.FdLinkSeven.Size = New System.Drawing.Size(40, 13)
        Me.FdLinkSeven.TabIndex = 19
        Me.FdLinkSeven.TabStop = True
        Me.FdLinkSeven.Text = "Törlés"
        Me.FdLinkSeven.Visible = False
        '
        'ELinkSeven
        '
        Me.ELinkSeven.AutoSize = True
        Me.ELinkSeven.Location = New System.Drawing.Point(178, 124)
        Me.ELinkSeven.Name = "ELinkSeven"
        Me.ELinkSeven.Size = New System.Drawing.Size(70, 13)
        Me.ELinkSeven.TabIndex = 20
        Me.ELinkSeven.TabStop = True
        Me.ELinkSeven.Text = "Szerkesztés"
        Me.ELinkSeven.Visible = False
        '
        'OptionCheckBox8
        '
        Me.OptionCheckBox8.AutoEllipsis = True
        Me.OptionCheckBox8.Location = New System.Drawing.Point(3, 142)
        Me.OptionCheckBox8.Name = "OptionCheckBox8"
        Me.OptionCheckBox8.Size = New System.Drawing.Size(128, 17)
        Me.OptionCheckBox8.TabIndex = 21
        Me.OptionCheckBox8.Text = "OptionCheckBox8"
        Me.OptionCheckBox8.UseVisualStyleBackColor = True
        Me.OptionCheckBox8.Visible = False
        '
        'FdLinkEight
        '
        Me.FdLinkEight.AutoSize = True
        Me.FdLinkEight.Location = New System.Drawing.Point(134, 144)
        Me.FdLinkEight.Name = "FdLinkEight"
        Me.FdLinkEight.Size = New System.Drawing.Size(40, 13)
        Me.FdLinkEight.TabIndex = 22
        Me.FdLinkEight.TabStop = True
        Me.FdLinkEight.Text = "Törlés"
        Me.FdLinkEight.Visible = False
        '
        'ELinkEight
        '
        Me.ELinkEight.AutoSize = True
        Me.ELinkEight.Location = New System.Drawing.Point(178, 144)
        Me.ELinkEight.Name = "ELinkEight"
        Me.ELinkEight.Size = New System.Drawing.Size(70, 13)
        Me.ELinkEight.TabIndex = 23
        Me.ELinkEight.TabStop = True
        Me.ELinkEight.Text = "Szerkesztés"
        Me.ELinkEight.Visible = False
        '
        'OptionCheckBox9
        '
        Me.OptionCheckBox9.AutoEllipsis = True
        Me.OptionCheckBox9.Location = New System.Drawing.Point(3, 162)
        Me.OptionCheckBox9.Name = "OptionCheckBox9"
        Me.OptionCheckBox9.Size = New System.Drawing.Size(128, 17)
        Me.OptionCheckBox9.TabIndex = 24
        Me.OptionCheckBox9.Text = "OptionCheckBox9"
        Me.OptionCheckBox9.UseVisualStyleBackColor = True
        Me.OptionCheckBox9.Visible = False
        '
        'FdLinkNine
        '
        Me.FdLinkNine.AutoSize = True
        Me.FdLinkNine.Location = New System.Drawing.Point(134, 164)
        Me.FdLinkNine.Name = "FdLinkNine"
        Me.FdLinkNine.Size = New System.Drawing.Size(40, 13)
        Me.FdLinkNine.TabIndex = 25
        Me.FdLinkNine.TabStop = True
        Me.FdLinkNine.Text = "Törlés"
        Me.FdLinkNine.Visible = False
        '
        'ELinkNine
        '
        Me.ELinkNine.AutoSize = True
        Me.ELinkNine.Location = New System.Drawing.Point(178, 164)
        Me.ELinkNine.Name = "ELinkNine"
        Me.ELinkNine.Size = New System.Drawing.Size(70, 13)
        Me.ELinkNine.TabIndex = 26
        Me.ELinkNine.TabStop = True
        Me.ELinkNine.Text = "Szerkesztés"
        Me.ELinkNine.Visible = False
        '
        'Option10CheckBox
        '
        Me.Option10CheckBox.AutoEllipsis = True
        Me.Option10CheckBox.Location = New System.Drawing.Point(3, 182)
        Me.Option10CheckBox.Name = "Option10CheckBox"
        Me.Option10CheckBox.Size = New System.Drawing.Size(128, 17)
        Me.Option10CheckBox.TabIndex = 27
        Me.Option10CheckBox.Text = "Option10CheckBox"
        Me.Option10CheckBox.UseVisualStyleBackColor = True
        Me.Option10CheckBox.Visible = False
        '
        'FdLinkTen
        '
        Me.FdLinkTen.AutoSize = True
        Me.FdLinkTen.Location = New System.Drawing.Point(134, 184)
        Me.FdLinkTen.Name = "FdLinkTen"
        Me.FdLinkTen.Size = New System.Drawing.Size(40, 13)
        Me.FdLinkTen.TabIndex = 28
        Me.FdLinkTen.TabStop = True
        Me.FdLinkTen.Text = "Törlés"
        Me.FdLinkTen.Visible = False
        '
        'ELinkTen
        '
        Me.ELinkTen.AutoSize = True
        Me.ELinkTen.Location = New System.Drawing.Point(178, 184)
        Me.ELinkTen.Name = "ELinkTen"
        Me.ELinkTen.Size = New System.Drawing.Size(70, 13)
        Me.ELinkTen.TabIndex = 29
        Me.ELinkTen.TabStop = True
        Me.ELinkTen.Text = "Szerkesztés"
        Me.ELinkTen.Visible = False
        '
        'Option11CheckBox
        '
        Me.Option11CheckBox.AutoEllipsis = True
        Me.Option11CheckBox.Location = New System.Drawing.Point(3, 202)
        Me.Option11CheckBox.Name = "Option11CheckBox"
        Me.Option11CheckBox.Size = New System.Drawing.Size(128, 17)
        Me.Option11CheckBox.TabIndex = 30
        Me.Option11CheckBox.Text = "Option11CheckBox"
        Me.Option11CheckBox.UseVisualStyleBackColor = True
        Me.Option11CheckBox.Visible = False
        '
        'FileLinkLabel11
        '
        Me.FileLinkLabel11.AutoSize = True
        Me.FileLinkLabel11.Location = New System.Drawing.Point(134, 204)
        Me.FileLinkLabel11.Name = "FileLinkLabel11"
        Me.FileLinkLabel11.Size = New System.Drawing.Size(40, 13)
        Me.FileLinkLabel11.TabIndex = 31
        Me.FileLinkLabel11.TabStop = True
        Me.FileLinkLabel11.Text = "Törlés"
        Me.FileLinkLabel11.Visible = False
        '
        'ELinkEleven
        '
        Me.ELinkEleven.AutoSize = True
        Me.ELinkEleven.Location = New System.Drawing.Point(178, 204)
        Me.ELinkEleven.Name = "ELinkEleven"
        Me.ELinkEleven.Size = New System.Drawing.Size(70, 13)
        Me.ELinkEleven.TabIndex = 32
        Me.ELinkEleven.TabStop = True
        Me.ELinkEleven.Text = "Szerkesztés"
        Me.ELinkEleven.Visible = False
        '
        'ScrollBarThree
        '
        Me.ScrollBarThree.Enabled = False
        Me.ScrollBarThree.LargeChange = 10
        Me.ScrollBarThree.Location = New System.Drawing.Point(253, 0)
        Me.ScrollBarThree.Maximum = 0
        Me.ScrollBarThree.Name = "ScrollBarThree"
        Me.ScrollBarThree.Size = New System.Drawing.Size(17, 224)
        Me.ScrollBarThree.TabIndex = 33
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(6, 249)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 25)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Hozzáadás"
        Me.Button2.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.Button2, "Új program hozzáadása")
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CheckBox2)
        Me.GroupBox3.Controls.Add(Me.Panel1)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.TextBox1)
        Me.GroupBox3.Controls.Add(Me.Button5)
        Me.GroupBox3.Location = New System.Drawing.Point(590, 30)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(278, 380)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Szűrők"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(260, 17)
        Me.CheckBox2.TabIndex = 0
        Me.CheckBox2.Text = "Szűrők használata"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.C1)
        Me.Panel1.Controls.Add(Me.D1)
        Me.Panel1.Controls.Add(Me.C2)
        Me.Panel1.Controls.Add(Me.D2)
        Me.Panel1.Controls.Add(Me.C3)
        Me.Panel1.Controls.Add(Me.D3)
        Me.Panel1.Controls.Add(Me.C4)
        Me.Panel1.Controls.Add(Me.D4)
        Me.Panel1.Controls.Add(Me.C5)
        Me.Panel1.Controls.Add(Me.D5)
        Me.Panel1.Controls.Add(Me.C6)
        Me.Panel1.Controls.Add(Me.D6)
        Me.Panel1.Controls.Add(Me.C7)
        Me.Panel1.Controls.Add(Me.D7)
        Me.Panel1.Controls.Add(Me.C8)
        Me.Panel1.Controls.Add(Me.D8)
        Me.Panel1.Controls.Add(Me.C9)
        Me.Panel1.Controls.Add(Me.D9)
        Me.Panel1.Controls.Add(Me.C10)
        Me.Panel1.Controls.Add(Me.D10)
        Me.Panel1.Controls.Add(Me.C11)
        Me.Panel1.Controls.Add(Me.D11)
        Me.Panel1.Controls.Add(Me.C12)
        Me.Panel1.Controls.Add(Me.D12)
        Me.Panel1.Controls.Add(Me.C13)
        Me.Panel1.Controls.Add(Me.D13)
        Me.Panel1.Controls.Add(Me.C14)
        Me.Panel1.Controls.Add(Me.D14)
        Me.Panel1.Controls.Add(Me.VS1)
        Me.Panel1.Controls.Add(Me.ScrollBar1)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(6, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(266, 284)
        Me.Panel1.TabIndex = 1
        '
        'C1
        '
        Me.C1.AutoEllipsis = True
        Me.C1.Location = New System.Drawing.Point(3, 2)
        Me.C1.Name = "C1"
        Me.C1.Size = New System.Drawing.Size(190, 17)
        Me.C1.TabIndex = 0
        Me.C1.Text = "C1"
        Me.C1.UseVisualStyleBackColor = True
        Me.C1.Visible = False
        '
        'D1
        '
        Me.D1.AutoSize = True
        Me.D1.Location = New System.Drawing.Point(198, 4)
        Me.D1.Name = "D1"
        Me.D1.Size = New System.Drawing.Size(40, 13)
        Me.D1.TabIndex = 1
        Me.D1.TabStop = True
        Me.D1.Text = "Törlés"
        Me.D1.Visible = False
        '
        'C2
        '
        Me.C2.AutoEllipsis = True
        Me.C2.Location = New System.Drawing.Point(3, 22)
        Me.C2.Name = "C2"
        Me.C2.Size = New System.Drawing.Size(190, 17)
        Me.C2.TabIndex = 2
        Me.C2.Text = "C2"
        Me.C2.UseVisualStyleBackColor = True
        Me.C2.Visible = False
        '
        'D2
        '
        Me.D2.AutoSize = True
        Me.D2.Location = New System.Drawing.Point(198, 24)
        Me.D2.Name = "D2"
        Me.D2.Size = New System.Drawing.Size(40, 13)
        Me.D2.TabIndex = 3
        Me.D2.TabStop = True
        Me.D2.Text = "Törlés"
        Me.D2.Visible = False
        '
        'C3
        '
        Me.C3.AutoEllipsis = True
        Me.C3.Location = New System.Drawing.Point(3, 42)
        Me.C3.Name = "C3"
        Me.C3.Size = New System.Drawing.Size(190, 17)
        Me.C3.TabIndex = 4
        Me.C3.Text = "C3"
        Me.C3.UseVisualStyleBackColor = True
        Me.C3.Visible = False
        '
        'D3
        '
        Me.D3.AutoSize = True
        Me.D3.Location = New System.Drawing.Point(198, 44)
        Me.D3.Name = "D3"
        Me.D3.Size = New System.Drawing.Size(40, 13)
        Me.D3.TabIndex = 5
        Me.D3.TabStop = True
        Me.D3.Text = "Törlés"
        Me.D3.Visible = False
        '
        'C4
        '
        Me.C4.AutoEllipsis = True
        Me.C4.Location = New System.Drawing.Point(3, 62)
        Me.C4.Name = "C4"
        Me.C4.Size = New System.Drawing.Size(190, 17)
        Me.C4.TabIndex = 6
        Me.C4.Text = "C4"
        Me.C4.UseVisualStyleBackColor = True
        Me.C4.Visible = False
        '
        'D4
        '
        Me.D4.AutoSize = True
        Me.D4.Location = New System.Drawing.Point(198, 64)
        Me.D4.Name = "D4"
        Me.D4.Size = New System.Drawing.Size(40, 13)
        Me.D4.TabIndex = 7
        Me.D4.TabStop = True
        Me.D4.Text = "Törlés"
        Me.D4.Visible = False
        '
        'C5
        '
        Me.C5.AutoEllipsis = True
        Me.C5.Location = New System.Drawing.Point(3, 82)
        Me.C5.Name = "C5"
        Me.C5.Size = New System.Drawing.Size(190, 17)
        Me.C5.TabIndex = 8
        Me.C5.Text = "C5"
        Me.C5.UseVisualStyleBackColor = True
        Me.C5.Visible = False
        '
        'D5
        '
        Me.D5.AutoSize = True
        Me.D5.Location = New System.Drawing.Point(198, 84)
        Me.D5.Name = "D5"
        Me.D5.Size = New System.Drawing.Size(40, 13)
        Me.D5.TabIndex = 9
        Me.D5.TabStop = True
        Me.D5.Text = "Törlés"
        Me.D5.Visible = False
        '
        'C6
        '
        Me.C6.AutoEllipsis = True
        Me.C6.Location = New System.Drawing.Point(3, 102)
        Me.C6.Name = "C6"
        Me.C6.Size = New System.Drawing.Size(190, 17)
        Me.C6.TabIndex = 10
        Me.C6.Text = "C6"
        Me.C6.UseVisualStyleBackColor = True
        Me.C6.Visible = False
        '
        'D6
        '
        Me.D6.AutoSize = True
        Me.D6.Location = New System.Drawing.Point(198, 104)
        Me.D6.Name = "D6"
        Me.D6.Size = New System.Drawing.Size(40, 13)
        Me.D6.TabIndex = 11
        Me.D6.TabStop = True
        Me.D6.Text = "Törlés"
        Me.D6.Visible = False
        '
        'C7
        '
        Me.C7.AutoEllipsis = True
        Me.C7.Location = New System.Drawing.Point(3, 122)
        Me.C7.Name = "C7"
        Me.C7.Size = New System.Drawing.Size(190, 17)
        Me.C7.TabIndex = 12
        Me.C7.Text = "C7"
        Me.C7.UseVisualStyleBackColor = True
        Me.C7.Visible = False
        '
        'D7
        '
        Me.D7.AutoSize = True
        Me.D7.Location = New System.Drawing.Point(198, 124)
        Me.D7.Name = "D7"
        Me.D7.Size = New System.Drawing.Size(40, 13)
        Me.D7.TabIndex = 13
        Me.D7.TabStop = True
        Me.D7.Text = "Törlés"
        Me.D7.Visible = False
        '
        'C8
        '
        Me.C8.AutoEllipsis = True
        Me.C8.Location = New System.Drawing.Point(3, 142)
        Me.C8.Name = "C8"
        Me.C8.Size = New System.Drawing.Size(190, 17)
        Me.C8.TabIndex = 14
        Me.C8.Text = "C8"
        Me.C8.UseVisualStyleBackColor = True
        Me.C8.Visible = False
        '
        'D8
        '
        Me.D8.AutoSize = True
        Me.D8.Location = New System.Drawing.Point(198, 144)
        Me.D8.Name = "D8"
        Me.D8.Size = New System.Drawing.Size(40, 13)
        Me.D8.TabIndex = 15
        Me.D8.TabStop = True
        Me.D8.Text = "Törlés"
        Me.D8.Visible = False
        '
        'C9
        '
        Me.C9.AutoEllipsis = True
        Me.C9.Location = New System.Drawing.Point(3, 162)
        Me.C9.Name = "C9"
        Me.C9.Size = New System.Drawing.Size(190, 17)
        Me.C9.TabIndex = 16
        Me.C9.Text = "C9"
        Me.C9.UseVisualStyleBackColor = True
        Me.C9.Visible = False
        '
        'D9
        '
        Me.D9.AutoSize = True
        Me.D9.Location = New System.Drawing.Point(198, 164)
        Me.D9.Name = "D9"
        Me.D9.Size = New System.Drawing.Size(40, 13)
        Me.D9.TabIndex = 17
        Me.D9.TabStop = True
        Me.D9.Text = "Törlés"
        Me.D9.Visible = False
        '
        'C10
        '
        Me.C10.AutoEllipsis = True
        Me.C10.Location = New System.Drawing.Point(3, 182)
        Me.C10.Name = "C10"
        Me.C10.Size = New System.Drawing.Size(190, 17)
        Me.C10.TabIndex = 18
        Me.C10.Text = "C10"
        Me.C10.UseVisualStyleBackColor = True
        Me.C10.Visible = False
        '
        'D10
        '
        Me.D10.AutoSize = True
        Me.D10.Location = New System.Drawing.Point(198, 184)
        Me.D10.Name = "D10"
        Me.D10.Size = New System.Drawing.Size(40, 13)
        Me.D10.TabIndex = 19
        Me.D10.TabStop = True
        Me.D10.Text = "Törlés"
        Me.D10.Visible = False
        '
        'C11
        '
        Me.C11.AutoEllipsis = True
        Me.C11.Location = New System.Drawing.Point(3, 202)
        Me.C11.Name = "C11"
        Me.C11.Size = New System.Drawing.Size(190, 17)
        Me.C11.TabIndex = 20
        Me.C11.Text = "C11"
        Me.C11.UseVisualStyleBackColor = True
        Me.C11.Visible = False
        '
        'D11
        '
        Me.D11.AutoSize = True
        Me.D11.Location = New System.Drawing.Point(198, 204)
        Me.D11.Name = "D11"
        Me.D11.Size = New System.Drawing.Size(40, 13)
        Me.D11.TabIndex = 21
        Me.D11.TabStop = True
        Me.D11.Text = "Törlés"
        Me.D11.Visible = False
        '
        'C12
        '
        Me.C12.AutoEllipsis = True
        Me.C12.Location = New System.Drawing.Point(3, 222)
        Me.C12.Name = "C12"
        Me.C12.Size = New System.Drawing.Size(190, 17)
        Me.C12.TabIndex = 22
        Me.C12.Text = "C12"
        Me.C12.UseVisualStyleBackColor = True
        Me.C12.Visible = False
        '
        'D12
        '
        Me.D12.AutoSize = True
        Me.D12.Location = New System.Drawing.Point(198, 224)
        Me.D12.Name = "D12"
        Me.D12.Size = New System.Drawing.Size(40, 13)
        Me.D12.TabIndex = 23
        Me.D12.TabStop = True
        Me.D12.Text = "Törlés"
        Me.D12.Visible = False
        '
        'C13
        '
        Me.C13.AutoEllipsis = True
        Me.C13.Location = New System.Drawing.Point(3, 242)
        Me.C13.Name = "C13"
        Me.C13.Size = New System.Drawing.Size(190, 17)
        Me.C13.TabIndex = 24
        Me.C13.Text = "C13"
        Me.C13.UseVisualStyleBackColor = True
        Me.C13.Visible = False
        '
        'D13
        '
        Me.D13.AutoSize = True
        Me.D13.Location = New System.Drawing.Point(198, 244)
        Me.D13.Name = "D13"
        Me.D13.Size = New System.Drawing.Size(40, 13)
        Me.D13.TabIndex = 25
        Me.D13.TabStop = True
        Me.D13.Text = "Törlés"
        Me.D13.Visible = False
        '
        'C14
        '
        Me.C14.AutoEllipsis = True
        Me.C14.Location = New System.Drawing.Point(3, 262)
        Me.C14.Name = "C14"
        Me.C14.Size = New System.Drawing.Size(190, 17)
        Me.C14.TabIndex = 26
        Me.C14.Text = "C14"
        Me.C14.UseVisualStyleBackColor = True
        Me.C14.Visible = False
        '
        'D14
        '
        Me.D14.AutoSize = True
        Me.D14.Location = New System.Drawing.Point(198, 264)
        Me.D14.Name = "D14"
        Me.D14.Size = New System.Drawing.Size(40, 13)
        Me.D14.TabIndex = 27
        Me.D14.TabStop = True
        Me.D14.Text = "Törlés"
        Me.D14.Visible = False
        '
        'VS1
        '
        Me.VS1.Enabled = False
        Me.VS1.LargeChange = 10
        Me.VS1.Location = New System.Drawing.Point(249, 0)
        Me.VS1.Maximum = 0
        Me.VS1.Name = "VS1"
        Me.VS1.Size = New System.Drawing.Size(17, 284)
        Me.VS1.TabIndex = 28
        '
        'ScrollBar1
        '
        Me.ScrollBar1.Enabled = False
        Me.ScrollBar1.LargeChange = 10
        Me.ScrollBar1.Location = New System.Drawing.Point(249, 0)
        Me.ScrollBar1.Maximum = 0
        Me.ScrollBar1.Name = "ScrollBar1"
        Me.ScrollBar1.Size = New System.Drawing.Size(17, 284)
        Me.ScrollBar1.TabIndex = 29
        Me.ScrollBar1.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 330)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(130, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Új szűrő (pl. *.doc):"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(6, 348)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(170, 20)
        Me.TextBox1.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.TextBox1, "Szűrő, például *.doc; Enter vagy Hozzáadás")
        '
        'Button5
        '
        Me.Button5.Enabled = False
        Me.Button5.Location = New System.Drawing.Point(182, 346)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(88, 24)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "Hozzáadás"
        Me.Button5.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.Button5, "Szűrő hozzáadása")
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.TextBox2)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.TextBox3)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.TextBox4)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.TextBox6)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 416)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(430, 116)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "FTP"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Kiszolgáló:"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(110, 19)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(310, 20)
        Me.TextBox2.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.TextBox2, "Az FTP kiszolgáló címe")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Felhasználónév:"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(110, 43)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(310, 20)
        Me.TextBox3.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Jelszó:"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(110, 67)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox4.Size = New System.Drawing.Size(310, 20)
        Me.TextBox4.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 94)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Mappa:"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(110, 91)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(310, 20)
        Me.TextBox6.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.TextBox6, "Mappa a kiszolgálón (üresen a gyökérmappa)")
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Button13)
        Me.GroupBox5.Controls.Add(Me.Button4)
        Me.GroupBox5.Controls.Add(Me.Button7)
        Me.GroupBox5.Controls.Add(Me.Button12)
        Me.GroupBox5.Controls.Add(Me.Button3)
        Me.GroupBox5.Controls.Add(Me.Button6)
        Me.GroupBox5.Controls.Add(Me.CheckBox1)
        Me.GroupBox5.Location = New System.Drawing.Point(448, 416)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(420, 116)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Műveletek"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(8, 19)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(130, 28)
        Me.Button13.TabIndex = 0
        Me.Button13.Text = "Szinkronizálás"
        Me.Button13.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.Button13, "Mappák összehasonlítása és szinkronizálása")
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(144, 19)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(130, 28)
        Me.Button4.TabIndex = 1
        Me.Button4.Text = "Másolás"
        Me.Button4.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.Button4, "A kijelölt feladatok és programok másolása egy mappába")
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(280, 19)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(130, 28)
        Me.Button7.TabIndex = 2
        Me.Button7.Text = "FTP mentés"
        Me.Button7.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.Button7, "Mentés FTP kiszolgálóra")
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(8, 51)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(130, 28)
        Me.Button12.TabIndex = 3
        Me.Button12.Text = "Időzítés"
        Me.Button12.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.Button12, "Időzített mentés beállítása")
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(144, 51)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(130, 28)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "Becsomagolás"
        Me.Button3.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.Button3, "A kijelölt feladatok és programok becsomagolása")
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(280, 51)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(130, 28)
        Me.Button6.TabIndex = 5
        Me.Button6.Text = "Fájl küldése"
        Me.Button6.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.Button6, "Fájl küldése más felhasználónak")
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(8, 89)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(400, 17)
        Me.CheckBox1.TabIndex = 6
        Me.CheckBox1.Text = "Automatikus indítás a Windows indulásakor"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.folyamat})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 538)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(880, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 8
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'folyamat
        '
        Me.folyamat.Name = "folyamat"
        Me.folyamat.Size = New System.Drawing.Size(865, 17)
        Me.folyamat.Spring = True
        Me.folyamat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'megjelenit
        '
        Me.megjelenit.Interval = 10
        '
        'eltuntet
        '
        Me.eltuntet.Interval = 10
        '
        'START
        '
        Me.START.Enabled = True
        Me.START.Interval = 100
        '
        'ProgressTimer
        '
        Me.ProgressTimer.Interval = 10
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 60000
        '
        'LFEL
        '
        Me.LFEL.Interval = 10
        '
        'Mp5Timer
        '
        Me.Mp5Timer.Enabled = True
        Me.Mp5Timer.Interval = 5000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(880, 560)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = My.Resources.PD50
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Szinkronizálás"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
