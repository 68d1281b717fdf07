' Shows a grid of 総合事業 service codes in which the user ticks the codes to bill, and converts that
' selection to and from a slash-separated string. SetDataList fills the grid from the code list
' and marks the rows found in the string saved on mData. It then sets which cells of each row can
' be edited and hooks the grid events. setBackColorAndValue holds the shared rule that recolours a
' row and enables or clears its 日割適用 and 算定回数 cells; the click, validation and drop-down handlers
' call it and then raise ValueChangeEvent. get算定オプションコード rebuilds the string from the grid, so
' grid rows must stay in _DataList order.
Option Explicit On
Option Strict On

Imports FCLib
Imports FCLib.fc

Imports FirstCareV5.CustomAttribute
Imports FirstCareV5.c請求_基本
Imports FirstCareV5.fc
Imports FirstCareV5.FCLib

Imports System.Collections.Generic
Imports System.Transactions
Imports System.ComponentModel

Public Class My総合事業サービス_一覧
    ''' <summary>
    ''' When True, ticking 算定 in column 0 also ticks 日割適用 in column 1 by default.
    ''' </summary>
    Public isデフォルト日割 As Boolean = False

    Public Sub SetDataList(ByVal value As List(Of cデータ_登録情報_総合事業サービスコード), mData As c月間スケジュールA3A4A7A8_総合事業独自定率定額, iデータ_週間or月間 As en.吹き出し_週間or月間)
        _DataList = value
        ' Each entry is the item code plus the start month in its first 10 characters, then a
        ' two-character 日割 flag ("01" or "00"), then a two-digit count, the same layout
        ' get算定オプションコード writes.
        Dim list算定コード = Split(mData._対象_総合事業_加算行_算定コード_適用開始年月_リスト, "/").ToList
        Dim dt As New DataTable
        dt.Columns.Add("算定")
        dt.Columns.Add("日割適用")
        dt.Columns.Add("算定回数")
        dt.Columns.Add("サービス項目コード")
        dt.Columns.Add("サービス名称")
        dt.Columns.Add("単位数")
        dt.Columns.Add("給付率")
        dt.Columns.Add("利用者負担額")
        dt.Columns.Add("算定単位")
        dt.Columns.Add("制限日数_回数")
        dt.Columns.Add("算定回数制限期間")
        dt.Columns.Add("支給限度額対象区分")
        dt.Columns.Add("事業対象者実施区分")
        dt.Columns.Add("要支援１受給者実施区分")
        dt.Columns.Add("要支援２受給者実施区分")
        dt.Columns.Add("適用開始年月")
        dt.Columns.Add("適用終了年月")
        For Each mService As cデータ_登録情報_総合事業サービスコード In value

            Dim dr As DataRow = dt.NewRow
            dr("算定") = False

            ' A row counts as selected only when exactly one saved entry has this code-and-month
            ' prefix; zero or several matches leave it unticked with an empty count.
            Dim dwData = From s In list算定コード Where Mid(s, 1, 10) = mService.サービス項目コード + mService.適用開始年月

            If dwData IsNot Nothing AndAlso dwData.Count = 1 Then
                dr("算定") = True
                ' Characters 13–14 hold the count, so an entry ending in "0003" gives 算定回数 "3"; a
                ' count of "00" or one that parses as 0 is raised to 1.
                Dim i算定回数 = fc.ToInt(Mid(dwData(0), 13, 2))
                dr("算定回数") = Math.Max(i算定回数, 1).ToString
            Else
                dr("算定") = False
                dr("算定回数") = ""
            End If

            ' Only for 算定単位 2 does the flag in characters 11–12 matter: "01" ticks 日割適用 and clears
            ' the count, because those rows are billed by days rather than by a count.
            If fc.ToInt(mService.算定単位) = 2 Then
                Dim dwData_Hiwari = From s In list算定コード Where Mid(s, 1, 12) = mService.サービス項目コード + mService.適用開始年月 + "01"

                If dwData_Hiwari IsNot Nothing AndAlso dwData_Hiwari.Count = 1 Then
                    dr("日割適用") = True
                    dr("算定回数") = ""
                Else
                    dr("日割適用") = False
                End If
            Else
                dr("日割適用") = False
            End If

            dr("サービス項目コード") = mService.サービス項目コード
            dr("サービス名称") = mService.サービス名称.Trim
            dr("単位数") = mService.単位数
            dr("給付率") = mService.給付率_表示
            dr("利用者負担額") = mService.利用者負担額_表示
            dr("算定単位") = mService.算定単位_表示
            dr("制限日数_回数") = mService.制限日数_回数_表示
            dr("算定回数制限期間") = mService.算定回数制限期間_表示
            dr("支給限度額対象区分") = mService.支給限度額対象区分_表示
            dr("事業対象者実施区分") = mService.事業対象者実施区分_表示
            dr("要支援１受給者実施区分") = mService.要支援１受給者実施区分_表示
            dr("要支援２受給者実施区分") = mService.要支援２受給者実施区分_表示
            dr("適用開始年月") = mService.適用開始年月_表示
            dr("適用終了年月") = mService.適用終了年月_表示

            dt.Rows.Add(dr)
        Next

        ' The DataTable columns are untyped strings, so the cell values are read later by
        ' comparing upper-cased text with "TRUE", which matches both Boolean True and the string
        ' "True".
        dgvサービスコード.DataSource = dt

        ' The rate column shows only for 定率 service kinds and the charge column only for 定額 kinds;
        ' 日割適用 is offered only in the weekly view.
        dgvサービスコード.Columns("給付率").Visible = is総合事業_独自定率サービス(mData.サービス種類)
        dgvサービスコード.Columns("利用者負担額").Visible = is総合事業_独自定額サービス(mData.サービス種類)
        dgvサービスコード.Columns("日割適用").Visible = (iデータ_週間or月間 = en.吹き出し_週間or月間.週間)


        For row As Integer = 0 To dgvサービスコード.Rows.Count - 1
            ' This runs before the cell replacements below, so it still sees the original check
            ' and combo cells. Column 1 is passed so the saved 日割適用 value is kept as loaded.
            setBackColorAndValue(row, 1)
            '月額報酬の場合は、日割計算適用のチェックオプションを使用可能にする
            If (c請求予定_基本.if総合事業_独自_月額報酬サービス(value(row).算定単位)) Then
                ' For monthly-fee services the 日割適用 checkbox can be edited only while 算定 is
                ' ticked.
                Dim cellTmp = CType(dgvサービスコード.Item(0, row), DataGridViewCheckBoxCell)
                Dim bChecked0 As Boolean = (cellTmp.Value.ToString.ToUpper = True.ToString.ToUpper)
                If bChecked0 = True Then
                    dgvサービスコード.Item(1, row).ReadOnly = False
                Else
                    dgvサービスコード.Item(1, row).ReadOnly = True
                End If
                Dim cellTmp1 = CType(dgvサービスコード.Item(1, row), DataGridViewCheckBoxCell)
                Dim bChecked1 As Boolean = (cellTmp1.Value.ToString.ToUpper = True.ToString.ToUpper)
            Else
                ' Other services get a blank, read-only text cell in place of the 日割適用 checkbox;
                ' their count cell can be edited only while the row is ticked.
                dgvサービスコード.Item(1, row) = New DataGridViewTextBoxCell
                dgvサービスコード.Item(1, row).ReadOnly = True
                dgvサービスコード.Item(1, row).Value = ""

                Dim cellTmp1 = CType(dgvサービスコード.Item(0, row), DataGridViewCheckBoxCell)
                Dim bChecked1 As Boolean = (cellTmp1.Value.ToString.ToUpper = True.ToString.ToUpper)
                If bChecked1 = True Then
                    dgvサービスコード.Item(2, row).ReadOnly = False
                Else
                    dgvサービスコード.Item(2, row).ReadOnly = True
                End If
            End If

            ' These services apply 日割 but take no count, so the count cell becomes a blank,
            ' read-only text cell; later calls to setBackColorAndValue then treat it as having no
            ' count.
            If (c請求予定_基本.if総合事業_独自_日割り適用有_日数適用無サービス(value(row).算定単位)) Then
                dgvサービスコード.Item(2, row) = New DataGridViewTextBoxCell
                dgvサービスコード.Item(2, row).Value = ""
                dgvサービスコード.Item(2, row).ReadOnly = True
            End If
        Next

        'クリック内容を変更
        AddHandler dgvサービスコード.CellValidated, New DataGridViewCellEventHandler(AddressOf CheckBox_CheckedChanged)
        ' The handlers are attached only after the rows are set up, so the setup above raises no
        ' ValueChangeEvent.
        AddHandler dgvサービスコード.EditingControlShowing, New DataGridViewEditingControlShowingEventHandler(AddressOf dgvサービスコード_EditingControlShowing)
        AddHandler dgvサービスコード.CellEnter, New DataGridViewCellEventHandler(AddressOf dgvサービスコード_CellEnter)
        AddHandler dgvサービスコード.CellContentClick, New DataGridViewCellEventHandler(AddressOf dgvサービスコード_CellContentClick)
        ' Leaves no cell current, so the CellEnter handler does not put the first cell into edit
        ' mode at once.
        dgvサービスコード.CurrentCell = Nothing
    End Sub

    ''' <summary>
    ''' Applies the row rule after a change in columnIndex. It acts only when that cell is a
    ''' checkbox, so changes in text cells and in the combo count cell are ignored here.
    ''' </summary>
    Private Sub setBackColorAndValue(ByVal rowIndex As Integer, ByVal columnIndex As Integer)
        '選択による色変更
        If TypeOf (dgvサービスコード.Item(columnIndex, rowIndex)) Is DataGridViewCheckBoxCell Then
            Dim cellTmp = CType(dgvサービスコード.Item(0, rowIndex), DataGridViewCheckBoxCell)
            Dim b0 = (cellTmp.Value.ToString.ToUpper = True.ToString.ToUpper)
            Dim cellTmp1 = dgvサービスコード.Item(1, rowIndex)
            Dim b1 = (cellTmp1.Value.ToString.ToUpper = True.ToString.ToUpper)
            If (b0) Then
                Me.dgvサービスコード.Rows(rowIndex).DefaultCellStyle.BackColor = Color.LightCyan
                If TypeOf dgvサービスコード.Item(1, rowIndex) Is DataGridViewCheckBoxCell Then
                    dgvサービスコード.Item(1, rowIndex).ReadOnly = False
                    ' The default 日割 tick is applied only when the change came from column 0, so
                    ' toggling column 1 itself, or the setup call with column 1, keeps the user's
                    ' or the saved choice.
                    If isデフォルト日割 AndAlso columnIndex = 0 Then
                        dgvサービスコード.Item(1, rowIndex).Value = True
                    End If
                End If

                If Not TypeOf dgvサービスコード.Item(2, rowIndex) Is DataGridViewTextBoxCell Then
                    dgvサービスコード.Item(2, rowIndex).ReadOnly = False
                    Dim str2 = dgvサービスコード.Item(2, rowIndex).Value.ToString
                    ' A newly ticked row with no count gets "1", which matches the minimum of 1
                    ' used when loading.
                    If "" = str2 Then
                        dgvサービスコード.Item(2, rowIndex).Value = "1"
                    End If
                Else
                    dgvサービスコード.Item(2, rowIndex).ReadOnly = True
                    dgvサービスコード.Item(2, rowIndex).Value = ""
                End If
            Else
                ' Unticking clears and locks 日割適用 and the count and restores the normal
                ' background, so an unticked row never keeps stale options.
                If TypeOf dgvサービスコード.Item(1, rowIndex) Is DataGridViewCheckBoxCell Then
                    dgvサービスコード.Item(1, rowIndex).Value = False
                    dgvサービスコード.Item(1, rowIndex).ReadOnly = True
                End If
                Me.dgvサービスコード.Rows(rowIndex).DefaultCellStyle.BackColor = Color.FromKnownColor(KnownColor.Window)
                dgvサービスコード.Item(2, rowIndex).ReadOnly = True
                dgvサービスコード.Item(2, rowIndex).Value = ""
            End If
        End If
    End Sub

    Public Event ValueChangeEvent(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Runs on CellValidated, re-applies the row rule for the validated cell and tells the owner
    ''' that the selection may have changed.
    ''' </summary>
    Private Sub CheckBox_CheckedChanged(sender As Object, e As DataGridViewCellEventArgs)
        '	チェックボックス選択無効時色変更確認
        setBackColorAndValue(e.RowIndex, e.ColumnIndex)

        RaiseEvent ValueChangeEvent(sender, e)

    End Sub

    ''' <summary>
    ''' Builds the inverse of the string parsed in SetDataList from every ticked row, including rows
    ''' hidden by 給付率絞り込み. Row iRow is paired with _DataList(iRow), so the grid must not be
    ''' re-sorted.
    ''' </summary>
    Public Function get算定オプションコード() As String
        Dim is1行目 As Boolean = True
        Dim strRes As String = ""
        Dim iSel算定回数 As Integer
        For iRow As Integer = 0 To dgvサービスコード.Rows.Count - 1
            If TypeOf dgvサービスコード.Item(0, iRow) Is DataGridViewCheckBoxCell Then
                Dim cell = CType(dgvサービスコード.Item(0, iRow), DataGridViewCheckBoxCell)
                Dim b0 = (cell.Value.ToString.ToUpper = True.ToString.ToUpper)
                If b0 = True Then
                    Dim b算定_日割適用 As Boolean = False
                    If TypeOf (dgvサービスコード.Item(1, iRow)) Is DataGridViewCheckBoxCell Then
                        Dim cell_日割適用 = CType(dgvサービスコード.Item(1, iRow), DataGridViewCheckBoxCell)
                        b算定_日割適用 = (cell_日割適用.Value.ToString.ToUpper = True.ToString.ToUpper)
                    End If
                    ' The count is read from column 2 whether it is a combo or a blank text cell.
                    Dim str2 = dgvサービスコード.Item(2, iRow).Value.ToString
                    iSel算定回数 = fc.ToInt(str2)

                    If Not is1行目 Then strRes &= "/"
                    ' For example, a ticked row with 日割 unticked and count "3" adds its
                    ' 10-character prefix followed by "0003"; entries are joined with "/" and
                    ' nothing is added when no row is ticked.
                    strRes &= (_DataList(iRow).サービス項目コード + _DataList(iRow).適用開始年月 + CStr(IIf(b算定_日割適用, "01", "00")) & iSel算定回数.ToString("00"))
                    is1行目 = False
                End If
            End If
        Next

        Return strRes
    End Function

    ''' <summary>
    ''' Rows whose rate is 90, 80, 70 or 60 are shown when their rate equals i給付率, or for every such
    ''' row when i給付率 is Integer.MinValue. All other rows follow is908070以外表示; for example, 80 with
    ''' False shows only the rate-80 rows.
    ''' </summary>
    Public Sub 給付率絞り込み(ByVal i給付率 As Integer, ByVal is908070以外表示 As Boolean)
        ' Clears the current cell first, because a data-bound DataGridView will not hide the row
        ' that holds the current cell.
        dgvサービスコード.CurrentCell = Nothing
        For iRow As Integer = 0 To _DataList.Count - 1
            Dim mData As cデータ_登録情報_総合事業サービスコード = _DataList(iRow)
            If mData.給付率 = 90 OrElse mData.給付率 = 80 OrElse mData.給付率 = 70 OrElse mData.給付率 = 60 Then
                dgvサービスコード.Rows(iRow).Visible = If(mData.給付率 = i給付率 OrElse i給付率 = Integer.MinValue, True, False)
            Else
                dgvサービスコード.Rows(iRow).Visible = is908070以外表示
            End If
        Next
    End Sub

    ''' <summary>
    ''' Holds the codes in the same order as the grid rows, because the rows were added one per item
    ''' in list order.
    ''' </summary>
    Private _DataList As New List(Of cデータ_登録情報_総合事業サービスコード)

#Region "DataGridView関連"
    Private Sub dgvサービスコード_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs)
        If TypeOf e.Control Is DataGridViewComboBoxEditingControl Then
            Dim dcb As DataGridViewComboBoxEditingControl = CType(e.Control, DataGridViewComboBoxEditingControl)
            ' The grid reuses one combo editing control across cells, so the handlers are removed
            ' before being added again to keep them from piling up.
            RemoveHandler dcb.MouseWheel, AddressOf My総合事業サービス_一覧_MouseWheel
            RemoveHandler dcb.DropDownClosed, AddressOf My総合事業サービス_一覧_DropDownClosed

            AddHandler dcb.MouseWheel, AddressOf My総合事業サービス_一覧_MouseWheel
            AddHandler dcb.DropDownClosed, AddressOf My総合事業サービス_一覧_DropDownClosed
        End If
    End Sub

    Private Sub My総合事業サービス_一覧_MouseWheel(sender As Object, e As MouseEventArgs)
        ' Moving the mouse wheel ends the combo edit and commits its current value.
        dgvサービスコード.EndEdit()
    End Sub

    Private Sub My総合事業サービス_一覧_DropDownClosed(sender As Object, e As EventArgs)
        Dim iRow As Integer = dgvサービスコード.CurrentCell.RowIndex
        Dim iCol As Integer = dgvサービスコード.CurrentCell.ColumnIndex

        ' Copies the selected item into the cell at once instead of waiting for the cell to lose
        ' focus, so the row rule and listeners see the new count.
        dgvサービスコード.Item(iCol, iRow).Value = dgvサービスコード.Item(iCol, iRow).EditedFormattedValue

        setBackColorAndValue(iRow, iCol)

        RaiseEvent ValueChangeEvent(sender, e)
    End Sub

    Private Sub dgvサービスコード_CellEnter(sender As Object, e As DataGridViewCellEventArgs)
        ' Entering any of the first three columns starts editing at once, so one click toggles a
        ' checkbox or opens the count combo.
        If e.ColumnIndex >= 3 OrElse e.RowIndex <= -1 Then Exit Sub
        dgvサービスコード.BeginEdit(True)
    End Sub

    Private Sub dgvサービスコード_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)
        ' Only the two checkbox columns are handled; their edited value is committed straight away
        ' so the row updates on the click itself.
        If e.ColumnIndex >= 2 OrElse e.RowIndex <= -1 Then Exit Sub

        dgvサービスコード.Item(e.ColumnIndex, e.RowIndex).Value = dgvサービスコード.Item(e.ColumnIndex, e.RowIndex).EditedFormattedValue
        setBackColorAndValue(e.RowIndex, e.ColumnIndex)
        RaiseEvent ValueChangeEvent(sender, e)
    End Sub
#End Region

End Class
