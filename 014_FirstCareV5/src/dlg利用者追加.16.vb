' Generates test recipients with care plans for two service categories: 看護小規模多機能 (type 77) and
' home medical management guidance (type 31, or 34 when preventive). Each method walks fixed
' variant arrays in nested loops and derives a given name and kana from the loop positions. A name
' already found under the given surname only triggers an assertion. Otherwise the method registers
' the recipient, an insurance card and a provisional month record for i作成年月, then writes plan rows
' whose service code is looked up from the composed service-code name. The progress dialog is
' optional; when passed, its bar counts created recipients.
Option Explicit On
Option Strict On

Imports FCLib
Imports FcStandardReports.Report
Imports FcStandardReports.ReportDataSource
Imports FCLib.cBasho
Imports FCLib.ValueConv
Imports FCLib.structure
Imports FCLib.fc.d日付関係
Imports FCLib.fc.IO

Partial Public Class dlg利用者追加
	Inherits System.Windows.Forms.Form

	Private Sub create77_複合型サービススケジュール(adoObj As cAdo, i作成年月 As Integer, i事業所情報List() As cデータ_登録_事業所, ByRef io利用者連続登録時の基数 As Integer, i居宅介護支援事業所キャッシュ As cCashJigyosyo, i姓 As String, i姓_カナ As String, dlg As d請求計算_進行状況)

		' Five month-start labels feed the care level (要介護 plus the label) and the service-code
		' name; Ary_利用者名_月単位 at the same position gives the first character of the given name.
		Dim Ary_月単位開始日 = New String() {"１", "２", "３", "４", "５"}
		' 定超 schedules a weekly row on Wednesday and 人欠 on Tuesday (matched through 欠); empty
		' stays on Monday. Ary_サービス holds the short forms at the same positions for the given
		' name.
		Dim Ary_サービス回数 = New String() {"", "定超", "人欠"}
		Dim Ary_サービス回数_日割用 = New String() {"", "過少"}
		' A non-empty 日割 switches the recipient from a weekly plan row to a single monthly row
		' flagged for day-prorated billing.
		Dim Ary_日割 = New String() {"", "日割"}

		Dim Ary_サービス = New String() {"", "超", "欠"}
		Dim Ary_利用者名_月単位 = New String() {"１", "２", "３", "４", "５"}

		If dlg IsNot Nothing Then
			dlg.pbar進行状況.Value = 0
			' 5 × 2 × 2 × 3 = 60 steps, one per combination; combinations skipped as duplicates
			' never advance the bar.
			dlg.Total利用者数 = Ary_月単位開始日.Length * Ary_日割.Length * Ary_サービス回数_日割用.Length * Ary_サービス回数.Length
			dlg.pbar進行状況.Maximum = dlg.Total利用者数
		End If

		Dim サービス種類コード = 77
		Dim サービス種類 = "要介護"
		Dim サービス名 = "看護小規模多機能"
		Dim サービス種類名称 = c請求_基本.Getサービス種類名称(サービス種類コード, en.Getサービス種類名称_オプション.番号つき, False)

		' Counter for weekly row keys, shared by all recipients in this call and never reset, so
		' suffixes keep rising from 0001.
		Dim 週単位開始Index = 0
		' The prorated range is day 1 to day 1, used by both the month record and the monthly row.
		Dim 日割開始日 = 1
		Dim 日割終了日 = 1

		Dim 月単位Loop = New cFor(Of String)(Ary_月単位開始日, cFor(Of String).en処理順.先頭から)
		For Each 月単位開始名 In 月単位Loop

			Dim 日割Loop = New cFor(Of String)(Ary_日割, cFor(Of String).en処理順.先頭から)
			For Each 日割名 In 日割Loop

				Dim 日割用Loop = New cFor(Of String)(Ary_サービス回数_日割用, cFor(Of String).en処理順.先頭から)
				For Each サービス回数_日割用 In 日割用Loop

					Dim サービス回数Loop = New cFor(Of String)(Ary_サービス回数, cFor(Of String).en処理順.先頭から)
					For Each サービス回数 In サービス回数Loop

						' Name and kana encode each loop's position; e.g. month index 2, 日割 on, 過少
						' off, 人欠 gives given name ３日欠 and kana ﾋ1ｹﾞﾝ2ｶ2ｶ0ｼｮｳ0. All 60 names
						' differ, so a clash can only come from a recipient that already exists.
						Dim 利用者名 = ""
						Dim フリガナ = ""

						フリガナ &= "ﾋ" & (日割Loop._pInt処理中Index)
						フリガナ &= "ｹﾞﾝ" & (サービス回数Loop._pInt処理中Index)
						フリガナ &= "ｶ" & (月単位Loop._pInt処理中Index)
						フリガナ &= "ｶ" & (日割用Loop._pInt処理中Index)
						フリガナ &= "ｼｮｳ" & (日割用Loop._pInt処理中Index)

						利用者名 &= Ary_利用者名_月単位(月単位Loop._pInt処理中Index)
						If 日割名 <> "" Then
							利用者名 &= "日"
						End If
						If サービス回数_日割用 <> "" Then
							利用者名 &= "少"
						End If
						If サービス回数 <> "" Then
							利用者名 &= Ary_サービス(サービス回数Loop._pInt処理中Index)
						End If

						Dim 利用者 As cデータ_利用者_基本 = Nothing
						' On a clash the assertion fires and Continue For moves to the next サービス回数
						' value, so no month record or plan row is written for that name.
						If find利用者By氏名(i姓, 利用者名) Is Nothing Then

							利用者 = New cデータ_利用者_基本
							With 利用者
								.姓 = i姓
								.名 = 利用者名
								.姓_ﾌﾘｶﾞﾅ = i姓_カナ
								.名_ﾌﾘｶﾞﾅ = フリガナ
								.性別 = "女性"
								.生年月日 = DateJp.CDate("昭和5年6月1日")
								.担当者コード_利用者 = mデータ_職員.SyokuinCode
								' The service start is set one month before the first day of
								' i作成年月.
								.サービス開始日 = d日付関係.翌月または前月(西暦YM_Int2Date月初(i作成年月), -1)
							End With
							s_create利用者基本情報(adoObj, 利用者)
							' The counter rises by 13 per recipient before it is passed on, and
							' the running value reaches the caller through ByRef.
							io利用者連続登録時の基数 += 13
							' The care level is 要介護 plus the month label, e.g. 要介護３.
							Call s_create被保険者証情報(adoObj, 利用者.PK_利用者, False, サービス種類 & 月単位開始名, i居宅介護支援事業所キャッシュ, False, False, io利用者連続登録時の基数, False, False)
							mFK_利用者_新規追加後 = 利用者.PK_利用者

							If dlg IsNot Nothing Then

								With dlg

									' The guard keeps Value within Maximum; the else branch means
									' more recipients were created than were counted.
									If .pbar進行状況.Value + 1 <= .pbar進行状況.Maximum Then
										.pbar進行状況.Value += 1
									Else
										_Assert(False, "利用者カウンタ オーバー？")
									End If

									.Refresh()
									.lblMsg.Text = サービス種類名称 & "　" & 利用者.姓 & " " & 利用者.名 & " を作成中..."
									.lblMsg.Refresh()
									_DoEvents()

								End With

							End If
						Else
							_Assert(False, "同一利用者が存在 - " & i姓 & " " & 利用者名)
							Continue For
						End If

						Dim 請求_月単位情報 = New c請求_月単位情報(利用者.PK_利用者, i作成年月)
						With 請求_月単位情報
							' Key is recipient key, target year-month and _0; the plan rows below
							' use it as their parent key.
							.PK_XXメイン = 利用者.PK_利用者 & "_" & i作成年月 & "_0"
							.XX_状態 = "暫定"
							.ケアプラン_担当者コード = mデータ_職員.SyokuinCode
							.ケアプラン_担当者名 = mデータ_職員.氏名
							.ケアプラン_専門員番号 = mデータ_職員.SenmonCode
							' Only prorated recipients carry the 日割 flag and day range on the
							' month record.
							If 日割名 <> "" Then
								.対象_77_給付単位_日割有無 = True
								.対象_77_給付単位_日割1_開始日 = 日割開始日
								.対象_77_給付単位_日割1_終了日 = 日割終了日
							End If
							For Each rec As cAdo In New SelectAppend("T_予定管理_月単位情報", adoObj)
								rec.Append()
								.SaveData_Ado(adoObj, en.プランまたは実績.プラン)
							Next
						End With

						If 日割名 <> "" Then

							Dim w予定_月間 = New c月間DB_データ
							With w予定_月間

								.更新キー = System.Guid.NewGuid.ToString

								.FK_XXメイン = 請求_月単位情報.PK_XXメイン
								.FK_利用者 = 利用者.PK_利用者

								' Plan rows use the first entry of i事業所情報List, so the list must
								' hold at least one facility.
								.FK_サービス事業所 = i事業所情報List(0).PK_サービス事業者

								.対象_XX_サービス提供体制強化加算 = i事業所情報List(0).詳細_複合型サービス_サービス提供体制強化加算
								.対象_XX_介護職員処遇改善加算 = i事業所情報List(0).詳細_複合型サービス_介護職員処遇改善加算

								.対象_サービス種類 = サービス種類名称

								.対象_XX_日割開始日 = 日割開始日
								.対象_XX_日割終了日 = 日割終了日

								.対象_7X_小規模多機能_サービス種別 = en.enumToString(en.小規模多機能サービス種別.訪問, True)

								' The monthly row runs 9:00 to 11:00 on the first of the target
								' month.
								.サービス開始日時 = DateJp.CDate(西暦YMD(西暦YM_Int2Date月初(i作成年月)) & " 9:00")
								.サービス終了日時 = DateAdd(DateInterval.Hour, 2, .サービス開始日時)

								' Uses the short forms, e.g. month ２ with 定超 and 過少 gives
								' 看護小規模多機能２・超・少・日割; 日割 is appended unconditionally because this
								' branch runs only for prorated recipients.
								.対象_サービスコード名称 = サービス名 & 月単位開始名
								If サービス回数 <> "" Then
									.対象_サービスコード名称 &= "・" & Replace(Replace(サービス回数, "人欠", "欠"), "定超", "超")
								End If
								If サービス回数_日割用 <> "" Then
									.対象_サービスコード名称 &= "・少"
								End If

								.対象_サービスコード名称 &= "・日割"

								' The code is resolved by name for the first of the target month;
								' an empty result only asserts and the row is still saved.
								.対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(西暦YM_Int2Date月初(i作成年月), ToInt(.対象_サービス種類, False), .対象_サービスコード名称)
								If .対象_サービスコード = "" Then _Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)

								For Each rec As cAdo In New SelectAppend("T_予定管理_居宅月間", adoObj)
									rec.Append()
									w予定_月間.SaveData_Ado(rec, en.プランまたは実績.プラン)
									rec.Update()
								Next

							End With

						Else

							Dim w予定_週間 = New c週間DB_データ
							With w予定_週間
								._対象年月 = i作成年月

								.更新キー = System.Guid.NewGuid.ToString

								週単位開始Index += 1

								.FK_利用者 = 利用者.PK_利用者
								.FK_プラン_メイン = 請求_月単位情報.PK_XXメイン
								' Key is the month record key plus the zero-padded running
								' counter, e.g. the fifth weekly row in this call ends in _0005.
								.PK_プラン_居宅週間 = .FK_プラン_メイン & "_" & Format(週単位開始Index, "0000")

								.FK_サービス事業所 = i事業所情報List(0).PK_サービス事業者

								.対象_XX_サービス提供体制強化加算 = i事業所情報List(0).詳細_複合型サービス_サービス提供体制強化加算
								.対象_XX_介護職員処遇改善加算 = i事業所情報List(0).詳細_複合型サービス_介護職員処遇改善加算

								.対象_サービス種類 = サービス種類名称

								Dim サービス名称 = サービス名 & 月単位開始名
								Dim サービス内容 = ""

								.対象_曜日 = "月曜日"

								' A fixed 2099-01-01 9:00 start with a 120-minute end; the weekday
								' lives separately in 対象_曜日.
								.サービス開始日時 = DateJp.CDate("2099-01-01 9:00")

								' The weekly name keeps the full forms, e.g. 看護小規模多機能１・人欠・過少 on
								' Tuesday.
								If サービス回数 <> "" Then
									サービス内容 &= "・" & サービス回数
									If InStr(サービス回数, "欠") > 0 Then
										.対象_曜日 = "火曜日"
									Else
										.対象_曜日 = "水曜日"
									End If
								End If

								If サービス回数_日割用 <> "" Then
									サービス内容 &= "・" & サービス回数_日割用
								End If

								.サービス終了日時 = DateAdd(DateInterval.Minute, 120, .サービス開始日時)

								.対象_サービスコード名称 = サービス名称 & サービス内容

								.対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(西暦YM_Int2Date月初(i作成年月), ToInt(.対象_サービス種類, False), .対象_サービスコード名称)
								If .対象_サービスコード = "" Then _Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)

								.対象_7X_小規模多機能_サービス種別 = en.enumToString(en.小規模多機能サービス種別.訪問, True)

								For Each rec As cAdo In New SelectAppend("T_予定管理_居宅週間", adoObj)
									rec.Append()
									w予定_週間.SaveData_Ado(rec)
									rec.Update()
								Next

							End With

						End If

					Next

				Next

			Next

		Next

	End Sub

	''' <summary>
	''' Creates one recipient per profession in Ary_医師 and a weekly row for each variant combination
	''' its filters allow; is予防 switches to type 34, 要支援 and the 予防 name prefix.
	''' </summary>
	Private Sub create31_34_居宅療養スケジュール(adoObj As cAdo, i作成年月 As Integer, i事業所情報List() As cデータ_登録_事業所, ByRef io利用者連続登録時の基数 As Integer, i居宅介護支援事業所キャッシュ As cCashJigyosyo, is予防 As Boolean, i姓 As String, i姓_カナ As String, dlg As d請求計算_進行状況)

		' Ary_医師, Ary_医師_略称 and Ary_月単位開始日 are parallel: the abbreviation becomes the given name
		' and the two-digit string the kana, e.g. 薬剤師Ⅱ gives 薬 and 16.
		Dim Ary_医師 = New String() {"医師", "歯科医師", "薬剤師Ⅰ", "薬剤師Ⅱ", "管理栄養士", "歯科衛生士等", "看護職員"}
		Dim Ary_ローマ数字 = New String() {"Ⅰ", "Ⅱ"}
		Dim Ary_サービス回数 = New String() {"", "Ⅰ", "Ⅱ"}
		Dim Ary_サービス回数_管理栄養士 = New String() {"", "１", "２"}
		Dim Ary_剤特薬 = New String() {"", "特薬"}
		Dim Ary_剤准看 = New String() {"", "准看"}

		Dim Ary_医師_略称 = New String() {"医", "歯", "剤", "薬", "栄", "衛", "看"}
		Dim Ary_月単位開始日 = New String() {"11", "12", "13", "14", "15", "16", "17"}

		If dlg IsNot Nothing Then
			dlg.pbar進行状況.Value = 0
			' Maximum = 7, one per recipient created for each profession.
			dlg.Total利用者数 = Ary_医師.Length
			dlg.pbar進行状況.Maximum = dlg.Total利用者数
		End If

		Dim サービス種類コード = 31
		Dim サービス種類 = "要介護"
		Dim サービス名 = ""
		If is予防 Then
			サービス種類コード = 34
			サービス種類 = "要支援"
			サービス名 = "予防"
		End If
		Dim サービス種類名称 = c請求_基本.Getサービス種類名称(サービス種類コード, en.Getサービス種類名称_オプション.番号つき, False)

		' The weekly key counter is shared by all seven recipients in this call.
		Dim 週単位開始Index = 0
		Dim 医師Loop = New cFor(Of String)(Ary_医師, cFor(Of String).en処理順.先頭から)
		For Each 医師名 In 医師Loop

			Dim 利用者名 = ""
			Dim フリガナ = ""

			利用者名 &= Ary_医師_略称(医師Loop._pInt処理中Index)
			フリガナ &= Ary_月単位開始日(医師Loop._pInt処理中Index)

			Dim 利用者 As cデータ_利用者_基本 = Nothing
			If find利用者By氏名(i姓, 利用者名) Is Nothing Then

				利用者 = New cデータ_利用者_基本
				With 利用者
					.姓 = i姓
					.名 = 利用者名
					.姓_ﾌﾘｶﾞﾅ = i姓_カナ
					.名_ﾌﾘｶﾞﾅ = フリガナ
					.性別 = "女性"
					.生年月日 = DateJp.CDate("昭和5年6月1日")
					.担当者コード_利用者 = mデータ_職員.SyokuinCode
					.サービス開始日 = d日付関係.翌月または前月(西暦YM_Int2Date月初(i作成年月), -1)
				End With
				s_create利用者基本情報(adoObj, 利用者)
				io利用者連続登録時の基数 += 13
				' The care level is 要介護１ or 要支援１ for every recipient here.
				Call s_create被保険者証情報(adoObj, 利用者.PK_利用者, False, サービス種類 & "１", i居宅介護支援事業所キャッシュ, False, False, io利用者連続登録時の基数, False, False)
				mFK_利用者_新規追加後 = 利用者.PK_利用者

				If dlg IsNot Nothing Then

					With dlg

						If .pbar進行状況.Value + 1 <= .pbar進行状況.Maximum Then
							.pbar進行状況.Value += 1
						Else
							_Assert(False, "利用者カウンタ オーバー？")
						End If

						.Refresh()
						.lblMsg.Text = サービス種類名称 & "　" & 利用者.姓 & " " & 利用者.名 & " を作成中..."
						.lblMsg.Refresh()
						_DoEvents()
					End With

				End If
			Else
				_Assert(False, "同一利用者が存在 - " & i姓 & " " & 利用者名)
				Continue For
			End If

			Dim 請求_月単位情報 = New c請求_月単位情報(利用者.PK_利用者, i作成年月)
			With 請求_月単位情報
				.PK_XXメイン = 利用者.PK_利用者 & "_" & i作成年月 & "_0"
				.XX_状態 = "暫定"
				.ケアプラン_担当者コード = mデータ_職員.SyokuinCode
				.ケアプラン_担当者名 = mデータ_職員.氏名
				.ケアプラン_専門員番号 = mデータ_職員.SenmonCode
				For Each rec As cAdo In New SelectAppend("T_予定管理_月単位情報", adoObj)
					rec.Append()
					.SaveData_Ado(adoObj, en.プランまたは実績.プラン)
				Next
			End With

			' The filters below give 医 only non-empty 訪問看護 values and 薬 only １ or ２ in the third
			' loop; only 薬 and 剤 take 特薬, and only 看 takes 准看. That yields 4 rows for 医, 2 for 歯,
			' 12 for 剤, 8 for 薬, 2 for 栄, 2 for 衛 and 4 for 看.
			For Each ローマ数字 In New cFor(Of String)(Ary_ローマ数字, cFor(Of String).en処理順.先頭から)

				For Each サービス回数_訪問看護 In New cFor(Of String)(Ary_サービス回数, cFor(Of String).en処理順.先頭から)

					If サービス回数_訪問看護 <> "" Then
						If Ary_医師_略称(医師Loop._pInt処理中Index) <> "医" Then Continue For
					Else
						If Ary_医師_略称(医師Loop._pInt処理中Index) = "医" Then Continue For
					End If

					' Only the 薬 branch below reads this value when building the name and weekday.
					For Each サービス回数_管理栄養士_衛生士_看護職員 In New cFor(Of String)(Ary_サービス回数_管理栄養士, cFor(Of String).en処理順.先頭から)

						If サービス回数_管理栄養士_衛生士_看護職員 <> "" Then
							If Ary_医師_略称(医師Loop._pInt処理中Index) <> "薬" AndAlso Ary_医師_略称(医師Loop._pInt処理中Index) <> "剤" Then Continue For
						Else
							If Ary_医師_略称(医師Loop._pInt処理中Index) = "薬" Then Continue For
						End If

						For Each 剤特薬 In New cFor(Of String)(Ary_剤特薬, cFor(Of String).en処理順.先頭から)

							If 剤特薬 <> "" Then
								If Ary_医師_略称(医師Loop._pInt処理中Index) <> "薬" AndAlso Ary_医師_略称(医師Loop._pInt処理中Index) <> "剤" Then Continue For
							End If

							For Each 剤准看 In New cFor(Of String)(Ary_剤准看, cFor(Of String).en処理順.先頭から)

								If 剤准看 <> "" Then
									If Ary_医師_略称(医師Loop._pInt処理中Index) <> "看" Then Continue For
								End If

								Dim w予定_週間 = New c週間DB_データ
								With w予定_週間

									._対象年月 = i作成年月

									.更新キー = System.Guid.NewGuid.ToString

									週単位開始Index += 1

									.FK_利用者 = 利用者.PK_利用者
									.FK_プラン_メイン = 請求_月単位情報.PK_XXメイン
									.PK_プラン_居宅週間 = .FK_プラン_メイン & "_" & Format(週単位開始Index, "0000")

									.FK_サービス事業所 = i事業所情報List(0).PK_サービス事業者

									.対象_サービス種類 = サービス種類名称

									' Base name, e.g. 管理栄養士居宅療養 or 予防看護職員居宅療養; non-preventive 医
									' and 歯 use 居宅療養管理指導 instead.
									Dim サービス名称 = サービス名 & 医師名 & "居宅療養"

									If サービス名 = "" Then
										If Ary_医師_略称(医師Loop._pInt処理中Index) = "医" OrElse Ary_医師_略称(医師Loop._pInt処理中Index) = "歯" Then サービス名称 = 医師名 & "居宅療養管理指導"
									End If

									' Pharmacist names move their trailing numeral after 居宅療養,
									' e.g. 薬剤師Ⅱ becomes 薬剤師居宅療養Ⅱ, with 予防 in front when
									' preventive.
									If InStr(医師名, "Ⅰ") > 0 OrElse InStr(医師名, "Ⅱ") > 0 Then
										サービス名称 = サービス名 & Mid(医師名, 1, Len(医師名) - 1) & "居宅療養" & Mid(医師名, Len(医師名))
									End If

									Dim サービス内容 = ""

									.対象_曜日 = "月曜日"
									.サービス開始日時 = DateJp.CDate("2099-01-01 9:00")

									' For 医 the 訪問看護 numeral comes first, and Ⅱ starts at 11:00.
									If サービス回数_訪問看護 <> "" Then
										サービス内容 &= サービス回数_訪問看護
										If サービス回数_訪問看護 = "Ⅱ" Then .サービス開始日時 = DateJp.CDate("2099-01-01 11:00")
									End If

									' 医 and 剤 append １ or ２, with Ⅱ on Wednesday. 薬 appends １ on
									' Monday, ２ on Tuesday, ３ on Wednesday or ４ on Thursday, from
									' the numeral and the third-loop value. Others append the
									' numeral itself, Ⅱ on Wednesday. E.g. 医 with Ⅱ and 訪問看護 Ⅰ
									' gives 医師居宅療養管理指導Ⅰ２, Wednesday 9:00.
									If ローマ数字 <> "" Then
										If Ary_医師_略称(医師Loop._pInt処理中Index) = "医" Then
											If ローマ数字 = "Ⅰ" Then
												サービス内容 &= "１"
											Else
												.対象_曜日 = "水曜日"
												サービス内容 &= "２"
											End If
										ElseIf Ary_医師_略称(医師Loop._pInt処理中Index) = "剤" Then
											If ローマ数字 = "Ⅰ" Then
												サービス内容 &= "１"
											Else
												.対象_曜日 = "水曜日"
												サービス内容 &= "２"
											End If
										ElseIf Ary_医師_略称(医師Loop._pInt処理中Index) = "薬" Then
											If ローマ数字 = "Ⅰ" Then
												If サービス回数_管理栄養士_衛生士_看護職員 = "１" Then
													サービス内容 &= "１"
												Else
													.対象_曜日 = "火曜日"
													サービス内容 &= "２"
												End If
											Else
												.対象_曜日 = "水曜日"
												If サービス回数_管理栄養士_衛生士_看護職員 = "１" Then
													サービス内容 &= "３"
												Else
													.対象_曜日 = "木曜日"
													サービス内容 &= "４"
												End If
											End If
										Else
											サービス内容 &= ローマ数字
											If ローマ数字 = "Ⅱ" Then
												.対象_曜日 = "水曜日"
											End If
										End If
									End If

									' 特薬 moves the start to 11:00 and 准看 to 12:00; each row ends
									' 60 minutes after its start.
									If 剤特薬 <> "" Then
										サービス内容 &= "・" & 剤特薬
										.サービス開始日時 = DateJp.CDate("2099-01-01 11:00")
									End If

									If 剤准看 <> "" Then
										サービス内容 &= "・" & 剤准看
										.サービス開始日時 = DateJp.CDate("2099-01-01 12:00")
									End If

									.サービス終了日時 = DateAdd(DateInterval.Minute, 60, .サービス開始日時)

									.対象_サービスコード名称 = サービス名称 & サービス内容

									' An empty code only asserts; the row is still written.
									.対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(西暦YM_Int2Date月初(i作成年月), ToInt(.対象_サービス種類, False), .対象_サービスコード名称)
									If .対象_サービスコード = "" Then _Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)

									For Each rec As cAdo In New SelectAppend("T_予定管理_居宅週間", adoObj)
										rec.Append()
										w予定_週間.SaveData_Ado(rec)
										rec.Update()
									Next

								End With

							Next

						Next

					Next

				Next

			Next

		Next

	End Sub

End Class
