' The H27 day-care plan report in its plainest form (rpt簡易帳票), written from its caller c提供サービス計画書_印刷_H27通所介護 (mData and 印刷データ), printed as heading/content rows.
Public Class rptH27通所介護計画書
    Inherits rpt簡易帳票

    Public mData As cデータ_提供サービス計画書_H27通所介護計画書
    Public 印刷データ As cデータ_提供サービス計画書_H27印刷

    Protected Overrides ReadOnly Property 帳票タイトル As String
        Get
            Return If(印刷データ IsNot Nothing AndAlso Not String.IsNullOrEmpty(印刷データ.タイトル), 印刷データ.タイトル, "通所介護計画書")
        End Get
    End Property

    Protected Overrides Function Get行() As List(Of String())
        Dim r As New List(Of String())
        r.AddRange(Get全項目行(印刷データ))
        r.AddRange(Get全項目行(mData))
        Return r
    End Function

End Class
