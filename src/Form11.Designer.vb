<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form11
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
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(40, 12)
        Me.Label1.Size = New System.Drawing.Size(0, 12)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "1"
        Me.Label19.Location = New System.Drawing.Point(12, 12)
        Me.Label19.Size = New System.Drawing.Size(17, 12)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Name = "Label2"
        Me.Label2.Location = New System.Drawing.Point(40, 32)
        Me.Label2.Size = New System.Drawing.Size(0, 12)
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "2"
        Me.Label20.Location = New System.Drawing.Point(12, 32)
        Me.Label20.Size = New System.Drawing.Size(17, 12)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(40, 52)
        Me.Label3.Size = New System.Drawing.Size(0, 12)
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "3"
        Me.Label21.Location = New System.Drawing.Point(12, 52)
        Me.Label21.Size = New System.Drawing.Size(17, 12)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Name = "Label4"
        Me.Label4.Location = New System.Drawing.Point(40, 72)
        Me.Label4.Size = New System.Drawing.Size(0, 12)
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "4"
        Me.Label22.Location = New System.Drawing.Point(12, 72)
        Me.Label22.Size = New System.Drawing.Size(17, 12)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Name = "Label5"
        Me.Label5.Location = New System.Drawing.Point(40, 92)
        Me.Label5.Size = New System.Drawing.Size(0, 12)
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "5"
        Me.Label23.Location = New System.Drawing.Point(12, 92)
        Me.Label23.Size = New System.Drawing.Size(17, 12)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Name = "Label6"
        Me.Label6.Location = New System.Drawing.Point(40, 112)
        Me.Label6.Size = New System.Drawing.Size(0, 12)
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "6"
        Me.Label24.Location = New System.Drawing.Point(12, 112)
        Me.Label24.Size = New System.Drawing.Size(17, 12)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Name = "Label7"
        Me.Label7.Location = New System.Drawing.Point(40, 132)
        Me.Label7.Size = New System.Drawing.Size(0, 12)
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "7"
        Me.Label25.Location = New System.Drawing.Point(12, 132)
        Me.Label25.Size = New System.Drawing.Size(17, 12)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Name = "Label8"
        Me.Label8.Location = New System.Drawing.Point(40, 152)
        Me.Label8.Size = New System.Drawing.Size(0, 12)
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "8"
        Me.Label26.Location = New System.Drawing.Point(12, 152)
        Me.Label26.Size = New System.Drawing.Size(17, 12)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Name = "Label9"
        Me.Label9.Location = New System.Drawing.Point(40, 172)
        Me.Label9.Size = New System.Drawing.Size(0, 12)
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "9"
        Me.Label27.Location = New System.Drawing.Point(12, 172)
        Me.Label27.Size = New System.Drawing.Size(17, 12)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Name = "Label10"
        Me.Label10.Location = New System.Drawing.Point(40, 192)
        Me.Label10.Size = New System.Drawing.Size(0, 12)
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Name = "Label28"
        Me.Label28.Text = "10"
        Me.Label28.Location = New System.Drawing.Point(12, 192)
        Me.Label28.Size = New System.Drawing.Size(17, 12)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Name = "Label11"
        Me.Label11.Location = New System.Drawing.Point(40, 212)
        Me.Label11.Size = New System.Drawing.Size(0, 12)
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Name = "Label29"
        Me.Label29.Text = "11"
        Me.Label29.Location = New System.Drawing.Point(12, 212)
        Me.Label29.Size = New System.Drawing.Size(17, 12)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Name = "Label12"
        Me.Label12.Location = New System.Drawing.Point(40, 232)
        Me.Label12.Size = New System.Drawing.Size(0, 12)
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Name = "Label30"
        Me.Label30.Text = "12"
        Me.Label30.Location = New System.Drawing.Point(12, 232)
        Me.Label30.Size = New System.Drawing.Size(17, 12)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Name = "Label13"
        Me.Label13.Location = New System.Drawing.Point(40, 252)
        Me.Label13.Size = New System.Drawing.Size(0, 12)
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Name = "Label31"
        Me.Label31.Text = "13"
        Me.Label31.Location = New System.Drawing.Point(12, 252)
        Me.Label31.Size = New System.Drawing.Size(17, 12)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Name = "Label14"
        Me.Label14.Location = New System.Drawing.Point(40, 272)
        Me.Label14.Size = New System.Drawing.Size(0, 12)
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Name = "Label32"
        Me.Label32.Text = "14"
        Me.Label32.Location = New System.Drawing.Point(12, 272)
        Me.Label32.Size = New System.Drawing.Size(17, 12)
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Name = "Label15"
        Me.Label15.Location = New System.Drawing.Point(40, 292)
        Me.Label15.Size = New System.Drawing.Size(0, 12)
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Name = "Label33"
        Me.Label33.Text = "15"
        Me.Label33.Location = New System.Drawing.Point(12, 292)
        Me.Label33.Size = New System.Drawing.Size(17, 12)
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Name = "Label16"
        Me.Label16.Location = New System.Drawing.Point(40, 312)
        Me.Label16.Size = New System.Drawing.Size(0, 12)
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Name = "Label34"
        Me.Label34.Text = "16"
        Me.Label34.Location = New System.Drawing.Point(12, 312)
        Me.Label34.Size = New System.Drawing.Size(17, 12)
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Name = "Label17"
        Me.Label17.Location = New System.Drawing.Point(40, 332)
        Me.Label17.Size = New System.Drawing.Size(0, 12)
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Name = "Label35"
        Me.Label35.Text = "17"
        Me.Label35.Location = New System.Drawing.Point(12, 332)
        Me.Label35.Size = New System.Drawing.Size(17, 12)
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Name = "Label18"
        Me.Label18.Location = New System.Drawing.Point(40, 352)
        Me.Label18.Size = New System.Drawing.Size(0, 12)
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Name = "Label36"
        Me.Label36.Text = "18"
        Me.Label36.Location = New System.Drawing.Point(12, 352)
        Me.Label36.Size = New System.Drawing.Size(17, 12)
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "閉じる"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Location = New System.Drawing.Point(180, 376)
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        '
        'Form11
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 410)
        Me.AcceptButton = Me.Button1
        Me.CancelButton = Me.Button1
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "リストアップ"
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Button1)
        Me.Name = "Form11"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
