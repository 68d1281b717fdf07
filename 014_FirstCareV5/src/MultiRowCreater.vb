''' <summary>
''' 機能訓練計画書で使われるMultiRowControlsManagerの抽象クラス
''' </summary>
Public MustInherit Class MultiRowCreater
    ''' <summary>
    ''' The manager stores the returned control as an IMultiRowControl, so every creator's control
    ''' must implement that interface or the assignment fails at run time.
    ''' </summary>
    Public MustOverride Function CreateInstance() As Control
End Class

''' <summary>
''' Keeps a single-column TableLayoutPanel with one row control per data item. It handles the add,
''' delete, up and down buttons, tracks at most one selected row, and keeps the lists given to
''' SetTargetDataLists in step with the rows.
''' </summary>
Public Class MultiRowControlsManager(Of T As cデータ_基本)

    Dim myParentPanel As Panel
    Protected myTableLayout As TableLayoutPanel
    Dim mbtn行追加 As Button
    Dim mbtn行削除 As Button
    Dim mbtn上移動 As Button
    Dim mbtn下移動 As Button
    ''' <summary>
    ''' Nothing means no row is selected, which disables the delete and move buttons and stops the
    ''' highlight from being drawn.
    ''' </summary>
    Dim mSelectedRow As IMultiRowControl = Nothing
    Dim mMultiRowCreater As MultiRowCreater
    Dim myControl As IMultiRowControl
    ''' <summary>
    ''' Set only by numberingRowControls, so it is current after each load, add, delete or move.
    ''' </summary>
    Dim mRowCount As Integer

    ''' <summary>
    ''' 対象となるデータObjectのList
    ''' 行追加時に「新規データ作成」
    ''' 行削除時にこのリストより削除する
    ''' </summary>
    Dim List保存対象データ As List(Of T)

    ''' <summary>
    ''' 行削除した際、後々のDeleteメソッド用に退避する
    ''' </summary>
    Dim List削除対象データ As List(Of T)

    ''' <summary>
    ''' テキストの内容が変る可能性のあるイベントで一律発生する
    ''' </summary>
    Public Event TextChanged(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Raised after Data2Screen, after a successful add and after a delete, but not after up or
    ''' down moves.
    ''' </summary>
    Public Event RowCountChanged(ByVal sender As Object, ByVal e As EventArgs)

    ''' <remarks>行削除前の確認Eventでは「削除しますか」等のメッセージを表示後 isCancel=True等を設定すると、行削除を中断できる</remarks>
    Public Event ev行削除前の確認(ByVal sender As Object, ByVal rowIndex As Integer, ByRef isCancel As Boolean)

    Public Event RowSelectChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Event RowGotFocus(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    Public Sub New(ByVal ParentPanel As Panel, ByVal TableLayout As TableLayoutPanel _
                       , ByVal btn行追加 As Button, ByVal btn行削除 As Button, ByVal btn上移動 As Button, ByVal btn下移動 As Button _
                       , ByVal MultiRowCreater As MultiRowCreater)

        ' Hooks the four button click handlers. SetTargetDataLists has to be called before
        ' loading, deleting or saving rows, because those steps read and change the data lists.
        Me.myParentPanel = ParentPanel
        Me.myTableLayout = TableLayout
        Me.mbtn行追加 = btn行追加
        Me.mbtn行削除 = btn行削除
        Me.mbtn上移動 = btn上移動
        Me.mbtn下移動 = btn下移動
        Me.List保存対象データ = List保存対象データ
        Me.List削除対象データ = List削除対象データ
        Me.mMultiRowCreater = MultiRowCreater

        'ボタンにイベントハンドラー追加
        AddHandler mbtn行追加.Click, AddressOf btn行追加_Click
        AddHandler mbtn行削除.Click, AddressOf btn行削除_Click
        AddHandler mbtn上移動.Click, AddressOf btn上移動_Click
        AddHandler mbtn下移動.Click, AddressOf btn下移動_Click

    End Sub

    Public ReadOnly Property RowCount As Integer
        Get
            Return Me.mRowCount
        End Get
    End Property

    ''' <summary>
    ''' Ctorで設定したTableLayoutに既存コントロールがある場合はそれを削除する
    ''' </summary>
    Public Sub initTableLayout()

        With myTableLayout
            Me.mSelectedRow = Nothing

            ' Row controls are collected before Clear, so their handlers can be removed and they
            ' can be disposed once they are off the panel.
            Dim removedRows As New List(Of IMultiRowControl)
            For Each obj As Control In .Controls
                Dim removedRow = TryCast(obj, IMultiRowControl)
                If removedRow IsNot Nothing Then removedRows.Add(removedRow)
            Next

            .Controls.Clear()
            For Each removedRow In removedRows
                release行(removedRow)
            Next
            .RowStyles.Clear()

            'XMLファイルで1行分のRowStyle情報が設定されていない場合
            'Default値で１行分のRowStyleがあるので、0行状態にする
            Dim RowStyle1 = New RowStyle()
            RowStyle1.Height = 30
            RowStyle1.SizeType = SizeType.AutoSize
            .RowStyles.Add(RowStyle1)
            ' AutoSize lets the panel grow with its rows inside the scrolling parent panel.
            .AutoSize = True

        End With
    End Sub

    ''' <summary>
    ''' The lists are held by reference. Screen2Data clears and refills the save list, and a deleted
    ''' row's data moves from the save list to the delete list, so the caller's own lists show these
    ''' changes.
    ''' </summary>
    Public Sub SetTargetDataLists(ByVal List保存対象データ As List(Of T), ByVal List削除対象データ As List(Of T))
        Me.List保存対象データ = List保存対象データ
        Me.List削除対象データ = List削除対象データ
    End Sub

    ''' <summary>
    ''' ボタンのEnabled、ボタンのDisabled制御
    ''' </summary>
    Public Sub changeButtonEnableState()
        Dim boolBtn行追加 = True
        Dim boolBtn行削除 = True
        Dim boolBtn上移動 = True
        Dim boolBtn下移動 = True

        With myTableLayout

            If Me.mSelectedRow Is Nothing Then
                boolBtn行削除 = False
                boolBtn上移動 = False
                boolBtn下移動 = False
            Else

                'TableLayout.Controlsの0開始のインデックス番号
                Dim Index = .GetPositionFromControl(Me.mSelectedRow.myControl).Row

                'Controlsで選択され編集できるコントロールの数
                If .Controls.Count <= Index + 1 Then
                    boolBtn下移動 = False
                End If

                If Index = 0 Then
                    boolBtn上移動 = False
                End If
            End If

            'ボタン制御
            mbtn行追加.Enabled = boolBtn行追加
            mbtn行削除.Enabled = boolBtn行削除
            mbtn上移動.Enabled = boolBtn上移動
            mbtn下移動.Enabled = boolBtn下移動

        End With

    End Sub


    ''' <summary>
    ''' Rebuilds every row from the save list in list order, giving each new control its data item.
    ''' It then renumbers the rows and raises RowCountChanged.
    ''' </summary>
    Public Sub Data2Screen()

        With myTableLayout

            '選択行の解除
            Me.mSelectedRow = Nothing

            '追加するコントロールをdata保存先データクラスの件数分まで
            .ResumeLayout(False)

            ' Clears the selection, removes the old rows' handlers and disposes the old rows
            ' before new ones are created.
            Me.initTableLayout()

            Dim rowControl As IMultiRowControl

            For Each data As T In Me.List保存対象データ

                '新規追加
                rowControl = mMultiRowCreater.CreateInstance()
                rowControl.GetDataClass = data
                rowControl.Data2Screen()
                add行(rowControl)

            Next

            .ResumeLayout(True)

            ' Sets RowID 1..n, shows or hides the panel, and refreshes the button states.
            Me.numberingRowControls()

        End With

        RaiseEvent RowCountChanged(Me, Nothing)

    End Sub

    ''' <summary>
    ''' Each control first writes its screen values into its data object, then that object is
    ''' appended to the save list in Controls collection order. Visual order is carried by RowID,
    ''' which follows each control's cell row.
    ''' </summary>
    Public Sub Screen2Data()

        Me.List保存対象データ.Clear()

        With Run.クライアントForm

            Dim rowControl As IMultiRowControl

            ' Each control in the panel is cast to IMultiRowControl here, so a control without
            ' that interface throws.
            For Each rowControl In myTableLayout.Controls

                'Screen→dataクラス変換
                rowControl.Screen2Data()
                Me.List保存対象データ.Add(rowControl.GetDataClass)
            Next

        End With
    End Sub


    ''' <summary>
    ''' Clicking the selected row keeps it selected. Otherwise the old row is deselected and
    ''' repainted, and the clicked row is selected and repainted, so EventHandlerPaint highlights
    ''' only that row.
    ''' </summary>
    Private Sub Row_Contorol_Click(sender As Object, e As EventArgs)

        Dim RowControl = DirectCast(sender, IMultiRowControl)

        If RowControl.IsSelected Then
            '既に選択済み⇒解除する必要なし

        Else
            '対象行を選択

            '選択済み行があればClick状態を解除
            If Me.mSelectedRow IsNot Nothing Then
                Me.mSelectedRow.IsSelected = False
                Me.mSelectedRow.myControl.Refresh()
            End If

            RowControl.IsSelected = True
            Me.mSelectedRow = RowControl
            Me.mSelectedRow.myControl.Refresh()

        End If

        ' Fires on every row click, even when the selection did not change.
        RaiseEvent RowSelectChanged(sender, e)

        'ボタンのEnabled制御
        changeButtonEnableState()
    End Sub


    Private Sub raiseTextChanged(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent TextChanged(sender, e)
    End Sub

    Private Sub raizeGotFocus(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent RowGotFocus(sender, e)
    End Sub

    ''' <summary>
    ''' 行追加ボタンを押した時に呼ばれる
    ''' </summary>
    Private Sub btn行追加_Click(ByVal sender As Object, ByVal e As EventArgs)

        'Rowコントロール生成
        Dim row_control As IMultiRowControl
        row_control = mMultiRowCreater.CreateInstance()

        ' The overridable step can reject the row, as the dialog-based override does on Cancel; no
        ' renumbering, selection or events happen then.
        If Me.add新規行追加(row_control) Then

            Me.numberingRowControls()
            raiseTextChanged(sender, e)
            ' Going through the click handler highlights the new row and updates the button
            ' states.
            Row_Contorol_Click(row_control, e)

            'Rowの表示業の最上部に移動
            Dim rowLocation = New Point(0, row_control.myControl.Top)

            ' Scrolls the parent panel so the new row's top edge comes to the top of the view.
            Me.myParentPanel.AutoScrollPosition = rowLocation

            RaiseEvent RowCountChanged(Me, e)

        End If
    End Sub

    ''' <summary>
    ''' The base step only adds the row and returns True. Overrides can fill the row's data first,
    ''' or return False to abort the add.
    ''' </summary>
    Protected Overridable Function add新規行追加(ByRef row_control As IMultiRowControl) As Boolean

        Me.add行(row_control)

        Return True

    End Function

    ''' <summary>
    ''' isCancel is reset before the handlers run; any handler that sets it to True stops the
    ''' delete.
    ''' </summary>
    Private Sub raise行削除Click(ByVal iRowIndex As Integer, ByRef isCancel As Boolean)
        isCancel = False
        RaiseEvent ev行削除前の確認(Me, iRowIndex, isCancel)
    End Sub

    ''' <summary>
    ''' 行削除ボタンを押した時に呼ばれる
    ''' </summary>
    Private Sub btn行削除_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim iRowDeleteIndex As Integer

        With Me.myTableLayout

            If .Controls Is Nothing Then
                MsgBox("×")

            ElseIf .Controls.Count = 0 Then
                MsgBox("×")

            ElseIf Me.mSelectedRow Is Nothing Then
                MsgBox("×")

            Else
                iRowDeleteIndex = .GetPositionFromControl(Me.mSelectedRow.myControl).Row

                '削除前に確認イベントを生成
                Dim isCancel As Boolean = False
                raise行削除Click(iRowDeleteIndex, isCancel)
                If isCancel Then Exit Sub

                'Lockしないと選択行以降のコントロールが一瞬重なって不正な表示になる
                .SuspendLayout()

                '削除行以降の行を1つづつ繰り上げる
                For i = iRowDeleteIndex To .Controls.Count - 2
                    ' Swaps neighbours downward from the deleted row, so the selected control ends
                    ' in the last row. Deleting row 1 of 4 swaps 1↔2, then 2↔3, leaving rows 0..2
                    ' without a gap once the control is removed.
                    ReplacementOrder(i, i + 1)
                Next

                ' The data item moves from the save list to the delete list, ready for the later
                ' delete pass.
                Me.List削除対象データ.Add(Me.mSelectedRow.GetDataClass)
                Me.List保存対象データ.Remove(Me.mSelectedRow.GetDataClass)

                .Controls.Remove(Me.mSelectedRow.myControl)
                ' Unhooks and disposes the control, which is why mSelectedRow is cleared
                ' afterwards rather than left pointing at it.
                release行(Me.mSelectedRow)

                'Unlock
                .ResumeLayout(True)

                '選択中の行を解除
                Me.mSelectedRow = Nothing

                Me.numberingRowControls()
                Me.raiseTextChanged(sender, e)

                RaiseEvent RowCountChanged(Me, e)

            End If

        End With

    End Sub

    Private Sub btn上移動_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim iRowIndex As Integer

        With Me.myTableLayout

            If .Controls.Count = 0 Then
                MsgBox("×")

            ElseIf Me.mSelectedRow Is Nothing Then
                MsgBox("×")

            Else
                iRowIndex = .GetPositionFromControl(Me.mSelectedRow.myControl).Row

                ' The top row cannot move up; any other row swaps places with the row above it.
                If iRowIndex = 0 Then
                    MsgBox("×")

                Else
                    ReplacementOrder(iRowIndex, iRowIndex - 1)

                    Me.numberingRowControls()
                    Me.raiseTextChanged(sender, e)

                End If

            End If

        End With

    End Sub

    Private Sub btn下移動_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim iRowIndex As Integer

        With Me.myTableLayout
            ' Swaps the selected row with the next one; changeButtonEnableState enables this
            ' button only when a row is selected and it is not the last row.
            iRowIndex = .GetPositionFromControl(Me.mSelectedRow.myControl).Row
            ReplacementOrder(iRowIndex, iRowIndex + 1)

            Me.numberingRowControls()
            Me.raiseTextChanged(sender, e)

        End With
    End Sub

    ''' <summary>
    ''' Swaps two rows by exchanging the column-0 cell positions of their controls. The Controls
    ''' collection order is left as it is, so row numbers must come from GetPositionFromControl.
    ''' </summary>
    Private Sub ReplacementOrder(ByVal targetIndex As Integer, ByVal destinationIndex As Integer)

        With Me.myTableLayout

            Dim targetControl = .GetControlFromPosition(0, targetIndex)
            Dim destinationControl = .GetControlFromPosition(0, destinationIndex)

            .SetCellPosition(targetControl, New TableLayoutPanelCellPosition(0, destinationIndex))
            .SetCellPosition(destinationControl, New TableLayoutPanelCellPosition(0, targetIndex))

        End With
    End Sub

    ''' <summary>
    ''' 選択されたコントロールをTableLayoutPanel.Controlsに追加する
    ''' </summary>
    Private Sub add行(ByRef row_control As IMultiRowControl)

        ' Each handler added here is removed in release行; the two lists have to stay matched.
        AddHandler row_control.Click, AddressOf Row_Contorol_Click
        AddHandler row_control.TextChanged, AddressOf Me.raiseTextChanged
        AddHandler row_control.Enter, AddressOf Me.raizeGotFocus
        'コントロールへのPaintのハンドラを追加
        AddHandler row_control.myControl.Paint, AddressOf EventHandlerPaint
        '内部に子コントロールがある場合は内部コントロールのハンドラも追加する
        For Each control As Control In row_control.myPaintRaiseControls
            ' Child controls get the same paint handler, so the highlight is drawn again whenever
            ' one of them repaints.
            AddHandler control.Paint, AddressOf EventHandlerPaint
        Next

        Me.myTableLayout.Controls.Add(row_control.myControl)

    End Sub

    ''' <summary>
    ''' TableLayoutPanelから外した行コントロールのハンドラを外して破棄する
    ''' </summary>
    Private Sub release行(ByVal row_control As IMultiRowControl)

        RemoveHandler row_control.Click, AddressOf Row_Contorol_Click
        RemoveHandler row_control.TextChanged, AddressOf Me.raiseTextChanged
        RemoveHandler row_control.Enter, AddressOf Me.raizeGotFocus
        RemoveHandler row_control.myControl.Paint, AddressOf EventHandlerPaint
        For Each control As Control In row_control.myPaintRaiseControls
            RemoveHandler control.Paint, AddressOf EventHandlerPaint
        Next

        row_control.myControl.Dispose()

    End Sub

    ''' <summary>
    ''' Any hooked row's repaint redraws the highlight on the selected row's paint target. It draws
    ''' through a new Graphics from that control, sized to the whole control, not through
    ''' e.Graphics.
    ''' </summary>
    Private Sub EventHandlerPaint(sender As Object, e As PaintEventArgs)
        If Me.mSelectedRow Is Nothing Then
            Return
        End If
        If Me.mSelectedRow.IsSelected Then
            Using Graphics = Me.mSelectedRow.myPaintTargetControl.CreateGraphics()

                Dim rect = New Rectangle(0, 0, Me.mSelectedRow.myPaintTargetControl.Width, Me.mSelectedRow.myPaintTargetControl.Height)
                FcColeredRectangleCreater.Draw(Graphics, rect)
            End Using
        End If
    End Sub


    ''' <summary>
    ''' TableLayout.ControlsのRowIDをTableLayout.Controlsのインデックスの順で連番にする
    ''' </summary>
    Private Sub numberingRowControls()

        For Each obj In myTableLayout.Controls

            ' The assert runs only in debug builds; in release builds the CType below throws on a
            ' control of another type.
            Debug.Assert(TypeOf (obj) Is IMultiRowControl)
            Dim row_Control = CType(obj, IMultiRowControl)

            ' RowID is 1-based, so the control in cell row 0 gets 1.
            row_Control.RowID = myTableLayout.GetPositionFromControl(row_Control.myControl).Row + 1

        Next

        ' An empty table is hidden, and shown again as soon as it has a row.
        If myTableLayout.Controls.Count = 0 Then
            myTableLayout.Visible = False
        Else
            myTableLayout.Visible = True
        End If

        Me.mRowCount = myTableLayout.Controls.Count
        changeButtonEnableState()

    End Sub

End Class
