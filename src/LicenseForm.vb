Public Class LicenseForm

End Class
