''' <summary>
''' A read-only, non-sortable grid that styles itself once at layout time and resizes its rows and
''' columns after every data binding. InitLayout reads the header colour and footer flag, so these
''' must be set before the control is laid out; later changes don't restyle it.
''' OnDataBindingComplete applies the header height, a uniform row height from _RowHeight and a
''' uniform column width. The two total properties sum the current column widths and row heights.
''' </summary>
Public Class MyDataGridViewADL一覧
    Inherits DataGridView
    Public Property _ColumnWidth As Integer = 120
    Public Property _ColumnHeaderHeight As Integer = 26
    Public Property _HeaderColor As Color = Color.FromArgb(243, 234, 165)
    Public Property _IsFooter As Boolean = False  'フッター表示されるかフラグ
    Public Property _IsShortRow As Boolean = False    '行高
    Private OrgRowHeight As Integer = 36
    ''' <summary>
    ''' Returns 36, or 18 when _IsShortRow is set; OnDataBindingComplete applies it to every row.
    ''' </summary>
    Public ReadOnly Property _RowHeight() As Integer
        Get
            If _IsShortRow Then
                Return Integer.Parse(OrgRowHeight / 2)
            Else
                Return OrgRowHeight
            End If
        End Get
    End Property
    ''' <summary>
    ''' Sums every column's Width, hidden ones included, and gives 0 with no columns; three columns
    ''' after binding give 3 × 120 = 360.
    ''' </summary>
    Public ReadOnly Property GetTotalColumnsWidth() As Integer
        Get
            Dim TotalWidth As Integer = 0
            For i = 0 To Columns.Count - 1
                TotalWidth += Columns(i).Width
            Next
            Return TotalWidth
        End Get
    End Property
    Public ReadOnly Property GetTotalRowsHeight() As Integer
        Get
            Dim TotalHeight As Integer = 0
            For i = 0 To Rows.Count - 1
                TotalHeight += Rows(i).Height
            Next
            Return TotalHeight
        End Get
    End Property
    Protected Overrides Sub InitLayout()
        MyBase.InitLayout()
        Me.RowHeadersVisible = False
        Me.ReadOnly = True
        Me.AllowUserToAddRows = False
        '-- 列見出しの設定
        ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DefaultCellStyle.WrapMode = DataGridViewTriState.True      'セル内自動改行
        ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        EnableHeadersVisualStyles = False
        ColumnHeadersDefaultCellStyle.BackColor = _HeaderColor
        AllowUserToResizeColumns = False  'ユーザー操作で列幅変更（ ×列幅非表示になる可能性有 ）
        AllowUserToResizeRows = False     'ユーザー操作で行高変更
        BorderStyle = BorderStyle.None
        Me.TabStop = False
        SelectionMode = DataGridViewSelectionMode.FullRowSelect

        ' Footer grids paint all cells in the header colour; this runs before the selection
        ' colours are copied so they take it too.
        If _IsFooter = True Then DefaultCellStyle.BackColor = _HeaderColor

        ' Selection colours copy the normal ones, so a selected row looks the same as an
        ' unselected one.
        DefaultCellStyle.SelectionBackColor = DefaultCellStyle.BackColor
        DefaultCellStyle.SelectionForeColor = DefaultCellStyle.ForeColor
    End Sub
    'テーブルの設定
    Protected Overrides Sub OnDataBindingComplete(ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs)
        MyBase.OnDataBindingComplete(e)
        '-- レイアウト調整
        ColumnHeadersHeight = _ColumnHeaderHeight
        '-- 行の配置
        For r = 0 To Rows.Count - 1
            Rows(r).Height = _RowHeight
        Next
        '-- 列の配置
        For c = 0 To Columns.Count - 1
            Columns(c).Width = _ColumnWidth
            Columns(c).SortMode = DataGridViewColumnSortMode.NotSortable  'ヘッダークリック時の並び替え処理を抑止
        Next
    End Sub
End Class
