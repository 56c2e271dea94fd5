Public Class FormMsg

End Class
