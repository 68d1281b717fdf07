''' <summary>
''' Shows the passed file name beside the system warning icon.
''' </summary>
Public Class dガイドライン全体まとめ_移行漏れ
    Public Sub New(fileName As String)
        InitializeComponent()
        Me.picSystemIcon.Image = SystemIcons.Warning.ToBitmap
        Me.txtFileName.Text = fileName
    End Sub
End Class
