<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form9
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form9))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.最前面へ移動ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.最背面へ移動ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.左端へ移動ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.右端へToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.キャンパスサイズの変更ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.現在の表示に合わせるToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.画面サイズに合わせるToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.メインウィンドウと揃えるToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ピッタリサイズToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.トリミングToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.PictureBox12 = New System.Windows.Forms.PictureBox
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.PictureBox13 = New System.Windows.Forms.PictureBox
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.PictureBox14 = New System.Windows.Forms.PictureBox
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.PictureBox15 = New System.Windows.Forms.PictureBox
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.PictureBox16 = New System.Windows.Forms.PictureBox
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.PictureBox17 = New System.Windows.Forms.PictureBox
        Me.Panel18 = New System.Windows.Forms.Panel
        Me.PictureBox18 = New System.Windows.Forms.PictureBox
        Me.Panel19 = New System.Windows.Forms.Panel
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.このウィンドウに合わせるToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.デスクトップサイズに合わせるToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.メインウィンドウに合わせるToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ピッタリサイズToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ウィンドウ位置の自動整列ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PictureBox28 = New System.Windows.Forms.PictureBox
        Me.Panel20 = New System.Windows.Forms.Panel
        Me.PictureBox27 = New System.Windows.Forms.PictureBox
        Me.PictureBox26 = New System.Windows.Forms.PictureBox
        Me.PictureBox25 = New System.Windows.Forms.PictureBox
        Me.PictureBox24 = New System.Windows.Forms.PictureBox
        Me.PictureBox23 = New System.Windows.Forms.PictureBox
        Me.PictureBox22 = New System.Windows.Forms.PictureBox
        Me.PictureBox21 = New System.Windows.Forms.PictureBox
        Me.PictureBox20 = New System.Windows.Forms.PictureBox
        Me.PictureBox19 = New System.Windows.Forms.PictureBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Panel1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel12.SuspendLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel14.SuspendLayout()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel15.SuspendLayout()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel16.SuspendLayout()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel17.SuspendLayout()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel18.SuspendLayout()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel19.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel20.SuspendLayout()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(25, 32)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(125, 105)
        Me.Panel1.TabIndex = 0
        Me.Panel1.Tag = "0"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.最前面へ移動ToolStripMenuItem, Me.最背面へ移動ToolStripMenuItem, Me.ToolStripMenuItem1, Me.左端へ移動ToolStripMenuItem, Me.右端へToolStripMenuItem, Me.ToolStripMenuItem2, Me.キャンパスサイズの変更ToolStripMenuItem, Me.トリミングToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(244, 228)
        '
        '最前面へ移動ToolStripMenuItem
        '
        Me.最前面へ移動ToolStripMenuItem.Name = "最前面へ移動ToolStripMenuItem"
        Me.最前面へ移動ToolStripMenuItem.Size = New System.Drawing.Size(243, 28)
        Me.最前面へ移動ToolStripMenuItem.Text = "最前面へ移動"
        '
        '最背面へ移動ToolStripMenuItem
        '
        Me.最背面へ移動ToolStripMenuItem.Name = "最背面へ移動ToolStripMenuItem"
        Me.最背面へ移動ToolStripMenuItem.Size = New System.Drawing.Size(243, 28)
        Me.最背面へ移動ToolStripMenuItem.Text = "最背面へ移動"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(243, 28)
        Me.ToolStripMenuItem1.Text = "↑上端へ移動"
        '
        '左端へ移動ToolStripMenuItem
        '
        Me.左端へ移動ToolStripMenuItem.Name = "左端へ移動ToolStripMenuItem"
        Me.左端へ移動ToolStripMenuItem.Size = New System.Drawing.Size(243, 28)
        Me.左端へ移動ToolStripMenuItem.Text = "←左端へ移動"
        '
        '右端へToolStripMenuItem
        '
        Me.右端へToolStripMenuItem.Name = "右端へToolStripMenuItem"
        Me.右端へToolStripMenuItem.Size = New System.Drawing.Size(243, 28)
        Me.右端へToolStripMenuItem.Text = "→右端へ移動"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(243, 28)
        Me.ToolStripMenuItem2.Text = "↓下端へ移動"
        '
        'キャンパスサイズの変更ToolStripMenuItem
        '
        Me.キャンパスサイズの変更ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.現在の表示に合わせるToolStripMenuItem, Me.画面サイズに合わせるToolStripMenuItem, Me.メインウィンドウと揃えるToolStripMenuItem, Me.ピッタリサイズToolStripMenuItem})
        Me.キャンパスサイズの変更ToolStripMenuItem.Name = "キャンパスサイズの変更ToolStripMenuItem"
        Me.キャンパスサイズの変更ToolStripMenuItem.Size = New System.Drawing.Size(243, 28)
        Me.キャンパスサイズの変更ToolStripMenuItem.Text = "キャンパスサイズの変更"
        '
        '現在の表示に合わせるToolStripMenuItem
        '
        Me.現在の表示に合わせるToolStripMenuItem.Name = "現在の表示に合わせるToolStripMenuItem"
        Me.現在の表示に合わせるToolStripMenuItem.Size = New System.Drawing.Size(277, 28)
        Me.現在の表示に合わせるToolStripMenuItem.Text = "このウィンドウに合わせる"
        '
        '画面サイズに合わせるToolStripMenuItem
        '
        Me.画面サイズに合わせるToolStripMenuItem.Name = "画面サイズに合わせるToolStripMenuItem"
        Me.画面サイズに合わせるToolStripMenuItem.Size = New System.Drawing.Size(277, 28)
        Me.画面サイズに合わせるToolStripMenuItem.Text = "デスクトップサイズに合わせる"
        '
        'メインウィンドウと揃えるToolStripMenuItem
        '
        Me.メインウィンドウと揃えるToolStripMenuItem.Name = "メインウィンドウと揃えるToolStripMenuItem"
        Me.メインウィンドウと揃えるToolStripMenuItem.Size = New System.Drawing.Size(277, 28)
        Me.メインウィンドウと揃えるToolStripMenuItem.Text = "メインウィンドウに合わせる"
        '
        'ピッタリサイズToolStripMenuItem
        '
        Me.ピッタリサイズToolStripMenuItem.Name = "ピッタリサイズToolStripMenuItem"
        Me.ピッタリサイズToolStripMenuItem.Size = New System.Drawing.Size(277, 28)
        Me.ピッタリサイズToolStripMenuItem.Text = "フィットサイズ"
        '
        'トリミングToolStripMenuItem
        '
        Me.トリミングToolStripMenuItem.Name = "トリミングToolStripMenuItem"
        Me.トリミングToolStripMenuItem.Size = New System.Drawing.Size(243, 28)
        Me.トリミングToolStripMenuItem.Text = "トリミング"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PictureBox1.Enabled = False
        Me.PictureBox1.Location = New System.Drawing.Point(5, 4)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(77, 60)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Location = New System.Drawing.Point(160, 32)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(133, 105)
        Me.Panel2.TabIndex = 1
        Me.Panel2.Tag = "1"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PictureBox2.Enabled = False
        Me.PictureBox2.Location = New System.Drawing.Point(5, 4)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(77, 60)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel3.Controls.Add(Me.PictureBox3)
        Me.Panel3.Location = New System.Drawing.Point(303, 32)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(130, 105)
        Me.Panel3.TabIndex = 2
        Me.Panel3.Tag = "2"
        '
        'PictureBox3
        '
        Me.PictureBox3.Enabled = False
        Me.PictureBox3.Location = New System.Drawing.Point(5, 4)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(62, 60)
        Me.PictureBox3.TabIndex = 0
        Me.PictureBox3.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel4.Controls.Add(Me.PictureBox4)
        Me.Panel4.Location = New System.Drawing.Point(443, 32)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(110, 88)
        Me.Panel4.TabIndex = 3
        Me.Panel4.Tag = "3"
        '
        'PictureBox4
        '
        Me.PictureBox4.Enabled = False
        Me.PictureBox4.Location = New System.Drawing.Point(23, 18)
        Me.PictureBox4.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(58, 46)
        Me.PictureBox4.TabIndex = 0
        Me.PictureBox4.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel5.Controls.Add(Me.PictureBox5)
        Me.Panel5.Location = New System.Drawing.Point(580, 32)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(110, 88)
        Me.Panel5.TabIndex = 4
        Me.Panel5.Tag = "4"
        '
        'PictureBox5
        '
        Me.PictureBox5.Enabled = False
        Me.PictureBox5.Location = New System.Drawing.Point(23, 18)
        Me.PictureBox5.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(58, 46)
        Me.PictureBox5.TabIndex = 0
        Me.PictureBox5.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel6.Controls.Add(Me.PictureBox6)
        Me.Panel6.Location = New System.Drawing.Point(717, 32)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(110, 88)
        Me.Panel6.TabIndex = 5
        Me.Panel6.Tag = "5"
        '
        'PictureBox6
        '
        Me.PictureBox6.Enabled = False
        Me.PictureBox6.Location = New System.Drawing.Point(23, 18)
        Me.PictureBox6.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(58, 46)
        Me.PictureBox6.TabIndex = 0
        Me.PictureBox6.TabStop = False
        '
        'Panel7
        '
        Me.Panel7.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel7.Controls.Add(Me.PictureBox7)
        Me.Panel7.Location = New System.Drawing.Point(717, 146)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(110, 88)
        Me.Panel7.TabIndex = 11
        Me.Panel7.Tag = "6"
        '
        'PictureBox7
        '
        Me.PictureBox7.Enabled = False
        Me.PictureBox7.Location = New System.Drawing.Point(23, 18)
        Me.PictureBox7.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(58, 46)
        Me.PictureBox7.TabIndex = 0
        Me.PictureBox7.TabStop = False
        '
        'Panel8
        '
        Me.Panel8.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel8.Controls.Add(Me.PictureBox8)
        Me.Panel8.Location = New System.Drawing.Point(580, 146)
        Me.Panel8.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(110, 88)
        Me.Panel8.TabIndex = 10
        Me.Panel8.Tag = "7"
        '
        'PictureBox8
        '
        Me.PictureBox8.Enabled = False
        Me.PictureBox8.Location = New System.Drawing.Point(23, 18)
        Me.PictureBox8.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(58, 46)
        Me.PictureBox8.TabIndex = 0
        Me.PictureBox8.TabStop = False
        '
        'Panel9
        '
        Me.Panel9.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel9.Controls.Add(Me.PictureBox9)
        Me.Panel9.Location = New System.Drawing.Point(443, 146)
        Me.Panel9.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(110, 88)
        Me.Panel9.TabIndex = 9
        Me.Panel9.Tag = "8"
        '
        'PictureBox9
        '
        Me.PictureBox9.Enabled = False
        Me.PictureBox9.Location = New System.Drawing.Point(23, 18)
        Me.PictureBox9.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(58, 46)
        Me.PictureBox9.TabIndex = 0
        Me.PictureBox9.TabStop = False
        '
        'Panel10
        '
        Me.Panel10.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel10.Controls.Add(Me.PictureBox10)
        Me.Panel10.Location = New System.Drawing.Point(303, 146)
        Me.Panel10.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(110, 88)
        Me.Panel10.TabIndex = 8
        Me.Panel10.Tag = "9"
        '
        'PictureBox10
        '
        Me.PictureBox10.Enabled = False
        Me.PictureBox10.Location = New System.Drawing.Point(23, 18)
        Me.PictureBox10.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(58, 46)
        Me.PictureBox10.TabIndex = 0
        Me.PictureBox10.TabStop = False
        '
        'Panel11
        '
        Me.Panel11.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel11.Controls.Add(Me.PictureBox11)
        Me.Panel11.Location = New System.Drawing.Point(160, 146)
        Me.Panel11.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(110, 88)
        Me.Panel11.TabIndex = 7
        Me.Panel11.Tag = "10"
        '
        'PictureBox11
        '
        Me.PictureBox11.Enabled = False
        Me.PictureBox11.Location = New System.Drawing.Point(23, 18)
        Me.PictureBox11.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(58, 46)
        Me.PictureBox11.TabIndex = 0
        Me.PictureBox11.TabStop = False
        '
        'Panel12
        '
        Me.Panel12.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel12.Controls.Add(Me.PictureBox12)
        Me.Panel12.Location = New System.Drawing.Point(25, 146)
        Me.Panel12.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(110, 88)
        Me.Panel12.TabIndex = 6
        Me.Panel12.Tag = "11"
        '
        'PictureBox12
        '
        Me.PictureBox12.Enabled = False
        Me.PictureBox12.Location = New System.Drawing.Point(23, 18)
        Me.PictureBox12.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(58, 46)
        Me.PictureBox12.TabIndex = 0
        Me.PictureBox12.TabStop = False
        '
        'Panel13
        '
        Me.Panel13.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel13.Controls.Add(Me.PictureBox13)
        Me.Panel13.Location = New System.Drawing.Point(717, 260)
        Me.Panel13.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(110, 88)
        Me.Panel13.TabIndex = 17
        Me.Panel13.Tag = "12"
        '
        'PictureBox13
        '
        Me.PictureBox13.Enabled = False
        Me.PictureBox13.Location = New System.Drawing.Point(23, 18)
        Me.PictureBox13.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(58, 46)
        Me.PictureBox13.TabIndex = 0
        Me.PictureBox13.TabStop = False
        '
        'Panel14
        '
        Me.Panel14.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel14.Controls.Add(Me.PictureBox14)
        Me.Panel14.Location = New System.Drawing.Point(580, 260)
        Me.Panel14.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(110, 88)
        Me.Panel14.TabIndex = 16
        Me.Panel14.Tag = "13"
        '
        'PictureBox14
        '
        Me.PictureBox14.Enabled = False
        Me.PictureBox14.Location = New System.Drawing.Point(23, 18)
        Me.PictureBox14.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(58, 46)
        Me.PictureBox14.TabIndex = 0
        Me.PictureBox14.TabStop = False
        '
        'Panel15
        '
        Me.Panel15.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel15.Controls.Add(Me.PictureBox15)
        Me.Panel15.Location = New System.Drawing.Point(443, 260)
        Me.Panel15.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(110, 88)
        Me.Panel15.TabIndex = 15
        Me.Panel15.Tag = "14"
        '
        'PictureBox15
        '
        Me.PictureBox15.Enabled = False
        Me.PictureBox15.Location = New System.Drawing.Point(23, 18)
        Me.PictureBox15.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(58, 46)
        Me.PictureBox15.TabIndex = 0
        Me.PictureBox15.TabStop = False
        '
        'Panel16
        '
        Me.Panel16.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel16.Controls.Add(Me.PictureBox16)
        Me.Panel16.Location = New System.Drawing.Point(303, 260)
        Me.Panel16.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(110, 88)
        Me.Panel16.TabIndex = 14
        Me.Panel16.Tag = "15"
        '
        'PictureBox16
        '
        Me.PictureBox16.Enabled = False
        Me.PictureBox16.Location = New System.Drawing.Point(23, 18)
        Me.PictureBox16.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(58, 46)
        Me.PictureBox16.TabIndex = 0
        Me.PictureBox16.TabStop = False
        '
        'Panel17
        '
        Me.Panel17.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel17.Controls.Add(Me.PictureBox17)
        Me.Panel17.Location = New System.Drawing.Point(160, 260)
        Me.Panel17.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(110, 88)
        Me.Panel17.TabIndex = 13
        Me.Panel17.Tag = "16"
        '
        'PictureBox17
        '
        Me.PictureBox17.Enabled = False
        Me.PictureBox17.Location = New System.Drawing.Point(23, 18)
        Me.PictureBox17.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(58, 46)
        Me.PictureBox17.TabIndex = 0
        Me.PictureBox17.TabStop = False
        '
        'Panel18
        '
        Me.Panel18.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel18.Controls.Add(Me.PictureBox18)
        Me.Panel18.Location = New System.Drawing.Point(25, 260)
        Me.Panel18.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(110, 88)
        Me.Panel18.TabIndex = 12
        Me.Panel18.Tag = "17"
        '
        'PictureBox18
        '
        Me.PictureBox18.Enabled = False
        Me.PictureBox18.Location = New System.Drawing.Point(23, 18)
        Me.PictureBox18.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.Size = New System.Drawing.Size(58, 46)
        Me.PictureBox18.TabIndex = 0
        Me.PictureBox18.TabStop = False
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel19.ContextMenuStrip = Me.ContextMenuStrip2
        Me.Panel19.Controls.Add(Me.PictureBox28)
        Me.Panel19.Controls.Add(Me.Panel20)
        Me.Panel19.Controls.Add(Me.PictureBox26)
        Me.Panel19.Controls.Add(Me.PictureBox25)
        Me.Panel19.Controls.Add(Me.PictureBox24)
        Me.Panel19.Controls.Add(Me.PictureBox23)
        Me.Panel19.Controls.Add(Me.PictureBox22)
        Me.Panel19.Controls.Add(Me.PictureBox21)
        Me.Panel19.Controls.Add(Me.PictureBox20)
        Me.Panel19.Controls.Add(Me.PictureBox19)
        Me.Panel19.Controls.Add(Me.Panel13)
        Me.Panel19.Controls.Add(Me.Panel1)
        Me.Panel19.Controls.Add(Me.Panel14)
        Me.Panel19.Controls.Add(Me.Panel2)
        Me.Panel19.Controls.Add(Me.Panel15)
        Me.Panel19.Controls.Add(Me.Panel3)
        Me.Panel19.Controls.Add(Me.Panel16)
        Me.Panel19.Controls.Add(Me.Panel4)
        Me.Panel19.Controls.Add(Me.Panel17)
        Me.Panel19.Controls.Add(Me.Panel5)
        Me.Panel19.Controls.Add(Me.Panel18)
        Me.Panel19.Controls.Add(Me.Panel6)
        Me.Panel19.Controls.Add(Me.Panel7)
        Me.Panel19.Controls.Add(Me.Panel12)
        Me.Panel19.Controls.Add(Me.Panel8)
        Me.Panel19.Controls.Add(Me.Panel11)
        Me.Panel19.Controls.Add(Me.Panel9)
        Me.Panel19.Controls.Add(Me.Panel10)
        Me.Panel19.Location = New System.Drawing.Point(20, 18)
        Me.Panel19.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(880, 436)
        Me.Panel19.TabIndex = 18
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.このウィンドウに合わせるToolStripMenuItem, Me.デスクトップサイズに合わせるToolStripMenuItem, Me.メインウィンドウに合わせるToolStripMenuItem, Me.ピッタリサイズToolStripMenuItem1, Me.ウィンドウ位置の自動整列ToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(404, 144)
        '
        'このウィンドウに合わせるToolStripMenuItem
        '
        Me.このウィンドウに合わせるToolStripMenuItem.Name = "このウィンドウに合わせるToolStripMenuItem"
        Me.このウィンドウに合わせるToolStripMenuItem.Size = New System.Drawing.Size(403, 28)
        Me.このウィンドウに合わせるToolStripMenuItem.Text = "キャンパスサイズをこのウィンドウに合わせる"
        '
        'デスクトップサイズに合わせるToolStripMenuItem
        '
        Me.デスクトップサイズに合わせるToolStripMenuItem.Name = "デスクトップサイズに合わせるToolStripMenuItem"
        Me.デスクトップサイズに合わせるToolStripMenuItem.Size = New System.Drawing.Size(403, 28)
        Me.デスクトップサイズに合わせるToolStripMenuItem.Text = "キャンパスサイズをデスクトップサイズに合わせる"
        '
        'メインウィンドウに合わせるToolStripMenuItem
        '
        Me.メインウィンドウに合わせるToolStripMenuItem.Name = "メインウィンドウに合わせるToolStripMenuItem"
        Me.メインウィンドウに合わせるToolStripMenuItem.Size = New System.Drawing.Size(403, 28)
        Me.メインウィンドウに合わせるToolStripMenuItem.Text = "キャンパスサイズをメインウィンドウに合わせる"
        '
        'ピッタリサイズToolStripMenuItem1
        '
        Me.ピッタリサイズToolStripMenuItem1.Name = "ピッタリサイズToolStripMenuItem1"
        Me.ピッタリサイズToolStripMenuItem1.Size = New System.Drawing.Size(403, 28)
        Me.ピッタリサイズToolStripMenuItem1.Text = "キャンパスサイズをフィットさせる"
        '
        'ウィンドウ位置の自動整列ToolStripMenuItem
        '
        Me.ウィンドウ位置の自動整列ToolStripMenuItem.Name = "ウィンドウ位置の自動整列ToolStripMenuItem"
        Me.ウィンドウ位置の自動整列ToolStripMenuItem.Size = New System.Drawing.Size(403, 28)
        Me.ウィンドウ位置の自動整列ToolStripMenuItem.Text = "ウィンドウの整列"
        '
        'PictureBox28
        '
        Me.PictureBox28.BackColor = System.Drawing.Color.Pink
        Me.PictureBox28.Location = New System.Drawing.Point(102, 360)
        Me.PictureBox28.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox28.Name = "PictureBox28"
        Me.PictureBox28.Size = New System.Drawing.Size(107, 62)
        Me.PictureBox28.TabIndex = 27
        Me.PictureBox28.TabStop = False
        Me.PictureBox28.Visible = False
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel20.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Panel20.Controls.Add(Me.PictureBox27)
        Me.Panel20.Enabled = False
        Me.Panel20.Location = New System.Drawing.Point(552, 357)
        Me.Panel20.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(110, 75)
        Me.Panel20.TabIndex = 26
        Me.Panel20.Tag = ""
        Me.Panel20.Visible = False
        '
        'PictureBox27
        '
        Me.PictureBox27.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PictureBox27.Enabled = False
        Me.PictureBox27.Location = New System.Drawing.Point(23, 18)
        Me.PictureBox27.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox27.Name = "PictureBox27"
        Me.PictureBox27.Size = New System.Drawing.Size(58, 46)
        Me.PictureBox27.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox27.TabIndex = 0
        Me.PictureBox27.TabStop = False
        '
        'PictureBox26
        '
        Me.PictureBox26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PictureBox26.Cursor = System.Windows.Forms.Cursors.SizeNWSE
        Me.PictureBox26.Location = New System.Drawing.Point(487, 406)
        Me.PictureBox26.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.Size = New System.Drawing.Size(13, 12)
        Me.PictureBox26.TabIndex = 25
        Me.PictureBox26.TabStop = False
        Me.PictureBox26.Tag = "0"
        '
        'PictureBox25
        '
        Me.PictureBox25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PictureBox25.Cursor = System.Windows.Forms.Cursors.SizeNESW
        Me.PictureBox25.Location = New System.Drawing.Point(298, 411)
        Me.PictureBox25.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox25.Name = "PictureBox25"
        Me.PictureBox25.Size = New System.Drawing.Size(13, 12)
        Me.PictureBox25.TabIndex = 24
        Me.PictureBox25.TabStop = False
        Me.PictureBox25.Tag = "3"
        '
        'PictureBox24
        '
        Me.PictureBox24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PictureBox24.Cursor = System.Windows.Forms.Cursors.SizeNESW
        Me.PictureBox24.Location = New System.Drawing.Point(488, 357)
        Me.PictureBox24.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox24.Name = "PictureBox24"
        Me.PictureBox24.Size = New System.Drawing.Size(13, 12)
        Me.PictureBox24.TabIndex = 23
        Me.PictureBox24.TabStop = False
        Me.PictureBox24.Tag = "2"
        '
        'PictureBox23
        '
        Me.PictureBox23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PictureBox23.Cursor = System.Windows.Forms.Cursors.SizeNWSE
        Me.PictureBox23.Location = New System.Drawing.Point(292, 357)
        Me.PictureBox23.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox23.Name = "PictureBox23"
        Me.PictureBox23.Size = New System.Drawing.Size(13, 14)
        Me.PictureBox23.TabIndex = 22
        Me.PictureBox23.TabStop = False
        Me.PictureBox23.Tag = "1"
        '
        'PictureBox22
        '
        Me.PictureBox22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PictureBox22.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.PictureBox22.Location = New System.Drawing.Point(375, 405)
        Me.PictureBox22.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(67, 14)
        Me.PictureBox22.TabIndex = 21
        Me.PictureBox22.TabStop = False
        Me.PictureBox22.Tag = "0"
        '
        'PictureBox21
        '
        Me.PictureBox21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PictureBox21.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.PictureBox21.Location = New System.Drawing.Point(377, 352)
        Me.PictureBox21.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox21.Name = "PictureBox21"
        Me.PictureBox21.Size = New System.Drawing.Size(67, 20)
        Me.PictureBox21.TabIndex = 20
        Me.PictureBox21.TabStop = False
        Me.PictureBox21.Tag = "1"
        '
        'PictureBox20
        '
        Me.PictureBox20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PictureBox20.Cursor = System.Windows.Forms.Cursors.SizeWE
        Me.PictureBox20.Location = New System.Drawing.Point(450, 358)
        Me.PictureBox20.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(17, 52)
        Me.PictureBox20.TabIndex = 19
        Me.PictureBox20.TabStop = False
        Me.PictureBox20.Tag = "0"
        '
        'PictureBox19
        '
        Me.PictureBox19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PictureBox19.Cursor = System.Windows.Forms.Cursors.SizeWE
        Me.PictureBox19.Location = New System.Drawing.Point(347, 357)
        Me.PictureBox19.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Size = New System.Drawing.Size(17, 56)
        Me.PictureBox19.TabIndex = 18
        Me.PictureBox19.TabStop = False
        Me.PictureBox19.Tag = "1"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(760, 436)
        Me.Button1.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(97, 34)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(863, 436)
        Me.Button2.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(97, 34)
        Me.Button2.TabIndex = 20
        Me.Button2.Text = "Cansel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(18, 483)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(226, 22)
        Me.CheckBox1.TabIndex = 21
        Me.CheckBox1.Text = "移動時ウィンドウに合わせる"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Form9
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(962, 506)
        Me.ContextMenuStrip = Me.ContextMenuStrip2
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel19)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Name = "Form9"
        Me.Text = "ウィンドウ位置の編集"
        Me.Panel1.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel12.ResumeLayout(False)
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel14.ResumeLayout(False)
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel15.ResumeLayout(False)
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel16.ResumeLayout(False)
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel17.ResumeLayout(False)
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel18.ResumeLayout(False)
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel19.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel20.ResumeLayout(False)
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 最前面へ移動ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 最背面へ移動ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox26 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox25 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox24 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox23 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox21 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox20 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox19 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox27 As System.Windows.Forms.PictureBox
    Friend WithEvents キャンパスサイズの変更ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 現在の表示に合わせるToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 画面サイズに合わせるToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents メインウィンドウと揃えるToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ピッタリサイズToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox28 As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents このウィンドウに合わせるToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デスクトップサイズに合わせるToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents メインウィンドウに合わせるToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ピッタリサイズToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 右端へToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 左端へ移動ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents トリミングToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ウィンドウ位置の自動整列ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
