' Lists a project file's entries without opening it, and handles the rest of Form2's menu. Listing
' reads the file named in DropStr(0) as code page 932 lines into strReg. For each line beginning
' with "!", it takes the next line's value after "Path=", passes that value through UrlWide, and
' stores AnsUrl in ListUpPmp. It then shows that path's file name in ListUpText and opens Form11
' modally. The hover handlers set and clear the status text in Form1.Label3.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Private Sub リストアップToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles リストアップToolStripMenuItem.Click

        'リストアップ-----------------------------------------------------
        Dim ListUpWin As Integer
        Dim j As Integer
        Dim FilePath As String
        Dim si As IO.StreamReader
        '一旦クリア
        For i = 0 To 17
            ListUpPmp(i) = ""
            ListUpText(i).Text = ""
        Next

        'ファイルを開く
        FilePath = DropStr(0)
        si = New IO.StreamReader( _
            FilePath, _
            System.Text.Encoding.GetEncoding(932))

        '1行ずつ読み込む
        j = 0
        ' Every line is kept in strReg from index 0, and j ends as the line count.
        While (si.EndOfStream <> True)
            strReg(j) = si.ReadLine
            j += 1
        End While
        si.Close()

        ListUpWin = 0   'リストアップの数合わせ
        ' Scanning starts at index 1, so a "!" on the first line is never listed. The line after a
        ' header loses its first five characters, so "Path=C:\a\movie.mp4" becomes
        ' "C:\a\movie.mp4".
        For i = 1 To j - 1
            If Microsoft.VisualBasic.Left(strReg(i), 1) = "!" Then
                UrlWide(Mid(strReg(i + 1), Len("Path=") + 1, Len(strReg(i + 1)) - Len("Path=")))
                ' The stored value is AnsUrl as it stands after UrlWide returns, not the raw path
                ' text.
                ListUpPmp(ListUpWin) = AnsUrl
                Dim youso As Integer = 0
                ' youso counts the characters after the last "\". For "C:\a\movie.mp4" (length
                ' 14), k = 9 and "movie.mp4" is shown. With no "\" or "/", the label stays empty.
                For k = 0 To Len(AnsUrl) - 1
                    If Mid(AnsUrl, Len(AnsUrl) - k, 1) Like "[\/]" Then
                        youso = k
                        Exit For
                    End If
                Next

                ListUpText(ListUpWin).Text = Mid(AnsUrl, Len(AnsUrl) - youso + 1, youso)
                ListUpWin += 1
            End If
        Next

        ' Form11 opens only after all labels are filled, and it blocks until closed.
        Form11.ShowDialog(Me)
        '-----------------------------------------------------------------

    End Sub

    Private Sub 開くToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 開くToolStripMenuItem.Click
        ' The whole DropStr array is passed, not only the first path used by listing.
        PmpDragDrop(DropStr)    'プロジェクトファイル（PMP）を開く
    End Sub

    Private Sub リストアップToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles リストアップToolStripMenuItem.MouseEnter
        Form1.Label3.Text = "PMPファイルを開かずにリストアップします。"
    End Sub

    Private Sub リストアップToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles リストアップToolStripMenuItem.MouseLeave
        Form1.Label3.Text = ""
    End Sub

    Private Sub 開くToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 開くToolStripMenuItem.MouseEnter
        Form1.Label3.Text = "プロジェクトファイル（PMPファイル）を開きます。"
    End Sub

    Private Sub 開くToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 開くToolStripMenuItem.MouseLeave
        Form1.Label3.Text = ""
    End Sub

    Private Sub 全て選択ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全て選択ToolStripMenuItem.Click
        ' WindowCount is included. Shown windows (HideWin 1) are marked; hidden ones keep their
        ' selection as it was.
        For j = 0 To WindowCount
            If HideWin(j) = 1 Then
                ' A selection is shown by the visible AddCopyPic and recorded by CopyIndex set to
                ' 1, so both change together.
                AddCopyPic(j).Visible = True
                CopyIndex(j) = 1
            End If
        Next
    End Sub

End Class
