Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip5 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents クリアToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 再生範囲調整ウィンドウを開くToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 再生範囲調整ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 再生範囲調整ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents トリミングToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents デバッグウィンドウToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer15 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents 使い方ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 再生範囲をフィットToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadMeファイルを開くToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HScrollBar7 As System.Windows.Forms.HScrollBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents シフト位置を数値で指定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
