' Switches the main window between a compact simple layout and a full pro layout, and handles
' menu, button and hover events that mostly write a one-line guide into Label3 and reset it to "-"
' when the pointer leaves. ModeSimple and ModePro each set control visibility, place controls in a
' fixed order because each position is computed from the one placed before it, resize the form,
' tick the matching menu item and set ModeCtl to 0 or 1, calling SetSize only once StartFrag is 1.
' The play-range code works on arrays indexed by the selected window SelWn: PlayE holds 21
' start/end pairs, PlayESum their running total, and PlayCtl(SelWn, 2) that total times the repeat
' count kept in PlayCtl(SelWn, 13). Button16 and the Clear menu rebuild these sums and then call
' SlideMov, WnChange and LinePaint in that order. The fit command derives a range from every
' loaded window's shift point and length and moves the range markers and scroll bars to it.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "シンプル→プロフェッショナル"
    ''' <summary>
    ''' Hides the range-editing controls (HScrollBar3, 5 and 6, the spinners, four group boxes and
    ''' CheckBox5) and packs what is left under HScrollBar2. The form height is then derived from
    ''' GroupBox2, so the window shrinks to fit whatever the button row needs.
    ''' </summary>
    Public Sub ModeSimple()
#Region "シンプルモードの設定"
        'シンプルモードの設定
        HScrollBar3.Visible = False
        HScrollBar6.Visible = False
        HScrollBar5.Visible = False
        Label1.Visible = False
        Label4.Visible = False
        Label11.Visible = False
        NumericUpDown2.Visible = False
        NumericUpDown3.Visible = False
        NumericUpDown4.Visible = False
        GroupBox1.Visible = False
        GroupBox3.Visible = False
        GroupBox4.Visible = False
        GroupBox6.Visible = False
        CheckBox5.Visible = False

        ' The picture boxes stretch from PictureBox2's top down to HScrollBar2, e.g.
        ' HScrollBar2.Top 150 and PictureBox2.Top 40 give a height of 110. The other five boxes
        ' copy PictureBox1, so it must be set first.
        PictureBox1.Height = HScrollBar2.Top - PictureBox2.Top
        PictureBox2.Height = PictureBox1.Height
        PictureBox3.Height = PictureBox1.Height
        PictureBox4.Height = PictureBox1.Height
        PictureBox5.Height = PictureBox1.Height
        PictureBox7.Height = PictureBox1.Height

        ' The button row sits 10 px below HScrollBar2 and is chained left to right with 3 px gaps.
        ' Each Left reads the previous control's Left and Width, so these lines must keep this
        ' order; with Button11 75 px wide, Button1.Left = 23 + 75 + 3 = 101.
        Button11.Top = HScrollBar2.Top + HScrollBar2.Height + 10
        Button11.Left = 23
        Button1.Top = Button11.Top
        Button1.Left = Button11.Left + Button11.Width + 3
        Button4.Top = Button11.Top
        Button4.Left = Button1.Left + Button1.Width + 3
        Button10.Top = Button11.Top
        Button10.Left = Button4.Left + Button4.Width + 3
        CheckBox3.Left = Button10.Left + Button10.Width + 10
        CheckBox3.Top = Button11.Top
        ' Label6 sits 5 px under the scroll bar, which puts it 5 px above the top of the button
        ' row.
        Label6.Top = HScrollBar2.Top + HScrollBar2.Height + 5

        ' Must follow the Button11 placement because it is derived from it, leaving a 10 px margin
        ' under the buttons.
        GroupBox2.Height = Button11.Top + Button11.Height + 10

        ' Me.Height minus ClientSize.Height is the non-client frame, so the new client height is
        ' GroupBox2's bottom plus Label3 plus 4 px. Example: Me.Height 600, ClientSize.Height 562,
        ' GroupBox2 at 30 with height 230, Label3 12 high gives 38 + 30 + 230 + 12 + 4 = 314.
        Me.Height = Me.Height - Me.ClientSize.Height + GroupBox2.Top + GroupBox2.Height + Label3.Height + 4
        ' Label3 goes 1 px under GroupBox2, which leaves 3 px of the 4 px slack added above below
        ' the label.
        Label3.Top = GroupBox2.Top + GroupBox2.Height + 1

        シンプルToolStripMenuItem.Checked = True
        プロフェッショナルToolStripMenuItem.Checked = False
#End Region

        ' In simple mode TextBox1 and PictureBox8 take HScrollBar1's full width, while ModePro
        ' insets PictureBox8 by 17 px on each side.
        TextBox1.Left = HScrollBar1.Left
        TextBox1.Width = HScrollBar1.Width

        PictureBox8.Left = HScrollBar1.Left
        PictureBox8.Width = HScrollBar1.Width


        ' Aligns GroupBox8's bottom edge with the bottom of the button row, so Button11 and
        ' CheckBox3 must already be placed.
        GroupBox8.Top = Button11.Top + Button11.Height - GroupBox8.Height
        GroupBox8.Left = CheckBox3.Left + 30


        'シンプルモード設定
        ModeCtl = 0

        ' SetSize runs only when StartFrag equals 1. Before that, just the positions above and
        ' ModeCtl are applied.
        If StartFrag = 1 Then
            SetSize()
        End If
    End Sub
    ''' <summary>
    ''' Restores the pro layout with the designer's pixel sizes, scaled as the form was scaled by
    ''' its font (the designer's AutoScaleDimensions are 6 x 12). Label3.Top is read from
    ''' ClientSize, so Me.Height must be set before it.
    ''' </summary>
    Public Sub ModePro()
        ' Example: with CurrentAutoScaleDimensions.Height 24, Scale is 2, so PictureBox1 becomes
        ' 200 px and Button11.Top 402. The Single products are converted implicitly to Integer
        ' properties, which rounds to the nearest value, halves to even.
        Dim Scale As Single = CurrentAutoScaleDimensions.Height / 12
#Region "プロモードの設定"
        'プロモードの設定
        HScrollBar3.Visible = True
        HScrollBar6.Visible = True
        HScrollBar5.Visible = True
        Label1.Visible = True
        Label4.Visible = True
        Label11.Visible = True
        NumericUpDown2.Visible = True
        NumericUpDown3.Visible = True
        NumericUpDown4.Visible = True
        GroupBox1.Visible = True
        GroupBox3.Visible = True
        GroupBox4.Visible = True
        GroupBox6.Visible = True
        CheckBox5.Visible = True


        ' Each box gets its own designer height here, unlike simple mode, where all six share
        ' PictureBox1's height.
        PictureBox1.Height = 100 * Scale
        PictureBox2.Height = 94 * Scale
        PictureBox3.Height = 170 * Scale
        PictureBox4.Height = 94 * Scale
        PictureBox5.Height = 161 * Scale
        PictureBox7.Height = 94 * Scale

        Button11.Top = 201 * Scale
        Button11.Left = 13 * Scale
        Button1.Top = Button11.Top
        ' Uses the same left-to-right chaining as simple mode, but starts from a scaled left of 13
        ' instead of a fixed 23.
        Button1.Left = Button11.Left + Button11.Width + 3
        Button4.Top = Button11.Top
        Button4.Left = Button1.Left + Button1.Width + 3
        Button10.Top = Button11.Top
        Button10.Left = Button4.Left + Button4.Width + 3
        ' CheckBox3 moves to the right of GroupBox4, and CheckBox5 is stacked 2 px below it. Both
        ' depend on GroupBox4's current bounds and on CheckBox3 being placed first.
        CheckBox3.Left = GroupBox4.Left + GroupBox4.Width + 10
        CheckBox3.Top = GroupBox4.Top + 8
        Label6.Top = 204 * Scale

        CheckBox5.Left = CheckBox3.Left
        CheckBox5.Top = CheckBox3.Top + CheckBox3.Height + 2

        ' In pro mode GroupBox2's height is a fixed scaled value rather than one derived from the
        ' button row.
        GroupBox2.Height = 311 * Scale
        ' The designer's client height is 518.
        Me.Height = Me.Height - Me.ClientSize.Height + 518 * Scale
        Label3.Top = Me.ClientSize.Height - Label3.Height - 2

        プロフェッショナルToolStripMenuItem.Checked = True
        シンプルToolStripMenuItem.Checked = False
#End Region
        TextBox1.Left = HScrollBar1.Left
        TextBox1.Width = HScrollBar1.Width

        ' The 17 px inset on the left plus 34 px taken off the width keeps PictureBox8's right
        ' edge 17 px inside HScrollBar1's right edge.
        PictureBox8.Left = HScrollBar1.Left + 17
        PictureBox8.Width = HScrollBar1.Width - 34

        ' Builds a row from right to left. CheckBox1 sits flush with HScrollBar1's right edge,
        ' then come HScrollBar4, Label12, NumericUpDown1 and Label7, each placed left of the one
        ' before. A modcrealance gap is left only before CheckBox1 and before Label12; each label
        ' sits flush against its control. Every line reads the previous line's Left, so the order
        ' matters.
        CheckBox1.Left = HScrollBar1.Left + HScrollBar1.Width - CheckBox1.Width
        HScrollBar4.Left = CheckBox1.Left - HScrollBar4.Width - modcrealance
        Label12.Left = HScrollBar4.Left - Label12.Width
        NumericUpDown1.Left = Label12.Left - NumericUpDown1.Width - modcrealance
        Label7.Left = NumericUpDown1.Left - Label7.Width
        Label5.Left = HScrollBar1.Left

        ' Right-aligns GroupBox5 with HScrollBar1.
        GroupBox5.Left = HScrollBar1.Left + HScrollBar1.Width - GroupBox5.Width
        ' Centres GroupBox7 in the gap between TextBox9's right edge and GroupBox5. Example:
        ' TextBox9 ends at 200, GroupBox5.Left is 400 and GroupBox7 is 100 wide, so the left is
        ' 200 + (400 - 200 - 100) / 2 = 250.
        GroupBox7.Left = TextBox9.Left + TextBox9.Width + (GroupBox5.Left - TextBox9.Left - TextBox9.Width - GroupBox7.Width) / 2


        ' Pro mode stacks GroupBox8 3 px under GroupBox6, whereas simple mode puts it beside the
        ' button row.
        GroupBox8.Left = GroupBox6.Left
        GroupBox8.Top = GroupBox6.Top + GroupBox6.Height + 3


        'プロモード設定
        ModeCtl = 1
        If StartFrag = 1 Then
            SetSize()
        End If
    End Sub

    ''' <summary>
    ''' The two menu items are the user-facing switch; each mode routine also sets its own check
    ''' mark and clears the other one.
    ''' </summary>
    Private Sub シンプルToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles シンプルToolStripMenuItem.Click
        ModeSimple()
    End Sub

    Private Sub プロフェッショナルToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles プロフェッショナルToolStripMenuItem.Click
        ModePro()
    End Sub
#End Region

#Region "メニューに対する案内コメント"
#Region "ファイル"
    'ファイル
    'ラベルに案内を表示
    Private Sub 戻すToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 戻すToolStripMenuItem.MouseEnter
        ' Label3 works as a status line: each MouseEnter writes a guide text, and a matching
        ' MouseLeave writes "-" back.
        Label3.Text = "操作を一つ戻します。"
    End Sub
    Private Sub 進めるToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 進めるToolStripMenuItem.MouseEnter
        Label3.Text = "操作を一つ進めます。"
    End Sub
    Private Sub ToolStripMenuItem1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.MouseEnter
        Label3.Text = "選択メディアのファイル名を変更します。"
    End Sub
    Private Sub ToolStripMenuItem3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.MouseEnter
        Label3.Text = "選択メディアの表示領域を調整（トリミング）します。"
    End Sub
    Private Sub シンプルToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles シンプルToolStripMenuItem.MouseEnter
        Label3.Text = "メインウィンドウをシンプルモードにします。"
    End Sub
    Private Sub プロフェッショナルToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles プロフェッショナルToolStripMenuItem.MouseEnter
        Label3.Text = "メインウィンドウをプロフェッショナルモードにします。"
    End Sub
    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub
    Private Sub 動画を閉じるToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 動画を閉じるToolStripMenuItem.MouseEnter
        Label3.Text = "メディアを閉じます。"
    End Sub
    Private Sub ToolStripMenuItem2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.MouseEnter
        ' Shows the same guide text as ToolStripMenuItem1.
        Label3.Text = "選択メディアのファイル名を変更します。"
    End Sub
#End Region
#Region "ウインドウ"
    'ウインドウ
    'ラベルに案内を表示
    Private Sub 選択ウィンドウを非表示ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 選択ウィンドウを非表示ToolStripMenuItem.MouseEnter
        Label3.Text = "選択中のウィンドウを表示/非表示します。非表示になってもメディアは保持されます。"
    End Sub
#End Region
    'ラベルに案内を表示
    Private Sub この動画をメディアプレーヤーで開くToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles この動画をメディアプレーヤーで開くToolStripMenuItem.MouseEnter
        Label3.Text = "選択動画をメディアプレーヤーで開きます。"
    End Sub


#End Region

#Region "Groupbox7[注意点...再生範囲を決定するとき]"
    ''' <summary>
    ''' Applies the repeat count from NumericUpDown5 to the selected window and rebuilds its
    ''' play-range totals.
    ''' </summary>
    Public Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click

        ' Runs only when the count differs from the stored one. Pressing the button with an
        ' unchanged value does nothing, and PictureBox9 keeps whatever colour it had.
        If PlayCtl(SelWn, 13) <> NumericUpDown5.Value Then
            ' Stores SingleRepST and SingleRepEn together with the new count. The count goes into
            ' slot 13 before the loop, because the loop multiplies by it.
            PlayCtl(SelWn, 11) = SingleRepST
            PlayCtl(SelWn, 12) = SingleRepEn
            PlayCtl(SelWn, 13) = NumericUpDown5.Value
            Dim i As Integer
            ' Walks all 21 start/end pairs. A pair with both values 0 counts as unused and gets
            ' -1; otherwise PlayESum holds the running length up to that pair. Example: pairs
            ' (0,10) and (20,25) with count 3 give sums 10 and 15, then -1 for the rest, and
            ' PlayCtl(SelWn, 2) = 45.
            For i = 0 To 20
                If PlayE(SelWn, i, 0) = 0 And PlayE(SelWn, i, 1) = 0 Then
                    PlayESum(SelWn, i) = -1
                Else
                    If i = 0 Then
                        PlayESum(SelWn, i) = PlayE(SelWn, i, 1) - PlayE(SelWn, i, 0)
                        ' PlayCtl(SelWn, 2) is rewritten at every used pair, so after the loop it
                        ' holds the total of the last used pair times the count.
                        PlayCtl(SelWn, 2) = PlayESum(SelWn, i) * PlayCtl(SelWn, 13)
                    Else
                        PlayESum(SelWn, i) = PlayESum(SelWn, i - 1) + PlayE(SelWn, i, 1) - PlayE(SelWn, i, 0)
                        PlayCtl(SelWn, 2) = PlayESum(SelWn, i) * PlayCtl(SelWn, 13)
                    End If
                End If

            Next

            ' Turns PictureBox9 from the orange set in NumericUpDown5_Click to MediumTurquoise,
            ' marking the count as applied.
            PictureBox9.BackColor = Color.MediumTurquoise
            ' Runs after the sums are rebuilt, so SlideMov, WnChange and LinePaint see the new
            ' PlayCtl(SelWn, 2). SingleRepSet is cleared before ChangeFR(0).
            Call SlideMov(StPoint)

            Call WnChange()
            Call LinePaint()
            SingleRepSet = 0
            Call ChangeFR(0)
        Else

        End If

    End Sub


    Private Sub PictureBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click

    End Sub

    Public Sub PictureBox8_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.DoubleClick

    End Sub

    Private Sub NumericUpDown5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown5.Click
        ' Clicking the spinner marks the count as pending in orange until Button16 applies a
        ' changed value.
        PictureBox9.BackColor = Color.Orange
    End Sub

    Private Sub NumericUpDown5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown5.ValueChanged

    End Sub

    ''' <summary>
    ''' Makes sure the PictureBox has a backing bitmap and returns a Graphics that draws onto it.
    ''' What is drawn goes into Image, so it shows when the box repaints.
    ''' </summary>
    Public Function AutoGraphics(ByVal picSource As PictureBox) As System.Drawing.Graphics
        If picSource.Image Is Nothing Then
            ' The 1x1 fallback is needed because a Bitmap cannot be created with a zero width or
            ' height, as with a collapsed or minimised box.
            If (picSource.ClientRectangle.Width > 0) And (picSource.ClientRectangle.Height > 0) Then
                picSource.Image = New Bitmap(picSource.ClientRectangle.Width, picSource.ClientRectangle.Height)
            Else
                picSource.Image = New Bitmap(1, 1)
            End If
        End If
        ' An existing Image is reused as it is, even if the box has since been resized. Each call
        ' creates a new Graphics, which the caller should dispose.
        AutoGraphics = Graphics.FromImage(picSource.Image)
    End Function
#End Region

    Private Sub GroupBox7_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox7.Enter

    End Sub


#Region "案内"
    'ラベルに案内を表示
    Private Sub GroupBox7_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox7.MouseEnter
        Label3.Text = "-"
    End Sub

#Region "再生範囲の開始位置設定ボタン"
    'フォームにフォーカス
    Private Sub Button14_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' When the button gets focus, focus is handed to GroupBox2 and TopForm is set to 1.
        ' Button15 and Button16 do the same.
        GroupBox2.Focus()
        TopForm = 1
    End Sub
    'ラベルに案内を表示
    Private Sub Button14_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        Label3.Text = "選択動画の再生範囲の開始位置をセットします。"
    End Sub
#End Region

#Region "再生範囲の終了位置設定ボタン"
    'フォームにフォーカス
    Private Sub Button15_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        GroupBox2.Focus()
        TopForm = 1
    End Sub
    'ラベルに案内を表示
    Private Sub Button15_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        Label3.Text = "選択動画の再生範囲の終了位置をセットします。"
    End Sub
#End Region

#Region "再生回数"
    'ラベルに案内を表示
    Private Sub Label8_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label8.MouseEnter
        Label3.Text = "選択動画の再生回数をセットします。"
    End Sub
#End Region

#Region "再生範囲の設定ボタン"
    'フォームにフォーカス
    Private Sub Button16_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button16.GotFocus
        GroupBox2.Focus()
        TopForm = 1
    End Sub
    'ラベルに案内を表示
    Private Sub Button16_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button16.MouseEnter
        Label3.Text = "再生回数の設定を確定します。"
    End Sub
    '案内をクリア
    Private Sub Button16_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button16.MouseLeave
        Label3.Text = "-"
    End Sub
#End Region

    Private Sub PictureBox9_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.DoubleClick
        ' Double-clicking PictureBox9 goes through PictureBox8's double-click handler, so both
        ' boxes share one behaviour.
        Call PictureBox8_DoubleClick(sender, e)
    End Sub
#End Region

#Region "クリアボタン"
    ''' <summary>
    ''' Resets the selected window's play range to a single span covering 0 up to PlayCtl(SelWn,
    ''' 10), then rebuilds the totals the same way as Button16.
    ''' </summary>
    Private Sub クリアToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles クリアToolStripMenuItem.Click

        Dim j, i As Integer

        ' Only the row for SelWn is cleared; other windows keep their ranges.
        For j = 0 To 20
            For i = 0 To 1
                PlayE(SelWn, j, i) = 0
            Next
        Next

        PlayE(SelWn, 0, 0) = 0
        ' Example: if PlayCtl(SelWn, 10) is 120 and the count is 2, pair 0 becomes (0,120),
        ' PlayESum(SelWn, 0) is 120, and PlayCtl(SelWn, 2) becomes 240.
        PlayE(SelWn, 0, 1) = PlayCtl(SelWn, 10)

        ' Every pair except 0 is now zero and gets -1. If PlayCtl(SelWn, 10) is also 0, pair 0
        ' counts as unused too and PlayCtl(SelWn, 2) keeps its old value.
        For j = 0 To 20
            If PlayE(SelWn, j, 0) = 0 And PlayE(SelWn, j, 1) = 0 Then
                PlayESum(SelWn, j) = -1
            Else
                If j = 0 Then
                    PlayESum(SelWn, j) = PlayE(SelWn, j, 1) - PlayE(SelWn, j, 0)
                    PlayCtl(SelWn, 2) = PlayESum(SelWn, j) * PlayCtl(SelWn, 13)
                Else
                    PlayESum(SelWn, j) = PlayESum(SelWn, j - 1) + PlayE(SelWn, j, 1) - PlayE(SelWn, j, 0)
                    PlayCtl(SelWn, 2) = PlayESum(SelWn, j) * PlayCtl(SelWn, 13)
                End If
            End If

        Next

        ' Redraws in the same order as Button16, but leaves SingleRepSet, slots 11 and 12 and
        ' ChangeFR untouched.
        Call SlideMov(StPoint)

        Call WnChange()
        Call LinePaint()
    End Sub
    Private Sub クリアToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles クリアToolStripMenuItem.MouseEnter
        Label3.Text = "選択動画の再生範囲の設定をクリアします。"
    End Sub
#End Region

#Region "再生範囲調整"
    Public Sub 再生範囲調整ウィンドウを開くToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 再生範囲調整ウィンドウを開くToolStripMenuItem.Click
        ' Opens Form7 modally, so this handler returns only after that window closes. Both other
        ' play-range menu items route here.
        Form7.ShowDialog()
    End Sub
    Private Sub 再生範囲調整ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 再生範囲調整ToolStripMenuItem.Click
        Call 再生範囲調整ウィンドウを開くToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub 再生範囲調整ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 再生範囲調整ToolStripMenuItem1.Click
        Call 再生範囲調整ウィンドウを開くToolStripMenuItem_Click(sender, e)
    End Sub

    'ラベルに案内を表示
    Sub 再生範囲調整ToolStripMenuItem1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 再生範囲調整ToolStripMenuItem1.MouseEnter
        Label3.Text = "動画の再生範囲を設定します。（動画の再生時間一部のみを自由に切り出し設定できます）"
    End Sub
#End Region

#Region "案内をクリアする処理"
    ''' <summary>
    ''' Each menu item's MouseLeave resets the Label3 guide to "-" so that no stale hint stays after
    ''' the pointer moves on.
    ''' </summary>
    Private Sub 動画を登録ToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 動画を登録ToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub 戻すToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 戻すToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub 進めるToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 進めるToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub 動画を削除ToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 動画を削除ToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub 動画を変更ToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 動画を変更ToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub ToolStripMenuItem1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub ToolStripMenuItem3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub 再生範囲調整ToolStripMenuItem1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 再生範囲調整ToolStripMenuItem1.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub 全動画のシフトをクリアToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 全動画のシフトをクリアToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub 連続再生ソートToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 連続再生ソートToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub 開くToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 開くToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub 上書き保存ToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 上書き保存ToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub 保存ToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 保存ToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub 初期化全動画を閉じるToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 初期化全動画を閉じるToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub 動画の一括移動ToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 動画の一括移動ToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub 動画の一括コピーToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 動画の一括コピーToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub 終了ToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub 全画面モード切替えToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 全画面モード切替えToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub 選択ウィンドウを表示非表示ToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 選択ウィンドウを表示非表示ToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub 未登録ウィンドウを非表示ToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 未登録ウィンドウを非表示ToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub 全ウィンドウを表示ToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 全ウィンドウを表示ToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub ウィンドウ数の設定ToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ウィンドウ数の設定ToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub キーコンフィグToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles キーコンフィグToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub オプションToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles オプションToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub シンプルToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles シンプルToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub プロフェッショナルToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles プロフェッショナルToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub 製品版の登録ToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 製品版の登録ToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub JaldaToホームページを開くToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles JaldaToホームページを開くToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub
    Private Sub ソフトウェア情報ToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ソフトウェア情報ToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub
#End Region

    Private Sub GroupBox2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox2.MouseEnter

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub トリミングToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles トリミングToolStripMenuItem.Click
        ' Menu actions on the selected media are forwarded to Form2's handlers with this menu's
        ' sender and arguments.
        Call Form2.Trimun_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Call Form2.ToolStripMenuItem7_Click(sender, e)
    End Sub

    Private Sub GroupBox6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox6.Enter

    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Call Form2.ToolStripMenuItem8_Click(sender, e)
    End Sub
    Public Sub ToolStripMenuItem5_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.MouseEnter
        Label3.Text = "ウィンドウの位置を自由に調整する為のウィンドウを開きます。"
    End Sub

    Private Sub RadioButton3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.MouseEnter
        Label3.Text = "ウィンドウを手動で配置します。位置の編集はメニューの「ウィンドウ」-「ウィンドウ位置の編集」で行えます。"
    End Sub

    Private Sub RadioButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.MouseEnter
        Label3.Text = "ウィンドウを自動で配置します。（高さを揃えて配置）"
    End Sub

    Private Sub RadioButton2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.MouseEnter
        Label3.Text = "ウィンドウを自動で配置します。（幅を揃えて配置）"
    End Sub

    Private Sub PictureBox8_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.MouseEnter
        Label3.Text = "選択動画の再生位置や再生範囲が表示されています。"
    End Sub

    Private Sub PictureBox9_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.MouseEnter
        Label3.Text = "選択動画の再生位置や再生範囲が表示されています。"
    End Sub

    Private Sub GroupBox6_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox6.MouseEnter
        Label3.Text = "-"
    End Sub

    Private Sub トリミングToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles トリミングToolStripMenuItem.MouseEnter
        Label3.Text = "選択メディアの表示領域を調整（トリミング）します。"
    End Sub

    Private Sub トリミングToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles トリミングToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub

    Private Sub 再生範囲調整ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 再生範囲調整ToolStripMenuItem.MouseEnter
        Call 再生範囲調整ToolStripMenuItem1_MouseEnter(sender, e)
    End Sub

    Private Sub 再生範囲調整ToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 再生範囲調整ToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub

    Private Sub 選択ウィンドウを非表示ToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 選択ウィンドウを非表示ToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub

    Private Sub この動画をメディアプレーヤーで開くToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles この動画をメディアプレーヤーで開くToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub

    Private Sub 再生位置へシフトToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 再生位置へシフトToolStripMenuItem.MouseEnter
        Label3.Text = "リピート位置を現在の再生位置にセットします。"
    End Sub

    Private Sub 再生位置へシフトToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 再生位置へシフトToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub

    Private Sub 右にシークToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 右にシークToolStripMenuItem.MouseEnter
        Label3.Text = "リピート位置を近くのポイントまで広げます。"
    End Sub

    Private Sub 右にシークToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 右にシークToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub

    Private Sub 左に移動ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 左に移動ToolStripMenuItem.MouseEnter
        Label3.Text = "リピート位置を近くのポイントまで狭めます。"
    End Sub
    Private Sub 左に移動ToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 左に移動ToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub


    Private Sub 再生位置へシフトToolStripMenuItem1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 再生位置へシフトToolStripMenuItem1.MouseEnter
        Label3.Text = "スタート位置を現在の再生位置にセットします。"
    End Sub

    Private Sub 再生位置へシフトToolStripMenuItem1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 再生位置へシフトToolStripMenuItem1.MouseLeave
        Label3.Text = "-"
    End Sub

    Private Sub 右へ移動ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 右へ移動ToolStripMenuItem.MouseEnter
        Label3.Text = "スタート位置を近くのポイントまで広げます。"
    End Sub

    Private Sub 右へ移動ToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 右へ移動ToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub

    Private Sub 左へ移動ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 左へ移動ToolStripMenuItem.MouseEnter
        Label3.Text = "スタート位置を近くのポイントまで狭めます。"
    End Sub

    Private Sub 左へ移動ToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 左へ移動ToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub

    Private Sub 再生位置へシフトToolStripMenuItem2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 再生位置へシフトToolStripMenuItem2.MouseEnter
        Label3.Text = "セット位置を現在の再生位置にセットします。"
    End Sub

    Private Sub 再生位置へシフトToolStripMenuItem2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 再生位置へシフトToolStripMenuItem2.MouseLeave
        Label3.Text = "-"
    End Sub

    Private Sub 再生範囲調整ウィンドウを開くToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 再生範囲調整ウィンドウを開くToolStripMenuItem.MouseEnter
        Call 再生範囲調整ToolStripMenuItem1_MouseEnter(sender, e)
    End Sub

    Private Sub 再生範囲調整ウィンドウを開くToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 再生範囲調整ウィンドウを開くToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub PrBar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrBar1.Click

    End Sub

    Private Sub デバッグウィンドウToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles デバッグウィンドウToolStripMenuItem.Click
        ' Raises Form10 and shows it without blocking, unlike the modal Form7.
        Form10.BringToFront()
        Form10.Show()

    End Sub

    ''' <summary>
    ''' Polls the players until none of them is playing, then hands off to Timer10.
    ''' </summary>
    Private Sub Timer15_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer15.Tick
        Dim A As Integer = 0
        Dim i As Integer
        ' The bound is inclusive, so MediaWn needs at least WnCount + 1 entries.
        For i = 0 To WnCount
            If MediaWn(i).playState = WMPLib.WMPPlayState.wmppsPlaying Then
                A = A + 1
            End If
        Next
        ' Once no player is playing, Timer15 stops itself, Timer10 restarts with LoadMovSumInt as
        ' its interval, and RoteMov is reset. While any window still plays, Timer15 keeps ticking.
        If A = 0 Then
            Timer15.Enabled = False
            Timer10.Interval = LoadMovSumInt
            Timer10.Enabled = True
            RoteMov = 0
        End If
    End Sub

    Private Sub デバッグウィンドウToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles デバッグウィンドウToolStripMenuItem.MouseEnter
        Label3.Text = "デバッグウィンドウを開きます。"

    End Sub

    Private Sub デバッグウィンドウToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles デバッグウィンドウToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub

    Private Sub 使い方ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 使い方ToolStripMenuItem.Click
        ' Opens the HPHowto target through OpenWithShell; the guide text at 736 warns that this
        ' needs an internet connection.
        OpenWithShell(HPHowto)
    End Sub

    Private Sub 再生範囲をフィットToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 再生範囲をフィットToolStripMenuItem.Click
        Dim EndTime As Single
        Dim StartTime As Single
        Dim ItemToEndSp As Single
        Dim ItemToStartSp As Single

        ' The first pass looks only at windows with a URL. EndTime ends up as the latest shift
        ' point, and StartTime as the earliest point where a window finishes (shift plus
        ' PlayCtl(i, 2)), starting from AllEn.
        EndTime = 0
        StartTime = AllEn
        Dim i As Integer
        For i = 0 To WindowCount
            If MediaWn(i).URL <> "" Then
                If ShiftPoint(i) > EndTime Then
                    EndTime = ShiftPoint(i)
                End If
                If ShiftPoint(i) + PlayCtl(i, 2) < StartTime Then
                    StartTime = ShiftPoint(i) + PlayCtl(i, 2)
                End If
            End If
        Next
        ' The second pass picks the latest shift strictly before StartTime and the earliest finish
        ' strictly after EndTime. Example: windows at 0 for 100, 30 for 50 and 60 for 100 give
        ' EndTime 60 and StartTime 80, so the range becomes 60 to 80, where all three overlap. If
        ' nothing qualifies, the values stay at 0 and AllEn.
        ItemToEndSp = 0
        ItemToStartSp = AllEn
        For i = 0 To WindowCount
            If MediaWn(i).URL <> "" Then
                If ShiftPoint(i) > ItemToEndSp And ShiftPoint(i) < StartTime Then
                    ItemToEndSp = ShiftPoint(i)
                End If
                If ShiftPoint(i) + PlayCtl(i, 2) < ItemToStartSp And ShiftPoint(i) + PlayCtl(i, 2) > EndTime Then
                    ItemToStartSp = ShiftPoint(i) + PlayCtl(i, 2)
                End If
            End If
        Next

        StPoint = ItemToEndSp

        ' Maps StPoint onto the scroll bar, whose highest reachable Value is Maximum - LargeChange
        ' + 1. The scroll bar and markers move only if the mapped value is below Maximum; StPoint
        ' is updated either way.
        If HScrollBar3.Maximum > StPoint * (HScrollBar3.Maximum - HScrollBar3.LargeChange + 1) / (AllEn - AllSt) Then
            HScrollBar3.Value = StPoint * (HScrollBar3.Maximum - HScrollBar3.LargeChange + 1) / (AllEn - AllSt)
            ' The marker track starts at x = 31 and is ClientSize.Width - 69 wide. Example: a
            ' client width of 869 gives 800 px, so StPoint 60 out of a span of 240 puts
            ' PictureBox2 at 31 + 200 = 231. AllEn must differ from AllSt for this division.
            PictureBox2.Left = 31 + (Me.ClientSize.Width - 69) * StPoint / (AllEn - AllSt)
            PictureBox5.Left = PictureBox2.Left
            ' PictureBox5 spans from the start marker to the end marker, both edges included,
            ' hence the +1.
            PictureBox5.Width = PictureBox4.Left - PictureBox2.Left + 1

        End If
        ' The end marker is placed the same way; PictureBox5's width is recomputed after
        ' PictureBox4 moves, so the band follows both markers.
        EnPoint = ItemToStartSp
        If HScrollBar6.Maximum > EnPoint * (HScrollBar6.Maximum - HScrollBar6.LargeChange + 1) / (AllEn - AllSt) Then
            HScrollBar6.Value = EnPoint * (HScrollBar6.Maximum - HScrollBar6.LargeChange + 1) / (AllEn - AllSt)
            PictureBox4.Left = 31 + (Me.ClientSize.Width - 69) * EnPoint / (AllEn - AllSt)
            PictureBox5.Width = PictureBox4.Left - PictureBox2.Left + 1
        End If
        ' The fit path calls ChangeFR with 1, while Button16 calls it with 0.
        ChangeFR(1)

    End Sub

    Private Sub 再生範囲をフィットToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 再生範囲をフィットToolStripMenuItem.MouseEnter
        Label3.Text = "再生範囲が最大同時再生数となるようにフィットします。"
    End Sub

    Private Sub 再生範囲をフィットToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 再生範囲をフィットToolStripMenuItem.MouseLeave
        Label3.Text = "-"

    End Sub

    Private Sub ToolStripMenuItem4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.MouseEnter
        ' Guide for the menu item that forwards to Form2.ToolStripMenuItem7_Click.
        Label3.Text = "書庫ファイル内の表示する画像を変更します。"

    End Sub

    Private Sub ToolStripMenuItem4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.MouseLeave
        Label3.Text = "-"
    End Sub

    Private Sub 使い方ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 使い方ToolStripMenuItem.MouseEnter
        Label3.Text = "使い方をブラウザで表示します。インターネットへの接続が必要です。"
    End Sub

    Private Sub 使い方ToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 使い方ToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub

    ''' <summary>
    ''' Only sets the hover guide for this menu item.
    ''' </summary>
    Private Sub シフト位置を数値で指定ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles シフト位置を数値で指定ToolStripMenuItem.MouseEnter

        Label3.Text = "動画のスタート位置を数値で指定します。"
    End Sub

End Class
