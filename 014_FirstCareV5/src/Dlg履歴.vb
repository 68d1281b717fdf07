' Shows earlier saved texts of one field for the selected user or staff member, newest first, so
' one can be reused. The constructor picks a query by table name, runs it through a sequence ADO
' object and fills the list with a date, a short preview and the full text for each record.
' Clicking a row copies its full text into the text box and marks that a row was chosen. The
' insert and overwrite buttons only close the dialog after a row has been chosen; they return the
' text box contents in 値 and set Flg挿入 or Flg上書. Cancel clears 値 and leaves both flags False.
Imports FCLib

Public Class Dlg履歴

    Public Class c履歴データ
        Public レコード更新情報 As DateTime
        Public レコード作成情報 As DateTime
        Public 更新ユーザー情報 As String
        Public Seq番号 As Integer
        Public 値 As String
    End Class
    Public 値 As String
    Public Flg上書 As Boolean = False
    Public Flg挿入 As Boolean = False
    ''' <summary>
    ''' Set only by a list click and checked by the insert and overwrite buttons, so neither can
    ''' close the dialog before a row is picked.
    ''' </summary>
    Private FlgSelected As Boolean = False

    Public Sub New(Tbl_NAME As String, Field_NAME As String, MaxLen As Integer, DisplayString As String, Optional 追加SQL検索条件 As String = "")

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        '既存のデータを出力
        TextBox.MaxLength = MaxLen
        Get表示名称(Field_NAME, DisplayString)

        Dim tmpAdo As FCLib.cAdo
        tmpAdo = fc.AdoObj_Seq
        Dim cd As FCLib.cComboData
        Dim Field_Type As String = "レコード更新情報"
        ' A match is found whether the table and column are given by their old or their new names,
        ' and both tables are then read together.
        Dim census = OldNewTableColumn.CreateArrayFor履歴文例().FirstOrDefault(Function(o) Tbl_NAME = o.OldTableName AndAlso Field_NAME = o.OldColumnName OrElse
                                                                                 Tbl_NAME = o.NewTableName AndAlso Field_NAME = o.NewColumnName)
        If census IsNot Nothing Then
            Dim sql = New System.Text.StringBuilder()
            sql.AppendLine("SELECT * FROM (")
            sql.AppendFormat("  SELECT [FK_利用者], [{0}], [レコード作成情報], [レコード更新情報], [レコード削除情報] FROM [{1}]", census.OldColumnName, census.OldTableName).AppendLine()
            sql.AppendLine("  UNION ALL")
            sql.AppendFormat("  SELECT [FK_利用者], [{0}], [レコード作成情報], [レコード更新情報], [レコード削除情報] FROM [{1}]", census.NewColumnName, census.NewTableName).AppendLine()
            sql.AppendLine(") Sub")
            ' The filter applies to the outer "Sub" result, so both unioned tables are filtered
            ' the same way; quotes in the key are doubled, and 追加SQL検索条件 is appended as-is after
            ' the user condition.
            sql.AppendFormat("{0} [FK_利用者] = '{1}' {2}", mAdo.AdoMakeSqlWhere("", False), Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"), 追加SQL検索条件)
            sql.AppendLine("ORDER BY [レコード作成情報] DESC")
            tmpAdo.GetRs(sql.ToString())
        Else

            Select Case Tbl_NAME
                Case "T_日常業務_業務日誌_基本", "T_日常業務_業務日誌_詳細"
                    Dim OP = String.Format("= '{0}'", Replace(mFirstCare_共通情報.Selected職員Key, "'", "''"))
                    ' In template-creation mode the rows with no staff code are listed instead of
                    ' those of the selected staff member.
                    If mBrivariaModule.mIs日誌_ひな型作成モード = True Then
                        OP = "Is Null"
                    End If
                    tmpAdo.GetRs(String.Format("Select * From [{0}] {1} [職員コード] {2} Order by [レコード作成情報] desc", Tbl_NAME, mAdo.AdoMakeSqlWhere("", False), OP))

                Case mV4_Ado.TBL_施設_問合せ    ' 施設用
                    ' This table is filtered only by 追加SQL検索条件, not by user.
                    tmpAdo.GetRs(String.Format("Select * From [{0}] {1} {2} Order by [レコード作成情報] desc", Tbl_NAME, mAdo.AdoMakeSqlWhere("", True), 追加SQL検索条件))

                Case "T_日常業務_FAX連絡票" 'FAX連絡票
                    tmpAdo.GetRs(String.Format("Select * From [{0}] {1} {2} Order by [レコード作成情報] desc", Tbl_NAME, mAdo.AdoMakeSqlWhere("", True), 追加SQL検索条件))
                    ' Field_Type names the date column shown in each row.
                    Field_Type = "年月日"

                Case mAdo.TBL_ASESUMENTO
                    'DBにはシークエンス,ページ,行番号以外の情報をもたない
                    tmpAdo.GetRs(String.Format("Select * From [{0}] {1} {2} = '{3}' {4} Order by [レコード作成情報] desc", _
                        Tbl_NAME, mAdo.AdoMakeSqlWhere("", False), "[FK_利用者]", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"), mCashManager.m初期値情報(True)))    '解決されない゛address.row not previously set の例外回避

                Case Else
                    tmpAdo.GetRs(String.Format("Select * From [{0}] {1} {2} = '{3}' {4} Order by [レコード作成情報] desc", Tbl_NAME, mAdo.AdoMakeSqlWhere("", False), "[FK_利用者]", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"), 追加SQL検索条件))

                    Select Case Tbl_NAME
                        Case mAdo.TBL_KAIGOSHIENKEIKA, "T_利用者情報_注意事項", "T_日常業務_報告連絡"
                            Field_Type = "年月日"
                    End Select

            End Select

        End If

        List履歴.ListClear()

        Dim i As Integer
        Dim buf() As String

        List履歴.BeginUpdate()
        Do Until tmpAdo.EOF
            ' i is set after this line, so the first row gets 0 and every later row gets 1.
            cd = New FCLib.cComboData(" ", i)
            i = 1
            With List履歴

                cd.表示テキスト情報.Add(New FCLib.cComboData.ComboTextItem() With {.表示位置 = 10, .表示テキスト = fc.d日付関係.和暦YMD(tmpAdo.GetDate(Field_Type), False), .表示色 = Color.Black})
                ' The decoded text is broken into 30-character lines, and buf(1) becomes the
                ' preview at position 120.
                buf = m印刷処理.MakeSentence(fc.s文字関係.DecodeChar(tmpAdo.GetString(Field_NAME), True), 30, vbCrLf, False)
                cd.表示テキスト情報.Add(New FCLib.cComboData.ComboTextItem() With {.表示位置 = 120, .表示テキスト = buf(1), .表示色 = Color.Black})
                ' The full decoded text is kept in the row so that the click handler can put it
                ' back into the text box.
                cd.表示テキスト情報.Add(New FCLib.cComboData.ComboTextItem() With {.表示位置 = 1000, .表示テキスト = fc.s文字関係.DecodeChar(tmpAdo.GetString(Field_NAME), True), .表示色 = Color.Black})
                .ListAdd(cd)

            End With
            tmpAdo.MoveNext()
        Loop
        List履歴.EndUpadte()

    End Sub

    ''' <summary>
    ''' Known field names get fixed captions; any other field uses DisplayString, or the field name
    ''' when DisplayString is empty.
    ''' </summary>
    Private Sub Get表示名称(ByVal Field_NAME As String, ByVal DisplayString As String)
        Select Case Field_NAME
            Case "意向"
                GroupBox.Text = "利用者及び家族の生活に対する意向"
            Case "意見"
                GroupBox.Text = "介護認定審査会の意見及びサービス種類"
            Case "方針"
                GroupBox.Text = "総合的な援助の方針"
            Case "ケアマネ特記"
                GroupBox.Text = "ケアマネ特記事項"
            Case "評価_考察"
                GroupBox.Text = "モニタリング　考察"
            Case "本人_変化内容"
                GroupBox.Text = "本人の変化"
            Case "家族_変化内容"
                GroupBox.Text = "家族の変化"
            Case Else
                If DisplayString = "" Then
                    GroupBox.Text = Field_NAME
                Else
                    GroupBox.Text = DisplayString
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The text box receives the full stored text, not the shortened preview.
    ''' </summary>
    Private Sub List履歴_MyListClick(Index As Integer, ByRef obj As FCLib.cComboData) Handles List履歴._MyListClick

        '値をTextBoxに表示
        TextBox.Text = obj.表示テキスト情報(3).表示テキスト
        FlgSelected = True

    End Sub

    Private Sub btn挿入_Click(sender As Object, e As EventArgs) Handles btn挿入.Click

        If FlgSelected = False Then

            MsgBox("リストから文章を選択してください。")
            Exit Sub
        End If

        ' The text box contents are returned, so edits made after choosing a row are kept.
        Me.値 = Me.TextBox.Text
        Flg挿入 = True
        Me.Close()

    End Sub

    Private Sub btn上書_Click(sender As Object, e As EventArgs) Handles btn上書.Click

        If FlgSelected = False Then

            MsgBox("リストから文章を選択してください。")
            Exit Sub
        End If

        ' Same as insert, but the caller sees Flg上書 instead of Flg挿入.
        Me.値 = Me.TextBox.Text
        Flg上書 = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Both flags stay False, so the caller can tell the dialog was dismissed.
    ''' </summary>
    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click

        値 = ""
        Me.Close()

    End Sub

End Class
