' The user-status record report in its plainest form (rpt簡易帳票), written from its caller Abstract印刷_サービス計画_提供サービス計画書: the record data, user data and (訪問介護 only) title it is given, printed as heading/content rows.
Public Class rpt利用者状況記録
    Inherits rpt簡易帳票

    Public 印刷データ As cデータ_利用者状況記録_印刷
    Public 印刷データ_Title訪問介護 As cデータ_Title訪問介護_印刷
    Public 印刷データ_基本情報 As cデータ_サービス計画_基本情報_印刷

    Protected Overrides ReadOnly Property 帳票タイトル As String
        Get
            Return If(印刷データ_Title訪問介護 IsNot Nothing AndAlso Not String.IsNullOrEmpty(印刷データ_Title訪問介護.タイトル), 印刷データ_Title訪問介護.タイトル, "利用者状況記録")
        End Get
    End Property

    Protected Overrides Function Get行() As List(Of String())
        Dim r As New List(Of String())
        If 印刷データ_Title訪問介護 IsNot Nothing Then r.AddRange(Get項目行(印刷データ_Title訪問介護))
        If 印刷データ_基本情報 IsNot Nothing Then r.AddRange(Get項目行(印刷データ_基本情報))
        r.AddRange(Get全項目行(印刷データ))
        Return r
    End Function

End Class
