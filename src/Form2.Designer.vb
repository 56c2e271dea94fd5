Partial Class Form2
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxPic2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxPic3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxPic4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxPic5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxPic6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxPic7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxPic8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxPic9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxPic10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxPic11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxPic12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxPic13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxPic14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxPic15 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxPic16 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxPic17 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Trimun As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AxWindowsMediaPlayer01 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents AxWindowsMediaPlayer02 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents AxWindowsMediaPlayer03 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents AxWindowsMediaPlayer04 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents AxWindowsMediaPlayer05 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents AxWindowsMediaPlayer06 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents AxWindowsMediaPlayer07 As AxWMPLib.AxWindowsMediaPlayer
End Class
