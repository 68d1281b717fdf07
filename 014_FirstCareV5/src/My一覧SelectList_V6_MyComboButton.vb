' Puts a grid of combo buttons over the visible rows of the embedded list, with one row of buttons
' per list row, and turns each button's events into events that carry the absolute data row. A
' button's array position (row, column) is added to the list's top-row index to find the data row,
' so the row count set in the grid must match the list's visible rows. _CreateButton must run
' first, and the parent must already be set; _InitComboButton then fills one column's choices.
' mIgnoreEvent is shared by all handlers and stays True while the code changes selections itself,
' so those changes raise no events.
Imports FCLib.fc
Imports FCLib.fc.s文字関係
Imports FCLib

Public Class My一覧SelectList_V6_MyComboButton
	Public Event _MyButtonClick(ByVal sender As MyComboButton, ByVal データ絶対位置_Index As Integer, ByVal cd As cComboData, ByVal カラムIndex As Integer, ByVal 選択ComoboButton As MyComboButton)

	Public Event _MyButtonClicking(comboButton As MyComboButton, ByRef isCancel As Boolean, 行絶対位置Index As Integer, カラムIndex As Integer)
	Public Event _MyButtonClicking値付き(comboButton As MyComboButton, ByRef isCancel As Boolean, 行絶対位置Index As Integer, カラムIndex As Integer, cd As cComboData)

	Public Event _MyDisp行_表示直前(sender As MyButton, 表示_絶対Index As Integer)

	Dim mIgnoreEvent As Boolean
	''' <summary>
	''' Indexed (visible row, column); its first dimension equals the list's visible row count, not
	''' the data row count.
	''' </summary>
	Dim mButton_List(,) As MyComboButton
	Public Event _MyListDoubleClick(Index As Integer, ByRef obj As c一覧ComboData)


	Dim mButton_X As Integer = 0
	Public Property _Button_X() As Integer
		Get
			Return mButton_X
		End Get
		Set(ByVal value As Integer)
			mButton_X = value
		End Set
	End Property

	'************************************************************************************************
	'	機能			:	１行当たりのボタン数[i行]とボタン単位幅
	'	戻り値			:	
	'	機能説明		:	
	'	備考			:		
	'************************************************************************************************
	Public Sub _CreateButton(一行当りのボタン数 As Integer, X座標 As Integer, Y座標 As Integer, ボタン幅 As Integer)
		' Any buttons from an earlier call stay in the parent's controls; only the array is
		' replaced.
		ReDim mButton_List(Me.My一覧SelectList1.MyGradSelectList1._My行数 - 1, 一行当りのボタン数 - 1)

		Dim X, Y, i, j As Integer
		For Y = 0 To Me.My一覧SelectList1.MyGradSelectList1._My行数 - 1
			X = X座標
			i = Y座標

			For j = 0 To 一行当りのボタン数 - 1
				mButton_List(Y, j) = New MyComboButton

				With mButton_List(Y, j)
					.Font = New Font("ＭＳ ゴシック", 8, FontStyle.Regular)
					.Left = X
					.Width = ボタン幅
					.Height = 17
					' Rows are spaced by row height plus row gap, for example Y座標 10, height 20,
					' gap 2 gives row 2 a top of 10 + 22*2 + 1 = 55.
					.Top = i + (Me.My一覧SelectList1.MyGradSelectList1._My行の高さ + Me.My一覧SelectList1.MyGradSelectList1._My行間) * Y + 1
					.Visible = False
					AddHandler .SelectedIndexChanged, AddressOf SelectList_ButtonClick
					AddHandler ._My項目選択_Clicking, AddressOf SelectedIndexChanging

					' The buttons go into the parent rather than into this control so they can sit
					' over the list, which means Parent must be set before this call.
					Me.Parent.Controls.Add(mButton_List(Y, j))
					.BringToFront()

					' Columns are one pixel apart, for example X座標 100 and width 40 give lefts
					' 100, 141, 182.
					X += .Width + 1
				End With
			Next
		Next

	End Sub
	'************************************************************************************************
	'	機能	:	ボタン初期化処理
	'	戻りち	:
	'	機能説明:
	'	備考	:	すべてのボタンに 選択リスト を設定する
	'				デフォルトが存在する場合は セットする
	'************************************************************************************************
	Public Sub _InitComboButton(i列番号 As Integer, i選択値List() As String, iデフォルト値 As String, iツールチップText As String)
		If (mButton_List Is Nothing) Then Call fCLib.fc._Assert(False, "ButtonListが初期化されてない")

		If UBound(mButton_List, 2) < i列番号 Then Call fCLib.fc._Assert(False, "列指定が範囲外 指定=" & i列番号 & " Max=" & UBound(mButton_List, 2))

		'イベントを発生させないようにする
		mIgnoreEvent = True

		' Every visible row gets the same choices for the given column.
		For i As Integer = 0 To UBound(mButton_List, 1)
			Dim myButton As MyComboButton = mButton_List(i, i列番号)

			With myButton
				._My非選択時_文字列 = "---"
				._MyIsクリックのトグル条件に非選択状態あり = True
				'選択繰り返し時
				._My選択時_表面色 = Color.DarkGray
				._My選択時_文字色 = Color.White
				._My選択時_明影色 = Color.FromArgb(160, 160, 160)
				._My選択時_暗影色 = Color.FromArgb(230, 230, 230)

				._Myツールチップ = iツールチップText
			End With

			Dim デフォルト As cComboData = Nothing

			With myButton.Items
				.Clear()
				For Each 選択値 As String In i選択値List
					Dim isValue As String = 選択値
					Dim 表示値 As String = 選択値
					Select Case 選択値
						' "1.なし" is never added, so an unselected button, shown as "---", stands
						' for it.
						Case "1.なし"
							Continue For

						Case "2.あり"
							表示値 = "2.該当"

						Case Else
							' Values that mention 減算, 送りのみ, 迎えのみ or 送迎 change the button's
							' selected colour; any other value leaves the Select here.
							If(0 < InStr(表示値, "減算") OrElse 0 < InStr(表示値, "送りのみ") OrElse 0 < InStr(表示値, "迎えのみ")) Then
							ElseIf 0 < InStr(表示値, "送迎") Then
							Else
								Exit Select
							End If
							myButton._My選択時_表面色 = Color.FromArgb(188, 143, 143)
							' With exactly two values, a 送迎 entry is shown as 減算.
							If i選択値List.Length = 2 Then
								If 表示値.Contains("送迎") Then
									表示値 = "4.減算"
								End If
							End If
					End Select

					Dim s As String = Mid_指定文字直前まで(選択値, ".")
					' When the value has a "." prefix, only the text after it is shown; for
					' example "3.送迎あり" shows "送迎あり".
					If(s <> 選択値) Then		'1.あり
						表示値 = Mid(表示値, Len(s) + 2)	'.以降が表示内容
					End If

					Dim cd As New fCLib.cComboData(表示値, 選択値)

					.Add(cd)

					Dim デフォルト値 As String = Mid_指定文字直前まで(iデフォルト値, ".")
					' The default is matched by prefix only, so "2" and "2.あり" pick the same item;
					' if several items match, the last one wins.
					If (s = デフォルト値) Then
						デフォルト = cd
					End If

				Next

			End With
			If デフォルト IsNot Nothing Then
				myButton.SelectedItem = デフォルト
			End If
		Next

		'イベント発生予告をOFFにする
		mIgnoreEvent = False
	End Sub

	''' <summary>
	''' i相対行 is a visible row, not a data row; the vbTab default means the tooltip is left as it is.
	''' </summary>
	Public Sub _SelectComboButton(i相対行 As Integer, i列 As Integer, i値 As String, Optional iツールチップ As String = vbTab, Optional isEvent発行あり As Boolean = False)
		If (mButton_List Is Nothing) Then Call fCLib.fc._Assert(False, "ButtonListが初期化されてない") : Exit Sub
		If(UBound(mButton_List, 1) < i相対行) Then Exit Sub
		If(UBound(mButton_List, 2) < i列) Then Exit Sub

		Dim tButton As MyComboButton = mButton_List(i相対行, i列)
		If vbTab = iツールチップ Then
		Else
			tButton._Myツールチップ = iツールチップ
		End If

		Dim No As String = Mid_指定文字直前まで(i値, ".")
		' A prefix of 1 or less clears the selection, which matches "1.なし" never being an item.
		If 1 >= ToInt(No, False) Then
			If Not isEvent発行あり Then mIgnoreEvent = True
			tButton.SelectedIndex = -1
			mIgnoreEvent = False
			Exit Sub
		End If

		' If no item has the same prefix, the current selection stays as it is.
		For Each cd As cComboData In tButton.Items
			Dim key As String = Mid_指定文字直前まで(cd.内部キー, ".")
			If No = key Then
				' mIgnoreEvent is reset to False afterwards in any case, so a suppression set by a
				' caller does not last.
				If Not isEvent発行あり Then mIgnoreEvent = True
				tButton.SelectedItem = cd
				mIgnoreEvent = False
				Exit For
			End If
		Next
	End Sub

	''' <summary>
	''' Rows.Count = 0や、 Rows.Clear のタイミングで ClearAllButton をコールして関連付けボタンを全てクリアする
	''' ※初期化時にはコールしないこと
	''' </summary>
	Public Sub _ClearAll()
		mIgnoreEvent = True
		' Needs _CreateButton to have run, because a Nothing array fails in the For Each.
		For Each b As MyComboButton In mButton_List
			b.Items.Clear()
			b.SelectedIndex = -1
		Next
		Me.My一覧SelectList1.Items.Clear()
		mIgnoreEvent = False
	End Sub
	''' <summary>
	''' 全てのボタンを 非表示/表示 にする
	''' </summary>
	''' <param name="isVisible">表示する？ True:表示する  False:非表示</param>
	''' <remarks></remarks>
	Public Sub _ShowAllButton(isVisible As Boolean)
		For Each b As MyComboButton In mButton_List
			b.Visible = isVisible
		Next

		For i行 As Integer = 0 To UBound(mButton_List, 1)
			For i列 As Integer = 0 To UBound(mButton_List, 2)
				' Row-major order leaves the last row's last column on top of the parent's
				' z-order.
				mButton_List(i行, i列).BringToFront()	'ソートして表示順を実際に変更している
			Next
		Next

	End Sub
	''' <summary>
	''' True:	指定行番号のボタン(選択肢あり)を表示にする
	''' False:	指定行番号のボタン(選択肢あり)を非表示にする
	''' </summary>
	''' <param name="isVisible">表示するかどうか</param>
	''' <param name="i行番号">行番号</param>
	''' <remarks></remarks>
	Public Sub _ShowLineButton(isVisible As Boolean, i行番号 As Integer)
		If (i行番号 > UBound(mButton_List, 1)) Then Exit Sub

		For i列 As Integer = 0 To (UBound(mButton_List, 2) - 0)
			Dim b As MyComboButton = mButton_List(i行番号, i列)
			' Buttons with no choices keep their current visibility.
			If(b.Items Is Nothing OrElse b.Items.Count = 0) Then
				Continue For
			End If
			b.Visible = isVisible

		Next
	End Sub

	'************************************************************************************************
	'	機能	:	ボタンがクリックされた処理
	'	戻りち	:
	'	機能説明:	ボタンの位置から、行数とボタンのカラム番号を求めてイベントを発生
	'				呼ぶ先で 行数を保持-->f一覧選択の 絶対行数と照らし合わせて移動先が一覧内w
	'				画面なら、ループで移動を繰り返す処理をしている
	'	備考	:
	'************************************************************************************************
	Private Sub SelectList_ButtonClick(sender As Object, e As System.EventArgs)

		If mIgnoreEvent Then Exit Sub

		' Index of the data row shown in the top visible row; adding the button's row gives the
		' data row.
		Dim 行先頭Index As Integer = Me.My一覧SelectList1.MyGradSelectList1._My行頭Index

		If 0 > 行先頭Index OrElse 0 = Me.My一覧SelectList1.List.Count Then Exit Sub

		For y As Integer = 0 To UBound(mButton_List, 1) - 0
			For x As Integer = 0 To UBound(mButton_List, 2) - 0
				If sender.Equals(mButton_List(y, x)) Then

					' A button below the end of the data raises nothing; for example with a top
					' index of 10, row 3 maps to data row 13 only when List.Count is greater than
					' 13.
					If (行先頭Index + y) < Me.My一覧SelectList1.List.Count Then	'自己破壊的ソート 入れ替えがありうるので
						RaiseEvent _MyButtonClick(sender, 行先頭Index + y, Me.My一覧SelectList1.List(行先頭Index + y), x, mButton_List(y, x))
					End If

					Exit Sub
				End If
			Next
		Next
	End Sub

	Private Sub My一覧SelectList_日常業務_付帯__MyListDoubleClick(Index As Integer, ByRef obj As c一覧ComboData) Handles My一覧SelectList1._MyListDoubleClick
		RaiseEvent _MyListDoubleClick(Index, obj)
	End Sub
	'************************************************************************************************
	'	機能	:	ボタンの選択が変更される直前の処理
	'	戻りち	:
	'	機能説明:	ボタンの位置から、行数とボタンのカラム番号を求めてイベントを発生
	'				イベント先で 変更をキャンセルできる
	'	備考	:
	'************************************************************************************************
	Private Sub SelectedIndexChanging(sender As MyComboButton, cd As cComboData, SelectedIndex As Integer, ByRef isCancel As Boolean)
		If mIgnoreEvent Then Exit Sub

		Dim 行先頭Index As Integer = Me.My一覧SelectList1.MyGradSelectList1._My行頭Index

		If 0 > 行先頭Index OrElse 0 = Me.My一覧SelectList1.List.Count Then Exit Sub

		For 行Index As Integer = 0 To UBound(mButton_List, 1) - 0
			For 列Index As Integer = 0 To UBound(mButton_List, 2) - 0
				If sender.Equals(mButton_List(行Index, 列Index)) Then
					' Both events share the same isCancel, so a handler of the first event can
					' cancel and the second event sees that value.
					RaiseEvent _MyButtonClicking(sender, isCancel, (行先頭Index + 行Index), 列Index)		'イベントによる 内容変更を禁止できるための措置
					RaiseEvent _MyButtonClicking値付き(sender, isCancel, (行先頭Index + 行Index), 列Index, cd)		'イベントによる 内容変更を禁止できるための措置
					Exit Sub
				End If
			Next
		Next
	End Sub

	Private Sub _MyPainting(sender As MyButton, g As Graphics, Status As en.ボタン_表示状態, ByRef cd As cComboData, ByRef IsNoDisp As Boolean, ByRef g3dList As Collection) Handles My一覧SelectList1._MyPainting
		' Passes on the list's current absolute display row, so handlers learn which data row is
		' being painted.
		RaiseEvent _MyDisp行_表示直前(sender, Me.My一覧SelectList1._My表示_絶対行Index)
	End Sub
End Class
