<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form10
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Timer3.Interval"
        Me.Label2.Location = New System.Drawing.Point(12, 12)
        Me.Label2.Size = New System.Drawing.Size(80, 12)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "-"
        Me.Label1.Location = New System.Drawing.Point(150, 12)
        Me.Label1.Size = New System.Drawing.Size(11, 12)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Timer9"
        Me.Label3.Location = New System.Drawing.Point(12, 32)
        Me.Label3.Size = New System.Drawing.Size(80, 12)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "-"
        Me.Label4.Location = New System.Drawing.Point(150, 32)
        Me.Label4.Size = New System.Drawing.Size(11, 12)
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Name = "Label59"
        Me.Label59.Text = "PackPlay"
        Me.Label59.Location = New System.Drawing.Point(12, 52)
        Me.Label59.Size = New System.Drawing.Size(80, 12)
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Name = "Label60"
        Me.Label60.Text = "-"
        Me.Label60.Location = New System.Drawing.Point(150, 52)
        Me.Label60.Size = New System.Drawing.Size(11, 12)
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Name = "Label62"
        Me.Label62.Text = "AllNowPoint"
        Me.Label62.Location = New System.Drawing.Point(12, 72)
        Me.Label62.Size = New System.Drawing.Size(80, 12)
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Name = "Label61"
        Me.Label61.Text = "-"
        Me.Label61.Location = New System.Drawing.Point(150, 72)
        Me.Label61.Size = New System.Drawing.Size(11, 12)
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Name = "Label64"
        Me.Label64.Text = "ZrPoint"
        Me.Label64.Location = New System.Drawing.Point(12, 92)
        Me.Label64.Size = New System.Drawing.Size(80, 12)
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Name = "Label63"
        Me.Label63.Text = "-"
        Me.Label63.Location = New System.Drawing.Point(150, 92)
        Me.Label63.Size = New System.Drawing.Size(11, 12)
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Name = "Label66"
        Me.Label66.Text = "MinusTarget"
        Me.Label66.Location = New System.Drawing.Point(12, 112)
        Me.Label66.Size = New System.Drawing.Size(80, 12)
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Name = "Label65"
        Me.Label65.Text = "-"
        Me.Label65.Location = New System.Drawing.Point(150, 112)
        Me.Label65.Size = New System.Drawing.Size(11, 12)
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Name = "Label67"
        Me.Label67.Text = "同期補正"
        Me.Label67.Location = New System.Drawing.Point(12, 132)
        Me.Label67.Size = New System.Drawing.Size(80, 12)
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Name = "Label68"
        Me.Label68.Text = "-"
        Me.Label68.Location = New System.Drawing.Point(150, 132)
        Me.Label68.Size = New System.Drawing.Size(11, 12)
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Name = "Label69"
        Me.Label69.Text = "スクリーンセーバー防止"
        Me.Label69.Location = New System.Drawing.Point(12, 152)
        Me.Label69.Size = New System.Drawing.Size(80, 12)
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Name = "Label70"
        Me.Label70.Text = "-"
        Me.Label70.Location = New System.Drawing.Point(150, 152)
        Me.Label70.Size = New System.Drawing.Size(11, 12)
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Name = "Label73"
        Me.Label73.Text = "Lonetime"
        Me.Label73.Location = New System.Drawing.Point(12, 172)
        Me.Label73.Size = New System.Drawing.Size(80, 12)
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Name = "Label71"
        Me.Label71.Text = "-"
        Me.Label71.Location = New System.Drawing.Point(150, 172)
        Me.Label71.Size = New System.Drawing.Size(11, 12)
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Name = "Label74"
        Me.Label74.Text = "総再生時間"
        Me.Label74.Location = New System.Drawing.Point(12, 192)
        Me.Label74.Size = New System.Drawing.Size(80, 12)
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Name = "Label72"
        Me.Label72.Text = "-"
        Me.Label72.Location = New System.Drawing.Point(150, 192)
        Me.Label72.Size = New System.Drawing.Size(11, 12)
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Name = "Label75"
        Me.Label75.Text = "1"
        Me.Label75.Location = New System.Drawing.Point(300, 12)
        Me.Label75.Size = New System.Drawing.Size(17, 12)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "-"
        Me.Label5.Location = New System.Drawing.Point(330, 12)
        Me.Label5.Size = New System.Drawing.Size(11, 12)
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "0"
        Me.Label23.Location = New System.Drawing.Point(470, 12)
        Me.Label23.Size = New System.Drawing.Size(11, 12)
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Name = "Label76"
        Me.Label76.Text = "2"
        Me.Label76.Location = New System.Drawing.Point(300, 32)
        Me.Label76.Size = New System.Drawing.Size(17, 12)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "-"
        Me.Label6.Location = New System.Drawing.Point(330, 32)
        Me.Label6.Size = New System.Drawing.Size(11, 12)
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "0"
        Me.Label24.Location = New System.Drawing.Point(470, 32)
        Me.Label24.Size = New System.Drawing.Size(11, 12)
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Name = "Label77"
        Me.Label77.Text = "3"
        Me.Label77.Location = New System.Drawing.Point(300, 52)
        Me.Label77.Size = New System.Drawing.Size(17, 12)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "-"
        Me.Label7.Location = New System.Drawing.Point(330, 52)
        Me.Label7.Size = New System.Drawing.Size(11, 12)
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "0"
        Me.Label25.Location = New System.Drawing.Point(470, 52)
        Me.Label25.Size = New System.Drawing.Size(11, 12)
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Name = "Label78"
        Me.Label78.Text = "4"
        Me.Label78.Location = New System.Drawing.Point(300, 72)
        Me.Label78.Size = New System.Drawing.Size(17, 12)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "-"
        Me.Label8.Location = New System.Drawing.Point(330, 72)
        Me.Label8.Size = New System.Drawing.Size(11, 12)
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "0"
        Me.Label26.Location = New System.Drawing.Point(470, 72)
        Me.Label26.Size = New System.Drawing.Size(11, 12)
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Name = "Label79"
        Me.Label79.Text = "5"
        Me.Label79.Location = New System.Drawing.Point(300, 92)
        Me.Label79.Size = New System.Drawing.Size(17, 12)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "-"
        Me.Label9.Location = New System.Drawing.Point(330, 92)
        Me.Label9.Size = New System.Drawing.Size(11, 12)
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "0"
        Me.Label27.Location = New System.Drawing.Point(470, 92)
        Me.Label27.Size = New System.Drawing.Size(11, 12)
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Name = "Label80"
        Me.Label80.Text = "6"
        Me.Label80.Location = New System.Drawing.Point(300, 112)
        Me.Label80.Size = New System.Drawing.Size(17, 12)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "-"
        Me.Label10.Location = New System.Drawing.Point(330, 112)
        Me.Label10.Size = New System.Drawing.Size(11, 12)
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Name = "Label28"
        Me.Label28.Text = "0"
        Me.Label28.Location = New System.Drawing.Point(470, 112)
        Me.Label28.Size = New System.Drawing.Size(11, 12)
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Name = "Label81"
        Me.Label81.Text = "7"
        Me.Label81.Location = New System.Drawing.Point(300, 132)
        Me.Label81.Size = New System.Drawing.Size(17, 12)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "-"
        Me.Label11.Location = New System.Drawing.Point(330, 132)
        Me.Label11.Size = New System.Drawing.Size(11, 12)
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Name = "Label29"
        Me.Label29.Text = "0"
        Me.Label29.Location = New System.Drawing.Point(470, 132)
        Me.Label29.Size = New System.Drawing.Size(11, 12)
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Name = "Label82"
        Me.Label82.Text = "8"
        Me.Label82.Location = New System.Drawing.Point(300, 152)
        Me.Label82.Size = New System.Drawing.Size(17, 12)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "-"
        Me.Label12.Location = New System.Drawing.Point(330, 152)
        Me.Label12.Size = New System.Drawing.Size(11, 12)
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Name = "Label30"
        Me.Label30.Text = "0"
        Me.Label30.Location = New System.Drawing.Point(470, 152)
        Me.Label30.Size = New System.Drawing.Size(11, 12)
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Name = "Label83"
        Me.Label83.Text = "9"
        Me.Label83.Location = New System.Drawing.Point(300, 172)
        Me.Label83.Size = New System.Drawing.Size(17, 12)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "-"
        Me.Label13.Location = New System.Drawing.Point(330, 172)
        Me.Label13.Size = New System.Drawing.Size(11, 12)
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Name = "Label31"
        Me.Label31.Text = "0"
        Me.Label31.Location = New System.Drawing.Point(470, 172)
        Me.Label31.Size = New System.Drawing.Size(11, 12)
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Name = "Label84"
        Me.Label84.Text = "10"
        Me.Label84.Location = New System.Drawing.Point(300, 192)
        Me.Label84.Size = New System.Drawing.Size(17, 12)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "-"
        Me.Label14.Location = New System.Drawing.Point(330, 192)
        Me.Label14.Size = New System.Drawing.Size(11, 12)
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Name = "Label32"
        Me.Label32.Text = "0"
        Me.Label32.Location = New System.Drawing.Point(470, 192)
        Me.Label32.Size = New System.Drawing.Size(11, 12)
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Name = "Label85"
        Me.Label85.Text = "11"
        Me.Label85.Location = New System.Drawing.Point(300, 212)
        Me.Label85.Size = New System.Drawing.Size(17, 12)
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "-"
        Me.Label15.Location = New System.Drawing.Point(330, 212)
        Me.Label15.Size = New System.Drawing.Size(11, 12)
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Name = "Label33"
        Me.Label33.Text = "0"
        Me.Label33.Location = New System.Drawing.Point(470, 212)
        Me.Label33.Size = New System.Drawing.Size(11, 12)
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Name = "Label86"
        Me.Label86.Text = "12"
        Me.Label86.Location = New System.Drawing.Point(300, 232)
        Me.Label86.Size = New System.Drawing.Size(17, 12)
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "-"
        Me.Label16.Location = New System.Drawing.Point(330, 232)
        Me.Label16.Size = New System.Drawing.Size(11, 12)
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Name = "Label34"
        Me.Label34.Text = "0"
        Me.Label34.Location = New System.Drawing.Point(470, 232)
        Me.Label34.Size = New System.Drawing.Size(11, 12)
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Name = "Label87"
        Me.Label87.Text = "13"
        Me.Label87.Location = New System.Drawing.Point(300, 252)
        Me.Label87.Size = New System.Drawing.Size(17, 12)
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "-"
        Me.Label17.Location = New System.Drawing.Point(330, 252)
        Me.Label17.Size = New System.Drawing.Size(11, 12)
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Name = "Label35"
        Me.Label35.Text = "0"
        Me.Label35.Location = New System.Drawing.Point(470, 252)
        Me.Label35.Size = New System.Drawing.Size(11, 12)
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Name = "Label88"
        Me.Label88.Text = "14"
        Me.Label88.Location = New System.Drawing.Point(300, 272)
        Me.Label88.Size = New System.Drawing.Size(17, 12)
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "-"
        Me.Label18.Location = New System.Drawing.Point(330, 272)
        Me.Label18.Size = New System.Drawing.Size(11, 12)
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Name = "Label36"
        Me.Label36.Text = "0"
        Me.Label36.Location = New System.Drawing.Point(470, 272)
        Me.Label36.Size = New System.Drawing.Size(11, 12)
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Name = "Label89"
        Me.Label89.Text = "15"
        Me.Label89.Location = New System.Drawing.Point(300, 292)
        Me.Label89.Size = New System.Drawing.Size(17, 12)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "-"
        Me.Label19.Location = New System.Drawing.Point(330, 292)
        Me.Label19.Size = New System.Drawing.Size(11, 12)
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Name = "Label37"
        Me.Label37.Text = "0"
        Me.Label37.Location = New System.Drawing.Point(470, 292)
        Me.Label37.Size = New System.Drawing.Size(11, 12)
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Name = "Label90"
        Me.Label90.Text = "16"
        Me.Label90.Location = New System.Drawing.Point(300, 312)
        Me.Label90.Size = New System.Drawing.Size(17, 12)
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "-"
        Me.Label20.Location = New System.Drawing.Point(330, 312)
        Me.Label20.Size = New System.Drawing.Size(11, 12)
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Name = "Label38"
        Me.Label38.Text = "0"
        Me.Label38.Location = New System.Drawing.Point(470, 312)
        Me.Label38.Size = New System.Drawing.Size(11, 12)
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Name = "Label91"
        Me.Label91.Text = "17"
        Me.Label91.Location = New System.Drawing.Point(300, 332)
        Me.Label91.Size = New System.Drawing.Size(17, 12)
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "-"
        Me.Label21.Location = New System.Drawing.Point(330, 332)
        Me.Label21.Size = New System.Drawing.Size(11, 12)
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Name = "Label39"
        Me.Label39.Text = "0"
        Me.Label39.Location = New System.Drawing.Point(470, 332)
        Me.Label39.Size = New System.Drawing.Size(11, 12)
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Name = "Label92"
        Me.Label92.Text = "18"
        Me.Label92.Location = New System.Drawing.Point(300, 352)
        Me.Label92.Size = New System.Drawing.Size(17, 12)
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "-"
        Me.Label22.Location = New System.Drawing.Point(330, 352)
        Me.Label22.Size = New System.Drawing.Size(11, 12)
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Name = "Label40"
        Me.Label40.Text = "0"
        Me.Label40.Location = New System.Drawing.Point(470, 352)
        Me.Label40.Size = New System.Drawing.Size(11, 12)
        '
        'Form10
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 380)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.ShowInTaskbar = False
        Me.Text = "デバッグウィンドウ"
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.Label64)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.Label66)
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.Label67)
        Me.Controls.Add(Me.Label68)
        Me.Controls.Add(Me.Label69)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.Label73)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.Label74)
        Me.Controls.Add(Me.Label72)
        Me.Controls.Add(Me.Label75)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label76)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label77)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label78)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label79)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label80)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label81)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label82)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label83)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label84)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label85)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label86)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label87)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label88)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label89)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label90)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label91)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label92)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label40)
        Me.Name = "Form10"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
End Class
