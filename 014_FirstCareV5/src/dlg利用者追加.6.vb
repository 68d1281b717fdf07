' Builds a test user for the add-user dialog from the clock: gender, given name with reading,
' birth date and a surname not yet used in M_利用者_個人. On load it picks the month, attaches furigana
' capture, fills the office combo and, under set conditions, writes a demo service office and
' own-company links to the database before reloading the cache. The four name boxes and the
' sei/mei/kana fields are kept in step through txt姓名やカナ_Changed, which isIgnoreTextChanged turns
' off while code fills the boxes. s_showサービス種類 ticks and locks the service checkboxes whose
' services already have an own office.
Imports FCLib

Imports BelriTix

Partial Public Class dlg利用者追加
	Inherits System.Windows.Forms.Form

#Region "サービス種類 関連。"
	Private Sub s_showサービス種類()
		Dim adoObj As New cデータ_登録_自社情報
		' Each M_登録情報_自社 row is loaded into adoObj by reflection over its public fields, so
		' adoObj's field names must match the column names.
		For Each rec As cAdo In New SelectAll("M_登録情報_自社", "", "", fc.AdoObj_Seq)
			rec.Load_1レコード(adoObj, adoObj.GetType.GetFields)

			' A field such as 自己_PK_事業所_43 stores its value at index 43, the number after the
			' pattern, so the array must reach the highest service number.
			For Each fi As System.Reflection.FieldInfo In adoObj.GetType.GetFields( )
				Dim pat As String = "自己_PK_事業所_"
				If InStr(fi.Name, pat) > 0 Then
					mサービス種類_FK_事業所(fc.ToInt(fi.Name.Substring(Len(pat)))) = fi.GetValue(adoObj)
				End If
			Next
		Next

		For Each ctl As Control In GroupBox5.Controls
			If TypeOf (ctl) Is CheckBox Then
				With CType(ctl, CheckBox)
					' Each checkbox caption is a service number; a non-empty own-office key means
					' that service is already set up, so the box is ticked and disabled.
					.Checked = (mサービス種類_FK_事業所(fc.ToInt(.Text)) <> "")
					.Enabled = Not .Checked
				End With
			End If
		Next
	End Sub


	''' <summary>
	''' Caption "全てチェックする" ticks every enabled box and changes to "全てチェックしない"; the next click clears
	''' them and restores the caption. Disabled boxes never change.
	''' </summary>
	Private Sub s_evサービス種類ボタン(sender As Object, e As EventArgs) Handles Button2.Click
		For Each ctl As Control In GroupBox5.Controls
			If TypeOf (ctl) Is CheckBox Then
				With CType(ctl, CheckBox)
					If .Enabled Then
						.Checked = (InStr(CType(sender, Control).Text, "する") > 0)

						End If
				End With
			End If
		Next

		If InStr(CType(sender, Control).Text, "する") > 0 Then
			CType(sender, Control).Text = "全てチェックしない"
		Else
			CType(sender, Control).Text = "全てチェックする"
		End If
	End Sub

#End Region

#Region "ふりがな関連。"

	Private WithEvents m姓ふりがな As IMEComp.Furigana
	Private WithEvents m名ふりがな As IMEComp.Furigana

	Private Sub s_show氏名情報()
		' Stops txt姓名やカナ_Changed from copying half-filled boxes back into the fields while this
		' method sets them.
		isIgnoreTextChanged = True
		sei = "" : mei = "" : seiKana = "" : meiKana = ""

		Dim i As Integer, tmp数表() As String, tmp漢字表() As String, 郎_男_雄ならば() As String, 子_美_代ならば() As String
		Dim 同年月日 As String = fc.d日付関係.__西暦YYYYMMDDHHMMSS_内部用(fc.d日付関係.当日(False))

		' The last character of the YYYYMMDDHHMMSS stamp is the seconds' ones digit; the string
		' test makes "5" to "9" male and "0" to "4" female.
		seibetu = IIf(Mid(同年月日, Len(同年月日)) > "4", "男性", "女性")
		Label6.Text = seibetu

		' The last character of the selected item, narrowed to a half-width digit, indexes the
		' six-entry number tables, so it must be 0 to 5.
		Dim i名前 As Integer = fc.ToInt(StrConv(Mid(ComboBox1.SelectedItem, Len(ComboBox1.SelectedItem)), VbStrConv.Narrow))
		mei = {"零", "一", "二", "三", "四", "五"}(i名前)
		meiKana = ""
		' The ones digit mod 3 picks the ending. At second 37: digit 7 gives male, 7 mod 3 = 1
		' gives "男"/"ｵ"; with item digit 3 the name is "三男", "ｻﾌﾞｵ".
		i = (fc.ToInt(Mid(同年月日, Len(同年月日))) Mod 3)	'<---3
		郎_男_雄ならば = {"郎", "男", "雄"}	'<---3
		tmp数表 = {"ﾛｳ", "ｵ", "ｵ"}	'<---3
		子_美_代ならば = {"子", "美", "代"}	'<---3
		tmp漢字表 = {"ｺ", "ﾐ", "ﾖ"}	'<---3
		Dim mei漢 As String = IIf(seibetu = "男性", 郎_男_雄ならば(i), 子_美_代ならば(i))
		Dim mei読 As String = IIf(seibetu = "男性", tmp数表(i), tmp漢字表(i))
		mei += mei漢
		meiKana += IIf(seibetu = "男性", ({"ｾﾞﾛ", "ｲﾁ", "ｼﾞ", "ｻﾌﾞ", "ｼ", "ｺﾞ"}(i名前) + mei読), ({"ﾚｲ", "ｲﾁ", "ﾌﾐ", "ﾐﾂ", "ﾖｼ", "ｲﾂ"}(i名前) + mei読))
		TextBox4.Text = meiKana

		TextBox5.Text = mei

		' From 14:25:37: year (14+37) mod 10 + 2 = 昭和3, month (25+37) mod 11 + 1 = 8, day 37 mod
		' 27 + 1 = 11. Day stays within 1 to 27, so every month is valid.
		birth = DateJp.CDate(String.Concat({"昭和", CStr(((fc.ToInt(同年月日.Substring(8, 2)) + fc.ToInt(同年月日.Substring(12, 2))) Mod 10 + 2)), "年",
			CStr(((fc.ToInt(同年月日.Substring(10, 2)) + fc.ToInt(同年月日.Substring(12, 2))) Mod 11 + 1)), "月",
			CStr(((fc.ToInt(同年月日.Substring(12, 2))) Mod 27 + 1)), "日"}))

		Label7.Text = fc.d日付関係.和暦YMD(birth)

		' Index into the surname tables, taken from position 6 of the time string; the trailing
		' mark gives its range as 60.
		Dim id As Integer = fc.ToInt(fc.d日付関係.時間HMS(fc.d日付関係.当日(False)).Substring(6))	'<---60

		Dim 性表() As String
		性表 = {"青木", "井上", "内田", "遠藤", "小川", "川田", "木下", "工藤", "児玉", "佐藤", "渋谷", "鈴木", "瀬戸", "園田", "高木", "千葉", "土屋", "寺田", "遠山", "内藤", "西村", "沼田", "根本", "野沢", "服部", "平井", "藤田", "別所", "本田", "前川", "三浦", "村井", "目黒", "森口", "山田", "結城", "吉田", "渡辺", "北海", "青森", "秋田", "岩手", "山形", "福島", "宮城", "栃木", "群馬", "茨城", "埼玉", "千葉", "東京", "神奈川", "新潟", "富山", "石川", "福井", "山梨", "長野", "岐阜", "静岡", "愛知", "三重", "滋賀", "京都", "大阪", "兵庫", "奈良", "和歌山", "鳥取", "島根", "岡山", "広島", "山口", "徳島", "愛媛", "香川", "高知", "福岡", "佐賀", "宮崎", "熊本", "鹿児島", "沖縄", "長崎", "大分", "麻生", "多摩", "川崎", "中原", "宮前", "春", "夏", "秋", "冬", "東", "西", "南", "北"}
		' ヨミ0 runs parallel to 性表: the same index gives a surname and its reading, so the two
		' tables must keep equal length and order.
		Dim ヨミ0() As String
		ヨミ0 = {"ｱｵｷ", "ｲﾉｳｴ", "ｳﾁﾀﾞ", "ｴﾝﾄﾞｳ", "ｵｶﾞﾜ", "ｶﾜﾀﾞ", "ｷﾉｼﾀ", "ｸﾄﾞｳ", "ｺﾀﾞﾏ", "ｻﾄｳ", "ｼﾌﾞﾔ", "ｽｽﾞｷ", "ｾﾄ", "ｿﾉﾀﾞ", "ﾀｶｷﾞ",
			"ﾁﾊﾞ", "ﾂﾁﾔ", "ﾃﾗﾀﾞ", "ﾄｳﾔﾏ", "ﾅｲﾄｳ", "ﾆｼﾑﾗ", "ﾇﾏﾀ", "ﾈﾓﾄ", "ﾉｻﾞﾜ", "ﾊｯﾄﾘ", "ﾋﾗｲ",
			"ﾌｼﾞﾀ", "ﾍﾞｯｼｮ", "ﾎﾝﾀﾞ", "ﾏｴｶﾜ", "ﾐｳﾗ", "ﾑﾗｲ", "ﾒｸﾞﾛ", "ﾓﾘｸﾞﾁ", "ﾔﾏﾀﾞ", "ﾕｳｷ", "ﾖｼﾀﾞ", "ﾜﾀﾅﾍﾞ",
			"ﾎｯｶｲ", "ｱｵﾓﾘ", "ｱｷﾀ", "ｲﾜﾃ", "ﾔﾏｶﾞﾀ", "ﾌｸｼﾏ", "ﾐﾔｷﾞ", "ﾄﾁｷﾞ", "ｸﾞﾝﾏ", "ｲﾊﾞﾗｷ", "ｻｲﾀﾏ", "ﾁﾊﾞ", "ﾄｳｷｮｳ", "ｶﾅｶﾞﾜ", "ﾆｲｶﾞﾀ", "ﾄﾔﾏ", "ｲｼｶﾜ", "ﾌｸｲ", "ﾔﾏﾅｼ", "ﾅｶﾞﾉ", "ｷﾞﾌ", "ｼｽﾞｵｶ", "ｱｲﾁ",
			"ﾐｴ", "ｼｶﾞ", "ｷｮｳﾄ", "ｵｵｻｶ", "ﾋｮｳｺﾞ", "ﾅﾗ", "ﾜｶﾔﾏ",
			"ﾄｯﾄﾘ", "ｼﾏﾈ", "ｵｶﾔﾏ", "ﾋﾛｼﾏ", "ﾔﾏｸﾞﾁ",
			"ﾄｸｼﾏ", "ｴﾋﾒ", "ｶｶﾞﾜ", "ｺｳﾁ",
			"ﾌｸｵｶ", "ｻｶﾞ", "ﾐﾔｻﾞｷ", "ｸﾏﾓﾄ", "ｶｺﾞｼﾏ", "ｵｷﾅﾜ",
			"ﾅｶﾞｻｷ", "ｵｵｲﾀ", "ｱｻｵ", "ﾀﾏ", "ｶﾜｻｷ",
			"ﾅｶﾊﾗ", "ﾐﾔﾏｴ", "ﾊﾙ", "ﾅﾂ", "ｱｷ", "ﾌﾕ", "ﾋｶﾞｼ", "ﾆｼ", "ﾐﾅﾐ", "ｷﾀ"}		'<---60

		Dim isネオ前ならば As Boolean = CheckBox2.Checked
		Dim is公関連ならば As Boolean = CheckBox3.Checked
		Dim is減算ならば As Boolean = CheckBox5.Checked

		' Only one prefix family applies: 生単 wins over 公, and 減 is added either after 公 or alone.
		If isネオ前ならば Then
			sei += "生単"
			seiKana += "ｺﾀﾝ"
		ElseIf is公関連ならば Then
			sei += "公"
			seiKana += "ｺ"
			If is減算ならば Then
				sei += "減"
				seiKana += "ｹﾞﾝ"
			End If
		ElseIf is減算ならば Then
			sei += "減"
			seiKana += "ｹﾞﾝ"
		Else
			sei += ""
		End If

		i = 0
		Dim 性 As String = sei + 性表(id)
		Dim ヨミ As String = seiKana + ヨミ0(id)
		' 01_元データに存在する姓を変換している。
		Dim bRec As Boolean
		' The clock-picked surname is tried first. While M_利用者_個人 has a surname ending with it
		' (Like '%…'), the loop tries table entries from index 0 and stops at the first unused
		' one.
		For i = 0 To 性表.Length - 1
			bRec = False
			For Each rec As cAdo In New SelectAll("M_利用者_個人", String.Format("[姓] Like '%{0}'", 性), "", Nothing)
				bRec = True
			Next
			If Not bRec Then
				Exit For
			End If

			'16_性の差し替え
			性 = sei + 性表(i)
			ヨミ = seiKana + ヨミ0(i)
		Next

		sei = 性
		seiKana = ヨミ
		TextBox2.Text = ヨミ
		TextBox3.Text = 性

		isIgnoreTextChanged = False
	End Sub
	Private Sub m姓ふりがな_Converted(sender As Object, e As IMEComp.ConvertedEventArgs) Handles m姓ふりがな.Converted
		TextBox2.Text &= e.FuriganaString
	End Sub
	Private Sub m名ふりがな_Converted(sender As Object, e As IMEComp.ConvertedEventArgs) Handles m名ふりがな.Converted
		TextBox4.Text &= e.FuriganaString
	End Sub
	''' <summary>
	''' Shared handler for all four name boxes. Clearing a kanji box also clears its kana box, and
	''' then all four boxes are copied into the fields.
	''' </summary>
	Private Sub txt姓名やカナ_Changed(sender As Object, e As EventArgs)
		If isIgnoreTextChanged Then Return

		Dim obj As TextBox = sender
		If obj.Equals(TextBox3) Then
			If obj.Text = "" Then TextBox2.Text = ""
		ElseIf obj.Equals(TextBox5) Then
			If obj.Text = "" Then TextBox4.Text = ""
		End If

		seiKana = TextBox2.Text
		sei = TextBox3.Text
		meiKana = TextBox4.Text
		mei = TextBox5.Text
	End Sub
#End Region

	Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
		Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub

	Private Sub dlg利用者追加_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		' The target month is the first day of the current month, unless the debug base year-month
		' is set above zero.
		m対象年月1日 = fc.d日付関係.月初(fc.d日付関係.当日(False))
		If PropIni_.IsDebug_基準年月 > 0 Then m対象年月1日 = fc.d日付関係.西暦YM_Int2Date月初(PropIni_.IsDebug_基準年月)

		OK_Button.Enabled = True
		execトータルテスト更新_前準備()
		btn複合型サービス.Enabled = False
		GroupBox5.Enabled = False

		m姓ふりがな = New IMEComp.Furigana(TextBox3)
		m名ふりがな = New IMEComp.Furigana(TextBox5)
		AddHandler TextBox2.TextChanged, AddressOf txt姓名やカナ_Changed
		AddHandler TextBox3.TextChanged, AddressOf txt姓名やカナ_Changed
		AddHandler TextBox4.TextChanged, AddressOf txt姓名やカナ_Changed
		AddHandler TextBox5.TextChanged, AddressOf txt姓名やカナ_Changed

		Dim is事業所番号あり As Boolean
		Dim 自社事業所 As cCashJigyosyo

		Dim i名前 As Integer = fc.ToInt(Mid(fc.d日付関係.時間HMS(fc.d日付関係.当日(False), False), 7), False) Mod 5
		' Index 2 + (seconds mod 5) gives 2 to 6. The change handler is added after this, so the
		' first selection does not rebuild the name; s_show氏名情報 runs at the end of Load.
		ComboBox1.SelectedIndex = 2 + i名前
		AddHandler ComboBox1.SelectedIndexChanged, AddressOf Button1_Click
		AddHandler CheckBox1.CheckedChanged, AddressOf evCheckBox1_Click
		ComboBox6.SelectedIndex = 0

		Dim 認証 As New _SS(Of Boolean)(True)
		m認証.Get新認証番号(認証)
		Dim 認証時事業所番号 As String = PropDB.FC_認証時の事業所番号(False)

		is事業所番号あり = True
		' One cached office with an empty number is enough to skip the database setup below.
		For Each jigyosyo As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2
			If jigyosyo IsNot Nothing AndAlso jigyosyo.事業所番号 = "" Then
				is事業所番号あり = False
				Exit For
			End If
		Next

		自社事業所 = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.認証適用後のサービス種類別自社FK_事業所List(43))

		' Runs only when service 43 or 46 is licensed, every office has a number, the own office
		' for 43 has no provider key, and the 小規模多機能 edition is not licensed.
		If 認証(43) OrElse 認証(46) Then
			If is事業所番号あり Then
				If 自社事業所.PK_サービス事業者 = "" Then
					If Not fc.Is小規模多機能版_認証済み Then
						Dim isExist事業所 As Boolean = False
						' Quotes are doubled so the licensed office number can sit inside the SQL
						' string literal.
						For Each rec As cAdo In New SelectUpdate("M_登録情報_サービス事業者", String.Format("[事業所番号] = '{0}'", Replace(認証時事業所番号, "'", "''")), fc.AdoObj_Upd)
							isExist事業所 = True
						Next

						If Not isExist事業所 Then
							For Each rec As cAdo In New SelectAppend("M_登録情報_サービス事業者", fc.AdoObj_Upd)
								Dim data As New cデータ_登録_事業所
								With data
									.更新キー = Guid.NewGuid().ToString()
									.有効フラグ = True
									.事業所番号 = 認証時事業所番号
									' With no licensed number, characters 5 onward of the stamp
									' (MMDDHHMMSS) become the number, and the provider key is that
									' number plus "_0".
									If .事業所番号 = "" Then .事業所番号 = Mid(fc.d日付関係.__西暦YYYYMMDDHHMMSS_内部用(fc.d日付関係.当日(False)), 5)
									.PK_サービス事業者 = .事業所番号 & "_0"
									.名称 = "ビーシステム支援事業所"
									.名称_ﾌﾘｶﾞﾅ = "ﾋﾞｰｼｽﾃﾑｼｴﾝｼﾞｷﾞｮｳｼｮ"
									.地域区分 = "7.３級地"
									.事業区分 = "1.指定"
									.詳細_ｻｰﾋﾞｽ計画_特別地域 = "1.なし"
									.詳細_ｻｰﾋﾞｽ計画_特定事業所加算 = "1.なし"
									.詳細_ｻｰﾋﾞｽ計画_特定事業所加算Ⅳ = "1.なし"
									.詳細_ｻｰﾋﾞｽ計画_中山間地域加算_地域 = "1.非該当"
									.詳細_ｻｰﾋﾞｽ計画_中山間地域加算_規模 = "1.非該当"
									.サービス種類nn_種類(43) = True
									.サービス種類nn_種類(46) = True
									.サービス種類nn_種類(99) = True
									.住所_郵便番号 = "215-0011"
									.住所_都道府県 = "神奈川県"
									.住所_市区町村 = "川崎市麻生区"
									.住所_その他 = "百合ヶ丘１-２-３"
									.住所_その他2 = "●●▽▽ビル　４Ｆ"
									.正式名称 = "株式会社　びーしすてむ"
								End With
								rec.Append()
								Dim isError As Boolean = False
								data.SaveData_Extra(rec, isError)
								rec.Save_1レコード(data, GetType(cデータ_登録_事業所).GetFields())
								mデータ_事業者 = New cCashJigyosyo
								With mデータ_事業者
									.PK_サービス事業者 = data.PK_サービス事業者
									.事業所番号 = data.事業所番号
								End With
							Next
						End If

						Dim isExist自社 As Boolean = False
						' The same provider key and number go into the 43, 46 and 99 columns of
						' every own-company row; a row is added only if the table is empty.
						For Each rec As cAdo In New SelectUpdate("M_登録情報_自社", "", fc.AdoObj_Upd)
							isExist自社 = True
							rec.SetString("自己_PK_事業所_43", mデータ_事業者.PK_サービス事業者)
							rec.SetString("自己_事業所番号_43", mデータ_事業者.事業所番号)
							rec.SetString("自己_PK_事業所_46", mデータ_事業者.PK_サービス事業者)
							rec.SetString("自己_事業所番号_46", mデータ_事業者.事業所番号)
							rec.SetString("自己_PK_事業所_99", mデータ_事業者.PK_サービス事業者)
							rec.SetString("自己_事業所番号_99", mデータ_事業者.事業所番号)
							rec.Update()
						Next

						If Not isExist自社 Then
							For Each rec As cAdo In New SelectAppend("M_登録情報_自社", fc.AdoObj_Upd)
								Dim data As New cデータ_登録_自社情報
								With data
									.自己_PK_事業所_43 = mデータ_事業者.PK_サービス事業者
									.自己_事業所番号_43 = mデータ_事業者.事業所番号
									.自己_PK_事業所_46 = mデータ_事業者.PK_サービス事業者
									.自己_事業所番号_46 = mデータ_事業者.事業所番号
									.自己_PK_事業所_99 = mデータ_事業者.PK_サービス事業者
									.自己_事業所番号_99 = mデータ_事業者.事業所番号
								End With
								rec.Append()
								rec.Save_1レコード(data, data.GetType.GetFields())
							Next
						End If

						' Update dates are stamped in K_管理情報, and the cache is reloaded so the new
						' office and company links can be read.
						For Each rec As cAdo In New SelectUpdate("K_管理情報", "", fc.AdoObj_Upd)
							rec.SetDate("自社情報_更新日", fc.d日付関係.当日(False))
							rec.SetDate("サービス事業所情報_更新日", fc.d日付関係.当日(False))
							rec.SetDate("職員情報_更新日", fc.d日付関係.当日(False))
							rec.Update()
						Next

						mCashManager.ReloadCashData(False)
					End If
				End If
			End If
		End If

		' The own office comes first when it has a number; other offices handling 43 or 46 follow,
		' marked "(+予防あり)" when they handle 46.
		With ComboBox5
			If 自社事業所.事業所番号 <> "" Then .Items.Add(New cComboData(自社事業所.事業所番号 & " " & 自社事業所.GetKobetuMeisyo(43), 自社事業所.PK_サービス事業者))
			For Each jigyosyo As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2
				If jigyosyo Is Nothing Then Continue For
				If Not jigyosyo.GetTantoService(43) AndAlso Not jigyosyo.GetTantoService(46) Then Continue For
				If jigyosyo.PK_サービス事業者 = 自社事業所.PK_サービス事業者 Then Continue For
				.Items.Add(New cComboData(jigyosyo.事業所番号 & " " & jigyosyo.GetKobetuMeisyo(43) & CStr(IIf(jigyosyo.GetTantoService(46), "(+予防あり)", "")), jigyosyo.PK_サービス事業者))
			Next
			If .Items.Count > 0 Then .SelectedIndex = 0
		End With

		s_show氏名情報()
		s_showサービス種類()
	End Sub

	Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
		s_show氏名情報()
	End Sub

	''' <summary>
	''' Ticking defaults ComboBox2 to index 2 only when nothing is selected; unticking clears the
	''' selection.
	''' </summary>
	Private Sub evCheckBox1_Click(sender As Object, e As EventArgs)
		If CheckBox1.Checked Then
			If ComboBox2.SelectedItem Is Nothing Then ComboBox2.SelectedIndex = 2
		Else
			ComboBox2.SelectedItem = Nothing
		End If
	End Sub

	''' <summary>
	''' Staff, insurer and support office are created only when missing. Only a missing support
	''' office returns False; the service rows for service 13 are written only when the user is
	''' created, and the result is True either way.
	''' </summary>
	Private Function s_create_13訪問看護_定期巡回_データ(adoObj As cAdo) As Boolean
		If mデータ_職員 Is Nothing Then s_create職員情報_ケアマネジャー(adoObj)
		If mデータ_保険者 Is Nothing Then s_create保険者情報_麻生区と都筑区(adoObj)

		Dim nサービス As Integer = 13
		Dim j As cCashJigyosyo = m居宅支援事業所情報
		If (m居宅支援事業所情報 Is Nothing) Then
			m居宅支援事業所情報 = f_create居宅支援事業所と訪問看護_定期巡回(adoObj)
			If (m居宅支援事業所情報 Is Nothing OrElse (m居宅支援事業所情報.PK_サービス事業者 = "")) Then
				MsgBox("支援事業所が見つかりません。中断します。")
				Return False
			End If
		End If

		'利用者を追加する。
		If f_create特定パターンの利用者情報(adoObj, m居宅支援事業所情報) Then

			'付帯サービス に登録
			s_create付帯サービス(adoObj)		'<<==== 13,付帯サービス

			s_create保険外単独サービス(adoObj, nサービス)
			s_create居住サービス(adoObj, nサービス)

		End If
		Return True
	End Function
End Class
