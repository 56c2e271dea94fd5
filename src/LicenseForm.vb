''' <summary>
''' 製品版へアップグレード: the registration key in three parts. Only the licence server can verify a
''' key; here its stand-in refuses every key, so the program stays the free edition.
''' </summary>
Public Class LicenseForm

    Private Sub LicenseForm_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Visible = False Then Exit Sub
        TextBox1.Text = KeyCodeA
        TextBox2.Text = KeyCodeB
        TextBox3.Text = KeyCodeC
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        KeyCodeA = TextBox1.Text
        KeyCodeB = TextBox2.Text
        KeyCodeC = TextBox3.Text
        If LicenseServer.Verify(KeyCodeA, KeyCodeB, KeyCodeC) = False Then
            MsgBox("登録キーを確認できませんでした。" & vbCrLf & "無償版のままご利用いただけます。")
        End If
        Close()
    End Sub

End Class
