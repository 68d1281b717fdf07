' Drives the room-reservation and bed-occupancy screen. Every row of T_入居管理_入居期間管理_部屋予約情報 is
' loaded once into m全予約データリスト, and one view row is built for each filled bed slot in M_登録情報_部屋. On
' filter, calendar and timer events, make部屋情報データ pushes the displayed month's reservations into
' the day view. The shared routine s_set入退所または転室情報Sub marks each reservation's start and end as
' admission, discharge or room transfer by matching touching stays of the same user. Saving or
' deleting from the reservation balloon runs dbUpdateProc or dbDeleteProc under a DB lock, and the
' in-memory list and view are patched only after that succeeds.
Imports FCLib

Public Class c施設利用管理_New加算見直し_入所期間管理
	Inherits c画面_基本_XXリストなし

	''' <summary>
	''' クライアント画面　タイピングごとに変わる
	''' </summary>
	''' <remarks></remarks>
	Private WithEvents クライアントForm As f施設利用管理_空床管理

	''' <summary>
	''' 現在の予約リスト
	''' </summary>
	''' <remarks></remarks>
	Private mViewList As cデータ_予約情報()


	''' <summary>
	''' 予約テーブルデータをすべて格納
	''' </summary>
	''' <remarks></remarks>
	Private m全予約データリスト As New List(Of cデータ_予約情報)()


	''' <summary>
	''' 旧バージョン部屋情報メッセージ表示回数
	''' </summary>
	''' <remarks></remarks>
	Private mCnt旧バージョン部屋情報メッセージ表示回数 As Integer

	''' <summary>
	''' True only while the constructor runs; the calendar click handlers return at once while it is
	''' set, so setting calendar defaults in initControls does not trigger a reload.
	''' </summary>
	Private mIs初期化中 As Boolean

	''' <summary>
	''' Order matters: the form must exist before handlers are attached and before it is handed to
	''' Run, and the controls are set up while mIs初期化中 blocks the calendar handlers.
	''' </summary>
	Public Sub New()
		Me.mIs初期化中 = True

		' Both paid-service caches are filled here because f_delete居住サービス_期間指定 looks codes up in
		' one or the other depending on the month.
		cデータ_登録_有料サービス.CreateCash(False)
		cデータ_登録_有料サービス_201910.CreateCash(False)

		Me.クライアントForm = New f施設利用管理_空床管理()

		'まずは非表示スタート
		Me.初期処理前_コントロール非表示()

		Me.AddHandler_Sub()

		''Runの変数にセット　subMain起動時にそうでないと一瞬表示されるため
		Run.クライアントForm = Me.クライアントForm
		' Run gets the form before it is shown, so the startup path can use it without a brief
		' visible flash.
		Run.クライアントFormLoadCompeted = True

		Dim controlList As List(Of cItemData) = MyBase.CreateControlList()

		' initControls already calls make部屋情報データ, but m全予約データリスト is still empty at that point; the
		' bookings first reach the view on the next Renewデイスケジュール_ビュー, for example from
		' クライアントForm_Myプログラム開始.
		Me.initControls()

		Me.mIs初期化中 = False


		Dim adoObj As cAdo
		Dim rsv As cデータ_予約情報
		' Every reservation row is read, with no date filter, ordered by 開始日 then 終了日; later
		' filtering by month is done in memory.
		For Each adoObj In New SelectAll("T_入居管理_入居期間管理_部屋予約情報", "", "[開始日], [終了日]", Nothing)
			rsv = New cデータ_予約情報
			rsv.LoadData_Ado(adoObj)

			Me.m全予約データリスト.Add(rsv)
		Next


	End Sub

	''' <summary>
	''' Sets the calendar and view to today, fills the gender combo, wires the filter handlers, then
	''' builds one view item per bed slot before make部屋情報データ adds reservations to those items.
	''' </summary>
	Private Sub initControls()
		''地域のコンボ
		''性別のコンボ

		Dim clientForm As f施設利用管理_空床管理 = Me.クライアントForm

		'日付はボタンを直接指定、ビュー部分は変更イベント
		'----------------------
		clientForm.dateカレンダー._Myデフォルト年月 = d日付関係.当日(False)
		clientForm.dateカレンダー._Myデフォルト日付 = d日付関係.日付D_Int(d日付関係.当日(False))

		' With this set, clicking the already selected day again is ignored, so it does not reload
		' the view.
		clientForm.dateカレンダー.Is選択済みの日付の再クリックを無視 = True

		clientForm.lbl件数_全スケジュール.Text = ""

		' The view is shrunk by 4 pixels in each direction on every call, so calling this method
		' twice would shrink it twice.
		clientForm.baseビュー_日常業務.Width = clientForm.baseビュー_日常業務.Width - 4
		clientForm.baseビュー_日常業務.Height = clientForm.baseビュー_日常業務.Height - 4

		clientForm.Myビュー_日常業務デイ1.対象日 = clientForm.dateカレンダー._Myデフォルト年月

		With clientForm.cmb性別.Items
			' The combo's internal key is the enum name as text; Renewデイスケジュール_ビュー compares
			' against these same ToString values to pick the gender filter.
			.Add(New cComboData("(指定なし)", en.部屋情報_性別._未定義.ToString()))
			.Add(New cComboData("男性のみ", en.部屋情報_性別.男性のみ.ToString()))
			.Add(New cComboData("女性のみ", en.部屋情報_性別.女性のみ.ToString()))
		End With
		clientForm.cmb性別.SelectedIndex = 0

		' Handlers are attached with mIsIgnoreEvent raised, so nothing attached here can run a
		' reload during setup.
		Me.mIsIgnoreEvent = True
		AddHandler clientForm.cmbフロア.SelectedIndexChanged, AddressOf Me.クライアントForm_ChangeHistコンボ以外
		AddHandler clientForm.cmb性別.SelectedIndexChanged, AddressOf Me.クライアントForm_ChangeHistコンボ以外

		AddHandler clientForm.hist期間._MyTextChanged, AddressOf Me.クライアントForm_Change条件
		AddHandler clientForm.MySelectYomi1._MySelectYomi, AddressOf Me.クライアントForm_よみClick
		Me.mIsIgnoreEvent = False

		'部屋情報の確定の前に行う
		'-----------------
		Dim list As List(Of Myビュー_施設利用管理_空床管理.Myビュー_日常業務デイ_施設系_Data) = New List(Of Myビュー_施設利用管理_空床管理.Myビュー_日常業務デイ_施設系_Data)()

		Dim firstDay As DateTime = clientForm.Myビュー_日常業務デイ1.対象日
		Dim item As Myビュー_施設利用管理_空床管理.Myビュー_日常業務デイ_施設系_Data = New Myビュー_施設利用管理_空床管理.Myビュー_日常業務デイ_施設系_Data

		Dim adoObj As cAdo
		' Each room row can hold up to four bed slots; a blank ベッド区分 skips that slot, so a room
		' with slots 1 and 3 filled yields two items.
		For Each adoObj In New SelectAll("M_登録情報_部屋", "", "", Nothing)
			Dim code As String = fc.s文字関係.DecodeChar(adoObj.GetString("コード"), True)
			Dim bddKbnAry As String()
			Dim name As String = fc.s文字関係.DecodeChar(adoObj.GetString("部屋名称"), True)
			Dim z As Integer

			bddKbnAry = New String() {fc.s文字関係.DecodeChar(adoObj.GetString("ベッド区分1"), True),
				fc.s文字関係.DecodeChar(adoObj.GetString("ベッド区分2"), True),
				fc.s文字関係.DecodeChar(adoObj.GetString("ベッド区分3"), True),
				fc.s文字関係.DecodeChar(adoObj.GetString("ベッド区分4"), True)}

			For z = 0 To bddKbnAry.Length - 1
				If "" = bddKbnAry(z) Then Continue For

				' The item key is code & "." & (z+1), because + binds tighter than &; room code
				' "A101" with slot index 1 gives "A101.2". Mid(code, 2, 1) passes the code's
				' second character, which is "1" for "A101".
				item.Add部屋情報(list, code & "." & z + 1, Mid(code, 2, 1), name, bddKbnAry(z))
			Next
		Next
		' The rows must be in place before make部屋情報データ, since Add予約情報 attaches reservations to
		' these items by key.
		clientForm.Myビュー_日常業務デイ1.Items = list

		'実行は後ろ
		'-------------============
		Call Me.make部屋情報データ()


		clientForm = Nothing

	End Sub

	''' <summary>
	''' Shows the controls, starts a one-second timer for the clock, and turns on extra day data in
	''' the calendar before the first full reload.
	''' </summary>
	Public Overrides Sub クライアントForm_Myプログラム開始()
		Dim clientForm As f施設利用管理_空床管理 = Me.クライアントForm
		Dim lstSysControl As List(Of Control) = Nothing
		Me.初期処理前_コントロール全表示(lstSysControl)


		clientForm.Timer1.Interval = 1000
		clientForm.Timer1.Enabled = True

		clientForm.dateカレンダー._MyIsExtraデータ表示 = True

		Call Me.Renewデイスケジュール_ビュー()

		clientForm = Nothing
	End Sub

	''' <summary>
	''' A reading-index (yomi) click only reloads; the selected index itself is read back inside
	''' Renewデイスケジュール_ビュー.
	''' </summary>
	Private Sub クライアントForm_よみClick(ByVal yomi As Integer)
		If Me.mIsIgnoreEvent Then Exit Sub

		Call クライアントForm_Change条件(Nothing, Nothing)
	End Sub

	Private Sub クライアントForm_btn月次報告集計資料作成Click(sender As Object, e As EventArgs)
		Dim obj月次報告書 As New c入居管理_在所者集計表
		obj月次報告書.exec入居者集計表印刷()
	End Sub

	''' <remarks>空床状況にあっては、すべてコンボボックスは同一のもの</remarks>
	Private Sub クライアントForm_ChangeHistコンボ以外(ByVal sender As Object, ByVal e As System.EventArgs)
		' Changing the floor or gender combo clears the period history box before reloading, so
		' the period filter does not carry over to the new selection.
		If Me.mIsIgnoreEvent Then Exit Sub

		'hist期間の値を強制クリア
		If "" <> Me.クライアントForm.hist期間._Myデータ取得または設定 Then
			Me.クライアントForm.hist期間._Myデータ保存("")
		End If

		Call Me.クライアントForm_Change条件(sender, e)
	End Sub
	Private Sub クライアントForm_Change条件(ByVal sender As Object, ByVal e As System.EventArgs)
		If Me.mIsIgnoreEvent Then Exit Sub

		Call Me.Renewデイスケジュール_ビュー()

	End Sub


	''' <summary>
	''' Copies every filter from the form into the view (day, floor, period, gender, reading),
	''' rebuilds the reservation data, and redraws the view and calendar.
	''' </summary>
	Public Sub Renewデイスケジュール_ビュー()
		Dim clientForm As f施設利用管理_空床管理 = Me.クライアントForm
		' The previous flag value is saved and restored rather than reset, so a call made while
		' events are already suppressed leaves them suppressed.
		Dim is前 As Boolean = Me.mIsIgnoreEvent
		Me.mIsIgnoreEvent = True

		With Me.クライアントForm.Myビュー_日常業務デイ1
			.対象日 = Me.クライアントForm.dateカレンダー._Myクリック年月日
			If Me.クライアントForm.cmbフロア.SelectedItem IsNot Nothing Then .絞込み_フロア情報 = DirectCast(Me.クライアントForm.cmbフロア.SelectedItem, cComboData).内部キー
			' The period text is turned into an integer filter by ToInt; an empty box, as set by
			' the clear calls elsewhere, gives whatever ToInt returns for blank text.
			.絞込み_期間 = ToInt(Me.クライアントForm.hist期間._Myデータ取得または設定, False)

			' The gender filter starts as undefined and is set only when the selected key equals
			' the 男性のみ or 女性のみ enum name, so "(指定なし)" keeps it undefined.
			.絞込み_性別 = en.部屋情報_性別._未定義
			If DirectCast(Me.クライアントForm.cmb性別.SelectedItem, cComboData).内部キー = en.部屋情報_性別.男性のみ.ToString() Then
				.絞込み_性別 = en.部屋情報_性別.男性のみ
			End If
			If DirectCast(Me.クライアントForm.cmb性別.SelectedItem, cComboData).内部キー = en.部屋情報_性別.女性のみ.ToString() Then
				.絞込み_性別 = en.部屋情報_性別.女性のみ
			End If


			.絞込み_よみ = Me.クライアントForm.MySelectYomi1._よみIndex
		End With

		Call Me.make部屋情報データ()

		Me.クライアントForm.Myビュー_日常業務デイ1.Refresh()

		Me.クライアントForm_dateカレンダー_Refresh()

		' The floor combo is filled only once, from the floors found in the view items, with a
		' leading "(全フロア)" whose key is blank. Setting SelectedIndex here raises no reload because
		' events are still suppressed.
		If 0 = clientForm.cmbフロア.Items.Count Then
			With clientForm.cmbフロア.Items
				.Clear()
				.Add(New cComboData("(全フロア)", ""))
				For Each c As cComboData In Myビュー_施設利用管理_空床管理.Myビュー_日常業務デイ_施設系_Data.Makeフロア情報リスト(Me.クライアントForm.Myビュー_日常業務デイ1.Items)
					.Add(c)
				Next
			End With
			clientForm.cmbフロア.SelectedIndex = 0

		End If

		Me.mIsIgnoreEvent = is前

		clientForm = Nothing
	End Sub


	Private Sub List2MySelectList()
		Dim Ret As String = ""

	End Sub

	''' <summary>
	''' Drops the reference so the host can release the form; later handler calls would then find
	''' クライアントForm empty.
	''' </summary>
	Public Overrides Sub クライアントForm_Nothing()

		Me.クライアントForm = Nothing

	End Sub

	''' <remarks>文字列入力は不要のため、常にNothingを返す</remarks>
	Public Overrides Function Getデータ_基本() As cデータ_基本
		Return Nothing
	End Function

	Public Overrides Function Getフォーム_クライアント() As Form
		Return Me.クライアントForm
	End Function

	''データOKチェック　基本でなにもしないのであればすべてpass
	Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
		' There is no data input on this screen, so every check passes.
		Return True
	End Function

	''画面が最小化されたとき
	Private Sub クライアントForm_最小化(ByVal sender As Object, ByVal e As System.EventArgs)
		' Follows the form's visibility: the category list is shown when the form is visible and
		' hidden otherwise; with no form, nothing happens.
		If Me.クライアントForm Is Nothing Then
		ElseIf Me.クライアントForm.Visible Then
			Me.カテゴリ別共通リスト_通常表示()
		Else
			Me.カテゴリ別共通リスト_非表示()
		End If
	End Sub

	Private Sub AddHandler_Sub()
		Dim clientForm As f施設利用管理_空床管理 = Me.クライアントForm

		AddHandler clientForm.VisibleChanged, AddressOf Me.クライアントForm_最小化

		AddHandler clientForm.Timer1.Tick, AddressOf Me.クライアントForm_タイマー

		' Two handlers share the calendar's click event; クライアントForm_対象日Change only moves the view
		' date and clears the period box, while クライアントForm_カレンダーClick does the full reload.
		AddHandler clientForm.dateカレンダー._MyClick, AddressOf Me.クライアントForm_対象日Change
		AddHandler clientForm.dateカレンダー._MyClick, AddressOf Me.クライアントForm_カレンダーClick
		' Month and year buttons all go to クライアントForm_Change条件, which reloads the view for the
		' calendar's current click date.
		AddHandler clientForm.dateカレンダー._My前月ボタン_Click, AddressOf Me.クライアントForm_Change条件
		AddHandler clientForm.dateカレンダー._My翌月ボタン_Click, AddressOf Me.クライアントForm_Change条件

		AddHandler clientForm.dateカレンダー._My前年ボタン_Click, AddressOf Me.クライアントForm_Change条件
		AddHandler clientForm.dateカレンダー._My翌年ボタン_Click, AddressOf Me.クライアントForm_Change条件

		'＜編集＞
		AddHandler clientForm.Myビュー_日常業務デイ1._Myビュー背景DoubleClick, AddressOf Me.クライアントForm_ビュー背景DoubleClick
		AddHandler clientForm.Myビュー_日常業務デイ1._My予約情報DoubleClick, AddressOf Me.クライアントForm_My予約情報DoubleClick

		AddHandler clientForm.btn月次報告集計資料作成.Click, AddressOf Me.クライアントForm_btn月次報告集計資料作成Click

		clientForm = Nothing
	End Sub

	Public Overrides Sub 利用者一覧リスト付き_ダイアログ_Closed()
		' Closing the user-list dialog restarts the screen (show, timer, reload) unless it
		' returned 閉じる_新規.
		If Run.利用者一覧リスト付き_ダイアログ_戻り値 = en.吹き出し_戻り値.閉じる_新規 Then

		Else
			Me.クライアントForm_Myプログラム開始()
		End If

	End Sub

	Private Sub クライアントForm_カレンダー年月Changing(ByVal sender As MyCalendar, ByRef isCancel As Boolean)
		Me.クライアントForm_Change条件(Nothing, EventArgs.Empty)

	End Sub
	''' <summary>
	''' Setting mOldTime to Nothing before calling the timer handler makes it redraw the time axis
	''' and bed count at once, instead of waiting up to a minute.
	''' </summary>
	Private Sub クライアントForm_対象日Change(ByVal sender As MyCalendar, ByVal clickDate As Date, dayList() As Boolean)
		If Me.mIs初期化中 Then Return

		Me.mOldTime = Nothing
		With Me.クライアントForm
			.Myビュー_日常業務デイ1.対象日 = clickDate

		End With

		Me.クライアントForm_タイマー(Nothing, Nothing)

		' Picking a new day clears the period filter text.
		Me.クライアントForm.hist期間._Myデータ保存("")

		'全再表示するメソッドは他のイベントにて
	End Sub
	Private Sub クライアントForm_dateカレンダー_Refresh()
		Me.クライアントForm.dateカレンダー.Refresh()
	End Sub

	''' <summary>
	''' Counts free beds for a target day. A bed key code.bno is built for each non-empty Ex_ベッドコード
	''' slot, and one matching key is removed for each reservation that overlaps the window from the
	''' target day to the target day plus the given number of days. A value of -1, or a window end
	''' past the fixed cutoff, makes the window end at the cutoff.
	''' </summary>
	Private Sub count空きベッド数(ByVal i対象日 As DateTime, ByVal i介護施設_日数 As Integer, ByVal iショート_日数 As Integer, ByRef o介護施設_ベッド数 As Integer, ByVal oショート_空きベッド数 As Integer)

		o介護施設_ベッド数 = 0
		oショート_空きベッド数 = 0

		' Round-tripping through 西暦YMD and DateJp.CDate rebuilds the date from its year, month and
		' day text.
		i対象日 = DateJp.CDate(fc.d日付関係.西暦YMD(i対象日))

		' DateSerial rolls an overflowing day into the next month, so target day 28 plus 6 days
		' gives day 34, which becomes early in the following month.
		Dim ex_Date As DateTime = DateSerial(Year(i対象日), Month(i対象日), fc.d日付関係.日付D_Int(i対象日) + i介護施設_日数)
		If -1 = i介護施設_日数 OrElse ex_Date > #4/30/2023# Then ex_Date = #4/30/2023#
		Dim ex_Short_Date As DateTime = DateSerial(Year(i対象日), Month(i対象日), fc.d日付関係.日付D_Int(i対象日) + iショート_日数)

		If -1 = iショート_日数 OrElse ex_Short_Date > #4/30/2023# Then ex_Short_Date = #4/30/2023#

		Dim 利用中の部屋リスト As New List(Of String)
		Dim Shortスケジュール用ベッドリスト As New List(Of String)

		' Two separate bed lists are built from the same rooms, one for each window length,
		' because a bed can be free in the short window and taken in the long one.
		For Each room As cデータ_NewType_登録_部屋情報 In mCashManager.mRoom
			If room Is Nothing Then Continue For

			Dim key_片方 As String = ""
			For bno As Integer = 1 To 4
				If "" <> room.Ex_ベッドコード(bno) Then
					利用中の部屋リスト.Add(room.コード & "." & bno)
					Shortスケジュール用ベッドリスト.Add(room.コード & "." & bno)
				End If
			Next
		Next

		Dim yoyaku As cデータ_予約情報
		For Each yoyaku In Me.m全予約データリスト
			' A reservation overlaps the window if the target day lies inside it, the window end
			' lies inside it, or it starts inside the window; the three tests together cover every
			' partial or full overlap.
			If (yoyaku.開始日 <= i対象日 AndAlso i対象日 <= yoyaku.終了日) OrElse (yoyaku.開始日 <= ex_Date AndAlso ex_Date <= yoyaku.終了日) OrElse (i対象日 <= yoyaku.開始日 AndAlso yoyaku.開始日 <= ex_Date) Then
				'見つかった予約の部屋を予約可能な部屋から除く
				Dim bed As String
				' Only the first matching key is removed and the loop exits at once, so removing
				' from the list while looping over it stops before the next step; a room key
				' listed once loses one slot per overlapping reservation.
				For Each bed In 利用中の部屋リスト
					If bed = yoyaku.FK_部屋コード Then
						利用中の部屋リスト.Remove(bed)
						Exit For
					End If
				Next
			End If

			If (yoyaku.開始日 <= i対象日 AndAlso i対象日 <= yoyaku.終了日) OrElse (yoyaku.開始日 <= ex_Short_Date AndAlso ex_Short_Date <= yoyaku.終了日) OrElse (i対象日 <= yoyaku.開始日 AndAlso yoyaku.開始日 <= ex_Short_Date) Then
				'見つかった予約の部屋を予約可能な部屋から除く
				Dim bed As String
				For Each bed In Shortスケジュール用ベッドリスト
					If bed = yoyaku.FK_部屋コード Then
						Shortスケジュール用ベッドリスト.Remove(bed)
						Exit For
					End If
				Next
			End If
		Next


		' Only o介護施設_ベッド数 is declared ByRef, so it is the only count that reaches the caller's
		' variable.
		o介護施設_ベッド数 = 利用中の部屋リスト.Count
		oショート_空きベッド数 = Shortスケジュール用ベッドリスト.Count

	End Sub


	''' <summary>
	''' Draws a vacancy mark on each calendar day button: "×" when no bed is free, grey "△" for 1 to
	''' 6 free beds, and grey "○" for more than 6. For example, pastCount 7 gives "○" and pastCount
	''' 0 keeps "×".
	''' </summary>
	Private Sub クライアントForm_カレンダーpaint直前のリスト(ByVal sender As MyButton, ByVal status As en.ボタン_表示状態, ByRef g3dList As Microsoft.VisualBasic.Collection)
		Const open文字 As String = "×"

		Dim chr As String = open文字
		Dim clr As Color = Color.Black

		Dim data As FCLib.g3D_Data = DirectCast(g3dList(1), FCLib.g3D_Data)
		' The button's position number comes from the digits after "MyButton" in its name; the day
		' number is the button's caption.
		Dim mY As Integer = ToInt(Mid(sender.Name, Len("MyButton") + 1), False)
		Dim mD As Integer = ToInt(sender._My文字列, False)

		' Positions 1 to 7 showing day 8 or later, and positions after 28 showing day 14 or
		' earlier, lie outside the displayed month's run of days, so no mark is drawn on them.
		If mY <= 7 AndAlso 8 <= mD Then Exit Sub

		If 28 < mY AndAlso mD <= 14 Then Exit Sub

		Dim firstDay As DateTime = d日付関係.月初(Me.クライアントForm.dateカレンダー._Myデフォルト年月)
		' Keeps the view's target month in step with the month the calendar is drawing, so the
		' counts below use that month.
		If d日付関係.西暦YM_Int(firstDay) <> d日付関係.西暦YM_Int(Me.クライアントForm.Myビュー_日常業務デイ1.対象日) Then
			Me.クライアントForm.Myビュー_日常業務デイ1.対象日 = firstDay
		End If

		Dim selectDay As DateTime = DateSerial(Year(firstDay), Month(firstDay), mD)
		If 27 = mD Then mD = mD

		Dim pastCount As Integer = 0
		Dim newCount As Integer = 0
		Dim item As New Myビュー_施設利用管理_空床管理.Myビュー_日常業務デイ_施設系_Data

		' The edition flags pick the counting rule: one edition uses count空きベッド数 with an
		' open-ended long window and a 6-day short window; the 老健版 edition asks the view data with
		' limits of 90 and 6; the others use a same-day short window.
		If Is生活介護版 Then
			If mD = 27 Then mD = mD

			Call Me.count空きベッド数(DateSerial(Year(firstDay), Month(firstDay), mD), -1, 0, pastCount, newCount)
		ElseIf Is特養版 Then

			Call Me.count空きベッド数(DateSerial(Year(firstDay), Month(firstDay), mD), -1, 6, pastCount, newCount)


		ElseIf Is老健版 Then
			item.Getベッド空き状況(Me.クライアントForm.Myビュー_日常業務デイ1.表示用_Items, selectDay, pastCount, newCount, 90, 6)

		Else
			Call Me.count空きベッド数(DateSerial(Year(firstDay), Month(firstDay), mD), -1, 0, pastCount, newCount)
		End If
		Dim 部屋数 = Me.クライアントForm.Myビュー_日常業務デイ1.表示用_Items.Count

		If 6 < pastCount Then
			chr = "○"
			clr = Color.FromArgb(128, 128, 128)

		ElseIf 1 <= pastCount Then
			chr = "△"
			clr = Color.FromArgb(128, 128, 128)

		End If

		data.文字列 = chr
		data.文字色 = clr

		' A clicked (selected) day is drawn in white text, whatever mark it shows.
		If status = en.ボタン_表示状態.クリック済み Then
			data.文字色 = Color.White
		End If

		data.文字表示位置 = en.表示位置.中央
		data.文字表示X座標 = 0
		data.文字表示Topマージン = 1
		data.文字フォント = gグラフィック関係.drawフォント作成("ＭＳ ゴシック", 16, False)

		' The updated entry is put first and the previous first entry second, so the caption layer
		' sits ahead of the original drawing data in the collection.
		Dim テンポラリー = g3dList(1)
		g3dList.Clear()
		g3dList.Add(data)
		g3dList.Add(テンポラリー)

	End Sub


	''' <summary>
	''' Moves the calendar's default month and day to the clicked date, resets the clock and reloads
	''' the view, then returns focus to the calendar so keyboard navigation continues.
	''' </summary>
	Private Sub クライアントForm_カレンダーClick(ByVal sender As MyCalendar, ByVal clickDate As Date, dayList() As Boolean)
		If Me.mIs初期化中 Then Return

		Me.mOldTime = Nothing
		With Me.クライアントForm
			.dateカレンダー._Myデフォルト年月 = d日付関係.月初(clickDate)
			.dateカレンダー._Myデフォルト日付 = d日付関係.日付D_Int(clickDate)
			.Myビュー_日常業務デイ1.対象日 = clickDate

		End With

		Me.クライアントForm_タイマー(Nothing, Nothing)

		Me.Renewデイスケジュール_ビュー()
		Me.クライアントForm.dateカレンダー.Focus()

	End Sub

	''' <summary>
	''' Re-entrancy guard: when True, the filter and combo handlers return at once. It is raised
	''' while the code itself changes controls, so those changes do not start nested reloads.
	''' </summary>
	Private mIsIgnoreEvent As Boolean
	''' <summary>
	''' Time of the last time-axis redraw; Nothing forces the next timer call to redraw.
	''' </summary>
	Private mOldTime As DateTime = Nothing
	Private mOldTime_Data As DateTime = Nothing
	''' <summary>
	''' Confirmed-reservation flag of the schedule last opened by double click.
	''' </summary>
	Private mIs予約確定済み As Boolean
	''' <summary>
	''' Reservation opened by double click; it is cleared when the service balloon closes.
	''' </summary>
	Private mSelected予約スケジュール As cデータ_予約情報
	Private mスケジュールの確定方法 As en.プランの確定方法
	''' <summary>
	''' Second half of a source stay, created by dbUpdateProc when a transfer ends before the source
	''' stay did; クライアントForm_サービス種類吹き出し_Closed_V4 adds it to the view and list after the DB update
	''' succeeds.
	''' </summary>
	Private m転室操作時に後半の期間の部屋スケジュール As cデータ_予約情報

	''' <summary>
	''' Runs every second. The clock panel is updated on each call, but the time axis and bed-count
	''' label are redrawn only when mOldTime is Nothing, 60 or more seconds have passed, or the
	''' seconds part of the current time text is "00".
	''' </summary>
	Private Sub クライアントForm_タイマー(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Dim clientForm As f施設利用管理_空床管理 = Me.クライアントForm

		Dim 和暦現在時刻 As String = d日付関係.和暦YMDHMS(d日付関係.当日(False))

		'時計の表示
		'-----------------
		clientForm.My日付表示パネル1._My日付 = d日付関係.当日(False)

		'*----------------
		'時間表示
		Dim flg As Boolean = mAdo.isNullDate(Me.mOldTime)

		Dim data_Flg As Boolean = mAdo.isNullDate(Me.mOldTime_Data)

		If flg = False Then
			Dim myDiff As Long = DateAndTime.DateDiff(DateInterval.Second, Me.mOldTime, d日付関係.当日(False))

			' The last two characters of the Japanese-era time text are the seconds, so the redraw
			' happens on the minute even if the previous one was slightly late.
			If 60 <= myDiff Or "00" = Mid(和暦現在時刻, Len(和暦現在時刻) - 1, 2) Then
				flg = True

				myDiff = DateAndTime.DateDiff(DateInterval.Second, Me.mOldTime_Data, d日付関係.当日(False))
				If 60 * 15 <= myDiff Then
					data_Flg = True
				End If
			End If
		End If

		If flg Then
			clientForm.Myビュー_日常業務デイ1.Set時間軸(d日付関係.当日(False))
			Me.mOldTime = d日付関係.当日(False)


			Dim 部屋数 = Me.クライアントForm.Myビュー_日常業務デイ1.Items.Count

			' The label shows the number of view rows, which is one per bed slot, formatted with
			' "##0"; for example, 42 rows give "ベッド数：42 床".
			clientForm.lbl件数_全スケジュール.Text = "ベッド数：" & Format(部屋数, "##0") & " 床"

		End If

		clientForm = Nothing
	End Sub

	''' <summary>
	''' Adds to the bed rows every reservation that overlaps the view's month, then recomputes the
	''' admission, discharge and transfer flags for that month.
	''' </summary>
	Private Sub make部屋情報データ()
		Dim newItem As New Myビュー_施設利用管理_空床管理.Myビュー_日常業務デイ_施設系_Data
		Dim items As List(Of Myビュー_施設利用管理_空床管理.Myビュー_日常業務デイ_施設系_Data) = Me.クライアントForm.Myビュー_日常業務デイ1.Items

		Dim mS As DateTime
		Dim [mE] As DateTime
		' The month runs from mS to mE, and the comparisons below use the day after mE as an
		' exclusive bound, so anything on the last day, including a time part, still counts.
		mS = fc.d日付関係.月初(Me.クライアントForm.Myビュー_日常業務デイ1.対象日)
		[mE] = fc.d日付関係.月末(mS)


		Dim IsIf保険表示取得 As Boolean = False

		Dim 初期値なし予約リスト As New List(Of cデータ_予約情報)()


		Dim RSV As cデータ_予約情報
		For Each RSV In Me.m全予約データリスト
			Dim riyosya As cCashRiyosya

			'期間外の場合はスキップ
			'----------------------
			If (mS <= RSV.開始日 AndAlso RSV.開始日 < fc.d日付関係.翌日または前日([mE], 1)) OrElse
				(mS <= RSV.終了日 AndAlso RSV.終了日 < fc.d日付関係.翌日または前日([mE], 1)) OrElse
				(RSV.開始日 <= mS AndAlso mS < fc.d日付関係.翌日または前日(RSV.終了日, 1)) Then
			Else
				' A reservation is kept if it starts in the month, ends in the month, or starts
				' before the month and runs past mS; anything else is skipped.
				Continue For
			End If

			Dim Sei As String

			Sei = RSV.利用者名
			riyosya = mCashManager.Get利用者情報(RSV.FK_利用者)
			' A reservation that names a user missing from the cache is left out of the view; one
			' with no user at all is kept and named from its own stored text.
			If "" <> RSV.FK_利用者 AndAlso "" = riyosya.PK_Key Then
				Continue For
			End If

			Dim enmType As en.部屋情報_性別

			enmType = en.部屋情報_性別.男女共用
			' For a known user, gender comes from the user record ("男" means male, anything else
			' female) and the display name becomes the user's simei; without a user, the
			' reservation's own 性別 text is checked for "男" or "女".
			If "" <> riyosya.PK_Key Then

				If InStr(riyosya.seibetu, "男") > 0 Then
					enmType = en.部屋情報_性別.男性のみ
				Else
					enmType = en.部屋情報_性別.女性のみ
				End If
				Sei = riyosya.simei
			Else
				'スケジュールに文字列で残っている場合
				If InStr(RSV.性別, "男") > 0 Then
					enmType = en.部屋情報_性別.男性のみ
				ElseIf InStr(RSV.性別, "女") > 0 Then
					enmType = en.部屋情報_性別.女性のみ
				End If
			End If


			' This writes the name into the shared reservation object itself, so the entry in
			' m全予約データリスト also carries the name afterwards.
			RSV.利用者名 = Sei

			'マスタ部屋情報が存在しない場合の課題は後ほど
			'----------------------------------------------------
			newItem.Add予約情報(items, RSV)

			' Reservations whose first initial-value item is empty are collected into a local
			' list.
			If "" = RSV.初期値項目01 Then
				初期値なし予約リスト.Add(RSV)
			End If


		Next


		' Flags are recomputed over the whole list, but only reservations that start or end in the
		' view's month can be marked as a transfer.
		Call Me.s_Set入退所または転室情報()

		' The scroll is reset before the refresh so the top-left of the view shows the new data.
		Me.クライアントForm.Myビュー_日常業務デイ1.VScrollBar1.Value = 0
		'そうしないと全体の表示情報の左上が反映しないため！！
		Me.クライアントForm.Myビュー_日常業務デイ1.Refresh()


	End Sub

	Private Sub s_Set入退所または転室情報()
		' Instance wrapper that passes the displayed month as a YYYYMM integer along with the full
		' reservation list.
		Call c施設利用管理_New加算見直し_入所期間管理.s_set入退所または転室情報Sub(d日付関係.西暦YM_Int(Me.クライアントForm.Myビュー_日常業務デイ1.対象日), Me.m全予約データリスト)
	End Sub

	''' <summary>
	''' <ul>
	''' <li>すべてのサービス予約情報に対して入所日、退所日にフラグをセットするスタティックなメソッド</li>
	''' </ul>
	''' </summary>
	''' <param name="i対象年月YYYYMM_Int">対象年月</param>
	''' <param name="iリスト">すべてのリスト</param>
	''' <remarks></remarks>
	Public Shared Sub s_Set入退所または転室情報(ByVal i対象年月YYYYMM_Int As Integer, ByVal iリスト As List(Of cデータ_予約情報))
		Call c施設利用管理_New加算見直し_入所期間管理.s_set入退所または転室情報Sub(i対象年月YYYYMM_Int, iリスト)
	End Sub
	''' <summary>
	''' For each reservation, decides whether its start is an admission or a transfer-in, and
	''' whether its end is a discharge or a transfer-out. It looks for another reservation of the
	''' same user, with the same short-stay kind, that ends the day before this one starts (or
	''' starts the day after this one ends).
	''' </summary>
	Private Shared Sub s_set入退所または転室情報Sub(ByVal i対象年月_YYYYMM_Int As Integer, ByVal iリスト As List(Of cデータ_予約情報))

		Dim rsv As cデータ_予約情報
		Dim riy As cCashRiyosya

		For Each rsv In iリスト

			With rsv

				riy = mCashManager.Get利用者情報(.FK_利用者)
				._pIs開始日は入所日 = False
				._pIs終了日は退所日 = False

				' Only a start or end that falls in the target month is checked; for dates in
				' other months all four flags stay False.
				._pIs開始日は転室日 = (i対象年月_YYYYMM_Int = d日付関係.西暦YM_Int(.開始日)) AndAlso Not ._pIs開始日は入所日
				._pIs終了日は転室日 = (i対象年月_YYYYMM_Int = d日付関係.西暦YM_Int(.終了日)) AndAlso Not ._pIs終了日は退所日

				._p転室元_部屋ベッド情報 = ""
				._p転室先_部屋ベッド情報 = ""

				Dim std As String
				std = ""

				Dim Is一致 As Boolean
				Dim rsv_src As cデータ_予約情報

				If ._pIs開始日は転室日 = True Then
					Is一致 = False

					' The match is on date text from 西暦YMD, so time parts do not matter. Example:
					' a stay ending on day 14 matches a stay for the same user starting on day 15.
					For Each rsv_src In iリスト
						'終了日の翌日が開始日と同一で
						std = d日付関係.西暦YMD(d日付関係.翌日または前日(rsv_src.終了日, 1))

						' A reservation counts as short stay when its 利用形態 contains "ショート"; a
						' short stay and a long stay never link to each other.
						Dim is_短期入所src As Boolean = 0 < InStr(rsv.利用形態, "ショート")
						Dim is_短期入所dst As Boolean = 0 < InStr(rsv_src.利用形態, "ショート")


						If (d日付関係.西暦YMD(rsv.開始日) = std) AndAlso (rsv.FK_利用者 = rsv_src.FK_利用者 AndAlso is_短期入所src = is_短期入所dst) Then
							' A touching stay in the same bed is treated as one continuous stay,
							' so neither admission nor transfer is flagged.
							If .FK_部屋コード = rsv_src.FK_部屋コード Then
								'同一部屋コードの場合は期間が続いているため、入所・転室とはしない
								._pIs開始日は入所日 = False
								._pIs開始日は転室日 = False
							Else
								Dim target As cデータ_NewType_登録_部屋情報 = mCashManager.Get部屋情報(rsv_src.FK_部屋コード)
								' The bed number is the last character of the room key, so
								' "A101.2" gives "2". The source text is built from the room's
								' building, floor, room name and that bed's code.
								Dim bedCode As String = Mid(rsv_src.FK_部屋コード, Len(rsv_src.FK_部屋コード), 1)
								rsv._p転室元_部屋ベッド情報 = target.棟名 & " " & target.フロア情報 & " " & target.部屋名称 & " " & target.Ex_ベッドコード(bedCode)
							End If

							Is一致 = True
							Exit For
						End If
					Next

					' With no touching predecessor, the start is an admission rather than a
					' transfer.
					If Is一致 = False Then
						'通常開始日と転室の場合は重ならないため。
						._pIs開始日は入所日 = True
						._pIs開始日は転室日 = False
					End If
				End If

				' Mirrors the start check: a following stay starting the day after this end makes
				' the end a transfer-out to a different bed; if there is none, it is a discharge.
				If ._pIs終了日は転室日 = True Then
					Is一致 = False

					For Each rsv_src In iリスト
						std = d日付関係.西暦YMD(d日付関係.翌日または前日(rsv_src.開始日, -1))

						Dim is_短期入所src As Boolean = 0 < InStr(rsv.利用形態, "ショート")
						Dim is_短期入所dst As Boolean = 0 < InStr(rsv_src.利用形態, "ショート")

						If (d日付関係.西暦YMD(rsv.終了日) = std) AndAlso (rsv.FK_利用者 = rsv_src.FK_利用者 AndAlso is_短期入所src = is_短期入所dst) Then

							If .FK_部屋コード = rsv_src.FK_部屋コード Then
								._pIs終了日は退所日 = False
								._pIs終了日は転室日 = False
							Else
								Dim target As cデータ_NewType_登録_部屋情報 = mCashManager.Get部屋情報(rsv_src.FK_部屋コード)
								Dim bedCode As String = Mid(rsv_src.FK_部屋コード, Len(rsv_src.FK_部屋コード), 1)

								rsv._p転室先_部屋ベッド情報 = target.棟名 & " " & target.フロア情報 & " " & target.部屋名称 & " " & target.Ex_ベッドコード(bedCode)
							End If

							Is一致 = True
							Exit For
						End If
					Next

					If Is一致 = False Then
						._pIs終了日は退所日 = True
						._pIs終了日は転室日 = False

					End If
				End If
			End With
		Next
	End Sub

	''' <summary>
	''' 部屋情報より、対象年月の予約情報を読み込む
	''' </summary>
	''' <param name="i対象年月YYYYMM_Int"></param>
	''' <param name="adoObj"></param>
	''' <returns></returns>
	''' <remarks>
	''' <ul>
	''' <li>
	''' 転室時に送迎加算が「往復」－>「送のみ」
	''' </li>
	''' </ul>
	''' </remarks>
	Public Shared Function f_Load部屋情報(ByVal i対象年月YYYYMM_Int As Integer, Optional ByVal adoObj As cAdo = Nothing) As List(Of cデータ_予約情報)
		' Loads only the reservations overlapping one month and sets their flags against that
		' month's list. Unlike the screen, which compares against every reservation, this compares
		' only within the month's rows.
		Dim rsvオブジェクト As cデータ_予約情報
		Dim list As New List(Of cデータ_予約情報)()


		' When no connection object is given, the shared sequential ADO object is used.
		If adoObj Is Nothing Then
			adoObj = AdoObj_Seq
		End If

		Dim 対象年月FirstDay As DateTime
		Dim 対象年月LastDay As DateTime
		対象年月FirstDay = d日付関係.西暦YM_Int2Date月初(i対象年月YYYYMM_Int)
		対象年月LastDay = d日付関係.月末_最終時間(対象年月FirstDay)


		' SQL overlap test: the start is in the month, the end is in the month, or the first day
		' of the month lies within the stay. The last day bound is the month end at its final
		' time, so a time part on the last day still matches.
		For Each rsvDAdo As cAdo In New SelectAll("T_入居管理_入居期間管理_部屋予約情報", String.Format("(([開始日] Between '{0}' And '{1}') Or " & "([終了日] Between '{0}' And '{1}') Or " & "('{0}' Between [開始日] And [終了日]))", 対象年月FirstDay, 対象年月LastDay), "[開始日], [終了日]", adoObj)
			rsvオブジェクト = New cデータ_予約情報

			rsvオブジェクト.LoadData_Ado(rsvDAdo)

			list.Add(rsvオブジェクト)
		Next

		Call c施設利用管理_New加算見直し_入所期間管理.s_set入退所または転室情報Sub(i対象年月YYYYMM_Int, list)


		Return list

	End Function


	''' <summary>
	''' 予約情報吹き出しの表示を確実に行うメソッド
	''' </summary>
	''' <param name="sender"></param>
	''' <param name="Selected予約スケジュール"></param>
	''' <remarks>
	''' <ul>
	''' <li>単一の吹き出し予約情報に関しては、ユーザーコントールのものを利用する。</li>
	''' </ul>
	''' </remarks>
	Private Sub クライアントForm_My予約情報DoubleClick(ByVal sender As Myビュー_施設利用管理_空床管理, ByVal Selected予約スケジュール As cデータ_予約情報)

		'利用者にフォーカスを合わせる
		Call m利用者リスト.s_利用者リスト_行を選択(Selected予約スケジュール.FK_利用者)

		' The selected schedule is kept so that クライアントForm_サービス種類吹き出し_Closed_V4 can clear it when
		' the balloon closes.
		Me.mSelected予約スケジュール = Selected予約スケジュール


		Dim newControl As New cV4_吹き出し_New予約_部屋(Selected予約スケジュール)

		Me.mIs予約確定済み = Selected予約スケジュール.予約確定フラグ

		' The balloon is shown for the existing reservation; saving or deleting comes back through
		' クライアントForm_サービス種類吹き出し_Closed_V4.
		Call Run.Show予約情報吹き出し(newControl)

	End Sub


	''' <summary>指定ベッドに対しての予約新規</summary>
	''' <param name="行Idx"></param>
	''' <param name="日付"></param>
	''' <remarks></remarks>
	Private Sub クライアントForm_ビュー背景DoubleClick(ByVal 行Idx As Integer, ByVal 日付 As Integer)
		' Rows outside the view's item range, such as a double click below the last bed, are
		' ignored. The day number is combined with the view's year and month to form the start
		' date.
		If 0 <= 行Idx AndAlso 行Idx < Me.クライアントForm.Myビュー_日常業務デイ1.Items.Count Then
			Dim view As Myビュー_施設利用管理_空床管理 = Me.クライアントForm.Myビュー_日常業務デイ1
			Call Show吹き出し_予約(view.Items(行Idx).コード, DateSerial(Year(view.対象日), Month(view.対象日), 日付))
			view = Nothing
		End If
	End Sub
	Private Sub Show吹き出し_予約(ByVal iFK_部屋コード As String, ByVal i開始日 As DateTime)

		Dim i複数予約 As Boolean = False
		Dim i訪問予約 As cデータ_予約情報 = Nothing

		Dim 部屋 As cデータ_NewType_登録_部屋情報 = mCashManager.Get部屋情報(iFK_部屋コード)
		' A new reservation balloon for the bed key and start date, with no multiple-booking flag
		' and no visit reservation; whether the room is free is checked when the reservation is
		' saved.
		Dim newYoyaku As New cV4_吹き出し_New予約_部屋(iFK_部屋コード, i開始日, i複数予約, i訪問予約)

		'部屋使用中の判断はsave時にする
		'-----------------
		Call Run.Show予約情報吹き出し(newYoyaku)

	End Sub

	''' <summary>サービス区分の選択後</summary>
	''' <param name="iスケジュールデータ_基本"></param>
	''' <remarks>
	''' <ul>
	''' <li>DB操作と表示関連を統合する</li>
	''' </ul>
	''' </remarks>
	Public Overrides Sub サービス種類吹き出し_Closed_V4(ByRef iスケジュールデータ_基本 As cV4_請求_基本)

		' Nothing is done when the balloon left no reservation object.
		If Run.吹き出し_予約_スケジュール Is Nothing Then Return

		Dim 直前の選択予約 As cデータ_予約情報 = Me.mSelected予約スケジュール
		'----------------------------------
		Me.mSelected予約スケジュール = Nothing

		Dim isViewに更新フラグ As Boolean = False


		Dim tmpAdo As cAdo = fc.AdoObj_Upd
		If en.吹き出し_戻り値.保存 = Run.サービス種類吹き出し_戻り値 Then
			' Cleared before the update, so a value left from an earlier transfer is never added
			' twice; dbUpdateProc sets it again when this save splits a stay.
			Me.m転室操作時に後半の期間の部屋スケジュール = Nothing

			' All DB work runs inside LockありのDB更新. If it returns False, the method returns before
			' the in-memory list or the view is touched.
			If tmpAdo.LockありのDB更新(AddressOf dbUpdateProc) = False Then
				Return
			End If

			Dim str As String = ""
			Dim rsv As cデータ_予約情報 = Run.吹き出し_予約_スケジュール
			Dim room As cデータ_NewType_登録_部屋情報 = mCashManager.Get部屋情報(rsv.FK_部屋コード)
			Dim riyo As cCashRiyosya = mCashManager.Get利用者情報(rsv.FK_利用者)

			str &= room.棟名 & room.部屋名称 & "(" & rsv.FK_部屋コード & ") " & rsv.利用者名 & "(" & riyo.PK_Key & ")"
			str &= " " & d日付関係.和暦YMD(rsv.開始日, False) & "～" & d日付関係.和暦YMD(rsv.終了日, False)
			str &= " " & rsv.利用形態 & " " & rsv.ベッドの種類

			str &= " " & CStr(IIf(rsv.予約確定フラグ, "予約確定", "未確定"))
			If Not Run.吹き出し_転室元_スケジュール Is Nothing Then
				str &= " ※ " & Run.吹き出し_転室元_スケジュール.FK_部屋コード & " から 転室"
			End If
			'--------------
			str &= " 内容:" & rsv.f_Makeログ用_初期値項目内容()


			' A log line records the room, user, period, use type, bed type, confirmation state,
			' any transfer source and the initial-value contents, followed by the login user and
			' computer name.
			PropLog.PutLog("I", Run.MinorNo.ToString() & "<<保存>> ", " " & str & " <" & PropRes.LoginUserName & " " & fc.nネットワーク関係.コンピュータ名() & ">", "")

			Dim is既存フラグ As Boolean = False

			Dim i As Integer
			' The saved reservation replaces the entry with the same 更新キー in the in-memory list;
			' if there is none, it is appended as a new booking.
			For i = 0 To Me.m全予約データリスト.Count - 1
				Dim 予約データ As cデータ_予約情報
				予約データ = Me.m全予約データリスト(i)
				If 予約データ.更新キー = Run.吹き出し_予約_スケジュール.更新キー Then
					Me.m全予約データリスト(i) = Run.吹き出し_予約_スケジュール
					isViewに更新フラグ = True
					is既存フラグ = True
					Exit For
				End If
			Next

			If Not is既存フラグ Then
				Me.m全予約データリスト.Add(Run.吹き出し_予約_スケジュール)
				isViewに更新フラグ = True
			End If


			With Me.クライアントForm.Myビュー_日常業務デイ1
				Dim item As Myビュー_施設利用管理_空床管理.Myビュー_日常業務デイ_施設系_Data = New Myビュー_施設利用管理_空床管理.Myビュー_日常業務デイ_施設系_Data

				item.Add予約情報(.Items, Run.吹き出し_予約_スケジュール)
				' When the transfer split a stay, its second half is a new row, so it is added to
				' both the view and the full list.
				If Not Me.m転室操作時に後半の期間の部屋スケジュール Is Nothing Then
					item.Add予約情報(.Items, Me.m転室操作時に後半の期間の部屋スケジュール)
					Me.m全予約データリスト.Add(Me.m転室操作時に後半の期間の部屋スケジュール)
					isViewに更新フラグ = True
				End If

				If Not Run.吹き出し_転室元_スケジュール Is Nothing Then
					'転室元
					'----------------
					Dim is対象ができた As Boolean = False
					Dim newAdo As cAdo
					' If the source row still exists in the DB, dbUpdateProc shortened it, and the
					' updated object is re-added to the view. If it no longer exists, it was
					' deleted because both stays start on the same day, and it is removed from the
					' list and from the first view row that holds it.
					For Each newAdo In New SelectAll("T_入居管理_入居期間管理_部屋予約情報", mV4_Ado.SQL_検索_更新キー(Run.吹き出し_転室元_スケジュール.更新キー, False), "", tmpAdo)
						item.Add予約情報(.Items, Run.吹き出し_転室元_スケジュール)
						is対象ができた = True
					Next
					If Not is対象ができた Then
						Dim item2 As Myビュー_施設利用管理_空床管理.Myビュー_日常業務デイ_施設系_Data
						For Each item2 In Me.クライアントForm.Myビュー_日常業務デイ1.Items
							Dim 部屋スケジュール As cデータ_予約情報
							For Each 部屋スケジュール In item2.予約情報リスト
								If 部屋スケジュール.更新キー = Run.吹き出し_転室元_スケジュール.更新キー Then
									Me.m全予約データリスト.Remove(Run.吹き出し_転室元_スケジュール)
									item2.予約情報リスト.Remove(部屋スケジュール)
									isViewに更新フラグ = True
									is対象ができた = True
									Exit For
								End If
							Next
							If is対象ができた Then Exit For
						Next
					End If
				End If

				'空床状態は都度変更
				Me.s_Set入退所または転室情報()


				' Flags are recomputed above before the redraw, so the admission and transfer
				' marks reflect the new stays.
				.Refresh()
			End With
		ElseIf en.吹き出し_戻り値.削除 = Run.サービス種類吹き出し_戻り値 Then
			' Delete path: the row is removed under the DB lock first, and the in-memory state is
			' changed only if that succeeds.
			If tmpAdo.LockありのDB更新(AddressOf dbDeleteProc) = False Then
				Return
			End If

			MsgBox("削除しました")

			Dim str As String = ""
			Dim rsv As cデータ_予約情報 = Run.吹き出し_予約_スケジュール
			Dim room As cデータ_NewType_登録_部屋情報 = mCashManager.Get部屋情報(rsv.FK_部屋コード)
			Dim riyo As cCashRiyosya = mCashManager.Get利用者情報(rsv.FK_利用者)

			str &= room.棟名 & room.部屋名称 & "(" & rsv.FK_部屋コード & ") " & riyo.PK_Key & "(" & riyo.simei & ")"
			str &= " " & d日付関係.和暦YMD(rsv.開始日, False) & "～" & d日付関係.和暦YMD(rsv.終了日, False)

			PropLog.PutLog("I", Run.MinorNo.ToString() & "<<削除>> ", " " & str & " <" & PropRes.LoginUserName & " " & fc.nネットワーク関係.コンピュータ名() & ">", "")

			With Me.クライアントForm.Myビュー_日常業務デイ1
				Dim item As New Myビュー_施設利用管理_空床管理.Myビュー_日常業務デイ_施設系_Data

				' The reservation is taken out of the view, and the flags are recomputed, before
				' it is removed from m全予約データリスト below.
				item.Remove予約情報(.Items, Run.吹き出し_予約_スケジュール)

				Me.s_Set入退所または転室情報()


				.Refresh()
			End With

			'　全データ
			'----------------
			Dim rsv2 As cデータ_予約情報
			' Only the first entry with the same 更新キー is removed, and the loop exits at once after
			' removing it.
			For Each rsv2 In Me.m全予約データリスト
				If rsv2.更新キー = Run.吹き出し_予約_スケジュール.更新キー Then
					Me.m全予約データリスト.Remove(rsv2)
					isViewに更新フラグ = True
					Exit For
				End If
			Next


		End If


		' The calendar marks depend on the reservation list, so the calendar is redrawn only when
		' the list changed.
		If isViewに更新フラグ Then
			Me.クライアントForm.dateカレンダー.Refresh()
		End If
		'-------------

	End Sub

	Private Function dbUpdateProc(ByVal adoObj As cAdo) As Boolean
		' Saves the balloon's reservation, deletes residence charges for days it no longer covers,
		' and, for a room transfer, splits or shortens the source stay; all of this runs on the
		' locked connection passed in. Returns False if a save fails.
		Dim isData追加済み As Boolean = False

		Dim IsプロパティID As Boolean = False
		With Run.吹き出し_予約_スケジュール
			' A reservation with no 更新キー is new: it gets a GUID, and IsプロパティID tells SaveData_Ado
			' to treat it as an insert.
			If "" = .更新キー Then
				.更新キー = System.Guid.NewGuid.ToString
				IsプロパティID = True
			End If
		End With


		Dim rsv As cデータ_予約情報
		rsv = Run.吹き出し_予約_スケジュール


		''開始日、　最終後日
		Dim date_Start As DateTime
		' A far-future value marks "no existing row". date_End stays Nothing, so for a new record
		' both shrink tests below are False and nothing is deleted.
		date_Start = DateJp.CDate(#12/31/2099#)
		Dim date_End As DateTime = Nothing

		With adoObj
			' The transport add-on is adjusted before the saved row is read, so the new values go
			' into the save below.
			Call Me.s_set送迎加算_転室(Run.吹き出し_転室元_スケジュール, rsv)

			'一旦既存の場合は更新前の開始日、終了日を求める
			'--------------------------

			.GetRs_Update("T_入居管理_入居期間管理_部屋予約情報", mV4_Ado.SQL_検索_更新キー(rsv.更新キー, False))

			' The old 開始日 and 終了日 are read from the existing row before it is overwritten, because
			' the deletion ranges are worked out from how the stay shrank.
			If Not .EOF Then
				date_Start = .GetDate("開始日")
				date_End = .GetDate("終了日")
			End If
		End With


		If Not rsv.SaveData_Ado(adoObj, IsプロパティID) Then
			Return False
		End If


		Dim Is居住月_開始年月 As Boolean = True
		Dim Is居住月_終了年月 As Boolean = True
		' For an existing confirmed stay, monthly residence charges in the old start or end month
		' are kept if the user still has any reservation in that month after this save. New or
		' unconfirmed stays never remove monthly charges.
		If date_Start <> #12/31/2099# AndAlso rsv.予約確定フラグ Then
			If Me.is指定年月でFK_利用者の部屋予約情報が存在する(adoObj, rsv.FK_利用者, d日付関係.西暦YM_Int(date_Start)) Then
				Is居住月_開始年月 = False
			End If

			If Me.is指定年月でFK_利用者の部屋予約情報が存在する(adoObj, rsv.FK_利用者, d日付関係.西暦YM_Int(date_End)) Then
				Is居住月_終了年月 = False
			End If
		Else
			'新規または仮予約中
			Is居住月_開始年月 = False
			Is居住月_終了年月 = False
		End If

		' If the stay now starts later, charges from the old start up to the day before the new
		' start are deleted. Example: an old start on day 1 and a new start on day 10 clear days 1
		' to 9.
		If date_Start < rsv.開始日 Then
			'部屋変更日(開始部分）
			Me.f_delete居住サービス_期間指定(adoObj, rsv.FK_利用者, date_Start, d日付関係.翌日または前日(rsv.開始日, -1), Is居住月_開始年月, False)
		End If

		If rsv.終了日 < date_End Then

			Dim tmpDate As DateTime = d日付関係.翌日または前日(rsv.終了日, 1)

			' When the freed days begin on the 1st of a month, the monthly charges of both edge
			' months are removed as well.
			If 1 = d日付関係.日付D_Int(tmpDate) Then
				'日付が1日の場合
				Is居住月_開始年月 = True
				Is居住月_終了年月 = True
			End If

			Call Me.f_delete居住サービス_期間指定(adoObj, rsv.FK_利用者, tmpDate, date_End, Is居住月_開始年月, Is居住月_終了年月)
		End If

		' Transfer: the new reservation takes over part of the source stay. If it ends before the
		' source did, the source is split, and a cloned second half covers the day after the new
		' end up to the old source end.
		If Not Run.吹き出し_転室元_スケジュール Is Nothing Then
			'転室の場合は期間を2つに分ける

			If Run.吹き出し_予約_スケジュール.終了日 < Run.吹き出し_転室元_スケジュール.終了日 Then
				Me.m転室操作時に後半の期間の部屋スケジュール = CType(Run.吹き出し_転室元_スケジュール.Clone(), cデータ_予約情報)
				' The transport add-on is adjusted again between the new stay and the second half,
				' so the pair gets matching one-way values.
				Call Me.s_set送迎加算_転室(rsv, Me.m転室操作時に後半の期間の部屋スケジュール)

				' The row is fetched and saved again so that changes made to rsv by the add-on
				' adjustment are written.
				Call adoObj.GetRs_Update("T_入居管理_入居期間管理_部屋予約情報", mV4_Ado.SQL_検索_更新キー(rsv.更新キー, False))
				'前半は更新
				If Not adoObj.EOF Then
					If Not rsv.SaveData_Ado(adoObj, IsプロパティID) Then
						Return False
					End If
				End If

				'後半は新規追加
				With Me.m転室操作時に後半の期間の部屋スケジュール
					' The second half gets a fresh GUID and is inserted as a new row through
					' SelectAppend.
					.更新キー = System.Guid.NewGuid.ToString
					.開始日 = d日付関係.翌日または前日(Run.吹き出し_予約_スケジュール.終了日, 1)
					.終了日 = Run.吹き出し_転室元_スケジュール.終了日

					Dim adoObj2 As cAdo
					For Each adoObj2 In New SelectAppend("T_入居管理_入居期間管理_部屋予約情報", adoObj)
						Call .SaveData_Ado(adoObj2, True)
					Next
				End With

			End If

			' If both stays start on the same day, nothing of the source stay remains, so its row
			' is deleted; otherwise it is cut to end the day before the new stay starts.
			If Run.吹き出し_転室元_スケジュール.開始日 = Run.吹き出し_予約_スケジュール.開始日 Then
				'開始日が同一の場合は転室元を削除、そうでない場合は更新
				Dim adoObj2 As cAdo
				For Each adoObj2 In New SelectUpdate("T_入居管理_入居期間管理_部屋予約情報", mV4_Ado.SQL_検索_更新キー(Run.吹き出し_転室元_スケジュール.更新キー, False), adoObj)
					adoObj2.Delete()
					adoObj2.Update()
				Next
			Else
				Dim adoObj2 As cAdo
				For Each adoObj2 In New SelectUpdate("T_入居管理_入居期間管理_部屋予約情報", mV4_Ado.SQL_検索_更新キー(Run.吹き出し_転室元_スケジュール.更新キー, False), adoObj)
					' This changes the shared source object in Run, which
					' クライアントForm_サービス種類吹き出し_Closed_V4 then re-adds to the view.
					Run.吹き出し_転室元_スケジュール.終了日 = d日付関係.翌日または前日(rsv.開始日, -1)
					Call Run.吹き出し_転室元_スケジュール.SaveData_Ado(adoObj2, False)
				Next
			End If

		End If

		Return True
	End Function

	''' <summary>
	''' True if the user has at least one reservation overlapping the given month, using the same
	''' three-way overlap test as f_Load部屋情報. It is called after the save or delete, so the current
	''' record's new state is what counts.
	''' </summary>
	Private Function is指定年月でFK_利用者の部屋予約情報が存在する(ByVal adoObj As cAdo, ByVal i利用者_利用者情報 As String, ByVal i指定月_YYYYMM_Int As Integer) As Boolean
		Dim adoResult As cAdo
		Dim ret As Boolean = False

		Dim 指定月 As DateTime = d日付関係.西暦YM_Int2Date月初(i指定月_YYYYMM_Int)

		For Each adoResult In New SelectUpdate("T_入居管理_入居期間管理_部屋予約情報", mV4_Ado.SQL_検索_FK_利用者(i利用者_利用者情報, False) & " And (" & mV4_Ado.SQL_検索_任意のキー_Between("開始日", d日付関係.西暦YMD(指定月), d日付関係.西暦YMDHMS(d日付関係.月末_最終時間(指定月))) & " Or " & mV4_Ado.SQL_検索_任意のキー_Between("終了日", d日付関係.西暦YMD(指定月), d日付関係.西暦YMDHMS(d日付関係.月末_最終時間(指定月))) & " Or ('" & d日付関係.西暦YMD(指定月) & "' Between [開始日] And [終了日]))", adoObj)
			ret = True
			Exit For
		Next

		Return ret
	End Function

	''' <summary>
	''' 送迎加算関係に限定している
	''' </summary>
	''' <param name="i転室元_部屋情報"></param>
	''' <param name="i転室先_部屋情報"></param>
	''' <remarks></remarks>
	Private Sub s_set送迎加算_転室(ByVal i転室元_部屋情報 As cデータ_予約情報, ByVal i転室先_部屋情報 As cデータ_予約情報)
		' Only the 送迎加算 value is handled. A value containing "送迎" becomes "3.迎えのみ" on the source
		' and "4.送りのみ" on the destination; otherwise a value containing "送" becomes "1.なし" and
		' "4.送りのみ". With no source stay or no destination stay, nothing changes.
		If i転室元_部屋情報 Is Nothing Then
		Else
			'転室元データの送迎加算を調べる
			Dim val As String = i転室元_部屋情報.f_GetString初期値項目(1, c利用者_プロパティ.enum加減算名称.送迎加算.ToString())

			If 0 < InStr(val, "送迎") Then
				If Not i転室先_部屋情報 Is Nothing Then
					i転室元_部屋情報.f_Set追加または変更(cデータ_予約情報.enum項目ID.加算, c利用者_プロパティ.enum加減算名称.送迎加算.ToString(), "3.迎えのみ", "", "")

					i転室先_部屋情報.f_Set追加または変更(cデータ_予約情報.enum項目ID.加算, c利用者_プロパティ.enum加減算名称.送迎加算.ToString(), "4.送りのみ", "", "")
				End If
			ElseIf 0 < InStr(val, "送") Then
				If Not i転室先_部屋情報 Is Nothing Then
					i転室元_部屋情報.f_Set追加または変更(cデータ_予約情報.enum項目ID.加算, c利用者_プロパティ.enum加減算名称.送迎加算.ToString(), "1.なし", "", "")

					i転室先_部屋情報.f_Set追加または変更(cデータ_予約情報.enum項目ID.加算, c利用者_プロパティ.enum加減算名称.送迎加算.ToString(), "4.送りのみ", "", "")
				End If
			End If
		End If


	End Sub

	Private Function dbDeleteProc(ByVal adoObj As cAdo) As Boolean
		' Deletes the balloon's reservation, then removes residence charges for its period and
		' refreshes the user's management info.
		Dim rsv As cデータ_予約情報 = Run.吹き出し_予約_スケジュール

		Dim isData追加済み As Boolean = False


		With adoObj
			.GetRs_Update("T_入居管理_入居期間管理_部屋予約情報", mV4_Ado.SQL_検索_更新キー(rsv.更新キー, False))
		End With

		If Not rsv.DeleteData_Ado(adoObj) Then
			Return False
		End If


		Dim Is居住月_開始年月 As Boolean = True
		Dim Is居住月_終了年月 As Boolean = True

		' As in dbUpdateProc, monthly charges of the start or end month are removed only for a
		' confirmed stay whose user has no other reservation left in that month.
		If rsv.予約確定フラグ Then

			If Me.is指定年月でFK_利用者の部屋予約情報が存在する(adoObj, rsv.FK_利用者, d日付関係.西暦YM_Int(rsv.開始日)) Then
				Is居住月_開始年月 = False
			End If
			If Me.is指定年月でFK_利用者の部屋予約情報が存在する(adoObj, rsv.FK_利用者, d日付関係.西暦YM_Int(rsv.終了日)) Then
				Is居住月_終了年月 = False
			End If

		Else
			Is居住月_開始年月 = False
			Is居住月_終了年月 = False
		End If

		' Residence charges are removed only in 居住モード and only for a confirmed stay.
		If Is居住モード Then
			If rsv.予約確定フラグ Then

				Dim 終了年月 As Integer = d日付関係.西暦YM_Int(rsv.終了日)
				Dim maxAdo As cAdo
				' Finds the latest 対象年月 at or before the stay's end month among the user's
				' residence rows.
				For Each maxAdo In New SelectSQL(cデータ_居住利用._TBL名, "Max([対象年月]) As MAX_対象年月", mV4_Ado.SQL_検索_FK_利用者(rsv.FK_利用者, False) & " And [対象年月] <= '" & 終了年月 & "'", "", adoObj)
					終了年月 = maxAdo.GetInt("MAX_対象年月")
					Exit For
				Next

				If Not mAdo.isNullInt(終了年月) Then
					Dim endDate As DateTime = rsv.終了日
					' If charges stop before the stay's end month, the deletion range is capped at
					' the end of that last charged month.
					If 終了年月 < d日付関係.西暦YM_Int(endDate) Then
						'対象年月より大きい場合
						endDate = d日付関係.西暦YM_Int2Date月末(終了年月)
					End If

					Call Me.f_delete居住サービス_期間指定(adoObj, rsv.FK_利用者, rsv.開始日, endDate, Is居住月_開始年月, Is居住月_終了年月)
				End If

			End If
		End If

		' Called after the deletes, on the same connection, so the user's info is rebuilt from the
		' updated data.
		Call mCashManager.Update管理情報_利用者基本(adoObj, rsv.FK_利用者, False)

		Return True
	End Function


	Public Overrides Sub bcカテゴリ別共通リスト_Refresh()

	End Sub

	''' <summary>
	''' リストクリック
	''' </summary>
	''' <param name="isCancel"></param>
	''' <remarks></remarks>
	Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)

		' Clicking the category list clears the period filter.
		Me.クライアントForm.hist期間._Myデータ保存("")

	End Sub

	Public Overrides Sub カテゴリ別共通リスト_Click(ByVal hokensyaNo As String)

	End Sub

	''' <summary>
	''' 居住サービスの期間指定削除
	''' </summary>
	''' <param name="adoObj"></param>
	''' <param name="iFK_利用者"></param>
	''' <param name="i開始日"></param>
	''' <param name="i終了日"></param>
	''' <param name="is開始月の月単位を削除する"></param>
	''' <param name="is終了月の月単位を削除する"></param>
	''' <returns></returns>
	Private Function f_delete居住サービス_期間指定(ByVal adoObj As cAdo, ByVal iFK_利用者 As String, ByVal i開始日 As DateTime, ByVal i終了日 As DateTime, Optional ByVal is開始月の月単位を削除する As Boolean = False, Optional ByVal is終了月の月単位を削除する As Boolean = False) As Boolean
		' Deletes one user's residence-charge rows for a date range in three passes: start month,
		' months strictly between, and end month. Day-unit and 随時 rows are removed only if their
		' day lies inside the range; monthly rows in the edge months are removed only when the
		' matching flag is set.
		Dim sql As New cSqlString

		' The user key has its single quotes doubled before it is placed inside the SQL string
		' literal.
		For Each adoResult As cAdo In New SelectUpdate(cデータ_居住利用._TBL名, String.Format("[FK_利用者] = '{0}' And [対象年月] = '{1}'", Replace(iFK_利用者, "'", "''"), d日付関係.西暦YM_Int(i開始日)), adoObj)
			Dim dataRef As New cデータ_居住利用

			dataRef.LoadData_Ado(adoResult)

			' In 居住モード, only rows whose paid-service master has an empty 対象_サービス種類, or one equal
			' to 5, are touched. The cache is chosen by month: below 201910 uses cデータ_登録_有料サービス,
			' otherwise the _201910 cache.
			If Is居住モード Then
				'居住モードの場合は対象サービス種類のみ
				'----------------
				Dim data対象サービスcsv As cデータ_登録_有料サービスBase = Nothing
				If d日付関係.西暦YM_Int(i開始日) < 201910 Then
					data対象サービスcsv = cデータ_登録_有料サービス.Find(dataRef.課金コード)
				Else
					data対象サービスcsv = cデータ_登録_有料サービス_201910.Find(dataRef.課金コード)
				End If
				If "" = data対象サービスcsv.対象_サービス種類 OrElse 5 = ToInt(data対象サービスcsv.対象_サービス種類, False) Then
				Else
					Continue For
				End If
			End If


			If dataRef._p課金単位 = cデータ_居住利用.en課金単位.日単位 OrElse dataRef._p課金単位 = cデータ_居住利用.en課金単位.随時 Then
				If d日付関係.Is期間の中に完全に含まれる(i開始日, i終了日, dataRef._対象年月日, dataRef._対象年月日) Then
					'同一年月

					Call adoResult.Delete()
					adoResult.Update()
				End If
			ElseIf dataRef._p課金単位 = cデータ_居住利用.en課金単位.月単位 Then
				' Monthly rows are collected by 更新キー and deleted together after the loop, instead
				' of inside the loop that reads them.
				If is開始月の月単位を削除する Then
					sql.Add(adoResult.GetString("更新キー"), "'", ",", "")
				End If

			End If
		Next

		If sql.IsEmpty Then
		Else
			Dim delAdo As cAdo
			For Each delAdo In New SelectUpdate(cデータ_居住利用._TBL名, sql.Text("更新キー", False, False), adoObj)
				delAdo.Delete()
				delAdo.Update()
			Next
		End If

		' The middle and end passes are skipped when the range stays within one month and the
		' end-month flag is off.
		If d日付関係.西暦YM_Int(i開始日) <> d日付関係.西暦YM_Int(i終了日) OrElse is終了月の月単位を削除する Then
			'同一年月の場合は処理の必要がない

			Dim 中間月Date As DateTime
			Dim 中間年月Date As DateTime
			中間月Date = d日付関係.翌月または前月(d日付関係.月初(i開始日), 1)
			中間年月Date = d日付関係.翌月または前月(d日付関係.月初(i終了日), -1)

			' There are middle months only when the month after the start is not later than the
			' month before the end. A start in month M and an end in M+3 gives M+1 to M+2;
			' adjacent months give none.
			If d日付関係.西暦YM_Int(中間月Date) <= d日付関係.西暦YM_Int(中間年月Date) Then
				'開始年月と終了年月の間の年月内にあるもの

				For Each adoResult As cAdo In New SelectUpdate(cデータ_居住利用._TBL名, String.Format("[FK_利用者] = '{0}' And [対象年月] Between '{1}' And '{2}'", Replace(iFK_利用者, "'", "''"), d日付関係.西暦YM_Int(中間月Date), d日付関係.西暦YM_Int(中間年月Date)), adoObj)
					Dim dataRef As New cデータ_居住利用
					dataRef.LoadData_Ado(adoResult)

					If Is居住モード Then
						Dim data対象サービスcsv As cデータ_登録_有料サービスBase = Nothing
						' The cache for middle months is chosen by the start month, not by each
						' row's own month.
						If d日付関係.西暦YM_Int(i開始日) < 201910 Then
							data対象サービスcsv = cデータ_登録_有料サービス.Find(dataRef.課金コード)
						Else
							data対象サービスcsv = cデータ_登録_有料サービス_201910.Find(dataRef.課金コード)
						End If
						If "" = data対象サービスcsv.対象_サービス種類 OrElse 5 = ToInt(data対象サービスcsv.対象_サービス種類, False) Then
						Else
							Continue For
						End If
					End If


					' Every filtered row in a middle month is deleted whatever its billing unit,
					' because the whole month lies inside the range.
					adoResult.Delete()
					adoResult.Update()
				Next
			End If

			' A fresh key list is used for the end month, so the start month's keys are not
			' deleted a second time.
			sql = New cSqlString
			For Each adoResult As cAdo In New SelectUpdate(cデータ_居住利用._TBL名, String.Format("[FK_利用者] = '{0}' And [対象年月] = '{1}'", Replace(iFK_利用者, "'", "''"), d日付関係.西暦YM_Int(i終了日)), adoObj)
				Dim dataRef As New cデータ_居住利用
				dataRef.LoadData_Ado(adoResult)

				If Is居住モード Then
					Dim data対象サービスcsv As cデータ_登録_有料サービスBase = Nothing
					If d日付関係.西暦YM_Int(i終了日) < 201910 Then
						data対象サービスcsv = cデータ_登録_有料サービス.Find(dataRef.課金コード)
					Else
						data対象サービスcsv = cデータ_登録_有料サービス_201910.Find(dataRef.課金コード)
					End If
					If "" = data対象サービスcsv.対象_サービス種類 OrElse 5 = ToInt(data対象サービスcsv.対象_サービス種類, False) Then
					Else
						Continue For
					End If
				End If

				If dataRef._p課金単位 = cデータ_居住利用.en課金単位.日単位 OrElse dataRef._p課金単位 = cデータ_居住利用.en課金単位.随時 Then
					If d日付関係.Is期間の中に完全に含まれる(i開始日, i終了日, dataRef._対象年月日, dataRef._対象年月日) Then
						'同一年月
						Call adoResult.Delete()
						adoResult.Update()
					End If
				ElseIf dataRef._p課金単位 = cデータ_居住利用.en課金単位.月単位 Then
					' End-month monthly rows are collected only when is終了月の月単位を削除する is True. When
					' start and end are in the same month, this pass visits that same month again.
					If is終了月の月単位を削除する Then
						sql.Add(adoResult.GetString("更新キー"), "'", ",", "")
					End If

				End If
			Next

			If sql.IsEmpty Then
			Else
				Dim delAdo As cAdo
				For Each delAdo In New SelectUpdate(cデータ_居住利用._TBL名, sql.Text("更新キー", False, False), adoObj)
					delAdo.Delete()
					delAdo.Update()
				Next
			End If
		End If

		Return True
	End Function


End Class
