' Implements a database maintenance dialog: the user picks a database and table, fills in a
' per-column filter grid, runs a search, and then edits, deletes or copies rows of the result
' grid, or runs free SQL typed into a text box. Each row change is keyed on the 更新キー column, and
' the fDB_ helper functions execute the statements. f_makeColumnList produces column names that
' s_makeFindView turns into filter rows, and f_ShowDataGridView loads query results and re-enables
' cell editing through mIsDB更新不可. The grid handlers read that flag and the ReadOnly state set
' during loading. A last button attaches an .mdf file to the server.
Imports FCLib

Partial Public Class dlgDBメンテナンス
    Inherits System.Windows.Forms.Form

#Region "Form 変数"
    ''' <summary>
    ''' Attach is reported as successful whenever its result differs from this value; nothing in
    ''' this class assigns it, so it holds Integer's default of zero.
    ''' </summary>
    Dim エラー番号_ExecCommand As Integer
    ''' <summary>
    ''' Column names for M_登録情報_サービス事業者 that are left out of the filter grid and dropped from loaded
    ''' results.
    ''' </summary>
    Dim M_サービス事業所情報_読込み不要フィールド名List() As String

    ''' <summary>
    ''' Backing field for mIsDB更新不可; f_ShowDataGridView sets it to False after every load.
    ''' </summary>
    Private m更新Flag As Boolean

    '検索条件


#End Region

#Region "Form Method"
    ''' <summary>
    ''' Returns Nothing when no database is chosen, so callers must check before iterating.
    ''' </summary>
    Private Function f_makeColumnList() As List(Of String)
        Dim M_結果全フィールド名List As New List(Of String)

        If cmbデータベース名.SelectedItem Is Nothing Then Return Nothing
        Dim tableName As String = ""
        ' SelectedIndex -1 leaves tableName empty, and the empty name is still passed to
        ' fDB_GetColumnList.
        If 0 <= cmbテーブル名.SelectedIndex Then tableName = cmbテーブル名.SelectedItem
        M_結果全フィールド名List = fDB_GetColumnList(DirectCast(cmbデータベース名.SelectedItem, String), tableName)

        '先頭へ移動するフィールド 
        Dim FirstFld() As String = {"レコード作成情報", "更新ユーザー情報", "ログ更新情報"}
        ' Each name found is moved to index 0 in turn, so with all three present the order becomes
        ' ログ更新情報, 更新ユーザー情報, レコード作成情報. Exit For is required because the list was just modified
        ' inside its own For Each.
        For Each firstFldName As String In FirstFld
            For Each fld As String In M_結果全フィールド名List
                If firstFldName = fld Then
                    M_結果全フィールド名List.Remove(firstFldName)
                    M_結果全フィールド名List.Insert(0, firstFldName)
                    Exit For
                End If
            Next
        Next

        ' Case-insensitive comparison, unlike the exact match used in s_makeFindView.
        If (UCase("M_登録情報_サービス事業者") = UCase(tableName)) Then
            ' VB Like patterns: for example, a field named 詳細_ランクA matches *_ランク*.
            Dim removeLikeFieldNameList() As String = {"*_ランク*", "詳細_老人福祉施設_*"}
            For Each removeLikeFieldName As String In removeLikeFieldNameList
                Dim IsAgain As Boolean = False
                ' Removing an item invalidates the enumerator, so each removal exits the For Each
                ' and rescans from the start until a full pass removes nothing.
                Do
                    IsAgain = False
                    For Each fld As String In M_結果全フィールド名List
                        If fld Like removeLikeFieldName Then
                            M_結果全フィールド名List.Remove(fld)
                            IsAgain = True
                            Exit For
                        End If
                    Next
                Loop While IsAgain
            Next
        End If

        Return M_結果全フィールド名List
    End Function
    ''' <summary>
    ''' Rebuilds the filter grid: column 0 holds a field name and columns 1 to 4 hold alternative
    ''' filter words that btn検索_Click collects.
    ''' </summary>
    Private Sub s_makeFindView(colList As List(Of String))
        '検索条件を作る
        With view検索条件.Columns
            .Clear()
            .Add("カラム名", "カラム名")
            .Add("フィルタ", "フィルタ")
            .Add("または...", "または...")
            .Add("または...", "または...")
            .Add("または...", "または...")
        End With

        Dim tableName As String = ""
        If cmbテーブル名.SelectedItem IsNot Nothing Then tableName = DirectCast(cmbテーブル名.SelectedItem, String)

        Dim maxSort As Integer = colList.Count * 100
        With view検索条件
            .Rows.Clear()
            Dim nowFld As String
            For Each nowFld In colList
                ' Blank names would create rows with no field to filter, so they are skipped.
                If "" = nowFld Then Continue For
                Dim isOK As Boolean = True
                If tableName = "M_登録情報_サービス事業者" Then
                    For Each ignoreColName As String In M_サービス事業所情報_読込み不要フィールド名List
                        If ignoreColName = nowFld Then
                            isOK = False
                            Exit For
                        End If
                    Next
                End If
                If Not isOK Then Continue For

                Dim row As New DataGridViewRow
                row.CreateCells(view検索条件)
                row.Cells(0).Value = nowFld
                .Rows.Add(row)
            Next
        End With

        ' The name column is widened to 300 after every column is first set to 150.
        For Each col As DataGridViewColumn In view検索条件.Columns
            col.Width = 150
        Next
        view検索条件.Columns(0).Width = 300

        ' The net distance is unchanged; the two moves make the SplitContainer lay out its panels
        ' again after the grid is rebuilt.
        SplitContainer1.SplitterDistance -= 1
        SplitContainer1.SplitterDistance += 1
    End Sub
    ''' <summary>
    ''' Only empties the result grid's columns; new columns come from auto-generation when
    ''' f_ShowDataGridView binds a DataTable.
    ''' </summary>
    Private Sub s_makeDataGridViewColumn(colList As List(Of String))
        'データグリッドビュー初期構築
        With view結果表示.Columns
            .Clear()
        End With

    End Sub
#Region "ダイナミック・カラムセレクと"

    Private Sub DataGridView1_CellValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs)
    End Sub
    ''' <summary>
    ''' DB更新が許されない
    ''' </summary>
    Private Property mIsDB更新不可() As Boolean
        Get
            Return m更新Flag
        End Get
        Set(ByVal value As Boolean)
            ' Writes every change of the flag to the debug output.
            Debug.Print("********" + value.ToString)
            m更新Flag = value
        End Set
    End Property
    ''' <summary>
    ''' Writes an edited cell straight to the table with an UPDATE keyed on the row's 更新キー value,
    ''' and reports the column and the new value in lblMsg when rows were affected.
    ''' </summary>
    Private Sub DataGridView2_CellValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs)
        ' A result made of one DateStr column is display-only, so no update is attempted.
        If 1 = view結果表示.Columns.Count Then
            If LCase("DateStr") = LCase(view結果表示.Columns(0).Name) Then
                Exit Sub
            End If
        End If

        '月次情報は更新不可
        If view結果表示.Columns(e.ColumnIndex).ReadOnly Then Exit Sub
        Dim newVal As String = e.FormattedValue
        ' A DBNull cell compares as "NULL", so typing NULL into an empty cell counts as no change
        ' and sends nothing.
        Dim orgVal As String = IIf(IsDBNull(view結果表示.Rows(e.RowIndex).Cells(e.ColumnIndex).Value), "NULL", Convert.ToString(view結果表示.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue))

        If Not mIsDB更新不可 AndAlso newVal <> orgVal Then
            '一括更新処理
            If 0 >= cmbテーブル名.SelectedIndex Then Exit Sub
            If Not view結果表示.Columns.Contains("更新キー") Then Exit Sub
            Dim updateSql As String = "Update [{0}] Set [{1}] = {2} Where [更新キー] = '{3}'"
            Dim msgstr As String = String.Format(updateSql, CStr(cmbテーブル名.SelectedItem), _
            view結果表示.Columns(e.ColumnIndex).Name, _
            IIf("" <> newVal AndAlso UCase(newVal) <> "NULL", "'" & Replace(newVal, "'", "''") & "'", " NULL"), _
            view結果表示.Rows(e.RowIndex).Cells("更新キー").Value.ToString)

            Dim result As Integer = fDB_ExecCmd(msgstr, False)
            lblMsg.Text = ""
            If 0 < result Then
                lblMsg.Text = String.Format("列「{0}」を'{1}'に更新しました。", view結果表示.Columns(e.ColumnIndex).Name, newVal)
            End If
        End If
    End Sub
    Private Sub DataGridView2_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs)
        If 0 <= view結果表示.CurrentRow.Index Then
        End If
    End Sub

    ''' <summary>
    ''' Enables the delete button once a real row is entered; f_ShowDataGridView and btn検索_Click
    ''' disable it.
    ''' </summary>
    Private Sub dataGridView2_RowEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs)
        If 0 <= e.RowIndex Then btn削除.Enabled = True
    End Sub
    Private Sub DataGridView2_CellPainting(sender As Object, e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles view検索条件.CellPainting, view結果表示.CellPainting
        ' A negative ColumnIndex is the row header, where a 1-based row number is drawn
        ' right-aligned.
        If e.ColumnIndex < 0 And e.RowIndex >= 0 Then
            '行ヘッダのセル描画要求の場合、背景と前景の描画
            e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
            '行番号の表示
            Dim indexRect As Rectangle = e.CellBounds
            indexRect.Inflate(-2, -2)
            TextRenderer.DrawText(e.Graphics, (e.RowIndex + 1).ToString, e.CellStyle.Font, indexRect, e.CellStyle.ForeColor, TextFormatFlags.Right Or TextFormatFlags.VerticalCenter)
            '他の描画処理をしない
            e.Handled = True
        ElseIf 0 <= e.RowIndex Then
            ' 64 is DataGridViewPaintParts.SelectionBackground, so only paint requests that
            ' include the selection background are recolored.
            If 64 = (e.PaintParts And DataGridViewPaintParts.SelectionBackground) Then
                If sender.Equals(view結果表示) Then
                    Dim colName As String = "レコード削除情報"

                    Dim isDeleted_IsExist_Column_ As Boolean = False
                    Dim ii As Integer = 0
                    ' Finds the レコード削除情報 column index by scanning the column names; ii is reused
                    ' below as that index.
                    For ii = 0 To view結果表示.Rows.Item(0).Cells.Count - 1
                        If colName = view結果表示.Columns(ii).Name Then
                            isDeleted_IsExist_Column_ = True
                            Exit For
                        End If
                    Next
                    ' A non-empty deletion value marks the row as logically deleted. The row is
                    ' painted grey: 246 normally, 200 when the whole row is selected, and 192 when
                    ' only this cell is selected.
                    If isDeleted_IsExist_Column_ AndAlso Not view結果表示.Rows(e.RowIndex).Cells(ii).Value Is Nothing AndAlso "" <> view結果表示.Rows(e.RowIndex).Cells(ii).Value.ToString Then
                        Dim backColor As Color = Color.FromArgb(246, 246, 246)
                        If (view結果表示.Rows(e.RowIndex).Selected) Then
                            backColor = Color.FromArgb(200, 200, 200)
                        ElseIf (view結果表示.Rows(e.RowIndex).Cells(e.ColumnIndex).Selected) Then
                            backColor = Color.FromArgb(192, 192, 192)
                        End If

                        Using grayBrush As SolidBrush = New SolidBrush(backColor)
                            e.Graphics.FillRectangle(grayBrush, e.CellBounds)
                        End Using
                        '背景以外の描画
                        e.Paint(e.ClipBounds, e.PaintParts And Not DataGridViewPaintParts.Background)
                        '描画が完了したことを知らせる
                        e.Handled = True
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Binds a query result to the result grid, formats its columns, and reopens editing; it
    ''' returns True whenever it returns.
    ''' </summary>
    Private Function f_ShowDataGridView(sql文 As String, Optional is接続時にDB名を含めない As Boolean = False) As Boolean
        Dim ds As DataSet = fDB_Select2DataSet(sql文, is接続時にDB名を含めない)
        ' A failed or empty query clears the grid instead of keeping stale rows.
        If ds Is Nothing Then
            view結果表示.DataSource = Nothing
        Else
            Dim baseDt As DataTable = ds.Tables.Item(0)
            Using vc As New cWaitカーソル(Me, True)
                Try
                    Dim selectTable As String = DirectCast(cmbテーブル名.SelectedItem, String)
                    ' The listed columns are removed only when 詳細_痴呆共同_夜間勤務条件 is present, used as
                    ' a sign that the result carries that group of fields.
                    If UCase("M_登録情報_サービス事業者") = UCase(selectTable) Then
                        Dim isExistTargetField As Boolean = False
                        For Each dtCol As DataColumn In baseDt.Columns
                            If "詳細_痴呆共同_夜間勤務条件" = dtCol.ColumnName Then
                                isExistTargetField = True
                                Exit For
                            End If
                        Next
                        If (isExistTargetField) Then
                            For Each removeName As String In M_サービス事業所情報_読込み不要フィールド名List
                                baseDt.Columns.Remove(removeName)
                            Next
                        End If
                    End If
                    view結果表示.DataSource = baseDt

                    Dim dgc As DataGridViewColumn
                    For ci As Integer = 0 To baseDt.Columns.Count - 1
                        Dim dc As DataColumn = baseDt.Columns(ci)
                        dgc = view結果表示.Columns(ci)
                        If LCase(dc.DataType.Name) = "datetime" Then
                            '制御された形式
                            dgc.DefaultCellStyle.Format = "yyyy/MM/dd HH:mm:ss"
                            dgc.Width = 120
                        Else
                            dgc.DefaultCellStyle.Format = ""

                            '非制御形式
                            '次に来るサイズは、「文字幅」を元にした「ピクセル数」を表します。
                            If dgc.Name = "更新キー" Then
                                dgc.Width = 230
                            ElseIf 0 < InStr(dgc.Name, "_メイン") Then
                                dgc.Width = 108
                            ElseIf "レコード削除情報" = dgc.Name OrElse _
                                "レコード更新情報" = dgc.Name OrElse _
                                "レコード作成情報" = dgc.Name Then
                                dgc.Width = 120
                            Else
                                ' Other columns keep their default width.
                                Continue For
                            End If
                        End If
                    Next
                Catch ex As Exception
                    ' Any exception here, including removing a missing column, is swallowed; only
                    ' a message containing 65535 is shown to the user.
                    If 0 < InStr(ex.Message, "65535") Then
                        MsgBox("フィールド数が多すぎます。")
                    End If
                End Try

                lblMsg.Text = Math.Max(0, view結果表示.RowCount - 0) & "件、見つかりました。"
            End Using
            Dim col As DataGridViewColumn
            ' Key and image columns become read-only, which makes the validating handler skip them
            ' and prevents updates through them.
            For Each col In view結果表示.Columns
                If "更新キー" = col.Name OrElse
                    TypeOf col Is DataGridViewImageColumn Then
                    col.ReadOnly = True
                End If
            Next

            view結果表示.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            view結果表示.ColumnHeadersHeight = 32
            view結果表示.RowHeadersWidth = 60
            view結果表示.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)

        End If

        ' Editing is allowed again only after a load finishes, and delete waits until a row is
        ' entered.
        mIsDB更新不可 = False
        btn削除.Enabled = False
        Return True
    End Function
#End Region
#End Region
#Region "ボタンイベント"
    ''' <summary>
    ''' Runs the generated SELECT and then records the non-empty filter words of each condition row
    ''' in mDic検索条件_フィールド対応表.
    ''' </summary>
    Private Sub btn検索_Click(sender As Object, e As System.EventArgs) Handles btn検索.Click
        If 0 >= cmbテーブル名.SelectedIndex Then
            MsgBox("テーブルを選択して下さい。")
            Exit Sub
        End If

        ' Val returns 0 for non-numeric text, so a blank limit box passes 0 as the record limit.
        Dim sql文 As String = fDB_MakeSQL文(enSQL文_タイプ.Select文, CInt(Val(txtLimitレコード数.Text)), True)


        btn削除.Enabled = False

        f_ShowDataGridView(sql文)
        s_remove最終行()

        For Each row As DataGridViewRow In view検索条件.Rows
            Dim dbColName As String = f_convertDBカラム名(row.Cells(0).Value)

            Dim wordList As New List(Of String)
            For ii As Integer = 1 To row.Cells.Count - 1
                Dim word As String = ""
                ' A Nothing value gives a Nothing word, which VB compares as equal to "", so it is
                ' skipped like an empty cell.
                If Not IsDBNull(row.Cells(ii).Value) Then word = row.Cells(ii).Value
                If "" = word Then Continue For
                wordList.Add(word)
            Next
            ' Rows without any filter word leave the dictionary untouched; otherwise the word list
            ' replaces any existing entry for that column.
            If (0 = wordList.Count) Then Continue For

            If mDic検索条件_フィールド対応表.ContainsKey(dbColName) Then
                mDic検索条件_フィールド対応表(dbColName) = wordList
            Else
                mDic検索条件_フィールド対応表.Add(dbColName, wordList)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Turns off the grid's trailing new-row placeholder by setting AllowNew on the DataView behind
    ''' the bound DataTable.
    ''' </summary>
    Private Sub s_remove最終行()
        If view結果表示.DataSource Is Nothing Then Exit Sub
        ' CurrencyManager を取得  
        Dim bs As CurrencyManager = CType(view結果表示.BindingContext(view結果表示.DataSource, view結果表示.DataMember), CurrencyManager)
        ' DataView を取得  
        Dim dv As DataView = CType(bs.List, DataView)
        ' 新しい行の追加を拒否  
        dv.AllowNew = False
    End Sub
    Private Sub btn削除_Click(sender As Object, e As System.EventArgs) Handles btn削除.Click
        If 0 >= cmbテーブル名.SelectedIndex Then
            MsgBox("テーブル名を選択して下さい。")
            Exit Sub
        End If

        If view結果表示.CurrentRow Is Nothing Then
            MsgBox("行を選択して下さい。")
            Exit Sub
        End If

        Dim sqlStr As New cSqlString
        For Each row As DataGridViewRow In view結果表示.Rows
            ' Takes every selected row plus the current row, even when the current row is not
            ' selected.
            If row.Selected OrElse row.Equals(view結果表示.CurrentRow) Then
                sqlStr.Add(row.Cells("更新キー").Value.ToString, "'", ",", "")
            End If
        Next
        If sqlStr.IsEmpty Then Exit Sub

        If MsgBoxResult.No = MsgBox(sqlStr.List.Length & "行を削除しますか？", MsgBoxStyle.YesNo) Then Exit Sub

        lblMsg.Text = ""
        ' The WHERE text is produced by cSqlString from the collected 更新キー values; after a
        ' successful delete the search runs again to refresh the grid.
        Dim result As Integer = fDB_ExecCmd(String.Format("Delete From [{0}] Where {1}", CStr(cmbテーブル名.SelectedItem), sqlStr.Text("更新キー", False, False)), False)
        If 0 < result Then
            btn検索_Click(sender, e)
            MsgBox(result & "行 削除しました。")
            lblMsg.Text = result & "行 削除しました。"
        End If
    End Sub
    ''' <summary>
    ''' Copies the chosen rows by building one INSERT per row from the grid values.
    ''' </summary>
    Private Sub btn行複写_Click(sender As Object, e As System.EventArgs) Handles btn行複写.Click
        If 0 >= cmbテーブル名.SelectedIndex Then
            MsgBox("テーブル名を選択して下さい。")
            Exit Sub
        End If

        If view結果表示.CurrentRow Is Nothing Then
            MsgBox("行を選択して下さい。")
            Exit Sub
        End If

        Dim sqlStr As New cSqlString
        For Each row As DataGridViewRow In view結果表示.Rows
            If row.Selected OrElse row.Equals(view結果表示.CurrentRow) Then
                Dim fld As String = ""
                Dim vl As String = ""
                For ii As Integer = 0 To view結果表示.Columns.Count - 1
                    ' 更新キー is left out of both the field list and the value list, so the copy does
                    ' not carry the source row's key.
                    If "更新キー" = view結果表示.Columns(ii).Name Then Continue For
                    If "" <> fld Then
                        fld = fld & ","
                        vl = vl & ","
                    End If
                    fld = fld & "[" & view結果表示.Columns(ii).Name & "]"
                    ' DBNull turns into an empty string here, so null cells are inserted as NULL;
                    ' empty strings become NULL as well.
                    If "" = row.Cells(ii).Value.ToString Then
                        vl = vl & "NULL"
                    ElseIf TypeOf row.Cells(ii).Value Is Byte() Then
                        ' Binary values become hex literals: bytes 1 and 171 give "01-AB", which
                        ' becomes 0x01AB.
                        vl = vl & "0x" & BitConverter.ToString(DirectCast(row.Cells(ii).Value, Byte())).Replace("-", "")
                    Else
                        vl = vl & "'" & Replace(row.Cells(ii).Value.ToString, "'", "''") & "'"
                    End If
                Next
                sqlStr.Add(fld, "'", ",", vl)
            End If
        Next
        If sqlStr.IsEmpty Then Exit Sub

        If MsgBoxResult.No = MsgBox(sqlStr.List.Length & "行を複写しますか？", MsgBoxStyle.YesNo) Then Exit Sub

        lblMsg.Text = ""
        Dim result As Integer = 0
        ' List and ExtraList are parallel, so entry ii pairs a field list with its values. The
        ' per-row affected counts are summed for the message.
        For ii As Integer = 0 To sqlStr.List.Length - 1
            result = result + fDB_ExecCmd(String.Format("Insert Into [{0}] ({1}) Values ({2})", CStr(cmbテーブル名.SelectedItem), sqlStr.List(ii), sqlStr.ExtraList(ii)), False)
        Next
        If 0 < result Then
            btn検索_Click(sender, e)
            MsgBox(result & "行 複写しました。")
            lblMsg.Text = result & "行 複写しました。"
        End If
    End Sub
    Private Sub btnUpdate文の組立て_Click(sender As Object, e As System.EventArgs) Handles btnUpdate文の組立て.Click
        ' The builder buttons pass -1 as the limit and only fill txtSQL文; nothing is executed
        ' until btnSQL文の実行 is clicked.
        txtSQL文.Text = fDB_MakeSQL文(enSQL文_タイプ.Update文, -1, True)
    End Sub

    Private Sub btnDelete文の組立て_Click(sender As Object, e As System.EventArgs) Handles btnDelete文の組立て.Click
        txtSQL文.Text = fDB_MakeSQL文(enSQL文_タイプ.Delete文, -1, True)
    End Sub

    Private Sub btnSelect文の組立て_Click(sender As Object, e As System.EventArgs) Handles btnSelect文の組立て.Click
        txtSQL文.Text = fDB_MakeSQL文(enSQL文_タイプ.Select文, -1, True)
    End Sub
    Private Sub btnSelectCount文の組立て_Click(sender As Object, e As System.EventArgs) Handles btnSelectCount文.Click
        txtSQL文.Text = fDB_MakeSQL文(enSQL文_タイプ.SelectCount文, -1, True)
    End Sub
    Private Sub btnSelectMax文の組立て_Click(sender As Object, e As System.EventArgs) Handles btnSelectMax文.Click
        txtSQL文.Text = fDB_MakeSQL文(enSQL文_タイプ.SelectMax文, -1, True)
    End Sub
    Private Sub btnSelectMin文の組立て_Click(sender As Object, e As System.EventArgs) Handles btnSelectMin文.Click
        txtSQL文.Text = fDB_MakeSQL文(enSQL文_タイプ.SelectMin文, -1, True)
    End Sub
    Private Sub btnSQL文の実行_Click(sender As Object, e As System.EventArgs) Handles btnSQL文の実行.Click
        If MsgBoxResult.No = MsgBox("SQL文を実行しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question) Then Exit Sub

        Dim tmpSql文 As String = Trim(txtSQL文.Text)
        ' A GO that starts a line, in any of its four casings, becomes a semicolon so the script
        ' is sent as a single command.
        tmpSql文 = Replace(tmpSql文, vbCrLf & "GO", ";")
        tmpSql文 = Replace(tmpSql文, vbCrLf & "go", ";")
        tmpSql文 = Replace(tmpSql文, vbCrLf & "Go", ";")
        tmpSql文 = Replace(tmpSql文, vbCrLf & "gO", ";")
        ' Text that starts with "SELECT " or that contains sp_helpfile is shown in the grid;
        ' everything else is executed and reported by row count.
        If "SELECT " = UCase(Mid(tmpSql文, 1, 7)) OrElse 0 < InStr(LCase(tmpSql文), "sp_helpfile") Then
            'SELECT実行
            f_ShowDataGridView(txtSQL文.Text)
            If 0 < view結果表示.Rows.Count Then
                s_remove最終行()
            End If
        Else
            Dim result As Integer = 0
            ' Holding Shift while clicking runs the statement through the non-transaction helper.
            If My.Computer.Keyboard.ShiftKeyDown Then
                result = fDB_ExecCmd_トランザクションなし(tmpSql文)
            Else
                result = fDB_ExecCmd(tmpSql文, False)
            End If
            If 0 < result Then
                MsgBox(result & "行 処理しました。")
                lblMsg.Text = result & "行 処理しました。"
            End If
        End If
    End Sub
    Private Sub btnアタッチDB_Click(sender As Object, e As System.EventArgs) Handles btnアタッチDB.Click
        With OpenFileDialog1
            .CheckFileExists = True
            .CheckPathExists = True
            .DefaultExt = "mdf"
            '「mdf」がデフォルトの拡張子
            .InitialDirectory = ""
            '最初に表示されるフォルダ名
            .Filter = "SQL Server MDF ファイル(*.mdf)|*.mdf|全てのファイル(*.*)|*.*"
            '表示されるファイルのフィルタ
            If DialogResult.Cancel = .ShowDialog() Then Exit Sub
            If 0 = InStr(LCase(.FileName), ".mdf") Then MsgBox("ファイル拡張子が、「mdf」ではありません。") : Exit Sub
            ' Derives the database name from the file name: C:\data\Sample.MDF gives sample.
            Dim dbName As String = Mid(.FileName, InStrRev(.FileName, "\") + 1)
            dbName = Replace(LCase(dbName), ".mdf", "")
            If MsgBoxResult.No = MsgBox("「" & dbName & "」 をアタッチしますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question) Then Exit Sub

            ' The log path is the lowercased full path with .mdf replaced by _log.ldf. An existing
            ' log is renamed to .bak, and an older .bak is deleted first.
            Dim logFileName As String = Replace(LCase(.FileName), ".mdf", "_log.ldf")
            If fc.fファイル関係.Isファイルが存在(logFileName) Then
                Dim bakName As String = logFileName & ".bak"
                If fc.fファイル関係.Isファイルが存在(bakName) Then fc.fファイル関係.ファイルを削除(bakName)
                fc.fファイル関係.ファイルの変名(logFileName, bakName)
            End If

            ' Quotes inside the name and path are doubled before they are placed into the
            ' sp_attach_db call.
            Dim result As Integer = fDB_ExecCmd_アタッチデタッチ専用("sp_attach_db '" & Replace(dbName, "'", "''") & "','" & Replace(.FileName, "'", "''") & "'")
            If エラー番号_ExecCommand <> result Then
                MsgBox("アタッチが成功しました。")
            End If
        End With
    End Sub
#End Region
End Class
