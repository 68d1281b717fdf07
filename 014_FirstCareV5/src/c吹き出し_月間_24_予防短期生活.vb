' Backs the monthly-schedule balloon dialog for service type 24 by wrapping an f吹き出し_24_予防短期生活
' form and exposing its controls to the shared base class through the overridden 画面_ properties.
' The constructor installs the form as Run.クライアントForm, wires the handlers and seeds mData and the
' per-day arrays. Display then runs through クライアントForm_Myプログラム開始, which calls 初期表示処理. After that,
' every checkbox, calendar or time change funnels into InvokeScreen2Data, which writes the form
' state into the schedule data as strings and rebuilds the schedule. mIsScreen2Dataの処理中 starts
' True, so the handlers stay inert until 初期表示処理 clears it, and the same flag stops
' InvokeScreen2Data from re-entering itself.
Imports System.Text
Imports FCLib

Public Class c吹き出し_月間_24_予防短期生活
    Inherits c吹き出し_画面_共通

	Public WithEvents クライアントForm As f吹き出し_24_予防短期生活

	Public mData As c吹き出し_データ_共通

	'初期化（モード別）
	Sub New(ByRef iスケジュールデータ As c月間スケジュール24_予防短期生活, ByRef riyosyaInf As c請求_利用者情報, ByRef i提供票_日付リスト() As Boolean)

		' Only the first two characters of サービス種類 are used to filter the office list.
		m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)

		クライアントForm = New f吹き出し_24_予防短期生活
		' The current form is saved before this one replaces it as Run.クライアントForm.
		Run.SaveクライアントForm = Run.クライアントForm
		Run.クライアントForm = クライアントForm

		' The handlers are wired before mData exists; they do nothing yet because
		' mIsScreen2Dataの処理中 is still True.
		AddHandler_Sub()

		'月間保存データ
		mData = New c吹き出し_データ_共通(MyBase.CreateControlList(),
																						  riyosyaInf, iスケジュールデータ, Nothing)

		'クライアントフォームへ値設定
		ReDim m提供票日付リスト(31)
		If Not i提供票_日付リスト Is Nothing Then
			クライアントForm.dateカレンダー.Enabled = True

			' Only the first provided day is copied as True here, and the loop at 36 copies only
			' the last one, so the days between them stay False. Example: input True on days 5, 9
			' and 12 gives True on days 5 and 12 only.
			For ii As Integer = 1 To 31
				m提供票日付リスト(ii) = i提供票_日付リスト(ii)
				If i提供票_日付リスト(ii) Then Exit For
			Next
			For ii As Integer = 31 To 1 Step -1
				m提供票日付リスト(ii) = i提供票_日付リスト(ii)
				If i提供票_日付リスト(ii) Then Exit For
			Next
		End If

		' Holds the care level for each day; Createサービス種類別スケジュール later picks the level for the
		' start day.
		For i As Integer = 1 To 31
			m要介護度リスト(i) = riyosyaInf.保険証情報.要介護リスト(i)
		Next
		' The stored day list has a leading placeholder character, so day ii is read at position
		' ii + 1. Example: " 1.1" gives day 1 True, day 2 False and day 3 True.
		If "" <> iスケジュールデータ._s個別機能訓練_日付リスト Then
			For ii As Integer = 1 To 31
				m個別機能訓練用日付リスト(ii) =
					"1" = Mid(iスケジュールデータ._s個別機能訓練_日付リスト, ii + 1, 1)
			Next
		Else
			' With no stored list, every day from the start day to the end day follows whether
			' _s個別機能訓練加算 starts with "2". Example: start on the 3rd, end on the 10th, "2.あり" gives
			' days 3 to 10 True.
			For ii As Integer = fc.d日付関係.日付D_Int(iスケジュールデータ.サービス開始_日時) To fc.d日付関係.日付D_Int(iスケジュールデータ.サービス終了_日時)
				m個別機能訓練用日付リスト(ii) = (Mid(iスケジュールデータ._s個別機能訓練加算, 1, 1) = "2")
			Next
		End If
	End Sub

#Region "画面ｺﾝﾄﾛｰﾙ項目を返す"
	''' <summary>
	''' Each override hands one form control to the base class, which reads and writes the screen
	''' only through these properties.
	''' </summary>
	Public Overrides ReadOnly Property 画面_base背景 As PictureBox
		Get
			Return クライアントForm.base背景
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_picタイトル As PictureBox
		Get
			Return クライアントForm.picタイトル
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_lblサービス種類タイトル As Label
		Get
			Return クライアントForm.lblサービス種類タイトル
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_dateカレンダー As MyCalendar
		Get
			Return クライアントForm.dateカレンダー
		End Get
	End Property
	''' <summary>
	''' This form has no start or end time controls, so both time properties return Nothing.
	''' </summary>
	Public Overrides ReadOnly Property 画面_text開始時間 As MyTime
		Get
			Return Nothing
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_text終了時間 As MyTime
		Get
			Return Nothing
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_lbl時間間隔 As Label
		Get
			Return クライアントForm.lblDuration
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_lbl開始日 As My3Dパネル
		Get
			Return クライアントForm.lbl期間_開始日
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_lbl終了日 As My3Dパネル
		Get
			Return クライアントForm.lbl期間_終了日
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_lblMsg As Label
		Get
			Return クライアントForm.lblMsg
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_lbl単位数 As Label
		Get
			Return クライアントForm.lbl単位数
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_lbl事業所名称 As Label
		Get
			Return クライアントForm.lbl事業所名称
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_OK_ボタン As Button
		Get
			Return クライアントForm.btnOK
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_Cancel_ボタン As Button
		Get
			Return クライアントForm.btnCancel
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_削除_ボタン As Button
		Get
			Return クライアントForm.btn削除
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_ツールチップ As ToolTip
		Get
			Return クライアントForm.ToolTip1
		End Get
	End Property

	Public Overrides ReadOnly Property 画面_送迎加算_送迎 As RadioButton
		Get
			Return クライアントForm.radio送迎_送迎
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_送迎加算_迎えのみ As RadioButton
		Get
			Return クライアントForm.radio送迎_迎えのみ
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_送迎加算_送りのみ As RadioButton
		Get
			Return クライアントForm.radio送迎_送りのみ
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_送迎加算_なし As RadioButton
		Get
			Return クライアントForm.radio送迎_なし
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_短期_認知症緊急対応加算 As CheckBox
		Get
			Return クライアントForm.chk認知症行動心理症状緊急対応加算
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_若年性認知症利用者受入加算 As CheckBox
		Get
			Return クライアントForm.chk若年性認知症ケア加算
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_減算指定_なし As RadioButton
		Get
			Return クライアントForm.radio減算_なし
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_減算指定_定員超過 As RadioButton
		Get
			Return クライアントForm.radio減算_定員超過
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_減算指定_職員欠員 As RadioButton
		Get
			Return クライアントForm.radio減算_職員欠員
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_短期_居住の種類 As ComboBox
		Get
			Return クライアントForm.cmb居住の種類
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_短期_ユニットケア未体制 As CheckBox
		Get
			Return クライアントForm.chkユニットケア体制未整備
		End Get
	End Property
	''' <summary>
	''' Several properties map to designer-named controls (RadioButton5, Panel4 and so on), and
	''' these mappings are the only link between the roles and the controls.
	''' </summary>
	Public Overrides ReadOnly Property 画面_短期_夜勤職員の勤務条件_基準型 As RadioButton
		Get
			Return クライアントForm.RadioButton5
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_短期_夜勤職員の勤務条件_減算型 As RadioButton
		Get
			Return クライアントForm.RadioButton2
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_短期_30日超スケジュール As CheckBox
		Get
			Return クライアントForm.chk30日超過スケジュール
		End Get
	End Property

	Public Overrides ReadOnly Property 画面_事業所提供地域 As Panel
		Get
			Return クライアントForm.Panel4
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_サービス提供強化加算_なし As RadioButton
		Get
			Return クライアントForm.RadioButton395
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰイ As RadioButton
		Get
			Return クライアントForm.RadioButton394
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰロ As RadioButton
		Get
			Return クライアントForm.RadioButton393
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅱ As RadioButton
		Get
			Return クライアントForm.RadioButton91
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅲ As RadioButton
		Get
			Return クライアントForm.RadioButton3
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_なし As RadioButton
		Get
			Return クライアントForm.RadioButton11
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ As RadioButton
		Get
			Return クライアントForm.RadioButton10
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ As RadioButton
		Get
			Return クライアントForm.RadioButton9
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ As RadioButton
		Get
			Return クライアントForm.RadioButton8
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅳ As RadioButton
		Get
			Return クライアントForm.RadioButton1
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅴ As RadioButton
		Get
			Return クライアントForm.rb処遇改善加算Ⅴ
		End Get
	End Property

	Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_なし As RadioButton
		Get
			Return クライアントForm.radio特定処遇改善加算_なし
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅰ As RadioButton
		Get
			Return クライアントForm.radio特定処遇改善加算_Ⅰ
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅱ As RadioButton
		Get
			Return クライアントForm.radio特定処遇改善加算_Ⅱ
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算 As Panel
		Get
			Return クライアントForm.pnl特定処遇改善加算
		End Get
	End Property

	Public Overrides ReadOnly Property 画面_短期_認知症専門ケア加算_なし As RadioButton
		Get
			Return クライアントForm.rb認知症専門ケア加算_1
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_短期_認知症専門ケア加算_Ⅰ As RadioButton
		Get
			Return クライアントForm.rb認知症専門ケア加算_2
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_短期_認知症専門ケア加算_Ⅱ As RadioButton
		Get
			Return クライアントForm.rb認知症専門ケア加算_3
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_生活相談員配置等加算 As CheckBox
		Get
			Return クライアントForm.chk生活相談員配置等加算
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_生活機能向上連携加算 As CheckBox
		Get
			Return クライアントForm.chk生活機能向上連携加算
		End Get
	End Property

	Public Overrides ReadOnly Property 画面_btn短期系_療養食加算回数設定 As Button
		Get
			Return クライアントForm.btn療養食回数設定
		End Get
	End Property
	Public Overrides ReadOnly Property 画面_lbl短期系_療養食加算回数 As Label
		Get
			Return クライアントForm.lbl療養食_回数
		End Get
	End Property


#End Region

	''' <summary>
	''' Monthly data carries no weekday, so this returns Nothing.
	''' </summary>
	Public Overrides ReadOnly Property 週間データ用_曜日 As String
		Get
			Return Nothing
		End Get
	End Property

	''' <summary>
	''' Builds a fresh schedule for the given date range: the care level comes from m要介護度リスト at the
	''' start day, the two 処遇改善 values come from base members, and everything else is copied from
	''' the current mData schedule. Example: a start on the 14th uses m要介護度リスト(14).
	''' </summary>
	Public Overrides Function Createサービス種類別スケジュール(ByVal サービス開始日時 As Date, ByVal サービス終了日時 As Date, ByVal jjV2 As cCashJigyosyo) As c請求_基本
		Dim スケジュールデータ As c月間スケジュール24_予防短期生活 = Nothing

		Dim dataScdl = CType(mData.スケジュールデータ, c月間スケジュール24_予防短期生活)
		Dim s要介護度 = m要介護度リスト(fc.d日付関係.日付D_Int(サービス開始日時))

		スケジュールデータ = New c月間スケジュール24_予防短期生活(fc.ToInt(dataScdl.サービス種類, False), True, dataScdl.更新キー, jjV2, mData.請求_利用者情報.公費リスト, サービス開始日時, サービス終了日時,
				s要介護度, dataScdl._s居住の種類, dataScdl._s機能訓練, dataScdl._s療養食, dataScdl._s送迎,
				dataScdl._s認知症行動心理症状緊急対応, dataScdl._s有無_30日超過, dataScdl.対象_XX_減算指定,
				dataScdl._s夜勤勤務条件基準外, dataScdl._sユニットケア体制未整備, dataScdl.対象_XX_サービス提供体制強化, dataScdl.Is若年性認知症利用者受入加算,
				dataScdl._s個別機能訓練加算, dataScdl._s個別機能訓練_日付リスト,
				加算_介護職員処遇改善加算, dataScdl._s認知症専門ケア加算,
				dataScdl._s生活相談員配置等加算, dataScdl._s生活機能向上連携加算, dataScdl._s共生型,
				dataScdl._s療養食_日付リスト, 加算_介護職員等特定処遇改善加算, Nothing)

		Return スケジュールデータ
	End Function


	''' <summary>
	''' 画面を初期化する
	''' </summary>
	''' <remarks>フォームの項目表示をスケジュールデータ値に更新する</remarks>
	Public Overrides Sub クライアントForm_Myプログラム開始()
		' The controls are initialised before the calendar is shown and the data is loaded into
		' the form.
		With クライアントForm
			InitContorols()
			.dateカレンダー.Visible = True

			初期表示処理()
		End With
	End Sub
	Public Overrides Sub クライアントForm_Nothing()
		クライアントForm = Nothing
	End Sub

	Public Overrides Function Getデータ_基本() As cデータ_基本
		Return mData
	End Function

	Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
		Return クライアントForm
	End Function

	''' <summary>
	''' isNew is not consulted; the data fails if either base-class 加算 check reports a problem.
	''' </summary>
	Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
		If is介護職員処遇改善加算_算定値_未設定() Then Return False
		If is介護職員等特定処遇改善加算_算定要件NG() Then Return False

		Return True
	End Function

	''' <summary>
	''' Only the transport setting is checked. When the office's 送迎体制 starts with "1", any selection
	''' other than radio送迎_なし adds an error; the empty If and ElseIf branches fall through to the
	''' Add, and the Else jumps past it.
	''' </summary>
	Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
		fc._Assert(iキャッシュ_データ IsNot Nothing, "プロパティ確認：事業所情報がNothing")

		errItems = New List(Of String)
		Dim iRet = True
		Dim s_Key = "減算指定"

		With CType(mData.スケジュールデータ, c月間スケジュール24_予防短期生活)
			With iキャッシュ_データ
				If "1" = Mid(.詳細_介護予防短期生活_送迎体制, 1, 1) Then
					'1.なし, 
					'2.送迎
					'3.送り
					'4.迎え
					With クライアントForm
						If .radio送迎_迎えのみ.Checked OrElse .radio送迎_送りのみ.Checked Then
						ElseIf .radio送迎_送迎.Checked Then
						Else
							GoTo Next_送迎
						End If
						errItems.Add(Edit事業所プロパティMsg("送迎体制", "対応不可"))
						iRet = False
Next_送迎:
					End With
				End If
			End With
		End With

		Return iRet
	End Function

	''' <summary>
	''' These hold the office defaults set in クライアントForm_事業所選択後のデフォルト値を設定; the handlers warn when a
	''' box is checked and the default does not start with "2".
	''' </summary>
	Dim m機能訓練体制_デフォルト値 As String
	Dim m個別機能訓練加算_デフォルト値 As String
	Dim m共生型_デフォルト値 As String

	''' <summary>
	''' Order matters here. The office defaults are loaded first, while the flag is still True, so
	''' that method only stores them. The checkboxes are then filled from the saved schedule. The
	''' flag is cleared only after the shared calendar is shown, and InvokeScreen2Data runs last to
	''' rebuild the schedule.
	''' </summary>
	Sub 初期表示処理()
		With クライアントForm
			Dim mXmlスケジュール = CType(mData.スケジュールデータ, c月間スケジュール24_予防短期生活)

			If "" <> mXmlスケジュール.FK_事業所 Then
				Dim iキャッシュ_事業所情報 = mCashManager.Get_サービス事業所情報_PK_Key(mXmlスケジュール.FK_事業所)
				クライアントForm_事業所選択後のデフォルト値を設定(iキャッシュ_事業所情報)
			End If

			'加算設定
			cVal.ToCheckBox_あり(.chk機能訓練体制加算, mXmlスケジュール._s機能訓練)
			cVal.ToCheckBox_あり(.chk共生型, mXmlスケジュール._s共生型)

			'カレンダー(共通)
			初期表示_共通(m提供票日付リスト)

			mIsScreen2Dataの処理中 = False

			'カレンダー(個別機能訓練加算)
			With .MyCalendar1
				._MyIs日付複数選択可 = True
				show個別機能訓練_カレンダー()
			End With

			InvokeScreen2Data()

		End With
		m事業所リスト.RefreshJigyosyoList()
	End Sub

	''' <summary>
	''' Starts True to mute the handlers during construction and initial display, and doubles as a
	''' re-entry guard while the screen is copied to the data.
	''' </summary>
	Dim mIsScreen2Dataの処理中 As Boolean = True

	''' <summary>
	''' 画面の値を保存用データに反映する
	''' </summary>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Overrides Function InvokeScreen2Data() As Boolean
		' Writing to the form below raises control events that call back here; the guard makes
		' those nested calls return at once.
		If mIsScreen2Dataの処理中 Then Return True
		mIsScreen2Dataの処理中 = True
		MyBase.InvokeScreen2Data()

		Dim s加算_機能訓練体制 = "1.なし"
		Dim s加算_個別機能訓練加算 = ""
		Dim s加算_個別機能訓練日付リスト As Boolean()
		Dim s加算_共生型 = "1.なし"

		With CType(mData.スケジュールデータ, c月間スケジュール24_予防短期生活)
			With クライアントForm
				.btnOK.Enabled = False
				'分析
				If .chk機能訓練体制加算.Checked Then s加算_機能訓練体制 = "2.あり"
				If .chk共生型.Checked Then s加算_共生型 = "2.あり"

				s加算_個別機能訓練日付リスト = .MyCalendar1._My選択日リスト
			End With

			'データ作成
			._s機能訓練 = s加算_機能訓練体制
			._s共生型 = s加算_共生型

			' Builds a 32-character string: a placeholder space, then "1" or "." for each day.
			' Example: days 2 and 3 selected gives " .11" followed by 28 dots.
			._s個別機能訓練_日付リスト = " "
			For ii As Integer = 1 To 31
				If s加算_個別機能訓練日付リスト(ii) Then
					._s個別機能訓練_日付リスト += "1"
				Else
					._s個別機能訓練_日付リスト += "."
				End If
			Next

			' The 加算 is set to "2.あり" when at least one day is marked.
			._s個別機能訓練加算 =
				If(._s個別機能訓練_日付リスト.IndexOf("1") >= 0, "2.あり", "1.なし")

			'コード取得
			.サービスコード = s加算_個別機能訓練加算

			Dim msg = ""
			' A non-empty message is shown in lblMsg and clears the unit label instead of
			' rebuilding the schedule.
			If msg <> "" Then
				.ErrMsg = msg
				With クライアントForm
					.lblMsg.Text = msg
					.lbl単位数.Text = ""
					.picタイトル.Refresh()
				End With
			Else
				'月間スケジュールを再計算し更新
				mData.スケジュールデータ = クライアントForm_スケジュール再作成と単位数計算()
			End If
		End With

		' Releasing the guard lets later control events trigger a recompute again.
		mIsScreen2Dataの処理中 = False
		Return True
	End Function

	''' <summary>
	''' After the base OK handling, days outside the start-to-end range are forced to ".". Example:
	''' " 1111111111" (days 1 to 10) with a start on the 5th and an end on the 8th becomes "
	''' ....1111" plus dots.
	''' </summary>
	Public Overrides Sub btnOK_Click_Extra()
		MyBase.btnOK_Click_Extra()
		'機能訓練
		With CType(mData.スケジュールデータ, c月間スケジュール24_予防短期生活)
			Dim sTmp As New StringBuilder
			sTmp.Append(" ")
			For i As Integer = 1 To 31
				If fc.d日付関係.日付D_Int(.サービス開始_日時) <= i AndAlso i <= fc.d日付関係.日付D_Int(.サービス終了_日時) Then
					sTmp.Append(Mid(._s個別機能訓練_日付リスト, i + 1, 1))
				Else
					sTmp.Append(".")
				End If
			Next
			._s個別機能訓練_日付リスト = sTmp.ToString
		End With
	End Sub

	''' <summary>
	''' The three defaults are stored on every call, but the form is left untouched while the flag
	''' is set, as happens during initial display.
	''' </summary>
	Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)
		Dim mXml事業所種類 = mData.スケジュールデータ.intサービス種類

		Dim iYM = fc.d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初)

		m機能訓練体制_デフォルト値 = jjV2.f_Get事象優先_事業所体制_短期生活_機能訓練体制(mXml事業所種類, iYM)
		m個別機能訓練加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_短期生活_個別機能訓練加算(mXml事業所種類, iYM)
		m共生型_デフォルト値 = jjV2.詳細_介護予防短期生活_共生型サービス_短期

		If mIsScreen2Dataの処理中 Then Exit Sub

		With クライアントForm
			Dim is同じ = False

			If クライアントForm.cmb居住の種類.SelectedItem IsNot Nothing Then
				Dim cashSec = fc.ToInt(事業所情報デフォルト値_施設区分, False)
				Dim s_内部キー_居住の種類 = CType(クライアントForm.cmb居住の種類.SelectedItem, cComboData).内部キー
				Dim i_居住の種類 = fc.ToInt(s_内部キー_居住の種類, False)

				' is同じ is True when the facility class is 3 or 4. A warning is shown only for
				' class 2 with residence type 3 or 4, or class 4 with residence type 1 or 2; other
				' combinations jump to case_eq.
				is同じ = (If((3 = cashSec OrElse 4 = cashSec), 1, 0) <> 0)
				Select Case cashSec
					Case 2, 4
						Select Case i_居住の種類
							Case 1, 2
								If is同じ Then

								Else
									GoTo case_eq
								End If
							Case 3, 4
								If Not is同じ Then

								Else
									GoTo case_eq
								End If
							Case Else
								GoTo case_eq
						End Select
						ShowMsg(String.Format("事業所情報の「施設等の区分({0})」と異なる「居住の種類({1})」が選択されています", 事業所情報デフォルト値_施設区分, s_内部キー_居住の種類), MsgBoxStyle.OkOnly)
case_eq:
				End Select

			End If

			' Setting these boxes fires CheckedChanged, so クライアントForm_Value_Changed runs and
			' recomputes the data.
			.chk機能訓練体制加算.Checked = cVal.Isあり(m機能訓練体制_デフォルト値)
			' Day selections are cleared only when the office default is なし; otherwise the current
			' selection is kept.
			If cVal.Isなし(m個別機能訓練加算_デフォルト値) Then
				'個別機能訓練カレンダー初期化
				For i As Integer = 1 To 31
					m個別機能訓練用日付リスト(i) = False
				Next
				.chk期間内を全て加算.Checked = False
				show個別機能訓練_カレンダー()
			End If

			.chk共生型.Checked = cVal.Isあり(m共生型_デフォルト値)

		End With
	End Sub

	Private Sub クライアントForm_Value_Changed(sender As Object, e As EventArgs)
		If mIsScreen2Dataの処理中 Then Exit Sub

		With クライアントForm
			' The mismatch warning needs an office to be selected and a stored default that does
			' not start with "2".
			If sender.Equals(.chk機能訓練体制加算) Then
				If .chk機能訓練体制加算.Checked AndAlso
						"2" <> Mid(m機能訓練体制_デフォルト値, 1, 1) Then
					If "" <> mData.スケジュールデータ.FK_事業所 Then
						ShowMsg("事業所情報の「機能訓練指導体制(" & m機能訓練体制_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
					End If
				End If
			End If

			' The two dementia 加算 exclude each other: checking one while the other is set shows a
			' message and unchecks the new one, which re-enters this handler with the box now
			' clear.
			If sender.Equals(クライアントForm.chk認知症行動心理症状緊急対応加算) Then
				If クライアントForm.chk認知症行動心理症状緊急対応加算.Checked Then
					If クライアントForm.chk若年性認知症ケア加算.Checked Then
						MsgBox("若年性認知症利用者受入加算加算と、認知症行動・心理症状緊急対応加算は、同時には算定できません。")
						クライアントForm.chk認知症行動心理症状緊急対応加算.Checked = False
					End If
				End If
			End If

			If sender.Equals(クライアントForm.chk若年性認知症ケア加算) Then
				If クライアントForm.chk若年性認知症ケア加算.Checked Then
					If クライアントForm.chk認知症行動心理症状緊急対応加算.Checked Then
						MsgBox("認知症行動・心理症状緊急対応加算と、若年性認知症利用者受入加算は、同時には算定できません。")
						クライアントForm.chk若年性認知症ケア加算.Checked = False
					End If
				End If
			End If

			'ここから共生型サービス加算
			If sender.Equals(.chk共生型) Then
				If .chk共生型.Checked AndAlso
						"2" <> Mid(m共生型_デフォルト値, 1, 1) Then
					If "" <> mData.スケジュールデータ.FK_事業所 Then
						ShowMsg("事業所情報の「共生型サービスの提供(" & m共生型_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
					End If
				End If
			End If

		End With

		' Every change ends with a recompute and an office-list refresh.
		InvokeScreen2Data()
		m事業所リスト.RefreshJigyosyoList()
	End Sub

	''' <summary>
	''' The handlers added here cover only this form's own controls.
	''' </summary>
	Private Sub AddHandler_Sub()
		With クライアントForm
			AddHandler .chk機能訓練体制加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
			AddHandler .chk認知症行動心理症状緊急対応加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
			AddHandler .chk若年性認知症ケア加算.CheckedChanged, AddressOf クライアントForm_Value_Changed

			AddHandler .MyCalendar1._MyClick, AddressOf クライアントForm_MyCalendar_Click
			AddHandler .chk期間内を全て加算.CheckedChanged, AddressOf クライアントForm_個別機能訓練_期間内全て加算
			AddHandler .chk共生型.CheckedChanged, AddressOf クライアントForm_Value_Changed

		End With
	End Sub

	''' <summary>サービス開始、終了日時が変わる時</summary>
	Public Overrides Sub クライアントForm_XX_時間_TextChanged(sender As Object, e As EventArgs)
		' The base reacts to the time change first, then the data is recomputed once display has
		' finished.
		MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
		If mIsScreen2Dataの処理中 Then Exit Sub
		InvokeScreen2Data()
	End Sub

	''' <summary>
	''' The day arrays are indexed from 1 to 31; m提供票日付リスト is allocated in the constructor.
	''' </summary>
	Private m個別機能訓練用日付リスト(31) As Boolean
	Private m要介護度リスト(31) As String
	Private m提供票日付リスト() As Boolean

	''' <summary>カレンダーの日付選択後、スケジュールデータ作成</summary>
	Public Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As Date, dayList() As Boolean)
		' The training calendar is redrawn after the recompute so that its disabled and selected
		' days follow the new service range.
		MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
		If mIsScreen2Dataの処理中 Then Exit Sub

		InvokeScreen2Data()
		show個別機能訓練_カレンダー()
	End Sub

	''' <summary>カレンダーの日付選択後、スケジュールデータ作成</summary>
	Private Sub クライアントForm_MyCalendar_Click(sender As MyCalendar, clickDate As Date, dayList() As Boolean)
		' The clicked day is copied into the field array, and a mismatch warning can appear even
		' before the guard check below.
		Dim icd = fc.d日付関係.西暦D_Int(clickDate)
		m個別機能訓練用日付リスト(icd) = sender._My選択日リスト(icd)
		If "" <> mData.スケジュールデータ.FK_事業所 AndAlso
				"2" <> Mid(m個別機能訓練加算_デフォルト値, 1, 1) _
				AndAlso Me.m個別機能訓練用日付リスト(icd) Then
			ShowMsg("事業所情報の「" & クライアントForm.GroupBox3.Text & "(" & m個別機能訓練加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
		End If
		If mIsScreen2Dataの処理中 Then Exit Sub

		InvokeScreen2Data()

	End Sub

	''' <summary>機能訓練_期間内全て加算</summary>
	Private Sub クライアントForm_個別機能訓練_期間内全て加算(sender As Object, e As EventArgs)
		' Only checking the box acts; unchecking it leaves the selected days as they are.
		If mIsScreen2Dataの処理中 Then Exit Sub
		If Not DirectCast(sender, CheckBox).Checked Then Exit Sub

		Dim i As Integer
		' Both dates are needed to know which days to fill.
		If mAdo.isNullDate(mData.スケジュールデータ.サービス開始_日時) OrElse
				mAdo.isNullDate(mData.スケジュールデータ.サービス終了_日時) Then
			MsgBox("開始日と終了日を設定してください")
		Else
			For i = fc.d日付関係.日付D_Int(mData.スケジュールデータ.サービス開始_日時) To fc.d日付関係.日付D_Int(mData.スケジュールデータ.サービス終了_日時)
				m個別機能訓練用日付リスト(i) = True
			Next
			show個別機能訓練_カレンダー()
			If "" <> mData.スケジュールデータ.FK_事業所 AndAlso
				"2" <> Mid(m個別機能訓練加算_デフォルト値, 1, 1) Then
				ShowMsg("事業所情報の「" & クライアントForm.GroupBox3.Text & "(" & m個別機能訓練加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
			End If

			InvokeScreen2Data()
		End If
	End Sub

	''' <summary>
	''' s無効日付 is True for days inside the service range. Days outside the range are reloaded from
	''' the stored day string. When either date is null, no day is flagged and m個別機能訓練用日付リスト is left
	''' as it is.
	''' </summary>
	Private Sub show個別機能訓練_カレンダー()
		With CType(mData.スケジュールデータ, c月間スケジュール24_予防短期生活)
			With クライアントForm.MyCalendar1
				Dim s無効日付 = New Boolean(31) {}
				If Not mAdo.isNullDate(CType(mData.スケジュールデータ, c月間スケジュール24_予防短期生活).サービス開始_日時) AndAlso
						Not mAdo.isNullDate(CType(mData.スケジュールデータ, c月間スケジュール24_予防短期生活).サービス終了_日時) Then
					For ii As Integer = 1 To 31
						If fc.d日付関係.日付D_Int(CType(mData.スケジュールデータ, c月間スケジュール24_予防短期生活).サービス開始_日時) <= ii AndAlso
								ii <= fc.d日付関係.日付D_Int(CType(mData.スケジュールデータ, c月間スケジュール24_予防短期生活).サービス終了_日時) Then
							s無効日付(ii) = True
						Else
							If "1" = Mid(CType(mData.スケジュールデータ, c月間スケジュール24_予防短期生活)._s個別機能訓練_日付リスト, ii + 1, 1) Then
								m個別機能訓練用日付リスト(ii) = True
							Else
								m個別機能訓練用日付リスト(ii) = False
							End If
						End If
					Next
				End If
				' The calendar gets the range flags, the billing month and the current day
				' selections.
				._My無効日付リスト = s無効日付
				._Myデフォルト年月 = 請求_利用者情報.請求年月_月初
				._My選択日リスト = m個別機能訓練用日付リスト
			End With
		End With
	End Sub
End Class
