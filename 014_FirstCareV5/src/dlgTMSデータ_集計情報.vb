' Written from its callers (dlgCSV_データ一覧's 集計 button hands it the run's records; cTMS売上情報_集計.s_sum統計情報 totals them into a list of its cTMS_統計情報, 13 categories in 集計idx order and a grand-total row last).

''' <summary>
''' The totals of one run of sales data by category (サービス提供費, 居宅介護支援費, ... 消費税) and
''' their grand total.
''' </summary>
Public Class dlgTMSデータ_集計情報

    ''' <summary>The records to total (set by the caller before ShowDialog).</summary>
    Public TMSデータ_CSVリスト As List(Of cデータ_TMS_アップロード用_売上情報データ.cTMS_売上情報データ)

    ''' <summary>
    ''' One row of the totals. s_sum統計情報 adds every public property of the category rows into the
    ''' grand-total row, so every property is an Integer amount; the row's caption is a field.
    ''' </summary>
    Public Class cTMS_統計情報
        Public 区分名 As String = ""

        Public Property 費用合計 As Integer
        Public Property 保険請求額 As Integer
        Public Property 公費請求額 As Integer
        Public Property 利用者負担額 As Integer
        Public Property 社福軽減額 As Integer
        Public Property 制度１軽減額 As Integer
        Public Property 制度３軽減額 As Integer
        Public Property 限度額超過分 As Integer
        Public Property 利用者分総額 As Integer

        Public Sub New()
        End Sub

        Public Sub New(ByVal i区分名 As String)
            区分名 = i区分名
        End Sub
    End Class

    ''' <summary>Captions of the rows, in cTMS売上情報_集計.集計idx order, then the grand total.</summary>
    Private Shared ReadOnly m区分名 As String() = {
        "サービス提供費", "居宅介護支援費", "予防居宅介護支援費", "予防ケアマネジメント費", "医療保険分",
        "特定入所者サービス費", "特別療養費", "特定治療", "付帯サービス", "単独サービス", "居住サービス",
        "30日超ショートステイ", "消費税", "合計"}

    ''' <summary>Makes the rows (all zero) for s_sum統計情報.</summary>
    Public Shared Function f_Create統計情報_リスト() As List(Of cTMS_統計情報)
        Return (From s In m区分名 Select New cTMS_統計情報(s)).ToList()
    End Function

    Private Sub dlgTMSデータ_集計情報_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim list As List(Of cTMS_統計情報) = f_Create統計情報_リスト()
        Dim records = If(Me.TMSデータ_CSVリスト, New List(Of cデータ_TMS_アップロード用_売上情報データ.cTMS_売上情報データ))

        ' Every category is counted, from every office and service type.
        Dim p As New cTMS売上情報_集計.cTMS集計パラメータ
        With p
            .selectedサービス提供費_FK事業所 = "" : .selectedサービス提供費_サービス種類 = ""
            .selected付帯サービス_FK事業所 = "" : .selected付帯サービス_サービス種類 = ""
            .selected単独サービス_サービス種類 = "" : .selected居住サービス_サービス種類 = ""
            .selected特定入所者サービス費_FK事業所 = "" : .selected特別療養費_FK事業所 = "" : .selected特定治療_FK事業所 = ""
            .isサービス提供費 = True : .is居宅介護支援費 = True : .is予防居宅介護支援費 = True : .is予防ケアマネジメント費 = True
            .is医療保険分 = True : .is特定入所者サービス費 = True : .is特別療養費 = True : .is特定治療 = True
            .is付帯サービス = True : .is単独サービス = True : .is居住サービス = True : .is30日超ショートステイ = True : .is消費税 = True
        End With

        ' The tax rows exist from 2019-10; the month comes from the records (YYYYMM).
        Dim 対象年月 As Integer = 0
        If 0 < records.Count Then 対象年月 = fc.ToInt(records(0).対象年月, False)
        Dim is令和元年10月以降 As Boolean = (201910 <= 対象年月)
        Me.lbl対象年月.Text = If(対象年月 = 0, "", fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(対象年月), False) & "分")

        Dim 集計 As New cTMS売上情報_集計(p)
        集計.s_sum統計情報(list, records, False, is令和元年10月以降)

        With Me.DataGridView1
            .Rows.Clear()
            For Each r In list
                .Rows.Add(r.区分名, r.費用合計, r.保険請求額, r.公費請求額, r.利用者負担額, r.社福軽減額, r.制度１軽減額, r.制度３軽減額, r.限度額超過分, r.利用者分総額)
            Next
            ' The grand total in bold.
            If 0 < .Rows.Count Then .Rows(.Rows.Count - 1).DefaultCellStyle.Font = New Drawing.Font(.Font, Drawing.FontStyle.Bold)
        End With
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
