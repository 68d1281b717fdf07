Imports FirstCareV5
Partial Public Class dlg利用提供票別表印刷
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Plain holder; each string property stays Nothing until assigned.
    ''' </summary>
    Public Class 事業所サービス情報
        Public Property サービスコード As String
        Public Property サービス種類 As String
        Public Property FK_サービス事業所 As String
    End Class
End Class
