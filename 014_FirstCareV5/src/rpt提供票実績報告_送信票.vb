' Prints a fax cover sheet for service-provision and actual-performance reports, with an optional
' per-user detail list drawn from DataSourceAsList. ReportStart records which controls sit in the
' sender box and how much space lies below the support office phone. The whole-report header's
' Format fills both address blocks from the first record and hides the sender controls; its
' BeforePrint shows them again, resizes the box and fills the page and user totals. FetchData
' advances a record index that starts at -1, and CurrentRecord uses that index to give
' Detail_Format its element of the list. DataSourceAsList and 明細出力 must be set before the report
' runs.
Imports FCLib.fc
Imports BelriTix
Imports GrapeCity.ActiveReports.Controls
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class rpt提供票実績報告_送信票
	Inherits GrapeCity.ActiveReports.SectionReport


    Public Property DataSourceAsList As IList(Of c請求_利用者情報)
        Get
            Return Me.DataSource
        End Get
        Set(ByVal value As IList(Of c請求_利用者情報))
            Me.DataSource = value
        End Set
    End Property
    Public Property 実績報告ページ数() As Integer
    Public Property 送信元事業所情報() As cCashJigyosyo
    Public Property 送信元事業所名() As String
    Public Property 送信元Is施設() As Boolean
    Public Property 送信者名() As String
    Public Property コメント() As String
    Public Property 明細出力() As Boolean

    Private m送信元Controls() As ARControl
    Private m送信元電話下余白 As Single
    ''' <summary>
    ''' Loaded once, when the report object is created, so every page reuses the same image.
    ''' </summary>
    Private mロゴ画像 As System.Drawing.Image = dlg日常業務_FAX連絡票_ロゴ設定.Get連絡票ロゴ(Nothing)

    Private ReadOnly Property CurrentRecord As c請求_利用者情報
        Get
            Dim datas = Me.DataSourceAsList
            ' The index comes from a hidden text box, not from the "$RecordIndex" field directly.
            Dim index = CInt(Me.recordIndexHiddenTextBox.Value)
            Return datas(index)
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub rpt提供票実績報告_送信票_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        c印刷関連.CorrectPaperSize(Me)
        c印刷関連.CorrectPrintWidth(Me)

        ' The box shape itself plus every visible header control whose Top lies within the box's
        ' vertical span (edges included) and whose Left is at or right of lbl送信元.
        Dim l As New List(Of ARControl)
        l.Add(Me.shp宛て先_送信元)

        For Each c As ARControl In Me.GroupHeaderWhole.Controls
            If c.Top < Me.shp宛て先_送信元.Top Then
                Continue For
            End If
            If c.Top > Me.shp宛て先_送信元.Top + Me.shp宛て先_送信元.Height Then
                Continue For
            End If

            If c.Left < Me.lbl送信元.Left Then
                Continue For
            End If
            If Not c.Visible Then
                Continue For
            End If
            l.Add(c)
        Next

        Me.m送信元Controls = l.ToArray

        ' The gap between the bottom of the phone box and the bottom of the sender box. For
        ' example, a box with top 1 and height 2, and a phone box with top 2.5 and height 0.2,
        ' give 3 - 2.7 = 0.3.
        Me.m送信元電話下余白 = Me.shp宛て先_送信元.Top + Me.shp宛て先_送信元.Height - (Me.txt支援事業所TEL.Top + Me.txt支援事業所TEL.Height)

        ' Without details, only the whole-report header prints.
        If Not Me.明細出力 Then
            Me.GroupHeader.Visible = False
            Me.Detail.Visible = False
            Me.GroupFooter.Visible = False
        End If
    End Sub

    Private Sub rpt提供票実績報告_送信票_DataInitialize(sender As Object, e As EventArgs) Handles MyBase.DataInitialize
        Me.Fields.Add("$RecordIndex")
        Me.Fields("$RecordIndex").Value = -1
    End Sub

    Private Sub GroupHeaderWholeHeader_Format(sender As Object, e As EventArgs) Handles GroupHeaderWhole.Format
        If mロゴ画像 IsNot Nothing Then
            Me.picロゴ.Image = mロゴ画像
        End If

        '表示対象者の請求データから事業所情報を得る。
        Dim 送信元事業所 As cCashJigyosyo
        Dim 請求者 As cCashRiyosya
        Dim datas = Me.DataSourceAsList
        ' Office data comes from the first record only, so the list must hold at least one record.
        Dim data = datas(0)

        請求者 = mCashManager.Get利用者情報(data.FK_利用者)
        Dim 保険証 = 請求者.GetHokensyoInf(c印刷_利用提供票_別表.一括印刷_対象年月_YMD, False, "")

        Dim JigyosyoShu As String = Nothing
        ' Prevention is tested before IsJigyoTaisyo, so a certificate that passes both checks gets
        ' "46".
        If 保険証.IsYobo Then
            JigyosyoShu = "46"
        ElseIf 保険証.IsJigyoTaisyo Then
            JigyosyoShu = "AF"
        Else
            JigyosyoShu = "43"
        End If

        Dim vJigNo = 保険証.SiteiJigyosyoNo43_Jno
        Dim vJigKey As String = Nothing
        Dim vJigCode As String = Nothing
        Dim vUseJigyoTaisyo = False
        Dim vJigName As String = ""
        Dim vJigRyaku As String = ""

        ' vJigKey is filled through a ByRef argument, and the next line uses it to load the office
        ' whose address fills the support-office fields.
        mCashManager.Get_サービス事業所情報_JigyosyoNo(JigyosyoShu, vJigNo, vJigKey, vJigCode, vUseJigyoTaisyo, vJigName, vJigRyaku, True)

        送信元事業所 = mCashManager.Get_サービス事業所情報_PK_Key(vJigKey)

        Me.txt支援事業所名.Text = String.Format("{0} 御中", data.保険証情報.月末の居宅サービス計画_事業所名)
        Me.txt支援事業所住所.Text = String.Format("〒{0}　{1}{2}{3}{4}", 送信元事業所.住所_郵便番号, 送信元事業所.住所_都道府県, 送信元事業所.住所_市区町村, 送信元事業所.住所_その他, 送信元事業所.住所_その他2)
        Me.txt支援事業所TEL.Text = 送信元事業所.TEL
        Me.txt支援事業所FAX.Text = 送信元事業所.FAX
        Me.txt送信元事業所名.Text = BelriTix.c印刷関連.InsertCrLf(Me.送信元事業所名, 56)
        ' The facility address takes priority. If it is not a facility and 送信元事業所情報 is Nothing,
        ' the sender address fields keep their designed text.
        If Me.送信元Is施設 Then
            Dim 自社情報 = mCashManager.Get自社情報()
            Me.txt送信元住所.Text = String.Format("〒{0}　{1}{2}{3}{4}", 自社情報.施設住所_郵便番号, 自社情報.施設住所_都道府県, 自社情報.施設住所_市区町村, 自社情報.施設住所_その他, 自社情報.施設住所_その他2)
            Me.txt送信元TEL.Text = 自社情報.施設_TEL
            Me.txt送信元FAX.Text = 自社情報.施設_FAX
            自社情報 = Nothing
        Else
            If Me.送信元事業所情報 IsNot Nothing Then
                With 送信元事業所情報
                    Me.txt送信元住所.Text = String.Format("〒{0}　{1}{2}{3}{4}", .住所_郵便番号, .住所_都道府県, .住所_市区町村, .住所_その他, .住所_その他2)
                    Me.txt送信元TEL.Text = .TEL
                    Me.txt送信元FAX.Text = .FAX
                End With
            End If
        End If
        Me.txt送付担当.Text = Me.送信者名
        Me.txtコメント.Text = BelriTix.c印刷関連.InsertCrLf(Me.コメント, 90)
        Dim wc As ARControl
        ' The sender controls stay hidden while the section is formatted and are shown again in
        ' BeforePrint.
        For Each wc In Me.m送信元Controls
            wc.Visible = False
        Next
    End Sub

    Private Sub GroupHeaderWhole_BeforePrint(sender As Object, e As EventArgs) Handles GroupHeaderWhole.BeforePrint
        Dim wc As ARControl
        For Each wc In Me.m送信元Controls
            wc.Visible = True
        Next
        ' Keeps the box bottom the same 0.3 (from the example above) below the phone box, even if
        ' the phone box has changed height.
        Me.shp宛て先_送信元.Height = Me.txt支援事業所TEL.Top + Me.txt支援事業所TEL.Height + Me.m送信元電話下余白 - Me.shp宛て先_送信元.Top

        ' Example: 12 report pages plus a page count of 1 prints "１３枚".
        Dim 総枚数 = Me.実績報告ページ数 + CInt(Me.txtPageCount.Value)
        Me.txt合計枚数.Text = String.Format("{0}枚", StrConv(総枚数.ToString, Microsoft.VisualBasic.VbStrConv.Wide, 0))                 '★４０枚
        Me.txt合計利用者数.Text = String.Format("（{0}名分）", StrConv(Me.DataSourceAsList.Count.ToString, Microsoft.VisualBasic.VbStrConv.Wide, 0))
    End Sub

    Private Sub rpt_提供票_実績報告_カガミ_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        ' Runs before each record, so the first record gets index 0, the second gets 1, and so on.
        Me.Fields("$RecordIndex").Value = CInt(Me.Fields("$RecordIndex").Value) + 1
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim data = Me.CurrentRecord
        Dim 請求者 = mCashManager.Get利用者情報(data.FK_利用者)

        Me.txt該当月.Text = FCLib.fc.d日付関係.__和暦HYYdotMMdotDD_内部用(data.請求年月_月初).Substring(0, 6)

        ' The name may come back empty. "様" is only added when it is not, so an empty name never
        ' prints "様" on its own.
        Dim Ko = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止, data.氏名, 0)
        If Not String.IsNullOrEmpty(Ko) Then
            Ko = String.Format("{0} 様", Ko)
        End If

        Me.txt氏名.Text = Ko

        Dim K = Getケアマネージャー名(Me.CurrentRecord)
        If Not String.IsNullOrEmpty(K) Then
            K = String.Format("{0} 様", K)
        End If
        Me.txt担当CM.Text = K
        Me.txt単位数_計画.Value = data.実績報告送信票印刷用_計画単位数
        ' Example: 300 plan units against 250 actual units prints "＞".
        If data.実績報告送信票印刷用_計画単位数 > data.実績報告送信票印刷用_実績単位数 Then
            Me.txt単位数_差.Text = "＞"
        ElseIf data.実績報告送信票印刷用_計画単位数 < data.実績報告送信票印刷用_実績単位数 Then
            Me.txt単位数_差.Text = "＜"
        Else
            Me.txt単位数_差.Text = "＝"
        End If
        Me.txt単位数_実績.Value = data.実績報告送信票印刷用_実績単位数

        ' True when the user is excluded from billing or when the monthly actual state is "暫定".
        ' The value selects the application-category wording on the next line.
        Dim vKakutei = 請求者.Is請求対象外 OrElse data.DB月単位情報_実績.XX_状態 = "暫定"

        Me.txt申請区分.Text = data.保険証情報.Get申請区分名称With請求対象外(vKakutei)
        data = Nothing
    End Sub

    Private Sub rpt_提供票_実績報告_カガミ_ReportEnd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        BelriTix.レポート_base.Draw体験版Text(Me)
    End Sub

    ''' <summary>
    ''' Returns the first available name in this order: the global print setting, then the record's
    ''' report contact, then the record's care manager name. VB treats Nothing as equal to "" here,
    ''' so a Nothing value also falls through to the next source.
    ''' </summary>
    Private Shared Function Getケアマネージャー名(ByVal i請求データ As c請求_利用者情報) As String
        If FCLib.PropRes.DlgPrintケアマネ_氏名 <> "" Then
            Return FCLib.PropRes.DlgPrintケアマネ_氏名
        Else
            If i請求データ.提供票実績報告用_担当者名 <> "" Then
                Return i請求データ.提供票実績報告用_担当者名
            Else
                Return i請求データ.ケアマネージャ_氏名
            End If
        End If
    End Function
End Class
