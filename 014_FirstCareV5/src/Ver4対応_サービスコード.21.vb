' Builds insurance federation service names and codes for medical home-visit nursing and for
' service type 78 community day care. It assembles a Japanese service name piece by piece from the
' inputs and matches it exactly against master lists. Get_03_ServiceCode_医療 and Get_78_ServiceCode
' report through ByRef outputs that start empty, and a non-empty oMsg marks failure.
' s_Get_78_プロパティ reads a type 78 name back into care level, reduction marker and hour range, using
' the digit positions Get_78_ServiceCode writes. InitServiceCodeTable_78 fills shared add-on code
' fields from the master's order, and get医療サービス名称Byコード returns one field of a medical code entry.
Imports FCLib
Imports FirstCareV5.FcExtensions

Partial Module Ver4対応_サービスコード

    ''' <summary>
    ''' 日付、療養費区分、資格コード、回数等から、
    ''' 医療のサービスコード、サービス名称を取得する
    ''' </summary>
    ''' <param name="iDate">使用するマスタの基準となる日付</param>
    ''' <param name="i療養費区分">基本Ⅰ、基本Ⅱ、基本Ⅲ、基本Ⅳ、精神Ⅰ、精神Ⅱ、精神Ⅲ、精神Ⅳ、情報提供療養費、ターミナルケア療養費、退院支援指導加算、緊急訪問看護加算、精神科緊急訪問看護加算、管理療養費１、管理療養費２</param>
    ''' <param name="i資格コード">がん看、准看</param>
    ''' <param name="i回数">看護人数</param>
    ''' <param name="oMeisyo">サービス名称</param>
    ''' <param name="oCode">サービスコード</param>
    ''' <param name="oMsg">エラーメッセージ ""の場合、エラーなし</param>
    ''' <param name="i提供時間Minute">分</param>
    Public Sub Get_03_ServiceCode_医療(iDate As DateTime _
                 , i療養費区分 As String _
                 , i資格コード As String _
                 , i回数 As Integer _
                 , i情報提供療養費区分 As String _
                 , iターミナルケア療養費区分 As String _
                 , ByRef oMeisyo As String _
                 , ByRef oCode As String _
                 , ByRef oMsg As String _
                 , Optional i提供時間Minute As Integer = 0 _
                 , Optional i訪問看護管理療養費_回数 As Integer = 0 _
                 , Optional i訪問看護管理療養費_機能強化型区分 As String = "" _
                 )

        ' All three outputs are cleared first, so on any early exit the caller sees empty oCode
        ' and oMeisyo and can test oMsg alone.
        oMeisyo = ""
        oCode = ""
        oMsg = ""

        ' The name is built in this order: base name, roman numeral, qualification, visit-day
        ' band, 30-minute band, then the ３人以上 suffix. The finished string must equal a master
        ' entry name exactly.
        Dim strServiceName As String = "基本療養費"
        Dim bSeisin As Boolean = False
        ' Psychiatric categories take a different base: Ⅱ or Ⅳ give 精神基本療養費, and others give
        ' 精神療養費. bSeisin later selects the psychiatric qualification and time rules.
        If 0 < InStr(i療養費区分, "精神") Then
            If 0 < InStr(i療養費区分, "Ⅱ") OrElse 0 < InStr(i療養費区分, "Ⅳ") Then
                strServiceName = "精神基本療養費"
            Else
                strServiceName = "精神療養費"
            End If
            bSeisin = True
        End If

        ' The numerals are tested before the named fee types, so a category containing any of Ⅰ to
        ' Ⅳ is treated as a basic fee. The named branches below are reached only when no numeral
        ' appears.
        If 0 < InStr(i療養費区分, "Ⅰ") Then
            strServiceName = strServiceName & "Ⅰ"
        ElseIf 0 < InStr(i療養費区分, "Ⅱ") Then
            strServiceName = strServiceName & "Ⅱ"
        ElseIf 0 < InStr(i療養費区分, "Ⅲ") Then
            strServiceName = strServiceName & "Ⅲ"
        ElseIf 0 < InStr(i療養費区分, "Ⅳ") Then
            strServiceName = strServiceName & "Ⅳ"

        ElseIf 0 < InStr(i療養費区分, "提供療養費") Then
            strServiceName = "訪問看護情報提供療養費"
            ' Any value other than "2" or "3", including "", falls back to fee １.
            Select Case i情報提供療養費区分
                Case "2"
                    strServiceName = strServiceName & "２"
                Case "3"
                    strServiceName = strServiceName & "３"
                Case Else
                    strServiceName = strServiceName & "１"
            End Select
        ElseIf 0 < InStr(i療養費区分, "ターミナル") Then
            strServiceName = "訪問看護ターミナルケア療養費"
            If iターミナルケア療養費区分 = "2" Then
                strServiceName = strServiceName & "２"
            Else
                strServiceName = strServiceName & "１"
            End If
        ElseIf 0 < InStr(i療養費区分, "退院支援指導加算") Then
            strServiceName = "退院支援指導加算"
        ElseIf Lib医療訪問看護.get療養費区分ForDBデータ(i療養費区分) = c医療_月間DB_データ.en療養費区分.緊急訪問看護加算 Then
            strServiceName = "緊急訪問看護加算"
        ElseIf Lib医療訪問看護.get療養費区分ForDBデータ(i療養費区分) = c医療_月間DB_データ.en療養費区分.精神科緊急訪問看護加算 Then
            strServiceName = "精神科緊急訪問看護加算"
        ElseIf Lib医療訪問看護.get療養費区分ForDBデータ(i療養費区分) = c医療_月間DB_データ.en療養費区分.管理療養費 Then
            Dim time As Integer = 0
            ' Only a 回数 of exactly 1 looks at the 機能強化型 division, whose values must match these
            ' literal strings including their numeric prefixes. Every other count, including the
            ' default 0, takes the 管理療養費２ code. Later checks expect the name left in
            ' strServiceName to contain 訪問看護管理療養費.
            If 1 = i訪問看護管理療養費_回数 Then
                If i訪問看護管理療養費_機能強化型区分 = "2.機能強化型1" Then
                    GetKaigoMasterNameAndTanniSu(iDate, "13B312", strServiceName, time, Date.MinValue, "")
                ElseIf i訪問看護管理療養費_機能強化型区分 = "3.機能強化型2" Then
                    GetKaigoMasterNameAndTanniSu(iDate, "13B313", strServiceName, time, Date.MinValue, "")
                ElseIf i訪問看護管理療養費_機能強化型区分 = "4.機能強化型3" Then
                    GetKaigoMasterNameAndTanniSu(iDate, "13B315", strServiceName, time, Date.MinValue, "")
                Else
                    GetKaigoMasterNameAndTanniSu(iDate, "13" & c月間スケジュール13_訪問看護.Code医療_訪問看護管理療養費１, strServiceName, time, Date.MinValue, "")
                End If
            Else
                GetKaigoMasterNameAndTanniSu(iDate, "13" & c月間スケジュール13_訪問看護.Code医療_訪問看護管理療養費２, strServiceName, time, Date.MinValue, "")
            End If
        Else
            ' A category matching none of the branches exits here with no name built.
            oMsg = "療養費区分が不正"
            Exit Sub
        End If

        Dim bI_III As Boolean = False
        Dim bGaiSaku As Boolean = False
        If bSeisin = True Then
            ' Among psychiatric fees only names with Ⅰ or Ⅲ get the day and time bands.
            If (0 < InStr(strServiceName, "Ⅰ") OrElse 0 < InStr(strServiceName, "Ⅲ")) Then
                bI_III = True
            End If
            ' Qualifications are matched by one character, in order: 准 gives 准看, 作 gives ＯＴ, and
            ' anything else non-empty gives 正看.
            If "" <> i資格コード Then
                If 0 < InStr(i資格コード, "准") Then
                    strServiceName = strServiceName & "准看"
                ElseIf 0 < InStr(i資格コード, "作") Then
                    strServiceName = strServiceName & "ＯＴ"
                Else
                    strServiceName = strServiceName & "正看"
                End If
            Else
                ' Without a qualification only the Ⅱ and Ⅳ basic names default to 正看. Other
                ' psychiatric names are flagged through bGaiSaku.
                If "精神基本療養費Ⅱ" = strServiceName Then
                    strServiceName = "精神基本療養費Ⅱ正看"
                ElseIf "精神基本療養費Ⅳ" = strServiceName Then
                    strServiceName = "精神基本療養費Ⅳ正看"
                Else
                    bGaiSaku = True
                End If
            End If
        Else
            ' For general fees the day band applies to Ⅰ and Ⅱ. The specialist qualifications
            ' below clear it again, so those names get no band suffix.
            If 0 < InStr(strServiceName, "Ⅰ") OrElse 0 < InStr(strServiceName, "Ⅱ") Then
                bI_III = True
            End If
            If "" <> i資格コード Then
                ' Add-on and other non-basic names never get a qualification suffix, whatever
                ' i資格コード holds.
                If InStr(strServiceName, "訪問看護情報提供療養費") = 0 _
                AndAlso InStr(strServiceName, "訪問看護ターミナルケア療養費") = 0 _
                AndAlso "退院支援指導加算" <> strServiceName _
                AndAlso "緊急訪問看護加算" <> strServiceName _
                AndAlso "精神科緊急訪問看護加算" <> strServiceName _
                AndAlso InStr(strServiceName, "訪問看護管理療養費") = 0 Then

                    ' The first matching character wins; for example, a code containing both 褥 and
                    ' 准 becomes 褥瘡看.
                    If 0 < InStr(i資格コード, "が") Then
                        strServiceName = strServiceName & "がん看"
                        bI_III = False
                    ElseIf 0 < InStr(i資格コード, "褥") Then
                        strServiceName = strServiceName & "褥瘡看"
                        bI_III = False
                    ElseIf 0 < InStr(i資格コード, "肛") Then
                        strServiceName = strServiceName & "人工肛門・人工膀胱看"
                        bI_III = False
                    ElseIf 0 < InStr(i資格コード, "准") Then
                        strServiceName = strServiceName & "准看"
                    ElseIf 0 < InStr(i資格コード, "理") Then
                        strServiceName = strServiceName & "ＰＴ等"
                    Else
                        strServiceName = strServiceName & "正看"
                    End If
                End If
            Else
                ' Without a qualification only 基本療養費Ⅲ defaults to 正看.
                If "基本療養費Ⅲ" = strServiceName Then
                    strServiceName = "基本療養費Ⅲ正看"
                Else
                    bGaiSaku = True
                End If
            End If

        End If
        Debug.Print(strServiceName)
        ' An empty qualification is accepted only for the defaulted 正看 names and the add-on and
        ' other fee types listed here. Every other basic fee without a qualification ends with this message.
        If bGaiSaku = True _
            AndAlso InStr(strServiceName, "訪問看護情報提供療養費") = 0 _
            AndAlso InStr(strServiceName, "訪問看護ターミナルケア療養費") = 0 _
            AndAlso strServiceName <> "退院支援指導加算" _
            AndAlso strServiceName <> "緊急訪問看護加算" _
            AndAlso strServiceName <> "精神科緊急訪問看護加算" _
            AndAlso InStr(strServiceName, "訪問看護管理療養費") = 0 _
            Then
            oMsg = "資格区分が不正"
            Exit Sub
        End If

        ' Example: category 基本Ⅰ with qualification 正看 and 回数 3 builds 基本療養費Ⅰ正看(３日まで). Category 精神Ⅰ
        ' with 准看, 回数 5 and 45 minutes builds 精神療養費Ⅰ准看(４日以上)30分以上.
        If bI_III Then
            ' Four or more visits count as (４日以上). Exactly 30 minutes counts as 30分以上: 29 gives
            ' "30分未満" and 30 gives "30分以上".
            If 4 <= i回数 Then
                strServiceName = strServiceName & "(４日以上)"
            Else
                strServiceName = strServiceName & "(３日まで)"
            End If
            ' Only psychiatric names carry the 30-minute split. i提供時間Minute defaults to 0, so an
            ' omitted time gives 30分未満.
            If True = bSeisin Then
                If i提供時間Minute < 30 Then
                    strServiceName = strServiceName & "30分未満"
                Else
                    strServiceName = strServiceName & "30分以上"
                End If
            End If
        End If
        ' The suffix is read from the original category rather than the built name, and it is
        ' added to whatever fee type was chosen.
        If 0 < InStr(i療養費区分, "３人以上") Then
            strServiceName = strServiceName & "３人以上"
        End If

        ' The list depends on iDate, so the same inputs can yield different codes, or none, for
        ' different dates.
        Dim service_code_list() As String = 国保連サービスコード.get医療訪問看護サービスコードリスト(iDate)

        ' Each entry holds the name after its last comma and the code in its first 4 characters.
        ' If nothing matches, oCode and oMeisyo stay "" and oMsg tells that no code was found.
        For i As Integer = 0 To service_code_list.Length - 1
            Dim strCode As String = service_code_list(i)
            ' The first entry whose name matches wins. An entry without a comma is compared whole,
            ' because InStrRev then returns 0.
            If Mid(strCode, InStrRev(strCode, ",") + 1) = strServiceName Then
                oCode = Mid(strCode, 1, 4)
                oMeisyo = strServiceName
                Debug.Print(String.Format("{0}:{1}", oCode, strServiceName))
                Exit Sub
            End If
        Next
        oMsg = "サービスコード取得不可"
    End Sub

    ''' <summary>
    ''' Splits a service type 78 name back into care level, reduction marker and hour range, reading
    ''' the digits that Get_78_ServiceCode places in front of the first "・".
    ''' </summary>
    Public Sub s_Get_78_プロパティ(iサービス種類 As Integer, _
                                   iサービス名称 As String, _
                                   ByRef o要介護度 As String, _
                                   ByRef o人欠_定超 As String, _
                                   ByRef o以上 As Integer, _
                                   ByRef o未満 As Integer)

        o要介護度 = ""
        o人欠_定超 = ""
        o以上 = 0
        o未満 = 0

        ' Other service types return with all outputs empty and zero.
        If 78 <> iサービス種類 Then
            Exit Sub
        End If
        ' 2時間、3時間以上4時間未満、4時間以上5時間未満、5時間以上6時間未満、6時間以上7時間未満、7時間以上9時間未満
        Dim iポス As Integer = InStr(iサービス名称, "・")
        Dim strk As String = ""
        ' 療養 names carry only a variant digit, read before the first "・" or at the end. They
        ' return here without a care level, reduction marker or o未満, and a digit other than １ or ２
        ' leaves o以上 at 0.
        If 0 < InStr(iサービス名称, "療養") Then
            If 0 < iポス Then
                strk = Mid(iサービス名称, iポス - 1, 1)
            Else
                strk = Mid(iサービス名称, Len(iサービス名称), 1)
            End If
            If "１" = strk Then
                o以上 = 93
            ElseIf "２" = strk Then
                o以上 = 96
            End If
            Exit Sub
        End If

        o要介護度 = ""
        ' The care level is the last digit before the first "・", or the final character, and the
        ' hour-band digit is the one before it.
        If 0 < iポス Then
            o要介護度 = "要介護" & Mid(iサービス名称, iポス - 1, 1)
            strk = Mid(iサービス名称, iポス - 1 - 1, 1)
        Else
            o要介護度 = "要介護" & Mid(iサービス名称, Len(iサービス名称), 1)
            strk = Mid(iサービス名称, Len(iサービス名称) - 1, 1)
        End If

        ' 超 is tested first, so a name holding both characters is reported as 定超.
        If 0 < InStr(iサービス名称, "超") Then
            o人欠_定超 = "定超"
        ElseIf 0 < InStr(iサービス名称, "欠") Then
            o人欠_定超 = "人欠"
        End If

        ' The 時減 case must come before the plain ２ case because both share the digit. The bands
        ' mirror Get_78_ServiceCode, where ２ with ・時減 means 120 to 179 minutes.
        If "２" = strk AndAlso 0 < InStr(iサービス名称, "・時減") Then
            o以上 = 2 : o未満 = 3
        ElseIf "１" = strk Then
            o以上 = 3 : o未満 = 4
        ElseIf "２" = strk Then
            o以上 = 4 : o未満 = 5
        ElseIf "３" = strk Then
            o以上 = 5 : o未満 = 6
        ElseIf "４" = strk Then
            o以上 = 6 : o未満 = 7
        ElseIf "５" = strk Then
            o以上 = 7 : o未満 = 8
        ElseIf "６" = strk AndAlso 0 < InStr(iサービス名称, "・延１") Then
            o以上 = 9 : o未満 = 10
        ElseIf "６" = strk AndAlso 0 < InStr(iサービス名称, "・延２") Then
            o以上 = 10 : o未満 = 11
        ElseIf "６" = strk AndAlso 0 < InStr(iサービス名称, "・延３") Then
            o以上 = 11 : o未満 = 12
        ElseIf "６" = strk AndAlso 0 < InStr(iサービス名称, "・延４") Then
            o以上 = 12 : o未満 = 13
        ElseIf "６" = strk AndAlso 0 < InStr(iサービス名称, "・延５") Then
            o以上 = 13 : o未満 = 14
        ElseIf "６" = strk Then
            o以上 = 8 : o未満 = 9
        End If
    End Sub

    ''' <summary>
    ''' Builds a type 78 service name from the facility division, care level, start and end times
    ''' and reduction division. It then looks the code up in the 78 master for iStartTime.
    ''' </summary>
    Public Sub Get_78_ServiceCode(iGenzanKubun As String _
                                  , iIsNitijo As Boolean _
                                  , iYokaigodo As String _
                                  , iStartTime As DateTime _
                                  , iEndTime As DateTime _
                                  , ByRef oMeisyo As String _
                                  , ByRef oCode As String _
                                  , ByRef oMsg As String _
                                  , jjV2_詳細_78_地域密着型通所介護_施設区分 As String _
                                  )

        oMeisyo = ""
        oCode = ""
        oMsg = ""

        Dim strServiceCodeLast As String
        Dim strServiceCode As String
        Dim saru施設 As String = jjV2_詳細_78_地域密着型通所介護_施設区分

        ' The minutes come from Get時間分数_未満か以上 and are computed before the equal-times check, which
        ' rejects only identical start and end.
        Dim 時間分数 As Integer = Get時間分数_未満か以上(78, iStartTime, iEndTime)

        ' 2時間、3時間以上4時間未満、4時間以上5時間未満、5時間以上6時間未満、6時間以上7時間未満、7時間以上9時間未満
        If iStartTime = iEndTime Then
            oMsg = "開始時間と終了時間が矛盾しています"
            Exit Sub
        End If

        ' Unless iIsNitijo is True, 540 minutes or more is capped to 539, so it falls into the
        ' plain ６ band with no extension suffix.
        If 540 <= 時間分数 AndAlso False = iIsNitijo Then
            時間分数 = 539
        End If

        strServiceCode = "地域通所介護"
        strServiceCodeLast = ""

        ' 2時間 2・時減 4時間まで、4時間から6時間まで、0・時増 0時間〜2時間
        If 5 = saru施設.ToInt(False) Then
            strServiceCode = "地域療養通所介護"
            If 180 <= 時間分数 AndAlso 時間分数 < 360 Then
                strServiceCode = strServiceCode & "１"
            ElseIf 360 <= 時間分数 AndAlso 時間分数 < 480 Then
                strServiceCode = strServiceCode & "２"
            Else
                oMsg = "指定可能な時間数は３時間以上、８時間未満です"
                Exit Sub
            End If
        Else
            ' Each band appends one digit. From 480 minutes on, the digit stays ６ and
            ' strServiceCodeLast holds the extension, with 780 and above all becoming ・延５.
            ' Anything under 120 minutes reaches the error.
            If 120 <= 時間分数 AndAlso 時間分数 < 180 Then
                strServiceCode = strServiceCode & "２"
                strServiceCodeLast = "・時減"
            ElseIf 180 <= 時間分数 AndAlso 時間分数 < 240 Then
                strServiceCode = strServiceCode & "１"
            ElseIf 240 <= 時間分数 AndAlso 時間分数 < 300 Then
                strServiceCode = strServiceCode & "２"
            ElseIf 300 <= 時間分数 AndAlso 時間分数 < 360 Then
                strServiceCode = strServiceCode & "３"
            ElseIf 360 <= 時間分数 AndAlso 時間分数 < 420 Then
                strServiceCode = strServiceCode & "４"
            ElseIf 420 <= 時間分数 AndAlso 時間分数 < 480 Then
                strServiceCode = strServiceCode & "５"
            ElseIf 480 <= 時間分数 AndAlso 時間分数 < 540 Then
                strServiceCode = strServiceCode & "６"
            ElseIf 540 <= 時間分数 AndAlso 時間分数 < 600 Then
                strServiceCode = strServiceCode & "６"
                strServiceCodeLast = "・延１"
            ElseIf 600 <= 時間分数 AndAlso 時間分数 < 660 Then
                strServiceCode = strServiceCode & "６"
                strServiceCodeLast = "・延２"
            ElseIf 660 <= 時間分数 AndAlso 時間分数 < 720 Then
                strServiceCode = strServiceCode & "６"
                strServiceCodeLast = "・延３"
            ElseIf 720 <= 時間分数 AndAlso 時間分数 < 780 Then
                strServiceCode = strServiceCode & "６"
                strServiceCodeLast = "・延４"
            ElseIf 780 <= 時間分数 Then
                strServiceCode = strServiceCode & "６"
                strServiceCodeLast = "・延５"
            Else
                oMsg = "指定可能な時間数は２時間以上、１４時間未満です"
                Exit Sub
            End If

            ' Example: 時間分数 330 and 要介護２ give 地域通所介護３２. With a reduction division containing 欠,
            ' the lookup name becomes 地域通所介護３２・人欠.
            Select Case iYokaigodo
                Case "要介護１"
                    strServiceCode = strServiceCode & "１"
                Case "要介護２"
                    strServiceCode = strServiceCode & "２"
                Case "要介護３"
                    strServiceCode = strServiceCode & "３"
                Case "要介護４"
                    strServiceCode = strServiceCode & "４"
                Case "要介護５"
                    strServiceCode = strServiceCode & "５"
                Case Else
                    oMsg = "要介護度が不正(" & iYokaigodo & ")"
                    Exit Sub
            End Select
        End If
        ' 欠 is tested before 超. The reduction marker goes before the time suffix, which is the
        ' order s_Get_78_プロパティ reads.
        If InStr(iGenzanKubun, "欠") > 0 Then
            strServiceCode = strServiceCode & "・人欠"
        ElseIf InStr(iGenzanKubun, "超") > 0 Then
            strServiceCode = strServiceCode & "・定超"
        End If
        strServiceCode = strServiceCode & strServiceCodeLast
        Dim strj As String

        ' Master lines are matched on the text from character 12 onward, with the code in the
        ' first four characters. The first exact match wins.
        For Each strj In Get介護保険マスタ(iStartTime, "78")
            If strServiceCode = Mid(strj, 12) Then
                oCode = Mid(strj, 1, 4)
                oMeisyo = strServiceCode
                Exit Sub
            End If
        Next

        oMsg = "サービスコード取得不可"
    End Sub

    ''' <summary>
    ''' Fills the add-on and reduction codes of c月間スケジュール78_地域密着型通所介護 from the type 78 master,
    ''' relying on those entries appearing in a fixed order.
    ''' </summary>
    Public Sub InitServiceCodeTable_78()
        ' The list is always read for the same fixed reference date, so these codes do not depend
        ' on any schedule date.
        Dim strList() As String = Get介護保険マスタ(#12/31/2099#, "78")
        ' A missing list leaves every code field unchanged.
        If IsNothing(strList) Then
            Exit Sub
        End If

        Dim i As Integer = 0
        ' The loop stops at the first entry containing 共生型. The 34 assignments that follow read
        ' consecutive entries from there, so the master must hold that entry followed by the
        ' add-ons in exactly this order.
        For i = 0 To strList.Length - 1
            If 0 < InStr(strList(i), "共生型") Then
                Exit For
            End If
        Next

        c月間スケジュール78_地域密着型通所介護.Code共生型サービス生活 = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Code共生型サービス自立 = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Code共生型サービス児童 = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Code共生型サービスデイ = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Code生活相談員配置等加算 = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Code中山間地域利用者加算 = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Code入浴介助加算 = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Code中重度者ケア体制加算 = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Code生活機能向上連携加算 = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Code生活機能向上連携加算２ = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Code個別機能訓練加算Ⅰ = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Code個別機能訓練加算Ⅱ = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.CodeADL維持等加算Ⅰ = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.CodeADL維持等加算Ⅱ = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Code認知症加算 = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Code若年性認知症利用者受入加算 = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Code栄養改善加算 = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Code栄養スクリーニング加算 = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Code口腔機能向上加算 = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Code個別送迎体制強化加算 = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Code入浴介助体制強化加算 = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Code同一建物減算 = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Code送迎減算 = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Codeサービス提供体制加算Ⅰイ = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Codeサービス提供体制加算Ⅰロ = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Codeサービス提供体制加算Ⅱ = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Codeサービス提供体制加算Ⅲ = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Code処遇改善加算Ⅰ = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Code処遇改善加算Ⅱ = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Code処遇改善加算Ⅲ = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Code処遇改善加算Ⅳ = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Code処遇改善加算Ⅴ = Mid(strList(i), 1, 4)
        i += 1
        ' The _H2903 fields copy the already-read Ⅱ to Ⅴ codes, shifted down one place, and
        ' consume no entries. The 特定 codes therefore come from the two entries right after
        ' 処遇改善加算Ⅴ.
        c月間スケジュール78_地域密着型通所介護.Code処遇改善加算Ⅰ_H2903 = c月間スケジュール78_地域密着型通所介護.Code処遇改善加算Ⅱ
        c月間スケジュール78_地域密着型通所介護.Code処遇改善加算Ⅱ_H2903 = c月間スケジュール78_地域密着型通所介護.Code処遇改善加算Ⅲ
        c月間スケジュール78_地域密着型通所介護.Code処遇改善加算Ⅲ_H2903 = c月間スケジュール78_地域密着型通所介護.Code処遇改善加算Ⅳ
        c月間スケジュール78_地域密着型通所介護.Code処遇改善加算Ⅳ_H2903 = c月間スケジュール78_地域密着型通所介護.Code処遇改善加算Ⅴ
        c月間スケジュール78_地域密着型通所介護.Code特定処遇改善加算Ⅰ = Mid(strList(i), 1, 4)
        i += 1
        c月間スケジュール78_地域密着型通所介護.Code特定処遇改善加算Ⅱ = Mid(strList(i), 1, 4)
        i += 1
    End Sub

    ''' <summary>
    ''' Returns the third field of the medical code table entry for serviceCode.
    ''' </summary>
    Public Function get医療サービス名称Byコード(serviceCode As String) As String
        Dim item() As String = 国保連サービスコード.dictServiceCodeTable_03医療(serviceCode)
        ' ReDim Preserve makes the array exactly three long, so an entry with fewer fields returns
        ' Nothing instead of failing on the index.
        ReDim Preserve item(2)
        Return item(2)
    End Function

End Module
