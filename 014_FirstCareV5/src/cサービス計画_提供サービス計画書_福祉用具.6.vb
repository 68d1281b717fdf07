' Drives three row lists on the client form's table layout panels: reasons equipment is needed,
' proposed equipment and selected equipment. Load methods rebuild a panel from a data list. Add,
' delete and move handlers change the rows, and moves swap cell positions. After each change, the
' 採番 methods renumber the rows and then call the matching ボタン制御 to enable or disable the row
' buttons. The selected-row fields are shared state: the rows' Enter handler sets them, and the
' delete, move and button-control methods read them. Before saving, the 空行 methods flag records
' with no content so they are deleted.
Option Strict On
Partial Public Class cサービス計画_提供サービス計画書_福祉用具
    Inherits Abstract画面_基本_計画書関連

#Region "必要な理由"
#End Region
#Region " Data "
    ''' <summary>
    ''' The proposed-equipment row that currently has the selection. Nothing when no row is
    ''' selected, after a load, and after a delete.
    ''' </summary>
    Private m選択行_提案福祉用具 As Myサービス計画_提供サービス計画書_福祉用具_提案福祉用具_行

#End Region

#Region " Methods "
#Region "必要な理由"
    ''' <summary>
    ''' Enables the four reason-row buttons from the selected row's grid row. With no selection,
    ''' only add stays enabled. For example, with 3 rows and the selection at grid row 2, Count 3
    ''' &lt;= 2 + 1, so move down is disabled. At grid row 0, move up is disabled.
    ''' </summary>
    Private Sub 必要な理由_ボタン制御()
        With クライアントForm
            Dim 行追加 As Boolean = True, 行削除 As Boolean = True, 上へ移動 As Boolean = True, 下へ移動 As Boolean = True
            If m選択行_必要な理由 Is Nothing Then
                '１行もない状態
                行削除 = False
                上へ移動 = False
                下へ移動 = False
            Else
                Dim mRow As Integer = .Tbl福祉用具が必要な理由一覧.GetPositionFromControl(m選択行_必要な理由).Row
                '下へ移動ボタン　制御
                If .Tbl福祉用具が必要な理由一覧.Controls.Count <= mRow + 1 Then
                    下へ移動 = False
                End If
                '上へ移動ボタン　制御
                If mRow = 0 Then
                    上へ移動 = False
                End If
            End If
            .btn必要な理由_行追加.Enabled = 行追加
            .btn必要な理由_行削除.Enabled = 行削除
            .btn必要な理由_上へ移動.Enabled = 上へ移動
            .btn必要な理由_下へ移動.Enabled = 下へ移動
        End With
    End Sub

    ''' <summary>
    ''' Renumbers each reason row from its current grid row, so grid row 0 becomes 行 1 with TabIndex
    ''' 1, and tab order then follows screen order. It must run after any add, delete or swap,
    ''' because it also refreshes the buttons.
    ''' </summary>
    Private Sub 必要な理由_採番()
        With クライアントForm
            For Each w_row As Myサービス計画_提供サービス計画書_福祉用具_必要な理由_行 In .Tbl福祉用具が必要な理由一覧.Controls
                w_row.行 = .Tbl福祉用具が必要な理由一覧.GetPositionFromControl(w_row).Row + 1
                'TabIndexを行で採番
                w_row.TabIndex = w_row.行
                w_row.行番号更新()
            Next
            ' The table is only ever made visible here and never hidden, so an empty table keeps
            ' whatever visibility it had.
            If .Tbl福祉用具が必要な理由一覧.Controls.Count = 0 Then
            Else
                .Tbl福祉用具が必要な理由一覧.Visible = True
            End If
        End With
        必要な理由_ボタン制御()
    End Sub

    ''' <summary>
    ''' Horizontal scrolling shifts the reason header left by the scroll value, so the header
    ''' columns stay over the body columns. Vertical scroll events are ignored.
    ''' </summary>
    Private Sub クライアントForm_Pnl福祉用具が必要な理由Header_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs)
        If e.ScrollOrientation = ScrollOrientation.VerticalScroll Then
            Exit Sub
        End If
        クライアントForm.tlp福祉用具が必要な理由Header.Left = -e.NewValue
        ' The body panel's horizontal scroll is set explicitly only when the OS version string
        ' contains "Windows 7".
        If FCLib.fc.aシステム関係.GetOS_VersionInfo.IndexOf("Windows 7") <> -1 Then
            クライアントForm.Pnl福祉用具が必要な理由一覧.HorizontalScroll.Value = e.NewValue
        End If
    End Sub

    ''' <summary>
    ''' Realigns the reason header with the body's current horizontal scroll. For example, a scroll
    ''' value of 120 puts the header at Left -120.
    ''' </summary>
    Private Sub row_select_changed_3(sender As Object, e As System.EventArgs)
        クライアントForm.tlp福祉用具が必要な理由Header.Left = -1 * クライアントForm.Pnl福祉用具が必要な理由一覧.HorizontalScroll.Value
    End Sub
    ''' <summary>
    ''' Flags every reason record whose No and reason text are both null or empty. Each such record
    ''' is marked deleted and also marked for removal as an empty row before saving. Records already
    ''' flagged are checked again as well.
    ''' </summary>
    Private Function 必要な理由_空行に削除フラグを立てる() As Integer
        Dim w件数 As Integer = 0
        For Each w_data As cデータ_サービス計画_提供サービス計画書_福祉用具_必要な理由 In mData.必要な理由リスト.List
            If String.IsNullOrEmpty(w_data.福祉用具貸与計画書_必要な理由No) _
                AndAlso String.IsNullOrEmpty(w_data.福祉用具が必要な理由) Then
                w_data._is削除 = True
                w_data._is空行のため保存前に削除 = True
            End If
        Next
        Return w件数
    End Function


#End Region


#Region "提案福祉用具一覧"
    ''' <summary>
    ''' Disposes every existing proposed-equipment row and leaves one AutoSize row style. The
    ''' controls are copied to an array before Clear so that disposing does not walk the live
    ''' collection. The context menus created per row in setToolTip_提案福祉用具 are disposed explicitly.
    ''' </summary>
    Private Sub 提案福祉用具初期化()
        Dim w_TableLayoutPanel As TableLayoutPanel
        Dim w_Style As RowStyle
        w_TableLayoutPanel = クライアントForm.Tbl提案福祉用具一覧

        Dim w_old(w_TableLayoutPanel.Controls.Count - 1) As Control
        w_TableLayoutPanel.Controls.CopyTo(w_old, 0)
        w_TableLayoutPanel.Controls.Clear()
        For Each w_ctrl As Control In w_old
            Dim w_oldRow As Myサービス計画_提供サービス計画書_福祉用具_提案福祉用具_行 = TryCast(w_ctrl, Myサービス計画_提供サービス計画書_福祉用具_提案福祉用具_行)
            If w_oldRow IsNot Nothing Then
                If w_oldRow.txt提案する理由.ContextMenuStrip IsNot Nothing Then w_oldRow.txt提案する理由.ContextMenuStrip.Dispose()
                If w_oldRow.txt説明方法.ContextMenuStrip IsNot Nothing Then w_oldRow.txt説明方法.ContextMenuStrip.Dispose()
            End If
            w_ctrl.Dispose()
        Next
        w_TableLayoutPanel.RowStyles.Clear()
        w_Style = New RowStyle
        w_Style.Height = 82
        w_Style.SizeType = SizeType.AutoSize
        w_TableLayoutPanel.RowStyles.Add(w_Style)
        w_TableLayoutPanel.AutoSize = False
    End Sub

    ''' <summary>
    ''' Rebuilds the proposed-equipment table from the list, skipping records flagged _is削除; those
    ''' stay in the list but get no row. The selection is cleared first because the old rows are
    ''' disposed. Table height starts at 1 and grows by each row's height + 1. For example, two rows
    ''' 82 high give 1 + 83 + 83 = 167.
    ''' </summary>
    Private Sub 提案福祉用具_Load(ByRef 提案福祉用具リスト As cデータ_サービス計画_提供サービス計画書_福祉用具_提案福祉用具リスト)
        Dim tlp As TableLayoutPanel = クライアントForm.Tbl提案福祉用具一覧
        m選択行_提案福祉用具 = Nothing
        提案福祉用具初期化()

        Dim w_h As Integer = 1
        Dim w_cnt As Integer = 0
        For Each wData As cデータ_サービス計画_提供サービス計画書_福祉用具_提案福祉用具 In 提案福祉用具リスト.List
            If wData._is削除 Then
                Continue For
            End If
            Dim w行 As New Myサービス計画_提供サービス計画書_福祉用具_提案福祉用具_行(wData, Me.get基準年月)
            Add提案福祉用具(w行)
            w_h += w行.Height + 1
            w_cnt += 1
            '個数を数える
        Next
        ' In edition 2, a list with no live records is seeded with three empty records. Each is
        ' added to both mData's list and the table, so new rows are backed by data from the start.
        If mData.エディション = 2 AndAlso w_cnt = 0 Then
            For i As Integer = 0 To 2
                Dim new_data As New cデータ_サービス計画_提供サービス計画書_福祉用具_提案福祉用具
                Dim w行 As New Myサービス計画_提供サービス計画書_福祉用具_提案福祉用具_行(new_data, Me.get基準年月)
                w_h += w行.Height + 1
                mData.提案福祉用具リスト.List.Add(new_data)
                Add提案福祉用具(w行)
            Next
        End If
        tlp.Height = w_h
        tlp.Width = 1038
        クライアントForm.Pnl提案福祉用具一覧.Height = Const_Pnl提案福祉用具一覧_Height
        クライアントForm.Pnl提案福祉用具一覧.Width = 946
        提案福祉用具_採番()

        クライアントForm.tlp提案福祉用具Header.Location = New Point(0, クライアントForm.tlp提案福祉用具Header.Location.Y)
        クライアントForm.Pnl提案福祉用具一覧.AutoScrollPosition = New Point(0, 0)
    End Sub

    ''' <summary>
    ''' Pushes each row's screen values into its data, then sets 行 from the grid position. The data
    ''' order then matches what is shown, even after moves.
    ''' </summary>
    Private Sub 提案福祉用具_行InvokeScreen2Data()

        With クライアントForm.Tbl提案福祉用具一覧

            For Each w_row As Myサービス計画_提供サービス計画書_福祉用具_提案福祉用具_行 In .Controls
                w_row.InvokeScreen2Data()
                w_row.行 = .GetPositionFromControl(w_row).Row + 1
            Next
        End With
    End Sub

    ''' <summary>
    ''' Adds an empty record and row at the end. The table height grows by row height + 1, matching
    ''' the accounting in the Load method. The record is appended to mData before the row is added.
    ''' After renumbering and flagging a change, the panel scrolls to the new row. Focus then goes
    ''' to its item-select button, which enters the row and so selects it.
    ''' </summary>
    Private Sub btn行追加_提案福祉用具Click(sender As Object, e As EventArgs)
        With クライアントForm
            Dim wData As cデータ_サービス計画_提供サービス計画書_福祉用具_提案福祉用具 = New cデータ_サービス計画_提供サービス計画書_福祉用具_提案福祉用具
            Dim w行 As Myサービス計画_提供サービス計画書_福祉用具_提案福祉用具_行 = New Myサービス計画_提供サービス計画書_福祉用具_提案福祉用具_行(wData, Me.get基準年月)
            Dim disp_h As Integer = .Height + w行.Height + 1
            If Const_Pnl選定福祉用具一覧_Height < disp_h Then
                クライアントForm.Pnl提案福祉用具一覧.Width = 946
            End If
            With .Tbl提案福祉用具一覧
                Dim w As Integer = w行.Height
                .Height += w + 1
            End With

            mData.提案福祉用具リスト.List.Add(wData)
            Add提案福祉用具(w行)
            提案福祉用具_採番()
            Event_値変更(.btn提案福祉用具_行追加, e)
            .Pnl提案福祉用具一覧.AutoScrollPosition = New Point(0, w行.Top)
            w行.btn品目選択.Select()
        End With
    End Sub
    ''' <summary>
    ''' Wires one row before placing it in the table's next free cell. Click and Enter track the
    ''' selection. GotFocus on each field realigns the header with the horizontal scroll.
    ''' TextChanged marks the screen as changed. Clicking the reason-No box opens the picker dialog.
    ''' Tooltips and context menus are attached after the row is added.
    ''' </summary>
    Private Sub Add提案福祉用具(ByRef w提案福祉用具_行 As Myサービス計画_提供サービス計画書_福祉用具_提案福祉用具_行)
        AddHandler w提案福祉用具_行.Click, AddressOf Myサービス計画_提供サービス計画書_福祉用具_提案福祉用具_行_Click
        AddHandler w提案福祉用具_行.Enter, AddressOf Myサービス計画_提供サービス計画書_福祉用具_提案福祉用具_行_Enter
        AddHandler w提案福祉用具_行.Click, AddressOf row_select_changed_4
        AddHandler w提案福祉用具_行.Enter, AddressOf row_select_changed_4
        AddHandler w提案福祉用具_行.txt必要な理由No.GotFocus, AddressOf row_select_changed_4
        AddHandler w提案福祉用具_行.cmb種目.GotFocus, AddressOf row_select_changed_4
        AddHandler w提案福祉用具_行.hist補記.GotFocus, AddressOf row_select_changed_4
        AddHandler w提案福祉用具_行.hist提案品目.GotFocus, AddressOf row_select_changed_4
        AddHandler w提案福祉用具_行.cmbコード.GotFocus, AddressOf row_select_changed_4
        AddHandler w提案福祉用具_行.txt貸与価格.GotFocus, AddressOf row_select_changed_4
        AddHandler w提案福祉用具_行.txt平均価格.GotFocus, AddressOf row_select_changed_4
        AddHandler w提案福祉用具_行.btn品目選択.GotFocus, AddressOf row_select_changed_4
        AddHandler w提案福祉用具_行.txt提案する理由.GotFocus, AddressOf row_select_changed_4
        AddHandler w提案福祉用具_行.txt説明方法.GotFocus, AddressOf row_select_changed_4
        AddHandler w提案福祉用具_行.cmb採否.GotFocus, AddressOf row_select_changed_4
        AddHandler w提案福祉用具_行.TextChanged, AddressOf Event_値変更
        AddHandler w提案福祉用具_行.txt必要な理由No.TextChanged, AddressOf Event_値変更
        AddHandler w提案福祉用具_行.txt貸与価格.TextChanged, AddressOf Event_値変更
        AddHandler w提案福祉用具_行.txt平均価格.TextChanged, AddressOf Event_値変更
        AddHandler w提案福祉用具_行.txt提案する理由.TextChanged, AddressOf Event_値変更
        AddHandler w提案福祉用具_行.txt必要な理由No.Click, AddressOf Txt必要な理由No_Click
        クライアントForm.Tbl提案福祉用具一覧.Controls.Add(w提案福祉用具_行)
        setToolTip_提案福祉用具(w提案福祉用具_行)
    End Sub
    ''' <summary>
    ''' Gives both free-text boxes the shared tooltip text and a new context menu built from
    ''' 提案福祉用具TBL. These per-row menus are what the 初期化 method disposes.
    ''' </summary>
    Private Sub setToolTip_提案福祉用具(ByRef w提案福祉用具_行 As Myサービス計画_提供サービス計画書_福祉用具_提案福祉用具_行)
        Dim w_TextBox As System.Windows.Forms.TextBox
        Dim w_TextBox2 As System.Windows.Forms.TextBox

        w_TextBox = w提案福祉用具_行.txt提案する理由
        w_TextBox2 = w提案福祉用具_行.txt説明方法

        tt.SetToolTip(w提案福祉用具_行.txt提案する理由, toolTipString)
        tt.SetToolTip(w提案福祉用具_行.txt説明方法, toolTipString)

        w_TextBox.ContextMenuStrip = New cMy福祉用具ContextMenu(提案福祉用具TBL, "提案する理由", "")
        w_TextBox2.ContextMenuStrip = New cMy福祉用具ContextMenu(提案福祉用具TBL, "説明方法", "")
    End Sub

    ''' <summary>
    ''' Deletes the selected row. Focus moves to the add button before the row is removed. Both an
    ''' empty table and a missing selection stop with a message.
    ''' </summary>
    Private Sub btn行削除_提案福祉用具Click(sender As Object, e As EventArgs)
        With クライアントForm
            Dim tlp As TableLayoutPanel = .Tbl提案福祉用具一覧
            クライアントForm.btn提案福祉用具_行追加.Focus()
            If tlp.Controls.Count = 0 Then
                Dim w_sql As String = "×"
                MsgBox(w_sql)
                Exit Sub
            End If

            If m選択行_提案福祉用具 Is Nothing Then
                Dim w_sql As String = "×"
                MsgBox(w_sql)
                Exit Sub
            End If
            tlp.Height -= (m選択行_提案福祉用具.Height + 1)
            Dim w_row As Integer = tlp.GetPositionFromControl(m選択行_提案福祉用具).Row
            ' Bubbles the selected row down to the last grid row so the remaining rows stay
            ' contiguous. For example, with 4 rows and the selection at row 1, the loop swaps
            ' (1,2) and then (2,3), and the row at position 3 is the one removed.
            For mRow As Integer = w_row To tlp.Controls.Count - 2
                行入れ替え_提案福祉用具(mRow, mRow + 1)
            Next
            m選択行_提案福祉用具.削除()
            tlp.Controls.Remove(m選択行_提案福祉用具)
            m選択行_提案福祉用具 = Nothing
            提案福祉用具_採番()
            Event_値変更(sender, e)
        End With
        クライアントForm.tlp提案福祉用具Header.Location = New Point(0, クライアントForm.tlp提案福祉用具Header.Location.Y)
        クライアントForm.Pnl提案福祉用具一覧.AutoScrollPosition = New Point(0, クライアントForm.Pnl提案福祉用具一覧.Location.Y)
    End Sub

    ''' <summary>
    ''' Moves the selected row up one grid row. No rows, no selection, or a selection already at row
    ''' 0 each stop with a message.
    ''' </summary>
    Private Sub btn上移動_提案福祉用具Click(sender As Object, e As EventArgs)
        With クライアントForm
            Dim tlp As TableLayoutPanel = .Tbl提案福祉用具一覧
            If tlp.Controls.Count = 0 Then
                Dim w_sql As String = "×"
                MsgBox(w_sql)
                Exit Sub
            End If
            If m選択行_提案福祉用具 Is Nothing Then
                Dim w_sql As String = "×"
                MsgBox(w_sql)
                Exit Sub
            End If
            Dim mRow As Integer = tlp.GetPositionFromControl(m選択行_提案福祉用具).Row
            '上端チェック
            If mRow = 0 Then
                Dim w_sql As String = "×"
                MsgBox(w_sql)
                Exit Sub
            End If
            行入れ替え_提案福祉用具(mRow, mRow - 1)

            提案福祉用具_採番()
            Event_値変更(sender, e)

            ' AutoScrollPosition.Y is negative, so negating it gives the top of the visible area.
            ' If the moved row now starts above that top or ends below the visible bottom, the
            ' panel scrolls so the row's top is shown.
            Dim w_Pnl_Height As Integer = .Pnl提案福祉用具一覧.Height
            Dim w_Pnl_Top As Integer = .Pnl提案福祉用具一覧.AutoScrollPosition.Y * -1
            If w_Pnl_Top > m選択行_提案福祉用具.Top _
                OrElse m選択行_提案福祉用具.Bottom > (w_Pnl_Top + w_Pnl_Height) Then
                .Pnl提案福祉用具一覧.AutoScrollPosition = New Point(0, m選択行_提案福祉用具.Top)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Moves the selected row down one grid row, then renumbers and flags a change. It reads the
    ''' selection's position directly, relying on move down only being enabled when a row below
    ''' exists.
    ''' </summary>
    Private Sub btn下移動_提案福祉用具Click(sender As Object, e As EventArgs)
        With クライアントForm
            Dim tlp As TableLayoutPanel = .Tbl提案福祉用具一覧
            Dim mRow As Integer = tlp.GetPositionFromControl(m選択行_提案福祉用具).Row
            行入れ替え_提案福祉用具(mRow, mRow + 1)
            提案福祉用具_採番()
            Event_値変更(sender, e)

            Dim w_Pnl_Height As Integer = .Pnl提案福祉用具一覧.Height
            Dim w_Pnl_Top As Integer = .Pnl提案福祉用具一覧.AutoScrollPosition.Y * -1
            If w_Pnl_Top > m選択行_提案福祉用具.Top _
                OrElse m選択行_提案福祉用具.Bottom > (w_Pnl_Top + w_Pnl_Height) Then
                ' Scrolls just far enough that the row's bottom sits at the panel's bottom edge:
                ' Bottom - panel Height + 1.
                .Pnl提案福祉用具一覧.AutoScrollPosition = New Point(0, m選択行_提案福祉用具.Bottom - .Pnl提案福祉用具一覧.Height + 1)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Swaps the column-0 controls at the two grid rows. The control at 行2 goes to 行1 and the one
    ''' at 行1 goes to 行2. Moving up with (mRow, mRow - 1) therefore lifts the selected row one
    ''' position.
    ''' </summary>
    Private Sub 行入れ替え_提案福祉用具(ByVal 行1 As Integer, ByVal 行2 As Integer)
        Dim tlp As TableLayoutPanel = クライアントForm.Tbl提案福祉用具一覧
        Dim Up As Control = tlp.GetControlFromPosition(0, 行2)
        Dim Down As Control = tlp.GetControlFromPosition(0, 行1)

        tlp.SetCellPosition(Up, New TableLayoutPanelCellPosition(0, 行1))
        tlp.SetCellPosition(Down, New TableLayoutPanelCellPosition(0, 行2))
    End Sub

    Private Sub Myサービス計画_提供サービス計画書_福祉用具_提案福祉用具_行_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Runs when focus enters any part of a row. If the row is not already selected, it clears the
    ''' previous row's flag, marks this row, and records it as the selection. The buttons are
    ''' refreshed in every case.
    ''' </summary>
    Private Sub Myサービス計画_提供サービス計画書_福祉用具_提案福祉用具_行_Enter(sender As Object, e As EventArgs)
        Dim w_row As Myサービス計画_提供サービス計画書_福祉用具_提案福祉用具_行 = DirectCast(sender, Myサービス計画_提供サービス計画書_福祉用具_提案福祉用具_行)
        With w_row
            If .txt必要な理由No.Focused = False _
            AndAlso .cmb種目.Focused = False _
            AndAlso .hist提案品目.Focused = False _
            AndAlso .cmbコード.Focused = False _
            AndAlso .txt貸与価格.Focused = False _
            AndAlso .txt平均価格.Focused = False _
            AndAlso .btn品目選択.Focused = False _
            AndAlso .txt提案する理由.Focused = False _
            AndAlso .txt説明方法.Focused = False _
            AndAlso .cmb採否.Focused = False Then
            End If
            If Not w_row._Selected Then
                If m選択行_提案福祉用具 IsNot Nothing Then
                    m選択行_提案福祉用具._Selected = False
                End If
                w_row._Selected = True
                m選択行_提案福祉用具 = w_row
            End If
        End With
        提案福祉用具_ボタン制御()
    End Sub
    ''' <summary>
    ''' Same rule as for the reason rows, applied to the proposed-equipment table: no selection
    ''' leaves only add enabled, the last row loses move down, and row 0 loses move up.
    ''' </summary>
    Private Sub 提案福祉用具_ボタン制御()
        With クライアントForm
            Dim 行追加 As Boolean = True, 行削除 As Boolean = True, 上へ移動 As Boolean = True, 下へ移動 As Boolean = True
            If m選択行_提案福祉用具 Is Nothing Then
                '１行もない状態
                行削除 = False
                上へ移動 = False
                下へ移動 = False
            Else
                Dim mRow As Integer = .Tbl提案福祉用具一覧.GetPositionFromControl(m選択行_提案福祉用具).Row
                '下へ移動ボタン　制御
                If .Tbl提案福祉用具一覧.Controls.Count <= mRow + 1 Then
                    下へ移動 = False
                End If
                '上へ移動ボタン　制御
                If mRow = 0 Then
                    上へ移動 = False
                End If
            End If
            .btn提案福祉用具_行追加.Enabled = 行追加
            .btn提案福祉用具_行削除.Enabled = 行削除
            .btn提案福祉用具_上へ移動.Enabled = 上へ移動
            .btn提案福祉用具_下へ移動.Enabled = 下へ移動
        End With
    End Sub
    ''' <summary>
    ''' Renumbers proposed rows from their grid rows (row 0 becomes 行 1 and TabIndex 1), then
    ''' refreshes the buttons. Every add, delete and move calls it.
    ''' </summary>
    Private Sub 提案福祉用具_採番()
        With クライアントForm
            For Each w_row As Myサービス計画_提供サービス計画書_福祉用具_提案福祉用具_行 In .Tbl提案福祉用具一覧.Controls
                w_row.行 = .Tbl提案福祉用具一覧.GetPositionFromControl(w_row).Row + 1
                'TabIndexを行で採番
                w_row.TabIndex = w_row.行
                w_row.行番号更新()
            Next
            If .Tbl提案福祉用具一覧.Controls.Count = 0 Then
            Else
                .Tbl提案福祉用具一覧.Visible = True
            End If
        End With
        提案福祉用具_ボタン制御()
    End Sub

    ''' <summary>
    ''' Keeps the proposed-equipment header aligned with horizontal scrolling. Vertical scrolling is
    ''' ignored, and the body's scroll value is set only on a Windows 7 version string.
    ''' </summary>
    Private Sub クライアントForm_Pnl提案福祉用具Header_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs)
        If e.ScrollOrientation = ScrollOrientation.VerticalScroll Then
            Exit Sub
        End If
        クライアントForm.tlp提案福祉用具Header.Left = -e.NewValue
        If FCLib.fc.aシステム関係.GetOS_VersionInfo.IndexOf("Windows 7") <> -1 Then
            クライアントForm.Pnl提案福祉用具一覧.HorizontalScroll.Value = e.NewValue
        End If
    End Sub

    ''' <summary>
    ''' Sets the header's Left to the negated body scroll value whenever a row or one of its fields
    ''' takes focus.
    ''' </summary>
    Private Sub row_select_changed_4(sender As Object, e As System.EventArgs)
        クライアントForm.tlp提案福祉用具Header.Left = -1 * クライアントForm.Pnl提案福祉用具一覧.HorizontalScroll.Value
    End Sub

    ''' <summary>
    ''' Opens the reason-No picker with the reasons list's parent key and the box's current text. On
    ''' OK, the chosen list replaces the text. A list longer than MaxLength is cut to its first
    ''' MaxLength characters; for example, MaxLength 10 keeps 10 of 14 characters. The dialog is
    ''' disposed whichever button closed it.
    ''' </summary>
    Private Sub Txt必要な理由No_Click(sender As Object, e As EventArgs)
        Dim myForm As New d必要な理由__との対応(mData.必要な理由リスト.FK_親キー, DirectCast(sender, TextBox).Text)
        Dim ret As DialogResult = myForm.ShowDialog
        If (ret = DialogResult.OK) Then
            Dim w_txt As TextBox = DirectCast(sender, TextBox)
            Dim w_Noリスト As String = myForm.Noリスト
            '選択された文字列が、コントロールの入力制限文字数を超えた場合、超えた部分を切り捨てる
            If w_Noリスト IsNot Nothing AndAlso w_txt.MaxLength < w_Noリスト.Length Then
                w_txt.Text = w_Noリスト.Substring(0, w_txt.MaxLength)
            Else
                w_txt.Text = w_Noリスト
            End If
            myForm.Close()
        End If
        myForm.Dispose()
    End Sub
    ''' <summary>
    ''' Flags a proposed record as deleted, and for removal before saving, only when all ten listed
    ''' fields are null or empty. A single filled field keeps the record.
    ''' </summary>
    Private Function 提案福祉用具_空行に削除フラグを立てる() As Integer
        Dim w件数 As Integer = 0
        For Each w_data As cデータ_サービス計画_提供サービス計画書_福祉用具_提案福祉用具 In mData.提案福祉用具リスト.List
            If String.IsNullOrEmpty(w_data.福祉用具貸与計画書_必要な理由No) _
                AndAlso String.IsNullOrEmpty(w_data.種目) _
                AndAlso String.IsNullOrEmpty(w_data.補記) _
                AndAlso String.IsNullOrEmpty(w_data.提案品目_商品名) _
                AndAlso String.IsNullOrEmpty(w_data.機種_型式_TAISコード) _
                AndAlso String.IsNullOrEmpty(w_data.貸与価格_円) _
                AndAlso String.IsNullOrEmpty(w_data.全国平均貸与価格_円) _
                AndAlso String.IsNullOrEmpty(w_data.提案する理由) _
                AndAlso String.IsNullOrEmpty(w_data.説明方法) _
                AndAlso String.IsNullOrEmpty(w_data.採否) Then
                w_data._is削除 = True
                w_data._is空行のため保存前に削除 = True
            End If
        Next
        Return w件数
    End Function
#End Region
#Region "選定福祉用具一覧"
    ''' <summary>
    ''' Same teardown as the proposed table: copy the controls out, clear, dispose each row's two
    ''' context menus and the row itself, and leave one AutoSize row style.
    ''' </summary>
    Private Sub 選定福祉用初期化()
        Dim w_TableLayoutPanel As TableLayoutPanel
        Dim w_Style As RowStyle
        w_TableLayoutPanel = クライアントForm.Tbl選定福祉用具一覧

        Dim w_old(w_TableLayoutPanel.Controls.Count - 1) As Control
        w_TableLayoutPanel.Controls.CopyTo(w_old, 0)
        w_TableLayoutPanel.Controls.Clear()
        For Each w_ctrl As Control In w_old
            Dim w_oldRow As Myサービス計画_提供サービス計画書_福祉用具_選定福祉用具_行 = TryCast(w_ctrl, Myサービス計画_提供サービス計画書_福祉用具_選定福祉用具_行)
            If w_oldRow IsNot Nothing Then
                If w_oldRow.Txt選定理由.ContextMenuStrip IsNot Nothing Then w_oldRow.Txt選定理由.ContextMenuStrip.Dispose()
                If w_oldRow.Txt再検討の理由等.ContextMenuStrip IsNot Nothing Then w_oldRow.Txt再検討の理由等.ContextMenuStrip.Dispose()
            End If
            w_ctrl.Dispose()
        Next
        w_TableLayoutPanel.RowStyles.Clear()
        w_Style = New RowStyle
        w_Style.Height = 30
        w_Style.SizeType = SizeType.AutoSize
        w_TableLayoutPanel.RowStyles.Add(w_Style)
        w_TableLayoutPanel.AutoSize = False
    End Sub

    ''' <summary>
    ''' Rebuilds the selected-equipment table, skipping flagged records and totalling height as 1 +
    ''' (row height + 1) per row. In edition 2, an empty list is seeded with two blank records. The
    ''' header is then reset to x = 0, and the panel is scrolled to the top.
    ''' </summary>
    Private Sub 選定福祉用具_Load(ByRef 選定福祉用具リスト As cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具リスト)
        Dim tlp As TableLayoutPanel = クライアントForm.Tbl選定福祉用具一覧

        m選択行_選定福祉用具 = Nothing
        選定福祉用初期化()

        Dim w_h As Integer = 1
        Dim w_cnt As Integer = 0
        For Each wData As cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具 In 選定福祉用具リスト.List
            If wData._is削除 Then
                Continue For
            End If
            Dim w行 As New Myサービス計画_提供サービス計画書_福祉用具_選定福祉用具_行(wData, Me.get基準年月)
            Add選定福祉用具(w行)
            w_h += w行.Height + 1
            w_cnt += 1
            '個数を数える
        Next
        If mData.エディション = 2 AndAlso w_cnt = 0 Then
            For i As Integer = 0 To 1
                Dim new_data As New cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具
                Dim w行 As New Myサービス計画_提供サービス計画書_福祉用具_選定福祉用具_行(new_data, Me.get基準年月)
                w_h += w行.Height + 1
                mData.選定福祉用具リスト.List.Add(new_data)
                Add選定福祉用具(w行)
            Next
        End If

        tlp.Height = w_h
        tlp.Width = 1452
        クライアントForm.Pnl選定福祉用具一覧.Height = Const_Pnl選定福祉用具一覧_Height
        クライアントForm.Pnl選定福祉用具一覧.Width = 946
        選定福祉用具_採番()

        クライアントForm.tlp選定福祉用具Header.Location = New Point(0, クライアントForm.tlp選定福祉用具Header.Location.Y)
        クライアントForm.Pnl選定福祉用具一覧.AutoScrollPosition = New Point(0, 0)
    End Sub

    ''' <summary>
    ''' Copies each selected-equipment row's screen values into its data and sets 行 from its grid
    ''' row + 1.
    ''' </summary>
    Private Sub 選定福祉用具_行InvokeScreen2Data()

        With クライアントForm.Tbl選定福祉用具一覧

            For Each w_row As Myサービス計画_提供サービス計画書_福祉用具_選定福祉用具_行 In .Controls
                w_row.InvokeScreen2Data()
                w_row.行 = .GetPositionFromControl(w_row).Row + 1

            Next
        End With
    End Sub

    ''' <summary>
    ''' Adds a selected-equipment row within a per-edition cap. Editions 1 and 2 allow up to 24
    ''' rows, since a count of 24 blocks the next add. Any other edition allows 20.
    ''' </summary>
    Private Sub btn行追加Click(sender As Object, e As EventArgs)
        With クライアントForm

            If mData.エディション <> 1 AndAlso mData.エディション <> 2 AndAlso 20 <= .Tbl選定福祉用具一覧.Controls.Count Then
                MsgBox("２１件以上は登録できません。")
                Exit Sub
            End If
            If mData.エディション = 1 AndAlso 24 <= .Tbl選定福祉用具一覧.Controls.Count Then
                MsgBox("２５件以上は登録できません。")
                Exit Sub
            End If

            If mData.エディション = 2 AndAlso 24 <= .Tbl選定福祉用具一覧.Controls.Count Then
                MsgBox("２５件以上は登録できません。")
                Exit Sub
            End If

            ' The new record goes into mData's list before its row is added, and the table height
            ' grows by row height + 1. After renumbering and flagging a change, the panel scrolls
            ' to the new row and focus moves to its item-select button.
            Dim wData As cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具 = New cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具
            Dim w行 As Myサービス計画_提供サービス計画書_福祉用具_選定福祉用具_行 = New Myサービス計画_提供サービス計画書_福祉用具_選定福祉用具_行(wData, Me.get基準年月)
            Dim disp_h As Integer = .Height + w行.Height + 1
            If Const_Pnl選定福祉用具一覧_Height < disp_h Then
                クライアントForm.Pnl選定福祉用具一覧.Width = 946
            End If

            With .Tbl選定福祉用具一覧
                Dim w As Integer = w行.Height
                .Height += w + 1
            End With
            mData.選定福祉用具リスト.List.Add(wData)
            Add選定福祉用具(w行)
            選定福祉用具_採番()
            Event_値変更(.btn行追加, e)
            .Pnl選定福祉用具一覧.AutoScrollPosition = New Point(0, w行.Top)
            w行.btn品目選択.Select()
        End With
    End Sub
#End Region
#End Region

End Class
