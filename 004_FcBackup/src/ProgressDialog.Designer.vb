<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ProgressDialog
    Inherits System.Windows.Forms.Form
End Class
