' The user-status record report in its plainest form (rpt簡易帳票), written from its caller Abstract印刷_サービス計画_提供サービス計画書:
' the record's own fields first (health, hospital visits, the family's way of care, daily living table, care plan outline, wished services,
' notes), then the user's basic information; the title data (訪問介護 only) gives the title and the line under it.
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

    Protected Overrides ReadOnly Property 帳票副題 As String
        Get
            Return Get副題(印刷データ_Title訪問介護)
        End Get
    End Property

    Protected Overrides Function Get行() As List(Of String())
        Dim r As New List(Of String())
        Dim d = 印刷データ
        If d IsNot Nothing Then
            r.Add(New String() {"健康状態", d.健康状態})
            r.Add(New String() {"通院状況", d.通院状況})
            r.Add(New String() {"家族の介護方法", d.ws})
            r.Add(New String() {Nothing, "■生活状態（生活状態／必要性／介助）"})
            For Each s In d.生活状態List
                r.Add(New String() {s.見出し, String.Join("　／　", {s.生活状態, s.必要性, s.介助})})
            Next
            r.Add(New String() {"ケアプランの概要", d.ケアプランの概要})
            r.Add(New String() {"希望するサービス内容（曜日・時間）", d.希望するサービス内容_曜日時間})
            r.Add(New String() {"希望するサービス内容（内容）", d.希望するサービス内容_内容})
            r.Add(New String() {"サービス提供上の留意点", d.サービス提供上の留意点})
        End If
        r.AddRange(Get基本情報行(印刷データ_基本情報))
        Return r
    End Function

End Class
