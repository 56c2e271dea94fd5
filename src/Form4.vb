''' <summary>
''' The crop size in numbers beside the trimming window Form6: width and height in the source's
''' pixels. A change crops through ZoomSet; the two windows close together.
''' </summary>
Public Class Form4

    ' Set while the boxes are written from PlayCtl (and before Form6 shows the form), so that
    ' writing them changes nothing.
    Private Filling As Boolean = True

    Private Sub Form4_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        Filling = True
        If Visible = False Then Exit Sub
        ' Owned by Form6, it stays usable beside the modal Form6 and goes when Form6 is disposed.
        Owner = Form6
        If TrimFormOptLocX = 0 And TrimFormOptLocY = 0 Then
            Left = Form6.Right
            Top = Form6.Top
        Else
            Left = TrimFormOptLocX
            Top = TrimFormOptLocY
        End If
        NumericUpDown1.Maximum = Math.Max(1, PlayCtl(SelWn, 8))
        NumericUpDown2.Maximum = Math.Max(1, PlayCtl(SelWn, 9))
        NumericUpDown1.Value = Math.Max(1, PlayCtl(SelWn, 3))
        NumericUpDown2.Value = Math.Max(1, PlayCtl(SelWn, 4))
        Filling = False
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged, NumericUpDown2.ValueChanged
        If Filling Then Exit Sub
        PlayCtl(SelWn, 3) = NumericUpDown1.Value
        PlayCtl(SelWn, 4) = NumericUpDown2.Value
        Filling = True
        ZoomSet()
        Filling = False
    End Sub

    Private Sub Form4_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
        If Visible Then
            TrimFormOptLocX = Left
            TrimFormOptLocY = Top
        End If
    End Sub

    Private Sub Form4_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Form4CloseFrag = 1
        If Form6CloseFrag = 0 Then Form6.Close()
    End Sub

End Class
