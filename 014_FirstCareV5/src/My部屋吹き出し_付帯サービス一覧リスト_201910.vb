' Shows a scrollable list of selectable service rows, one panel per entry in Items, each with a
' check box, a quantity box and a price box; the name, the "×"/"円" text and the subtotal are
' painted onto the row instead of held in labels. _f_Clear行データ empties the list and trims the
' panels, then _f_Add一行 adds one row at a time: the first row uses the designer panel Panel2, and
' each later row is cloned from the last panel in Panel1. Each row panel's Tag holds its index
' into Items. Clicks, check boxes and text edits write back into the matching c一行データ, repaint that
' row and raise _ev行Changed with the row index. mIsIgnoreEvent is set while Paint pushes item data
' into the controls, so those writes are not treated as user edits.
Imports FCLib

Public Class My部屋吹き出し_付帯サービス一覧リスト_201910
    Public Event _ev行Changed As EventHandler 'イベントを宣言（EventHandler）

    ''' <summary>
    ''' Data for one row. Paint reads it, and the mouse, check box and text handlers write back to
    ''' it; the row panel's Tag is this item's index in Items.
    ''' </summary>
    Public Class c一行データ
        Public Is選択済み As Boolean
        Public Isフォーカス中 As Boolean

        Public Code As String 'DBのキー
        Public 名称 As String
        Public 個数 As Integer 'TextBox1
        Public 単価 As Integer 'TextBox2
        Public 単位 As String '適用外　表示のみ (サービス_マスタ.単位 TEXT(10))
        Public Is個数入力_非表示 As Boolean
        Public Is単価入力_非表示 As Boolean
        Public Is個数_1回固定 As Boolean '「月単位」 '見比べ用にも使う

        Public 本体単価 As Integer 'サービス_マスタ.単価
        Public 税区分 As String '適用外　表示のみ (サービス_マスタ.単価)

        ''' <summary>
        ''' Builds a one-line text dump of the row. For example, a selected row with 個数 2 and 本体単価
        ''' 1500 gives " ★ code：name 02×0,001,500 unit".
        ''' </summary>
        Public Overloads Function ToString() As String
            Dim strSpace As String = ""
            strSpace = strSpace & " " & IIf(Me.Is選択済み, "★", "☆")
            strSpace = strSpace & " " & Me.Code & "：" & Me.名称 & " " & Format(mAdo.Null2Int(Me.個数), "00") & "×" & Format(mAdo.Null2Int(Me.本体単価), "0,000,000") & " " & Me.単位
            Return strSpace
        End Function
    End Class


    ''' <summary>
    ''' X coordinates used by Paint for drawn text. s_InitControls copies them from the designer
    ''' labels before it removes those labels from Panel2.
    ''' </summary>
    Protected m名称Left As Integer
    Protected m個数Left As Integer
    Protected m単価Left As Integer
    Protected m単位Left As Integer
    Protected m式1Left As Integer
    Protected m式2Left As Integer
    Protected m小計Left As Integer


    ''' <summary>
    ''' Set while Paint copies item values into the check box and text boxes, so CheckedChanged and
    ''' TextChanged return early instead of toggling the row again or overwriting its values.
    ''' </summary>
    Private mIsIgnoreEvent As Boolean 'イベント処理無視
    Private mItems As List(Of c一行データ)
    Private mIsたて_スクロールバー表示 As Boolean
    Public Property Items As List(Of c一行データ)
        Get
            Return Me.mItems
        End Get
        Set(value As List(Of c一行データ))
            ' The setter is ignored in design mode, so the designer cannot serialize a list into
            ' the control.
            If Not fc._Isデザインモード() Then
                Me.mItems = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Clones the row panel i参照パネル into a new panel directly beneath it, with the same size. The
    ''' clone's Tag is one higher than the source's, so it becomes the next row index. Returns
    ''' Nothing when Load has not yet created the list.
    ''' </summary>
    Private Function createControls(i参照パネル As Panel) As Panel
        If mItems Is Nothing Then Return Nothing

        Dim w行Pnl As New Panel()
        With w行Pnl
            .Left = i参照パネル.Left
            .Top = i参照パネル.Top + i参照パネル.Height
            .Height = i参照パネル.Height
            .Width = i参照パネル.Width
            .Tag = CStr(CInt(i参照パネル.Tag) + 1)

            AddHandler .Paint, AddressOf Panel2_Paint
            AddHandler .MouseMove, AddressOf Panel2_MouseMove
            AddHandler .MouseDown, AddressOf Panel2_MouseDown
            AddHandler .MouseLeave, AddressOf Panel2_MouseLeave
        End With
        Me.Panel1.Controls.Add(w行Pnl)

        With Me.TextBox1 'と相違あり
            .Height = .Height - 1
        End With

        Dim wCtl As Control
        Dim w行クローンCtl As Control
        ' Copies only check boxes, text boxes and labels, with position, Tag and visibility. Text
        ' is not copied; Paint fills it from the item. Each clone's TabIndex is three above its
        ' source, so every row's controls follow the previous row's in tab order.
        For Each wCtl In i参照パネル.Controls
            Select Case True
                Case TypeOf wCtl Is CheckBox
                    w行クローンCtl = New CheckBox
                    With CType(w行クローンCtl, CheckBox)
                        .TabIndex = wCtl.TabIndex + 3
                    End With
                    AddHandler CType(w行クローンCtl, CheckBox).CheckedChanged, AddressOf CheckBox1_CheckedChanged
                Case TypeOf wCtl Is TextBox
                    w行クローンCtl = New TextBox
                    With CType(w行クローンCtl, TextBox)
                        .TabIndex = wCtl.TabIndex + 3
                        ' A text box aligned with TextBox1 is the quantity box and gets its
                        ' MaxLength of 2. Any other text box is treated as the price box and gets
                        ' TextBox2's MaxLength of 6.
                        .MaxLength = IIf(TextBox1.Left = wCtl.Left, TextBox1.MaxLength, TextBox2.MaxLength)
                        .ImeMode = TextBox1.ImeMode

                        AddHandler .KeyDown, AddressOf TextBox1_KeyDown
                        AddHandler .TextChanged, AddressOf TextBox1_TextChanged
                    End With
                Case TypeOf wCtl Is Label
                    w行クローンCtl = New Label
                Case Else
                    w行クローンCtl = Nothing
            End Select
            If w行クローンCtl IsNot Nothing Then
                With w行クローンCtl
                    .Left = wCtl.Left
                    .Top = wCtl.Top
                    .Height = wCtl.Height
                    If TypeOf w行クローンCtl Is TextBox Then .Height = .Height - 1 'と相違あり
                    .Width = wCtl.Width
                    .Tag = wCtl.Tag
                    .Visible = wCtl.Visible
                End With
                w行Pnl.Controls.Add(w行クローンCtl)
            End If
        Next wCtl

        Return w行Pnl
    End Function
    ''' <summary>
    ''' Works out whether the vertical scrollbar shows: if all row panels together are shorter than
    ''' Panel1, rows get the full width; otherwise they are 17 pixels narrower so the scrollbar does
    ''' not cover them. _f_Adjust行数 also calls this directly.
    ''' </summary>
    Private Sub My部屋吹き出し_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        Dim wTotalHeight As Integer = 0
        Dim wCtl As Control
        For Each wCtl In Me.Panel1.Controls
            Debug.Print("Ctl TOP=" & wCtl.Top)
            wTotalHeight += wCtl.Height
        Next

        Dim wCtl2 As Control
        For Each wCtl2 In Me.Panel1.Controls
            wCtl2.Width = IIf(wTotalHeight < Me.Panel1.Height, Me.Panel1.Width, Me.Panel1.Width - 17) 'Scroll分減らさないとレイアウトが崩れるコントロールがある③
        Next

    End Sub
    Public Function _f_Add一行(is選択済み As Boolean, iCode As String, i名称 As String, i単位 As String,
                               i個数 As Integer, is個数入力_非表示 As Boolean, i単価 As Integer, is単価入力_非表示 As Boolean, i本体金額 As Integer, i税区分 As String, Optional is個数_1回固定 As Boolean = False) As c一行データ 'とりあえず戻り値の使用は見送り

        Dim wPnl As Panel = Me.Panel2 'まず1行目を処理
        ' With no items yet, the new row is drawn on Panel2 itself. Otherwise Panel2 is made
        ' visible and the last panel in Panel1 is cloned, so panel N+1 sits below panel N.
        If 0 < Me.mItems.Count Then
            wPnl.Visible = True
            wPnl = Me.Panel1.Controls(Me.Panel1.Controls.Count - 1) 'クローン
            wPnl = createControls(wPnl)
        End If

        Dim w一行データ As New c一行データ
        With w一行データ
            .Is選択済み = is選択済み
            .Code = iCode
            .名称 = i名称
            .個数 = i個数 : .単価 = i単価
            .単位 = i単位
            .Is個数入力_非表示 = is個数入力_非表示 : .Is単価入力_非表示 = is単価入力_非表示
            .Is個数_1回固定 = is個数_1回固定 : .本体単価 = i本体金額
            .税区分 = i税区分
        End With
        Me.mItems.Add(w一行データ)

        Return w一行データ
    End Function
    ''' <summary>
    ''' Creates the list if it is still missing, empties it and then removes every row panel except
    ''' Panel2.
    ''' </summary>
    Public Function _f_Clear行データ() As Boolean
        If Me.mItems Is Nothing Then Me.mItems = New List(Of c一行データ)
        Me.Items.Clear()
        _f_Adjust行数()

        Return True
    End Function
    ''' <summary>
    ''' Removes trailing row panels so that only one panel per item remains, hides Panel2 when there
    ''' are no items, and redoes the scrollbar width.
    ''' </summary>
    Public Function _f_Adjust行数() As Boolean
        Dim cr As Integer = (Me.Panel1.Controls.Count - Me.Items.Count) - 1 '削除可能数
        ' Example: 5 panels and 2 items give cr = 2, so i runs 4, 3, 2 and two panels remain. With
        ' 0 items, i stops before index 0, so Panel2 is kept. When cr is negative the loop does
        ' not run.
        For i As Integer = Me.Panel1.Controls.Count - 1 To (Me.Panel1.Controls.Count - cr - 1) Step -1 '-1はPanel2の分
            If i <= 0 Then Exit For '１行目は削除しない Usercontrol作成の1行目なのでこの判定は多分不要
            Me.Panel1.Controls.RemoveAt(i)
        Next i
        Me.Panel2.Visible = (0 < Me.Items.Count)

        My部屋吹き出し_SizeChanged(Nothing, Nothing)
        Return True
    End Function

    ''' <summary>
    ''' Handles painting for Panel2 and every cloned row panel. It draws the gradient, syncs the
    ''' child controls from the item at the panel's Tag index, and draws the row text in the colours
    ''' for its selected or hovered state.
    ''' </summary>
    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint
        Dim g As Graphics = e.Graphics
        Dim w行Pnl As Panel = sender
        Dim w行Idx As Integer
        Dim Y位置 As Integer = 3
        Dim w前景色 As Color

        'グラデーション
        fc.gグラフィック関係.draw四角形_グラデーション(g, 0, 0, w行Pnl.Width, w行Pnl.Height, Color.FromArgb(234, 238, 242), Color.White)

        w行Idx = CType(sender, Control).Tag
        If Me.Items IsNot Nothing AndAlso 0 <= w行Idx AndAlso w行Idx < Me.Items.Count Then

            Dim wCtl As Control
            For Each wCtl In CType(sender, Panel).Controls
                ' Child Tags tell the controls apart: 0 is the check box, 1 is the quantity box
                ' and 2 is the price box.
                Select Case CInt(wCtl.Tag)
                    Case 0
                        ' Setting Checked would raise CheckedChanged, and that would toggle the
                        ' selection again through MouseDown; the flag stops this.
                        Me.mIsIgnoreEvent = True
                        CType(wCtl, CheckBox).Checked = Me.mItems(w行Idx).Is選択済み
                        Me.mIsIgnoreEvent = False
                        If Me.mItems(w行Idx).Is選択済み Then
                            fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, 0, w行Pnl.Width, w行Pnl.Height, Color.FromArgb(136, 136, 136), Color.FromArgb(136, 136, 136), 1)
                            fc.gグラフィック関係.draw直線(g, 0, (w行Pnl.Height - 1), (w行Pnl.Width), (w行Pnl.Height - 1), Color.FromArgb(0, 0, 0), 1)
                        End If
                    Case 1
                        wCtl.Visible = Not Me.Items(w行Idx).Is個数入力_非表示

                        Me.mIsIgnoreEvent = True
                        wCtl.Text = IIf(mAdo.isNullInt(Me.Items(w行Idx).個数), "", Me.Items(w行Idx).個数)
                        Me.mIsIgnoreEvent = False
                    Case 2
                        If Me.Items(w行Idx).Is単価入力_非表示 Then wCtl.Visible = False : Exit Select
                        wCtl.Visible = True

                        Me.mIsIgnoreEvent = True
                        ' While the stored price is 0 and the box shows just "-", the text is left
                        ' alone, so a minus sign being typed is not replaced by "0".
                        If 0 = Me.Items(w行Idx).本体単価 AndAlso "-" = CType(wCtl, TextBox).Text Then
                        Else
                            wCtl.Text = IIf(mAdo.isNullInt(Me.Items(w行Idx).本体単価), "", Me.Items(w行Idx).本体単価)
                        End If
                        Me.mIsIgnoreEvent = False
                End Select

                ' Selected rows use white text on the dark grey fill drawn in case 0. Hovered rows
                ' that are not selected get a light grey fill under black text.
                w前景色 = Color.Black
                If Me.mItems(w行Idx).Is選択済み Then
                    w前景色 = Color.White
                ElseIf Me.mItems(w行Idx).Isフォーカス中 Then
                    fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, 0, w行Pnl.Width, w行Pnl.Height, Color.FromArgb(220, 220, 220), Color.FromArgb(220, 220, 220), 1)
                End If
                fc.gグラフィック関係.draw文字列(g, Me.m名称Left, Y位置, Me.Items(w行Idx).名称, w前景色)
                If Not Me.Items(w行Idx).Is個数入力_非表示 Then fc.gグラフィック関係.draw文字列(g, Me.m式1Left, Y位置, "×", w前景色)
                If Not Me.Items(w行Idx).Is個数入力_非表示 Then
                    fc.gグラフィック関係.draw文字列(g, Me.m式2Left, Y位置, "円 ＝ ", w前景色)
                Else
                    fc.gグラフィック関係.draw文字列(g, Me.m式2Left, Y位置, "円", w前景色)
                End If
                Dim s単価, s個数, s小計 As String
                s単価 = ""
                s個数 = "" : s小計 = ""
                If mAdo.isNullInt(Me.Items(w行Idx).本体単価) Then
                    s単価 = "?"
                Else
                    s単価 = Format(Me.Items(w行Idx).本体単価, "##,##0")
                End If
                If Not Me.Items(w行Idx).Is個数入力_非表示 Then

                    If mAdo.isNullInt(Me.Items(w行Idx).個数) OrElse mAdo.isNullInt(Me.Items(w行Idx).本体単価) Then
                        s小計 = "?"
                    Else
                        ' Subtotal is quantity times price. For example, 2 × 1,500 draws "3,000円",
                        ' padded to 11 half-width characters. If either value is empty, "?" is
                        ' shown instead.
                        s小計 = Format(Me.Items(w行Idx).個数 * Me.Items(w行Idx).本体単価, "##,##0")
                    End If
                    fc.gグラフィック関係.draw文字列(g, Me.m小計Left, Y位置, fc.s文字関係.To文字列_半角文字数桁固定(s小計 & "円", 11, False), w前景色)
                Else
                    ' The 居住サービス list version shows the tax class in the subtotal column instead.
                    ' Below, the tax class or the unit goes in the unit column, also depending on
                    ' that type.
                    If TypeOf Me Is My部屋吹き出し_居住サービス一覧リスト_201910 Then fc.gグラフィック関係.draw文字列(g, Me.m小計Left, Y位置, Me.Items(w行Idx).税区分, w前景色)
                End If
                If Not TypeOf Me Is My部屋吹き出し_居住サービス一覧リスト_201910 Then
                    fc.gグラフィック関係.draw文字列(g, Me.m単位Left, Y位置, Me.Items(w行Idx).税区分, w前景色)
                Else
                    fc.gグラフィック関係.draw文字列(g, Me.m単位Left, Y位置, Me.Items(w行Idx).単位, w前景色)
                End If
                ' When the price cannot be edited, the formatted price is drawn in its place,
                ' padded to 9 characters.
                If Me.Items(w行Idx).Is単価入力_非表示 Then fc.gグラフィック関係.draw文字列(g, Me.m単価Left, Y位置, fc.s文字関係.To文字列_半角文字数桁固定(s単価, 9, False), w前景色)
            Next wCtl
        End If
    End Sub
    ''' <summary>
    ''' Marks the row under the mouse as hovered only on the first move into it, so it repaints once
    ''' rather than on every mouse move. It also moves focus to CheckBox1 when no row control has
    ''' focus.
    ''' </summary>
    Private Sub Panel2_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel2.MouseMove
        Dim w行Pnl As Panel = sender
        If "" <> CStr(w行Pnl.Tag) Then
            Dim w行Idx As Integer = CInt(w行Pnl.Tag)
            If 0 <= w行Idx AndAlso w行Idx < Me.mItems.Count Then
                If Not Me.mItems(w行Idx).Isフォーカス中 Then 'マウスレイヤーを実現するため・再表示を不要にする
                    Me.mItems(w行Idx).Isフォーカス中 = True
                    w行Pnl.Refresh()
                    Me.s_OnFocus(sender)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clears the hover flag and repaints only when it was set.
    ''' </summary>
    Private Sub Panel2_MouseLeave(sender As Object, e As EventArgs) Handles Panel2.MouseLeave
        Dim w行Pnl As Panel = sender
        If "" <> CStr(w行Pnl.Tag) Then
            Dim w行Idx As Integer = CInt(w行Pnl.Tag)
            If 0 <= w行Idx AndAlso w行Idx < Me.mItems.Count Then
                If Me.mItems(w行Idx).Isフォーカス中 Then 'マウスレイヤーを実現するため・再表示を不要にする
                    Me.mItems(w行Idx).Isフォーカス中 = False
                    w行Pnl.Refresh()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggles the row's selection and repaints it. CheckBox1_CheckedChanged also calls this with
    ''' the parent panel and Nothing for e.
    ''' </summary>
    Private Sub Panel2_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel2.MouseDown
        Dim w行Pnl As Panel = sender
        If "" <> CStr(w行Pnl.Tag) Then
            Dim w行Idx As Integer = CInt(w行Pnl.Tag)
            If 0 <= w行Idx AndAlso w行Idx < Me.mItems.Count Then
                Me.mItems(w行Idx).Is選択済み = Not Me.mItems(w行Idx).Is選択済み '支給月における、その商品Codeの選択情報を反転
                w行Pnl.Refresh()
            End If
            ' The first child of the panel is passed on so that s_raiseEventチェックボックスChecked can
            ' read the row index from its parent's Tag.
            s_raiseEventチェックボックスChecked(w行Pnl.Controls(0))
        End If
    End Sub
    ''' <summary>
    ''' Handles both the template check box and each cloned one, turning a user check change into
    ''' the same toggle as a click on the row.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If Me.mIsIgnoreEvent Then Exit Sub
        Panel2_MouseDown(CType(sender, Control).Parent, Nothing)
    End Sub
    ''' <summary>
    ''' Raises _ev行Changed with the row index taken from the Tag of the control's parent panel.
    ''' </summary>
    Private Sub s_raiseEventチェックボックスChecked(wGyoCtl As Control)
        'wCtl　//==>TextBox1
        Dim w行Idx As Integer = wGyoCtl.Parent.Tag
        Dim wE As New EventArgs部屋吹き出し()
        wE.int選択行Idx = w行Idx

        RaiseEvent _ev行Changed(Me, wE)
    End Sub
    ''' <summary>
    ''' Scans every row panel in the sender's parent for a focused control, and moves focus to
    ''' CheckBox1 only if none of them has it.
    ''' </summary>
    Private Sub s_OnFocus(sender As Object)
        Dim pnl As Panel
        Dim ctl As Control
        For Each pnl In CType(sender, Control).Parent.Controls
            For Each ctl In pnl.Controls
                If ctl.Focused Then Exit Sub 'TextBox1等にﾌｫｰｶｽがあればExit（控え室のみ有効な処理）
            Next
        Next
        CheckBox1.Focus() '単位情報行を表示させるため
    End Sub
    Public Class EventArgs部屋吹き出し : Inherits EventArgs
        Public int選択行Idx As Integer
    End Class

    ''' <summary>
    ''' Numeric input filter shared by every quantity and price box. Ctrl+A/X/C/V, Backspace,
    ''' Delete, Left/Right and digits are allowed. A minus sign is allowed only in an empty box or
    ''' with the caret at the start. Every other key press is suppressed.
    ''' </summary>
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs)
        Dim iKey As Integer = e.KeyCode
        Dim w売上数量TextBox As TextBox = sender


        If (My.Computer.Keyboard.CtrlKeyDown = True AndAlso My.Computer.Keyboard.AltKeyDown = False AndAlso My.Computer.Keyboard.ShiftKeyDown = False) AndAlso
            ((iKey = Keys.A) OrElse (iKey = Keys.X) OrElse (iKey = Keys.C) OrElse (iKey = Keys.V)) Then
        Else
            ' Maps keypad digit codes (96 to 105) onto the top-row digit codes (48 to 57), so the
            ' single digit test below covers both.
            If (96 <= iKey And iKey <= 105) Then iKey -= 48 'テンキーを0～9にする
            ' Backspace takes this empty branch, so its key press is not suppressed.
            If (iKey = Keys.Back) Then ' BackSpace
            ElseIf (iKey = Keys.Delete) Then
                Exit Sub
            ElseIf (iKey = Keys.Right OrElse (iKey = Keys.Left)) Then 'カーソルキー（左右）
                Exit Sub
            ElseIf (48 <= iKey And iKey <= 57) Then '数字（上段に表示されるキー）
                Exit Sub
            ElseIf (48 <= iKey And iKey <= 57) Then '数字（テンキーのキー）
                Exit Sub
            ElseIf (("" = w売上数量TextBox.Text OrElse 0 = w売上数量TextBox.SelectionStart) AndAlso ((iKey = 109) OrElse (iKey = 189))) Then 'テンキーの-or数値エリア-がカーソル先頭で押された。
                Exit Sub
            Else
                ' Ctrl+A with Shift or Alt also held reaches this point; it selects all the text
                ' instead of being suppressed.
                If (e.KeyCode = Keys.A And e.Control = True) Then
                    'ctrl+A
                    w売上数量TextBox.SelectionStart = 0
                    w売上数量TextBox.SelectionLength = w売上数量TextBox.Text.Length
                Else
                    e.SuppressKeyPress = True
                End If
            End If
        End If


    End Sub
    ''' <summary>
    ''' Writes the typed number back into the item for this row, repaints the row and raises
    ''' _ev行Changed.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs)
        If Me.mIsIgnoreEvent Then Exit Sub 'イベント処理無視

        Dim wTxb As TextBox = sender

        If wTxb.Parent.Tag Is Nothing Then Exit Sub
        Dim w行Idx As Integer = wTxb.Parent.Tag
        Dim w値 As Integer = fc.ToInt(wTxb.Text, True)
        ' An empty box is stored as Int32.MinValue.
        If "" = wTxb.Text Then w値 = Int32.MinValue
        If 0 <= w行Idx AndAlso w行Idx < Me.Items.Count Then

            ' The quantity box is recognised by having TextBox1's width; any other text box writes
            ' 本体単価.
            If Me.TextBox1.Width = wTxb.Width Then
                If Not TypeOf Me Is My部屋吹き出し_居住サービス一覧リスト_201910 Then
                    ' Outside the 居住サービス list, a quantity above 3 shows a message and is stored as
                    ' Int32.MinValue instead.
                    If 3 < w値 Then
                        MsgBox("付帯サービスの個数は、1～3個です")
                        w値 = Int32.MinValue
                    End If
                End If
                Me.Items(w行Idx).個数 = w値
            Else
                Me.Items(w行Idx).本体単価 = w値
            End If
            wTxb.Parent.Refresh()
        End If

        Dim wE As New EventArgs部屋吹き出し()
        wE.int選択行Idx = w行Idx
        RaiseEvent _ev行Changed(Me, wE)
    End Sub

    ''' <summary>
    ''' In design mode nothing is set up. At run time the list is created before the layout is
    ''' captured.
    ''' </summary>
    Private Sub Me_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If fc._Isデザインモード() Then Return

        Me.mItems = New List(Of c一行データ)
        s_InitControls()
    End Sub
    ''' <summary>
    ''' Hooks the template text boxes (cloned ones are hooked in createControls), sets the tab order
    ''' base, and turns the designer labels into x positions for Paint.
    ''' </summary>
    Public Overridable Sub s_InitControls()
        Me.Panel1.BackColor = Color.FromArgb(249, 253, 255)
        Me.CheckBox1.Text = ""

        '============ [TYPE=項目][TAG=st-buzai-upd] =================================================
        'BEGIN:st-buzai-upd
        AddHandler Me.TextBox1.KeyDown, New KeyEventHandler(AddressOf TextBox1_KeyDown)
        AddHandler Me.TextBox1.TextChanged, New EventHandler(AddressOf TextBox1_TextChanged)

        AddHandler Me.TextBox2.KeyDown, New KeyEventHandler(AddressOf TextBox1_KeyDown)
        AddHandler Me.TextBox2.TextChanged, New EventHandler(AddressOf TextBox1_TextChanged)

        ' A base of 1000 leaves room for the +3 per row that createControls adds.
        Me.CheckBox1.TabIndex = 1000
        Me.TextBox1.TabIndex = Me.CheckBox1.TabIndex + 1
        Me.TextBox2.TabIndex = Me.TextBox1.TabIndex + 1
        '--------------------------------------------------
        Me.m名称Left = Me.CheckBox1.Left + Me.CheckBox1.Width + 2
        Me.CheckBox1.Width = Me.CheckBox1.Height
        If Not TypeOf Me Is My部屋吹き出し_居住サービス一覧リスト_201910 Then
            ' Outside the 居住サービス list, the quantity box and the formula labels shift left by half
            ' of Label4's width, and the unit text is placed just after Label3.
            Me.TextBox1.Left -= CInt(Me.Label4.Width / 2)
            Me.Label1.Left -= CInt(Me.Label4.Width / 2)
            Me.Label2.Left -= CInt(Me.Label4.Width / 2)
            Me.Label3.Left -= CInt(Me.Label4.Width / 2)
            Me.Label5.Left -= CInt(Me.Label4.Width / 2)
            Me.m単位Left = Me.Label3.Left + Me.Label3.Width + 5
        Else
            Me.m単位Left = Me.Label4.Left
        End If
        ' Labels are removed from Panel2 once their positions are stored, so Paint draws their
        ' text and createControls has no labels left to clone.
        Me.Panel2.Controls.Remove(Me.Label4)

        Me.m式1Left = Me.Label1.Left
        Me.Panel2.Controls.Remove(Me.Label1)
        Me.m式2Left = Me.Label2.Left
        Me.Panel2.Controls.Remove(Me.Label2)
        Me.m小計Left = Me.Label3.Left
        Me.Panel2.Controls.Remove(Me.Label3)
        Me.m単価Left = Me.Label5.Left
        Me.Panel2.Controls.Remove(Me.Label5)

        ' These limits are copied into each cloned text box by createControls.
        Me.TextBox1.MaxLength = 2
        Me.TextBox2.MaxLength = 6
        'END:st-buzai-upd
        '===========================================================================================
    End Sub

End Class
