' Reads the type-11 service master for a visit's start date and, for one service code, returns
' either its name and unit count or its split into body-care, life-assistance and boarding
' minutes. Both routines match the code, taken from its third character onward, against the first
' four characters of each master record. They then read fixed positions of that record: units at
' characters 6–10, and the name from character 12 or after the last comma. The unit routine
' recomputes units only for long body-care entries, while the time routine parses level digits out
' of the name text.
Option Strict Off
Option Explicit On

Imports FCLib

Partial Module Ver4対応_サービスコード

    Public Sub GetKaigoMasterNameAndTanniSu_訪問介護専用( _
        ByVal code As String, _
        ByVal 実サービス時間数 As Integer, _
        ByVal kaisiDateTime As DateTime, _
        ByVal syuryoDateTime As DateTime, _
        ByRef oMeisyo As String, _
        ByRef oTanniSu As Integer _
    )
        ' Outputs are cleared first so that an unmatched code leaves an empty name, which the
        ' assertion at the end reports.
        oMeisyo = ""
        oTanniSu = 0

        Dim masters() As String = Get介護保険マスタ(kaisiDateTime, "11")

        ' Before October 2019 (YYYYMM below 201910) the base for the long body-care recalculation
        ' is 575 units; from then on it is 577.
        Dim b As Boolean = FCLib.fc.d日付関係.西暦YM_Int(kaisiDateTime) < 201910

        Dim iTanniSU As Integer = 0
        Dim iJikan As Integer = 0
        For i As Integer = 0 To UBound(masters)
            If Mid(code, 3) = Mid(masters(i), 1, 4) Then
                iTanniSU = fc.ToInt(Mid(masters(i), 6, 5), False)
                ' Only the first occurrence is replaced each time, so 身体介護９ and 身体９ both collapse
                ' to 身９, the marker for the long body-care entries whose units are recomputed from
                ' the visit length.
                Dim sWork As String = Replace(masters(i), "身体介護", "身体", 1, , vbBinaryCompare)
                sWork = Replace(sWork, "身体", "身", 1, , vbBinaryCompare)
                If mAdo.isNullDate(kaisiDateTime) Or mAdo.isNullDate(syuryoDateTime) Then
                Else
                    If InStr(sWork, "身９") > 0 Then
                        iJikan = DateDiff(DateInterval.Minute, kaisiDateTime, syuryoDateTime)
                        Dim sWorkSeikatu As String = Mid(masters(i), 12)
                        ' A positive actual service time overrides the minutes between start and
                        ' end.
                        If 実サービス時間数 > 0 Then
                            iJikan = 実サービス時間数
                        End If
                        '2012/6
                        '訪問介護の時間区切りも前段と同じにし、
                        'FDB＝60分、11～70分=60分＋30分、71～ 130分=120分＋30分、130～190分は
                        '３回分にするように仕様変更。機能一覧NOも1.233.5.を設定
                        If 2 = fc.ToInt(mCashManager.m初期値情報.時間区切り_11_未満_以上, False) Then
                            ' When the time-division setting is 2, one extra minute pushes an
                            ' exact multiple of 30 into the next half-hour, e.g. 60 minutes is
                            ' charged as 90.
                            iJikan += 1
                        End If

                        Dim sTani As Integer = 575
                        If b = False Then
                            sTani = 577
                        End If
                        Dim iSihinTouKoutiku As Integer = 83
                        Dim iSeikatuNoudou As Integer = 66

                        Dim strConv As String = Replace(sWorkSeikatu, "生活", "生", 1, , vbBinaryCompare)
                        Dim SeikatuKasanTani As Integer = 0

                        ' Each life-assistance level adds 66 units per level and removes its own
                        ' minutes (20, 45 or 70) from the time charged at the body-care rate.
                        If InStr(strConv, "生１") > 0 Then
                            SeikatuKasanTani = iSeikatuNoudou * 1
                            iJikan = iJikan - 20

                        ElseIf InStr(strConv, "生２") > 0 Then

                            SeikatuKasanTani = iSeikatuNoudou * 2
                            iJikan = iJikan - 45
                        ElseIf InStr(strConv, "生３") > 0 Then
                            SeikatuKasanTani = iSeikatuNoudou * 3
                            iJikan = iJikan - 70
                        End If

                        ' Minutes are rounded up to a multiple of 30, and every half-hour beyond
                        ' 90 adds 83 units to the base: 100 minutes before October 2019 gives 120,
                        ' so 575 + 1 × 83 = 658.
                        iJikan = CInt(Fix((iJikan + 29) / 30)) * 30
                        iTanniSU = sTani + (((iJikan - 90) / 30) * iSihinTouKoutiku)

                        iTanniSU += SeikatuKasanTani

                        ' Reductions and surcharges run in this order, each rounded half up with
                        ' Fix(x + 0.5); because every step rounds the previous result, reordering
                        ' them can change the total.
                        If InStr(masters(i), "・" & Get訪問介護_サービス提供責任者減算_文字列(kaisiDateTime)) > 0 Then
                            iTanniSU = Fix((iTanniSU * 70) / 100 + 0.5)
                        End If
                        If InStr(masters(i), "・同") > 0 Then
                            iTanniSU = Fix((iTanniSU * 90) / 100 + 0.5)
                        End If

                        If InStr(masters(i), "・２人") > 0 Then
                            iTanniSU *= 2
                        End If

                        '2012/6
                        '20時～22時30分（1割増、1.25）、（深）は国互換ではサポートしない
                        If InStr(masters(i), "・夜") > 0 Then
                            iTanniSU = Fix((iTanniSU * 125) / 100 + 0.5)
                        ElseIf InStr(masters(i), "・深") > 0 Then
                            iTanniSU = Fix((iTanniSU * 150) / 100 + 0.5)
                        End If

                        ' Only the first of the Ⅰ–Ⅳ markers found is applied.
                        If InStr(masters(i), "・Ⅰ") > 0 Then
                            iTanniSU = Fix((iTanniSU * 120) / 100 + 0.5)
                        ElseIf InStr(masters(i), "・Ⅱ") > 0 Then
                            iTanniSU = Fix((iTanniSU * 110) / 100 + 0.5)
                        ElseIf InStr(masters(i), "・Ⅲ") > 0 Then
                            iTanniSU = Fix((iTanniSU * 110) / 100 + 0.5)
                        ElseIf InStr(masters(i), "・Ⅳ") > 0 Then
                            iTanniSU = Fix((iTanniSU * 105) / 100 + 0.5)
                        End If
                    End If

                End If

                ' The first matching record ends the search, returning either the master's unit
                ' count or the recomputed one.
                oTanniSu = iTanniSU
                oMeisyo = Mid(masters(i), 12)
                Exit Sub
            End If
        Next

        ' Reached only when no record matched, since a match returns above.
        Call fc._Assert(oMeisyo <> "", "単位数マスタから【11.訪問介護】サービスコードの名称の取得不可 - " & code)

    End Sub

    Public Sub GetKaigoMaster_11_ServiceJikan(ByVal iCode As String, ByVal iKaisiDateTime As DateTime, ByVal iSyuryoDateTime As DateTime, _
           ByRef oSintaiJikan As Integer, ByRef oSeikatuJikan As Integer, _
           ByRef oJokoJikan As Integer)

        Dim oKaigoJikan As Long

        oSintaiJikan = 0
        oSeikatuJikan = 0
        oJokoJikan = 0

        Dim masters() As String = Get介護保険マスタ(iKaisiDateTime, "11")

        ' Unlike the unit lookup, this loop does not stop at a match, so a later record with the
        ' same code overwrites the outputs.
        For i As Integer = 0 To UBound(masters)
            If Mid(iCode, 3) = Mid(masters(i), 1, 4) Then

                If InStr(masters(i), "乗") > 0 Then

                    ' Boarding entries are fixed at 30 minutes and set no other time.
                    oJokoJikan = 30

                ElseIf fc.ToInt(Mid(masters(i), 6, 5), False) > 0 Or _
                    mAdo.isNullDate(iKaisiDateTime) Then
                    ' For a master with units, or with no start date, times come from level digits
                    ' in the name after the last comma, narrowed from full width before
                    ' conversion.
                    Dim sWork As String = Mid(masters(i), InStrRev(masters(i), ",") + 1)

                    If 0 < InStr(sWork, "身体介護") Then
                        ' The fifth character follows 身体介護; level 0 means 20 minutes, 1 means 30,
                        ' and higher levels 30 per level.
                        Dim sintai1 As Integer = fc.ToInt(StrConv(Mid(sWork, 5, 1), vbNarrow), False)
                        If 0 = sintai1 Then
                            oSintaiJikan = 20
                        ElseIf 1 = sintai1 Then
                            oSintaiJikan = 30
                        Else
                            oSintaiJikan = sintai1 * 30
                        End If
                    ElseIf 0 < InStr(sWork, "生活援助") OrElse "生活" = Mid(sWork, 1, 2) Then
                        sWork = Replace(sWork, "生活援助", "生活")
                        ' Level 2 gives 45 minutes and level 3 the 9999 marker; level 1 leaves the
                        ' life time at 0.
                        Dim seikatu1 As Integer = fc.ToInt(StrConv(Mid(sWork, 3, 1), vbNarrow), False)
                        If 2 = seikatu1 Then
                            oSeikatuJikan = 45
                        ElseIf 3 = seikatu1 Then
                            oSeikatuJikan = 9999

                        End If

                    ElseIf "身体" = Mid(sWork, 1, 2) OrElse "身" = Mid(sWork, 1, 1) Then
                        ' Here every occurrence is shortened, so in 身２生１ the body digit sits at
                        ' position 2 and the life digit at position 5.
                        sWork = Replace(sWork, "身体", "身")
                        sWork = Replace(sWork, "生活", "生")
                        '単位数の時間から身体時間、生活時間を求める
                        Dim iShintai As Integer = fc.ToInt(StrConv(Mid(sWork, 2, 1), vbNarrow), False)
                        oSintaiJikan = iShintai * 30
                        If "生" = Mid(sWork, 4, 1) Then
                            Dim iSeikatu As Integer = fc.ToInt(StrConv(Mid(sWork, 5, 1), vbNarrow), False)
                            If 1 = iSeikatu Then
                                oSeikatuJikan = 45
                            ElseIf 2 = iSeikatu Then
                                oSeikatuJikan = 70
                            ElseIf 3 = iSeikatu Then
                                oSeikatuJikan = 9999

                            End If
                        End If
                    End If
                Else
                    ' For a zero-unit master with a start date, the life time is its digit times
                    ' 30, and the body time is the rest of the visit rounded up to half-hours.
                    Dim sWork As String = Mid(masters(i), InStrRev(masters(i), ",") + 1)
                    If "生活" = Mid(sWork, 4, 2) Then
                        oSeikatuJikan = fc.ToInt(StrConv(Mid(sWork, 6, 1), vbNarrow), False) * 30
                    ElseIf "生" = Mid(sWork, 3, 1) Then
                        oSeikatuJikan = fc.ToInt(StrConv(Mid(sWork, 4, 1), vbNarrow), False) * 30
                    End If

                    oKaigoJikan = CInt(Fix((DateDiff(DateInterval.Minute, iKaisiDateTime, iSyuryoDateTime) + 29) / 30))
                    oKaigoJikan *= 30

                    '生活時間がある場合は、それを元に身体時間をだす
                    If (oSeikatuJikan > 0) And (oKaigoJikan - oSeikatuJikan > 270) Then
                        oSintaiJikan = 270
                        oSeikatuJikan = oKaigoJikan - oSintaiJikan
                    Else
                        oSintaiJikan = oKaigoJikan - oSeikatuJikan
                    End If

                End If
            End If
        Next

    End Sub

End Module
