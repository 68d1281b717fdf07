' Lists one user's closing records ('6.〆') for a chosen service in the selected month, and deletes
' those closing records in bulk. On load the combo is filled with the distinct service types that
' have such a record for the clicked user and _選択年月. Choosing a service fills the grid with every
' record on the dates that carry a closing record. The delete's WHERE clause is built from the
' grid's hidden 更新キー column, so the grid must be filled before deleting. After a successful
' delete, _IsReflesh is set and the dialog closes.
Imports FCLib
Imports System.Text
Imports System.Linq

Public Class dlg締めの一括削除
    ''' <summary>
    ''' The constant carries its own single quotes so it can be spliced straight into SQL as a
    ''' literal. The CASE in GetSql_Dgv repeats the same literal inline, so both must change
    ''' together.
    ''' </summary>
    Private Const SHIME_CODE As String = "'6.〆'"

    Public Property _選択年月 As Date
    ''' <summary>
    ''' Set to True only after Delete締め情報 succeeds, so the caller can read it once the dialog has
    ''' closed.
    ''' </summary>
    Public Property _IsReflesh() As Boolean

    Private Sub dlg締めの一括削除_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The grid stays hidden until a service that has rows is chosen.
        dgv締め一覧.Visible = False

        '--コンボボックスの初期化
        InitCmbサービス()
    End Sub

    '----<<<イベント>>>--------------------------------------------------

    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click
        Me.Close()
    End Sub

    Private Sub btnすべて削除_Click(sender As Object, e As EventArgs) Handles btnすべて削除.Click
        Dim サービス As String = Getサービス種類()
        ' "0" is the key of the placeholder item, so it counts as no selection.
        If String.IsNullOrEmpty(サービス) OrElse サービス = "0" Then
            MsgBox("サービスを選択してください。", MsgBoxStyle.Exclamation)
            Return
        End If

        If MsgBox("「〆」の記録を一括削除してよろしいですか？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            If Delete締め情報() = True Then
                _IsReflesh = True
                Me.Close()
            End If
        End If
    End Sub

    Private Sub cmbサービス_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbサービス.SelectedIndexChanged
        ShowDgv締め一覧()
    End Sub

    '----<<<コンボボックス>>>--------------------------------------------------

    Public Sub InitCmbサービス()
        cmbサービス.Items.Clear()

        ' Key "0" marks the placeholder. When there is no clicked user the method exits after this
        ' line, leaving SelectedIndex at -1, and Getサービス種類 then returns an empty string.
        cmbサービス.Items.Add(New cComboData("（選択してください）", "0"))

        If String.IsNullOrEmpty(m利用者リスト.mClick利用者_内部キー) Then
            Exit Sub
        End If

        'データ取得
        Dim sql As String = Me.GetSql_Cmb()
        With FCLib.fc.AdoObj_Seq
            .GetRs(sql)

            While .EOF = False
                Dim サービス種類 As String = .GetString("サービス種類")
                Dim label As String = c請求_基本.Getサービス種類名称(サービス種類, en.Getサービス種類名称_オプション.番号なし, False)
                cmbサービス.Items.Add(New cComboData(label, サービス種類))
                .MoveNext()
            End While

            ' A count of 2 means exactly one service besides the placeholder, so it is selected
            ' and the combo is locked. Setting SelectedIndex raises SelectedIndexChanged, which
            ' fills the grid.
            If cmbサービス.Items.Count = 2 Then
                cmbサービス.SelectedIndex = 1
                cmbサービス.Enabled = False
            Else
                cmbサービス.SelectedIndex = 0
            End If
        End With
    End Sub

    '----<<<DataGridView>>>--------------------------------------------------

    Private Sub ShowDgv締め一覧()
        ' Hidden first so that the placeholder or an empty result leaves the grid hidden.
        dgv締め一覧.Visible = False

        Dim サービス種類 As String = Getサービス種類()
        If String.IsNullOrEmpty(サービス種類) OrElse サービス種類 = "0" Then
            Exit Sub
        End If

        'データ取得
        With fc.AdoObj_Seq
            Dim sql As String = Me.GetSql_Dgv(サービス種類)
            .GetRs(sql)

            ' With no rows the method returns and the grid stays hidden.
            If .EOF = True Then
                Exit Sub
            Else
                dgv締め一覧.Visible = True
            End If

            Dim dt一覧 As New DataTable
            dt一覧.Columns.Add("月日")
            dt一覧.Columns.Add("出欠席")
            dt一覧.Columns.Add("記録日時")
            dt一覧.Columns.Add("報告者")
            dt一覧.Columns.Add("更新キー")

            ' A new row is created after each Add, because a DataRow can belong to a table's Rows
            ' only once.
            Dim dr As DataRow = dt一覧.NewRow
            While .EOF = False
                Dim 対象年月日 As Date = .GetDate("対象年月日")
                Dim 記録日時 As Date = .GetDate("記録日時")

                dr("月日") = fc.d日付関係.__和暦MD_MyDate内部用(対象年月日, "", False) & " " & fc.d日付関係.曜日_カッコつき1文字(対象年月日)      'As 月日
                ' Get記録区分名 turns the category code and its time-change fields into a display name.
                dr("出欠席") = Get記録区分名(.GetString("記録区分"), .GetString("時間変更_開始時間"), .GetString("時間変更_終了時間"))     'As 出欠席
                dr("記録日時") = fc.d日付関係.__和暦HYYdotMMdotDD_内部用(記録日時) & " " & fc.d日付関係.時間HM(記録日時, False)       'As 記録日時
                dr("報告者") = .GetString("職員名")     'As 報告者
                ' The query gives a value here only for closing rows, so only those rows feed the
                ' delete.
                dr("更新キー") = .GetString("更新キー")     'As 更新キー
                dt一覧.Rows.Add(dr)

                .MoveNext()
                dr = dt一覧.NewRow
            End While

            dgv締め一覧.DataSource = dt一覧

            dgv締め一覧.EnableHeadersVisualStyles = False    '--ヘッダー部分の指定や 9/24
            dgv締め一覧.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgv締め一覧.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single

            ' Height changes are allowed just long enough for 27 to take effect, then locked
            ' again.
            dgv締め一覧.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            dgv締め一覧.ColumnHeadersHeight = 27
            dgv締め一覧.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing

            dgv締め一覧.RowHeadersVisible = False       '行ヘッダの自動表示解除
            dgv締め一覧.AllowUserToAddRows = False      '(７／２７追加）
            dgv締め一覧.EditMode = DataGridViewEditMode.EditProgrammatically '(7/9)編集機能を無効にする
            dgv締め一覧.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter '①基本設定②ヘッダーは別設定が必要　12/2
            dgv締め一覧.AllowUserToResizeRows = False   ' 行の幅をユーザーが変更できないようにする   (1/6追加)
            dgv締め一覧.AllowUserToResizeColumns = False '列の幅をユーザーが変更できないようにする   (1/6追加)
            dgv締め一覧.AllowUserToOrderColumns = False '移動不能                                     (1/6追加)

            '表示調整
            dgv締め一覧.Columns("更新キー").Visible = False

            ' Selection colours are set to white and black, so a selected row shows a white
            ' background with black text.
            For i As Integer = 0 To dt一覧.Rows.Count - 1
                dgv締め一覧.Rows(i).Height = 27
                dgv締め一覧.Rows(i).DefaultCellStyle.SelectionBackColor = Color.White
                dgv締め一覧.Rows(i).DefaultCellStyle.SelectionForeColor = Color.Black
            Next

            For Each col As DataGridViewColumn In dgv締め一覧.Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
                col.Width = 110
            Next

            dgv締め一覧.ClearSelection()
        End With
    End Sub

    '----<<<削除処理>>>--------------------------------------------------

    Private Function Delete締め情報() As Boolean
        ' "0" was already rejected by the click handler, so only an empty value is checked here.
        Dim サービス As String = Getサービス種類()
        If String.IsNullOrEmpty(サービス) Then
            MsgBox("削除処理に失敗しました。(サービス取得エラー)", MsgBoxStyle.Critical)
            Return False
        End If

        Dim sqlWhere As String = Me.GetSql_DeleteWhere(サービス)

        ' Each record matching the key-based WHERE is marked deleted and written back one at a
        ' time. True is returned without checking the individual results.
        Dim listInfo = New SelectUpdate("T_日常業務_サービス開始終了記録", sqlWhere, fc.AdoObj_Upd)
        For Each info As cAdo In listInfo
            info.Delete()
            info.Update()
        Next

        Return True
    End Function

    '----<<<SQL>>>--------------------------------------------------

    Private Function GetSql_Cmb() As String
        Dim sb As New StringBuilder
        sb.Append(" SELECT DISTINCT")
        sb.Append("     [サービス種類]")
        sb.Append(" FROM")
        sb.Append(" T_日常業務_サービス開始終了記録")
        sb.Append(" WHERE")
        sb.Append("         [レコード削除情報] IS NULL")
        sb.Append("     AND [FK_利用者] = " & MakeParmValue(m利用者リスト.mClick利用者_内部キー))
        sb.Append("     AND [記録区分] = " & SHIME_CODE)
        ' The month is compared as text: year, '/', then the month without zero padding on both
        ' sides, so month 3 is "3" in both SQL and VB, never "03".
        sb.Append("     AND convert(varchar, year([対象年月日]), 4) + '/' + convert(varchar, month([対象年月日])) = " & MakeParmValue(Me._選択年月.Year & "/" & Me._選択年月.Month))
        sb.Append(" ORDER BY")
        sb.Append("     [サービス種類]")

        Return sb.ToString
    End Function

    Private Function GetSql_Dgv(ByVal サービス種類 As String) As String
        Dim sb As New StringBuilder

        sb.Append(" SELECT")
        sb.Append("     [記録区分]")
        sb.Append("    ,[対象年月日]")
        sb.Append("    ,[記録日時]")
        sb.Append("    ,[職員名]")
        sb.Append("    ,[氏名]")
        ' Other records on the same dates return a null key, so they are shown but never deleted.
        sb.Append("    ,case [記録区分] when '6.〆' then [更新キー] else null end [更新キー]")
        sb.Append("    ,[時間変更_開始時間]")
        sb.Append("    ,[時間変更_終了時間]")
        sb.Append(" FROM")
        sb.Append(" T_日常業務_サービス開始終了記録")
        sb.Append(" WHERE")
        sb.Append("         [レコード削除情報] IS NULL")
        sb.Append("     AND [FK_利用者] = " & MakeParmValue(m利用者リスト.mClick利用者_内部キー))
        ' Service "15" also shows "78" rows in the outer query. The inner date subquery still
        ' matches only the chosen service.
        If サービス種類 = "15" Then
            sb.Append(" AND [サービス種類] IN ('15', '78')")        '健診 15 78 （一括更新と同一仕様）
        Else
            sb.Append(" AND [サービス種類] = " & MakeParmValue(サービス種類))
        End If

        ' The subquery picks the dates in the month that have a closing record for this user and
        ' service. The outer query then returns every record on those dates, ordered by date and
        ' category.
        sb.Append("     AND [対象年月日] IN (")
        sb.Append("                           SELECT")
        sb.Append("                               [対象年月日]")
        sb.Append("                           FROM")
        sb.Append("                           T_日常業務_サービス開始終了記録")
        sb.Append("                           WHERE")
        sb.Append("                               [レコード削除情報] IS NULL")
        sb.Append("                           AND [FK_利用者] = " & MakeParmValue(m利用者リスト.mClick利用者_内部キー))
        sb.Append("                           AND [サービス種類] = " & MakeParmValue(サービス種類))
        sb.Append("                           AND convert(varchar, year([対象年月日]), 4) + '/' + convert(varchar, month([対象年月日])) = " & MakeParmValue(Me._選択年月.Year & "/" & Me._選択年月.Month))
        sb.Append("                           AND [記録区分] = " & SHIME_CODE)
        sb.Append("                          )")
        sb.Append(" ORDER BY")
        sb.Append("     [対象年月日]")
        sb.Append("    ,[記録区分]")

        Return sb.ToString
    End Function

    Private Function GetSql_DeleteWhere(ByVal サービス種類 As String) As String
        ' The HashSet drops repeated keys before they are joined into the IN list.
        Dim list As New HashSet(Of String)

        'Gridの更新キーからWhere作成(高速化)
        For Each row As DataGridViewRow In Me.dgv締め一覧.Rows
            Dim temp As String = row.Cells("更新キー").Value.ToString
            ' Rows with an empty key (the non-closing rows) are skipped.
            If String.IsNullOrEmpty(temp) = False Then
                list.Add(MakeParmValue(row.Cells("更新キー").Value.ToString))
            End If
        Next

        Dim updateKey As String = String.Join(",", list)

        ' The closing code is checked again, so only closing records are matched even if a key
        ' were shared.
        Return "[更新キー] IN (" & updateKey & ") AND [記録区分] = " & SHIME_CODE
    End Function

    Private Function MakeParmValue(ByVal beforeValue As String) As String
        ' Single quotes are doubled and the value is wrapped in quotes, so O'B becomes 'O''B'.
        Dim afterValue As String = beforeValue.Replace("'", "''")
        afterValue = "'" & afterValue & "'"
        Return afterValue
    End Function

    '----<<<共通>>>--------------------------------------------------

    Private Function Getサービス種類() As String
        Dim cmb As cComboData = cmbサービス.SelectedItem

        ' An empty string is returned when nothing is selected or the item has no key.
        If cmb Is Nothing OrElse cmb.内部キー Is Nothing Then
            Return String.Empty
        End If

        Return cmb.内部キー
    End Function

    Private Function Get記録区分名(ByVal 記録区分コード As String, ByVal 時間変更_開始時間 As String, ByVal 時間変更_終了時間 As String) As String
        Dim 記録区分名 As String = ""

        ' The first two characters of the code are dropped, so "6.〆" becomes "〆". A code shorter
        ' than 3 characters gives an empty name.
        If 記録区分コード.Length >= 3 Then
            記録区分名 &= 記録区分コード.Substring(2, 記録区分コード.Length - 2)
        End If
        If 記録区分コード.Length >= 1 AndAlso 記録区分コード.Substring(0, 1) = "5" Then
            ' In VB, comparing a string with Nothing treats Nothing as an empty string. So "(変)"
            ' is added when either time is non-empty, for codes starting with "5".
            If 時間変更_開始時間 <> Nothing OrElse 時間変更_終了時間 <> Nothing Then
                記録区分名 &= "(変)"
            End If
        End If

        Return 記録区分名
    End Function

End Class
