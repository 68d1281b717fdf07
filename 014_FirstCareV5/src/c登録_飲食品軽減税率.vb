''' <summary>
''' Screen that links reduced-tax charge items to meal groups in a grid. Each row is a charge item
''' from Load課金Items, each column from GroupColumnStartIndex on is a meal-group slot, and a ticked
''' cell links the two. InvokeMakeList loads the groups and FillGrid builds columns and rows from
''' the stored links. The column-move buttons reorder enabled groups on screen, and ticking a cell
''' clears the other ticks in its row. On save, dbUpdateProc runs inside a locked DB update: it
''' writes group order from column display order, then diffs the ticked cells against the stored
''' links, reading the group and charge objects back from column and row Tags.
''' </summary>
Public Class c登録_飲食品軽減税率
    Inherits c画面_基本

    '****************************************************************
    'Form変数宣言
    '****************************************************************
    Private WithEvents クライアントForm As f登録_飲食品軽減税率

    ''' <summary>
    ''' Meal groups loaded by InvokeMakeList; FillGrid puts one on each group column's Tag, by
    ''' position, in load order.
    ''' </summary>
    Private m食事グループItems() As cデータ_登録_食事グループ
    ''' <summary>
    ''' Columns before this index are not group columns; group slots occupy this index through this
    ''' index plus GroupColumnCount minus one.
    ''' </summary>
    Private Const GroupColumnStartIndex As Integer = 2
    ''' <summary>
    ''' DisplayIndex of the last enabled group column as FillGrid sets it, or 1 when no group is
    ''' enabled; the move-right button stops here, so enabled columns never move past it into hidden
    ''' ones.
    ''' </summary>
    Private enabledGroupEndColumnDisplayIndex As Integer
    ''' <summary>
    ''' One grid column is addressed per member of en.食事グループ, so the form must have at least this
    ''' many columns after the first two.
    ''' </summary>
    Private Shared ReadOnly GroupColumnCount As Integer = [Enum].GetValues(GetType(en.食事グループ)).Length

    ''' <summary>
    ''' データを'新規or変更'して更新するコンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub New()

        クライアントForm = New f登録_飲食品軽減税率

        '明細作成
        Me.CreateControlList()

        'ハンドラー関連
        Me.AddHandler_Sub()

        'お知らせの静的ショートカットウィンドウの初期化
        Me.InitializeFormSizeLocation(クライアントForm)

        'ShortCutKey時に必要
        Run.クライアントForm = Me.クライアントForm  'MakeFormで行わないとShortCutKeyが効かない
        ' Marks the form as ready for Run's shortcut-key handling once the form has been handed
        ' over.
        Run.クライアントFormLoadCompeted = True

    End Sub

    ''' <summary>
    ''' Leaves the form's place to Run: a manual start position, so showing it does not move it
    ''' before Dispatchクライアント sets the client rectangle.
    ''' </summary>
    Private Sub InitializeFormSizeLocation(ByVal f As Form)
        f.StartPosition = FormStartPosition.Manual
    End Sub


    ''' <summary>
    ''' 各種ハンドラの追加処理を行う
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AddHandler_Sub()
        With Me.クライアントForm
            AddHandler .lnk操作手順.LinkClicked, AddressOf クライアントForm_lnk操作手順LinkClicked

            AddHandler .btn列移動左.Click, AddressOf クライアントForm_列移動左Click
            AddHandler .btn列移動右.Click, AddressOf クライアントForm_列移動右Click

            ' Committing on the dirty event makes a checkbox click raise CellValueChanged at once
            ' rather than when the cell is left.
            AddHandler .dgv食事グループ課金.CurrentCellDirtyStateChanged, AddressOf クライアントForm_dgv食事グループ課金CurrentCellDirtyStateChanged
            AddHandler .dgv食事グループ課金.CellValueChanged, AddressOf クライアントForm_dgv食事グループ課金CellValueChanged

            AddHandler .chk無効も表示.CheckedChanged, AddressOf クライアントForm_chkリスト表示条件Changed
        End With

    End Sub

    ''' <summary>
    ''' Builds the grid before refreshing the shared list and focusing the form.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()

        'リストを作成する
        InvokeMakeList()

        'リスト先頭に移動
        Me.Notifyカテゴリ別共通リスト_Refresh()

        Me.クライアントForm.Focus()
    End Sub

    ''' <summary>
    ''' てすと、画面内からクライアントフォームを取得する为のメソッド
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return Me.クライアントForm
    End Function

    ''' <summary>
    ''' No single data record backs this screen; the grid is saved through InvokeSaveData instead.
    ''' </summary>
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing
    End Function

    Public Overrides Sub クライアントForm_Nothing()
        Me.クライアントForm = Nothing
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

    '9月26日追加
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        Return True
    End Function

    Public Overrides Sub InvokeData2Screen()
    End Sub

    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")

        ' Group order here decides which column each group lands in; FillGrid assigns them to
        ' columns by array position.
        Me.m食事グループItems = cデータ_登録_食事グループ.MakeListWithDefault(Nothing, "[無効], [軽減税率適用順]")
        FillGrid()
        ' A fresh load starts with no pending changes, and the save button is disabled to match.
        IsUpdate = False

        '20140128
        Me.SetForm保存ボタン(False)
    End Sub

    ''' <summary>
    ''' Ticked shows every row; unticked hides rows whose first-column value matches an invalid
    ''' charge item, leaving other rows as they are.
    ''' </summary>
    Private Sub クライアントForm_chkリスト表示条件Changed(ByVal sender As Object, ByVal e As EventArgs)


        Dim column As Integer = 0
        With Me.クライアントForm
            For row As Integer = 0 To .dgv食事グループ課金.Rows.Count - 1
                If .chk無効も表示.Checked Then
                    .dgv食事グループ課金.Rows(row).Visible = True
                Else

                    ' The charge list is read from the database again for every grid row.
                    Dim m課金items() As cデータ_登録_有料サービス_201910 = Load課金Items()
                    For Each m課金item As cデータ_登録_有料サービス_201910 In m課金items
                        If .dgv食事グループ課金(column, row).Value.ToString = m課金item.課金コード Then
                            If m課金item.有効フラグ = False Then
                                .dgv食事グループ課金.Rows(row).Visible = False
                            End If
                        End If
                    Next

                End If
            Next
        End With


    End Sub

    Private Sub FillGrid()

        ' Detached while filling, so writing cell values does not run the one-tick-per-row logic
        ' or report a change; re-attached at the end.
        RemoveHandler クライアントForm.dgv食事グループ課金.CellValueChanged, AddressOf クライアントForm_dgv食事グループ課金CellValueChanged

        Dim m課金Items() As cデータ_登録_有料サービス_201910 = Load課金Items()
        Dim m該当Items() As cデータ_登録_飲食品軽減税率 = cデータ_基本.MakeList(Of cデータ_登録_飲食品軽減税率)(cデータ_登録_飲食品軽減税率.TBL_NAME, Nothing, "[課金コード]", "", Nothing)

        With クライアントForm
            'グループ列の新規追加処理
            Me.enabledGroupEndColumnDisplayIndex = 1
            For index As Integer = 0 To GroupColumnCount - 1
                Dim column As DataGridViewColumn = .dgv食事グループ課金.Columns(GroupColumnStartIndex + index)
                ' Slots past the number of loaded groups are hidden; slots with an invalid group
                ' keep the group in Tag but are hidden too.
                If index < m食事グループItems.Length Then
                    Dim item As cデータ_登録_食事グループ = Me.m食事グループItems(index)
                    column.Tag = item
                    If item.無効 Then
                        column.Visible = False
                    Else
                        column.HeaderText = item.食事グループ名
                        ' Groups are in load order, so this ends on the display index of the last
                        ' enabled column.
                        Me.enabledGroupEndColumnDisplayIndex = column.DisplayIndex
                    End If
                    column.HeaderCell.Style.SelectionBackColor = SystemColors.Highlight
                    column.HeaderCell.Style.SelectionForeColor = Color.White
                Else
                    column.Visible = False
                End If
            Next

            Dim rowIndex As Integer
            Dim row As DataGridViewRow
            Dim colorBySusporend As Color
            'データセット部を1行ずつ処理
            .dgv食事グループ課金.Rows.Clear()
            For Each m課金Item As cデータ_登録_有料サービス_201910 In m課金Items
                Dim 課金コード As String = m課金Item.課金コード
                rowIndex = .dgv食事グループ課金.Rows.Add
                row = .dgv食事グループ課金.Rows(rowIndex)
                row.Tag = m課金Item

                row.Cells(.col課金コード.Index).Value = 課金コード
                row.Cells(.col課金名称.Index).Value = m課金Item.課金名称

                ' Stored links for this charge code only, narrowed again per column below.
                Dim m課金に該当Items() As cデータ_登録_飲食品軽減税率 = (From it As cデータ_登録_飲食品軽減税率
                                                           In m該当Items
                                                           Where it.課金コード = 課金コード).ToArray

                For columnIndex As Integer = GroupColumnStartIndex To GroupColumnStartIndex + GroupColumnCount - 1
                    Dim column As DataGridViewColumn = .dgv食事グループ課金.Columns(columnIndex)
                    Dim m食事グループ As cデータ_登録_食事グループ = CType(column.Tag, cデータ_登録_食事グループ)
                    ' A cell is ticked when a stored link has this charge code and the column's
                    ' group key; otherwise it stays empty, which the save path treats as unticked.
                    Dim m該当 As cデータ_登録_飲食品軽減税率 = (From it As cデータ_登録_飲食品軽減税率
                                                             In m課金に該当Items
                                                             Where it.FK_食事グループ = m食事グループ.PK_食事グループ).FirstOrDefault
                    If m該当 IsNot Nothing Then
                        row.Cells(columnIndex).Value = True
                    End If
                Next

                ' Invalid charge items are drawn grey (168,168,168), also when selected, and
                ' hidden unless the show-invalid box is ticked.
                colorBySusporend = Color.Black
                ' 無効項目対応
                If m課金Item.有効フラグ = False Then
                    colorBySusporend = Color.FromArgb(168, 168, 168)
                End If
                row.DefaultCellStyle.ForeColor = colorBySusporend
                row.DefaultCellStyle.SelectionForeColor = colorBySusporend
                If m課金Item.有効フラグ = False And .chk無効も表示.Checked = False Then
                    row.Visible = False
                End If

            Next
            .dgv食事グループ課金.ClearSelection()
        End With

        AddHandler クライアントForm.dgv食事グループ課金.CellValueChanged, AddressOf クライアントForm_dgv食事グループ課金CellValueChanged

    End Sub

    Public Overrides Sub Click_保存ボタン(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.Click_保存ボタン(sender, e)

        ' IsUpdate is cleared only when the base save reports completion, so a failed or cancelled
        ' save keeps the pending state.
        If Me.mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.更新完了 Then
            IsUpdate = False
        End If
    End Sub

    ''' <summary>
    ''' 課金Itemsをロードする
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Load課金Items() As cデータ_登録_有料サービス_201910()
        ' Selects reduced-tax items flagged as meal-related, of service kind '5', whose billing
        ' unit is one of the two formatted values.
        Dim criteria As String = "[税区分] = '軽減税率' AND [税区分_軽減税率_食事関連項目] = 1 AND [課金単位] IN ('{0}.{1}', '{2}.{3}') AND [対象_サービス種類] = '5'"
        ' String.Format renders each enum by its member name, giving e.g. '2.日単位' and '3.随時'.
        criteria = String.Format(criteria _
                                    , CStr(2), cデータ_登録_有料サービスBase.en課金単位.日単位 _
                                    , CStr(3), cデータ_登録_有料サービスBase.en課金単位.随時)
        Return cデータ_基本.MakeList(Of cデータ_登録_有料サービス_201910)(cデータ_登録_有料サービス_201910._TBL名, criteria, "[表示順SEQ番号]", "", Nothing)
    End Function

    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        ' Both table updates run through dbUpdateProc under the library's locked update; its
        ' result is returned after the follow-up steps below.
        Dim saved As Boolean = FCLib.fc.AdoObj_Upd.LockありのDB更新(New FCLib.cAdo.updateProc(AddressOf dbUpdateProc))

        Me.SetForm保存ボタン(False)
        ' Reloads the reduced-tax calculation data so other screens use the new links.
        mCashManager.Load軽減税率計算情報()

        Return saved
    End Function

    ''' <summary>
    ''' DB更新処理
    ''' </summary>
    ''' <param name="adoObj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function dbUpdateProc(ByVal adoObj As FCLib.cAdo) As Boolean

        '食事グループテーブル更新
        Me.Save食事グループItems()

        '該当テーブル更新
        Me.Save該当Items()

        Return True
    End Function

    ''' <summary>
    ''' Writes every group column's group: inserted when its key is not yet stored, otherwise
    ''' updated, including the new 軽減税率適用順.
    ''' </summary>
    Private Sub Save食事グループItems()
        Dim m食事グループItems() As cデータ_登録_食事グループ = cデータ_基本.MakeList(Of cデータ_登録_食事グループ)(cデータ_登録_食事グループ.TBL_NAME, Nothing, "[無効], [軽減税率適用順]", "", Nothing)
        Dim m新食事グループItems() As cデータ_登録_食事グループ = Me.Retrieve食事グループItems()
        For Each m新食事グループItem As cデータ_登録_食事グループ In m新食事グループItems
            Dim newFlag As Boolean = Not m食事グループItems.Any(Function(d) d.PK_食事グループ = m新食事グループItem.PK_食事グループ)
            m新食事グループItem.SaveData(newFlag, "", "")
        Next

    End Sub

    ''' <summary>
    ''' 適用該当テーブルの更新
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Save該当Items()
        ' Stored links and grid links are matched with FieldsEqual: stored-only links are deleted,
        ' grid-only links inserted, and matches left untouched.
        Dim m該当Items() As cデータ_登録_飲食品軽減税率 = cデータ_基本.MakeList(Of cデータ_登録_飲食品軽減税率)(cデータ_登録_飲食品軽減税率.TBL_NAME, Nothing, "[課金コード]", "", Nothing)
        Dim m新該当Items() As cデータ_登録_飲食品軽減税率 = Me.Retrieve該当Items()


        '--削除
        For Each m該当Item As cデータ_登録_飲食品軽減税率 In m該当Items
            If m新該当Items.Any(Function(d) d.FieldsEqual(m該当Item)) Then
                Continue For
            End If
            m該当Item.DeleteData("", "")
        Next


        '--追加
        For Each m新該当Item As cデータ_登録_飲食品軽減税率 In m新該当Items
            If m該当Items.Any(Function(d) d.FieldsEqual(m新該当Item)) Then
                Continue For
            End If
            m新該当Item.SaveData(True, "", "")
        Next

    End Sub

    ''' <summary>
    ''' Reads groups back in on-screen order; enabled groups are renumbered 1, 2, 3… in that order
    ''' and invalid ones keep their stored order.
    ''' </summary>
    Private Function Retrieve食事グループItems() As cデータ_登録_食事グループ()
        Dim m食事グループItems As New List(Of cデータ_登録_食事グループ)

        With クライアントForm.dgv食事グループ課金
            Dim グループ軽減税率適用順 As Integer = 0
            ' Example: if enabled group B is displayed before enabled group A, B gets 1 and A gets
            ' 2.
            For Each 食事グループ列 As DataGridViewColumn In .Columns.Cast(Of DataGridViewColumn).Skip(GroupColumnStartIndex).OrderBy(Function(c) c.DisplayIndex)
                Dim m食事グループItem As cデータ_登録_食事グループ = CType(食事グループ列.Tag, cデータ_登録_食事グループ)
                If m食事グループItem.無効 = False Then
                    グループ軽減税率適用順 += 1
                    m食事グループItem.軽減税率適用順 = グループ軽減税率適用順
                End If
                m食事グループItems.Add(m食事グループItem)
            Next
        End With
        Return m食事グループItems.ToArray()
    End Function

    Private Function Retrieve該当Items() As cデータ_登録_飲食品軽減税率()
        Dim medicationItems As New List(Of cデータ_登録_飲食品軽減税率)
        With クライアントForm.dgv食事グループ課金

            ' Every row is read, hidden ones included, so hiding invalid charge items does not
            ' drop their links on save.
            For Each 食事グループ列 As DataGridViewColumn In .Columns.Cast(Of DataGridViewColumn).Skip(GroupColumnStartIndex)

                Dim m食事グループItem As cデータ_登録_食事グループ = CType(食事グループ列.Tag, cデータ_登録_食事グループ)

                For Each 課金行 As DataGridViewRow In .Rows.Cast(Of DataGridViewRow)

                    Dim cell As DataGridViewCheckBoxCell = CType(課金行.Cells(食事グループ列.Index), DataGridViewCheckBoxCell)
                    ' An empty cell counts as unticked, like a false one.
                    If cell.Value Is Nothing OrElse CBool(cell.Value) = False Then
                        Continue For
                    End If

                    Dim m課金Item As cデータ_登録_有料サービス_201910 = CType(課金行.Tag, cデータ_登録_有料サービス_201910)
                    Dim m飲食品軽減税率Item As New cデータ_登録_飲食品軽減税率
                    m飲食品軽減税率Item.FK_食事グループ = m食事グループItem.PK_食事グループ
                    m飲食品軽減税率Item.課金コード = m課金Item.課金コード

                    medicationItems.Add(m飲食品軽減税率Item)
                Next
            Next

        End With
        Return medicationItems.ToArray()
    End Function

#Region "リンクラベル"

    Private Sub クライアントForm_lnk操作手順LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim url As String = "http://www.vendor.example/support/1629.html"
        FCLib.fc.aシステム関係.URLまたはMailで開く(url)
    End Sub
#End Region

#Region "DataGridView"

    ''' <summary>
    ''' DataGridViewの入力終了時に変更を通知する
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub クライアントForm_dgv食事グループ課金CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim dgv As DataGridView = CType(sender, DataGridView)
        If dgv.IsCurrentCellDirty Then
            dgv.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If

    End Sub

    Private Sub クライアントForm_dgv食事グループ課金CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        Dim row As Integer = e.RowIndex
        Dim column As Integer = e.ColumnIndex

        'row<0の場合はColumnHeaderCellのイベント
        If row >= 0 Then

            ' Only a tick clears the row; un-ticking leaves other cells alone, and the False
            ' writes re-enter this handler without looping.
            If TypeOf クライアントForm.dgv食事グループ課金(column, row).Value Is Boolean Then

                If CBool(クライアントForm.dgv食事グループ課金(column, row).Value) = True Then
                    Dim columnIndex As Integer
                    ' Clears every other column from index 2 on in this row, so a row holds at
                    ' most one ticked group after a user tick.
                    For columnIndex = 2 To クライアントForm.dgv食事グループ課金.ColumnCount - 1
                        If columnIndex <> column Then
                            クライアントForm.dgv食事グループ課金(columnIndex, row).Value = False
                        End If
                    Next
                End If

            End If
        End If
        ' Reports a change for header events and every cell change, including the clears made
        ' above.
        Event_値変更(クライアントForm.dgv食事グループ課金, EventArgs.Empty)
    End Sub

    Private Sub クライアントForm_列移動左Click(ByVal sender As Object, ByVal e As EventArgs)
        With クライアントForm.dgv食事グループ課金
            Dim column As DataGridViewColumn = .SelectedColumns.Cast(Of DataGridViewColumn).FirstOrDefault
            If column Is Nothing Then
                Return
            End If
            ' Stops at the first group position, so group columns never move before the first two
            ' columns, and those columns cannot be moved.
            If column.DisplayIndex <= GroupColumnStartIndex Then
                Return
            End If
            column.DisplayIndex -= 1

            IsUpdate = True
        End With
    End Sub

    Private Sub クライアントForm_列移動右Click(ByVal sender As Object, ByVal e As EventArgs)
        With クライアントForm.dgv食事グループ課金
            Dim column As DataGridViewColumn = .SelectedColumns.Cast(Of DataGridViewColumn).FirstOrDefault
            If column Is Nothing Then
                Return
            End If
            ' The first two columns cannot be moved right.
            If column.DisplayIndex < GroupColumnStartIndex Then
                Return
            End If
            ' The last enabled group cannot move right, keeping enabled groups ahead of hidden
            ' slots.
            If column.DisplayIndex >= Me.enabledGroupEndColumnDisplayIndex Then
                Return
            End If
            column.DisplayIndex += 1

            IsUpdate = True
        End With
    End Sub

#End Region

End Class
