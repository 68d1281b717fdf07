' Edits the list of choice values stored in M_記録設定_選択項目 for one item name. Items are loaded on
' Load into an in-memory list, and set分類 rebuilds a DataTable from that list to feed a read-only
' grid. The add, edit, delete and move buttons change only the list until 保存. The text box doubles
' as a placeholder: red text is the prompt, and getText then returns "". controlButton runs after
' each change to match button states to the selection and text. SaveData writes inside a DB lock,
' deleting removed rows and renumbering the rest.
Imports System.Windows.Forms
Imports FCLib

Public Class dlg初期値情報_選択肢_設定

    ''' <summary>
    ''' Working copy in display order. Grid row i is list item i, because set分類 adds one DataTable
    ''' row per item in list order.
    ''' </summary>
    Private array分類list As New List(Of cデータ_記録設定_選択項目)
    ''' <summary>
    ''' Removed items that already exist in the DB (non-empty 更新キー). Unsaved items are just dropped
    ''' from array分類list.
    ''' </summary>
    Private deleted分類list As New List(Of cデータ_記録設定_選択項目)

    Dim 取得項目名 As String
    Dim 表示項目名 As String
    Dim dt As DataTable
    Dim MSG_入力呼びかけ As String
    ''' <summary>
    ''' 更新キー of the item to preselect when the dialog opens. The empty default means no
    ''' preselection.
    ''' </summary>
    Dim selectedUpdateKey As String
    ''' <summary>
    ''' Limits the text box length and picks one of three layouts in Load: over 20, 11 to 20, or 10
    ''' and under.
    ''' </summary>
    Dim maxLength As Integer
    ''' <summary>
    ''' Shows or hides the 履歴 column. The grid is 60 narrower when it is hidden.
    ''' </summary>
    Dim isHistoryContain As Boolean

    Sub New(ByVal p項目名 As String, ByVal p表示項目名 As String,
    Optional ByVal pSelectedUpadateKey As String = "", Optional ByVal pMaxLength As Integer = 10, Optional pIsHistoryContain As Boolean = True)
        Me.InitializeComponent()

        取得項目名 = p項目名
        表示項目名 = p表示項目名
        selectedUpdateKey = pSelectedUpadateKey
        maxLength = pMaxLength
        isHistoryContain = pIsHistoryContain
    End Sub

    Private Sub dlg初期値情報_選択肢_設定_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = 表示項目名

        btn保存.Enabled = False
        txtBunrui.MaxLength = maxLength
        txtBunrui.ImeMode = ImeMode.Hiragana

        'ListBoxデータソース作成
        dt = New DataTable

        dt.Columns.Add(New DataColumn("取得項目名"))
        dt.Columns.Add(New DataColumn("履歴"))

        lbBunrui.ColumnHeadersVisible = False
        lbBunrui.RowHeadersVisible = False   '見出しを表示しない
        lbBunrui.AllowUserToAddRows = False   '行ヘッダに行追加メニュー（黒い三角）を表示しない
        lbBunrui.AllowUserToResizeColumns = False
        lbBunrui.AllowUserToResizeRows = False
        lbBunrui.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        lbBunrui.MultiSelect = False
        lbBunrui.ReadOnly = True

        lbBunrui.DataSource = dt

        ' Example: maxLength 15 takes the middle branch, with a 260-wide text box and a 340-wide
        ' grid (280 without history).
        If maxLength > 20 Then
            txtBunrui.Width = 310
            lbBunrui.Size = New Size(IIf(isHistoryContain, 390, 330), 260)
            lbBunrui.Columns(0).Width = 310
            lbBunrui.Columns(1).Width = 60

            pnl画面.Width = 600
            btn新規.Location = New Point(460, 30)
            btn編集.Location = New Point(460, 60)
            btn上.Location = New Point(460, 110)
            btn下.Location = New Point(460, 140)
            btn削除.Location = New Point(460, 330)
            btn保存.Location = New Point(420, 420)
            btnキャンセル.Location = New Point(520, 420)
            Me.Size = New Size(640, 500)
        ElseIf maxLength > 10 Then
            txtBunrui.Width = 260
            lbBunrui.Size = New Size(IIf(isHistoryContain, 340, 280), 260)
            lbBunrui.Columns(0).Width = 260
            lbBunrui.Columns(1).Width = 60

            pnl画面.Width = 600
            btn新規.Location = New Point(430, 30)
            btn編集.Location = New Point(430, 60)
            btn上.Location = New Point(430, 110)
            btn下.Location = New Point(430, 140)
            btn削除.Location = New Point(430, 330)
            btn保存.Location = New Point(390, 420)
            btnキャンセル.Location = New Point(490, 420)
            Me.Size = New Size(640, 500)
        Else
            txtBunrui.Width = 200
            lbBunrui.Size = New Size(IIf(isHistoryContain, 280, 220), 260)
            lbBunrui.Columns(0).Width = 200
            lbBunrui.Columns(1).Width = 60

            pnl画面.Width = 520

            btn新規.Location = New Point(350, 30)
            btn編集.Location = New Point(350, 60)
            btn上.Location = New Point(350, 110)
            btn下.Location = New Point(350, 140)
            btn削除.Location = New Point(350, 330)
            btn保存.Location = New Point(310, 420)
            btnキャンセル.Location = New Point(410, 420)
            Me.Size = New Size(550, 500)
        End If

        lbBunrui.Columns(1).Visible = isHistoryContain

        ' Single quotes are doubled for the SQL literal. Descending 登録seq番号 order matches
        ' SaveData, which numbers the first item highest.
        array分類list = cデータ_基本.MakeリストOf基本データ(Of cデータ_記録設定_選択項目)("M_記録設定_選択項目", String.Format(" [項目名] = '{0}' ", Replace(取得項目名, "'", "''")), " 登録seq番号 DESC ")

        '分類を設定
        set分類()
        ' Clears the selection that binding leaves on the first row, so nothing looks selected
        ' unless preselected below.
        lbBunrui.CurrentCell = Nothing

        MSG_入力呼びかけ = String.Format("ここに{0}を入力してください", 表示項目名)

        Dim isSelectedCatDone As Boolean = False

        ' ListBoxの初期選択行の位置を決定
        If selectedUpdateKey <> "" Then
            For i As Integer = 0 To array分類list.Count - 1
                Dim obj As cデータ_記録設定_選択項目 = array分類list(i)
                If selectedUpdateKey = obj.更新キー Then
                    isSelectedCatDone = True
                    ' Selects the matching row and copies its value into the text box. If no key
                    ' matches, the block below runs instead.
                    lbBunrui.CurrentCell = lbBunrui(0, i)
                    setDataFromGrid()
                    controlButton()
                    Exit For
                End If
            Next
        End If

        If Not isSelectedCatDone Then
            ' The text box is not focused here, so setText shows the red prompt. Moving focus to
            ' the cancel button keeps the prompt from being cleared by txtBunrei_Enter.
            setText("")
            controlButton()

            btnキャンセル.Select()
        End If
    End Sub

    '一覧選択時処理
    Private Sub lbBunrei_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbBunrui.SelectionChanged
        setDataFromGrid()
        controlButton()
    End Sub

    Private Sub setDataFromGrid()
        If (lbBunrui.CurrentCell Is Nothing) Then Exit Sub
        ' Copies column 0 of the current row, passed through DecodeChar, into the text box as
        ' black editable text.
        setText(fc.s文字関係.DecodeChar(lbBunrui(0, lbBunrui.CurrentCell.RowIndex).Value.ToString, True))
    End Sub

    Private Sub btn新規_Click(sender As Object, e As EventArgs) Handles btn新規.Click
        If getText().Trim = "" Then Exit Sub

        ' Index -1 excludes no row, so any existing equal value blocks the add.
        If isDuplicate(getText(), -1) Then
            showAlert()
            Exit Sub
        End If

        Dim objSub As New cデータ_記録設定_選択項目
        objSub.値 = getText()
        ' New items go to the top. SaveData gives the first item the highest seq, so they stay on
        ' top after reload.
        array分類list.Insert(0, objSub)
        set分類()
        btn保存.Enabled = True

        lbBunrui.CurrentCell = Nothing
        txtBunrui.Focus()
        setText("")
        controlButton()

        btnキャンセル.Focus()
    End Sub

    Private Sub btn編集_Click(sender As Object, e As EventArgs) Handles btn編集.Click
        If getText().Trim = "" Then Exit Sub


        Dim index As Integer = lbBunrui.CurrentCell.RowIndex

        ' Passes the edited row's index so the row is not reported as a duplicate of itself.
        If isDuplicate(getText(), index) Then
            showAlert()
            Exit Sub
        End If

        If lbBunrui.CurrentCell.RowIndex > -1 Then
            array分類list.Item(lbBunrui.CurrentCell.RowIndex).値 = getText()
            set分類()

            ' dt.Clear in set分類 drops the current cell, so the edited row is selected again.
            lbBunrui.CurrentCell = lbBunrui(0, index)
            btn保存.Enabled = True
            setDataFromGrid()
            controlButton()
        End If
    End Sub

    Private Sub btn削除_Click(sender As Object, e As EventArgs) Handles btn削除.Click
        ' After removal the previous row is selected: deleting row 3 selects row 2, and deleting
        ' row 0 selects the new row 0.
        Dim lastIndex As Integer = lbBunrui.CurrentCell.RowIndex

        If lbBunrui.CurrentCell.RowIndex > -1 Then
            ' Items with an empty 更新キー were never saved and need no DB delete.
            If Not array分類list.Item(lbBunrui.CurrentCell.RowIndex).更新キー = "" Then
                deleted分類list.Add(array分類list.Item(lbBunrui.CurrentCell.RowIndex))
            End If
            Call array分類list.RemoveAt(lbBunrui.CurrentCell.RowIndex)
            set分類()
            If lbBunrui.Rows.Count > 0 Then
                lbBunrui.CurrentCell = lbBunrui(0, System.Math.Max(lastIndex - 1, 0))
            End If
            btn保存.Enabled = True

            If lbBunrui.Rows.Count = 0 Then
                setText("")
            End If
            controlButton()
        End If


    End Sub

    Private Sub btn上_Click(sender As Object, e As EventArgs) Handles btn上.Click
        ' controlButton enables 上 only when the row index is above 0, so index - 1 is at least 0.
        Dim index = lbBunrui.CurrentCell.RowIndex
        Dim objSub As cデータ_記録設定_選択項目 = array分類list.Item(index)

        ' Moving overwrites the text box with the moved row's value, so unregistered typed text is
        ' confirmed first.
        If Not isSkipTextBoxText_移動時() Then
            Exit Sub
        End If

        array分類list.RemoveAt(index)
        array分類list.Insert(index - 1, objSub)
        set分類()
        lbBunrui.CurrentCell = lbBunrui(0, index - 1)
        btn保存.Enabled = True
        setDataFromGrid()
        controlButton()
    End Sub

    Private Sub btn下_Click(sender As Object, e As EventArgs) Handles btn下.Click
        ' 下 is enabled only below the last row, so index + 1 stays inside the list.
        Dim index = lbBunrui.CurrentCell.RowIndex
        Dim objSub As cデータ_記録設定_選択項目 = array分類list.Item(index)

        If Not isSkipTextBoxText_移動時() Then
            Exit Sub
        End If

        array分類list.RemoveAt(index)
        array分類list.Insert(index + 1, objSub)
        set分類()
        lbBunrui.CurrentCell = lbBunrui(0, index + 1)
        btn保存.Enabled = True
        setDataFromGrid()
        controlButton()
    End Sub

    Private Sub set分類()
        dt.Clear()
        For Each bun As cデータ_記録設定_選択項目 In array分類list
            Dim row As DataRow = dt.NewRow
            row(0) = fc.s文字関係.DecodeChar(bun.値, True)
            ' Items with nonzero 履歴情報 show 入力履歴 in the second column.
            If bun.履歴情報 = 0 Then
                row(1) = "" ' 履歴非表示
            Else
                row(1) = "入力履歴"
            End If
            dt.Rows.Add(row)
        Next

        controlButton()
    End Sub

    ''' <summary>
    ''' Example: with row 0 of 3 selected and non-empty text, every button is enabled except 上.
    ''' </summary>
    Private Sub controlButton()
        btn新規.Enabled = Not getText().Trim = ""

        Dim isSelected As Boolean = Not lbBunrui.CurrentCell Is Nothing
        btn編集.Enabled = isSelected AndAlso Not getText().Trim = ""
        btn削除.Enabled = isSelected
        ' AndAlso short-circuits, so CurrentCell is not dereferenced when nothing is selected.
        btn上.Enabled = isSelected AndAlso (lbBunrui.CurrentCell.RowIndex > 0)
        btn下.Enabled = isSelected AndAlso (lbBunrui.CurrentCell.RowIndex < lbBunrui.Rows.Count() - 1)
    End Sub

    Private Sub btn保存_Click(sender As Object, e As EventArgs) Handles btn保存.Click
        If Not isContainAuthority() Then
            showAuthorityError()
            Exit Sub
        End If

        ' The user can cancel here if the text box still holds a value that was not added to the
        ' list.
        If Not isSkipTextBoxText_保存時() Then
            Exit Sub
        End If

        SaveData()
        Me.Close()
    End Sub

    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click
        ' Prompts only when there are unsaved changes and the user has authority. Yes saves and
        ' closes, No cancels, and Cancel keeps the dialog open.
        If btn保存.Enabled AndAlso isContainAuthority() Then
            Dim result = MsgBox("現在のデータを保存しますか？", MsgBoxStyle.YesNoCancel)

            If result = MsgBoxResult.Yes Then
                If isSkipTextBoxText_保存時() Then
                    SaveData()
                    Me.Close()
                Else
                    Exit Sub
                End If
            ElseIf result = MsgBoxResult.No Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
            Else
                Exit Sub
            End If
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub

    Public Shared Function isContainAuthority() As Boolean
        ' Passes for the login id "admin", or for staff with the Admin or マスタ管理 right.
        Return (LCase("admin") = PropRes.LoginUserId OrElse mCashManager.Get職員情報(PropRes.LoginUserId).Is権限_Admin _
                                OrElse mCashManager.Get職員情報(PropRes.LoginUserId).Is権限_マスタ管理)
    End Function

    Private Sub showAuthorityError()
        MsgBox("選択項目・テンプレートを管理する権限がありません。")
    End Sub

    Private Function isSkipTextBoxText_保存時() As Boolean
        ' Warns only when the text is non-empty and not already in the list. Text equal to a
        ' listed value counts as registered.
        If getText.Trim <> "" AndAlso isDuplicate(getText(), -1) = False Then
            If MsgBox("最後の入力内容が未登録です。" & Environment.NewLine & "このまま保存しますか？", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Return False
            End If
        End If
        Return True
    End Function

    Private Function isSkipTextBoxText_移動時() As Boolean
        If getText.Trim <> "" AndAlso isDuplicate(getText(), -1) = False Then
            If MsgBox("最後の入力内容が未登録です。" & Environment.NewLine & "このまま上下へ移動しますか？", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Return False
            End If
        End If
        Return True
    End Function


    Private Sub SaveData()
        ' Stays False unless the loop finishes. An exception or the EOF exit therefore cancels the
        ' lock instead of releasing it.
        Dim result = False
        Dim fcAdo As cAdo = Nothing

        Try
            fcAdo = FCLib.mLock.LockDB

            For Each obj As cデータ_記録設定_選択項目 In deleted分類list
                If Not obj.更新キー = "" Then
                    ' Positions the recordset on the row with this 更新キー before DeleteData_Ado
                    ' runs.
                    fcAdo.GetRs_Update("M_記録設定_選択項目", String.Format(" [更新キー] = '{0}' ", Replace(obj.更新キー, "'", "''")))
                    obj.DeleteData_Ado(fcAdo)
                End If
            Next

            ' Seq numbers count down. With 3 items the first gets 3, then 2, then 1, so loading
            ' with DESC reproduces this order.
            Dim newSeq As Integer = array分類list.Count

            For i As Integer = 0 To array分類list.Count - 1
                Dim obj = array分類list(i)
                Dim isNew As Boolean = (obj.更新キー = "")

                ' 共通データ
                obj.項目名 = 取得項目名
                obj.登録seq番号 = newSeq
                ' Values are encoded for storage in place on the list items. The dialog closes
                ' right after a save.
                obj.値 = fc.s文字関係.EncodeChar(obj.値, True)

                If isNew Then
                    Dim newNumber As Integer = 0

                    ' 選択項目
                    fcAdo.GetRs(String.Format("Select ISNULL(Max([{0}]),0) As [最大番号]  From [{1}] ", "選択項目", "M_記録設定_選択項目"))


                    If Not fcAdo.EOF Then
                        newNumber = fcAdo.GetInt("最大番号")
                        obj.選択項目 = newNumber + 1
                    Else
                        ' Leaving here still runs Finally, which calls CancelLockDB because result
                        ' is False.
                        result = False
                        Exit Sub
                    End If
                End If

                obj.SaveData(isNew, "M_記録設定_選択項目")
                newSeq = newSeq - 1
            Next

            result = True
        Catch ex As Exception
            MsgBox("更新に失敗しました - " & ex.Message)
        Finally
            If result Then
                FCLib.mLock.UnLockDB(fcAdo)
            Else
                FCLib.mLock.CancelLockDB(fcAdo)
            End If
        End Try
    End Sub

    Private Sub txtBunrui_TextChanged(sender As Object, e As EventArgs) Handles txtBunrui.TextChanged
        controlButton()
    End Sub

    Private Sub btnクリア_Click(sender As Object, e As EventArgs)
        setText("")
        controlButton()
    End Sub

    Private Function isDuplicate(str As String, index As Integer) As Boolean
        ' Both sides are lowercased and narrowed before comparing. Example: "ＡＢＣ" and "abc" are
        ' duplicates.
        str = StrConv((LCase((str))), VbStrConv.Narrow)

        For i As Integer = 0 To array分類list.Count - 1
            Dim obj As cデータ_記録設定_選択項目 = array分類list(i)
            ' The index check lets the edit path skip the row being edited.
            If str = fc.s文字関係.DecodeChar(StrConv((LCase(obj.値)), VbStrConv.Narrow), True) AndAlso index <> i Then
                Return True
            End If
        Next

        Return False
    End Function

    Private Sub showAlert()
        MsgBox(String.Format("登録済みの{0}です。", 表示項目名))
    End Sub

    Private Sub txtBunrei_Enter(sender As Object, e As EventArgs) Handles txtBunrui.Enter
        ' Red text means the prompt is showing, so entering the box clears it for typing.
        If txtBunrui.ForeColor = Color.Red Then
            txtBunrui.Focus()
            setText("")
        End If
    End Sub

    Private Sub txtBunrei_Leave(sender As Object, e As EventArgs) Handles txtBunrui.Leave
        set入力呼びかけ()
    End Sub

    Private Sub set入力呼びかけ()
        ' Shows the prompt in red only when the box is blank, so real text is never replaced on
        ' leaving.
        If (txtBunrui.Text.Trim = "") Then
            txtBunrui.Text = MSG_入力呼びかけ
            txtBunrui.ForeColor = Color.Red
        End If
    End Sub
    Private Sub setText(str As String)
        txtBunrui.Text = str
        ' Black marks the content as real input. getText relies on this color to tell input from
        ' the prompt.
        txtBunrui.ForeColor = Color.Black
        ' When the box has focus, the prompt is not shown, so the user can type straight away.
        If (str = "" AndAlso Not txtBunrui.Focused) Then
            set入力呼びかけ()
        End If
    End Sub

    Private Function getText() As String
        ' Returns "" while the red prompt is showing, so button checks and duplicate checks ignore
        ' the prompt text.
        If txtBunrui.ForeColor = Color.Black Then
            Return txtBunrui.Text
        Else
            Return ""
        End If
    End Function

    Private Sub lbBunrui_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles lbBunrui.CellEnter
        ' Keeps the text box and buttons in step with keyboard moves between cells, as well as
        ' selection changes.
        setDataFromGrid()
        controlButton()
    End Sub
End Class
