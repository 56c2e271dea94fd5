''' <summary>
''' 連続再生ソート: lays the loaded clips out on the timeline to play one after another, in the order
''' chosen (window number, file name or length), with the given seconds between them.
''' </summary>
Public Class Form5

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If RadioButton1.Checked Then SortMenu = 0
        If RadioButton2.Checked Then SortMenu = 1
        If RadioButton3.Checked Then SortMenu = 2
        SortNum = NumericUpDown1.Value
        Dim Loaded = Enumerable.Range(0, WnCount + 1).Where(Function(i) MediaWn(i).URL <> "")
        Select Case SortMenu
            Case 1
                Loaded = Loaded.OrderBy(Function(i) IO.Path.GetFileName(MediaWn(i).URL), StringComparer.Ordinal)
            Case 2
                Loaded = Loaded.OrderBy(Function(i) PlayCtl(i, 2))
        End Select
        Dim Start As Single = 0
        For Each i As Integer In Loaded.ToList()
            ShiftPoint(i) = Start
            Start += PlayCtl(i, 2) + SortNum
        Next
        Form12.ShiftRefresh()
        Close()
    End Sub

End Class
