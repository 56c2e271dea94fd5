<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form2
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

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
    Friend WithEvents 動画を変更ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 再生範囲調整ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents プロパティToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxPic0 As System.Windows.Forms.PictureBox
    Friend WithEvents AddCopyPic0 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxPic1 As System.Windows.Forms.PictureBox
    Friend WithEvents AddCopyPic1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents AddCopyPic2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents AddCopyPic3 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents AddCopyPic4 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents AddCopyPic5 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents AddCopyPic6 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents AxWindowsMediaPlayer08 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents AddCopyPic7 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents AxWindowsMediaPlayer09 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents AddCopyPic8 As System.Windows.Forms.PictureBox
    Friend WithEvents AxWindowsMediaPlayer10 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents AddCopyPic9 As System.Windows.Forms.PictureBox
    Friend WithEvents AxWindowsMediaPlayer11 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents AxWindowsMediaPlayer12 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents AxWindowsMediaPlayer13 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents AxWindowsMediaPlayer14 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents AxWindowsMediaPlayer15 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents AxWindowsMediaPlayer16 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents AxWindowsMediaPlayer17 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents AxWindowsMediaPlayer18 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer2 As System.Windows.Forms.Timer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.PictureBoxPic0 = New System.Windows.Forms.PictureBox()
        Me.AxWindowsMediaPlayer01 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PictureBoxPic1 = New System.Windows.Forms.PictureBox()
        Me.AxWindowsMediaPlayer02 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.PictureBoxPic2 = New System.Windows.Forms.PictureBox()
        Me.AxWindowsMediaPlayer03 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.PictureBoxPic3 = New System.Windows.Forms.PictureBox()
        Me.AxWindowsMediaPlayer04 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.PictureBoxPic4 = New System.Windows.Forms.PictureBox()
        Me.AxWindowsMediaPlayer05 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.PictureBoxPic5 = New System.Windows.Forms.PictureBox()
        Me.AxWindowsMediaPlayer06 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.PictureBoxPic6 = New System.Windows.Forms.PictureBox()
        Me.AxWindowsMediaPlayer07 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.PictureBoxPic7 = New System.Windows.Forms.PictureBox()
        Me.AxWindowsMediaPlayer08 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.PictureBoxPic8 = New System.Windows.Forms.PictureBox()
        Me.AxWindowsMediaPlayer09 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.PictureBoxPic9 = New System.Windows.Forms.PictureBox()
        Me.AxWindowsMediaPlayer10 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.PictureBoxPic10 = New System.Windows.Forms.PictureBox()
        Me.AxWindowsMediaPlayer11 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.PictureBoxPic11 = New System.Windows.Forms.PictureBox()
        Me.AxWindowsMediaPlayer12 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.PictureBoxPic12 = New System.Windows.Forms.PictureBox()
        Me.AxWindowsMediaPlayer13 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.PictureBoxPic13 = New System.Windows.Forms.PictureBox()
        Me.AxWindowsMediaPlayer14 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.PictureBoxPic14 = New System.Windows.Forms.PictureBox()
        Me.AxWindowsMediaPlayer15 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.PictureBoxPic15 = New System.Windows.Forms.PictureBox()
        Me.AxWindowsMediaPlayer16 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.PictureBoxPic16 = New System.Windows.Forms.PictureBox()
        Me.AxWindowsMediaPlayer17 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.PictureBoxPic17 = New System.Windows.Forms.PictureBox()
        Me.AxWindowsMediaPlayer18 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.AddCopyPic0 = New System.Windows.Forms.PictureBox()
        Me.AddCopyPic1 = New System.Windows.Forms.PictureBox()
        Me.AddCopyPic2 = New System.Windows.Forms.PictureBox()
        Me.AddCopyPic3 = New System.Windows.Forms.PictureBox()
        Me.AddCopyPic4 = New System.Windows.Forms.PictureBox()
        Me.AddCopyPic5 = New System.Windows.Forms.PictureBox()
        Me.AddCopyPic6 = New System.Windows.Forms.PictureBox()
        Me.AddCopyPic7 = New System.Windows.Forms.PictureBox()
        Me.AddCopyPic8 = New System.Windows.Forms.PictureBox()
        Me.AddCopyPic9 = New System.Windows.Forms.PictureBox()
        Me.AddCopyPic10 = New System.Windows.Forms.PictureBox()
        Me.AddCopyPic11 = New System.Windows.Forms.PictureBox()
        Me.AddCopyPic12 = New System.Windows.Forms.PictureBox()
        Me.AddCopyPic13 = New System.Windows.Forms.PictureBox()
        Me.AddCopyPic14 = New System.Windows.Forms.PictureBox()
        Me.AddCopyPic15 = New System.Windows.Forms.PictureBox()
        Me.AddCopyPic16 = New System.Windows.Forms.PictureBox()
        Me.AddCopyPic17 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.動画を登録ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.動画を変更ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.動画を削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.Trimun = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.再生範囲調整ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.セット位置にシフトToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.全て選択ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.非表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.登録済みのみ表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.全表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.この動画を他のアプリケーションで再生ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.全画面モード切換えToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.プロパティToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PMPファイルを開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.プロジェクトを上書き保存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PMPファイルを保存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.再生ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.停止ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.最初から再生ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.全表示ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.登録済みのみ表示ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.全画面モード切換えToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.リストアップToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.ContextMenuStrip3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel20.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPic0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPic1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPic2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPic3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPic4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPic5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPic6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPic7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPic8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPic9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPic10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPic11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPic12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPic13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPic14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPic15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPic16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPic17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddCopyPic0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddCopyPic1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddCopyPic2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddCopyPic3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddCopyPic4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddCopyPic5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddCopyPic6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddCopyPic7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddCopyPic8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddCopyPic9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddCopyPic10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddCopyPic11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddCopyPic12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddCopyPic13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddCopyPic14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddCopyPic15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddCopyPic16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddCopyPic17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.動画を登録ToolStripMenuItem, Me.動画を変更ToolStripMenuItem, Me.動画を削除ToolStripMenuItem, Me.ToolStripMenuItem3, Me.ToolStripSeparator9, Me.Trimun, Me.ToolStripMenuItem12, Me.再生範囲調整ToolStripMenuItem, Me.ToolStripMenuItem7, Me.ToolStripSeparator6, Me.ToolStripMenuItem1, Me.セット位置にシフトToolStripMenuItem, Me.ToolStripMenuItem2, Me.ToolStripSeparator7, Me.ToolStripMenuItem5, Me.ToolStripMenuItem13, Me.ToolStripMenuItem6, Me.ToolStripMenuItem16, Me.全て選択ToolStripMenuItem, Me.ToolStripSeparator1, Me.非表示ToolStripMenuItem, Me.登録済みのみ表示ToolStripMenuItem, Me.全表示ToolStripMenuItem, Me.ToolStripSeparator4, Me.ToolStripMenuItem10, Me.ToolStripMenuItem11, Me.ToolStripMenuItem8, Me.ToolStripSeparator5, Me.この動画を他のアプリケーションで再生ToolStripMenuItem, Me.ToolStripMenuItem4, Me.全画面モード切換えToolStripMenuItem1, Me.プロパティToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        '動画を登録ToolStripMenuItem
        '
        Me.動画を登録ToolStripMenuItem.Name = "動画を登録ToolStripMenuItem"
        Me.動画を登録ToolStripMenuItem.Text = "開く"
        '
        '動画を変更ToolStripMenuItem
        '
        Me.動画を変更ToolStripMenuItem.Name = "動画を変更ToolStripMenuItem"
        Me.動画を変更ToolStripMenuItem.Text = "変更"
        '
        '動画を削除ToolStripMenuItem
        '
        Me.動画を削除ToolStripMenuItem.Name = "動画を削除ToolStripMenuItem"
        Me.動画を削除ToolStripMenuItem.Text = "閉じる"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "名前の変更"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        '
        'Trimun
        '
        Me.Trimun.Name = "Trimun"
        Me.Trimun.Text = "トリミング"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem14, Me.ToolStripMenuItem15})
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Text = "一括トリミング"
        '
        '再生範囲調整ToolStripMenuItem
        '
        Me.再生範囲調整ToolStripMenuItem.Name = "再生範囲調整ToolStripMenuItem"
        Me.再生範囲調整ToolStripMenuItem.Text = "プログラミング再生の設定"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Text = "書庫ファイル内画像の選択"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "スタート位置にシフト"
        '
        'セット位置にシフトToolStripMenuItem
        '
        Me.セット位置にシフトToolStripMenuItem.Name = "セット位置にシフトToolStripMenuItem"
        Me.セット位置にシフトToolStripMenuItem.Text = "セット位置にシフト"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "リピート位置にシフト"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Text = "コピー"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Text = "複数コピー"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Text = "貼り付け"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Text = "クリップボードのクリア"
        '
        '全て選択ToolStripMenuItem
        '
        Me.全て選択ToolStripMenuItem.Name = "全て選択ToolStripMenuItem"
        Me.全て選択ToolStripMenuItem.Text = "全て選択"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        '非表示ToolStripMenuItem
        '
        Me.非表示ToolStripMenuItem.Name = "非表示ToolStripMenuItem"
        Me.非表示ToolStripMenuItem.Text = "非表示"
        '
        '登録済みのみ表示ToolStripMenuItem
        '
        Me.登録済みのみ表示ToolStripMenuItem.Name = "登録済みのみ表示ToolStripMenuItem"
        Me.登録済みのみ表示ToolStripMenuItem.Text = "登録済みのみ表示"
        '
        '全表示ToolStripMenuItem
        '
        Me.全表示ToolStripMenuItem.Name = "全表示ToolStripMenuItem"
        Me.全表示ToolStripMenuItem.Text = "全表示"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Text = "最前面へ移動"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Text = "最背面へ移動"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Text = "ウィンドウ位置の編集"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'この動画を他のアプリケーションで再生ToolStripMenuItem
        '
        Me.この動画を他のアプリケーションで再生ToolStripMenuItem.Name = "この動画を他のアプリケーションで再生ToolStripMenuItem"
        Me.この動画を他のアプリケーションで再生ToolStripMenuItem.Text = "この動画を他のアプリケーションで再生"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "フォルダーを開く"
        '
        '全画面モード切換えToolStripMenuItem1
        '
        Me.全画面モード切換えToolStripMenuItem1.Name = "全画面モード切換えToolStripMenuItem1"
        Me.全画面モード切換えToolStripMenuItem1.Text = "全画面モード切換え"
        '
        'プロパティToolStripMenuItem
        '
        Me.プロパティToolStripMenuItem.Name = "プロパティToolStripMenuItem"
        Me.プロパティToolStripMenuItem.Text = "プロパティ"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Text = "4:3"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Text = "16:9"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PMPファイルを開くToolStripMenuItem, Me.プロジェクトを上書き保存ToolStripMenuItem, Me.PMPファイルを保存ToolStripMenuItem, Me.ToolStripSeparator2, Me.再生ToolStripMenuItem, Me.停止ToolStripMenuItem, Me.最初から再生ToolStripMenuItem, Me.ToolStripSeparator3, Me.全表示ToolStripMenuItem1, Me.登録済みのみ表示ToolStripMenuItem1, Me.ToolStripMenuItem9, Me.ToolStripSeparator8, Me.全画面モード切換えToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        '
        'PMPファイルを開くToolStripMenuItem
        '
        Me.PMPファイルを開くToolStripMenuItem.Name = "PMPファイルを開くToolStripMenuItem"
        Me.PMPファイルを開くToolStripMenuItem.Text = "PMPファイルを開く"
        '
        'プロジェクトを上書き保存ToolStripMenuItem
        '
        Me.プロジェクトを上書き保存ToolStripMenuItem.Name = "プロジェクトを上書き保存ToolStripMenuItem"
        Me.プロジェクトを上書き保存ToolStripMenuItem.Text = "プロジェクトを上書き保存"
        '
        'PMPファイルを保存ToolStripMenuItem
        '
        Me.PMPファイルを保存ToolStripMenuItem.Name = "PMPファイルを保存ToolStripMenuItem"
        Me.PMPファイルを保存ToolStripMenuItem.Text = "PMPファイルを保存"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        '再生ToolStripMenuItem
        '
        Me.再生ToolStripMenuItem.Name = "再生ToolStripMenuItem"
        Me.再生ToolStripMenuItem.Text = "再生"
        '
        '停止ToolStripMenuItem
        '
        Me.停止ToolStripMenuItem.Name = "停止ToolStripMenuItem"
        Me.停止ToolStripMenuItem.Text = "停止"
        '
        '最初から再生ToolStripMenuItem
        '
        Me.最初から再生ToolStripMenuItem.Name = "最初から再生ToolStripMenuItem"
        Me.最初から再生ToolStripMenuItem.Text = "最初から再生"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        '全表示ToolStripMenuItem1
        '
        Me.全表示ToolStripMenuItem1.Name = "全表示ToolStripMenuItem1"
        Me.全表示ToolStripMenuItem1.Text = "全表示"
        '
        '登録済みのみ表示ToolStripMenuItem1
        '
        Me.登録済みのみ表示ToolStripMenuItem1.Name = "登録済みのみ表示ToolStripMenuItem1"
        Me.登録済みのみ表示ToolStripMenuItem1.Text = "登録済みのみ表示"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Text = "ウィンドウ位置の編集"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        '全画面モード切換えToolStripMenuItem
        '
        Me.全画面モード切換えToolStripMenuItem.Name = "全画面モード切換えToolStripMenuItem"
        Me.全画面モード切換えToolStripMenuItem.Text = "全画面モード切換え"
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.開くToolStripMenuItem, Me.ToolStripSeparator14, Me.リストアップToolStripMenuItem})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        '
        '開くToolStripMenuItem
        '
        Me.開くToolStripMenuItem.Name = "開くToolStripMenuItem"
        Me.開くToolStripMenuItem.Text = "開く"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        '
        'リストアップToolStripMenuItem
        '
        Me.リストアップToolStripMenuItem.Name = "リストアップToolStripMenuItem"
        Me.リストアップToolStripMenuItem.Text = "リストアップ"
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.Color.Black
        Me.Panel21.Location = New System.Drawing.Point(0, 0)
        Me.Panel21.Size = New System.Drawing.Size(640, 480)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(160, 217)
        Me.ProgressBar1.Size = New System.Drawing.Size(320, 46)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button11, Me.Button1, Me.Button2, Me.Button12, Me.Button9, Me.Button7, Me.Button8, Me.Button10, Me.HScrollBar1, Me.Button4, Me.Button5, Me.Button6})
        Me.Panel1.ForeColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(0, 454)
        Me.Panel1.Size = New System.Drawing.Size(640, 26)
        Me.Panel1.Name = "Panel1"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(3, 2)
        Me.Button11.Size = New System.Drawing.Size(26, 22)
        Me.Button11.Name = "Button11"
        Me.Button11.TabStop = False
        Me.Button11.Text = "|◀"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(32, 2)
        Me.Button1.Size = New System.Drawing.Size(26, 22)
        Me.Button1.Name = "Button1"
        Me.Button1.TabStop = False
        Me.Button1.Text = "▶"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(61, 2)
        Me.Button2.Size = New System.Drawing.Size(26, 22)
        Me.Button2.Name = "Button2"
        Me.Button2.TabStop = False
        Me.Button2.Text = "■"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(90, 2)
        Me.Button12.Size = New System.Drawing.Size(26, 22)
        Me.Button12.Name = "Button12"
        Me.Button12.TabStop = False
        Me.Button12.Text = "▶|"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(119, 2)
        Me.Button9.Size = New System.Drawing.Size(48, 22)
        Me.Button9.Name = "Button9"
        Me.Button9.TabStop = False
        Me.Button9.Text = "Set"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(170, 2)
        Me.Button7.Size = New System.Drawing.Size(48, 22)
        Me.Button7.Name = "Button7"
        Me.Button7.TabStop = False
        Me.Button7.Text = "Repeat"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(221, 2)
        Me.Button8.Size = New System.Drawing.Size(48, 22)
        Me.Button8.Name = "Button8"
        Me.Button8.TabStop = False
        Me.Button8.Text = "Start"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'HScrollBar1
        '
        Me.HScrollBar1.LargeChange = 4000
        Me.HScrollBar1.Location = New System.Drawing.Point(272, 4)
        Me.HScrollBar1.Size = New System.Drawing.Size(200, 18)
        Me.HScrollBar1.Maximum = 100000
        Me.HScrollBar1.Name = "HScrollBar1"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(475, 2)
        Me.Button10.Size = New System.Drawing.Size(26, 22)
        Me.Button10.Name = "Button10"
        Me.Button10.TabStop = False
        Me.Button10.Text = ""
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(0, 0)
        Me.Button4.Size = New System.Drawing.Size(26, 22)
        Me.Button4.Name = "Button4"
        Me.Button4.Visible = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(0, 0)
        Me.Button5.Size = New System.Drawing.Size(26, 22)
        Me.Button5.Name = "Button5"
        Me.Button5.Visible = False
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(0, 0)
        Me.Button6.Size = New System.Drawing.Size(26, 22)
        Me.Button6.Name = "Button6"
        Me.Button6.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button3, Me.Button13})
        Me.Panel2.ForeColor = System.Drawing.Color.White
        Me.Panel2.Location = New System.Drawing.Point(584, 0)
        Me.Panel2.Size = New System.Drawing.Size(56, 26)
        Me.Panel2.Name = "Panel2"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(5, 2)
        Me.Button3.Size = New System.Drawing.Size(24, 22)
        Me.Button3.Name = "Button3"
        Me.Button3.TabStop = False
        Me.Button3.Text = "□"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(29, 2)
        Me.Button13.Size = New System.Drawing.Size(24, 22)
        Me.Button13.Name = "Button13"
        Me.Button13.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox4.Size = New System.Drawing.Size(640, 1)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Location = New System.Drawing.Point(0, 479)
        Me.PictureBox5.Size = New System.Drawing.Size(640, 1)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Size = New System.Drawing.Size(0, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Size = New System.Drawing.Size(1, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel3.Controls.Add(Me.PictureBoxPic0)
        Me.Panel3.Controls.Add(Me.AxWindowsMediaPlayer01)
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Size = New System.Drawing.Size(104, 78)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Tag = "0"
        '
        'PictureBoxPic0
        '
        Me.PictureBoxPic0.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBoxPic0.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxPic0.Size = New System.Drawing.Size(104, 78)
        Me.PictureBoxPic0.Name = "PictureBoxPic0"
        Me.PictureBoxPic0.TabStop = False
        Me.PictureBoxPic0.Tag = "0"
        Me.PictureBoxPic0.Visible = False
        '
        'AxWindowsMediaPlayer01
        '
        Me.AxWindowsMediaPlayer01.ContextMenuStrip = Me.ContextMenuStrip1
        Me.AxWindowsMediaPlayer01.Location = New System.Drawing.Point(0, 0)
        Me.AxWindowsMediaPlayer01.Size = New System.Drawing.Size(104, 78)
        Me.AxWindowsMediaPlayer01.Name = "AxWindowsMediaPlayer01"
        Me.AxWindowsMediaPlayer01.Tag = 0
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Black
        Me.Panel4.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel4.Controls.Add(Me.PictureBoxPic1)
        Me.Panel4.Controls.Add(Me.AxWindowsMediaPlayer02)
        Me.Panel4.Location = New System.Drawing.Point(106, 0)
        Me.Panel4.Size = New System.Drawing.Size(104, 78)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Tag = "1"
        '
        'PictureBoxPic1
        '
        Me.PictureBoxPic1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBoxPic1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxPic1.Size = New System.Drawing.Size(104, 78)
        Me.PictureBoxPic1.Name = "PictureBoxPic1"
        Me.PictureBoxPic1.TabStop = False
        Me.PictureBoxPic1.Tag = "1"
        Me.PictureBoxPic1.Visible = False
        '
        'AxWindowsMediaPlayer02
        '
        Me.AxWindowsMediaPlayer02.ContextMenuStrip = Me.ContextMenuStrip1
        Me.AxWindowsMediaPlayer02.Location = New System.Drawing.Point(0, 0)
        Me.AxWindowsMediaPlayer02.Size = New System.Drawing.Size(104, 78)
        Me.AxWindowsMediaPlayer02.Name = "AxWindowsMediaPlayer02"
        Me.AxWindowsMediaPlayer02.Tag = 1
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panel5.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel5.Controls.Add(Me.PictureBoxPic2)
        Me.Panel5.Controls.Add(Me.AxWindowsMediaPlayer03)
        Me.Panel5.Location = New System.Drawing.Point(212, 0)
        Me.Panel5.Size = New System.Drawing.Size(104, 78)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Tag = "2"
        '
        'PictureBoxPic2
        '
        Me.PictureBoxPic2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBoxPic2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxPic2.Size = New System.Drawing.Size(104, 78)
        Me.PictureBoxPic2.Name = "PictureBoxPic2"
        Me.PictureBoxPic2.TabStop = False
        Me.PictureBoxPic2.Tag = "2"
        Me.PictureBoxPic2.Visible = False
        '
        'AxWindowsMediaPlayer03
        '
        Me.AxWindowsMediaPlayer03.ContextMenuStrip = Me.ContextMenuStrip1
        Me.AxWindowsMediaPlayer03.Location = New System.Drawing.Point(0, 0)
        Me.AxWindowsMediaPlayer03.Size = New System.Drawing.Size(104, 78)
        Me.AxWindowsMediaPlayer03.Name = "AxWindowsMediaPlayer03"
        Me.AxWindowsMediaPlayer03.Tag = 2
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Black
        Me.Panel6.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel6.Controls.Add(Me.PictureBoxPic3)
        Me.Panel6.Controls.Add(Me.AxWindowsMediaPlayer04)
        Me.Panel6.Location = New System.Drawing.Point(318, 0)
        Me.Panel6.Size = New System.Drawing.Size(104, 78)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Tag = "3"
        '
        'PictureBoxPic3
        '
        Me.PictureBoxPic3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBoxPic3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxPic3.Size = New System.Drawing.Size(104, 78)
        Me.PictureBoxPic3.Name = "PictureBoxPic3"
        Me.PictureBoxPic3.TabStop = False
        Me.PictureBoxPic3.Tag = "3"
        Me.PictureBoxPic3.Visible = False
        '
        'AxWindowsMediaPlayer04
        '
        Me.AxWindowsMediaPlayer04.ContextMenuStrip = Me.ContextMenuStrip1
        Me.AxWindowsMediaPlayer04.Location = New System.Drawing.Point(0, 0)
        Me.AxWindowsMediaPlayer04.Size = New System.Drawing.Size(104, 78)
        Me.AxWindowsMediaPlayer04.Name = "AxWindowsMediaPlayer04"
        Me.AxWindowsMediaPlayer04.Tag = 3
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Black
        Me.Panel7.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel7.Controls.Add(Me.PictureBoxPic4)
        Me.Panel7.Controls.Add(Me.AxWindowsMediaPlayer05)
        Me.Panel7.Location = New System.Drawing.Point(424, 0)
        Me.Panel7.Size = New System.Drawing.Size(104, 78)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Tag = "4"
        '
        'PictureBoxPic4
        '
        Me.PictureBoxPic4.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBoxPic4.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxPic4.Size = New System.Drawing.Size(104, 78)
        Me.PictureBoxPic4.Name = "PictureBoxPic4"
        Me.PictureBoxPic4.TabStop = False
        Me.PictureBoxPic4.Tag = "4"
        Me.PictureBoxPic4.Visible = False
        '
        'AxWindowsMediaPlayer05
        '
        Me.AxWindowsMediaPlayer05.ContextMenuStrip = Me.ContextMenuStrip1
        Me.AxWindowsMediaPlayer05.Location = New System.Drawing.Point(0, 0)
        Me.AxWindowsMediaPlayer05.Size = New System.Drawing.Size(104, 78)
        Me.AxWindowsMediaPlayer05.Name = "AxWindowsMediaPlayer05"
        Me.AxWindowsMediaPlayer05.Tag = 4
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Black
        Me.Panel8.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel8.Controls.Add(Me.PictureBoxPic5)
        Me.Panel8.Controls.Add(Me.AxWindowsMediaPlayer06)
        Me.Panel8.Location = New System.Drawing.Point(530, 0)
        Me.Panel8.Size = New System.Drawing.Size(104, 78)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Tag = "5"
        '
        'PictureBoxPic5
        '
        Me.PictureBoxPic5.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBoxPic5.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxPic5.Size = New System.Drawing.Size(104, 78)
        Me.PictureBoxPic5.Name = "PictureBoxPic5"
        Me.PictureBoxPic5.TabStop = False
        Me.PictureBoxPic5.Tag = "5"
        Me.PictureBoxPic5.Visible = False
        '
        'AxWindowsMediaPlayer06
        '
        Me.AxWindowsMediaPlayer06.ContextMenuStrip = Me.ContextMenuStrip1
        Me.AxWindowsMediaPlayer06.Location = New System.Drawing.Point(0, 0)
        Me.AxWindowsMediaPlayer06.Size = New System.Drawing.Size(104, 78)
        Me.AxWindowsMediaPlayer06.Name = "AxWindowsMediaPlayer06"
        Me.AxWindowsMediaPlayer06.Tag = 5
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Black
        Me.Panel9.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel9.Controls.Add(Me.PictureBoxPic6)
        Me.Panel9.Controls.Add(Me.AxWindowsMediaPlayer07)
        Me.Panel9.Location = New System.Drawing.Point(0, 80)
        Me.Panel9.Size = New System.Drawing.Size(104, 78)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Tag = "6"
        '
        'PictureBoxPic6
        '
        Me.PictureBoxPic6.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBoxPic6.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxPic6.Size = New System.Drawing.Size(104, 78)
        Me.PictureBoxPic6.Name = "PictureBoxPic6"
        Me.PictureBoxPic6.TabStop = False
        Me.PictureBoxPic6.Tag = "6"
        Me.PictureBoxPic6.Visible = False
        '
        'AxWindowsMediaPlayer07
        '
        Me.AxWindowsMediaPlayer07.ContextMenuStrip = Me.ContextMenuStrip1
        Me.AxWindowsMediaPlayer07.Location = New System.Drawing.Point(0, 0)
        Me.AxWindowsMediaPlayer07.Size = New System.Drawing.Size(104, 78)
        Me.AxWindowsMediaPlayer07.Name = "AxWindowsMediaPlayer07"
        Me.AxWindowsMediaPlayer07.Tag = 6
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.Black
        Me.Panel10.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel10.Controls.Add(Me.PictureBoxPic7)
        Me.Panel10.Controls.Add(Me.AxWindowsMediaPlayer08)
        Me.Panel10.Location = New System.Drawing.Point(106, 80)
        Me.Panel10.Size = New System.Drawing.Size(104, 78)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Tag = "7"
        '
        'PictureBoxPic7
        '
        Me.PictureBoxPic7.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBoxPic7.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxPic7.Size = New System.Drawing.Size(104, 78)
        Me.PictureBoxPic7.Name = "PictureBoxPic7"
        Me.PictureBoxPic7.TabStop = False
        Me.PictureBoxPic7.Tag = "7"
        Me.PictureBoxPic7.Visible = False
        '
        'AxWindowsMediaPlayer08
        '
        Me.AxWindowsMediaPlayer08.ContextMenuStrip = Me.ContextMenuStrip1
        Me.AxWindowsMediaPlayer08.Location = New System.Drawing.Point(0, 0)
        Me.AxWindowsMediaPlayer08.Size = New System.Drawing.Size(104, 78)
        Me.AxWindowsMediaPlayer08.Name = "AxWindowsMediaPlayer08"
        Me.AxWindowsMediaPlayer08.Tag = 7
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.Black
        Me.Panel11.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel11.Controls.Add(Me.PictureBoxPic8)
        Me.Panel11.Controls.Add(Me.AxWindowsMediaPlayer09)
        Me.Panel11.Location = New System.Drawing.Point(212, 80)
        Me.Panel11.Size = New System.Drawing.Size(104, 78)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Tag = "8"
        '
        'PictureBoxPic8
        '
        Me.PictureBoxPic8.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBoxPic8.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxPic8.Size = New System.Drawing.Size(104, 78)
        Me.PictureBoxPic8.Name = "PictureBoxPic8"
        Me.PictureBoxPic8.TabStop = False
        Me.PictureBoxPic8.Tag = "8"
        Me.PictureBoxPic8.Visible = False
        '
        'AxWindowsMediaPlayer09
        '
        Me.AxWindowsMediaPlayer09.ContextMenuStrip = Me.ContextMenuStrip1
        Me.AxWindowsMediaPlayer09.Location = New System.Drawing.Point(0, 0)
        Me.AxWindowsMediaPlayer09.Size = New System.Drawing.Size(104, 78)
        Me.AxWindowsMediaPlayer09.Name = "AxWindowsMediaPlayer09"
        Me.AxWindowsMediaPlayer09.Tag = 8
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.Black
        Me.Panel12.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel12.Controls.Add(Me.PictureBoxPic9)
        Me.Panel12.Controls.Add(Me.AxWindowsMediaPlayer10)
        Me.Panel12.Location = New System.Drawing.Point(318, 80)
        Me.Panel12.Size = New System.Drawing.Size(104, 78)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Tag = "9"
        '
        'PictureBoxPic9
        '
        Me.PictureBoxPic9.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBoxPic9.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxPic9.Size = New System.Drawing.Size(104, 78)
        Me.PictureBoxPic9.Name = "PictureBoxPic9"
        Me.PictureBoxPic9.TabStop = False
        Me.PictureBoxPic9.Tag = "9"
        Me.PictureBoxPic9.Visible = False
        '
        'AxWindowsMediaPlayer10
        '
        Me.AxWindowsMediaPlayer10.ContextMenuStrip = Me.ContextMenuStrip1
        Me.AxWindowsMediaPlayer10.Location = New System.Drawing.Point(0, 0)
        Me.AxWindowsMediaPlayer10.Size = New System.Drawing.Size(104, 78)
        Me.AxWindowsMediaPlayer10.Name = "AxWindowsMediaPlayer10"
        Me.AxWindowsMediaPlayer10.Tag = 9
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.Black
        Me.Panel13.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel13.Controls.Add(Me.PictureBoxPic10)
        Me.Panel13.Controls.Add(Me.AxWindowsMediaPlayer11)
        Me.Panel13.Location = New System.Drawing.Point(424, 80)
        Me.Panel13.Size = New System.Drawing.Size(104, 78)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Tag = "10"
        '
        'PictureBoxPic10
        '
        Me.PictureBoxPic10.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBoxPic10.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxPic10.Size = New System.Drawing.Size(104, 78)
        Me.PictureBoxPic10.Name = "PictureBoxPic10"
        Me.PictureBoxPic10.TabStop = False
        Me.PictureBoxPic10.Tag = "10"
        Me.PictureBoxPic10.Visible = False
        '
        'AxWindowsMediaPlayer11
        '
        Me.AxWindowsMediaPlayer11.ContextMenuStrip = Me.ContextMenuStrip1
        Me.AxWindowsMediaPlayer11.Location = New System.Drawing.Point(0, 0)
        Me.AxWindowsMediaPlayer11.Size = New System.Drawing.Size(104, 78)
        Me.AxWindowsMediaPlayer11.Name = "AxWindowsMediaPlayer11"
        Me.AxWindowsMediaPlayer11.Tag = 10
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.Black
        Me.Panel14.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel14.Controls.Add(Me.PictureBoxPic11)
        Me.Panel14.Controls.Add(Me.AxWindowsMediaPlayer12)
        Me.Panel14.Location = New System.Drawing.Point(530, 80)
        Me.Panel14.Size = New System.Drawing.Size(104, 78)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Tag = "11"
        '
        'PictureBoxPic11
        '
        Me.PictureBoxPic11.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBoxPic11.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxPic11.Size = New System.Drawing.Size(104, 78)
        Me.PictureBoxPic11.Name = "PictureBoxPic11"
        Me.PictureBoxPic11.TabStop = False
        Me.PictureBoxPic11.Tag = "11"
        Me.PictureBoxPic11.Visible = False
        '
        'AxWindowsMediaPlayer12
        '
        Me.AxWindowsMediaPlayer12.ContextMenuStrip = Me.ContextMenuStrip1
        Me.AxWindowsMediaPlayer12.Location = New System.Drawing.Point(0, 0)
        Me.AxWindowsMediaPlayer12.Size = New System.Drawing.Size(104, 78)
        Me.AxWindowsMediaPlayer12.Name = "AxWindowsMediaPlayer12"
        Me.AxWindowsMediaPlayer12.Tag = 11
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.Black
        Me.Panel15.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel15.Controls.Add(Me.PictureBoxPic12)
        Me.Panel15.Controls.Add(Me.AxWindowsMediaPlayer13)
        Me.Panel15.Location = New System.Drawing.Point(0, 160)
        Me.Panel15.Size = New System.Drawing.Size(104, 78)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Tag = "12"
        '
        'PictureBoxPic12
        '
        Me.PictureBoxPic12.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBoxPic12.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxPic12.Size = New System.Drawing.Size(104, 78)
        Me.PictureBoxPic12.Name = "PictureBoxPic12"
        Me.PictureBoxPic12.TabStop = False
        Me.PictureBoxPic12.Tag = "12"
        Me.PictureBoxPic12.Visible = False
        '
        'AxWindowsMediaPlayer13
        '
        Me.AxWindowsMediaPlayer13.ContextMenuStrip = Me.ContextMenuStrip1
        Me.AxWindowsMediaPlayer13.Location = New System.Drawing.Point(0, 0)
        Me.AxWindowsMediaPlayer13.Size = New System.Drawing.Size(104, 78)
        Me.AxWindowsMediaPlayer13.Name = "AxWindowsMediaPlayer13"
        Me.AxWindowsMediaPlayer13.Tag = 12
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.Black
        Me.Panel16.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel16.Controls.Add(Me.PictureBoxPic13)
        Me.Panel16.Controls.Add(Me.AxWindowsMediaPlayer14)
        Me.Panel16.Location = New System.Drawing.Point(106, 160)
        Me.Panel16.Size = New System.Drawing.Size(104, 78)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Tag = "13"
        '
        'PictureBoxPic13
        '
        Me.PictureBoxPic13.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBoxPic13.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxPic13.Size = New System.Drawing.Size(104, 78)
        Me.PictureBoxPic13.Name = "PictureBoxPic13"
        Me.PictureBoxPic13.TabStop = False
        Me.PictureBoxPic13.Tag = "13"
        Me.PictureBoxPic13.Visible = False
        '
        'AxWindowsMediaPlayer14
        '
        Me.AxWindowsMediaPlayer14.ContextMenuStrip = Me.ContextMenuStrip1
        Me.AxWindowsMediaPlayer14.Location = New System.Drawing.Point(0, 0)
        Me.AxWindowsMediaPlayer14.Size = New System.Drawing.Size(104, 78)
        Me.AxWindowsMediaPlayer14.Name = "AxWindowsMediaPlayer14"
        Me.AxWindowsMediaPlayer14.Tag = 13
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.Black
        Me.Panel17.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel17.Controls.Add(Me.PictureBoxPic14)
        Me.Panel17.Controls.Add(Me.AxWindowsMediaPlayer15)
        Me.Panel17.Location = New System.Drawing.Point(212, 160)
        Me.Panel17.Size = New System.Drawing.Size(104, 78)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Tag = "14"
        '
        'PictureBoxPic14
        '
        Me.PictureBoxPic14.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBoxPic14.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxPic14.Size = New System.Drawing.Size(104, 78)
        Me.PictureBoxPic14.Name = "PictureBoxPic14"
        Me.PictureBoxPic14.TabStop = False
        Me.PictureBoxPic14.Tag = "14"
        Me.PictureBoxPic14.Visible = False
        '
        'AxWindowsMediaPlayer15
        '
        Me.AxWindowsMediaPlayer15.ContextMenuStrip = Me.ContextMenuStrip1
        Me.AxWindowsMediaPlayer15.Location = New System.Drawing.Point(0, 0)
        Me.AxWindowsMediaPlayer15.Size = New System.Drawing.Size(104, 78)
        Me.AxWindowsMediaPlayer15.Name = "AxWindowsMediaPlayer15"
        Me.AxWindowsMediaPlayer15.Tag = 14
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel18.Controls.Add(Me.PictureBoxPic15)
        Me.Panel18.Controls.Add(Me.AxWindowsMediaPlayer16)
        Me.Panel18.Location = New System.Drawing.Point(318, 160)
        Me.Panel18.Size = New System.Drawing.Size(104, 78)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Tag = "15"
        '
        'PictureBoxPic15
        '
        Me.PictureBoxPic15.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBoxPic15.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxPic15.Size = New System.Drawing.Size(104, 78)
        Me.PictureBoxPic15.Name = "PictureBoxPic15"
        Me.PictureBoxPic15.TabStop = False
        Me.PictureBoxPic15.Tag = "15"
        Me.PictureBoxPic15.Visible = False
        '
        'AxWindowsMediaPlayer16
        '
        Me.AxWindowsMediaPlayer16.ContextMenuStrip = Me.ContextMenuStrip1
        Me.AxWindowsMediaPlayer16.Location = New System.Drawing.Point(0, 0)
        Me.AxWindowsMediaPlayer16.Size = New System.Drawing.Size(104, 78)
        Me.AxWindowsMediaPlayer16.Name = "AxWindowsMediaPlayer16"
        Me.AxWindowsMediaPlayer16.Tag = 15
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.Color.Black
        Me.Panel19.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel19.Controls.Add(Me.PictureBoxPic16)
        Me.Panel19.Controls.Add(Me.AxWindowsMediaPlayer17)
        Me.Panel19.Location = New System.Drawing.Point(424, 160)
        Me.Panel19.Size = New System.Drawing.Size(104, 78)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Tag = "16"
        '
        'PictureBoxPic16
        '
        Me.PictureBoxPic16.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBoxPic16.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxPic16.Size = New System.Drawing.Size(104, 78)
        Me.PictureBoxPic16.Name = "PictureBoxPic16"
        Me.PictureBoxPic16.TabStop = False
        Me.PictureBoxPic16.Tag = "16"
        Me.PictureBoxPic16.Visible = False
        '
        'AxWindowsMediaPlayer17
        '
        Me.AxWindowsMediaPlayer17.ContextMenuStrip = Me.ContextMenuStrip1
        Me.AxWindowsMediaPlayer17.Location = New System.Drawing.Point(0, 0)
        Me.AxWindowsMediaPlayer17.Size = New System.Drawing.Size(104, 78)
        Me.AxWindowsMediaPlayer17.Name = "AxWindowsMediaPlayer17"
        Me.AxWindowsMediaPlayer17.Tag = 16
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.Color.Black
        Me.Panel20.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel20.Controls.Add(Me.PictureBoxPic17)
        Me.Panel20.Controls.Add(Me.AxWindowsMediaPlayer18)
        Me.Panel20.Location = New System.Drawing.Point(530, 160)
        Me.Panel20.Size = New System.Drawing.Size(104, 78)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Tag = "17"
        '
        'PictureBoxPic17
        '
        Me.PictureBoxPic17.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBoxPic17.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxPic17.Size = New System.Drawing.Size(104, 78)
        Me.PictureBoxPic17.Name = "PictureBoxPic17"
        Me.PictureBoxPic17.TabStop = False
        Me.PictureBoxPic17.Tag = "17"
        Me.PictureBoxPic17.Visible = False
        '
        'AxWindowsMediaPlayer18
        '
        Me.AxWindowsMediaPlayer18.ContextMenuStrip = Me.ContextMenuStrip1
        Me.AxWindowsMediaPlayer18.Location = New System.Drawing.Point(0, 0)
        Me.AxWindowsMediaPlayer18.Size = New System.Drawing.Size(104, 78)
        Me.AxWindowsMediaPlayer18.Name = "AxWindowsMediaPlayer18"
        Me.AxWindowsMediaPlayer18.Tag = 17
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Size = New System.Drawing.Size(106, 80)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'AddCopyPic0
        '
        Me.AddCopyPic0.BackColor = System.Drawing.Color.Orange
        Me.AddCopyPic0.Location = New System.Drawing.Point(0, 0)
        Me.AddCopyPic0.Size = New System.Drawing.Size(108, 82)
        Me.AddCopyPic0.Name = "AddCopyPic0"
        Me.AddCopyPic0.TabStop = False
        Me.AddCopyPic0.Visible = False
        '
        'AddCopyPic1
        '
        Me.AddCopyPic1.BackColor = System.Drawing.Color.Orange
        Me.AddCopyPic1.Location = New System.Drawing.Point(0, 0)
        Me.AddCopyPic1.Size = New System.Drawing.Size(108, 82)
        Me.AddCopyPic1.Name = "AddCopyPic1"
        Me.AddCopyPic1.TabStop = False
        Me.AddCopyPic1.Visible = False
        '
        'AddCopyPic2
        '
        Me.AddCopyPic2.BackColor = System.Drawing.Color.Orange
        Me.AddCopyPic2.Location = New System.Drawing.Point(0, 0)
        Me.AddCopyPic2.Size = New System.Drawing.Size(108, 82)
        Me.AddCopyPic2.Name = "AddCopyPic2"
        Me.AddCopyPic2.TabStop = False
        Me.AddCopyPic2.Visible = False
        '
        'AddCopyPic3
        '
        Me.AddCopyPic3.BackColor = System.Drawing.Color.Orange
        Me.AddCopyPic3.Location = New System.Drawing.Point(0, 0)
        Me.AddCopyPic3.Size = New System.Drawing.Size(108, 82)
        Me.AddCopyPic3.Name = "AddCopyPic3"
        Me.AddCopyPic3.TabStop = False
        Me.AddCopyPic3.Visible = False
        '
        'AddCopyPic4
        '
        Me.AddCopyPic4.BackColor = System.Drawing.Color.Orange
        Me.AddCopyPic4.Location = New System.Drawing.Point(0, 0)
        Me.AddCopyPic4.Size = New System.Drawing.Size(108, 82)
        Me.AddCopyPic4.Name = "AddCopyPic4"
        Me.AddCopyPic4.TabStop = False
        Me.AddCopyPic4.Visible = False
        '
        'AddCopyPic5
        '
        Me.AddCopyPic5.BackColor = System.Drawing.Color.Orange
        Me.AddCopyPic5.Location = New System.Drawing.Point(0, 0)
        Me.AddCopyPic5.Size = New System.Drawing.Size(108, 82)
        Me.AddCopyPic5.Name = "AddCopyPic5"
        Me.AddCopyPic5.TabStop = False
        Me.AddCopyPic5.Visible = False
        '
        'AddCopyPic6
        '
        Me.AddCopyPic6.BackColor = System.Drawing.Color.Orange
        Me.AddCopyPic6.Location = New System.Drawing.Point(0, 0)
        Me.AddCopyPic6.Size = New System.Drawing.Size(108, 82)
        Me.AddCopyPic6.Name = "AddCopyPic6"
        Me.AddCopyPic6.TabStop = False
        Me.AddCopyPic6.Visible = False
        '
        'AddCopyPic7
        '
        Me.AddCopyPic7.BackColor = System.Drawing.Color.Orange
        Me.AddCopyPic7.Location = New System.Drawing.Point(0, 0)
        Me.AddCopyPic7.Size = New System.Drawing.Size(108, 82)
        Me.AddCopyPic7.Name = "AddCopyPic7"
        Me.AddCopyPic7.TabStop = False
        Me.AddCopyPic7.Visible = False
        '
        'AddCopyPic8
        '
        Me.AddCopyPic8.BackColor = System.Drawing.Color.Orange
        Me.AddCopyPic8.Location = New System.Drawing.Point(0, 0)
        Me.AddCopyPic8.Size = New System.Drawing.Size(108, 82)
        Me.AddCopyPic8.Name = "AddCopyPic8"
        Me.AddCopyPic8.TabStop = False
        Me.AddCopyPic8.Visible = False
        '
        'AddCopyPic9
        '
        Me.AddCopyPic9.BackColor = System.Drawing.Color.Orange
        Me.AddCopyPic9.Location = New System.Drawing.Point(0, 0)
        Me.AddCopyPic9.Size = New System.Drawing.Size(108, 82)
        Me.AddCopyPic9.Name = "AddCopyPic9"
        Me.AddCopyPic9.TabStop = False
        Me.AddCopyPic9.Visible = False
        '
        'AddCopyPic10
        '
        Me.AddCopyPic10.BackColor = System.Drawing.Color.Orange
        Me.AddCopyPic10.Location = New System.Drawing.Point(0, 0)
        Me.AddCopyPic10.Size = New System.Drawing.Size(108, 82)
        Me.AddCopyPic10.Name = "AddCopyPic10"
        Me.AddCopyPic10.TabStop = False
        Me.AddCopyPic10.Visible = False
        '
        'AddCopyPic11
        '
        Me.AddCopyPic11.BackColor = System.Drawing.Color.Orange
        Me.AddCopyPic11.Location = New System.Drawing.Point(0, 0)
        Me.AddCopyPic11.Size = New System.Drawing.Size(108, 82)
        Me.AddCopyPic11.Name = "AddCopyPic11"
        Me.AddCopyPic11.TabStop = False
        Me.AddCopyPic11.Visible = False
        '
        'AddCopyPic12
        '
        Me.AddCopyPic12.BackColor = System.Drawing.Color.Orange
        Me.AddCopyPic12.Location = New System.Drawing.Point(0, 0)
        Me.AddCopyPic12.Size = New System.Drawing.Size(108, 82)
        Me.AddCopyPic12.Name = "AddCopyPic12"
        Me.AddCopyPic12.TabStop = False
        Me.AddCopyPic12.Visible = False
        '
        'AddCopyPic13
        '
        Me.AddCopyPic13.BackColor = System.Drawing.Color.Orange
        Me.AddCopyPic13.Location = New System.Drawing.Point(0, 0)
        Me.AddCopyPic13.Size = New System.Drawing.Size(108, 82)
        Me.AddCopyPic13.Name = "AddCopyPic13"
        Me.AddCopyPic13.TabStop = False
        Me.AddCopyPic13.Visible = False
        '
        'AddCopyPic14
        '
        Me.AddCopyPic14.BackColor = System.Drawing.Color.Orange
        Me.AddCopyPic14.Location = New System.Drawing.Point(0, 0)
        Me.AddCopyPic14.Size = New System.Drawing.Size(108, 82)
        Me.AddCopyPic14.Name = "AddCopyPic14"
        Me.AddCopyPic14.TabStop = False
        Me.AddCopyPic14.Visible = False
        '
        'AddCopyPic15
        '
        Me.AddCopyPic15.BackColor = System.Drawing.Color.Orange
        Me.AddCopyPic15.Location = New System.Drawing.Point(0, 0)
        Me.AddCopyPic15.Size = New System.Drawing.Size(108, 82)
        Me.AddCopyPic15.Name = "AddCopyPic15"
        Me.AddCopyPic15.TabStop = False
        Me.AddCopyPic15.Visible = False
        '
        'AddCopyPic16
        '
        Me.AddCopyPic16.BackColor = System.Drawing.Color.Orange
        Me.AddCopyPic16.Location = New System.Drawing.Point(0, 0)
        Me.AddCopyPic16.Size = New System.Drawing.Size(108, 82)
        Me.AddCopyPic16.Name = "AddCopyPic16"
        Me.AddCopyPic16.TabStop = False
        Me.AddCopyPic16.Visible = False
        '
        'AddCopyPic17
        '
        Me.AddCopyPic17.BackColor = System.Drawing.Color.Orange
        Me.AddCopyPic17.Location = New System.Drawing.Point(0, 0)
        Me.AddCopyPic17.Size = New System.Drawing.Size(108, 82)
        Me.AddCopyPic17.Name = "AddCopyPic17"
        Me.AddCopyPic17.TabStop = False
        Me.AddCopyPic17.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.ContextMenuStrip = Me.ContextMenuStrip2
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Size = New System.Drawing.Size(640, 480)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1500
        '
        'Timer3
        '
        Me.Timer3.Interval = 300
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.ContextMenuStrip = Me.ContextMenuStrip2
        Me.Controls.Add(Me.Panel21)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.Panel14)
        Me.Controls.Add(Me.Panel15)
        Me.Controls.Add(Me.Panel16)
        Me.Controls.Add(Me.Panel17)
        Me.Controls.Add(Me.Panel18)
        Me.Controls.Add(Me.Panel19)
        Me.Controls.Add(Me.Panel20)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.AddCopyPic0)
        Me.Controls.Add(Me.AddCopyPic1)
        Me.Controls.Add(Me.AddCopyPic2)
        Me.Controls.Add(Me.AddCopyPic3)
        Me.Controls.Add(Me.AddCopyPic4)
        Me.Controls.Add(Me.AddCopyPic5)
        Me.Controls.Add(Me.AddCopyPic6)
        Me.Controls.Add(Me.AddCopyPic7)
        Me.Controls.Add(Me.AddCopyPic8)
        Me.Controls.Add(Me.AddCopyPic9)
        Me.Controls.Add(Me.AddCopyPic10)
        Me.Controls.Add(Me.AddCopyPic11)
        Me.Controls.Add(Me.AddCopyPic12)
        Me.Controls.Add(Me.AddCopyPic13)
        Me.Controls.Add(Me.AddCopyPic14)
        Me.Controls.Add(Me.AddCopyPic15)
        Me.Controls.Add(Me.AddCopyPic16)
        Me.Controls.Add(Me.AddCopyPic17)
        Me.Controls.Add(Me.PictureBox3)
        Me.KeyPreview = True
        Me.Name = "Form2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "PluralMediaPlayer"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.Panel19.ResumeLayout(False)
        Me.Panel20.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPic0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPic1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPic2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPic3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPic4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPic5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPic6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPic7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPic8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPic9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPic10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPic11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPic12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPic13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPic14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPic15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPic16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPic17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddCopyPic0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddCopyPic1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddCopyPic2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddCopyPic3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddCopyPic4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddCopyPic5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddCopyPic6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddCopyPic7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddCopyPic8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddCopyPic9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddCopyPic10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddCopyPic11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddCopyPic12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddCopyPic13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddCopyPic14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddCopyPic15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddCopyPic16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddCopyPic17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
