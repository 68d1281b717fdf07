' Computes the care-worker treatment-improvement addition in billing units. A per-mille rate,
' chosen by service type and addition class, is applied to a base unit count and rounded; then a
' class percentage is applied and rounded again. Rates and percentages come from code lists for
' months from 201704 onward and from fixed tables before that. s_Calc介護職員処遇改善加算行_単位数 first totals
' base units per service type, facility, satellite and 30-day-over flag in the nested aggregate
' class. It then folds symbiotic rows into those totals and writes the computed units into each
' addition row, splitting off the part caused by units over the support limit.
Option Explicit On
Imports FCLib

Public Class c介護職員処遇改善_加算率

	''' <summary>
	''' Fixed at mode 0, so both mode checks in Add fall through to their Else branches: the
	''' 30-day-over flag is stored and over-limit units are summed.
	''' </summary>
	Public Shared ReadOnly Property Is処遇改善加算_超過分単位数に対しても請求計算する As en介護職員処遇改善加算_計算方法
		Get
			Return en介護職員処遇改善加算_計算方法.超過分と30日超過スケジュールを自費分として計算する
		End Get
	End Property
	Public Enum en介護職員処遇改善加算_計算方法
		超過分と30日超過スケジュールを自費分として計算する = 0
		超過分を含むが30日超過スケジュールは含まないで計算する = 1
		超過分を含めないで計算する = 2
	End Enum

	Public Shared Function f_Is介護職員処遇改善加算(iサービス種類 As String, iサービスコード As String) As Boolean
		' The key is the first two characters of the service type followed by the service code,
		' e.g. type "11" with code "6270" gives "116270".
		Return c介護職員処遇改善_コードリスト.GetInstance.処遇改善加算_コードリスト.Contains(Left(iサービス種類, 2) & iサービスコード)
	End Function

	Public Shared Function f_Getサービス種類別_介護職員処遇改善加算コード(iサービス種類 As String, jjV2 As cCashJigyosyo, i加算区分 As String,
																									 i対象年月 As Date) As String
		Dim lサービス種類 = iサービス種類
		Select Case lサービス種類
			' Types 23 and 26 also match on facility class: the first character of the facility's
			' class for the billing month must appear in the entry's 施設区分. The first matching
			' entry wins, and no match gives an empty string.
			Case "23", "26"
				Dim l施設区分 = Left(jjV2.f_Get事象優先_事業所体制_施設区分(lサービス種類, FCLib.fc.d日付関係.西暦YM_Int(i対象年月), Date.MinValue), 1)
				Dim j = (From jj As c介護職員処遇改善加算_コード
								 In If(FCLib.fc.d日付関係.西暦YM_Int(i対象年月) >= 201704,
												c介護職員処遇改善_コードリスト.GetInstance.処遇改善加算リスト,
												c介護職員処遇改善_コードリスト.GetInstance.処遇改善加算リスト_H2903以前)
								Where jj.サービス種類 = Left(lサービス種類, 2) AndAlso
									jj.施設区分.Contains(l施設区分)
								).FirstOrDefault
				If j IsNot Nothing Then
					Return j.getコードFrom算定値(i加算区分)
				End If
				Return String.Empty

			Case Else
				' Other types match on the two-character service type alone.
				Return f_Getサービス区分指定_介護職員処遇改善加算コード(lサービス種類, i加算区分, i対象年月)

		End Select
	End Function

	Public Shared Function f_Getサービス区分指定_介護職員処遇改善加算コード(iサービス種類 As String, i加算区分 As String, i対象年月 As Date) As String
		Dim lサービス種類 = iサービス種類
		' Billing months from 201704 search the current list, earlier months the older list; the
		' first entry with the same two-character type is used, otherwise an empty string is
		' returned.
		Dim j = (From jj As c介護職員処遇改善加算_コード
						 In If(FCLib.fc.d日付関係.西暦YM_Int(i対象年月) >= 201704,
										c介護職員処遇改善_コードリスト.GetInstance.処遇改善加算リスト,
										c介護職員処遇改善_コードリスト.GetInstance.処遇改善加算リスト_H2903以前)
					Where jj.サービス種類 = Left(lサービス種類, 2)
					).FirstOrDefault
		If j IsNot Nothing Then
			Return j.getコードFrom算定値(i加算区分)
		End If
		Return String.Empty

	End Function

	Public Shared Function f_Calc介護職員処遇改善加算_単位数(i処遇改善加算_区分 As String,
				iサービス種類 As Integer, i元となる単位数 As Integer, i請求対象年月 As Integer,
				Optional ByRef o加算率 As Object = Nothing, Optional ByRef o区分比率 As Object = Nothing,
				Optional ByRef o加算率計算後の単位数 As String = Nothing, Optional ByRef o区分比率計算後の単位数 As String = Nothing) As Integer
		' Formats the type as two digits, so 5 becomes "05", before calling the string overload.
		Return f_Calc介護職員処遇改善加算_単位数(i処遇改善加算_区分, Format(iサービス種類, "00"), i元となる単位数, i請求対象年月, o加算率, o区分比率, o加算率計算後の単位数, o区分比率計算後の単位数)
	End Function
	Public Shared Function f_Calc介護職員処遇改善加算_単位数(i処遇改善加算_区分 As String, iサービス種類 As String, i元となる単位数 As Integer, i請求対象年月 As Integer,
				Optional ByRef o加算率 As Object = Nothing, Optional ByRef o区分比率 As Object = Nothing,
				Optional ByRef o加算率計算後の単位数 As String = Nothing, Optional ByRef o区分比率計算後の単位数 As String = Nothing) As Integer

		iサービス種類 = Mid(iサービス種類, 1, 2)

		' Outputs are written only when the caller passed a non-Nothing value, so passing Nothing
		' opts out of each one; the outputs that were passed are reset first.
		If o加算率 IsNot Nothing Then o加算率 = 0
		If o区分比率 IsNot Nothing Then o区分比率 = 0
		If o加算率計算後の単位数 IsNot Nothing Then o加算率計算後の単位数 = "0"
		If o区分比率計算後の単位数 IsNot Nothing Then o区分比率計算後の単位数 = "0"

		Dim i加算率単位数 As Integer
		Dim ik区分処置単位数 As Integer

		'■加算区分の比率  : kk.100/90/80%
		'最新コード表でも 処遇改善加算_区分 As Integer に変更されてもいない。
		Dim i区分比率 = If(i請求対象年月 >= 201704, get比率(i処遇改善加算_区分), get比率_H29年3月以前(i処遇改善加算_区分))
		If o区分比率 IsNot Nothing Then o区分比率 = i区分比率

		'■加算率単位数  : ■加算率 ※小数第1位を四捨五入
		Dim i加算率 = If(i請求対象年月 >= 201704, get加算率(iサービス種類, i処遇改善加算_区分), get加算率_H29年3月以前(iサービス種類, i処遇改善加算_区分))
		If o加算率 IsNot Nothing Then o加算率 = i加算率
		' Example: base 1234 at rate 86 gives 106.124, plus 0.5 is 106.624, and Fix keeps 106.
		i加算率単位数 = Fix(i元となる単位数 * i加算率 / 1000 + 0.5) '小数第1位を四捨五入
		' This is the unrounded per-mille result, used only for the trace text.
		If o加算率計算後の単位数 IsNot Nothing Then o加算率計算後の単位数 = Format(i元となる単位数 * i加算率 / 1000, "#0.0")

		'■区分比率単位数  : 加算率単位数 × 区分比率 ※小数第1位を四捨五入
		ik区分処置単位数 = Fix(i加算率単位数 * i区分比率 / 100 + 0.5) '小数第1位を四捨五入
		If o区分比率計算後の単位数 IsNot Nothing Then o区分比率計算後の単位数 = Format(i加算率単位数 * i区分比率 / 100, "#0.0")

		Return ik区分処置単位数

	End Function
	Private Shared Function get比率(i処遇改善加算_区分 As String) As Integer
		' Only the first character of the class is compared, so "6.加算Ⅰ" and "6" both give 100.
		' Class 1, an empty class or an unknown class gives 0, which makes the final units 0.
		Select Case Left(i処遇改善加算_区分, 1)
			Case Left("6.加算Ⅰ", 1), Left("5.加算Ⅱ", 1) : Return 100
			Case Left("2.加算Ⅲ", 1) : Return 100
			Case Left("3.加算Ⅳ", 1) : Return 90
			Case Left("4.加算Ⅴ", 1) : Return 80
			Case Else : Return 0
		End Select
	End Function
	Private Shared Function get比率_H29年3月以前(i処遇改善加算_区分 As String) As Integer
		' The class is parsed as an integer: 2 and 5 give 100, 3 gives 90, 4 gives 80, and
		' anything else gives 0.
		If 2 = FCLib.fc.ToInt(i処遇改善加算_区分, False) Then Return 100
		If 3 = FCLib.fc.ToInt(i処遇改善加算_区分, False) Then Return 90
		If 4 = FCLib.fc.ToInt(i処遇改善加算_区分, False) Then Return 80
		If 5 = FCLib.fc.ToInt(i処遇改善加算_区分, False) Then Return 100
		Return 0
	End Function

	Private Shared Function get加算率(iサービス種類 As String, i処遇改善加算_区分 As String) As Integer
		' Takes the first entry with the same two-character type and reads the rate for the class
		' from it; with no entry the rate is 0.
		Dim j = (From op As c介護職員処遇改善加算_コード In c介護職員処遇改善_コードリスト.GetInstance.処遇改善加算リスト
						Where op.サービス種類 = Left(iサービス種類, 2)
			).FirstOrDefault
		If j IsNot Nothing Then
			Return j.get加算率From区分(i処遇改善加算_区分)
		End If
		Return 0
	End Function
	Private Shared Function get加算率_H29年3月以前(iサービス種類 As String, i処遇改善加算_区分 As String) As Integer
		' Class 5 uses the higher table and every other class the lower one; e.g. type 11 gets 86
		' per mille under class 5 and 48 otherwise. Types other than A1, A2, A5 and A6 must be
		' numeric to pass CInt, and a numeric type not listed falls through to 0.
		If 5 = FCLib.fc.ToInt(i処遇改善加算_区分, False) Then
			Select Case iサービス種類
				Case "A1", "A2" : Return 86
				Case "A5", "A6" : Return 40
				Case Else
					Select Case CInt(iサービス種類)
						Case 11, 61 : Return 86
						Case 12, 62 : Return 34
						Case 15, 65 : Return 40
						Case 16, 66 : Return 34
						Case 21, 24 : Return 59
						Case 22, 25 : Return 27
						Case 23, 26 : Return 20
						Case 27, 28, 33, 35 : Return 61
						Case 76               : Return 86
						Case 71               : Return 86
						Case 72, 74         : Return 68
						Case 68, 69, 73, 75         : Return 76
						Case 32, 37, 38, 39         : Return 83
						Case 36               : Return 61
						Case 54               : Return 59
						Case 77, 79         : Return 76
						Case 51               : Return 59
						Case 52               : Return 27
						Case 53               : Return 20
						Case 78               : Return 40
					End Select
			End Select
		Else
			Select Case iサービス種類
				Case "A1", "A2" : Return 48
				Case "A5", "A6" : Return 22
				Case Else
					Select Case CInt(iサービス種類)
						Case 11, 61 : Return 48
						Case 12, 62 : Return 19
						Case 15, 65 : Return 22
						Case 16, 66 : Return 19
						Case 21, 24 : Return 33
						Case 22, 25 : Return 15
						Case 23, 26 : Return 11
						Case 27, 28, 33, 35 : Return 34
						Case 76               : Return 48
						Case 71               : Return 48
						Case 72, 74         : Return 38
						Case 68, 69, 73, 75         : Return 42
						Case 32, 37, 38, 39         : Return 46
						Case 36               : Return 34
						Case 54               : Return 33
						Case 77, 79         : Return 42
						Case 51               : Return 33
						Case 52               : Return 15
						Case 53               : Return 11
						Case 78               : Return 22
					End Select
			End Select
		End If
		Return 0
	End Function
	''' <summary>
	''' Every addition row needs a totals group with the same two-character type, facility,
	''' satellite and 30-day flag; a row without one is asserted and left unchanged.
	''' </summary>
	Public Shared Sub s_Calc介護職員処遇改善加算行_単位数(i合計行別表リスト As List(Of c請求_基本), io当加算がマージされる明細行別表リスト As List(Of c請求_基本), is特地加算行の単位数は明細行にセット済み As Boolean, i請求対象年月 As Integer)
		Dim lサービス種類_FK_事業所_合計単位数_集計リスト = New List(Of cサービス種類_FK_事業所_合計単位数_集計)
		' When special-area units are already in the detail rows, special-area, mountain-area and
		' limit-excluded rows are summed into the groups, except home medical management rows.
		' 30-day-over rows are skipped, so the IIf always picks the over-limit units.
		If is特地加算行の単位数は明細行にセット済み Then
			Dim bool特地行 As Boolean
			For Each lr As c請求_基本 In io当加算がマージされる明細行別表リスト
				If lr.Is30日超スケジュール Then Continue For
				bool特地行 = lr.Is特地加算行や中山間地域行
				bool特地行 = If(bool特地行 OrElse lr.Is限度基準対象外_データ, True, False)
				If lr.Is居宅療養管理指導行 Then bool特地行 = False
				If bool特地行 Then cサービス種類_FK_事業所_合計単位数_集計.Add(lサービス種類_FK_事業所_合計単位数_集計リスト,
						lr.サービス種類, lr.FK_事業所, lr.FK_サテライト, lr.Is30日超スケジュール,
						lr.公費含む区分支給限度基準内単位数,
						lr.公費含む区分支給限度対象外_単位数,
						IIf(lr.Is30日超スケジュール, lr.利用者全額負担分単位数, lr.区分支給限度基準を超える単位数))
			Next
		End If

		For Each lr As c請求_基本 In i合計行別表リスト
			'30日超スケジュールの場合: 限度基準対象外_データになっている
			Dim i限度基準対象外 = 0
			' For a 30-day-over totals row, the user-paid units of matching 30-day-over,
			' limit-excluded detail rows of the same facility are added to its own user-paid units
			' and stored as over-limit units.
			If lr.Is30日超スケジュール Then
				For Each lr明細 As c請求_基本 In io当加算がマージされる明細行別表リスト
					If lr明細.Is30日超スケジュール _
								AndAlso lr明細.FK_事業所 = lr.FK_事業所 _
								AndAlso lr明細.Is限度基準対象外_データ Then
						i限度基準対象外 += lr明細.利用者全額負担分単位数
					End If
				Next
			End If

			Dim i限度対象外単位数List = lr.公費含む区分支給限度対象外_単位数
			' Limit-excluded units count toward the base only for home medical management rows;
			' Nothing makes Add skip them.
			If Not lr.Is居宅療養管理指導行 Then i限度対象外単位数List = Nothing

			cサービス種類_FK_事業所_合計単位数_集計.Add(lサービス種類_FK_事業所_合計単位数_集計リスト,
				lr.サービス種類, lr.FK_事業所, lr.FK_サテライト, lr.Is30日超スケジュール,
				lr.公費含む区分支給限度基準内単位数,
				i限度対象外単位数List,
				IIf(lr.Is30日超スケジュール, lr.利用者全額負担分単位数 + i限度基準対象外, lr.区分支給限度基準を超える単位数))
		Next
		' Runs after the groups are built and before the addition rows read them.
		Call calc共生型サービス減算(io当加算がマージされる明細行別表リスト, lサービス種類_FK_事業所_合計単位数_集計リスト)

		Dim lFor = New cFor(Of c請求_基本)(io当加算がマージされる明細行別表リスト, cFor(Of c請求_基本).en処理順.先頭から)
		For Each lr明細_mastar As c請求_基本 In lFor
			Dim lr明細 As c請求_基本
			If Not lr明細_mastar.Is介護職員処遇改善加算行 Then Continue For
			' Index 8 of the count acts as the overall count; rows with 0 there are left as they
			' are.
			If 0 = lr明細_mastar.公費含む回数(8) Then Continue For
			lr明細 = lr明細_mastar

			Dim lr集計行 = cサービス種類_FK_事業所_合計単位数_集計.Find(lサービス種類_FK_事業所_合計単位数_集計リスト,
					lr明細.サービス種類, lr明細.FK_事業所, lr明細.FK_サテライト, lr明細.Is30日超スケジュール)
			If lr集計行 Is Nothing Then
				FCLib.fc._Assert(False, "介護職員処遇改善加算行に対する「合計行」が見つからない")
				Continue For
			End If
			' Non-Nothing outputs make f_Calc fill in the rate, the ratio and the unrounded
			' strings for the trace.
			Dim o区分比率 As Object = New Object
			Dim o加算率 As Object = New Object
			Dim str加算率計算後の単位数 = ""
			Dim str区分比率計算後の単位数 = ""

			For ix As en.保険分と公費分 = en.保険分と公費分.保険給付分 To en.保険分と公費分.地方公費_法28_2
				' Each slot first receives the group's within-limit plus excluded units, which is
				' the base for the addition.
				lr明細.公費含む区分支給限度対象外_単位数(ix) = lr集計行.公費含む区分支給限度基準内単位数(ix) + lr集計行.公費含む区分支給限度対象外_単位数(ix)
			Next
			lr明細.区分支給限度基準を超える単位数 = 0

			Dim i区分支給限度基準を超える単位数_超過分 = 0
			Dim i限度対象内単位数 = 0
			For ix As en.保険分と公費分 = en.保険分と公費分.保険給付分 To en.保険分と公費分.地方公費_法28_2
				Dim i区分処置単位数_超過分 As Integer
				i限度対象内単位数 = lr明細.公費含む区分支給限度対象外_単位数(ix)
				' The over-limit base is taken before a negative base is clamped to 0.
				i区分支給限度基準を超える単位数_超過分 = i限度対象内単位数 + lr集計行.区分支給限度基準を超える単位数
				If i限度対象内単位数 < 0 Then i限度対象内単位数 = 0

				Dim s As String = lr明細.サービス名称

				If c請求_基本.is総合事業_独自A2A6サービス(lr明細.サービス種類) Then
					Dim sss = Ver4対応_サービスコード.Get介護保険マスタ(lr明細.親データ.サービス開始_日時, Mid(lr明細.サービス種類, 1, 2))
					If sss IsNot Nothing Then
						Dim r46 = From rr In sss
											Where lr明細.サービスコード = Mid(rr, 1, 4)
						If r46 IsNot Nothing Then
							If r46.Count = 1 Then
								s = Mid(r46(0), 12)
							End If
						End If
					End If

				End If
				' The computed units overwrite the same slot that held the base.
				lr明細.公費含む区分支給限度対象外_単位数(ix) = c介護職員処遇改善_加算率.f_Calc介護職員処遇改善加算_単位数(lr明細.対象_XX_介護職員処遇改善加算, _
					lr明細.サービス種類,
					i限度対象内単位数, i請求対象年月, o加算率, o区分比率, str加算率計算後の単位数, str区分比率計算後の単位数)

				' The row is billed when it yields units, when the group has over-limit units, or
				' when the group has the 30-day flag; index 8 is then set to 1 even if this slot
				' is 0.
				If 0 < lr明細.公費含む区分支給限度対象外_単位数(ix) OrElse 0 < lr集計行.区分支給限度基準を超える単位数 OrElse lr集計行.Is30日超過スケジュール Then
					lr明細.公費含むサービス単位数_金額(ix) = lr明細.公費含む区分支給限度対象外_単位数(ix)
					If 0 < lr明細.公費含むサービス単位数_金額(ix) Then
						lr明細.公費含む回数(ix) = 1
					End If

					lr明細.公費含む回数(8) = 1

					If ix = en.保険分と公費分.保険給付分 Then
						Debug.Print(String.Format("◆◇◆◇◆◇ 介護職員処遇改善加算行({0}.{1}):① ＝ 単位数{2} × {3} ／ 1000 <{5}を四捨五入> → ① × {4} ／ 100 <{6}を四捨五入>",
								lr明細_mastar.サービス種類, lr明細_mastar.サービス名称, i限度対象内単位数,
								o加算率, o区分比率, str加算率計算後の単位数, str区分比率計算後の単位数))

					End If
					If 0 < lr集計行.区分支給限度基準を超える単位数 Then
						' Units are computed on base plus over-limit units, and for the insurance
						' slot the difference becomes self-paid over-limit units. E.g. base 1000,
						' over-limit 200, rate 86, ratio 100: 1200 gives 103 and 1000 gives 86, so
						' the difference is 17.
						i区分処置単位数_超過分 = c介護職員処遇改善_加算率.f_Calc介護職員処遇改善加算_単位数(lr明細.対象_XX_介護職員処遇改善加算,
								lr明細.サービス種類, i区分支給限度基準を超える単位数_超過分, i請求対象年月, o加算率, o区分比率, str加算率計算後の単位数, str区分比率計算後の単位数)
						Debug.Print(String.Format("◆◇◆◇◆◇ (超過分)処遇改善加算行({0}.{1}):① ＝ 全体単位数({2}) × {3} ／ 1000 <{5}を四捨五入> → ① × {4} ／ 100 <{6}を四捨五入> ①{7} - {8} = 自費分の超過単位{9}",
								lr明細_mastar.サービス種類, lr明細_mastar.サービス名称, i区分支給限度基準を超える単位数_超過分,
								o加算率, o区分比率, str加算率計算後の単位数, str区分比率計算後の単位数,
								i区分処置単位数_超過分, lr明細.公費含む区分支給限度対象外_単位数(ix), i区分処置単位数_超過分 - lr明細.公費含む区分支給限度対象外_単位数(ix)))
						If ix = en.保険分と公費分.保険給付分 Then
							If 0 < i区分処置単位数_超過分 Then
								lr明細.区分支給限度基準を超える単位数 = i区分処置単位数_超過分 - lr明細.公費含む区分支給限度対象外_単位数(ix)
							End If
						End If
					End If

				End If

			Next
			' Stores the row back at the iterator's current index.
			io当加算がマージされる明細行別表リスト(lFor._pInt処理中Index) = lr明細
		Next
	End Sub

	''' <summary>
	''' Symbiotic rows add their within-limit units to their group. When the group already has
	''' over-limit units, only the insurance slot is added, into the over-limit units; otherwise
	''' each slot is added to that slot's within-limit units. The test is read again for each slot.
	''' </summary>
	Private Shared Sub calc共生型サービス減算(io当加算がマージされる明細行別表リスト As List(Of c請求_基本), ByRef w合計単位数_集計リスト As List(Of cサービス種類_FK_事業所_合計単位数_集計))
		Dim lr As c請求_基本
		Dim lr集計行 As cサービス種類_FK_事業所_合計単位数_集計
		Dim ix As en.保険分と公費分
		' A symbiotic row with no matching totals group is skipped.
		For Each lr In io当加算がマージされる明細行別表リスト.Where(Function(row) row.Is共生型行)
			lr集計行 = cサービス種類_FK_事業所_合計単位数_集計.Find(w合計単位数_集計リスト, lr.サービス種類, lr.FK_事業所, lr.FK_サテライト, lr.Is30日超スケジュール)
			If lr集計行 Is Nothing Then Continue For
			For ix = en.保険分と公費分.保険給付分 To en.保険分と公費分.地方公費_法28_2
				If lr集計行.区分支給限度基準を超える単位数 > 0 Then
					If ix = en.保険分と公費分.保険給付分 Then
						lr集計行.区分支給限度基準を超える単位数 += lr.公費含む区分支給限度基準内単位数(ix)
					End If
				Else
					lr集計行.公費含む区分支給限度基準内単位数(ix) += lr.公費含む区分支給限度基準内単位数(ix)
				End If
			Next
		Next
	End Sub

	'****************************************************************************************************
	Private Class cサービス種類_FK_事業所_合計単位数_集計
		Public サービス種類 As String
		Public FK_事業所 As String
		Public FK_サテライト As Integer
		Public Is30日超過スケジュール As Boolean
		''' <summary>
		''' Nine slots indexed by 保険分と公費分, summed slot by slot in Add.
		''' </summary>
		Public 公費含む区分支給限度対象外_単位数(8) As Integer
		Public 公費含む区分支給限度基準内単位数(8) As Integer
		Public 区分支給限度基準を超える単位数 As Integer

		Public Overrides Function ToString() As String
			' Shows slot 0 only, and blanks a satellite of Integer.MinValue.
			Return String.Format("{0}:{1} ST:{2} 単位数 内:{3} 外:{4} 超:{5}",
										 サービス種類, FK_事業所, If(FK_サテライト = Integer.MinValue, String.Empty, CStr(FK_サテライト)),
										 公費含む区分支給限度基準内単位数(0),
										 公費含む区分支給限度対象外_単位数(0),
										 区分支給限度基準を超える単位数)
		End Function
		''' <summary>
		''' Merges into the group with the same key or appends a new one. Both unit arrays need nine
		''' slots (0 to 8), and the within-limit array must not be Nothing.
		''' </summary>
		Public Shared Sub Add(ioリスト As List(Of cサービス種類_FK_事業所_合計単位数_集計),
				iサービス種類 As String, iFK_事業所 As String, iFK_サテライト As Integer, is30日超過スケジュール As Boolean,
				i限度内単位数List() As Integer, i限度対象外単位数List() As Integer, i支給限度を超える単位数 As Integer)
			iサービス種類 = Mid(iサービス種類, 1, 2)
			Dim lResult = Find(ioリスト, iサービス種類, iFK_事業所, iFK_サテライト, is30日超過スケジュール)
			If lResult Is Nothing Then
				lResult = New cサービス種類_FK_事業所_合計単位数_集計
				ioリスト.Add(lResult)
			End If

			Dim iIx As en.保険分と公費分
			With lResult
				.サービス種類 = iサービス種類
				.FK_事業所 = iFK_事業所
				.FK_サテライト = iFK_サテライト
				' Under modes 1 and 2 the flag is not stored, so a new group keeps False and a
				' later Find with True does not match it.
				If Is処遇改善加算_超過分単位数に対しても請求計算する = en介護職員処遇改善加算_計算方法.超過分を含めないで計算する OrElse
					 Is処遇改善加算_超過分単位数に対しても請求計算する = en介護職員処遇改善加算_計算方法.超過分を含むが30日超過スケジュールは含まないで計算する Then
				Else
					.Is30日超過スケジュール = is30日超過スケジュール
				End If
				For iIx = 0 To 8
					.公費含む区分支給限度基準内単位数(iIx) += i限度内単位数List(iIx)
					If i限度対象外単位数List IsNot Nothing Then .公費含む区分支給限度対象外_単位数(iIx) += i限度対象外単位数List(iIx)
				Next
				' Mode 2 leaves over-limit units out of the totals.
				If Is処遇改善加算_超過分単位数に対しても請求計算する = en介護職員処遇改善加算_計算方法.超過分を含めないで計算する Then
				Else
					.区分支給限度基準を超える単位数 += i支給限度を超える単位数
				End If
			End With
		End Sub

		''' <summary>
		''' Linear search for the first group with the same two-character type, facility, satellite
		''' and flag; returns Nothing when none matches.
		''' </summary>
		Public Shared Function Find(ioリスト As List(Of cサービス種類_FK_事業所_合計単位数_集計),
				iサービス種類 As String, iFK_事業所 As String, iFK_サテライト As Integer, is30日超過スケジュール As Boolean) As cサービス種類_FK_事業所_合計単位数_集計
			iサービス種類 = Mid(iサービス種類, 1, 2)
			Dim lResult As cサービス種類_FK_事業所_合計単位数_集計
			For Each lResult In ioリスト
				If lResult.サービス種類 = iサービス種類 AndAlso
						lResult.FK_事業所 = iFK_事業所 AndAlso
						lResult.FK_サテライト = iFK_サテライト AndAlso
						lResult.Is30日超過スケジュール = is30日超過スケジュール Then
					Return lResult
				End If
			Next
			Return Nothing
		End Function

	End Class
End Class
