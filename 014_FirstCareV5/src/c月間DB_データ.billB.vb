Partial Public Class c月間DB_データ

    ' The first-visit checks (get初回加算_初日以外はなしにする, get初回加算_月初日の身体生活で算定) read a record's
    ' service types in five slots, its date and its user: a monthly schedule has one service type, in slot 1.

    Public ReadOnly Property txtサービス種類1 As String
        Get
            Return Mid(対象_サービス種類, 1, 2)
        End Get
    End Property

    Public ReadOnly Property txtサービス種類2 As String
        Get
            Return ""
        End Get
    End Property

    Public ReadOnly Property txtサービス種類3 As String
        Get
            Return ""
        End Get
    End Property

    Public ReadOnly Property txtサービス種類4 As String
        Get
            Return ""
        End Get
    End Property

    Public ReadOnly Property txtサービス種類5 As String
        Get
            Return ""
        End Get
    End Property

    Public ReadOnly Property F日付データ As Date
        Get
            Return サービス開始日時
        End Get
    End Property

    Public ReadOnly Property s利用者id_ As String
        Get
            Return FK_利用者
        End Get
    End Property

End Class
