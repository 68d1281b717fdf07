Partial Public Class dlgDBメンテナンス

    ''' <summary>The login dialog's database, listed first and chosen again when the dialog opens once more.</summary>
    Public ログイン_データベース名 As String = ""

    ''' <summary>The kind of SQL statement fDB_MakeSQL文 builds from the chosen table and conditions.</summary>
    Private Enum enSQL文_タイプ
        Select文
        SelectCount文
        SelectMax文
        SelectMin文
        Delete文
        Update文
    End Enum

    ''' <summary>The form's and the grids' sizes at the first Resize (Form_Resize keeps the margin).</summary>
    Private mStartWidth As Integer
    Private mStartViewWidth As Integer
    Private mStartHeight As Integer
    Private mStartViewHieght As Integer

    ''' <summary>The dummy one-row query has been shown (tblComboClick, once per dialog).</summary>
    Private mIs最初のダミーView初期化済み As Boolean
    Private dummyBitmap As Bitmap

    ''' <summary>The DB column a search-condition row stands for (its first cell).</summary>
    Private Function f_convertDBカラム名(cellValue As Object) As String
        If cellValue Is Nothing OrElse IsDBNull(cellValue) Then Return ""
        Return CStr(cellValue)
    End Function

End Class

Partial Public Class dlgDBメンテナンス

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The dialog's controls: the database/table choice, record limit, search/delete/copy buttons and the
    ''' table shortcuts (top); the search conditions over the results (split, resized with the form); the
    ''' SQL text with its builders; detach/attach/delete of databases; and the two grids' right-click menus.
    ''' </summary>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim btn = Function(text As String, x As Integer, y As Integer, w As Integer) New Button With {.Text = text, .Location = New Point(x, y), .Size = New Size(w, 24), .UseVisualStyleBackColor = True}
        Dim lbl = Function(text As String, x As Integer, y As Integer) New Label With {.Text = text, .Location = New Point(x, y + 4), .AutoSize = True}

        Panel1 = New Panel With {.Dock = DockStyle.Top, .Height = 150}
        lblコンピュータ名 = lbl("の一覧：", 8, 6)
        cmbデータベース名 = New ComboBox With {.Location = New Point(110, 6), .Size = New Size(260, 24), .DropDownStyle = ComboBoxStyle.DropDownList}
        Label2 = lbl("テーブル：", 380, 6)
        cmbテーブル名 = New ComboBox With {.Location = New Point(450, 6), .Size = New Size(300, 24), .DropDownStyle = ComboBoxStyle.DropDownList}
        Label1 = lbl("最大件数：", 760, 6)
        txtLimitレコード数 = New TextBox With {.Location = New Point(830, 6), .Size = New Size(60, 24)}
        btn検索 = btn("検索", 8, 36, 80)
        btn削除 = btn("削除", 92, 36, 80)
        btn行複写 = btn("行複写", 176, 36, 80)
        btnDBカラムメンテナンス = btn("DBカラムメンテナンス", 260, 36, 150)
        lblMsg = New Label With {.Location = New Point(420, 40), .AutoSize = True}

        ' The table shortcuts (evButton1_6Click opens the table its caption names).
        GroupBox2 = New GroupBox With {.Text = "テーブル", .Location = New Point(8, 64), .Size = New Size(560, 80)}
        TableLayoutPanel2 = New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 5, .RowCount = 2}
        Button1 = btn("利用者", 0, 0, 100) : Button2 = btn("サービス計画管理", 0, 0, 100)
        Button3 = btn("予定管理", 0, 0, 100) : Button4 = btn("日常業務", 0, 0, 100)
        Button5 = btn("実績管理", 0, 0, 100) : Button6 = btn("期間管理", 0, 0, 100)
        Button7 = btn("居住サービス", 0, 0, 100) : Button8 = btn("売掛入金", 0, 0, 100)
        Button9 = btn("サービス事業所", 0, 0, 100)
        ' No caption of Button10 is known from the code: it stays hidden.
        Button10 = btn("", 0, 0, 100) : Button10.Visible = False
        TableLayoutPanel2.Controls.AddRange({Button1, Button2, Button3, Button4, Button5, Button6, Button7, Button8, Button9, Button10})
        GroupBox2.Controls.Add(TableLayoutPanel2)

        ' Detach/attach/delete a database: the group opens with chk有効にする on the server.
        Panel2 = New Panel With {.Location = New Point(580, 36), .Size = New Size(410, 108)}
        chk有効にする = New CheckBox With {.Text = "デタッチ・アタッチを有効にする", .Location = New Point(0, 0), .AutoSize = True}
        GroupBox1 = New GroupBox With {.Text = "データベース", .Location = New Point(0, 24), .Size = New Size(400, 80)}
        cmbデタッチ専用データベース一覧 = New ComboBox With {.Location = New Point(8, 18), .Size = New Size(384, 24), .DropDownStyle = ComboBoxStyle.DropDownList}
        btnデタッチDB = btn("デタッチ", 8, 48, 100)
        btnアタッチDB = btn("アタッチ...", 112, 48, 100)
        btnデータベースの削除 = btn("データベースの削除", 216, 48, 176)
        GroupBox1.Controls.AddRange({cmbデタッチ専用データベース一覧, btnデタッチDB, btnアタッチDB, btnデータベースの削除})
        Panel2.Controls.AddRange({chk有効にする, GroupBox1})
        Panel1.Controls.AddRange({lblコンピュータ名, cmbデータベース名, Label2, cmbテーブル名, Label1, txtLimitレコード数, btn検索, btn削除, btn行複写, btnDBカラムメンテナンス, lblMsg, GroupBox2, Panel2})

        ' The search conditions (column name, then alternatives) over the results.
        view検索条件 = New DataGridView With {.Dock = DockStyle.Fill, .RowHeadersWidth = 50}
        view結果表示 = New DataGridView With {.Dock = DockStyle.Fill}
        SplitContainer1 = New SplitContainer With {.Dock = DockStyle.Fill, .Orientation = Orientation.Horizontal}
        SplitContainer1.Panel1.Controls.Add(view検索条件)
        SplitContainer1.Panel2.Controls.Add(view結果表示)
        ToolStripContainer1 = New ToolStripContainer With {.Location = New Point(0, 150), .Size = New Size(1000, 440)}
        ToolStripContainer1.ContentPanel.Controls.Add(SplitContainer1)

        ' The SQL text and its builders.
        Panel3 = New Panel With {.Location = New Point(0, 594), .Size = New Size(1000, 92), .Anchor = AnchorStyles.Left Or AnchorStyles.Bottom}
        Label3 = lbl("SQL文：", 8, 0)
        txtSQL文 = New TextBox With {.Location = New Point(70, 0), .Size = New Size(620, 88), .Multiline = True, .ScrollBars = ScrollBars.Vertical}
        btnSelect文の組立て = btn("Select文", 700, 0, 96)
        btnSelectCount文 = btn("Count", 800, 0, 96)
        btnSelectMax文 = btn("Max", 700, 30, 96)
        btnSelectMin文 = btn("Min", 800, 30, 96)
        btnUpdate文の組立て = btn("Update文", 700, 60, 96)
        btnDelete文の組立て = btn("Delete文", 800, 60, 96)
        btnSQL文の実行 = btn("実行", 900, 0, 90)
        Panel3.Controls.AddRange({Label3, txtSQL文, btnSelect文の組立て, btnSelectCount文, btnSelectMax文, btnSelectMin文, btnUpdate文の組立て, btnDelete文の組立て, btnSQL文の実行})

        TableLayoutPanel1 = New TableLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 34, .ColumnCount = 1}
        Cancel_Button = New Button With {.Text = "閉じる", .Size = New Size(90, 26), .Anchor = AnchorStyles.Right, .DialogResult = DialogResult.Cancel}
        TableLayoutPanel1.Controls.Add(Cancel_Button)

        OpenFileDialog1 = New OpenFileDialog With {.Filter = "データベース (*.mdf)|*.mdf|すべて (*.*)|*.*"}

        ' Right-click menus: conditions of the search view, values of the result view.
        条件_Equal = New ToolStripMenuItem("= 値")
        条件_Equal日付 = New ToolStripMenuItem("= 日付")
        条件_Between = New ToolStripMenuItem("BETWEEN 値 AND 値")
        条件_Between日付 = New ToolStripMenuItem("BETWEEN 日付 AND 日付")
        条件_Like = New ToolStripMenuItem("LIKE あいまい")
        条件_In = New ToolStripMenuItem("In (値,...)")
        条件_IsNull = New ToolStripMenuItem("IS NULL")
        条件_IsNotNuLL = New ToolStripMenuItem("IS NOT NULL")
        条件_Equal_FK_利用者 = New ToolStripMenuItem("FK_利用者 = 選択中の利用者")
        条件_Equal_FK_事業所 = New ToolStripMenuItem("FK_事業所 = 選択中の事業所")
        条件_Equal_メインキー = New ToolStripMenuItem("メインキー = 結果ビューの行")
        結果ビューから値を取得 = New ToolStripMenuItem("結果ビューから値を取得")
        ToolStripSeparator2 = New ToolStripSeparator()
        検索条件を全てクリア = New ToolStripMenuItem("検索条件を全てクリア")
        個別の検索条件をクリア = New ToolStripMenuItem("個別の検索条件をクリア")
        ToolStripSeparator3 = New ToolStripSeparator()
        選択フィールドを非表示にするToolStripMenuItem = New ToolStripMenuItem("選択フィールドを非表示にする")
        選択フィールドを表示するToolStripMenuItem = New ToolStripMenuItem("選択フィールドを表示する")
        menu検索Viewでの右クリックメニュー = New ContextMenuStrip(components)
        menu検索Viewでの右クリックメニュー.Items.AddRange({条件_Equal, 条件_Equal日付, 条件_Between, 条件_Between日付, 条件_Like, 条件_In, 条件_IsNull, 条件_IsNotNuLL,
                                                      条件_Equal_FK_利用者, 条件_Equal_FK_事業所, 条件_Equal_メインキー, 結果ビューから値を取得, ToolStripSeparator2,
                                                      検索条件を全てクリア, 個別の検索条件をクリア, ToolStripSeparator3, 選択フィールドを非表示にするToolStripMenuItem, 選択フィールドを表示するToolStripMenuItem})

        ToolStripMenuItem1 = New ToolStripMenuItem("検索条件に指定する")
        検索条件に指定する否定条件ToolStripMenuItem = New ToolStripMenuItem("検索条件に指定する（否定条件）")
        検索条件に指定するあいまいToolStripMenuItem = New ToolStripMenuItem("検索条件に指定する（あいまい）")
        ToolStripSeparator1 = New ToolStripSeparator()
        値をコピー = New ToolStripMenuItem("値をコピー")
        コピーToolStripMenuItem = New ToolStripMenuItem("行をコピー")
        ToolStripSeparator4 = New ToolStripSeparator()
        行を削除ToolStripMenuItem = New ToolStripMenuItem("行を削除")
        menu結果Viewでの右クリックメニュー = New ContextMenuStrip(components)
        menu結果Viewでの右クリックメニュー.Items.AddRange({ToolStripMenuItem1, 検索条件に指定する否定条件ToolStripMenuItem, 検索条件に指定するあいまいToolStripMenuItem,
                                                      ToolStripSeparator1, 値をコピー, コピーToolStripMenuItem, ToolStripSeparator4, 行を削除ToolStripMenuItem})

        Name = "dlgDBメンテナンス"
        Text = "DBメンテナンス"
        ClientSize = New Size(1000, 720)
        StartPosition = FormStartPosition.Manual
        CancelButton = Cancel_Button
        Controls.AddRange({ToolStripContainer1, Panel3, Panel1, TableLayoutPanel1})
    End Sub

    ''' <summary>Forced column update of the database, as Shift at the login's OK does.</summary>
    Private Sub btnDBカラムメンテナンス_Click(sender As Object, e As EventArgs) Handles btnDBカラムメンテナンス.Click
        If MsgBoxResult.No = MsgBox("DBのカラムのメンテナンスを行いますか？", MsgBoxStyle.YesNo) Then Exit Sub
        Using New cWaitカーソル(Me, True)
            mMaintenance.Is強制DBカラム更新チェック = True
            Try
                mMaintenance.DoMaintenance(Nothing, Nothing, False)
            Finally
                mMaintenance.Is強制DBカラム更新チェック = False
            End Try
        End Using
        lblMsg.Text = "DBのカラムを更新しました。"
    End Sub

    ''' <summary>The shortcut Button10 opens a table the way its siblings do.</summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        evButton1_6Click(sender, e)
    End Sub

    ''' <summary>Binary columns show the blank image instead of the grid's error image.</summary>
    Private Sub view結果表示_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles view結果表示.CellFormatting
        If TypeOf view結果表示.Columns(e.ColumnIndex) Is DataGridViewImageColumn Then
            e.Value = dummyBitmap
            e.FormattingApplied = True
        End If
    End Sub

    Private Sub dlgDBメンテナンス_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        dummyBitmap.Dispose()
    End Sub

    ''' <summary>The search view's menu: puts a condition into the current cell, or clears or picks columns.</summary>
    Private Sub 検索View_右クリック(sender As Object, e As EventArgs)
        Dim item As ToolStripItem = menu検索Viewでの右クリックメニュー.GetItemAt(menu検索Viewでの右クリックメニュー.PointToClient(Cursor.Position))
        Dim cell As DataGridViewCell = view検索条件.CurrentCell
        If item Is Nothing OrElse cell Is Nothing Then Exit Sub
        Dim row As DataGridViewRow = view検索条件.Rows(cell.RowIndex)
        If cell.ColumnIndex = 0 Then cell = row.Cells(1)
        Dim v As String = Replace(CStr(If(IsDBNull(cell.Value), "", If(cell.Value, ""))), "'", "''")
        Dim today As String = Format(fc.d日付関係.当日(False), "yyyy/MM/dd")

        If item Is 条件_Equal Then
            cell.Value = "= '" & v & "'"
        ElseIf item Is 条件_Equal日付 Then
            cell.Value = "BETWEEN '" & today & "' AND '" & today & " 23:59:59'"
        ElseIf item Is 条件_Between Then
            cell.Value = "BETWEEN '" & v & "' AND '" & v & "'"
        ElseIf item Is 条件_Between日付 Then
            cell.Value = "BETWEEN '" & today & "' AND '" & today & " 23:59:59'"
        ElseIf item Is 条件_Like Then
            cell.Value = "LIKE '%" & v & "%'"
        ElseIf item Is 条件_In Then
            cell.Value = "In ('" & v & "')"
        ElseIf item Is 条件_IsNull Then
            cell.Value = "IS NULL"
        ElseIf item Is 条件_IsNotNuLL Then
            cell.Value = "IS NOT NULL"
        ElseIf item Is 条件_Equal_FK_利用者 Then
            Set検索条件("FK_利用者", mFirstCare_共通情報.Selected利用者Key)
        ElseIf item Is 条件_Equal_FK_事業所 Then
            Set検索条件("FK_事業所", mFirstCare_共通情報.Selected事業所Key)
        ElseIf item Is 条件_Equal_メインキー OrElse item Is 結果ビューから値を取得 Then
            ' The value of the current result row in this row's column (メインキー: the column ending in _メイン).
            Dim colName As String = f_convertDBカラム名(row.Cells(0).Value)
            If item Is 条件_Equal_メインキー Then
                colName = ""
                For Each c As DataGridViewColumn In view結果表示.Columns
                    If c.Name.EndsWith("_メイン") Then colName = c.Name : Exit For
                Next
            End If
            If "" <> colName AndAlso view結果表示.CurrentRow IsNot Nothing AndAlso view結果表示.Columns.Contains(colName) Then
                Set検索条件(colName, CStr(If(IsDBNull(view結果表示.CurrentRow.Cells(colName).Value), "", view結果表示.CurrentRow.Cells(colName).Value)))
            End If
        ElseIf item Is 検索条件を全てクリア Then
            For Each r As DataGridViewRow In view検索条件.Rows
                For i As Integer = 1 To r.Cells.Count - 1 : r.Cells(i).Value = Nothing : Next
            Next
        ElseIf item Is 個別の検索条件をクリア Then
            For i As Integer = 1 To row.Cells.Count - 1 : row.Cells(i).Value = Nothing : Next
        ElseIf item Is 選択フィールドを非表示にするToolStripMenuItem Then
            ' fDB_MakeSQL文 selects the rows whose name is black (none black: all columns).
            If Not view検索条件.Rows.Cast(Of DataGridViewRow).Any(Function(r) r.Cells(0).Style.ForeColor.ToArgb() = Color.Black.ToArgb()) Then
                For Each r As DataGridViewRow In view検索条件.Rows : r.Cells(0).Style.ForeColor = Color.Black : Next
            End If
            row.Cells(0).Style.ForeColor = Color.Gray
        ElseIf item Is 選択フィールドを表示するToolStripMenuItem Then
            row.Cells(0).Style.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>The result view's menu: the current value as a search condition, copying, deleting rows.</summary>
    Private Sub 結果View_右クリック(sender As Object, e As EventArgs)
        Dim item As ToolStripItem = menu結果Viewでの右クリックメニュー.GetItemAt(menu結果Viewでの右クリックメニュー.PointToClient(Cursor.Position))
        Dim cell As DataGridViewCell = view結果表示.CurrentCell
        If item Is Nothing OrElse cell Is Nothing Then Exit Sub
        Dim colName As String = view結果表示.Columns(cell.ColumnIndex).Name
        Dim v As String = CStr(If(IsDBNull(cell.Value), "", If(cell.Value, "")))

        If item Is ToolStripMenuItem1 Then
            Set検索条件(colName, v)
        ElseIf item Is 検索条件に指定する否定条件ToolStripMenuItem Then
            Set検索条件(colName, "<> '" & Replace(v, "'", "''") & "'")
        ElseIf item Is 検索条件に指定するあいまいToolStripMenuItem Then
            Set検索条件(colName, "LIKE '%" & Replace(v, "'", "''") & "%'")
        ElseIf item Is 値をコピー Then
            If "" <> v Then Clipboard.SetText(v)
        ElseIf item Is コピーToolStripMenuItem Then
            Dim values As New List(Of String)
            For Each c As DataGridViewCell In view結果表示.Rows(cell.RowIndex).Cells
                values.Add(CStr(If(IsDBNull(c.Value), "", If(c.Value, ""))))
            Next
            Clipboard.SetText(String.Join(vbTab, values))
        ElseIf item Is 行を削除ToolStripMenuItem Then
            btn削除_Click(sender, e)
        End If
    End Sub

    ''' <summary>Puts the condition into the first empty alternative of the column's search row.</summary>
    Private Sub Set検索条件(colName As String, condition As String)
        For Each r As DataGridViewRow In view検索条件.Rows
            If f_convertDBカラム名(r.Cells(0).Value) <> colName Then Continue For
            For i As Integer = 1 To r.Cells.Count - 1
                If "" = CStr(If(IsDBNull(r.Cells(i).Value), "", If(r.Cells(i).Value, ""))) OrElse i = r.Cells.Count - 1 Then
                    r.Cells(i).Value = condition
                    Exit Sub
                End If
            Next
        Next
    End Sub

End Class
