Partial Public Class ProgressDialog
End Class
