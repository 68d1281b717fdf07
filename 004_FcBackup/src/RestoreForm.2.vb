Partial Public Class RestoreForm
End Class
