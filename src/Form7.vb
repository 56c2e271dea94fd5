''' <summary>
''' プログラミング再生の設定: the selected window's play ranges, up to 21 pairs of start and end
''' seconds inside its media (0 and 0 leave a pair unused).
''' </summary>
Public Class Form7

    ''' <summary>
    ''' Maps pair k and side (0 start, 1 end) to a box by its name. For example, pair 2's end is
    ''' NumericUpDown6, so Panel1's boxes must keep that naming order.
    ''' </summary>
    Private Function Editor(ByVal k As Integer, ByVal side As Integer) As NumericUpDown
        Return Panel1.Controls("NumericUpDown" & (2 * k + side + 1))
    End Function

    Private Sub Form7_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Visible = False Then Exit Sub
        Dim Length As Decimal = CDec(MediaWn(SelWn).currentMedia.duration)
        Label1.Text = IO.Path.GetFileName(MediaWn(SelWn).URL) & "  (" & Math.Round(Length, 2) & "秒)"
        For k As Integer = 0 To 20
            For Side As Integer = 0 To 1
                Editor(k, Side).Maximum = Length
                ' Stored seconds are clamped to 0..Length so that setting Value never goes past
                ' the Maximum set just above.
                Editor(k, Side).Value = Math.Min(Length, Math.Max(0, CDec(PlayE(SelWn, k, Side))))
            Next
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        For k As Integer = 0 To 20
            ' Every pair is checked before any is stored, so a refused entry leaves PlayE
            ' unchanged. An unused 0 and 0 pair passes.
            If Editor(k, 1).Value < Editor(k, 0).Value Then
                MsgBox("終了位置は開始位置より後にしてください（" & (k + 1) & "）")
                Exit Sub
            End If
        Next
        For k As Integer = 0 To 20
            PlayE(SelWn, k, 0) = Editor(k, 0).Value
            PlayE(SelWn, k, 1) = Editor(k, 1).Value
        Next
        ' Runs only after all 21 pairs have been written.
        PlayESumSet(SelWn)
        SlideMov(StPoint)
        WnChange()
        LinePaint()
        ChangeFR(0)
        Close()
    End Sub

End Class
