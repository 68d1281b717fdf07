' The home-care instruction report in its plainest form (rpt簡易帳票), written from its caller c提供サービス計画書_印刷_訪問介護指示書:
' the instruction's own fields first (short-term goal, wishes, visit notes, the service and its steps, notes, managers),
' then the user's basic information; the title data gives the title, the line under it and the visiting helpers.
Public Class rpt訪問介護指示書
    Inherits rpt簡易帳票

    Public 印刷データ As cデータ_訪問介護指示書_印刷
    Public 印刷データ_Title As cデータ_Title訪問介護_印刷
    Public 印刷データ_基本情報 As cデータ_サービス計画_基本情報_印刷

    Protected Overrides ReadOnly Property 帳票タイトル As String
        Get
            Return If(印刷データ_Title IsNot Nothing AndAlso Not String.IsNullOrEmpty(印刷データ_Title.タイトル), 印刷データ_Title.タイトル, "訪問介護指示書")
        End Get
    End Property

    Protected Overrides ReadOnly Property 帳票副題 As String
        Get
            Return Get副題(印刷データ_Title)
        End Get
    End Property

    Protected Overrides Function Get行() As List(Of String())
        Dim r As New List(Of String())
        Dim d = 印刷データ
        If 印刷データ_Title IsNot Nothing AndAlso (印刷データ_Title.ヘルパー1 & 印刷データ_Title.ヘルパー2) <> "" Then
            r.Add(New String() {"訪問予定ヘルパー", String.Join(vbCrLf, {印刷データ_Title.ヘルパー1, 印刷データ_Title.ヘルパー2}.Where(Function(x) Not String.IsNullOrEmpty(x)))})
        End If
        If d IsNot Nothing Then
            r.Add(New String() {"短期目標", d.短期目標})
            r.Add(New String() {"ご本人及びご家族の希望", d.ご本人及びご家族の希望})
            r.Add(New String() {"訪問に関する留意事項", d.訪問に関する留意事項})
            r.Add(New String() {"補足事項", d.補足事項})
            r.Add(New String() {"褥瘡", d.褥瘡})
            r.AddRange(Get援助内容行(d.サービス区分List))
            r.Add(New String() {"手順", d.手順})
            If d.is特記事項欄出力 Then r.Add(New String() {"特記事項", d.特記事項})
            r.Add(New String() {"管理者", d.管理者})
            r.Add(New String() {"サービス提供責任者", d.サービス提供責任者})
        End If
        r.AddRange(Get基本情報行(印刷データ_基本情報))
        Return r
    End Function

End Class
