' Written from c印刷_利用者請求書.Exec利用者請求書印刷_印刷処理_ActiveReport (New(sources, option)) and c画面_利用者請求 (ReportSources, preview of the section report).
Option Strict Off
Option Explicit On
Imports GrapeCity.ActiveReports
Imports AR = GrapeCity.ActiveReports.SectionReportModel

Namespace Global.FcStandardReports

    ''' <summary>
    ''' The user invoice / receipt: one page group per report source (a title of one user). The
    ''' group header carries the addressee, the office and the total; the detail lists the care,
    ''' medical and out-of-insurance rows and the summary rows; the group footer the remarks.
    ''' </summary>
    Public Class rpt利用者請求書
        Inherits SectionReport

        ''' <summary>One printed row; the report reads its public properties as fields.</summary>
        Public Class c印刷行
            Public Property 帳票番号 As Integer
            Public Property Is見出し As Boolean
            Public Property 内容 As String = ""
            Public Property 数量 As String = ""
            Public Property 単価 As String = ""
            Public Property 金額1 As String = ""
            Public Property 金額2 As String = ""
            Public Property 税区分 As String = ""
        End Class

        Private ReadOnly mReportSources As List(Of c利用者請求書ReportSource)
        Private ReadOnly mPrintOption As c利用者請求書PrintOption

        Private WithEvents grpHeader As AR.GroupHeader
        Private WithEvents grpFooter As AR.GroupFooter
        Private WithEvents detail As AR.Detail

        Private txt文書名 As AR.TextBox
        Private txt郵便番号 As AR.TextBox
        Private txt住所 As AR.TextBox
        Private txt宛名 As AR.TextBox
        Private txt月分 As AR.TextBox
        Private txt請求日 As AR.TextBox
        Private txt自社 As AR.TextBox
        Private txt合計 As AR.TextBox
        Private txt引き落とし As AR.TextBox

        Private txt内容 As AR.TextBox
        Private txt数量 As AR.TextBox
        Private txt単価 As AR.TextBox
        Private txt金額1 As AR.TextBox
        Private txt金額2 As AR.TextBox
        Private txt税区分 As AR.TextBox

        Private txt備考 As AR.TextBox
        Private txt領収日 As AR.TextBox

        Public Sub New(ByVal iReportSources As List(Of c利用者請求書ReportSource), ByVal iPrintOption As c利用者請求書PrintOption)
            MyBase.New()
            mReportSources = If(iReportSources, New List(Of c利用者請求書ReportSource))
            mPrintOption = If(iPrintOption, New c利用者請求書PrintOption)
            InitializeComponent()
            Me.DataSource = Make印刷行リスト()
        End Sub

        Public ReadOnly Property ReportSources As List(Of c利用者請求書ReportSource)
            Get
                Return mReportSources
            End Get
        End Property

        Public ReadOnly Property PrintOption As c利用者請求書PrintOption
            Get
                Return mPrintOption
            End Get
        End Property

#Region "レイアウト"
        Private Shared Function NewText(ByVal name As String, ByVal l As Single, ByVal t As Single, ByVal w As Single, ByVal h As Single, Optional ByVal size As Single = 9.0F, Optional ByVal dataField As String = "", Optional ByVal align As GrapeCity.ActiveReports.Document.Section.TextAlignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Left) As AR.TextBox
            Dim r As New AR.TextBox
            r.Name = name
            r.Left = l : r.Top = t : r.Width = w : r.Height = h
            r.DataField = dataField
            r.Font = New System.Drawing.Font("ＭＳ ゴシック", size)
            r.Alignment = align
            Return r
        End Function

        Private Sub InitializeComponent()
            Const A4幅 As Single = 8.27F
            Const A4高さ As Single = 11.69F
            Dim dx As Single = mPrintOption.LeftTopMargin.X / 254.0F   '0.1mm → inch
            Dim dy As Single = mPrintOption.LeftTopMargin.Y / 254.0F
            Me.PageSettings.PaperWidth = A4幅
            Me.PageSettings.PaperHeight = A4高さ
            Me.PageSettings.Margins.Left = 0.5F + dx
            Me.PageSettings.Margins.Right = 0.4F
            Me.PageSettings.Margins.Top = 0.5F + dy
            Me.PageSettings.Margins.Bottom = 0.5F
            Me.PrintWidth = A4幅 - 0.9F
            Dim W As Single = Me.PrintWidth
            Dim R As GrapeCity.ActiveReports.Document.Section.TextAlignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Right
            Dim C As GrapeCity.ActiveReports.Document.Section.TextAlignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Center

            grpHeader = New AR.GroupHeader With {.Name = "grpHeader", .DataField = "帳票番号", .NewPage = AR.NewPage.Before, .Height = 3.2F}
            txt文書名 = NewText("txt文書名", 0, 0, W, 0.4F, 18.0F, "", C)
            txt郵便番号 = NewText("txt郵便番号", 0.2F, 0.6F, 3.5F, 0.2F, 10.0F)
            txt住所 = NewText("txt住所", 0.2F, 0.8F, 3.5F, 0.4F, 10.0F)
            txt宛名 = NewText("txt宛名", 0.2F, 1.25F, 3.5F, 0.3F, 13.0F)
            txt請求日 = NewText("txt請求日", W - 3.0F, 0.6F, 3.0F, 0.2F, 9.0F, "", R)
            txt自社 = NewText("txt自社", W - 3.0F, 0.85F, 3.0F, 1.0F, 9.0F)
            txt月分 = NewText("txt月分", 0, 2.0F, 3.5F, 0.25F, 11.0F)
            txt合計 = NewText("txt合計", 0, 2.35F, W, 0.35F, 14.0F)
            txt引き落とし = NewText("txt引き落とし", 0, 2.8F, W, 0.25F, 9.0F)
            grpHeader.Controls.Add(txt文書名)
            grpHeader.Controls.Add(txt郵便番号)
            grpHeader.Controls.Add(txt住所)
            grpHeader.Controls.Add(txt宛名)
            grpHeader.Controls.Add(txt請求日)
            grpHeader.Controls.Add(txt自社)
            grpHeader.Controls.Add(txt月分)
            grpHeader.Controls.Add(txt合計)
            grpHeader.Controls.Add(txt引き落とし)

            detail = New AR.Detail With {.Name = "detail", .Height = 0.22F}
            txt内容 = NewText("txt内容", 0, 0, W - 4.4F, 0.22F, 9.0F, "内容")
            txt数量 = NewText("txt数量", W - 4.4F, 0, 0.8F, 0.22F, 9.0F, "数量", R)
            txt単価 = NewText("txt単価", W - 3.6F, 0, 0.9F, 0.22F, 9.0F, "単価", R)
            txt金額1 = NewText("txt金額1", W - 2.7F, 0, 1.1F, 0.22F, 9.0F, "金額1", R)
            txt金額2 = NewText("txt金額2", W - 1.6F, 0, 1.1F, 0.22F, 9.0F, "金額2", R)
            txt税区分 = NewText("txt税区分", W - 0.5F, 0, 0.5F, 0.22F, 9.0F, "税区分", C)
            For Each tb As AR.TextBox In {txt内容, txt数量, txt単価, txt金額1, txt金額2, txt税区分}
                detail.Controls.Add(tb)
            Next

            grpFooter = New AR.GroupFooter With {.Name = "grpFooter", .Height = 0.8F}
            txt領収日 = NewText("txt領収日", 0, 0.1F, W, 0.22F, 10.0F)
            txt備考 = NewText("txt備考", 0, 0.35F, W, 0.4F, 9.0F)
            grpFooter.Controls.Add(txt領収日)
            grpFooter.Controls.Add(txt備考)

            Me.Sections.Add(grpHeader)
            Me.Sections.Add(detail)
            Me.Sections.Add(grpFooter)
        End Sub
#End Region

#Region "印刷行"
        Private Function Make印刷行リスト() As List(Of c印刷行)
            Dim r As New List(Of c印刷行)
            For i As Integer = 0 To mReportSources.Count - 1
                Dim s As c利用者請求書ReportSource = mReportSources(i)
                Dim n As Integer = r.Count
                If s.介護保険サービス明細リスト.Count > 0 Then
                    r.Add(New c印刷行 With {.帳票番号 = i, .Is見出し = True, .内容 = "介護保険サービス", .数量 = "数量", .単価 = "単価", .金額1 = "保険請求額", .金額2 = "利用者負担額"})
                    For Each m In s.介護保険サービス明細リスト
                        r.Add(New c印刷行 With {.帳票番号 = i, .内容 = m.サービス内容,
                              .数量 = m.数量テキスト & m.数量単位, .単価 = If("" <> m.単価テキスト, m.単価テキスト, m.請求単位数テキスト),
                              .金額1 = m.保険請求額テキスト, .金額2 = m.利用者負担額テキスト})
                    Next
                End If
                If s.医療保険サービス明細リスト.Count > 0 Then
                    r.Add(New c印刷行 With {.帳票番号 = i, .Is見出し = True, .内容 = "医療保険サービス", .数量 = "数量", .単価 = "単価", .金額1 = "費用総額", .金額2 = "利用者負担額"})
                    For Each m In s.医療保険サービス明細リスト
                        r.Add(New c印刷行 With {.帳票番号 = i, .内容 = m.サービス内容,
                              .数量 = m.数量テキスト & m.数量単位, .単価 = m.単価テキスト,
                              .金額1 = If("" <> m.費用総額テキスト, m.費用総額テキスト, m.保険請求額テキスト), .金額2 = m.利用者負担額テキスト})
                    Next
                End If
                If s.保険外明細リスト.Count > 0 Then
                    r.Add(New c印刷行 With {.帳票番号 = i, .Is見出し = True, .内容 = "保険外サービス・その他の費用", .数量 = "数量", .単価 = "単価", .金額1 = "課金時間", .金額2 = "利用者負担額", .税区分 = If(0 <> s.Is印刷_税区分, "税区分", "")})
                    For Each m In s.保険外明細リスト
                        r.Add(New c印刷行 With {.帳票番号 = i, .内容 = m.サービス内容,
                              .数量 = m.数量テキスト & m.数量単位, .単価 = m.単価テキスト,
                              .金額1 = m.課金時間, .金額2 = m.利用者負担額テキスト, .税区分 = If(0 <> s.Is印刷_税区分, m.税区分, "")})
                    Next
                End If
                If s.集計リスト.Count > 0 Then
                    r.Add(New c印刷行 With {.帳票番号 = i, .Is見出し = True, .内容 = "集計", .単価 = "本体金額", .金額1 = "消費税額", .金額2 = "小計"})
                    For Each m In s.集計リスト
                        r.Add(New c印刷行 With {.帳票番号 = i, .内容 = m.集計内容, .単価 = m.本体金額テキスト, .金額1 = m.消費税額テキスト, .金額2 = m.小計額テキスト})
                    Next
                End If
                ' A source without rows still gets its page.
                If n = r.Count Then r.Add(New c印刷行 With {.帳票番号 = i})
            Next
            Return r
        End Function

        Private ReadOnly Property p現在のReportSource As c利用者請求書ReportSource
            Get
                Dim i As Integer = 0
                If Me.Fields.Contains("帳票番号") Then i = CInt(Me.Fields("帳票番号").Value)
                If i < 0 OrElse mReportSources.Count <= i Then Return New c利用者請求書ReportSource
                Return mReportSources(i)
            End Get
        End Property
#End Region

#Region "Format"
        Private Sub grpHeader_Format(sender As Object, e As EventArgs) Handles grpHeader.Format
            Dim s As c利用者請求書ReportSource = p現在のReportSource
            Dim is領収書 As Boolean = s.Is領収書
            ' The heading names what is billed, then the document, as the cell print heads it ("{0}　{1}").
            txt文書名.Text = If("" <> s.文書対象, s.文書対象 & "　", "") & s.文書名
            txt郵便番号.Text = If("" <> s.送付先_郵便番号, "〒" & s.送付先_郵便番号, "")
            txt住所.Text = s.送付先_住所
            txt宛名.Text = If("" <> s.送付先_宛名, s.送付先_宛名, s.利用者氏名) & " 様"
            If mPrintOption.Is封筒の窓付き印刷 AndAlso Not mPrintOption.Is封筒の窓付き印刷_窓内に利用者名を印字 Then
                txt宛名.Text = ""
            End If
            txt請求日.Text = If(is領収書, "", mPrintOption.請求日テキスト)
            txt自社.Text = s.自社_事業所名 & vbCrLf &
                           If("" <> s.自社_郵便番号, "〒" & s.自社_郵便番号 & " ", "") & s.自社_所在地 & vbCrLf &
                           If("" <> s.自社_電話番号, "TEL " & s.自社_電話番号, "") &
                           If("" <> s.自社_登録番号, vbCrLf & "登録番号 " & s.自社_登録番号, "")
            txt月分.Text = s.月分テキスト & "  " & s.利用者氏名 & " 様" & If("" <> s.被保険者番号, "（被保険者番号 " & s.被保険者番号 & "）", "")
            txt合計.Text = If(is領収書, "領収金額 ", "ご請求金額 ") & s.合計請求額.ToString("\\#,##0") & "-" & s.合計社会福祉法人軽減額_括弧書き
            txt引き落とし.Text = ""
            If Not is領収書 AndAlso s.Is口座振替 AndAlso mPrintOption.Is印刷_引き落とし日 Then
                txt引き落とし.Text = mPrintOption.引き落とし日文言_前 & mPrintOption.引き落とし日テキスト & mPrintOption.引き落とし日文言_後
            End If
        End Sub

        Private Sub detail_Format(sender As Object, e As EventArgs) Handles detail.Format
            Dim is見出し As Boolean = False
            If Me.Fields.Contains("Is見出し") Then is見出し = CBool(Me.Fields("Is見出し").Value)
            Dim st As System.Drawing.FontStyle = If(is見出し, System.Drawing.FontStyle.Bold, System.Drawing.FontStyle.Regular)
            For Each c As AR.TextBox In {txt内容, txt数量, txt単価, txt金額1, txt金額2, txt税区分}
                c.Font = New System.Drawing.Font(c.Font.FontFamily, c.Font.Size, st)
            Next
        End Sub

        Private Sub grpFooter_Format(sender As Object, e As EventArgs) Handles grpFooter.Format
            Dim s As c利用者請求書ReportSource = p現在のReportSource
            If s.Is領収書 Then
                txt領収日.Text = "領収日 " & mPrintOption.領収日テキスト
                txt備考.Text = s.領収書備考
            Else
                txt領収日.Text = ""
                txt備考.Text = s.請求書備考
            End If
            If mPrintOption.Is印刷_医療費控除_金額 AndAlso s.Is医療費控除対象_サービス種類を含む Then
                Dim i控除額 As Integer = If(0 <= mPrintOption.入力_医療費控除額, mPrintOption.入力_医療費控除額, s.合計医療費控除対象額)
                txt備考.Text = "医療費控除対象額 " & i控除額.ToString("\\#,##0") & If("" <> txt備考.Text, vbCrLf & txt備考.Text, "")
            End If
        End Sub
#End Region

    End Class

End Namespace
