' The home-care evaluation report in its plainest form (rpt簡易帳票), written from its caller c提供サービス計画書_印刷_訪問介護評価書: the evaluation data, title and user data it is given, printed as heading/content rows.
Public Class rpt訪問介護評価書
    Inherits rpt簡易帳票

    Public 印刷データ As cデータ_訪問介護評価書_印刷
    Public 印刷データ_Title As cデータ_Title訪問介護_印刷
    Public 印刷データ_基本情報 As cデータ_サービス計画_基本情報_印刷

    Protected Overrides ReadOnly Property 帳票タイトル As String
        Get
            Return If(印刷データ_Title IsNot Nothing AndAlso Not String.IsNullOrEmpty(印刷データ_Title.タイトル), 印刷データ_Title.タイトル, "訪問介護評価書")
        End Get
    End Property

    Protected Overrides Function Get行() As List(Of String())
        Dim r As New List(Of String())
        If 印刷データ_Title IsNot Nothing Then r.AddRange(Get項目行(印刷データ_Title))
        If 印刷データ_基本情報 IsNot Nothing Then r.AddRange(Get項目行(印刷データ_基本情報))
        r.AddRange(Get全項目行(印刷データ))
        Return r
    End Function

End Class
