' Decides how one planned row and one actual row of a service-provision sheet relate: equal,
' actual ordered first, or plan ordered first, returned as an en.マッチング_結果 value. isMatching is a
' single cascade of checks, each of which either settles the result and exits at once or falls
' through to the next, so the order of the checks is itself the ordering rule. Equality is tested
' first, then rows are separated by kind (option rows, the several addition rows, welfare
' equipment rows, period schedules), and only rows of the same kind reach the finer comparisons of
' codes, offices, dates and times. No state is kept between calls; the result depends only on the
' two rows and the two flags.
Option Explicit On
Imports FCLib.ex.Linq
Imports FcBackup.clsStreamingCompressedSerialization
Imports GrapeCity.ActiveReports.Document.Section
Imports FCLib
Imports FCLib.fc.d日付関係

Partial Public Class c請求_利用者情報
    ''' <summary>
    ''' Returns イコール when the rows count as the same entry, 実績が予定より小さい when the actual row should
    ''' come first and 予定が実績より小さい when the plan row should. is福祉用具_キー値で比較する lets welfare equipment
    ''' rows match on their linking key alone; isサービス種別 is handed to Equals_提供票 and also enables the
    ''' small multifunctional tie-breaks at the end.
    ''' </summary>
    Private Function isMatching(ByRef i予定_提供票 As c請求_基本, ByRef i実績_提供票 As c請求_基本, Optional is福祉用具_キー値で比較する As Boolean = True, Optional isサービス種別 As Boolean = False) As en.マッチング_結果
        Dim bl_予定_中山間_利用者 As Boolean
        Dim bl_実績_中山間_利用者 As Boolean
        Dim bl_予定_中山間_事業所 As Boolean
        Dim bl_実績_中山間_事業所 As Boolean
        Dim bl_予定_介護職員処遇改善加算行 As Boolean
        Dim bl_実績_介護職員処遇改善加算行 As Boolean
        Dim bl_予定_特地行 As Boolean
        Dim bl_実績_特地行 As Boolean
        Dim bl_予定_介護職員等特定処遇改善加算 As Boolean
        Dim bl_実績_介護職員等特定処遇改善加算 As Boolean
        Dim bl_予定_期間 As Boolean
        Dim bl_実績_期間 As Boolean
        Dim bl_予定_福祉用具 As Boolean
        Dim bl_実績_福祉用具 As Boolean

        isMatching = en.マッチング_結果.該当なし

        With i予定_提供票
            ' A plan row with both service code and office empty is treated as blank and reports
            ' the plan side as smaller before any equality test, whatever the actual row holds.
            If i予定_提供票.サービスコード = "" AndAlso i予定_提供票.FK_事業所 = "" Then
                isMatching = en.マッチング_結果.予定が実績より小さい
                Exit Function
            End If

            ' Equality is decided by Equals_提供票 before any ordering, so the ordering checks below
            ' only run for rows that are not equal by that test, apart from the two extra equality
            ' chances welfare equipment rows get just below.
            If .Equals_提供票(i実績_提供票, isサービス種別) Then
                isMatching = en.マッチング_結果.イコール
                Exit Function
            End If

            ' For welfare equipment plan rows there are two extra equality tests: the shared
            ' linking key when the caller allows it, then a field-by-field match including full
            ' start and end date-times, price, product and registration code. Failing both settles
            ' nothing; the row continues into the ordering checks.
            If .Is福祉用具 Then
                If is福祉用具_キー値で比較する Then
                    If .福祉用具用_提供票_予定と実績関連付けのためのキー = i実績_提供票.福祉用具用_提供票_予定と実績関連付けのためのキー Then
                        isMatching = en.マッチング_結果.イコール
                        Exit Function
                    End If
                End If

                ' Only the first two characters of サービス種類 are compared, so types that differ after
                ' that still match here.
                If Mid(.サービス種類, 1, 2) = Mid(i実績_提供票.サービス種類, 1, 2) AndAlso
               .FK_事業所 = i実績_提供票.FK_事業所 AndAlso
               .サービスコード = i実績_提供票.サービスコード AndAlso
               .サービス開始_日時 = i実績_提供票.サービス開始_日時 AndAlso
               .サービス終了_日時 = i実績_提供票.サービス終了_日時 AndAlso
               .福祉用具用_単価 = i実績_提供票.福祉用具用_単価 AndAlso
               .福祉用具用_商品コード = i実績_提供票.福祉用具用_商品コード AndAlso
               .福祉用具用_登録コード = i実績_提供票.福祉用具用_登録コード Then
                    isMatching = en.マッチング_結果.イコール
                    Exit Function
                End If
            End If

            ' Option rows sort ahead of non-option rows: an option actual against a regular plan
            ' makes the actual smaller, and the reverse makes the plan smaller.
            If .Isオプション行 = False AndAlso
            i実績_提供票.Isオプション行 = True Then
                isMatching = en.マッチング_結果.実績が予定より小さい
                Exit Function

            End If

            If .Isオプション行 = True AndAlso
            i実績_提供票.Isオプション行 = False Then
                isMatching = en.マッチング_結果.予定が実績より小さい
                Exit Function
            End If

            ' Each classification flag is read once per side; the paired checks below use them to
            ' keep rows of different kinds apart before any field is compared.
            bl_予定_期間 = .Is期間あり_スケジュール
            bl_実績_期間 = i実績_提供票.Is期間あり_スケジュール

            bl_予定_福祉用具 = .Is福祉用具
            bl_実績_福祉用具 = i実績_提供票.Is福祉用具

            bl_予定_特地行 = .Is特地加算行
            bl_実績_特地行 = i実績_提供票.Is特地加算行

            bl_予定_中山間_事業所 = .Is中山間地域_事業所加算行
            bl_実績_中山間_事業所 = i実績_提供票.Is中山間地域_事業所加算行

            bl_予定_中山間_利用者 = .Is中山間地域_利用者加算行
            bl_実績_中山間_利用者 = i実績_提供票.Is中山間地域_利用者加算行

            bl_予定_介護職員処遇改善加算行 = .Is介護職員処遇改善加算行
            bl_実績_介護職員処遇改善加算行 = i実績_提供票.Is介護職員処遇改善加算行

            bl_予定_介護職員等特定処遇改善加算 = .Is介護職員等特定処遇改善加算行
            bl_実績_介護職員等特定処遇改善加算 = i実績_提供票.Is介護職員等特定処遇改善加算行

            ' For each addition kind, in the fixed precedence 特定処遇改善, 処遇改善, 中山間 user, 中山間 office,
            ' 特地, the side carrying the flag sorts after the side without it. Example: plan
            ' flagged 処遇改善 and actual not gives 実績が予定より小さい. Past the last pair, both rows agree on
            ' all five flags.
            If bl_予定_介護職員等特定処遇改善加算 = True AndAlso
            bl_実績_介護職員等特定処遇改善加算 = False Then
                isMatching = en.マッチング_結果.実績が予定より小さい
                Exit Function
            End If

            If bl_予定_介護職員等特定処遇改善加算 = False AndAlso
            bl_実績_介護職員等特定処遇改善加算 = True Then
                isMatching = en.マッチング_結果.予定が実績より小さい
                Exit Function
            End If

            If bl_予定_介護職員処遇改善加算行 = True AndAlso
            bl_実績_介護職員処遇改善加算行 = False Then
                isMatching = en.マッチング_結果.実績が予定より小さい
                Exit Function
            End If

            If bl_予定_介護職員処遇改善加算行 = False AndAlso
            bl_実績_介護職員処遇改善加算行 = True Then
                isMatching = en.マッチング_結果.予定が実績より小さい
                Exit Function
            End If

            If bl_予定_中山間_利用者 = True AndAlso
            bl_実績_中山間_利用者 = False Then
                isMatching = en.マッチング_結果.実績が予定より小さい
                Exit Function
            End If

            If bl_予定_中山間_利用者 = False AndAlso
            bl_実績_中山間_利用者 = True Then
                isMatching = en.マッチング_結果.予定が実績より小さい
                Exit Function
            End If

            If bl_予定_中山間_事業所 = True AndAlso
            bl_実績_中山間_事業所 = False Then
                isMatching = en.マッチング_結果.実績が予定より小さい
                Exit Function
            End If

            If bl_予定_中山間_事業所 = False AndAlso
            bl_実績_中山間_事業所 = True Then
                isMatching = en.マッチング_結果.予定が実績より小さい
                Exit Function
            End If

            If bl_予定_特地行 = True AndAlso
            bl_実績_特地行 = False Then
                isMatching = en.マッチング_結果.実績が予定より小さい
                Exit Function
            End If

            If bl_予定_特地行 = False AndAlso
             bl_実績_特地行 = True Then
                isMatching = en.マッチング_結果.予定が実績より小さい
                Exit Function
            End If

            ' Addition rows never return イコール here; equality for them comes only from Equals_提供票.
            ' They are ordered by the service-type prefix, then office, then the parent rows they
            ' belong to.
            If .Is特地加算行や中山間地域行 OrElse .Is介護職員処遇改善加算行 OrElse .Is介護職員等特定処遇改善加算行 Then
                '特定事業所加算、中山間加算などについては、介護度が大きい方が減算レコードと判定する
                '居宅療養管理指導Ⅰを比較して、Ⅰの方が大きければ、減算とする
                If Mid(.サービス種類, 1, 2) > Mid(i実績_提供票.サービス種類, 1, 2) Then
                    isMatching = en.マッチング_結果.実績が予定より小さい
                    Exit Function
                ElseIf Mid(.サービス種類, 1, 2) < Mid(i実績_提供票.サービス種類, 1, 2) Then
                    isMatching = en.マッチング_結果.予定が実績より小さい
                    Exit Function
                End If

                ' Only a larger plan office decides here; a smaller plan office falls through to
                ' the parent checks instead of returning 予定が実績より小さい.
                If .FK_事業所 > i実績_提供票.FK_事業所 Then
                    isMatching = en.マッチング_結果.実績が予定より小さい
                    Exit Function
                End If

                ' A row without parent data sorts first, and when both lack one the plan side is
                ' taken as smaller. After these three branches both parents are present, so the
                ' parent comparisons below are reached only with non-null parents.
                If .親データ Is Nothing AndAlso i実績_提供票.親データ Is Nothing Then
                    isMatching = en.マッチング_結果.予定が実績より小さい
                    Exit Function
                ElseIf .親データ Is Nothing AndAlso
                i実績_提供票.親データ IsNot Nothing Then
                    isMatching = en.マッチング_結果.予定が実績より小さい
                    Exit Function
                ElseIf .親データ IsNot Nothing AndAlso
                i実績_提供票.親データ Is Nothing Then
                    isMatching = en.マッチング_結果.実績が予定より小さい
                    Exit Function
                End If

                ' A later parent start or end on the plan side puts the actual first; every other
                ' combination, identical parents included, ends with the plan first.
                If .親データ.サービス開始_日時 > i実績_提供票.親データ.サービス開始_日時 Then
                    isMatching = en.マッチング_結果.実績が予定より小さい
                    Exit Function
                End If

                If .親データ.サービス終了_日時 > i実績_提供票.親データ.サービス終了_日時 Then
                    isMatching = en.マッチング_結果.実績が予定より小さい
                    Exit Function
                End If

                isMatching = en.マッチング_結果.予定が実績より小さい
                Exit Function
            End If

            ' Welfare equipment rows sort after other rows. When both sides are equipment rows
            ' they are ordered key by key and reach イコール only when service code, start and end
            ' through 西暦YMD, office, 連番, price and product code all agree.
            If bl_予定_福祉用具 = True AndAlso
            bl_実績_福祉用具 = False Then
                isMatching = en.マッチング_結果.実績が予定より小さい
                Exit Function
            End If

            If bl_予定_福祉用具 = False AndAlso
            bl_実績_福祉用具 = True Then
                isMatching = en.マッチング_結果.予定が実績より小さい
                Exit Function
            End If

            If bl_予定_福祉用具 = True AndAlso bl_実績_福祉用具 = True Then
                If .サービスコード > i実績_提供票.サービスコード Then
                    isMatching = en.マッチング_結果.実績が予定より小さい
                    Exit Function
                ElseIf .サービスコード < i実績_提供票.サービスコード Then
                    isMatching = en.マッチング_結果.予定が実績より小さい
                    Exit Function
                End If

                ' Dates here go through 西暦YMD, unlike the equality test above, which compares the
                ' raw date-time values.
                If 西暦YMD(.サービス開始_日時) > 西暦YMD(i実績_提供票.サービス開始_日時) Then
                    isMatching = en.マッチング_結果.実績が予定より小さい
                    Exit Function
                ElseIf 西暦YMD(.サービス開始_日時) < 西暦YMD(i実績_提供票.サービス開始_日時) Then
                    isMatching = en.マッチング_結果.予定が実績より小さい
                    Exit Function
                End If

                If 西暦YMD(.サービス終了_日時) > 西暦YMD(i実績_提供票.サービス終了_日時) Then
                    isMatching = en.マッチング_結果.実績が予定より小さい
                    Exit Function
                ElseIf 西暦YMD(.サービス終了_日時) < 西暦YMD(i実績_提供票.サービス終了_日時) Then
                    isMatching = en.マッチング_結果.予定が実績より小さい
                    Exit Function
                End If

                If .FK_事業所 > i実績_提供票.FK_事業所 Then
                    isMatching = en.マッチング_結果.実績が予定より小さい
                    Exit Function
                ElseIf .FK_事業所 < i実績_提供票.FK_事業所 Then
                    isMatching = en.マッチング_結果.予定が実績より小さい
                    Exit Function
                End If

                If .福祉用具用_連番 > i実績_提供票.福祉用具用_連番 Then
                    isMatching = en.マッチング_結果.実績が予定より小さい
                    Exit Function
                ElseIf .福祉用具用_連番 < i実績_提供票.福祉用具用_連番 Then
                    isMatching = en.マッチング_結果.予定が実績より小さい
                    Exit Function
                End If

                If .福祉用具用_単価 > i実績_提供票.福祉用具用_単価 Then
                    isMatching = en.マッチング_結果.実績が予定より小さい
                    Exit Function
                ElseIf .福祉用具用_単価 < i実績_提供票.福祉用具用_単価 Then
                    isMatching = en.マッチング_結果.予定が実績より小さい
                    Exit Function
                End If

                If .福祉用具用_商品コード > i実績_提供票.福祉用具用_商品コード Then
                    isMatching = en.マッチング_結果.実績が予定より小さい
                    Exit Function
                ElseIf .福祉用具用_商品コード < i実績_提供票.福祉用具用_商品コード Then
                    isMatching = en.マッチング_結果.予定が実績より小さい
                    Exit Function
                End If

                ' Registration code, サービス種類 and the linking key take no part in this ordering, so
                ' rows differing only there are still reported equal.
                isMatching = en.マッチング_結果.イコール
                Exit Function
            End If

            ' Period schedules sort after ordinary rows. Between two period rows the order is
            ' service-type prefix, start through 西暦YMD, a larger plan office, then the 30日超 flag
            ' with the flagged side later; anything still tied is reported as plan smaller, never
            ' as equal.
            If bl_予定_期間 = True AndAlso
            bl_実績_期間 = False Then
                isMatching = en.マッチング_結果.実績が予定より小さい
                Exit Function
            ElseIf bl_予定_期間 = False AndAlso
            bl_実績_期間 = True Then
                isMatching = en.マッチング_結果.予定が実績より小さい
                Exit Function
            End If

            If bl_予定_期間 = True AndAlso
            bl_実績_期間 = True Then
                If Mid(.サービス種類, 1, 2) > Mid(i実績_提供票.サービス種類, 1, 2) Then
                    isMatching = en.マッチング_結果.実績が予定より小さい
                    Exit Function
                ElseIf Mid(.サービス種類, 1, 2) < Mid(i実績_提供票.サービス種類, 1, 2) Then
                    isMatching = en.マッチング_結果.予定が実績より小さい
                    Exit Function
                End If

                If 西暦YMD(.サービス開始_日時) > 西暦YMD(i実績_提供票.サービス開始_日時) Then
                    isMatching = en.マッチング_結果.実績が予定より小さい
                    Exit Function
                ElseIf 西暦YMD(.サービス開始_日時) < 西暦YMD(i実績_提供票.サービス開始_日時) Then
                    isMatching = en.マッチング_結果.予定が実績より小さい
                    Exit Function
                End If

                If .FK_事業所 > i実績_提供票.FK_事業所 Then
                    isMatching = en.マッチング_結果.実績が予定より小さい
                    Exit Function
                End If

                If .Is30日超スケジュール = True And
                i実績_提供票.Is30日超スケジュール = False Then
                    isMatching = en.マッチング_結果.実績が予定より小さい
                    Exit Function
                ElseIf .Is30日超スケジュール = False And
                i実績_提供票.Is30日超スケジュール = True Then
                    isMatching = en.マッチング_結果.予定が実績より小さい
                    Exit Function
                End If

                isMatching = en.マッチング_結果.予定が実績より小さい
                Exit Function
            End If

            ' Ordinary rows are ordered by start time and then end time through 時間HM with False,
            ' so rows with the same times are ordered by service type next.
            If 時間HM(.サービス開始_日時, False) > 時間HM(i実績_提供票.サービス開始_日時, False) Then
                isMatching = en.マッチング_結果.実績が予定より小さい
                Exit Function
            ElseIf 時間HM(.サービス開始_日時, False) < 時間HM(i実績_提供票.サービス開始_日時, False) Then
                isMatching = en.マッチング_結果.予定が実績より小さい
                Exit Function
            End If

            If 時間HM(.サービス終了_日時, False) > 時間HM(i実績_提供票.サービス終了_日時, False) Then
                isMatching = en.マッチング_結果.実績が予定より小さい
                Exit Function
            ElseIf 時間HM(.サービス終了_日時, False) < 時間HM(i実績_提供票.サービス終了_日時, False) Then
                isMatching = en.マッチング_結果.予定が実績より小さい
                Exit Function
            End If

            If Mid(.サービス種類, 1, 2) > Mid(i実績_提供票.サービス種類, 1, 2) Then
                isMatching = en.マッチング_結果.実績が予定より小さい
                Exit Function
            ElseIf Mid(.サービス種類, 1, 2) < Mid(i実績_提供票.サービス種類, 1, 2) Then
                isMatching = en.マッチング_結果.予定が実績より小さい
                Exit Function
            End If

            ' Service code and office decide only when the plan value is larger. Example: plan
            ' code "A1" against actual "A2" is not greater, so with equal offices it reaches the
            ' Else branch and returns plan smaller.
            If .サービスコード > i実績_提供票.サービスコード Then
                isMatching = en.マッチング_結果.実績が予定より小さい
                Exit Function
            ElseIf .FK_事業所 > i実績_提供票.FK_事業所 Then
                isMatching = en.マッチング_結果.実績が予定より小さい
                Exit Function
            Else
                '一致無し

                If isサービス種別 Then
                    ' When isサービス種別 is set, the small multifunctional kinds are ranked 通い before
                    ' 訪問_看護 before 訪問_介護: each listed pair puts the actual first, and the reverse
                    ' pairs fall to the default below, which agrees with that ranking.
                    If .Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 AndAlso i実績_提供票.Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護 Then
                        isMatching = en.マッチング_結果.実績が予定より小さい
                        Exit Function
                    ElseIf .Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 AndAlso i実績_提供票.Is小規模多機能_提供票ビュー用_サービス種別_通い Then
                        isMatching = en.マッチング_結果.実績が予定より小さい
                        Exit Function
                    ElseIf .Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護 AndAlso i実績_提供票.Is小規模多機能_提供票ビュー用_サービス種別_通い Then
                        isMatching = en.マッチング_結果.実績が予定より小さい
                        Exit Function
                    End If
                End If

                ' Default for every remaining tie: the plan row is treated as smaller.
                isMatching = en.マッチング_結果.予定が実績より小さい
                Exit Function

            End If
        End With
    End Function

End Class
