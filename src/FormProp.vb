Public Class FormProp

End Class
