' Prints a transmittal cover sheet addressed to one providing office, optionally followed by one
' detail row per billing record in DataSourceAsList. ReportStart collects the sender-block
' controls and measures the gap below the phone box. The whole-report header's Format fills the
' addresses and hides that block, then its BeforePrint shows it again and refits the frame.
' DataInitialize seeds $RecordIndex at -1 and each FetchData adds one, so Detail_Format reads
' records in list order through CurrentRecord.
Imports GrapeCity.ActiveReports.SectionReportModel
Imports FCLib

Public Class rpt提供票別表_送信票
    Public Property DataSourceAsList As IList(Of c請求_利用者情報)
        Get
            Return DataSource
        End Get
        Set(ByVal value As IList(Of c請求_利用者情報))
            DataSource = value
        End Set
    End Property

    Public Property 本表ページ数 As Integer
    Public Property 別表ページ数 As Integer
    Public Property 送信元事業所情報 As cCashJigyosyo
    Public Property 送信元Is施設 As Boolean

    Public Property 送信元事業所名 As String
    Public Property 送信者名 As String
    Public Property 提供事業所PK As String
    Public Property 提供事業所名 As String

    Public Property コメント As String

    Public Property 明細出力 As Boolean

    ''' <summary>
    ''' Indexes the list with the value in the hidden record-index text box, so that box must hold 0
    ''' for the first record, 1 for the second, and so on.
    ''' </summary>
    Private ReadOnly Property CurrentRecord As c請求_利用者情報
        Get
            Return DataSourceAsList(CInt(recordIndexHiddenTextBox.Value))
        End Get
    End Property

    Public Sub New()
        ' この呼び出しは、デザイナで必要です。
        Me.InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub

    Private Sub rpt提供票別表_送信票_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        BelriTix.c印刷関連.CorrectPaperSize(Me)
        BelriTix.c印刷関連.CorrectPrintWidth(Me)

        '送信元の図形の位置から、送信元コントロールのリストを作成
        Dim ss As New List(Of ARControl)
        ss.Add(shp宛て先_送信元)
        For Each itm As ARControl In GroupHeaderWhole.Controls
            If itm.Top < shp宛て先_送信元.Top Then
                Continue For
            ElseIf itm.Top > shp宛て先_送信元.Top + shp宛て先_送信元.Height Then
                Continue For
            End If
            If itm.Left < lbl送信元.Left Then Continue For 'タイトル「送信元」は除外
            If Not itm.Visible Then
                Continue For
            End If
            ss.Add(itm)
        Next
        m送信元Controls = ss.ToArray

        ' Gap between the bottom of the txt提供事業所TEL box and the frame bottom; frame top 1.0 and
        ' height 2.0 with the box at top 2.5 and height 0.2 give 3.0 - 2.7 = 0.3.
        m送信元電話下余白 = shp宛て先_送信元.Top + shp宛て先_送信元.Height - _
            (txt提供事業所TEL.Top + txt提供事業所TEL.Height)

        ' Without details only the whole-report header prints.
        If Me.明細出力 = False Then
            GroupHeader.Visible = False
            Detail.Visible = False
            GroupFooter.Visible = False

        End If
    End Sub

    Private Sub rpt提供票別表_送信票_DataInitialize(sender As Object, e As EventArgs) Handles Me.DataInitialize
        ' Starts at -1 so the first FetchData increment yields index 0.
        Me.Fields.Add("$RecordIndex")
        Me.Fields("$RecordIndex").Value = -1
    End Sub
    Dim m送信元Controls As ARControl()
    Dim m送信元電話下余白 As Single		' 送信元住所枠の電話下の余白

    Private Sub GroupHeaderWholeHeader_Format(sender As Object, e As EventArgs) Handles GroupHeaderWhole.Format
        If mロゴ画像 IsNot Nothing Then
            Me.picロゴ.Image = mロゴ画像
        End If

        Dim i請求 = DataSourceAsList(0)

        '提供事業所情報
        Dim i提供 = mCashManager.Get_サービス事業所情報_PK_Key(Me.提供事業所PK)
        Me.txt提供事業所名.Text = String.Format("{0} 御中", Me.提供事業所名)
        Me.txt提供事業所住所.Text = String.Format("〒{0}　{1}{2}{3}{4}",
            i提供.住所_郵便番号, i提供.住所_都道府県, i提供.住所_市区町村,
            i提供.住所_その他, i提供.住所_その他2)
        Me.txt提供事業所TEL.Text = i提供.TEL
        Me.txt提供事業所FAX.Text = i提供.FAX

        '送信元情報
        Me.txt送信元事業所名.Text = BelriTix.c印刷関連.InsertCrLf(送信元事業所名, 56)
        ' A facility sender uses the company's facility address; otherwise the supplied office is
        ' used, and when that is Nothing the sender address, phone and fax boxes keep their
        ' designer text.
        If Me.送信元Is施設 Then
            Dim k As cデータ_登録_自社情報 = mCashManager.Get自社情報()
            Me.txt送信元住所.Text = String.Format("〒{0}　{1}{2}{3}{4}",
                k.施設住所_郵便番号, k.施設住所_都道府県, k.施設住所_市区町村, k.施設住所_その他, k.施設住所_その他2)
            Me.txt送信元TEL.Text = k.施設_TEL
            Me.txt送信元FAX.Text = k.施設_FAX

        Else
            If Me.送信元事業所情報 IsNot Nothing Then
                Dim j As cCashJigyosyo = Me.送信元事業所情報
                Me.txt送信元住所.Text = String.Format("〒{0}　{1}{2}{3}{4}",
                    j.住所_郵便番号, j.住所_都道府県, j.住所_市区町村, j.住所_その他, j.住所_その他2)
                Me.txt送信元TEL.Text = j.TEL
                Me.txt送信元FAX.Text = j.FAX
            End If
        End If

        '送り主、コメント
        Me.txt送付担当.Text = Me.送信者名
        Me.txtコメント.Text = BelriTix.c印刷関連.InsertCrLf(コメント, 90)

        '初めは送信元のコントロールは隠しておく
        For Each ctl As ARControl In m送信元Controls
            ctl.Visible = False
        Next

    End Sub

    Private Sub GroupHeaderWhole_BeforePrint(sender As Object, e As EventArgs) Handles GroupHeaderWhole.BeforePrint

        '送信元のコントロールを表示
        For Each ctl As ARControl In m送信元Controls
            ctl.Visible = True
        Next

        '送信元の図形の再設定
        shp宛て先_送信元.Height = txt提供事業所TEL.Top + txt提供事業所TEL.Height + _
            m送信元電話下余白 - shp宛て先_送信元.Top

        'ページ数
        Dim 合計枚数 As Integer = CInt(Me.txtPageCount.Value) + _
                                        本表ページ数 + 別表ページ数
        txt合計枚数.Text = String.Format("{0}枚", StrConv(合計枚数.ToString, VbStrConv.Wide))

        '利用者数
        Dim 全利用者数 As Integer = Me.DataSourceAsList.Count
        txt合計利用者数.Text = String.Format("（{0}名分）", StrConv(全利用者数.ToString, VbStrConv.Wide))

    End Sub


    Private Sub rpt提供票別表_カガミ_FetchData(sender As Object,
                            eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Runs once per fetched record.
        Me.Fields("$RecordIndex").Value = CInt(Me.Fields("$RecordIndex").Value) + 1
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim i請求データ As c請求_利用者情報 = Me.CurrentRecord
        Dim i利用者情報 As cCashRiyosya = mCashManager.Get利用者情報(i請求データ.FK_利用者)

        Me.txt該当月.Text = fc.d日付関係.__和暦HYYdotMMdotDD_内部用(i請求データ.請求年月_月初).Substring(0, 6)

        Dim s氏名 As String = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止, i請求データ.氏名, 0)
        ' An empty result gets no 様 suffix.
        If Not String.IsNullOrEmpty(s氏名) Then
            s氏名 = String.Format("{0} 様", s氏名)
        End If
        Me.txt氏名.Text = s氏名

        Dim s担当CM As String = Getケアマネージャー名(Me.CurrentRecord)
        Me.txt担当CM.Text = s担当CM

        ' Units are looked up for each record by the providing office's number.
        Dim i対象事業所番号 As String = mCashManager.Get_サービス事業所情報_PK_Key(Me.提供事業所PK).事業所番号

        Try
            Me.txt単位数_予定分.Value = i請求データ.提供票別表送信票印刷用単位数By事業所番号(i対象事業所番号).予定単位数
            Me.txt単位数_国保請求.Value = i請求データ.提供票別表送信票印刷用単位数By事業所番号(i対象事業所番号).国保請求単位数
            Me.txt単位数_超過分.Value = i請求データ.提供票別表送信票印刷用単位数By事業所番号(i対象事業所番号).超過単位数
        Catch ex As Exception
            ' Any failure reading the unit figures raises a debug assertion and is rethrown,
            ' ending the run.
            Debug.Fail(ex.Message)
            Throw
        End Try
        Me.txt申請区分.Text = i請求データ.保険証情報.Get申請区分名称With請求対象外(False)
    End Sub

    Private Sub rpt_提供票_実績報告_カガミ_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        BelriTix.レポート_base.Draw体験版Text(Me)
    End Sub

    ''' <summary>
    ''' Returns the first non-empty name: the print dialog override, then the record's
    ''' report-specific staff name, then its care manager name; Nothing equals "" in VB, so it is
    ''' skipped too.
    ''' </summary>
    Private Shared Function Getケアマネージャー名(i請求データ As c請求_利用者情報) As String
        If PropRes.DlgPrintケアマネ_氏名 <> "" Then Return PropRes.DlgPrintケアマネ_氏名
        If i請求データ.提供票実績報告用_担当者名 <> "" Then Return i請求データ.提供票実績報告用_担当者名
        Return i請求データ.ケアマネージャ_氏名
    End Function

    ''' <summary>
    ''' Loaded once when the report object is created; if it is Nothing, picロゴ keeps its existing
    ''' image.
    ''' </summary>
    Private mロゴ画像 As Image = dlg日常業務_FAX連絡票_ロゴ設定.Get連絡票ロゴ(Nothing)

End Class
