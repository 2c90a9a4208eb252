Partial Class Form9
    Inherits System.Windows.Forms.Form

    Friend WithEvents HoverLabel19 As System.Windows.Forms.Label
    Friend WithEvents HoverLabel18 As System.Windows.Forms.Label
    Friend WithEvents HoverLabel17 As System.Windows.Forms.Label
    Friend WithEvents HoverLabel16 As System.Windows.Forms.Label
    Friend WithEvents HoverLabel15 As System.Windows.Forms.Label
    Friend WithEvents HoverLabel14 As System.Windows.Forms.Label
    Friend WithEvents HoverLabel13 As System.Windows.Forms.Label
    Friend WithEvents HoverLabel12 As System.Windows.Forms.Label
    Friend WithEvents HoverLabel11 As System.Windows.Forms.Label
    Friend WithEvents HoverLabel10 As System.Windows.Forms.Label
    Friend WithEvents HoverLabel9 As System.Windows.Forms.Label
    Friend WithEvents HoverLabel8 As System.Windows.Forms.Label
    Friend WithEvents HoverLabel7 As System.Windows.Forms.Label
    Friend WithEvents HoverLabel6 As System.Windows.Forms.Label
    Friend WithEvents HoverLabel5 As System.Windows.Forms.Label
    Friend WithEvents HoverLabel4 As System.Windows.Forms.Label
    Friend WithEvents HoverLabel3 As System.Windows.Forms.Label
    Friend WithEvents HoverLabel2 As System.Windows.Forms.Label
    Friend WithEvents HoverLabel1 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ClickImage25 As System.Windows.Forms.PictureBox
    Friend WithEvents ClickImage24 As System.Windows.Forms.PictureBox
    Friend WithEvents ClickImage23 As System.Windows.Forms.PictureBox
    Friend WithEvents ClickImage22 As System.Windows.Forms.PictureBox
    Friend WithEvents ClickImage21 As System.Windows.Forms.PictureBox
    Friend WithEvents ClickImage20 As System.Windows.Forms.PictureBox
    Friend WithEvents ClickImage19 As System.Windows.Forms.PictureBox
    Friend WithEvents ClickImage18 As System.Windows.Forms.PictureBox
    Friend WithEvents ClickImage17 As System.Windows.Forms.PictureBox
    Friend WithEvents ClickImage16 As System.Windows.Forms.PictureBox
    Friend WithEvents ClickImage15 As System.Windows.Forms.PictureBox
    Friend WithEvents ClickImage14 As System.Windows.Forms.PictureBox
    Friend WithEvents ClickImage13 As System.Windows.Forms.PictureBox
    Friend WithEvents ClickImage12 As System.Windows.Forms.PictureBox
    Friend WithEvents ClickImage11 As System.Windows.Forms.PictureBox
    Friend WithEvents ClickImage10 As System.Windows.Forms.PictureBox
    Friend WithEvents ClickImage9 As System.Windows.Forms.PictureBox
    Friend WithEvents ClickImage8 As System.Windows.Forms.PictureBox
    Friend WithEvents ClickImage7 As System.Windows.Forms.PictureBox
    Friend WithEvents ClickImage6 As System.Windows.Forms.PictureBox
    Friend WithEvents ClickImage5 As System.Windows.Forms.PictureBox
    Friend WithEvents ClickImage4 As System.Windows.Forms.PictureBox
    Friend WithEvents ClickImage3 As System.Windows.Forms.PictureBox
End Class
