' Stand-in for the licence server that verifies registration keys. No licence server can be
' reached here and no key is made for one, so this stand-in refuses every key.
Public Class LicenseServer
    Public Shared Function Verify(ByVal partA As String, ByVal partB As String, ByVal partC As String) As Boolean
        Return False
    End Function
End Class
