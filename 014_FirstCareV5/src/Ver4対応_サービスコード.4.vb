' Builds the list of candidate home-care service codes and display names for service type 11,
' using the care-insurance master rows in force at the visit's start time, and picks the entry to
' preselect. Inputs are checked first. They are then turned into name suffixes (office tier,
' responsible-staff reduction, two staff, early/night or late-night band) that rows must match by
' substring. Escort-boarding requests take at most one row per time band. Body/life care requests
' score each row's minute ranges against the visit length, sort the rows into primary and
' secondary lists, and leave the sorted result in g訪問介護_候補リスト, which the output arrays mirror
' index for index.
Partial Module Ver4対応_サービスコード

    ''' <summary>
    ''' Results come back through the ByRef arguments: oMeisyo and oCode are parallel arrays, and
    ''' oSelect is an index into them or -1. oMsg is non-empty only when validation stopped the
    ''' call, and in that case the arrays stay empty.
    ''' </summary>
    Public Sub Get_11_ServiceCodeList(iKaigoNaiyo As String, iCode As String, iIs2staffs As Boolean,
                                      iJigyosyoKasan As String, isサービス提供責任者減算 As Boolean, i日中の身体介護20分未満体制 As String,
                                      is緊急時訪問介護加算 As Boolean, iStartTime As Date, iEndTime As Date,
                                      ByRef oMeisyo() As String, ByRef oCode() As String, ByRef oSelect As Integer, ByRef oMsg As String)

        '------------------------------------
        Dim sKaigoMaster() As String = Get介護保険マスタ(iStartTime, "11")

        '------------------------------------
        ' 初期設定
        ReDim oMeisyo(-1)
        ' Outputs are reset first so that every early exit leaves empty arrays and no selection.
        ReDim oCode(-1)
        oSelect = -1
        oMsg = ""


        ' Only the first character is checked here: "1" means body/life care and "2" means escort
        ' boarding; anything else ends the call with a prompt.
        If Mid(iKaigoNaiyo, 1, 1) <> "1" And Mid(iKaigoNaiyo, 1, 1) <> "2" Then
            oMsg = "サービス区分（「身体生活」か「通院乗降」）を選択してください"
            Exit Sub
        End If

        ' 時間数
        Dim iMin As Integer = CInt(Fix((DateDiff(DateInterval.Minute, iStartTime, iEndTime) + 29) / 30)) * 30 ' 時間

        ' Times are validated only for 身体生活. 通院乗降
        ' accepts any length.
        If Mid(iKaigoNaiyo, 1, 1) <> "2" Then
            ' The isNullDate checks come first so that an unset time is reported as missing rather
            ' than as a contradiction.
            If FCLib.mAdo.isNullDate(iStartTime) Then
                oMsg = "開始時間を指定してください"

            ElseIf FCLib.mAdo.isNullDate(iEndTime) Then
                oMsg = "終了時間を指定してください"

            ElseIf iStartTime = iEndTime OrElse iMin > 900 OrElse iMin < 0 Then
                ' iMin is the visit length rounded up to whole 30-minute units, e.g. 45 minutes
                ' gives Fix(74/30)=2, so 60. More than 900 minutes, or a start equal to the end,
                ' is rejected. Because Fix truncates toward zero, only a span of -59 minutes or
                ' less gives a negative iMin.
                oMsg = "開始時間と終了時間が矛盾しています"

            End If

            ' Any of the three messages stops the call before any master row is read.
            If "" <> oMsg Then Exit Sub

        End If

        Dim s加算 As String = ""
        Dim s減算 As String = ""
        Dim s人数 As String = ""
        Dim s夜間 As String = ""
        Dim s事業所 As String = ""
        Dim s日中の身体介護20分未満 As String = ""

        Dim s特定 As String = "　"


        ' The tier value must convert to 1–5. A value of 1 leaves s事業所 empty (no office addition),
        ' while 2–5 map to the suffixes ・Ⅰ to ・Ⅳ that rows are later matched against.
        If 1 <= FCLib.fc.ToInt(iJigyosyoKasan, False) And FCLib.fc.ToInt(iJigyosyoKasan, False) <= 5 Then
            If FCLib.fc.ToInt(iJigyosyoKasan, False) = 2 Then
                s事業所 = "・Ⅰ"
            ElseIf FCLib.fc.ToInt(iJigyosyoKasan, False) = 3 Then
                s事業所 = "・Ⅱ"
            ElseIf FCLib.fc.ToInt(iJigyosyoKasan, False) = 4 Then
                s事業所 = "・Ⅲ"
            ElseIf FCLib.fc.ToInt(iJigyosyoKasan, False) = 5 Then
                s事業所 = "・Ⅳ"
            End If

        Else
            ' Any other tier value ends the call with this prompt.
            oMsg = "特定事業所加算を選択してください"
            Exit Sub
        End If

        ' 生活援助 ※夜間・深夜加算の判定とは別物-----------------
        Dim gIsサービス提供時間が20分未満OK As Boolean = True
        ' 生活援助 ----------------------------

        Dim gIsサービス提供時間が20分未満OK_日中の身体介護20分未満体制 As Boolean = (2 = FCLib.fc.ToInt(i日中の身体介護20分未満体制, False) OrElse 3 = FCLib.fc.ToInt(i日中の身体介護20分未満体制, False))

        ' The reduction suffix text depends on the start date, so the same helper is called again
        ' whenever rows are tested for it.
        If isサービス提供責任者減算 Then
            s減算 = "・" & Get訪問介護_サービス提供責任者減算_文字列(iStartTime)
        End If

        If iIs2staffs Then
            s人数 = "・２人"
        End If

        ' 夜：早朝（06:00～08:00）・夜間（18:00～22:00）  深：深夜（22:00～06:00）
        Dim s開始時間 As String = FCLib.fc.d日付関係.時間HM(iStartTime, False)
        ' Only the start time is used, as an "HH:MM" string compared lexically: 07:30 or 19:00
        ' gives ・夜, 23:15 or 03:00 gives ・深, and 12:00 leaves the band empty.
        If ("06:00" <= s開始時間 AndAlso s開始時間 < "08:00") OrElse ("18:00" <= s開始時間 AndAlso s開始時間 < "22:00") Then
            s夜間 = "・夜"
        ElseIf ("22:00" <= s開始時間 AndAlso s開始時間 < "24:00") OrElse ("00:00" <= s開始時間 AndAlso s開始時間 < "06:00") Then
            s夜間 = "・深"
        End If

        ' This test converts the whole iKaigoNaiyo to a number, unlike the first-character check
        ' above. Only a value equal to 2 takes the escort-boarding branch; everything else takes
        ' the body/life branch.
        If FCLib.fc.ToInt(iKaigoNaiyo, False) = 2 Then ' iKaigoNaiyo **** 通院等乗降介助（通院乗降） ****
            '-------------------
            ' １分で可
            '-------------------

            Dim sZenkan(2) As String
            ' sZenkan runs from most to least specific band, and ZenkanIndex starts the search at
            ' the visit's own band. ・深 tries 深, then 夜, then no band; ・夜 tries 夜, then no band; a
            ' daytime visit tries only the plain name.
            sZenkan(0) = "・深"
            sZenkan(1) = "・夜"
            sZenkan(2) = ""

            Dim ZenkanIndex As Integer = 0

            If sZenkan(1) = s夜間 Then
                ZenkanIndex = 1
            ElseIf sZenkan(2) = s夜間 Then
                ZenkanIndex = 2
            End If

            ' 「・夜」を省いたタイプですがあった場合優先
            ReDim oMeisyo(-1)
            ReDim oCode(UBound(oMeisyo))

            ' Each pass appends at most one entry (the first matching row, then Exit For), so the
            ' list holds one code per band tried, in that order.
            For i As Integer = ZenkanIndex To sZenkan.Length - 1

                Dim s種類 As String = "通院等乗降介助" & s減算 & s加算 & sZenkan(i) & s事業所
                For Each s行 In sKaigoMaster

                    ' The built name must match the row text from character 12, where the name
                    ' starts after the four-character code. This is a prefix match, so a row whose
                    ' name goes on past s種類 still matches.
                    If s種類 = Mid(s行, 12, Len(s種類)) Then
                        ' Whether a row carries the reduction marker must agree with the request
                        ' in both directions.
                        If "" = s減算 AndAlso 0 < InStr(s行, "・" & Get訪問介護_サービス提供責任者減算_文字列(iStartTime)) Then Continue For
                        If "" <> s減算 AndAlso 0 = InStr(s行, "・" & Get訪問介護_サービス提供責任者減算_文字列(iStartTime)) Then Continue For

                        ' A daytime visit never takes a banded row, an early/night visit never
                        ' takes a late-night row, and a late-night visit accepts either.
                        If "" = s夜間 AndAlso (0 < InStr(s行, "・夜") OrElse 0 < InStr(s行, "・深")) Then Continue For
                        If "・夜" = s夜間 AndAlso 0 < InStr(s行, "・深") Then Continue For

                        ' The first row found, which belongs to the most specific band available,
                        ' becomes the default selection.
                        If 0 > UBound(oMeisyo) Then oSelect = 0

                        ReDim Preserve oMeisyo(UBound(oMeisyo) + 1)
                        oMeisyo(UBound(oMeisyo)) = s種類

                        ' oCode is resized to oMeisyo's bound so the two arrays stay parallel; the
                        ' code is the row's first four characters.
                        ReDim Preserve oCode(UBound(oMeisyo))
                        oCode(UBound(oCode)) = Mid(s行, 1, 4)
                        Exit For
                    End If
                Next


            Next

            ' コード指定がある場合、随時探す
            If "" <> iCode Then
                ' An explicit code overrides the default only when it is among the found entries;
                ' otherwise the default stays.
                For i As Integer = 0 To oCode.Length - 1
                    If iCode = oCode(i) Then
                        oSelect = i
                        Exit For
                    End If
                Next
            End If

            ' Mid(iKaigoNaiyo, 1, 1) = "1" **** 身体介護/生活援助（身体・生活） ****
        Else
            ' i20分不足 is a one-minute tolerance used in the length tests below. It is 0 when
            ' Isサービス提供時間_以上(11) holds and 1 otherwise.
            Dim i20分不足 As Integer = 1 ' サービス提供時間が基準に満たない、

            If Isサービス提供時間_以上(11) Then
                i20分不足 = 0
            End If

            ' Rows whose minute window fits the visit go to the first list, and other rows that
            ' pass the filters go to the second. Both are kept, and they are flagged True or False
            ' when the combined list is built.
            Dim lstServiceCodeList_候補 As New List(Of String)
            Dim lstServiceCodeList_次候補 As New List(Of String)
            For Each s行 In sKaigoMaster

                '-------------------

                Dim iIndex_iSvTime_min As Integer = Math.Max(0, DateDiff(DateInterval.Minute, iStartTime, iEndTime)) ' 時間
                ' iMin (rounded up to 30-minute units) only serves as the default h_saveEndTime.
                ' The 身体介護N branch and a plain 身N name keep that default; the other branches
                ' replace it with the exact minutes in iIndex_iSvTime_min, which is clamped at 0.
                iMin = CInt(Fix((DateDiff(DateInterval.Minute, iStartTime, iEndTime) + 29) / 30)) * 30 ' 時間

                '-------------------
                ' コード
                Dim blnSeekOK As Boolean = (0 < InStr(s行, "・Ⅰ") OrElse 0 < InStr(s行, "・Ⅱ") OrElse 0 < InStr(s行, "・Ⅲ") OrElse 0 < InStr(s行, "・Ⅳ"))

                ' With no tier selected, rows carrying any of ・Ⅰ–・Ⅳ are dropped; with a tier
                ' selected, rows lacking that exact marker are dropped.
                If "" = s事業所 AndAlso blnSeekOK Then Continue For
                If "" <> s事業所 AndAlso 0 = InStr(s行, s事業所) Then Continue For

                ' The same presence-must-agree rule applies to the reduction marker and to ・２人.
                If "" = s減算 AndAlso 0 < InStr(s行, "・" & Get訪問介護_サービス提供責任者減算_文字列(iStartTime)) Then Continue For
                If "" <> s減算 AndAlso 0 = InStr(s行, "・" & Get訪問介護_サービス提供責任者減算_文字列(iStartTime)) Then Continue For

                If "" = s人数 AndAlso 0 < InStr(s行, "・２人") Then Continue For
                If "" <> s人数 AndAlso 0 = InStr(s行, "・２人") Then Continue For

                ' Late-night visits keep every band here; rows lacking the visit's own band are
                ' moved to the secondary list further down rather than dropped.
                If "" = s夜間 AndAlso (0 < InStr(s行, "・夜") OrElse 0 < InStr(s行, "・深")) Then Continue For
                If "・夜" = s夜間 AndAlso 0 < InStr(s行, "・深") Then Continue For

                '------------------------------------


                Dim 身体1 As Integer = 0

                Dim saveIncotti As Integer = 0
                Dim save123 As Integer = 0
                Dim save_kihon As Integer = 0

                Dim sサービス名 As String = Trim(Mid(s行, 12))

                ' When the exact length is at most 19 + i20分不足 minutes, only names containing both
                ' a full-width ０ and 身 survive. For example, 18 minutes keeps 身０ rows and drops 身１
                ' or 生活 rows.
                If 19 + i20分不足 >= iIndex_iSvTime_min Then
                    If 0 < InStr(sサービス名, "０") Then
                    Else
                        Continue For
                    End If
                End If
                If 0 = InStr(sサービス名, "身") AndAlso 19 + i20分不足 >= iIndex_iSvTime_min Then Continue For

                ' 基本 区分用
                Dim s区分 As String = FCLib.fc.s文字関係.Mid_指定文字直前まで(sサービス名, "・")
                ' s区分 is the name up to the first ・, shortened so that 身体介護 or 身体 becomes 身 and
                ' 生活援助 or 生活 becomes 生; e.g. "身体介護１生活援助２" becomes "身１生２". The long forms are
                ' replaced first so that no stray 介護 or 援助 remains.
                s区分 = Replace(Replace(Replace(Replace(s区分, "身体介護", "身体"), "身体", "身"), "生活援助", "生活"), "生活", "生")

                ' ＜一体型のコード＞

                Dim i身体開始MIN As Integer = -1
                ' Each branch below sets body and life minute ranges (-1 means unused, 999 means
                ' open-ended) for the display text and the fit tests. It also sets 身体1 and
                ' save_kihon, whose sum 身体合計 is the minimum length used by the non-以上 test.
                Dim i身体終了MAX As Integer = -1
                Dim i生活開始MIN As Integer = -1
                Dim i生活終了MAX As Integer = -1
                Dim h_saveEndTime As Integer = iMin

                ' 身０ rows (body care under 20 minutes, range 1–20) combine with life support only
                ' under the emergency addition. In daytime they are kept only when the 20-minute
                ' setting is 2 or 3.
                If "身０" = Mid(s区分, 1, 2) Then
                    If "生" = Mid(s区分, 4, 1) AndAlso Not is緊急時訪問介護加算 Then Continue For ' 生活援助 緊急時訪問介護加算がない場合　予約単位数と実績単位数に差がないので、一体型は対象外
                    If "" = s夜間 AndAlso Not gIsサービス提供時間が20分未満OK_日中の身体介護20分未満体制 Then Continue For


                    身体1 = 1


                    '---------------
                    saveIncotti = 身体1

                    save123 = 20
                    i身体開始MIN = saveIncotti
                    i身体終了MAX = save123

                    '------------
                    If is緊急時訪問介護加算 Then ' 緊急時訪問介護加算なしの人は、201のみのデータある
                        ' Under the emergency addition the life part adds its range and base; e.g.
                        ' 身０生１ with tolerance 1 gives 身体1 = 1 and save_kihon = 21, so 身体合計 = 22.
                        Select Case Mid(s区分, 4)
                            Case "生１"
                                save_kihon = 20 + i20分不足
                                saveIncotti = saveIncotti + (save_kihon - i20分不足)
                                save123 = saveIncotti + 25
                                i生活開始MIN = 20 '表示用
                                i生活終了MAX = 45 '表示用

                            Case "生２"
                                save_kihon = 45 + i20分不足
                                saveIncotti = saveIncotti + (save_kihon - i20分不足)
                                save123 = saveIncotti + 25
                                i生活開始MIN = 45 '表示用
                                i生活終了MAX = 70 '表示用

                            Case "生３"
                                save_kihon = 70 + i20分不足
                                saveIncotti = saveIncotti + (save_kihon - i20分不足)
                                save123 = -1
                                i生活開始MIN = 70 '表示用
                                i生活終了MAX = 999 '表示用
                            Case Else
                        End Select
                    End If
                    h_saveEndTime = iIndex_iSvTime_min

                ElseIf "身１生１" = s区分 Then
                    身体1 = 20

                    ' 身１生N covers body 20–30 plus life 20–45, 45–70 or 70 and up. With tolerance
                    ' 1, 身１生１ gives 身体合計 = 20 + 21 = 41, so under the non-以上 test a 40-minute
                    ' visit drops it and a 41-minute visit keeps it.
                    save_kihon = 20 + i20分不足
                    saveIncotti = 身体1 + (save_kihon - i20分不足)
                    save123 = saveIncotti + 25
                    h_saveEndTime = iIndex_iSvTime_min
                    i身体開始MIN = 20
                    i身体終了MAX = 30

                    i生活開始MIN = 20 '表示用
                    i生活終了MAX = 45 '表示用

                ElseIf "身１生２" = s区分 Then
                    身体1 = 20

                    save_kihon = 45 + i20分不足
                    saveIncotti = 身体1 + (save_kihon - i20分不足)
                    save123 = saveIncotti + 25
                    h_saveEndTime = iIndex_iSvTime_min
                    i身体開始MIN = 20
                    i身体終了MAX = 30

                    i生活開始MIN = 45 '表示用
                    i生活終了MAX = 70 '表示用

                ElseIf "身１生３" = s区分 Then
                    身体1 = 20

                    save_kihon = 70 + i20分不足
                    saveIncotti = 身体1 + (save_kihon - i20分不足)
                    save123 = -1
                    h_saveEndTime = iIndex_iSvTime_min
                    i身体開始MIN = 20
                    i身体終了MAX = 30

                    i生活開始MIN = 70 '表示用
                    i生活終了MAX = 999 '表示用


                ElseIf "身１" = s区分 Then
                    ' 身１
                    身体1 = 20
                    ' A plain 身１ covers body 20–30 with no life part, so save_kihon stays 0 and
                    ' 身体合計 = 20.
                    saveIncotti = 20
                    save123 = 30
                    h_saveEndTime = iIndex_iSvTime_min
                    i身体開始MIN = 20
                    i身体終了MAX = 30

                ElseIf InStr(sサービス名, "身体介護") > 0 Then
                    身体1 = FCLib.fc.ToInt(StrConv(Mid(sサービス名, 5, 1), vbNarrow), False) * 30
                    ' For names spelled 身体介護N, the full-width digit at character 5 times 30 gives
                    ' the upper bound and 30 less gives the lower, e.g. 身体介護２ gives 30–60; a name
                    ' containing ９ is open-ended. Since h_saveEndTime keeps the rounded-up iMin, a
                    ' 35-minute visit (iMin 60) passes the 身体合計 = 60 test.
                    saveIncotti = 身体1 - 30
                    save123 = saveIncotti + 30

                    If InStr(sサービス名, "９") > 0 Then
                        i身体開始MIN = saveIncotti
                        i身体終了MAX = 999
                    Else
                        i身体開始MIN = saveIncotti
                        i身体終了MAX = save123
                    End If

                ElseIf Mid(sサービス名, 1, 5) = "生活援助２" OrElse Mid(sサービス名, 1, 3) = "生活２" Then

                    ' 生活援助２ or 生活２ covers 20–45 minutes and 生活援助３ or 生活３ covers 45 and up; 身体1
                    ' stays 0, so only the life base counts.
                    save_kihon = 20 + i20分不足
                    saveIncotti = save_kihon - i20分不足
                    save123 = saveIncotti + 25
                    h_saveEndTime = iIndex_iSvTime_min
                    i生活開始MIN = 20 '表示用
                    i生活終了MAX = 45 '表示用

                ElseIf Mid(sサービス名, 1, 5) = "生活援助３" OrElse Mid(sサービス名, 1, 3) = "生活３" Then

                    save_kihon = 45 + i20分不足
                    saveIncotti = save_kihon - i20分不足
                    save123 = -1
                    h_saveEndTime = iIndex_iSvTime_min
                    i生活開始MIN = 45 '表示用
                    i生活終了MAX = 999 '表示用

                ElseIf InStr(sサービス名, "身") > 0 Then

                    ' Other names containing 身 are read in the shortened form: the digit after 身
                    ' times 30 gives the body bound, e.g. 身２ gives 30–60 and 身９ gives 240 and up.
                    Dim extract As String = Replace(Replace(sサービス名, "身体", "身"), "生活", "生")
                    身体1 = FCLib.fc.ToInt(StrConv(Mid(extract, 2, 1), vbNarrow), False) * 30

                    If InStr(extract, "身９") > 0 Then
                        saveIncotti = 身体1
                        save123 = -1
                        i身体開始MIN = saveIncotti - 30
                        i身体終了MAX = 999
                    Else
                        saveIncotti = 身体1 - 30
                        save123 = saveIncotti + 30
                        i身体開始MIN = saveIncotti
                        i身体終了MAX = save123
                    End If


                    ' With a life part, 身体1 drops by 30 to the body lower bound before the life
                    ' base is added. For example, 身２生１ with tolerance 1 gives 身体1 = 30 and
                    ' save_kihon = 21, so 身体合計 = 51. A life digit other than 1–3 triggers the
                    ' assertion.
                    If Mid(extract, 3, 1) = "生" Then


                        If InStr(extract, "身９") > 0 Then
                            身体1 = 身体1 - 30
                        Else
                            身体1 = 身体1 - 30

                        End If

                        h_saveEndTime = iIndex_iSvTime_min

                        Dim tmp生 As Integer = FCLib.fc.ToInt(StrConv(Mid(extract, 4, 1), vbNarrow), False)
                        If 1 = tmp生 Then
                            save_kihon = 20 + i20分不足


                            i生活開始MIN = 20 '表示用
                            i生活終了MAX = 45 '表示用

                        ElseIf 2 = tmp生 Then
                            save_kihon = 45 + i20分不足

                            i生活開始MIN = 45 '表示用
                            i生活終了MAX = 70 '表示用

                        ElseIf 3 = tmp生 Then
                            save_kihon = 70 + i20分不足

                            i生活開始MIN = 70 '表示用
                            i生活終了MAX = 999 '表示用

                        Else
                            FCLib.fc._Assert(False, "11.訪問介護 「生活援助」サービスコードエラー - " & sサービス名)
                        End If

                        saveIncotti = 身体1 + (save_kihon - i20分不足)
                        save123 = saveIncotti + 25

                        If 3 = tmp生 Then
                            save123 = -1
                        End If


                    Else

                    End If

                Else
                    ' Names matching none of the forms above are skipped.
                    Continue For
                End If

                '-------------------
                Dim 身体合計 As Integer = 身体1 + save_kihon


                ' Two fit tests exist. When Isサービス提供時間_以上(11) holds, a row stays if the sum of its
                ' range starts is at most the exact length (身１生１: 20 + 20 = 40, so 40 minutes
                ' keeps it). Otherwise h_saveEndTime must reach 身体合計.
                If Isサービス提供時間_以上(11) Then

                    Dim iTotalTime As Integer = 0

                    If 0 <= i身体開始MIN Then iTotalTime += i身体開始MIN
                    If 0 <= i生活開始MIN Then iTotalTime += i生活開始MIN

                    If iTotalTime <= iIndex_iSvTime_min Then

                    Else
                        Continue For
                    End If
                Else

                    If h_saveEndTime < 身体合計 Then Continue For

                End If


                ' The name is padded with full-width spaces to 12 characters (one space if it is
                ' already 12 or longer) so that the minute text appended after it lines up.
                Dim outputMin As String
                outputMin = "　　　　　　　　　　　　"
                If 0 < Len(outputMin) - Len(sサービス名) Then
                    outputMin = Mid(outputMin, 1, Len(outputMin) - Len(sサービス名))
                Else
                    outputMin = "　"
                End If

                ' Minute text is added only when iKaigoNaiyo is 1, e.g. "身体( 20～ 30分)・生活( 20～
                ' 45分)". A missing body part is replaced by nine full-width spaces and a missing
                ' life part by eight, and open ranges read "N分以上".
                If 1 = FCLib.fc.ToInt(iKaigoNaiyo, False) Then
                    If 999 = i身体終了MAX Then
                        outputMin = outputMin & String.Format("身体({0}分以上 )", i身体開始MIN)
                    Else
                        If 0 < i身体開始MIN Then
                            outputMin = outputMin & String.Format("身体({0,3}～{1,3}分)", i身体開始MIN, i身体終了MAX)
                        Else
                            '身体じゃない
                        End If

                    End If

                    If 0 < i生活開始MIN Then

                        If 0 < i身体開始MIN Then
                            outputMin = outputMin & "・"
                        Else
                            outputMin = outputMin & "　　　　　　　　　"
                        End If


                        If 999 = i生活終了MAX Then
                            outputMin = outputMin & String.Format("生活({0}分以上)", i生活開始MIN)
                        ElseIf 0 < i生活開始MIN Then
                            outputMin = outputMin & String.Format("生活({0,2}～{1,2}分)", i生活開始MIN, i生活終了MAX)
                        End If

                    ElseIf 0 < i身体開始MIN Then
                        outputMin = outputMin & "　　　　　　　　"
                        '---------------------
                    End If


                    '-------
                    If 0 < i身体開始MIN OrElse 0 < i生活開始MIN Then
                        '---------------------
                        Dim pint合計開始時間 As Integer = 0

                        If 0 < i身体終了MAX AndAlso i身体終了MAX < 999 Then
                            pint合計開始時間 = pint合計開始時間 + i身体終了MAX
                        ElseIf 999 = i身体終了MAX Then
                            pint合計開始時間 = pint合計開始時間 + i身体開始MIN
                        End If

                        If 0 < i生活終了MAX AndAlso i生活終了MAX < 999 Then
                            pint合計開始時間 = pint合計開始時間 + i生活終了MAX
                        ElseIf 999 = i生活終了MAX Then
                            pint合計開始時間 = pint合計開始時間 + i生活開始MIN
                        End If

                        Dim s_temp_以上 As String = ""

                        If 999 = i身体終了MAX AndAlso 0 > i生活開始MIN Then
                            s_temp_以上 = "以上"
                        ElseIf 999 <> i生活終了MAX Then
                        Else
                            s_temp_以上 = "以上"

                        End If

                    End If
                    '---------------------
                End If


                Dim s予約単位数 As Integer = CInt(Fix((身体合計 + 29) / 30)) * 30


                ' A banded visit whose row lacks that band marker goes straight to the secondary
                ' list, e.g. a late-night visit matched against a ・夜 row or a plain row.
                If "" <> s夜間 AndAlso 0 = InStr(s行, s夜間) Then
                    lstServiceCodeList_次候補.Add(s行 & outputMin)

                Else

                    ' The window runs from the sum of range starts to the sum of range ends, and
                    ' an open life end counts as its start + 25. The visit length minus the
                    ' tolerance must fall inside it: 身１生１ spans 40–75, so a 44-minute visit (43
                    ' after tolerance) is primary and an 80-minute visit is secondary.
                    Dim iBitei_min As Integer = 0
                    Dim iBitei_max As Integer = 0

                    If 0 <= i身体開始MIN Then iBitei_min = iBitei_min + i身体開始MIN
                    If 0 <= i生活開始MIN Then iBitei_min = iBitei_min + i生活開始MIN

                    If 0 < i身体終了MAX Then iBitei_max = iBitei_max + i身体終了MAX
                    If 0 < i生活終了MAX Then
                        If 999 = i生活終了MAX Then
                            iBitei_max = iBitei_max + (i生活開始MIN + 25)
                        Else
                            iBitei_max = iBitei_max + i生活終了MAX
                        End If
                    End If


                    Dim iMin_20分不足 As Integer = iIndex_iSvTime_min - i20分不足

                    If iBitei_min <= iMin_20分不足 AndAlso iMin_20分不足 <= iBitei_max Then
                        lstServiceCodeList_候補.Add(s行 & outputMin)
                    Else
                        lstServiceCodeList_次候補.Add(s行 & outputMin)
                    End If

                End If
                '-----------
            Next

            ' まず候補にあるコードリストを追加する
            g訪問介護_候補リスト = New List(Of c吹き出し_月間_11_訪問介護.cサービスコード検索リスト)
            ' Both lists are copied into the global list with the code (first four characters),
            ' the name with its minute text, the band without ・, and a primary flag, then sorted
            ' using the comparer instance.
            For Each s行 In lstServiceCodeList_候補
                Call c吹き出し_月間_11_訪問介護.cサービスコード検索リスト.s_Add(g訪問介護_候補リスト, Mid(s行, 1, 4), Mid(s行, 12), Replace(s夜間, "・", ""), True, -1, -1)
            Next
            For Each s行 In lstServiceCodeList_次候補
                Call c吹き出し_月間_11_訪問介護.cサービスコード検索リスト.s_Add(g訪問介護_候補リスト, Mid(s行, 1, 4), Mid(s行, 12), Replace(s夜間, "・", ""), False, -1, -1)
            Next
            g訪問介護_候補リスト.Sort(New c吹き出し_月間_11_訪問介護.cサービスコード検索リスト)


            ' The output arrays mirror the sorted global list. If iCode appears more than once,
            ' the last index wins because the loop does not stop.
            ReDim oCode(g訪問介護_候補リスト.Count - 1)
            ReDim oMeisyo(UBound(oCode))
            Dim lstFor As cFor(Of c吹き出し_月間_11_訪問介護.cサービスコード検索リスト)
            lstFor = New cFor(Of c吹き出し_月間_11_訪問介護.cサービスコード検索リスト)(g訪問介護_候補リスト, cFor(Of c吹き出し_月間_11_訪問介護.cサービスコード検索リスト).en処理順.先頭から)
            For Each row As c吹き出し_月間_11_訪問介護.cサービスコード検索リスト In lstFor

                oCode(lstFor._pInt処理中Index) = row.コード
                oMeisyo(lstFor._pInt処理中Index) = row.名称
                If row.コード = iCode Then
                    oSelect = lstFor._pInt処理中Index
                End If
            Next

            ' A direct code match ends the call.
            If -1 < oSelect Then Exit Sub

            ' Otherwise the master name of "11" & iCode is cut at its first ・ and rebuilt with the
            ' current suffixes. This maps a code from another band, tier or staff count to the
            ' equivalent entry here, and the first candidate whose bare name equals the rebuilt
            ' name is selected.
            If oSelect = -1 OrElse 0 = InStr(oMeisyo(oSelect), s夜間) Then
                Dim s As String = ""
                Dim i As Integer = 0
                GetKaigoMasterNameAndTanniSu(iStartTime, "11" & iCode, s, i, Nothing, "")


                Dim ss() As String = Split(s, "・")
                ' The split result is padded or trimmed to five elements so that ss(0) can always
                ' be read.
                ReDim Preserve ss(5 - 1)
                s = ss(0)
                s = s & s減算 & s加算 & s人数 & s夜間 & s事業所

                lstFor = New cFor(Of c吹き出し_月間_11_訪問介護.cサービスコード検索リスト)(g訪問介護_候補リスト, cFor(Of c吹き出し_月間_11_訪問介護.cサービスコード検索リスト).en処理順.先頭から)
                For Each row As c吹き出し_月間_11_訪問介護.cサービスコード検索リスト In lstFor
                    ' Cutting at the first full-width space, then the first half-width space,
                    ' removes the padding and minute text added earlier, leaving the bare name for
                    ' comparison.
                    Dim s候補名称 As String = FCLib.fc.s文字関係.Mid_指定文字直前まで(row.名称, "　")
                    s候補名称 = FCLib.fc.s文字関係.Mid_指定文字直前まで(s候補名称, " ")

                    If s = s候補名称 Then
                        oSelect = lstFor._pInt処理中Index
                        Exit For
                    End If
                Next
            End If

        End If


    End Sub


End Module
