Imports System.Windows.Forms

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Anything added to this container is released when the form is disposed with disposing set to
    ''' True.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Assigning a WithEvents field hooks that object's Handles-clause handlers and unhooks the
    ''' previous object's. Replacing a control at run time therefore moves its event wiring.
    ''' Renaming a field means renaming every Handles clause that names it.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents HScrollBar2 As System.Windows.Forms.HScrollBar
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents PrBar5 As System.Windows.Forms.PictureBox
    Friend WithEvents PrBar4 As System.Windows.Forms.PictureBox
    Friend WithEvents PrBar3 As System.Windows.Forms.PictureBox
    Friend WithEvents PrBar2 As System.Windows.Forms.PictureBox
    Friend WithEvents PrBar1 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ファイルToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 開くToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 保存ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 編集ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 動画を登録ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 動画を削除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 動画ウィンドー設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ウィンドウ数の設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HScrollBar4 As System.Windows.Forms.HScrollBar
    Friend WithEvents 動画の一括移動ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 動画の一括コピーToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ツールToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents キーコンフィグToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents オプションToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents 全動画のシフトをクリアToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 連続再生ソートToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' These fields are zero when the form is constructed. The Public ones can be read and changed
    ''' by any code holding this form, so their values need not come only from this class.
    ''' </summary>
    Public OpenIniCount As Integer
    Private SeekFrag As Integer
    Private ScrStop As Integer
    ''' <summary>
    ''' ZrLate is Single while ZrSelLate is Integer. Mixing them in an expression widens to Single.
    ''' Converting the result back to Integer rounds half to even, as CInt does, rather than
    ''' truncating.
    ''' </summary>
    Public ZrLate As Single
    Private ZrSelLate As Integer

    Public SwitchScr As Integer

    ''' <summary>
    ''' Win32 SetCursorPos takes absolute screen coordinates in pixels, not coordinates relative to
    ''' this form, so a point inside a control has to be converted with PointToScreen first. The
    ''' Win32 function returns nonzero on success and zero on failure.
    ''' </summary>
    Public Declare Function SetCursorPos Lib "user32" (ByVal x As Integer, ByVal y As Integer) As Integer '位置制御

#Region " Windows フォーム デザイナーで生成されたコード "

    ''' <summary>
    ''' With Just My Code on, the debugger steps over members marked DebuggerNonUserCode. Every
    ''' WithEvents control field above is Nothing until InitializeComponent assigns it, so code that
    ''' touches controls belongs after that call.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only when the call comes through Dispose(), not the finalizer. On the
        ' finalizer path other managed objects may already be finalized, so the container is left
        ' untouched. components may be Nothing, hence the check.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths and after the container is released, so the window
        ' handle and child controls are freed last. Leaving it out would keep the form's handle
        ' alive.
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
