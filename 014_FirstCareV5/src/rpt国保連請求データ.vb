' Written for c画面_国保連or包括's two print buttons (請求データ印刷_一覧 / _様式), from the claim data the calculation leaves (cデータ_請求_国保連 and its forms); plain layout in the style of rpt利用者請求書.
Option Strict Off
Option Explicit On
Imports GrapeCity.ActiveReports
Imports AR = GrapeCity.ActiveReports.SectionReportModel

''' <summary>
''' The calculated 国保連 claim on paper: as a list (one line per form: office, user, kind, units,
''' claim, user share) or by form (each form's lines: service code, units, count). One page group
''' per office.
''' </summary>
Public Class rpt国保連請求データ
    Inherits SectionReport

    ''' <summary>One printed line; the report reads its public properties as fields.</summary>
    Public Class c印刷行
        Public Property 事業所番号 As String = ""
        Public Property Is見出し As Boolean
        Public Property 列1 As String = ""
        Public Property 列2 As String = ""
        Public Property 列3 As String = ""
        Public Property 列4 As String = ""
        Public Property 列5 As String = ""
        Public Property 列6 As String = ""
    End Class

    Private WithEvents grpHeader As AR.GroupHeader
    Private WithEvents detail As AR.Detail
    Private txt見出し As AR.TextBox
    Private ReadOnly mタイトル As String
    Private ReadOnly m列 As New List(Of AR.TextBox)

    Public Sub New(ByVal i国保連データ_リスト As List(Of cデータ_請求_国保連), ByVal is様式 As Boolean)
        MyBase.New()
        mタイトル = IIf(is様式, "請求データ（様式別）", "請求データ一覧")
        InitializeComponent()
        Me.DataSource = If(is様式, Make様式(i国保連データ_リスト), Make一覧(i国保連データ_リスト))
    End Sub

    Private Shared Function 円(ByVal n As Integer) As String
        Return Format(n, "#,##0")
    End Function

    Private Shared Function Make一覧(ByVal l As List(Of cデータ_請求_国保連)) As List(Of c印刷行)
        Dim r As New List(Of c印刷行)
        For Each k As cデータ_請求_国保連 In l.OrderBy(Function(x) x.事業所番号).ThenBy(Function(x) x.請求対象年月)
            Dim s月 As String = FCLib.fc.d日付関係.和暦YM(k.請求対象年月, False)
            r.Add(New c印刷行 With {.事業所番号 = k.事業所番号, .Is見出し = True, .列1 = "被保険者番号", .列2 = "様式", .列3 = "単位数", .列4 = "保険請求額", .列5 = "利用者負担額", .列6 = s月})
            For Each f As cデータ_様式第二 In k.様式第二_リスト
                r.Add(New c印刷行 With {.事業所番号 = k.事業所番号, .列1 = f.被保険者番号 & " " & mCashManager.Get利用者情報(f.FK_利用者).simei, .列2 = f.区分.ToString,
                      .列3 = 円(f.集計_リスト.Sum(Function(s) s.保険_単位数合計)), .列4 = 円(f.集計_リスト.Sum(Function(s) s.保険_請求額)), .列5 = 円(f.集計_リスト.Sum(Function(s) s.保険_利用者負担額))})
            Next
            For Each f As cデータ_様式第七 In k.様式第七_リスト
                r.Add(New c印刷行 With {.事業所番号 = k.事業所番号, .列1 = f.被保険者番号 & " " & f.被保険者_氏名, .列2 = "様式第七(" & f.サービス種類 & ")",
                      .列3 = 円(f.サービス単位数合計), .列4 = 円(f.請求金額)})
            Next
            For Each f As cデータ_様式第十一 In k.様式第十一_リスト
                r.Add(New c印刷行 With {.事業所番号 = k.事業所番号, .列1 = f.被保険者番号 & " " & mCashManager.Get利用者情報(f.FK_利用者).simei, .列2 = "給付管理票",
                      .列3 = 円(f.給付計画合計単位数)})
            Next
        Next
        Return r
    End Function

    Private Shared Function Make様式(ByVal l As List(Of cデータ_請求_国保連)) As List(Of c印刷行)
        Dim r As New List(Of c印刷行)
        For Each k As cデータ_請求_国保連 In l.OrderBy(Function(x) x.事業所番号).ThenBy(Function(x) x.請求対象年月)
            For Each f As cデータ_様式第二 In k.様式第二_リスト
                r.Add(New c印刷行 With {.事業所番号 = k.事業所番号, .Is見出し = True, .列1 = f.区分.ToString & "  " & f.被保険者番号 & " " & mCashManager.Get利用者情報(f.FK_利用者).simei,
                      .列2 = "単位", .列3 = "回数", .列4 = "単位数", .列5 = "", .列6 = FCLib.fc.d日付関係.和暦YM(k.請求対象年月, False)})
                For Each m As cデータ_様式第二.c明細 In f.明細_リスト
                    r.Add(New c印刷行 With {.事業所番号 = k.事業所番号, .列1 = m.サービス種類コード & m.サービス項目コード & " " & m.摘要, .列2 = 円(m.単位数), .列3 = CStr(m.日数または回数), .列4 = 円(m.サービス単位数)})
                Next
                For Each s As cデータ_様式第二.c集計 In f.集計_リスト
                    r.Add(New c印刷行 With {.事業所番号 = k.事業所番号, .列1 = "【" & s.サービス種類コード & " 集計】", .列4 = 円(s.保険_単位数合計), .列5 = "請求 " & 円(s.保険_請求額), .列6 = "負担 " & 円(s.保険_利用者負担額)})
                Next
            Next
            For Each f As cデータ_様式第七 In k.様式第七_リスト
                r.Add(New c印刷行 With {.事業所番号 = k.事業所番号, .Is見出し = True, .列1 = "様式第七  " & f.被保険者番号 & " " & f.被保険者_氏名, .列2 = "単位", .列3 = "回数", .列4 = "単位数"})
                For Each m As cデータ_様式第七.c明細 In f.明細_リスト
                    r.Add(New c印刷行 With {.事業所番号 = k.事業所番号, .列1 = f.サービス種類 & m.サービスコード, .列2 = 円(m.単位数), .列3 = CStr(m.回数), .列4 = 円(m.サービス単位数)})
                Next
                r.Add(New c印刷行 With {.事業所番号 = k.事業所番号, .列1 = "【合計】", .列4 = 円(f.サービス単位数合計), .列5 = "請求 " & 円(f.請求金額)})
            Next
        Next
        Return r
    End Function

    Private Shared Function NewText(ByVal l As Single, ByVal w As Single, ByVal field As String, Optional ByVal isRight As Boolean = False) As AR.TextBox
        Dim t As New AR.TextBox
        t.Left = l : t.Top = 0 : t.Width = w : t.Height = 0.2F
        t.DataField = field
        t.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0F)
        If isRight Then t.Alignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Right
        Return t
    End Function

    Private Sub InitializeComponent()
        Me.PageSettings.PaperWidth = 11.69F
        Me.PageSettings.PaperHeight = 8.27F
        Me.PageSettings.Margins.Left = 0.5F
        Me.PageSettings.Margins.Right = 0.5F
        Me.PageSettings.Margins.Top = 0.5F
        Me.PageSettings.Margins.Bottom = 0.5F
        Me.PrintWidth = 10.69F

        grpHeader = New AR.GroupHeader With {.Name = "grpHeader", .DataField = "事業所番号", .NewPage = AR.NewPage.Before, .Height = 0.5F, .RepeatStyle = AR.RepeatStyle.OnPage}
        txt見出し = New AR.TextBox With {.Left = 0, .Top = 0, .Width = Me.PrintWidth, .Height = 0.35F}
        txt見出し.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0F)
        grpHeader.Controls.Add(txt見出し)

        detail = New AR.Detail With {.Name = "detail", .Height = 0.22F}
        m列.Add(NewText(0, 4.2F, "列1"))
        m列.Add(NewText(4.3F, 1.2F, "列2", True))
        m列.Add(NewText(5.6F, 1.2F, "列3", True))
        m列.Add(NewText(6.9F, 1.2F, "列4", True))
        m列.Add(NewText(8.2F, 1.2F, "列5", True))
        m列.Add(NewText(9.45F, 1.2F, "列6", True))
        For Each t As AR.TextBox In m列
            detail.Controls.Add(t)
        Next

        Me.Sections.Add(grpHeader)
        Me.Sections.Add(detail)
    End Sub

    Private Sub grpHeader_Format(sender As Object, e As EventArgs) Handles grpHeader.Format
        Dim s事業所 As String = ""
        If Me.Fields.Contains("事業所番号") Then s事業所 = CStr(Me.Fields("事業所番号").Value)
        txt見出し.Text = mタイトル & "   事業所 " & s事業所 & " " & mCashManager.GetFirst事業所名(s事業所)
    End Sub

    Private Sub detail_Format(sender As Object, e As EventArgs) Handles detail.Format
        Dim is見出し As Boolean = False
        If Me.Fields.Contains("Is見出し") Then is見出し = CBool(Me.Fields("Is見出し").Value)
        Dim st As System.Drawing.FontStyle = IIf(is見出し, System.Drawing.FontStyle.Bold, System.Drawing.FontStyle.Regular)
        For Each t As AR.TextBox In m列
            t.Font = New System.Drawing.Font(t.Font.FontFamily, t.Font.Size, st)
        Next
    End Sub

End Class
