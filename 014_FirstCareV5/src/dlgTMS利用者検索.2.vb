' Drives a TMS person-search dialog with two buttons. Search validates the name fields, builds the
' facility code from the two cloud code parts and sends the conditions to mTmgRenkei.CsuSearch. If
' a local recipient matching the same conditions already exists, it refuses to show results.
' Otherwise it fills the grid, or shows the register button when TMS returns nothing. Register
' sends the separate "_登録" inputs to CsuRegist, keeps the returned TMS ID in mTmsCsuId and closes
' the dialog with OK. Both handlers report an NG response through lblErrorMes.
Option Infer On

Imports System.Text
Imports FcTmgProvider.RenkeiModels
Imports FCLib


''' <summary>
''' TMS
''' </summary>
Partial Public Class dlgTMS利用者検索
    Inherits System.Windows.Forms.Form

    Private Async Sub btnSearch_ClickAsync(sender As Object, e As EventArgs) Handles btn検索.Click
        ' The dialog switches to search mode before validation, so an early return leaves it in
        ' that mode.
        Me.ChangeMode(Me.MODE_SEARCH)

        ' Only the kanji surname and given name are required; kana, birthday, gender and postcode
        ' are optional.
        If String.IsNullOrEmpty(Me.txt姓.Text) Then
            MsgBox("[姓]を入力してください。", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            Return
        ElseIf String.IsNullOrEmpty(Me.txt名.Text) Then
            MsgBox("[名]を入力してください。", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            Return
        End If

        ' The two cloud code parts are concatenated, so the check fails only when both are empty.
        Dim shisetsu_cd = FCLib.PropDB.FC_クラウドコード1 & FCLib.PropDB.FC_クラウドコード2

        If String.IsNullOrEmpty(shisetsu_cd) Then
            MsgBox(MSG_CLOUD_CODE_NULL, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Return
        End If

        ' StrConv with Wide turns half-width characters into full-width before they are sent to
        ' TMS, for example half-width katakana into full-width katakana.
        Dim sei_kana = StrConv(Me.txt姓_かな.Text, VbStrConv.Wide)
        Dim mei_kana = StrConv(Me.txt名_かな.Text, VbStrConv.Wide)

        Dim birthday = String.Empty
        ' An unset date control compares equal to Nothing (the default Date), and no birthday is
        ' sent. A set date is formatted like "1950/04/01".
        If Me.date生年月日._My日付 <> Nothing Then
            birthday = Me.date生年月日._My日付.ToString("yyyy/MM/dd")
        End If
        Dim gender = Me.mTmgConvert.GetSeibetsuCode(Me.RadioButton1.Checked, Me.RadioButton2.Checked)
        Dim zipCode As String = String.Empty
        ' The postcode is sent only if something remains after removing hyphens, so an input of
        ' just "-" sends an empty string. The value that is sent still keeps its hyphen.
        If Not String.IsNullOrWhiteSpace(Me.zip本人._My郵便番号.Replace("-", "")) Then
            zipCode = Me.zip本人._My郵便番号
        End If

        ' Clears any earlier NG message before the new request.
        Me.lblErrorMes.Text = String.Empty
        Me.lblErrorMes.Visible = False

        'Response取得
        Dim response = Await Me.mTmgRenkei.CsuSearch(shisetsu_cd, sei_kana, mei_kana, birthday, gender, zipCode)

        If response Is Nothing Then
            MsgBox(MSG_RESPONSE_NULL, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Return
        End If

        ' An NG response is shown in the label, not in a dialog box, and the grid is left
        ' unchanged.
        If response.response_code = "NG" Then
            Me.lblErrorMes.Visible = True
            Me.lblErrorMes.Text = response.response_message
            Return
        End If

        ' Builds a query for an existing local recipient. A name matches either its plain column
        ' or its hex-string column, which is built from the UTF-8 bytes of the entered text and
        ' passed through EncodeChar.
        Dim strSql As New StringBuilder()
        strSql.Append(" SELECT")
        strSql.Append("     [PK_利用者]")
        strSql.Append(" FROM")
        strSql.Append("     [M_利用者_個人]")

        strSql.Append(" WHERE")
        strSql.Append("         (")
        strSql.Append($"           [姓] = {MakeParmValue(Me.txt姓.Text)}")
        strSql.Append("               OR")
        strSql.Append($"           [姓_16進文字列] = {MakeParmValue(fc.s文字関係.EncodeChar(fc.To16進数文字列FromByteArray(System.Text.Encoding.UTF8.GetBytes(Me.txt姓.Text)), True))}")  '2017.06.16 EncodeChar追加
        strSql.Append("         )")
        ' Half-width and full-width spaces are stripped from both the column and the formatted
        ' literal. This check uses the raw kana input, not the widened text sent to TMS.
        strSql.Append($"     AND replace(replace([姓_ﾌﾘｶﾞﾅ], ' ', ''), '　', '') = {MakeParmValue(Me.txt姓_かな.Text).Replace(" ", "").Replace("　", "")}")

        strSql.Append($"     AND (")
        strSql.Append($"           [名] = {MakeParmValue(Me.txt名.Text)}")
        strSql.Append("               OR")
        strSql.Append($"           [名_16進文字列] = {MakeParmValue(fc.s文字関係.EncodeChar(fc.To16進数文字列FromByteArray(System.Text.Encoding.UTF8.GetBytes(Me.txt名.Text)), True))}")   '2017.06.16 EncodeChar追加
        strSql.Append("         )")
        strSql.Append($"     AND replace(replace([名_ﾌﾘｶﾞﾅ], ' ', ''), '　', '') = {MakeParmValue(Me.txt名_かな.Text).Replace(" ", "").Replace("　", "")}")


        If Not String.IsNullOrEmpty(birthday) Then
            strSql.Append($" AND [生年月日] = {MakeParmValue(birthday)}")
        End If

        ' Gender codes "1" and "2" map to the stored 男性/女性 values. Any other code adds no
        ' condition.
        If gender = "1" Then
            strSql.Append($" AND [性別] = {MakeParmValue("男性")}")
        ElseIf gender = "2" Then
            strSql.Append($" AND [性別] = {MakeParmValue("女性")}")
        End If

        If Not String.IsNullOrEmpty(zipCode) Then
            strSql.Append($" AND [住所_郵便番号] = {MakeParmValue(zipCode)}")
        End If

        Dim db = fc.AdoObj_Seq
        db.GetRs(strSql.ToString())

        ' A non-EOF result means at least one local row matched, which blocks the search.
        If Not db.EOF Then
            MsgBox("既にファーストケアに登録されている利用者を検索することはできません。", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            Return
        End If

        If response.riyosha_list Is Nothing Then
            MsgBox("利用者リストオブジェクトがNullです。", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Return
        End If

        'GridView表示
        Me.ChangeMode(Me.MODE_RESULT)

        ' A non-empty list shows the grid and select button. An empty list shows the no-data label
        ' and, only when the initial setting allows new TMS registration, the copy button.
        Dim flg = (response.riyosha_list.Count > 0)

        Me.dgv.Visible = flg
        Me.btn選択.Visible = flg
        Me.lblNoData.Visible = Not flg
        Me.btnCopy.Visible = Not flg

        If Me.btnCopy.Visible Then
            Me.btnCopy.Visible = mCashManager.m初期値情報.TMSと利用者情報の連携を行う_新規登録
        End If

        If Not flg Then
            Return
        End If

        Dim sourceTable As DataTable = Me.mTmgConvert.GetConvertDatatable(response.riyosha_list)

        Me.dgv.DataSource = sourceTable

        Me.dgv.EnableHeadersVisualStyles = False
        Me.dgv.ColumnHeadersDefaultCellStyle.BackColor = Color.DarkBlue
        Me.dgv.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        Me.dgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Me.dgv.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
        Me.dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Me.dgv.ColumnHeadersHeight = 30

        Me.dgv.RowHeadersVisible = False

        ' These columns stay in the DataTable but are hidden from view.
        Me.dgv.Columns("TMID").Visible = False
        Me.dgv.Columns("姓").Visible = False
        Me.dgv.Columns("姓_ﾌﾘｶﾞﾅ").Visible = False
        Me.dgv.Columns("名").Visible = False
        Me.dgv.Columns("名_ﾌﾘｶﾞﾅ").Visible = False

        Me.dgv.ClearSelection()
        Me.dgv.AutoResizeColumns()

        '最小幅を75
        '最大幅を150
        '非ソートに
        For Each c As DataGridViewColumn In Me.dgv.Columns
            c.SortMode = DataGridViewColumnSortMode.NotSortable

            ' Each width is clamped to the 75–150 range: 60 becomes 75, 200 becomes 150, and 100
            ' is unchanged.
            If c.Width < 75 Then
                c.Width = 75
            ElseIf c.Width > 150 Then
                c.Width = 150
            End If

        Next

    End Sub

    Private Async Sub btnCopy_ClickAsync(sender As Object, e As EventArgs) Handles btnCopy.Click

        ' Registration reads its own "_登録" inputs and does not check for empty names before
        ' calling TMS.
        Dim shisetsu_cd = FCLib.PropDB.FC_クラウドコード1 & FCLib.PropDB.FC_クラウドコード2

        If String.IsNullOrEmpty(shisetsu_cd) Then
            MsgBox(MSG_CLOUD_CODE_NULL, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Return
        End If

        Dim sei_kana = StrConv(Me.txt姓_かな_登録.Text, VbStrConv.Wide)
        Dim mei_kana = StrConv(Me.txt名_かな_登録.Text, VbStrConv.Wide)

        Dim birthday = String.Empty
        If Me.date生年月日_登録._My日付 <> Nothing Then
            birthday = Me.date生年月日_登録._My日付.ToString("yyyy/MM/dd")
        End If
        Dim gender = Me.mTmgConvert.GetSeibetsuCode(Me.RadioButton1_登録.Checked, Me.RadioButton2_登録.Checked)
        Dim zipCode As String = String.Empty
        If Not String.IsNullOrWhiteSpace(Me.zip本人_登録._My郵便番号.Replace("-", "")) Then
            zipCode = Me.zip本人_登録._My郵便番号
        End If

        Me.lblErrorMes.Text = String.Empty
        Me.lblErrorMes.Visible = False

        'Response取得
        Dim response = Await Me.mTmgRenkei.CsuRegist(shisetsu_cd, Me.txt姓_登録.Text, sei_kana, Me.txt名_登録.Text, mei_kana, birthday, gender, zipCode, Me.hist都道府県_本人_登録._Myデータ取得または設定, Me.hist市区町村_本人_登録._Myデータ取得または設定, Me.txt住所1_本人_登録.Text, Me.txt住所2_本人_登録.Text, Me.txtTel_登録.Text, Me.txtMobile_登録.Text, Me.txtFax_登録.Text, Me.txtEmail_登録.Text)

        If response Is Nothing Then
            MsgBox(MSG_RESPONSE_NULL, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Return
        End If

        If response.response_code = "NG" Then
            Me.lblErrorMes.Visible = True
            Me.lblErrorMes.Text = response.response_message
            Return
        End If

        ' The TMS ID is stored before closing with OK. On every failure path the dialog stays open
        ' and DialogResult is not set here.
        Me.mTmsCsuId = response.tm_riyosha_id

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

End Class
