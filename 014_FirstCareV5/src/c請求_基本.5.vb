' Two constructors fill a billing base record from facility settings and choose the area
' classification and unit price by service type. For 総合事業 own services, the insurer number passed
' in can be replaced by one derived from the user, and Set地域区分And単価From保険者 then derives area and
' price from that insurer. For 住所地特例 target services, area and price are set only when a user key
' is given. For all other services, the satellite's area overrides the passed-in area. The two
' constructors differ only in whether same-building residence reduction arrives as a Boolean or as
' a string.
Imports FCLib

Partial Public Class c請求_基本

	''' <summary>
	''' Variant taking the same-building reduction as a Boolean, which feeds both reduction fields
	''' identically.
	''' </summary>
	Sub New(i更新キー As String, iFK_事業所 As String, i事業所番号 As String, i地域区分 As String, i事業区分 As String, i提供票用_事業所名 As String, iサービス種類用_事業所名 As String, i国保連請求用_事業所名 As String, i国保連請求用_事業所郵便番号 As String, i国保連請求用_事業所住所 As String, i国保連請求用_事業所電話番号 As String, i国保連請求用_事業所FAX番号 As String, i事業所_割引率 As Double, i減算指定 As String, iIs特地加算事業所 As Boolean, iIs中山間地域事業所 As Boolean, iIs中山間地域利用者 As Boolean, iサービス提供体制強化加算 As String, iIs若年性認知症受入加算 As Boolean, i介護職員処遇改善加算 As String, iIs同一建物居住減算 As Boolean, i送迎減算 As en.送迎減算, i種類23or26_施設区分 As String, iサービス種類 As String, Optional i総合事業_地域密着_FK_利用者 As String = "", Optional i総合事業_地域密着_対象年月 As Date = Nothing, Optional i対象_総合事業_保険者番号 As String = "", Optional i対象_総合事業_適用開始年月 As DateTime = Nothing, Optional iCash事業所情報_総合事業 As cCashJigyosyo = Nothing, Optional iFK_サテライト As Integer = Integer.MinValue)


		With Me
			' Looked up before any branching because the satellite decides the area and the
			' special-area addition below. When it is Nothing, the passed-in 地域区分 and iIs特地加算事業所
			' are used instead.
			Dim iサテライト As cデータ_サテライト情報 = cデータ_サテライト情報.getSatelliteByPk(iFK_サテライト)

			.更新キー = i更新キー
			' An empty update key sets IsUpdate to True. A non-empty key leaves IsUpdate as this
			' constructor found it.
			If .更新キー = "" Then
				'10時 追加
				.IsUpdate = True
			End If

			.FK_事業所 = iFK_事業所

			.事業所番号 = i事業所番号

			.サービス種類 = iサービス種類


			.FK_サテライト = iFK_サテライト
			' Both satellite keys start equal, so FK_サテライトOrg keeps the constructed value even if
			' FK_サテライト changes later.
			.FK_サテライトOrg = iFK_サテライト
			.サテライト用_名称 = cデータ_サテライト情報.getサテライト用名称(.FK_サテライト)

			' Branch order matters: a type matching any 総合事業 own-service test never reaches the
			' 住所地特例 test below.
			If is総合事業_独自A2A6サービス(iサービス種類) OrElse is総合事業_独自定率サービス(iサービス種類) OrElse is総合事業_独自定額サービス(iサービス種類) Then

				._対象_総合事業_保険者番号 = i対象_総合事業_保険者番号
				._対象_総合事業_適用開始年月 = i対象_総合事業_適用開始年月

				' With no user key, the insurer number stays as the argument passed in, which may
				' be empty.
				If "" <> i総合事業_地域密着_FK_利用者 Then
					'地域密着 保険者番号は「利用者データ」の保険者コードから取得して設定する。
					Dim c利用者 As cCashRiyosya = mCashManager.Get利用者情報(i総合事業_地域密着_FK_利用者)
					Dim c保険証 As cCashHokensyo = c利用者.GetHokensyoInf(i総合事業_地域密着_対象年月, False)

					Dim l住所地特例 = Listデータ_利用者_住所地特例.キャッシュList.getList_利用者請求用(i総合事業_地域密着_FK_利用者, i総合事業_地域密着_対象年月)
					Dim 保険者番号 As String = ""
					' With no 住所地特例 rows for the user and month, the insurance certificate's
					' insurer is used. Otherwise the first row's facility-location insurer is used
					' and is also stored in 事業所所在地_保険者番号.
					If l住所地特例.Count = 0 Then
						保険者番号 = c保険証.HokensyaNo

					Else
						'住所地特例対象者の高額作成
						'請求 .対象_総合事業_保険者番号 =  施設所在保険者番号
						'     地域区分、単価             =  施設所在保険者.地域区分から作成
						保険者番号 = l住所地特例(0).施設所在保険者番号

						事業所所在地_保険者番号 = 保険者番号

					End If

					._対象_総合事業_保険者番号 = 保険者番号

				End If

				'利用者所在保険者が算出されていれば、その地域区分、単位数単価を利用する。
				'未設定の場合は 事業所 の所在地基準を利用する。
				With Me
					' Runs on every path through this branch, with either the argument value or
					' the derived insurer.
					.Set地域区分And単価From保険者(i総合事業_地域密着_対象年月, ._対象_総合事業_保険者番号)
				End With

			ElseIf Is住所地特例_対象サービス種類(iサービス種類) Then
				'2015.03.31
				'地域区分と単価の設定
				'サテライト所在地が最優先 「地域区分」、次に「請求_地域区分」の順に評価して設定する。
				'施設所在保険者番号優先
				'基本は 事業所設定した地域区分。住所地特例対象のサービス種類の場合
				If "" <> i総合事業_地域密着_FK_利用者 Then
					'地域密着 保険者番号は「利用者データ」の保険者コードから取得して設定する。
					Dim c利用者 As cCashRiyosya = mCashManager.Get利用者情報(i総合事業_地域密着_FK_利用者)
					Dim c保険証 As cCashHokensyo = c利用者.GetHokensyoInf(i総合事業_地域密着_対象年月, False)

					Dim l住所地特例 = Listデータ_利用者_住所地特例.キャッシュList.getList_利用者請求用(i総合事業_地域密着_FK_利用者, i総合事業_地域密着_対象年月)
					' When the user key is empty, this branch assigns neither 地域区分 nor 単位数単価.
					If l住所地特例.Count = 0 Then
						.地域区分 = If(iサテライト Is Nothing, i地域区分, iサテライト.地域区分)
						.単位数単価 = Get単位数単価(iサービス種類, .地域区分)
					Else

						' Only the first 住所地特例 row is consulted, even if the list holds several.
						Dim i施設所在保険者 As String = l住所地特例(0).施設所在保険者番号

						事業所所在地_保険者番号 = i施設所在保険者

						.Set地域区分And単価From保険者(i総合事業_地域密着_対象年月, i施設所在保険者)
					End If
				End If
			Else
				'サテライト所在地が最優先 「地域区分」、次に「請求_地域区分」の順に評価して設定する。
				.地域区分 = If(iサテライト Is Nothing, i地域区分, iサテライト.地域区分)
				' The unit price depends on the area just chosen, so it must be computed after it.
				' Example: with a satellite present, the satellite's area overrides i地域区分 in the
				' price lookup.
				.単位数単価 = Get単位数単価(iサービス種類, .地域区分)

			End If

			.事業区分 = i事業区分

			.種類23or26_施設区分 = i種類23or26_施設区分

			.提供票用_事業所名 = i提供票用_事業所名
			.サービス種類用_事業所名 = iサービス種類用_事業所名
			.国保連請求用_事業所名 = i国保連請求用_事業所名

			.国保連請求用_事業所郵便番号 = i国保連請求用_事業所郵便番号
			.国保連請求用_事業所住所 = i国保連請求用_事業所住所
			.国保連請求用_事業所電話番号 = i国保連請求用_事業所電話番号
			.国保連請求用_事業所FAX番号 = i国保連請求用_事業所FAX番号

			' This check runs after the branch above has already passed the service type to the
			' type tests and the price lookup.
			fc._Assert(iサービス種類 <> "", "請求：サービス種類(未設定)")

			.事業所_割引率 = i事業所_割引率
			' A satellite's own special-area setting replaces the facility flag rather than
			' combining with it.
			.Is特別地域_事業所加算 = If(iサテライト Is Nothing, iIs特地加算事業所, iサテライト.has特別地域加算)
			.対象_XX_サービス提供体制強化 = iサービス提供体制強化加算
			' Boolean flags become coded strings. For example, True gives "2.該当" and False gives
			' "1.非該当".
			.対象_XX_中山間地域事業所 = CStr(IIf(iIs中山間地域事業所, "2.該当", "1.非該当"))
			.対象_XX_中山間地域利用者 = CStr(IIf(iIs中山間地域利用者, "2.該当", "1.非該当"))
			.対象_XX_若年性認知症利用者受入加算 = CStr(IIf(iIs若年性認知症受入加算, "2.あり", "1.なし"))

			.対象_XX_減算指定 = i減算指定
			.対象_XX_介護職員処遇改善加算 = i介護職員処遇改善加算
			' One Boolean drives both same-building fields, so both always hold the same code in
			' this variant.
			.対象_XX_同一建物居住減算 = CStr(IIf(iIs同一建物居住減算, "2.該当", "1.非該当"))
			.対象_XX_同一建物居住減算_20人以上or50人以上 = CStr(IIf(iIs同一建物居住減算, "2.該当", "1.非該当"))

			' The enum is converted to its string form for storage.
			.対象_XX_通所_送迎減算 = en.enumToString(i送迎減算, True)

		End With

	End Sub

	''' <summary>
	''' Variant taking the same-building reduction as a string. Everything else matches the Boolean
	''' constructor.
	''' </summary>
	Sub New(i更新キー As String, iFK_事業所 As String, i事業所番号 As String, i地域区分 As String, i事業区分 As String, i提供票用_事業所名 As String, iサービス種類用_事業所名 As String, i国保連請求用_事業所名 As String, i国保連請求用_事業所郵便番号 As String, i国保連請求用_事業所住所 As String, i国保連請求用_事業所電話番号 As String, i国保連請求用_事業所FAX番号 As String, i事業所_割引率 As Double, i減算指定 As String, iIs特地加算事業所 As Boolean, iIs中山間地域事業所 As Boolean, iIs中山間地域利用者 As Boolean, iサービス提供体制強化加算 As String, iIs若年性認知症受入加算 As Boolean, i介護職員処遇改善加算 As String, i同一建物居住減算 As String, i送迎減算 As en.送迎減算, i種類23or26_施設区分 As String, iサービス種類 As String, Optional i総合事業_地域密着_FK_利用者 As String = "", Optional i総合事業_地域密着_対象年月 As Date = Nothing, Optional i対象_総合事業_保険者番号 As String = "", Optional i対象_総合事業_適用開始年月 As DateTime = Nothing, Optional iCash事業所情報_総合事業 As cCashJigyosyo = Nothing, Optional iFK_サテライト As Integer = Integer.MinValue)

		With Me
			Dim iサテライト As cデータ_サテライト情報 = cデータ_サテライト情報.getSatelliteByPk(iFK_サテライト)

			.更新キー = i更新キー
			If .更新キー = "" Then
				'10時 追加
				.IsUpdate = True
			End If

			.FK_事業所 = iFK_事業所

			.事業所番号 = i事業所番号

			.サービス種類 = iサービス種類


			.FK_サテライト = iFK_サテライト
			.FK_サテライトOrg = iFK_サテライト
			.サテライト用_名称 = cデータ_サテライト情報.getサテライト用名称(.FK_サテライト)

			If is総合事業_独自A2A6サービス(iサービス種類) OrElse is総合事業_独自定率サービス(iサービス種類) OrElse is総合事業_独自定額サービス(iサービス種類) Then
				._対象_総合事業_保険者番号 = i対象_総合事業_保険者番号
				._対象_総合事業_適用開始年月 = i対象_総合事業_適用開始年月

				If "" <> i総合事業_地域密着_FK_利用者 Then
					'地域密着 保険者番号は「利用者データ」の保険者コードから取得して設定する。
					Dim c利用者 As cCashRiyosya = mCashManager.Get利用者情報(i総合事業_地域密着_FK_利用者)
					Dim c保険証 As cCashHokensyo = c利用者.GetHokensyoInf(i総合事業_地域密着_対象年月, False)

					Dim l住所地特例 = Listデータ_利用者_住所地特例.キャッシュList.getList_利用者請求用(i総合事業_地域密着_FK_利用者, i総合事業_地域密着_対象年月)
					Dim 保険者番号 As String = ""
					If l住所地特例.Count = 0 Then
						保険者番号 = c保険証.HokensyaNo

					Else
						'住所地特例対象者の高額作成
						'請求 .対象_総合事業_保険者番号 =  施設所在保険者番号
						'     地域区分、単価             =  施設所在保険者.地域区分から作成
						保険者番号 = l住所地特例(0).施設所在保険者番号

						事業所所在地_保険者番号 = 保険者番号

					End If

					._対象_総合事業_保険者番号 = 保険者番号

				End If

				'利用者所在保険者が算出されていれば、その地域区分、単位数単価を利用する。
				'未設定の場合は 事業所 の所在地基準を利用する。
				With Me
					.Set地域区分And単価From保険者(i総合事業_地域密着_対象年月, ._対象_総合事業_保険者番号)
				End With

			ElseIf Is住所地特例_対象サービス種類(iサービス種類) Then
				'2015.03.31
				'地域区分と単価の設定
				'サテライト所在地が最優先 「地域区分」、次に「請求_地域区分」の順に評価して設定する。
				'施設所在保険者番号優先
				'基本は 事業所設定した地域区分。住所地特例対象のサービス種類の場合
				If "" <> i総合事業_地域密着_FK_利用者 Then
					'地域密着 保険者番号は「利用者データ」の保険者コードから取得して設定する。
					Dim c利用者 As cCashRiyosya = mCashManager.Get利用者情報(i総合事業_地域密着_FK_利用者)
					Dim c保険証 As cCashHokensyo = c利用者.GetHokensyoInf(i総合事業_地域密着_対象年月, False)

					Dim l住所地特例 = Listデータ_利用者_住所地特例.キャッシュList.getList_利用者請求用(i総合事業_地域密着_FK_利用者, i総合事業_地域密着_対象年月)
					If l住所地特例.Count = 0 Then
						.地域区分 = If(iサテライト Is Nothing, i地域区分, iサテライト.地域区分)
						.単位数単価 = Get単位数単価(iサービス種類, .地域区分)
					Else

						Dim i施設所在保険者 As String = l住所地特例(0).施設所在保険者番号

						事業所所在地_保険者番号 = i施設所在保険者

						.Set地域区分And単価From保険者(i総合事業_地域密着_対象年月, i施設所在保険者)
					End If
				End If
			Else
				'サテライト所在地が最優先 「地域区分」、次に「請求_地域区分」の順に評価して設定する。
				.地域区分 = If(iサテライト Is Nothing, i地域区分, iサテライト.地域区分)
				.単位数単価 = Get単位数単価(iサービス種類, .地域区分)

			End If

			.事業区分 = i事業区分

			.種類23or26_施設区分 = i種類23or26_施設区分

			.提供票用_事業所名 = i提供票用_事業所名
			.サービス種類用_事業所名 = iサービス種類用_事業所名
			.国保連請求用_事業所名 = i国保連請求用_事業所名

			.国保連請求用_事業所郵便番号 = i国保連請求用_事業所郵便番号
			.国保連請求用_事業所住所 = i国保連請求用_事業所住所
			.国保連請求用_事業所電話番号 = i国保連請求用_事業所電話番号
			.国保連請求用_事業所FAX番号 = i国保連請求用_事業所FAX番号

			fc._Assert(iサービス種類 <> "", "請求：サービス種類(未設定)")

			.事業所_割引率 = i事業所_割引率
			.Is特別地域_事業所加算 = If(iサテライト Is Nothing, iIs特地加算事業所, iサテライト.has特別地域加算)
			.対象_XX_サービス提供体制強化 = iサービス提供体制強化加算
			.対象_XX_中山間地域事業所 = CStr(IIf(iIs中山間地域事業所, "2.該当", "1.非該当"))
			.対象_XX_中山間地域利用者 = CStr(IIf(iIs中山間地域利用者, "2.該当", "1.非該当"))
			.対象_XX_若年性認知症利用者受入加算 = CStr(IIf(iIs若年性認知症受入加算, "2.あり", "1.なし"))

			.対象_XX_減算指定 = i減算指定
			.対象_XX_介護職員処遇改善加算 = i介護職員処遇改善加算
			' The flag field is normalized to "2.該当" or "1.非該当" according to cVal.Isあり. The next
			' field keeps the raw string unchanged, so the two can hold different text.
			.対象_XX_同一建物居住減算 = CStr(IIf(cVal.Isあり(i同一建物居住減算), "2.該当", "1.非該当"))
			.対象_XX_同一建物居住減算_20人以上or50人以上 = i同一建物居住減算
			.対象_XX_通所_送迎減算 = en.enumToString(i送迎減算, True)

		End With

	End Sub

End Class
