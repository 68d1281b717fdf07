Partial Public Class RestoreForm
    Inherits System.Windows.Forms.Form
End Class
