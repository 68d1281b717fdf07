' Two helpers of the partial billing class c請求_利用者情報 work over lists of billing rows. add特地加算行_データ
' finds the 特地加算行_データ row that a service type, facility and addition code belong to, and appends a
' new one to the caller's list when none matches, so repeated calls share rows through that list.
' New_Remake介護職員処遇改善加算行_国保連用 copies the provided rows in order into a new list. After each run of
' rows that share service-type prefix, 30日超 flag, facility and satellite, it inserts one 処遇改善 and
' one 特定処遇改善 addition row, each cloned from the first flagged row of the run. Codes come from the
' rate classes, names from the service master, and units are zeroed.
Imports FCLib
Imports FCLib.fc

Partial Public Class c請求_利用者情報

    ''' <summary>
    ''' The branch is chosen by the stored row's 2-char service type, which must equal the requested
    ''' one. For A1, A2, A5 and A6, when the 4th character of both codes is "0" or "1", only the
    ''' first three code characters and the facility are compared, and the satellite is ignored. For
    ''' example, stored "123045" matches requested "123199". Other A1/A2/A5/A6 codes need the whole
    ''' code and the satellite of the stored row's 請求_データ to equal teikyohyoData's. Every other type
    ''' compares the first three characters plus the satellite. The first match in list order is
    ''' returned.
    ''' </summary>
    Private Function add特地加算行_データ(io特地加算_データ_リスト As List(Of 特地加算行_データ), iサービス種類 As String, iFK_事業所 As String, i加算サービスコード As String, teikyohyoData As c請求_基本) As 特地加算行_データ
        For Each o特地加算行_データ As 特地加算行_データ In io特地加算_データ_リスト

            With o特地加算行_データ
                If Mid(.サービス種類, 1, 2) = "A1" OrElse Mid(.サービス種類, 1, 2) = "A2" OrElse Mid(.サービス種類, 1, 2) = "A5" OrElse Mid(.サービス種類, 1, 2) = "A6" Then
                    If (Mid(.加算サービスコード, 4, 1) = "0" OrElse
                        Mid(.加算サービスコード, 4, 1) = "1") AndAlso
                       (Mid(i加算サービスコード, 4, 1) = "0" OrElse
                        Mid(i加算サービスコード, 4, 1) = "1") Then
                        If Mid(.サービス種類, 1, 2) = Mid(iサービス種類, 1, 2) Then
                            If .FK_事業所 = iFK_事業所 Then
                                If Mid(.加算サービスコード, 1, 3) = Mid(i加算サービスコード, 1, 3) Then
                                    Return o特地加算行_データ
                                End If
                            End If
                        End If
                    Else
                        If Mid(.サービス種類, 1, 2) = Mid(iサービス種類, 1, 2) Then
                            If .FK_事業所 = iFK_事業所 Then
                                If .加算サービスコード = i加算サービスコード Then
                                    If .請求_データ.FK_サテライト = teikyohyoData.FK_サテライト Then
                                        Return o特地加算行_データ
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else
                    If Mid(.サービス種類, 1, 2) = Mid(iサービス種類, 1, 2) Then
                        If .FK_事業所 = iFK_事業所 Then
                            If Mid(.加算サービスコード, 1, 3) = Mid(i加算サービスコード, 1, 3) Then
                                If .請求_データ.FK_サテライト = teikyohyoData.FK_サテライト Then
                                    Return o特地加算行_データ
                                End If
                            End If
                        End If
                    End If
                End If
            End With
        Next

        ' With no match, a new row is appended to io特地加算_データ_リスト, so later calls search it too.
        Dim o行_データ As New 特地加算行_データ
        With o行_データ
            ' Only the first two characters are kept, which is all the matching above ever
            ' compares.
            .サービス種類 = Mid(iサービス種類, 1, 2)
            .FK_事業所 = iFK_事業所
            .加算サービスコード = i加算サービスコード
        End With
        io特地加算_データ_リスト.Add(o行_データ)
        Return o行_データ

    End Function

    ''' <summary>
    ''' Returns a new list holding the input rows in their original order, with addition rows
    ''' inserted. i提供票リスト itself is not modified here. Codes and names are resolved for the class's
    ''' 請求年月_月初.
    ''' </summary>
    Public Function New_Remake介護職員処遇改善加算行_国保連用(iスケジュール_リスト As List(Of c請求_基本), ByRef i提供票リスト As List(Of c請求_基本)) As List(Of c請求_基本)

        Dim 戻り As New List(Of c請求_基本)
        For Each item As c請求_基本 In i提供票リスト
            戻り.Add(item)
        Next

        '▼▼▼20130131
        Dim o請求_スケ_リスト As New List(Of c請求_基本)
        '▲▲▲

        Dim o介護職員処遇改善_親スケ As c請求_基本 = Nothing
        ' Each pending parent is a clone waiting to be inserted, and Nothing means none is
        ' pending. It is inserted once a row from a different group arrives, or after the loop
        ' ends.
        Dim o介護職員等特定処遇改善_親スケ As c請求_基本 = Nothing

        For Each o請求_基本_スケ As c請求_基本 In 戻り

            ' In either of these two calculation modes, 30日超 rows bypass everything below. They
            ' are copied as-is, never become parents and never flush a pending row, so a group's
            ' addition row lands after any bypassed rows that follow the group.
            If c介護職員処遇改善_加算率.Is処遇改善加算_超過分単位数に対しても請求計算する = c介護職員処遇改善_加算率.en介護職員処遇改善加算_計算方法.超過分を含めないで計算する OrElse
               c介護職員処遇改善_加算率.Is処遇改善加算_超過分単位数に対しても請求計算する = c介護職員処遇改善_加算率.en介護職員処遇改善加算_計算方法.超過分を含むが30日超過スケジュールは含まないで計算する Then
                If o請求_基本_スケ.Is30日超スケジュール Then
                    o請求_スケ_リスト.Add(o請求_基本_スケ)
                    Continue For
                End If

            End If

            ' Option rows, medical home-nursing codes and 特地/中山間 rows are bypassed the same way.
            If o請求_基本_スケ.Isオプション行 Then
                'オプション行は対象外
                o請求_スケ_リスト.Add(o請求_基本_スケ)
            Else

                If mAdo_Welnolio.Is医療訪問看護_サービスコード(o請求_基本_スケ.サービス種類, o請求_基本_スケ.サービスコード) Then
                    '20220911:医療訪問看護分は対象外
                    o請求_スケ_リスト.Add(o請求_基本_スケ)
                Else

                    If o請求_基本_スケ.Is特地加算行や中山間地域行 Then
                        '特定の加算行（特地など）は対象外
                        o請求_スケ_リスト.Add(o請求_基本_スケ)
                    Else

                        ' A row from the same group as the pending parent is appended and the loop
                        ' continues. This also skips the 特定処遇改善 check and keeps the existing
                        ' parent, so the addition row stays built from the group's first flagged
                        ' row.
                        If o介護職員処遇改善_親スケ IsNot Nothing Then
                            If Mid(o介護職員処遇改善_親スケ.サービス種類, 1, 2) = Mid(o請求_基本_スケ.サービス種類, 1, 2) AndAlso
                               o介護職員処遇改善_親スケ.Is30日超スケジュール = o請求_基本_スケ.Is30日超スケジュール AndAlso
                               o介護職員処遇改善_親スケ.FK_事業所 = o請求_基本_スケ.FK_事業所 AndAlso
                               o介護職員処遇改善_親スケ.FK_サテライト = o請求_基本_スケ.FK_サテライト Then
                                '同じだから追加しない
                                o請求_スケ_リスト.Add(o請求_基本_スケ)
                                Continue For
                            Else

                                ' Before inserting, the output is scanned for a 処遇改善 addition row
                                ' with the same four keys. A group that reappears, e.g. facility
                                ' A, then B, then A again, therefore gets at most one such row
                                ' from this method.
                                Dim B既に介護職員処遇改善_加算_スケジュール追加済み = False
                                For Each o請求_スケ As c請求_基本 In o請求_スケ_リスト

                                    If c介護職員処遇改善_加算率.f_Is介護職員処遇改善加算(o請求_スケ.サービス種類, o請求_スケ.サービスコード) Then
                                        If Mid(o介護職員処遇改善_親スケ.サービス種類, 1, 2) = Mid(o請求_スケ.サービス種類, 1, 2) AndAlso
                                           o介護職員処遇改善_親スケ.Is30日超スケジュール = o請求_スケ.Is30日超スケジュール AndAlso
                                           o介護職員処遇改善_親スケ.FK_事業所 = o請求_スケ.FK_事業所 AndAlso
                                           o介護職員処遇改善_親スケ.FK_サテライト = o請求_スケ.FK_サテライト Then
                                            B既に介護職員処遇改善_加算_スケジュール追加済み = True
                                            Exit For
                                        End If
                                    End If
                                Next

                                If B既に介護職員処遇改善_加算_スケジュール追加済み Then
                                Else
                                    o請求_スケ_リスト.Add(o介護職員処遇改善_親スケ)
                                End If
                                ' Clearing the pending parent lets the current row start a new one
                                ' below.
                                o介護職員処遇改善_親スケ = Nothing

                            End If
                        End If

                        ' The same flow applies for 特定処遇改善, reached only when the current row did
                        ' not match the 処遇改善 parent's group.
                        If o介護職員等特定処遇改善_親スケ IsNot Nothing Then
                            If Mid(o介護職員等特定処遇改善_親スケ.サービス種類, 1, 2) = Mid(o請求_基本_スケ.サービス種類, 1, 2) AndAlso
                               o介護職員等特定処遇改善_親スケ.Is30日超スケジュール = o請求_基本_スケ.Is30日超スケジュール AndAlso
                               o介護職員等特定処遇改善_親スケ.FK_事業所 = o請求_基本_スケ.FK_事業所 AndAlso
                               o介護職員等特定処遇改善_親スケ.FK_サテライト = o請求_基本_スケ.FK_サテライト Then
                                '同じだから追加しない
                                o請求_スケ_リスト.Add(o請求_基本_スケ)
                                Continue For

                            Else


                                Dim B既に介護職員等特定処遇改善_加算_スケジュール追加済み = False
                                For Each o請求_スケ As c請求_基本 In o請求_スケ_リスト

                                    If c介護職員等特定処遇改善_加算率.f_Is介護職員等特定処遇改善加算(o請求_スケ.サービス種類, o請求_スケ.サービスコード) Then
                                        If Mid(o介護職員等特定処遇改善_親スケ.サービス種類, 1, 2) = Mid(o請求_スケ.サービス種類, 1, 2) AndAlso
                                           o介護職員等特定処遇改善_親スケ.Is30日超スケジュール = o請求_スケ.Is30日超スケジュール AndAlso
                                           o介護職員等特定処遇改善_親スケ.FK_事業所 = o請求_スケ.FK_事業所 AndAlso
                                           o介護職員等特定処遇改善_親スケ.FK_サテライト = o請求_スケ.FK_サテライト Then
                                            B既に介護職員等特定処遇改善_加算_スケジュール追加済み = True
                                            Exit For
                                        End If
                                    End If
                                Next

                                If B既に介護職員等特定処遇改善_加算_スケジュール追加済み Then
                                Else
                                    o請求_スケ_リスト.Add(o介護職員等特定処遇改善_親スケ)
                                End If
                                o介護職員等特定処遇改善_親スケ = Nothing

                            End If

                        End If

                        ' Each eligible row is appended after any flushed addition rows, so an
                        ' addition row sits between the last row of its group and the first row of
                        ' the next group.
                        o請求_スケ_リスト.Add(o請求_基本_スケ)


                        ' Flag values below 2 copy the row without creating a parent.
                        If 2 <= ToInt(o請求_基本_スケ.対象_XX_介護職員処遇改善加算, False) Then

                            ' The clone keeps every key of its source, including the 30日超 flag and
                            ' the satellite, which the group comparisons above rely on. 親データ links
                            ' it back to that source.
                            o介護職員処遇改善_親スケ = c請求_基本.Clone完全(o請求_基本_スケ)

                            With o介護職員処遇改善_親スケ
                                .親データ = o請求_基本_スケ
                                ' For types 23, 26, 2A and 2B, the code also depends on facility
                                ' settings read from the cache. Other types pick the code from the
                                ' service type, flag and billing month alone.
                                If .intサービス種類 = 23 OrElse .intサービス種類 = 26 OrElse Mid(.サービス種類, 1, 2) = "2A" OrElse Mid(.サービス種類, 1, 2) = "2B" Then
                                    Dim o事業所別情報 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(.FK_事業所)
                                    .サービスコード = c介護職員処遇改善_加算率.f_Getサービス種類別_介護職員処遇改善加算コード(.サービス種類, o事業所別情報, .対象_XX_介護職員処遇改善加算, 請求年月_月初)
                                Else
                                    .サービスコード = c介護職員処遇改善_加算率.f_Getサービス区分指定_介護職員処遇改善加算コード(o介護職員処遇改善_親スケ.サービス種類, o介護職員処遇改善_親スケ.対象_XX_介護職員処遇改善加算, 請求年月_月初)
                                End If

                                .Is明細行 = True
                                .Is合計行 = False
                                .Is小規模多機能_提供票ビュー用_サービス種別_通い = False
                                .Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 = False
                                .Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護 = False
                                .Is小規模多機能_提供票ビュー用_サービス種別_宿泊 = False
                                .Is小規模多機能_提供票ビュー用_サービス種別_看取り = False

                                Dim サービス名称 As String = ""
                                Dim 単位数 As Integer = 0
                                Dim サービス項目コード As String = ""
                                ' The name is looked up in the service master by the 2-char type
                                ' concatenated with the new code, using the billing month and the
                                ' row's 総合事業 start month and insurer number.
                                Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(請求年月_月初, Mid(.サービス種類, 1, 2) & .サービスコード, サービス名称, 単位数,
                                             o介護職員処遇改善_親スケ._対象_総合事業_適用開始年月, o介護職員処遇改善_親スケ._対象_総合事業_保険者番号)
                                .サービス名称 = サービス名称
                                ' The "30日超" prefix keeps 30日超 addition rows apart from regular
                                ' ones by name.
                                If .Is30日超スケジュール Then .サービス名称 = "30日超" & .サービス名称

                                ' Units, times and the update key are cleared, so the clone
                                ' carries no amounts from its source. This method assigns no unit
                                ' value to it.
                                .割引後単位数 = 0
                                .サービス単位数 = 0
                                .サービス開始_日時 = Nothing
                                .サービス終了_日時 = Nothing
                                .更新キー = ""
                                ' For each of the slots 0 to 8 of en.保険分と公費分, the count becomes 1
                                ' wherever the source had a positive count. For example, a source
                                ' with 3 in slot 0 gives 1. Slots where the source had no positive
                                ' count keep the cloned value, and every unit and limit field is
                                ' zeroed.
                                For i As en.保険分と公費分 = 0 To 8
                                    If 0 < o請求_基本_スケ.公費含む回数(i) Then
                                        .公費含む回数(i) = 1
                                    End If

                                    .公費含むサービス単位数_金額(i) = 0
                                    .公費含む種類支給限度基準内単位数(i) = 0
                                    .公費含む区分支給限度基準内単位数(i) = 0
                                    .公費含む区分支給限度対象外_単位数(i) = 0
                                Next

                            End With
                        End If

                        ' The 特定処遇改善 parent is built the same way, using its own flag, rate class
                        ' and codes. A single row can create both parents.
                        If 2 <= ToInt(o請求_基本_スケ.対象_XX_介護職員等特定処遇改善加算, False) Then

                            o介護職員等特定処遇改善_親スケ = c請求_基本.Clone完全(o請求_基本_スケ)

                            With o介護職員等特定処遇改善_親スケ
                                .親データ = o請求_基本_スケ
                                If .intサービス種類 = 23 OrElse .intサービス種類 = 26 OrElse Mid(.サービス種類, 1, 2) = "2A" OrElse Mid(.サービス種類, 1, 2) = "2B" Then
                                    Dim o事業所別情報 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(.FK_事業所)
                                    .サービスコード = c介護職員等特定処遇改善_加算率.f_Getサービス種類別_介護職員等特定処遇改善加算コード(.サービス種類, o事業所別情報, .対象_XX_介護職員等特定処遇改善加算, 請求年月_月初)
                                Else
                                    .サービスコード = c介護職員等特定処遇改善_加算率.f_Getサービス区分指定_介護職員等特定処遇改善加算コード(o介護職員等特定処遇改善_親スケ.サービス種類, o介護職員等特定処遇改善_親スケ.対象_XX_介護職員等特定処遇改善加算, 請求年月_月初)
                                End If

                                .Is明細行 = True
                                .Is合計行 = False
                                .Is小規模多機能_提供票ビュー用_サービス種別_通い = False
                                .Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 = False
                                .Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護 = False
                                .Is小規模多機能_提供票ビュー用_サービス種別_宿泊 = False
                                .Is小規模多機能_提供票ビュー用_サービス種別_看取り = False

                                Dim サービス名称 As String = ""
                                Dim 単位数 As Integer = 0
                                Dim サービス項目コード As String = ""
                                Call Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(請求年月_月初, Mid(.サービス種類, 1, 2) & .サービスコード, サービス名称, 単位数,
                                             ._対象_総合事業_適用開始年月, ._対象_総合事業_保険者番号)
                                .サービス名称 = サービス名称
                                If .Is30日超スケジュール Then .サービス名称 = "30日超" & .サービス名称

                                .割引後単位数 = 0
                                .サービス単位数 = 0
                                .サービス開始_日時 = Nothing
                                .サービス終了_日時 = Nothing
                                .更新キー = ""
                                For i As en.保険分と公費分 = 0 To 8
                                    If 0 < o請求_基本_スケ.公費含む回数(i) Then
                                        .公費含む回数(i) = 1
                                    End If

                                    .公費含むサービス単位数_金額(i) = 0
                                    .公費含む種類支給限度基準内単位数(i) = 0
                                    .公費含む区分支給限度基準内単位数(i) = 0
                                    .公費含む区分支給限度対象外_単位数(i) = 0
                                Next

                            End With
                        End If

                    End If

                End If

            End If


        Next


        ' After the loop, any parent still pending belongs to the final group. It gets the same
        ' duplicate check and is appended at the end.
        If o介護職員処遇改善_親スケ IsNot Nothing Then
            Dim B既に介護職員処遇改善_加算_スケジュール追加済み = False

            For Each o請求_スケ As c請求_基本 In o請求_スケ_リスト
                If c介護職員処遇改善_加算率.f_Is介護職員処遇改善加算(o請求_スケ.サービス種類, o請求_スケ.サービスコード) Then
                    If Mid(o介護職員処遇改善_親スケ.サービス種類, 1, 2) = Mid(o請求_スケ.サービス種類, 1, 2) AndAlso
                       o介護職員処遇改善_親スケ.Is30日超スケジュール = o請求_スケ.Is30日超スケジュール AndAlso
                       o介護職員処遇改善_親スケ.FK_事業所 = o請求_スケ.FK_事業所 AndAlso
                       o介護職員処遇改善_親スケ.FK_サテライト = o請求_スケ.FK_サテライト Then
                        B既に介護職員処遇改善_加算_スケジュール追加済み = True
                        Exit For
                    End If
                End If
            Next

            If B既に介護職員処遇改善_加算_スケジュール追加済み Then
            Else
                o請求_スケ_リスト.Add(o介護職員処遇改善_親スケ)
            End If
        End If

        ' The 特定処遇改善 parent may come from a different group than the 処遇改善 parent. It is checked
        ' and appended on its own, after it.
        If o介護職員等特定処遇改善_親スケ IsNot Nothing Then
            Dim B既に介護職員等特定処遇改善_加算_スケジュール追加済み = False
            For Each o請求_スケ As c請求_基本 In o請求_スケ_リスト
                If c介護職員等特定処遇改善_加算率.f_Is介護職員等特定処遇改善加算(o請求_スケ.サービス種類, o請求_スケ.サービスコード) Then
                    If Mid(o介護職員等特定処遇改善_親スケ.サービス種類, 1, 2) = Mid(o請求_スケ.サービス種類, 1, 2) AndAlso
                       o介護職員等特定処遇改善_親スケ.Is30日超スケジュール = o請求_スケ.Is30日超スケジュール AndAlso
                       o介護職員等特定処遇改善_親スケ.FK_事業所 = o請求_スケ.FK_事業所 AndAlso
                       o介護職員等特定処遇改善_親スケ.FK_サテライト = o請求_スケ.FK_サテライト Then
                        B既に介護職員等特定処遇改善_加算_スケジュール追加済み = True
                        Exit For
                    End If
                End If
            Next

            If B既に介護職員等特定処遇改善_加算_スケジュール追加済み Then
            Else
                o請求_スケ_リスト.Add(o介護職員等特定処遇改善_親スケ)
            End If

        End If

        ' The result has bypassed and eligible rows in input order, with each inserted addition
        ' row placed after its group's rows.
        Return o請求_スケ_リスト

    End Function
End Class
