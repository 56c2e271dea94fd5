' Stand-in for Windows Script Host's shell object, which CreateObject("WScript.Shell") makes on
' Windows. Visual Basic's CreateObject finds this class by its ProgId. Only Sendkeys, which the
' screen-saver keeper calls, is here: it hands the keys on to Windows Forms' SendKeys.
Imports System.Runtime.InteropServices

<ComVisible(True), ProgId("WScript.Shell")>
Public Class WScriptShell
    Public Sub Sendkeys(ByVal keys As String)
        System.Windows.Forms.SendKeys.SendWait(keys)
    End Sub
End Class
