' Drives an editing form for one schedule entry: it lets the user pick a fee type (Ⅰ or Ⅱ), a
' service division, a 24-hour add-on, a municipal add-on and a billing unit (whole month or a day
' range), and writes those choices back into the schedule data. The constructor creates the form,
' makes it the active client form in Run, attaches the change handlers and builds mData.
' クライアントForm_Myプログラム開始 then prepares the controls and calls 初期表示処理, which copies the stored
' schedule values into the controls. After that, each change event runs InvokeScreen2Data, which
' reads the controls back into the schedule, checks the public-expense mid-month rules and
' recalculates units. The flag mIsScreen2Dataの処理中 is shared by every handler: while it is True,
' events fired by code that sets controls are ignored, which prevents nested recalculation.
Option Strict Off
Option Explicit On

Imports FCLib
Imports FCLib.fc

''' <summary>
''' Each 画面_ property override hands one of this form's controls to the base class, so the shared
''' bubble logic works on this form without knowing its layout.
''' </summary>
Public Class c吹き出し_月間_71_夜間訪問介護
	Inherits c吹き出し_画面_共通

	''' <summary>
	''' Set to Nothing by クライアントForm_Nothing, and every method that touches controls reads it.
	''' </summary>
	Public WithEvents クライアントForm As f吹き出し_71_夜間訪問介護

	Public mData As c吹き出し_データ_共通

	''' <summary>
	''' Day flags indexed by day number 1 to 31; element 0 is unused. The list is passed to 初期表示_共通.
	''' </summary>
	Dim m提供票日付リスト() As Boolean
	'----------------------------------------------------------------------
	Dim mIs新規吹き出し As Boolean '新規(true) or 既存更新(false)

	Dim mToolTipText_cmbサービスコード As String

	''' <summary>
	''' Starts as True, so controls changed during construction and initial display do not start a
	''' recalculation. 初期表示処理 clears it once values are loaded, and later code sets it around
	''' programmatic changes to block re-entry.
	''' </summary>
	Dim mIsScreen2Dataの処理中 As Boolean = True

	''' <summary>
	''' This field and the default fields below are filled from the office cache by
	''' クライアントForm_事業所選択後のデフォルト値を設定. The change handlers compare them with the user's choice to warn
	''' about mismatches.
	''' </summary>
	Private m選択_FK_事業所 As String

	Private m施設区分_デフォルト値 As String

	Private m２４時間通報対応加算 As String
	Private m３級ヘルパー体制_デフォルト値 As String

	Private m市町村独自加算_デフォルト値 As String

	Sub New(ByRef iスケジュールデータ As c月間スケジュール71_夜間訪問介護, _
					ByRef riyosyaInf As c請求_利用者情報, ByRef i提供票_日付リスト() As Boolean, is新規スケジュール As Boolean)
		Dim weekNo As Integer

		' The first two characters of the service type select which offices the office list
		' offers.
		m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)

		クライアントForm = New f吹き出し_71_夜間訪問介護()
		' The previously active client form is kept in SaveクライアントForm before this form replaces
		' it.
		Run.SaveクライアントForm = Run.クライアントForm
		Run.クライアントForm = クライアントForm

		' The municipal add-on combo is filled before AddHandler_Sub runs, so filling it raises no
		' change handler.
		Call c登録_事業所画面.Make市町村独自加算Combo(クライアントForm.cmb市町村独自加算, iスケジュールデータ.intサービス種類)
		Call AddHandler_Sub()

		' Built after the form exists, because CreateControlList reads the form's controls.
		mData = New c吹き出し_データ_共通(CreateControlList(), riyosyaInf, iスケジュールデータ, Nothing)

		mIs新規吹き出し = is新規スケジュール
		' Upper bound 31 gives elements 0..31, so a day number can be used directly as the index.
		ReDim m提供票日付リスト(31)

		' When the caller supplies dates, the calendar is locked and days 1..31 are copied. With
		' Nothing, every day stays False and the calendar stays usable.
		If i提供票_日付リスト IsNot Nothing Then
			クライアントForm.dateカレンダー.Enabled = False

			For weekNo = 1 To 31
				m提供票日付リスト(weekNo) = i提供票_日付リスト(weekNo)
			Next
		End If
	End Sub
	'----------------------------------------------------------------------
	Public Overrides ReadOnly Property 画面_base背景() As PictureBox
		Get
			Return クライアントForm.base背景
		End Get
	End Property
	'----------------------------------------------------------------------
	Public Overrides ReadOnly Property 画面_picタイトル() As PictureBox
		Get
			Return クライアントForm.picタイトル
		End Get
	End Property
	'----------------------------------------------------------------------
	Public Overrides ReadOnly Property 画面_lblサービス種類タイトル() As Label
		Get
			Return クライアントForm.lblサービス種類タイトル
		End Get
	End Property
	'----------------------------------------------------------------------
	Public Overrides ReadOnly Property 画面_dateカレンダー() As MyCalendar
		Get
			Return クライアントForm.dateカレンダー
		End Get
	End Property
	'----------------------------------------------------------------------
	Public Overrides ReadOnly Property 画面_text開始時間() As MyTime
		Get
			Return クライアントForm.time開始時間
		End Get
	End Property
	'----------------------------------------------------------------------
	Public Overrides ReadOnly Property 画面_text終了時間() As MyTime
		Get
			Return クライアントForm.time終了時間
		End Get
	End Property
	'----------------------------------------------------------------------
	Public Overrides ReadOnly Property 画面_lbl時間間隔() As System.Windows.Forms.Label
		Get
			Return クライアントForm.lblDuration
		End Get
	End Property
	'----------------------------------------------------------------------
	Public Overrides ReadOnly Property 画面_lbl開始日() As My3Dパネル
		Get
			' This form has no start-date panel, so the base class receives Nothing.
			Return Nothing
		End Get
	End Property
	'----------------------------------------------------------------------
	Public Overrides ReadOnly Property 画面_lbl終了日() As My3Dパネル
		Get
			' This form has no end-date panel either.
			Return Nothing
		End Get
	End Property
	'----------------------------------------------------------------------
	Public Overrides ReadOnly Property 画面_lblMsg() As Label
		Get
			Return クライアントForm.lblMsg
		End Get
	End Property
	'----------------------------------------------------------------------
	Public Overrides ReadOnly Property 画面_lbl単位数() As Label
		Get
			Return クライアントForm.lbl単位数
		End Get
	End Property
	'----------------------------------------------------------------------
	Public Overrides ReadOnly Property 画面_lbl事業所名称() As System.Windows.Forms.Label
		Get
			Return クライアントForm.lbl事業所名称
		End Get
	End Property
	'----------------------------------------------------------------------
	Public Overrides ReadOnly Property 画面_OK_ボタン() As System.Windows.Forms.Button
		Get
			Return クライアントForm.btnOK
		End Get
	End Property
	'----------------------------------------------------------------------
	Public Overrides ReadOnly Property 画面_Cancel_ボタン() As System.Windows.Forms.Button
		Get
			Return クライアントForm.btnCancel
		End Get
	End Property
	'----------------------------------------------------------------------
	Public Overrides ReadOnly Property 画面_削除_ボタン() As System.Windows.Forms.Button
		Get
			Return クライアントForm.btn削除
		End Get
	End Property
	'----------------------------------------------------------------------
	Public Overrides ReadOnly Property 画面_ツールチップ() As System.Windows.Forms.ToolTip
		Get
			Return クライアントForm.ToolTip1
		End Get
	End Property
	'----------------------------------------------------------------------
	Public Overrides ReadOnly Property 画面_給付単位_１ヶ月() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.radio給付単位_１ヶ月
		End Get
	End Property
	'----------------------------------------------------------------------
	Public Overrides ReadOnly Property 画面_給付単位_日割り() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.radio給付単位_日割り
		End Get
	End Property
	'----------------------------------------------------------------------
	Public Overrides ReadOnly Property 画面_cmb日割_開始日() As ComboBox
		Get
			Return クライアントForm.cmb日割_開始日
		End Get
	End Property
	'----------------------------------------------------------------------
	Public Overrides ReadOnly Property 画面_cmb日割_終了日() As ComboBox
		Get
			Return クライアントForm.cmb日割_終了日
		End Get
	End Property
	'----------------------------------------------------------------------
	Public Overrides ReadOnly Property 画面_lbl日割_期間() As System.Windows.Forms.Label
		Get
			Return クライアントForm.lbl日割り期間
		End Get
	End Property
	'----------------------------------------------------------------------
	Public Overrides ReadOnly Property 画面_サービス提供強化加算_なし() As RadioButton
		Get
			' The three service-provision add-on radios keep generic names.
			' s_showサービス提供体制強化加算_キャプション rewrites the captions of the Ⅰイ and Ⅰロ ones depending on
			' the fee type.
			Return クライアントForm.RadioButton395
		End Get
	End Property
	'----------------------------------------------------------------------
	Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰイ() As RadioButton
		Get
			Return クライアントForm.RadioButton394
		End Get
	End Property
	'----------------------------------------------------------------------
	Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰロ() As RadioButton
		Get
			Return クライアントForm.RadioButton393
		End Get
	End Property
	''---------------------------------------------------------------------------
	Public Overrides ReadOnly Property 画面_事業所提供地域() As Panel
		Get
			Return クライアントForm.Panel5
		End Get
	End Property

	Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_なし() As RadioButton
		Get
			Return クライアントForm.RadioButton11
		End Get
	End Property

	Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ() As RadioButton
		Get
			Return クライアントForm.RadioButton10
		End Get
	End Property

	Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ() As RadioButton
		Get
			Return クライアントForm.RadioButton9
		End Get
	End Property

	Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ() As RadioButton
		Get
			Return クライアントForm.RadioButton8
		End Get
	End Property

	Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅳ() As RadioButton
		Get
			Return クライアントForm.RadioButton1
		End Get
	End Property

	Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅴ() As RadioButton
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

	Public Overrides ReadOnly Property 画面_同一建物居住減算_なし() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.radio同一建物居住減算_なし
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_同一建物居住減算_20人以上() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.radio同一建物居住減算_20人以上
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_同一建物居住減算_50人以上() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.radio同一建物居住減算_50人以上

		End Get
	End Property
	'----------------------------------------------------------------------
	Public Overrides ReadOnly Property 週間データ用_曜日() As String
		Get
			週間データ用_曜日 = CType(mData.スケジュールデータ, c月間スケジュール71_夜間訪問介護)._週間データ用_曜日
		End Get
	End Property
	'----------------------------------------------------------------------
	Overrides Function Createサービス種類別スケジュール(ByVal サービス開始日時 As Date, サービス終了日時 As Date, ByVal jjV2 As cCashJigyosyo) As c請求_基本
		' Builds a new schedule object from the fields already stored in mData, using the given
		' start and end times, the office cache and the add-on values held by the base class.
		Dim w As c月間スケジュール71_夜間訪問介護 = Nothing
		With CType(mData.スケジュールデータ, c月間スケジュール71_夜間訪問介護)

			w = New c月間スケジュール71_夜間訪問介護(ToInt(.サービス種類), True, .更新キー, jjV2, _
																							mData.請求_利用者情報.公費リスト, サービス開始日時, サービス終了日時, _
																							._s訪問介護費区分, ._sサービス区分, ._s有無_２４時間通報対応加算, _
																							._s市町村独自加算, _
																							.Is日割タイプ, .日割_サービス開始日付, .日割_サービス終了日付, _
																							.日割_月間リスト, .対象_XX_サービス提供体制強化, 加算_介護職員処遇改善加算, 加算_同一建物居住減算_20人以上Or50人以上, PropRes.Selected利用者, 加算_介護職員等特定処遇改善加算)

		End With
		Return w
	End Function
	''----------------------------------------------------------------------
	Public Overrides Sub クライアントForm_Myプログラム開始()
		' Order matters: controls are initialised first, then the weekly or monthly layout is
		' applied, and only then are the values loaded.
		Call InitContorols()

		If データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
			Call InitControls_週間()
		Else
			クライアントForm.dateカレンダー.Visible = True
		End If
		Call 初期表示処理()
	End Sub
	'----------------------------------------------------------------------
	Public Overrides Sub クライアントForm_Nothing()
		クライアントForm = Nothing
	End Sub
	'----------------------------------------------------------------------
	Overrides Function Getデータ_基本() As cデータ_基本
		Getデータ_基本 = mData
	End Function
	'----------------------------------------------------------------------
	Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
		Getフォーム_クライアント = クライアントForm
	End Function
	''----------------------------------------------------------------------
	Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
		' Validation stops at the first failing add-on check; the isNew argument is not consulted.
		If is介護職員処遇改善加算_算定値_未設定() = True Then Return False

		If is介護職員等特定処遇改善加算_算定要件NG() Then Return False

		Return True
	End Function
	''----------------------------------------------------------------------
	Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
		' The caller must pass a loaded office entry.
		Call fc._Assert(iキャッシュ_データ IsNot Nothing, "プロパティ確認：事業所情報がNothing")

		' errItems is ByRef, so the caller receives a new empty list. The function returns w_ok,
		' which nothing here sets to False.
		errItems = New List(Of String)
		Dim w_ok As Boolean = True
		Dim wメッセージ As String = ""

		With CType(mData.スケジュールデータ, c月間スケジュール71_夜間訪問介護)

			With iキャッシュ_データ


			End With
		End With
		Return w_ok
	End Function
	'----------------------------------------------------------------------
	'
	'   初期表示処理
	'
	'   ※ クライアントFormの初期設定
	'   ※ (表示する都度実行される)
	'----------------------------------------------------------------------
	Public Sub 初期表示処理()
		Dim is基本のみ As Boolean

		With クライアントForm
			Dim wスケジュール As c月間スケジュール71_夜間訪問介護 = CType(mData.スケジュールデータ, c月間スケジュール71_夜間訪問介護)

			' When the schedule already has an office, its defaults are loaded first. Because
			' mIsScreen2Dataの処理中 is still True, that call only stores the default fields (it exits
			' at the flag check) and leaves the controls alone.
			If "" <> wスケジュール.FK_事業所 Then
				Dim jjV2 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(wスケジュール.FK_事業所)

				クライアントForm_事業所選択後のデフォルト値を設定(jjV2)
			End If

			.radio給付単位_１ヶ月.Checked = True

			' Ⅰ is checked if the stored fee division starts with "1", or if nothing is stored and
			' the office default is 1. Example: stored "" and default "2" checks Ⅱ instead. If the
			' default is neither value, neither radio is checked.
			.radio夜間対応型訪問介護費_Ⅰ.Checked = If("1" = Mid(wスケジュール._s訪問介護費区分, 1, 1) OrElse ("" = wスケジュール._s訪問介護費区分 AndAlso 1 = ToInt(m施設区分_デフォルト値)), True, False)
			.radio夜間対応型訪問介護費_Ⅱ.Checked = If("2" = Mid(wスケジュール._s訪問介護費区分, 1, 1) OrElse ("" = wスケジュール._s訪問介護費区分 AndAlso 2 = ToInt(m施設区分_デフォルト値)), True, False)
			' A service division whose first character is "0" means basic-only.
			is基本のみ = If("0" = Mid(wスケジュール._sサービス区分, 1, 1), True, False)

			If データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
				.radio基本のみ.Enabled = False
			Else
				.radio基本のみ.Checked = is基本のみ

				' In monthly mode, a basic-only entry disables fee type Ⅱ.
				If is基本のみ Then .radio夜間対応型訪問介護費_Ⅱ.Enabled = False
			End If

			.radio随時訪問サービス_Ⅰ.Checked = If("1" = Mid(wスケジュール._sサービス区分, 1, 1), True, False)
			.radio随時訪問サービス_Ⅱ.Checked = If("2" = Mid(wスケジュール._sサービス区分, 1, 1), True, False)
			.radio定期巡回.Checked = If("3" = Mid(wスケジュール._sサービス区分, 1, 1), True, False)

			' Any stored value not starting with "2", including an empty one, selects 対応不可.
			.radio２４時間通報対応加算_対応不可.Checked = If("2" = Mid(wスケジュール._s有無_２４時間通報対応加算, 1, 1), False, True)
			.radio２４時間通報対応加算_対応可.Checked = If("2" = Mid(wスケジュール._s有無_２４時間通報対応加算, 1, 1), True, False)


			' The stored municipal add-on is 1-based and the combo index is 0-based. Example:
			' stored 3 selects index 2, while 0 leaves the combo unchanged.
			If 0 < wスケジュール._s市町村独自加算 Then
				.cmb市町村独自加算.SelectedIndex = wスケジュール._s市町村独自加算 - 1
			End If

			Call s_set新規吹き出し_月単位情報_デフォルト値()

			Call 初期表示_共通(m提供票日付リスト)

			' Cleared here so that the default re-application below updates the controls and the
			' recalculation actually runs.
			mIsScreen2Dataの処理中 = False

			' A new bubble gets its office defaults applied again, this time with the flag
			' cleared, so the defaults overwrite the values just loaded into the controls.
			If mIs新規吹き出し = True Then
				If "" <> wスケジュール.FK_事業所 Then
					Dim jjV2 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(wスケジュール.FK_事業所)

					クライアントForm_事業所選択後のデフォルト値を設定(jjV2)
				End If
			End If


			' Reads the final control state back into the schedule and computes units.
			InvokeScreen2Data()

			Call s_showサービス提供体制強化加算_キャプション()

		End With
		m事業所リスト.RefreshJigyosyoList()
	End Sub
	''' <summary>
	''' Enables and shows controls to match the current selections; it is called on each
	''' recalculation.
	''' </summary>
	Private Sub setサービス種別コントロール()
		With CType(mData.スケジュールデータ, c月間スケジュール71_夜間訪問介護)
			' Weekly mode is detected by whether this instance is the weekly subclass.
			Dim is週間Data As Boolean = If(Not TryCast(Me, c吹き出し_週間_71_夜間訪問介護) Is Nothing, True, False)
			With クライアントForm
				' Billing-unit choice is locked in weekly mode and whenever fee type Ⅰ is checked.
				.radio給付単位_１ヶ月.Enabled = If(is週間Data = True OrElse (.radio夜間対応型訪問介護費_Ⅰ.Checked), False, True)
				.radio給付単位_日割り.Enabled = If(is週間Data = True OrElse (.radio夜間対応型訪問介護費_Ⅰ.Checked), False, True)

				If Run.MajorNo = en.タブボタン_番号.予定管理 Then
					.radio随時訪問サービス_Ⅰ.Visible = False
					.radio随時訪問サービス_Ⅱ.Visible = False
				End If

				If データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
					.radio基本のみ.Enabled = False
				Else
					.radio基本のみ.Enabled = .radio夜間対応型訪問介護費_Ⅰ.Checked
					' The exception: in monthly mode, Ⅰ with basic-only checked re-enables both
					' billing-unit radios.
					If .radio基本のみ.Enabled AndAlso .radio基本のみ.Checked Then
						.radio給付単位_日割り.Enabled = True
						.radio給付単位_１ヶ月.Enabled = True
					End If
				End If

				' Patrol and on-call divisions are only selectable under fee type Ⅰ.
				.radio定期巡回.Enabled = .radio夜間対応型訪問介護費_Ⅰ.Checked
				.radio随時訪問サービス_Ⅰ.Enabled = .radio定期巡回.Enabled
				.radio随時訪問サービス_Ⅱ.Enabled = .radio定期巡回.Enabled

				' Basic-only has no visit time, so all time controls are hidden for it.
				.lbl提供時間.Visible = If(.radio基本のみ.Checked = True, False, True)
				.time開始時間.Visible = If(.radio基本のみ.Checked = True, False, True)
				.lblFrom.Visible = If(.radio基本のみ.Checked = True, False, True)
				.time終了時間.Visible = If(.radio基本のみ.Checked = True, False, True)
				.lblDuration.Visible = If(.radio基本のみ.Checked = True, False, True)

			End With

			.サービス名称 = ""
		End With
	End Sub
	''' <summary>
	''' Copies the control state into the schedule, checks the public-expense mid-month rules and
	''' recalculates units or shows an error.
	''' </summary>
	Public Overrides Function InvokeScreen2Data() As Boolean
		' This guard prevents re-entry when the control changes below raise events that would call
		' this method again.
		If mIsScreen2Dataの処理中 Then Return True

		mIsScreen2Dataの処理中 = True

		Call MyBase.InvokeScreen2Data()

		Dim 日割指定 As Boolean
		Dim ws As String = ""

		Dim 日割_開始日付 As Integer
		日割指定 = False
		日割_開始日付 = 0

		Dim 日割_終了日付 As Integer
		日割_終了日付 = 0

		Dim w夜間訪問介護費区分 As String
		Dim w夜間対応型訪問介護サービス区分 As String
		w夜間訪問介護費区分 = ""
		w夜間対応型訪問介護サービス区分 = ""

		Dim 夜間訪問_基本 As String
		夜間訪問_基本 = "1.非該当"

		Dim 通報対応加算 As String = "1.対応不可"

		Dim w包括的支援加算 As String
		Dim wサービスコード As String

		w包括的支援加算 = ""
		wサービスコード = ""
		Dim W_市町村独自加算 As Integer = 0

		With CType(mData.スケジュールデータ, c月間スケジュール71_夜間訪問介護)
			With クライアントForm

				' The OK button is disabled at the start; this method itself never re-enables it.
				.btnOK.Enabled = False

				If .radio給付単位_１ヶ月.Checked = True Then
					日割指定 = False
				End If

				If .radio給付単位_日割り.Checked = True Then
					日割指定 = True

					日割_開始日付 = .cmb日割_開始日.SelectedIndex
					日割_終了日付 = .cmb日割_終了日.SelectedIndex
				End If

				' The first character of each of these code strings is what later code reads with
				' Mid(...,1,1). Example: "3.定期巡回" is read as "3".
				If .radio夜間対応型訪問介護費_Ⅰ.Checked = True Then
					w夜間訪問介護費区分 = "1.（Ⅰ）"
				End If

				If .radio夜間対応型訪問介護費_Ⅱ.Checked = True Then
					w夜間訪問介護費区分 = "2.（Ⅱ）"
				End If

				If .radio基本のみ.Checked = True Then
					w夜間対応型訪問介護サービス区分 = "0.基本"
				End If

				If .radio定期巡回.Checked = True Then
					w夜間対応型訪問介護サービス区分 = "3.定期巡回"
				End If

				If .radio随時訪問サービス_Ⅰ.Checked = True Then
					w夜間対応型訪問介護サービス区分 = "1.随時(Ⅰ)"
				End If

				If .radio随時訪問サービス_Ⅱ.Checked = True Then
					w夜間対応型訪問介護サービス区分 = "2.随時(Ⅱ)"
				End If

				If DateJpModule.IsDate(.time開始時間.Text) Then
					ws = 画面_text開始時間.Text
				End If

				If DateJpModule.IsDate(.time終了時間.Text) Then
					w包括的支援加算 = 画面_text終了時間.Text
				End If

				If .radio２４時間通報対応加算_対応可.Checked = True Then
					通報対応加算 = "2.対応可"
				End If

				' Read only when an item is selected, because DirectCast of a missing item leaves
				' Nothing to read 内部キー from. With no selection the value stays 0.
				If .cmb市町村独自加算.SelectedItem IsNot Nothing Then
					W_市町村独自加算 = ToInt(DirectCast(.cmb市町村独自加算.SelectedItem, FCLib.cComboData).内部キー)
				End If

			End With

			' The schedule fields are overwritten only after all controls have been read.
			._s訪問介護費区分 = w夜間訪問介護費区分
			._sサービス区分 = w夜間対応型訪問介護サービス区分

			._s有無_２４時間通報対応加算 = 通報対応加算

			._s市町村独自加算 = W_市町村独自加算

			.Is日割タイプ = 日割指定

			.日割_サービス開始日付 = 日割_開始日付
			.日割_サービス終了日付 = 日割_終了日付
			' Example: start index 5 and end index 20 give 15, then +1 makes 16 days. With start
			' index 0 the +1 is skipped.
			.日割_日数 = 日割_終了日付 - 日割_開始日付

			If 0 < 日割_開始日付 Then
				.日割_日数 += 1
			End If

			.サービスコード = wサービスコード

			' Control states are refreshed after the fields are stored, since the enabling rules
			' depend on the new selection.
			Call setサービス種別コントロール()

			Dim Err_Message As String = ""
			' Extra checks for fee type Ⅰ, where a basic record and visit records coexist for the
			' same office and service.
			If 1 = ToInt(w夜間訪問介護費区分) Then

				Dim FLG_基本の月額 As Boolean = False

				' A basic-only entry skips the search for an existing basic record.
				If "0" = Mid(._sサービス区分, 1, 1) Then
				Else
					' Finds the first existing monthly record for the same service type and office
					' whose division is basic. That record's own day-range flag (日割開始日 > 0) is
					' what gets checked, and the loop stops at the first basic record found.
					For Each p月間DB As c月間DB_データ In 請求_利用者情報._p予定または実績_月間DBデータ_リスト
						With p月間DB
							If .Intサービス種類 = mData.スケジュールデータ.intサービス種類 _
							AndAlso .FK_サービス事業所 = mData.スケジュールデータ.FK_事業所 Then
								If "0" = Mid(.対象_71_夜間訪問_サービス区分, 1, 1) Then
									FLG_基本の月額 = True
									If f_Check公費月途中と月額サービス(請求_利用者情報, 0 < .対象_XX_日割開始日, mData.スケジュールデータ.intサービス種類, "0.基本", False) Then
									Else
										Err_Message = f_Show公費が月途中と月額サービス_メッセージ(請求_利用者情報)
										Err_Message &= " (基本レコード)"
									End If
									Exit For
								End If
							End If
						End With
					Next
				End If
				' With no existing basic record, a visit-type entry that fails the check is told
				' to create a day-range basic-only schedule first.
				If FLG_基本の月額 Then
				Else
					If f_Check公費月途中と月額サービス(請求_利用者情報, .Is日割タイプ, mData.スケジュールデータ.intサービス種類, "0.基本", False) Then
					Else
						If クライアントForm.radio定期巡回.Checked OrElse クライアントForm.radio随時訪問サービス_Ⅰ.Checked OrElse クライアントForm.radio随時訪問サービス_Ⅱ.Checked Then
							Err_Message = " 公費が月途中なので、先に日割の「基本のみ」スケジュールを作成してください。"
						End If
					End If
				End If
			End If

			' The rule key is the service division when it contains 基本, otherwise the fee
			' division. Example: "0.基本" is passed as is, while "3.定期巡回" under Ⅰ passes "1.（Ⅰ）". A
			' failure here replaces any earlier message.
			If f_Check公費月途中と月額サービス(請求_利用者情報, .Is日割タイプ, mData.スケジュールデータ.intサービス種類, IIf(0 < InStr(w夜間対応型訪問介護サービス区分, "基本"), w夜間対応型訪問介護サービス区分, w夜間訪問介護費区分), False) Then
			Else
				Err_Message = f_Show公費が月途中と月額サービス_メッセージ(請求_利用者情報)
			End If


			' On an error, the message is stored and shown, the units are cleared, and the
			' recalculation is skipped.
			If Err_Message <> "" Then
				.ErrMsg = Err_Message

				With クライアントForm
					.lblMsg.Text = Err_Message
					.lbl単位数.Text = ""

					.picタイトル.Refresh()
				End With
			Else

				' The recalculation returns a new schedule object, which replaces the one in
				' mData.
				mData.スケジュールデータ = クライアントForm_スケジュール再作成と単位数計算()

				With クライアントForm

					' Only when the recalculation left no message: each selected calendar day
					' whose care level contains 要支援 blocks the entry and disables OK.
					If "" = .lblMsg.Text Then

						For wWeek As Integer = 1 To 31
							If 画面_dateカレンダー._My選択日リスト(wWeek) Then
								If 0 < InStr(請求_利用者情報.保険証情報.要介護リスト(wWeek), "要支援") Then
									.lblMsg.Text = "指定の日付は、要介護度が異なるためスケジュールできません"
									.lbl単位数.Text = ""
									タイトル_サービスコードと名称 = ""

									.picタイトル.Refresh()

									.btnOK.Enabled = False

								End If
							End If
						Next
					End If
				End With
			End If
		End With
		' Reset at the end so that later events are handled again.
		mIsScreen2Dataの処理中 = False

		Return True
	End Function
	''----------------------------------------------------------------------
	Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)
		'画面上はFormにて設定済み-とグルーブ情報.現事業所はFK_事業所に設定する
		With CType(mData.スケジュールデータ, c月間スケジュール71_夜間訪問介護)
			.FK_事業所 = jjV2.PK_サービス事業者
			m選択_FK_事業所 = jjV2.PK_サービス事業者
			m施設区分_デフォルト値 = jjV2.詳細_夜間対応型訪問介護_施設区分
			m２４時間通報対応加算 = jjV2.詳細_夜間対応型訪問介護_２４時間通報対応加算
			m３級ヘルパー体制_デフォルト値 = jjV2.詳細_夜間対応型訪問介護_３級ヘルパー体制
			m市町村独自加算_デフォルト値 = jjV2.詳細_夜間対応型訪問介護_市町村独自加算

			' During initial display or recalculation, only the stored defaults change.
			If mIsScreen2Dataの処理中 Then Exit Sub

			With クライアントForm

				.radio夜間対応型訪問介護費_Ⅰ.Checked = If(1 = ToInt(m施設区分_デフォルト値), True, False)
				.radio夜間対応型訪問介護費_Ⅱ.Checked = If(2 = ToInt(m施設区分_デフォルト値), True, False)
				.radio２４時間通報対応加算_対応不可.Checked = If("2" = Mid(m２４時間通報対応加算, 1, 1), False, True)
				.radio２４時間通報対応加算_対応可.Checked = If("2" = Mid(m２４時間通報対応加算, 1, 1), True, False)

				' Converts the 1-based default to a combo index. Example: default "3" gives index
				' 2, and "0" stays 0.
				Dim w市町村独自加算 As Integer = ToInt(m市町村独自加算_デフォルト値)
				If 0 < w市町村独自加算 Then
					w市町村独自加算 -= 1
				End If
				' Existing monthly records for the same service and office override the default. A
				' basic record wins and stops the search; otherwise the last matching record's
				' value is used.
				For Each w月間DB As c月間DB_データ In 請求_利用者情報._p予定または実績_月間DBデータ_リスト
					With w月間DB
						If .Intサービス種類 = mData.スケジュールデータ.intサービス種類 _
						AndAlso .FK_サービス事業所 = mData.スケジュールデータ.FK_事業所 Then
							If w月間DB.Is夜間訪問_基本 Then
								w市町村独自加算 = mAdo.Null2Int(w月間DB.対象_71_夜間訪問_市町村独自加算) - 1
								Exit For
							Else
								w市町村独自加算 = mAdo.Null2Int(w月間DB.対象_71_夜間訪問_市町村独自加算) - 1
							End If
						End If
					End With
				Next
				' The flag is raised around the index change so that SelectedIndexChanged neither
				' warns nor recalculates, and then the previous value is restored.
				Dim flg As Boolean = mIsScreen2Dataの処理中
				mIsScreen2Dataの処理中 = True
				.cmb市町村独自加算.SelectedIndex = w市町村独自加算
				mIsScreen2Dataの処理中 = flg
				Call s_set新規吹き出し_月単位情報_デフォルト値()
			End With
		End With
	End Sub
	''' <summary>
	''' Only a new bubble inherits the 24-hour add-on from an existing record; an update keeps its
	''' own value.
	''' </summary>
	Private Sub s_set新規吹き出し_月単位情報_デフォルト値()
		With CType(mData.スケジュールデータ, c月間スケジュール71_夜間訪問介護)
			With クライアントForm

				If Not mIs新規吹き出し Then
					'既存更新の場合
				Else
					If データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
						' In weekly mode the first weekly plan record with the same service type
						' and office decides the value.
						For Each w週間DB As c週間DB_データ In 請求_利用者情報.DB週間プラン_リスト
							With w週間DB
								If .Intサービス種類 = mData.スケジュールデータ.intサービス種類 _
								AndAlso .FK_サービス事業所 = mData.スケジュールデータ.FK_事業所 Then
									Call cVal.ToRadioButton_なし_あり(クライアントForm.radio２４時間通報対応加算_対応不可, クライアントForm.radio２４時間通報対応加算_対応可, w週間DB.対象_71_夜間訪問_２４時間通報対応加算)
									Exit For
								End If
							End With
						Next
					Else
						If データ_週間or月間 = FCLib.en.吹き出し_週間or月間.月間 Then
							For Each w月間DB As c月間DB_データ In 請求_利用者情報._p予定または実績_月間DBデータ_リスト
								With w月間DB
									If .Intサービス種類 = mData.スケジュールデータ.intサービス種類 _
									AndAlso .FK_サービス事業所 = mData.スケジュールデータ.FK_事業所 Then
										' Basic-only monthly records are skipped, so the value
										' comes from the first matching non-basic record.
										If Mid(w月間DB.対象_71_夜間訪問_サービス区分, 1, 1) = "0" Then
											Continue For
										End If

										Call cVal.ToRadioButton_なし_あり(クライアントForm.radio２４時間通報対応加算_対応不可, クライアントForm.radio２４時間通報対応加算_対応可, w月間DB.対象_71_夜間訪問_２４時間通報対応加算)
										Exit For
									End If
								End With
							Next
						End If
					End If
				End If
			End With
		End With
	End Sub
	''----------------------------------------------------------------------
	Private Sub クライアントForm_RadioButton_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)

		' Switching radios raises an event on both the unchecked and the checked button; only the
		' checked one continues.
		If TypeOf sender Is System.Windows.Forms.RadioButton Then
			If CType(sender, RadioButton).Checked = False Then
				Exit Sub
			End If
		End If

		If mIsScreen2Dataの処理中 Then Exit Sub

		With クライアントForm
			If sender.Equals(.radio夜間対応型訪問介護費_Ⅰ) Then
				' The warning appears only when an office is chosen and its default fee type is
				' not 1.
				If .radio夜間対応型訪問介護費_Ⅰ.Checked = True AndAlso "1" <> Mid(m施設区分_デフォルト値, 1, 1) Then
					If "" <> mData.スケジュールデータ.FK_事業所 Then
						ShowMsg("事業所情報の「施設区分(" & m施設区分_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
					End If
				End If
			End If

			If sender.Equals(.radio２４時間通報対応加算_対応可) Then
				If "2" <> Mid(m２４時間通報対応加算, 1, 1) Then
					If "" <> mData.スケジュールデータ.FK_事業所 Then
						ShowMsg("事業所情報の「２４時間通報体制(" & m２４時間通報対応加算 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
					End If
				End If
			End If

			If sender.Equals(.cmb市町村独自加算) Then
				If 1 < .cmb市町村独自加算.SelectedIndex AndAlso 1 >= ToInt(m市町村独自加算_デフォルト値) Then
					If "" <> mData.スケジュールデータ.FK_事業所 Then
						ShowMsg("事業所情報の「市町村独自加算(" & m市町村独自加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
					End If
				End If
			End If

			' Prevents the programmatic changes below from running this handler or the
			' recalculation recursively.
			mIsScreen2Dataの処理中 = True    '再帰処理の防止
			' Type Ⅰ with visit divisions has no billing unit, so both radios and both day combos
			' are cleared and disabled.
			If sender.Equals(.radio夜間対応型訪問介護費_Ⅰ) AndAlso .radio夜間対応型訪問介護費_Ⅰ.Checked AndAlso Not .radio基本のみ.Checked Then
				.radio給付単位_１ヶ月.Checked = False
				.radio給付単位_日割り.Checked = False
				.cmb日割_開始日.SelectedIndex = -1
				.cmb日割_終了日.SelectedIndex = -1
				.radio給付単位_１ヶ月.Enabled = False
				.radio給付単位_日割り.Enabled = False
				.cmb日割_開始日.Enabled = False
				.cmb日割_終了日.Enabled = False
			Else
				' AndAlso binds tighter than OrElse, so the condition reads as "Ⅱ became checked,
				' or basic-only became checked".
				If sender.Equals(.radio夜間対応型訪問介護費_Ⅱ) AndAlso .radio夜間対応型訪問介護費_Ⅱ.Checked _
						 OrElse sender.Equals(.radio基本のみ) AndAlso .radio基本のみ.Checked Then
					.radio給付単位_１ヶ月.Enabled = True
					.radio給付単位_日割り.Enabled = True
					.cmb日割_開始日.Enabled = True
					.cmb日割_終了日.Enabled = True

					Dim wDB_月間プランリスト As List(Of c月間DB_データ)

					' Defaults are picked only when a day index is still unset.
					If .cmb日割_開始日.SelectedIndex = -1 OrElse .cmb日割_終了日.SelectedIndex = -1 Then
						'通常は 非活性化 であるため、この処理に来るのはスケジュール作成時(初期表示時)のみ

						If 請求_利用者情報.保険証情報.Is月途中_居宅_予防 OrElse 請求_利用者情報.保険証情報.Is月途中_予防_居宅 Then
							'要介護度変更ありの場合
							Dim w開始日 As Integer = 0
							Dim w終了日 As Integer = 0
							' Finds the first run of consecutive days whose care level contains
							' 要介護. Example: days 1-9 要支援 and 10-31 要介護 give 10..31.
							For wweek As Integer = 1 To 31
								If 0 < InStr(請求_利用者情報.保険証情報.要介護リスト(wweek), "要介護") Then
									If w開始日 = 0 Then
										w開始日 = wweek
									End If
									w終了日 = wweek
								Else
									If 0 < w終了日 Then Exit For
								End If
							Next

							wDB_月間プランリスト = 請求_利用者情報.DB月間プラン_リスト
							' The actuals tab reads actual records instead of plan records.
							If Run.MajorNo = en.タブボタン_番号.実績管理 Then
								wDB_月間プランリスト = 請求_利用者情報.DB月間実績_リスト
							End If

							' An existing type 71 record for the selected office with a day range
							' overrides the computed range. Combo indexes equal day numbers.
							For Each w As c月間DB_データ In wDB_月間プランリスト
								With w
									If .Intサービス種類 = 71 AndAlso .FK_サービス事業所 = m選択_FK_事業所 Then
										If 0 < .対象_XX_日割開始日 Then
											w開始日 = .対象_XX_日割開始日
											w終了日 = .対象_XX_日割終了日
											Exit For
										End If
									End If
								End With
							Next

							.radio給付単位_日割り.Checked = True
							.cmb日割_開始日.SelectedIndex = w開始日
							.cmb日割_終了日.SelectedIndex = w終了日
						Else
							'要介護度変更なし の場合
							.radio給付単位_１ヶ月.Checked = True
						End If
					End If
				End If
			End If

			' Captions follow the fee type, and the flag is cleared before the recalculation call
			' so that it runs.
			Call s_showサービス提供体制強化加算_キャプション()
			mIsScreen2Dataの処理中 = False
		End With
		Call InvokeScreen2Data()
		m事業所リスト.RefreshJigyosyoList()
	End Sub
	''' <summary>
	''' Under fee type Ⅱ the two add-on radios are captioned Ⅱ１/Ⅱ２, otherwise Ⅰ１/Ⅰ２.
	''' </summary>
	Private Sub s_showサービス提供体制強化加算_キャプション()
		With クライアントForm
			If .radio夜間対応型訪問介護費_Ⅱ.Checked Then
				画面_サービス提供強化加算_Ⅰイ.Text = "Ⅱ１"
				画面_サービス提供強化加算_Ⅰロ.Text = "Ⅱ２"
			Else
				画面_サービス提供強化加算_Ⅰイ.Text = "Ⅰ１"
				画面_サービス提供強化加算_Ⅰロ.Text = "Ⅰ２"
			End If
		End With
	End Sub
	''' <summary>
	''' Handles combo changes: it warns about municipal add-on mismatches and then recalculates.
	''' </summary>
	Private Sub クライアントForm_Value_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)

		If mIsScreen2Dataの処理中 Then Exit Sub

		With クライアントForm
			If sender.Equals(.cmb市町村独自加算) Then
				' Compares the 1-based default with index + 1. Example: default "2" and index 2
				' give 3 ≠ 2, so a warning is shown. Unlike the radio handler, this check does not
				' require an office.
				If ToInt(m市町村独自加算_デフォルト値) <> .cmb市町村独自加算.SelectedIndex + 1 Then
					ShowMsg("事業所情報の「市町村独自加算(" & m市町村独自加算_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
				End If
			End If
		End With
		Call InvokeScreen2Data()
		m事業所リスト.RefreshJigyosyoList()
	End Sub
	''' <summary>
	''' Radios go to the radio handler and combos to the value handler. Both end in
	''' InvokeScreen2Data.
	''' </summary>
	Private Sub AddHandler_Sub()
		AddHandler クライアントForm.radio給付単位_１ヶ月.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
		AddHandler クライアントForm.radio給付単位_日割り.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
		AddHandler クライアントForm.radio夜間対応型訪問介護費_Ⅰ.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
		AddHandler クライアントForm.radio夜間対応型訪問介護費_Ⅱ.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
		AddHandler クライアントForm.radio基本のみ.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
		AddHandler クライアントForm.radio定期巡回.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
		AddHandler クライアントForm.radio随時訪問サービス_Ⅰ.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
		AddHandler クライアントForm.radio随時訪問サービス_Ⅱ.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
		AddHandler クライアントForm.cmb日割_開始日.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
		AddHandler クライアントForm.cmb日割_終了日.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
		AddHandler クライアントForm.radio２４時間通報対応加算_対応不可.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
		AddHandler クライアントForm.radio２４時間通報対応加算_対応可.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed

		AddHandler クライアントForm.cmb市町村独自加算.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
	End Sub

	''' <summary>
	''' The base class handles the time text first, then the units are recalculated unless an update
	''' is already running.
	''' </summary>
	Public Overrides Sub クライアントForm_XX_時間_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Call MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
		If mIsScreen2Dataの処理中 Then Exit Sub
		Call InvokeScreen2Data()
	End Sub

	''' <summary>
	''' The base class records the clicked day first, so the recalculation sees the new day
	''' selection.
	''' </summary>
	Public Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As Date, dayList() As Boolean)
		Call MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
		If mIsScreen2Dataの処理中 Then Exit Sub

		Call InvokeScreen2Data()
	End Sub
End Class
