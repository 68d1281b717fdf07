' Pairs each planned service-ticket row with a matching actual row and writes the pairs, in
' display and print order, into 表示印刷用_提供票リスト. It filters both source lists, pairs each plan row
' with the first matching actual row, and then places the leftover actual rows. Any missing side
' of a pair is filled with a blank c請求_基本 of the same サービス種類. Pairs of 福祉用具 rows share one
' generated GUID key. Rows are only appended or inserted into 表示印刷用_提供票リスト, which is never cleared
' here.
Imports FCLib.GlobalProxyEx

Partial Public Class c請求_利用者情報


    ''' <summary>
    ''' Both source lists must already be loaded and isMatching must be usable; results accumulate
    ''' on top of whatever 表示印刷用_提供票リスト already holds.
    ''' </summary>
    Public Sub 提供票データリスト_マージ()

        ' A missing list on either side leaves the merged list untouched instead of producing
        ' one-sided rows.
        If 予定_提供票リスト Is Nothing Then Exit Sub
        If 実績_提供票リスト Is Nothing Then Exit Sub

        Dim list予定 As New List(Of c請求_基本)
        Dim list実績 As New List(Of c請求_基本)
        ' Collects the 加算 rows of one pass so they can be moved behind the ordinary rows; it is
        ' reused for the actual-side pass.
        Dim list同時サービス分 As New List(Of c請求_基本)

        '**********************************************************************************
        '同時サービス分を分離 /////////////////////////////////////////////////////////
        For Each o予定 As c請求_基本 In 予定_提供票リスト
            ' In service-provision mode or on the billing tab, rows whose FK_事業所 is not the office
            ' mapped for their サービス種類 are dropped from the merge.
            If (FCLib.fc.Isサービス提供モード OrElse Run.MajorNo = en.タブボタン_番号.請求) AndAlso mCashManager.認証適用後のサービス種類別自社FK_事業所List(o予定.サービス種類) <> o予定.FK_事業所 Then
                '認証済みでない場合，このアサインは不要
            Else
                ' Area-addition and staff-treatment-improvement addition rows are held back so
                ' they come after all ordinary rows, keeping their relative order.
                If o予定.Is特地加算行や中山間地域行 OrElse o予定.Is介護職員処遇改善加算行 OrElse o予定.Is介護職員等特定処遇改善加算行 Then
                    list同時サービス分.Add(o予定)
                    Continue For
                End If
                list予定.Add(o予定)
            End If
        Next
        For Each mDataRow As c請求_基本 In list同時サービス分
            list予定.Add(mDataRow)
        Next
        ' Emptied so the actual-side pass below starts with no plan rows in it.
        list同時サービス分.Clear()

        '**********************************************************************************
        '同時サービス分を分離 /////////////////////////////////////////////////////////
        For Each o実績 As c請求_基本 In 実績_提供票リスト
            If (FCLib.fc.Isサービス提供モード OrElse Run.MajorNo = en.タブボタン_番号.請求) AndAlso mCashManager.認証適用後のサービス種類別自社FK_事業所List(o実績.サービス種類) <> o実績.FK_事業所 Then
                '認証済みでない場合，このアサインは不要
            Else
                If o実績.Is特地加算行や中山間地域行 OrElse o実績.Is介護職員処遇改善加算行 OrElse o実績.Is介護職員等特定処遇改善加算行 Then
                    list同時サービス分.Add(o実績)
                    Continue For
                End If
                list実績.Add(o実績)
            End If
        Next
        For Each mDataRow As c請求_基本 In list同時サービス分
            list実績.Add(mDataRow)
        Next

        '******************************************************************************************************************************************************************************
        '予定ごとに一行を作り，対応する実績を探して割り当てる
        '******************************************************************************************************************************************************************************
        For Each o予定 As c請求_基本 In list予定

            表示印刷用_提供票リスト.Add(New 提供票_予定と実績_マージ後の１行)
            ' The row just appended is always the last element, so the With block edits it in
            ' place.
            With 表示印刷用_提供票リスト(表示印刷用_提供票リスト.Count - 1)
                .予定_提供票 = o予定
                ' Only plan rows get a fresh key here; a matched actual row copies it below so
                ' both halves of the pair carry the same value.
                If .予定_提供票.Is福祉用具 Then .予定_提供票.福祉用具用_提供票_予定と実績関連付けのためのキー = Guid.NewGuid().ToString()
                ' Placeholder actual: empty strings, MinValue dates and Integer.MinValue, with
                ' only サービス種類 copied so the empty half still sorts and matches like its plan row.
                .実績_提供票 = New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0, "", False, False, False, "", False, "", False, en.送迎減算.不明, "", .予定_提供票.サービス種類, "", DateTime.MinValue, "", DateTime.MinValue, Nothing, Integer.MinValue)
                .実績_提供票.Isオプション行 = .予定_提供票.Isオプション行
                If FCLib.fc.Is小規模多機能版_認証済み Then
                    .実績_提供票.Is小規模多機能_提供票ビュー用_サービス種別_通い = .予定_提供票.Is小規模多機能_提供票ビュー用_サービス種別_通い
                    .実績_提供票.Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 = .予定_提供票.Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護
                    .実績_提供票.Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護 = .予定_提供票.Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護
                End If

                ' The first actual row in list order that matches wins, so each actual row is
                ' paired with at most one plan row.
                For Each o実績 As c請求_基本 In list実績

                    Dim mマッチング_結果 As FCLib.en.マッチング_結果 = isMatching(o予定, o実績, False, FCLib.fc.Is小規模多機能版_認証済み)

                    If mマッチング_結果 = FCLib.en.マッチング_結果.一致 Then
                        ' Two option rows that match each other still stay unpaired when their
                        ' parent rows do not match; the downgrade to 予定が先 just means no pair.
                        If o予定.Isオプション行 AndAlso o実績.Isオプション行 AndAlso o予定.親データ IsNot Nothing AndAlso o実績.親データ IsNot Nothing Then
                            If isMatching(o予定.親データ, o実績.親データ, False, FCLib.fc.Is小規模多機能版_認証済み) <> FCLib.en.マッチング_結果.一致 Then
                                mマッチング_結果 = FCLib.en.マッチング_結果.予定が先
                            End If
                        End If
                    End If

                    ' Monthly option rows pair whenever their parents exist and they share the
                    ' first two characters of サービス種類, サービスコード, office and satellite, even if the
                    ' checks above said otherwise.
                    If o実績.Isオプション行 AndAlso o実績.算定単位 = en.スケジュール_算定単位.一月につき AndAlso o実績.親データ IsNot Nothing AndAlso o予定.Isオプション行 AndAlso o予定.算定単位 = en.スケジュール_算定単位.一月につき AndAlso o予定.親データ IsNot Nothing AndAlso Mid(o実績.サービス種類, 1, 2) = Mid(o予定.サービス種類, 1, 2) AndAlso o実績.サービスコード = o予定.サービスコード AndAlso o実績.FK_事業所 = o予定.FK_事業所 AndAlso o実績.FK_サテライト = o予定.FK_サテライト Then
                        mマッチング_結果 = FCLib.en.マッチング_結果.一致
                    End If

                    If mマッチング_結果 = FCLib.en.マッチング_結果.一致 Then
                        .実績_提供票 = o実績
                        If .実績_提供票.Is福祉用具 Then .実績_提供票.福祉用具用_提供票_予定と実績関連付けのためのキー = .予定_提供票.福祉用具用_提供票_予定と実績関連付けのためのキー
                        ' Removing inside For Each is survivable only because Exit For follows at
                        ' once; continuing the enumeration after a List change throws
                        ' InvalidOperationException.
                        list実績.Remove(o実績)
                        Exit For
                    End If
                Next
            End With
        Next

        '******************************************************************************************************************************************************************************
        '割り当てられなかった実績を挿入する
        '******************************************************************************************************************************************************************************
        For t As Integer = 0 To list実績.Count - 1

            ' The t loop's upper bound is read once; list実績 is not changed in this loop, and t
            ' itself is advanced inside it (see below).
            Dim o実績 As c請求_基本 = list実績(t)

            Dim i開始 As Integer = 0
            ' An option row is placed only after the merged row whose actual matches its parent,
            ' so it stays under that parent.
            If o実績.Isオプション行 Then
                For i開始 = 0 To 表示印刷用_提供票リスト.Count - 1
                    If isMatching(表示印刷用_提供票リスト(i開始).実績_提供票, o実績.親データ, True, False) = FCLib.en.マッチング_結果.一致 Then
                        Exit For
                    End If
                Next
                ' If no parent is found, i開始 ends at Count and becomes Count+1, so the insert
                ' search is skipped and the row is appended.
                i開始 += 1
            End If

            Dim is挿入済み As Boolean = False
            For ix As Integer = i開始 To 表示印刷用_提供票リスト.Count - 1

                Dim o比較 As c請求_基本 = 表示印刷用_提供票リスト(ix).予定_提供票
                ' For rows created as actual-only, the plan side is the blank placeholder (empty
                ' code and office), so the comparison uses the actual side instead.
                If "" = o比較.サービスコード AndAlso "" = o比較.FK_事業所 Then o比較 = 表示印刷用_提供票リスト(ix).実績_提供票

                Dim mマッチング_結果 As FCLib.en.マッチング_結果 = isMatching(o比較, o実績, False, FCLib.fc.Is小規模多機能版_認証済み)

                ' Inserting before the first row that this actual should precede keeps the merged
                ' list in matching order.
                If mマッチング_結果 = FCLib.en.マッチング_結果.実績が先 Then
                    表示印刷用_提供票リスト.Insert(ix, New 提供票_予定と実績_マージ後の１行)
                    With 表示印刷用_提供票リスト(ix)
                        .実績_提供票 = o実績
                        If .実績_提供票.Is福祉用具 Then .実績_提供票.福祉用具用_提供票_予定と実績関連付けのためのキー = Guid.NewGuid().ToString()
                        .予定_提供票 = New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0, "", False, False, False, "", False, "", False, en.送迎減算.不明, "", .実績_提供票.サービス種類, "", DateTime.MinValue, "", DateTime.MinValue, Nothing, Integer.MinValue)
                        .予定_提供票.Isオプション行 = .実績_提供票.Isオプション行
                        If FCLib.fc.Is小規模多機能版_認証済み Then
                            .予定_提供票.Is小規模多機能_提供票ビュー用_サービス種別_通い = .実績_提供票.Is小規模多機能_提供票ビュー用_サービス種別_通い
                            .予定_提供票.Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 = .実績_提供票.Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護
                            .予定_提供票.Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護 = .実績_提供票.Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護
                        End If
                    End With
                    is挿入済み = True
                    Exit For
                End If
            Next

            ' An actual row that sorts after every row is appended, and any option rows right
            ' after it in list実績 follow it directly.
            If Not is挿入済み Then
                表示印刷用_提供票リスト.Add(New 提供票_予定と実績_マージ後の１行)
                With 表示印刷用_提供票リスト(表示印刷用_提供票リスト.Count - 1)
                    .実績_提供票 = o実績
                    If .実績_提供票.Is福祉用具 Then .実績_提供票.福祉用具用_提供票_予定と実績関連付けのためのキー = Guid.NewGuid().ToString()
                    .予定_提供票 = New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0, "", False, False, False, "", False, "", False, en.送迎減算.不明, "", .実績_提供票.サービス種類, "", DateTime.MinValue, "", DateTime.MinValue, Nothing, Integer.MinValue)
                    .予定_提供票.Isオプション行 = .実績_提供票.Isオプション行
                    If FCLib.fc.Is小規模多機能版_認証済み Then
                        .予定_提供票.Is小規模多機能_提供票ビュー用_サービス種別_通い = .実績_提供票.Is小規模多機能_提供票ビュー用_サービス種別_通い
                        .予定_提供票.Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 = .実績_提供票.Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護
                        .予定_提供票.Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護 = .実績_提供票.Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護
                    End If
                End With

                If t < list実績.Count - 1 Then
                    If list実績(t + 1).Isオプション行 Then
                        Dim iオプション As Integer = 0
                        ' Example: t=2, items 3 and 4 are option rows, item 5 is not; items 3 and
                        ' 4 are appended here and the loop stops at iオプション=5.
                        For iオプション = t + 1 To list実績.Count - 1
                            Dim oオプション As c請求_基本 = list実績(iオプション)
                            If Not oオプション.Isオプション行 Then
                                Exit For
                            End If
                            表示印刷用_提供票リスト.Add(New 提供票_予定と実績_マージ後の１行)
                            With 表示印刷用_提供票リスト(表示印刷用_提供票リスト.Count - 1)
                                .実績_提供票 = oオプション
                                If .実績_提供票.Is福祉用具 Then .実績_提供票.福祉用具用_提供票_予定と実績関連付けのためのキー = Guid.NewGuid().ToString()
                                .予定_提供票 = New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0, "", False, False, False, "", False, "", False, en.送迎減算.不明, "", .実績_提供票.サービス種類, "", DateTime.MinValue, "", DateTime.MinValue, Nothing, Integer.MinValue)
                                .予定_提供票.Isオプション行 = .実績_提供票.Isオプション行
                                If FCLib.fc.Is小規模多機能版_認証済み Then
                                    .予定_提供票.Is小規模多機能_提供票ビュー用_サービス種別_通い = .実績_提供票.Is小規模多機能_提供票ビュー用_サービス種別_通い
                                    .予定_提供票.Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 = .実績_提供票.Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護
                                    .予定_提供票.Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護 = .実績_提供票.Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護
                                    ' Unlike the other placeholders, the ones built for these
                                    ' trailing option rows also copy the 看取り flag.
                                    .予定_提供票.Is小規模多機能_提供票ビュー用_サービス種別_看取り = .実績_提供票.Is小規模多機能_提供票ビュー用_サービス種別_看取り
                                End If
                            End With
                        Next
                        ' With iオプション=5 this sets t=4, so Next resumes at 5 and the option rows
                        ' just appended are not placed a second time. If the loop ran to the end,
                        ' t becomes Count-1 and the outer loop finishes.
                        t = iオプション - 1
                    End If
                End If
            End If
        Next

    End Sub


End Class
