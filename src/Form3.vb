''' <summary>
''' ウィンドウ数の変更: the grid of panes. The caller fills in the columns and rows; OK lays the
''' panes out again in that grid.
''' </summary>
Public Class Form3

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If NumericUpDown1.Value * NumericUpDown2.Value > 18 Then
            MsgBox("ウィンドウ数は１８以下にしてください")
            Exit Sub
        End If
        WnCountX = NumericUpDown1.Value - 1
        WnCountY = NumericUpDown2.Value - 1
        WnCount = (WnCountX + 1) * (WnCountY + 1) - 1
        SetSize()
        WnChange()
        LinePaint()
        ChangeFR(0)
        Close()
    End Sub

End Class
