''' <summary>
''' オプション: the synchronisation tolerance ZR, in seconds.
''' </summary>
Public Class FormProp

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ZR = NumericUpDown1.Value
        Close()
    End Sub

End Class
