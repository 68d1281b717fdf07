' The report list (申し送り等のレポート) in its plainest form (rpt簡易帳票), written from its caller cレポート_印刷.rpt印刷 (title, author, print date, office, footer title, the records, the search conditions, the sheet title and the date-column title): a header row, then per record its date, category, recorder, user and content.
Public Class rptレポート一覧
    Inherits rpt簡易帳票

    Private ReadOnly mタイトル As String
    Private ReadOnly m作成者 As String
    Private ReadOnly m印刷日 As Date
    Private ReadOnly m事業所名 As String
    Private ReadOnly mFooterタイトル As String
    Private ReadOnly mList As List(Of Iデータ_レポート)
    Private ReadOnly m検索条件 As cレポート_データ_検索条件.検索条件
    Private ReadOnly m帳票タイトル As String
    Private ReadOnly m記録日時タイトル As String

    Public Sub New(ByVal argタイトル As String, ByVal arg作成者 As String, ByVal arg印刷日 As Date, ByVal arg事業所名 As String, ByVal argFooterタイトル As String,
                   ByVal argList As List(Of Iデータ_レポート), ByVal arg検索条件 As cレポート_データ_検索条件.検索条件,
                   ByVal arg帳票タイトル As String, ByVal arg記録日時タイトル As String)
        MyBase.New()
        mタイトル = argタイトル
        m作成者 = arg作成者
        m印刷日 = arg印刷日
        m事業所名 = arg事業所名
        mFooterタイトル = argFooterタイトル
        mList = argList
        m検索条件 = arg検索条件
        m帳票タイトル = arg帳票タイトル
        m記録日時タイトル = arg記録日時タイトル
    End Sub

    Protected Overrides ReadOnly Property 帳票タイトル As String
        Get
            Return If(String.IsNullOrEmpty(m帳票タイトル), mタイトル, m帳票タイトル)
        End Get
    End Property

    Protected Overrides Function Get行() As List(Of String())
        Dim r As New List(Of String())
        r.Add(New String() {"事業所", m事業所名})
        r.Add(New String() {"作成者", m作成者})
        r.Add(New String() {"作成日", FCLib.fc.d日付関係.和暦YMD(m印刷日, True)})
        If mList Is Nothing Then Return r
        Dim 日時見出し As String = If(String.IsNullOrEmpty(m記録日時タイトル), "記録日時", m記録日時タイトル)
        For Each d As Iデータ_レポート In mList
            If d Is Nothing Then Continue For
            r.Add(New String() {Nothing, ""})
            r.Add(New String() {日時見出し, d.GetString記録日時})
            r.Add(New String() {"分類", d.GetString分類})
            r.Add(New String() {"報告者", d.GetString記録者})
            r.Add(New String() {"利用者", d.GetString利用者名})
            r.Add(New String() {"内容", d.GetString内容})
        Next
        r.Add(New String() {Nothing, mFooterタイトル})
        Return r
    End Function

End Class
