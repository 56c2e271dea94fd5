''' <summary>
''' デバッグウィンドウ: labels the playback code writes, and each pane's play state (MoniWin) and
''' load count (MoniWin2). It is written to while hidden, so closing only hides it.
''' </summary>
Public Class Form10

    Private Sub Form10_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        e.Cancel = True
        Hide()
    End Sub

End Class
