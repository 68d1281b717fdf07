' A user control that shows a date as separate labels (era name, era year, month, day, weekday,
' time) and swaps its background images to match the current screen. Setting the date fills every
' label and colours the weekday. The display pattern decides which labels are visible, but only
' when show日付曜日情報 runs, which happens on load and whenever the visibility flag is set. Changing
' the pattern after that has no effect until the flag is set again. Design mode skips all label
' work.
Imports FCLib

Public Class My日付表示パネル

	Private m日付 As Date

	Public Property _My日付() As Date
		Get
			' When no date has been stored, the getter returns today instead of the empty field.
			If mAdo.isNullDate(m日付) Then
				Return fc.d日付関係.当日(False)
			Else
				Return m日付
			End If
		End Get
		Set(ByVal Value As Date)
			m日付 = Value
			Dim col色 As Color
			' The field is stored before this exit, so the getter still returns the value in the
			' designer.
			If (fc._Isデザインモード()) Then Exit Property

			lbl年月_タイトル_年号.Text = fc.d日付関係.Get元号(m日付)
			lbl年月_年.Text = fc.d日付関係.GetJapaneseEraYearAs元Or00(m日付)
			lbl年月_月.Text = Format(fc.d日付関係.西暦M_Int(m日付), "00")
			lbl年月_日.Text = Format(fc.d日付関係.日付D_Int(m日付), "00")
			lbl年月_曜日.Text = fc.d日付関係.曜日_String(m日付)
			If (fc._Isデザインモード()) Then Exit Property
			col色 = Color.FromArgb(&HC0, 0, 0)
			' Holidays take priority over weekends, so a holiday Saturday is dark red, not blue.
			' Saturday and Sunday are found by searching the weekday text for 土曜 or 日曜.
			If mCashManager.Holiday.IsHoliday(m日付) Then
				lbl年月_曜日.ForeColor = col色
			ElseIf (0 < InStr(lbl年月_曜日.Text, "土曜")) Then
				lbl年月_曜日.ForeColor = Color.FromArgb(&H80, &H80, &HFF)
			ElseIf (0 < InStr(lbl年月_曜日.Text, "日曜")) Then
				lbl年月_曜日.ForeColor = col色
			Else
				lbl年月_曜日.ForeColor = Color.Gray
			End If

			Dim t As String
			' The time string is cut by position: characters 1–2, then 4–5, then the last two. For
			' example, "09:05:30" gives 09, 05 and 30.
			t = fc.d日付関係.時間HMS(m日付, False)
			lbl年月_時.Text = Mid(t, 1, 2)
			lbl年月_分.Text = Mid(t, 4, 2)
			lbl年月_秒.Text = Mid(t, Len(t) - 1, 2)

			' In this pattern the minute-title label is reused as a "本日" marker. It is cleared,
			' then set only when the date matches today.
			If (_My表示パターン = en日付表示パネル_表示パターン.日常業務_予定表_年月日_本日表示あり) Then
				lbl年月_タイトル_分.Text = ""
				If (fc.d日付関係.西暦YMD(Value) = fc.d日付関係.西暦YMD(fc.d日付関係.当日(False))) Then
					lbl年月_タイトル_分.Text = "本日"
				End If
			End If
		End Set
	End Property

	''' <summary>表示内容指定</summary>
	Public Enum en日付表示パネル_表示パターン
		年月日_曜日_時分秒
		年月日_曜日_時分
		年月日_曜日
		年月_曜日
		年月
		年月以降を表示
		日常業務_予定表_年月
		日常業務_予定表_年月日_本日表示あり
	End Enum

	Private m表示パターン As en日付表示パネル_表示パターン = en日付表示パネル_表示パターン.年月日_曜日
	Public Property _My表示パターン() As en日付表示パネル_表示パターン
		Get
			Return m表示パターン
		End Get
		Set(ByVal Value As en日付表示パネル_表示パターン)
			m表示パターン = Value
		End Set
	End Property
	Private m画面番号 As en.タブボタン_番号 = en.タブボタン_番号.利用者情報

	Public Property _MyMajorNo() As en.タブボタン_番号
		Get
			Return m画面番号
		End Get
		Set(ByVal Value As en.タブボタン_番号)
			' Outside the designer, the passed value is ignored and replaced with Run.MajorNo.
			If (Not fc._Isデザインモード()) Then
				Value = Run.MajorNo
			End If
			m画面番号 = Value


			' These three screen numbers are folded onto others and stored that way, so setting
			' 健康管理 makes the getter return 予定管理. Numbers with no branch below leave the images
			' unchanged.
			If (Value = en.タブボタン_番号.健康管理) Then
				m画面番号 = en.タブボタン_番号.予定管理
			ElseIf (Value = en.タブボタン_番号.フロント業務) Then
				m画面番号 = en.タブボタン_番号.日常業務
			ElseIf (Value = en.タブボタン_番号.利用管理) Then
				m画面番号 = en.タブボタン_番号.実績管理
			End If

			If (m画面番号 = en.タブボタン_番号.利用者情報) Then
				Me.pic背景.Image = My.Resources.ネームプレート_1_利用者
				Me.pic表示枠.Image = My.Resources.名前欄_1利用者情報
			ElseIf (m画面番号 = en.タブボタン_番号.アセスメント) OrElse (m画面番号 = en.タブボタン_番号.入居状況管理) Then
				Me.pic背景.Image = My.Resources.ネームプレート_6_アセスメント
				Me.pic表示枠.Image = My.Resources.名前欄_10施設_長バー
			ElseIf (m画面番号 = en.タブボタン_番号.居宅サービス計画) Then
				Me.pic背景.Image = My.Resources.ネームプレート_2_計画
				Me.pic表示枠.Image = My.Resources.名前欄_2サービス計画
			ElseIf (m画面番号 = en.タブボタン_番号.予定管理) OrElse (m画面番号 = en.タブボタン_番号.TOP画面) Then
				Me.pic背景.Image = My.Resources.ネームプレート_3_プラン
				Me.pic表示枠.Image = My.Resources.名前欄_3予定_長バー
			ElseIf (m画面番号 = en.タブボタン_番号.日常業務) Then
				Me.pic背景.Image = My.Resources.ネームプレート_4_日常
				Me.pic表示枠.Image = My.Resources.名前欄_4日常業務_長バー393
			ElseIf (m画面番号 = en.タブボタン_番号.実績管理) Then
				Me.pic背景.Image = My.Resources.ネームプレート_5_実績
				Me.pic表示枠.Image = My.Resources.名前欄_実績管理_長393
			ElseIf (m画面番号 = en.タブボタン_番号.各種登録情報) Then
				Me.pic背景.Image = My.Resources.ネームプレート_8_登録
				Me.pic表示枠.Image = My.Resources.名前欄_8各種登録長2
			End If
		End Set
	End Property

	''' <summary>年月日の内容のラベルが見える状態に</summary>
	Private mIs日付情報_表示 As Boolean = True

	Public Property _My日付情報_表示() As Boolean
		Get
			Return mIs日付情報_表示
		End Get
		Set(ByVal Value As Boolean)
			mIs日付情報_表示 = Value
			show日付曜日情報(mIs日付情報_表示)
		End Set
	End Property

	Private Sub show日付曜日情報(ByVal isVisible As Boolean)
		If (fc._Isデザインモード()) Then Exit Sub

		' Every label is hidden first, so each pattern only turns on its own labels. Era, year and
		' month are made visible for every pattern at the end.
		lbl年月_タイトル_年号.Visible = False
		lbl年月_タイトル_年.Visible = False
		lbl年月_タイトル_月.Visible = False
		lbl年月_タイトル_日.Visible = False
		lbl年月_タイトル_時.Visible = False
		lbl年月_タイトル_分.Visible = False
		lbl年月_タイトル_秒.Visible = False
		lbl年月_年.Visible = False
		lbl年月_月.Visible = False
		lbl年月_日.Visible = False
		lbl年月_曜日.Visible = False
		lbl年月_時.Visible = False
		lbl年月_分.Visible = False
		lbl年月_秒.Visible = False

		If (_My表示パターン = en日付表示パネル_表示パターン.年月日_曜日_時分秒) Then
			lbl年月_タイトル_日.Visible = isVisible
			lbl年月_タイトル_時.Visible = isVisible
			lbl年月_タイトル_分.Visible = isVisible
			lbl年月_タイトル_秒.Visible = isVisible

			lbl年月_日.Visible = isVisible
			lbl年月_曜日.Visible = isVisible
			lbl年月_時.Visible = isVisible
			lbl年月_分.Visible = isVisible
			lbl年月_秒.Visible = isVisible
		End If
		If (_My表示パターン = en日付表示パネル_表示パターン.年月日_曜日_時分) Then
			lbl年月_タイトル_日.Visible = isVisible
			lbl年月_タイトル_時.Visible = isVisible
			lbl年月_タイトル_分.Visible = isVisible

			lbl年月_日.Visible = isVisible
			lbl年月_曜日.Visible = isVisible
			lbl年月_時.Visible = isVisible
			lbl年月_分.Visible = isVisible
		End If
		If (_My表示パターン = en日付表示パネル_表示パターン.年月日_曜日) Then
			lbl年月_タイトル_日.Visible = isVisible

			lbl年月_日.Visible = isVisible
			lbl年月_曜日.Visible = isVisible
		End If
		If (_My表示パターン = en日付表示パネル_表示パターン.年月_曜日) Then
			lbl年月_曜日.Visible = isVisible
		End If
		' These two patterns only rewrite the month title text; they do not change which labels
		' are visible.
		If (_My表示パターン = en日付表示パネル_表示パターン.年月以降を表示) Then
			lbl年月_タイトル_月.Text = "月以降を表示"
		End If
		If (_My表示パターン = en日付表示パネル_表示パターン.日常業務_予定表_年月) Then
			lbl年月_タイトル_月.Text = "月を表示"
		End If
		If (_My表示パターン = en日付表示パネル_表示パターン.日常業務_予定表_年月日_本日表示あり) Then
			lbl年月_タイトル_日.Visible = isVisible
			lbl年月_タイトル_日.Text = "日を表示"
			lbl年月_日.Visible = isVisible
			lbl年月_タイトル_分.Visible = isVisible
			lbl年月_タイトル_分.Text = ""
		End If
		lbl年月_タイトル_年号.Visible = isVisible
		lbl年月_タイトル_年.Visible = isVisible
		lbl年月_タイトル_月.Visible = isVisible

		lbl年月_年.Visible = isVisible
		lbl年月_月.Visible = isVisible
	End Sub

	Private Sub My日付表示パネル_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
		' The position is fixed on every load, including in the designer.
		Me.Left = 18 : Me.Top = 45
		If (fc._Isデザインモード()) Then Exit Sub

		show日付曜日情報(_My日付情報_表示)
		' The date is set after visibility is applied, so the 本日 text written by the setter
		' survives the clearing done in show日付曜日情報.
		_My日付 = fc.d日付関係.当日(False)
	End Sub

End Class
