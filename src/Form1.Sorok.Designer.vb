Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckBoxOne As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxEleven As System.Windows.Forms.CheckBox
    Friend WithEvents SzLinkEight As System.Windows.Forms.LinkLabel
    Friend WithEvents SzLinkSeven As System.Windows.Forms.LinkLabel
    Friend WithEvents SzLinkSix As System.Windows.Forms.LinkLabel
    Friend WithEvents SzLinkFive As System.Windows.Forms.LinkLabel
    Friend WithEvents SzLinkFour As System.Windows.Forms.LinkLabel
    Friend WithEvents SzLinkThree As System.Windows.Forms.LinkLabel
    Friend WithEvents SzLinkTwo As System.Windows.Forms.LinkLabel
    Friend WithEvents SzLinkOne As System.Windows.Forms.LinkLabel
    Friend WithEvents SzLinkEleven As System.Windows.Forms.LinkLabel
    Friend WithEvents SzLinkTen As System.Windows.Forms.LinkLabel
    Friend WithEvents SzLinkNine As System.Windows.Forms.LinkLabel
    Friend WithEvents FtLinkEleven As System.Windows.Forms.LinkLabel
    Friend WithEvents FtLinkTen As System.Windows.Forms.LinkLabel
    Friend WithEvents FtLinkNine As System.Windows.Forms.LinkLabel
    Friend WithEvents FtLinkEight As System.Windows.Forms.LinkLabel
    Friend WithEvents FtLinkSeven As System.Windows.Forms.LinkLabel
    Friend WithEvents FtLinkSix As System.Windows.Forms.LinkLabel
    Friend WithEvents FtLinkFive As System.Windows.Forms.LinkLabel
    Friend WithEvents FtLinkFour As System.Windows.Forms.LinkLabel
    Friend WithEvents FtLinkThree As System.Windows.Forms.LinkLabel
    Friend WithEvents FtLinkTwo As System.Windows.Forms.LinkLabel
    Friend WithEvents FtLinkOne As System.Windows.Forms.LinkLabel
    Friend WithEvents FirstScrollBar As System.Windows.Forms.VScrollBar
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ScrollBarThree As System.Windows.Forms.VScrollBar
    Friend WithEvents FdLinkTen As System.Windows.Forms.LinkLabel
    Friend WithEvents FdLinkNine As System.Windows.Forms.LinkLabel
    Friend WithEvents FdLinkEight As System.Windows.Forms.LinkLabel
    Friend WithEvents FdLinkSeven As System.Windows.Forms.LinkLabel
    Friend WithEvents FdLinkSix As System.Windows.Forms.LinkLabel
    Friend WithEvents FdLinkFive As System.Windows.Forms.LinkLabel
    Friend WithEvents FdLinkFour As System.Windows.Forms.LinkLabel
    Friend WithEvents FdLinkThree As System.Windows.Forms.LinkLabel
    Friend WithEvents FdLinkTwo As System.Windows.Forms.LinkLabel
    Friend WithEvents FdLinkOne As System.Windows.Forms.LinkLabel
    Friend WithEvents ELinkEleven As System.Windows.Forms.LinkLabel
    Friend WithEvents ELinkTen As System.Windows.Forms.LinkLabel
    Friend WithEvents ELinkNine As System.Windows.Forms.LinkLabel
    Friend WithEvents ELinkEight As System.Windows.Forms.LinkLabel
    Friend WithEvents ELinkSeven As System.Windows.Forms.LinkLabel
    Friend WithEvents ELinkSix As System.Windows.Forms.LinkLabel
End Class
