' Builds the billing base record for one office and service type, and chooses where its region
' class and unit price come from. Each constructor overload copies the office identity and billing
' names and addresses into the record. It then sets the region class and unit price by one of
' three routes: from an insurer number for comprehensive-program services, from a special-address
' facility insurer when the user has such a record, or from the satellite's or office's own region
' class. Add-on and reduction flags are stored as coded strings of the form "1.…" or "2.…". The
' two overloads differ only in whether the same-building reduction arrives as a String or as a
' Boolean.
Option Strict On
Imports FCLib.fc

Partial Public Class c請求_基本
    ''' <summary>
    ''' This overload takes the same-building reduction as a String, which is both tested with
    ''' cVal.Isあり and kept verbatim. The optional user key and target month drive the
    ''' special-address lookups, and when the key is left as "" those lookups are skipped.
    ''' </summary>
    Sub New(ByVal i更新キー As String, _
            ByVal iFK_事業所 As String, ByVal i事業所番号 As String, ByVal i地域区分 As String, ByVal i事業区分 As String, _
            ByVal i提供票用_事業所名 As String, _
            ByVal iサービス種類用_事業所名 As String, ByVal i国保連請求用_事業所名 As String, 　ByVal i国保連請求用_事業所郵便番号 As String, 　ByVal i国保連請求用_事業所住所 As String, 　ByVal i国保連請求用_事業所電話番号 As String, 　ByVal i国保連請求用_事業所FAX番号 As String, 　ByVal i事業所_割引率 As Double, 　ByVal i減算指定 As String, 　ByVal iIs特地加算事業所 As Boolean, 　ByVal iIs中山間地域事業所 As Boolean, ByVal iIs中山間地域利用者 As Boolean, ByVal iサービス提供体制強化加算 As String, ByVal iIs若年性認知症受入加算 As Boolean, ByVal i介護職員処遇改善加算 As String, ByVal i介護職員等特定処遇改善加算 As String, ByVal i同一建物居住減算 As String, ByVal i送迎減算 As en.送迎減算, _
            ByVal i種類23or26_施設区分 As String, _
            ByVal iサービス種類 As String, _
            Optional ByVal i総合事業_地域密着_FK_利用者 As String = "", _
            Optional ByVal i総合事業_地域密着_対象年月 As Date = Nothing, 　Optional ByVal i対象_総合事業_保険者番号 As String = "", Optional ByVal i対象_総合事業_適用開始年月 As Date = Nothing, _
            Optional ByVal iCash事業所情報_総合事業 As cCashJigyosyo = Nothing, _
            Optional ByVal iFK_サテライト As Integer = Integer.MinValue _
            )

        ' The satellite record is looked up before anything else because the region class and the
        ' special-area flag use its values over the office arguments whenever it is not Nothing.
        Dim aSat As cデータ_サテライト情報 = cデータ_サテライト情報.getSatelliteByPk(iFK_サテライト)

        With Me

            .更新キー = i更新キー
            ' An empty update key sets IsUpdate to True, while a non-empty key leaves IsUpdate
            ' untouched by this constructor.
            If .更新キー = "" Then Me.IsUpdate = True

            .FK_事業所 = iFK_事業所
            .事業所番号 = i事業所番号

            .サービス種類 = iサービス種類

            ' Both satellite fields receive the same key here, so they are equal right after
            ' construction.
            .FK_サテライト = iFK_サテライト
            .FK_サテライトOrg = iFK_サテライト

            .サテライト用_名称 = cデータ_サテライト情報.getサテライト用名称(.FK_サテライト)

            ' Select Case True runs the first branch whose test is True, so a service type that
            ' matches any of the three comprehensive-program checks never reaches Case Else.
            Select Case True
                Case is総合事業_独自A2A6サービス(iサービス種類), _
                    is総合事業_独自定率サービス(iサービス種類), _
                    is総合事業_独自定額サービス(iサービス種類)

                    ' The caller's insurer number and start month are stored first, and with no
                    ' user key they remain the values used for the region and price lookup below.
                    ._対象_総合事業_保険者番号 = i対象_総合事業_保険者番号
                    ._対象_総合事業_適用開始年月 = i対象_総合事業_適用開始年月

                    '----- 住所地特例 -----
                    If "" <> i総合事業_地域密着_FK_利用者 Then
                        Dim oCash利用者情報 As cCashRiyosya
                        Dim oCash被保険者情報 As cCashHokensyo

                        ' The user's insured-person data for the target month supplies the
                        ' fallback insurer number when no special-address record exists.
                        oCash利用者情報 = mCashManager.Get利用者情報(i総合事業_地域密着_FK_利用者)
                        oCash被保険者情報 = oCash利用者情報.GetHokensyoInf(i総合事業_地域密着_対象年月, False, "")

                        Dim L住所地特例 As Listデータ_利用者_住所地特例 = Listデータ_利用者_住所地特例.キャッシュList.getList_利用者請求用(i総合事業_地域密着_FK_利用者, i総合事業_地域密着_対象年月)
                        Dim ss As String = ""
                        ' With no special-address rows, ss is the user's own insurer number. With
                        ' one or more rows, ss is the first row's facility-location insurer number
                        ' and is also stored as the office-location insurer number, which is the
                        ' only case that writes 事業所所在地_保険者番号.
                        If L住所地特例.Count = 0 Then
                            ss = oCash被保険者情報.HokensyaNo
                        Else
                            ss = L住所地特例(0).施設所在保険者番号
                            Me.事業所所在地_保険者番号 = ss
                        End If

                        ._対象_総合事業_保険者番号 = ss
                    End If
                    ' This runs on every comprehensive-program path, so the region class and unit
                    ' price come from the insurer number, whether passed in or replaced above.
                    ' They do not come from the i地域区分 argument or the satellite.
                    Call Set地域区分And単価From保険者(i総合事業_地域密着_対象年月, ._対象_総合事業_保険者番号)

                Case Else
                    ' For other service types that allow the special-address exception, a user key
                    ' is needed to set anything here. With the key left as "", neither 地域区分 nor
                    ' 単位数単価 is assigned by this constructor.
                    If Is住所地特例_対象サービス種類(iサービス種類) Then
                        '----- 住所地特例 -----
                        If "" <> i総合事業_地域密着_FK_利用者 Then
                            Dim oCash利用者情報 As cCashRiyosya
                            Dim oCash被保険者情報 As cCashHokensyo

                            oCash利用者情報 = mCashManager.Get利用者情報(i総合事業_地域密着_FK_利用者)
                            oCash被保険者情報 = oCash利用者情報.GetHokensyoInf(i総合事業_地域密着_対象年月, False, "")

                            Dim L住所地特例 As Listデータ_利用者_住所地特例 = Listデータ_利用者_住所地特例.キャッシュList.getList_利用者請求用(i総合事業_地域密着_FK_利用者, i総合事業_地域密着_対象年月)
                            ' When there is no special-address row for the month, the normal rule
                            ' applies. The satellite's region class is used if a satellite was
                            ' found, otherwise the office argument, and the unit price is looked
                            ' up for that class and service type.
                            If L住所地特例.Count = 0 Then
                                .地域区分 = If(aSat Is Nothing, i地域区分, aSat.地域区分)
                                .単位数単価 = Get単位数単価(iサービス種類, .地域区分)
                            Else
                                ' When a special-address row exists, the first row's facility
                                ' insurer decides the region class and unit price instead of the
                                ' office or satellite.
                                Dim ss As String = L住所地特例(0).施設所在保険者番号
                                Me.事業所所在地_保険者番号 = ss
                                Call Set地域区分And単価From保険者(i総合事業_地域密着_対象年月, ss)
                            End If
                        End If
                    Else
                        ' Service types outside the special-address exception take the satellite's
                        ' region class if a satellite was found, otherwise the office's.
                        .地域区分 = If(aSat Is Nothing, i地域区分, aSat.地域区分)
                        .単位数単価 = Get単位数単価(iサービス種類, .地域区分)
                    End If

            End Select

            .事業区分 = i事業区分
            .種類23or26_施設区分 = i種類23or26_施設区分

            .提供票用_事業所名 = i提供票用_事業所名
            .サービス種類用_事業所名 = iサービス種類用_事業所名
            .国保連請求用_事業所名 = i国保連請求用_事業所名
            .国保連請求用_事業所郵便番号 = i国保連請求用_事業所郵便番号
            .国保連請求用_事業所住所 = i国保連請求用_事業所住所
            .国保連請求用_事業所電話番号 = i国保連請求用_事業所電話番号
            .国保連請求用_事業所FAX番号 = i国保連請求用_事業所FAX番号
            ' This check is reached only after the region and price lookups above, so an empty
            ' service type has already been passed to them.
            _Assert(iサービス種類 <> "", "請求：サービス種類(未設定)")

            .事業所_割引率 = i事業所_割引率
            ' A found satellite overrides the office's special-area add-on flag with its own.
            .Is特別地域_事業所加算 = If(aSat Is Nothing, iIs特地加算事業所, aSat.has特別地域加算)

            .対象_XX_サービス提供体制強化 = iサービス提供体制強化加算

            ' Boolean arguments become coded strings: True gives "2.該当" (or "2.あり") and False
            ' gives "1.非該当" (or "1.なし").
            .対象_XX_中山間地域事業所 = CStr(IIf(iIs中山間地域事業所, "2.該当", "1.非該当"))
            .対象_XX_中山間地域利用者 = CStr(IIf(iIs中山間地域利用者, "2.該当", "1.非該当"))
            .対象_XX_若年性認知症利用者受入加算 = CStr(IIf(iIs若年性認知症受入加算, "2.あり", "1.なし"))
            .対象_XX_減算指定 = i減算指定
            .対象_XX_介護職員処遇改善加算 = i介護職員処遇改善加算
            .対象_XX_介護職員等特定処遇改善加算 = i介護職員等特定処遇改善加算

            ' The String argument is judged by cVal.Isあり to give the yes/no code, while the next
            ' line keeps the original string, which can carry the 20-or-50-resident detail.
            .対象_XX_同一建物居住減算 = CStr(IIf(cVal.Isあり(i同一建物居住減算), "2.該当", "1.非該当"))
            .対象_XX_同一建物居住減算_20人以上or50人以上 = i同一建物居住減算

            .対象_XX_通所_送迎減算 = en.enumToString(i送迎減算, True)

        End With

    End Sub

    ''' <summary>
    ''' This overload takes the same-building reduction as a Boolean. Apart from that argument and
    ''' the two fields it fills, its steps match the String overload.
    ''' </summary>
    Sub New(ByVal i更新キー As String, _
            ByVal iFK_事業所 As String, ByVal i事業所番号 As String, ByVal i地域区分 As String, ByVal i事業区分 As String, _
            ByVal i提供票用_事業所名 As String, _
            ByVal iサービス種類用_事業所名 As String, ByVal i国保連請求用_事業所名 As String, 　ByVal i国保連請求用_事業所郵便番号 As String, 　ByVal i国保連請求用_事業所住所 As String, 　ByVal i国保連請求用_事業所電話番号 As String, 　ByVal i国保連請求用_事業所FAX番号 As String, 　ByVal i事業所_割引率 As Double, 　ByVal i減算指定 As String, 　ByVal iIs特地加算事業所 As Boolean, 　ByVal iIs中山間地域事業所 As Boolean, ByVal iIs中山間地域利用者 As Boolean, ByVal iサービス提供体制強化加算 As String, ByVal iIs若年性認知症受入加算 As Boolean, ByVal i介護職員処遇改善加算 As String, ByVal i介護職員等特定処遇改善加算 As String, _
            ByVal iIs同一建物居住減算 As Boolean, ByVal i送迎減算 As en.送迎減算, _
            ByVal i種類23or26_施設区分 As String, _
            ByVal iサービス種類 As String, _
            Optional ByVal i総合事業_地域密着_FK_利用者 As String = "", _
            Optional ByVal i総合事業_地域密着_対象年月 As Date = Nothing, 　Optional ByVal i対象_総合事業_保険者番号 As String = "", Optional ByVal i対象_総合事業_適用開始年月 As Date = Nothing, _
            Optional ByVal iCash事業所情報_総合事業 As cCashJigyosyo = Nothing, _
            Optional ByVal iFK_サテライト As Integer = Integer.MinValue _
            )


        Dim aSat As cデータ_サテライト情報 = cデータ_サテライト情報.getSatelliteByPk(iFK_サテライト)

        With Me

            .更新キー = i更新キー
            If .更新キー = "" Then Me.IsUpdate = True

            .FK_事業所 = iFK_事業所
            .事業所番号 = i事業所番号

            .サービス種類 = iサービス種類

            .FK_サテライト = iFK_サテライト
            .FK_サテライトOrg = iFK_サテライト

            .サテライト用_名称 = cデータ_サテライト情報.getサテライト用名称(.FK_サテライト)

            Select Case True
                Case is総合事業_独自A2A6サービス(iサービス種類), _
                    is総合事業_独自定率サービス(iサービス種類), _
                    is総合事業_独自定額サービス(iサービス種類)

                    ._対象_総合事業_保険者番号 = i対象_総合事業_保険者番号
                    ._対象_総合事業_適用開始年月 = i対象_総合事業_適用開始年月

                    '----- 住所地特例 -----
                    If "" <> i総合事業_地域密着_FK_利用者 Then
                        Dim oCash利用者情報 As cCashRiyosya
                        Dim oCash被保険者情報 As cCashHokensyo

                        oCash利用者情報 = mCashManager.Get利用者情報(i総合事業_地域密着_FK_利用者)
                        oCash被保険者情報 = oCash利用者情報.GetHokensyoInf(i総合事業_地域密着_対象年月, False, "")

                        Dim L住所地特例 As Listデータ_利用者_住所地特例 = Listデータ_利用者_住所地特例.キャッシュList.getList_利用者請求用(i総合事業_地域密着_FK_利用者, i総合事業_地域密着_対象年月)
                        Dim ss As String = ""
                        If L住所地特例.Count = 0 Then
                            ss = oCash被保険者情報.HokensyaNo
                        Else
                            ss = L住所地特例(0).施設所在保険者番号
                            Me.事業所所在地_保険者番号 = ss
                        End If

                        ._対象_総合事業_保険者番号 = ss
                    End If
                    Call Set地域区分And単価From保険者(i総合事業_地域密着_対象年月, ._対象_総合事業_保険者番号)

                Case Else
                    ' The rule for special-address service types is the same as in the String
                    ' overload, including leaving the region class and unit price unassigned when
                    ' no user key is given.
                    If Is住所地特例_対象サービス種類(iサービス種類) Then
                        '----- 住所地特例 -----
                        If "" <> i総合事業_地域密着_FK_利用者 Then
                            Dim oCash利用者情報 As cCashRiyosya
                            Dim oCash被保険者情報 As cCashHokensyo

                            oCash利用者情報 = mCashManager.Get利用者情報(i総合事業_地域密着_FK_利用者)
                            oCash被保険者情報 = oCash利用者情報.GetHokensyoInf(i総合事業_地域密着_対象年月, False, "")

                            Dim L住所地特例 As Listデータ_利用者_住所地特例 = Listデータ_利用者_住所地特例.キャッシュList.getList_利用者請求用(i総合事業_地域密着_FK_利用者, i総合事業_地域密着_対象年月)
                            If L住所地特例.Count = 0 Then
                                .地域区分 = If(aSat Is Nothing, i地域区分, aSat.地域区分)
                                .単位数単価 = Get単位数単価(iサービス種類, .地域区分)
                            Else
                                Dim ss As String = L住所地特例(0).施設所在保険者番号
                                Me.事業所所在地_保険者番号 = ss
                                Call Set地域区分And単価From保険者(i総合事業_地域密着_対象年月, ss)
                            End If
                        End If
                    Else
                        .地域区分 = If(aSat Is Nothing, i地域区分, aSat.地域区分)
                        .単位数単価 = Get単位数単価(iサービス種類, .地域区分)
                    End If

            End Select

            .事業区分 = i事業区分
            .種類23or26_施設区分 = i種類23or26_施設区分

            .提供票用_事業所名 = i提供票用_事業所名
            .サービス種類用_事業所名 = iサービス種類用_事業所名
            .国保連請求用_事業所名 = i国保連請求用_事業所名
            .国保連請求用_事業所郵便番号 = i国保連請求用_事業所郵便番号
            .国保連請求用_事業所住所 = i国保連請求用_事業所住所
            .国保連請求用_事業所電話番号 = i国保連請求用_事業所電話番号
            .国保連請求用_事業所FAX番号 = i国保連請求用_事業所FAX番号
            _Assert(iサービス種類 <> "", "請求：サービス種類(未設定)")

            .事業所_割引率 = i事業所_割引率
            ' As in the other overload, the special-area flag comes from the satellite when one
            ' was found for the key.
            .Is特別地域_事業所加算 = If(aSat Is Nothing, iIs特地加算事業所, aSat.has特別地域加算)

            .対象_XX_サービス提供体制強化 = iサービス提供体制強化加算

            .対象_XX_中山間地域事業所 = CStr(IIf(iIs中山間地域事業所, "2.該当", "1.非該当"))
            .対象_XX_中山間地域利用者 = CStr(IIf(iIs中山間地域利用者, "2.該当", "1.非該当"))
            .対象_XX_若年性認知症利用者受入加算 = CStr(IIf(iIs若年性認知症受入加算, "2.あり", "1.なし"))
            .対象_XX_減算指定 = i減算指定
            .対象_XX_介護職員処遇改善加算 = i介護職員処遇改善加算
            .対象_XX_介護職員等特定処遇改善加算 = i介護職員等特定処遇改善加算

            ' Only a Boolean is available here, so both same-building fields receive the identical
            ' yes/no code; for example, True stores "2.該当" in each, and no 20-or-50-resident
            ' detail is kept.
            .対象_XX_同一建物居住減算 = CStr(IIf(iIs同一建物居住減算, "2.該当", "1.非該当"))
            .対象_XX_同一建物居住減算_20人以上or50人以上 = CStr(IIf(iIs同一建物居住減算, "2.該当", "1.非該当"))

            .対象_XX_通所_送迎減算 = en.enumToString(i送迎減算, True)

        End With

    End Sub

End Class
