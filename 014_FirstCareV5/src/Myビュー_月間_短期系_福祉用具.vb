' Draws one month of short-term stay, welfare-equipment rental and similar period schedules as
' day-wide bars in PictureBox1, and turns mouse actions on it into events for the host. The
' schedules sit in the lists of _My表示ViewManager, and mouse hit testing is passed to the same
' object. The Paint handler calls showAllTimeSchedule, which paints the day background, builds a
' row order with f_Make表示行決定List and draws the lists in several passes. Each item goes through
' showTimeSchedule to one of two drawing routines, which write the item's pixel left, top, width
' and height back onto it. Calcドット数To時間 later turns that geometry back into dates, so an item must
' be painted before a mouse-up can rebuild its dates.
Option Strict On
Option Explicit On
Imports System.Windows.Forms

Imports FCLib
Imports FCLib.fc
Imports FCLib.fc.d日付関係
Imports FCLib.fc.gグラフィック関係
Imports FCLib.PropIni
Imports FCLib.PropIni_

''' <summary>
''' Month grid control whose selection state is kept on each schedule's Isボタン_状態, not in the control
''' itself; SelectSchedule, the view manager and the context menu all read or change that property.
''' </summary>
Public Class Myビュー_月間_短期系_福祉用具
	'スケジュールタイプ
	Private Enum enスケジュール_タイプ
		夜間訪問介護_基本
		初期加算
		地域密着型_減算系
		福祉用具
	End Enum

	'クリックイベント宣言
	Event _MyClick(ByVal sender As Object, ByVal clickObj As c表示用スケジュール_共通) '単一選択
	Event _MyDel(ByVal sender As Object, ByVal delList As List(Of c表示用スケジュール_共通)) '削除用複数選択
	Event _MyDoubleClick(ByVal sender As Object, ByVal clickObj As c表示用スケジュール_共通) '単一選択
	Event _MyFocus(ByVal sender As Object, ByVal clickObj As c表示用スケジュール_共通) '単一選択
	''' <summary>
	''' 時間スケジュールを変更する時に起動します。
	''' </summary>
	''' <remarks></remarks>
	Event _MyChanged(ByVal sender As Object, ByRef 変更スケジュール As c表示用スケジュール_共通) '単一選択

	''' <summary>
	''' Raised only when the wheel turns with the pointer inside PictureBox1's bounds.
	''' </summary>
	Event _MyWheel(ByVal e As MouseEventArgs)  'ホイールイベント

	'**********************************************************************************************
	'   プロパティ
	'**********************************************************************************************
	Public _My当月 As DateTime = New DateTime '表示日
	''' <summary>
	''' Day-of-month bounds, inclusive at both ends, of up to two ranges whose days get a filled
	''' background on row 0 when the medical-insurance debug flag is on; while a pair stays at 0 and
	''' 0 no day matches, since days start at 1.
	''' </summary>
	Public _My医療訪問看護_背景色変更_開始日付1 As Integer 'M20.9 医療訪問看護モードの追加
	Public _My医療訪問看護_背景色変更_終了日付1 As Integer 'M20.9 医療訪問看護モードの追加
	Public _My医療訪問看護_背景色変更_開始日付2 As Integer 'M20.9 医療訪問看護モードの追加
	Public _My医療訪問看護_背景色変更_終了日付2 As Integer 'M20.9 医療訪問看護モードの追加

	''' <summary>
	''' Index into the row-order list of the first visible row; rows with a smaller index are not
	''' drawn, only their top position is stored.
	''' </summary>
	Public _MyTop行 As Integer = 0
	''' <summary>
	''' Pixels per day column; a day n starts at x = (n - 1) * 21 with this default, so day 3 starts
	''' at 42.
	''' </summary>
	Public _MyDayWidth As Integer = 21
	Public _MyLineHeight As Integer = 17

	'表示用スケジュール管理クラス
	Public _My表示ViewManager As c表示用スケジュール_短期系と福祉用具 = New c表示用スケジュール_短期系と福祉用具

	Public Sub New()
		InitializeComponent()

		' Starts with an empty list so painting and selection find a non-null list before LoadData
		' has run.
		_My表示ViewManager.表示用スケジュールリスト = New List(Of c表示用スケジュール_共通)()
	End Sub

	Public Sub LoadData(ByRef i月間リスト As List(Of c表示用スケジュール_共通))
		_My表示ViewManager.LoadData(i月間リスト)
	End Sub
	Public Sub LoadData_ペアとなるプランまたは実績(ByRef i月間リスト As List(Of c表示用スケジュール_共通))
		_My表示ViewManager.LoadData_ペアとなるプランまたは実績(i月間リスト)
	End Sub

	'■■■■スケジュール選択状態制御■■■■
	''' <summary>
	''' 事業所・栄養システムによる選択
	''' </summary>
	''' <param name="syurui">種類</param>
	''' <param name="FK_Jigyosyo">ｷｰ事業所</param>
	''' <remarks></remarks>
	Public Sub SelectSchedule(ByVal syurui As String, ByVal FK_Jigyosyo As String)
		Dim key, sd As c表示用スケジュール_共通

		If Me._My表示ViewManager.表示用スケジュールリスト Is Nothing Then
			Return

		End If

		'選択項目された場合は、種類のみを使うため
		syurui = Mid(syurui, 1, 2)
		' A selected item that no longer matches the first two characters of the service type and
		' the office key is deselected, and every unselected item that matches is selected, so the
		' matching group ends up selected.
		For Each key In Me._My表示ViewManager.表示用スケジュールリスト
			If key.Isボタン_状態 = FCLib.en.ボタン_状態.選択された_新しい_ボタンを前へ Then
				If Mid(key.対象_サービス種類, 1, 2) <> syurui OrElse key.FK_サービス事業所 <> FK_Jigyosyo Then
					' With Ctrl held, earlier selections that do not match are kept, so the new
					' group is added to the current selection.
					If My.Computer.Keyboard.CtrlKeyDown Then
						'押されてない時に、1をkeyに入れても意味ないから。
					Else
						key.Isボタン_状態 = FCLib.en.ボタン_状態.普通_背景ﾎﾞﾀﾝ
					End If
				End If

			Else
				If Mid(key.対象_サービス種類, 1, 2) = syurui _
							AndAlso key.FK_サービス事業所 = FK_Jigyosyo Then
					key.Isボタン_状態 = FCLib.en.ボタン_状態.選択された_新しい_ボタンを前へ
				End If
			End If
		Next key
		Refresh()
	End Sub

	Public Sub SelectSchedule(ByVal i更新キー As String)
		Dim sd As c表示用スケジュール_共通

		If Me._My表示ViewManager.表示用スケジュールリスト Is Nothing Then
			Return

		End If

		' Same rule as the overload above, but matching on the update key alone; null entries in
		' the list are skipped.
		For Each sd In Me._My表示ViewManager.表示用スケジュールリスト
			If sd Is Nothing Then Continue For

			If sd.Isボタン_状態 = FCLib.en.ボタン_状態.選択された_新しい_ボタンを前へ Then
				If sd.更新キー <> i更新キー Then
					If My.Computer.Keyboard.CtrlKeyDown Then
						'押されてない時に、1をkeyに入れても意味ないから。
					Else
						sd.Isボタン_状態 = FCLib.en.ボタン_状態.普通_背景ﾎﾞﾀﾝ
					End If
				End If

			Else
				If sd.更新キー = i更新キー Then
					sd.Isボタン_状態 = FCLib.en.ボタン_状態.選択された_新しい_ボタンを前へ
				End If
			End If
		Next
		Refresh()
	End Sub

	Public Overrides Sub Refresh()
		' Repaints only the picture box, which runs the Paint handler and so showAllTimeSchedule.
		PictureBox1.Refresh()
	End Sub
	'■■■■タイムスケジュールを全て表示■■■■
	Private Sub showAllTimeSchedule(ByVal g As Graphics)
		' Draws everything in a fixed order: background, period items in normal or selected state,
		' short-term small-scale items, the shared copy-source list, selected and other non-normal
		' items again, then the display-only list in translucent mode, so later passes paint over
		' earlier ones.
		Dim left = 0
		Dim sd As c表示用スケジュール_共通
		Dim lineHeight, dayWidth As Integer
		Dim top As Integer

		Dim top行決定List As cSqlString

		left = 0
		Dim width As Integer = PictureBox1.Width - 1
		top = 0
		Dim height As Integer = PictureBox1.Height - 1 '上下の区切線を含めた数字を初期値とする
		lineHeight = _MyLineHeight
		dayWidth = _MyDayWidth
		' The background goes first so every bar drawn afterwards lies over it.
		drawBackImage(g, left, top, width, height _
					  , lineHeight, 3, dayWidth _
					  , _My当月)


		' Stops after the background with a message box when the main list has been set to
		' Nothing.
		If Me._My表示ViewManager.表示用スケジュールリスト Is Nothing Then
			MsgBox("短期系 リスト Is Null？")
			Return
		End If
		'①表示する行を先に決定する
		top行決定List = f_Make表示行決定List(New List(Of c表示用スケジュール_共通)() {Me._My表示ViewManager.表示用スケジュールリスト, c表示用スケジュール_共通.複写元スケジュールリスト, Me._My表示ViewManager.表示のみ_表示用スケジュールリスト})

		'②対象は放置の場合を考慮 夜間訪問
		For Each sd In Me._My表示ViewManager.表示用スケジュールリスト
			' This pass takes only items in the normal or the selected state; other states are
			' drawn in the later pass.
			If sd.Isボタン_状態 <> en.ボタン_状態.普通_背景ﾎﾞﾀﾝ _
							AndAlso sd.Isボタン_状態 <> en.ボタン_状態.選択された_新しい_ボタンを前へ Then
				Continue For

			End If

			' Items without a period row are passed at the control's top; showTimeSchedule decides
			' whether they are drawn at all.
			If sd.Is福祉用具 = False AndAlso sd.Is夜間訪問_期間あり_スケジュール = False AndAlso sd.Is小規模多機能_期間あり_スケジュール = False Then
				showTimeSchedule(g, sd, left, top, lineHeight, dayWidth, Me._My当月)

				Continue For

			End If
			' The row list holds update keys for most groups but service codes for the reduction
			' group, so a miss on the key falls back to the code; a key found in neither gives a
			' negative index.
			Dim oIndex = top行決定List.FindIndex(sd.更新キー)
			If oIndex < 0 Then oIndex = top行決定List.FindIndex(sd.サービスコード)


			' Row y = top + (index - _MyTop行 + 1) * lineHeight; with _MyTop行 0 and lineHeight 17,
			' index 1 lands at 34, the blank entry at index 0 at 17, and a not-found index of -1
			' at 0.
			If oIndex >= _MyTop行 Then
				showTimeSchedule(g, sd, left, top + (oIndex - _MyTop行 + 1) * lineHeight, lineHeight, dayWidth, Me._My当月)

			Else
				' Rows scrolled above the first visible row are not drawn; only their position,
				' above the visible area, is stored on the item.
				sd.top = top + (oIndex - _MyTop行 + 1) * lineHeight

			End If
		Next
		'⑤通常スケジュールの描画
		'まず期間が非表示なもの　集計や減算系
		For Each sd In Me._My表示ViewManager.表示用スケジュールリスト
			If sd.Isボタン_状態 <> en.ボタン_状態.普通_背景ﾎﾞﾀﾝ _
							AndAlso sd.Isボタン_状態 <> en.ボタン_状態.選択された_新しい_ボタンを前へ Then
				Continue For

			End If
			' Second pass over the main list, limited to small-scale short-term stays and
			' small-scale overnight stays.
			If c請求_基本.Is小規模系短期利用スケジュール(sd.intサービス種類) = False AndAlso sd.Is小規模多機能_宿泊スケジュール = False Then
				Continue For

			End If
			Dim oIndex = top行決定List.FindIndex(sd.更新キー)
			If oIndex < 0 Then oIndex = top行決定List.FindIndex(sd.サービスコード)


			If oIndex >= _MyTop行 Then

			Else
				sd.top = top + (oIndex - _MyTop行 + 1) * lineHeight

			End If
			' These are drawn at the control's top whatever row was computed above, and the
			' drawing routine overwrites the stored top with it.
			showTimeSchedule(g, sd, left, top, lineHeight, dayWidth, Me._My当月)
		Next
		' The copy-source list is shared by all views; welfare-equipment entries are placed by
		' update key only, with no service-code fallback, and other entries are drawn at the top.
		If c表示用スケジュール_共通.複写元スケジュールリスト IsNot Nothing Then
			'⑥複写元スケジュールの描画
			'まず期間が非表示なもの　集計や減算系
			For Each sd In c表示用スケジュール_共通.複写元スケジュールリスト
				If sd.Is福祉用具 Then
					Dim oIndex = top行決定List.FindIndex(sd.更新キー)
					If oIndex >= _MyTop行 Then
						'最上段行でない場合は描画
						showTimeSchedule(g, sd, left, top + (oIndex - _MyTop行 + 1) * lineHeight, lineHeight, dayWidth, Me._My当月)

					End If
				Else
					showTimeSchedule(g, sd, left, top, lineHeight, dayWidth, Me._My当月)

				End If
			Next

		End If
		'⑦期間が表示された本来のスケジュールを表示
		For Each sd In Me._My表示ViewManager.表示用スケジュールリスト
			' Skipping only the normal state redraws selected items, and draws any other state for
			' the first time, over the bars painted earlier, so highlighted items stay in front.
			If sd.Isボタン_状態 = en.ボタン_状態.普通_背景ﾎﾞﾀﾝ Then
				Continue For
			End If

			If sd.Is福祉用具 = False AndAlso sd.Is夜間訪問_期間あり_スケジュール = False AndAlso sd.Is小規模多機能_期間あり_スケジュール = False Then
				showTimeSchedule(g, sd, left, top, lineHeight, dayWidth, Me._My当月)

				Continue For

			End If

			Dim oIndex = top行決定List.FindIndex(sd.更新キー)
			If oIndex < 0 Then oIndex = top行決定List.FindIndex(sd.サービスコード)


			If oIndex >= _MyTop行 Then
				showTimeSchedule(g, sd, left, top + (oIndex - _MyTop行 + 1) * lineHeight, lineHeight, dayWidth, Me._My当月)

			End If
		Next

		'⑧最後に表示該定数を表示する。
		If Me._My表示ViewManager.表示のみ_表示用スケジュールリスト IsNot Nothing Then
			' Display-only items go last and use the translucent mode, which also suppresses their
			' selection border.
			For Each sd In Me._My表示ViewManager.表示のみ_表示用スケジュールリスト
				If sd.Is福祉用具 OrElse sd.Is夜間訪問_期間あり_スケジュール OrElse sd.Is小規模多機能_期間あり_スケジュール Then
					Dim oIndex = top行決定List.FindIndex(sd.更新キー)
					If oIndex < 0 Then oIndex = top行決定List.FindIndex(sd.サービスコード)


					If oIndex >= _MyTop行 Then
						showTimeSchedule(g, sd, left, top + (oIndex - _MyTop行 + 1) * lineHeight, lineHeight, dayWidth, Me._My当月, en.スケジュール_表示モード.透込み)

					End If
				Else
					showTimeSchedule(g, sd, left, top, lineHeight, dayWidth, Me._My当月, en.スケジュール_表示モード.透込み)

				End If
			Next

		End If
	End Sub
	''' <summary>
	''' 表示対象のサービスコードを一覧にする
	''' </summary>
	''' <remarks>同じサービスコードだと同じ行に表示してしまう現象への対策</remarks>
	Public Shared Function f_Make表示行決定List(ByVal i表示対象リスト() As List(Of c表示用スケジュール_共通)) As cSqlString
		'①福祉用具 ②期間ありスケジュール ③期間なしスケジュール という順を構成するため、
		'それぞれごとに、同じキーが来るまで同じリストに加算
		Dim kana() As cSqlString
		Dim i As Integer
		Dim returnValue As cSqlString
		Dim rec As c表示用スケジュール_共通
		Dim kanares As List(Of c表示用スケジュール_共通)
		Dim list_Itemali As cSqlString
		Dim itemali As String

		' One group per enum value, indexed by the enum, so the enum's order fixes the order of
		' the groups in the result.
		ReDim kana(enスケジュール_タイプ.福祉用具)
		For i = 0 To kana.Length - 1
			kana(i) = New cSqlString()
		Next i

		'⑤登録商品・登録したサービスコード ... 同じ商品が定数と短期系の両方に同じ名称・コードであることは
		'あり得ないと考え、リストに入れないようにしている。
		For Each kanares In i表示対象リスト
			If kanares Is Nothing Then Continue For

			For Each rec In kanares
				If rec.Is福祉用具 Then
					' Welfare equipment, night-visit period items and initial additions are keyed
					' by update key, giving each schedule its own row.
					kana(enスケジュール_タイプ.福祉用具).Add(rec.更新キー, True, "'", ",", "")

				ElseIf rec.Is夜間訪問_期間あり_スケジュール Then
					kana(enスケジュール_タイプ.夜間訪問介護_基本).Add(rec.更新キー, True, "'", ",", "")

				ElseIf (InStr(rec.サービスコード名称, "初期加算") > 0) Then
					kana(enスケジュール_タイプ.初期加算).Add(rec.更新キー, True, "'", ",", "")

				ElseIf (InStr(rec.サービスコード名称, "利用減算") > 0 _
								OrElse InStr(rec.サービスコード名称, "指示減算") > 0) Then
					' Reduction items are keyed by service code, so schedules with the same code
					' share one row.
					kana(enスケジュール_タイプ.地域密着型_減算系).Add(rec.サービスコード, True, "'", ",", "")

				ElseIf (rec.intサービス種類 = 76 _
								AndAlso (InStr(rec.サービスコード名称, "同一建物減算") > 0 AndAlso InStr(rec.サービスコード名称, "日割") > 0)) Then
					kana(enスケジュール_タイプ.地域密着型_減算系).Add(rec.サービスコード, True, "'", ",", "")

				ElseIf (rec.intサービス種類 = 77 _
								AndAlso (InStr(rec.サービスコード名称, "医療訪問看護減算") > 0 AndAlso InStr(rec.サービスコード名称, "日割") > 0)) Then
					kana(enスケジュール_タイプ.地域密着型_減算系).Add(rec.サービスコード, True, "'", ",", "")

				End If
			Next

		Next

		'①先に空白リストを入れるか、初期加算等を先にいれるか？
		'②初期加算を先に入れる 福祉用具を先にいれるか？
		returnValue = New cSqlString()
		' A blank first entry takes index 0, so the first real key has index 1 and sits below the
		' row used by items without a period row.
		returnValue.Add("", "'", ",", "")

		' Groups are appended in enum order: night visit, initial addition, reductions, then
		' welfare equipment.
		For Each list_Itemali In kana
			For Each itemali In list_Itemali.List
				returnValue.Add(itemali, True, "'", ",", "")

			Next
		Next
		Return returnValue
	End Function

	''' <summary>
	''' 訪問スケジュール内容を表示
	''' </summary>
	''' <param name="sd"></param>
	''' <param name="left">開始位置</param>
	''' <param name="top">開始位置</param>
	''' <param name="lineHeight">１行の高さ</param>
	''' <param name="dayWidth">1日の幅</param>
	''' <remarks></remarks>
	Private Sub showTimeSchedule(ByVal g As Graphics _
			, ByRef sd As c表示用スケジュール_共通 _
			, ByVal left As Integer _
			, ByVal top As Integer _
			, ByVal lineHeight As Integer _
			, ByVal dayWidth As Integer _
			, ByVal nengetu As DateTime _
			, Optional ByVal is表示モード As en.スケジュール_表示モード = en.スケジュール_表示モード.通常表示)

		' Only welfare, period, uninsured no-time, small-scale overnight, separately billable or
		' initial-addition items are drawn; anything else returns without drawing or storing any
		' geometry.
		With sd
			'すべてのサービス項目に対応するため
			Dim type As String = Mid(.対象_サービス種類, 1, 2)

			If (.Is福祉用具 OrElse .Is期間あり_スケジュール OrElse .Is保険外_時間指定なし_スケジュール) _
					OrElse (.Is小規模多機能_宿泊スケジュール OrElse .is単独算定可能スケジュール OrElse .小規模多機能_サービス種別 = en.小規模多機能サービス種別.初期加算) Then

				' Welfare equipment and night-visit period items use the labelled bar; all others
				' use the plain short-term bar.
				If .Is福祉用具 OrElse sd.Is夜間訪問_期間あり_スケジュール Then
					drawスケジュール福祉用具(g, sd, left, top, lineHeight, dayWidth, nengetu, is表示モード)

				Else
					'【附加】特定施設入居者生活介護・小規模多機能の場合
					If 請求Utility.isリハビリマネジメント加算ⅡorⅢ(type & .サービスコード) = True Then
					Else
						' Rehabilitation management addition II or III codes, checked as the
						' two-character type joined to the service code, are not drawn here.
						drawスケジュール短期系(g, sd, left, top, lineHeight, dayWidth, nengetu, is表示モード)

					End If

				End If
			Else
				'なにもしない。
				Return

			End If
		End With
	End Sub

	Private Sub drawスケジュール短期系(ByVal g As Graphics _
			, ByRef sd As c表示用スケジュール_共通 _
			, ByVal left As Integer _
			, ByVal top As Integer _
			, ByVal lineHeight As Integer _
			, ByVal dayWidth As Integer _
			, ByVal nengetu As DateTime _
			, ByVal is表示モード As en.スケジュール_表示モード)

		Dim wsd3 As g3D_Data
		Dim type As String
		Dim 色サービス種類 As String
		Dim widthSub As Integer 'ボタンの幅
		Dim leftSub As Integer '紐付け

		With sd
			type = Mid(.対象_サービス種類, 1, 2)
			_Assert(.サービス開始日時 <= .サービス終了日時, "短期系・用具ビュー：drawスケジュール短期系() 開始・終了時間が矛盾 S=" & .サービス開始日時 & " E=" & .サービス終了日時)

			'ボタンの幅を予め決める　翌日への繰越がある場合は、繰越も含めた時間分(++)にする。
			leftSub = (d日付関係.日付D_Int(.サービス開始日時) - 1) * dayWidth
			' Bar geometry from the dates: a stay from the 3rd to the 5th with 21-pixel days gives
			' left (3 - 1) * 21 = 42 and width (2 + 1) * 21 = 63.
			widthSub = (CInt(DateDiff(DateInterval.Day, .サービス開始日時, .サービス終了日時)) + 1) * dayWidth
			' A null start date gives left -1 and width 0, so no bar is visible.
			If isNullDate(.サービス開始日時) Then leftSub = -1 : widthSub = 0

			' The geometry is stored on the item before drawing; Calcドット数To時間 turns it back into
			' dates.
			.left = leftSub '可視範囲への場合ここに開始Index
			.top = top
			.width = widthSub
			.height = lineHeight

			色サービス種類 = type   '対象サービス種類
			' For small-scale edition types 73 and 75, and composite-service type 77, the colour
			' comes from the item's small-scale category mapped to a two-digit colour type instead
			' of the service type itself.
			If Is小規模多機能版_認証済み = True Then
				If type = "73" OrElse type = "75" Then '定期巡回もB02型と同じ色で表示
					色サービス種類 = Format(c共通_各サービス.小規模多機能.小規模多機能サービス種別To予定管理色サービス種類(.小規模多機能_サービス種別), "00")

				End If
			End If
			If (fc_.Is複合型サービス版_認証済み = True) AndAlso (type = "77") Then '複合型色サービス種類
				色サービス種類 = Format(c共通_各サービス.小規模多機能.小規模多機能サービス種別To予定管理色サービス種類(.小規模多機能_サービス種別), "00")
			End If

			wsd3 = New g3D_Data()
			Dim 透明度 As FCLib.en.定義_透明度 = en.定義_透明度.こうこうだど濃い

			If is表示モード = en.スケジュール_表示モード.透込み Then
				透明度 = en.定義_透明度.こうこうだど薄
			End If

			' Translucent mode picks the lighter transparency level for all three colours.
			wsd3.表面色 = PropIni_.SS_FaceColor(色サービス種類, 透明度, False)

			' Only the face colour changes here, and the shadows still come from 色サービス種類. The
			' other-company colours below replace all three, so they take precedence over this.
			If Lib医療訪問看護.is医療_単独算定可能スケジュールコード(sd.サービスコード) Then
				wsd3.表面色 = mAdo_Welnolio.医療訪問看護_ボタン表面色

			End If

			wsd3.明影色 = PropIni_.SS_BrightShadowColor(色サービス種類, 透明度, False)
			wsd3.暗影色 = PropIni_.SS_DarkShadowColor(色サービス種類, 透明度, False)
			If sd.Is他社スケジュール Then
				'他社スケジュールの色
				wsd3.表面色 = FCLib.PropIni.Get他社スケジュール_表面色

				wsd3.暗影色 = FCLib.PropIni.Get他社スケジュール_暗影色

				wsd3.明影色 = FCLib.PropIni.Get他社スケジュール_明影色

			End If

			' Corner coordinates are inclusive, hence the -1 on the right and bottom edges.
			draw3D矩形(g, leftSub, top, leftSub + widthSub - 1, top + lineHeight - 1, wsd3)

			'選択項目
			If is表示モード = en.スケジュール_表示モード.通常表示 Then
				If sd.Isボタン_状態 = en.ボタン_状態.選択された_新しい_ボタンを前へ Then

					' The blue selection border is inset by one pixel and is drawn only in normal
					' mode for selected items wider than one pixel.
					If widthSub > 1 Then
						draw四角形(g, leftSub + 1, top + 1, leftSub + widthSub - 1 - 1 _
										, top + lineHeight - 1 - 1, Color.Blue, 1)

					End If
				End If
			End If
		End With

	End Sub

	''' <summary>
	''' 福祉用具貸与品リストを描画する
	''' </summary>
	Private Sub drawスケジュール福祉用具(ByVal g As Graphics _
			, ByRef sd As c表示用スケジュール_共通 _
			, ByVal left As Integer _
			, ByVal top As Integer _
			, ByVal lineHeight As Integer _
			, ByVal dayWidth As Integer _
			, ByVal nengetu As DateTime _
			, ByVal is表示モード As en.スケジュール_表示モード)

		Dim wsd3 As g3D_Data
		Dim type As String
		Dim widthSub As Integer 'ボタンの幅
		Dim leftSub As Integer '紐付け
		Dim title As String

		With sd
			type = Mid(.対象_サービス種類, 1, 2)
			_Assert(.サービス開始日時 <= .サービス終了日時, "短期系・用具ビュー：drawスケジュール福祉用具() 開始・終了時間が矛盾 S=" & .サービス開始日時 & " E=" & .サービス終了日時)

			'ボタンの幅を予め決める　翌日への繰越がある場合は、繰越も含めた時間分(++)にする。
			leftSub = (d日付関係.日付D_Int(.サービス開始日時) - 1) * dayWidth
			' Same geometry rule as the short-term bar, for example the 3rd to the 5th gives left
			' 42 and width 63.
			widthSub = (CInt(DateDiff(DateInterval.Day, .サービス開始日時, .サービス終了日時)) + 1) * dayWidth
			If isNullDate(.サービス開始日時) Then leftSub = -1 : widthSub = 0

			.left = leftSub '可視範囲への場合ここに開始Index
			.top = top
			.width = widthSub
			.height = lineHeight

			' The geometry is stored before this check, so a row scrolled above the view keeps its
			' position data but draws nothing.
			If top < 0 Then
				Return

			End If

			Dim 文字色 As Color = Color.Black

			wsd3 = New g3D_Data()
			Dim 透明度 As FCLib.en.定義_透明度 = en.定義_透明度.こうこうだど濃い

			' Translucent mode also fades the text, to an alpha of CInt(255 * 0.25) = 64 on black.
			If is表示モード = en.スケジュール_表示モード.透込み Then
				透明度 = en.定義_透明度.こうこうだど薄
				文字色 = Color.FromArgb(CInt(255 * 0.25), 0, 0, 0)

			End If


			wsd3.表面色 = PropIni_.SS_FaceColor(type, 透明度, False)
			wsd3.明影色 = PropIni_.SS_BrightShadowColor(type, 透明度, False)
			wsd3.暗影色 = PropIni_.SS_DarkShadowColor(type, 透明度, False)

			If sd.Is他社スケジュール Then
				'他社スケジュールの色
				wsd3.表面色 = FCLib.PropIni.Get他社スケジュール_表面色

				wsd3.暗影色 = FCLib.PropIni.Get他社スケジュール_暗影色

				wsd3.明影色 = FCLib.PropIni.Get他社スケジュール_明影色

			End If

			draw3D矩形(g, leftSub, top, leftSub + widthSub - 1, top + lineHeight - 1, wsd3)

			'---------------------------------------------------------
			'福祉用具貸与品なら
			If sd.Is福祉用具 Then
				'文字列は商品名称があるなら、それを表示
				title = sd.福祉用具_貸与品の種類
				' With the debug flag on, the product code and name are added in parentheses when
				' either one is non-empty.
				If FCLib.PropIni.IsDebug_その他情報タブ表示 Then
					If (sd.福祉用具_商品コード <> "") OrElse (sd.福祉用具_商品名 <> "") _
									Then
						title = title & " (" & sd.福祉用具_商品コード & " " & sd.福祉用具_商品名 & ")"
					End If
				End If

				' Text starts 5 pixels right of and 3 pixels below the bar's corner.
				draw文字列(g, leftSub + 5, top + 3, title, 文字色)

			Else
				'通常は事業所名
				draw文字列(g, leftSub + 5, top + 3, sd.サービス種類別_サービス事業所名, 文字色)

			End If

			'選択項目
			If is表示モード = en.スケジュール_表示モード.通常表示 Then
				If sd.Isボタン_状態 = en.ボタン_状態.選択された_新しい_ボタンを前へ Then

					If widthSub > 1 Then
						draw四角形(g, leftSub + 1, top + 1, leftSub + widthSub - 1 - 1 _
										, top + lineHeight - 1 - 1, Color.Blue, 1)

					End If
				End If
			End If
		End With
	End Sub


	''' <summary>
	''' 背景が美しい日付グレーになっている描画
	''' </summary>
	''' <param name="g"></param>
	''' <param name="left"></param>
	''' <param name="top"></param>
	''' <param name="width"></param>
	''' <param name="height"></param>
	''' <param name="lineHeight"></param>
	''' <param name="numOfLines"></param>
	''' <param name="dayWidth"></param>
	''' <remarks>時間帯表示を行う</remarks>
	Private Sub drawBackImage(ByVal g As Graphics _
			, ByVal left As Integer _
			, ByVal top As Integer _
			, ByVal width As Integer _
			, ByVal height As Integer _
			, ByVal lineHeight As Integer _
			, ByVal numOfLines As Integer _
			, ByVal dayWidth As Integer _
			, ByVal nengetu As DateTime)


		Dim day As Integer

		Dim line, mokuLine As Integer
		Dim topAli As Integer  '０行目に対する各行Top

		Dim color1, color2 As Color

		' Gives every one of the three rows the same light gradient across the full width before
		' the weekday stripes are drawn.
		For line = 0 To 2
			topAli = top + line * lineHeight
			Dim 今回_薄目 As Color = Color.FromArgb(235, 239, 243)
			color2 = Color.FromArgb(247, 249, 252)
			draw四角形_グラデーション(g, left, topAli _
					, width, topAli + lineHeight - 1 _
					, 今回_薄目, color2)
		Next

		color1 = Color.FromArgb(241, 243, 246)
		color2 = Color.FromArgb(231, 234, 238)
		Dim color1_W As Color = Color.FromArgb(236, 238, 240)
		Dim color2_W As Color = Color.FromArgb(226, 230, 233)

		'平日描画
		day = d日付関係.日付D_Int(月末(_My当月))
		' The day count is the day number of the month's last day, for example 30 for a 30-day
		' month.
		For mokuLine = 1 To day

			Dim Youbi As Integer

			' With Sunday as the first day of the week, 1 is Sunday, 7 is Saturday, 3 is Tuesday
			' and 5 is Thursday.
			Youbi = DatePart(DateInterval.Weekday _
					 , DateSerial(d日付関係.西暦Y_Int(nengetu) _
					 , d日付関係.西暦M_Int(nengetu) _
					 , mokuLine) _
					 , vbSunday, vbFirstJan1)    'DatePart(Weekday）の属性として、初期曜日、最初の通年週とも省略可能

			Dim colorA As Color = Nothing
			Dim colorB As Color = Nothing

			'色設定
			If Youbi = 1 Or Youbi = 7 Then
				colorA = color1_W
				colorB = color2_W

			ElseIf Youbi = 3 Or Youbi = 5 Then
				colorA = color1
				colorB = color2

			Else
				' Mondays, Wednesdays and Fridays keep the row gradient, so the week shows
				' alternating stripes.
				Continue For

			End If

			' Column positions use the _MyDayWidth field rather than the dayWidth parameter.
			Dim mokuLeft As Integer = (mokuLine - 1) * _MyDayWidth
			For line = 0 To 2
				topAli = top + line * lineHeight
				draw四角形_グラデーション(g, mokuLeft, topAli _
						, mokuLeft + _MyDayWidth - 0, topAli + lineHeight - 1 - 1 _
						, colorB, colorA)

			Next
		Next
		'⑥オペレータ別の区切線を描画
		For line = 0 To 2
			topAli = top + line * lineHeight
			Dim colorLine As Color = Color.FromArgb(203, 203, 203)

			draw直線(g, left, topAli + lineHeight - 1 _
					 , width, topAli + lineHeight - 1 _
					 , colorLine, 1)

			' Medical-range fills are drawn only on row 0, and only when the debug flag is set.
			If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
				If 0 = line Then
					Dim mokuLineY As Integer = 0
					For mokuLine = 1 To day
						Dim mokuLineX As Integer = (mokuLine - 1) * _MyDayWidth
						mokuLineY = topAli + line * lineHeight
						If (_My医療訪問看護_背景色変更_開始日付1 <= mokuLine) AndAlso (mokuLine <= _My医療訪問看護_背景色変更_終了日付1) Then 'M20.9 医療訪問看護モードの追加
							draw四角形_塗りつぶし(g, mokuLineX, mokuLineY _
									, mokuLineX + _MyDayWidth - 0, mokuLineY + lineHeight - 1 - 1 _
									, mAdo_Welnolio.Get医療訪問看護_ビュー背景色, mAdo_Welnolio.Get医療訪問看護_ビュー背景色, 1)

						End If
						If (_My医療訪問看護_背景色変更_開始日付2 <= mokuLine) AndAlso (mokuLine <= _My医療訪問看護_背景色変更_終了日付2) Then 'M20.9 医療訪問看護モードの追加
							draw四角形_塗りつぶし(g, mokuLineX, mokuLineY _
									, mokuLineX + _MyDayWidth - 0, mokuLineY + lineHeight - 1 - 1 _
									, mAdo_Welnolio.Get医療訪問看護_ビュー背景色, mAdo_Welnolio.Get医療訪問看護_ビュー背景色, 1)

						End If
					Next
				End If
			End If
		Next
		' Over-limit markers sit one pixel right of the end of the stored day, for example day 10
		' with 21-pixel days gives x = 211, while the other markers below sit on the left edge of
		' their day.
		For Each judgeData As KeyValuePair(Of String, Integer) In Myビュー_提供票._My単位数超過の翌日List
			If 0 < Myビュー_提供票._My単位数超過の翌日(judgeData.Key) Then

				Dim jugeptOne As Integer = 1 + (Myビュー_提供票._My単位数超過の翌日(judgeData.Key) - 0) * _MyDayWidth
				Dim juugeptTwo As Integer = 0
				FCLib.fc.gグラフィック関係.draw直線(g, jugeptOne, juugeptTwo _
				, jugeptOne, juugeptTwo + Me.Height _
				, Myビュー_提供票._My単位数超過日_色, 1)

			End If
		Next

		If 0 < Myビュー_提供票._My居宅支援事業所_切替り日付1 Then
			' A vertical line at the left edge of the switch day, running the full control height.
			Dim jugeptOne As Integer = (Myビュー_提供票._My居宅支援事業所_切替り日付1 - 1) * _MyDayWidth
			Dim juugeptTwo As Integer = 0

			FCLib.fc.gグラフィック関係.draw直線(g, jugeptOne, juugeptTwo _
			, jugeptOne, juugeptTwo + Me.Height _
			, Myビュー_提供票._My居宅支援事業所_切替り色, 1)

		End If
		If 0 < Myビュー_提供票._My居宅支援事業所_切替り日付2 Then
			Dim jugeptOne As Integer = (Myビュー_提供票._My居宅支援事業所_切替り日付2 - 1) * _MyDayWidth
			Dim juugeptTwo As Integer = 0

			FCLib.fc.gグラフィック関係.draw直線(g, jugeptOne, juugeptTwo _
			, jugeptOne, juugeptTwo + Me.Height _
			, Myビュー_提供票._My居宅支援事業所_切替り色, 1)

		End If

		If 0 < Myビュー_提供票._My要介護度変更日 Then
			Dim jugeptOne As Integer = (Myビュー_提供票._My要介護度変更日 - 1) * _MyDayWidth
			Dim juugeptTwo As Integer = 0

			FCLib.fc.gグラフィック関係.draw直線(g, jugeptOne, juugeptTwo _
			, jugeptOne, juugeptTwo + Me.Height _
			, Myビュー_提供票._My要介護度変更日_色, 1)

		End If

		'日割り開始日
		If Myビュー_提供票._My日割開始日リスト IsNot Nothing Then
			If 0 < Myビュー_提供票._My日割開始日リスト.Count Then
				For Each 日付se As Integer In Myビュー_提供票._My日割開始日リスト
					' Per-day start markers are drawn one pixel inside the left edge of each
					' listed day.
					Dim jugeptOne As Integer = 1 + (日付se - 1) * _MyDayWidth
					Dim juugeptTwo As Integer = 0

					FCLib.fc.gグラフィック関係.draw直線(g, jugeptOne, juugeptTwo _
					, jugeptOne, juugeptTwo + Me.Height _
					, Myビュー_提供票._My日割開始日_色, 1)
				Next
			End If
		End If
	End Sub
	'■■■■スケジュール位置(Dot数)⇒開始時間に変換■■■■
	''' <summary>
	''' VIEWの選択している行を元に、クラス変化を行う
	''' </summary>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function Calcドット数To時間() As c表示用スケジュール_共通
		Dim sd, returnValue As c表示用スケジュール_共通

		Dim day As Integer
		Dim maxDay As Integer
		'ボタンを選択することもないため、気にしない
		returnValue = Nothing

		' Only the first selected item is examined; its dates are rebuilt in place only when it
		' has a start date and an empty office key, and it is returned either way.
		For Each sd In Me._My表示ViewManager.表示用スケジュールリスト
			With sd
				If .Isボタン_状態 <> en.ボタン_状態.選択された_新しい_ボタンを前へ Then
					Continue For
				End If

				'押されたボタンが日付を含んでいれば、その選択されたボタンの日付だけ、変更を行う。
				If Not isNullDate(.サービス開始日時) AndAlso ("" = .FK_サービス事業所) Then
					'開始時間
					day = CInt((.left + _MyDayWidth - 1) / _MyDayWidth)
					'タイミングずれによるバグ対応
					If 0 = day Then day = 1

					maxDay = 日付D_Int(月末(_My当月))

					If maxDay < day Then day = maxDay

					' The start day is the rounded value of (left + dayWidth - 1) / dayWidth,
					' raised to 1 if it comes out as 0 and capped at the month's last day; left 42
					' gives 62 / 21, which rounds to 3. DateSerial drops any time of day.
					.サービス開始日時 = DateSerial(西暦Y_Int(Me._My当月) _
							, 西暦M_Int(Me._My当月) _
							, day)
					'終了時間
					day = CInt(Fix((.width + _MyDayWidth - 1) / _MyDayWidth))
					'0を含む場合は、翌日を選択している場合は編集できない！
					If day > 0 Then
						' The end day count is Fix((width + dayWidth - 1) / dayWidth); a width of
						' 63 gives 3, so the end is the start plus 2 days, capped at month end. A
						' width of 0 gives 0, and the old end date is kept.
						day = day - 1 '必要0日分を減ずる
						.サービス終了日時 = DateAdd(DateInterval.Day, day _
								, .サービス開始日時)
						If .サービス終了日時 > 月末(_My当月) Then
							.サービス終了日時 = 月末(_My当月)

						End If
					End If
				End If

				' Returns the first selected item whether or not its dates were rebuilt; Nothing
				' means no item is selected.
				returnValue = sd
				Exit For
			End With

		Next

		Return returnValue
	End Function

	'■■■■マウスホイール■■■■
	Private Sub PictureBox1_MouseWheel(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox1.MouseWheel
		' When the pointer is outside the picture box, focus goes to its parent and no wheel event
		' is raised.
		If (e.X < 0 OrElse PictureBox1.Width < e.X) _
				OrElse (e.Y < 0 OrElse PictureBox1.Height < e.Y) Then
			Me.PictureBox1.Parent.Focus()
			Return
		End If


		RaiseEvent _MyWheel(e)
		Me.PictureBox1.Focus()
	End Sub

	'■■■ペイント ===============================================================================
	Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
		' Skips drawing in the designer, where the schedule lists and settings are not prepared.
		If _Isデザインモード() Then Return '必須

		showAllTimeSchedule(e.Graphics)
	End Sub

	'■■■ キーダウン=============================================================================
	Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
		Dim clickObj As c表示用スケジュール_共通

		' The view manager does the hit test and returns the schedule under the pointer, or
		' Nothing.
		clickObj = Me._My表示ViewManager.MouseDown(True, CType(sender, PictureBox), e.Button, e.Location.X, e.Location.Y)

		'右クリックした場合はコンテキストメニューを表示
		If e.Button = Windows.Forms.MouseButtons.Right Then
			' A right click opens the menu only over an item that ends up selected, and it never
			' raises _MyClick.
			If clickObj IsNot Nothing AndAlso clickObj.Isボタン_状態 = en.ボタン_状態.選択された_新しい_ボタンを前へ Then
				Me.ContextMenuStrip1.Show(Me, e.X, e.Y)
			End If
			'左・右クリックしても、メニュー表示クリック競合を防ぐために抜ける
			Return
		End If

		' Raised even when the click hit nothing, with Nothing as the schedule.
		RaiseEvent _MyClick(Me, clickObj)

	End Sub
	'■■■ ムーブ=============================================================================
	Private Sub PictureBox1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
		Dim ppic As PictureBox = CType(sender, PictureBox)
		Dim clickObj As c表示用スケジュール_共通
		Dim ツールチップ情報 As String


		' _MyFocus is raised on every move, with Nothing when the pointer is over no schedule.
		clickObj = Me._My表示ViewManager.MouseMove(True, ppic, e.Button, e.Location.X, e.Location.Y, False, False)

		'フォーカスをセットするイベント
		RaiseEvent _MyFocus(Me, clickObj)
		PictureBox1.Focus()


		If clickObj IsNot Nothing Then
			ツールチップ情報 = c表示用スケジュール_共通.Makeツールチップ情報(clickObj)

			' The tooltip is shown again only when the pointer has moved since the last show.
			If e.X <> mToolTipX OrElse e.Y <> mToolTipY Then
				mToolTipX = e.X
				mToolTipY = e.Y
				ToolTip1.Show(ツールチップ情報, PictureBox1, e.X + 5, e.Y + 10)

			End If
		Else
			ToolTip1.Hide(PictureBox1)
		End If
	End Sub

	'■■■ マウスリーブ=============================================================================
	Private Sub PictureBox1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
		'フォーカスをクリアするイベント
		RaiseEvent _MyFocus(Me, Nothing)
		ToolTip1.Hide(PictureBox1)
	End Sub
	''' <summary>
	''' Last pointer position at which the tooltip was shown.
	''' </summary>
	Dim mToolTipX As Integer = 0
	Dim mToolTipY As Integer = 0

	'■■■ マウスアップ=============================================================================
	Private mIs直前にDoubleClickEventあり As Boolean = False

	Private Sub PictureBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
		Dim _LCode As c表示用スケジュール_共通
		' The mouse-up that follows a double-click only clears the flag and skips the date
		' rebuild.
		If mIs直前にDoubleClickEventあり Then
			mIs直前にDoubleClickEventあり = False '無効化
		Else
			' Non-left buttons return before the view manager's MouseUp is called.
			If e.Button <> Windows.Forms.MouseButtons.Left Then
				Return '中央は用途なし(各モニタ用)
			End If


			' Dates are rebuilt from the selected item's current geometry before the view manager
			' handles the mouse-up.
			_LCode = Calcドット数To時間()
		End If

		' The manager's MouseUp runs for left-button releases and for the release that follows a
		' double-click.
		Me._My表示ViewManager.MouseUp(CType(sender, PictureBox), e.Button, e.Location.X, e.Location.Y)

	End Sub

	'■■■ ダブルクリック============================================================================================
	Private Sub PictureBox1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDoubleClick
		Dim clickObj As c表示用スケジュール_共通

		If e.Button <> Windows.Forms.MouseButtons.Left Then
			Return
		End If
		' Marks the coming mouse-up so that it skips the date rebuild.
		mIs直前にDoubleClickEventあり = True '保険のため、ダブルクリックによるMouseUpの際にShow処理ができなかったりすることを防ぐため

		' The first argument is False here, unlike in the single-click hit test.
		clickObj = Me._My表示ViewManager.MouseDown(False, CType(sender, PictureBox), e.Button, e.Location.X, e.Location.Y)

		If clickObj IsNot Nothing Then
			RaiseEvent _MyDoubleClick(Me, clickObj)

		End If
	End Sub
	'■■■ 右クリックの削除
	Private Sub ContextMenuStrip1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenuStrip1.Click
		Dim mnu As System.Windows.Forms.ToolStripItem

		' Acts on the highlighted menu item whose text contains 削除; the selection is read from the
		' items' button state at click time.
		For Each mnu In Me.ContextMenuStrip1.Items
			If mnu.Selected Then
				If InStr(mnu.Text, "削除") > 0 Then
					Dim slist As List(Of c表示用スケジュール_共通) = New List(Of c表示用スケジュール_共通)()
					Dim sd As c表示用スケジュール_共通
					For Each sd In Me._My表示ViewManager.表示用スケジュールリスト
						If sd.Isボタン_状態 = FCLib.en.ボタン_状態.選択された_新しい_ボタンを前へ Then
							slist.Add(sd)
						End If
					Next

					' Nothing happens when no schedule is selected; otherwise the menu closes
					' before the Yes/No confirmation.
					If slist.Count > 0 Then
						ContextMenuStrip1.Close()
						If MsgBox("スケジュールを削除しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
							Return
						End If

						' The event's sender is the context menu, not this control.
						RaiseEvent _MyDel(sender, slist)
					End If
				End If
			End If
		Next
	End Sub
End Class
