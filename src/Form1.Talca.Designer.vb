Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Jelmod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JelszóMódosításaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewerWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents OlderWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents CombinedWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents DefaultWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ProgressTimer As System.Windows.Forms.Timer
    Friend WithEvents Worker5 As System.ComponentModel.BackgroundWorker
    Friend WithEvents UpdateWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents Worker7 As System.ComponentModel.BackgroundWorker
    Friend WithEvents FELTOR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents letoltkapottfile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents AutomatikusanLetöltendőFájlokListájaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LFEL As System.Windows.Forms.Timer
    Friend WithEvents FájlLetöltésToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MindigJelezzeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CsakAkkorJelezzeHaAutomatikusanTöltiLeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SohaNeJelezzeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BWale As System.ComponentModel.BackgroundWorker
    Friend WithEvents AutomatikusFájlLetöltéseEseténToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÍrjaFelülACélhelyenLévőtToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeÍrjaFelülACélhelyenLévőtToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mp5Timer As System.Windows.Forms.Timer
    Friend WithEvents KapottFájlokKereséseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FeladatÁtnevezéseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents ProgramMentésÁtnevezéseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
End Class
