' Edits the FCP連携 initial-value records in a grid bound to bsFCP連携, with a detail panel for the
' selected row. LoadList reads the records and binds them sorted by 表示順. When the selection
' changes, RetrieveDetail commits the previous row's detail and FillDetailWithCurrent then shows
' the new row. Adding, deleting and moving rows change only the in-memory list, and deletions of
' stored rows wait in mDeletedItems, until SaveList writes everything. The flags
' mSkipSelectionChanged and mFillingDetail keep the grid's selection handler and the parent's
' change handling from reacting to changes this code makes itself.
Option Explicit On
Option Strict On
Imports System.ComponentModel
Imports FCLib

Public Class My初期値情報_FCP連携

#Region "Events"

    Public Event Data2ScreenStart As EventHandler    '// データ ⇒ 画面転送開始
    Public Event Data2ScreenEnd As EventHandler      '// データ ⇒ 画面転送終了
    ''' <summary>
    ''' Raised after rows are added, deleted or reordered, with the grid as sender.
    ''' </summary>
    Public Event ListChanged As EventHandler

#End Region

    ''' <summary>
    ''' Shown in the detail panel when no row is current, so the controls are blanked without
    ''' touching a real record.
    ''' </summary>
    Private ReadOnly mEmptyItem As cデータ_登録_初期値情報_FCP連携
    Private mCurrentItem As cデータ_登録_初期値情報_FCP連携
    ''' <summary>
    ''' Stored rows removed since LoadList; SaveList deletes them. LoadList creates it, so
    ''' DeleteItem and SaveList depend on LoadList having run.
    ''' </summary>
    Private mDeletedItems As List(Of cデータ_登録_初期値情報_FCP連携)

    ''' <summary>
    ''' While True, dgvFCP連携_SelectionChanged returns at once, so selection changes caused by
    ''' rebinding or by the code do not commit or redisplay a row.
    ''' </summary>
    Private mSkipSelectionChanged As Boolean
    ''' <summary>
    ''' True only inside FillDetailWithCurrent; HandleParent値変更 reads it to tell loading from user
    ''' edits.
    ''' </summary>
    Private mFillingDetail As Boolean

#Region "Constructor"

    Public Sub New()
        ' この呼び出しはデザイナーでは必須です。
        Me.InitializeComponent()
        Me.mEmptyItem = New cデータ_登録_初期値情報_FCP連携(Me.ItemDataList, cデータ_登録_初期値情報_FCP連携.TBL_NAME)

        '引数コンボボックスにアイテムを設定
        Fill引数区分ComboItems(Me.cbo引数区分1)
        Fill引数区分ComboItems(Me.cbo引数区分2)
        Fill引数区分ComboItems(Me.cbo引数区分3)
        Fill引数区分ComboItems(Me.cbo引数区分4)
        Fill引数区分ComboItems(Me.cbo引数区分5)
    End Sub

#End Region

#Region "Public members"

    Public Property Editable As Boolean

    '// アイテム一覧
    Public Property ItemDataList As List(Of cItemData)

    ''' <summary>
    ''' With no rows, the detail is filled here: Current is Nothing, so the empty item is shown, the
    ''' panel is disabled and only the add button is enabled.
    ''' </summary>
    Public Sub LoadList()
        '// 編集可能設定
        Me.pnlEditButton.Enabled = Me.Editable
        Me.pnlDetail.Enabled = Me.Editable

        '// データ検索
        Dim list As List(Of cデータ_登録_初期値情報_FCP連携) = cデータ_基本.MakeList(Of cデータ_登録_初期値情報_FCP連携)(cデータ_登録_初期値情報_FCP連携.TBL_NAME, "", "", "", Nothing).ToList

        '// アイテム初期化
        For i As Integer = 0 To list.Count - 1 Step 1
            Dim item As cデータ_登録_初期値情報_FCP連携 = list(i)
            Me.InitData(item)
        Next

        '// グリッドデータソース設定
        Me.SetGridDataSource(list)

        '// 先頭項目表示
        If Me.bsFCP連携.Count = 0 Then
            Me.FillDetailWithCurrent()
        End If

        Me.mDeletedItems = New List(Of cデータ_登録_初期値情報_FCP連携)()
    End Sub

    '''<summary>
    '''親画面Control値変更
    '''</summary>
    Public Sub HandleParent値変更(ByVal sender As Object, ByRef cancelParentEvent変更 As Boolean)
        Dim target As System.Windows.Forms.Control = TryCast(sender, System.Windows.Forms.Control)

        ' Controls.Contains checks direct children only, so controls nested deeper in pnlDetail
        ' are not matched.
        If pnlDetail.Controls.Contains(target) Then
            If mFillingDetail Then
                cancelParentEvent変更 = True
            End If
        End If
    End Sub

    Public Function RetrieveDetail() As Boolean
        ' With no current row there is nothing to commit, so callers go ahead.
        If Me.mCurrentItem Is Nothing Then Return True
        ' On failed validation nothing is written back and False tells callers to stay on this
        ' row.
        If Not Me.ValidateDetailInput() Then Return False
        Me.mCurrentItem.Screen2Data()

        ' Refresh makes the grid show the values Screen2Data just copied into the item.
        Me.dgvFCP連携.Refresh()
        Return True
    End Function

    Public Sub SaveList()
        ' Deletes run before saves and cover only rows that had a key, because DeleteItem queues
        ' only those.
        For Each item As cデータ_登録_初期値情報_FCP連携 In Me.mDeletedItems
            item.DeleteData("", "")
        Next

        ' 表示順 is renumbered from 1 in the current list order, so gaps close: rows at 2, 5 and 9
        ' are saved as 1, 2 and 3.
        Dim order As Integer = 0
        For Each item As cデータ_登録_初期値情報_FCP連携 In Me.bsFCP連携.List
            order += 1
            item.表示順 = order
            ' A key of zero or less marks a row not yet stored, which is saved with True; stored
            ' rows are saved with False.
            If item.PK_FCP連携先 <= 0 Then
                item.SaveData(True, "", "")
            Else
                item.SaveData(False, "", "")
            End If
        Next
    End Sub

#End Region

#Region "Private methods"

    Private Sub SetGridDataSource(ByVal items As IEnumerable(Of cデータ_登録_初期値情報_FCP連携))
        With bsFCP連携
            ' The sorted copy becomes the data source, so list order equals 表示順 order, which the
            ' move buttons rely on.
            .DataSource = items.OrderBy(Function(d) d.表示順).ToList
        End With
    End Sub

    Private Sub AddItem()
        ' The current row's detail is committed first; if validation fails, no row is added.
        If Not Me.RetrieveDetail() Then Return

        Dim current As cデータ_登録_初期値情報_FCP連携
        With Me.bsFCP連携
            current = DirectCast(.AddNew(), cデータ_登録_初期値情報_FCP連携)
            Me.InitData(current)
            ' Max runs over every row, the new one included. The nullable projection makes an
            ' empty sequence give 0 instead of throwing. With existing orders 1, 2 and 3, the new
            ' row gets 4.
            current.表示順 = .List.Cast(Of cデータ_登録_初期値情報_FCP連携)().Max(Function(d) New Integer?(d.表示順)).GetValueOrDefault() + 1
            .Position = .Count - 1
        End With
        Me.dgvFCP連携.Refresh()
        RaiseEvent ListChanged(Me.dgvFCP連携, EventArgs.Empty)
        '// 有効フラグは同時に設定する
        Me.chk有効.Checked = True
    End Sub

    Private Sub DeleteItem()
        If Me.mCurrentItem Is Nothing Then Return
        If MsgBox("選択行を削除してよろしいですか？", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Return

        ' A row that was never stored only needs removing from the list.
        If mCurrentItem.PK_FCP連携先 > 0 Then
            Me.mDeletedItems.Add(Me.mCurrentItem)
        End If
        Me.bsFCP連携.Remove(Me.mCurrentItem)
        If Me.dgvFCP連携.Rows.Count > 0 AndAlso Me.dgvFCP連携.SelectedRows.Count = 0 Then
            Me.dgvFCP連携.Rows(Me.bsFCP連携.IndexOf(Me.mCurrentItem)).Selected = True
        End If
        RaiseEvent ListChanged(Me.dgvFCP連携, EventArgs.Empty)
    End Sub

    Private Sub FillDetailWithCurrent()
        Me.mCurrentItem = TryCast(Me.bsFCP連携.Current, cデータ_登録_初期値情報_FCP連携)

        ' The finally block clears the flag even on the early Return for an empty list.
        Me.mFillingDetail = True
        Try
            If Me.mCurrentItem Is Nothing Then
                Me.Data2Screen(Me.mEmptyItem)
                ' Editing is blocked when no row is current, even if Editable is True.
                Me.pnlDetail.Enabled = False
                Me.SetButtonsEnabled(True, False, False)
                Return
            End If

            Me.Data2Screen(Me.mCurrentItem)
            Me.pnlDetail.Enabled = Me.Editable
            Me.SetButtonsEnabled(True, True, True)
        Finally
            Me.mFillingDetail = False
        End Try
    End Sub

    Private Sub Data2Screen(ByVal item As cデータ_登録_初期値情報_FCP連携)
        ' The start and end events let listeners bracket the item's own transfer of values to the
        ' controls.
        RaiseEvent Data2ScreenStart(Me, EventArgs.Empty)
        item.Data2Screen()
        RaiseEvent Data2ScreenEnd(Me, EventArgs.Empty)
    End Sub

    Private Sub InitData(ByVal data As cデータ_登録_初期値情報_FCP連携)
        data.ItemList.Clear()
        data.initData(Me.ItemDataList)
        data.ModifyList()
    End Sub

    '''<summary>
    '''引数コンボボックスにアイテムを設定
    '''</summary>
    Private Sub Fill引数区分ComboItems(cbo As ComboBox)
        With cbo.Items
            .Add(New cComboData("", cデータ_登録_初期値情報_FCP連携.引数区分_未選択))
            .Add(New cComboData("固定値", cデータ_登録_初期値情報_FCP連携.引数区分_固定値))
            .Add(New cComboData("クラウドコード", cデータ_登録_初期値情報_FCP連携.引数区分_クラウドコード))
            .Add(New cComboData("利用者キー", cデータ_登録_初期値情報_FCP連携.引数区分_利用者キー))
            .Add(New cComboData("職員コード", cデータ_登録_初期値情報_FCP連携.引数区分_職員コード))
        End With
    End Sub

    ''' <summary>
    ''' A Nothing argument leaves that button as it is.
    ''' </summary>
    Private Sub SetButtonsEnabled(ByVal canCreate As Boolean?, ByVal canUpdate As Boolean?, ByVal canDelete As Boolean?)
        Me.mSkipSelectionChanged = True
        Try
            If canCreate.HasValue Then Me.btn行追加.Enabled = canCreate.Value
            If canUpdate.HasValue Then Me.btn行更新.Enabled = canUpdate.Value
            If canDelete.HasValue Then Me.btn行削除.Enabled = canDelete.Value
        Finally
            Me.mSkipSelectionChanged = False
        End Try
    End Sub

    Private Sub Apply引数区分Changed(cbo引数区分 As ComboBox, txt引数固定値 As TextBox)
        Dim kubun = DirectCast(cbo引数区分.SelectedItem, cComboData)
        ' The fixed-value box is enabled only for 固定値. For any other choice, or no selection, it
        ' is cleared so no leftover value is saved with the row.
        If kubun IsNot Nothing AndAlso kubun.内部キー = cデータ_登録_初期値情報_FCP連携.引数区分_固定値 Then
            txt引数固定値.Enabled = True
        Else
            txt引数固定値.Clear()
            txt引数固定値.Enabled = False
        End If
    End Sub

    Private Function ValidateDetailInput() As Boolean
        ' IsNullOrEmpty lets text made only of spaces pass; each message names the field by its
        ' label text.
        If String.IsNullOrEmpty(Me.txt連携先名称.Text) Then
            MsgBox("FCP連携の" & Me.lbl連携先名称.Text & "が入力されていません。")
            Return False
        End If

        If String.IsNullOrEmpty(Me.txtURL.Text) Then
            MsgBox("FCP連携の" & Me.lblURL.Text & "が入力されていません。")
            Return False
        End If

        '// チェック通過
        Return True
    End Function

    ''' <summary>
    ''' When properties such as 表示順 are passed ByRef, VB copies them in and writes them back after
    ''' the call, so the two rows' values are exchanged.
    ''' </summary>
    Private Shared Sub Swap(Of T)(ByRef left As T, ByRef right As T)
        Dim temp As T = left
        left = right
        right = temp
    End Sub

    Private Sub ApplySort()
        Me.mSkipSelectionChanged = True

        Dim current As Object
        With Me.bsFCP連携
            ' The current item is kept by reference, so after re-sorting the same record is
            ' selected again at its new index.
            current = .Current
            Me.SetGridDataSource(.List.Cast(Of cデータ_登録_初期値情報_FCP連携)())
            .Position = .List.IndexOf(current)
        End With

        Me.mSkipSelectionChanged = False

        RaiseEvent ListChanged(Me.dgvFCP連携, EventArgs.Empty)
    End Sub

#End Region

#Region "Event handlers: 上へ移動, 下へ移動, 行追加, 行更新, 行削除"

    Private Sub btn上へ移動_Click(sender As Object, e As EventArgs) Handles btn上へ移動.Click
        With Me.bsFCP連携
            Dim items() = (From row In .List.Cast(Of cデータ_登録_初期値情報_FCP連携)()).ToArray
            Dim current As cデータ_登録_初期値情報_FCP連携 = DirectCast(.Current, cデータ_登録_初期値情報_FCP連携)
            If current Is Nothing Then Return

            ' The list is in 表示順 order, so the previous element holds the next lower order.
            ' Swapping with it, for example 3 and 2, puts the current row above it after ApplySort
            ' re-sorts.
            If items.First Is current Then
                MsgBox("最上段の行を選択しています。")
                Return
            End If
            Dim target As cデータ_登録_初期値情報_FCP連携 = items(Array.IndexOf(items, current) - 1)

            Swap(current.表示順, target.表示順)
        End With

        Me.ApplySort()
    End Sub

    Private Sub btn下へ移動_Click(sender As Object, e As EventArgs) Handles btn下へ移動.Click
        With Me.bsFCP連携
            Dim items() = (From row In .List.Cast(Of cデータ_登録_初期値情報_FCP連携)()).ToArray
            Dim current As cデータ_登録_初期値情報_FCP連携 = DirectCast(.Current, cデータ_登録_初期値情報_FCP連携)
            If current Is Nothing Then Return

            ' Mirror of moving up: swapping with the next element moves the current row one place
            ' down.
            If items.Last Is current Then
                MsgBox("最下段の行を選択しています。")
                Return
            End If
            Dim target As cデータ_登録_初期値情報_FCP連携 = items(Array.IndexOf(items, current) + 1)

            Swap(current.表示順, target.表示順)
        End With

        Me.ApplySort()
    End Sub

    Private Sub btn行追加_Click(sender As Object, e As EventArgs) Handles btn行追加.Click
        Me.AddItem()
    End Sub

    Private Sub btn行更新_Click(sender As Object, e As EventArgs) Handles btn行更新.Click
        Me.RetrieveDetail()
    End Sub

    Private Sub btn行削除_Click(sender As Object, e As EventArgs) Handles btn行削除.Click
        Me.DeleteItem()
    End Sub

#End Region

#Region "Event handlers: dgvFCP連携, cbo引数区分1..5"

    Private Sub dgvFCP連携_SelectionChanged(sender As Object, e As EventArgs) Handles dgvFCP連携.SelectionChanged
        If Me.mSkipSelectionChanged Then Return

        ' This is the index of the row shown before the change. It is -1 if that row was removed,
        ' in which case nothing is committed.
        Dim rowIndex As Integer = Me.bsFCP連携.IndexOf(Me.mCurrentItem)

        If rowIndex >= 0 Then
            ' If the shown row fails validation, the selection goes back to it with the handler
            ' suppressed, and the detail is left unchanged.
            If Not Me.RetrieveDetail() Then
                Me.mSkipSelectionChanged = True
                Me.dgvFCP連携.CurrentCell = Me.dgvFCP連携(0, rowIndex)
                Me.mSkipSelectionChanged = False
                Return
            End If
        End If

        Me.FillDetailWithCurrent()
    End Sub

    Private Sub dgvFCP連携_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvFCP連携.DataError
        ' The full exception is logged and only its message is shown; handling this event replaces
        ' the grid's default error dialog.
        PropLog.WriteTextLog(e.Exception.ToString)
        MsgBox(e.Exception.Message)
    End Sub

    Private Sub cbo引数区分1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo引数区分1.SelectedIndexChanged
        Me.Apply引数区分Changed(Me.cbo引数区分1, Me.txt引数固定値1)
    End Sub

    Private Sub cbo引数区分2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo引数区分2.SelectedIndexChanged
        Me.Apply引数区分Changed(Me.cbo引数区分2, Me.txt引数固定値2)
    End Sub

    Private Sub cbo引数区分3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo引数区分3.SelectedIndexChanged
        Me.Apply引数区分Changed(Me.cbo引数区分3, Me.txt引数固定値3)
    End Sub

    Private Sub cbo引数区分4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo引数区分4.SelectedIndexChanged
        Me.Apply引数区分Changed(Me.cbo引数区分4, Me.txt引数固定値4)
    End Sub

    Private Sub cbo引数区分5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo引数区分5.SelectedIndexChanged
        Me.Apply引数区分Changed(Me.cbo引数区分5, Me.txt引数固定値5)
    End Sub

#End Region

End Class
