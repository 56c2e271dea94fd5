''' <summary>
''' キーコンフィグ: the keys of the program's functions. A click on a function's key box selects
''' it, and the next key pressed becomes that function's key; the number sets how far the seek keys
''' move (PitchRoll, seconds).
''' </summary>
Public Class FormKeyConfig

    ' The key box of the function whose key is being set, or Nothing.
    Private Selected As Label

    Private Sub KeyLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.Click, Label3.Click, Label4.Click, Label5.Click, Label6.Click, Label7.Click, Label8.Click, Label9.Click, Label10.Click, Label11.Click, Label12.Click, Label13.Click, Label14.Click, Label15.Click, Label16.Click, Label17.Click, Label18.Click, Label20.Click
        If Selected IsNot Nothing Then Selected.BackColor = SystemColors.Control
        Selected = sender
        Selected.BackColor = Color.LightSkyBlue
    End Sub

    ''' <summary>
    ''' Takes every key, arrows and Enter included, for the selected function.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If Selected Is Nothing Then Return MyBase.ProcessCmdKey(msg, keyData)
        Dim Code As Integer = keyData And Keys.KeyCode
        Select Case Selected.Name
            Case "Label2" : KeyBack = Code
            Case "Label3" : KeyFord = Code
            Case "Label4" : KeyStart = Code
            Case "Label5" : KeyStop = Code
            Case "Label6" : KeyReroad = Code
            Case "Label7" : KeyTBack = Code
            Case "Label8" : KeyTFord = Code
            Case "Label9" : KeySet = Code
            Case "Label18" : KeySt = Code
            Case "Label20" : KeyEn = Code
            Case "Label13" : KeyMovSt = Code
            Case "Label14" : KeyMovRep = Code
            Case "Label15" : KeyMovSet = Code
            Case "Label10" : KeyShiftSt = Code
            Case "Label11" : KeyShiftRep = Code
            Case "Label12" : KeyShiftSet = Code
            Case "Label16" : KeyChapBack = Code
            Case "Label17" : KeyChapFord = Code
        End Select
        Selected.BackColor = SystemColors.Control
        Selected = Nothing
        KeyWrite()
        Return True
    End Function

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        PitchRoll = NumericUpDown1.Value
    End Sub

End Class
