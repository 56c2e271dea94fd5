Public Class Form11

End Class
