' Fills the print filter controls when the form loads and saves the chosen filters when OK is
' clicked. Controls are preselected from saved print options, or from the logged-in user for the
' staff list. On OK, the radio choice goes back into the settings. The staff code and care level
' are published through two shared fields for the caller to read.
Option Explicit On
Option Strict On

Imports FCLib
Imports FCLib.fc
Imports FirstCareV5.c事業所ユーザー設定

Public Class d利用者一覧印刷

	''' <summary>
	''' Both shared fields are reset to "" on every load. A caller therefore sees the no-filter
	''' value unless OK ran after the latest load.
	''' </summary>
	Public Shared 選択済み_担当者コード As String
	Public Shared 選択済み_要介護度 As String

	Private Sub d利用者一覧印刷_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		選択済み_担当者コード = ""
		選択済み_要介護度 = ""

		Me.RadioButton3.Checked = PropIni.PrintOption利用者一覧_フリガナのかわりに独居などを印刷する

		Me.ComboBox3.Items.Clear()
		' An empty internal key stands for no care-level filter. The same holds for the staff and
		' service-type lists.
		Me.ComboBox3.Items.Add(New cComboData("(全要介護度)", ""))
		Me.ComboBox3.Items.Add(New cComboData("事業対象者", "事業対象者"))
		Me.ComboBox3.Items.Add(New cComboData("要支援１", "要支援１"))
		Me.ComboBox3.Items.Add(New cComboData("要支援２", "要支援２"))
		Me.ComboBox3.Items.Add(New cComboData("要介護１", "要介護１"))
		Me.ComboBox3.Items.Add(New cComboData("要介護２", "要介護２"))
		Me.ComboBox3.Items.Add(New cComboData("要介護３", "要介護３"))
		Me.ComboBox3.Items.Add(New cComboData("要介護４", "要介護４"))
		Me.ComboBox3.Items.Add(New cComboData("要介護５", "要介護５"))
		Me.ComboBox3.SelectedIndex = 0

		Dim sql担当者List As New cSqlString
		' Only non-null, valid users with a nonempty assigned staff id contribute to the staff
		' list.
		For Each r用 As cCashRiyosya In mCashManager.mRiyosya
			If (r用 Is Nothing) Then Continue For
			If (r用.IsYuko = False) Then Continue For
			If ("" <> r用.TantosyaId) Then
				sql担当者List.Add(r用.TantosyaId, True, "", ",", "")
			End If
		Next
		Dim selected担当者user As cComboData = Nothing
		Me.ComboBox2.Items.Clear()
		Me.ComboBox2.Items.Add(New cComboData("(全担当者)", ""))
		For Each str担当者_職員ID As String In sql担当者List.List()
			Dim emp担当者 As cデータ_ログイン = mCashManager.Get職員情報(str担当者_職員ID)
			' Staff whose lookup gives an empty code are skipped. If the logged-in user is listed,
			' they are preselected; otherwise the all-staff entry is.
			If ("" <> emp担当者.SyokuinCode) Then
				Dim cd As cComboData = New cComboData(emp担当者.氏名, emp担当者.SyokuinCode)
				Me.ComboBox2.Items.Add(cd)
				If (emp担当者.SyokuinCode = PropRes.LoginUserId) Then
					selected担当者user = cd
				End If
			End If
		Next
		If (selected担当者user Is Nothing) Then
			Me.ComboBox2.SelectedIndex = 0
		Else
			Me.ComboBox2.SelectedItem = selected担当者user
		End If

		Me.chk自社サービス提供なし.Checked = PropIni.PrintOption利用者台帳_自社サービス提供なし


		'----------------------------------------------------------------------------------------
		' 対象年月

		Dim 選択Kyotsu As cComboData = Nothing
		Dim i As Integer
		' Runs from five months ahead back to 36 months before. It stops at the first month before
		' both April 2018 and the current month. For example, with today in June 2019, it stops at
		' March 2018, leaving 20 entries.
		For m As Integer = 5 To -36 Step -1
			i = d日付関係.西暦YM_Int(d日付関係.翌月または前月(d日付関係.当日(False), m))
			If (i < d日付関係.西暦YM_Int(#4/1/2018#)) AndAlso (i < d日付関係.西暦YM_Int(d日付関係.当日(False))) Then
				Exit For
			End If
			Dim cd As cComboData = New cComboData(d日付関係.和暦YM(d日付関係.西暦YM_Int2Date月初(i), False), CStr(i))
			Me.cmb対象年月.Items.Add(cd)
			' The current month (m = 0) is the fallback. A matching saved month found later in the
			' loop still overrides it.
			If (0 < PropIni.PrintOption利用者一覧_対象年月) AndAlso (i = PropIni.PrintOption利用者一覧_対象年月) Then
				選択Kyotsu = cd
			ElseIf (0 = m) AndAlso (選択Kyotsu Is Nothing) Then
				選択Kyotsu = cd
			End If
		Next
		If (選択Kyotsu IsNot Nothing) Then
			Me.cmb対象年月.SelectedItem = 選択Kyotsu
		End If

		'----------------------------------------------------------------------------------------
		' サービス種類

		Me.cmbサービス種類.DropDownWidth = Me.cmbサービス種類.DropDownWidth + 30

		Me.cmbサービス種類.Items.Add(New cComboData("(サービス種類を指定しない)", ""))

		Dim 選択 As cComboData = Nothing
		For Each サービス種類 As String In New String() {
				"11",
				"12",
				"13",
				"14",
				"15",
				"16",
				"17",
				"31",
				"68",
				"71",
				"72",
				"73",
				"76",
				"77",
				"78",
				"79",
				"21",
				"22",
				"23",
				"27",
				"28",
				"38"
			}
			' 一覧はREADしない。項目を手動で確定する。
			Dim サービス As cComboData = New cComboData(c請求_基本.Getサービス種類名称(サービス種類,
				en.Getサービス種類名称_オプション.番号つき, False), サービス種類)
			Me.cmbサービス種類.Items.Add(サービス)
			' The saved service code preselects its entry. With no match, the first entry is
			' chosen.
			If ("" <> PropIni_.PrintOption利用者一覧_サービス種類str AndAlso
					サービス種類 = PropIni_.PrintOption利用者一覧_サービス種類str) Then
				選択 = サービス
			End If
		Next
		If (選択 IsNot Nothing) Then
			cmbサービス種類.SelectedItem = 選択
		Else
			cmbサービス種類.SelectedIndex = 0
		End If

		chk当月が誕生日の利用者のみ.Checked = PropIni.PrintOption利用者一覧_対象月が誕生月の利用者のみ印刷する

	End Sub

	Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
		' The casts rely on Load having set an index, so that SelectedItem is a cComboData.
		PropIni.PrintOption利用者一覧_フリガナのかわりに独居などを印刷する = Me.RadioButton3.Checked
		選択済み_担当者コード = DirectCast(Me.ComboBox2.SelectedItem, cComboData).内部キー
		選択済み_要介護度 = DirectCast(Me.ComboBox3.SelectedItem, cComboData).内部キー
	End Sub

End Class
