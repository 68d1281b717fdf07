' Assembles one user's billing information for a month from cached user, insurance card and office
' data, then loads the public expense entries. Set利用者情報_Cash walks every day of the target month
' and takes the card in effect that day, swapping in the trial care level when the plan is in
' trial state. Each time the card's update key changes, and always on the last day, it resolves
' the planning office, unit prices and add-on settings and hands them to c請求_保険証情報.Make保険証情報,
' which fills Me.保険証情報. A second pass over the daily office map sets own/other office flags and up
' to two switch days, and then Set利用者情報 stores the person's fields and settles the billing month
' start. Make公費情報 reads FK_利用者, so it depends on Set利用者情報 having run; it rebuilds 公費リスト through
' Add公費情報.
Imports FCLib

Partial Public Class c請求_利用者情報


    '非表示



    Sub Set利用者情報_Cash(ByVal iKey_利用者 As String, ByVal i対象年月日 As Date, Optional ByVal is保険証なしメッセージ表示 As Boolean = True)

        ' The assert reports a missing or keyless user record and puts the key in its message; the
        ' empty-key check that follows returns before any billing state is changed.
        Dim dbRiyosya As FirstCareV5.cCashRiyosya = mCashManager.Get利用者情報(iKey_利用者)
        fc._Assert(dbRiyosya IsNot Nothing AndAlso dbRiyosya.PK_Key <> "", "請求：利用者情報の取得不可(" & iKey_利用者 & ")")
        If "" = dbRiyosya.PK_Key Then
            Exit Sub
        End If

        Dim dbHokensyo As cCashHokensyo

        Dim ddのHokensyo As cCashHokensyo
        Dim ddのHihoTAIL最後のHokensyo As cCashHokensyo
        Dim dd月初 As Date

        ' Month bounds come from the target date: for example, 15 Feb in a non-leap year gives 1
        ' Feb and then 28 Feb.
        dd月初 = fc.d日付関係.月初(i対象年月日)

        Dim dMM月末 As Date
        dMM月末 = fc.d日付関係.月末(dd月初)

        ddのHihoTAIL最後のHokensyo = Nothing

        ' Holds the update key of the last card sent to Make保険証情報, so the office lookups run again
        ' only when a different card takes effect within the month.
        Dim 更新キー As String = ""

        ' The day number of the month end is the loop bound, so a 30-day month runs i = 1 to 30.
        Dim iYMD_日付D月内数値 As Integer = fc.d日付関係.日付D_Int(dMM月末)
        Dim i As Integer

        For i = 1 To iYMD_日付D月内数値
            ' Builds day i from the year and month of the month start and asks the user for the
            ' card in effect on that day.
            dbHokensyo = dbRiyosya.GetHokensyoInf(DateSerial(fc.d日付関係.西暦Y_Int(dd月初), fc.d日付関係.西暦M_Int(dd月初), i), True, "")

            '増設 2013 2 13
            If Me.DB月単位情報_プラン.XX_状態 = "試算" AndAlso "" <> 試算時の指定_要介護度 Then
                ' In trial state with a designated care level, the listed fields are copied onto a
                ' new card object and only Yokaigodo is replaced, so the trial level is never
                ' written onto the day's own card.
                ddのHokensyo = New cCashHokensyo
                With ddのHokensyo
                    .HihoNo = dbHokensyo.HihoNo
                    .HokensyaNo = dbHokensyo.HokensyaNo
                    .Yokaigodo = 試算時の指定_要介護度
                    .HokatuJigyosyoNo = dbHokensyo.HokatuJigyosyoNo
                    .HokatuSemonninNo = dbHokensyo.HokatuSemonninNo
                    .hyojiKaisiBi = dbHokensyo.hyojiKaisiBi
                    .hyojiSyuryoBi = dbHokensyo.hyojiSyuryoBi

                    .JigyosyoNo43_Jno_1 = dbHokensyo.JigyosyoNo43_Jno_1
                    .JigyosyoNo43_Jno_2 = dbHokensyo.JigyosyoNo43_Jno_2
                    .JigyosyoNo43_Jno_3 = dbHokensyo.JigyosyoNo43_Jno_3

                    .JigyosyoNo43_KaisiBi_1 = dbHokensyo.JigyosyoNo43_KaisiBi_1
                    .JigyosyoNo43_KaisiBi_2 = dbHokensyo.JigyosyoNo43_KaisiBi_2
                    .JigyosyoNo43_KaisiBi_3 = dbHokensyo.JigyosyoNo43_KaisiBi_3

                    .JigyosyoNo43_Tanto_1 = dbHokensyo.JigyosyoNo43_Tanto_1
                    .JigyosyoNo43_Tanto_2 = dbHokensyo.JigyosyoNo43_Tanto_2
                    .JigyosyoNo43_Tanto_3 = dbHokensyo.JigyosyoNo43_Tanto_3

                    .kaisiBi(False) = dbHokensyo.kaisiBi(False)
                    .syuryoBi(False) = dbHokensyo.syuryoBi(False)

                    .PK_Hokensyo = dbHokensyo.PK_Hokensyo

                    .SinseiKubun = dbHokensyo.SinseiKubun

                End With
                ddのHihoTAIL最後のHokensyo = ddのHokensyo
            Else
                ddのHihoTAIL最後のHokensyo = dbHokensyo
            End If


            ' Days with no card or no insurer number are skipped completely, and that includes the
            ' last-day care manager name below.
            If ddのHihoTAIL最後のHokensyo IsNot Nothing AndAlso ddのHihoTAIL最後のHokensyo.HokensyaNo <> "" Then
                ' A card with neither a designated office number nor a comprehensive support
                ' office number also skips the day, which leaves that day's entry in the office
                ' map unset.
                If "" = ddのHihoTAIL最後のHokensyo.SiteiJigyosyoNo43_Jno AndAlso "" = ddのHihoTAIL最後のHokensyo.HokatuJigyosyoNo Then
                    Continue For
                End If
                ' Records the office number in effect on day i; the second pass compares
                ' neighbouring days of this map to find office changes.
                Me.保険証情報.月内_居宅支援事業所マップ(i) = ddのHihoTAIL最後のHokensyo.指定日の居宅支援事業所番号
                ' Example: a card valid to the 20th and another from the 21st trigger this block
                ' on day 1, on day 21 and again on the month's last day, so the last card is
                ' always passed in.
                If ddのHihoTAIL最後のHokensyo.更新キー <> 更新キー OrElse iYMD_日付D月内数値 = i Then
                    更新キー = ddのHihoTAIL最後のHokensyo.更新キー

                    '新しい更新キー
                    Dim ddのJigyosyo As cCashJigyosyo = Nothing
                    ' These locals are set again on every card change, so offices, prices and
                    ' flags from the previous card never carry over.
                    Dim jigyosya_ServiceShurui43_PK As String
                    Dim 和事業所番号 As String
                    Dim 防担tmp_自社の居宅介護支援事業所 As String
                    Dim 保険金算定単位数 As Integer
                    Dim 保険金算定に係る居宅介護支援の単位数 As Integer
                    Dim 保険金算定に係る特定事業所確認 As String
                    Dim 中山間地域事業所確認 As String
                    Dim 保険金算定に係る特定事業所Ⅳ確認 As String

                    jigyosya_ServiceShurui43_PK = ""
                    和事業所番号 = ""
                    防担tmp_自社の居宅介護支援事業所 = ""
                    保険金算定単位数 = 0
                    保険金算定に係る居宅介護支援の単位数 = 0
                    保険金算定に係る特定事業所確認 = ""
                    中山間地域事業所確認 = ""
                    保険金算定に係る特定事業所Ⅳ確認 = ""

                    ' The starting service type comes from the card: IsYobo gives "46",
                    ' IsJigyoTaisyo gives "AF", and any other card gives "43".
                    Dim サービス種類 As String = If(ddのHihoTAIL最後のHokensyo.IsYobo, "46", If(ddのHihoTAIL最後のHokensyo.IsJigyoTaisyo, "AF", "43"))

                    mCashManager.Get_サービス事業所情報_JigyosyoNo(サービス種類, ddのHihoTAIL最後のHokensyo.SiteiJigyosyoNo43_Jno, jigyosya_ServiceShurui43_PK, 和事業所番号, False, "", "", True)

                    ' When the lookup leaves the office key empty, the same office number is tried
                    ' as "73" and then as "75"; if all three fail, the type goes back to "43" and
                    ' the key stays empty.
                    If "" = jigyosya_ServiceShurui43_PK Then
                        サービス種類 = "73"
                        mCashManager.Get_サービス事業所情報_JigyosyoNo(サービス種類, ddのHihoTAIL最後のHokensyo.SiteiJigyosyoNo43_Jno, jigyosya_ServiceShurui43_PK, 和事業所番号, False, "", "", True)
                        If "" = jigyosya_ServiceShurui43_PK Then
                            サービス種類 = "75"
                            mCashManager.Get_サービス事業所情報_JigyosyoNo(サービス種類, ddのHihoTAIL最後のHokensyo.SiteiJigyosyoNo43_Jno, jigyosya_ServiceShurui43_PK, 和事業所番号, False, "", "", True)
                            If "" = jigyosya_ServiceShurui43_PK Then
                                サービス種類 = "43"
                            End If
                        End If
                    End If

                    ddのJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(jigyosya_ServiceShurui43_PK)

                    ' A unit price is taken only when an office was found, and the
                    ' specific-office, Ⅳ and mountainous-area flags are read only for type "43";
                    ' for any other type they stay empty and the defaults below apply.
                    If "" <> jigyosya_ServiceShurui43_PK Then
                        保険金算定単位数 = c請求_基本.Get単位数単価(サービス種類, ddのJigyosyo.地域区分)

                        If "43" = サービス種類 Then
                            保険金算定に係る特定事業所確認 = ddのJigyosyo.詳細_サービス計画_特定事業所加算
                            保険金算定に係る特定事業所Ⅳ確認 = ddのJigyosyo.詳細_サービス計画_特定事業所加算Ⅳ
                            中山間地域事業所確認 = ddのJigyosyo.詳細_サービス計画_中山間地域事業所
                        End If

                    End If

                    Dim tmp自社名称 As String
                    Dim tmp自社のサービス事業所番号 As String
                    Dim tmp自社のサービス事業所番号_和 As String

                    tmp自社名称 = ""
                    tmp自社のサービス事業所番号 = ""
                    tmp自社のサービス事業所番号_和 = ""
                    mCashManager.Get自社情報_JigyosyoNo(サービス種類, tmp自社名称, tmp自社のサービス事業所番号, tmp自社のサービス事業所番号_和, False, False, "", "")

                    ' The comprehensive support office gives the display name for 46 and, when it
                    ' has a key, the second unit price.
                    ddのJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(ddのHihoTAIL最後のHokensyo.HokatuJigyosyoNo)
                    防担tmp_自社の居宅介護支援事業所 = ddのJigyosyo.KobetuMeisyo(46)

                    If "" <> ddのJigyosyo.PK_サービス事業者 Then
                        保険金算定に係る居宅介護支援の単位数 = c請求_基本.Get単位数単価(46, ddのJigyosyo.地域区分)
                    End If

                    Dim 防担tmp_自社の居宅介護支援事業所_Int As Integer = 0
                    ' Only the "73" and "75" fallbacks pass this test, because "43" and "46" are
                    ' below 73 and "AF" does not parse. In that case a preventive card has its
                    ' HokatuJigyosyoNo overwritten with the found office's key, and the display
                    ' name switches to that office's name for the type.
                    If Integer.TryParse(サービス種類, 防担tmp_自社の居宅介護支援事業所_Int) AndAlso 73 <= 防担tmp_自社の居宅介護支援事業所_Int Then
                        If ddのHihoTAIL最後のHokensyo.IsYobo Then
                            ddのJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(jigyosya_ServiceShurui43_PK)
                            ddのHihoTAIL最後のHokensyo.HokatuJigyosyoNo = ddのJigyosyo.PK_サービス事業者

                            防担tmp_自社の居宅介護支援事業所 = ddのJigyosyo.KobetuMeisyo(サービス種類)
                        End If
                    End If


                    Dim 今回の利用者負担 As Integer
                    Dim 今回の利用者負担_防担 As Integer
                    Dim 今回の利用者負担_防担_路程 As Integer


                    今回の利用者負担 = fc.ToInt(ddのHihoTAIL最後のHokensyo.Syuruibetu_ServiceSyurui_1, False)
                    今回の利用者負担_防担 = fc.ToInt(ddのHihoTAIL最後のHokensyo.Syuruibetu_ServiceSyurui_2, False)
                    今回の利用者負担_防担_路程 = fc.ToInt(ddのHihoTAIL最後のHokensyo.Syuruibetu_ServiceSyurui_3, False)


                    ' The certified flag starts as the inverse of IsTajigyosyo.
                    Dim Is介護認定済み As Boolean
                    Is介護認定済み = Not ddのHihoTAIL最後のHokensyo.IsTajigyosyo
                    '小規模多機能版
                    If FCLib.fc.Is小規模多機能版_認証済み Then
                        If i = iYMD_日付D月内数値 Then
                            If Not Is介護認定済み Then
                                If dbRiyosya.GetHokensyoInf(dd月初, False, "").IsTajigyosyo Then
                                    Is介護認定済み = False
                                Else
                                    Is介護認定済み = True '予防がある月でも介護はあるなら1
                                End If
                            End If
                        End If
                    End If

                    Dim st_事業所加算49_特定事業所加算 As String
                    Dim st_事業所加算48_自社中山間地域 As String
                    Dim st_事業所加算44_集中減算 As String
                    Dim st_特定事業所加算Ⅳ As String


                    st_事業所加算49_特定事業所加算 = ""
                    st_事業所加算48_自社中山間地域 = ""
                    st_事業所加算44_集中減算 = ""
                    st_特定事業所加算Ⅳ = ""

                    ' The four add-on settings are read only for certified cards; otherwise all
                    ' four stay empty strings. 請求年月_月初 is updated only later, by Set利用者情報, so
                    ' these reads use the value already on the instance.
                    If Is介護認定済み Then
                        mCashManager.GetJissekiJisyo_Inf_支援_集中減算44_中山間事業所48_事業所加算49(請求年月_月初, 44, st_事業所加算44_集中減算)
                        mCashManager.GetJissekiJisyo_Inf_支援_集中減算44_中山間事業所48_事業所加算49(請求年月_月初, 48, st_事業所加算48_自社中山間地域)
                        mCashManager.GetJissekiJisyo_Inf_支援_集中減算44_中山間事業所48_事業所加算49(請求年月_月初, 49, st_事業所加算49_特定事業所加算)

                        mCashManager.GetJissekiJisyo_Inf_支援_特定事業所加算Ⅳ(請求年月_月初, st_特定事業所加算Ⅳ)


                        ' The order of precedence is the billing-month record value, then the
                        ' office's own flag, then "1.なし". The 44 reduction has no office fallback
                        ' and goes straight to "1.なし".
                        If "" = st_事業所加算49_特定事業所加算 Then
                            st_事業所加算49_特定事業所加算 = 保険金算定に係る特定事業所確認
                            If "" = st_事業所加算49_特定事業所加算 Then
                                st_事業所加算49_特定事業所加算 = "1.なし"
                            End If
                        End If
                        If "" = st_特定事業所加算Ⅳ Then
                            st_特定事業所加算Ⅳ = 保険金算定に係る特定事業所Ⅳ確認
                            If "" = st_特定事業所加算Ⅳ Then
                                st_特定事業所加算Ⅳ = "1.なし"
                            End If
                        End If
                        If "" = st_事業所加算48_自社中山間地域 Then
                            st_事業所加算48_自社中山間地域 = 中山間地域事業所確認
                            If "" = st_事業所加算48_自社中山間地域 Then
                                st_事業所加算48_自社中山間地域 = "1.なし"
                            End If
                        End If
                        If "" = st_事業所加算44_集中減算 Then
                            st_事業所加算44_集中減算 = "1.なし"
                        End If


                    End If

                    ' On the user billing tab, or during the TMS upload calculation, a restriction
                    ' class containing "償還" forces the rate to -1. On any other screen the card's
                    ' rate is kept.
                    Dim 指定期間中における_軽減_給付率 As Integer = ddのHihoTAIL最後のHokensyo.SiteikyufuSeigen_KyufuRitu
                    If Run.MinorNo = en.タブシート_番号.請求_利用者請求 OrElse cTMS_請求計算.IsTMS_アップロード用の請求計算中() Then
                        If InStr(ddのHihoTAIL最後のHokensyo.SiteiKyufuSeigen_Kubun, "償還") > 0 Then
                            指定期間中における_軽減_給付率 = -1
                        End If
                    End If


                    ' The reimbursement flag is taken from the same text whatever the screen is.
                    Dim Is特別措置_償還給付中 As Boolean = 0 < InStr(ddのHihoTAIL最後のHokensyo.SiteiKyufuSeigen_Kubun, "償還")

                    Dim 指定期間中サービス開始日 As Date
                    Dim 指定期間中サービス終了日 As Date
                    指定期間中サービス開始日 = ddのHihoTAIL最後のHokensyo.kaisiBi(True)
                    指定期間中サービス終了日 = ddのHihoTAIL最後のHokensyo.syuryoBi(True)


                    ' Runs once for each distinct card key, plus once on the last day, always with
                    ' Me.保険証情報 as the target that accumulates the month.
                    c請求_保険証情報.Make保険証情報(Me.保険証情報, i対象年月日, 指定期間中サービス開始日, 指定期間中サービス終了日, ddのHihoTAIL最後のHokensyo.HokensyaNo, ddのHihoTAIL最後のHokensyo.HihoNo, _
                                    ddのHihoTAIL最後のHokensyo.Yokaigodo, _
                                    Is介護認定済み, _
                                    ddのHihoTAIL最後のHokensyo.SiteiJigyosyoNo43_Jno, _
                                    和事業所番号, _
                                    ddのHihoTAIL最後のHokensyo.SiteiJigyosyoNo43_Tanto, _
                                    ddのHihoTAIL最後のHokensyo.SiteiJigyosyoNo43_KaisiBi, _
                                    保険金算定単位数, _
                                    st_事業所加算49_特定事業所加算, _
                                    st_特定事業所加算Ⅳ, _
                                    st_事業所加算48_自社中山間地域, _
                                    st_事業所加算44_集中減算, _
                                    ddのHihoTAIL最後のHokensyo.HokatuJigyosyoNo, _
                                    防担tmp_自社の居宅介護支援事業所, _
                                    ddのHihoTAIL最後のHokensyo.HokatuSemonninNo, _
                                    保険金算定に係る居宅介護支援の単位数, _
                                    今回の利用者負担, _
                                    ddのHihoTAIL最後のHokensyo.Syuruibetu_GendoGaku_1, _
                                    今回の利用者負担_防担, _
                                    ddのHihoTAIL最後のHokensyo.Syuruibetu_GendoGaku_2, _
                                    今回の利用者負担_防担_路程, _
                                    ddのHihoTAIL最後のHokensyo.Syuruibetu_GendoGaku_3, _
                                    指定期間中における_軽減_給付率, ddのHihoTAIL最後のHokensyo.SinseiKubun, Is特別措置_償還給付中, Me.サービス開始年月日, Me.サービス終了年月日, ddのHihoTAIL最後のHokensyo.kaisiBi(False), ddのHihoTAIL最後のHokensyo.syuryoBi(False), ddのHihoTAIL最後のHokensyo.hyojiKaisiBi, ddのHihoTAIL最後のHokensyo.hyojiSyuryoBi)

                End If


                ' On the last day, a non-empty designated care manager name from that day's card
                ' sets the report name, whether or not the card changed.
                If i = iYMD_日付D月内数値 Then
                    If "" <> ddのHihoTAIL最後のHokensyo.SiteiJigyosyoNo43_Tanto Then
                        提供票実績報告用_担当者名 = ddのHihoTAIL最後のHokensyo.SiteiJigyosyoNo43_Tanto
                    End If
                End If
            End If
        Next

        ' The expiry flag is cleared, and then the card is looked up again for the target date
        ' itself, not for a day in the loop.
        Me.Is保険証期限切れ = False
        dbHokensyo = dbRiyosya.GetHokensyoInf(i対象年月日, False, "")
        ' The missing-card check, the medical cover check and the message happen only on the
        ' schedule or record management tabs.
        If Run.MajorNo = en.タブボタン_番号.予定管理 OrElse Run.MajorNo = en.タブボタン_番号.実績管理 Then


            If dbHokensyo Is Nothing OrElse dbHokensyo.HihoNo = "" Then
                Is保険証期限切れ = True

                Dim b医療保険オーケー As Boolean = False

                Dim dbN件分_医療保険 As New List(Of cデータ_利用者_医療保険_被保)
                ' Only when IsDebug_訪問看護_医療保険 is set can a medical insurance entry, or a first
                ' medical public expense entry with a payer number, count as cover and suppress
                ' the message.
                If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
                    dbN件分_医療保険 = dbRiyosya.GetHokensyoInf_IryoN(i対象年月日)
                    If 0 < dbN件分_医療保険.Count Then
                        b医療保険オーケー = True
                    Else
                        Dim dbN件分_医療公費 As List(Of cデータ_利用者_医療保険_公費) = dbRiyosya.Get医療公費_n件分リスト(i対象年月日, Date.MinValue)
                        If 0 < dbN件分_医療公費.Count AndAlso "" <> dbN件分_医療公費.Item(0).公費負担者番号 Then
                            b医療保険オーケー = True

                        End If
                    End If
                End If

                If b医療保険オーケー Then
                Else

                    Dim tmp保険証Dispデータ As String
                    tmp保険証Dispデータ = ""
                    ' dbHokensyo is reassigned here to the card found at a far-future date. That
                    ' card's period is shown in the message, and the check after this block also
                    ' sees it rather than the target-date card.
                    dbHokensyo = dbRiyosya.GetHokensyoInf(New Date(2099, 12, 31), False, "")
                    If dbHokensyo.HihoNo = "" Then
                        tmp保険証Dispデータ = "(なし)"

                    Else
                        ' The period is shown in Japanese era format, and the end date uses the
                        ' open-ended variant.
                        tmp保険証Dispデータ = "(" & fc.d日付関係.和暦YMD(dbHokensyo.kaisiBi(False), False) & " ～ " & fc.d日付関係.和暦YMD_無期限対応(dbHokensyo.syuryoBi(False), False) & ")"

                    End If

                    ' The caller can turn the message off with the optional parameter; the expiry
                    ' flag is set either way.
                    If is保険証なしメッセージ表示 Then
                        Dim sMsg As String = dbRiyosya.simei & "さんの [" & fc.d日付関係.和暦YM(dd月初, False) & "] の保険証が存在しません" & vbCrLf & vbCrLf & _
                            " - 直近の保険証期間 " & tmp保険証Dispデータ
                        MsgBox(sMsg)
                    End If
                End If

            End If
        End If

        ' With no card, only the expiry flag is set, and the second pass over the office map does
        ' not run.
        If dbHokensyo Is Nothing OrElse dbHokensyo.HihoNo = "" Then
            Is保険証期限切れ = True

        Else
            ' A switch day of 0 means that no switch was found.
            Me.保険証情報.月内_居宅支援事業所_切替り日付1 = 0
            Me.保険証情報.月内_居宅支援事業所_切替り日付2 = 0

            Dim i月末日付D As Integer
            Dim i月初日付D As Integer
            Dim dbHoutanJigyosyo As cCashJigyosyo
            Dim b計画なし As String = ""
            ' The own office is looked up for type 43 after authentication and falls back to type
            ' 46 when that has no key. Its office number is the one a switch day must involve.
            dbHoutanJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(43))
            If "" = dbHoutanJigyosyo.PK_サービス事業者 Then
                dbHoutanJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(46))
            End If
            b計画なし = dbHoutanJigyosyo.事業所番号

            Dim is自社介護 As Boolean
            Dim is自社居宅_小多機 As Boolean
            Dim is他社居宅_小多機 As Boolean
            Dim is計画なし要支援 As Boolean
            is自社居宅_小多機 = False
            is他社居宅_小多機 = False
            is計画なし要支援 = False
            i月初日付D = 1
            i月末日付D = fc.d日付関係.日付D_Int(fc.d日付関係.月末(i対象年月日))

            ' Second pass over the office map filled by the first loop, for days 1 through the
            ' last day of the target month.
            For i = i月初日付D To i月末日付D

                ' Flags are worked out again only on day 1 and on days where the office differs
                ' from the day before; other days copy the previous day's own-office flag.
                If i = i月初日付D OrElse
                    Me.保険証情報.月内_居宅支援事業所マップ(i - 1) <> Me.保険証情報.月内_居宅支援事業所マップ(i) Then

                    Me.保険証情報.月内_自社の居宅支援事業所マップ(i) = Me.保険証情報._Is指定日は自社の居宅支援事業所(i)

                    Dim 居宅介護支援事業所 As String = Me.保険証情報.月内_居宅支援事業所マップ(i)

                    is自社介護 = False

                    Dim 防担tmp_自社系_サービス種類 As Integer = 43
                    Dim 防担tmp_自社の居宅介護支援事業所 As String = ""
                    Dim 防担tmp_自社の居宅介護支援事業所_和暦事業所番号 As String = ""
                    ' Tries types 73, 75 and 77 in that order, and the first one that finds the
                    ' day's office marks it as a small-scale style office.
                    Dim 防担tmp_居宅FOR自社1つNOW As Integer() = New Integer() {73, 75, 77}
                    For Each 防担tmp_自社系_サービス種類 In 防担tmp_居宅FOR自社1つNOW

                        mCashManager.Get_サービス事業所情報_JigyosyoNo(防担tmp_自社系_サービス種類, 居宅介護支援事業所, 防担tmp_自社の居宅介護支援事業所, 防担tmp_自社の居宅介護支援事業所_和暦事業所番号, False, "", "", True)
                        If 防担tmp_自社の居宅介護支援事業所 <> "" Then

                            is自社介護 = True
                            Exit For
                        End If
                    Next

                    ' Month-wide flags collect across changes. An own office with a hit sets
                    ' is自社居宅_小多機, and another office with a hit sets is他社居宅_小多機. Another office
                    ' without a hit is looked up once as 46 when the day's care level contains
                    ' "要支援", or as 43 otherwise, and a hit sets is計画なし要支援 for the rest of the
                    ' month.
                    If Me.保険証情報.月内_自社の居宅支援事業所マップ(i) Then
                        If is自社介護 Then
                            is自社居宅_小多機 = True
                        End If
                    Else
                        If is自社介護 Then
                            is他社居宅_小多機 = True
                        End If
                        If Not is自社介護 AndAlso Not is計画なし要支援 Then
                            防担tmp_自社系_サービス種類 = 43
                            If 0 < InStr(Me.保険証情報.要介護リスト(i), "要支援") Then
                                防担tmp_自社系_サービス種類 = 46
                            End If

                            mCashManager.Get_サービス事業所情報_JigyosyoNo(防担tmp_自社系_サービス種類, 居宅介護支援事業所, 防担tmp_自社の居宅介護支援事業所, 防担tmp_自社の居宅介護支援事業所_和暦事業所番号, False, "", "", True)
                            If 防担tmp_自社の居宅介護支援事業所 <> "" Then

                                is計画なし要支援 = True
                            End If
                        End If
                    End If

                Else

                    Me.保険証情報.月内_自社の居宅支援事業所マップ(i) = Me.保険証情報.月内_自社の居宅支援事業所マップ(i - 1)

                End If

                ' Day 1 has no previous day to compare, so switch days start from day 2.
                If i = i月初日付D Then
                    Continue For
                End If

                ' A change counts only when the own office number is on one side of it. For
                ' example, office A to day 10, own O from day 11 and B from day 20 give 11 and 20;
                ' any later switch is ignored.
                If "" <> b計画なし Then
                    If b計画なし = Me.保険証情報.月内_居宅支援事業所マップ(i - 1) OrElse
                        b計画なし = Me.保険証情報.月内_居宅支援事業所マップ(i) Then
                        If Me.保険証情報.月内_居宅支援事業所マップ(i - 1) <> Me.保険証情報.月内_居宅支援事業所マップ(i) Then
                            If 0 = Me.保険証情報.月内_居宅支援事業所_切替り日付1 Then
                                Me.保険証情報.月内_居宅支援事業所_切替り日付1 = i
                            ElseIf 0 = Me.保険証情報.月内_居宅支援事業所_切替り日付2 Then
                                Me.保険証情報.月内_居宅支援事業所_切替り日付2 = i
                            End If
                        End If
                    End If
                End If

            Next

            ' Set true only in the small-scale edition, when both own and other offices were hit
            ' and no unplanned support was found; it is never reset to false here.
            If fc.Is小規模多機能版_認証済み Then
                If is自社居宅_小多機 Then
                    If is他社居宅_小多機 AndAlso Not is計画なし要支援 Then
                        Me.保険証情報.Is月途中_自他小規模 = True
                    End If
                End If

            End If


        End If

        ' The creation class uses dbHokensyo as it stands at this point, which is either the
        ' target-date card or the far-future card from the missing-card path.
        Dim 作成区分 As String
        作成区分 = Set作成区分(dbHokensyo.SiteiJigyosyoNo43_Jno, dbHokensyo.IsYobo)


        ' The furigana is the kana surname and given name joined by a space, and the month start
        ' is passed as the billing date.
        Set利用者情報(iKey_利用者, dbRiyosya.simei, dbRiyosya.KanaSei & " " & dbRiyosya.KanaMei,
                      dbRiyosya.birth, dbRiyosya.seibetu,
                      dbRiyosya.jusyo, dbRiyosya.Is中山間地域に居住,
                      dd月初, Me.保険証情報,
                      作成区分,
                      dbRiyosya.serviceKaisiBi, dbRiyosya.ServiceSyuryoBi, dbRiyosya.serviceSyuryoRiyu)

        利用者請求書_お支払い方法 = Get利用者請求書_お支払い方法(dbRiyosya, i対象年月日)

        ケアマネージャ_氏名 = dbRiyosya.TantosyaSimei
        ケアマネージャ_専門員番号 = dbRiyosya.TantosyaSenmoninNo
        Me.制度改正直前の短期入所利用_日数 = dbRiyosya.制度改正直前の短期入所利用_日数

    End Sub



    Private Sub s_移行V5_0_180_退院時共同指導加算情報()

    End Sub

    Sub Set利用者情報(ByVal iFK_利用者 As String,
                       ByVal i氏名 As String,
                       ByVal i氏名_フリガナ As String, ByVal i生年月日 As Date,
                       ByVal i性別 As String, ByVal i住所 As String, ByVal i中山間地域に居住 As Boolean,
                       ByVal i請求年月日 As Date, ByVal i保険証情報 As c請求_保険証情報,
                       ByVal i作成区分 As String,
                       ByVal iサービス開始年月日 As Date, ByVal iサービス終了年月日 As Date, ByVal iサービス中止理由 As String)

        Me.FK_利用者 = iFK_利用者
        Me.氏名 = i氏名
        Me.氏名_フリガナ = i氏名_フリガナ
        Me.生年月日 = i生年月日
        Me.性別 = i性別
        Me.住所 = i住所
        Me.Is中山間地域に居住 = i中山間地域に居住

        ' The billing period normally starts on the first of the month containing the billing
        ' date.
        Me.請求年月_月初 = fc.d日付関係.月初(i請求年月日)
        ' When the certification starts after the month start, the code walks back from the day
        ' before it while the care level list is non-empty. For example, a start on the 15th,
        ' entries for the 10th to 14th and an empty 9th leave j at 9, so the period starts on the
        ' 10th; if every earlier day is filled, it starts on the 1st.
        If Me.請求年月_月初 < i保険証情報.認定有効期間_開始 Then
            Dim j As Integer = 0
            j = fc.d日付関係.日付D_Int(i保険証情報.認定有効期間_開始) - 1
            Do While (1 <= j)
                If "" = i保険証情報.要介護リスト(j) Then
                    Exit Do
                End If
                j -= 1
            Loop
            j += 1
            Me.請求年月_月初 = DateSerial(fc.d日付関係.西暦Y_Int(Me.請求年月_月初), fc.d日付関係.西暦M_Int(Me.請求年月_月初), j)
        End If

        ' The month end is taken from the adjusted start, so a shifted start still ends on the
        ' last day of the same month.
        Me.請求年月_月末 = fc.d日付関係.月末(Me.請求年月_月初)
        Me.保険証情報 = i保険証情報
        Me.作成区分 = i作成区分
        Me.サービス開始年月日 = iサービス開始年月日
        Me.サービス終了年月日 = iサービス終了年月日
        Me.サービス中止理由 = iサービス中止理由

        m認証.Get新認証番号(認証サービス種類)

        Clearスケジュール情報()
    End Sub

    ''' <summary>
    ''' An office number of "9999999999" wins over the preventive flag: it gives "2", a preventive
    ''' card gives "3", and anything else gives "1".
    ''' </summary>
    Public Shared Function Set作成区分(ByVal i事業所番号 As String, ByVal iIs予防 As Boolean) As String
        Dim 作成区分 As String
        作成区分 = "1. 居宅介護支援事業所作成"
        If "9999999999" = i事業所番号 Then
            作成区分 = "2. 被保険者自己作成"
        ElseIf iIs予防 Then
            作成区分 = "3. 介護予防支援事業者作成"

        End If
        Return 作成区分

    End Function

    Public Sub Make公費情報(ByVal i対象年月日 As Date, Optional ByVal adoObj As FCLib.cAdo = Nothing)
        Dim key条件 As String
        Dim dbFrom As String
        Dim dbFrom_12 As String
        Dim dbRiyosya As cCashRiyosya

        ' Both bounds are formatted as Western dates, for use in the text query below.
        dbFrom = fc.d日付関係.西暦YMD(fc.d日付関係.月初(i対象年月日))
        dbFrom_12 = fc.d日付関係.西暦YMD(fc.d日付関係.月末(i対象年月日))
        dbRiyosya = mCashManager.Get利用者情報(FK_利用者)
        ' The plan-month public expense fields on the cached user are cleared first, so a month
        ' with no matching rows leaves them empty.
        If dbRiyosya.PK_Key <> "" Then
            With dbRiyosya
                .プラン対象年月_KohiSeido = ""
                .プラン対象年月_KohiFutansyaNo = ""
                .プラン対象年月_KohiJukyusyaNo = ""
                .プラン対象年月_KohiKaisiBi = Nothing
                .プラン対象年月_KohiSyuryoBi = Nothing
            End With
        End If

        公費リスト = New List(Of c請求_公費情報)

        ' Selects rows whose validity period overlaps the month, meaning a start on or before the
        ' month end and an end on or after the month start. Single quotes in the user key are
        ' doubled.
        key条件 = String.Format("[FK_利用者] = '{0}' And ([有効期間_開始] <= '{1}') And ('{2}' <= [有効期間_終了])", Replace(FK_利用者, "'", "''"), dbFrom_12, dbFrom)
        ' The sequential connection is the default. While a lock is held, the update connection
        ' replaces even a connection passed in by the caller.
        If adoObj Is Nothing Then
            adoObj = fc.AdoObj_Seq
        End If
        If FCLib.cAdo.Isロック中 Then
            adoObj = fc.AdoObj_Upd
        End If
        For Each tmp公費ado As FCLib.cAdo In New FCLib.SelectAll("M_利用者情報_公費", key条件, "", adoObj)

            Dim db As cデータ_利用者_公費
            db = New cデータ_利用者_公費
            tmp公費ado.Load_1レコード(db, Nothing)
            db.load_利用者負担額_サービス毎()

            ' Rows whose system starts with "99" are used only on the user billing and TMS upload
            ' tabs and are skipped everywhere else.
            If "99" = Mid(db.制度, 1, 2) Then
                If Run.MinorNo = en.タブシート_番号.請求_利用者請求 OrElse Run.MinorNo = en.タブシート_番号.請求_TMS_アップロード Then
                Else
                    Continue For
                End If
            End If

            Dim dd給付率 As Integer
            Dim 公費給付率個別Info As c請求_公費情報.KOHI_INFX
            dd給付率 = 0
            公費給付率個別Info = New c請求_公費情報.KOHI_INFX()

            Dim dicサービス種類リスト As _SS(Of Boolean)
            dicサービス種類リスト = New _SS(Of Boolean)(True)
            ' Rate details and the covered service types come from the system definition as of the
            ' month end. A non-empty service list on the row replaces them, and a "99" row also
            ' takes its index, law number, rate and key from the row, so law number 5 gives the
            ' key "05:1".
            Call c請求_公費情報.Get公費制度情報(db.制度, DateJp.CDate(dbFrom_12), 公費給付率個別Info, dicサービス種類リスト)
            If 0 < db._適用サービス種類リスト.GetList_ALL(True).Count Then
                dicサービス種類リスト.ToCopy(db._適用サービス種類リスト)
                If "99" = Mid(db.制度, 1, 2) Then
                    公費給付率個別Info.hyojiIndex = fc.ToInt(db.制度, False)
                    公費給付率個別Info.hobetu = fc.ToInt(db.その他公費_法別番号, False)
                    公費給付率個別Info.key = Format(公費給付率個別Info.hobetu, "00") & ":1"
                    公費給付率個別Info.percent = db._その他公費_給付率
                End If
            End If

            ' Law number 10 empties the service type list before the entry is added.
            If 公費給付率個別Info.hobetu = 10 Then dicサービス種類リスト.Clear()

            ' Each row adds one entry. The cached user's plan-month fields are overwritten on
            ' every row, so the last row read is the one that stays.
            Call Add公費情報(i対象年月日, 公費給付率個別Info.hyojiIndex, db.公費負担者番号, db.公費受給者番号, db.制度, db.有効期間_開始, db.有効期間_終了, 公費給付率個別Info.percent, 公費給付率個別Info.IsHokenKyufuritu, FCLib.mAdo.Null2Int(db.利用者負担額), db._利用者負担額_サービス毎, db.支払い額は自社を優先する, dicサービス種類リスト)
            If dbRiyosya.PK_Key <> "" Then
                With dbRiyosya
                    .プラン対象年月_KohiSeido = db.制度
                    .プラン対象年月_KohiFutansyaNo = db.公費負担者番号
                    .プラン対象年月_KohiJukyusyaNo = db.公費受給者番号
                    .プラン対象年月_KohiKaisiBi = db.有効期間_開始
                    .プラン対象年月_KohiSyuryoBi = db.有効期間_終了
                End With
            End If

        Next

    End Sub

    ''' <summary>
    ''' Hands the entry to the shared c請求_公費情報.Add together with this instance's 公費リスト, so every
    ''' entry collects on the current billing object.
    ''' </summary>
    Public Sub Add公費情報(ByVal i対象年月 As Date, ByVal i項番 As Integer, ByVal i公費負担者番号 As String, ByVal i公費受給者番号 As String, ByVal i制度 As String, ByVal i有効期間_開始 As Date, ByVal i有効期間_終了 As Date, ByVal i公費の給付率 As Integer, ByVal iIs保険給付率考慮 As Boolean, ByVal i本人負担額 As Integer, ByVal i利用者負担額_サービス毎 As _SS(Of Integer), ByVal is本人負担額は自社を優先する As Boolean, ByRef iDicサービス種類リスト As _SS(Of Boolean))
        c請求_公費情報.Add(公費リスト, i対象年月, i項番, i公費負担者番号, i公費受給者番号, i制度, i有効期間_開始, i有効期間_終了, i公費の給付率, iIs保険給付率考慮, i本人負担額, i利用者負担額_サービス毎, is本人負担額は自社を優先する, iDicサービス種類リスト)

    End Sub

End Class
