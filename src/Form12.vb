''' <summary>
''' 動画のスタート位置を数値で指定: one row per window holding media, with its start position on the
''' shared timeline (ShiftPoint, seconds).
''' </summary>
Public Class Form12

    Private Sub Form12_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Visible = False Then Exit Sub
        Dim Row As Integer = 0
        For i As Integer = 0 To 17
            Dim Shown As Boolean = i <= WnCount AndAlso MediaWn(i).URL <> ""
            Dim Name As Label = Controls("Label" & (i + 1))
            Dim Start As NumericUpDown = Controls("NumericUpDown" & (i + 1))
            Name.Visible = Shown
            Start.Visible = Shown
            If Shown Then
                Name.Text = (i + 1) & ": " & IO.Path.GetFileName(MediaWn(i).URL)
                Start.Value = CDec(Math.Max(0, ShiftPoint(i)))
                Name.Top = 14 + Row * 24
                Start.Top = 12 + Row * 24
                Row += 1
            End If
        Next
        Button1.Top = 14 + Row * 24
        Button2.Top = Button1.Top
        ClientSize = New Size(ClientSize.Width, Button1.Bottom + 12)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        For i As Integer = 0 To WnCount
            If MediaWn(i).URL <> "" Then ShiftPoint(i) = CType(Controls("NumericUpDown" & (i + 1)), NumericUpDown).Value
        Next
        ShiftRefresh()
        Close()
    End Sub

    ''' <summary>
    ''' Redraws the timeline after the windows' start positions were changed, as aligning all
    ''' starts does: the range becomes the whole timeline and playback stops.
    ''' </summary>
    Public Shared Sub ShiftRefresh()
        LinePaint()
        StPoint = 0
        EnPoint = AllEn
        SetPoint = (EnPoint - StPoint) / 2
        ScrollbarView()
        Form1.HScrollBar2.Value = 0
        Form2.HScrollBar1.Value = 0
        LinePaint()
        AllStop()
        EnableStop()
        WnChange()
        ChangeFR(0)
    End Sub

End Class
