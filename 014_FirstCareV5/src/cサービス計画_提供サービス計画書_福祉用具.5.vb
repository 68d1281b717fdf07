' Manages the rows of two editable lists on a welfare-equipment service plan screen: the
' selected-equipment list (選定福祉用具) and the issues-and-goals list (課題と目標). Each list keeps its data
' objects in mData and a matching row control in a TableLayoutPanel. Adding a row appends to both,
' grows the table by the row height plus 1, wires focus and change handlers, and then renumbers.
' The current selection is held in two fields that the delete, move and button-state code all
' read. Rows are reordered by swapping cell positions, and the numbering is taken from the table
' position.
Imports FCLib

Partial Public Class cサービス計画_提供サービス計画書_福祉用具
    Inherits Abstract画面_基本_計画書関連

    ''' <summary>
    ''' Currently highlighted selected-equipment row, or Nothing; the delete and move handlers and
    ''' 選定福祉用具_ボタン制御 act on it.
    ''' </summary>
    Private m選択行_選定福祉用具 As Myサービス計画_提供サービス計画書_福祉用具_選定福祉用具_行
    ''' <summary>
    ''' Currently highlighted issues-and-goals row; cleared at the start of 課題と目標_Load.
    ''' </summary>
    Private m選択行_課題と目標 As Myサービス計画_提供サービス計画書_福祉用具_課題と目標_行

    ''' <summary>
    ''' Runs when the patient-list dialog closes; only an OK result whose sender is the equipment
    ''' selection screen adds a row, and every path ends by restoring the normal category list
    ''' display.
    ''' </summary>
    Private Sub ev_利用者一覧リスト付き_ダイアログ_Closed(sender As Object, e As EventArgs)
        If Run.利用者一覧リスト付き_ダイアログ_戻り値 <> en.吹き出し_戻り値.OK Then
            カテゴリ別共通リスト_通常表示()
        ElseIf Not TypeOf sender Is cサービス計画_提供サービス計画書_福祉用具_選定福祉用具 Then
            カテゴリ別共通リスト_通常表示()
        Else
            Dim 選択画面 As cサービス計画_提供サービス計画書_福祉用具_選定福祉用具 = CType(sender, cサービス計画_提供サービス計画書_福祉用具_選定福祉用具)
            With クライアントForm
                ' The new row's data comes from the dialog, and _現在行 is set to one past the
                ' current row count, so with 3 rows it becomes 4.
                Dim d As cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具 = CType(選択画面.Getデータ_基本(), cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具)
                d._現在行 = .Tbl選定福祉用具一覧.Controls.Count + 1
                Dim 行 As New Myサービス計画_提供サービス計画書_福祉用具_選定福祉用具_行(d, get基準年月())

                ' When the form height plus the new row would exceed Const_Pnl選定福祉用具一覧_Height, the
                ' list panel is widened to 946.
                If (.Height + 行.Height + 1) > Const_Pnl選定福祉用具一覧_Height Then
                    クライアントForm.Pnl選定福祉用具一覧.Width = 946
                End If
                .Tbl選定福祉用具一覧.Height += (行.Height + 1)
                ' The data goes into mData before the control is added, so the list and the table
                ' stay the same length.
                mData.選定福祉用具リスト.List.Add(d)
                Add選定福祉用具(行)
                .Pnl選定福祉用具一覧.AutoScrollPosition = New Point(0, 行.Top)

                ' Only one row may be highlighted, so the previous selection is cleared before the
                ' new row takes it.
                If m選択行_選定福祉用具 IsNot Nothing Then m選択行_選定福祉用具._Selected = False
                m選択行_選定福祉用具 = 行
                行._Selected = True

                選定福祉用具_採番()
                ' btn行追加 is passed as the sender so the change is recorded as if the add button
                ' had been used.
                Event_値変更(.btn行追加, e)
            End With
            カテゴリ別共通リスト_通常表示()
        End If
    End Sub

    ''' <summary>
    ''' Copies each proposed item marked as adopted into a new selected-equipment row, after two
    ''' confirmations, and then rebuilds the table from mData.
    ''' </summary>
    Private Sub Btn提案福祉用具取り込み_Click(sender As Object, e As EventArgs)
        Dim s As DialogResult = MessageBox.Show("提案福祉用具にて、採否を ○ または ✓ とした商品を取り込みます。" & vbCrLf & _
                                                "選定福祉用具に同じ商品があった場合も追加取り込みします。" & vbCrLf & _
                                                "採否を ○ や ✓ から × に変更しても選定福祉用具からは削除しません。" & vbCrLf & _
                                                "取り込みますか？", "提案福祉用具取り込み", MessageBoxButtons.YesNo)
        ' Answering anything but Yes in either dialog leaves the data unchanged.
        If s <> Windows.Forms.DialogResult.Yes Then Exit Sub
        s = MessageBox.Show("保存されていない情報はクリアされますがよろしいですか？", "提案福祉用具取り込み", MessageBoxButtons.YesNo)
        If s <> Windows.Forms.DialogResult.Yes Then Exit Sub

        選定福祉用具_空行に削除フラグを立てる()

        ' Before the loop, rows with every field empty are flagged for deletion, so blank rows do
        ' not count toward the list.
        For Each data As cデータ_サービス計画_提供サービス計画書_福祉用具_提案福祉用具 In mData.提案福祉用具リスト.List
            ' Only an 採否 value of "○" or "v" is imported; any other value is skipped.
            If data.採否 = "○" OrElse data.採否 = "v" Then
                ' The loop stops once the table holds 24 rows; rows already added stay, and Exit
                ' Sub skips the rebuild at the end.
                If 24 <= クライアントForm.Tbl選定福祉用具一覧.Controls.Count Then
                    MsgBox("２５件以上は登録できません。")
                    Exit Sub
                End If

                With クライアントForm
                    Dim d As New cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具
                    Dim 行 As New Myサービス計画_提供サービス計画書_福祉用具_選定福祉用具_行(d, get基準年月)

                    ' The item, model and reason are copied from the proposal's 種目, 提案品目_商品名 and
                    ' 提案する理由.
                    d.品目 = data.種目
                    d.機種_型式 = data.提案品目_商品名
                    d.選定理由 = data.提案する理由

                    Dim デフォ価格円 As Long = 0
                    ' 単位数 is one tenth of the rental price: "12000" gives "1200" and "12345" gives
                    ' "1234.5"; a price that is not an integer leaves it empty.
                    If Long.TryParse(data.貸与価格_円, デフォ価格円) Then
                        d.単位数 = (Long.Parse(data.貸与価格_円) * 0.1).ToString
                    Else
                        d.単位数 = ""
                    End If

                    行.InvokeData2Screen()

                    If (.Height + 行.Height + 1) > Const_Pnl選定福祉用具一覧_Height Then
                        クライアントForm.Pnl選定福祉用具一覧.Width = 946
                    End If
                    .Tbl選定福祉用具一覧.Height += (行.Height + 1)
                    mData.選定福祉用具リスト.List.Add(d)
                    Add選定福祉用具(行)
                    選定福祉用具_採番()
                    ' IsUpdate is set directly here, since this path does not go through
                    ' Event_値変更.
                    Me.IsUpdate = True
                    .Pnl選定福祉用具一覧.AutoScrollPosition = New Point(0, 行.Top)
                    行.btn品目選択.Select()
                End With
            End If
        Next

        選定福祉用具_Load(mData.選定福祉用具リスト)
    End Sub

    ''' <summary>
    ''' Replaces the selected-equipment list with the equipment taken from the patient's latest
    ''' monthly schedule, after confirmation.
    ''' </summary>
    Private Sub Btn最新の予定からの複写_Click(sender As Object, e As EventArgs)
        ' An empty string means the patient has no schedule, and the copy is refused.
        Dim s As String = mData.選定福祉用具リスト.getスケジュール最新YM(mFirstCare_共通情報.Selected利用者Key)
        Dim s基準年月 As String = get基準年月()
        If s = "" Then
            MsgBox("スケジュールが登録されていません")
            Exit Sub
        End If

        ' Both values are yyyyMM strings of fixed width, so a plain string comparison orders them
        ' by month.
        If s <= "201909" And s基準年月 >= "201910" Then
            If MsgBoxResult.No = MsgBox("10月以降の選定福祉用具に9月以前のスケジュールを複写しようとしています。" & vbCrLf & _
                                   "複写後、福祉用具貸与品情報の価格と異なる場合、「単位数」の項目が黄色になります。" & vbCrLf & _
                                   "「単位数」を見直すか、先に10月以降の予定スケジュールを作成してから複写してください。" & vbCrLf & _
                                   "複写しますか？", vbYesNo) Then
                Exit Sub
            End If
        End If


        ' The yyyyMM value is turned into the first day of that month so it can be shown as a
        ' Japanese-era year and month; only Yes continues.
        If MsgBoxResult.Yes = MsgBox(fc.d日付関係.和暦YM(DateJp.CDate(Left(s, 4) & "/" & Right(s, 2) & "/01"), False) & "のスケジュールから福祉用具の情報を複写します。" & vbCrLf & _
                            "現在登録されている情報はクリアされますがよろしいですか？", vbYesNo) Then

        Else
            Exit Sub
        End If

        ' The list is reloaded from the monthly schedule and then redrawn; the earlier
        ' confirmation tells the user that current entries are cleared.
        mData.選定福祉用具リスト.LoadDataBy月間個人予定(mFirstCare_共通情報.Selected利用者Key)
        選定福祉用具_Load(mData.選定福祉用具リスト)
        Event_値変更(sender, e)
        MsgBox("福祉用具貸与品情報の価格とスケジュールの価格が異なる商品は、" & vbCrLf & _
            "「単位数」の項目が黄色になっています。" & vbCrLf & _
            "保存前に「単位数」をご確認ください。")
    End Sub

    ''' <summary>
    ''' Wires a selected-equipment row into the screen and adds it to the table. Click, Enter and
    ''' the GotFocus of each input all reach row_select_changed_2, so focusing any field selects its
    ''' row. Text and radio-button changes reach Event_値変更.
    ''' </summary>
    Private Sub Add選定福祉用具(ByRef w選定福祉用具_行 As Myサービス計画_提供サービス計画書_福祉用具_選定福祉用具_行)
        AddHandler w選定福祉用具_行.Click, AddressOf Myサービス計画_提供サービス計画書_福祉用具_選定福祉用具_行_Click
        AddHandler w選定福祉用具_行.Enter, AddressOf Myサービス計画_提供サービス計画書_福祉用具_選定福祉用具_行_Enter
        AddHandler w選定福祉用具_行.Click, AddressOf row_select_changed_2
        AddHandler w選定福祉用具_行.Enter, AddressOf row_select_changed_2
        AddHandler w選定福祉用具_行.Hist品目.GotFocus, AddressOf row_select_changed_2

        AddHandler w選定福祉用具_行.Txt単位数.GotFocus, AddressOf row_select_changed_2
        AddHandler w選定福祉用具_行.Txt機種型式.GotFocus, AddressOf row_select_changed_2
        AddHandler w選定福祉用具_行.Txt選定理由.GotFocus, AddressOf row_select_changed_2
        AddHandler w選定福祉用具_行.利用開始日.GotFocus, AddressOf row_select_changed_2

        AddHandler w選定福祉用具_行.rbなし.GotFocus, AddressOf row_select_changed_2
        AddHandler w選定福祉用具_行.rbあり.GotFocus, AddressOf row_select_changed_2
        AddHandler w選定福祉用具_行.rb問題なし.GotFocus, AddressOf row_select_changed_2
        AddHandler w選定福祉用具_行.rb問題あり.GotFocus, AddressOf row_select_changed_2

        AddHandler w選定福祉用具_行.rb継続.GotFocus, AddressOf row_select_changed_2
        AddHandler w選定福祉用具_行.rb再検討.GotFocus, AddressOf row_select_changed_2

        AddHandler w選定福祉用具_行.Txt再検討の理由等.GotFocus, AddressOf row_select_changed_2


        AddHandler w選定福祉用具_行.TextChanged, AddressOf Event_値変更
        AddHandler w選定福祉用具_行.利用開始日._MyTextChanged, AddressOf Event_値変更
        AddHandler w選定福祉用具_行.rbなし.CheckedChanged, AddressOf Event_値変更
        AddHandler w選定福祉用具_行.rbあり.CheckedChanged, AddressOf Event_値変更
        AddHandler w選定福祉用具_行.rb問題なし.CheckedChanged, AddressOf Event_値変更
        AddHandler w選定福祉用具_行.rb問題あり.CheckedChanged, AddressOf Event_値変更
        AddHandler w選定福祉用具_行.rb継続.CheckedChanged, AddressOf Event_値変更
        AddHandler w選定福祉用具_行.rb再検討.CheckedChanged, AddressOf Event_値変更


        クライアントForm.Tbl選定福祉用具一覧.Controls.Add(w選定福祉用具_行)

        ' Called after the row is in the table, so the tooltip and context menus attach to a row
        ' that is already shown.
        setToolTip_選定福祉用具(w選定福祉用具_行)

    End Sub

    '   ToolTip生成
    Private Sub setToolTip_選定福祉用具(ByRef w課題と目標_行 As Myサービス計画_提供サービス計画書_福祉用具_選定福祉用具_行)

        '   選定理由
        With w課題と目標_行.Txt選定理由
            ' Each text field gets the shared tooltip text and a context menu built from 選定福祉用具TBL
            ' for its column name.
            tt.SetToolTip(w課題と目標_行.Txt選定理由, toolTipString)
            .ContextMenuStrip = New cMy福祉用具ContextMenu(選定福祉用具TBL, "選定理由", "")
        End With

        '   再検討の理由等
        With w課題と目標_行.Txt再検討の理由等
            tt.SetToolTip(w課題と目標_行.Txt再検討の理由等, toolTipString)
            .ContextMenuStrip = New cMy福祉用具ContextMenu(選定福祉用具TBL, "再検討の理由等", "")
        End With

    End Sub

#Region "参考資料"

    '   選定福祉用具で使用するTBL名

#End Region

    ''' <summary>
    ''' Removes the selected row by moving it to the bottom through repeated swaps and then removing
    ''' that last control, so no empty cell is left in the table. Example: with 5 rows and row 1
    ''' selected, it swaps (1,2), (2,3) and (3,4), and the row removed is at index 4.
    ''' </summary>
    Private Sub btn行削除Click(sender As Object, e As EventArgs)
        With クライアントForm.Tbl選定福祉用具一覧
            クライアントForm.btn行追加.Focus()

            If .Controls.Count = 0 Then
                MsgBox("×")
            ElseIf m選択行_選定福祉用具 Is Nothing Then
                MsgBox("×")
            Else
                ' The table shrinks by the row height plus 1, matching what was added when the row
                ' was inserted.
                .Height -= (m選択行_選定福祉用具.Height + 1)

                Dim row As Integer = .GetPositionFromControl(m選択行_選定福祉用具).Row
                For i As Integer = row To .Controls.Count - 2
                    行入れ替え_選定福祉用具(i, i + 1)
                Next
                ' 削除() is called on the row before it is taken off the table, then the selection
                ' is cleared so the button state sees no row.
                m選択行_選定福祉用具.削除()
                .Controls.Remove(m選択行_選定福祉用具)
                m選択行_選定福祉用具 = Nothing
                選定福祉用具_採番()
                Event_値変更(sender, e)

                クライアントForm.tlp選定福祉用具Header.Location = New Point(0, クライアントForm.tlp選定福祉用具Header.Location.Y)
                クライアントForm.Pnl選定福祉用具一覧.AutoScrollPosition = New Point(0, クライアントForm.Pnl選定福祉用具一覧.Location.Y)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Moves the selected row up one place. An empty table, no selection or the first row each show
    ''' "×" and stop.
    ''' </summary>
    Private Sub btn上移動Click(sender As Object, e As EventArgs)
        With クライアントForm.Tbl選定福祉用具一覧

            If .Controls.Count = 0 Then
                MsgBox("×")
                Exit Sub
            End If

            If m選択行_選定福祉用具 Is Nothing Then
                MsgBox("×")
                Exit Sub
            End If

            Dim row As Integer = .GetPositionFromControl(m選択行_選定福祉用具).Row
            If row = 0 Then
                MsgBox("×")
                Exit Sub
            End If

            行入れ替え_選定福祉用具(row, row - 1)
            選定福祉用具_採番()
            Event_値変更(sender, e)

            Dim h As Integer = クライアントForm.Pnl選定福祉用具一覧.Height
            ' AutoScrollPosition.Y is negative when scrolled, so it is negated to get the visible
            ' top offset.
            Dim p As Integer = クライアントForm.Pnl選定福祉用具一覧.AutoScrollPosition.Y * -1
            ' The panel scrolls only if the moved row is partly above the visible area or below
            ' it, and then the row's top is aligned to the top of the view.
            If p > m選択行_選定福祉用具.Top OrElse m選択行_選定福祉用具.Bottom > p + h Then
                クライアントForm.Pnl選定福祉用具一覧.AutoScrollPosition = New Point(0, m選択行_選定福祉用具.Top)
            End If

        End With
    End Sub

    ''' <summary>
    ''' Moves the selected row down one place. There is no guard here, so it relies on 選定福祉用具_ボタン制御
    ''' having disabled this button when there is no selection or the row is last.
    ''' </summary>
    Private Sub btn下移動Click(sender As Object, e As EventArgs)
        With クライアントForm.Tbl選定福祉用具一覧

            Dim row As Integer = .GetPositionFromControl(m選択行_選定福祉用具).Row
            行入れ替え_選定福祉用具(row, row + 1)
            選定福祉用具_採番()
            Event_値変更(sender, e)

            Dim h As Integer = クライアントForm.Pnl選定福祉用具一覧.Height
            Dim p As Integer = クライアントForm.Pnl選定福祉用具一覧.AutoScrollPosition.Y * -1
            ' When out of view, the panel scrolls so the row's bottom lines up with the bottom of
            ' the panel: Bottom minus panel height plus 1.
            If p > m選択行_選定福祉用具.Top OrElse m選択行_選定福祉用具.Bottom > p + h Then
                クライアントForm.Pnl選定福祉用具一覧.AutoScrollPosition = New Point _
                    (0, (m選択行_選定福祉用具.Bottom - クライアントForm.Pnl選定福祉用具一覧.Height) + 1)
            End If

        End With
    End Sub

    ''' <summary>
    ''' Swaps the controls in column 0 of two table rows. Both controls are fetched before either is
    ''' moved, so the second lookup still finds its original control.
    ''' </summary>
    Private Sub 行入れ替え_選定福祉用具(ByVal 行1 As Integer, ByVal 行2 As Integer)
        With クライアントForm.Tbl選定福祉用具一覧
            Dim c2 As Control = .GetControlFromPosition(0, 行2)
            Dim c1 As Control = .GetControlFromPosition(0, 行1)
            .SetCellPosition(c2, New TableLayoutPanelCellPosition(0, 行1))
            .SetCellPosition(c1, New TableLayoutPanelCellPosition(0, 行2))
        End With
    End Sub

    ''' <summary>
    ''' Writes only an empty debug line; selection for a click is handled by the other handlers
    ''' wired in Add選定福祉用具.
    ''' </summary>
    Private Sub Myサービス計画_提供サービス計画書_福祉用具_選定福祉用具_行_Click(sender As Object, e As EventArgs)


        Debug.Print("")

    End Sub

    ''' <summary>
    ''' Makes the entered row the selected one and refreshes the buttons. The focus check is posted
    ''' with BeginInvoke so it runs after the focus change finishes.
    ''' </summary>
    Private Sub Myサービス計画_提供サービス計画書_福祉用具_選定福祉用具_行_Enter(sender As Object, e As EventArgs)

        Dim wRow As Myサービス計画_提供サービス計画書_福祉用具_選定福祉用具_行 = sender

        '****************************************************************************************************
        '
        '   Enterイベント発生時は、焦点が次の行に移っている為、行ボタンを押しても
        '   選択行がマッチ[_Selected = True(is選択行)]になりません。
        '   選択行に移れない為、ボタン制御がおかしな挙動になるので、Focusが子要素に
        '   無い場合、なんらかのフォーカスを選択可能になったタイミングでカーソルを飛ばします。
        '
        '   Password Textは座標無視だし、品目選択ボタンは機種・型式に自動で飛ばせないので
        '   品目選択ボタンにお願いします。
        '
        '   2017/05/08 元追加
        '   2017/06/27 コメント修正
        '
        '****************************************************************************************************
        With wRow
            ' Checked once the focus has settled: Mono raises Enter before the child takes the focus, and a Select in Enter raised it again.
            .BeginInvoke(New MethodInvoker(Sub()
            ' If none of the row's inputs, including the date control's inner TextBox, holds
            ' focus, the item-selection button takes it.
            If Not .Txt選定理由.Focused AndAlso
                Not .Txt単位数.Focused AndAlso
                Not .Txt機種型式.Focused AndAlso
                Not .Hist品目.Focused AndAlso
                Not .利用開始日.Focused AndAlso
                Not .rbなし.Focused AndAlso
                Not .rbあり.Focused AndAlso
                Not .rb問題なし.Focused AndAlso
                Not .rb問題あり.Focused AndAlso
                Not .rb継続.Focused AndAlso
                Not .rb再検討.Focused AndAlso
                Not .Txt再検討の理由等.Focused AndAlso
                Not wRow.利用開始日.TextBox1.Focused AndAlso
                Not .btn品目選択.Focused Then

                .btn品目選択.Select()

            End If
            End Sub))


            ' Switching rows clears the previous highlight first; entering the row that is already
            ' selected changes nothing.
            If Not ._Selected Then
                If m選択行_選定福祉用具 IsNot Nothing Then m選択行_選定福祉用具._Selected = False
                wRow._Selected = True

                m選択行_選定福祉用具 = wRow
            End If
        End With

        選定福祉用具_ボタン制御()
    End Sub

    ''' <summary>
    ''' Enables the add, delete and move buttons from the current selection. Add is always enabled.
    ''' With no selection, only add is enabled. Example: with 3 rows and the row at index 2
    ''' selected, Count 3 &lt;= 2+1, so down is disabled, and up is disabled only at index 0.
    ''' </summary>
    Private Sub 選定福祉用具_ボタン制御()
        With クライアントForm

            Dim b_add, b_del, b_up, b_down As Boolean
            b_add = True
            b_del = True
            b_up = True
            b_down = True


            If m選択行_選定福祉用具 Is Nothing Then
                b_del = False
                b_up = False
                b_down = False
            Else
                Dim r As Integer = .Tbl選定福祉用具一覧.GetPositionFromControl(m選択行_選定福祉用具).Row

                If .Tbl選定福祉用具一覧.Controls.Count <= r + 1 Then b_down = False

                If r = 0 Then b_up = False
            End If

            .btn行追加.Enabled = b_add
            .btn行削除.Enabled = b_del
            .btn上移動.Enabled = b_up
            .btn下移動.Enabled = b_down

        End With
    End Sub

    ''' <summary>
    ''' Numbers every row from its table position, starting at 1, and uses the same number as
    ''' TabIndex, so tabbing follows the visible order. It then refreshes the buttons.
    ''' </summary>
    Private Sub 選定福祉用具_採番()
        With クライアントForm

            For Each o As Object In .Tbl選定福祉用具一覧.Controls


                Dim w行 As Myサービス計画_提供サービス計画書_福祉用具_選定福祉用具_行 = o
                w行.行 = .Tbl選定福祉用具一覧.GetPositionFromControl(w行).Row + 1
                w行.TabIndex = w行.行
                w行.行番号更新()
            Next

            ' The table is made visible once it has rows; an empty table is left as it is.
            If .Tbl選定福祉用具一覧.Controls.Count = 0 Then
            Else
                .Tbl選定福祉用具一覧.Visible = True
            End If

        End With
        選定福祉用具_ボタン制御()

    End Sub

    ''' <summary>
    ''' Flags a row for removal before saving only when every text field is empty and the start date
    ''' is the default Date value.
    ''' </summary>
    Private Function 選定福祉用具_空行に削除フラグを立てる() As Integer
        Dim Count_ As Integer = 0
        For Each データ As cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具 In mData.選定福祉用具リスト.List

            If String.IsNullOrEmpty(データ.品目) AndAlso
            String.IsNullOrEmpty(データ.単位数) AndAlso
            String.IsNullOrEmpty(データ.機種_型式) AndAlso
            String.IsNullOrEmpty(データ.選定理由) AndAlso
            データ.利用開始日 = CDate(Nothing) AndAlso
            String.IsNullOrEmpty(データ.利用状況の問題) AndAlso
            String.IsNullOrEmpty(データ.点検結果) AndAlso
            String.IsNullOrEmpty(データ.今後の方針) AndAlso
            String.IsNullOrEmpty(データ.再検討の理由等) Then
                データ._is削除 = True
                データ._is空行のため保存前に削除 = True
            End If

        Next
        ' Count_ is never incremented in the loop, so the value returned is 0.
        Return Count_
    End Function


#Region "課題と目標"


    ''' <summary>
    ''' Empties the issues-and-goals table. The controls are copied to an array before Clear so each
    ''' one can still be disposed afterward. With no rows the upper bound is -1, which VB creates as
    ''' an empty array.
    ''' </summary>
    Private Sub 課題と目標初期化()
        With クライアントForm.Tbl課題と目標一覧
            Dim 旧行(.Controls.Count - 1) As Control
            .Controls.CopyTo(旧行, 0)
            .Controls.Clear()
            For Each w旧行 As Control In 旧行
                課題と目標_行破棄(w旧行)
            Next
            ' The row styles are reset to a single AutoSize style, so each row takes its control's
            ' height.
            .RowStyles.Clear()

            Dim rs As New RowStyle
            rs.Height = 44
            rs.SizeType = SizeType.AutoSize
            .RowStyles.Add(rs)

            .AutoSize = False
        End With
    End Sub

    ''' <summary>
    ''' Releases a row. For an issues-and-goals row it first removes the tooltip and disposes the
    ''' context menu made by setToolTip_課題と目標 on each of its three text fields. Any other control is
    ''' only disposed.
    ''' </summary>
    Private Sub 課題と目標_行破棄(ByVal w行 As Control)
        Dim w課題と目標_行 As Myサービス計画_提供サービス計画書_福祉用具_課題と目標_行 = TryCast(w行, Myサービス計画_提供サービス計画書_福祉用具_課題と目標_行)
        If w課題と目標_行 IsNot Nothing Then
            For Each t As Control In New Control() {w課題と目標_行.Txt課題, w課題と目標_行.Txt目標, w課題と目標_行.Txt詳細}
                tt.SetToolTip(t, Nothing)
                Dim m As ContextMenuStrip = t.ContextMenuStrip
                t.ContextMenuStrip = Nothing
                If m IsNot Nothing Then m.Dispose()
            Next
        End If
        w行.Dispose()
    End Sub

    ''' <summary>
    ''' Rebuilds the issues-and-goals table from the list, skipping entries flagged as deleted. The
    ''' height starts at 1 and grows by each row height plus 1, so two 44-pixel rows give 1+45+45 =
    ''' 91.
    ''' </summary>
    Private Sub 課題と目標_Load(ByRef 課題と目標リスト As cデータ_サービス計画_提供サービス計画書_福祉用具_課題と目標リスト)

        Dim c As TableLayoutPanel = クライアントForm.Tbl課題と目標一覧

        ' The selection is dropped before the old rows are disposed, so it never points at a
        ' released control.
        m選択行_課題と目標 = Nothing
        課題と目標初期化()

        Dim h As Integer = 1

        For Each o As cデータ_サービス計画_提供サービス計画書_福祉用具_課題と目標 In 課題と目標リスト.List
            If o._is削除 Then Continue For
            Dim w課題と目標_行 As New Myサービス計画_提供サービス計画書_福祉用具_課題と目標_行(o)
            w課題と目標_行.InvokeData2Screen()

            Add課題と目標(w課題と目標_行)
            h += (w課題と目標_行.Height + 1)
        Next

        c.Height = h
        c.Width = 1197
        クライアントForm.Pnl課題と目標一覧.Height = 303
        クライアントForm.Pnl課題と目標一覧.Width = 946
        課題と目標_採番()

    End Sub

    ''' <summary>
    ''' Writes each row's screen values back to its data object and records its 1-based table
    ''' position in 行, so the saved order matches what is shown.
    ''' </summary>
    Private Sub 課題と目標_行InvokeScreen2Data()
        With クライアントForm.Tbl課題と目標一覧

            For Each o As Object In .Controls
                Dim w課題と目標_行 As Myサービス計画_提供サービス計画書_福祉用具_課題と目標_行 = o
                w課題と目標_行.InvokeScreen2Data()
                w課題と目標_行.行 = .GetPositionFromControl(w課題と目標_行).Row + 1
            Next

        End With
    End Sub

    ''' <summary>
    ''' Appends a blank issues-and-goals row, up to 12 rows, keeping the data list and the table in
    ''' step, and then focuses the issue text.
    ''' </summary>
    Private Sub btn行追加_課題と目標Click(sender As Object, e As EventArgs)

        With クライアントForm
            If 12 <= .Tbl課題と目標一覧.Controls.Count Then
                MsgBox("１３件以上は登録できません。")
                Exit Sub
            End If

            Dim d As New cデータ_サービス計画_提供サービス計画書_福祉用具_課題と目標
            Dim w課題と目標_行 As New Myサービス計画_提供サービス計画書_福祉用具_課題と目標_行(d)
            w課題と目標_行.InvokeData2Screen()

            ' The width check uses the selected-equipment height constant, comparing the form
            ' height plus the new row.
            If (.Height + w課題と目標_行.Height + 1) > Const_Pnl選定福祉用具一覧_Height Then
                クライアントForm.Pnl課題と目標一覧.Width = 946
            End If
            .Tbl課題と目標一覧.Height += (w課題と目標_行.Height + 1)
            mData.課題と目標リスト.List.Add(d)
            Add課題と目標(w課題と目標_行)
            課題と目標_採番()
            Event_値変更(.btn課題目標_行追加, e)
            .Pnl課題と目標一覧.AutoScrollPosition = New Point(0, w課題と目標_行.Top)
            w課題と目標_行.Txt課題.Select()

        End With

    End Sub

    ''' <summary>
    ''' Wires an issues-and-goals row in the same way as Add選定福祉用具, but selection goes through
    ''' row_select_changed. Only text changes and the three achievement radio buttons mark the
    ''' screen as changed.
    ''' </summary>
    Private Sub Add課題と目標(ByRef w課題と目標_行 As Myサービス計画_提供サービス計画書_福祉用具_課題と目標_行)


        AddHandler w課題と目標_行.Click, AddressOf Myサービス計画_提供サービス計画書_福祉用具_課題と目標_行_Click
        AddHandler w課題と目標_行.Enter, AddressOf Myサービス計画_提供サービス計画書_福祉用具_課題と目標_行_Enter
        AddHandler w課題と目標_行.Click, AddressOf row_select_changed
        AddHandler w課題と目標_行.Enter, AddressOf row_select_changed
        AddHandler w課題と目標_行.Txt課題.GotFocus, AddressOf row_select_changed
        AddHandler w課題と目標_行.Txt目標.GotFocus, AddressOf row_select_changed
        AddHandler w課題と目標_行.rb達成.GotFocus, AddressOf row_select_changed
        AddHandler w課題と目標_行.rb一部達成.GotFocus, AddressOf row_select_changed
        AddHandler w課題と目標_行.rb未達成.GotFocus, AddressOf row_select_changed
        AddHandler w課題と目標_行.Txt詳細.GotFocus, AddressOf row_select_changed

        AddHandler w課題と目標_行.TextChanged, AddressOf Event_値変更

        AddHandler w課題と目標_行.rb達成.CheckedChanged, AddressOf Event_値変更
        AddHandler w課題と目標_行.rb一部達成.CheckedChanged, AddressOf Event_値変更
        AddHandler w課題と目標_行.rb未達成.CheckedChanged, AddressOf Event_値変更

        クライアントForm.Tbl課題と目標一覧.Controls.Add(w課題と目標_行)


        ' Must follow the add, since 課題と目標_行破棄 later disposes the menus created here.
        setToolTip_課題と目標(w課題と目標_行)

    End Sub


    '   ToolTip生成
    Private Sub setToolTip_課題と目標(ByRef w課題と目標_行 As Myサービス計画_提供サービス計画書_福祉用具_課題と目標_行)

        '   生活課題_必要な理由
        With w課題と目標_行.Txt課題
            ' Each of the three text fields gets the shared tooltip and a context menu built from
            ' 課題と目標TBL for its column name; the menus are owned by the row and disposed with it.
            tt.SetToolTip(w課題と目標_行.Txt課題, toolTipString)
            .ContextMenuStrip = New cMy福祉用具ContextMenu(課題と目標TBL, "生活全般の課題_ニーズ_福祉用具が必要な理由", "")
        End With

        '   福祉用具利用目標
        With w課題と目標_行.Txt目標
            tt.SetToolTip(w課題と目標_行.Txt目標, toolTipString)
            .ContextMenuStrip = New cMy福祉用具ContextMenu(課題と目標TBL, "福祉用具利用目標", "")
        End With

        '   達成状況詳細
        With w課題と目標_行.Txt詳細
            tt.SetToolTip(w課題と目標_行.Txt詳細, toolTipString)
            .ContextMenuStrip = New cMy福祉用具ContextMenu(課題と目標TBL, "達成状況詳細", "")
        End With

    End Sub


#End Region


End Class
