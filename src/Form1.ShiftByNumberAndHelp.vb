' Handles the balance control, status-bar hints, the numeric shift menu and the help menu of the
' main form. Hovering the balance scrollbar or Label2 writes a hint into Label3, and leaving
' either restores "-". Scrolling, or double-clicking Label2, writes a balance to the selected
' player MediaWn(SelWn), recolours Label2 to show whether it is off-centre, then calls
' ChangeFR(1). The shift menu opens Form12 only when at least two players have a URL.
Imports System.IO.Directory
Imports System.IO
Imports System.Web
Imports Ionic.Zip

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub シフト位置を数値で指定ToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles シフト位置を数値で指定ToolStripMenuItem.MouseLeave
        Label3.Text = "-"
    End Sub

    Private Sub ReadMeファイルを開くToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadMeファイルを開くToolStripMenuItem.Click
        ' The path is built from the executable's folder, so ReadMe.txt is looked for beside the
        ' program.
        OpenWithShell(System.IO.Path.Combine(Application.StartupPath, "ReadMe.txt"))
    End Sub

    Private Sub HScrollBar7_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles HScrollBar7.MouseEnter
        Label3.Text = "選択動画の音量の左右バランスを調整します。"
    End Sub
 
    Private Sub HScrollBar7_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles HScrollBar7.MouseLeave
        Label3.Text = "-"
    End Sub
 
    Private Sub HScrollBar7_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles HScrollBar7.Scroll
        ' The scroll value is scaled by ten, so a value of 5 gives balance 50 and -3 gives -30;
        ' only the player at SelWn is changed.
        MediaWn(SelWn).settings.balance = HScrollBar7.Value * 10
        ' Black marks a centred balance and RoyalBlue any offset, the same rule that
        ' Label2_DoubleClick restores.
        If HScrollBar7.Value = 0 Then
            Label2.ForeColor = Color.Black
        Else
            Label2.ForeColor = Color.RoyalBlue
        End If
        ChangeFR(1)
    End Sub
 
    Private Sub Label2_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Label2.DoubleClick
        ' The scrollbar is reset as well, so it stays in step with the player's balance.
        MediaWn(SelWn).settings.balance = 0
        HScrollBar7.Value = 0
        Label2.ForeColor = Color.Black
        ChangeFR(1)
    End Sub
 
    Private Sub Label2_MouseEnter1(ByVal sender As Object, ByVal e As EventArgs) Handles Label2.MouseEnter
        Label3.Text = "選択動画の音量の左右バランスを調整します。"
    End Sub
 
    Private Sub Label2_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Label2.MouseLeave
        Label3.Text = "-"
    End Sub

    Private Sub シフト位置を数値で指定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles シフト位置を数値で指定ToolStripMenuItem.Click
        Dim rntc As Integer = 0
        ' The loop includes WnCount itself, and a player counts as open when its URL is non-empty;
        ' with one open player rntc ends at 1 and the second message is shown.
        For i = 0 To WnCount
            If MediaWn(i).URL <> "" Then rntc += 1
        Next
        If rntc = 0 Then
            ' Setting TopMost on and then off brings the form to the front, so the message box
            ' appears over it.
            TopMost = True : TopMost = False : TopForm = 1
            MsgBox("動画が開かれていません")
        ElseIf rntc = 1 Then
            TopMost = True : TopMost = False : TopForm = 1
            MsgBox("この操作には動画が2つ以上開かれている必要があります")
        Else
            ' Shown modally with this form as owner, so the handler waits here until Form12
            ' closes.
            With My.Forms.Form12
                .ShowDialog(Me)
            End With
        End If
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click

    End Sub

    Private Sub HScrollBar3_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HScrollBar3.MouseHover

    End Sub

    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click

    End Sub

    Private Sub ヘルプToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ヘルプToolStripMenuItem.Click
        ' Checked each time Help is clicked, so the how-to and homepage entries show only while
        ' their addresses are non-empty.
        If HPHowto = "" Then
            使い方ToolStripMenuItem.Visible = False
        Else
            使い方ToolStripMenuItem.Visible = True
        End If
        JaldaToホームページを開くToolStripMenuItem.Visible = (HPAd <> "")
    End Sub
End Class
