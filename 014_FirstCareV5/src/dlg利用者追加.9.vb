' Creates sample care-insurance data for the new-user dialog and seeds the master tables that this
' data relies on. The user-record builders write one insurance-certificate, public-expense or
' burden-reduction row per SelectAppend iteration for a given user key. They read form state such
' as m対象年月1日, mデータ_保険者 and mCashManager, which must already be populated. The seeding methods
' insert each charge row only when its charge code is absent, so repeated runs add no duplicates.
' Each button handler asks for confirmation, runs a generator inside LockありのDB更新, refreshes the
' cached master data on success and then closes the dialog.
Option Explicit On

Imports FCLib

Partial Public Class dlg利用者追加
	Inherits System.Windows.Forms.Form

#Region "s_create_XX利用者作成"

	''' <summary>
	''' Builds the certificate row from the target month. With is月途中から開始 the validity starts on the
	''' 10th instead of the 1st. With is月途中で終了 the certification ends on the 9th. The care level
	''' decides whether a regional support centre number is set. The two benefit-restriction flags
	''' fill the first restriction slot.
	''' </summary>
	Private Sub s_create被保険者証情報(adoObj As cAdo, iFK_利用者 As String, is生保単独 As Boolean, i要介護度 As String, jjV2 As cCashJigyosyo _
								, Optional is月途中から開始 As Boolean = False, Optional is月途中で終了 As Boolean = False, Optional i連続登録時の差分数値 As Integer = 0 _
								, Optional is給付制限7割 As Boolean = False, Optional is償還払い As Boolean = False)
		'-----------------------------------------------------------------------
		'履歴：2015/01/31
		'-----------------------------------------------------------------------
		Dim rec As cデータ_利用者_被保
		For Each ado In New SelectAppend("M_利用者情報_被保険者証", adoObj)
			rec = New cデータ_利用者_被保
			With rec
				' A fresh GUID per row gives each appended record its own update key.
				.更新キー = System.Guid.NewGuid.ToString
				.FK_利用者 = iFK_利用者

				.保険者番号 = mデータ_保険者.保険者番号
				' The number comes from the current clock time with the colons removed, plus the
				' offset, padded to ten digits. For example, 13:05:09 gives 130509, and an offset
				' of 2 gives 0000130511. The offset keeps numbers distinct when several users are
				' registered within the same second.
				.被保険者番号 = Format(i連続登録時の差分数値 + fc.ToInt(Replace(fc.d日付関係.時間HMS(fc.d日付関係.当日(False), False), ":", ""), False), "0000000000")
				If is生保単独 = True Then
					' Replaces only the first character and keeps the length at ten. For example,
					' 0000130511 becomes H000130511.
					.被保険者番号 = "H" & Mid(.被保険者番号, 2)
				End If

				.認定申請_状態 = "4.認定済（新規）"	'先生からの要望で後先にかかわらず4に（2015.07.11編集）
				' gdt is day 10 of the target month. It is the start date for a mid-month start,
				' and the day after the end date for a mid-month end.
				Dim gdt As Date = fc.d日付関係.西暦YM_Int2Date日指定(fc.d日付関係.西暦YM_Int(m対象年月1日), 10)
				If is月途中から開始 Then
					.表示_有効期間_開始 = gdt
				Else
					.表示_有効期間_開始 = m対象年月1日
				End If
				' The displayed end is the last day of the month five months after the start, so
				' the period covers six calendar months. A start in April ends on the last day of
				' September.
				.表示_有効期間_終了 = fc.d日付関係.月末(fc.d日付関係.翌月または前月(.表示_有効期間_開始, 5))
				.認定の有効期間_開始 = .表示_有効期間_開始
				If is月途中で終了 Then
					.認定の有効期間_終了 = fc.d日付関係.翌日または前日(gdt, -1)
				Else
					.認定の有効期間_終了 = .表示_有効期間_終了
				End If

				.要介護状態区分等 = i要介護度

				.支援事業者_番号1 = jjV2.事業所番号 '####暫定処理　ココに地域包括支援センターのデータを設定するか悩んでいるので。[2017.08.14]
				.支援事業者_名称1_届出年月日 = m対象年月1日
				' Only care levels whose text contains 支援 get a regional support centre. The
				' number is the own-office entry for service type 46, or the fixed fallback when
				' that entry is empty.
				If 0 < InStr(.要介護状態区分等, "支援") Then
					If "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(46) Then
						.地域包括支援センター事業者番号 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(46)	'（2015.08.19再調整）
					Else
						.地域包括支援センター事業者番号 = "9999999999_0"
					End If
				End If

				' Sets a 70 percent benefit rate with start on the first of the target month.
				If is給付制限7割 Then
					.給付制限_給付率1 = 70
					.給付制限_区分1 = "給付額減額等"
					.給付制限_内容1開始日付 = m対象年月1日
				End If

				' When both flags are true, this overwrites the category set above, while the 70
				' percent rate stays.
				If is償還払い Then
					.給付制限_区分1 = "償還払い"	'2017.02.28追加
					.給付制限_内容1開始日付 = m対象年月1日
				End If

			End With
			ado.Append()
			ado.Save_1レコード(rec, Nothing)
		Next
	End Sub

	''' <summary>
	''' Public-expense numbers are "12" followed by the right-hand digits of the target date's
	''' timestamp string plus the offset. If those digits are all zero and the offset is 3, the
	''' payer number is 12000003 and the recipient number is 1200003. Validity covers a single
	''' month.
	''' </summary>
	Private Sub s_create公費情報(adoObj As cAdo, iFK_利用者 As String, i本人負担額 As Integer _
								, Optional is月途中から開始 As Boolean = False, Optional i連続登録時の差分数値 As Integer = 0)
		'-----------------------------------------------------------------------
		'履歴：2015/01/31
		'-----------------------------------------------------------------------
		Dim rec As cデータ_利用者_公費
		For Each ado In New SelectAppend("M_利用者情報_公費", adoObj)
			rec = New cデータ_利用者_公費
			With rec
				.更新キー = System.Guid.NewGuid.ToString
				.FK_利用者 = iFK_利用者

				.保険者番号 = ""
				.被保険者番号 = ""
				.公費負担者番号 = "12" & Format(i連続登録時の差分数値 + fc.ToInt(fc.s文字関係.MidRight(fc.d日付関係.__西暦YYYYMMDDHHMMSS_内部用(m対象年月1日), 6), False), "000000")
				.公費受給者番号 = "12" & Format(i連続登録時の差分数値 + fc.ToInt(fc.s文字関係.MidRight(fc.d日付関係.__西暦YYYYMMDDHHMMSS_内部用(m対象年月1日), 5), False), "00000")
				Dim gdt As Date = fc.d日付関係.西暦YM_Int2Date日指定(fc.d日付関係.西暦YM_Int(m対象年月1日), 10)
				If is月途中から開始 Then
					.有効期間_開始 = gdt
				Else
					.有効期間_開始 = m対象年月1日
				End If
				' The end is the last day of the start month. A start on the 10th therefore gives
				' a shorter period than a start on the 1st.
				.有効期間_終了 = fc.d日付関係.月末(.有効期間_開始)
				.制度 = "12:1"
				.利用者負担額 = i本人負担額
			End With
			ado.Append()
			ado.Save_1レコード(rec, Nothing)
		Next
	End Sub

	''' <summary>
	''' Writes one burden-reduction row. The validity runs from the first of the target month up to
	''' the next 30 June. The service-type flags and burden rate depend on whether i制度 parses to 2
	''' or 3. Any other value leaves them unset.
	''' </summary>
	Private Sub s_create負担額減額情報(adoObj As cAdo, iFK_利用者 As String, i制度 As String _
								, i社福保険割合 As Integer, i社福の食費割合 As Integer, i社福の居住費割合 As Integer _
								, Optional is受領委任払い As Boolean = False, Optional i制度3給付割合小数点付き As String = "")
		'-----------------------------------------------------------------------
		'履歴：2015/01/31
		'-----------------------------------------------------------------------
		Dim rec As cデータ_利用者_負担
		For Each ado In New SelectAppend("T_利用者情報_負担額", adoObj)
			rec = New cデータ_利用者_負担
			With rec
				.更新キー = System.Guid.NewGuid.ToString
				.FK_利用者 = iFK_利用者

				.保険者番号 = ""
				.被保険者番号 = ""

				If is受領委任払い Then
					.助成費の支給方法 = "受領委任払い (自社)"
				Else
					.助成費の支給方法 = "国保連"
				End If

				.制度 = i制度
				.有効期間_開始 = m対象年月1日
				' A start in June or later ends on 30 June of the following year. A start in March
				' ends on 30 June of the same year.
				If 6 <= fc.d日付関係.西暦M_Int(.有効期間_開始) Then
					.有効期間_終了 = DateJp.CDate(fc.d日付関係.西暦Y_Int(.有効期間_開始) + 1 & "-06-30")
				Else
					.有効期間_終了 = DateJp.CDate(fc.d日付関係.西暦Y_Int(.有効期間_開始) + 0 & "-06-30")
				End If
				' For 制度 2, the social-welfare percentage is stored with ".0" appended, so 25
				' becomes "25.0". The separate meal and housing reduction rates are also stored.
				If 2 = fc.ToInt(.制度, False) Then
					.種類11_訪問介護 = True
					.種類15_通所介護 = True
					.種類71_地域密着夜間対応訪問介護 = True
					.種類72_地域密着通所介護 = True
					.種類73_小規模多機能 = True
					.種類76_定期巡回随時訪問介護看護 = True
					.種類77_複合型サービス = True
					.利用者負担割合_小数点付き = i社福保険割合 & ".0"	'（2015.09.07仕様変更）
					.社福_食費のみ_軽減率 = i社福の食費割合
					.社福_居住費のみ_軽減率 = i社福の居住費割合
				ElseIf 3 = fc.ToInt(.制度, False) Then
					.種類11_訪問介護 = True
					.種類12_訪問入浴 = True
					.種類13_訪問看護 = True
					.種類14_訪問リハ = True
					.種類15_通所介護 = True
					.種類16_通所リハ = True
					.種類17_用具貸与 = True
					.種類31_療養指導 = True
					.種類71_地域密着夜間対応訪問介護 = True
					.種類72_地域密着通所介護 = True
					.種類73_小規模多機能 = True
					.種類76_定期巡回随時訪問介護看護 = True
					.種類77_複合型サービス = True
					' For 制度 3, the caller's decimal rate is used, or "100.0" when none is given.
					If "" <> i制度3給付割合小数点付き Then
						.利用者負担割合_小数点付き = i制度3給付割合小数点付き
					Else
						.利用者負担割合_小数点付き = "100.0"
					End If
				End If
			End With
			ado.Append()
			ado.Save_1レコード(rec, Nothing)
		Next
	End Sub

#End Region

#Region "s_create_XX利用者初期データ作成"

	''' <summary>
	''' Seeds two non-insurance charges, one for meals and one for housing, tied to the given
	''' service type and the own office. The same record object is reused, and every field is
	''' reassigned before each save, so no values leak from the first row into the second.
	''' </summary>
	Private Sub s_create保険外単独サービス(adoObj As cAdo, i対象_サービス種類 As Integer)
		'----------------------------------------------------------------------------------------------------------
		'履歴：2015/03/02
		'----------------------------------------------------------------------------------------------------------
		Dim rec As cデータ_登録_保険外サービス = New cデータ_登録_保険外サービス

		With rec
			.課金コード = "990001"	'一般
			' The count check on the charge code is what keeps reruns from inserting the row
			' twice.
			If 0 = adoObj.GetRs_SelectCount("M_登録情報_保険外サービス", String.Format("[課金コード] = '{0}'", .課金コード), "", False) Then
				For Each ado In New SelectAppend("M_登録情報_保険外サービス", adoObj)
					.分類 = "食費"
					.名称カナ = "ﾀﾝﾄﾞｸｼｬﾌｸｼｮｸ"
					.課金名称 = "単独社福食"
					.有効フラグ = True
					.FK_サービス事業者 = mCashManager.mJisyaJoho.自己_PK_事業所_99
					.社会福祉法人軽減の対象とする = "2.食費"
					.料金計算単位 = "1.１回毎"
					.介護保険サービス種類との関連 = "1.なし"
					.金額 = 500
					.保険外単独専用_サービス種類 = i対象_サービス種類
					'.Saveに対する追記類は無し
					ado.Append()
					ado.Save_1レコード(rec, Nothing)
				Next
			End If
			.課金コード = "990022"	'一般
			If 0 = adoObj.GetRs_SelectCount("M_登録情報_保険外サービス", String.Format("[課金コード] = '{0}'", .課金コード), "", False) Then
				For Each ado In New SelectAppend("M_登録情報_保険外サービス", adoObj)
					.分類 = "居住費"
					.名称カナ = "ﾀﾝﾄﾞｸｼｬﾌｸｷｮ"
					.課金名称 = "単独社福居"
					.有効フラグ = True
					.FK_サービス事業者 = mCashManager.mJisyaJoho.自己_PK_事業所_99
					.社会福祉法人軽減の対象とする = "3.居住費"
					' Unlike the meal row, the housing amount is set per schedule, and 1900 is
					' only the default.
					.料金計算単位 = "3.各スケジュールで都度設定（金額は可変）"
					.介護保険サービス種類との関連 = "1.なし"
					.金額 = 1900
					.保険外単独専用_サービス種類 = i対象_サービス種類
					'.Saveに対する追記類は無し
					ado.Append()
					ado.Save_1レコード(rec, Nothing)
				Next
			End If
		End With
	End Sub

	''' <summary>
	''' Seeds seven charges for service type 77 under codes 770001 to 773411. It then stores
	''' selected code/category pairs as default billing strings in M_初期値情報.
	''' </summary>
	Private Sub s_create付帯サービス(adoObj As cAdo)
		'-----------------------------------------------------------------------------------------------------------------
		'機能：	「朝食・昼食・夕食」「訪問時間帯による保険外」を追加
		'履歴：2021/04/05
		'-----------------------------------------------------------------------------------------------------------------
		Dim rec As cデータ_登録_保険外サービス = New cデータ_登録_保険外サービス

		With rec
			' These pairs are filled only for rows inserted in this call. If a charge already
			' existed, its pair stays empty, and the default strings then hold just a tab.
			Dim w地域73_1_分類 As String = ""
			Dim w地域73_1_課金コード As String = ""
			Dim w地域73_2_分類 As String = ""
			Dim w地域73_2_課金コード As String = ""
			Dim w通い1_分類 As String = ""
			Dim w通い1_課金コード As String = ""
			Dim w通い2_分類 As String = ""
			Dim w通い2_課金コード As String = ""
			Dim w訪問1_分類 As String = ""
			Dim w訪問1_課金コード As String = ""
			Dim w看護1_分類 As String = ""
			Dim w看護1_課金コード As String = ""

			.課金コード = "770001"
			If 0 = adoObj.GetRs_SelectCount("M_登録情報_保険外サービス", String.Format("[課金コード] = '{0}'", .課金コード), "", False) Then
				For Each ado In New SelectAppend("M_登録情報_保険外サービス", adoObj)
					.分類 = "食費"
					.名称カナ = "ｱｻｼｮｸ"
					.課金名称 = "朝食"
					.有効フラグ = True
					.社会福祉法人軽減の対象とする = "2.食費"
					.料金計算単位 = "1.１回毎"
					.介護保険サービス種類との関連 = "2.あり"
					.金額 = 450
					.種類77_複合型サービス = True
					ado.Append()
					ado.Save_1レコード(rec, Nothing)
				Next
			End If
			.課金コード = "770003"
			If 0 = adoObj.GetRs_SelectCount("M_登録情報_保険外サービス", String.Format("[課金コード] = '{0}'", .課金コード), "", False) Then
				For Each ado In New SelectAppend("M_登録情報_保険外サービス", adoObj)
					.分類 = "食費"
					.名称カナ = "ﾋﾙｼｮｸ"
					.課金名称 = "昼食"
					.有効フラグ = True
					.社会福祉法人軽減の対象とする = "2.食費"
					.料金計算単位 = "1.１回毎"
					.介護保険サービス種類との関連 = "2.あり"
					.金額 = 510
					.種類77_複合型サービス = True
					ado.Append()
					ado.Save_1レコード(rec, Nothing)
					w通い1_課金コード = .課金コード
					w通い1_分類 = .分類
				Next
			End If
			.課金コード = "770005"
			If 0 = adoObj.GetRs_SelectCount("M_登録情報_保険外サービス", String.Format("[課金コード] = '{0}'", .課金コード), "", False) Then
				For Each ado In New SelectAppend("M_登録情報_保険外サービス", adoObj)
					.分類 = "食費"
					.名称カナ = "ﾕｳｼｮｸ"
					.課金名称 = "夕食"
					.有効フラグ = True
					.社会福祉法人軽減の対象とする = "2.食費"
					.料金計算単位 = "1.１回毎"
					.介護保険サービス種類との関連 = "2.あり"
					.金額 = 630
					.種類77_複合型サービス = True
					ado.Append()
					ado.Save_1レコード(rec, Nothing)
				Next
			End If
			.課金コード = "770101"
			If 0 = adoObj.GetRs_SelectCount("M_登録情報_保険外サービス", String.Format("[課金コード] = '{0}'", .課金コード), "", False) Then
				For Each ado In New SelectAppend("M_登録情報_保険外サービス", adoObj)
					.分類 = "居住費"
					.名称カナ = "ｼｭｸﾊｸﾀﾞｲ"
					.課金名称 = "宿泊代"
					.有効フラグ = True
					.社会福祉法人軽減の対象とする = "3.居住費"
					.料金計算単位 = "1.１回毎"
					.介護保険サービス種類との関連 = "2.あり"
					.金額 = 2500
					.種類77_複合型サービス = True
					ado.Append()
					ado.Save_1レコード(rec, Nothing)
					w地域73_2_課金コード = .課金コード
					w地域73_2_分類 = .分類
				Next
			End If
			.課金コード = "773301"
			If 0 = adoObj.GetRs_SelectCount("M_登録情報_保険外サービス", String.Format("[課金コード] = '{0}'", .課金コード), "", False) Then
				For Each ado In New SelectAppend("M_登録情報_保険外サービス", adoObj)
					.分類 = "日用品費"
					.名称カナ = "ｵﾑﾂﾖﾙﾖｳ"
					.課金名称 = "おむつ夜用"
					.有効フラグ = True
					.社会福祉法人軽減の対象とする = "1.なし"
					.料金計算単位 = "1.１回毎"
					.介護保険サービス種類との関連 = "2.あり"
					.金額 = 240
					.種類77_複合型サービス = True
					ado.Append()
					ado.Save_1レコード(rec, Nothing)
					w地域73_1_課金コード = .課金コード
					w地域73_1_分類 = .分類
				Next
			End If
			.課金コード = "773305"
			If 0 = adoObj.GetRs_SelectCount("M_登録情報_保険外サービス", String.Format("[課金コード] = '{0}'", .課金コード), "", False) Then
				For Each ado In New SelectAppend("M_登録情報_保険外サービス", adoObj)
					.分類 = "日用品費"
					.名称カナ = "ｵﾑﾂﾋﾙﾖｳ"
					.課金名称 = "おむつ昼用"
					.有効フラグ = True
					.社会福祉法人軽減の対象とする = "1.なし"
					.料金計算単位 = "1.１回毎"
					.介護保険サービス種類との関連 = "2.あり"
					.金額 = 200
					.種類77_複合型サービス = True
					ado.Append()
					ado.Save_1レコード(rec, Nothing)
					w通い2_課金コード = .課金コード
					w通い2_分類 = .分類
					w訪問1_課金コード = .課金コード
					w訪問1_分類 = .分類
				Next
			End If
			.課金コード = "773411"
			If 0 = adoObj.GetRs_SelectCount("M_登録情報_保険外サービス", String.Format("[課金コード] = '{0}'", .課金コード), "", False) Then
				For Each ado In New SelectAppend("M_登録情報_保険外サービス", adoObj)
					.分類 = "日用品費"
					.名称カナ = "ｶﾞｰｾﾞﾀﾞｲ"
					.課金名称 = "ガーゼ代"
					.有効フラグ = True
					.社会福祉法人軽減の対象とする = "1.なし"
					.料金計算単位 = "1.１回毎"
					.介護保険サービス種類との関連 = "2.あり"
					.金額 = 50
					.種類77_複合型サービス = True
					ado.Append()
					ado.Save_1レコード(rec, Nothing)
					w看護1_課金コード = .課金コード
					w看護1_分類 = .分類
				Next
			End If

			' b1 is true only when M_初期値情報 has no rows. In that case a new defaults record with
			' its own update key is built. Otherwise the cached defaults object is edited and
			' saved back.
			Dim b1 As Boolean = 0 = adoObj.GetRs_SelectCount("M_初期値情報", "", "", False) 'レコードが無ければ True
			Dim w初期値情報 As cデータ_登録_初期値情報 = mCashManager.m初期値情報
			If b1 Then
				w初期値情報 = New cデータ_登録_初期値情報
				w初期値情報.更新キー = System.Guid.NewGuid.ToString
			Else
				'何もしない
			End If
			' Each string is lines of category, tab, code, ended by vbCr. The 73 string pairs the
			' night nappy row with the overnight stay row, for example
			' 日用品費<Tab>773301<CR>居住費<Tab>770101<CR>.
			w初期値情報.地域_73_課金情報 = w地域73_1_分類 & vbTab & w地域73_1_課金コード
			w初期値情報.地域_73_課金情報 = w初期値情報.地域_73_課金情報 & vbCr & w地域73_2_分類 & vbTab & w地域73_2_課金コード & vbCr
			' The day-visit string pairs lunch with the day nappy. The home-visit string reuses
			' the day nappy, and the nursing string uses gauze.
			w初期値情報.地域_73_課金情報_通い = w通い1_分類 & vbTab & w通い1_課金コード
			w初期値情報.地域_73_課金情報_通い = w初期値情報.地域_73_課金情報_通い & vbCr & w通い2_分類 & vbTab & w通い2_課金コード & vbCr
			w初期値情報.地域_73_課金情報_訪問 = w訪問1_分類 & vbTab & w訪問1_課金コード & vbCr
			w初期値情報.地域_77_課金情報_看護 = w看護1_分類 & vbTab & w看護1_課金コード & vbCr
			If b1 Then
				For Each ado In New SelectAppend("M_初期値情報", adoObj)
					ado.Append()
					ado.Save_1レコード(w初期値情報, Nothing)
				Next
			Else
				' The empty filter applies the save to whatever rows SelectUpdate yields from
				' M_初期値情報.
				For Each ado In New SelectUpdate("M_初期値情報", "", adoObj)
					w初期値情報.SaveData_Ado(ado, False)
				Next
			End If
		End With

	End Sub

	''' <summary>
	''' Seeds three paid services in the paid-service table for the given service type. They use
	''' display order 1 to 3. The management fee is billed monthly, electricity daily, and nappies
	''' ad hoc, and only the management fee is copied from the previous month.
	''' </summary>
	Private Sub s_create居住サービス(adoObj As cAdo, i対象_サービス種類 As Integer)
		'-----------------------------------------------------------------------
		'履歴：2016.03.03
		'-----------------------------------------------------------------------
		Dim rec As cデータ_登録_有料サービス = New cデータ_登録_有料サービス

		With rec
			.課金コード = "773101"	'管理費 一般
			If 0 = adoObj.GetRs_SelectCount(cデータ_登録_有料サービス._TBL名, String.Format("[課金コード] = '{0}'", .課金コード), "", False) Then
				For Each ado In New SelectAppend(cデータ_登録_有料サービス._TBL名, adoObj)
					.表示順SEQ番号 = 1
					.名称カナ = "ｶﾝﾘﾋ"
					.課金名称 = "管理費"
					.有効フラグ = True
					._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.月単位
					.前月から複写の対象とする = True
					.社会福祉法人軽減の対象とする = "1.なし"
					.料金計算単位 = "1.固定"
					.金額 = 1000
					.対象_サービス種類 = i対象_サービス種類
					'.SaveOjbに対する追記類は無し
					ado.Append()
					ado.Save_1レコード(rec, Nothing)
				Next
			End If
			.課金コード = "773202"	'電気代 一般
			If 0 = adoObj.GetRs_SelectCount(cデータ_登録_有料サービス._TBL名, String.Format("[課金コード] = '{0}'", .課金コード), "", False) Then
				For Each ado In New SelectAppend(cデータ_登録_有料サービス._TBL名, adoObj)
					.表示順SEQ番号 = 2
					.名称カナ = "ﾃﾞﾝｷﾀﾞｲ"
					.課金名称 = "電気代"
					.有効フラグ = True
					._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.日単位
					.前月から複写の対象とする = False
					.社会福祉法人軽減の対象とする = "1.なし"
					.料金計算単位 = "1.固定"
					.金額 = 100
					.対象_サービス種類 = i対象_サービス種類
					'.SaveOjbに対する追記類は無し
					ado.Append()
					ado.Save_1レコード(rec, Nothing)
				Next
			End If
			.課金コード = "773303"	'紙おむつ 随時課金 一般
			If 0 = adoObj.GetRs_SelectCount(cデータ_登録_有料サービス._TBL名, String.Format("[課金コード] = '{0}'", .課金コード), "", False) Then
				For Each ado In New SelectAppend(cデータ_登録_有料サービス._TBL名, adoObj)
					.表示順SEQ番号 = 3
					.名称カナ = "ｶﾐｵﾑﾂ"
					.課金名称 = "紙おむつ"
					.有効フラグ = True
					._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.随時
					.前月から複写の対象とする = False
					.社会福祉法人軽減の対象とする = "1.なし"
					.料金計算単位 = "1.固定"
					.金額 = 150
					.対象_サービス種類 = i対象_サービス種類
					'.SaveOjbに対する追記類は無し
					ado.Append()
					ado.Save_1レコード(rec, Nothing)
				Next
			End If
		End With
	End Sub

#End Region

	''' <summary>
	''' Runs s_create_77複合型サービス_データ under the locked update. Post-registration processing and a
	''' cache reload follow only when that call returns True. The message, the ini debug flag and
	''' closing the dialog happen whichever branch was taken.
	''' </summary>
	Private Sub btn複合型サービス_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn複合型サービス.Click
		'--------------------------------------------------------------------------------------------------
		'履歴：2019.10.02
		'--------------------------------------------------------------------------------------------------
		If MsgBox("看護小規模多機能サービス データを生成しますか？", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.No Then
			Exit Sub
		End If

		'----------------------------------------------------------------------------------------------------
		Dim wAdoObj As cAdo = fc.AdoObj_Upd
		If False = wAdoObj.LockありのDB更新(AddressOf s_create_77複合型サービス_データ) Then
			'Update終了後の再呼び出し（キャッシュデータの更新等）
		Else
			Call s_doデータ登録後の処理(wAdoObj)
			mCashManager.ReloadCashData(True)
		End If
		'----------------------------------------------------------------------------------------------------
		MsgBox("登録しました。")
		PropIni.SetString("Debug", "複合型サービス", "1", "firstCare.ini")

		Cancel_Button_Click(sender, e)
	End Sub

#Region "s_doデータ登録後の処理"

	''' <summary>
	''' Refreshes the cached management data after generation. When a new user key is present, it
	''' updates that user's base information and copies the stored insurer number, certificate
	''' number, care level, certification period and application type into the M_利用者_個人 row that
	''' matches the saved update key. It then refreshes each category whose registered flag is set
	''' and reloads all cached data.
	''' </summary>
	Private Sub s_doデータ登録後の処理(adoObj As cAdo)
		'-------------------------------------------------------------------
		'履歴：2015.01.31
		'-------------------------------------------------------------------
		Dim ado As cAdo
		If "" <> mFK_利用者_新規追加後 Then
			mCashManager.Update管理情報_利用者基本(adoObj, mFK_利用者_新規追加後, False)
			' Rows are found by the update key kept after user registration, not by the user key.
			For Each ado In New SelectUpdate("M_利用者_個人", mV4_Ado.SQL_検索_更新キー(m利用者登録後の更新キー, False), adoObj)
				With ado
					.SetString("保険者番号", m利用者登録後の保険者番号)
					.SetString("被保険者番号", m利用者登録後の被保険者番号)
					.SetString("要介護状態区分等", m利用者登録後の要介護度)
					.SetDate("認定の有効期間_開始", m利用者登録後の認定の有効期間開始)
					.SetDate("認定の有効期間_終了", m利用者登録後の認定の有効期間終了)
					.SetString("申請区分", m利用者登録後の申請区分)
					.Update()
				End With
			Next
		End If

		If mIs職員情報_登録済み Then mCashManager.Update管理情報_職員情報(adoObj)
		If mIs自社情報_登録済み Then mCashManager.Update管理情報_自社情報(adoObj)
		If mIs職員情報_登録済み Then mCashManager.Update管理情報_職員情報(adoObj)
		If mIs保険者情報_登録済み Then mCashManager.Update管理情報_保険者情報(adoObj)
		If mIs事業所情報_登録済み Then mCashManager.Update管理情報_事業所情報(adoObj)
		If mIs課金情報_登録済み Then mCashManager.Update管理情報_旧課金情報(adoObj)
		If mIs初期値情報_登録済み Then mCashManager.Update管理情報_初期値情報(adoObj)
		mCashManager.ReloadCashData(True)
	End Sub

#End Region

	''' <summary>
	''' Same flow as the type 77 handler, but it runs s_create_13訪問看護_定期巡回_データ and writes no ini
	''' flag.
	''' </summary>
	Private Sub btn訪問看護_定期巡回_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn特定条件の利用者を生成.Click
		'--------------------------------------------------------------------------------------------------
		'履歴：2019.10.02
		'--------------------------------------------------------------------------------------------------
		If MsgBox("訪問看護(定期巡回) データを生成しますか？", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.No Then
			Exit Sub
		End If

		'----------------------------------------------------------------------------------------------------
		Dim wAdoObj As cAdo = fc.AdoObj_Upd
		If False = wAdoObj.LockありのDB更新(AddressOf s_create_13訪問看護_定期巡回_データ) Then
			'Update終了後の再呼び出し（キャッシュデータの更新等）
		Else
			Call s_doデータ登録後の処理(wAdoObj)
			mCashManager.ReloadCashData(True)
		End If
		'----------------------------------------------------------------------------------------------------
		MsgBox("登録しました。")

		Cancel_Button_Click(sender, e)
	End Sub

End Class
