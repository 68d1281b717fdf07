' Lets the user copy care-management fee rows from the previous month into 対象年月 for several users
' at once. The constructor reads the previous month's rows for every user in the caller's list and
' groups them into one copy item per list row. Load binds those items to the grid and attaches the
' click, paint and edit handlers that keep the selection, row colours, count label and toggle
' button in step. On OK, after confirmation, saveDB holds a DB lock while it deletes each selected
' item's existing rows, logging them first, and appends one row for each previous-month record.
Imports System.ComponentModel
Imports FCLib

Class dlg介護予防ケアマネジメント費_前月からの一括複写
    Public 対象年月 As Integer

    Private List介護予防ケアマネジメント_一括複写 As New BindingList(Of c介護予防ケアマネジメント費_一括複写データ)
    ''' <summary>
    ''' Set once in Load; show件数 pairs these fixed totals with a live count of selected items.
    ''' </summary>
    Private allRowCount As Integer = 0
    Private disableRowCount As Integer = 0

    ''' <summary>
    ''' OK_Button_Click searches each item's 選択状況 for these markers with Contains to count new and
    ''' re-created entries.
    ''' </summary>
    Private Const SAKUSEI_JYOKYO_SHINKI As String = "【新規作成】"
    Private Const SAKUSEI_JYOKYO_SUMI As String = "（作成済み）"

    Private w前月末日 As Date

    ''' <summary>
    ''' The query drops rows flagged in レコード削除情報 on either table and keeps only users in
    ''' listMainView for the month at offset -1 from 対象年月.
    ''' </summary>
    Public Sub New(listMainView As System.ComponentModel.BindingList(Of c介護予防ケアマネジメント費_一覧データ), targetYearMonth As Integer)
        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.対象年月 = targetYearMonth

        Dim ado = fc.AdoObj_Seq

        Dim sb = New Text.StringBuilder

        With sb
            .AppendFormat("Select {0}.* ", c介護予防ケアマネジメント費_DBデータ.TBL)
            .AppendFormat("From {0} ", c介護予防ケアマネジメント費_DBデータ.TBL)
            .AppendFormat("Left Join {0} ", "T_実績管理_月単位情報")
            .AppendFormat("On {0}.FK_実績_メイン = {1}.PK_実績_メイン ", c介護予防ケアマネジメント費_DBデータ.TBL, "T_実績管理_月単位情報")
            .AppendFormat("Where {0}.レコード削除情報 Is Null And {1}.レコード削除情報 Is Null ", c介護予防ケアマネジメント費_DBデータ.TBL, "T_実績管理_月単位情報")
            ' Each user key is quoted with its inner quotes doubled and joined by commas, so keys
            ' A and O'B become 'A','O''B'.
            .AppendFormat("And {0}.FK_利用者 IN ({1}) ", "T_実績管理_月単位情報", Join(listMainView.Select(Function(d) String.Format("'{0}'", Replace(d.利用者キャッシュデータ.PK_Key, "'", "''"))).ToArray(), ","))

            '前月の一覧なので
            .AppendFormat("And {0}.実績_対象年月 = '{1}'", "T_実績管理_月単位情報", fc.d日付関係.西暦YM_Int翌月または前月(対象年月, -1))
        End With
        ado.GetRs(sb.ToString)

        'データ処理
        Dim dbData As c介護予防ケアマネジメント費_DBデータ
        Dim list前月の介護予防ケアマネジメント_全員分 As New List(Of c介護予防ケアマネジメント費_DBデータ)

        '取得した情報から一括複写データへの成形
        Do Until ado.EOF
            'データの作成
            dbData = New c介護予防ケアマネジメント費_DBデータ()
            'DB load 
            ado.Load_1レコード(dbData, dbData.GetDataClassType.GetFields)
            list前月の介護予防ケアマネジメント_全員分.Add(dbData)
            ado.MoveNext()
        Loop

        w前月末日 = fc.d日付関係.西暦YM_Int2Date月末(fc.d日付関係.西暦YM_Int翌月または前月(対象年月, -1))

        ' Previous rows must match both the user key and the insurer number, so a user listed
        ' twice with different insurer numbers gets two items, each holding only its own rows, and
        ' a user with no match gets an empty list.
        listMainView.ToList.ForEach(Sub(d)
                                        Dim list前月設定コード = list前月の介護予防ケアマネジメント_全員分.Where(Function(pmd) pmd.FK_利用者 = d.利用者キャッシュデータ.PK_Key _
                                                                                                                            AndAlso pmd.保険者番号 = d.保険者番号)
                                        List介護予防ケアマネジメント_一括複写.Add(New c介護予防ケアマネジメント費_一括複写データ(d, list前月設定コード.ToList))
                                    End Sub)


    End Sub

    Private Sub dlg介護予防ケアマネジメント費_前月からの一括複写_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl対象年月.Text = fc.d日付関係.和暦YM(fc.d日付関係.月初(対象年月), False) & "のデータを前月から複写します。"


        '件数の初期化 一応。
        allRowCount = List介護予防ケアマネジメント_一括複写.Count
        disableRowCount = List介護予防ケアマネジメント_一括複写.Where(Function(d) d.選択不可).Count
        show件数()


        changeState一括選択ボタン()

        '一覧・一括複写構造データ紐付け
        C介護予防ケアマネジメント費一括複写データBindingSource.DataSource = List介護予防ケアマネジメント_一括複写

        ' Clearing the current cell keeps the first row from showing as focused when the dialog
        ' opens.
        view一括複写データ.CurrentCell = Nothing

        AddHandler view一括複写データ.CellClick, AddressOf view_CellClick
        AddHandler view一括複写データ.RowPostPaint, AddressOf view_RowPostPaint

        AddHandler view一括複写データ.CellBeginEdit, AddressOf view_CellBeginEdit

        AddHandler btn全員のチェック.Click, AddressOf btn全員のチェック_Click
    End Sub

    Private Sub show件数()
        lbl件数.Text = String.Format("{0}件選択／全{1}件（選択不可：{2}件）", List介護予防ケアマネジメント_一括複写.Where(Function(d) d.selected).Count, allRowCount, disableRowCount)
    End Sub
    Private Sub changeState一括選択ボタン()

        btn全員のチェック.Text = "全員のチェックを"
        ' All over an empty set returns True, so when every row is 選択不可 the button offers to
        ' remove checks.
        If List介護予防ケアマネジメント_一括複写.Where(Function(d) Not d.選択不可).All(Function(d) d.selected) Then
            '全選択済み
            btn全員のチェック.Text &= "はずす"
        Else
            btn全員のチェック.Text &= "入れる"
        End If

    End Sub

    ''' <summary>
    ''' The new state is the opposite of column 0's EditedFormattedValue, which includes an edit not
    ''' yet committed; Refresh makes RowPostPaint recolour the rows.
    ''' </summary>
    Private Sub view_CellClick(sender As Object, e As DataGridViewCellEventArgs)
        If e.RowIndex < 0 Then Exit Sub
        Dim r = DirectCast(sender, DataGridView).Rows(e.RowIndex)
        Dim ucd介護予防ケアマネジメント_一括複写 = TryCast(r.DataBoundItem, c介護予防ケアマネジメント費_一括複写データ)
        If ucd介護予防ケアマネジメント_一括複写 Is Nothing Then Exit Sub

        If ucd介護予防ケアマネジメント_一括複写.選択不可 Then
            MsgBox("下記の理由により、選択できません。" & vbCr & vbCr & "「" & ucd介護予防ケアマネジメント_一括複写.メッセージ & "」")
        Else
            If CBool(DirectCast(sender, DataGridView).Item(0, e.RowIndex).EditedFormattedValue) Then
                ucd介護予防ケアマネジメント_一括複写.selected = False
            Else
                ucd介護予防ケアマネジメント_一括複写.selected = True
            End If

            DirectCast(sender, DataGridView).Refresh()
            show件数()
            changeState一括選択ボタン()
        End If
    End Sub

    Private Sub view_RowPostPaint(sender As Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs)
        If e.RowIndex < 0 Then Exit Sub

        Dim r = DirectCast(sender, DataGridView).Rows(e.RowIndex)
        Dim ucd介護予防ケアマネジメント_一括複写 = TryCast(r.DataBoundItem, c介護予防ケアマネジメント費_一括複写データ)

        If ucd介護予防ケアマネジメント_一括複写 Is Nothing Then Exit Sub

        ' Selected wins over 選択不可, so a selected row is grey with white text even if it is also
        ' disabled.
        Dim ds = r.DefaultCellStyle
        If ucd介護予防ケアマネジメント_一括複写.selected Then
            '選択されている
            ds.BackColor = Color.FromArgb(136, 136, 136)
            ds.ForeColor = Color.White
        ElseIf ucd介護予防ケアマネジメント_一括複写.選択不可 Then
            '選択不可の行
            ds.BackColor = Color.White
            ds.ForeColor = Color.Red
        Else
            '普通の行
            ds.BackColor = Color.White
            ds.ForeColor = Color.Black
        End If
    End Sub

    Private Sub view_CellBeginEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs)

        If e.RowIndex < 0 Then Exit Sub

        ' Cancelling the edit of column 0 stops a disabled row from being checked directly in the
        ' grid; CellClick shows the reason instead.
        If e.ColumnIndex = 0 Then

            Dim r = DirectCast(sender, DataGridView).Rows(e.RowIndex)
            Dim ucd介護予防ケアマネジメント_一括複写 = TryCast(r.DataBoundItem, c介護予防ケアマネジメント費_一括複写データ)

            If ucd介護予防ケアマネジメント_一括複写 Is Nothing Then Exit Sub

            If ucd介護予防ケアマネジメント_一括複写.選択不可 Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Dim targetList = List介護予防ケアマネジメント_一括複写.Where(Function(vd) vd.selected)
        ' With nothing selected the dialog stays open and no database work is done.
        If targetList.Count = 0 Then
            MsgBox("利用者が選択されていません。")
            Exit Sub
        End If

        Dim sb = New Text.StringBuilder

        Dim 対象人数と年月 = $"{targetList.Count}名分、{fc.d日付関係.和暦YM(fc.d日付関係.月初(対象年月), False)}"
        sb.AppendFormat("{0}の実績を前月データから複写します。", 対象人数と年月)
        sb.AppendLine()
        sb.AppendLine()

        ' An item whose 選択状況 holds neither marker is counted in the total but in neither of these
        ' two lines.
        sb.AppendFormat("新規作成：{0}名", targetList.Where(Function(vd) vd.選択状況.Contains(SAKUSEI_JYOKYO_SHINKI)).Count)
        sb.AppendLine()
        sb.AppendFormat("再作成　：{0}名", targetList.Where(Function(vd) vd.選択状況.Contains(SAKUSEI_JYOKYO_SUMI)).Count)
        sb.AppendLine()
        sb.AppendLine()

        sb.Append("よろしいですか？")

        ' Answering No returns to the dialog with the selection unchanged.
        If vbNo = MsgBox(sb.ToString, vbCritical + vbQuestion + vbYesNo) Then Exit Sub

        saveDB()

        MsgBox($"{対象人数と年月}の実績を一括複写しました。")

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub saveDB()
        ' The lock returns the recordset object used for every delete and append; success ends
        ' with UnLockDB, and any exception goes to CancelLockDB and is rethrown, so
        ' OK_Button_Click never sets DialogResult.
        Dim ado = mLock.LockDB()
        Try

            '既存データがある場合ログ取ってから削除
            Dim targetList = List介護予防ケアマネジメント_一括複写.Where(Function(vd) vd.selected)
            ' Existing rows are found by the current-month FK_実績_メイン of each selected item, with
            ' quotes doubled as in the constructor.
            Dim targetIDs = Join(targetList.Select(Function(d) $"'{Replace(d.介護予防ケアマネジメント費_一覧データ.FK_実績_メイン, "'", "''")}'").ToArray, ",")
            ado.GetRs_Update(c介護予防ケアマネジメント費_DBデータ.TBL, $"[FK_実績_メイン] IN ({targetIDs})")

            ' Each existing row gets its log entry written before Delete, so re-created entries
            ' keep a record of the replaced data.
            Do Until ado.EOF
                'データがある場合は削除する。
                cデータ_基本.s_Putログ更新情報_ログ情報に直接書込み(ado, "")
                ado.Delete()
                ado.Update()
                ado.MoveNext()
            Loop

            ' One new row per previous-month record; user, main key and insurer number come from
            ' the current-month list row and only the service code is copied.
            For Each d In targetList
                For Each pmd In d.list前月設定コード
                    ado.GetRs_Update(c介護予防ケアマネジメント費_DBデータ.TBL, "")
                    ado.Append()

                    cデータ_基本.s_Putログ更新情報_ログ情報に直接書込み(ado, "")

                    ado.SetString("FK_利用者", d.介護予防ケアマネジメント費_一覧データ.利用者キャッシュデータ.PK_Key)
                    ado.SetString("FK_実績_メイン", d.介護予防ケアマネジメント費_一覧データ.FK_実績_メイン)
                    ado.SetString("保険者番号", d.介護予防ケアマネジメント費_一覧データ.保険者番号)

                    ado.SetString("サービスコード", pmd.サービスコード)

                    ' The code is looked up for the end of 対象年月 with type AF; when found, its
                    ' start month overwrites the value on the in-memory previous-month record,
                    ' otherwise the previous month's start month is written unchanged.
                    Dim code_detail As cデータ_登録情報_総合事業サービスコード = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(d.介護予防ケアマネジメント費_一覧データ.保険者番号, fc.d日付関係.西暦YM_Int2Date月末(対象年月), "AF", pmd.サービスコード)
                    If code_detail IsNot Nothing Then pmd.サービスコード適用開始年月 = fc.ToInt(code_detail.適用開始年月, False)
                    ado.SetInt("サービスコード適用開始年月", pmd.サービスコード適用開始年月)

                    ado.Update()
                Next
            Next

            mLock.UnLockDB(ado, "", Date.MinValue)
        Catch
            ' A failed delete or append leaves nothing half done and the lock free.
            mLock.CancelLockDB(ado)
            Throw
        End Try
    End Sub

    Private Sub btn全員のチェック_Click(sender As Object, e As EventArgs)
        ' Only selectable items are toggled: if all of them are selected, all are cleared,
        ' otherwise all are selected, and disabled items keep their state.
        Dim targetList = List介護予防ケアマネジメント_一括複写.Where(Function(d) Not d.選択不可)
        If targetList.All(Function(d) d.selected) Then
            '全員のチェックをはずす
            For Each d In targetList
                d.selected = False
            Next
        Else
            '全員のチェックを入れる
            For Each d In targetList
                d.selected = True
            Next
        End If

        ' Refresh repaints the row colours before the label and button text are brought up to
        ' date.
        view一括複写データ.Refresh()
        show件数()
        changeState一括選択ボタン()

    End Sub
End Class
