Public Class FormKeyConfig

End Class
