' Shows a list of service rows; each row is a Panel inside Panel1, and its Tag holds the row's
' index into Items. Panel2 is the first row and also the template: _f_Add一行 reuses it for the
' first item and, for each later item, clones the last row panel's checkbox, text boxes and
' labels. _f_Clear行データ and _f_Adjust行数 remove surplus panels. Paint draws each row's text from
' Items and pushes values into the row's controls while mIsIgnoreEvent is set. Mouse clicks toggle
' selection, typed quantities and unit prices are written back, and both are reported through
' _ev行Changed with the row index. Load must run first, because it creates the list and records the
' layout positions.
Imports System.Windows.Forms
Imports FCLib

Public Class My部屋吹き出し_付帯サービス一覧リスト
	''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	' Events
	' Event宣言
	Public Event _ev行Changed As EventHandler
	Public Class EventArgs部屋吹き出し
		Inherits EventArgs
		Public int選択行Idx As Integer
	End Class

	''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	' Property
	Protected m名称Left As Integer
	Protected m個数Left As Integer
	Protected m単価Left As Integer
	Protected m単位Left As Integer
	Protected m式1Left As Integer
	Protected m式2Left As Integer
	Protected m小計Left As Integer

	''' <summary>
	''' Set while Paint or other code writes values into row controls, so that CheckedChanged and
	''' TextChanged do not treat those writes as user input.
	''' </summary>
	Private mIsIgnoreEvent As Boolean

	''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	Class c一行データ
		Public Is選択済み As Boolean
		Public Isフォーカス中 As Boolean

		Public Code As String
		Public 名称 As String
		Public 個数 As Integer
		Public 単価 As Integer
		Public 単位 As String
		Public Is個数入力_非表示 As Boolean
		Public Is単価入力_非表示 As Boolean
		Public Is個数_1回固定 As Boolean

		''' <summary>
		''' Builds a one-line debug text. For example, selected, 個数 3 and 単価 1500 give " ★ code：name
		''' 03×0,001,500 unit".
		''' </summary>
		Public Overloads Function ToString() As String
			Dim s As String = ""
			s += " " & IIf(Me.Is選択済み, "★", "☆")
			s += " " & Me.Code & "：" & Me.名称 & " " & Strings.Format(mAdo.Null2Int(Me.個数), "00") & "×" & Strings.Format(mAdo.Null2Int(Me.単価), "0,000,000") & " " & Me.単位
			Return s
		End Function

	End Class

	Private mItems As List(Of c一行データ)
	Private mIsたて_スクロールバー表示 As Boolean
	Public Property Items As List(Of c一行データ)
		Get
			Return mItems
		End Get
		Set(value As List(Of c一行データ))
			' Assignments are ignored in design mode. At run time Me_Load creates the list.
			If FCLib.fc._Isデザインモード Then Return

			mItems = value
		End Set
	End Property

	''' <summary>
	''' Returns Nothing, and adds no panel, when Items has not been created yet.
	''' </summary>
	Private Function createControls(ByVal i参照パネル As Panel) As Panel
		If mItems Is Nothing Then Return Nothing

		Dim pC As New Panel
		With pC
			.Left = i参照パネル.Left
			.Top = i参照パネル.Top + i参照パネル.Height
			.Height = i参照パネル.Height
			.Width = i参照パネル.Width
			' The clone's index is the reference row's index + 1, which keeps Tag equal to the
			' row's position in Items.
			.Tag = CStr(CInt(i参照パネル.Tag) + 1)
			AddHandler pC.Paint, AddressOf Panel2_Paint
			AddHandler pC.MouseMove, AddressOf Panel2_MouseMove
			AddHandler pC.MouseDown, AddressOf Panel2_MouseDown
			AddHandler pC.MouseLeave, AddressOf Panel2_MouseLeave
		End With


		Panel1.Controls.Add(pC)
		Me.TextBox1.Height -= 1

		For Each c As Control In i参照パネル.Controls
			Dim wC As Control = Nothing
			If TypeOf c Is CheckBox Then
				wC = New CheckBox
				With CType(wC, CheckBox)
					' Each cloned row's controls take the reference row's TabIndex + 3, so tabbing
					' runs row by row after 1000/1001/1002.
					.TabIndex = c.TabIndex + 3
				End With
				AddHandler CType(wC, CheckBox).CheckedChanged, AddressOf CheckBox1_CheckedChanged
			ElseIf TypeOf c Is TextBox Then
				wC = New TextBox
				With CType(wC, TextBox)
					.TabIndex = c.TabIndex + 3
					' The quantity box is told apart by its Left matching TextBox1, so it gets
					' TextBox1's MaxLength (2); the price box gets TextBox2's MaxLength (6).
					.MaxLength = IIf(Me.TextBox1.Left = c.Left, Me.TextBox1.MaxLength, Me.TextBox2.MaxLength)
					.ImeMode = Me.TextBox1.ImeMode
					AddHandler .KeyDown, AddressOf TextBox1_KeyDown
					AddHandler .TextChanged, AddressOf TextBox1_TextChanged
				End With
			ElseIf TypeOf c Is Label Then
				wC = New Label
			End If
			If wC Is Nothing = False Then
				With wC
					.Left = c.Left
					.Top = c.Top
					.Height = c.Height
					If TypeOf wC Is TextBox Then .Height -= 1
					.Width = c.Width
					' Copying the Tag (0 checkbox, 1 quantity, 2 price) is what lets Paint tell
					' the cloned controls apart.
					.Tag = c.Tag
					.Visible = c.Visible
				End With
				pC.Controls.Add(wC)
			End If
		Next

		Return pC
	End Function
	''' <summary>
	''' When the rows' total height exceeds Panel1's height, every row is made 17 pixels narrower
	''' than Panel1. For example, 5 rows of 24 px (120) in a 100 px panel give width Panel1.Width -
	''' 17.
	''' </summary>
	Private Sub My部屋吹き出し_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
		Dim ii As Integer = 0
		For Each c As Control In Panel1.Controls
			ii += c.Height
		Next
		For Each c As Control In Panel1.Controls
			c.Width = IIf(ii < Panel1.Height, Panel1.Width, Panel1.Width - 17)
		Next
	End Sub


	''' <summary>
	''' Items must already exist (after Load or _f_Clear行データ). The first item reuses the template
	''' row; each later item clones the last panel in Panel1, so the panel count follows
	''' Items.Count.
	''' </summary>
	Public Function _f_Add一行(ByVal is選択済み As Boolean, ByVal iCode As String, ByVal i名称 As String, ByVal i単位 As String, ByVal i個数 As Integer, ByVal is個数入力_非表示 As Boolean, ByVal i単価 As Integer, ByVal is単価入力_非表示 As Boolean, Optional ByVal is個数_1回固定 As Boolean = False) As c一行データ
		Me.Panel2.Visible = True
		If 0 < mItems.Count Then
			Dim pLastCtl As Panel = Panel1.Controls(Panel1.Controls.Count - 1)
			Me.createControls(pLastCtl)
		End If

		Dim a行 As New c一行データ
		With a行
			.Is選択済み = is選択済み
			.Code = iCode
			.名称 = i名称
			.個数 = i個数
			.単価 = i単価
			.単位 = i単位
			.Is個数入力_非表示 = is個数入力_非表示
			.Is単価入力_非表示 = is単価入力_非表示
			.Is個数_1回固定 = is個数_1回固定
		End With

		mItems.Add(a行)
		Return a行
	End Function
	Public Function _f_Clear行データ() As Boolean
		If mItems Is Nothing Then
			mItems = New List(Of c一行データ)
		End If
		Me.Items.Clear()

		Me._f_Adjust行数()
		Return True
	End Function
	''' <summary>
	''' Removes row panels from index Items.Count upward. The loop bounds are fixed when the loop
	''' starts, and index 0 is never removed. For example, 5 panels with 2 items remove indexes 4, 3
	''' and 2; with 0 items Panel2 stays but is hidden.
	''' </summary>
	Public Function _f_Adjust行数() As Boolean
		' この関数は、Items.Count と比較して、行数がオーバーしているものを削除する
		Dim iFirstDelIdx As Integer = Me.Panel1.Controls.Count - Me.Items.Count - 1
		For ii As Integer = Me.Panel1.Controls.Count - 1 To Me.Panel1.Controls.Count - iFirstDelIdx - 1 Step -1
			If 0 >= ii Then Exit For
			Panel1.Controls.RemoveAt(ii)
		Next

		Me.Panel2.Visible = 0 < Me.Items.Count
		Call My部屋吹き出し_SizeChanged(Nothing, Nothing)
		Return True
	End Function

	''' <summary>
	''' Called for every row panel, since createControls attaches it to each clone. The row is
	''' looked up through the panel's Tag.
	''' </summary>
	Private Sub Panel2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint
		Dim g_sender As Graphics = e.Graphics
		Dim p_sender As Panel = sender
		Dim iTop文字間隔 As Integer = 3

		' 背景色
		fc.gグラフィック関係.draw四角形_グラデーション(g_sender, 0, 0, p_sender.Width, p_sender.Height, Color.FromArgb(234, 238, 242), Color.White)


		' テキスト表示
		Dim iMyIdx As Integer = CType(sender, Control).Tag
		If (Me.Items Is Nothing = False _
			AndAlso 0 <= iMyIdx _
			AndAlso iMyIdx < Me.Items.Count) Then
			' テキストの表示に、描画中パネルの子コントロールを表示情報として使用
			For Each c As Control In CType(sender, Panel).Controls
				Dim iCtlTag As Integer = c.Tag
				Select Case iCtlTag
					Case 0 ' CheckBox1
						' Guarded so that syncing the checkbox to Is選択済み does not fire
						' CheckedChanged, which would toggle the selection again.
						mIsIgnoreEvent = True
						CType(c, CheckBox).Checked = mItems(iMyIdx).Is選択済み
						mIsIgnoreEvent = False

						If mItems(iMyIdx).Is選択済み Then
							fc.gグラフィック関係.draw四角形_塗りつぶし(g_sender, 0, 0, p_sender.Width, p_sender.Height, Color.FromArgb(136, 136, 136), Color.FromArgb(136, 136, 136), 1)
							fc.gグラフィック関係.draw直線(g_sender, 0, p_sender.Height - 1, p_sender.Width, p_sender.Height - 1, Color.FromArgb(0, 0, 0), 1)
						End If

					Case 1 ' TextBox1
						c.Visible = Not mItems(iMyIdx).Is個数入力_非表示

						mIsIgnoreEvent = True
						' Writing the stored value back also resets a rejected entry, because
						' TextChanged stores Integer.MinValue for empty or over-limit input.
						c.Text = IIf(mAdo.isNullInt(mItems(iMyIdx).個数), "", mItems(iMyIdx).個数)
						mIsIgnoreEvent = False

					Case 2 ' TextBox2
						If mItems(iMyIdx).Is単価入力_非表示 Then
							c.Visible = False
						Else
							c.Visible = True
							mIsIgnoreEvent = True
							c.Text = IIf(mAdo.isNullInt(mItems(iMyIdx).単価), "", mItems(iMyIdx).単価)
							mIsIgnoreEvent = False
						End If

				End Select

				Dim cForeColor As Color = Color.Black
				' Selected rows use white text on the grey fill drawn for the checkbox case.
				' Hovered, unselected rows get a light grey fill instead.
				If (mItems(iMyIdx).Is選択済み) Then
					cForeColor = Color.White
				ElseIf (mItems(iMyIdx).Isフォーカス中) Then
					fc.gグラフィック関係.draw四角形_塗りつぶし(g_sender, 0, 0, p_sender.Width, p_sender.Height, Color.FromArgb(220, 220, 220), Color.FromArgb(220, 220, 220), 1)
				End If

				fc.gグラフィック関係.draw文字列(g_sender, Me.m名称Left, iTop文字間隔, Items(iMyIdx).名称, cForeColor)
				If Items(iMyIdx).Is個数入力_非表示 = False Then
					fc.gグラフィック関係.draw文字列(g_sender, Me.m式1Left, iTop文字間隔, "×", cForeColor)
				End If
				If Items(iMyIdx).Is個数入力_非表示 = False Then
					fc.gグラフィック関係.draw文字列(g_sender, Me.m式2Left, iTop文字間隔, "円 ＝ ", cForeColor)
				Else
					fc.gグラフィック関係.draw文字列(g_sender, Me.m式2Left, iTop文字間隔, "円", cForeColor)
				End If


				Dim s価格(1) As String
				s価格(0) = ""
				s価格(1) = ""
				If mAdo.isNullInt(Me.Items(iMyIdx).単価) Then
					s価格(0) = "?"
				Else
					s価格(0) = Strings.Format(Me.Items(iMyIdx).単価, "##,##0")
				End If
				If Items(iMyIdx).Is個数入力_非表示 = False Then
					If mAdo.isNullInt(Me.Items(iMyIdx).個数) OrElse mAdo.isNullInt(Me.Items(iMyIdx).単価) Then
						s価格(1) = "?"
					Else
						' For example, 個数 2 and 単価 1500 give "3,000", which is drawn as "3,000円"
						' padded to 11 half-width characters.
						s価格(1) = Strings.Format(Me.Items(iMyIdx).個数 * Me.Items(iMyIdx).単価, "##,##0")
					End If
					fc.gグラフィック関係.draw文字列(g_sender, Me.m小計Left, iTop文字間隔, fc.s文字関係.To文字列_半角文字数桁固定(s価格(1) & "円", 11, False), cForeColor)
				End If
				fc.gグラフィック関係.draw文字列(g_sender, Me.m単位Left, iTop文字間隔, Items(iMyIdx).単位, cForeColor)
				' The unit price is drawn as text only when its input box is hidden; otherwise
				' TextBox2 shows it.
				If Items(iMyIdx).Is単価入力_非表示 Then
					fc.gグラフィック関係.draw文字列(g_sender, Me.m単価Left, iTop文字間隔, fc.s文字関係.To文字列_半角文字数桁固定(s価格(0), 9, False), cForeColor)
				End If
			Next
		End If

	End Sub


	Private Sub Panel2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel2.MouseMove
		Dim p_sender As Panel = sender

		If "" <> CStr(p_sender.Tag) Then
			Dim iMyIdx As Integer = p_sender.Tag
			If (0 <= (iMyIdx) AndAlso (iMyIdx < Me.mItems.Count)) Then
				' Repaints and pulls focus only on the first move into a row, not on every mouse
				' move.
				If mItems(iMyIdx).Isフォーカス中 = False Then
					mItems(iMyIdx).Isフォーカス中 = True
					p_sender.Refresh()
					Call s_OnFocus(sender)
				End If
			End If
		End If
	End Sub
	Private Sub Panel2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel2.MouseLeave
		Dim p_sender As Panel = sender

		If "" <> CStr(p_sender.Tag) Then
			Dim iMyIdx As Integer = p_sender.Tag
			If (0 <= (iMyIdx) AndAlso (iMyIdx < Me.mItems.Count)) Then
				If mItems(iMyIdx).Isフォーカス中 = True Then
					mItems(iMyIdx).Isフォーカス中 = False
					p_sender.Refresh()
				End If
			End If
		End If
	End Sub
	Private Sub Panel2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel2.MouseDown
		Dim p_sender As Panel = sender

		If "" <> CStr(p_sender.Tag) Then
			Dim iMyIdx As Integer = p_sender.Tag
			If (0 <= (iMyIdx) AndAlso (iMyIdx < Me.mItems.Count)) Then
				mItems(iMyIdx).Is選択済み = Not mItems(iMyIdx).Is選択済み
				p_sender.Refresh()
			End If
			' Assumes the first child of a row panel is its checkbox, whose Parent Tag gives the
			' index sent with the event.
			Call s_raiseEventチェックボックスChecked(p_sender.Controls(0))
		End If
	End Sub
	Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
		If mIsIgnoreEvent Then Return

		' A checkbox click is routed through the row's MouseDown handler, so it toggles Is選択済み the
		' same way a click on the row does. The e argument is not used there.
		Call Panel2_MouseDown(CType(sender, Control).Parent, Nothing)
	End Sub
	Private Sub s_raiseEventチェックボックスChecked(ByVal wGyoCtl As Control)
		Dim int選択行Idx As Integer = wGyoCtl.Parent.Tag

		Dim e As New EventArgs部屋吹き出し()
		With e
			.int選択行Idx = int選択行Idx
		End With

		RaiseEvent _ev行Changed(Me, e)

	End Sub
	''' <summary>
	''' Focuses CheckBox1 only when no control in any row panel already has focus, so hovering does
	''' not take focus from a box being edited.
	''' </summary>
	Private Sub s_OnFocus(ByVal sender As Object)
		For Each p As Panel In CType(sender, Control).Parent.Controls
			For Each c As Control In p.Controls
				If c.Focused Then Return
			Next
		Next
		CheckBox1.Focus()
	End Sub

	Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
		Dim 押されたキー As Integer = e.KeyCode

		Dim txt As TextBox = CType(sender, TextBox)

		' Ctrl+A, X, C and V, with no Alt or Shift, pass through unchanged. Any other Ctrl key
		' goes on to the digit filter below.
		If My.Computer.Keyboard.CtrlKeyDown AndAlso My.Computer.Keyboard.AltKeyDown = False AndAlso My.Computer.Keyboard.ShiftKeyDown = False Then
			If 65 = 押されたキー OrElse 88 = 押されたキー Then ' CTRL + A,X	(全選択、切取り)

			ElseIf 67 = 押されたキー Then ' CTRL + C	(選択文字列のコピー)

			ElseIf 86 = 押されたキー Then ' CTRL + V	(クリップボードからのペースト)

			Else
				GoTo LabelElse
			End If
			Return
		End If
LabelElse:
		' テンキーの番号を、通常キーの番号へ変換
		If (96 <= 押されたキー And 押されたキー <= 105) Then
			押されたキー -= &H30
		End If

		If (8 = 押されたキー) Then 'BackSape
		ElseIf 46 = 押されたキー Then ' Delete
			Exit Sub
		ElseIf (39 = 押されたキー Or 37 = 押されたキー) Then ' →：　←：　
			Return
		ElseIf (48 <= 押されたキー And 押されたキー <= 57) Then
			Return
		ElseIf (48 <= 押されたキー And 押されたキー <= 57) Then
			Return
		ElseIf ("" = txt.Text OrElse 0 = txt.SelectionStart) AndAlso (109 = 押されたキー OrElse 押されたキー = 189) Then ' - (マイナス)
			Return
		ElseIf Keys.A = e.KeyCode And e.Control Then
			' 全選択する。
			txt.SelectionStart = 0
			txt.SelectionLength = txt.Text.Length
		Else
			' Any other key is swallowed, so only digits, a leading minus and editing keys reach
			' the box. Backspace falls through without being suppressed.
			e.SuppressKeyPress = True
		End If
	End Sub
	Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
		If mIsIgnoreEvent Then Return

		Dim txt As TextBox = CType(sender, TextBox)

		If txt.Parent.Tag Is Nothing Then Exit Sub
		Dim i選択行Idx As Integer = txt.Parent.Tag
		' Empty text is stored as Integer.MinValue, which Paint displays as blank or "?".
		Dim ii As Integer = fc.ToInt(txt.Text, True)
		If "" = txt.Text Then ii = Integer.MinValue

		If (0 <= i選択行Idx AndAlso i選択行Idx < Me.Items.Count) Then
			' Cloned boxes copy their template's width, so a box as wide as TextBox1 is treated as
			' a quantity box; any other box is treated as a price box.
			If TextBox1.Width = txt.Width Then
				If TypeOf Me Is My部屋吹き出し_居住サービス一覧リスト Then
				Else
					' Outside My部屋吹き出し_居住サービス一覧リスト, a quantity above 3 shows a message and is
					' stored as Integer.MinValue. For example, typing 5 clears the entry.
					If 3 < ii Then
						MsgBox("付帯サービスの個数は、1～3個です")
						ii = Integer.MinValue
					End If
				End If

				Items(i選択行Idx).個数 = ii
			Else
				Items(i選択行Idx).単価 = ii
			End If
			txt.Parent.Refresh()
		End If

		' イベント発生
		Dim eArgs As New EventArgs部屋吹き出し()
		With eArgs
			.int選択行Idx = i選択行Idx
		End With
		' Raised even when the index lies outside Items, so handlers should check it.
		RaiseEvent _ev行Changed(Me, eArgs)

	End Sub

	Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
		' ローダー用処理
		If fc._Isデザインモード Then
			Return
		End If


		mItems = New List(Of c一行データ)

		s_InitControls()
	End Sub

	''' <summary>
	''' Overridable, so derived lists can change the setup. It runs once, from Load, after mItems is
	''' created.
	''' </summary>
	Public Overridable Sub s_InitControls()
		Panel1.BackColor = Color.FromArgb(249, 253, 255)
		CheckBox1.Text = ""
		AddHandler TextBox1.KeyDown, AddressOf TextBox1_KeyDown
		AddHandler TextBox1.TextChanged, AddressOf TextBox1_TextChanged
		AddHandler TextBox2.KeyDown, AddressOf TextBox1_KeyDown
		AddHandler TextBox2.TextChanged, AddressOf TextBox1_TextChanged

		CheckBox1.TabIndex = 1000
		TextBox1.TabIndex = CheckBox1.TabIndex + 1
		TextBox2.TabIndex = TextBox1.TabIndex + 1

		' Computed before the checkbox is shrunk to a square, so names start past the checkbox's
		' designed width.
		m名称Left = CheckBox1.Left + CheckBox1.Width + 2
		CheckBox1.Width = CheckBox1.Height
		m単位Left = Label4.Left
		' The labels are removed after their Left positions are recorded, so clones do not copy
		' them and Paint draws their text instead.
		Panel2.Controls.Remove(Label4)
		m式1Left = Label1.Left
		Panel2.Controls.Remove(Label1)
		m式2Left = Label2.Left
		Panel2.Controls.Remove(Label2)
		m小計Left = Label3.Left
		Panel2.Controls.Remove(Label3)

		m単価Left = Label5.Left
		Panel2.Controls.Remove(Label5)

		TextBox1.MaxLength = 2
		TextBox2.MaxLength = 6
	End Sub

End Class
