' Loads, saves and deletes the service-content and program rows of a day-care plan through FCLib
' record access, and lays such rows out as stacked row controls in a TableLayoutPanel. Each list
' class stamps its own plan key, user key and name onto every row before saving, then finds each
' database record by the row's 更新キー and appends a record when none matches. The generic evaluation
' manager gets its data from SetTargetDataLists and rebuilds the table in Data2Screen with one
' control per item. It numbers rows by their table position and uses that number to map a clicked
' row back to its data item for RowSelected.
Imports BelriTix.clsMessageBoxEx

Public Class Listデータ_提供サービス計画_通所介護計画書H27_03_提供内容
    Inherits List(Of cデータ_提供サービス計画書_H27通所介護_サービス提供内容)
    ''' <summary>
    ''' Copied onto every row by SaveData, overwriting each row's own value; DeleteData copies only
    ''' this key, and only when IsCopy is set.
    ''' </summary>
    Public Property PK_通所介護計画書 As String
    Public Property FK_利用者 As String
    Public Property 利用者_氏名 As String
    ''' <summary>
    ''' When True, save and delete decide whether a row exists by plan key plus row number, rather
    ''' than by whether the row's own 更新キー is empty.
    ''' </summary>
    Public Property IsCopy As Boolean

    Public Function LoadData(ByVal adoobj As FCLib.cAdo, ByVal arg検索条件 As String, ByVal argソート条件 As String) As Boolean
        'Listを取得する
        Dim adoSA As New FCLib.SelectAll(cデータ_提供サービス計画書_H27通所介護_サービス提供内容.TBL_NAME, arg検索条件, argソート条件, Nothing)
        For Each sakiado As FCLib.cAdo In adoSA
            Dim data As New cデータ_提供サービス計画書_H27通所介護_サービス提供内容
            ' Every field of the data class, found by reflection, is filled from the current
            ' record.
            sakiado.Load_1レコード(data, data.GetType.GetFields())
            'データをListに加える
            Me.Add(data)
        Next
        ' Always returns True; an empty result leaves the list as it was, and loaded rows are
        ' appended after any items already held, since the list is not cleared first.
        Return True
    End Function

    Public Function SaveData(ByVal adoObj As FCLib.cAdo) As Boolean
        For Each p As cデータ_提供サービス計画書_H27通所介護_サービス提供内容 In Me
            p.PK_通所介護計画書 = Me.PK_通所介護計画書
            p.FK_利用者 = Me.FK_利用者
            p.利用者_氏名 = Me.利用者_氏名
            If IsCopy Then
                '別に複写の場合は既存データを一旦、参照するのが良いかと思う。
                Dim count As Integer = adoObj.GetRs_SelectCount(cデータ_提供サービス計画書_H27通所介護_サービス提供内容.TBL_NAME, String.Format("PK_通所介護計画書 = '{0}' AND サービス提供内容_No = {1}", Replace(p.PK_通所介護計画書, "'", "''"), p.サービス提供内容_No), "", False)
                ' With no matching row the item gets a fresh GUID, so the lookup below misses and
                ' a new record is appended; when a row exists, the item's current 更新キー is kept.
                If count < 1 Then
                    p.更新キー = System.Guid.NewGuid.ToString()
                End If
            Else
                ' A row never saved has an empty key, so it gets a new GUID; the lookup then finds
                ' nothing and a record is appended.
                If p.更新キー = "" Then
                    p.更新キー = System.Guid.NewGuid.ToString()
                End If
            End If
            ' Positions on the record whose 更新キー equals the row's key; EOF afterwards means no
            ' such record exists.
            adoObj.GetRs_Update(cデータ_提供サービス計画書_H27通所介護_サービス提供内容.TBL_NAME, String.Format("更新キー = '{0}'", Replace(p.更新キー, "'", "''")))
            If adoObj.EOF Then
                ' Adds a new record when the key did not match, so Save_1レコード writes into it;
                ' otherwise the found record is overwritten.
                adoObj.Append()
            End If
            adoObj.Save_1レコード(p, p.GetType.GetFields)
        Next
        Return True
    End Function

    Public Function DeleteData(ByVal adoObj As FCLib.cAdo) As Boolean
        For Each p As cデータ_提供サービス計画書_H27通所介護_サービス提供内容 In Me
            If IsCopy Then
                p.PK_通所介護計画書 = Me.PK_通所介護計画書
                ' In copy mode the plan key is replaced first, so the existence check looks in the
                ' target plan.
                Dim count As Integer = adoObj.GetRs_SelectCount(cデータ_提供サービス計画書_H27通所介護_サービス提供内容.TBL_NAME, String.Format("PK_通所介護計画書 = '{0}' AND サービス提供内容_No = {1}", Replace(p.PK_通所介護計画書, "'", "''"), p.サービス提供内容_No), "", False)
                If count < 1 Then
                    ' No stored row for this plan and number means there is nothing to delete.
                    Continue For
                End If
            Else
                If p.更新キー = "" Then
                    ' Rows never saved have no key and hence no record to remove.
                    Continue For
                End If
            End If
            ' Whichever branch let the row through, the record to delete is located by the row's
            ' 更新キー.
            adoObj.GetRs_Update(cデータ_提供サービス計画書_H27通所介護_サービス提供内容.TBL_NAME, String.Format("更新キー = '{0}'", Replace(p.更新キー, "'", "''")))
            'データがない場合は終了
            If adoObj.EOF Then
                Continue For
            End If
            'データを削除
            p.DeleteData_Ado(adoObj)
        Next
        Return True
    End Function
End Class

Public Class Listデータ_提供サービス計画_通所介護計画書H27_04_プログラム
    Inherits List(Of cデータ_提供サービス計画書_H27通所介護_プログラム)
    Public Property PK_通所介護計画書 As String
    Public Property FK_利用者 As String
    Public Property 利用者_氏名 As String
    Public Property IsCopy As Boolean

    Public Function LoadData(ByVal adoobj As FCLib.cAdo, ByVal arg検索条件 As String, ByVal argソート条件 As String) As Boolean
        'Listを取得する
        Dim adoSA As New FCLib.SelectAll(cデータ_提供サービス計画書_H27通所介護_プログラム.TBL_NAME, arg検索条件, argソート条件, Nothing)
        For Each sakiado As FCLib.cAdo In adoSA
            Dim data As New cデータ_提供サービス計画書_H27通所介護_プログラム
            sakiado.Load_1レコード(data, data.GetType.GetFields())
            'データをListに加える
            Me.Add(data)
        Next
        Return True
    End Function

    Public Function SaveData(ByVal adoObj As FCLib.cAdo) As Boolean
        For Each p As cデータ_提供サービス計画書_H27通所介護_プログラム In Me
            p.PK_通所介護計画書 = Me.PK_通所介護計画書
            p.FK_利用者 = Me.FK_利用者
            p.利用者_氏名 = Me.利用者_氏名
            If IsCopy Then
                ' Unlike the service-content list, this count ignores records whose [レコード削除情報] is
                ' set, so a row marked deleted counts as absent and the item gets a new key.
                Dim count As Integer = adoObj.GetRs_SelectCount(cデータ_提供サービス計画書_H27通所介護_プログラム.TBL_NAME, String.Format("PK_通所介護計画書 = '{0}' AND プログラム_No = {1}  AND [レコード削除情報] IS NULL", Replace(p.PK_通所介護計画書, "'", "''"), p.プログラム_No), "", False)
                If count < 1 Then
                    p.更新キー = System.Guid.NewGuid.ToString()
                End If
            Else
                If p.更新キー = "" Then
                    p.更新キー = System.Guid.NewGuid.ToString()
                End If
            End If
            adoObj.GetRs_Update(cデータ_提供サービス計画書_H27通所介護_プログラム.TBL_NAME, String.Format("更新キー = '{0}'", Replace(p.更新キー, "'", "''")))
            If adoObj.EOF Then
                adoObj.Append()
            End If
            adoObj.Save_1レコード(p, p.GetType.GetFields)
        Next
        Return True
    End Function

    Public Function DeleteData(ByVal adoObj As FCLib.cAdo) As Boolean
        For Each p As cデータ_提供サービス計画書_H27通所介護_プログラム In Me
            If IsCopy Then
                p.PK_通所介護計画書 = Me.PK_通所介護計画書
                ' Rows marked in [レコード削除情報] count as missing, so they are skipped here.
                Dim count As Integer = adoObj.GetRs_SelectCount(cデータ_提供サービス計画書_H27通所介護_プログラム.TBL_NAME, String.Format("PK_通所介護計画書 = '{0}' AND プログラム_No = {1}  AND [レコード削除情報] IS NULL", Replace(p.PK_通所介護計画書, "'", "''"), p.プログラム_No), "", False)
                If count < 1 Then
                    Continue For
                End If
            Else
                If p.更新キー = "" Then
                    Continue For
                End If
            End If
            adoObj.GetRs_Update(cデータ_提供サービス計画書_H27通所介護_プログラム.TBL_NAME, String.Format("更新キー = '{0}'", Replace(p.更新キー, "'", "''")))
            'データがない場合は終了
            If adoObj.EOF Then
                Continue For
            End If
            'データを削除
            p.DeleteData_Ado(adoObj)
        Next
        Return True
    End Function
End Class

Public MustInherit Class H27MultiRowCreater
    ''' <summary>
    ''' Callers assign the result to an IH27MultiRowControl variable, so the returned control must
    ''' also implement that interface.
    ''' </summary>
    Public MustOverride Function H27CreateInstance() As Control
End Class

''' <summary>
''' Takes no buttons, so rows come only from the list given to SetTargetDataLists; all row wiring is
''' undone in initTableLayout.
''' </summary>
Public Class H27通所介護計画書_評価_MultiRowControlsManager(Of T As cデータ_基本)
    Private myParentPanel As Panel
    Protected myTableLayout As TableLayoutPanel
    ''' <summary>
    ''' The single highlighted row; reset on every rebuild so it never refers to a disposed control.
    ''' </summary>
    Private mSelectedRow As IH27MultiRowControl = Nothing
    Private mMultiRowCreater As H27MultiRowCreater
    Private myControl As IH27MultiRowControl
    Public Event TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    Private mRowCount As Integer

    Public ReadOnly Property RowCount As Integer
        Get
            Return mRowCount
        End Get
    End Property

    ''' <summary>
    ''' Must be set through SetTargetDataLists before Data2Screen, which iterates it; a row's RowID
    ''' minus one indexes into it.
    ''' </summary>
    Private List保存対象データ As List(Of T)
    Private List削除対象データ As List(Of T)

    Public Event RowCountChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event RowSelectChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event RowGotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event RowSelected(ByVal sender As cデータ_基本, No As Integer)


    Public Sub New(ByVal ParentPanel As Panel, ByVal TableLayout As TableLayoutPanel _
        , ByVal MultiRowCreater As H27MultiRowCreater)
        myParentPanel = ParentPanel
        myTableLayout = TableLayout
        List保存対象データ = List保存対象データ
        List削除対象データ = List削除対象データ
        mMultiRowCreater = MultiRowCreater
    End Sub

    'テーブルレイアウトを初期化する
    Public Sub initTableLayout()
        mSelectedRow = Nothing
        With myTableLayout
            ' The removed rows are unhooked and disposed, so reloads leave no handles behind.
            Dim removedRows As New List(Of IH27MultiRowControl)
            ' Rows are gathered first because Clear empties the collection needed to find them for
            ' unhooking.
            For Each obj As Control In .Controls
                Dim removedRow = TryCast(obj, IH27MultiRowControl)
                If removedRow IsNot Nothing Then removedRows.Add(removedRow)
            Next
            .Controls.Clear()
            For Each r In removedRows
                RemoveHandler r.Click, AddressOf Row_Contorol_Click
                RemoveHandler r.TextChanged, AddressOf raiseTextChanged
                RemoveHandler r.Enter, AddressOf raizeGotFocus
                RemoveHandler r.myControl.Paint, AddressOf EventHandlerPaint
                For Each c As Control In r.myPaintRaiseControls
                    RemoveHandler c.Paint, AddressOf EventHandlerPaint
                Next
                r.myControl.Dispose()
            Next
            .RowStyles.Clear()
            ''先頭行のレイアウトを追加しておく
            Dim rs_new As New RowStyle
            rs_new.Height = 30
            rs_new.SizeType = SizeType.AutoSize
            .RowStyles.Add(rs_new)
            .AutoSize = True
        End With
    End Sub


    Public Sub SetTargetDataLists(ByVal List保存対象データ As List(Of T), ByVal List削除対象データ As List(Of T))
        Me.List保存対象データ = List保存対象データ
        Me.List削除対象データ = List削除対象データ
    End Sub

    ''' <summary>
    ''' Rebuilds every row from List保存対象データ; SelectedRow is passed unchanged to each row control's
    ''' own Data2Screen. Numbering follows all adds, so each RowID reflects its final cell position.
    ''' </summary>
    Public Sub Data2Screen(Optional SelectedRow As Integer = 0)
        With myTableLayout
            Dim RowControl As IH27MultiRowControl
            mSelectedRow = Nothing
            .ResumeLayout(False)
            initTableLayout()
            '選択されていた行のデータを表示
            For Each p In List保存対象データ
                RowControl = mMultiRowCreater.H27CreateInstance()
                RowControl.GetDataClass = p
                RowControl.Data2Screen(SelectedRow)
                add行(RowControl)
            Next
            .ResumeLayout(True)
            numberingRowControls()
            RaiseEvent RowCountChanged(Me, Nothing)
        End With
    End Sub

    Private Sub Row_Contorol_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Clicking the already selected row keeps the selection but still raises both events.
        Dim selected As IH27MultiRowControl = DirectCast(sender, IH27MultiRowControl)

        ' 未選択の行なら選択を切り替える
        If Not selected.IsSelected Then
            ' 一旦全ての行のIsSelectedプロパティをFalseにする
            If mSelectedRow IsNot Nothing Then
                mSelectedRow.IsSelected = False
                mSelectedRow.myControl.Refresh()
            End If

            ' 選択された行のIsSelectedプロパティをTrueにする
            selected.IsSelected = True
            mSelectedRow = selected
            mSelectedRow.myControl.Refresh()
        End If
        ' RowID is 1-based: RowID 3 maps to List保存対象データ(2). A RowID of 0 raises no RowSelected.
        If mSelectedRow.RowID > 0 Then
            RaiseEvent RowSelected(List保存対象データ(mSelectedRow.RowID - 1), mSelectedRow.RowID)
        End If
        RaiseEvent RowSelectChanged(sender, e)
    End Sub

    Private Sub raiseTextChanged(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent TextChanged(sender, e)
    End Sub

    Private Sub raizeGotFocus(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent RowGotFocus(sender, e)
    End Sub


    ''' <summary>
    ''' Swaps which control sits in column 0 of the two given rows; RowIDs are not renumbered here.
    ''' </summary>
    Private Sub ReplacementOrder(ByVal targetIndex As Integer, ByVal destinationIndex As Integer)
        With myTableLayout
            Dim targetControl As Control = .GetControlFromPosition(0, targetIndex)
            Dim destinationControl As Control = .GetControlFromPosition(0, destinationIndex)
            .SetCellPosition(targetControl, New TableLayoutPanelCellPosition(0, destinationIndex))
            .SetCellPosition(destinationControl, New TableLayoutPanelCellPosition(0, targetIndex))
        End With
    End Sub

    ''' <summary>
    ''' Every handler added here is removed in initTableLayout; the two sets must stay in step, or
    ''' handlers remain attached to disposed controls.
    ''' </summary>
    Private Sub add行(ByRef row_control As IH27MultiRowControl)
        AddHandler row_control.Click, AddressOf Row_Contorol_Click
        AddHandler row_control.TextChanged, AddressOf raiseTextChanged
        AddHandler row_control.Enter, AddressOf raizeGotFocus
        AddHandler row_control.myControl.Paint, AddressOf EventHandlerPaint
        For Each c As Control In row_control.myPaintRaiseControls
            AddHandler c.Paint, AddressOf EventHandlerPaint
        Next
        myTableLayout.Controls.Add(row_control.myControl)
    End Sub

    ''' <summary>
    ''' Shared by each row and its paint-raising child controls, so a repaint of any of them redraws
    ''' the highlight on the selected row, not on the sender.
    ''' </summary>
    Private Sub EventHandlerPaint(sender As Object, e As PaintEventArgs)
        If mSelectedRow Is Nothing Then
            Return
        End If
        If mSelectedRow.IsSelected Then
            ' Draws on a Graphics created for the selected row's paint target rather than on
            ' e.Graphics, covering it from (0,0) to its full width and height, then disposes it.
            Dim g2 As Graphics = mSelectedRow.myPaintTargetControl.CreateGraphics()
            Dim rect As New Rectangle(0, 0, mSelectedRow.myPaintTargetControl.Width, mSelectedRow.myPaintTargetControl.Height)
            FcColeredRectangleCreater.Draw(g2, rect)
            g2.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' RowID is the table row plus one, so the control in row 0 gets RowID 1. An empty table is
    ''' hidden, and RowCount changes only here.
    ''' </summary>
    Private Sub numberingRowControls()
        For Each ctl As Object In myTableLayout.Controls
            Debug.Assert(TypeOf ctl Is IH27MultiRowControl)
            Dim row As IH27MultiRowControl = CType(ctl, IH27MultiRowControl)
            row.RowID = (myTableLayout.GetPositionFromControl(row.myControl).Row + 1)
        Next
        If myTableLayout.Controls.Count = 0 Then
            myTableLayout.Visible = False
        Else
            myTableLayout.Visible = True
        End If

        mRowCount = myTableLayout.Controls.Count
    End Sub

End Class

''' <summary>
''' Binds the button-driven base manager to service-content items.
''' </summary>
Public Class H27通所介護計画書_提供内容_MultiRowControlsManager
    Inherits MultiRowControlsManager(Of cデータ_提供サービス計画書_H27通所介護_サービス提供内容)
    Public Sub New(ByVal ParentPanel As Panel, ByVal TableLayout As TableLayoutPanel _
                   , ByVal btn行追加 As Button, ByVal btn行削除 As Button, ByVal btn上移動 As Button _
                   , ByVal btn下移動 As Button, MultiRowCreater As MultiRowCreater)
        MyBase.New(ParentPanel, TableLayout, btn行追加, btn行削除, btn上移動, btn下移動, MultiRowCreater)
    End Sub

    Protected Overrides Function add新規行追加(ByRef row_control As IMultiRowControl) As Boolean
        Dim dRow As cデータ_提供サービス計画書_H27通所介護_サービス提供内容 = row_control.GetDataClass
        ' Shows the new row's data before the base class adds the row.
        row_control.Data2Screen()
        Return MyBase.add新規行追加(row_control)
    End Function

End Class

''' <summary>
''' Fixes the evaluation manager to service-content items and adds nothing else.
''' </summary>
Public Class H27通所介護計画書_提供内容_評価_MultiRowControlsManager
    Inherits H27通所介護計画書_評価_MultiRowControlsManager(Of cデータ_提供サービス計画書_H27通所介護_サービス提供内容)
    Public Sub New(ByVal ParentPanel As Panel, ByVal TableLayout As TableLayoutPanel _
                   , ByVal MultiRowCreater As H27MultiRowCreater)
        MyBase.New(ParentPanel, TableLayout, MultiRowCreater)
    End Sub

End Class

''' <summary>
''' Binds the button-driven base manager to program items.
''' </summary>
Public Class H27通所介護計画書_プログラム_MultiRowControlsManager
    Inherits MultiRowControlsManager(Of cデータ_提供サービス計画書_H27通所介護_プログラム)
    Public Sub New(ByVal ParentPanel As Panel, ByVal TableLayout As TableLayoutPanel _
                   , ByVal btn行追加 As Button, ByVal btn行削除 As Button, ByVal btn上移動 As Button _
                   , ByVal btn下移動 As Button, MultiRowCreater As MultiRowCreater)
        MyBase.New(ParentPanel, TableLayout, btn行追加, btn行削除, btn上移動, btn下移動, MultiRowCreater)
    End Sub

    Protected Overrides Function add新規行追加(ByRef row_control As IMultiRowControl) As Boolean
        Dim dRow As cデータ_提供サービス計画書_H27通所介護_プログラム = row_control.GetDataClass
        ' Shows the new row's data before the base class adds the row.
        row_control.Data2Screen()
        Return MyBase.add新規行追加(row_control)
    End Function

End Class
