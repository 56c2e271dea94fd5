<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form7
    Inherits System.Windows.Forms.Form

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

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.NumericUpDown7 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown8 = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NumericUpDown9 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown10 = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.NumericUpDown11 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown12 = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.NumericUpDown13 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown14 = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.NumericUpDown15 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown16 = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.NumericUpDown17 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown18 = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.NumericUpDown19 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown20 = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.NumericUpDown21 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown22 = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.NumericUpDown23 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown24 = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.NumericUpDown25 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown26 = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.NumericUpDown27 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown28 = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.NumericUpDown29 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown30 = New System.Windows.Forms.NumericUpDown()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.NumericUpDown31 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown32 = New System.Windows.Forms.NumericUpDown()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.NumericUpDown33 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown34 = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.NumericUpDown35 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown36 = New System.Windows.Forms.NumericUpDown()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.NumericUpDown37 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown38 = New System.Windows.Forms.NumericUpDown()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.NumericUpDown39 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown40 = New System.Windows.Forms.NumericUpDown()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.NumericUpDown41 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown42 = New System.Windows.Forms.NumericUpDown()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown42, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(12, 10)
        Me.Label1.Size = New System.Drawing.Size(0, 12)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "開始（秒）"
        Me.Label2.Location = New System.Drawing.Point(60, 32)
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "終了（秒）"
        Me.Label3.Location = New System.Drawing.Point(170, 32)
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        '
        'Panel1
        '
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label4, Me.NumericUpDown1, Me.NumericUpDown2, Me.Label5, Me.NumericUpDown3, Me.NumericUpDown4, Me.Label6, Me.NumericUpDown5, Me.NumericUpDown6, Me.Label7, Me.NumericUpDown7, Me.NumericUpDown8, Me.Label8, Me.NumericUpDown9, Me.NumericUpDown10, Me.Label9, Me.NumericUpDown11, Me.NumericUpDown12, Me.Label10, Me.NumericUpDown13, Me.NumericUpDown14, Me.Label11, Me.NumericUpDown15, Me.NumericUpDown16, Me.Label12, Me.NumericUpDown17, Me.NumericUpDown18, Me.Label13, Me.NumericUpDown19, Me.NumericUpDown20, Me.Label14, Me.NumericUpDown21, Me.NumericUpDown22, Me.Label15, Me.NumericUpDown23, Me.NumericUpDown24, Me.Label16, Me.NumericUpDown25, Me.NumericUpDown26, Me.Label17, Me.NumericUpDown27, Me.NumericUpDown28, Me.Label18, Me.NumericUpDown29, Me.NumericUpDown30, Me.Label19, Me.NumericUpDown31, Me.NumericUpDown32, Me.Label20, Me.NumericUpDown33, Me.NumericUpDown34, Me.Label21, Me.NumericUpDown35, Me.NumericUpDown36, Me.Label22, Me.NumericUpDown37, Me.NumericUpDown38, Me.Label23, Me.NumericUpDown39, Me.NumericUpDown40, Me.Label24, Me.NumericUpDown41, Me.NumericUpDown42})
        Me.Panel1.AutoScroll = True
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Location = New System.Drawing.Point(12, 50)
        Me.Panel1.Size = New System.Drawing.Size(290, 300)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "1"
        Me.Label4.Location = New System.Drawing.Point(4, 6)
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.DecimalPlaces = 2
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Location = New System.Drawing.Point(40, 4)
        Me.NumericUpDown1.Size = New System.Drawing.Size(100, 19)
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.DecimalPlaces = 2
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Location = New System.Drawing.Point(150, 4)
        Me.NumericUpDown2.Size = New System.Drawing.Size(100, 19)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "2"
        Me.Label5.Location = New System.Drawing.Point(4, 30)
        Me.Label5.Size = New System.Drawing.Size(17, 12)
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.DecimalPlaces = 2
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Location = New System.Drawing.Point(40, 28)
        Me.NumericUpDown3.Size = New System.Drawing.Size(100, 19)
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.DecimalPlaces = 2
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Location = New System.Drawing.Point(150, 28)
        Me.NumericUpDown4.Size = New System.Drawing.Size(100, 19)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "3"
        Me.Label6.Location = New System.Drawing.Point(4, 54)
        Me.Label6.Size = New System.Drawing.Size(17, 12)
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.DecimalPlaces = 2
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Location = New System.Drawing.Point(40, 52)
        Me.NumericUpDown5.Size = New System.Drawing.Size(100, 19)
        '
        'NumericUpDown6
        '
        Me.NumericUpDown6.DecimalPlaces = 2
        Me.NumericUpDown6.Name = "NumericUpDown6"
        Me.NumericUpDown6.Location = New System.Drawing.Point(150, 52)
        Me.NumericUpDown6.Size = New System.Drawing.Size(100, 19)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "4"
        Me.Label7.Location = New System.Drawing.Point(4, 78)
        Me.Label7.Size = New System.Drawing.Size(17, 12)
        '
        'NumericUpDown7
        '
        Me.NumericUpDown7.DecimalPlaces = 2
        Me.NumericUpDown7.Name = "NumericUpDown7"
        Me.NumericUpDown7.Location = New System.Drawing.Point(40, 76)
        Me.NumericUpDown7.Size = New System.Drawing.Size(100, 19)
        '
        'NumericUpDown8
        '
        Me.NumericUpDown8.DecimalPlaces = 2
        Me.NumericUpDown8.Name = "NumericUpDown8"
        Me.NumericUpDown8.Location = New System.Drawing.Point(150, 76)
        Me.NumericUpDown8.Size = New System.Drawing.Size(100, 19)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "5"
        Me.Label8.Location = New System.Drawing.Point(4, 102)
        Me.Label8.Size = New System.Drawing.Size(17, 12)
        '
        'NumericUpDown9
        '
        Me.NumericUpDown9.DecimalPlaces = 2
        Me.NumericUpDown9.Name = "NumericUpDown9"
        Me.NumericUpDown9.Location = New System.Drawing.Point(40, 100)
        Me.NumericUpDown9.Size = New System.Drawing.Size(100, 19)
        '
        'NumericUpDown10
        '
        Me.NumericUpDown10.DecimalPlaces = 2
        Me.NumericUpDown10.Name = "NumericUpDown10"
        Me.NumericUpDown10.Location = New System.Drawing.Point(150, 100)
        Me.NumericUpDown10.Size = New System.Drawing.Size(100, 19)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "6"
        Me.Label9.Location = New System.Drawing.Point(4, 126)
        Me.Label9.Size = New System.Drawing.Size(17, 12)
        '
        'NumericUpDown11
        '
        Me.NumericUpDown11.DecimalPlaces = 2
        Me.NumericUpDown11.Name = "NumericUpDown11"
        Me.NumericUpDown11.Location = New System.Drawing.Point(40, 124)
        Me.NumericUpDown11.Size = New System.Drawing.Size(100, 19)
        '
        'NumericUpDown12
        '
        Me.NumericUpDown12.DecimalPlaces = 2
        Me.NumericUpDown12.Name = "NumericUpDown12"
        Me.NumericUpDown12.Location = New System.Drawing.Point(150, 124)
        Me.NumericUpDown12.Size = New System.Drawing.Size(100, 19)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "7"
        Me.Label10.Location = New System.Drawing.Point(4, 150)
        Me.Label10.Size = New System.Drawing.Size(17, 12)
        '
        'NumericUpDown13
        '
        Me.NumericUpDown13.DecimalPlaces = 2
        Me.NumericUpDown13.Name = "NumericUpDown13"
        Me.NumericUpDown13.Location = New System.Drawing.Point(40, 148)
        Me.NumericUpDown13.Size = New System.Drawing.Size(100, 19)
        '
        'NumericUpDown14
        '
        Me.NumericUpDown14.DecimalPlaces = 2
        Me.NumericUpDown14.Name = "NumericUpDown14"
        Me.NumericUpDown14.Location = New System.Drawing.Point(150, 148)
        Me.NumericUpDown14.Size = New System.Drawing.Size(100, 19)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "8"
        Me.Label11.Location = New System.Drawing.Point(4, 174)
        Me.Label11.Size = New System.Drawing.Size(17, 12)
        '
        'NumericUpDown15
        '
        Me.NumericUpDown15.DecimalPlaces = 2
        Me.NumericUpDown15.Name = "NumericUpDown15"
        Me.NumericUpDown15.Location = New System.Drawing.Point(40, 172)
        Me.NumericUpDown15.Size = New System.Drawing.Size(100, 19)
        '
        'NumericUpDown16
        '
        Me.NumericUpDown16.DecimalPlaces = 2
        Me.NumericUpDown16.Name = "NumericUpDown16"
        Me.NumericUpDown16.Location = New System.Drawing.Point(150, 172)
        Me.NumericUpDown16.Size = New System.Drawing.Size(100, 19)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "9"
        Me.Label12.Location = New System.Drawing.Point(4, 198)
        Me.Label12.Size = New System.Drawing.Size(17, 12)
        '
        'NumericUpDown17
        '
        Me.NumericUpDown17.DecimalPlaces = 2
        Me.NumericUpDown17.Name = "NumericUpDown17"
        Me.NumericUpDown17.Location = New System.Drawing.Point(40, 196)
        Me.NumericUpDown17.Size = New System.Drawing.Size(100, 19)
        '
        'NumericUpDown18
        '
        Me.NumericUpDown18.DecimalPlaces = 2
        Me.NumericUpDown18.Name = "NumericUpDown18"
        Me.NumericUpDown18.Location = New System.Drawing.Point(150, 196)
        Me.NumericUpDown18.Size = New System.Drawing.Size(100, 19)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "10"
        Me.Label13.Location = New System.Drawing.Point(4, 222)
        Me.Label13.Size = New System.Drawing.Size(17, 12)
        '
        'NumericUpDown19
        '
        Me.NumericUpDown19.DecimalPlaces = 2
        Me.NumericUpDown19.Name = "NumericUpDown19"
        Me.NumericUpDown19.Location = New System.Drawing.Point(40, 220)
        Me.NumericUpDown19.Size = New System.Drawing.Size(100, 19)
        '
        'NumericUpDown20
        '
        Me.NumericUpDown20.DecimalPlaces = 2
        Me.NumericUpDown20.Name = "NumericUpDown20"
        Me.NumericUpDown20.Location = New System.Drawing.Point(150, 220)
        Me.NumericUpDown20.Size = New System.Drawing.Size(100, 19)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "11"
        Me.Label14.Location = New System.Drawing.Point(4, 246)
        Me.Label14.Size = New System.Drawing.Size(17, 12)
        '
        'NumericUpDown21
        '
        Me.NumericUpDown21.DecimalPlaces = 2
        Me.NumericUpDown21.Name = "NumericUpDown21"
        Me.NumericUpDown21.Location = New System.Drawing.Point(40, 244)
        Me.NumericUpDown21.Size = New System.Drawing.Size(100, 19)
        '
        'NumericUpDown22
        '
        Me.NumericUpDown22.DecimalPlaces = 2
        Me.NumericUpDown22.Name = "NumericUpDown22"
        Me.NumericUpDown22.Location = New System.Drawing.Point(150, 244)
        Me.NumericUpDown22.Size = New System.Drawing.Size(100, 19)
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "12"
        Me.Label15.Location = New System.Drawing.Point(4, 270)
        Me.Label15.Size = New System.Drawing.Size(17, 12)
        '
        'NumericUpDown23
        '
        Me.NumericUpDown23.DecimalPlaces = 2
        Me.NumericUpDown23.Name = "NumericUpDown23"
        Me.NumericUpDown23.Location = New System.Drawing.Point(40, 268)
        Me.NumericUpDown23.Size = New System.Drawing.Size(100, 19)
        '
        'NumericUpDown24
        '
        Me.NumericUpDown24.DecimalPlaces = 2
        Me.NumericUpDown24.Name = "NumericUpDown24"
        Me.NumericUpDown24.Location = New System.Drawing.Point(150, 268)
        Me.NumericUpDown24.Size = New System.Drawing.Size(100, 19)
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "13"
        Me.Label16.Location = New System.Drawing.Point(4, 294)
        Me.Label16.Size = New System.Drawing.Size(17, 12)
        '
        'NumericUpDown25
        '
        Me.NumericUpDown25.DecimalPlaces = 2
        Me.NumericUpDown25.Name = "NumericUpDown25"
        Me.NumericUpDown25.Location = New System.Drawing.Point(40, 292)
        Me.NumericUpDown25.Size = New System.Drawing.Size(100, 19)
        '
        'NumericUpDown26
        '
        Me.NumericUpDown26.DecimalPlaces = 2
        Me.NumericUpDown26.Name = "NumericUpDown26"
        Me.NumericUpDown26.Location = New System.Drawing.Point(150, 292)
        Me.NumericUpDown26.Size = New System.Drawing.Size(100, 19)
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "14"
        Me.Label17.Location = New System.Drawing.Point(4, 318)
        Me.Label17.Size = New System.Drawing.Size(17, 12)
        '
        'NumericUpDown27
        '
        Me.NumericUpDown27.DecimalPlaces = 2
        Me.NumericUpDown27.Name = "NumericUpDown27"
        Me.NumericUpDown27.Location = New System.Drawing.Point(40, 316)
        Me.NumericUpDown27.Size = New System.Drawing.Size(100, 19)
        '
        'NumericUpDown28
        '
        Me.NumericUpDown28.DecimalPlaces = 2
        Me.NumericUpDown28.Name = "NumericUpDown28"
        Me.NumericUpDown28.Location = New System.Drawing.Point(150, 316)
        Me.NumericUpDown28.Size = New System.Drawing.Size(100, 19)
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "15"
        Me.Label18.Location = New System.Drawing.Point(4, 342)
        Me.Label18.Size = New System.Drawing.Size(17, 12)
        '
        'NumericUpDown29
        '
        Me.NumericUpDown29.DecimalPlaces = 2
        Me.NumericUpDown29.Name = "NumericUpDown29"
        Me.NumericUpDown29.Location = New System.Drawing.Point(40, 340)
        Me.NumericUpDown29.Size = New System.Drawing.Size(100, 19)
        '
        'NumericUpDown30
        '
        Me.NumericUpDown30.DecimalPlaces = 2
        Me.NumericUpDown30.Name = "NumericUpDown30"
        Me.NumericUpDown30.Location = New System.Drawing.Point(150, 340)
        Me.NumericUpDown30.Size = New System.Drawing.Size(100, 19)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "16"
        Me.Label19.Location = New System.Drawing.Point(4, 366)
        Me.Label19.Size = New System.Drawing.Size(17, 12)
        '
        'NumericUpDown31
        '
        Me.NumericUpDown31.DecimalPlaces = 2
        Me.NumericUpDown31.Name = "NumericUpDown31"
        Me.NumericUpDown31.Location = New System.Drawing.Point(40, 364)
        Me.NumericUpDown31.Size = New System.Drawing.Size(100, 19)
        '
        'NumericUpDown32
        '
        Me.NumericUpDown32.DecimalPlaces = 2
        Me.NumericUpDown32.Name = "NumericUpDown32"
        Me.NumericUpDown32.Location = New System.Drawing.Point(150, 364)
        Me.NumericUpDown32.Size = New System.Drawing.Size(100, 19)
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "17"
        Me.Label20.Location = New System.Drawing.Point(4, 390)
        Me.Label20.Size = New System.Drawing.Size(17, 12)
        '
        'NumericUpDown33
        '
        Me.NumericUpDown33.DecimalPlaces = 2
        Me.NumericUpDown33.Name = "NumericUpDown33"
        Me.NumericUpDown33.Location = New System.Drawing.Point(40, 388)
        Me.NumericUpDown33.Size = New System.Drawing.Size(100, 19)
        '
        'NumericUpDown34
        '
        Me.NumericUpDown34.DecimalPlaces = 2
        Me.NumericUpDown34.Name = "NumericUpDown34"
        Me.NumericUpDown34.Location = New System.Drawing.Point(150, 388)
        Me.NumericUpDown34.Size = New System.Drawing.Size(100, 19)
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "18"
        Me.Label21.Location = New System.Drawing.Point(4, 414)
        Me.Label21.Size = New System.Drawing.Size(17, 12)
        '
        'NumericUpDown35
        '
        Me.NumericUpDown35.DecimalPlaces = 2
        Me.NumericUpDown35.Name = "NumericUpDown35"
        Me.NumericUpDown35.Location = New System.Drawing.Point(40, 412)
        Me.NumericUpDown35.Size = New System.Drawing.Size(100, 19)
        '
        'NumericUpDown36
        '
        Me.NumericUpDown36.DecimalPlaces = 2
        Me.NumericUpDown36.Name = "NumericUpDown36"
        Me.NumericUpDown36.Location = New System.Drawing.Point(150, 412)
        Me.NumericUpDown36.Size = New System.Drawing.Size(100, 19)
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "19"
        Me.Label22.Location = New System.Drawing.Point(4, 438)
        Me.Label22.Size = New System.Drawing.Size(17, 12)
        '
        'NumericUpDown37
        '
        Me.NumericUpDown37.DecimalPlaces = 2
        Me.NumericUpDown37.Name = "NumericUpDown37"
        Me.NumericUpDown37.Location = New System.Drawing.Point(40, 436)
        Me.NumericUpDown37.Size = New System.Drawing.Size(100, 19)
        '
        'NumericUpDown38
        '
        Me.NumericUpDown38.DecimalPlaces = 2
        Me.NumericUpDown38.Name = "NumericUpDown38"
        Me.NumericUpDown38.Location = New System.Drawing.Point(150, 436)
        Me.NumericUpDown38.Size = New System.Drawing.Size(100, 19)
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "20"
        Me.Label23.Location = New System.Drawing.Point(4, 462)
        Me.Label23.Size = New System.Drawing.Size(17, 12)
        '
        'NumericUpDown39
        '
        Me.NumericUpDown39.DecimalPlaces = 2
        Me.NumericUpDown39.Name = "NumericUpDown39"
        Me.NumericUpDown39.Location = New System.Drawing.Point(40, 460)
        Me.NumericUpDown39.Size = New System.Drawing.Size(100, 19)
        '
        'NumericUpDown40
        '
        Me.NumericUpDown40.DecimalPlaces = 2
        Me.NumericUpDown40.Name = "NumericUpDown40"
        Me.NumericUpDown40.Location = New System.Drawing.Point(150, 460)
        Me.NumericUpDown40.Size = New System.Drawing.Size(100, 19)
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "21"
        Me.Label24.Location = New System.Drawing.Point(4, 486)
        Me.Label24.Size = New System.Drawing.Size(17, 12)
        '
        'NumericUpDown41
        '
        Me.NumericUpDown41.DecimalPlaces = 2
        Me.NumericUpDown41.Name = "NumericUpDown41"
        Me.NumericUpDown41.Location = New System.Drawing.Point(40, 484)
        Me.NumericUpDown41.Size = New System.Drawing.Size(100, 19)
        '
        'NumericUpDown42
        '
        Me.NumericUpDown42.DecimalPlaces = 2
        Me.NumericUpDown42.Name = "NumericUpDown42"
        Me.NumericUpDown42.Location = New System.Drawing.Point(150, 484)
        Me.NumericUpDown42.Size = New System.Drawing.Size(100, 19)
        '
        'Button1
        '
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Location = New System.Drawing.Point(70, 362)
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "キャンセル"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Location = New System.Drawing.Point(154, 362)
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        '
        'Form7
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(314, 396)
        Me.AcceptButton = Me.Button1
        Me.CancelButton = Me.Button2
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "プログラミング再生の設定"
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Name = "Form7"
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown42, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown13 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown14 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown15 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown16 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown17 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown18 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown19 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown20 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown21 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown22 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown23 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown24 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown25 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown26 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown27 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown28 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown29 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown30 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown31 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown32 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown33 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown34 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown35 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown36 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown37 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown38 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown39 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown40 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown41 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown42 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
