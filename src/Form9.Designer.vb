Partial Class Form9
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form9))
        Me.BSlotLabel1 = New System.Windows.Forms.Label
        Me.BSlotLabel2 = New System.Windows.Forms.Label
        Me.BSlotLabel4 = New System.Windows.Forms.Label
        Me.BSlotLabel3 = New System.Windows.Forms.Label
        Me.BSlotLabel8 = New System.Windows.Forms.Label
        Me.BSlotLabel7 = New System.Windows.Forms.Label
        Me.BSlotLabel6 = New System.Windows.Forms.Label
        Me.BSlotLabel5 = New System.Windows.Forms.Label
        Me.BSlotLabel16 = New System.Windows.Forms.Label
        Me.BSlotLabel15 = New System.Windows.Forms.Label
        Me.BSlotLabel14 = New System.Windows.Forms.Label
        Me.BSlotLabel13 = New System.Windows.Forms.Label
        Me.BSlotLabel12 = New System.Windows.Forms.Label
        Me.BSlotLabel11 = New System.Windows.Forms.Label
        Me.BSlotLabel10 = New System.Windows.Forms.Label
        Me.BSlotLabel9 = New System.Windows.Forms.Label
        Me.BSlotLabel25 = New System.Windows.Forms.Label
        Me.BSlotLabel24 = New System.Windows.Forms.Label
        Me.BSlotLabel23 = New System.Windows.Forms.Label
        Me.BSlotLabel22 = New System.Windows.Forms.Label
        Me.BSlotLabel21 = New System.Windows.Forms.Label
        Me.BSlotLabel20 = New System.Windows.Forms.Label
        Me.BSlotLabel19 = New System.Windows.Forms.Label
        Me.BSlotLabel18 = New System.Windows.Forms.Label
        Me.BSlotLabel17 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.VScrollBar2 = New System.Windows.Forms.VScrollBar
        Me.JSlotLabel25 = New System.Windows.Forms.Label
        Me.JSlotLabel24 = New System.Windows.Forms.Label
        Me.JSlotLabel23 = New System.Windows.Forms.Label
        Me.JSlotLabel22 = New System.Windows.Forms.Label
        Me.JSlotLabel21 = New System.Windows.Forms.Label
        Me.JSlotLabel20 = New System.Windows.Forms.Label
        Me.HoverLabel19 = New System.Windows.Forms.Label
        Me.HoverLabel18 = New System.Windows.Forms.Label
        Me.HoverLabel17 = New System.Windows.Forms.Label
        Me.HoverLabel16 = New System.Windows.Forms.Label
        Me.HoverLabel15 = New System.Windows.Forms.Label
        Me.HoverLabel14 = New System.Windows.Forms.Label
        Me.HoverLabel13 = New System.Windows.Forms.Label
        Me.HoverLabel12 = New System.Windows.Forms.Label
        Me.HoverLabel11 = New System.Windows.Forms.Label
        Me.HoverLabel10 = New System.Windows.Forms.Label
        Me.HoverLabel9 = New System.Windows.Forms.Label
        Me.HoverLabel8 = New System.Windows.Forms.Label
        Me.HoverLabel7 = New System.Windows.Forms.Label
        Me.HoverLabel6 = New System.Windows.Forms.Label
        Me.HoverLabel5 = New System.Windows.Forms.Label
        Me.HoverLabel4 = New System.Windows.Forms.Label
        Me.HoverLabel3 = New System.Windows.Forms.Label
        Me.HoverLabel2 = New System.Windows.Forms.Label
        Me.HoverLabel1 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.ClickImage25 = New System.Windows.Forms.PictureBox
        Me.ClickImage24 = New System.Windows.Forms.PictureBox
        Me.ClickImage23 = New System.Windows.Forms.PictureBox
        Me.ClickImage22 = New System.Windows.Forms.PictureBox
        Me.ClickImage21 = New System.Windows.Forms.PictureBox
        Me.ClickImage20 = New System.Windows.Forms.PictureBox
        Me.ClickImage19 = New System.Windows.Forms.PictureBox
        Me.ClickImage18 = New System.Windows.Forms.PictureBox
        Me.ClickImage17 = New System.Windows.Forms.PictureBox
        Me.ClickImage16 = New System.Windows.Forms.PictureBox
        Me.ClickImage15 = New System.Windows.Forms.PictureBox
        Me.ClickImage14 = New System.Windows.Forms.PictureBox
        Me.ClickImage13 = New System.Windows.Forms.PictureBox
        Me.ClickImage12 = New System.Windows.Forms.PictureBox
        Me.ClickImage11 = New System.Windows.Forms.PictureBox
        Me.ClickImage10 = New System.Windows.Forms.PictureBox
        Me.ClickImage9 = New System.Windows.Forms.PictureBox
        Me.ClickImage8 = New System.Windows.Forms.PictureBox
        Me.ClickImage7 = New System.Windows.Forms.PictureBox
        Me.ClickImage6 = New System.Windows.Forms.PictureBox
        Me.ClickImage5 = New System.Windows.Forms.PictureBox
        Me.ClickImage4 = New System.Windows.Forms.PictureBox
        Me.ClickImage3 = New System.Windows.Forms.PictureBox
        Me.P2 = New System.Windows.Forms.PictureBox
        Me.P1 = New System.Windows.Forms.PictureBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.modpan = New System.Windows.Forms.Panel
        Me.modositva = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.SzinkronizálásToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ÖsszehasonlításToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SzinkronizálásToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.BalOldalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TallózásToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TörlésToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.JobbOldalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TallózásToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TörlésToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.BeállításokToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BalNyílToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EgyenlőToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.JobbNyílToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MjMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MbMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KijelöltFájlokTörléseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KijelöltToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.JobbraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ÜresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BalraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MegfordítToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BezárásToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BeállításokToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MódosításDátumánakMegjelenítéseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SssMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RrrrMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MmmmMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListBox5 = New System.Windows.Forms.ListBox
        Me.ListBox3 = New System.Windows.Forms.ListBox
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.folyamat = New System.Windows.Forms.ToolStripStatusLabel
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.SyncWorker = New System.ComponentModel.BackgroundWorker
        Me.PollTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SecondWorker = New System.ComponentModel.BackgroundWorker
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.ClickImage25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClickImage24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClickImage23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClickImage22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClickImage21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClickImage20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClickImage19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClickImage18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClickImage17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClickImage16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClickImage15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClickImage14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClickImage13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClickImage12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClickImage11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClickImage10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClickImage9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClickImage8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClickImage7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClickImage6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClickImage5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClickImage4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClickImage3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.modpan.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        'BSlotLabel1
        Me.BSlotLabel1.BackColor = System.Drawing.Color.White
        Me.BSlotLabel1.Location = New System.Drawing.Point(21, 10)
        Me.BSlotLabel1.Name = "B1"
        Me.BSlotLabel1.Size = New System.Drawing.Size(454, 19)
        Me.BSlotLabel1.TabIndex = 0
        Me.BSlotLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'BSlotLabel2
        Me.BSlotLabel2.Location = New System.Drawing.Point(21, 30)
        Me.BSlotLabel2.Name = "B2"
        Me.BSlotLabel2.Size = New System.Drawing.Size(454, 19)
        Me.BSlotLabel2.TabIndex = 1
        Me.BSlotLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'BSlotLabel4
        Me.BSlotLabel4.Location = New System.Drawing.Point(21, 70)
        Me.BSlotLabel4.Name = "B4"
        Me.BSlotLabel4.Size = New System.Drawing.Size(454, 19)
        Me.BSlotLabel4.TabIndex = 3
        Me.BSlotLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'BSlotLabel3
        Me.BSlotLabel3.Location = New System.Drawing.Point(21, 50)
        Me.BSlotLabel3.Name = "B3"
        Me.BSlotLabel3.Size = New System.Drawing.Size(454, 19)
        Me.BSlotLabel3.TabIndex = 2
        Me.BSlotLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'BSlotLabel8
        Me.BSlotLabel8.Location = New System.Drawing.Point(21, 150)
        Me.BSlotLabel8.Name = "B8"
        Me.BSlotLabel8.Size = New System.Drawing.Size(454, 19)
        Me.BSlotLabel8.TabIndex = 7
        Me.BSlotLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'BSlotLabel7
        Me.BSlotLabel7.Location = New System.Drawing.Point(21, 130)
        Me.BSlotLabel7.Name = "B7"
        Me.BSlotLabel7.Size = New System.Drawing.Size(454, 19)
        Me.BSlotLabel7.TabIndex = 6
        Me.BSlotLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'BSlotLabel6
        Me.BSlotLabel6.Location = New System.Drawing.Point(21, 110)
        Me.BSlotLabel6.Name = "B6"
        Me.BSlotLabel6.Size = New System.Drawing.Size(454, 19)
        Me.BSlotLabel6.TabIndex = 5
        Me.BSlotLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'BSlotLabel5
        Me.BSlotLabel5.Location = New System.Drawing.Point(21, 90)
        Me.BSlotLabel5.Name = "B5"
        Me.BSlotLabel5.Size = New System.Drawing.Size(454, 19)
        Me.BSlotLabel5.TabIndex = 4
        Me.BSlotLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'BSlotLabel16
        Me.BSlotLabel16.Location = New System.Drawing.Point(21, 310)
        Me.BSlotLabel16.Name = "B16"
        Me.BSlotLabel16.Size = New System.Drawing.Size(454, 19)
        Me.BSlotLabel16.TabIndex = 15
        Me.BSlotLabel16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'BSlotLabel15
        Me.BSlotLabel15.Location = New System.Drawing.Point(21, 290)
        Me.BSlotLabel15.Name = "B15"
        Me.BSlotLabel15.Size = New System.Drawing.Size(454, 19)
        Me.BSlotLabel15.TabIndex = 14
        Me.BSlotLabel15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'BSlotLabel14
        Me.BSlotLabel14.Location = New System.Drawing.Point(21, 270)
        Me.BSlotLabel14.Name = "B14"
        Me.BSlotLabel14.Size = New System.Drawing.Size(454, 19)
        Me.BSlotLabel14.TabIndex = 13
        Me.BSlotLabel14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'BSlotLabel13
        Me.BSlotLabel13.Location = New System.Drawing.Point(21, 250)
        Me.BSlotLabel13.Name = "B13"
        Me.BSlotLabel13.Size = New System.Drawing.Size(454, 19)
        Me.BSlotLabel13.TabIndex = 12
        Me.BSlotLabel13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'BSlotLabel12
        Me.BSlotLabel12.Location = New System.Drawing.Point(21, 230)
        Me.BSlotLabel12.Name = "B12"
        Me.BSlotLabel12.Size = New System.Drawing.Size(454, 19)
        Me.BSlotLabel12.TabIndex = 11
        Me.BSlotLabel12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'BSlotLabel11
        Me.BSlotLabel11.Location = New System.Drawing.Point(21, 210)
        Me.BSlotLabel11.Name = "B11"
        Me.BSlotLabel11.Size = New System.Drawing.Size(454, 19)
        Me.BSlotLabel11.TabIndex = 10
        Me.BSlotLabel11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'BSlotLabel10
        Me.BSlotLabel10.Location = New System.Drawing.Point(21, 190)
        Me.BSlotLabel10.Name = "B10"
        Me.BSlotLabel10.Size = New System.Drawing.Size(454, 19)
        Me.BSlotLabel10.TabIndex = 9
        Me.BSlotLabel10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'BSlotLabel9
        Me.BSlotLabel9.Location = New System.Drawing.Point(21, 170)
        Me.BSlotLabel9.Name = "B9"
        Me.BSlotLabel9.Size = New System.Drawing.Size(454, 19)
        Me.BSlotLabel9.TabIndex = 8
        Me.BSlotLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'BSlotLabel25
        Me.BSlotLabel25.Location = New System.Drawing.Point(21, 490)
        Me.BSlotLabel25.Name = "B25"
        Me.BSlotLabel25.Size = New System.Drawing.Size(454, 19)
        Me.BSlotLabel25.TabIndex = 24
        Me.BSlotLabel25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'BSlotLabel24
        Me.BSlotLabel24.Location = New System.Drawing.Point(21, 470)
        Me.BSlotLabel24.Name = "B24"
        Me.BSlotLabel24.Size = New System.Drawing.Size(454, 19)
        Me.BSlotLabel24.TabIndex = 23
        Me.BSlotLabel24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'BSlotLabel23
        Me.BSlotLabel23.Location = New System.Drawing.Point(21, 450)
        Me.BSlotLabel23.Name = "B23"
        Me.BSlotLabel23.Size = New System.Drawing.Size(454, 19)
        Me.BSlotLabel23.TabIndex = 22
        Me.BSlotLabel23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'BSlotLabel22
        Me.BSlotLabel22.Location = New System.Drawing.Point(21, 430)
        Me.BSlotLabel22.Name = "B22"
        Me.BSlotLabel22.Size = New System.Drawing.Size(454, 19)
        Me.BSlotLabel22.TabIndex = 21
        Me.BSlotLabel22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'BSlotLabel21
        Me.BSlotLabel21.Location = New System.Drawing.Point(21, 410)
        Me.BSlotLabel21.Name = "B21"
        Me.BSlotLabel21.Size = New System.Drawing.Size(454, 19)
        Me.BSlotLabel21.TabIndex = 20
        Me.BSlotLabel21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'BSlotLabel20
        Me.BSlotLabel20.Location = New System.Drawing.Point(21, 390)
        Me.BSlotLabel20.Name = "B20"
        Me.BSlotLabel20.Size = New System.Drawing.Size(454, 19)
        Me.BSlotLabel20.TabIndex = 19
        Me.BSlotLabel20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'BSlotLabel19
        Me.BSlotLabel19.Location = New System.Drawing.Point(21, 370)
        Me.BSlotLabel19.Name = "B19"
        Me.BSlotLabel19.Size = New System.Drawing.Size(454, 19)
        Me.BSlotLabel19.TabIndex = 18
        Me.BSlotLabel19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'BSlotLabel18
        Me.BSlotLabel18.Location = New System.Drawing.Point(21, 350)
        Me.BSlotLabel18.Name = "B18"
        Me.BSlotLabel18.Size = New System.Drawing.Size(454, 19)
        Me.BSlotLabel18.TabIndex = 17
        Me.BSlotLabel18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'BSlotLabel17
        Me.BSlotLabel17.Location = New System.Drawing.Point(21, 330)
        Me.BSlotLabel17.Name = "B17"
        Me.BSlotLabel17.Size = New System.Drawing.Size(454, 19)
        Me.BSlotLabel17.TabIndex = 16
        Me.BSlotLabel17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Panel1
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.VScrollBar1)
        Me.Panel1.Controls.Add(Me.BSlotLabel25)
        Me.Panel1.Controls.Add(Me.BSlotLabel24)
        Me.Panel1.Controls.Add(Me.BSlotLabel23)
        Me.Panel1.Controls.Add(Me.BSlotLabel22)
        Me.Panel1.Controls.Add(Me.BSlotLabel21)
        Me.Panel1.Controls.Add(Me.BSlotLabel20)
        Me.Panel1.Controls.Add(Me.BSlotLabel19)
        Me.Panel1.Controls.Add(Me.BSlotLabel18)
        Me.Panel1.Controls.Add(Me.BSlotLabel17)
        Me.Panel1.Controls.Add(Me.BSlotLabel16)
        Me.Panel1.Controls.Add(Me.BSlotLabel15)
        Me.Panel1.Controls.Add(Me.BSlotLabel14)
        Me.Panel1.Controls.Add(Me.BSlotLabel13)
        Me.Panel1.Controls.Add(Me.BSlotLabel12)
        Me.Panel1.Controls.Add(Me.BSlotLabel11)
        Me.Panel1.Controls.Add(Me.BSlotLabel10)
        Me.Panel1.Controls.Add(Me.BSlotLabel9)
        Me.Panel1.Controls.Add(Me.BSlotLabel8)
        Me.Panel1.Controls.Add(Me.BSlotLabel7)
        Me.Panel1.Controls.Add(Me.BSlotLabel6)
        Me.Panel1.Controls.Add(Me.BSlotLabel5)
        Me.Panel1.Controls.Add(Me.BSlotLabel4)
        Me.Panel1.Controls.Add(Me.BSlotLabel3)
        Me.Panel1.Controls.Add(Me.BSlotLabel2)
        Me.Panel1.Controls.Add(Me.BSlotLabel1)
        Me.Panel1.Location = New System.Drawing.Point(2, 162)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(485, 520)
        Me.Panel1.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.Panel1, "Baloldalt elhelyezkedő elemek")
        'VScrollBar1
        Me.VScrollBar1.Enabled = False
        Me.VScrollBar1.Location = New System.Drawing.Point(1, 1)
        Me.VScrollBar1.Maximum = 9
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(15, 516)
        Me.VScrollBar1.SmallChange = 5
        Me.VScrollBar1.TabIndex = 25
        'Panel2
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.VScrollBar2)
        Me.Panel2.Controls.Add(Me.JSlotLabel25)
        Me.Panel2.Controls.Add(Me.JSlotLabel24)
        Me.Panel2.Controls.Add(Me.JSlotLabel23)
        Me.Panel2.Controls.Add(Me.JSlotLabel22)
        Me.Panel2.Controls.Add(Me.JSlotLabel21)
        Me.Panel2.Controls.Add(Me.JSlotLabel20)
        Me.Panel2.Controls.Add(Me.HoverLabel19)
        Me.Panel2.Controls.Add(Me.HoverLabel18)
        Me.Panel2.Controls.Add(Me.HoverLabel17)
        Me.Panel2.Controls.Add(Me.HoverLabel16)
        Me.Panel2.Controls.Add(Me.HoverLabel15)
        Me.Panel2.Controls.Add(Me.HoverLabel14)
        Me.Panel2.Controls.Add(Me.HoverLabel13)
        Me.Panel2.Controls.Add(Me.HoverLabel12)
        Me.Panel2.Controls.Add(Me.HoverLabel11)
        Me.Panel2.Controls.Add(Me.HoverLabel10)
        Me.Panel2.Controls.Add(Me.HoverLabel9)
        Me.Panel2.Controls.Add(Me.HoverLabel8)
        Me.Panel2.Controls.Add(Me.HoverLabel7)
        Me.Panel2.Controls.Add(Me.HoverLabel6)
        Me.Panel2.Controls.Add(Me.HoverLabel5)
        Me.Panel2.Controls.Add(Me.HoverLabel4)
        Me.Panel2.Controls.Add(Me.HoverLabel3)
        Me.Panel2.Controls.Add(Me.HoverLabel2)
        Me.Panel2.Controls.Add(Me.HoverLabel1)
        Me.Panel2.Location = New System.Drawing.Point(534, 162)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(485, 520)
        Me.Panel2.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.Panel2, "Jobboldalt elhelyezkedő elemek")
        'VScrollBar2
        Me.VScrollBar2.Enabled = False
        Me.VScrollBar2.Location = New System.Drawing.Point(466, 1)
        Me.VScrollBar2.Maximum = 9
        Me.VScrollBar2.Name = "VScrollBar2"
        Me.VScrollBar2.Size = New System.Drawing.Size(15, 516)
        Me.VScrollBar2.SmallChange = 5
        Me.VScrollBar2.TabIndex = 26
        'JSlotLabel25
        Me.JSlotLabel25.Location = New System.Drawing.Point(7, 490)
        Me.JSlotLabel25.Name = "J25"
        Me.JSlotLabel25.Size = New System.Drawing.Size(454, 19)
        Me.JSlotLabel25.TabIndex = 24
        Me.JSlotLabel25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'JSlotLabel24
        Me.JSlotLabel24.Location = New System.Drawing.Point(7, 470)
        Me.JSlotLabel24.Name = "J24"
        Me.JSlotLabel24.Size = New System.Drawing.Size(454, 19)
        Me.JSlotLabel24.TabIndex = 23
        Me.JSlotLabel24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'JSlotLabel23
        Me.JSlotLabel23.Location = New System.Drawing.Point(7, 450)
        Me.JSlotLabel23.Name = "J23"
        Me.JSlotLabel23.Size = New System.Drawing.Size(454, 19)
        Me.JSlotLabel23.TabIndex = 22
        Me.JSlotLabel23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'JSlotLabel22
        Me.JSlotLabel22.Location = New System.Drawing.Point(7, 430)
        Me.JSlotLabel22.Name = "J22"
        Me.JSlotLabel22.Size = New System.Drawing.Size(454, 19)
        Me.JSlotLabel22.TabIndex = 21
        Me.JSlotLabel22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'JSlotLabel21
        Me.JSlotLabel21.Location = New System.Drawing.Point(7, 410)
        Me.JSlotLabel21.Name = "J21"
        Me.JSlotLabel21.Size = New System.Drawing.Size(454, 19)
        Me.JSlotLabel21.TabIndex = 20
        Me.JSlotLabel21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'JSlotLabel20
        Me.JSlotLabel20.Location = New System.Drawing.Point(7, 390)
        Me.JSlotLabel20.Name = "J20"
        Me.JSlotLabel20.Size = New System.Drawing.Size(454, 19)
        Me.JSlotLabel20.TabIndex = 19
        Me.JSlotLabel20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'HoverLabel19
        Me.HoverLabel19.Location = New System.Drawing.Point(7, 370)
        Me.HoverLabel19.Name = "J19"
        Me.HoverLabel19.Size = New System.Drawing.Size(454, 19)
        Me.HoverLabel19.TabIndex = 18
        Me.HoverLabel19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'HoverLabel18
        Me.HoverLabel18.Location = New System.Drawing.Point(7, 350)
        Me.HoverLabel18.Name = "J18"
        Me.HoverLabel18.Size = New System.Drawing.Size(454, 19)
        Me.HoverLabel18.TabIndex = 17
        Me.HoverLabel18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'HoverLabel17
        Me.HoverLabel17.Location = New System.Drawing.Point(7, 330)
        Me.HoverLabel17.Name = "J17"
        Me.HoverLabel17.Size = New System.Drawing.Size(454, 19)
        Me.HoverLabel17.TabIndex = 16
        Me.HoverLabel17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'HoverLabel16
        Me.HoverLabel16.Location = New System.Drawing.Point(7, 310)
        Me.HoverLabel16.Name = "J16"
        Me.HoverLabel16.Size = New System.Drawing.Size(454, 19)
        Me.HoverLabel16.TabIndex = 15
        Me.HoverLabel16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'HoverLabel15
        Me.HoverLabel15.Location = New System.Drawing.Point(7, 290)
        Me.HoverLabel15.Name = "J15"
        Me.HoverLabel15.Size = New System.Drawing.Size(454, 19)
        Me.HoverLabel15.TabIndex = 14
        Me.HoverLabel15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'HoverLabel14
        Me.HoverLabel14.Location = New System.Drawing.Point(7, 270)
        Me.HoverLabel14.Name = "J14"
        Me.HoverLabel14.Size = New System.Drawing.Size(454, 19)
        Me.HoverLabel14.TabIndex = 13
        Me.HoverLabel14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'HoverLabel13
        Me.HoverLabel13.Location = New System.Drawing.Point(7, 250)
        Me.HoverLabel13.Name = "J13"
        Me.HoverLabel13.Size = New System.Drawing.Size(454, 19)
        Me.HoverLabel13.TabIndex = 12
        Me.HoverLabel13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'HoverLabel12
        Me.HoverLabel12.Location = New System.Drawing.Point(7, 230)
        Me.HoverLabel12.Name = "J12"
        Me.HoverLabel12.Size = New System.Drawing.Size(454, 19)
        Me.HoverLabel12.TabIndex = 11
        Me.HoverLabel12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'HoverLabel11
        Me.HoverLabel11.Location = New System.Drawing.Point(7, 210)
        Me.HoverLabel11.Name = "J11"
        Me.HoverLabel11.Size = New System.Drawing.Size(454, 19)
        Me.HoverLabel11.TabIndex = 10
        Me.HoverLabel11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'HoverLabel10
        Me.HoverLabel10.Location = New System.Drawing.Point(7, 190)
        Me.HoverLabel10.Name = "J10"
        Me.HoverLabel10.Size = New System.Drawing.Size(454, 19)
        Me.HoverLabel10.TabIndex = 9
        Me.HoverLabel10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'HoverLabel9
        Me.HoverLabel9.Location = New System.Drawing.Point(7, 170)
        Me.HoverLabel9.Name = "J9"
        Me.HoverLabel9.Size = New System.Drawing.Size(454, 19)
        Me.HoverLabel9.TabIndex = 8
        Me.HoverLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'HoverLabel8
        Me.HoverLabel8.Location = New System.Drawing.Point(7, 150)
        Me.HoverLabel8.Name = "J8"
        Me.HoverLabel8.Size = New System.Drawing.Size(454, 19)
        Me.HoverLabel8.TabIndex = 7
        Me.HoverLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'HoverLabel7
        Me.HoverLabel7.Location = New System.Drawing.Point(7, 130)
        Me.HoverLabel7.Name = "J7"
        Me.HoverLabel7.Size = New System.Drawing.Size(454, 19)
        Me.HoverLabel7.TabIndex = 6
        Me.HoverLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'HoverLabel6
        Me.HoverLabel6.Location = New System.Drawing.Point(7, 110)
        Me.HoverLabel6.Name = "J6"
        Me.HoverLabel6.Size = New System.Drawing.Size(454, 19)
        Me.HoverLabel6.TabIndex = 5
        Me.HoverLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'HoverLabel5
        Me.HoverLabel5.Location = New System.Drawing.Point(7, 90)
        Me.HoverLabel5.Name = "J5"
        Me.HoverLabel5.Size = New System.Drawing.Size(454, 19)
        Me.HoverLabel5.TabIndex = 4
        Me.HoverLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'HoverLabel4
        Me.HoverLabel4.Location = New System.Drawing.Point(7, 70)
        Me.HoverLabel4.Name = "J4"
        Me.HoverLabel4.Size = New System.Drawing.Size(454, 19)
        Me.HoverLabel4.TabIndex = 3
        Me.HoverLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'HoverLabel3
        Me.HoverLabel3.Location = New System.Drawing.Point(7, 50)
        Me.HoverLabel3.Name = "J3"
        Me.HoverLabel3.Size = New System.Drawing.Size(454, 19)
        Me.HoverLabel3.TabIndex = 2
        Me.HoverLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'HoverLabel2
        Me.HoverLabel2.Location = New System.Drawing.Point(7, 30)
        Me.HoverLabel2.Name = "J2"
        Me.HoverLabel2.Size = New System.Drawing.Size(454, 19)
        Me.HoverLabel2.TabIndex = 1
        Me.HoverLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'HoverLabel1
        Me.HoverLabel1.Location = New System.Drawing.Point(7, 10)
        Me.HoverLabel1.Name = "J1"
        Me.HoverLabel1.Size = New System.Drawing.Size(454, 19)
        Me.HoverLabel1.TabIndex = 0
        Me.HoverLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Panel3
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.ClickImage25)
        Me.Panel3.Controls.Add(Me.ClickImage24)
        Me.Panel3.Controls.Add(Me.ClickImage23)
        Me.Panel3.Controls.Add(Me.ClickImage22)
        Me.Panel3.Controls.Add(Me.ClickImage21)
        Me.Panel3.Controls.Add(Me.ClickImage20)
        Me.Panel3.Controls.Add(Me.ClickImage19)
        Me.Panel3.Controls.Add(Me.ClickImage18)
        Me.Panel3.Controls.Add(Me.ClickImage17)
        Me.Panel3.Controls.Add(Me.ClickImage16)
        Me.Panel3.Controls.Add(Me.ClickImage15)
        Me.Panel3.Controls.Add(Me.ClickImage14)
        Me.Panel3.Controls.Add(Me.ClickImage13)
        Me.Panel3.Controls.Add(Me.ClickImage12)
        Me.Panel3.Controls.Add(Me.ClickImage11)
        Me.Panel3.Controls.Add(Me.ClickImage10)
        Me.Panel3.Controls.Add(Me.ClickImage9)
        Me.Panel3.Controls.Add(Me.ClickImage8)
        Me.Panel3.Controls.Add(Me.ClickImage7)
        Me.Panel3.Controls.Add(Me.ClickImage6)
        Me.Panel3.Controls.Add(Me.ClickImage5)
        Me.Panel3.Controls.Add(Me.ClickImage4)
        Me.Panel3.Controls.Add(Me.ClickImage3)
        Me.Panel3.Controls.Add(Me.P2)
        Me.Panel3.Controls.Add(Me.P1)
        Me.Panel3.Location = New System.Drawing.Point(488, 162)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(45, 520)
        Me.Panel3.TabIndex = 28
        'ClickImage25
        Me.ClickImage25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClickImage25.Image = CType(resources.GetObject("P25.Image"), System.Drawing.Image)
        Me.ClickImage25.Location = New System.Drawing.Point(13, 491)
        Me.ClickImage25.Name = "P25"
        Me.ClickImage25.Size = New System.Drawing.Size(16, 16)
        Me.ClickImage25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ClickImage25.TabIndex = 24
        Me.ClickImage25.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ClickImage25, "Nyíl irányának megváltoztatása")
        'ClickImage24
        Me.ClickImage24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClickImage24.Image = CType(resources.GetObject("P24.Image"), System.Drawing.Image)
        Me.ClickImage24.Location = New System.Drawing.Point(13, 471)
        Me.ClickImage24.Name = "P24"
        Me.ClickImage24.Size = New System.Drawing.Size(16, 16)
        Me.ClickImage24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ClickImage24.TabIndex = 23
        Me.ClickImage24.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ClickImage24, "Nyíl irányának megváltoztatása")
        'ClickImage23
        Me.ClickImage23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClickImage23.Image = CType(resources.GetObject("P23.Image"), System.Drawing.Image)
        Me.ClickImage23.Location = New System.Drawing.Point(13, 451)
        Me.ClickImage23.Name = "P23"
        Me.ClickImage23.Size = New System.Drawing.Size(16, 16)
        Me.ClickImage23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ClickImage23.TabIndex = 22
        Me.ClickImage23.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ClickImage23, "Nyíl irányának megváltoztatása")
        'ClickImage22
        Me.ClickImage22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClickImage22.Image = CType(resources.GetObject("P22.Image"), System.Drawing.Image)
        Me.ClickImage22.Location = New System.Drawing.Point(13, 431)
        Me.ClickImage22.Name = "P22"
        Me.ClickImage22.Size = New System.Drawing.Size(16, 16)
        Me.ClickImage22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ClickImage22.TabIndex = 21
        Me.ClickImage22.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ClickImage22, "Nyíl irányának megváltoztatása")
        'ClickImage21
        Me.ClickImage21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClickImage21.Image = CType(resources.GetObject("P21.Image"), System.Drawing.Image)
        Me.ClickImage21.Location = New System.Drawing.Point(13, 411)
        Me.ClickImage21.Name = "P21"
        Me.ClickImage21.Size = New System.Drawing.Size(16, 16)
        Me.ClickImage21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ClickImage21.TabIndex = 20
        Me.ClickImage21.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ClickImage21, "Nyíl irányának megváltoztatása")
        'ClickImage20
        Me.ClickImage20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClickImage20.Image = CType(resources.GetObject("P20.Image"), System.Drawing.Image)
        Me.ClickImage20.Location = New System.Drawing.Point(13, 391)
        Me.ClickImage20.Name = "P20"
        Me.ClickImage20.Size = New System.Drawing.Size(16, 16)
        Me.ClickImage20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ClickImage20.TabIndex = 19
        Me.ClickImage20.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ClickImage20, "Nyíl irányának megváltoztatása")
        'ClickImage19
        Me.ClickImage19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClickImage19.Image = CType(resources.GetObject("P19.Image"), System.Drawing.Image)
        Me.ClickImage19.Location = New System.Drawing.Point(13, 371)
        Me.ClickImage19.Name = "P19"
        Me.ClickImage19.Size = New System.Drawing.Size(16, 16)
        Me.ClickImage19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ClickImage19.TabIndex = 18
        Me.ClickImage19.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ClickImage19, "Nyíl irányának megváltoztatása")
        'ClickImage18
        Me.ClickImage18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClickImage18.Image = CType(resources.GetObject("P18.Image"), System.Drawing.Image)
        Me.ClickImage18.Location = New System.Drawing.Point(13, 351)
        Me.ClickImage18.Name = "P18"
        Me.ClickImage18.Size = New System.Drawing.Size(16, 16)
        Me.ClickImage18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ClickImage18.TabIndex = 17
        Me.ClickImage18.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ClickImage18, "Nyíl irányának megváltoztatása")
        'ClickImage17
        Me.ClickImage17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClickImage17.Image = CType(resources.GetObject("P17.Image"), System.Drawing.Image)
        Me.ClickImage17.Location = New System.Drawing.Point(13, 331)
        Me.ClickImage17.Name = "P17"
        Me.ClickImage17.Size = New System.Drawing.Size(16, 16)
        Me.ClickImage17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ClickImage17.TabIndex = 16
        Me.ClickImage17.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ClickImage17, "Nyíl irányának megváltoztatása")
        'ClickImage16
        Me.ClickImage16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClickImage16.Image = CType(resources.GetObject("P16.Image"), System.Drawing.Image)
        Me.ClickImage16.Location = New System.Drawing.Point(13, 311)
        Me.ClickImage16.Name = "P16"
        Me.ClickImage16.Size = New System.Drawing.Size(16, 16)
        Me.ClickImage16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ClickImage16.TabIndex = 15
        Me.ClickImage16.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ClickImage16, "Nyíl irányának megváltoztatása")
        'ClickImage15
        Me.ClickImage15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClickImage15.Image = CType(resources.GetObject("P15.Image"), System.Drawing.Image)
        Me.ClickImage15.Location = New System.Drawing.Point(13, 291)
        Me.ClickImage15.Name = "P15"
        Me.ClickImage15.Size = New System.Drawing.Size(16, 16)
        Me.ClickImage15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ClickImage15.TabIndex = 14
        Me.ClickImage15.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ClickImage15, "Nyíl irányának megváltoztatása")
        'ClickImage14
        Me.ClickImage14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClickImage14.Image = CType(resources.GetObject("P14.Image"), System.Drawing.Image)
        Me.ClickImage14.Location = New System.Drawing.Point(13, 271)
        Me.ClickImage14.Name = "P14"
        Me.ClickImage14.Size = New System.Drawing.Size(16, 16)
        Me.ClickImage14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ClickImage14.TabIndex = 13
        Me.ClickImage14.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ClickImage14, "Nyíl irányának megváltoztatása")
        'ClickImage13
        Me.ClickImage13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClickImage13.Image = CType(resources.GetObject("P13.Image"), System.Drawing.Image)
        Me.ClickImage13.Location = New System.Drawing.Point(13, 251)
        Me.ClickImage13.Name = "P13"
        Me.ClickImage13.Size = New System.Drawing.Size(16, 16)
        Me.ClickImage13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ClickImage13.TabIndex = 12
        Me.ClickImage13.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ClickImage13, "Nyíl irányának megváltoztatása")
        'ClickImage12
        Me.ClickImage12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClickImage12.Image = CType(resources.GetObject("P12.Image"), System.Drawing.Image)
        Me.ClickImage12.Location = New System.Drawing.Point(13, 231)
        Me.ClickImage12.Name = "P12"
        Me.ClickImage12.Size = New System.Drawing.Size(16, 16)
        Me.ClickImage12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ClickImage12.TabIndex = 11
        Me.ClickImage12.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ClickImage12, "Nyíl irányának megváltoztatása")
        'ClickImage11
        Me.ClickImage11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClickImage11.Image = CType(resources.GetObject("P11.Image"), System.Drawing.Image)
        Me.ClickImage11.Location = New System.Drawing.Point(13, 211)
        Me.ClickImage11.Name = "P11"
        Me.ClickImage11.Size = New System.Drawing.Size(16, 16)
        Me.ClickImage11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ClickImage11.TabIndex = 10
        Me.ClickImage11.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ClickImage11, "Nyíl irányának megváltoztatása")
        'ClickImage10
        Me.ClickImage10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClickImage10.Image = CType(resources.GetObject("P10.Image"), System.Drawing.Image)
        Me.ClickImage10.Location = New System.Drawing.Point(13, 191)
        Me.ClickImage10.Name = "P10"
        Me.ClickImage10.Size = New System.Drawing.Size(16, 16)
        Me.ClickImage10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ClickImage10.TabIndex = 9
        Me.ClickImage10.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ClickImage10, "Nyíl irányának megváltoztatása")
        'ClickImage9
        Me.ClickImage9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClickImage9.Image = CType(resources.GetObject("P9.Image"), System.Drawing.Image)
        Me.ClickImage9.Location = New System.Drawing.Point(13, 171)
        Me.ClickImage9.Name = "P9"
        Me.ClickImage9.Size = New System.Drawing.Size(16, 16)
        Me.ClickImage9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ClickImage9.TabIndex = 8
        Me.ClickImage9.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ClickImage9, "Nyíl irányának megváltoztatása")
        'ClickImage8
        Me.ClickImage8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClickImage8.Image = CType(resources.GetObject("P8.Image"), System.Drawing.Image)
        Me.ClickImage8.Location = New System.Drawing.Point(13, 151)
        Me.ClickImage8.Name = "P8"
        Me.ClickImage8.Size = New System.Drawing.Size(16, 16)
        Me.ClickImage8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ClickImage8.TabIndex = 7
        Me.ClickImage8.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ClickImage8, "Nyíl irányának megváltoztatása")
        'ClickImage7
        Me.ClickImage7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClickImage7.Image = CType(resources.GetObject("P7.Image"), System.Drawing.Image)
        Me.ClickImage7.Location = New System.Drawing.Point(13, 131)
        Me.ClickImage7.Name = "P7"
        Me.ClickImage7.Size = New System.Drawing.Size(16, 16)
        Me.ClickImage7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ClickImage7.TabIndex = 6
        Me.ClickImage7.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ClickImage7, "Nyíl irányának megváltoztatása")
        'ClickImage6
        Me.ClickImage6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClickImage6.Image = CType(resources.GetObject("P6.Image"), System.Drawing.Image)
        Me.ClickImage6.Location = New System.Drawing.Point(13, 111)
        Me.ClickImage6.Name = "P6"
        Me.ClickImage6.Size = New System.Drawing.Size(16, 16)
        Me.ClickImage6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ClickImage6.TabIndex = 5
        Me.ClickImage6.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ClickImage6, "Nyíl irányának megváltoztatása")
        'ClickImage5
        Me.ClickImage5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClickImage5.Image = CType(resources.GetObject("P5.Image"), System.Drawing.Image)
        Me.ClickImage5.Location = New System.Drawing.Point(13, 91)
        Me.ClickImage5.Name = "P5"
        Me.ClickImage5.Size = New System.Drawing.Size(16, 16)
        Me.ClickImage5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ClickImage5.TabIndex = 4
        Me.ClickImage5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ClickImage5, "Nyíl irányának megváltoztatása")
        'ClickImage4
        Me.ClickImage4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClickImage4.Image = CType(resources.GetObject("P4.Image"), System.Drawing.Image)
        Me.ClickImage4.Location = New System.Drawing.Point(13, 71)
        Me.ClickImage4.Name = "P4"
        Me.ClickImage4.Size = New System.Drawing.Size(16, 16)
        Me.ClickImage4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ClickImage4.TabIndex = 3
        Me.ClickImage4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ClickImage4, "Nyíl irányának megváltoztatása")
        'ClickImage3
        Me.ClickImage3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClickImage3.Image = CType(resources.GetObject("P3.Image"), System.Drawing.Image)
        Me.ClickImage3.Location = New System.Drawing.Point(13, 51)
        Me.ClickImage3.Name = "P3"
        Me.ClickImage3.Size = New System.Drawing.Size(16, 16)
        Me.ClickImage3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ClickImage3.TabIndex = 2
        Me.ClickImage3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ClickImage3, "Nyíl irányának megváltoztatása")
        'P2
        Me.P2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P2.Image = CType(resources.GetObject("P2.Image"), System.Drawing.Image)
        Me.P2.Location = New System.Drawing.Point(13, 31)
        Me.P2.Name = "P2"
        Me.P2.Size = New System.Drawing.Size(16, 16)
        Me.P2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.P2.TabIndex = 1
        Me.P2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.P2, "Nyíl irányának megváltoztatása")
        'P1
        Me.P1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P1.Image = CType(resources.GetObject("P1.Image"), System.Drawing.Image)
        Me.P1.Location = New System.Drawing.Point(13, 11)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(16, 16)
        Me.P1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.P1.TabIndex = 0
        Me.P1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.P1, "Nyíl irányának megváltoztatása")
        'ListBox1
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.HorizontalScrollbar = True
        Me.ListBox1.Location = New System.Drawing.Point(6, 14)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(409, 82)
        Me.ListBox1.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.ListBox1, "Állítsa be a Tallózás gombra kattintva, hogy melyik mappát kívánja összehasonlítan" & _
                "i!")
        'Button1
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.Location = New System.Drawing.Point(424, 13)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 29)
        Me.Button1.TabIndex = 30
        Me.Button1.Text = "Hozzáad"
        Me.ToolTip1.SetToolTip(Me.Button1, "Összehasonlítandó mappa tallózása")
        Me.Button1.UseVisualStyleBackColor = True
        'Button2
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button2.Location = New System.Drawing.Point(7, 13)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 29)
        Me.Button2.TabIndex = 32
        Me.Button2.Text = "Hozzáad"
        Me.ToolTip1.SetToolTip(Me.Button2, "Összehasonlítandó mappa tallózása")
        Me.Button2.UseVisualStyleBackColor = True
        'ListBox2
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.HorizontalScrollbar = True
        Me.ListBox2.Location = New System.Drawing.Point(88, 14)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(409, 82)
        Me.ListBox2.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.ListBox2, "Állítsa be a Tallózás gombra kattintva, hogy melyik mappát kívánja összehasonlítan" & _
                "i!")
        'Button3
        Me.Button3.Enabled = False
        Me.Button3.Location = New System.Drawing.Point(790, 138)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(107, 21)
        Me.Button3.TabIndex = 33
        Me.Button3.Text = "Összehasonlítás"
        Me.ToolTip1.SetToolTip(Me.Button3, "Kiválasztott mappák összehasonlítása")
        Me.Button3.UseVisualStyleBackColor = True
        'Button4
        Me.Button4.Enabled = False
        Me.Button4.Location = New System.Drawing.Point(903, 138)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(107, 21)
        Me.Button4.TabIndex = 34
        Me.Button4.Text = "Szinkronizálás"
        Me.ToolTip1.SetToolTip(Me.Button4, "Kilistázott elemek szinkronizálása")
        Me.Button4.UseVisualStyleBackColor = True
        'Button5
        Me.Button5.Location = New System.Drawing.Point(424, 45)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 29)
        Me.Button5.TabIndex = 42
        Me.Button5.Text = "Törlés"
        Me.ToolTip1.SetToolTip(Me.Button5, "Kijelölt mappa törlése az összehasonlítandók közül")
        Me.Button5.UseVisualStyleBackColor = True
        'Button6
        Me.Button6.Location = New System.Drawing.Point(6, 45)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 29)
        Me.Button6.TabIndex = 43
        Me.Button6.Text = "Törlés"
        Me.ToolTip1.SetToolTip(Me.Button6, "Kijelölt mappa törlése az összehasonlítandók közül")
        Me.Button6.UseVisualStyleBackColor = True
        'PictureBox3
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox3.Location = New System.Drawing.Point(56, 12)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(44, 44)
        Me.PictureBox3.TabIndex = 37
        Me.PictureBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox3, "Az ugyanolyanok látszódjanak/ne látszódjanak")
        'PictureBox2
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox2.Image = My.Resources.Resources.nb
        Me.PictureBox2.Location = New System.Drawing.Point(6, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(44, 44)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 36
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "A balra néző nyíl látszódjon/ne látszódjon")
        'PictureBox1
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = My.Resources.Resources.nj
        Me.PictureBox1.Location = New System.Drawing.Point(107, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(44, 44)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 35
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "A jobbra néző nyíl látszódjon/ne látszódjon")
        'PictureBox4
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Image = My.Resources.Resources.kuka
        Me.PictureBox4.Location = New System.Drawing.Point(2, 131)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(26, 30)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 38
        Me.PictureBox4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox4, "Kijelölt fájlok törlése")
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.PictureBox3)
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(433, 99)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(157, 62)
        Me.GroupBox1.TabIndex = 44
        Me.GroupBox1.TabStop = False
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.Button5)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.ListBox1)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 26)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(506, 102)
        Me.GroupBox2.TabIndex = 45
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Bal oldal"
        'modpan
        Me.modpan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.modpan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.modpan.Controls.Add(Me.modositva)
        Me.modpan.Location = New System.Drawing.Point(168, 162)
        Me.modpan.Name = "modpan"
        Me.modpan.Size = New System.Drawing.Size(238, 24)
        Me.modpan.TabIndex = 49
        Me.modpan.Visible = False
        'modositva
        Me.modositva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.modositva.Location = New System.Drawing.Point(3, 3)
        Me.modositva.Name = "modositva"
        Me.modositva.Size = New System.Drawing.Size(230, 16)
        Me.modositva.TabIndex = 0
        Me.modositva.Text = "Módosítva: 2008. 08. 9. 16:22:22"
        Me.modositva.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'GroupBox3
        Me.GroupBox3.Controls.Add(Me.Button6)
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.ListBox2)
        Me.GroupBox3.Location = New System.Drawing.Point(516, 26)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(506, 102)
        Me.GroupBox3.TabIndex = 46
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Jobb oldal"
        'Panel4
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.ProgressBar1)
        Me.Panel4.Location = New System.Drawing.Point(250, 296)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(523, 116)
        Me.Panel4.TabIndex = 47
        Me.Panel4.Visible = False
        'Label1
        Me.Label1.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(83, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(353, 61)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Folyamatban... Kérem várjon!"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'ProgressBar1
        Me.ProgressBar1.Location = New System.Drawing.Point(24, 38)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(470, 36)
        Me.ProgressBar1.TabIndex = 1
        'MenuStrip1
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SzinkronizálásToolStripMenuItem, Me.BalOldalToolStripMenuItem, Me.JobbOldalToolStripMenuItem, Me.BeállításokToolStripMenuItem, Me.BeállításokToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1028, 24)
        Me.MenuStrip1.TabIndex = 48
        Me.MenuStrip1.Text = "MenuStrip1"
        'SzinkronizálásToolStripMenuItem
        Me.SzinkronizálásToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÖsszehasonlításToolStripMenuItem, Me.SzinkronizálásToolStripMenuItem1})
        Me.SzinkronizálásToolStripMenuItem.Name = "SzinkronizálásToolStripMenuItem"
        Me.SzinkronizálásToolStripMenuItem.Size = New System.Drawing.Size(85, 20)
        Me.SzinkronizálásToolStripMenuItem.Text = "Szinkronizálás"
        'ÖsszehasonlításToolStripMenuItem
        Me.ÖsszehasonlításToolStripMenuItem.Name = "ÖsszehasonlításToolStripMenuItem"
        Me.ÖsszehasonlításToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ÖsszehasonlításToolStripMenuItem.Text = "Összehasonlítás"
        'SzinkronizálásToolStripMenuItem1
        Me.SzinkronizálásToolStripMenuItem1.Name = "SzinkronizálásToolStripMenuItem1"
        Me.SzinkronizálásToolStripMenuItem1.Size = New System.Drawing.Size(151, 22)
        Me.SzinkronizálásToolStripMenuItem1.Text = "Szinkronizálás"
        'BalOldalToolStripMenuItem
        Me.BalOldalToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TallózásToolStripMenuItem, Me.TörlésToolStripMenuItem})
        Me.BalOldalToolStripMenuItem.Name = "BalOldalToolStripMenuItem"
        Me.BalOldalToolStripMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.BalOldalToolStripMenuItem.Text = "Bal oldal"
        'TallózásToolStripMenuItem
        Me.TallózásToolStripMenuItem.Name = "TallózásToolStripMenuItem"
        Me.TallózásToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.TallózásToolStripMenuItem.Text = "Tallózás"
        'TörlésToolStripMenuItem
        Me.TörlésToolStripMenuItem.Name = "TörlésToolStripMenuItem"
        Me.TörlésToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.TörlésToolStripMenuItem.Text = "Törlés"
        'JobbOldalToolStripMenuItem
        Me.JobbOldalToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TallózásToolStripMenuItem1, Me.TörlésToolStripMenuItem1})
        Me.JobbOldalToolStripMenuItem.Name = "JobbOldalToolStripMenuItem"
        Me.JobbOldalToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.JobbOldalToolStripMenuItem.Text = "Jobb oldal"
        'TallózásToolStripMenuItem1
        Me.TallózásToolStripMenuItem1.Name = "TallózásToolStripMenuItem1"
        Me.TallózásToolStripMenuItem1.Size = New System.Drawing.Size(112, 22)
        Me.TallózásToolStripMenuItem1.Text = "Tallózás"
        'TörlésToolStripMenuItem1
        Me.TörlésToolStripMenuItem1.Name = "TörlésToolStripMenuItem1"
        Me.TörlésToolStripMenuItem1.Size = New System.Drawing.Size(112, 22)
        Me.TörlésToolStripMenuItem1.Text = "Törlés"
        'BeállításokToolStripMenuItem
        Me.BeállításokToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BalNyílToolStripMenuItem, Me.EgyenlőToolStripMenuItem, Me.JobbNyílToolStripMenuItem, Me.MjMenuItem, Me.MbMenuItem, Me.KijelöltFájlokTörléseToolStripMenuItem, Me.KijelöltToolStripMenuItem, Me.BezárásToolStripMenuItem})
        Me.BeállításokToolStripMenuItem.Name = "BeállításokToolStripMenuItem"
        Me.BeállításokToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.BeállításokToolStripMenuItem.Text = "Műveletek"
        'BalNyílToolStripMenuItem
        Me.BalNyílToolStripMenuItem.Name = "BalNyílToolStripMenuItem"
        Me.BalNyílToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.BalNyílToolStripMenuItem.Text = "Bal nyíl"
        'EgyenlőToolStripMenuItem
        Me.EgyenlőToolStripMenuItem.Name = "EgyenlőToolStripMenuItem"
        Me.EgyenlőToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.EgyenlőToolStripMenuItem.Text = "Egyenlő"
        'JobbNyílToolStripMenuItem
        Me.JobbNyílToolStripMenuItem.Name = "JobbNyílToolStripMenuItem"
        Me.JobbNyílToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.JobbNyílToolStripMenuItem.Text = "Jobb nyíl"
        'MjMenuItem
        Me.MjMenuItem.Name = "mj"
        Me.MjMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.MjMenuItem.Text = "Mindent jobbra"
        'MbMenuItem
        Me.MbMenuItem.Name = "mb"
        Me.MbMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.MbMenuItem.Text = "Mindent balra"
        'KijelöltFájlokTörléseToolStripMenuItem
        Me.KijelöltFájlokTörléseToolStripMenuItem.Name = "KijelöltFájlokTörléseToolStripMenuItem"
        Me.KijelöltFájlokTörléseToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.KijelöltFájlokTörléseToolStripMenuItem.Text = "Kijelölt fájlok törlése"
        'KijelöltToolStripMenuItem
        Me.KijelöltToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JobbraToolStripMenuItem, Me.ÜresToolStripMenuItem, Me.BalraToolStripMenuItem, Me.MegfordítToolStripMenuItem})
        Me.KijelöltToolStripMenuItem.Name = "KijelöltToolStripMenuItem"
        Me.KijelöltToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.KijelöltToolStripMenuItem.Text = "Kijelölt"
        'JobbraToolStripMenuItem
        Me.JobbraToolStripMenuItem.Name = "JobbraToolStripMenuItem"
        Me.JobbraToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.JobbraToolStripMenuItem.Text = "Jobbra"
        'ÜresToolStripMenuItem
        Me.ÜresToolStripMenuItem.Name = "ÜresToolStripMenuItem"
        Me.ÜresToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.ÜresToolStripMenuItem.Text = "Üres"
        'BalraToolStripMenuItem
        Me.BalraToolStripMenuItem.Name = "BalraToolStripMenuItem"
        Me.BalraToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.BalraToolStripMenuItem.Text = "Balra"
        'MegfordítToolStripMenuItem
        Me.MegfordítToolStripMenuItem.Name = "MegfordítToolStripMenuItem"
        Me.MegfordítToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.MegfordítToolStripMenuItem.Text = "Megfordít"
        'BezárásToolStripMenuItem
        Me.BezárásToolStripMenuItem.Name = "BezárásToolStripMenuItem"
        Me.BezárásToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.BezárásToolStripMenuItem.Text = "Bezárás"
        'BeállításokToolStripMenuItem1
        Me.BeállításokToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MódosításDátumánakMegjelenítéseToolStripMenuItem})
        Me.BeállításokToolStripMenuItem1.Name = "BeállításokToolStripMenuItem1"
        Me.BeállításokToolStripMenuItem1.Size = New System.Drawing.Size(69, 20)
        Me.BeállításokToolStripMenuItem1.Text = "Beállítások"
        'MódosításDátumánakMegjelenítéseToolStripMenuItem
        Me.MódosításDátumánakMegjelenítéseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SssMenuItem, Me.RrrrMenuItem, Me.MmmmMenuItem})
        Me.MódosításDátumánakMegjelenítéseToolStripMenuItem.Name = "MódosításDátumánakMegjelenítéseToolStripMenuItem"
        Me.MódosításDátumánakMegjelenítéseToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.MódosításDátumánakMegjelenítéseToolStripMenuItem.Text = "Módosítás dátumának megjelenítése"
        'SssMenuItem
        Me.SssMenuItem.Name = "ssss"
        Me.SssMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.SssMenuItem.Text = "Soha"
        'RrrrMenuItem
        Me.RrrrMenuItem.Name = "rrrr"
        Me.RrrrMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.RrrrMenuItem.Text = "Rámutatásnál"
        'MmmmMenuItem
        Me.MmmmMenuItem.Name = "mmmm"
        Me.MmmmMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.MmmmMenuItem.Text = "Mindig"
        'ListBox5
        Me.ListBox5.FormattingEnabled = True
        Me.ListBox5.Location = New System.Drawing.Point(276, 136)
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.Size = New System.Drawing.Size(49, 17)
        Me.ListBox5.Sorted = True
        Me.ListBox5.TabIndex = 50
        Me.ListBox5.Visible = False
        'ListBox3
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.Location = New System.Drawing.Point(193, 136)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(45, 17)
        Me.ListBox3.Sorted = True
        Me.ListBox3.TabIndex = 51
        Me.ListBox3.Visible = False
        'StatusStrip1
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.folyamat})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 682)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStrip1.Size = New System.Drawing.Size(1028, 22)
        Me.StatusStrip1.TabIndex = 52
        Me.StatusStrip1.Text = "Folyamat"
        'folyamat
        Me.folyamat.Name = "folyamat"
        Me.folyamat.Size = New System.Drawing.Size(0, 17)
        Me.folyamat.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        'FolderBrowserDialog1
        Me.FolderBrowserDialog1.SelectedPath = "D:\"
        'PollTimer
        Me.PollTimer.Interval = 1
        'Form9
        Me.AcceptButton = Me.Button3
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1028, 704)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ListBox3)
        Me.Controls.Add(Me.ListBox5)
        Me.Controls.Add(Me.modpan)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form9"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Szinkronizálás - Összehasonlítás"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.ClickImage25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClickImage24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClickImage23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClickImage22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClickImage21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClickImage20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClickImage19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClickImage18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClickImage17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClickImage16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClickImage15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClickImage14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClickImage13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClickImage12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClickImage11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClickImage10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClickImage9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClickImage8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClickImage7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClickImage6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClickImage5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClickImage4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClickImage3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.modpan.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
