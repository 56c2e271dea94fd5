Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents PrBar18 As System.Windows.Forms.PictureBox
    Friend WithEvents PrBar17 As System.Windows.Forms.PictureBox
    Friend WithEvents PrBar16 As System.Windows.Forms.PictureBox
    Friend WithEvents PrBar15 As System.Windows.Forms.PictureBox
    Friend WithEvents PrBar14 As System.Windows.Forms.PictureBox
    Friend WithEvents PrBar13 As System.Windows.Forms.PictureBox
    Friend WithEvents PrBar12 As System.Windows.Forms.PictureBox
    Friend WithEvents PrBar11 As System.Windows.Forms.PictureBox
    Friend WithEvents PrBar10 As System.Windows.Forms.PictureBox
    Friend WithEvents PrBar9 As System.Windows.Forms.PictureBox
    Friend WithEvents PrBar8 As System.Windows.Forms.PictureBox
    Friend WithEvents PrBar7 As System.Windows.Forms.PictureBox
    Friend WithEvents PrBar6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents HScrollBar3 As System.Windows.Forms.HScrollBar
End Class
