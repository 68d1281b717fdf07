' Loads the medical home-nursing service code tables and copies the four-character codes of fixed
' rows into shared fields of c月間スケジュール13_訪問看護. It also builds the name of a kind-76 periodic-visit
' service and looks that name up in the care insurance master to get its code.
' InitServiceCodeTable_03 reads the H30 list by position: the basic fees count from the first row,
' and the additions count from the first row whose text contains "加算". Get_76_ServiceCode checks
' its inputs and composes a name from the category, care level, qualification and pro-rating. It
' returns the code of the first master row whose name part equals that name, or puts an error text
' in oMsg.
Imports FCLib
Imports FirstCareV5.国保連サービスコード

Partial Module Ver4対応_サービスコード

    ''' <summary>
    ''' Must run before anything reads V4_ServiceCodeTable_03, its R01 and R02 variants,
    ''' dictServiceCodeTable_03医療 or the Code医療_ fields, since this sub is what fills them.
    ''' </summary>
    Public Sub InitServiceCodeTable_03()
        '------------------------------------------------
        '訪問看護サービスコード
        '------------------------------------------------
        Dim p As New サービスコードProviderH30医療訪問看護
        ' Only this H30 list feeds the dictionary and the code fields below; this sub builds and
        ' stores the R01 and R02 lists but reads them no further.
        V4_ServiceCodeTable_03 = p.createServiceCodeList()
        Dim p_03_01 As New サービスコードProviderR01医療訪問看護
        V4_ServiceCodeTable_03_R01 = p_03_01.createServiceCodeList()
        Dim p_03_02 As New サービスコードProviderR02医療訪問看護
        V4_ServiceCodeTable_03_R02 = p_03_02.createServiceCodeList()

        ' A new dictionary replaces any earlier one, so calling this sub again rebuilds the
        ' lookup; within one list, Dictionary.Add throws if two rows share the same first field.
        dictServiceCodeTable_03医療 = New Dictionary(Of String, String())
        For Each s As String In V4_ServiceCodeTable_03
            Dim data As String() = Split(s, ",")
            ' The key is the text before the first comma, and the value is the whole split row.
            dictServiceCodeTable_03医療.Add(data(0), data)
        Next

        ' Each field below takes Mid(a(i), 1, 4), the first four characters of the row, and i then
        ' advances by one. The provider rows must therefore come in exactly this order, or every
        ' later field picks up the wrong code.
        Dim a As String() = V4_ServiceCodeTable_03
        Dim i As Integer = 0

        Dim k As Integer

        c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅰ正看３ = Mid(a(i), 1, 4)
        i += 1
        c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅰ正看４ = Mid(a(i), 1, 4)
        i += 1
        c月間スケジュール13_訪問看護.Code医療_基本療養費ⅠＰＴ等３ = Mid(a(i), 1, 4)
        i += 1
        c月間スケジュール13_訪問看護.Code医療_基本療養費ⅠＰＴ等４ = Mid(a(i), 1, 4)
        i += 1
        c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅰ准看３ = Mid(a(i), 1, 4)
        i += 1
        c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅰ准看４ = Mid(a(i), 1, 4)
        i += 1
        c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅱ = Mid(a(i), 1, 4)
        i += 1
        c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅱ正看３ = Mid(a(i), 1, 4)
        i += 1
        c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅱ正看４ = Mid(a(i), 1, 4)
        i += 1
        c月間スケジュール13_訪問看護.Code医療_基本療養費ⅡＰＴ等３ = Mid(a(i), 1, 4)
        i += 1
        c月間スケジュール13_訪問看護.Code医療_基本療養費ⅡＰＴ等４ = Mid(a(i), 1, 4)
        i += 1
        c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅱ准看３ = Mid(a(i), 1, 4)
        i += 1
        c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅱ准看４ = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅰがん看 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅰ褥瘡看 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅱがん看 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅱ褥瘡看 = Mid(a(i), 1, 4)
        i += 1
        c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅲ正看 = Mid(a(i), 1, 4)
        i += 1
        c月間スケジュール13_訪問看護.Code医療_基本療養費ⅢＰＴ等 = Mid(a(i), 1, 4)

        ' The 19 basic fees above used indices 0 to 18, so the psychiatric fees start at index 19
        ' and run for 26 rows, leaving i at 45 afterwards.
        i += 1
        '５－２　精神訪問看護療養費

        c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ正看３_30分未満 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ正看３_30分以上 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ正看４_30分未満 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ正看４_30分以上 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅠＯＴ３_30分未満 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅠＯＴ３_30分以上 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅠＯＴ４_30分未満 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅠＯＴ４_30分以上 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ准看３_30分未満 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ准看３_30分以上 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ准看４_30分未満 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ准看４_30分以上 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ正看３_30分未満 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ正看３_30分以上 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ正看４_30分未満 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ正看４_30分以上 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅢＯＴ３_30分未満 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅢＯＴ３_30分以上 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅢＯＴ４_30分未満 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅢＯＴ４_30分以上 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ准看３_30分未満 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ准看３_30分以上 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ准看４_30分未満 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ准看４_30分以上 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅳ正看 = Mid(a(i), 1, 4)
        i += 1

        c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅣＯＴ = Mid(a(i), 1, 4)
        i += 1

        ' The additions are found by their text rather than by i, so any rows between index 44 and
        ' the first row containing "加算" are skipped. If no row contains it, the loop ends with k =
        ' a.Length and the first read below throws IndexOutOfRangeException.
        For k = 0 To a.Length - 1
            If 0 < InStr(a(k), "加算") Then Exit For
        Next

        ' Starting at the first "加算" row, 33 consecutive rows are read strictly in order. These
        ' cover the additions, the management fees, information provision and terminal care, so
        ' their order in the provider list is fixed.
        c月間スケジュール13_訪問看護.Code医療_難病複数回訪問加算２ = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_難病複数回訪問加算３ = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_延長時間加算１ = Mid(a(k), 1, 4)

        k += 1

        c月間スケジュール13_訪問看護.Code医療_延長時間加算２ = Mid(a(k), 1, 4)
        k += 1
        c月間スケジュール13_訪問看護.Code医療_延長時間加算３ = Mid(a(k), 1, 4)

        k += 1

        c月間スケジュール13_訪問看護.Code医療_延長時間加算４ = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_延長時間加算５ = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_緊急訪問看護加算 = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_長時間訪問看護加算 = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_乳幼児加算 = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算看 = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算准看 = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算補助者 = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算精神福祉士 = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算ＰＴ等 = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算ＯＴ = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_夜間早朝訪問看護加算 = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_深夜訪問看護加算 = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_特別地域訪問看護加算 = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_訪問看護管理療養費１ = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_訪問看護管理療養費２ = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_２４時間対応体制加算 = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_特別管理加算 = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_特別管理加算高 = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_退院時共同指導加算１ = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_退院時共同指導加算２ = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_特別管理指導加算１ = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_特別管理指導加算２ = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_退院支援指導加算 = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_在宅患者連携指導加算 = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_在宅患者緊急時カンファレンス加算 = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_訪問看護情報提供療養費 = Mid(a(k), 1, 4)
        k += 1

        c月間スケジュール13_訪問看護.Code医療_訪問看護ターミナルケア療養費 = Mid(a(k), 1, 4)
        k += 1

    End Sub
    ''' <summary>
    ''' Sets oCode and oMeisyo only when a master row matches, and sets oMsg on every failure path,
    ''' so callers can test either output.
    ''' </summary>
    Public Sub Get_76_ServiceCode(
        ByVal i訪問介護看護費区分 As String,
        ByVal iサービス種別 As en.定期巡回随時訪問介護看護サービス種別,
        ByVal iYokaigodo As String,
        ByVal i資格者区分 As String,
        ByVal iHiwariNissu As Integer,
        ByVal i同一居住減算 As String,
        ByVal iStartTime As Date,
        ByVal iEndTime As Date,
        ByRef oMeisyo As String,
        ByRef oCode As String,
        ByRef oMsg As String)

        ' The outputs are cleared first, so an early Exit Sub leaves oCode and oMeisyo empty with
        ' only oMsg set.
        oMeisyo = ""
        oCode = ""
        oMsg = ""

        '------------------------------------------------
        'm定期巡回随時訪問
        '------------------------------------------------
        Dim s_meisyo As String = "定期巡回随時"
        ' The initial addition is the only kind allowed without a care-fee category. Every other
        ' kind needs the category to convert to 1, 2 or 3, even the same-building reductions whose
        ' names do not use it.
        If iサービス種別 = en.定期巡回随時訪問介護看護サービス種別.初期加算 Then
        Else
            If fc.ToInt(i訪問介護看護費区分, False) = 1 OrElse fc.ToInt(i訪問介護看護費区分, False) = 2 OrElse
                fc.ToInt(i訪問介護看護費区分, False) = 3 Then
            Else
                oMsg = "訪問介護看護費区分が未指定"
                Exit Sub
            End If
        End If

        Dim s As String
        Dim m As String

        If iサービス種別 = en.定期巡回随時訪問介護看護サービス種別.初期加算 Then

            s_meisyo = "定期巡回初期加算"

        ElseIf iサービス種別 = en.定期巡回随時訪問介護看護サービス種別.通所利用減算 Then
            '------------------------------------------------
            '通所利用減算１
            '------------------------------------------------
            s = "１"
            ' Only category 2 gives the suffix "２"; categories 1 and 3 both give "１".
            If fc.ToInt(i訪問介護看護費区分, False) = 2 Then
                s = "２"
            End If
            s_meisyo = "定期巡回通所利用減算" & s

            Select Case iYokaigodo
                Case "要介護１", "要介護２", "要介護３", "要介護４", "要介護５"
                    ' Mid from Len takes the last character, the full-width level digit; for
                    ' example, "要介護３" with category 2 yields "定期巡回通所利用減算２３".
                    s_meisyo = s_meisyo & Mid(iYokaigodo, Len(iYokaigodo))
                Case Else
                    oMsg = "要介護度が不正(" & iYokaigodo & ")"
                    Exit Sub
            End Select

        ElseIf iサービス種別 = en.定期巡回随時訪問介護看護サービス種別.同一建物減算日割１ Then
            ' The same-building reductions use fixed names with no care level or pro-rating part.
            s_meisyo = "定期巡回同一建物減算１日割"

        ElseIf iサービス種別 = en.定期巡回随時訪問介護看護サービス種別.同一建物減算日割２ Then
            s_meisyo = "定期巡回同一建物減算２日割"
        Else

            Dim s資格者 As String = ""
            '------------------------------------------------
            '訪問看護Ⅰ・Ⅱ
            '------------------------------------------------
            If fc.ToInt(i訪問介護看護費区分, False) = 1 OrElse fc.ToInt(i訪問介護看護費区分, False) = 2 Then
                ' Category 1 builds "定期巡回Ⅰ１", category 2 builds "定期巡回Ⅰ２", and category 3 builds
                ' "定期巡回Ⅱ" with no digit.
                s_meisyo = s_meisyo & "Ⅰ"
                If fc.ToInt(i訪問介護看護費区分, False) = 2 Then
                    s_meisyo = s_meisyo & "２"
                    ' The "・准看" suffix arises only under category 2 when the qualification
                    ' converts to 1; it is appended after the care level rather than here.
                    If fc.ToInt(i資格者区分, False) = 1 Then
                        s資格者 = "・准看" '指導の時だけ準看を出す
                    End If
                Else
                    s_meisyo = s_meisyo & "１"
                End If
            ElseIf fc.ToInt(i訪問介護看護費区分, False) = 3 Then
                s_meisyo = s_meisyo & "Ⅱ"
            Else
                oMsg = "施設区分が未定義"
                Exit Sub
            End If

            Select Case iYokaigodo
                Case "要介護１", "要介護２", "要介護３", "要介護４", "要介護５"
                    s_meisyo = s_meisyo & Mid(iYokaigodo, Len(iYokaigodo))
                Case Else
                    oMsg = "要介護度が不正(" & iYokaigodo & ")"
                    Exit Sub
            End Select

            ' The parts join in the order category, care level, qualification, pro-rating. For
            ' example, category 2, qualification 1, "要介護３" and a non-null day count give
            ' "定期巡回Ⅰ２３・准看・日割".
            s_meisyo = s_meisyo & s資格者
            ' The day count only decides whether "・日割" is appended; its value never enters the
            ' name.
            If mAdo.isNullInt(iHiwariNissu) = False Then
                s_meisyo = s_meisyo & "・日割"
            End If
        End If

        ' Each master row for the start date and kind "76" is read as a code in characters 1 to 4
        ' and a name from character 12 on. The first row whose name equals s_meisyo exactly is
        ' used.
        For Each m In Get介護保険マスタ(iStartTime, "76")
            If s_meisyo = Mid(m, 12) Then
                oCode = Mid(m, 1, 4)
                oMeisyo = s_meisyo
                Exit Sub
            End If
        Next

        ' Reached only when no master row for that date carries the composed name, so oCode and
        ' oMeisyo stay empty.
        oMsg = "サービスコード取得不可"

    End Sub
End Module
