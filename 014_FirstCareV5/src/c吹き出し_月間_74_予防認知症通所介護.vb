' Drives one pop-up edit form for a monthly or weekly day-care schedule entry and keeps the
' schedule data in step with it. New builds the form and wires the checkbox handlers. It also
' loads per-day care levels and locks from service records. Then クライアントForm_Myプログラム開始 runs 初期表示処理,
' which copies the schedule's stored flags into the checkboxes and runs the first recalculation.
' After that, every checkbox, time or calendar change goes through InvokeScreen2Data. It writes
' the checkbox states back as "1.…"/"2.…" strings, checks for time overlaps, and rebuilds the
' schedule with its unit count. The shared flag mIsScreen2Dataの処理中 starts True so that events
' raised during setup are ignored, and it is cleared only once the initial display is loaded.
Imports FCLib
Imports FCLib.fc

Public Class c吹き出し_月間_74_予防認知症通所介護
	Inherits FirstCareV5.c吹き出し_画面_共通

	''' <summary>
	''' Created in New. Every 画面_ property returns one of its controls, and クライアントForm_Nothing drops
	''' the reference.
	''' </summary>
	Public WithEvents クライアントForm As f吹き出し_74_予防認知症通所介護


	''' <summary>
	''' Holds the control list, user information and current schedule. Its スケジュールデータ is replaced by
	''' a freshly built schedule after each recalculation that finds no overlap.
	''' </summary>
	Public mData As c吹き出し_データ_共通
	''' <summary>
	''' Indexed by day of month 1 to 31, with index 0 unused. Createサービス種類別スケジュール takes the entry
	''' for the day of the service start date.
	''' </summary>
	Dim m要介護度リスト(31) As String
	''' <summary>
	''' ReDim'd to 32 elements in New. It stays all False when no 提供票 list is passed and is handed
	''' to 初期表示_共通.
	''' </summary>
	Dim m提供票日付リスト() As Boolean
	Dim mIs新規スケジュール As Boolean

	''' <summary>
	''' Starts True so CheckedChanged and time-change events fired while the form is being filled do
	''' nothing. InvokeScreen2Data also sets it while it runs, so nested calls return at once
	''' instead of recursing.
	''' </summary>
	Private mIsScreen2Dataの処理中 As Boolean = True
	''' <summary>
	''' Facility defaults are stored by クライアントForm_事業所選択後のデフォルト値を設定. For the string ones, a first
	''' character of "2" is treated as the setting being on.
	''' </summary>
	Dim m開始時間_デフォルト値 As DateTime
	Dim m終了時間_デフォルト値 As DateTime
	Dim m時間延長体制_デフォルト値 As String
	Dim m個別機能訓練_デフォルト値 As String
	Dim m入浴介助_デフォルト値 As String
	Dim m栄養マネジメント_デフォルト値 As String
	Dim m口腔機能_デフォルト値 As String

	''' <summary>
	''' Filled ByRef by s_Check通所系_記録関連 and indexed by day. Any non-Nothing entry makes
	''' クライアントForm_Clickカレンダー日付_クリック前 cancel a click on that day.
	''' </summary>
	Dim m記録_〆() As cデータ_サービス開始終了記録
	Dim m記録_入浴介助加算() As cデータ_入浴記録
	''' <summary>
	''' Set by the same shared call. 初期表示処理 uses these to disable the time boxes and the checkboxes
	''' once recorded data exists.
	''' </summary>
	Dim mIs記録による日付Disable As Boolean
	Dim mIs記録による入浴介助加算Disable As Boolean
	Dim m記録_機能訓練加算() As cデータ_機能訓練記録01_基本
	Dim mIs記録による機能訓練加算Disable As Boolean

	Sub New(ByRef iスケジュールデータ As c月間スケジュール74_予防認知症通所介護, ByRef riyosyaInf As c請求_利用者情報, ByRef i提供票_日付リスト() As Boolean, is新規スケジュール As Boolean)
		' Only the first two characters of the service type are used to filter the facility list.
		m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)
		クライアントForm = New f吹き出し_74_予防認知症通所介護()
		' The current Run.クライアントForm is saved before this form replaces it.
		Run.SaveクライアントForm = Run.クライアントForm
		Run.クライアントForm = クライアントForm
		' Handlers are attached before any data is loaded. They stay inert because
		' mIsScreen2Dataの処理中 is still True.
		AddHandler_Sub()
		mData = New c吹き出し_データ_共通(CreateControlList(), riyosyaInf, iスケジュールデータ, Nothing)

		mIs新規スケジュール = is新規スケジュール

		'通所系共通
		Call c吹き出し_月間_15_通所介護.s_Check通所系_記録関連(riyosyaInf, i提供票_日付リスト, iスケジュールデータ.intサービス種類, iスケジュールデータ.サービス開始_日時,
				m記録_〆, mIs記録による日付Disable, m記録_入浴介助加算, mIs記録による入浴介助加算Disable, m記録_機能訓練加算, mIs記録による機能訓練加算Disable,
				クライアントForm.dateカレンダー)

		' 32 slots so days 1 to 31 can be used directly as indexes.
		ReDim m提供票日付リスト(31)
		' With a 提供票 list the calendar is disabled, so the chosen days come only from the list.
		' The list passed in must have index 31, and slot 0 is not copied.
		If (i提供票_日付リスト IsNot Nothing) Then
			'提供票をカレンダーに適用する場合
			クライアントForm.dateカレンダー.Enabled = False '自由な日付をクリックできないようにする

			For i As Integer = 1 To 31
				m提供票日付リスト(i) = i提供票_日付リスト(i)
			Next
		End If

		' Care levels are copied per day so later schedule rebuilds do not need to read the
		' insurance data again.
		For 日 As Integer = 1 To 31
			m要介護度リスト(日) = riyosyaInf.保険証情報.要介護リスト(日)
		Next
	End Sub

	''' <summary>
	''' The 画面_ properties map the base class's control slots onto this form, so the shared logic in
	''' c吹き出し_画面_共通 works on these controls.
	''' </summary>
	Public Overrides ReadOnly Property 画面_base背景() As System.Windows.Forms.PictureBox
		Get
			Return クライアントForm.base背景
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_picタイトル() As System.Windows.Forms.PictureBox
		Get
			Return クライアントForm.picタイトル
		End Get
	End Property

	Public Overrides ReadOnly Property 画面_lblサービス種類タイトル() As System.Windows.Forms.Label
		Get
			Return クライアントForm.lblサービス種類タイトル
		End Get
	End Property

	Public Overrides ReadOnly Property 画面_dateカレンダー() As MyCalendar
		Get
			Return クライアントForm.dateカレンダー
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_text開始時間() As MyTime
		Get
			Return クライアントForm.time開始時間
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_text終了時間() As MyTime
		Get
			Return クライアントForm.time終了時間
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_lbl時間間隔() As System.Windows.Forms.Label
		Get
			Return クライアントForm.lblDuration
		End Get
	End Property

	''' <summary>
	''' This form has no start-date or end-date panel, so Nothing is returned for both.
	''' </summary>
	Public Overrides ReadOnly Property 画面_lbl開始日() As My3Dパネル
		Get
			Return Nothing
		End Get
	End Property

	Public Overrides ReadOnly Property 画面_lbl終了日() As My3Dパネル
		Get
			Return Nothing
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_lblMsg() As System.Windows.Forms.Label
		Get
			Return クライアントForm.lblMsg
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_lbl単位数() As System.Windows.Forms.Label
		Get
			Return クライアントForm.lbl単位数
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_lbl事業所名称() As System.Windows.Forms.Label
		Get
			Return クライアントForm.lbl事業所名称
		End Get
	End Property

	Public Overrides ReadOnly Property 画面_OK_ボタン() As System.Windows.Forms.Button
		Get
			Return クライアントForm.btnOK
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_Cancel_ボタン() As System.Windows.Forms.Button
		Get
			Return クライアントForm.btnCancel
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_削除_ボタン() As System.Windows.Forms.Button
		Get
			Return クライアントForm.btn削除
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_ツールチップ() As System.Windows.Forms.ToolTip
		Get
			Return クライアントForm.ToolTip1
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_同一建物居住減算() As System.Windows.Forms.CheckBox
		Get
			Return クライアントForm.chk同一建物減算
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_若年性認知症利用者受入加算() As System.Windows.Forms.CheckBox
		Get
			Return クライアントForm.chk若年性認知症ケア加算
		End Get
	End Property

	Public Overrides ReadOnly Property 画面_減算指定_なし As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.radio減算_なし
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_減算指定_職員欠員() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.radio減算_職員欠員
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_減算指定_定員超過() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.radio減算_定員超過
		End Get
	End Property
	''' <summary>
	''' These generically named radio buttons are tied to their options only through these
	''' properties, so this mapping must change if the form's buttons are rearranged.
	''' </summary>
	Public Overrides ReadOnly Property 画面_サービス提供強化加算_なし() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.RadioButton395
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰイ() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.RadioButton394
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰロ() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.RadioButton393
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅱ() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.RadioButton6
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_事業所提供地域() As System.Windows.Forms.Panel
		Get
			Return クライアントForm.Panel3
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_なし() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.RadioButton1
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.RadioButton2
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.RadioButton3
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.RadioButton4
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅳ() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.RadioButton5
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅴ() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.rb処遇改善加算Ⅴ
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_なし() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.radio特定処遇改善加算_なし
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅰ() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.radio特定処遇改善加算_Ⅰ
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅱ() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.radio特定処遇改善加算_Ⅱ
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算() As System.Windows.Forms.Panel
		Get
			Return クライアントForm.pnl特定処遇改善加算
		End Get
	End Property

	Public Overrides ReadOnly Property 画面_通所_送迎減算_なし() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.radio送迎減算_なし
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_通所_送迎減算_送迎() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.radio送迎減算_送迎
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_通所_送迎減算_迎えのみ() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.radio送迎減算_迎えのみ
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_通所_送迎減算_送りのみ() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.radio送迎減算_送りのみ
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_生活機能向上連携加算() As System.Windows.Forms.CheckBox
		Get
			Return クライアントForm.chk生活機能向上連携加算
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_栄養スクリーニング加算() As System.Windows.Forms.CheckBox
		Get
			Return クライアントForm.chk栄養スクリーニング加算
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_栄養スクリーニング前回算定年月() As System.Windows.Forms.Label
		Get
			Return クライアントForm.lbl栄養スクリーニング前回算定年月
		End Get
	End Property

	Public Overrides ReadOnly Property 週間データ用_曜日() As String
		Get
			Dim スケジュールデータ As c月間スケジュール74_予防認知症通所介護 = mData.スケジュールデータ
			Return スケジュールデータ._週間データ用_曜日
		End Get
	End Property
	''' <summary>
	''' Builds a new schedule object for the given start and end. It copies the current schedule's
	''' type, update key, flags and deduction settings, and takes the 加算_ values from the base
	''' class.
	''' </summary>
	Public Overrides Function Createサービス種類別スケジュール(ByVal サービス開始日時 As DateTime,
				ByVal サービス終了日時 As DateTime, ByVal jjV2 As FirstCareV5.cCashJigyosyo) As c請求_基本

		Dim data As c月間スケジュール74_予防認知症通所介護 = Nothing
		Dim 要介護度 As String
		Dim スケジュールデータ As c月間スケジュール74_予防認知症通所介護 = mData.スケジュールデータ
		要介護度 = m要介護度リスト(fc.d日付関係.日付D_Int(サービス開始日時))

		' The care level comes from the start date's day; for example, a start on the 15th uses
		' m要介護度リスト(15).
		data = New FirstCareV5.c月間スケジュール74_予防認知症通所介護(ToInt(スケジュールデータ.サービス種類, False), True, スケジュールデータ.更新キー, jjV2, mData.請求_利用者情報.公費リスト, 要介護度, スケジュールデータ._s有無_日常生活上の世話, サービス開始日時, サービス終了日時,
				スケジュールデータ.対象_XX_減算指定, スケジュールデータ._s有無_入浴介助, スケジュールデータ._s有無_個別機能訓練, スケジュールデータ._s有無_栄養マネジメント, スケジュールデータ._s有無_口腔機能向上,
				スケジュールデータ.対象_XX_サービス提供体制強化, スケジュールデータ.Is若年性認知症利用者受入加算, 加算_通所_送迎減算, 加算_介護職員処遇改善加算, 加算_生活機能向上連携加算, 加算_栄養スクリーニング加算, 加算_同一建物居住減算, FCLib.PropRes.Selected利用者, 加算_介護職員等特定処遇改善加算, Nothing)

		Return data
	End Function

	'独自_画面ロジック定義------------------------------------------------------------------

	Public Overrides Sub クライアントForm_Myプログラム開始()
		' Controls are initialised first. The weekly setup replaces the calendar, while the
		' monthly setup shows it. Only then does 初期表示処理 load the values.
		With Me.クライアントForm
			Me.InitContorols()

			If Me.データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
				Me.InitControls_週間()
			Else
				.dateカレンダー.Visible = True
			End If
		End With

		Me.初期表示処理()

	End Sub
	Public Overrides Sub クライアントForm_Nothing()
		' Releases the form reference once the form is no longer needed.
		Me.クライアントForm = Nothing
	End Sub

	Public Overrides Function Getデータ_基本() As cデータ_基本
		Return mData
	End Function
	Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
		Return Me.クライアントForm
	End Function

	Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean

		' Data is accepted only if a treatment-improvement value is set and the
		' specific-improvement requirements pass. Either failure returns False.
		If Me.is介護職員処遇改善加算_算定値_未設定() = True Then
			Return False
		End If
		If Me.is介護職員等特定処遇改善加算_算定要件NG() Then
			Return False
		End If

		Return True

	End Function

	'事業所情報が変更されていないことを確認する
	Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
		' Each facility setting whose first character is "1" is compared with its checkbox. A
		' checked box adds a message to a fresh errItems and makes the result False. All four
		' checks run, so every mismatch is collected.
		Dim data As c月間スケジュール74_予防認知症通所介護
		_Assert(iキャッシュ_データ IsNot Nothing, "プロパティ確認：事業所情報がNothing")
		errItems = New List(Of String)

		Dim ret As Boolean = True
		Dim key As String = "減算指定"
		data = Me.mData.スケジュールデータ

		With iキャッシュ_データ
			' For example, if the training setting starts with "1" and its box is checked, the
			' message for 個別機能訓練体制/なし is added and False is returned.
			If "1" = Mid(.詳細_介護予防地域密着通所介護_機能訓練体制, 1, 1) Then
				If Me.クライアントForm.chk個別機能訓練加算.Checked = True Then
					errItems.Add(Edit事業所プロパティMsg("個別機能訓練体制", "なし"))
					ret = False
				End If
			End If
			If "1" = Mid(.詳細_介護予防地域密着通所介護_入浴介助, 1, 1) Then
				If Me.クライアントForm.chk入浴介助加算.Checked = True Then
					errItems.Add(Edit事業所プロパティMsg("入浴介助体制", "なし"))
					ret = False
				End If
			End If
			If "1" = Mid(.詳細_介護予防地域密着通所介護_栄養マネジメント体制, 1, 1) Then
				If Me.クライアントForm.chk栄養マネジメント加算.Checked = True Then
					errItems.Add(Edit事業所プロパティMsg("栄養改善体制", "なし"))
					ret = False
				End If
			End If

			If "1" = Mid(.詳細_介護予防地域密着通所介護_口腔機能, 1, 1) Then
				If Me.クライアントForm.chk口腔機能向上加算.Checked = True Then
					errItems.Add(Edit事業所プロパティMsg("口腔機能向上体制", "なし"))
					ret = False
				End If
			End If
		End With

		Return ret

	End Function
	Public Sub 初期表示処理()
		With Me.クライアントForm
			Dim partner As c月間スケジュール74_予防認知症通所介護 = mData.スケジュールデータ

			' Facility defaults are loaded only when the schedule already names a facility.
			If partner.FK_事業所 <> "" Then
				Dim jjV2 As cCashJigyosyo
				jjV2 = mCashManager.Get_サービス事業所情報_PK_Key(partner.FK_事業所)
				' The flag is still True here, so the default setter stores the defaults and exits
				' before touching the checkboxes. The stored schedule values set below therefore
				' win.
				Me.クライアントForm_事業所選択後のデフォルト値を設定(jjV2)
			End If

			' A stored value whose first character is "2" checks the box, and any other value
			' leaves it unchecked.
			.chk日常生活上の世話.Checked = ("2" = Mid(partner._s有無_日常生活上の世話, 1, 1))
			.chk個別機能訓練加算.Checked = ("2" = Mid(partner._s有無_個別機能訓練, 1, 1))
			.chk入浴介助加算.Checked = ("2" = Mid(partner._s有無_入浴介助, 1, 1))
			.chk栄養マネジメント加算.Checked = ("2" = Mid(partner._s有無_栄養マネジメント, 1, 1))
			.chk口腔機能向上加算.Checked = ("2" = Mid(partner._s有無_口腔機能向上, 1, 1))
			.chk生活機能向上連携加算.Checked = ("2" = Mid(partner._s生活機能向上連携加算, 1, 1))
			.chk栄養スクリーニング加算.Checked = ("2" = Mid(partner._s栄養スクリーニング加算, 1, 1))

			Me.初期表示_共通(m提供票日付リスト)
			' The flag is cleared just before the first recalculation. The checkbox assignments
			' above fired events that were ignored, so this call is the first to write the screen
			' back to the schedule.
			Me.mIsScreen2Dataの処理中 = False
			Me.InvokeScreen2Data()

			' Only in service-provision mode for a new schedule is the daily-care box re-derived
			' from the default times.
			If fc.Isサービス提供モード = True Then
				If Me.mIs新規スケジュール = True Then
					Me.check日常生活上の世話()
				End If
			End If

			' Locks are applied last, after the checkboxes have their final values, so data tied
			' to recorded service cannot be edited.
			.chk入浴介助加算.Enabled = Not Me.mIs記録による入浴介助加算Disable
			.chk個別機能訓練加算.Enabled = Not Me.mIs記録による機能訓練加算Disable
			.time開始時間.Enabled = Not Me.mIs記録による日付Disable
			.time終了時間.Enabled = Not Me.mIs記録による日付Disable
			.chk日常生活上の世話.Enabled = Not Me.mIs記録による日付Disable

		End With
		m事業所リスト.RefreshJigyosyoList()
	End Sub

	Public Overrides Function InvokeScreen2Data() As Boolean
		' Re-entrant calls, such as those from CheckedChanged events fired inside this method,
		' return True at once. The method returns True on every path.
		If mIsScreen2Dataの処理中 = True Then Return True

		mIsScreen2Dataの処理中 = True
		MyBase.InvokeScreen2Data()

		Dim wAポイント加算 As String = ""
		Dim wアロマ As String
		Dim wVal栄養スクリーニング加算 As String = ""
		Dim wVal生活機能向上連携加算 As String = ""
		Dim wスケジュール As c月間スケジュール74_予防認知症通所介護 = mData.スケジュールデータ

		Dim w日常生活上の世話 As String
		Dim w栄養 As String
		Dim w口腔 As String
		Dim w個別機能訓練 As String
		Dim w入浴 As String

		' Defaults used when a box is unchecked. Nutrition and oral use 該当/非該当 wording, while the
		' other three use あり/なし.
		w日常生活上の世話 = "1.なし"
		w入浴 = "1.なし"
		w栄養 = "1.非該当"
		w口腔 = "1.非該当"
		w個別機能訓練 = "1.なし"
		wアロマ = ""

		With Me.クライアントForm
			.btnOK.Enabled = False

			If .chk日常生活上の世話.Checked Then w日常生活上の世話 = "2.あり"
			If .chk個別機能訓練加算.Checked Then w個別機能訓練 = "2.あり"
			If .chk入浴介助加算.Checked Then w入浴 = "2.あり"
			If .chk栄養マネジメント加算.Checked Then w栄養 = "2.該当"
			If .chk口腔機能向上加算.Checked Then w口腔 = "2.該当"


			If IsDate(.time開始時間.Text) Then wAポイント加算 = Me.画面_text開始時間.Text
			If IsDate(.time終了時間.Text) Then wVal栄養スクリーニング加算 = Me.画面_text終了時間.Text

		End With

		' The checkbox state is written into the schedule before the overlap check. If an overlap
		' is found, the schedule still carries the new flags.
		With wスケジュール
			._s有無_日常生活上の世話 = w日常生活上の世話
			._s有無_個別機能訓練 = w個別機能訓練
			._s有無_入浴介助 = w入浴
			._s有無_栄養マネジメント = w栄養
			._s有無_口腔機能向上 = w口腔
			.サービスコード = wアロマ
		End With

		Dim wErrMsg As String
		wErrMsg = ""

		' wErrMsg is always empty at this point, so the overlap check runs on every call.
		If wErrMsg = "" Then
			' Checks the schedule's own type, facility, start and end against the other day-care
			' schedules. A non-empty result is prefixed and treated as an error.
			wErrMsg = Is通所系スケジュールの時間重複チェックOK(mData.スケジュールデータ.サービス種類, mData.スケジュールデータ.FK_事業所, mData.スケジュールデータ.サービス開始_日時, mData.スケジュールデータ.サービス終了_日時)
			If wErrMsg <> "" Then
				wErrMsg = "スケジュール重複あり - " & wErrMsg
			End If
		End If

		' On an overlap the error is stored on the schedule and shown, the unit label is blanked,
		' and mData.スケジュールデータ is not rebuilt.
		If wErrMsg <> "" Then
			wスケジュール.ErrMsg = wErrMsg
			With Me.クライアントForm
				.lblMsg.Text = wErrMsg
				.lbl単位数.Text = ""
				.picタイトル.Refresh()
			End With
		Else
			' Without an overlap the schedule is rebuilt and the unit count computed, replacing
			' the object held in mData.
			Me.mData.スケジュールデータ = クライアントForm_スケジュール再作成と単位数計算()
		End If

		mIsScreen2Dataの処理中 = False

		Return True
	End Function

	'画面独自_デフォルト値処理------------------------------------------------------------------

	Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)

		' These three defaults are stored before the early exit below, so check日常生活上の世話 sees them
		' even during initial display.
		m開始時間_デフォルト値 = jjV2.詳細_介護予防地域密着通所介護_開始時間
		m終了時間_デフォルト値 = jjV2.詳細_介護予防地域密着通所介護_終了時間
		m時間延長体制_デフォルト値 = jjV2.詳細_介護予防地域密着通所介護_時間延長

		Dim indBase As c月間スケジュール74_予防認知症通所介護
		Dim is事業所一致 As Boolean

		With Me.クライアントForm
			indBase = Me.mData.スケジュールデータ
			If "" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(ToInt(indBase.サービス種類, False)) Then
				If jjV2.PK_サービス事業者 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(ToInt(indBase.サービス種類, False)) Then
					Dim デフォルト適用日時 As DateTime
					Dim is実績ベースを利用 As Boolean

					デフォルト適用日時 = indBase.サービス開始_日時
					is実績ベースを利用 = False

					If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then

					ElseIf mAdo.isNull_YMD_WeekYMD(indBase.サービス開始_日時) Then
						If mAdo.isNull_YMD_WeekYMD(indBase.サービス終了_日時) = False Then
							is実績ベースを利用 = True
							デフォルト適用日時 = mData.請求_利用者情報.請求年月_月初
						End If
					End If

				End If
			End If

			m個別機能訓練_デフォルト値 = jjV2.詳細_介護予防地域密着通所介護_機能訓練体制
			m入浴介助_デフォルト値 = jjV2.詳細_介護予防地域密着通所介護_入浴介助
			m栄養マネジメント_デフォルト値 = jjV2.詳細_介護予防地域密着通所介護_栄養マネジメント体制
			m口腔機能_デフォルト値 = jjV2.詳細_介護予防地域密着通所介護_口腔機能


			' During initial display, or while a recalculation is running, only the defaults are
			' stored. The checkboxes and times are left as they are.
			If Me.mIsScreen2Dataの処理中 = True Then Exit Sub

			' Re-evaluates the daily-care box, because a new facility may carry a different
			' extension setting.
			Me.check日常生活上の世話()

			' Whether the chosen facility is the company's own provider for this service type.
			' When it is, or in service-provision mode, the company's initial-value settings must
			' also allow each additive.
			is事業所一致 = mCashManager.mJisyaJoho.Is自社_サービス提供事業所(indBase.intサービス種類, jjV2.PK_サービス事業者)

			Dim v個別機能訓練 As Boolean
			' Training is on for a default of 2 or more, while bathing, nutrition and oral below
			' need exactly 2. For example, a value of 3 turns training on but would leave bathing
			' off.
			v個別機能訓練 = (2 <= ToInt(m個別機能訓練_デフォルト値, False))
			If v個別機能訓練 Then
				If fc.Isサービス提供モード OrElse is事業所一致 Then
					v個別機能訓練 = (2 <= ToInt(mCashManager.m初期値情報.val対象_74_機能訓練, False))
				End If
			End If

			Dim v入浴 As Boolean
			v入浴 = (2 = ToInt(m入浴介助_デフォルト値, False))
			If v入浴 Then
				If fc.Isサービス提供モード OrElse is事業所一致 Then
					v入浴 = (2 = ToInt(mCashManager.m初期値情報.val対象_74_入浴, False))
				End If
			End If

			Dim v栄養Ｍ As Boolean
			v栄養Ｍ = (2 = ToInt(m栄養マネジメント_デフォルト値, False))
			If v栄養Ｍ Then
				If fc.Isサービス提供モード OrElse is事業所一致 Then
					v栄養Ｍ = (2 = ToInt(mCashManager.m初期値情報.val対象_74_栄養改善加算, False))
				End If
			End If
			Dim v口腔 As Boolean
			v口腔 = (2 = ToInt(m口腔機能_デフォルト値, False))
			If v口腔 Then
				If fc.Isサービス提供モード OrElse is事業所一致 Then
					v口腔 = (2 = ToInt(mCashManager.m初期値情報.val対象_74_口腔機能向上, False))
				End If
			End If

			Dim v若年 As Boolean
			' Unlike the others, the young-onset additive is forced off when the company's own
			' facility is not chosen and service-provision mode is off. Otherwise it takes the
			' initial-value setting directly.
			v若年 = (2 = ToInt(jjV2.f_Get事象優先_事業所体制_若年性認知症利用者受入加算(indBase.intサービス種類, 0, True), False))
			If v若年 Then
				If fc.Isサービス提供モード OrElse is事業所一致 Then
					v若年 = mCashManager.m初期値情報.val対象_74_若年性認知症利用者受入加算
				Else
					v若年 = False
				End If
			End If


			' Each assignment that changes a wired box raises CheckedChanged. With the flag False,
			' that runs クライアントForm_Value_Changed and a recalculation. The young-onset box is not
			' wired in AddHandler_Sub.
			.chk個別機能訓練加算.Checked = v個別機能訓練
			.chk入浴介助加算.Checked = v入浴
			.chk栄養マネジメント加算.Checked = v栄養Ｍ
			.chk口腔機能向上加算.Checked = v口腔
			.chk若年性認知症ケア加算.Checked = v若年


			' The times are overwritten only when the facility has a non-null default, so a
			' facility without defaults keeps whatever times were entered.
			If mAdo.isNullDate(m開始時間_デフォルト値) = False Then
				.time開始時間.Text = d日付関係.時間HM(m開始時間_デフォルト値, False)
			End If
			If mAdo.isNullDate(m終了時間_デフォルト値) = False Then
				.time終了時間.Text = d日付関係.時間HM(m終了時間_デフォルト値, False)
			End If

		End With


	End Sub


	''' <summary>
	''' Sets or clears the daily-care box from the time span. It runs only when both time boxes
	''' parse as dates.
	''' </summary>
	Private Sub check日常生活上の世話()
		With Me.クライアントForm
			Dim v24延長体制 As Boolean
			If IsDate(.time開始時間.Text) = True AndAlso IsDate(.time終了時間.Text) = True Then

				v24延長体制 = False
				Dim wStart As DateTime
				Dim [wEnd] As DateTime
				' Both times are placed on the same fixed day so only the clock difference
				' matters. An end earlier than the start is moved to the next day; for example,
				' 22:00 to 06:00 gives 480 minutes.
				wStart = DateJp.CDate("2000/1/1 " & .time開始時間.Text)
				[wEnd] = DateJp.CDate("2000/1/1 " & .time終了時間.Text)

				If [wEnd] < wStart Then
					[wEnd] = DateAdd(DateInterval.Day, 1, [wEnd]) '終了時間は翌日に変換
				End If
				Dim waポイント_総分数 As Long

				waポイント_総分数 = DateDiff(DateInterval.Minute, wStart, [wEnd])
				' For service types not counted as "以上", one minute is removed. So 09:00 to 17:00
				' gives 479 and stays below the 480 threshold, while an "以上" type gives 480 and
				' qualifies.
				If Ver4対応_サービスコード.Isサービス提供時間_以上(mData.スケジュールデータ.intサービス種類) = False Then
					'「以上」でなければ分数を減らす
					waポイント_総分数 = waポイント_総分数 - 1 '「1分以上」扱いになることを防ぐ
				End If

				' The box is set only when the extension default starts with "2" and the span
				' reaches 480 minutes. In every other case a checked box is cleared below, so with
				' any other extension default the box ends up unchecked.
				Select Case Mid(m時間延長体制_デフォルト値, 1, 1)
					Case "2"
						If waポイント_総分数 >= 480 Then
							If .chk日常生活上の世話.Checked = False Then
								.chk日常生活上の世話.Checked = True
							End If
							v24延長体制 = True
						End If

				End Select

				If .chk日常生活上の世話.Checked = True Then
					If v24延長体制 = False Then
						.chk日常生活上の世話.Checked = False
					End If
				End If
			End If

		End With
	End Sub
	Private Sub クライアントForm_Value_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
		' Ignored during setup and while InvokeScreen2Data runs, which stops the box changes made
		' there from recursing.
		If Me.mIsScreen2Dataの処理中 = True Then Exit Sub

		With Me.クライアントForm
			If sender.Equals(.chk日常生活上の世話) Then
				If .chk日常生活上の世話.Checked = True Then
					' When the daily-care box is checked by hand while the extension default is
					' not "2", a message is shown if the span is 540 minutes or more. The box
					' stays checked either way.
					Select Case Mid(m時間延長体制_デフォルト値, 1, 1)
						Case "2"
						Case Else
							If IsDate("2000/1/1 " & Me.画面_text開始時間.Text) = True AndAlso IsDate("2000/1/1 " & Me.画面_text終了時間.Text) = True Then
								Dim wStart As DateTime
								Dim [wEnd] As DateTime
								wStart = DateJp.CDate("2000/1/1 " & Me.画面_text開始時間.Text)
								[wEnd] = DateJp.CDate("2000/1/1 " & Me.画面_text終了時間.Text)
								If [wEnd] < wStart Then
									[wEnd] = DateAdd(DateInterval.Day, 1, [wEnd]) '終了時間は翌日に変換
								End If
								Dim wFuncMin As Integer = Ver4対応_サービスコード.Get時間分数_未満か以上(mData.スケジュールデータ.intサービス種類, wStart, [wEnd])
								If 540 <= wFuncMin Then
									MsgBox("事業所情報の時間延長体制(" & m時間延長体制_デフォルト値 & ")で「延長」が指定されました")
								End If
							End If
					End Select
				End If
			End If

			If sender.Equals(.chk個別機能訓練加算) = True Then
				If .chk個別機能訓練加算.Checked = True Then
					' A warning appears only when the box is checked against a facility default
					' not starting with "2" and a facility is chosen. Unchecking never warns.
					If Mid(m個別機能訓練_デフォルト値, 1, 1) <> "2" Then
						If mData.スケジュールデータ.FK_事業所 <> "" Then
							Me.ShowMsg("事業所情報の「個別機能訓練体制(" & m個別機能訓練_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
						End If
					End If
				End If
			End If

			If sender.Equals(.chk入浴介助加算) = True Then
				If .chk入浴介助加算.Checked = True Then
					If Mid(m入浴介助_デフォルト値, 1, 1) <> "2" Then
						If mData.スケジュールデータ.FK_事業所 <> "" Then
							Me.ShowMsg("事業所情報の「入浴介助体制(" & m入浴介助_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
						End If
					End If
				End If
			End If

			If sender.Equals(.chk栄養マネジメント加算) = True Then
				If .chk栄養マネジメント加算.Checked = True Then
					If Mid(m栄養マネジメント_デフォルト値, 1, 1) <> "2" Then
						If mData.スケジュールデータ.FK_事業所 <> "" Then
							Me.ShowMsg("事業所情報の「栄養改善体制(" & m栄養マネジメント_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
						End If
					End If
				End If
			End If

			If sender.Equals(.chk口腔機能向上加算) = True Then
				If .chk口腔機能向上加算.Checked = True Then
					If Mid(m口腔機能_デフォルト値, 1, 1) <> "2" Then
						If mData.スケジュールデータ.FK_事業所 <> "" Then
							Me.ShowMsg("事業所情報の「口腔機能向上体制(" & m口腔機能_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
						End If
					End If
				End If
			End If

		End With

		' Recalculation runs after any warning, and then the facility list is refreshed to match
		' the new schedule.
		Call Me.InvokeScreen2Data()
		m事業所リスト.RefreshJigyosyoList()
	End Sub


	Private Sub AddHandler_Sub()
		With Me.クライアントForm
			AddHandler .chk日常生活上の世話.CheckedChanged, AddressOf クライアントForm_Value_Changed
			AddHandler .chk個別機能訓練加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
			AddHandler .chk入浴介助加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
			AddHandler .chk栄養マネジメント加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
			AddHandler .chk口腔機能向上加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
		End With
	End Sub

	Public Overrides Sub クライアントForm_XX_時間_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
		' The base handler runs first. The schedule is then recalculated before the daily-care box
		' is re-derived, and any box change that causes fires a second recalculation through
		' クライアントForm_Value_Changed.
		MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
		If Me.mIsScreen2Dataの処理中 Then Exit Sub

		Me.InvokeScreen2Data()
		check日常生活上の世話()
	End Sub
	Public Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As Date, dayList As Boolean())
		' The base class updates the selected days first, and a recalculation follows unless setup
		' is still in progress.
		MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
		If Me.mIsScreen2Dataの処理中 Then Exit Sub

		Call Me.InvokeScreen2Data()
	End Sub

	Public Overrides Sub クライアントForm_Clickカレンダー日付_クリック前(sender As MyButton, ByRef isCancel As Boolean)
		' The day number comes from the button text. If a 〆 record exists for that day, for
		' example m記録_〆(12) for the button "12", the click is cancelled with a warning.
		Dim 日付 As Integer
		日付 = ToInt(sender._My文字列, False)
		If m記録_〆 IsNot Nothing AndAlso m記録_〆(日付) IsNot Nothing Then
			MsgBox(日付 & "日は「〆」記録があるので指定できません。", MsgBoxStyle.Exclamation)
			isCancel = True

		End If
	End Sub

End Class
