' Prints one broadcast FAX cover sheet per record in the data source, which is read as a list of
' cCashJigyosyo. DataInitialize adds a RecordIndex field and FetchData advances it for each row.
' CurrentRecord uses the value of recordIndexHiddenTextBox as the list index, so the group header
' and detail can reach the current recipient. The header fills in the recipient, the sender block
' and the send time, and the footer repeats the sender name. Callers set the public properties
' before the report runs.
Imports GrapeCity.ActiveReports.SectionReportModel
Imports BelriTix

Public Class rpt同報FAX

    Private ReadOnly Property DataSourceAsList() As IList(Of FirstCareV5.cCashJigyosyo)
        Get
            Return Me.DataSource
        End Get
    End Property

    Public Property 送信元事業所情報 As cCashJigyosyo
    Public Property 送信元事業所名 As String

    Public Property 送信元Is施設 As Boolean

    Public Property 送信者名 As String
    Public Property タイトル As String

    ''' <summary>
    ''' Loaded once when the report is constructed; when it is Nothing, picロゴ keeps its designer
    ''' image.
    ''' </summary>
    Private mロゴ画像 As Image = dlg日常業務_FAX連絡票_ロゴ設定.Get連絡票ロゴ(Nothing)

    Public Property コメント As String

    Private ReadOnly Property CurrentRecord() As FirstCareV5.cCashJigyosyo
        Get
            ' The zero-based position of the fetched row; the third row gives 2 and so reads
            ' DataSourceAsList(2).
            Dim cashIndex As Integer = Me.recordIndexHiddenTextBox.Value
            Return DataSourceAsList(cashIndex)
        End Get
    End Property

    ''' <summary>
    ''' Captured once at construction, so every recipient's sheet shows the same send time.
    ''' </summary>
    Private ReadOnly 送信日付 As DateTime = DateTime.Now

    Public Sub New()

        ' この呼び出しは、ActiveReports デザイナーで必要です。
        InitializeComponent()

    End Sub
    Private Sub rpt同報FAX_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart


    End Sub

    Private Sub rpt同報FAX_DataInitialize(sender As Object, e As System.EventArgs) Handles Me.DataInitialize
        ' レコードのインデックスを作成する（ページまたいで居る連絡票を判別できるようするため）
        Fields.Add("RecordIndex")
        ' Starts at -1 so the first FetchData makes it 0, which matches the first list element.
        Fields("RecordIndex").Value = -1
    End Sub

    Private Sub rpt同報FAX_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        Fields("RecordIndex").Value = CInt(Fields("RecordIndex").Value) + 1
    End Sub

    Private Sub 送信先GroupHeader_Format(sender As Object, e As EventArgs) Handles 送信先GroupHeader.Format

        Dim masterRecord As cCashJigyosyo = Me.CurrentRecord

        ' One bookmark per recipient, keyed by its PK_サービス事業者.
        Me.送信先GroupHeader.AddBookmark(String.Format("支援事業所\{0}", masterRecord.PK_サービス事業者))

        '#Lbl レポートタイトル
        Me.lblレポートタイトル.Text = String.Format("■{0}", タイトル)
        '#Pic ロゴ
        If mロゴ画像 IsNot Nothing Then
            Me.picロゴ.Image = mロゴ画像
        End If
        '#Txt 送信先事業所名 
        Me.txt送信先事業所名.Text = c印刷関連.InsertCrLf(String.Format("{0} 御中", masterRecord.名称), 48)

        '#Txt 送信先事業所TEL
        Me.txt送信先事業所TEL.Text = masterRecord.TEL
        '#Txt 送信先事業所FAX
        Me.txt送信先事業所FAX.Text = masterRecord.FAX

        Me.txt送信元事業所名.Text = c印刷関連.InsertCrLf(送信元事業所名, 50)

        ' When the sender is the facility, the address and numbers come from the facility's own
        ' information and 送信元事業所情報 is not used.
        If Me.送信元Is施設 Then

            Dim work自社情報 As cデータ_登録_自社情報 = mCashManager.Get自社情報()

            Me.txt送信元郵便番号.Text = String.Format("〒{0}", work自社情報.施設住所_郵便番号)
            Me.txt送信元住所.Text = String.Format("{0}{1}{2}{3}", work自社情報.施設住所_都道府県, work自社情報.施設住所_市区町村, work自社情報.施設住所_その他, work自社情報.施設住所_その他2)
            Me.txt送信元TEL.Text = work自社情報.施設_TEL
            Me.txt送信元FAX.Text = work自社情報.施設_FAX

        Else

            ' With no sender record, only the 〒 mark is printed and the other sender fields are
            ' cleared.
            If Me.送信元事業所情報 Is Nothing Then
                With Me.送信元事業所情報
                    Me.txt送信元郵便番号.Text = "〒"
                    Me.txt送信元住所.Text = ""
                    Me.txt送信元TEL.Text = ""
                    Me.txt送信元FAX.Text = ""
                End With
            Else
                With Me.送信元事業所情報
                    Me.txt送信元郵便番号.Text = String.Format("〒{0}", .住所_郵便番号)
                    Me.txt送信元住所.Text = String.Format("{0}{1}{2}{3}", .住所_都道府県, .住所_市区町村, .住所_その他, .住所_その他2)
                    Me.txt送信元TEL.Text = .TEL
                    Me.txt送信元FAX.Text = .FAX
                End With
            End If

        End If

        Me.txt送付担当.Text = 送信者名
        Me.txt送信日付.Value = 送信日付

    End Sub

    Private Sub 送信先GroupHeader_BeforePrint(sender As Object, e As EventArgs) Handles 送信先GroupHeader.BeforePrint
        ' Converts the group page count to full-width digits, so 3 prints as ３枚（本状含む）.
        Me.txt送信枚数.Text = String.Format("{0}枚（本状含む）", StrConv(Me.txtGroupPageCount.Value.ToString, VbStrConv.Wide))
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format

        Dim masterRecord As cCashJigyosyo = Me.CurrentRecord

        '#Txt コメント
        Me.txtコメント.Text = c印刷関連.InsertCrLf(コメント, 80)

    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        Me.txtフッタ左.Text = c印刷関連.InsertCrLf(送信元事業所名, 50)
    End Sub

    ''' <summary>
    ''' Runs after all pages are produced, so Draw体験版Text receives the finished report.
    ''' </summary>
    Private Sub rpt同報FAX_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        レポート_base.Draw体験版Text(Me)
    End Sub

End Class
