' A dialog for editing adjustment amounts in a grid bound to `list`, with one row per list item.
' Columns 4 and 6 can be edited only when the row's 公費1負担者番号 or 公費2負担者番号, respectively, is filled
' in. A single click opens the editor, a blank cell becomes 0, and only digits can be typed. The
' caller must fill `list`, bind it as the DataSource and show the dialog; on OK it saves the list
' under a DB lock, as testShow does.
Imports FCLib

Public Class dlg医療_公費負担額調整

    ''' <summary>
    ''' Handlers read list(e.RowIndex), so grid row N must be list item N; binding this list as the
    ''' DataSource keeps that true.
    ''' </summary>
    Public list As New List(Of c医療_請求_公費負担額調整DBデータ)

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub DataGridView1_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit

        Dim dg As DataGridView = DirectCast(sender, DataGridView)
        ' Editing is blocked when the matching 負担者番号 is empty, so a row without 公費2 never accepts
        ' input in column 6.
        If e.ColumnIndex = 4 Then
            e.Cancel = String.IsNullOrEmpty(list(e.RowIndex).公費1負担者番号)
        ElseIf e.ColumnIndex = 6 Then
            e.Cancel = String.IsNullOrEmpty(list(e.RowIndex).公費2負担者番号)
        End If
        If (e.ColumnIndex = 4 OrElse e.ColumnIndex = 6) Then
            If Convert.ToString(DataGridView1(e.ColumnIndex, e.RowIndex).Value) = String.Empty Then
                ' A blank amount becomes 0 so the editor opens on a number rather than an empty
                ' cell.
                DataGridView1(e.ColumnIndex, e.RowIndex).Value = 0

            End If

        End If

    End Sub

    Private Sub dataGridView_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        DataGridView1.BeginEdit(True)
    End Sub
    Private Sub DataGridView1_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        Dim dg As DataGridView = DirectCast(sender, DataGridView)

        ' Example: with 公費1負担者番号 empty and 公費2負担者番号 set, columns 3 and 4 show 公費なし and column 6
        ' turns yellow.
        If (e.ColumnIndex = 3 Or e.ColumnIndex = 4) AndAlso String.IsNullOrEmpty(list(e.RowIndex).公費1負担者番号) _
            OrElse
           (e.ColumnIndex = 5 Or e.ColumnIndex = 6) AndAlso String.IsNullOrEmpty(list(e.RowIndex).公費2負担者番号) Then
            e.Value = "公費なし"
            ' Exiting here skips the yellow highlight and input prompt for cells that have no 公費.
            Exit Sub
        End If
        If (e.ColumnIndex = 4 AndAlso Not String.IsNullOrEmpty(list(e.RowIndex).公費1負担者番号)) _
            OrElse (e.ColumnIndex = 6 AndAlso Not String.IsNullOrEmpty(list(e.RowIndex).公費2負担者番号)) Then
            e.CellStyle.BackColor = Color.Yellow
        End If

        If (e.ColumnIndex = 4 OrElse e.ColumnIndex = 6) Then
            If Convert.ToString(e.Value) = String.Empty Then
                e.Value = "クリックして入力"
                ' Tells the grid the display value is final, so it does not try to format the
                ' prompt text as the cell's value type.
                e.FormattingApplied = True
            End If
        End If

    End Sub
    Private Sub DataGridView1_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        If TypeOf e.Control Is DataGridViewTextBoxEditingControl Then
            Dim dg As DataGridView = DirectCast(sender, DataGridView)

            '全てのKeyPressイベントを削除する
            Dim dataGridViewTextBox As DataGridViewTextBoxEditingControl =
                DirectCast(e.Control, DataGridViewTextBoxEditingControl)
            ' The editing text box is reused across cells, so the filter is removed first;
            ' otherwise it would stack up or stay attached on non-amount columns.
            RemoveHandler dataGridViewTextBox.KeyPress, AddressOf dataGridViewTextBox_KeyPress


            If dg.CurrentCell.OwningColumn.Index = 4 Or dg.CurrentCell.OwningColumn.Index = 6 Then
                AddHandler dataGridViewTextBox.KeyPress, AddressOf dataGridViewTextBox_KeyPress
            End If


        End If
    End Sub
    Private Sub dataGridViewTextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        If e.KeyChar = ChrW(Keys.Back) Then
            '削除キーが押された時は何もしない
            Return
        End If

        ' Backspace is let through above; any other non-digit, including other control characters,
        ' is discarded.
        If e.KeyChar < "0"c Or e.KeyChar > "9"c Then
            '押されたキーが 0～9でない場合は、イベントをキャンセルする
            e.Handled = True

        End If

    End Sub

    Private Sub dlg医療_公費負担額調整_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Clearing the current cell leaves nothing selected on open, so the user's first click is
        ' what starts an edit.
        DataGridView1.CurrentCell = Nothing
    End Sub
    Private Sub testShow()

        Dim dlg As New dlg医療_公費負担額調整

        Call fc_._Init()
        Call mCashManager.ReloadCashData(False)


        '事前に 計算 処理するんだなぁ
        Dim 利用者請求情報 As New c請求_利用者情報(en.請求計算方式.利用提供票別表_方式)
        ' This load provides the plan and actual keys that the next InitLoad needs.
        Call 利用者請求情報.InitLoad("KY000060", #7/1/2016#, en.請求_初期DB読込み_オプション.受給者証画面, True)

        Dim 請求情報 As New c医療_請求_利用者情報
        Call 請求情報.InitLoad("KY000060", #7/1/2016#, en.請求_初期DB読込み_オプション.受給者証画面, 利用者請求情報.DB月単位情報_プラン.PK_XXメイン, 利用者請求情報.DB月単位情報_実績.PK_XXメイン, False)
        Call 請求情報.Calc医療_請求計算_利用者請求書など(en.プランまたは実績.プラン)

        '公費負担額調整 をロード　リストを作る
        Call 請求情報.kouhiTyouseigakuCollector.load公費負担額調整()
        Call 請求情報.kouhiTyouseigakuCollector.make公費負担額調整list()
        dlg.list = 請求情報.kouhiTyouseigakuCollector.list公費負担額調整
        ' Only the designer's columns are used, because the handlers rely on their fixed indices 3
        ' to 6.
        dlg.DataGridView1.AutoGenerateColumns = False
        dlg.DataGridView1.DataSource = dlg.list
        dlg.ShowInTaskbar = True
        ' On Cancel nothing is saved.
        If dlg.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        Dim adoObj As cAdo = AdoObj_Seq
        adoObj = LockDB(en.LOCK_TYPE.NORMAL)
        請求情報.kouhiTyouseigakuCollector.save公費負担額調整(adoObj)
        UnLockDB(adoObj, "", Date.MinValue)

    End Sub
End Class
