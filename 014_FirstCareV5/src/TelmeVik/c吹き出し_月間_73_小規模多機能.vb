' Drives the monthly-schedule popup for small-scale multifunctional care: it binds the form's
' controls to one insurance schedule record, fills them from that record and writes user edits
' back. The constructor installs the form as the program-wide client form, wires change handlers
' and builds the shared data object, and 初期表示処理 then fills the screen. Every later change funnels
' into InvokeScreen2Data, which copies the screen into the record, re-evaluates which controls are
' usable, recalculates units and reports errors. mIsScreen2Dataの処理中 starts True, so handler events
' raised while the screen is being filled do nothing until 初期表示処理 clears it; code that sets
' controls from code raises it the same way. OK pushes the edited record into the other monthly
' and weekly schedules.
Option Explicit On

Imports FirstCareV5
Imports FCLib
Imports en = FCLib.en

Public Class c吹き出し_月間_73_小規模多機能
	Inherits c吹き出し_画面_共通

	''' <summary>
	''' WithEvents form that every 画面_ property below reads from; クライアントForm_Nothing clears it.
	''' </summary>
	Public WithEvents クライアントForm As f吹き出し_73_小規模多機能

	''' <summary>
	''' Shared state for the popup: the control list, user billing info, the schedule wrapper and
	''' the raw insurance record that InvokeScreen2Data edits in place.
	''' </summary>
	Public mData As c吹き出し_データ_共通
	Private mIs提供票形式設定画面の見出し行クリックによる吹き出し表示 As Boolean              '///注意　描画してから、最後に使用されます。

	''' <summary>
	''' A non-Nothing i提供票_日付リスト means the popup was opened from a header-row click on the
	''' provision-slip screen; its days 1 to 31 seed the calendar selection.
	''' </summary>
	Sub New(ByVal i介護保険_スケジュール情報 As c介護保険_73小規模多機能,
			ByVal i請求_利用者情報 As c請求_利用者情報, ByVal i提供票_日付リスト As Boolean())
		MyBase.New()

		' The first two characters of the service type code choose which kind of business list
		' this popup offers.
		m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(i介護保険_スケジュール情報.dbサービス種類, 1, 2)
		クライアントForm = New f吹き出し_73_小規模多機能
		' The previous global client form is kept in Run.SaveクライアントForm before this popup's form
		' replaces it.
		Run.SaveクライアントForm = Run.クライアントForm
		Run.クライアントForm = クライアントForm

		' The combo must be filled now, before 初期表示処理 selects the record's stored value in it.
		c登録_事業所画面.Make市町村独自加算Combo(クライアントForm.cmb市町村独自加算, i介護保険_スケジュール情報._intサービス種類)

		' Handlers are attached before any data is loaded; the initial True value of
		' mIsScreen2Dataの処理中 keeps them from recalculating during setup.
		Me.AddHandler_Sub()

		Dim mControlList As List(Of cItemData) = MyBase.CreateControlList

		Dim myInTime月間Schedule As New c月間スケジュール73_小規模多機能(True,
 i介護保険_スケジュール情報.db更新キー,
i請求_利用者情報.公費リスト, i介護保険_スケジュール情報)

		' Taken from the record now, before any screen edits, so setサービス種別コントロール can tell which
		' service type the schedule started with.
		mData = New c吹き出し_データ_共通(mControlList, i請求_利用者情報, myInTime月間Schedule, Nothing)
		mData.介護保険情報_スケジュールデータ = i介護保険_スケジュール情報
		mData.請求_月単位情報 = i請求_利用者情報._p予定または実績_月単位情報DBデータ
		mData._週間スケジュール_リスト = i請求_利用者情報.DB週間プラン_リスト                   '///スケジュールデータ変更には[Reload]する必要がある
		mData._月間スケジュール_リスト = i請求_利用者情報._p予定または実績_月間DBデータ_リスト

		m元のサービス種別 = i介護保険_スケジュール情報._t小規模多機能系_サービス種別()

		' Header-click mode fixes the days, so the calendar is locked.
		mIs提供票形式設定画面の見出し行クリックによる吹き出し表示 = (Not (i提供票_日付リスト Is Nothing))
		' Index 0 is unused so days 1 to 31 index directly; ReDim leaves every entry False, so any
		' day not copied below stays unselected.
		ReDim m提供票日付リスト(31)
		If mIs提供票形式設定画面の見出し行クリックによる吹き出し表示 Then
			クライアントForm.dateカレンダー.Enabled = False
			' For 初期加算 only the first and last day of the first run of selected days are copied.
			' Days 3 to 6 selected: the first loop copies 1 to 3 and stops at 3; the second skips
			' 4 and 5 because the next day is still selected and copies day 6, leaving 3 and 6
			' marked. With day 3 alone it copies day 4 as False, so only day 3 remains.
			If i介護保険_スケジュール情報._t小規模多機能系_サービス種別() = en.小規模多機能サービス種別.初期加算 Then
				Dim myIndex As Integer
				For myIndex = 1 To 31
					m提供票日付リスト(myIndex) = i提供票_日付リスト(myIndex)
					If (m提供票日付リスト(myIndex)) Then
						Exit For
					End If
				Next
				' If the first loop found no selected day, myIndex is 32 and this loop does not
				' run. The index = 31 test is checked first, so index + 1 is never read past day
				' 31.
				For index = myIndex + 1 To 31
					If (index = 31) OrElse (i提供票_日付リスト(index) = False) OrElse (i提供票_日付リスト(index + 1) = False) Then
						m提供票日付リスト(index) = i提供票_日付リスト(index)
						Exit For
					End If
				Next
			Else
				For index = 1 To 31
					m提供票日付リスト(index) = i提供票_日付リスト(index)
				Next
			End If
		End If
		' The care-level list is indexed by day of month, so Createサービス種類別スケジュール and the
		' dementia-add-on check can look up the level for any day. The field initializer below
		' runs before this constructor body.
		For index = 1 To 31
			m要介護度リスト(index) = 請求_利用者情報.保険証情報.要介護リスト(index)
		Next
	End Sub
	Dim m要介護度リスト(31) As String
	''' <summary>
	''' Calendar days passed to 初期表示_共通; only filled in header-click mode.
	''' </summary>
	Private m提供票日付リスト As Boolean()
	''' <summary>
	''' Re-entrancy guard: while True, InvokeScreen2Data and the change handlers return without
	''' recalculating.
	''' </summary>
	Private mIsScreen2Dataの処理中 As Boolean = True

	'///////////////////////////////////////////////////////////////////////////////////////////
	'///	継承したもの
	'///////////////////////////////////////////////////////////////////////////////////////////
#Region "画面置き場"

	''' <summary>
	''' Each override hands the base class one control of this form so shared logic can read and set
	''' it; a renamed form control must be renamed here too.
	''' </summary>
	Public Overrides ReadOnly Property 画面_base背景() As System.Windows.Forms.PictureBox
		Get
			Return Me.クライアントForm.base背景
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_picタイトル() As PictureBox
		Get
			Return Me.クライアントForm.picタイトル
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_lblサービス種類タイトル() As System.Windows.Forms.Label
		Get
			Return Me.クライアントForm.lblサービス種類タイトル
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_dateカレンダー() As MyCalendar
		Get
			Return Me.クライアントForm.dateカレンダー
		End Get
	End Property

	Public Overrides ReadOnly Property 画面_text開始時間() As MyTime
		Get
			Return Me.クライアントForm.time開始時間
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_text終了時間() As MyTime
		Get
			Return Me.クライアントForm.time終了時間
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_lbl時間間隔() As Windows.Forms.Label
		Get
			Return クライアントForm.lblDuration
		End Get
	End Property

	''' <summary>
	''' No start or end date panel exists on this form, so both properties return Nothing.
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
			Return Me.クライアントForm.lblMsg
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
			Return Me.クライアントForm.btnOK
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_Cancel_ボタン() As System.Windows.Forms.Button
		Get
			Return Me.クライアントForm.btnCancel
		End Get
	End Property

	Public Overrides ReadOnly Property 画面_削除_ボタン() As System.Windows.Forms.Button
		Get
			Return Me.クライアントForm.btn削除
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_ツールチップ() As System.Windows.Forms.ToolTip
		Get
			Return Me.クライアントForm.ToolTip1
		End Get
	End Property

	Public Overrides ReadOnly Property 画面_給付単位_１ヶ月() As System.Windows.Forms.RadioButton
		Get
			Return Me.クライアントForm.radio給付単位_１ヶ月
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_給付単位_日割り() As System.Windows.Forms.RadioButton
		Get
			Return Me.クライアントForm.radio給付単位_日割り
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_cmb日割_開始日() As System.Windows.Forms.ComboBox
		Get
			Return Me.クライアントForm.cmb日割_開始日
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_cmb日割_終了日() As System.Windows.Forms.ComboBox
		Get
			Return Me.クライアントForm.cmb日割_終了日
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_lbl日割_期間() As System.Windows.Forms.Label
		Get
			Return Me.クライアントForm.lbl日割り期間
		End Get
	End Property


	Public Overrides ReadOnly Property 画面_減算指定_なし() As System.Windows.Forms.RadioButton
		Get
			Return Me.クライアントForm.radio減算_なし
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_減算指定_職員欠員() As System.Windows.Forms.RadioButton
		Get
			Return Me.クライアントForm.radio減算_職員欠員
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_減算指定_定員超過() As System.Windows.Forms.RadioButton
		Get
			Return Me.クライアントForm.radio減算_定員超過
		End Get
	End Property
	''' <summary>
	''' Designer names do not follow the add-on order: RadioButton5 is none and RadioButton13 is
	''' level Ⅲ.
	''' </summary>
	Public Overrides ReadOnly Property 画面_サービス提供強化加算_なし() As System.Windows.Forms.RadioButton
		Get
			Return Me.クライアントForm.RadioButton5
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰイ() As System.Windows.Forms.RadioButton
		Get
			Return Me.クライアントForm.RadioButton4
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰロ() As System.Windows.Forms.RadioButton
		Get
			Return Me.クライアントForm.RadioButton3
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅱ() As System.Windows.Forms.RadioButton
		Get
			Return Me.クライアントForm.RadioButton2
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅲ() As System.Windows.Forms.RadioButton
		Get
			Return Me.クライアントForm.RadioButton13
		End Get
	End Property

	Public Overrides ReadOnly Property 画面_事業所提供地域() As Panel
		Get
			Return クライアントForm.Panel5
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_なし() As System.Windows.Forms.RadioButton
		Get
			Return Me.クライアントForm.RadioButton11
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ() As System.Windows.Forms.RadioButton
		Get
			Return Me.クライアントForm.RadioButton10
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ() As System.Windows.Forms.RadioButton
		Get
			Return Me.クライアントForm.RadioButton9
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ() As System.Windows.Forms.RadioButton
		Get
			Return Me.クライアントForm.RadioButton8
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅳ() As System.Windows.Forms.RadioButton
		Get
			Return Me.クライアントForm.RadioButton12
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅴ() As System.Windows.Forms.RadioButton
		Get
			Return Me.クライアントForm.rb処遇改善加算Ⅴ
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_なし() As System.Windows.Forms.RadioButton
		Get
			Return Me.クライアントForm.radio特定処遇改善加算_なし
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅰ() As System.Windows.Forms.RadioButton
		Get
			Return Me.クライアントForm.radio特定処遇改善加算_Ⅰ
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅱ() As System.Windows.Forms.RadioButton
		Get
			Return Me.クライアントForm.radio特定処遇改善加算_Ⅱ
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算() As Panel
		Get
			Return Me.クライアントForm.pnl特定処遇改善加算
		End Get
	End Property

	Public Overrides ReadOnly Property 画面_同一建物居住減算() As CheckBox
		Get
			Return Me.クライアントForm.chk同一建物居住減算
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_中山間地域利用者() As CheckBox
		Get
			Return Me.クライアントForm.chk中山間利用者加算
		End Get
	End Property

	Public Overrides ReadOnly Property 画面_若年性認知症利用者受入加算() As CheckBox
		Get
			Return Me.クライアントForm.chk若年性認知症ケア加算
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_生活機能向上連携加算_なし() As RadioButton
		Get
			Return クライアントForm.radio生活機能向上連携加算_なし
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_生活機能向上連携加算_Ⅰ() As RadioButton
		Get
			Return クライアントForm.radio生活機能向上連携加算_Ⅰ
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_生活機能向上連携加算_Ⅱ() As RadioButton
		Get
			Return クライアントForm.radio生活機能向上連携加算_Ⅱ
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_栄養スクリーニング前回算定年月() As Label
		Get
			Return クライアントForm.lbl栄養スクリーニング前回算定年月
		End Get
	End Property

#End Region

#Region "スルーで行うもの"
	Public Overrides ReadOnly Property 週間データ用_曜日() As String
		Get
			' Reads the weekday string from the insurance record held inside the current schedule
			' wrapper.
			Dim myDB As c介護保険_73小規模多機能 = CType(mData.スケジュールデータ, c月間スケジュール73_小規模多機能)._s介護保険情報_73小規模多機能
			Return myDB.db曜日
		End Get
	End Property

	''' <summary>
	''' Stamps the start and end times on the shared record, sets its care level from the start day
	''' (a start on day 2 uses entry 2), then replaces mData.スケジュールデータ with a new wrapper around the
	''' same record and returns it.
	''' </summary>
	Public Overrides Function Createサービス種類別スケジュール(ByVal サービス開始日時 As Date, ByVal サービス終了日時 As Date, ByVal jjV2 As cCashJigyosyo) As c請求_基本
		Dim jinDB As c介護保険_73小規模多機能 = mData.介護保険情報_スケジュールデータ
		jinDB.dbサービス開始日時 = サービス開始日時
		jinDB.dbサービス終了日時 = サービス終了日時
		Dim s要介護度 As String = m要介護度リスト(FCLib.fc.d日付関係.日付D_Int(サービス開始日時))
		jinDB._pM要介護度 = m要介護度リスト(FCLib.fc.d日付関係.日付D_Int(サービス開始日時))

		mData.スケジュールデータ = New c月間スケジュール73_小規模多機能(True, jinDB.db更新キー, mData.請求_利用者情報.公費リスト, jinDB)

		Return mData.スケジュールデータ
	End Function

	''' <summary>
	''' Controls are initialised first, then the weekly or monthly layout is chosen, and only then
	''' is data loaded into them.
	''' </summary>
	Public Overrides Sub クライアントForm_Myプログラム開始()
		With クライアントForm
			InitContorols()

			If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
				InitControls_週間()
			Else
				.dateカレンダー.Visible = True
			End If

		End With
		初期表示処理()
	End Sub


	Public Overrides Sub クライアントForm_Nothing()
		クライアントForm = Nothing
	End Sub

	Public Overrides Function Getデータ_基本() As cデータ_基本
		Return mData
	End Function

	Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
		Return Me.クライアントForm
	End Function

	''' <summary>
	''' Rejects the data if the care-worker improvement add-on has no value or the specified
	''' improvement add-on fails its requirements; both checks run in the base class.
	''' </summary>
	Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
		If is介護職員処遇改善加算_算定値_未設定() Then
			Return False
		End If
		'///２行目
		If is介護職員等特定処遇改善加算_算定要件NG() Then
			Return False
		End If
		Return True

	End Function

	''' <summary>
	''' The base OK handling runs first; the edited record is then spread to the other schedules.
	''' </summary>
	Public Overrides Sub btnOK_Click_Extra()
		MyBase.btnOK_Click_Extra()
		Me.s_do吹き出しClose後のスケジュール情報を反映()
	End Sub
	Private Sub s_do吹き出しClose後のスケジュール情報を反映()
		'===・===【action】
		Dim mySchedule As c介護保険_73小規模多機能 = mData.介護保険情報_スケジュールデータ
		' Copies the record's medical-insurance fields into the monthly info before the record is
		' pushed to the other monthly and weekly schedules.
		mySchedule.s_Set医療系_介護保険情報To月単位情報(mData.請求_月単位情報)


		' A fresh 32-slot string array whose entries are all Nothing is passed to the propagation
		' call.
		Dim kangoList(31) As String
		mySchedule.s_do吹き出しClose後に他の月間と週間全スケジュールにも反映(mData.スケジュールデータ, mData._週間スケジュール_リスト, mData._月間スケジュール_リスト, m要介護度リスト, mData.請求_月単位情報, kangoList)
	End Sub

	Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
		' Fails the assertion when no business cache entry is given; errItems is replaced with a
		' new empty list on each call.
		FCLib.fc._Assert(Not iキャッシュ_データ Is Nothing, "プロパティ確認：事業所情報がNothing")

		errItems = New List(Of String)

		Dim retOK As Boolean = True
		Dim errMsg As String = ""

		'==============================================
		Dim mySchedule As c月間スケジュール73_小規模多機能 = mData.スケジュールデータ
		Dim myJigyosyo As cCashJigyosyo = iキャッシュ_データ


		Return retOK
	End Function


	''' <summary>
	''' Loads the record into the form with the guard raised so that setting controls does not
	''' recalculate; after the guard is lowered, a single InvokeScreen2Data computes the first
	''' result.
	''' </summary>
	Sub 初期表示処理()
		With クライアントForm
			Me.mIsScreen2Dataの処理中 = True
			'//クライアント画面へデータを表示
			Dim jinDB As c介護保険_73小規模多機能 = mData.介護保険情報_スケジュールデータ
			Dim mySchedule As c月間スケジュール73_小規模多機能 = mData.スケジュールデータ

			' When the schedule already has a business, its defaults are loaded first; because the
			' guard is up, only the default fields are read at this point.
			If mySchedule.FK_事業所 <> "" Then
				Dim jjV2 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mySchedule.FK_事業所)
				クライアントForm_事業所選択後のデフォルト値を設定(jjV2)
			End If

			'===・===【Page1】事業所データ
			'***給付単位
			If jinDB._pIs吹き出し表示_初期値は日割 Then
				mySchedule.Is日割タイプ = True
			Else
				.radio給付単位_１ヶ月.Checked = True
			End If

			'***サービス種別
			cVal.ToRadioButton小規模Or複合型_サービス種別(.radioサービス種別_訪問サービス, .radioサービス種別_通所サービス, .radioサービス種別_宿泊サービス, .radioサービス種別_初期加算, Nothing, Nothing, .radioサービス種別_看取り, Nothing, jinDB.dbサービス種別)

			'****　認知症加算
			cVal.ToRadioButton_なし_Ⅰ_Ⅱ(.radio認知症加算_なし, .rRadio認知症加算_Ⅰ, .radio認知症加算_Ⅱ, jinDB.db認知症加算)
			'****　過少サービスに対する減算
			cVal.ToCheckBox_あり(.chk過少サービスに対する減算, jinDB.dbM過少サービス減算)
			'****　総合マネジメント加算
			cVal.ToCheckBox_あり(.chk総合マネジメント体制強化加算, jinDB.db総合マネジメント体制強化加算)
			'****　訪問体制強化加算
			cVal.ToCheckBox_あり(.chk訪問体制強化加算, jinDB.db訪問体制強化加算)
			'****　若年性認知症ケア加算
			cVal.ToCheckBox_あり(.chk若年性認知症ケア加算, jinDB.db若年性認知症利用者受入加算)
			'****　栄養スクリーニング加算
			cVal.ToCheckBox_あり(.chk栄養スクリーニング加算, jinDB.db栄養スクリーニング加算)
			'****　生活機能向上連携加算
			cVal.ToRadioButton_なし_Ⅰ_Ⅱ(.radio生活機能向上連携加算_なし, .radio生活機能向上連携加算_Ⅰ, .radio生活機能向上連携加算_Ⅱ, jinDB.db生活機能向上連携加算)
			'****　看護職員配置加算
			cVal.ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ(.radio看護職員配置加算_なし, .radio看護職員配置加算_Ⅰ, .radio看護職員配置加算_Ⅱ, .radio看護職員配置加算_Ⅲ, jinDB.db看護職員配置加算)

			'****　市町村独自加算
			cVal.ToComboBox_選択値(.cmb市町村独自加算, jinDB.db市町村独自加算)

			'****　看取り連携体制加算_日数
			.cmb看取り_日数.Items.Add(New cComboData("", "0"))
			' Item 0 is blank with key "0", then items 1 to 30 show the day count right-aligned in
			' two characters (" 5" with key "5"), so the index equals the day count, which
			' setサービス種別コントロール relies on when it resets to index 0.
			For index3 As Integer = 1 To 30
				.cmb看取り_日数.Items.Add(New cComboData(String.Format("{0,2}", index3), CStr(index3)))
			Next
			cVal.ToComboBox_選択値(.cmb看取り_日数, CStr(jinDB.db看取り連携体制加算_日数))
			'****　看取り連携体制加算_死亡日
			If isNullDate(jinDB.db看取り連携体制加算_死亡日) Then
			Else
				.date死亡日._My日付 = jinDB.db看取り連携体制加算_死亡日
			End If
			' Run after the service-type radios are set from the record, because it enables and
			' shows controls based on which radio is checked.
			setサービス種別コントロール()


			If mData.スケジュールデータ.サービスコード = "" Then
			End If

			初期表示_共通(m提供票日付リスト)

			' Defaults for the deductions and the calendar's disabled days are applied only when
			' the small-scale multifunctional edition is authorised.
			If FCLib.fc.Is小規模多機能版_認証済み Then
				Me.s_set過少や同一居住減算などのデフォルト設定()
				s_Setカレンダー無効日_小規模多機能系_事業所()

			End If

			mIsScreen2Dataの処理中 = False
			Me.InvokeScreen2Data()

		End With
		m事業所リスト.RefreshJigyosyoList()

	End Sub

	''' <summary>
	''' Works out which controls may be used from the record and the checked service type; it is
	''' called at load and from every InvokeScreen2Data.
	''' </summary>
	Private Sub setサービス種別コントロール()
		With クライアントForm
			Dim jinDB As c介護保険_73小規模多機能 = mData.介護保険情報_スケジュールデータ
			Dim no加算_予防専門員請求済み As Boolean
			Dim is単独_18_23 As Boolean = True
			Dim is単独系_サービス加算 As Boolean = jinDB._pIs週間スケジュール
			Dim radioTmp As RadioButton
			' Weekly schedules cannot choose 初期加算.
			.radioサービス種別_初期加算.Enabled = Not is単独系_サービス加算

			' Once the type is locked, the flag stays True for the rest of this popup. Only the
			' radio matching the record's type stays enabled; for a type not in the five cases,
			' such as 訪問看護特別指示減算, radioTmp stays Nothing and all five radios are disabled.
			If jinDB._pIs吹き出し_サービス種別固定化 OrElse mIsサービス種別固定フラグ OrElse
			 m元のサービス種別 = en.小規模多機能サービス種別.初期加算 OrElse
			 m元のサービス種別 = en.小規模多機能サービス種別.訪問看護特別指示減算 OrElse
			 m元のサービス種別 = en.小規模多機能サービス種別.看取り Then
				'///種別を固定化
				mIsサービス種別固定フラグ = True
				radioTmp = Nothing
				Select Case jinDB._t小規模多機能系_サービス種別
					Case en.小規模多機能サービス種別.通所
						radioTmp = .radioサービス種別_通所サービス
					Case en.小規模多機能サービス種別.宿泊
						radioTmp = .radioサービス種別_宿泊サービス
					Case en.小規模多機能サービス種別.訪問
						radioTmp = .radioサービス種別_訪問サービス
					Case en.小規模多機能サービス種別.初期加算
						radioTmp = .radioサービス種別_初期加算
					Case en.小規模多機能サービス種別.看取り
						radioTmp = .radioサービス種別_看取り
				End Select
				Dim myArray() As RadioButton = {.radioサービス種別_通所サービス, .radioサービス種別_訪問サービス, .radioサービス種別_宿泊サービス, .radioサービス種別_初期加算, .radioサービス種別_看取り}
				For Each jjV2 As RadioButton In myArray
					jjV2.Enabled = jjV2.Equals(radioTmp)
				Next

			End If

			no加算_予防専門員請求済み = .radioサービス種別_初期加算.Checked OrElse .radioサービス種別_看取り.Checked

			' The payment-unit group is the radio's grandparent container; it is disabled for
			' weekly schedules and for 初期加算.
			.radio給付単位_１ヶ月.Parent.Parent.Enabled = Not (is単独系_サービス加算 OrElse .radioサービス種別_初期加算.Checked)


			' is単独_18_23 is fixed at True, so add-ons are refused exactly when 初期加算 or 看取り is
			' checked.
			Dim isサービス加算は認められない As Boolean = (no加算_予防専門員請求済み AndAlso is単独_18_23)

			Dim set加算なし_看取り連携体制 As Boolean = False
			.pnl看取り連携体制加算情報.Enabled = .radioサービス種別_看取り.Enabled
			' In actual-results mode, 看取り is disabled when a business is chosen whose default for
			' the end-of-life add-on is なし; in plan mode it is always hidden.
			If _Is実績 Then
				If m選択済み_FK_事業所 <> "" AndAlso cVal.Isなし(m看取り連携体制加算_デフォルト値) Then
					.radioサービス種別_看取り.Enabled = False
					.pnl看取り連携体制加算情報.Enabled = False
					set加算なし_看取り連携体制 = True
				End If
			Else
				If is単独系_サービス加算 Then
					If .radioサービス種別_看取り.Checked Then .radioサービス種別_看取り.Checked = False
					.radioサービス種別_看取り.Enabled = False
				End If
				.radioサービス種別_看取り.Visible = False
				.pnl看取り連携体制加算情報.Visible = False
				set加算なし_看取り連携体制 = True
			End If
			' The 看取り inputs are cleared with the guard up so these changes do not start another
			' recalculation. The previous guard value is restored rather than False, because this
			' method also runs inside InvokeScreen2Data, where the guard must stay True.
			If set加算なし_看取り連携体制 Then
				Dim isScreen2Data中 As Boolean = Me.mIsScreen2Dataの処理中
				Me.mIsScreen2Dataの処理中 = True
				.radioサービス種別_看取り.Checked = False
				.cmb看取り_日数.SelectedIndex = 0
				.date死亡日._My日付 = Nothing
				Me.mIsScreen2Dataの処理中 = isScreen2Data中

			Else
				If mIsサービス種別固定フラグ Then
				Else
					.radioサービス種別_看取り.Enabled = True
				End If
			End If



			' With 初期加算 or 看取り checked, every add-on and deduction group here is disabled.
			.Panel3.Enabled = Not isサービス加算は認められない
			.radio減算_なし.Parent.Parent.Enabled = Not isサービス加算は認められない
			.chk総合マネジメント体制強化加算.Enabled = Not isサービス加算は認められない
			.chk訪問体制強化加算.Enabled = Not isサービス加算は認められない
			.chk同一建物居住減算.Enabled = Not isサービス加算は認められない
			.chk中山間利用者加算.Parent.Enabled = Not isサービス加算は認められない

			.chk若年性認知症ケア加算.Enabled = Not isサービス加算は認められない

			'***　宿泊サービス：提供期間等
			.lbl提供期間.Visible = Not (Not .radioサービス種別_初期加算.Checked AndAlso .radioサービス種別_宿泊サービス.Checked)
			.time開始時間.Visible = Not (Not .radioサービス種別_初期加算.Checked AndAlso .radioサービス種別_宿泊サービス.Checked)
			.time終了時間.Visible = Not (Not .radioサービス種別_初期加算.Checked AndAlso .radioサービス種別_宿泊サービス.Checked)
			.lblFrom.Visible = Not (Not .radioサービス種別_初期加算.Checked AndAlso .radioサービス種別_宿泊サービス.Checked)
			.lblDuration.Visible = Not (Not .radioサービス種別_初期加算.Checked AndAlso .radioサービス種別_宿泊サービス.Checked)

			'***　サービス時間is可能
			.time開始時間.Enabled = (Not .radioサービス種別_初期加算.Checked AndAlso (.radioサービス種別_通所サービス.Checked OrElse .radioサービス種別_訪問サービス.Checked))
			.time終了時間.Enabled = (Not .radioサービス種別_初期加算.Checked AndAlso (.radioサービス種別_通所サービス.Checked OrElse .radioサービス種別_訪問サービス.Checked))
			'***　未定は空白
			Dim mySyurui10 As en.小規模多機能サービス種別 = jinDB._t小規模多機能系_サービス種別
			If mySyurui10 = en.小規模多機能サービス種別.未定義 Then
				.time開始時間.Text = ""
				.time終了時間.Text = ""
			End If
			' This final assignment overrides the earlier ones: the end-of-life panel is enabled
			' exactly when its radio is checked.
			.pnl看取り連携体制加算情報.Enabled = .radioサービス種別_看取り.Checked

			' An existing schedule cannot be switched to 初期加算 or 看取り.
			If jinDB._pIs新規スケジュール Then
			Else
				.radioサービス種別_初期加算.Enabled = False
				.radioサービス種別_看取り.Enabled = False
			End If
		End With
	End Sub

	''' <summary>
	''' Copies the screen into the record, re-evaluates the controls, recalculates units and reports
	''' the first error. The guard makes nested calls from handlers fired by its own changes return
	''' at once, and the result is always True.
	''' </summary>
	Public Overrides Function InvokeScreen2Data() As Boolean
		If mIsScreen2Dataの処理中 Then Return True
		mIsScreen2Dataの処理中 = True
		MyBase.InvokeScreen2Data()
		Dim mySchedule As c月間スケジュール73_小規模多機能 = mData.スケジュールデータ
		Dim jinDB As c介護保険_73小規模多機能 = mData.介護保険情報_スケジュールデータ

		With クライアントForm
			'''初期化
			.btnOK.Enabled = False
			.lblMsg.Text = ""
			'***　給付単位
			If .radio給付単位_１ヶ月.Checked Then
				' Integer.MinValue in both fields marks that no daily-rate range is set; otherwise
				' the selected combo indices are stored.
				jinDB.dbM日割_開始日付 = Integer.MinValue
				jinDB.dbM日割_終了日付 = Integer.MinValue
			Else
				jinDB.dbM日割_開始日付 = .cmb日割_開始日.SelectedIndex
				jinDB.dbM日割_終了日付 = .cmb日割_終了日.SelectedIndex
			End If
			'***　サービス種別	DB格納値は1月のまま
			Dim イニシャル種別 As en.小規模多機能サービス種別 = jinDB._t小規模多機能系_サービス種別()
			jinDB.dbサービス種別 = cVal.FromRadioButton小規模Or複合型_サービス種別(
((.radioサービス種別_訪問サービス)),
((.radioサービス種別_通所サービス)),
((.radioサービス種別_宿泊サービス)),
((.radioサービス種別_初期加算)),
Nothing,
Nothing, .radioサービス種別_看取り, Nothing)
			'***　基本事業所
			If jinDB._t小規模多機能系_サービス種別 = en.小規模多機能サービス種別.訪問 OrElse jinDB._t小規模多機能系_サービス種別 = en.小規模多機能サービス種別.通所 Then
				mySchedule.サービス名称 = ""   ''再作成の場合は必須
			End If

			' Run after the new type is stored; it may uncheck 看取り and clear its days and death
			' date.
			Call setサービス種別コントロール()

			Dim cal死亡日is当月 As Boolean = False
			If isNullDate(.date死亡日._My日付) Then
			Else
				' True only when the death date has the same year-month integer as the start of
				' the billing month; a death date in the following month gives a different
				' integer.
				cal死亡日is当月 = (FCLib.fc.d日付関係.西暦YM_Int(Me.請求_利用者情報.請求年月_月初) = FCLib.fc.d日付関係.西暦YM_Int(.date死亡日._My日付))
			End If

			' On switching into 看取り with no death date, the first selected calendar day becomes
			' the death date and later selections are cleared. With days 10 and 12 selected, the
			' death date is day 10 of the billing month and day 12 is deselected. With none
			' selected, myIndex ends at 32 and the date stays empty.
			If jinDB._t小規模多機能系_サービス種別 = en.小規模多機能サービス種別.看取り AndAlso イニシャル種別 <> en.小規模多機能サービス種別.看取り Then
				If isNullDate(.date死亡日._My日付) Then
					Dim myIndex As Integer
					For myIndex = 1 To 31
						If (Me.画面_dateカレンダー._My選択日リスト(myIndex)) Then
							.date死亡日._My日付 = FCLib.fc.d日付関係.西暦YMD_Date日指定(Me.請求_利用者情報.請求年月_月初, myIndex)
							Exit For
						End If
					Next
					For index As Integer = myIndex + 1 To 31
						Me.画面_dateカレンダー._My選択日リスト(index) = False
					Next
				End If
				画面_dateカレンダー.Enabled = False
			Else
				画面_dateカレンダー.Enabled = Not (mIs提供票形式設定画面の見出し行クリックによる吹き出し表示 OrElse jinDB._t小規模多機能系_サービス種別 = en.小規模多機能サービス種別.看取り)
			End If
			' For 看取り with a death date in the billing month, the calendar selection becomes just
			' that day: a death on day 15 leaves only index 15 True.
			If jinDB._t小規模多機能系_サービス種別 = en.小規模多機能サービス種別.看取り Then
				If isNullDate(.date死亡日._My日付) Then
				Else
					Dim myList() As Boolean
					If cal死亡日is当月 Then
						myList = 画面_dateカレンダー._My選択日リスト
						For index = 1 To 31
							If index = FCLib.fc.d日付関係.日付D_Int(.date死亡日._My日付) Then
								myList(index) = True
							Else
								myList(index) = False
							End If
						Next
						画面_dateカレンダー._My選択日リスト = myList
					End If
				End If
			End If
			'***　認知症加算
			jinDB.db認知症加算 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ(.radio認知症加算_なし, .rRadio認知症加算_Ⅰ, .radio認知症加算_Ⅱ)
			'****　過少サービスに対する減算
			jinDB.dbM過少サービス減算 = cVal.To_1なし_or_2あり(.chk過少サービスに対する減算.Checked)

			'****　看護職員配置加算
			jinDB.db看護職員配置加算 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ_Ⅲ(.radio看護職員配置加算_なし, .radio看護職員配置加算_Ⅰ, .radio看護職員配置加算_Ⅱ, .radio看護職員配置加算_Ⅲ)
			'****　総合マネジメント加算
			jinDB.db総合マネジメント体制強化加算 = cVal.To_1なし_or_2あり(.chk総合マネジメント体制強化加算.Checked)
			'****　訪問体制強化加算
			jinDB.db訪問体制強化加算 = cVal.To_1なし_or_2あり(.chk訪問体制強化加算.Checked)
			'****　看取り連携体制加算
			jinDB.db看取り連携体制加算 = cVal.To_1なし_or_2あり(.radioサービス種別_看取り.Checked)
			' When 看取り is no longer checked but the stored type is still 看取り (for example after
			' setサービス種別コントロール unchecked it), the type falls back to 未定義.
			If .radioサービス種別_看取り.Checked Then
				jinDB.db看取り連携体制加算_日数 = FCLib.fc.ToInt(CType(.cmb看取り_日数.SelectedItem, cComboData).内部キー, False)
				jinDB.db看取り連携体制加算_死亡日 = .date死亡日._My日付
			Else
				If jinDB._t小規模多機能系_サービス種別 = en.小規模多機能サービス種別.看取り Then
					jinDB.dbサービス種別 = en.enumToString(en.小規模多機能サービス種別.未定義, True)
				End If
			End If

			'****　市町村独自加算
			jinDB.db市町村独自加算 = cVal.FromComboBox_選択値(.cmb市町村独自加算)



			'****　減算区分
			'****　同一建物居住減算
			jinDB.dbM減算区分 = cVal.FromRadioButton_なし_定超_人欠(.radio減算_なし, .radio減算_定員超過, .radio減算_職員欠員)

			jinDB.dbM同一居住減算 = cVal.To_1なし_or_2あり(.chk同一建物居住減算.Checked)


			'****　特別地域加算
			jinDB.db中山間利用者加算 = cVal.To_1なし_or_2あり(.chk中山間利用者加算.Checked)

			'****　サービス提供強化加算
			jinDB.dbサービス提供体制加算 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_処遇改善や提供体制加算用(画面_サービス提供強化加算_なし, 画面_サービス提供強化加算_Ⅰイ, 画面_サービス提供強化加算_Ⅰロ, 画面_サービス提供強化加算_Ⅱ, 画面_サービス提供強化加算_Ⅲ)
			'****　処遇改善
			jinDB.db処遇改善加算 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_Ⅴ_処遇改善加算(画面_介護職員処遇改善加算_なし, 画面_介護職員処遇改善加算_Ⅰ, 画面_介護職員処遇改善加算_Ⅱ, 画面_介護職員処遇改善加算_Ⅲ, 画面_介護職員処遇改善加算_Ⅳ, 画面_介護職員処遇改善加算_Ⅴ, Me.請求_利用者情報.請求年月_月初)
			jinDB.db特定処遇改善加算 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ(.radio特定処遇改善加算_なし, .radio特定処遇改善加算_Ⅰ, .radio特定処遇改善加算_Ⅱ)

			'****　若年性認知症加算
			jinDB.db若年性認知症利用者受入加算 = cVal.To_1なし_or_2あり(.chk若年性認知症ケア加算.Checked)
			'****　栄養スクリーニング加算
			jinDB.db栄養スクリーニング加算 = cVal.To_1なし_or_2あり(.chk栄養スクリーニング加算.Checked)
			'****　生活機能向上連携加算
			jinDB.db生活機能向上連携加算 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ(.radio生活機能向上連携加算_なし, .radio生活機能向上連携加算_Ⅰ, .radio生活機能向上連携加算_Ⅱ)


			'****　月内の給付単位と月額で異なるサービスは認められない
			Dim mydialogMsg As String = ""
			' 初期加算 and 看取り set the wrapper's type string directly and skip the public-expense
			' check; any other type fails when public expense starting mid-month conflicts with a
			' monthly service, which yields a message.
			If クライアントForm.radioサービス種別_初期加算.Checked Then
				CType(mData.スケジュールデータ, c月間スケジュール73_小規模多機能)._sサービス種別 = en.enumToString(en.小規模多機能サービス種別.初期加算, True)
			ElseIf クライアントForm.radioサービス種別_看取り.Checked Then
				CType(mData.スケジュールデータ, c月間スケジュール73_小規模多機能)._sサービス種別 = en.enumToString(en.小規模多機能サービス種別.看取り, True)
			Else
				If f_Check公費月途中と月額サービス(請求_利用者情報, クライアントForm.radio給付単位_日割り.Checked, jinDB._intサービス種類, "", False) Then
				Else
					mydialogMsg = f_Show公費が月途中と月額サービス_メッセージ(請求_利用者情報)
				End If
			End If
			' An error message skips recalculation; otherwise units are recalculated and then the
			' end-of-life inputs are checked in order: day count, then missing death date, then a
			' death date outside the billing month.
			If mydialogMsg <> "" Then
				With クライアントForm
					s_setエラーステータス(mydialogMsg)
				End With
			Else
				クライアントForm_スケジュール再作成と単位数計算()

				If cVal.Isあり(jinDB.db看取り連携体制加算) Then
					If 0 = jinDB.db看取り連携体制加算_日数 Then
						s_setエラーステータス("看取り連携体制加算の算定日数をを選択してください。")
					ElseIf isNullDate(jinDB.db看取り連携体制加算_死亡日) Then
						s_setエラーステータス("看取り連携体制加算の死亡日を指定してください。")
					ElseIf cal死亡日is当月 Then
					Else
						s_setエラーステータス("看取り連携体制加算の死亡日は当月を指定してください。")
					End If
				End If
			End If
		End With

		' Control events are switched back on before the guard is lowered.
		Me._EnableControlEvent()
		Me.mIsScreen2Dataの処理中 = False
		Return True
	End Function

	''' <summary>
	''' A different selection can change which calendar days are unavailable, so they are recomputed
	''' after the base handling.
	''' </summary>
	Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Key As String)
		MyBase.カテゴリ別共通リスト_Click(PK_Key)
		s_Setカレンダー無効日_小規模多機能系_事業所()
	End Sub

	''' <summary>
	''' Shows the message, blanks the units and title, repaints the title picture so the blank title
	''' appears, and keeps OK disabled.
	''' </summary>
	Private Sub s_setエラーステータス(ByVal iMsg As String)
		With クライアントForm
			.lblMsg.Text = iMsg
			.lbl単位数.Text = ""
			Me.タイトル_サービスコードと名称 = ""
			.picタイトル.Refresh()
			.btnOK.Enabled = False
		End With
	End Sub

	''' <summary>
	''' Records the chosen business and reads its five defaults for this service type and billing
	''' year-month. Outside a recalculation it also writes the business key into the schedule and
	''' the record and applies the deduction defaults, with events off and the guard up so these
	''' changes do not recalculate.
	''' </summary>
	Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)
		Me.m選択済み_FK_事業所 = jjV2.PK_サービス事業者
		Dim myサービス種類 As Integer = mData.スケジュールデータ.intサービス種類
		Dim my請求年月 As Integer = FCLib.fc.d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初)
		m看護職員配置加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_小規模多機能_看護職員配置加算(myサービス種類, my請求年月)
		m市町村独自加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_地域密着_市町村独自加算(myサービス種類, my請求年月)
		m総合マネジメント体制強化加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_地域密着_総合マネジメント体制強化加算(myサービス種類, my請求年月)
		m看取り連携体制加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_小規模多機能_看取り連携体制加算(myサービス種類, my請求年月)
		m訪問体制強化加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_小規模多機能_訪問体制強化加算(myサービス種類, my請求年月)
		If Me.mIsScreen2Dataの処理中 Then
		Else
			Me._DisableControlEvent()

			Dim BefuIsScreen2Dataの処理中 As Boolean = Me.mIsScreen2Dataの処理中
			Me.mIsScreen2Dataの処理中 = True

			Dim mySchedule As c月間スケジュール73_小規模多機能 = mData.スケジュールデータ
			mySchedule.FK_事業所 = Me.m選択済み_FK_事業所
			With mySchedule._s介護保険情報_73小規模多機能
				.dbFK_サービス事業所 = Me.m選択済み_FK_事業所

				s_set過少や同一居住減算などのデフォルト設定()
			End With
			Me._EnableControlEvent()
			Me.mIsScreen2Dataの処理中 = BefuIsScreen2Dataの処理中
		End If
	End Sub
	''' <summary>
	''' Key of the selected business; it stays empty until a business is chosen or loaded.
	''' </summary>
	Dim m選択済み_FK_事業所 As String
	Private mIsサービス種別固定フラグ As Boolean = False
	Private m元のサービス種別 As en.小規模多機能サービス種別
	''' <summary>
	''' Business defaults read when a business is chosen; the handlers compare user choices against
	''' them and warn on a mismatch.
	''' </summary>
	Private m看護職員配置加算_デフォルト値 As String
	Private m市町村独自加算_デフォルト値 As String
	Private m総合マネジメント体制強化加算_デフォルト値 As String
	Private m看取り連携体制加算_デフォルト値 As String
	Private m訪問体制強化加算_デフォルト値 As String
	''' <summary>
	''' Each radio switch raises one event for the radio losing its check and one for the radio
	''' gaining it; only the second proceeds, so recalculation runs once.
	''' </summary>
	Private Sub クライアントForm_RadioButton_Changed(sender As Object, e As EventArgs)
		Dim myRadio As RadioButton = sender
		If Not myRadio.Checked Then
			Exit Sub
		End If
		If Me.mIsScreen2Dataの処理中 Then
		Else
			Call InvokeScreen2Data()
			m事業所リスト.RefreshJigyosyoList()
		End If
	End Sub

	''' <summary>
	''' Warns when a choice differs from the business defaults, enforces the care-level and staffing
	''' rules for some add-ons, then recalculates. It is also raised for controls being unchecked,
	''' so each branch tests Checked.
	''' </summary>
	Private Sub クライアントForm_Value_Changed(sender As Object, e As EventArgs)
		If Me.mIsScreen2Dataの処理中 Then Exit Sub

		With クライアントForm
			If (sender.Equals(.radio看護職員配置加算_Ⅰ) AndAlso .radio看護職員配置加算_Ⅰ.Checked) OrElse
			 (sender.Equals(.radio看護職員配置加算_Ⅱ) AndAlso .radio看護職員配置加算_Ⅱ.Checked) OrElse
			 (sender.Equals(.radio看護職員配置加算_Ⅲ) AndAlso .radio看護職員配置加算_Ⅲ.Checked) Then
				' Level Ⅰ matches a default starting with "2", Ⅱ with "3" and Ⅲ with "4"; with a
				' default starting "3", choosing Ⅰ shows the warning. Warnings appear only when
				' the schedule has a business.
				If sender.Equals(.radio看護職員配置加算_Ⅰ) AndAlso .radio看護職員配置加算_Ⅰ.Checked Then
					If Not "2" = Mid(m看護職員配置加算_デフォルト値, 1, 1) Then
						If mData.スケジュールデータ.FK_事業所 <> "" Then
							ShowMsg("事業所情報の「看護職員配置加算(" & m看護職員配置加算_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
						End If
					End If
				End If
				If sender.Equals(.radio看護職員配置加算_Ⅱ) AndAlso .radio看護職員配置加算_Ⅱ.Checked Then
					If Not "3" = Mid(m看護職員配置加算_デフォルト値, 1, 1) Then
						If mData.スケジュールデータ.FK_事業所 <> "" Then
							ShowMsg("事業所情報の「看護職員配置加算(" & m看護職員配置加算_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
						End If
					End If
				End If
				If sender.Equals(.radio看護職員配置加算_Ⅲ) AndAlso .radio看護職員配置加算_Ⅲ.Checked Then
					If Not "4" = Mid(m看護職員配置加算_デフォルト値, 1, 1) Then
						If mData.スケジュールデータ.FK_事業所 <> "" Then
							ShowMsg("事業所情報の「看護職員配置加算(" & m看護職員配置加算_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
						End If
					End If
				End If
			ElseIf sender.Equals(.cmb市町村独自加算) AndAlso (.cmb市町村独自加算.SelectedIndex + 1) <> FCLib.fc.ToInt(m市町村独自加算_デフォルト値, False) Then
				If mData.スケジュールデータ.FK_事業所 <> "" Then
					ShowMsg("事業所情報の「市町村独自加算(" & m市町村独自加算_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
				End If
			ElseIf TypeOf sender Is RadioButton AndAlso CType(sender, RadioButton).Checked Then
				' Dementia add-on Ⅱ needs 要介護２ on at least one day; without it the user is asked,
				' with No as the default button, and No reverts to なし with the guard up so no
				' nested recalculation runs.
				If CType(sender, RadioButton).Equals(.radio認知症加算_Ⅱ) Then
					Dim find要介護2 As Boolean = False
					For index = 1 To 31
						If "要介護２" = m要介護度リスト(index) Then
							find要介護2 = True
							Exit For
						End If
					Next
					If find要介護2 Then
					Else
						Dim myDialogResul As Microsoft.VisualBasic.MsgBoxResult = MsgBox("認知症加算Ⅱは「要介護２」で算定可能です。" & vbCr & vbCr & "算定しますか？", vbDefaultButton2 + vbYesNo)
						If myDialogResul = MsgBoxResult.No Then
							Me.mIsScreen2Dataの処理中 = True
							.radio認知症加算_なし.Checked = True
							Me.mIsScreen2Dataの処理中 = False
						End If
					End If
				End If
			ElseIf TypeOf sender Is CheckBox Then
				Dim myCheckbox As CheckBox = CType(sender, CheckBox)
				If myCheckbox.Checked Then
					If myCheckbox.Equals(.chk総合マネジメント体制強化加算) Then
						If cVal.Isなし(m総合マネジメント体制強化加算_デフォルト値) Then
							ShowMsg("事業所情報の「" & myCheckbox.Text & "(" & m総合マネジメント体制強化加算_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
						End If
					End If
					If myCheckbox.Equals(.chk訪問体制強化加算) Then
						If cVal.Isなし(m訪問体制強化加算_デフォルト値) Then
							ShowMsg("事業所情報の「" & myCheckbox.Text & "(" & m訪問体制強化加算_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
						End If
					End If
				End If
			End If


			' 看取り needs 看護職員配置加算 level Ⅰ; otherwise the user is told and the radio is unchecked.
			If sender.Equals(.radioサービス種別_看取り) AndAlso .radioサービス種別_看取り.Checked Then
				If .radio看護職員配置加算_Ⅰ.Checked Then
				Else
					MsgBox("「看取り連携体制加算」を算定するには、「看護職員配置加算」が 加算Ⅰ の必要があります。")
					.radioサービス種別_看取り.Checked = False
				End If
			End If

		End With
		' Recalculation and the business-list refresh run after every change that reaches this
		' point, whether or not a warning was shown.
		Call InvokeScreen2Data()
		m事業所リスト.RefreshJigyosyoList()
	End Sub


	''' <summary>
	''' The two payment-unit radios go to the handler that ignores unchecking; every other wired
	''' control goes to クライアントForm_Value_Changed.
	''' </summary>
	Private Sub AddHandler_Sub()
		AddHandler クライアントForm.radio給付単位_１ヶ月.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
		AddHandler クライアントForm.radio給付単位_日割り.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed

		AddHandler クライアントForm.radioサービス種別_通所サービス.CheckedChanged, AddressOf クライアントForm_Value_Changed
		AddHandler クライアントForm.radioサービス種別_訪問サービス.CheckedChanged, AddressOf クライアントForm_Value_Changed
		AddHandler クライアントForm.radioサービス種別_宿泊サービス.CheckedChanged, AddressOf クライアントForm_Value_Changed
		AddHandler クライアントForm.radioサービス種別_初期加算.CheckedChanged, AddressOf クライアントForm_Value_Changed

		AddHandler クライアントForm.radioサービス種別_看取り.CheckedChanged, AddressOf クライアントForm_Value_Changed

		AddHandler クライアントForm.time開始時間.TextChanged, AddressOf クライアントForm_Value_Changed
		AddHandler クライアントForm.time終了時間.TextChanged, AddressOf クライアントForm_Value_Changed

		AddHandler クライアントForm.cmb日割_開始日.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
		AddHandler クライアントForm.cmb日割_終了日.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed

		AddHandler クライアントForm.chk過少サービスに対する減算.CheckedChanged, AddressOf クライアントForm_Value_Changed

		AddHandler クライアントForm.radio認知症加算_なし.CheckedChanged, AddressOf クライアントForm_Value_Changed
		AddHandler クライアントForm.rRadio認知症加算_Ⅰ.CheckedChanged, AddressOf クライアントForm_Value_Changed
		AddHandler クライアントForm.radio認知症加算_Ⅱ.CheckedChanged, AddressOf クライアントForm_Value_Changed

		AddHandler クライアントForm.radio看護職員配置加算_なし.CheckedChanged, AddressOf クライアントForm_Value_Changed
		AddHandler クライアントForm.radio看護職員配置加算_Ⅰ.CheckedChanged, AddressOf クライアントForm_Value_Changed
		AddHandler クライアントForm.radio看護職員配置加算_Ⅱ.CheckedChanged, AddressOf クライアントForm_Value_Changed
		AddHandler クライアントForm.radio看護職員配置加算_Ⅲ.CheckedChanged, AddressOf クライアントForm_Value_Changed

		AddHandler クライアントForm.cmb市町村独自加算.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
		AddHandler クライアントForm.chk総合マネジメント体制強化加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
		AddHandler クライアントForm.chk訪問体制強化加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
		AddHandler クライアントForm.chk栄養スクリーニング加算.CheckedChanged, AddressOf クライアントForm_Value_Changed

		AddHandler クライアントForm.radio生活機能向上連携加算_なし.CheckedChanged, AddressOf クライアントForm_Value_Changed
		AddHandler クライアントForm.radio生活機能向上連携加算_Ⅰ.CheckedChanged, AddressOf クライアントForm_Value_Changed
		AddHandler クライアントForm.radio生活機能向上連携加算_Ⅱ.CheckedChanged, AddressOf クライアントForm_Value_Changed

		AddHandler クライアントForm.cmb看取り_日数.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed

		AddHandler クライアントForm.date死亡日._MyTextChanged, AddressOf クライアントForm_Value_Changed
	End Sub

	''' <summary>
	''' The base handling runs first; recalculation follows only outside the guarded phase.
	''' </summary>
	Public Overrides Sub クライアントForm_XX_時間_TextChanged(sender As Object, e As EventArgs)
		MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
		If Me.mIsScreen2Dataの処理中 Then
			Exit Sub
		Else
			Call InvokeScreen2Data()
		End If

	End Sub


	''' <summary>
	''' The base class records the clicked day first, so InvokeScreen2Data sees the new selection.
	''' </summary>
	Public Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As Date, dayList() As Boolean)
		Call MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
		If Me.mIsScreen2Dataの処理中 Then
			Exit Sub
		Else
			Call InvokeScreen2Data()
		End If
	End Sub


#Region "小規模多機能用属性"

	Public Overrides ReadOnly Property 画面_小規模多機能系_過少サービスに対する減算() As System.Windows.Forms.CheckBox
		Get
			Return クライアントForm.chk過少サービスに対する減算
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_小規模多機能系_総合マネジメント体制強化加算() As System.Windows.Forms.CheckBox
		Get
			Return クライアントForm.chk総合マネジメント体制強化加算
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_小規模多機能系_認知症加算_なし() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.radio認知症加算_なし
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_小規模多機能系_認知症加算_Ⅰ() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.rRadio認知症加算_Ⅰ
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_小規模多機能系_認知症加算_Ⅱ() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.radio認知症加算_Ⅱ
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_小規模多機能系_市町村独自加算() As System.Windows.Forms.ComboBox
		Get
			Return クライアントForm.cmb市町村独自加算
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_小規模多機能系_看護職員配置加算_なし() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.radio看護職員配置加算_なし
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_小規模多機能系_看護職員配置加算_Ⅰ() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.radio看護職員配置加算_Ⅰ
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_小規模多機能系_看護職員配置加算_Ⅱ() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.radio看護職員配置加算_Ⅱ
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_小規模多機能系_看護職員配置加算_Ⅲ() As System.Windows.Forms.RadioButton
		Get
			Return クライアントForm.radio看護職員配置加算_Ⅲ
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_小規模多機能系_訪問体制強化加算() As System.Windows.Forms.CheckBox
		Get
			Return クライアントForm.chk訪問体制強化加算
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_小規模多機能系_栄養スクリーニング加算() As System.Windows.Forms.CheckBox
		Get
			Return クライアントForm.chk栄養スクリーニング加算
		End Get
	End Property

#End Region

#End Region

	''' <summary>
	''' Applies the deduction and add-on defaults for the selected business to the shared data; the
	''' key can still be empty if no business has been chosen.
	''' </summary>
	Private Sub s_set過少や同一居住減算などのデフォルト設定()
		s_Set小規模多機能系_加減算値(mData, Me.m選択済み_FK_事業所)
	End Sub
End Class

