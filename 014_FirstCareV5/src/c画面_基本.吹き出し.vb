''' <summary>
''' c画面_基本: a screen that opened a service-type balloon (Run.Showサービス種類吹き出し) gets the
''' schedule the balloon made back here when it closes.
''' </summary>
Partial Public MustInherit Class c画面_基本

    Public Overridable Sub サービス種類吹き出し_Closed(ByRef iスケジュールデータ_基本 As c請求_基本)
        ' A reservation balloon brings no schedule back (Run drops it for 入所期間管理): its OK reaches the
        ' screen's V4 handler, as its delete does.
        If iスケジュールデータ_基本 Is Nothing Then サービス種類吹き出し_Closed_V4(Nothing)
    End Sub

    Public Overridable Sub サービス種類吹き出し_Closed(ByRef iスケジュール_計画書リスト As List(Of c週間DB_計画書))
    End Sub

    Public Overridable Sub サービス種類吹き出し_Closed_V4(ByRef iスケジュールデータ_基本 As cV4_請求_基本)
    End Sub

End Class
