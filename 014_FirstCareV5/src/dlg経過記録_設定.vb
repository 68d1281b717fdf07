' Edits the progress-record template sentences (文例), each with an optional location, grouped by
' classification. All edits stay in memory until save. collection文例List holds one sentence list
' per entry of cmb分類, at the same index. selected文例list points at the list of the chosen
' classification, and lbBunrei shows it row for row through dt. Deleted stored records wait in
' deleted文例list until SaveData, which runs under a database lock, rewrites every list with fresh
' ordering numbers and removes the deleted ones. txtBunrei shows a red prompt when empty, and
' getText ignores that prompt.
Imports FCLib
Imports FCLib.fc
Imports System.Text

Public Class dlg経過記録_設定

    ''' <summary>
    ''' One List(Of cデータ_記録設定_経過記録) per cmb分類 item, in the same order. Both SaveData and the
    ''' classification handler find a list by the combo index, so an insert into one must be matched
    ''' in the other.
    ''' </summary>
    Dim collection文例List As New ArrayList
    ''' <summary>
    ''' Refers to the list held in collection文例List, not a copy. Adding, editing, deleting or moving
    ''' through this variable changes what SaveData writes. Row i of lbBunrei is element i here,
    ''' because set文例 builds dt in list order.
    ''' </summary>
    Dim selected文例list As New List(Of cデータ_記録設定_経過記録)
    ''' <summary>
    ''' Only records that already carry an 更新キー are kept here. Rows that were added and never saved
    ''' are simply dropped.
    ''' </summary>
    Dim deleted文例list As New List(Of cデータ_記録設定_経過記録)

    Dim dt As DataTable

    Dim MSG_入力呼びかけ As String

    ''' <summary>
    ''' Set by SaveData. Callers close the dialog only when it is True.
    ''' </summary>
    Dim saveSucceeded As Boolean = False

    Dim selectedUpdateKey As String
    Dim FkSentaku As String

    Public Sub New(Optional ByVal pSelectedUpadateKey As String = "", Optional ByVal pFkSentaku As String = "")

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        selectedUpdateKey = pSelectedUpadateKey
        FkSentaku = pFkSentaku

    End Sub

    Private Sub dlg経過記録_設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtBunrei.ImeMode = Windows.Forms.ImeMode.Hiragana

        cmb分類._Myヒストリ項目名 = "経過記録_分類"
        cmb分類._Myデータ読込み()
        ' The blank entry at index 0 gets the empty list added just below, which keeps list index
        ' and combo index aligned.
        cmb分類.ComboBox1.Items.Insert(0, New cComboData)


        collection文例List.Add(New List(Of cデータ_記録設定_経過記録))


        Dim items_item1 As List(Of cデータ_記録設定_経過記録)

        ' Loads sentences whose classification is null or no longer exists as a live 経過記録_分類 item.
        ' Newest registration numbers come first.
        items_item1 = cデータ_基本.MakeリストOf基本データ(Of cデータ_記録設定_経過記録)("M_記録設定_経過記録", String.Format(" ( [選択項目] IS NULL OR NOT EXISTS(SELECT * FROM M_記録設定_選択項目 AS A WHERE A.[選択項目] = [M_記録設定_経過記録].[選択項目] AND A.[項目名] = '経過記録_分類' AND A.[レコード削除情報] IS NULL ) )  AND [項目名] = '経過記録_内容' "), "登録seq番号 DESC ")

        If items_item1.Count > 0 Then
            collection文例List.Add(items_item1)
            ' The unassigned group only appears when such records exist. It then takes index 1,
            ' matching the list just added.
            cmb分類.ComboBox1.Items.Insert(1, New cComboData("未設定(登録はできません)"))
        End If

        Dim item_分類 As cComboData

        For Each item_分類 In cmb分類.ComboBox1.Items

            ' Items whose 内部キー is Nothing already got their list above, so they are skipped here
            ' to avoid shifting the indexes.
            If Not item_分類.内部キー Is Nothing Then

                Dim where = String.Format(" [選択項目] = {0} AND [項目名] = '経過記録_内容' ", item_分類.内部キー)

                ' An empty key means sentences stored without a classification, so the filter
                ' tests for NULL instead of comparing the key.
                If String.IsNullOrEmpty(item_分類.内部キー) Then
                    where = " [選択項目] IS NULL AND [項目名] = '経過記録_内容' "
                End If

                Dim _list As List(Of cデータ_記録設定_経過記録) = cデータ_基本.MakeリストOf基本データ(Of cデータ_記録設定_経過記録)("M_記録設定_経過記録", where, "登録seq番号 DESC")

                collection文例List.Add(_list)

            End If

        Next


        cmb場所._Myヒストリ項目名 = "経過記録_場所"
        cmb場所._Myデータ読込み()
        cmb場所.ComboBox1.Items.Insert(0, New cComboData)


        dt = New DataTable

        dt.Columns.Add(New DataColumn("経過記録内容"))
        dt.Columns.Add(New DataColumn("場所"))


        lbBunrei.ColumnHeadersVisible = True
        lbBunrei.RowHeadersVisible = False
        lbBunrei.AllowUserToAddRows = False
        lbBunrei.AllowUserToResizeColumns = False
        lbBunrei.AllowUserToResizeRows = False
        lbBunrei.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        lbBunrei.MultiSelect = False
        lbBunrei.ReadOnly = True

        ' Binding dt means set文例 only has to refill dt's rows to refresh the grid.
        lbBunrei.DataSource = dt

        lbBunrei.Columns(0).Width = 340
        lbBunrei.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable


        lbBunrei.Columns(1).Width = 150
        lbBunrei.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable

        lbBunrei.DefaultCellStyle.Font = txtBunrei.Font

        If cmb分類.ComboBox1.Items.Count > 0 Then
            cmb分類.ComboBox1.SelectedIndex = 0
        End If

        If lbBunrei.Rows.Count > 0 Then
            ' Starts with no row selected, so setDataFromGrid does not overwrite the input box.
            lbBunrei.CurrentCell = Nothing
        End If

        btn保存.Enabled = False

        MSG_入力呼びかけ = String.Format("ここに{0}を入力してください", "経過記録内容")

        Dim selectRecord As Boolean = False

        '文例の入力中に文例を特定の場所から追加するボタンを押す
        If selectedUpdateKey <> "" Then

            'まずは分類を選択
            For i = 1 To cmb分類.ComboBox1.Items.Count - 1
                ' In VB, a Nothing string equals "", so an empty FkSentaku can match the
                ' unassigned entry at index 1. The search starts at 1 to skip the blank entry.
                If FkSentaku = CType(cmb分類.ComboBox1.Items(i), cComboData).内部キー Then    '未設定の場合にはfkSentaku = ""
                    cmb分類.ComboBox1.SelectedIndex = i
                    Exit For
                End If
            Next

        End If


        ' selected文例list is filled only by the classification handler. The row with the caller's
        ' update key can therefore only be found after that handler has run for the chosen
        ' classification.
        If selectedUpdateKey <> "" Then
            For i = 0 To selected文例list.Count - 1
                Dim record = selected文例list(i)
                If selectedUpdateKey = record.更新キー Then
                    selectRecord = True
                    lbBunrei.CurrentCell = lbBunrei.Item(0, i)
                    setDataFromGrid()
                    controlButton()
                    Exit For
                End If
            Next
        End If


        If Not selectRecord Then
            setText("")
            controlButton()
        End If

    End Sub

    Private Sub cmb分類__MySelectedValueChanged(sender As Object, e As EventArgs) Handles cmb分類._MySelectedValueChanged

        'リスト文例の設定
        '再設定後に場所リストのインデックスがクリアされてしまうため記憶する
        Dim locationIndex As Integer = cmb場所.ComboBox1.SelectedIndex
        ' Read through getText so a red prompt is not carried over as real input.
        Dim textBunrei As String = getText()


        dt.Clear()

        ' A plain cast by index. This works only while collection文例List has an entry for every
        ' combo item.
        selected文例list = CType(collection文例List(cmb分類.ComboBox1.SelectedIndex), List(Of cデータ_記録設定_経過記録))

        set文例()

        lbBunrei.CurrentCell = Nothing

        setText(textBunrei)

        controlButton()

        ' Restored last, because rebuilding the grid and text can change the location selection.
        cmb場所.ComboBox1.SelectedIndex = locationIndex


    End Sub

    Private Sub lbBunrei_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbBunrei.SelectionChanged

        setDataFromGrid()
        controlButton()

    End Sub

    Private Sub setDataFromGrid()

        If (lbBunrei.CurrentCell Is Nothing) Then
            Exit Sub
        End If

        ' Shows the stored sentence decoded. This assumes the current row index is valid in
        ' selected文例list, which holds while set文例 keeps dt and the list in step.
        setText(s文字関係.DecodeChar(selected文例list(lbBunrei.CurrentCell.RowIndex).文例, True))

        ' 場所の項目は「空白」を自動選択
        cmb場所.ComboBox1.SelectedIndex = 0
        ' Index 0 is the blank location inserted at load. It is selected before the stored
        ' location is applied.
        cmb場所._Myデータ取得または設定 = selected文例list(lbBunrei.CurrentCell.RowIndex).場所


    End Sub

    Private Sub btn新規_Click(sender As Object, e As EventArgs) Handles btn新規.Click

        If getText().Trim() = "" Then
            Exit Sub
        End If

        If isBunruiEmpty() Then
            Exit Sub
        End If

        ' An index of -1 compares the text against every sentence in the current classification.
        If isDuplicate(getText(), -1) Then
            showDuplicateAlert()
            Exit Sub
        End If

        Dim newData = New cデータ_記録設定_経過記録

        newData.文例 = getText()

        If cmb場所.ComboBox1.SelectedItem IsNot Nothing Then
            ' The location is stored as the combo item's display text, which is what set文例 later
            ' matches against.
            newData.場所 = CType(cmb場所.ComboBox1.SelectedItem, cComboData).ToString()
        Else    '「空白」を登録する仕様
            newData.場所 = Nothing
        End If

        '選択項目の設定
        newData.選択項目 = CType(cmb分類.ComboBox1.SelectedItem, cComboData).内部キー

        ' Goes to the top of the list. SaveData gives the top record the highest 登録seq番号, and that
        ' matches the DESC order used at load.
        selected文例list.Insert(0, newData)

        set文例()

        btn保存.Enabled = True

        setText("")

        '色を変更する
        controlButton()

    End Sub

    Private Sub btn編集_Click(sender As Object, e As EventArgs) Handles btn編集.Click

        If isBunruiEmpty() Then
            Exit Sub
        End If

        If getText().Trim() = "" Then
            Exit Sub
        End If

        '重複チェックに使用
        Dim current_index As Integer = lbBunrei.CurrentRow.Index

        If isDuplicate(getText(), current_index) Then
            showDuplicateAlert()
            Exit Sub
        End If

        If lbBunrei.CurrentRow.Index > -1 Then

            selected文例list(lbBunrei.CurrentRow.Index).文例 = getText()
            If cmb場所.ComboBox1.SelectedItem IsNot Nothing Then
                selected文例list(lbBunrei.CurrentRow.Index).場所 = CType(cmb場所.ComboBox1.SelectedItem, cComboData).ToString()
            Else
                selected文例list(lbBunrei.CurrentRow.Index).場所 = Nothing
            End If
            set文例()
            ' set文例 clears the current cell, so the edited row is selected again and reloaded into
            ' the inputs.
            lbBunrei.CurrentCell = lbBunrei.Item(0, current_index)
            setDataFromGrid()

            btn保存.Enabled = True

            '色を変更する
            controlButton()

        End If

    End Sub

    Private Sub btn削除_Click(sender As Object, e As EventArgs) Handles btn削除.Click

        Dim current_index As Integer = lbBunrei.CurrentRow.Index

        If lbBunrei.CurrentRow.Index > -1 Then

            ' A record with no 更新キー was never stored, so removing it from the list is enough.
            If selected文例list(lbBunrei.CurrentRow.Index).更新キー <> "" Then
                deleted文例list.Add(selected文例list(lbBunrei.CurrentRow.Index))
            End If

            selected文例list.RemoveAt(lbBunrei.CurrentRow.Index)


            set文例()
            If lbBunrei.Rows.Count > 0 Then
                ' Selects the row above the deleted one. For example, deleting row 3 selects row
                ' 2, and deleting row 0 selects the new row 0.
                lbBunrei.CurrentCell = lbBunrei.Item(0, Math.Max(current_index - 1, 0))
            End If

            btn保存.Enabled = True

            If lbBunrei.Rows.Count = 0 Then
                setText("")
            End If

            '色を変更する
            controlButton()

        End If

    End Sub

    Private Sub btn上_Click(sender As Object, e As EventArgs) Handles btn上.Click

        moveRow(-1)

    End Sub

    Private Sub btn下_Click(sender As Object, e As EventArgs) Handles btn下.Click

        moveRow(1)

    End Sub

    Private Sub moveRow(ByVal distance As Integer)

        ' Moving reloads the input box from the grid, so any text not yet registered would be lost
        ' without this prompt.
        If Not isSkipTextBoxText_移動時() Then
            Exit Sub
        End If

        Dim current_index As Integer = lbBunrei.CurrentRow.Index

        ' Only moves when the target is inside the list. For example, row 0 with distance -1 gives
        ' -1, so nothing moves, and only the buttons are refreshed.
        If current_index + distance > -1 AndAlso current_index + distance < selected文例list.Count Then

            Dim tmp = selected文例list(current_index)

            selected文例list.RemoveAt(current_index)
            ' Removing and then inserting at current_index + distance swaps the record with its
            ' neighbour in that direction.
            selected文例list.Insert(current_index + distance, tmp)

            set文例()

            lbBunrei.CurrentCell = lbBunrei.Item(0, current_index + distance)
            btn保存.Enabled = True
            setDataFromGrid()

        End If

        '色を変更する
        controlButton()

    End Sub

    Private Sub set文例()

        dt.Clear()

        For Each rec In selected文例list

            Dim tmp = dt.NewRow

            tmp(0) = s文字関係.DecodeChar(rec.文例, True)

            ' The location column is filled only when the decoded location matches a combo item's
            ' text. Otherwise the cell stays empty.
            For i = 0 To cmb場所.ComboBox1.Items.Count - 1
                If CType(cmb場所.ComboBox1.Items(i), cComboData).ToString = s文字関係.DecodeChar(rec.場所, True) Then
                    tmp(1) = s文字関係.DecodeChar(rec.場所, True)
                End If
            Next

            dt.Rows.Add(tmp)

        Next

        ' Clearing dt leaves no valid selection, so every caller that needs one selects a row
        ' again after calling this.
        lbBunrei.CurrentCell = Nothing

        controlButton()

    End Sub

    Private Sub controlButton()

        '前後3つのボタンコントロール
        btn新規.Enabled = getText().Trim <> ""

        '明細を選択しているかどうか
        Dim recordSelected As Boolean = lbBunrei.CurrentCell IsNot Nothing

        With btn編集

            '編集ボタンのチェック
            .Enabled = (recordSelected AndAlso getText().Trim <> "") OrElse _
                      (cmb分類.ComboBox1.SelectedIndex = 1 AndAlso CType(cmb分類.ComboBox1.SelectedItem, cComboData).内部キー = "" AndAlso getText().Trim <> "")
        End With

        '削除ボタン
        btn削除.Enabled = recordSelected
        ' Up is disabled on the first row and Down on the last, which matches the bounds check in
        ' moveRow.
        btn上.Enabled = recordSelected AndAlso lbBunrei.CurrentCell.RowIndex > 0
        btn下.Enabled = recordSelected AndAlso lbBunrei.CurrentCell.RowIndex < lbBunrei.Rows.Count - 1

    End Sub

    Private Sub btn保存_Click(sender As Object, e As EventArgs) Handles btn保存.Click

        ' The permission check comes before anything is written. Without permission the dialog
        ' stays open.
        If Not dlg初期値情報_選択肢_設定.isContainAuthority() Then
            showAuthorityError()
            Exit Sub
        End If

        If Not isSkipTextBoxText_保存時() Then
            Exit Sub
        End If

        SaveData()

        If Not saveSucceeded Then
            Exit Sub
        End If

        Me.Close()

    End Sub

    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click

        ' With no pending change (Save disabled) or without permission, the dialog closes at once
        ' without asking.
        If Not btn保存.Enabled OrElse _
           Not dlg初期値情報_選択肢_設定.isContainAuthority() Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
            Exit Sub
        End If

        Dim ans = MsgBox("現在のデータを保存しますか？", MsgBoxStyle.YesNoCancel)

        If ans = MsgBoxResult.Yes Then
            If Not isSkipTextBoxText_保存時() Then
                Exit Sub
            End If
            SaveData()
            If Not saveSucceeded Then
                Exit Sub
            End If
            Me.Close()
        ElseIf ans = MsgBoxResult.No Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Else
            ' Cancel in the prompt leaves the dialog open.
            Exit Sub
        End If

    End Sub

    Private Sub showAuthorityError()
        MsgBox("選択項目・テンプレートを管理する権限がありません。")
    End Sub

    Private Function isSkipTextBoxText_保存時() As Boolean

        Dim t = getText().Trim

        ' 入力中の文字が消えてしまう場合に確認する
        If t <> "" AndAlso Not isDuplicate(getText(), -1) Then

            Dim ans = MsgBox("最後の入力内容が未登録です。" + System.Environment.NewLine + _
                             "このまま保存しますか？", MsgBoxStyle.YesNo)

            If ans <> MsgBoxResult.Yes Then
                Return False
            End If

        End If

        Return True

    End Function

    Private Function isSkipTextBoxText_移動時() As Boolean

        Dim t = getText().Trim

        ' 入力中の文字が消えてしまう場合に確認する
        If t <> "" AndAlso Not isDuplicateWithLocation(getText(), cmb場所.ComboBox1.Text, -1) Then

            Dim ans = MsgBox("最後の入力内容が未登録です。" + System.Environment.NewLine + _
                             "このまま上下へ移動しますか？", MsgBoxStyle.YesNo)

            If ans <> MsgBoxResult.Yes Then
                Return False
            End If

        End If

        Return True

    End Function

    Private Sub SaveData()

        Dim myLock As Boolean = False
        Dim ado As cAdo = Nothing
        saveSucceeded = False

        Try
            ado = mLock.LockDB()

            ' 全レコード削除の代わり
            For Each rec In deleted文例list
                ' The key is checked again because only stored records can be deleted by key.
                If rec.更新キー <> "" Then
                    ado.GetRs_Update("M_記録設定_経過記録", String.Format(" [更新キー] = '{0}' ", rec.更新キー.Replace("'", "''")))
                    rec.DeleteData_Ado(ado)
                End If
            Next

            ' Every classification list is saved, not only the one on screen. Each list's records
            ' take their 選択項目 from the combo item at the same index.
            For i = 0 To collection文例List.Count - 1

                Dim _letst As List(Of cデータ_記録設定_経過記録) = CType(collection文例List(i), List(Of cデータ_記録設定_経過記録))

                ' Numbers count down from the list size, so three records get 3, 2, 1. Loading by
                ' 登録seq番号 DESC then gives back the on-screen order.
                Dim idx As Integer = _letst.Count

                '管理しているすべての文例でupdate
                For Each rec In _letst
                    ' A record with no 更新キー is inserted; one with a key is updated.
                    Dim insertFlg As Boolean = rec.更新キー = ""
                    rec.文例 = getLine(rec.文例)
                    rec.項目名 = "経過記録_内容"
                    rec.登録seq番号 = idx
                    rec.選択項目 = CType(cmb分類.ComboBox1.Items(i), cComboData).内部キー
                    rec.SaveData(insertFlg, "M_記録設定_経過記録")
                    idx -= 1

                Next
            Next
            ' Set only after every delete and save has finished, so the Finally block commits
            ' through UnLockDB. Any exception leads to CancelLockDB.
            myLock = True
            saveSucceeded = True

        Catch ex As Exception
            MsgBox("更新に失敗しました - " + ex.Message)
        Finally
            If myLock Then
                mLock.UnLockDB(ado)
            Else
                mLock.CancelLockDB(ado)
            End If
        End Try

    End Sub

    Private Function getLine(ByVal _str As String) As String

        ' Splits the decoded text on newlines and re-wraps each line at 26 characters. A
        ' 60-character line becomes 26, 26 and 8, while a line of exactly 26 stays unchanged.
        Dim strs() As String = Split(s文字関係.DecodeChar(_str, True), System.Environment.NewLine)

        Dim sb As New StringBuilder()

        Dim first As Boolean = True
        For Each st In strs

            If Not first Then
                sb.Append(System.Environment.NewLine)
            Else
                first = False
            End If

            If st.Length > 26 Then

                Dim subFirst As Boolean = True
                Dim sts As String = st

                While (sts.Length > 0)

                    Dim len As Integer = Math.Min(26, sts.Length)

                    If Not subFirst Then
                        sb.Append(System.Environment.NewLine)
                    Else
                        subFirst = False
                    End If

                    sb.Append(sts.Substring(0, len))

                    If len < sts.Length Then
                        sts = sts.Substring(len, sts.Length - len)
                    Else
                        Exit While
                    End If

                End While

            Else
                sb.Append(st)
            End If


        Next


        Return sb.ToString
    End Function


    Private Sub txtBunrei_TextChanged(sender As Object, e As EventArgs) Handles txtBunrei.TextChanged

        ' Only typing by the user refreshes the buttons here. Code that calls setText refreshes
        ' them itself.
        If txtBunrei.Focused Then
            '色を変更する
            controlButton()
        End If


    End Sub


    ''' <summary>
    ''' Clears the input and refreshes the buttons, the same as btnクリア_Click_1.
    ''' </summary>
    Private Sub btnクリア_Click(sender As Object, e As EventArgs)

        setText("")
        '色を変更する
        controlButton()

    End Sub


    Private Function isDuplicate(ByVal str As String, ByVal index As Integer) As Boolean

        ' The comparison ignores case and full-width versus half-width forms. It only looks at the
        ' current classification's list, and index excludes one row (-1 excludes none).
        str = StrConv(LCase(str), VbStrConv.Narrow)

        For i = 0 To selected文例List.Count - 1
            Dim rec = selected文例List(i)
            If str = s文字関係.DecodeChar(StrConv(LCase(rec.文例), VbStrConv.Narrow), True) AndAlso
               i <> index Then
                Return True
            End If
        Next

        Return False

    End Function

    Private Function isDuplicateWithLocation(ByVal bunreiStr As String, ByVal locationStr As String, ByVal index As Integer) As Boolean

        bunreiStr = StrConv(LCase(bunreiStr), VbStrConv.Narrow)
        locationStr = StrConv(LCase(locationStr), VbStrConv.Narrow)

        For i = 0 To selected文例List.Count - 1
            Dim rec = selected文例List(i)
            If bunreiStr = s文字関係.DecodeChar(StrConv(LCase(rec.文例), VbStrConv.Narrow), True) AndAlso
               locationStr = s文字関係.DecodeChar(StrConv(LCase(rec.場所), VbStrConv.Narrow), True) AndAlso
               i <> index Then
                Return True
            End If
        Next

        Return False

    End Function

    Private Sub showDuplicateAlert()
        MsgBox("登録済みの文例です。")
    End Sub

    Private Function isBunruiEmpty() As Boolean
        ' A classification whose 内部キー is Nothing counts as not chosen, and adding or editing is
        ' refused.
        If CType(cmb分類.ComboBox1.SelectedItem, cComboData).内部キー Is Nothing Then
            showBunruiEmptyAlert()
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub showBunruiEmptyAlert()
        MsgBox("分類を選択してください。")
    End Sub

    Private Sub txtBunrei_Enter(sender As Object, e As EventArgs) Handles txtBunrei.Enter
        ' 入力が終わっているならフラグを初期化する
        If txtBunrei.ForeColor = Color.Red Then
            txtBunrei.Focus()
            setText("")
        End If
    End Sub

    Private Sub txtBunrei_Leave(sender As Object, e As EventArgs) Handles txtBunrei.Leave
        ' 入力が終わっているかチェックし、終わっていなければ再度値を表示する
        set入力呼びかけ()
    End Sub

    Private Sub set入力呼びかけ()
        If txtBunrei.Text.Trim = "" Then
            ' 入力を呼びかけるメッセージを表示する
            txtBunrei.Text = MSG_入力呼びかけ
            txtBunrei.ForeColor = Color.Red
        End If
    End Sub

    Private Sub setText(ByVal str As String)
        txtBunrei.Text = str
        txtBunrei.ForeColor = Color.Black
        ' The prompt is shown only when the box is not focused, so clearing it while typing leaves
        ' it empty.
        If str = "" And Not txtBunrei.Focused Then
            set入力呼びかけ()
        End If
    End Sub

    Private Function getText() As String
        ' Black marks real input. Any other colour means the prompt, which counts as empty.
        If txtBunrei.ForeColor = Color.Black Then
            Return txtBunrei.Text
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Entering a cell reloads the inputs just like a selection change does. Either event alone
    ''' keeps the form in step with the grid.
    ''' </summary>
    Private Sub lbBunrei_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles lbBunrei.CellEnter

        setDataFromGrid()
        controlButton()

    End Sub

    Private Sub btnクリア_Click_1(sender As Object, e As EventArgs) Handles btnクリア.Click
        setText("")
        '色を変更する
        controlButton()
    End Sub
End Class
