' Builds and maintains data-bound grids on a TableLayoutPanel, one bound object per cell control,
' and handles the double-click editors for labels. The Add* methods each place a control in a cell
' and bind one property, picked by a lambda, to the property name that GetBindingPropertyName
' chooses for that control type. When merging is requested, MergeDuplidateRows first stretches the
' control above over the new row, and the Add* method then returns Nothing. The row-removal,
' row-read, write-back and bound-item lookups all find a cell's binding through that same property
' name, so a control must be bound under it to be seen. The label editors open a dialog at the
' label and write the result back through the label's Text binding.
Imports System.Drawing
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms

Module TableLayoutPanelExtensions

    ''' <summary>
    ''' Module-wide value returned by the KeyDown line-limit helper and handed to the TextChanged
    ''' line-limit helper. It is shared by every text box registered through AddControl_List, so the
    ''' last key pressed in any of them is what the next text change sees.
    ''' </summary>
    Private mSelChar As String

    ''' <summary>
    ''' Enable DoubleBuffered
    ''' </summary>
    ''' <param name="tablePanel"></param>
    ''' <remarks></remarks>
    <Extension()> _
    Public Sub EnableDoubleBuffered(tablePanel As TableLayoutPanel)
        ' DoubleBuffered is a protected member of Control, so it can only be reached by reflection
        ' with NonPublic and Instance.
        Dim propInfo As PropertyInfo = GetType(TableLayoutPanel).GetProperty( _
            "DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
        propInfo.SetValue(tablePanel, True, Nothing)
    End Sub

    ''' <summary>
    ''' Emuration of MouseScroll
    ''' </summary>
    ''' <param name="tablePanel"></param>
    ''' <remarks></remarks>
    <Extension()> _
    Public Sub EnableMouseScroll(tablePanel As TableLayoutPanel)
        ' Clicking the empty panel focuses it, so mouse-wheel input then goes to the panel and
        ' scrolls it.
        AddHandler tablePanel.Click, Sub(s, a) tablePanel.Focus()
        ' Only labels added after this call get the focus-on-click handler, so call it before the
        ' rows are built.
        AddHandler tablePanel.ControlAdded, Sub(s, a)
                                                Dim lbl = TryCast(a.Control, Label)

                                                If lbl IsNot Nothing Then
                                                    AddHandler lbl.Click, Sub(s_, a_) lbl.Focus()
                                                End If
                                            End Sub
    End Sub

    ''' <summary>
    ''' AdjustWidth
    ''' </summary>
    ''' <param name="tablePanel">TableLayoutPanel</param>
    ''' <remarks></remarks>
    <Extension()> _
    Public Sub AdjustWidth(tablePanel As TableLayoutPanel)
        ' Makes the client area exactly as wide as the columns. For example, widths 100, 150 and
        ' 80 give a client width of 330, and the height is left unchanged.
        tablePanel.ClientSize = New Size( _
            tablePanel.GetColumnWidths().Sum(), tablePanel.Height)
    End Sub

    ''' <summary>
    ''' Addlabel
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="tablePanel">TableLayoutPanel</param>
    ''' <param name="columnIndex">該当したセル列インデックス</param>
    ''' <param name="rowIndex">該当したセル行インデックス</param>
    ''' <param name="dataSource">DataBind的ソース</param>
    ''' <param name="getter"></param>
    ''' <param name="tag"></param>
    ''' <param name="mergeDuplicate">Duplicate結果</param>
    ''' <param name="mininumSize">最小MinimunSize</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension()> _
    Public Function AddLabel(Of T As Class)(tablePanel As TableLayoutPanel, columnIndex As Integer, rowIndex As Integer, dataSource As T, getter As Expressions.Expression(Of Func(Of T, Object)), tag As String, mergeDuplicate As Boolean, mininumSize As Size) As Label
        ' When merging is on and the nearest control above in this column is bound to the same
        ' object, that control's row span is extended instead, and no label is created.
        If mergeDuplicate Then
            If MergeDuplidateRows(tablePanel, columnIndex, rowIndex, dataSource) Then
                Return Nothing
            End If
        End If

        ' Fill docking with AutoSize and a minimum size lets the label grow with its text but
        ' never shrink below mininumSize inside the cell.
        Dim result = New BypassDoubleClickCopyLabel() With {
            .AutoSize = True,
            .MinimumSize = mininumSize,
            .Dock = DockStyle.Fill,
            .Tag = tag,
            .Margin = New Padding(2)
           }

        ' The label is placed in its cell before the binding is created, so the binding is set up
        ' on a control that already has its parent.
        tablePanel.Controls.Add(result, columnIndex, rowIndex)

        ' The bound member name comes from the lambda, and formatting is off. OnPropertyChanged
        ' writes the data source on every change of the label's bound property, which is how the
        ' double-click editors save their result.
        With result.DataBindings.Add(GetBindingPropertyName(result),
                                     dataSource, GetPropertyName(getter),
                                     False, DataSourceUpdateMode.OnPropertyChanged)
            ' ReadValue pushes the current property value into the label at once, so it shows the
            ' data as soon as it is added.
            .ReadValue()
        End With

        Return result
    End Function

    ''' <summary>
    ''' AddEditable Label
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="tablePanel">TableLayoutPanel</param>
    ''' <param name="columnIndex">該当したセル列インデックス</param>
    ''' <param name="rowIndex">該当したセル行インデックス</param>
    ''' <param name="dataSource">DataBind的ソース</param>
    ''' <param name="getter"></param>
    ''' <param name="tag">tag</param>
    ''' <param name="mergeDuplicate">Duplicate結果</param>
    ''' <param name="mininumSize">最小MinimunSize</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension()> _
    Public Function AddEditableLabel(Of T As Class)(tablePanel As TableLayoutPanel, columnIndex As Integer, rowIndex As Integer, dataSource As T, getter As Expressions.Expression(Of Func(Of T, Object)), tag As String, mergeDuplicate As Boolean, mininumSize As Size) As Label
        ' When the cell was merged into the label above, Nothing comes back. Since the handler is
        ' then not attached again, the spanning label keeps the single handler from its first
        ' call.
        Dim label As Label = tablePanel.AddLabel(columnIndex, rowIndex, dataSource, getter, tag, mergeDuplicate, mininumSize)

        If label Is Nothing Then Return Nothing
        AddHandler label.DoubleClick, AddressOf EditableLabel_DoubleClick

        Return label
    End Function

    ''' <summary>
    ''' AddEditable Date Label
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="tablePanel">TableLayoutPanel</param>
    ''' <param name="columnIndex">該当したセル列インデックス</param>
    ''' <param name="rowIndex">該当したセル行インデックス</param>
    ''' <param name="dataSource">DataBind的ソース</param>
    ''' <param name="getter">プロパティー</param>
    ''' <param name="tag">tag</param>
    ''' <param name="mergeDuplicate"></param>
    ''' <param name="mininumSize"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension()> _
    Public Function AddDateSpanLabel(Of T As Class)(tablePanel As TableLayoutPanel, columnIndex As Integer, rowIndex As Integer, dataSource As T, getter As Expressions.Expression(Of Func(Of T, Object)), tag As String, mergeDuplicate As Boolean, mininumSize As Size) As Label
        ' Same as AddEditableLabel, except that a double-click opens the period editor, falling
        ' back to free text when needed.
        Dim label As Label = tablePanel.AddLabel(columnIndex, rowIndex, dataSource, getter, tag, mergeDuplicate, mininumSize)

        If label Is Nothing Then Return Nothing
        AddHandler label.DoubleClick, AddressOf DateSpanLabel_DoubleClick

        Return label
    End Function

    ''' <summary>
    ''' AddEditable Event Label
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="tablePanel">TableLayoutPanel</param>
    ''' <param name="columnIndex">該当したセル列インデックス</param>
    ''' <param name="rowIndex">該当したセル行インデックス</param>
    ''' <param name="dataSource">DataBind的ソース</param>
    ''' <param name="getter"></param>
    ''' <param name="mergeDuplicate">Duplicate結果</param>
    ''' <param name="mininumSize">最小MinimunSize</param>
    ''' <param name="doubleClickHandler">DoubleClick Handler</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension()> _
    Public Function AddEventLabel(Of T As Class)(tablePanel As TableLayoutPanel, columnIndex As Integer, rowIndex As Integer, dataSource As T, getter As Expressions.Expression(Of Func(Of T, Object)), mergeDuplicate As Boolean, mininumSize As Size, doubleClickHandler As EventHandler) As Label
        ' These labels carry no tag. The caller's handler is attached only to a newly created
        ' label, never to one extended by merging.
        Dim label As Label = tablePanel.AddLabel(columnIndex, rowIndex, dataSource, getter, Nothing, mergeDuplicate, mininumSize)

        If label Is Nothing Then Return Nothing
        AddHandler label.DoubleClick, doubleClickHandler

        Return label
    End Function

    ''' <summary>
    ''' AddTextBox
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="tablePanel">TableLayoutPanel</param>
    ''' <param name="columnIndex">該当したセル列インデックス</param>
    ''' <param name="rowIndex">該当したセル行インデックス</param>
    ''' <param name="dataSource">DataBind的ソース</param>
    ''' <param name="getter"></param>
    ''' <param name="tag">tag</param>
    ''' <param name="mergeDuplicate">Duplicate結果</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension()> _
    Public Function AddTextBox(Of T As Class)(tablePanel As TableLayoutPanel, columnIndex As Integer, rowIndex As Integer, dataSource As T, getter As Expressions.Expression(Of Func(Of T, Object)), tag As String, mergeDuplicate As Boolean) As TextBox
        ' Same merge rule as AddLabel: a duplicate row only grows the text box above, and this
        ' call then returns Nothing.
        If mergeDuplicate Then
            If MergeDuplidateRows(tablePanel, columnIndex, rowIndex, dataSource) Then
                Return Nothing
            End If
        End If

        Dim result As New TextBox() With {
            .Multiline = True,
            .Dock = DockStyle.Fill,
            .Tag = tag
           }

        tablePanel.Controls.Add(result, columnIndex, rowIndex)
        ' Called before the binding reads its value, so the Text set by ReadValue raises
        ' TextChanged and the height is recomputed for the loaded text.
        result.SupportAutoHeight()

        With result.DataBindings.Add(GetBindingPropertyName(result),
                                     dataSource, GetPropertyName(getter),
                                     False, DataSourceUpdateMode.OnPropertyChanged)
            .ReadValue()
        End With

        Return result
    End Function

    ''' <summary>
    ''' AddReadOnlyTextBox
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="tablePanel">TableLayoutPanel</param>
    ''' <param name="columnIndex">該当したセル列インデックス</param>
    ''' <param name="rowIndex">該当したセル行インデックス</param>
    ''' <param name="dataSource">DataBind的ソース</param>
    ''' <param name="getter"></param>
    ''' <param name="tag">tag</param>
    ''' <param name="mergeDuplicate">Duplicate結果</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension()> _
    Public Function AddReadOnlyTextBox(Of T As Class)(tablePanel As TableLayoutPanel, columnIndex As Integer, rowIndex As Integer, dataSource As T, getter As Expressions.Expression(Of Func(Of T, Object)), tag As String, mergeDuplicate As Boolean) As TextBox
        Dim result As TextBox = tablePanel.AddTextBox(columnIndex, rowIndex, dataSource, getter, tag, mergeDuplicate)

        ' A merged cell yields Nothing, so the read-only styling is applied only when the box is
        ' first created.
        If result Is Nothing Then Return Nothing

        With result
            .ReadOnly = True
            .BackColor = Color.LightGray
        End With

        Return result
    End Function

    ''' <summary>
    ''' AddComboBox
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="tablePanel">TableLayoutPanel</param>
    ''' <param name="columnIndex">該当したセル列インデックス</param>
    ''' <param name="rowIndex">該当したセル行インデックス</param>
    ''' <param name="items">ComboBoxのItems</param>
    ''' <param name="dataSource">DataBind的ソース</param>
    ''' <param name="getter"></param>
    ''' <param name="tag">tag</param>
    ''' <param name="mergeDuplicate">Duplicate結果</param>
    ''' <param name="dropDownStyle">ドロップダウンのスタイル</param>
    ''' <param name="changeEventHandler">変更イベントハンドラ</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension()> _
    Public Function AddComboBox(Of T As Class)(tablePanel As TableLayoutPanel, columnIndex As Integer, rowIndex As Integer, items As String(), dataSource As T, getter As Expressions.Expression(Of Func(Of T, Object)), tag As String, mergeDuplicate As Boolean, dropDownStyle As ComboBoxStyle, changeEventHandler As EventHandler) As ComboBox
        ' Same merge rule as AddLabel, returning Nothing when the combo box above was extended
        ' instead.
        If mergeDuplicate Then
            If MergeDuplidateRows(tablePanel, columnIndex, rowIndex, dataSource) Then
                Return Nothing
            End If
        End If

        ' Items are assigned before any handler is attached, so filling the list does not invoke
        ' changeEventHandler.
        Dim result As New ComboBox() With {
            .Dock = DockStyle.Fill,
            .DropDownStyle = dropDownStyle,
            .DataSource = items,
            .Tag = tag
           }

        ' Both events reach the same handler, so one selection can call it more than once. The
        ' handlers are attached before ReadValue, so loading the bound value can fire them too.
        AddHandler result.TextChanged, changeEventHandler
        AddHandler result.SelectedIndexChanged, changeEventHandler

        tablePanel.Controls.Add(result, columnIndex, rowIndex)

        With result.DataBindings.Add(GetBindingPropertyName(result),
                                     dataSource, GetPropertyName(getter),
                                     False, DataSourceUpdateMode.OnPropertyChanged)
            .ReadValue()
        End With

        Return result
    End Function

    ''' <summary>
    ''' AddMyDate
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="tablePanel">TableLayoutPanel</param>
    ''' <param name="columnIndex">該当したセル列インデックス</param>
    ''' <param name="rowIndex">該当したセル行インデックス</param>
    ''' <param name="dataSource">DataBind的ソース</param>
    ''' <param name="getter"></param>
    ''' <param name="tag">tag</param>
    ''' <param name="mergeDuplicate">Duplicate結果</param>
    ''' <param name="changeEventHandler">変更ハンドラー</param>
    ''' <param name="leaveEventhandler">Enter離しハンドラー</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension()> _
    Public Function AddMyDate(Of T As Class)(tablePanel As TableLayoutPanel, columnIndex As Integer, rowIndex As Integer, dataSource As T, getter As Expressions.Expression(Of Func(Of T, Object)), tag As String, mergeDuplicate As Boolean,
                                    changeEventHandler As MyDate._MyTextChangedEventHandler,
                                    Optional leaveEventhandler As EventHandler = Nothing) As MyDate
        ' Same merge rule as AddLabel, returning Nothing when the control above was extended.
        If mergeDuplicate Then
            If MergeDuplidateRows(tablePanel, columnIndex, rowIndex, dataSource) Then
                Return Nothing
            End If
        End If

        Dim result As New MyDate() With {.Tag = tag}

        AddHandler result._MyTextChanged, changeEventHandler
        ' The leave handler is optional and is attached to the inner TextBox1 rather than to the
        ' MyDate control itself.
        If leaveEventhandler IsNot Nothing Then
            AddHandler result.TextBox1.Leave, leaveEventhandler
        End If

        tablePanel.Controls.Add(result, columnIndex, rowIndex)

        ' For MyDate, GetBindingPropertyName yields "_My日付", so the date property is bound rather
        ' than Text.
        With result.DataBindings.Add(GetBindingPropertyName(result),
                                     dataSource, GetPropertyName(getter),
                                     False, DataSourceUpdateMode.OnPropertyChanged)
            .ReadValue()
        End With

        Return result
    End Function

    ''' <summary>
    ''' 挿入Row
    ''' </summary>
    ''' <param name="tablePanel">TableLayoutPanel</param>
    ''' <param name="targetRowIndex">行インデックス</param>
    ''' <remarks></remarks>
    <Extension()> _
    Public Sub InsertRow(tablePanel As TableLayoutPanel, targetRowIndex As Integer)
        ' Adds one row at the bottom. Every cell from the old last row up to targetRowIndex then
        ' shifts down by one, leaving targetRowIndex empty.
        tablePanel.RowCount += 1
        Dim newRowIndex As Integer = tablePanel.RowCount - 1

        ' Works from the bottom up so that each control moves into a cell already vacated. For
        ' example, with RowCount 3 and target 1, RowCount becomes 4, row 2 moves to row 3, then
        ' row 1 moves to row 2.
        For rowIndex = newRowIndex - 1 To targetRowIndex Step -1
            For columnIndex = 0 To tablePanel.ColumnCount - 1
                Dim control = tablePanel.GetControlFromPosition(columnIndex, rowIndex)

                If control IsNot Nothing Then
                    tablePanel.SetCellPosition(
                        control,
                        New TableLayoutPanelCellPosition(columnIndex, rowIndex + 1))
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' 削除Row
    ''' </summary>
    ''' <param name="tablePanel">TableLayoutPanel</param>
    ''' <param name="targetRowIndex">行インデックス</param>
    ''' <remarks></remarks>
    <Extension()> _
    Public Sub RemoveRow(tablePanel As TableLayoutPanel, targetRowIndex As Integer)
        ' A single row is removed as the range from targetRowIndex to targetRowIndex, with the
        ' same span and shift handling as the range overload.
        tablePanel.RemoveRows(targetRowIndex, targetRowIndex)
    End Sub

    ''' <summary>
    ''' 削除All Rows
    ''' </summary>
    ''' <param name="tablePanel">TableLayoutPanel</param>
    ''' <remarks></remarks>
    <Extension()> _
    Public Sub RemoveRows(tablePanel As TableLayoutPanel)
        ' The controls are copied to an array first, because disposing a control removes it from
        ' its parent's collection while the loop runs.
        For Each c As Control In tablePanel.Controls.Cast(Of Control)().ToArray()
            c.Dispose()
        Next

        ' Clearing the row styles and setting RowCount to 0 leaves an empty grid, with the columns
        ' kept, ready for new rows.
        tablePanel.Controls.Clear()
        tablePanel.RowStyles.Clear()
        tablePanel.RowCount = 0
    End Sub

    ''' <summary>
    ''' 範囲で削除
    ''' </summary>
    ''' <param name="tablePanel">TableLayoutPanel</param>
    ''' <param name="startRowIndex">開始行インデックス</param>
    ''' <param name="endRowIndex">終了行インデックス</param>
    ''' <remarks></remarks>
    <Extension()> _
    Public Sub RemoveRows(tablePanel As TableLayoutPanel, startRowIndex As Integer, endRowIndex As Integer)
        ' Works in three passes: dispose the controls lying entirely inside the range, shorten the
        ' spans of controls that start above it, then move the controls below it up by the range's
        ' row count. Finally RowCount and RowStyles are trimmed.
        Dim rowCount As Integer
        Dim rowSpanFrom As Integer

        ' Remove controls on a row in a range
        For rowIndex = endRowIndex To startRowIndex Step -1
            For columnIndex = tablePanel.ColumnCount - 1 To 0 Step -1
                Dim control = tablePanel.GetControlFromPosition(columnIndex, rowIndex)

                If control Is Nothing Then
                    Continue For
                End If

                ' A control is disposed only if its whole span, from its first row to its last,
                ' lies within the range. A control that also covers rows outside the range is
                ' kept, and its span is adjusted below.
                If startRowIndex <= GetRowSpanFrom(tablePanel, columnIndex, rowIndex) AndAlso GetRowSpanTo(tablePanel, columnIndex, rowIndex) <= endRowIndex Then
                    tablePanel.Controls.Remove(control)
                    control.Dispose()
                End If
            Next
        Next

        ' Modify RowSpan
        If startRowIndex > 0 Then
            ' Controls in the row just above the range whose span ends inside it lose the rows
            ' they had in the range. For example, a control over rows 1–3 with rows 2–4 removed
            ' shrinks by 3−2+1 = 2, to span 1.
            For columnIndex = tablePanel.ColumnCount - 1 To 0 Step -1
                Dim control = tablePanel.GetControlFromPosition(columnIndex, startRowIndex - 1)

                If control Is Nothing Then
                    Continue For
                End If

                Dim controlRowSpanTo As Integer = GetRowSpanTo(tablePanel, columnIndex, startRowIndex - 1)

                If startRowIndex <= controlRowSpanTo AndAlso controlRowSpanTo <= endRowIndex Then

                    tablePanel.SetRowSpan(control, tablePanel.GetRowSpan(control) - (controlRowSpanTo - startRowIndex + 1))

                End If
            Next
        End If

        ' Change parameters
        rowCount = endRowIndex - startRowIndex + 1

        ' Move controls
        For rowIndex = endRowIndex + 1 To tablePanel.RowCount - 1

            For columnIndex = 0 To tablePanel.ColumnCount - 1
                Dim control = tablePanel.GetControlFromPosition(columnIndex, rowIndex)

                If control Is Nothing Then
                    Continue For
                End If

                ' The first row of this control's span decides whether it is moved or only
                ' shortened.
                rowSpanFrom = GetRowSpanFrom(tablePanel, columnIndex, rowIndex)

                ' A control that starts above the range and continues below it stays in place, and
                ' its span loses the full range size.
                If rowSpanFrom <= startRowIndex - 1 Then
                    tablePanel.SetRowSpan(control, tablePanel.GetRowSpan(control) - (endRowIndex - startRowIndex + 1))
                Else
                    ' Controls starting at or after startRowIndex move up by rowCount rows.
                    tablePanel.SetCellPosition(
                        control,
                        New TableLayoutPanelCellPosition(columnIndex, rowIndex - rowCount))

                    ' A control that started inside the range also loses the rows it had there.
                    ' For example, with rows 2–3 removed, a control on rows 3–5 moves to row 2,
                    ' and its span drops from 3 to 3−(3−3+1) = 2, covering rows 2–3.
                    If rowSpanFrom <= endRowIndex Then
                        tablePanel.SetRowSpan(control, tablePanel.GetRowSpan(control) - (endRowIndex - rowSpanFrom + 1))
                    End If
                End If
            Next
        Next

        If tablePanel.RowCount > 0 Then
            ' RowCount drops by the size of the range. For example, 6 rows with rows 2–3 removed
            ' leave 4.
            tablePanel.RowCount -= rowCount
        End If

        ' Row styles at indices at or past the new RowCount are dropped from the end; in the
        ' example above, styles 5 and 4 go.
        For index = tablePanel.RowStyles.Count - 1 To tablePanel.RowCount Step -1
            tablePanel.RowStyles.RemoveAt(index)
        Next
    End Sub

    ''' <summary>
    ''' 値保存
    ''' </summary>
    ''' <param name="tablePanel">TableLayoutPanel</param>
    ''' <remarks></remarks>
    <Extension()> _
    Public Sub WriteValuesToDataSource(tablePanel As TableLayoutPanel)
        ' Pushes each control's current value into its bound property. This is needed for bindings
        ' whose control change did not already write the value back.
        For Each c As Control In tablePanel.Controls
            Dim b As Binding = c.DataBindings("Text")

            ' MyDate controls are bound under "_My日付" instead of Text, so their binding is looked
            ' up under that name.
            Dim mydate As MyDate = TryCast(c, MyDate)

            If mydate IsNot Nothing Then
                b = mydate.DataBindings("_My日付")
            End If

            ' Controls with no binding under the name looked up are skipped.
            If b IsNot Nothing Then
                b.WriteValue()
            End If
        Next
    End Sub

    ''' <summary>
    ''' 現在の行のデータを読み込み
    ''' </summary>
    ''' <param name="tablePanel"></param>
    ''' <param name="rowIndex"></param>
    ''' <remarks></remarks>
    <Extension()> _
    Public Sub ReadRowValues(tablePanel As TableLayoutPanel, rowIndex As Integer)
        ' Reloads every control in the row from its data source, using the same binding name each
        ' control was created with. Every control in the row is expected to carry that binding.
        For columnIndex = 0 To tablePanel.ColumnCount - 1
            Dim c As Control = tablePanel.GetControlFromPosition(columnIndex, rowIndex)

            If c IsNot Nothing Then
                c.DataBindings(GetBindingPropertyName(c)).ReadValue()
            End If
        Next
    End Sub

    ''' <summary>
    ''' chil controlを破棄
    ''' </summary>
    ''' <param name="tablePanel">TableLayoutPanel</param>
    ''' <remarks></remarks>
    <Extension()> _
    Public Sub DisposeChildControls(tablePanel As TableLayoutPanel)
        ' The array copy allows disposal during the loop, since each Dispose removes the control
        ' from Controls. Unlike RemoveRows, RowCount and the row styles are left as they are.
        For Each c As Control In tablePanel.Controls.Cast(Of Control)().ToArray()
            If c IsNot Nothing AndAlso Not c.IsDisposed Then
                c.Dispose()
            End If
        Next
    End Sub

    ''' <summary>
    ''' スパンを取得
    ''' </summary>
    ''' <param name="tablePanel">TableLayoutPanel</param>
    ''' <param name="columnIndex">列インデックス</param>
    ''' <param name="rowIndex">行インデックス</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension()> _
    Public Function GetRowSpanFrom(tablePanel As TableLayoutPanel, columnIndex As Integer, rowIndex As Integer) As Integer
        ' Finds the first row of the control spanning this cell by walking upward while the same
        ' instance occupies the column. An empty cell returns rowIndex itself.
        Dim control = tablePanel.GetControlFromPosition(columnIndex, rowIndex)

        If control Is Nothing Then Return rowIndex

        Dim result = rowIndex

        ' For example, a control on rows 2–4 queried at row 4 sees the same instance at rows 3 and
        ' 2, then a different one at row 1, so the result is 2.
        For index = rowIndex - 1 To 0 Step -1
            If tablePanel.GetControlFromPosition(columnIndex, index) Is control Then
                result = index
            Else
                Exit For
            End If
        Next

        Return result
    End Function

    ''' <summary>
    ''' スパンを取得
    ''' </summary>
    ''' <param name="tablePanel">TableLayoutPanel</param>
    ''' <param name="columnIndex">列インデックス</param>
    ''' <param name="rowIndex">行インデックス</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension()> _
    Public Function GetRowSpanTo(tablePanel As TableLayoutPanel, columnIndex As Integer, rowIndex As Integer) As Integer
        ' Mirrors GetRowSpanFrom downward and returns the last row the spanning control occupies.
        ' The walk stops at RowCount−1, and an empty cell returns rowIndex.
        Dim control = tablePanel.GetControlFromPosition(columnIndex, rowIndex)

        If control Is Nothing Then Return rowIndex

        Dim result = rowIndex

        For index = rowIndex + 1 To tablePanel.RowCount - 1
            If tablePanel.GetControlFromPosition(columnIndex, index) Is control Then
                result = index
            Else
                Exit For
            End If
        Next

        Return result
    End Function

    ''' <summary>
    ''' Bound Itemを取得
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="tablePanel">TableLayoutPanel</param>
    ''' <param name="columnIndex">列インデックス</param>
    ''' <param name="rowIndex">行インデックス</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension()> _
    Public Function GetBoundItem(Of T As Class)(tablePanel As TableLayoutPanel, columnIndex As Integer, rowIndex As Integer) As T
        ' Negative indices short-circuit to Nothing instead of being passed to
        ' GetControlFromPosition.
        If rowIndex < 0 OrElse columnIndex < 0 Then Return Nothing

        Dim control As Control = tablePanel.GetControlFromPosition(columnIndex, rowIndex)

        Return GetBoundItem(Of T)(control)
    End Function

    ''' <summary>
    ''' データソース（bind）を取得
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="control">コントロール</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension()> _
    Public Function GetBoundItem(Of T As Class)(control As Control) As T
        If control Is Nothing Then Return Nothing

        ' The binding is found under the same name the Add* methods used. Nothing comes back when
        ' the control has no such binding or when its data source is not a T.
        Dim binding As Binding = control.DataBindings(GetBindingPropertyName(control))

        If binding Is Nothing Then Return Nothing

        Return TryCast(binding.DataSource, T)
    End Function

    ''' <summary>
    ''' データソースを探し、取得
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="tablePanel">TableLayoutPanel</param>
    ''' <param name="rowIndex">行インデックス</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension()> _
    Public Function FindRowBoundItem(Of T As Class)(tablePanel As TableLayoutPanel, rowIndex As Integer) As T
        ' Scans the columns left to right and returns the first item found, so a row whose leading
        ' cells are empty or bound to other types can still yield an item.
        For index = 0 To tablePanel.ColumnCount - 1
            Dim result As T = tablePanel.GetBoundItem(Of T)(index, rowIndex)

            If result IsNot Nothing Then
                Return result
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' 行列挙
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="tablePanel">TableLayoutPanel</param>
    ''' <param name="rowIndex">行インデックス</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension()> _
    Public Function EnumerateRowBoundItems(Of T As Class)(tablePanel As TableLayoutPanel, rowIndex As Integer) As IEnumerable(Of T)
        ' Starts from column 0, so every column in the row is considered.
        Return tablePanel.EnumerateRowBoundItems(Of T)(rowIndex, 0)
    End Function

    ''' <summary>
    ''' 行列挙
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="tablePanel">TableLayoutPanel</param>
    ''' <param name="rowIndex">行インデックス</param>
    ''' <param name="startColumnIndex">開始列インデックス</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension()> _
    Public Function EnumerateRowBoundItems(Of T As Class)(tablePanel As TableLayoutPanel, rowIndex As Integer, startColumnIndex As Integer) As IEnumerable(Of T)
        ' Evaluation is deferred, so the panel is read each time the result is enumerated.
        ' Distinct uses default equality, so an item bound in several columns appears once, in
        ' order of first appearance. For example, columns bound to A, A and B give {A, B}.
        Return Enumerable.Range(startColumnIndex, tablePanel.ColumnCount - startColumnIndex).
               Select(Function(i) tablePanel.GetBoundItem(Of T)(i, rowIndex)).
               Where(Function(d) d IsNot Nothing).
               Distinct()
    End Function

    ''' <summary>
    ''' 設定Auto Scroll
    ''' </summary>
    ''' <param name="tablePanel">TableLayoutPanel</param>
    ''' <remarks></remarks>
    <Extension()> _
    Public Sub CorrectAutoScroll(tablePanel As TableLayoutPanel)
        If tablePanel.AutoScroll Then
            ' AutoScrollPosition reads back as negative offsets, so it is saved before the reset.
            Dim position As Point = tablePanel.AutoScrollPosition

            ' Turning AutoScroll off and on makes the panel recompute its scroll range after a
            ' cell's size changes.
            tablePanel.AutoScroll = False
            tablePanel.AutoScroll = True

            ' The setter takes positive offsets, so the saved values are negated. For example, a
            ' panel scrolled 120 pixels down reads (0, −120) and is restored with (0, 120).
            tablePanel.AutoScrollPosition = New Point(position.X * -1, position.Y * -1)
        End If
    End Sub

    ''' <summary>
    ''' Wait処理
    ''' </summary>
    ''' <param name="tablePanel">TableLayoutPanel</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension()> _
    Public Function StartWait(tablePanel As TableLayoutPanel) As SyncWaiter
        ' The owning form is looked up from the panel and passed along with it.
        Return SyncWaiter.Start(tablePanel.FindForm(), tablePanel)
    End Function

    ''' <summary>
    ''' TableLayoutPanelデータソースProperty名
    ''' </summary>
    ''' <param name="tablePanel">TableLayoutPanel</param>
    ''' <param name="columnIndex">列インデックス</param>
    ''' <param name="rowIndex">行インデックス</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Extension()> _
    Public Function GetBindingField(tablePanel As TableLayoutPanel, columnIndex As Integer, rowIndex As Integer) As String
        ' The cell is expected to hold a bound control. Its binding's BindingField is the member
        ' name that GetPropertyName took from the getter lambda.
        Dim control = tablePanel.GetControlFromPosition(columnIndex, rowIndex)

        Dim binding As Binding = control.DataBindings(GetBindingPropertyName(control))

        Return binding.BindingMemberInfo.BindingField
    End Function

    ''' <summary>
    ''' Duplicate行をMerge
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="tablePanel">TableLayoutPanel</param>
    ''' <param name="columnIndex">列インデックス</param>
    ''' <param name="rowIndex">行インデックス</param>
    ''' <param name="dataSource">dataソース</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function MergeDuplidateRows(Of T As Class)(tablePanel As TableLayoutPanel, columnIndex As Integer, rowIndex As Integer, dataSource As T) As Boolean
        ' Looks upward from the row above. Empty cells are skipped, and the first control found
        ' decides the outcome.
        For rowIndexSub = rowIndex - 1 To 0 Step -1
            Dim control = tablePanel.GetControlFromPosition(columnIndex, rowIndexSub)

            If control IsNot Nothing Then

                ' Equality is decided by Object.Equals on the data sources, so only the same
                ' object, or one equal to it, counts as a duplicate. The control above must be
                ' bound under the name GetBindingPropertyName gives for it.
                If System.Object.Equals(control.DataBindings(GetBindingPropertyName(control)).DataSource, dataSource) Then

                    ' Extending the span makes the control above cover the new cell. For example,
                    ' an item filling column 1 on rows 0–2 gets its label at row 0, and the calls
                    ' for rows 1 and 2 grow its span to 2 and then 3.
                    tablePanel.SetRowSpan(control, tablePanel.GetRowSpan(control) + 1)

                    Return True

                Else
                    ' A control bound to a different object ends the search, so merging only joins
                    ' runs of adjacent rows.
                    Exit For
                End If
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Binding property名取得
    ''' </summary>
    ''' <param name="control">コントロール</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetBindingPropertyName(control As Control) As String
        Dim comboBox = TryCast(control, ComboBox)

        ' A DropDownList combo box cannot hold free text, so it is bound through SelectedItem.
        ' Editable combo boxes fall through to Text.
        If comboBox IsNot Nothing AndAlso comboBox.DropDownStyle = ComboBoxStyle.DropDownList Then
            Return "SelectedItem"
        End If

        Dim mydate As MyDate = TryCast(control, MyDate)

        If mydate IsNot Nothing Then
            Return "_My日付"
        End If

        ' Labels, text boxes and any other control type are bound through Text.
        Return "Text"
    End Function

    ''' <summary>
    ''' Property Name取得
    ''' </summary>
    ''' <typeparam name="TObject"></typeparam>
    ''' <typeparam name="TProperty"></typeparam>
    ''' <param name="getter"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetPropertyName(Of TObject, TProperty)(getter As Expressions.Expression(Of Func(Of TObject, TProperty))) As String
        Dim lambda As Expressions.LambdaExpression = getter
        Dim member As Expressions.MemberExpression

        ' A reference-typed property gives a plain member access. A value-typed one, such as an
        ' Integer, is wrapped in a conversion to Object, so its operand is unwrapped in the Else
        ' branch.
        If TypeOf lambda.Body Is Expressions.MemberExpression Then
            member = DirectCast(lambda.Body, Expressions.MemberExpression)
        Else
            Dim unary = DirectCast(lambda.Body, Expressions.UnaryExpression)
            member = DirectCast(unary.Operand, Expressions.MemberExpression)
        End If

        ' Only the final member's name is returned: x => x.A.B yields "B", and that name is used
        ' as the data member on the bound object.
        Return member.Member.Name
    End Function

    ''' <summary>
    ''' Opens a text dialog over the label. Its text box is registered through AddControl_List using
    ''' the label's tag and gets a context menu for the bound object's table.
    ''' </summary>
    Private Sub EditableLabel_DoubleClick(sender As Object, e As EventArgs)
        Dim label As Label = DirectCast(sender, Label)
        Dim binding As Binding = label.DataBindings(GetBindingPropertyName(label))

        Using dialog As New TextInputDialog()
            Dim colList = New List(Of cItemData)
            Dim tbl_pg_name As String
            ' The tag set by AddEditableLabel is passed on as the control tag. An empty tag means
            ' the dialog's text box is neither registered nor given handlers.
            Dim pg_name As String = FCLib.fc.s文字関係.Null2String(CStr(label.Tag))

            AddControl_List(dialog.TextBox, pg_name, colList)

            ' The label's data source must be a cデータ_基本 for this cast. Its SQL_TblName selects the
            ' context menu.
            tbl_pg_name = DirectCast(binding.DataSource, cデータ_基本).SQL_TblName

            mBrivariaModule.SetContextMenu(tbl_pg_name, colList, "")

            Dim padding As Integer = 3

            ' The dialog's text area is made 3 pixels narrower than the label so its edits wrap
            ' roughly as the label does.
            dialog.TextAreaWidth = label.ClientSize.Width - padding
            dialog.InputText = label.Text

            ShowInputDialog(dialog, label, Function(d) d.InputText)
        End Using
    End Sub

    ''' <summary>
    ''' Opens the period dialog when the label is empty or its text parses as a period, and
    ''' otherwise opens a free-text dialog.
    ''' </summary>
    Private Sub DateSpanLabel_DoubleClick(sender As Object, e As EventArgs)
        Dim label As Label = DirectCast(sender, Label)

        Using dialog As New Dlg期間挿入()
            ' OrElse skips TrySet期間Str for empty text, so an empty label still opens the period
            ' dialog, with blank input allowed.
            If String.IsNullOrEmpty(label.Text) OrElse dialog.TrySet期間Str(label.Text) Then
                dialog.BlankEnabled = True

                ShowInputDialog(dialog, label, Function(d) d.期間Str)

                ' Returning here means the free-text dialog is never opened after the period
                ' dialog.
                Return
            End If
        End Using

        Using dialog As New TextInputDialog()
            ' The length limit is at least 25 and never below the current text length. For
            ' example, a 40-character value keeps a limit of 40 and is not cut.
            dialog.TextBox.MaxLength = Math.Max(25, label.Text.Length)

            Dim padding As Integer = 3

            dialog.TextAreaWidth = label.ClientSize.Width - padding
            dialog.InputText = label.Text

            ShowInputDialog(dialog, label, Function(d) d.InputText)
        End Using
    End Sub

    ''' <summary>
    ''' Places the dialog at the label's top-left on screen and shows it modally over the label's
    ''' form. On OK, the value selected by valueGetter becomes the label's Text, which its binding
    ''' then writes to the data source.
    ''' </summary>
    Private Function ShowInputDialog(Of T As Form)(dialog As T, label As Label, valueGetter As Func(Of T, String)) As DialogResult
        With label.Location
            ' A negative Y, as when the label is partly scrolled out of view, is clamped to 0 so
            ' the dialog stays at the panel's visible edge.
            Dim startPosition As New Point(.X, System.Math.Max(.Y, 0))

            ' Label.Location is relative to its parent, so the parent does the conversion to
            ' screen coordinates.
            Dim screenLocation As Point = label.Parent.PointToScreen(startPosition)

            dialog.Location = New Point(screenLocation.X, screenLocation.Y)
            ' Manual start position is required, or ShowDialog would ignore the Location just set.
            dialog.StartPosition = FormStartPosition.Manual

            If dialog.ShowDialog(label.FindForm()) = DialogResult.OK Then
                label.Text = valueGetter(dialog)

                ' The label's parent must be the TableLayoutPanel itself, because the new text can
                ' change the row height and the scroll range has to be corrected.
                Dim tablePanel As TableLayoutPanel = CType(label.Parent, TableLayoutPanel)

                tablePanel.CorrectAutoScroll()
            End If

            ' The dialog's result is returned whether or not the label changed.
            Return dialog.DialogResult
        End With
    End Function

    ''' <summary>
    ''' Attaches change, click and, for text boxes, line-limit handlers to a control, then adds it
    ''' to itemList with its type name and tag. Type tests run in order, and the first matching
    ''' branch wins.
    ''' </summary>
    Private Sub AddControl_List(ctl As Control, ctlTag As String, ByRef itemList As List(Of cItemData))
        Dim item As cItemData = Nothing
        Dim type As String = ""

        '重複コントロール制御
        If TypeOf ctl Is TextBox Then
            Dim ctlX As TextBox = CType(ctl, TextBox)
            ' In every branch an empty tag leaves item as Nothing, so the control gets no handlers
            ' and is not added.
            If ctlTag <> "" Then
                item = New cItemData
                item.画面_コントロール = ctlX
                type = "TextBox"
                AddHandler ctlX.TextChanged, AddressOf Event_値変更
                AddHandler ctlX.GotFocus, AddressOf Event_TexBoxGotFocus_ImeOn
                AddHandler ctlX.Click, AddressOf コントロールClick
                AddHandler ctlX.KeyDown, AddressOf Event_TextBox_文字入力
                AddHandler ctlX.TextChanged, AddressOf Event_TextBox_値変更
            End If
        ElseIf TypeOf ctl Is MyNumeric Then
            Dim ctlX As MyNumeric = CType(ctl, MyNumeric)
            If ctlTag <> "" Then
                item = New cItemData
                item.画面_コントロール = ctlX
                type = "MyNumeric"
                AddHandler ctlX.TextBox1.TextChanged, AddressOf Event_値変更
                AddHandler ctlX.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is MaskedTextBox Then
            Dim ctlX As MaskedTextBox = CType(ctl, MaskedTextBox)
            If ctlTag <> "" Then
                item = New cItemData
                item.画面_コントロール = ctlX
                type = "MaskedTextBox"
                AddHandler ctlX.TextChanged, AddressOf Event_値変更
                AddHandler ctlX.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is TransTextbox Then
            Dim ctlX As TransTextbox = CType(ctl, TransTextbox)
            If ctlTag <> "" Then
                item = New cItemData
                item.画面_コントロール = ctlX
                type = "TransTextBox"
                AddHandler ctlX.TextChanged, AddressOf Event_値変更
                AddHandler ctlX.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is MyToggleList Then
            Dim ctlX As MyToggleList = CType(ctl, MyToggleList)
            If ctlTag <> "" Then
                item = New cItemData
                item.画面_コントロール = ctlX
                type = "MyToggleList"
                AddHandler ctlX._MyChanged, AddressOf Event_値変更
                AddHandler ctlX.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is ComboBox Then
            Dim ctlX As ComboBox = CType(ctl, ComboBox)
            If ctlTag <> "" Then
                item = New cItemData
                item.画面_コントロール = ctlX
                type = "ComboBox"
                ' A DropDownList only changes by selection, so it listens to SelectedIndexChanged.
                ' Other styles can be typed into, so they listen to TextChanged.
                If ctlX.DropDownStyle = ComboBoxStyle.DropDownList Then
                    AddHandler ctlX.SelectedIndexChanged, AddressOf Event_値変更
                Else
                    AddHandler ctlX.TextChanged, AddressOf Event_値変更
                End If
                AddHandler ctlX.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is Label Then
            Dim ctlX As Label = CType(ctl, Label)
            If ctlTag <> "" Then
                item = New cItemData
                item.画面_コントロール = ctlX
                type = "Label"
            End If
        ElseIf TypeOf ctl Is MyHistoryCombo Then
            Dim ctlX As MyHistoryCombo = CType(ctl, MyHistoryCombo)
            If ctlTag <> "" Then
                item = New cItemData
                item.画面_コントロール = ctlX
                type = "MyHistoryCombo"
                AddHandler ctlX._MySelectedValueChanged, AddressOf Event_値変更
                AddHandler ctlX._MyTextChanged, AddressOf Event_値変更
                AddHandler ctlX.ComboBox1.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is CheckBox Then
            Dim ctlX As CheckBox = CType(ctl, CheckBox)
            If ctlTag <> "" Then
                item = New cItemData
                item.画面_コントロール = ctlX
                type = "CheckBox"
                AddHandler ctlX.CheckedChanged, AddressOf Event_値変更
                AddHandler ctlX.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is MyDate Then
            Dim ctlX As MyDate = CType(ctl, MyDate)
            If ctlTag <> "" Then
                item = New cItemData
                item.画面_コントロール = ctlX
                ' MyDate controls registered here are also resized to a width of 126.
                ctlX.Width = 126
                type = "MyDate"
                AddHandler ctlX.TextBox1.TextChanged, AddressOf Event_値変更
                AddHandler ctlX.TextBox1.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is MyTime Then
            Dim ctlX As MyTime = CType(ctl, MyTime)
            If ctlTag <> "" Then
                item = New cItemData
                item.画面_コントロール = ctlX
                type = "MyTime"
                AddHandler ctlX.TextBox1.TextChanged, AddressOf Event_値変更
                AddHandler ctlX.TextBox1.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is MyYubin Then
            Dim ctlX As MyYubin = CType(ctl, MyYubin)
            If ctlTag <> "" Then
                item = New cItemData
                item.画面_コントロール = ctlX
                type = "MyYubin"
                AddHandler ctlX.TextBox1.TextChanged, AddressOf Event_値変更
                AddHandler ctlX.TextBox1.Click, AddressOf コントロールClick
            End If
        ElseIf TypeOf ctl Is MyTel Then
            Dim ctlX As MyTel = CType(ctl, MyTel)
            If ctlTag <> "" Then
                item = New cItemData
                item.画面_コントロール = ctlX
                type = "MyTel"
                AddHandler ctlX.TextBox1.TextChanged, AddressOf Event_値変更
                AddHandler ctlX.TextBox1.Click, AddressOf コントロールClick
            End If
        End If

        ' The registration uses the control, its type name and its tag, and passes Nothing as the
        ' last argument.
        If item IsNot Nothing Then
            '登録⇒追加と更新
            If ctlTag <> "" Then
                Call cItemData.Add(itemList, ctl, type, ctlTag, Nothing)
            End If
        End If
    End Sub

    Private Sub Event_値変更(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Stores the KeyDown helper's result in mSelChar for the TextChanged handler that follows.
    ''' </summary>
    Private Sub Event_TextBox_文字入力(sender As Object, e As KeyEventArgs)
        mSelChar = c画面_基本.f_KeyDown_テキストボックス_最大行数(sender, e, 0)
    End Sub

    Private Sub Event_TextBox_値変更(sender As Object, e As EventArgs)
        Dim d As Boolean
        ' The line-limit helper gets the sender, the saved mSelChar and 0. The local d only
        ' receives the helper's by-reference output.
        c画面_基本.f_TextChanged_テキストボックス_行数制限(sender, e, d, mSelChar, 0)
        '行数制限
    End Sub


    Private Sub コントロールClick(sender As Object, e As EventArgs)
    End Sub

    Private Sub Event_TexBoxGotFocus_ImeOn(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Lets a multi-line text box in a table cell grow with its text: its minimum height follows the
    ''' lines the text takes at the box's width, so an auto-sized row grows with it.
    ''' </summary>
    <Extension()> _
    Public Sub SupportAutoHeight(textBox As TextBox)
        ' The height depends on text, width and font, so a change to any of them triggers a
        ' recalculation.
        AddHandler textBox.TextChanged, AddressOf AdjustAutoHeight
        AddHandler textBox.SizeChanged, AddressOf AdjustAutoHeight
        AddHandler textBox.FontChanged, AddressOf AdjustAutoHeight
        ' Runs once immediately, so the box is sized even before any of these events fires.
        AdjustAutoHeight(textBox, EventArgs.Empty)
    End Sub

    Private Sub AdjustAutoHeight(sender As Object, e As EventArgs)
        Dim t As TextBox = DirectCast(sender, TextBox)
        ' Clamped to at least 1 so that measuring before layout, at zero width, still wraps
        ' against a valid width.
        Dim width As Integer = Math.Max(1, t.ClientSize.Width)
        ' A trailing "X" makes empty text, or text ending in a line break, measure the last line
        ' too. Empty text therefore gets one line's height instead of zero.
        Dim textSize As Size = TextRenderer.MeasureText(If(t.Text, "") & "X", t.Font, New Size(width, Integer.MaxValue),
                                                        TextFormatFlags.WordBreak Or TextFormatFlags.TextBoxControl)
        ' Adds the border and non-client height, the difference between Height and
        ' ClientSize.Height, plus 2 pixels. For example, text 30 pixels high with 4 pixels of
        ' border gives 36.
        Dim h As Integer = textSize.Height + (t.Height - t.ClientSize.Height) + 2
        ' MinimumSize is assigned only when it differs, so the SizeChanged it causes recomputes
        ' the same height and stops instead of looping.
        If t.MinimumSize.Height <> h Then t.MinimumSize = New Size(t.MinimumSize.Width, h)
    End Sub

End Module
