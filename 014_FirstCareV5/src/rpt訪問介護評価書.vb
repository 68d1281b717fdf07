' The home-care evaluation report in its plainest form (rpt簡易帳票), written from its caller c提供サービス計画書_印刷_訪問介護評価書:
' the evaluation's own fields first (overall evaluation, each goal with its evaluation, each service with its
' implementation and achievement, notes, explanation and the user's confirmation), then the user's basic
' information; the title data gives the title and the line under it.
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

    Protected Overrides ReadOnly Property 帳票副題 As String
        Get
            Return Get副題(印刷データ_Title)
        End Get
    End Property

    Private Shared Function 評価日(ByVal d As Date) As String
        Return If(FCLib.mAdo.isNullDate(d), "", FCLib.fc.d日付関係.和暦YMD(d, False) & "　")
    End Function

    Protected Overrides Function Get行() As List(Of String())
        Dim r As New List(Of String())
        Dim d = 印刷データ
        If d IsNot Nothing Then
            r.Add(New String() {"総合的な評価", d.総合的な評価})
            r.Add(New String() {Nothing, "■援助目標と評価"})
            For Each g In If(d.長期目標List, New List(Of cデータ_訪問介護計画書_援助目標01_長期目標))
                r.Add(New String() {"長期目標", g.長期目標})
                For Each st In g.短期目標List
                    r.Add(New String() {"　短期目標", st.短期目標})
                    Dim ev = If(d.目標評価List, New List(Of cデータ_訪問介護評価書_援助目標)).FirstOrDefault(Function(x) x.長期目標_詳細番号 = st.長期目標_詳細番号 AndAlso x.短期目標_詳細番号 = st.短期目標_詳細番号)
                    If ev IsNot Nothing Then r.Add(New String() {"　評価", 評価日(ev.評価日) & ev.達成度})
                Next
            Next
            r.Add(New String() {Nothing, "■援助内容と評価"})
            For Each s In If(d.サービス区分List, New List(Of cデータ_訪問介護計画書_援助内容01_サービス区分))
                r.Add(New String() {"サービス区分", String.Join("　", {s.サービス区分, s.サービス名称}.Where(Function(x) Not String.IsNullOrEmpty(x)))})
                For Each c In s.サービス内容List
                    r.Add(New String() {"　サービス内容", c.サービス内容})
                Next
                Dim ev = If(d.サービス評価List, New List(Of cデータ_訪問介護評価書_援助内容)).FirstOrDefault(Function(x) x.サービス区分_関連付番号 = s.サービス区分_関連付番号)
                If ev IsNot Nothing Then
                    r.Add(New String() {"　実施状況", 評価日(ev.評価日) & ev.実施状況})
                    r.Add(New String() {"　達成状況", ev.達成状況})
                End If
            Next
            r.Add(New String() {"補足事項", d.補足事項})
            If d.is特記事項欄出力 Then r.Add(New String() {"特記事項", d.特記事項})
            If Not String.IsNullOrEmpty(d.評価説明欄文章) Then r.Add(New String() {"評価の説明", d.評価説明欄文章 & vbCrLf & String.Join("　", {d.評価説明日, d.説明者, d.説明事業所名称})})
            If Not String.IsNullOrEmpty(d.利用者確認欄文章) Then r.Add(New String() {"利用者確認", d.利用者確認欄文章 & vbCrLf & d.利用者説明日})
        End If
        r.AddRange(Get基本情報行(印刷データ_基本情報))
        Return r
    End Function

End Class
