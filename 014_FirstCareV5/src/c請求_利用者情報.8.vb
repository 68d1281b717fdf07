' Builds the user's list of burden reductions for a billing month and copies its values into
' invoice data. It also counts short-stay usage days before the month and within it. Make負担額減額
' reads the rows of T_利用者情報_負担額 that overlap the month and adds each one through Add負担額減額. It then
' adjusts the entries by 制度 code. The Get社福 functions and s_Set負担減額認定証情報 only read that list, so
' Make負担額減額 must run first. Calc前月までの短期利用日数情報 and Calc当月分短期利用日数 map short-stay records onto arrays
' of per-day slots and read consecutive runs back out of them.
Partial Public Class c請求_利用者情報

	'サービス種類=21,22,23ごとの30日超利用分終了日から、前月末までの利用日数累計

	'2013年4月からの20か月のために追加　2015年3月2日

	'2015年12月　償還払い対応
	'1～31の内、前月までの利用日数 計

	'表示用
	'ひと月の中の連続したサービス種類（対象_サービス_コードではなく）
	'月全体の中の連続したサービス種類（30日超は最初から）

	'そのサービス種類の利用日数
	'効率化のため　～20160621

	Public Sub Make負担額減額(ByVal i対象年月日 As Date, Optional ByVal adoObj As FCLib.cAdo = Nothing)

		Dim i請求年月_月初 As String = FCLib.fc.d日付関係.西暦YMD(FCLib.fc.d日付関係.月初(i対象年月日))
		Dim i請求年月_月末 As String = FCLib.fc.d日付関係.西暦YMD(FCLib.fc.d日付関係.月末(i対象年月日))
		' The cached user's plan-month burden fields are blanked first, so a month with no
		' matching row leaves them empty. A record with an empty PK_Key is skipped here and at the
		' write-back below.
		Dim i利用者情報 As cCashRiyosya = mCashManager.Get利用者情報(FK_利用者)
		If i利用者情報.PK_Key <> "" Then
			i利用者情報.プラン対象年月_FutanSeido = ""
			i利用者情報.プラン対象年月_FutanKaisiBi = Nothing
			i利用者情報.プラン対象年月_FutanSyuryoBi = Nothing
		End If

		Me.負担額減額リスト = New List(Of c請求_負担額減額)

		' iサービス種類Field and iサービス種類check are parallel arrays: index i of one pairs with index i of
		' the other. For example, "種類21_短期生活" at index 7 pairs with 24.
		Dim iサービス種類Field() As String = New String() {"種類11_訪問介護", "種類12_訪問入浴", "種類13_訪問看護", "種類14_訪問リハ", "種類15_通所介護", "種類16_通所リハ", "種類17_用具貸与",
			"種類21_短期生活", "種類22_短期老健", "種類23_短期医療", "種類31_療養指導", "種類32_痴呆共同", "種類33_特定施設",
			"種類51_老人福祉施設", "種類71_地域密着夜間対応訪問介護", "種類72_地域密着通所介護", "種類73_小規模多機能", "種類38_短期痴呆共同",
			"種類77_複合型サービス", "種類76_定期巡回随時訪問介護看護", "種類78_地域密着型通所介護"}
		Dim iサービス種類check() As Integer = New Integer() {61, 62, 63, 64, 65, 66, 67, 24, 25, 26 _
																			, 34, 37, 35, 54, 71, 74, 75 _
																			, 39, 77, 76, 78}
		' A row with type 11 or 15 set also marks every code in its group. For example, 種類11_訪問介護
		' marks A1 to A4.
		Dim public低所得軽減同一グループ As New Dictionary(Of String, String())
		public低所得軽減同一グループ("11") = New String() {"A1", "A2", "A3", "A4"}
		public低所得軽減同一グループ("15") = New String() {"A5", "A6", "A7", "A8"}

		' A row matches when its validity period overlaps the billing month: it starts on or
		' before the month end and ends on or after the month start. Quotes in the user key are
		' doubled.
		Dim iWhere利用者 As String = String.Format("[FK_利用者] = '{0}' And ([有効期間_開始] <= '{1}') " _
		& "And ('{2}' <= [有効期間_終了])", Replace(FK_利用者, "'", "''"), i請求年月_月末, i請求年月_月初)

		If adoObj Is Nothing Then adoObj = FCLib.fc.AdoObj_Seq
		' While the lock flag is set, AdoObj_Upd replaces any passed or default connection.
		If FCLib.cAdo.Isロック中 Then
			adoObj = FCLib.fc.AdoObj_Upd
		End If
		adoObj.GetRs_SelectAll("T_利用者情報_負担額", iWhere利用者, "")
		Do While adoObj.EOF = False

			Dim isサービス種類対象 As New _SS(Of Boolean)(True)

			For i As Integer = 0 To iサービス種類Field.Length - 1
				Dim fld As String = iサービス種類Field(i)
				If adoObj.GetBoolean(fld) = True Then
					' Mid(fld, 3, 2) takes the two digits after the 種類 prefix, such as "11" from
					' "種類11_訪問介護". The flag is set under that string and under the paired integer
					' code.
					isサービス種類対象(Mid(fld, 3, 2)) = True
					isサービス種類対象(iサービス種類check(i)) = True

					'同一グループなら
					If public低所得軽減同一グループ.ContainsKey(Mid(fld, 3, 2)) Then
						Dim ii() As String = public低所得軽減同一グループ(Mid(fld, 3, 2))
						For Each サービス種類 As String In ii
							isサービス種類対象(サービス種類) = True
						Next
					End If
				End If
			Next
			Dim i利用者負担割合_小数点付き As String = adoObj.GetString("利用者負担割合_小数点付き")
			Dim 率 As Double
			率 = 0
			' A non-numeric or empty ratio leaves the rate at 0.
			If IsNumeric(i利用者負担割合_小数点付き) Then 率 = Val(i利用者負担割合_小数点付き)
			Add負担額減額(i対象年月日, adoObj.GetString("制度"), adoObj.GetDate("有効期間_開始"), adoObj.GetDate("有効期間_終了"),
										adoObj.GetString("助成費の支給方法"), adoObj.GetDate("交付年月日"),
										率,
										isサービス種類対象, _
										adoObj.GetString("小数点以下の調整方法"), FCLib.mAdo.Null2Int(adoObj.GetInt("社福_食費のみ_軽減率")), FCLib.mAdo.Null2Int(adoObj.GetInt("社福_居住費のみ_軽減率")), _
										adoObj.GetString("軽減額の算定方法"), adoObj.GetString("備考"), adoObj.GetBoolean("公費本人負担額も軽減対象とする"))
			' When several rows match, each one overwrites these fields, so the last row read
			' wins.
			If i利用者情報.PK_Key <> "" Then
				i利用者情報.プラン対象年月_FutanSeido = (adoObj.GetString("制度"))
				i利用者情報.プラン対象年月_FutanKaisiBi = (adoObj.GetDate("有効期間_開始"))
				i利用者情報.プラン対象年月_FutanSyuryoBi = (adoObj.GetDate("有効期間_終了"))
			End If

			adoObj.MoveNext()
		Loop

		' If any 制度 1 entry exists, the first 制度 2 entry loses codes 11, 61 and 71. Exit For stops
		' at that first match, so any later 制度 2 entries keep those codes.
		For Each 減額 As c請求_負担額減額 In Me.負担額減額リスト
			If 1 = FCLib.fc.ToInt(減額.制度, False) Then

				For Each x As c請求_負担額減額 In Me.負担額減額リスト
					If 2 = FCLib.fc.ToInt(x.制度, False) Then
						x.減額対象_サービス種類リスト(11) = False
						x.減額対象_サービス種類リスト(61) = False
						x.減額対象_サービス種類リスト(71) = False
						Exit For
					End If
				Next

			End If

			'3 限度額認定
			If 3 = FCLib.fc.ToInt(減額.制度, False) Then
				' A 制度 3 rate is rescaled against 制限給付率 60, 70 or 80; any other value leaves it
				' unchanged. For example, rate 95 with 制限給付率 70 gives 70 + (95 - 90) * 3 = 85.
				If 60 = Me.保険証情報.制限給付率 Then
					減額.率 = Me.保険証情報.制限給付率 + (減額.率 - 90) * 4
				End If
				If 70 = Me.保険証情報.制限給付率 Then
					減額.率 = Me.保険証情報.制限給付率 + (減額.率 - 90) * 3
				End If
				If 80 = Me.保険証情報.制限給付率 Then
					減額.率 = Me.保険証情報.制限給付率 + (減額.率 - 90) * 2
				End If
			End If
		Next

	End Sub
	Public Sub Add負担額減額( _
					ByVal i対象年月日 As Date, _
					ByVal i制度 As String, ByVal i有効期間_開始 As Date, ByVal i有効期間_終了 As Date, _
					ByVal i助成費の支給方法 As String, ByVal i交付年月日 As Date, _
					ByVal i率 As Double, _
					ByRef iサービス種類リスト As _SS(Of Boolean) _
													, ByVal i小数点以下の調整方法 As String, _
																ByVal i社福_食費のみ_軽減率 As Integer, ByVal i社福_居住費のみ_軽減率 As Integer, _
																												ByVal i軽減額の算定方法 As String, ByVal i備考 As String, _
																												ByVal i公費本人負担額も軽減対象とする As Boolean)
		' The entry goes into this instance's list, and the service-type flags are passed on by
		' reference.
		c請求_負担額減額.Add(Me.負担額減額リスト, i対象年月日, i制度, i有効期間_開始, i有効期間_終了, _
					i助成費の支給方法, i交付年月日, i率, iサービス種類リスト, _
													i小数点以下の調整方法, i社福_食費のみ_軽減率, i社福_居住費のみ_軽減率, _
													i軽減額の算定方法, i備考, i公費本人負担額も軽減対象とする)
	End Sub

	Public Function Get社福_小数点以下調整値() As Double
		' Each Get社福 function returns the value from the first 制度 2 entry in the list, or 0 when
		' there is none.
		For Each i As c請求_負担額減額 In Me.負担額減額リスト
			If 2 = FCLib.fc.ToInt(i.制度, False) Then Return i._p小数点以下調整値
		Next
		Return 0
	End Function
	Public Function Get社福_食費のみ_軽減率() As Integer
		For Each i As c請求_負担額減額 In Me.負担額減額リスト
			If 2 = FCLib.fc.ToInt(i.制度, False) Then Return i.社福_食費のみ_軽減率
		Next
		Return 0
	End Function
	Public Function Get社福_居住費のみ_軽減率() As Integer
		For Each i As c請求_負担額減額 In Me.負担額減額リスト
			If 2 = FCLib.fc.ToInt(i.制度, False) Then Return i.社福_居住費のみ_軽減率
		Next
		Return 0
	End Function
	'20171204　本人負担軽減への統合が完了したので、内容作成は本人だけ
	Public Sub s_Set負担減額認定証情報(ByVal i請求書データ As cデータ_請求_利用者請求書)

		' 制度 2 entries fill the 社福軽減 fields and 制度 3 entries fill the 減額認定 fields. A later entry
		' of the same 制度 overwrites an earlier one. CInt rounds a fractional rate, with halves
		' going to even.
		For Each i As c請求_負担額減額 In Me.負担額減額リスト
			With i請求書データ
				If 2 = FCLib.fc.ToInt(i.制度, False) Then

					.社福軽減_利用者負担分_軽減率 = CInt(i.率)
					.社福軽減_居住費のみ_軽減率 = i.社福_居住費のみ_軽減率
					.社福軽減_食費のみ_軽減率 = i.社福_食費のみ_軽減率

					.社福軽減_利用者負担分_対象サービス種類.ToCopy(i.減額対象_サービス種類リスト)
				End If
				If 3 = FCLib.fc.ToInt(i.制度, False) Then
					.減額認定_利用者負担助成_軽減率 = CInt(i.率)
					.減額認定_利用者負担助成_対象サービス種類.ToCopy(i.減額対象_サービス種類リスト)
				End If

			End With


		Next

	End Sub

	Public Sub Set前月までのサービス種類別利用事業所情報(ByVal i対象年月日 As Date, ByVal isPlanOrJisseki As FCLib.en.プランまたは実績)

		' The list is cleared before the early exit, so a user with no certificate start date ends
		' up with an empty list.
		m事業所リスト.優先JigyosyoList.Clear()
		If Me.保険証情報 Is Nothing OrElse FCLib.mAdo.isNullDate(Me.保険証情報.認定有効期間_開始) Then
			Exit Sub
		End If

		Dim t月末 As Date = FCLib.fc.d日付関係.月末(FCLib.fc.d日付関係.翌月または前月(i対象年月日, -1))

		Dim iAdoObj As FCLib.cAdo
		Dim sSql As String

		Dim iFK_メインのWhere文字列 As String = "Select [PK_プラン_メイン] From [{0}] {1} [FK_利用者] = '{2}' And [ケアプラン_状態] <> '試算' And [ケアプラン_対象年月] <= '{3}'"
		Dim iFK_Main As String
		' The main keys come from non-試算 plan months up to the month before the target date.
		sSql = String.Format(iFK_メインのWhere文字列, "T_予定管理_月単位情報", FCLib.mAdo.AdoMakeSqlWhere("", False), Replace(Me.FK_利用者, "'", "''"), CStr(FCLib.fc.d日付関係.西暦YM_Int(t月末)))
		iAdoObj = FCLib.fc.AdoObj_Seq
		iAdoObj.GetRs(sSql)
		iFK_Main = (New FCLib.cSqlString).AddText_Ado(iAdoObj, "PK_プラン_メイン", "FK_メイン", False, "'", ",")
		' An empty key string means there is no earlier plan month, so nothing is added.
		If iFK_Main = "" Then Exit Sub

		Dim i予定_実績単位数管理_Table As String = "T_予定管理_単位数管理"
		If isPlanOrJisseki = FCLib.en.プランまたは実績.実績 Then
			i予定_実績単位数管理_Table = "T_実績管理_単位数管理"
		End If


		Dim iサービス種類 As String
		Dim iサービス提供事業所番号 As String

		Dim iWhere As String = "Select * From [{0}] {1} {2}"
		sSql = String.Format(iWhere, i予定_実績単位数管理_Table, FCLib.mAdo.AdoMakeSqlWhere("", False), iFK_Main _
						, FCLib.fc.d日付関係.西暦YM_Int(t月末), FCLib.mAdo.AdoMakeSqlWhere("", False), Me.FK_利用者)

		iAdoObj.GetRs(sSql)

		Do While iAdoObj.EOF = False
			' Rows are grouped by the first two characters of the service code. Each group keeps
			' at most three distinct offices, in the order the rows arrive.
			iサービス種類 = Mid(iAdoObj.GetString("サービス種類コード"), 1, 2)
			iサービス提供事業所番号 = iAdoObj.GetString("FK_サービス提供事業所番号")
			If m事業所リスト.優先JigyosyoList(iサービス種類) Is Nothing Then m事業所リスト.優先JigyosyoList(iサービス種類) = New List(Of cCashJigyosyo)
			With m事業所リスト.優先JigyosyoList(iサービス種類)
				If .Count < 3 Then

					Dim i番号 As Integer = 0
					For i番号 = 0 To .Count - 1
						If m事業所リスト.優先JigyosyoList(iサービス種類)(i番号).PK_サービス事業者 = iサービス提供事業所番号 Then Exit For
					Next

					' When the search finds no match, i番号 ends equal to .Count.
					If i番号 > .Count - 1 Then
						Dim i事業所情報 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(iサービス提供事業所番号)
						FCLib.fc._Assert(i事業所情報.PK_サービス事業者 <> "", "FK_事業所が見つからない - " & iサービス提供事業所番号)
						' An office the cache cannot find, or one whose 有効フラグ is empty, is not
						' added and does not use up one of the three places.
						If i事業所情報.PK_サービス事業者 <> "" AndAlso i事業所情報.有効フラグ <> "" Then
							.Add(i事業所情報)
						End If
					End If
				End If
			End With
			iAdoObj.MoveNext()
		Loop


	End Sub

	''' <summary>
	''' Starts from 制度改正直前の短期入所利用_日数 and adds each results record with a type starting with 2, or
	''' type 38 or 39, from the certificate start to the end of the previous month.
	''' </summary>
	Private Sub calc短期系_印刷用_前月までの利用日数()
		'09年時点での短期利用日数
		Me.短期系日数_前月までの利用日数 = Me.制度改正直前の短期入所利用_日数
		If Me.保険証情報 Is Nothing OrElse FCLib.mAdo.isNullDate(Me.保険証情報.認定有効期間_開始) Then
			Exit Sub
		End If
		' The end of the previous month is taken at its last time of day, so stays starting on
		' that day fall inside Between.
		Dim d前月末 As Date = FCLib.fc.d日付関係.月末_最終時間(FCLib.fc.d日付関係.翌日または前日(FCLib.fc.d日付関係.月初(請求年月_月初), -1))
		Dim d認定有効期間始 As Date = Me.保険証情報.認定有効期間_開始
		Dim i月間情報 As c月間DB_データ
		For Each iAdoObj As FCLib.cAdo In New FCLib.SelectAll("T_実績管理_居宅_月間", _
			String.Format("[FK_利用者] = '{0}' And [サービス開始日時] Between '{1}' And '{2}' " _
			 & "And ('2' = SubString([対象_サービス種類], 1, 1) Or '38' = SubString([対象_サービス種類], 1, 2) Or '39' = SubString([対象_サービス種類], 1, 2))", _
																																		 Replace(Me.FK_利用者, "'", "''"), d認定有効期間始, d前月末), "", FCLib.fc.AdoObj_Seq)

			i月間情報 = New c月間DB_データ
			i月間情報.LoadData_Ado(iAdoObj, FCLib.en.プランまたは実績.実績)
			If i月間情報.Is30日超スケジュール Then
			Else
				' Days are counted inclusively: a stay from the 3rd to the 5th adds DateDiff 2 + 1
				' = 3. 30日超 schedules add nothing.
				Me.短期系日数_前月までの利用日数 += CInt(DateDiff(DateInterval.Day, i月間情報.サービス開始日時, i月間情報.サービス終了日時) + 1)
			End If

		Next

	End Sub

	''' <summary>
	''' Finds the consecutive short-stay run that reaches the end of the previous month and its
	''' type, looking back at most 30 days.
	''' </summary>
	Public Sub Calc前月までの短期利用日数情報(ByVal isプランまたは実績 As FCLib.en.プランまたは実績, ByVal i対象年月日 As Date)
		Me.短期系日数_前月末時点の連続利用日数 = 0
		Me.短期系日数_前月末時点のサービス種類 = ""

		If Me.保険証情報 Is Nothing OrElse FCLib.mAdo.isNullDate(Me.保険証情報.認定有効期間_開始) Then
			Exit Sub
		End If
		Dim t月末 As Date = FCLib.fc.d日付関係.月末(FCLib.fc.d日付関係.翌月または前月(i対象年月日, -1))
		Dim t前月から30日前 As Date = FCLib.fc.d日付関係.翌日または前日(t月末, -30)

		Dim iAdoTableName月単位 As String = "T_予定管理_月単位情報"
		Dim iAdoTableName月間 As String = "T_予定管理_居宅月間"
		Dim iAdoField月単位_PK As String = "PK_プラン_メイン"
		Dim iAdoField月単位_FK As String = "FK_プラン_メイン"
		Dim iAdo月単位_確定or実績 As String = "[ケアプラン_状態] = '確定'"
		Dim iAdo月単位_対象年月Field As String = "ケアプラン_対象年月"
		' These assignments replace the plan names above, so the queries always read the results
		' tables.
		iAdoTableName月単位 = "T_実績管理_月単位情報"
		iAdoTableName月間 = "T_実績管理_居宅_月間"
		iAdoField月単位_PK = "PK_実績_メイン"
		iAdoField月単位_FK = "FK_実績_メイン"
		iAdo月単位_確定or実績 = "[実績_状態] Is Not Null"
		iAdo月単位_対象年月Field = "実績_対象年月"

		Dim sSql As String
		Dim iWhere As String = "Select [" & iAdoField月単位_PK & "] From [{0}] {1} [FK_利用者] = '{2}' And " & iAdo月単位_確定or実績 & " And [" & iAdo月単位_対象年月Field & "] Between '{3}' And '{4}'"
		sSql = String.Format(iWhere, iAdoTableName月単位, FCLib.mAdo.AdoMakeSqlWhere("", False), Replace(Me.FK_利用者, "'", "''") _
					, CStr(FCLib.fc.d日付関係.西暦YM_Int(t前月から30日前)), CStr(FCLib.fc.d日付関係.西暦YM_Int(t月末)))
		Dim iAdoObj As FCLib.cAdo
		iAdoObj = FCLib.fc.AdoObj_Seq
		iAdoObj.GetRs(sSql)
		Dim i前月の月単位_Key As String = (New FCLib.cSqlString).AddText_Ado(iAdoObj, iAdoField月単位_PK, iAdoField月単位_FK, False, "'", ",")

		If i前月の月単位_Key = "" Then
			'まったく前月の月単位情報がなければ、09対象月までの日数を適用して上記に該当なし
			Me.短期系日数_前月までの利用日数 = Me.制度改正直前の短期入所利用_日数
			' The helper resets the total to the same base value and then adds the earlier results
			' records.
			Me.calc短期系_印刷用_前月までの利用日数()
			Exit Sub
		End If

		' Selects records overlapping the window, newest start first. This order decides which
		' record sets 前月末時点のサービス種類.
		Dim i短期系日数Ado範囲のみ As String = "Select * From [{0}] {1} {2} " _
					 & "And ([サービス開始日時] Between '{3}' And '{4}' Or  [サービス終了日時] Between '{3}' And '{4}')" _
					 & " And ((Substring([対象_サービス種類], 1, 1) = '2') Or ((Substring([対象_サービス種類], 1, 2) = '38' Or Substring([対象_サービス種類], 1, 2) = '39'))) " _
					 & " Order By [サービス開始日時] Desc"
		iWhere = String.Format(i短期系日数Ado範囲のみ, iAdoTableName月間, FCLib.mAdo.AdoMakeSqlWhere("", False), i前月の月単位_Key _
						, FCLib.fc.d日付関係.西暦YMDHMS(t前月から30日前), FCLib.fc.d日付関係.西暦YMD(t月末) & " 23:59:59" _
						, FCLib.mAdo.AdoMakeSqlWhere("P", False), Me.FK_利用者)

		Dim iDate開始 As Date
		Dim iDate終了 As Date
		Dim iサービス種類 As String
		Dim iサービス事業所 As String
		'月全体の中の連続したサービス種類（30日超は最初から）
		Dim i順番0から As Integer
		' The slot index counts days back from the end of the previous month: 0 is that day and 1
		' is the day before. iAry30日以降への当月分仮登録 uses the same indexing.
		Dim 連続利用日数() As ShortDayUse = New ShortDayUse(60) {}
		iAdoObj.GetRs(iWhere)

		Dim iAry30日以降への当月分仮登録() As String = New String(UBound(連続利用日数)) {}

		Do While iAdoObj.EOF = False

			iDate開始 = iAdoObj.GetDate("サービス開始日時")
			iDate終了 = iAdoObj.GetDate("サービス終了日時")
			iサービス種類 = Mid(iAdoObj.GetString("対象_サービス種類"), 1, 2)
			iサービス事業所 = iAdoObj.GetString("FK_サービス事業所")
			'30日超
			If iAdoObj.GetString("対象_サービスコード名称").StartsWith("30日超") Then
				' A 30日超 record only marks its type at the offset of its start day; it fills no
				' slots.
				iAry30日以降への当月分仮登録(CInt(DateDiff(DateInterval.Day, iDate開始, t月末))) = iサービス種類
				iAdoObj.MoveNext()
				Continue Do
			End If

			If iDate開始 < t前月から30日前 Then
				iDate開始 = t前月から30日前
			End If

			' Rows come newest first, so the first record ending on the month-end date sets the
			' month-end type.
			If Me.短期系日数_前月末時点のサービス種類 = "" Then
				If FCLib.fc.d日付関係.西暦YMD(iDate終了) = FCLib.fc.d日付関係.西暦YMD(t月末) Then
					Me.短期系日数_前月末時点のサービス種類 = iAdoObj.GetString("対象_サービス種類")
				End If
			End If
			i順番0から = CInt(DateDiff(DateInterval.Day, iDate開始, t月末))
			' Slots are filled from the end offset out to the start offset. For example, a stay
			' starting three days before month end and ending on it fills slots 0 to 3. A slot
			' that already has this record's type gains the office. An empty slot, or any slot
			' when this record's type matches the month-end type, is taken over with only this
			' office.
			If i順番0から < 40 Then
				Dim i順番0から_始まり As Integer = CInt(DateDiff(DateInterval.Day, FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(iDate終了)), t月末))
				For i順番0から_current As Integer = i順番0から_始まり To i順番0から
					If "" <> 連続利用日数(i順番0から_current).Syurui AndAlso 連続利用日数(i順番0から_current).Syurui = iサービス種類 Then
						連続利用日数(i順番0から_current).JigyoshoKeys.Add(iサービス事業所)
					ElseIf "" = 連続利用日数(i順番0から_current).Syurui OrElse (iサービス種類 = Left(Me.短期系日数_前月末時点のサービス種類, 2)) Then
						連続利用日数(i順番0から_current).Syurui = iサービス種類
						連続利用日数(i順番0から_current).JigyoshoKeys.Clear()
						連続利用日数(i順番0から_current).JigyoshoKeys.Add(iサービス事業所)
					End If
				Next
			End If
			iAdoObj.MoveNext()
		Loop

		'月全体の中の連続したサービス種類（30日超は最初から）
		Dim iサービス種類_current As String
		' Walks back from offset 0, summing Count while the slots keep the month-end type. At an
		' offset marked by a same-type 30日超 record, that slot counts only when it is the last slot
		' or its offices differ from the next older slot, and the walk stops there.
		For i順番0から_current As Integer = 0 To 連続利用日数.Length - 1
			iサービス種類_current = 連続利用日数(i順番0から_current).Syurui
			If "" = iサービス種類_current OrElse (iサービス種類_current <> Left(Me.短期系日数_前月末時点のサービス種類, 2)) Then
				Exit For
			ElseIf iサービス種類_current = iAry30日以降への当月分仮登録(i順番0から_current) Then
				If (i順番0から_current = 連続利用日数.Length - 1) OrElse (連続利用日数(i順番0から_current).HasSameJigyosho(連続利用日数(i順番0から_current + 1)) = False) Then
					Me.短期系日数_前月末時点の連続利用日数 += 連続利用日数(i順番0から_current).Count
				End If
				Exit For
			Else
				Me.短期系日数_前月末時点の連続利用日数 += 連続利用日数(i順番0から_current).Count
			End If
		Next
		Me.calc短期系_印刷用_前月までの利用日数()

	End Sub

	''' <summary>
	''' Takes the schedules ordered by start time and builds the month's short-stay day total and
	''' the totals of its consecutive runs.
	''' </summary>
	Public Sub Calc当月分短期利用日数(ByRef i月間スケジュールリスト As List(Of c月間DB_データ))

		Me.m短期系日数_当月連続利用日数List.Clear()

		Me.短期系日数_当月初からのサービス種類 = ""
		Me.短期系日数_当月の利用日数 = 0

		If Me.保険証情報 Is Nothing OrElse FCLib.mAdo.isNullDate(Me.保険証情報.認定有効期間_開始) Then
			Exit Sub
		End If

		Dim disp月間スケジュールList月単位順 = From x As c月間DB_データ In i月間スケジュールリスト _
						Order By x.サービス開始日時
		' Both arrays are indexed by day of the month, and index 0 is never filled.
		Dim i連続利用日数() As ShortDayUse = New ShortDayUse(40) {}
		Dim iAry30日以降への登録() As String = New String(FCLib.fc.Get月の末日(請求年月_月初)) {}
		Dim iサービス種類 As String
		For Each i月間 As c月間DB_データ In disp月間スケジュールList月単位順

			With i月間
				iサービス種類 = Mid(.対象_サービス種類, 1, 2)
				If c請求_基本.Is小規模系短期利用スケジュール(.Intサービス種類) Then

				ElseIf .Is短期系 Then

					If .Is30日超スケジュール Then
						iAry30日以降への登録(FCLib.fc.d日付関係.日付D_Int(.サービス開始日時)) = iサービス種類
						Continue For
					End If

					Dim i対象日 As Integer
					For i対象日 = FCLib.fc.d日付関係.日付D_Int(.サービス開始日時) To FCLib.fc.d日付関係.日付D_Int(.サービス終了日時)
						'続くなら、必ず加算
						If "" <> i連続利用日数(i対象日).Syurui AndAlso i連続利用日数(i対象日).Syurui = iサービス種類 Then
							i連続利用日数(i対象日).JigyoshoKeys.Add(.FK_サービス事業所)
						ElseIf "" = i連続利用日数(i対象日).Syurui OrElse iサービス種類 = i連続利用日数(1).Syurui Then
							i連続利用日数(i対象日).Syurui = iサービス種類
							i連続利用日数(i対象日).JigyoshoKeys.Clear()
							i連続利用日数(i対象日).JigyoshoKeys.Add(.FK_サービス事業所)
						Else
							'種類が異なる場合は無視
						End If

						' After any of these mid-month certificate changes, only days on or after
						' 月途中_変更日 count toward the total. The slot is still filled for the earlier
						' days.
						If 保険証情報.Is月途中_居宅_予防 OrElse 保険証情報.Is月途中_予防_居宅 OrElse
								保険証情報.Is月途中_居宅_居宅 OrElse 保険証情報.Is月途中_予防_予防 OrElse
								保険証情報.Is月途中_事業_居宅 OrElse 保険証情報.Is月途中_事業_予防 Then

							If 保険証情報.月途中_変更日 <= i対象日 Then
								Me.短期系日数_当月の利用日数 += 1
							End If
							Continue For
						End If

						Me.短期系日数_当月の利用日数 += 1
					Next

				End If
			End With

		Next

		If "" <> i連続利用日数(1).Syurui Then
			Me.短期系日数_当月初からのサービス種類 = i連続利用日数(1).Syurui
		End If


		' The first total collects the run that starts on day 1. Each empty day appends a 0, and
		' each change of type opens a new total. For example, type 21 on days 1 to 3 and type 22
		' on day 4 give the summed Counts of days 1 to 3, then day 4's Count, then a 0 for each
		' later empty day.
		Me.m短期系日数_当月連続利用日数List.Add(0)
		For i順番0から_current As Integer = 1 To i連続利用日数.Length - 1
			If i連続利用日数(i順番0から_current).Syurui = "" Then
				Me.m短期系日数_当月連続利用日数List.Add(0)
				Continue For
			End If
			If i順番0から_current > 1 AndAlso i連続利用日数(i順番0から_current).Syurui <> i連続利用日数(i順番0から_current - 1).Syurui Then
				Me.m短期系日数_当月連続利用日数List.Add(0)
			End If
			' On a day marked by a same-type 30日超 schedule, the day's Count is added to the
			' current total only if its offices match the previous day's. A new total is then
			' opened and also receives that Count.
			If i連続利用日数(i順番0から_current).Syurui = iAry30日以降への登録(i順番0から_current) Then
				If i連続利用日数(i順番0から_current).HasSameJigyosho(i連続利用日数(i順番0から_current - 1)) Then
					Me.m短期系日数_当月連続利用日数List(m短期系日数_当月連続利用日数List.Count - 1) += i連続利用日数(i順番0から_current).Count
				End If
				Me.m短期系日数_当月連続利用日数List.Add(0)
			End If
			Me.m短期系日数_当月連続利用日数List(Me.m短期系日数_当月連続利用日数List.Count - 1) += i連続利用日数(i順番0から_current).Count
		Next

	End Sub

	''' <summary>
	''' Resets the schedule lists and the current-month short-stay fields, but keeps the
	''' previous-month fields.
	''' </summary>
	Public Sub Clearスケジュール情報()
		Me.予定_月間スケジュールリスト = New List(Of c請求_基本)
		Me.実績_月間スケジュールリスト = New List(Of c請求_基本)
		Me.予定_提供票リスト = New List(Of c請求_基本)
		Me.実績_提供票リスト = New List(Of c請求_基本)
		Me.予定_別表リスト = New List(Of c請求_基本)
		Me.実績_別表リスト = New List(Of c請求_基本)
		Me.表示印刷用_提供票リスト = New List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行)

		Me.短期系日数_当月初からのサービス種類 = ""
		Me.m短期系日数_当月連続利用日数List.Clear()

		Me.短期系日数_当月の利用日数 = 0

	End Sub

	''' <summary>
	''' Clears and refills only the lists for the chosen plan or results side. Make提供票リスト then
	''' rebuilds the form list with the given sort, and the function returns True on every path.
	''' </summary>
	Public Function Makeスケジュールリスト_Ado(ByVal adoObj As FCLib.cAdo _
			, ByRef i月単位情報 As c請求_月単位情報 _
			, ByVal isプランor実績 As FCLib.en.プランまたは実績) As Boolean

		Dim Dispスケジュール大阪短期 As New List(Of c請求_基本)
		Dim i月間_cur As c月間DB_データ
		Dim i順番 As Integer

		With Me

			If isプランor実績 = FCLib.en.プランまたは実績.プラン Then
				.予定_月間スケジュールリスト.Clear()
				.予定_提供票リスト.Clear()
			Else
				.実績_月間スケジュールリスト.Clear()
				.実績_提供票リスト.Clear()
			End If

			Do While adoObj.EOF = False
				i月間_cur = New c月間DB_データ
				i月間_cur.LoadData_Ado(adoObj, isプランor実績)

				Me.Makeサービス種類別スケジュール_リスト追加(i月単位情報, i月間_cur, isプランor実績, False, False)
				adoObj.MoveNext()
			Loop

			'逆順で
			For i順番 = 0 To Dispスケジュール大阪短期.Count - 1
				If isプランor実績 = FCLib.en.プランまたは実績.プラン Then
					Me.予定_月間スケジュールリスト.Insert(0, Dispスケジュール大阪短期(i順番))
				Else
					Me.実績_月間スケジュールリスト.Insert(0, Dispスケジュール大阪短期(i順番))
				End If
			Next

			Me.Make提供票リスト(en.ソート_請求_基本.印刷用_事業所別_時間順_短期系_用具_特地加算, isプランor実績, False)
		End With

		Return True

	End Function

End Class
