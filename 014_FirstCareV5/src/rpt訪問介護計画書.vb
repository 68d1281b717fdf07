' The home-care plan report in its plainest form (rpt簡易帳票), written from its caller c提供サービス計画書_印刷_訪問介護: the
' plan's own fields first (situation, advice, goals, wishes, services, weekly schedule, notes, consent and delivery),
' then the user's basic information; the title data gives the title and the line under it.
Public Class rpt訪問介護計画書
    Inherits rpt簡易帳票

    Public 印刷データ As cデータ_訪問介護計画書_印刷
    Public 印刷データ_Title As cデータ_Title訪問介護_印刷
    Public 印刷データ_基本情報 As cデータ_サービス計画_基本情報_印刷
    ''' <summary> The plan as its screen saves it: its goal, services and days print from its own columns. </summary>
    Public 計画書 As cデータ_提供サービス計画書_訪問介護計画書

    Protected Overrides ReadOnly Property 帳票タイトル As String
        Get
            Return If(印刷データ_Title IsNot Nothing AndAlso Not String.IsNullOrEmpty(印刷データ_Title.タイトル), 印刷データ_Title.タイトル, "訪問介護計画書")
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
        If d IsNot Nothing Then
            If d.is状況欄出力 Then r.Add(New String() {"日常生活全般の状況", d.日常生活全般の状況})
            If d.is助言欄出力 Then r.Add(New String() {"理学療法士・医師等の助言", d.助言})
            r.Add(New String() {"援助目標", 計画書?.援助目標})
            r.Add(New String() {"ご本人及びご家族の希望", d.ご本人及びご家族の希望})
            r.Add(New String() {"ご本人及びご家族様へのお願い", d.ご本人及びご家族様へのお願い})
            r.AddRange({New String() {"サービス区分", 計画書?.サービス区分}, New String() {"サービス内容", 計画書?.サービス内容}, New String() {"派遣曜日・時間", 計画書?.派遣曜日時間}})
            r.Add(New String() {Nothing, "■週間予定"})
            For Each w In d.週間予定List
                If String.IsNullOrEmpty(w.サービス名称) Then Continue For
                Dim 曜日 = String.Concat({If(w.月, "月", ""), If(w.火, "火", ""), If(w.水, "水", ""), If(w.木, "木", ""), If(w.金, "金", ""), If(w.土, "土", ""), If(w.日, "日", ""), If(w.不特定, "不特定", "")})
                r.Add(New String() {w.サービス名称.Replace(vbCrLf, ""), String.Join("　", {曜日, w.提供時間, w.所要時間}.Where(Function(x) Not String.IsNullOrEmpty(x)))})
            Next
            If d.is特記事項欄出力 Then r.Add(New String() {"特記事項", d.特記事項})
            If Not String.IsNullOrEmpty(d.サービス提供案内欄文章) Then r.Add(New String() {Nothing, d.サービス提供案内欄文章})
            If Not String.IsNullOrEmpty(d.説明者) OrElse Not String.IsNullOrEmpty(d.説明日) Then r.Add(New String() {"説明者・説明日", String.Join("　", {d.説明者, d.説明日})})
            If d.is同意欄出力 Then r.Add(New String() {"同意", d.同意欄文章 & vbCrLf & d.同意日})
            If d.is交付欄出力 Then r.Add(New String() {"交付", d.交付欄文章 & vbCrLf & String.Join("　", {d.交付日, d.交付者})})
            If Not String.IsNullOrEmpty(d.印刷時事業所名称) Then r.Add(New String() {"事業所", String.Join(vbCrLf, {d.印刷時事業所名称, d.印刷時事業所住所, d.印刷時事業所電話FAX}.Where(Function(x) Not String.IsNullOrEmpty(x)))})
        End If
        r.AddRange(Get基本情報行(印刷データ_基本情報))
        Return r
    End Function

End Class
