Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in this partial class attach through Handles clauses.
    ''' Assigning a new control to one of these fields moves those handlers to the new instance and
    ''' detaches them from the old one.
    ''' </summary>
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 動画を登録ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 動画を削除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 非表示ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全表示ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 登録済みのみ表示ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' This is a separate instance from 全表示ToolStripMenuItem, so its clicks reach only handlers
    ''' that name this field.
    ''' </summary>
    Friend WithEvents 全表示ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 登録済みのみ表示ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PMPファイルを開くToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PMPファイルを保存ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 再生ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 停止ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 最初から再生ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents この動画を他のアプリケーションで再生ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents プロジェクトを上書き保存ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents セット位置にシフトToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 全画面モード切換えToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' This is distinct from 全画面モード切換えToolStripMenuItem and needs its own Handles entry.
    ''' </summary>
    Friend WithEvents 全画面モード切換えToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label

    ''' <summary>
    ''' Hides the bars again once the mouse has left them; moving onto the strips at the top and
    ''' bottom edges shows them.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Panel1 Is Nothing Then Exit Sub
        Dim p As Point = PointToClient(Cursor.Position)
        If Panel1.Bounds.Contains(p) = False Then Panel1.Visible = False
        If Panel2.Bounds.Contains(p) = False Then Panel2.Visible = False
        If Panel1.Visible = False And Panel2.Visible = False Then Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Starts the trimming of the selected pane: Timer3 enlarges and captures it, then opens
    ''' Form6. Form6's Cancel puts back the values kept here.
    ''' </summary>
    Public Sub Trimun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Trimun.Click
        If MediaWn(SelWn).URL = "" And PictureBoxPic(SelWn).ImageLocation = "" Then Exit Sub
        TrimKeepAA3 = PlayCtl(SelWn, 3)
        TrimKeepAA4 = PlayCtl(SelWn, 4)
        TrimKeepAA5 = PlayCtl(SelWn, 5)
        TrimKeepAA6 = PlayCtl(SelWn, 6)
        TrimKeepAA7 = PlayCtl(SelWn, 7)
        ' Form6's closing enables both forms again.
        If TrimInTo = 0 Then
            Form1.Enabled = False
            Me.Enabled = False
        End If
        MovOpenProc = 0
        Timer3.Enabled = True
    End Sub

    ''' <summary>
    ''' Copies window setups to the clipboard in the form ToolStripMenuItem6_Click pastes: each
    ''' window's fields bracketed by CopySpace, then "-add@add-". With CopyCountAdd = 1 every
    ''' marked window is copied (the selected one when none is), otherwise the selected one.
    ''' </summary>
    Public Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Dim CopyText As New System.Text.StringBuilder
        Dim Marked As Integer = 0
        For i As Integer = 0 To 17
            If CopyCountAdd = 1 And CopyIndex(i) = 1 Then Marked += 1
        Next
        For w As Integer = 0 To 17
            If (Marked = 0 And w = SelWn) Or (Marked > 0 And CopyIndex(w) = 1) Then
                Dim Fields As New List(Of String) From {
                    MediaWn(w).URL, CStr(MuteSw(w) = 1), PictureBoxPic(w).ImageLocation, CStr(ShiftPoint(w)),
                    CStr(MediaWn(w).Width), CStr(MediaWn(w).Height), CStr(MediaWn(w).settings.volume)}
                For j As Integer = 0 To 3
                    Fields.Add(CStr(MediaStEn(w, j)))
                Next
                Fields.Add(CStr(SetSubShit))
                For j As Integer = 0 To 20
                    Fields.Add(CStr(PlayCtl(w, j)))
                Next
                For j As Integer = 0 To 20
                    Fields.Add(CStr(PlayE(w, j, 0)))
                    Fields.Add(CStr(PlayE(w, j, 1)))
                Next
                Fields.Add(ZipPath(w, 0))
                Fields.Add(ZipPath(w, 1))
                Fields.Add(CStr(ZipPoint(w)))
                Fields.Add(CStr(CstWnLoc(w, 2)))
                Fields.Add(CStr(CstWnLoc(w, 3)))
                ' The paste finds no mark at the very end of an item, so a line break follows it.
                CopyText.Append(CopySpace & String.Join(CopySpace, Fields) & CopySpace & vbCrLf & "-add@add-")
            End If
        Next
        CopyCountAdd = 0
        Clipboard.SetText(CopyText.ToString())
    End Sub

    ''' <summary>
    ''' Opens the selected pane's media file with the program the system gives for it.
    ''' </summary>
    Public Sub この動画を他のアプリケーションで再生ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles この動画を他のアプリケーションで再生ToolStripMenuItem.Click
        If MediaWn(SelWn).URL = "" Then Exit Sub
        Try
            Process.Start(MediaWn(SelWn).URL)
        Catch ex As Exception
            MsgBox("開く事ができませんでした")
        End Try
    End Sub
End Class
