Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.HScrollBar7 = New System.Windows.Forms.HScrollBar()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip5 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.再生範囲調整ウィンドウを開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.クリアToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.HScrollBar4 = New System.Windows.Forms.HScrollBar()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.動画を閉じるToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.動画を変更ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.トリミングToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.再生範囲調整ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.選択ウィンドウを非表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.この動画をメディアプレーヤーで開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.HScrollBar2 = New System.Windows.Forms.HScrollBar()
        Me.HScrollBar6 = New System.Windows.Forms.HScrollBar()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.再生位置へシフトToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.右にシークToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.左に移動ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HScrollBar5 = New System.Windows.Forms.HScrollBar()
        Me.HScrollBar3 = New System.Windows.Forms.HScrollBar()
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.再生位置へシフトToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.右へ移動ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.左へ移動ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip4 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.再生位置へシフトToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.PrBar18 = New System.Windows.Forms.PictureBox()
        Me.PrBar17 = New System.Windows.Forms.PictureBox()
        Me.PrBar16 = New System.Windows.Forms.PictureBox()
        Me.PrBar15 = New System.Windows.Forms.PictureBox()
        Me.PrBar14 = New System.Windows.Forms.PictureBox()
        Me.PrBar13 = New System.Windows.Forms.PictureBox()
        Me.PrBar12 = New System.Windows.Forms.PictureBox()
        Me.PrBar11 = New System.Windows.Forms.PictureBox()
        Me.PrBar10 = New System.Windows.Forms.PictureBox()
        Me.PrBar9 = New System.Windows.Forms.PictureBox()
        Me.PrBar8 = New System.Windows.Forms.PictureBox()
        Me.PrBar7 = New System.Windows.Forms.PictureBox()
        Me.PrBar6 = New System.Windows.Forms.PictureBox()
        Me.PrBar5 = New System.Windows.Forms.PictureBox()
        Me.PrBar4 = New System.Windows.Forms.PictureBox()
        Me.PrBar3 = New System.Windows.Forms.PictureBox()
        Me.PrBar2 = New System.Windows.Forms.PictureBox()
        Me.PrBar1 = New System.Windows.Forms.PictureBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ファイルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.上書き保存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.保存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.初期化全動画を閉じるToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.動画の一括移動ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.動画の一括コピーToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.編集ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.戻すToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.進めるToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.動画を登録ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.動画を削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.動画を変更ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.再生範囲調整ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.全動画のシフトをクリアToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.シフト位置を数値で指定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.連続再生ソートToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.再生範囲をフィットToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.動画ウィンドー設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.全画面モード切替えToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.選択ウィンドウを表示非表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.未登録ウィンドウを非表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.全ウィンドウを表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ウィンドウ数の設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.モードToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.シンプルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.プロフェッショナルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ツールToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.キーコンフィグToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.オプションToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグウィンドウToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヘルプToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.製品版の登録ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JaldaToホームページを開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.使い方ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadMeファイルを開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ソフトウェア情報ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer7 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer8 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer9 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer10 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer11 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer12 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer13 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer14 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer15 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip5.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.ContextMenuStrip3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip4.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrBar18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrBar17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrBar16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrBar15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrBar14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrBar13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrBar12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrBar11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrBar10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrBar9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrBar8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrBar7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrBar6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrBar5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrBar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrBar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.HScrollBar7)
        Me.GroupBox1.Controls.Add(Me.GroupBox7)
        Me.GroupBox1.Controls.Add(Me.PictureBox9)
        Me.GroupBox1.Controls.Add(Me.PictureBox8)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox1.Controls.Add(Me.HScrollBar4)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.TextBox9)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.HScrollBar1)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.PictureBox10)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 348)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(593, 154)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SingleControl"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(530, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 12)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "L音量バランスR"
        '
        'HScrollBar7
        '
        Me.HScrollBar7.LargeChange = 1
        Me.HScrollBar7.Location = New System.Drawing.Point(530, 121)
        Me.HScrollBar7.Maximum = 10
        Me.HScrollBar7.Minimum = -10
        Me.HScrollBar7.Name = "HScrollBar7"
        Me.HScrollBar7.Size = New System.Drawing.Size(60, 19)
        Me.HScrollBar7.TabIndex = 56
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Button16)
        Me.GroupBox7.Controls.Add(Me.NumericUpDown5)
        Me.GroupBox7.Controls.Add(Me.Label8)
        Me.GroupBox7.Location = New System.Drawing.Point(199, 104)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(147, 40)
        Me.GroupBox7.TabIndex = 54
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "繰り返し再生回数設定"
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button16.Location = New System.Drawing.Point(85, 13)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(50, 23)
        Me.Button16.TabIndex = 55
        Me.Button16.Text = "設定"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.Location = New System.Drawing.Point(27, 17)
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown5.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Size = New System.Drawing.Size(43, 19)
        Me.NumericUpDown5.TabIndex = 53
        Me.NumericUpDown5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown5.Value = New Decimal(New Integer() {999, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 12)
        Me.Label8.TabIndex = 54
        Me.Label8.Text = "×　　　"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.MediumTurquoise
        Me.PictureBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox9.ContextMenuStrip = Me.ContextMenuStrip5
        Me.PictureBox9.Location = New System.Drawing.Point(79, 32)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(221, 16)
        Me.PictureBox9.TabIndex = 53
        Me.PictureBox9.TabStop = False
        Me.PictureBox9.Tag = "1"
        '
        'ContextMenuStrip5
        '
        Me.ContextMenuStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.再生範囲調整ウィンドウを開くToolStripMenuItem, Me.クリアToolStripMenuItem})
        Me.ContextMenuStrip5.Name = "ContextMenuStrip5"
        Me.ContextMenuStrip5.Size = New System.Drawing.Size(149, 48)
        '
        '再生範囲調整ウィンドウを開くToolStripMenuItem
        '
        Me.再生範囲調整ウィンドウを開くToolStripMenuItem.Name = "再生範囲調整ウィンドウを開くToolStripMenuItem"
        Me.再生範囲調整ウィンドウを開くToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.再生範囲調整ウィンドウを開くToolStripMenuItem.Text = "再生範囲調整"
        '
        'クリアToolStripMenuItem
        '
        Me.クリアToolStripMenuItem.Name = "クリアToolStripMenuItem"
        Me.クリアToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.クリアToolStripMenuItem.Text = "再生範囲クリア"
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.Gray
        Me.PictureBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox8.ContextMenuStrip = Me.ContextMenuStrip5
        Me.PictureBox8.Location = New System.Drawing.Point(8, 32)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(576, 16)
        Me.PictureBox8.TabIndex = 52
        Me.PictureBox8.TabStop = False
        Me.PictureBox8.Tag = "1"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Button13)
        Me.GroupBox5.Controls.Add(Me.Button12)
        Me.GroupBox5.Controls.Add(Me.Button2)
        Me.GroupBox5.Location = New System.Drawing.Point(355, 104)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(169, 41)
        Me.GroupBox5.TabIndex = 51
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "再生位置をコントロールへシフト"
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button13.Location = New System.Drawing.Point(113, 14)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(52, 23)
        Me.Button13.TabIndex = 51
        Me.Button13.Text = "Repeat"
        Me.Button13.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button12.Location = New System.Drawing.Point(3, 14)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(52, 23)
        Me.Button12.TabIndex = 50
        Me.Button12.Text = "Start"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.PaleGreen
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.Location = New System.Drawing.Point(58, 14)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(52, 23)
        Me.Button2.TabIndex = 49
        Me.Button2.Text = "Set"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Location = New System.Drawing.Point(8, 14)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(576, 12)
        Me.TextBox1.TabIndex = 50
        Me.TextBox1.Text = "*"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(207, 77)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.ReadOnly = True
        Me.NumericUpDown1.Size = New System.Drawing.Size(60, 19)
        Me.NumericUpDown1.TabIndex = 48
        Me.NumericUpDown1.TabStop = False
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HScrollBar4
        '
        Me.HScrollBar4.Location = New System.Drawing.Point(349, 77)
        Me.HScrollBar4.Name = "HScrollBar4"
        Me.HScrollBar4.Size = New System.Drawing.Size(176, 19)
        Me.HScrollBar4.TabIndex = 47
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 106)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(119, 12)
        Me.Label13.TabIndex = 46
        Me.Label13.Text = "ファイル名のフィルタリング"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(8, 121)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(189, 19)
        Me.TextBox9.TabIndex = 45
        Me.TextBox9.TabStop = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(535, 80)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(49, 16)
        Me.CheckBox1.TabIndex = 44
        Me.CheckBox1.Text = "mute"
        Me.CheckBox1.ThreeState = True
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(303, 79)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(43, 12)
        Me.Label12.TabIndex = 42
        Me.Label12.Text = "音量(%)"
        '
        'HScrollBar1
        '
        Me.HScrollBar1.LargeChange = 1000
        Me.HScrollBar1.Location = New System.Drawing.Point(8, 55)
        Me.HScrollBar1.Maximum = 100000
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(576, 18)
        Me.HScrollBar1.TabIndex = 24
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(127, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 12)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "シフト位置(秒)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 12)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "-/-秒"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.Red
        Me.PictureBox10.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBox10.Location = New System.Drawing.Point(109, 27)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(2, 29)
        Me.PictureBox10.TabIndex = 55
        Me.PictureBox10.TabStop = False
        Me.PictureBox10.Tag = "1"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.動画を閉じるToolStripMenuItem, Me.動画を変更ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.トリミングToolStripMenuItem, Me.再生範囲調整ToolStripMenuItem, Me.ToolStripSeparator8, Me.選択ウィンドウを非表示ToolStripMenuItem, Me.ToolStripSeparator9, Me.この動画をメディアプレーヤーで開くToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(193, 170)
        '
        '動画を閉じるToolStripMenuItem
        '
        Me.動画を閉じるToolStripMenuItem.Name = "動画を閉じるToolStripMenuItem"
        Me.動画を閉じるToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.動画を閉じるToolStripMenuItem.Text = "閉じる"
        '
        '動画を変更ToolStripMenuItem1
        '
        Me.動画を変更ToolStripMenuItem1.Name = "動画を変更ToolStripMenuItem1"
        Me.動画を変更ToolStripMenuItem1.Size = New System.Drawing.Size(192, 22)
        Me.動画を変更ToolStripMenuItem1.Text = "変更"
        Me.動画を変更ToolStripMenuItem1.Visible = False
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem2.Text = "名前の変更"
        '
        'トリミングToolStripMenuItem
        '
        Me.トリミングToolStripMenuItem.Name = "トリミングToolStripMenuItem"
        Me.トリミングToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.トリミングToolStripMenuItem.Text = "トリミング"
        '
        '再生範囲調整ToolStripMenuItem
        '
        Me.再生範囲調整ToolStripMenuItem.Name = "再生範囲調整ToolStripMenuItem"
        Me.再生範囲調整ToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.再生範囲調整ToolStripMenuItem.Text = "プログラミング再生の設定"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(189, 6)
        '
        '選択ウィンドウを非表示ToolStripMenuItem
        '
        Me.選択ウィンドウを非表示ToolStripMenuItem.Name = "選択ウィンドウを非表示ToolStripMenuItem"
        Me.選択ウィンドウを非表示ToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.選択ウィンドウを非表示ToolStripMenuItem.Text = "表示/非表示"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(189, 6)
        '
        'この動画をメディアプレーヤーで開くToolStripMenuItem
        '
        Me.この動画をメディアプレーヤーで開くToolStripMenuItem.Name = "この動画をメディアプレーヤーで開くToolStripMenuItem"
        Me.この動画をメディアプレーヤーで開くToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.この動画をメディアプレーヤーで開くToolStripMenuItem.Text = "メディアプレーヤーで開く"
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(190, 291)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(141, 16)
        Me.CheckBox5.TabIndex = 52
        Me.CheckBox5.Text = "シフトへ再生位置を追従"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox8)
        Me.GroupBox2.Controls.Add(Me.HScrollBar2)
        Me.GroupBox2.Controls.Add(Me.HScrollBar6)
        Me.GroupBox2.Controls.Add(Me.CheckBox5)
        Me.GroupBox2.Controls.Add(Me.HScrollBar5)
        Me.GroupBox2.Controls.Add(Me.HScrollBar3)
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.GroupBox6)
        Me.GroupBox2.Controls.Add(Me.PictureBox7)
        Me.GroupBox2.Controls.Add(Me.PictureBox4)
        Me.GroupBox2.Controls.Add(Me.PictureBox3)
        Me.GroupBox2.Controls.Add(Me.PictureBox2)
        Me.GroupBox2.Controls.Add(Me.PictureBox6)
        Me.GroupBox2.Controls.Add(Me.Button11)
        Me.GroupBox2.Controls.Add(Me.Button10)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.CheckBox3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown4)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown3)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown2)
        Me.GroupBox2.Controls.Add(Me.ListBox1)
        Me.GroupBox2.Controls.Add(Me.PrBar18)
        Me.GroupBox2.Controls.Add(Me.PrBar17)
        Me.GroupBox2.Controls.Add(Me.PrBar16)
        Me.GroupBox2.Controls.Add(Me.PrBar15)
        Me.GroupBox2.Controls.Add(Me.PrBar14)
        Me.GroupBox2.Controls.Add(Me.PrBar13)
        Me.GroupBox2.Controls.Add(Me.PrBar12)
        Me.GroupBox2.Controls.Add(Me.PrBar11)
        Me.GroupBox2.Controls.Add(Me.PrBar10)
        Me.GroupBox2.Controls.Add(Me.PrBar9)
        Me.GroupBox2.Controls.Add(Me.PrBar8)
        Me.GroupBox2.Controls.Add(Me.PrBar7)
        Me.GroupBox2.Controls.Add(Me.PrBar6)
        Me.GroupBox2.Controls.Add(Me.PrBar5)
        Me.GroupBox2.Controls.Add(Me.PrBar4)
        Me.GroupBox2.Controls.Add(Me.PrBar3)
        Me.GroupBox2.Controls.Add(Me.PrBar2)
        Me.GroupBox2.Controls.Add(Me.PrBar1)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.PictureBox5)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 31)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(593, 311)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "PluralControl"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.CheckBox2)
        Me.GroupBox8.Controls.Add(Me.CheckBox4)
        Me.GroupBox8.Location = New System.Drawing.Point(352, 275)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(245, 32)
        Me.GroupBox8.TabIndex = 71
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "アクティブウィンドウコントロール"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(9, 13)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(117, 16)
        Me.CheckBox2.TabIndex = 55
        Me.CheckBox2.Text = "選択動画のみ音声"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(134, 13)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(105, 16)
        Me.CheckBox4.TabIndex = 63
        Me.CheckBox4.Text = "再生中のみ表示"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'HScrollBar2
        '
        Me.HScrollBar2.LargeChange = 4000
        Me.HScrollBar2.Location = New System.Drawing.Point(6, 105)
        Me.HScrollBar2.Maximum = 100000
        Me.HScrollBar2.Name = "HScrollBar2"
        Me.HScrollBar2.Size = New System.Drawing.Size(583, 30)
        Me.HScrollBar2.TabIndex = 5
        '
        'HScrollBar6
        '
        Me.HScrollBar6.ContextMenuStrip = Me.ContextMenuStrip2
        Me.HScrollBar6.LargeChange = 1000
        Me.HScrollBar6.Location = New System.Drawing.Point(6, 155)
        Me.HScrollBar6.Maximum = 100000
        Me.HScrollBar6.Name = "HScrollBar6"
        Me.HScrollBar6.Size = New System.Drawing.Size(583, 18)
        Me.HScrollBar6.TabIndex = 59
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.再生位置へシフトToolStripMenuItem, Me.右にシークToolStripMenuItem, Me.左に移動ToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(159, 70)
        '
        '再生位置へシフトToolStripMenuItem
        '
        Me.再生位置へシフトToolStripMenuItem.Name = "再生位置へシフトToolStripMenuItem"
        Me.再生位置へシフトToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.再生位置へシフトToolStripMenuItem.Text = "再生位置へシフト"
        '
        '右にシークToolStripMenuItem
        '
        Me.右にシークToolStripMenuItem.Name = "右にシークToolStripMenuItem"
        Me.右にシークToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.右にシークToolStripMenuItem.Text = "広げる"
        '
        '左に移動ToolStripMenuItem
        '
        Me.左に移動ToolStripMenuItem.Name = "左に移動ToolStripMenuItem"
        Me.左に移動ToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.左に移動ToolStripMenuItem.Text = "狭める"
        '
        'HScrollBar5
        '
        Me.HScrollBar5.LargeChange = 1000
        Me.HScrollBar5.Location = New System.Drawing.Point(6, 176)
        Me.HScrollBar5.Maximum = 100000
        Me.HScrollBar5.Name = "HScrollBar5"
        Me.HScrollBar5.Size = New System.Drawing.Size(583, 18)
        Me.HScrollBar5.TabIndex = 50
        '
        'HScrollBar3
        '
        Me.HScrollBar3.ContextMenuStrip = Me.ContextMenuStrip3
        Me.HScrollBar3.LargeChange = 1000
        Me.HScrollBar3.Location = New System.Drawing.Point(6, 135)
        Me.HScrollBar3.Maximum = 100000
        Me.HScrollBar3.Name = "HScrollBar3"
        Me.HScrollBar3.Size = New System.Drawing.Size(583, 18)
        Me.HScrollBar3.TabIndex = 46
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.再生位置へシフトToolStripMenuItem1, Me.右へ移動ToolStripMenuItem, Me.左へ移動ToolStripMenuItem})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(159, 70)
        Me.ContextMenuStrip3.Text = "広げる"
        '
        '再生位置へシフトToolStripMenuItem1
        '
        Me.再生位置へシフトToolStripMenuItem1.Name = "再生位置へシフトToolStripMenuItem1"
        Me.再生位置へシフトToolStripMenuItem1.Size = New System.Drawing.Size(158, 22)
        Me.再生位置へシフトToolStripMenuItem1.Text = "再生位置へシフト"
        '
        '右へ移動ToolStripMenuItem
        '
        Me.右へ移動ToolStripMenuItem.Name = "右へ移動ToolStripMenuItem"
        Me.右へ移動ToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.右へ移動ToolStripMenuItem.Text = "広げる"
        '
        '左へ移動ToolStripMenuItem
        '
        Me.左へ移動ToolStripMenuItem.Name = "左へ移動ToolStripMenuItem"
        Me.左へ移動ToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.左へ移動ToolStripMenuItem.Text = "狭める"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Red
        Me.PictureBox1.Enabled = False
        Me.PictureBox1.Location = New System.Drawing.Point(45, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(2, 100)
        Me.PictureBox1.TabIndex = 38
        Me.PictureBox1.TabStop = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.RadioButton3)
        Me.GroupBox6.Controls.Add(Me.RadioButton2)
        Me.GroupBox6.Controls.Add(Me.RadioButton1)
        Me.GroupBox6.Location = New System.Drawing.Point(352, 240)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(245, 32)
        Me.GroupBox6.TabIndex = 70
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "ウィンドウソートモード"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(152, 13)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "自由配置"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(88, 13)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(56, 16)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "幅揃え"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(13, 13)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(64, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "高さ揃え"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.Aqua
        Me.PictureBox7.Cursor = System.Windows.Forms.Cursors.SizeWE
        Me.PictureBox7.Location = New System.Drawing.Point(400, 12)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(4, 94)
        Me.PictureBox7.TabIndex = 69
        Me.PictureBox7.TabStop = False
        Me.PictureBox7.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.DodgerBlue
        Me.PictureBox4.ContextMenuStrip = Me.ContextMenuStrip2
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.SizeWE
        Me.PictureBox4.Location = New System.Drawing.Point(370, 12)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(4, 94)
        Me.PictureBox4.TabIndex = 60
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.DarkGreen
        Me.PictureBox3.ContextMenuStrip = Me.ContextMenuStrip4
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.SizeWE
        Me.PictureBox3.Location = New System.Drawing.Point(344, 12)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(4, 170)
        Me.PictureBox3.TabIndex = 51
        Me.PictureBox3.TabStop = False
        '
        'ContextMenuStrip4
        '
        Me.ContextMenuStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.再生位置へシフトToolStripMenuItem2})
        Me.ContextMenuStrip4.Name = "ContextMenuStrip4"
        Me.ContextMenuStrip4.Size = New System.Drawing.Size(159, 26)
        '
        '再生位置へシフトToolStripMenuItem2
        '
        Me.再生位置へシフトToolStripMenuItem2.Name = "再生位置へシフトToolStripMenuItem2"
        Me.再生位置へシフトToolStripMenuItem2.Size = New System.Drawing.Size(158, 22)
        Me.再生位置へシフトToolStripMenuItem2.Text = "再生位置へシフト"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.DodgerBlue
        Me.PictureBox2.ContextMenuStrip = Me.ContextMenuStrip3
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.SizeWE
        Me.PictureBox2.Location = New System.Drawing.Point(296, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(4, 94)
        Me.PictureBox2.TabIndex = 39
        Me.PictureBox2.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.DodgerBlue
        Me.PictureBox6.Enabled = False
        Me.PictureBox6.Location = New System.Drawing.Point(386, 38)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(100, 18)
        Me.PictureBox6.TabIndex = 67
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Visible = False
        '
        'Button11
        '
        Me.Button11.Enabled = False
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button11.Image = My.Resources.Resources.戻し
        Me.Button11.Location = New System.Drawing.Point(13, 201)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(36, 54)
        Me.Button11.TabIndex = 0
        Me.Button11.TabStop = False
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Enabled = False
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button10.Image = My.Resources.Resources.進み
        Me.Button10.Location = New System.Drawing.Point(166, 201)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(36, 54)
        Me.Button10.TabIndex = 0
        Me.Button10.TabStop = False
        Me.Button10.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button7)
        Me.GroupBox4.Controls.Add(Me.Button8)
        Me.GroupBox4.Controls.Add(Me.Button9)
        Me.GroupBox4.Location = New System.Drawing.Point(13, 261)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(169, 41)
        Me.GroupBox4.TabIndex = 64
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "再生位置の移動"
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button7.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button7.Location = New System.Drawing.Point(113, 14)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(52, 23)
        Me.Button7.TabIndex = 56
        Me.Button7.Text = "Repeat"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button8.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button8.Location = New System.Drawing.Point(3, 14)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(52, 23)
        Me.Button8.TabIndex = 55
        Me.Button8.Text = "Start"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.PaleGreen
        Me.Button9.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button9.Location = New System.Drawing.Point(58, 14)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(52, 23)
        Me.Button9.TabIndex = 54
        Me.Button9.Text = "Set"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button6)
        Me.GroupBox3.Controls.Add(Me.Button5)
        Me.GroupBox3.Controls.Add(Me.Button3)
        Me.GroupBox3.Location = New System.Drawing.Point(352, 197)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(169, 41)
        Me.GroupBox3.TabIndex = 61
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "コントロールを再生位置へシフト"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button6.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button6.Location = New System.Drawing.Point(113, 14)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(52, 23)
        Me.Button6.TabIndex = 56
        Me.Button6.Text = "Repeat"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button5.Location = New System.Drawing.Point(3, 14)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(52, 23)
        Me.Button5.TabIndex = 55
        Me.Button5.Text = "Start"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.PaleGreen
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button3.Location = New System.Drawing.Point(58, 14)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(52, 23)
        Me.Button3.TabIndex = 54
        Me.Button3.Text = "Set"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(190, 269)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(102, 16)
        Me.CheckBox3.TabIndex = 58
        Me.CheckBox3.Text = "リピート再生 ON"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(212, 225)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 12)
        Me.Label4.TabIndex = 57
        Me.Label4.Text = "Repeat(秒)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Location = New System.Drawing.Point(274, 223)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.ReadOnly = True
        Me.NumericUpDown4.Size = New System.Drawing.Size(60, 19)
        Me.NumericUpDown4.TabIndex = 56
        Me.NumericUpDown4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Location = New System.Drawing.Point(274, 246)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.ReadOnly = True
        Me.NumericUpDown3.Size = New System.Drawing.Size(60, 19)
        Me.NumericUpDown3.TabIndex = 53
        Me.NumericUpDown3.TabStop = False
        Me.NumericUpDown3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(212, 248)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 12)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Set(秒)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(274, 200)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.ReadOnly = True
        Me.NumericUpDown2.Size = New System.Drawing.Size(60, 19)
        Me.NumericUpDown2.TabIndex = 49
        Me.NumericUpDown2.TabStop = False
        Me.NumericUpDown2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(408, 24)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(166, 64)
        Me.ListBox1.TabIndex = 47
        Me.ListBox1.Visible = False
        '
        'PrBar18
        '
        Me.PrBar18.BackColor = System.Drawing.Color.LightSeaGreen
        Me.PrBar18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PrBar18.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PrBar18.Location = New System.Drawing.Point(289, 92)
        Me.PrBar18.Name = "PrBar18"
        Me.PrBar18.Size = New System.Drawing.Size(93, 10)
        Me.PrBar18.TabIndex = 42
        Me.PrBar18.TabStop = False
        Me.PrBar18.Tag = "18"
        Me.PrBar18.Visible = False
        '
        'PrBar17
        '
        Me.PrBar17.BackColor = System.Drawing.Color.LightSeaGreen
        Me.PrBar17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PrBar17.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PrBar17.Location = New System.Drawing.Point(284, 78)
        Me.PrBar17.Name = "PrBar17"
        Me.PrBar17.Size = New System.Drawing.Size(93, 10)
        Me.PrBar17.TabIndex = 42
        Me.PrBar17.TabStop = False
        Me.PrBar17.Tag = "17"
        Me.PrBar17.Visible = False
        '
        'PrBar16
        '
        Me.PrBar16.BackColor = System.Drawing.Color.LightSeaGreen
        Me.PrBar16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PrBar16.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PrBar16.Location = New System.Drawing.Point(278, 62)
        Me.PrBar16.Name = "PrBar16"
        Me.PrBar16.Size = New System.Drawing.Size(93, 10)
        Me.PrBar16.TabIndex = 42
        Me.PrBar16.TabStop = False
        Me.PrBar16.Tag = "16"
        Me.PrBar16.Visible = False
        '
        'PrBar15
        '
        Me.PrBar15.BackColor = System.Drawing.Color.LightSeaGreen
        Me.PrBar15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PrBar15.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PrBar15.Location = New System.Drawing.Point(266, 44)
        Me.PrBar15.Name = "PrBar15"
        Me.PrBar15.Size = New System.Drawing.Size(93, 10)
        Me.PrBar15.TabIndex = 42
        Me.PrBar15.TabStop = False
        Me.PrBar15.Tag = "15"
        Me.PrBar15.Visible = False
        '
        'PrBar14
        '
        Me.PrBar14.BackColor = System.Drawing.Color.LightSeaGreen
        Me.PrBar14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PrBar14.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PrBar14.Location = New System.Drawing.Point(253, 28)
        Me.PrBar14.Name = "PrBar14"
        Me.PrBar14.Size = New System.Drawing.Size(93, 10)
        Me.PrBar14.TabIndex = 42
        Me.PrBar14.TabStop = False
        Me.PrBar14.Tag = "14"
        Me.PrBar14.Visible = False
        '
        'PrBar13
        '
        Me.PrBar13.BackColor = System.Drawing.Color.LightSeaGreen
        Me.PrBar13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PrBar13.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PrBar13.Location = New System.Drawing.Point(245, 12)
        Me.PrBar13.Name = "PrBar13"
        Me.PrBar13.Size = New System.Drawing.Size(93, 10)
        Me.PrBar13.TabIndex = 42
        Me.PrBar13.TabStop = False
        Me.PrBar13.Tag = "13"
        Me.PrBar13.Visible = False
        '
        'PrBar12
        '
        Me.PrBar12.BackColor = System.Drawing.Color.LightSeaGreen
        Me.PrBar12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PrBar12.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PrBar12.Location = New System.Drawing.Point(190, 92)
        Me.PrBar12.Name = "PrBar12"
        Me.PrBar12.Size = New System.Drawing.Size(93, 10)
        Me.PrBar12.TabIndex = 42
        Me.PrBar12.TabStop = False
        Me.PrBar12.Tag = "12"
        Me.PrBar12.Visible = False
        '
        'PrBar11
        '
        Me.PrBar11.BackColor = System.Drawing.Color.LightSeaGreen
        Me.PrBar11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PrBar11.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PrBar11.Location = New System.Drawing.Point(179, 76)
        Me.PrBar11.Name = "PrBar11"
        Me.PrBar11.Size = New System.Drawing.Size(93, 10)
        Me.PrBar11.TabIndex = 42
        Me.PrBar11.TabStop = False
        Me.PrBar11.Tag = "11"
        Me.PrBar11.Visible = False
        '
        'PrBar10
        '
        Me.PrBar10.BackColor = System.Drawing.Color.LightSeaGreen
        Me.PrBar10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PrBar10.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PrBar10.Location = New System.Drawing.Point(179, 60)
        Me.PrBar10.Name = "PrBar10"
        Me.PrBar10.Size = New System.Drawing.Size(93, 10)
        Me.PrBar10.TabIndex = 42
        Me.PrBar10.TabStop = False
        Me.PrBar10.Tag = "10"
        Me.PrBar10.Visible = False
        '
        'PrBar9
        '
        Me.PrBar9.BackColor = System.Drawing.Color.LightSeaGreen
        Me.PrBar9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PrBar9.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PrBar9.Location = New System.Drawing.Point(163, 46)
        Me.PrBar9.Name = "PrBar9"
        Me.PrBar9.Size = New System.Drawing.Size(93, 10)
        Me.PrBar9.TabIndex = 45
        Me.PrBar9.TabStop = False
        Me.PrBar9.Tag = "9"
        Me.PrBar9.Visible = False
        '
        'PrBar8
        '
        Me.PrBar8.BackColor = System.Drawing.Color.LightSeaGreen
        Me.PrBar8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PrBar8.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PrBar8.Location = New System.Drawing.Point(154, 28)
        Me.PrBar8.Name = "PrBar8"
        Me.PrBar8.Size = New System.Drawing.Size(93, 10)
        Me.PrBar8.TabIndex = 42
        Me.PrBar8.TabStop = False
        Me.PrBar8.Tag = "8"
        Me.PrBar8.Visible = False
        '
        'PrBar7
        '
        Me.PrBar7.BackColor = System.Drawing.Color.LightSeaGreen
        Me.PrBar7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PrBar7.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PrBar7.Location = New System.Drawing.Point(136, 12)
        Me.PrBar7.Name = "PrBar7"
        Me.PrBar7.Size = New System.Drawing.Size(93, 10)
        Me.PrBar7.TabIndex = 42
        Me.PrBar7.TabStop = False
        Me.PrBar7.Tag = "7"
        Me.PrBar7.Visible = False
        '
        'PrBar6
        '
        Me.PrBar6.BackColor = System.Drawing.Color.LightSeaGreen
        Me.PrBar6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PrBar6.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PrBar6.Location = New System.Drawing.Point(89, 92)
        Me.PrBar6.Name = "PrBar6"
        Me.PrBar6.Size = New System.Drawing.Size(93, 10)
        Me.PrBar6.TabIndex = 42
        Me.PrBar6.TabStop = False
        Me.PrBar6.Tag = "6"
        Me.PrBar6.Visible = False
        '
        'PrBar5
        '
        Me.PrBar5.BackColor = System.Drawing.Color.LightSeaGreen
        Me.PrBar5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PrBar5.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PrBar5.Location = New System.Drawing.Point(80, 76)
        Me.PrBar5.Name = "PrBar5"
        Me.PrBar5.Size = New System.Drawing.Size(93, 10)
        Me.PrBar5.TabIndex = 42
        Me.PrBar5.TabStop = False
        Me.PrBar5.Tag = "5"
        Me.PrBar5.Visible = False
        '
        'PrBar4
        '
        Me.PrBar4.BackColor = System.Drawing.Color.LightSeaGreen
        Me.PrBar4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PrBar4.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PrBar4.Location = New System.Drawing.Point(80, 62)
        Me.PrBar4.Name = "PrBar4"
        Me.PrBar4.Size = New System.Drawing.Size(93, 10)
        Me.PrBar4.TabIndex = 44
        Me.PrBar4.TabStop = False
        Me.PrBar4.Tag = "4"
        Me.PrBar4.Visible = False
        '
        'PrBar3
        '
        Me.PrBar3.BackColor = System.Drawing.Color.LightSeaGreen
        Me.PrBar3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PrBar3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PrBar3.Location = New System.Drawing.Point(64, 46)
        Me.PrBar3.Name = "PrBar3"
        Me.PrBar3.Size = New System.Drawing.Size(93, 10)
        Me.PrBar3.TabIndex = 43
        Me.PrBar3.TabStop = False
        Me.PrBar3.Tag = "3"
        Me.PrBar3.Visible = False
        '
        'PrBar2
        '
        Me.PrBar2.BackColor = System.Drawing.Color.MediumTurquoise
        Me.PrBar2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PrBar2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PrBar2.Location = New System.Drawing.Point(55, 30)
        Me.PrBar2.Name = "PrBar2"
        Me.PrBar2.Size = New System.Drawing.Size(93, 10)
        Me.PrBar2.TabIndex = 42
        Me.PrBar2.TabStop = False
        Me.PrBar2.Tag = "2"
        Me.PrBar2.Visible = False
        '
        'PrBar1
        '
        Me.PrBar1.BackColor = System.Drawing.Color.DarkCyan
        Me.PrBar1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PrBar1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PrBar1.Location = New System.Drawing.Point(11, 14)
        Me.PrBar1.Name = "PrBar1"
        Me.PrBar1.Size = New System.Drawing.Size(93, 10)
        Me.PrBar1.TabIndex = 41
        Me.PrBar1.TabStop = False
        Me.PrBar1.Tag = "1"
        Me.PrBar1.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(212, 201)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 12)
        Me.Label11.TabIndex = 37
        Me.Label11.Text = "Start(秒)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(527, 204)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 12)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "-/-秒"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button4
        '
        Me.Button4.Enabled = False
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button4.Font = New System.Drawing.Font("MS UI Gothic", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button4.Image = My.Resources.Resources.停止ボタン
        Me.Button4.Location = New System.Drawing.Point(109, 201)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(54, 54)
        Me.Button4.TabIndex = 0
        Me.Button4.TabStop = False
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Enabled = False
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("MS UI Gothic", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Image = My.Resources.Resources.再生ボタン
        Me.Button1.Location = New System.Drawing.Point(52, 201)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(54, 54)
        Me.Button1.TabIndex = 0
        Me.Button1.TabStop = False
        Me.Button1.UseVisualStyleBackColor = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Orange
        Me.PictureBox5.Location = New System.Drawing.Point(35, 11)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(54, 161)
        Me.PictureBox5.TabIndex = 62
        Me.PictureBox5.TabStop = False
        '
        'Timer3
        '
        Me.Timer3.Interval = 250
        '
        'Timer2
        '
        Me.Timer2.Interval = 200
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルToolStripMenuItem, Me.編集ToolStripMenuItem, Me.動画ウィンドー設定ToolStripMenuItem, Me.モードToolStripMenuItem, Me.ツールToolStripMenuItem, Me.ヘルプToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(617, 24)
        Me.MenuStrip1.TabIndex = 10
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルToolStripMenuItem
        '
        Me.ファイルToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.開くToolStripMenuItem, Me.上書き保存ToolStripMenuItem, Me.保存ToolStripMenuItem, Me.ToolStripSeparator1, Me.初期化全動画を閉じるToolStripMenuItem, Me.ToolStripSeparator7, Me.動画の一括移動ToolStripMenuItem, Me.動画の一括コピーToolStripMenuItem, Me.ToolStripSeparator3, Me.終了ToolStripMenuItem})
        Me.ファイルToolStripMenuItem.Name = "ファイルToolStripMenuItem"
        Me.ファイルToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.ファイルToolStripMenuItem.Text = "ファイル"
        '
        '開くToolStripMenuItem
        '
        Me.開くToolStripMenuItem.Name = "開くToolStripMenuItem"
        Me.開くToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.開くToolStripMenuItem.Text = "プロジェクトを開く"
        '
        '上書き保存ToolStripMenuItem
        '
        Me.上書き保存ToolStripMenuItem.Enabled = False
        Me.上書き保存ToolStripMenuItem.Name = "上書き保存ToolStripMenuItem"
        Me.上書き保存ToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.上書き保存ToolStripMenuItem.Text = "プロジェクトを上書き保存"
        '
        '保存ToolStripMenuItem
        '
        Me.保存ToolStripMenuItem.Name = "保存ToolStripMenuItem"
        Me.保存ToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.保存ToolStripMenuItem.Text = "プロジェクトを名前を付けて保存"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(219, 6)
        '
        '初期化全動画を閉じるToolStripMenuItem
        '
        Me.初期化全動画を閉じるToolStripMenuItem.Name = "初期化全動画を閉じるToolStripMenuItem"
        Me.初期化全動画を閉じるToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.初期化全動画を閉じるToolStripMenuItem.Text = "初期化（全動画を閉じる）"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(219, 6)
        '
        '動画の一括移動ToolStripMenuItem
        '
        Me.動画の一括移動ToolStripMenuItem.Name = "動画の一括移動ToolStripMenuItem"
        Me.動画の一括移動ToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.動画の一括移動ToolStripMenuItem.Text = "ファイルの一括移動"
        '
        '動画の一括コピーToolStripMenuItem
        '
        Me.動画の一括コピーToolStripMenuItem.Name = "動画の一括コピーToolStripMenuItem"
        Me.動画の一括コピーToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.動画の一括コピーToolStripMenuItem.Text = "ファイルの一括コピー"
        Me.動画の一括コピーToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(219, 6)
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.終了ToolStripMenuItem.Text = "終了"
        '
        '編集ToolStripMenuItem
        '
        Me.編集ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.戻すToolStripMenuItem, Me.進めるToolStripMenuItem, Me.ToolStripSeparator10, Me.動画を登録ToolStripMenuItem, Me.動画を削除ToolStripMenuItem, Me.動画を変更ToolStripMenuItem, Me.ToolStripMenuItem1, Me.ToolStripMenuItem3, Me.再生範囲調整ToolStripMenuItem1, Me.ToolStripMenuItem4, Me.ToolStripSeparator2, Me.全動画のシフトをクリアToolStripMenuItem, Me.シフト位置を数値で指定ToolStripMenuItem, Me.連続再生ソートToolStripMenuItem, Me.再生範囲をフィットToolStripMenuItem})
        Me.編集ToolStripMenuItem.Name = "編集ToolStripMenuItem"
        Me.編集ToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.編集ToolStripMenuItem.Text = "編集"
        '
        '戻すToolStripMenuItem
        '
        Me.戻すToolStripMenuItem.Name = "戻すToolStripMenuItem"
        Me.戻すToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.戻すToolStripMenuItem.Text = "戻す"
        '
        '進めるToolStripMenuItem
        '
        Me.進めるToolStripMenuItem.Name = "進めるToolStripMenuItem"
        Me.進めるToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.進めるToolStripMenuItem.Text = "進める"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(230, 6)
        '
        '動画を登録ToolStripMenuItem
        '
        Me.動画を登録ToolStripMenuItem.Name = "動画を登録ToolStripMenuItem"
        Me.動画を登録ToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.動画を登録ToolStripMenuItem.Text = "開く"
        '
        '動画を削除ToolStripMenuItem
        '
        Me.動画を削除ToolStripMenuItem.Name = "動画を削除ToolStripMenuItem"
        Me.動画を削除ToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.動画を削除ToolStripMenuItem.Text = "閉じる"
        '
        '動画を変更ToolStripMenuItem
        '
        Me.動画を変更ToolStripMenuItem.Name = "動画を変更ToolStripMenuItem"
        Me.動画を変更ToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.動画を変更ToolStripMenuItem.Text = "変更"
        Me.動画を変更ToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(233, 22)
        Me.ToolStripMenuItem1.Text = "名前の変更"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(233, 22)
        Me.ToolStripMenuItem3.Text = "トリミング"
        '
        '再生範囲調整ToolStripMenuItem1
        '
        Me.再生範囲調整ToolStripMenuItem1.Name = "再生範囲調整ToolStripMenuItem1"
        Me.再生範囲調整ToolStripMenuItem1.Size = New System.Drawing.Size(233, 22)
        Me.再生範囲調整ToolStripMenuItem1.Text = "プログラミング再生の設定"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(233, 22)
        Me.ToolStripMenuItem4.Text = "書庫ファイル内画像の選択"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(230, 6)
        '
        '全動画のシフトをクリアToolStripMenuItem
        '
        Me.全動画のシフトをクリアToolStripMenuItem.Name = "全動画のシフトをクリアToolStripMenuItem"
        Me.全動画のシフトをクリアToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.全動画のシフトをクリアToolStripMenuItem.Text = "全動画のスタート位置を揃える"
        '
        'シフト位置を数値で指定ToolStripMenuItem
        '
        Me.シフト位置を数値で指定ToolStripMenuItem.Name = "シフト位置を数値で指定ToolStripMenuItem"
        Me.シフト位置を数値で指定ToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.シフト位置を数値で指定ToolStripMenuItem.Text = "動画のスタート位置を数値で指定"
        '
        '連続再生ソートToolStripMenuItem
        '
        Me.連続再生ソートToolStripMenuItem.Name = "連続再生ソートToolStripMenuItem"
        Me.連続再生ソートToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.連続再生ソートToolStripMenuItem.Text = "一括ソート"
        '
        '再生範囲をフィットToolStripMenuItem
        '
        Me.再生範囲をフィットToolStripMenuItem.Name = "再生範囲をフィットToolStripMenuItem"
        Me.再生範囲をフィットToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.再生範囲をフィットToolStripMenuItem.Text = "再生範囲をフィット"
        '
        '動画ウィンドー設定ToolStripMenuItem
        '
        Me.動画ウィンドー設定ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.全画面モード切替えToolStripMenuItem, Me.ToolStripSeparator4, Me.選択ウィンドウを表示非表示ToolStripMenuItem, Me.ToolStripSeparator5, Me.未登録ウィンドウを非表示ToolStripMenuItem, Me.全ウィンドウを表示ToolStripMenuItem, Me.ToolStripSeparator11, Me.ToolStripMenuItem5, Me.ToolStripSeparator6, Me.ウィンドウ数の設定ToolStripMenuItem})
        Me.動画ウィンドー設定ToolStripMenuItem.Name = "動画ウィンドー設定ToolStripMenuItem"
        Me.動画ウィンドー設定ToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.動画ウィンドー設定ToolStripMenuItem.Text = "ウィンドウ"
        '
        '全画面モード切替えToolStripMenuItem
        '
        Me.全画面モード切替えToolStripMenuItem.Name = "全画面モード切替えToolStripMenuItem"
        Me.全画面モード切替えToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.全画面モード切替えToolStripMenuItem.Text = "フル画面モード切替え"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(181, 6)
        '
        '選択ウィンドウを表示非表示ToolStripMenuItem
        '
        Me.選択ウィンドウを表示非表示ToolStripMenuItem.Name = "選択ウィンドウを表示非表示ToolStripMenuItem"
        Me.選択ウィンドウを表示非表示ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.選択ウィンドウを表示非表示ToolStripMenuItem.Text = "非表示"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(181, 6)
        '
        '未登録ウィンドウを非表示ToolStripMenuItem
        '
        Me.未登録ウィンドウを非表示ToolStripMenuItem.Name = "未登録ウィンドウを非表示ToolStripMenuItem"
        Me.未登録ウィンドウを非表示ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.未登録ウィンドウを非表示ToolStripMenuItem.Text = "有効ウィンドウのみ表示"
        '
        '全ウィンドウを表示ToolStripMenuItem
        '
        Me.全ウィンドウを表示ToolStripMenuItem.Name = "全ウィンドウを表示ToolStripMenuItem"
        Me.全ウィンドウを表示ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.全ウィンドウを表示ToolStripMenuItem.Text = "全てのウィンドウを表示"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(181, 6)
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(184, 22)
        Me.ToolStripMenuItem5.Text = "ウィンドウ位置の編集"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(181, 6)
        '
        'ウィンドウ数の設定ToolStripMenuItem
        '
        Me.ウィンドウ数の設定ToolStripMenuItem.Name = "ウィンドウ数の設定ToolStripMenuItem"
        Me.ウィンドウ数の設定ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.ウィンドウ数の設定ToolStripMenuItem.Text = "ウィンドウ数の変更"
        '
        'モードToolStripMenuItem
        '
        Me.モードToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.シンプルToolStripMenuItem, Me.プロフェッショナルToolStripMenuItem})
        Me.モードToolStripMenuItem.Name = "モードToolStripMenuItem"
        Me.モードToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.モードToolStripMenuItem.Text = "モード"
        '
        'シンプルToolStripMenuItem
        '
        Me.シンプルToolStripMenuItem.Checked = True
        Me.シンプルToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.シンプルToolStripMenuItem.Name = "シンプルToolStripMenuItem"
        Me.シンプルToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.シンプルToolStripMenuItem.Text = "シンプル"
        '
        'プロフェッショナルToolStripMenuItem
        '
        Me.プロフェッショナルToolStripMenuItem.Name = "プロフェッショナルToolStripMenuItem"
        Me.プロフェッショナルToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.プロフェッショナルToolStripMenuItem.Text = "プロフェッショナル"
        '
        'ツールToolStripMenuItem
        '
        Me.ツールToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.キーコンフィグToolStripMenuItem, Me.オプションToolStripMenuItem, Me.デバッグウィンドウToolStripMenuItem})
        Me.ツールToolStripMenuItem.Name = "ツールToolStripMenuItem"
        Me.ツールToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.ツールToolStripMenuItem.Text = "ツール"
        '
        'キーコンフィグToolStripMenuItem
        '
        Me.キーコンフィグToolStripMenuItem.Name = "キーコンフィグToolStripMenuItem"
        Me.キーコンフィグToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.キーコンフィグToolStripMenuItem.Text = "キーコンフィグ"
        '
        'オプションToolStripMenuItem
        '
        Me.オプションToolStripMenuItem.Name = "オプションToolStripMenuItem"
        Me.オプションToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.オプションToolStripMenuItem.Text = "オプション"
        '
        'デバッグウィンドウToolStripMenuItem
        '
        Me.デバッグウィンドウToolStripMenuItem.Name = "デバッグウィンドウToolStripMenuItem"
        Me.デバッグウィンドウToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.デバッグウィンドウToolStripMenuItem.Text = "デバッグウィンドウ"
        '
        'ヘルプToolStripMenuItem
        '
        Me.ヘルプToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.製品版の登録ToolStripMenuItem, Me.JaldaToホームページを開くToolStripMenuItem, Me.使い方ToolStripMenuItem, Me.ReadMeファイルを開くToolStripMenuItem, Me.ソフトウェア情報ToolStripMenuItem})
        Me.ヘルプToolStripMenuItem.Name = "ヘルプToolStripMenuItem"
        Me.ヘルプToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ヘルプToolStripMenuItem.Text = "ヘルプ"
        '
        '製品版の登録ToolStripMenuItem
        '
        Me.製品版の登録ToolStripMenuItem.Name = "製品版の登録ToolStripMenuItem"
        Me.製品版の登録ToolStripMenuItem.Size = New System.Drawing.Size(305, 22)
        Me.製品版の登録ToolStripMenuItem.Text = "製品版へアップグレード"
        '
        'JaldaToホームページを開くToolStripMenuItem
        '
        Me.JaldaToホームページを開くToolStripMenuItem.Name = "JaldaToホームページを開くToolStripMenuItem"
        Me.JaldaToホームページを開くToolStripMenuItem.Size = New System.Drawing.Size(305, 22)
        Me.JaldaToホームページを開くToolStripMenuItem.Text = "JaldaToホームページを開く(最新verはコチラ)"
        '
        '使い方ToolStripMenuItem
        '
        Me.使い方ToolStripMenuItem.Name = "使い方ToolStripMenuItem"
        Me.使い方ToolStripMenuItem.Size = New System.Drawing.Size(305, 22)
        Me.使い方ToolStripMenuItem.Text = "使い方（WEBサイトを開く）"
        '
        'ReadMeファイルを開くToolStripMenuItem
        '
        Me.ReadMeファイルを開くToolStripMenuItem.Name = "ReadMeファイルを開くToolStripMenuItem"
        Me.ReadMeファイルを開くToolStripMenuItem.Size = New System.Drawing.Size(305, 22)
        Me.ReadMeファイルを開くToolStripMenuItem.Text = "ReadMeを開く"
        '
        'ソフトウェア情報ToolStripMenuItem
        '
        Me.ソフトウェア情報ToolStripMenuItem.Name = "ソフトウェア情報ToolStripMenuItem"
        Me.ソフトウェア情報ToolStripMenuItem.Size = New System.Drawing.Size(305, 22)
        Me.ソフトウェア情報ToolStripMenuItem.Text = "ソフトウェア情報"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 505)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(11, 12)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "-"
        '
        'Timer9
        '
        Me.Timer9.Interval = 50
        '
        'Timer10
        '
        Me.Timer10.Interval = 50
        '
        'Timer11
        '
        Me.Timer11.Interval = 50
        '
        'Timer13
        '
        Me.Timer13.Interval = 500
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(617, 518)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "Form1Loc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "PluralMediaPlayer"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip5.ResumeLayout(False)
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip3.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip4.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrBar18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrBar17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrBar16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrBar15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrBar14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrBar13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrBar12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrBar11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrBar10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrBar9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrBar8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrBar7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrBar6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrBar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrBar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrBar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrBar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
