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

    ''' <summary>The schedule's service name, as rows are matched against the plan (c請求_基本.Get突合_計画上のサービス名).</summary>
    Public ReadOnly Property サービス名 As String
        Get
            Return 対象_サービスコード名称
        End Get
    End Property

    ' The billing calculation (Make別表) splits a satellite office's service days between the office that takes the
    ' schedule (the window) and the one that provides it when the schedule records a handover date. This version
    ' stores no handover: a schedule is provided by the satellite it is booked under, from its own date.

    Public ReadOnly Property 窓口名称_FK_サービス As String
        Get
            Return FK_サービス事業所
        End Get
    End Property

    Public ReadOnly Property サービス提供名_FK_サービス As Integer
        Get
            Return FK_サテライト
        End Get
    End Property

    Public ReadOnly Property サービス提供_受渡日 As String
        Get
            Return ""
        End Get
    End Property

    Public ReadOnly Property s利用者id_ As String
        Get
            Return FK_利用者
        End Get
    End Property

End Class
