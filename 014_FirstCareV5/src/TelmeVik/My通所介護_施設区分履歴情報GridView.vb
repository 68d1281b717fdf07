' A user control that keeps the facility-category history rows of one office and service type and
' shows them in a read-only grid. originalList holds every row, including new and delete-flagged
' ones, and the bound list is only a filtered, sorted view that reloadGridView rebuilds from it.
' Adding and editing both go through the modal dialog in データ編集; after an accepted edit the grid is
' rebuilt and GridViewValueChanged is raised. FK_事業所 and サービス種類 must be set before adding or
' reloading, since new rows copy them and the view filters on サービス種類.
Imports FirstCareV5
Imports System.ComponentModel
Imports FirstCareV5.MyConst
Imports FirstCareV5.FcUtil
Public Class My通所介護_施設区分履歴情報GridView
    Public FK_事業所 As String
    Public サービス種類 As String
    ''' <summary>
    ''' gridViewに表示するデータList
    ''' </summary>
    ''' <remarks></remarks>
    Public list通所介護_施設区分履歴 As New BindingList(Of cデータ_登録_事業所_履歴管理)

    ''' <summary>
    '''  データベースから取得したByサービス事業者Idの全件件データList
    ''' </summary>
    ''' <remarks></remarks>
    Public originalList As New List(Of cデータ_登録_事業所_履歴管理)

    ''' <summary>
    ''' 削除されたデータを格納するList
    ''' </summary>
    ''' <remarks></remarks>
    Public originalDeleteList As New List(Of cデータ_登録_事業所_履歴管理)
    Public Event GridViewValueChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必須です。
        InitializeComponent()


    End Sub

    ''' <summary>
    ''' データグリッドビューのデータをクリアする
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub clearList()
        Me.list通所介護_施設区分履歴.Clear()
        ' New list instances are assigned rather than cleared, so any code still holding the old
        ' lists keeps their contents.
        Me.originalList = New List(Of cデータ_登録_事業所_履歴管理)
        Me.originalDeleteList = New List(Of cデータ_登録_事業所_履歴管理)
    End Sub

    ''' <summary>
    ''' 削除フラグが立ったデータを、originalListからoriginalDeleteListに移す処理
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub copyOriginalList()
        ' Flagged rows are copied before RemoveAll runs; in the other order they would be dropped
        ' without reaching originalDeleteList.
        Me.originalDeleteList.AddRange((From d As cデータ_登録_事業所_履歴管理
                                        In Me.originalList
                                        Where d.編集用_削除フラグ).ToList())
        Me.originalList.RemoveAll(
            Function(d)
                Return d.編集用_削除フラグ
            End Function)
    End Sub

    Public Sub reloadGridView(Optional isAddNewRow As Boolean = True)
        ' A fresh BindingList is built on every call, so changes made only to the displayed list
        ' are lost. Rows are shown for the current サービス種類 without the delete flag, newest 適用開始日
        ' first, with ties ordered by レコード更新情報 descending.
        Me.list通所介護_施設区分履歴 = New BindingList(Of cデータ_登録_事業所_履歴管理)(
                    (From d As cデータ_登録_事業所_履歴管理
                     In Me.originalList
                     Where d.サービス種類 = サービス種類 And
                              Not d.編集用_削除フラグ
                     Order By d.適用開始日 Descending, d.レコード更新情報 Descending).ToList())
        With Me
            .setValueToDataGridProperty(.dgv通所介護_施設区分履歴)
            .dgv通所介護_施設区分履歴.AutoGenerateColumns = False
            ' The grid row index equals the index in this list, which the click handler relies on.
            .dgv通所介護_施設区分履歴.DataSource = Me.list通所介護_施設区分履歴
        End With
        Me.Refresh()
    End Sub


    ''' <summary>
    ''' The row goes only into originalList, so it stays hidden until reloadGridView is called.
    ''' </summary>
    Public Sub addNewRow(ByVal i適用開始日 As DateTime, ByVal i施設区分 As String)
        Dim newRow As New cデータ_登録_事業所_履歴管理
        newRow.FK_サービス事業者 = Me.FK_事業所
        newRow.サービス種類 = Me.サービス種類
        newRow.項目ID = "施設区分"
        newRow.適用開始日 = i適用開始日
        newRow.施設区分 = i施設区分
        newRow.編集用_更新フラグ = True

        originalList.Add(newRow)
    End Sub

    Private Sub setValueToDataGridProperty(ByRef dgv As DataGridView)
        dgv.ColumnHeadersVisible = True
        dgv.RowHeadersVisible = False
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToResizeColumns = False
        dgv.AllowUserToResizeRows = False
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.MultiSelect = False
        dgv.ScrollBars = ScrollBars.Vertical

    End Sub

    ''' <summary>
    ''' validation
    ''' </summary>
    ''' <param name="wServiceName"></param>
    ''' <param name="errMsg"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function invalid通所介護_施設区分履歴情報(wServiceName As String, ByRef errMsg As List(Of String)) As Boolean
        Dim errFmt As String = "【{0}】：通所介護　施設区分情報：{1}"
        'check 日付重複
        If Me.originalList.Where(Function(d) d.サービス種類 = Mid(wServiceName, 1, 2) And
                                             Not d.編集用_削除フラグ) _
                          .GroupBy(Function(d) New With {Key d.適用開始日}) _
                          .Where(Function(g) g.Count >= 2).Count >= 1 Then
            errMsg.Add(String.Format(errFmt, wServiceName, vbCrLf & "同じ適用開始日の行が存在します。設定内容をご確認ください。"))
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' dgv通所介護_施設区分履歴セル選択時イベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgv通所介護_施設区分履歴_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv通所介護_施設区分履歴.CellClick

        ' A header click gives RowIndex -1.
        If e.RowIndex < 0 Then
            Exit Sub
        Else
            If dgv通所介護_施設区分履歴.CurrentCell Is Nothing Then
                Exit Sub
            End If
            Dim rowIndex As Integer = dgv通所介護_施設区分履歴.CurrentRow.Index
            ' The dialog edits the row object in place. On Cancel, no reload or event follows.
            If Not Me.データ編集(Me.list通所介護_施設区分履歴(rowIndex)) Then
                Exit Sub
            End If
            ' Removing the row here only affects the view. The row stays flagged in originalList,
            ' where reloadGridView filters it out and copyOriginalList later moves it.
            If Me.list通所介護_施設区分履歴(rowIndex).編集用_削除フラグ Then
                Me.list通所介護_施設区分履歴.RemoveAt(rowIndex)
            End If
            reloadGridView()
            RaiseEvent GridViewValueChanged(sender, e)

            Me.Refresh()

        End If
    End Sub

    Public Function dgv通所介護_施設区分履歴_新規追加() As Boolean

        Dim newRow As New cデータ_登録_事業所_履歴管理
        newRow.FK_サービス事業者 = Me.FK_事業所
        newRow.サービス種類 = Me.サービス種類
        newRow.項目ID = "施設区分"

        ' The row is shown while the dialog is open, but it reaches originalList only after the
        ' dialog is accepted.
        Me.list通所介護_施設区分履歴.Add(newRow)

        If Not データ編集(newRow) Then
            list通所介護_施設区分履歴.Remove(newRow)
            Return False
        End If

        Me.originalList.Add(newRow)
        reloadGridView(True)
        RaiseEvent GridViewValueChanged(Me.dgv通所介護_施設区分履歴, New EventArgs())

        Me.Refresh()
        Return True
    End Function

    Private Function データ編集(ByRef newRow As cデータ_登録_事業所_履歴管理) As Boolean
        Using dlg As New FirstCareV5.dlg通所介護_施設区分追加
            With dlg
                .row通所介護_施設区分履歴 = newRow
                .InitControls()
                ' Only Cancel rejects the edit; every other dialog result counts as accepted, and
                ' Using disposes the dialog on both paths.
                If .ShowDialog() = DialogResult.Cancel Then
                    Return False
                End If
            End With

        End Using
        Return True
    End Function
End Class
