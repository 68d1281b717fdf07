' Orders provision-slip rows for printing, and builds the attached-table detail and total rows
' together with their unit and amount totals for the processed facility and for other facilities.
' f_sort表示印刷用_提供用リスト_限度対象外行を考慮 passes each row to s_add印刷提供票データ_リスト, which groups rows by
' service-kind prefix and facility and orders them inside their group. It then flattens the groups
' and moves limit-exempt rows. When the billing calculator raises Notify合計行作成完了, the handler
' passes the total rows to Make別表_明細行と合計行リスト, which filters them, sums them through Sum単位数_金額 into
' member fields, and can append synthetic other-facility totals. editKohiSyuruiList separately
' joins the service-kind prefixes of total rows that a flag table marks.
Option Strict On
Option Explicit On

Partial Public Class c印刷_利用提供票_別表

    ''' <summary>
    '''各サービス種類ごとの合計行と個別加算行を集めて配列に追加する
    ''' </summary>
    Private Shared Sub s_add印刷提供票データ_リスト(ByVal io元リストOfリスト As List(Of List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行)), ByVal iデータ As c請求_利用者情報.提供票_予定と実績_マージ後の１行, Optional ByVal is限度対象外行は一番最後に並べる As Boolean = False)
        ' Welfare-equipment rows are ordered inside their group by a composite string key. All
        ' other rows are grouped by kind, facility, times and add-on kind, and are then placed
        ' relative to exempt, care-improvement and special-area rows.
        If iデータ(False).Is福祉用具 Then
            'サービスデータ1行を日付順に並べる
            For Each targetOfリスト In io元リストOfリスト
                ' A group is judged by its first row only: the first two characters of the service
                ' kind and the facility must both match, and the first matching group takes the
                ' row.
                If Mid(targetOfリスト(0)(False).サービス種類, 1, 2) = Mid(iデータ(False).サービス種類, 1, 2) Then
                    If targetOfリスト(0)(False).FK_事業所 = iデータ(False).FK_事業所 Then

                        ' cFor walks the group and exposes the current position through
                        ' _pInt処理中Index, which the Insert calls below use as the insertion point.
                        Dim c単位数の合計値_forループ = New cFor(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行)(targetOfリスト)
                        For Each data As c請求_利用者情報.提供票_予定と実績_マージ後の１行 In c単位数の合計値_forループ

                            Dim iキー1 As String = ""
                            iキー1 = iキー1 & FCLib.fc.d日付関係.西暦YMD(iデータ(False).サービス開始_日時)
                            iキー1 = iキー1 & "_" & FCLib.fc.d日付関係.西暦YMD(iデータ(False).サービス終了_日時)
                            ' The service code is rotated so that the characters from the third
                            ' onward come before the leading two, e.g. "XY0001" becomes "0001XY".
                            iキー1 = iキー1 & "_" & Mid(iデータ(False).サービスコード, 3) & Mid(iデータ(False).サービスコード, 1, 2)
                            iキー1 = iキー1 & "_" & iデータ(False).福祉用具用_商品コード
                            ' Padding the price to 20 characters with zeros lets the string
                            ' comparison order whole prices by size, e.g. 800 and 1200 compare as
                            ' ...0800 < ...1200 instead of "1200" < "800".
                            iキー1 = iキー1 & "_" & CStr(iデータ(False).福祉用具用_単価).PadLeft(20, "0"c)
                            Dim iキー2 As String = ""
                            iキー2 = iキー2 & FCLib.fc.d日付関係.西暦YMD(data(False).サービス開始_日時)
                            iキー2 = iキー2 & "_" & FCLib.fc.d日付関係.西暦YMD(data(False).サービス終了_日時)
                            iキー2 = iキー2 & "_" & Mid(data(False).サービスコード, 3) & Mid(data(False).サービスコード, 1, 2)
                            iキー2 = iキー2 & "_" & data(False).福祉用具用_商品コード
                            iキー2 = iキー2 & "_" & CStr(data(False).福祉用具用_単価).PadLeft(20, "0"c)

                            ' The new row goes before the first existing row whose key is not
                            ' smaller. This gives ascending order by start date, end date, rotated
                            ' code, product code and price, and a row with an equal key lands
                            ' ahead of the existing one.
                            If iキー1 <= iキー2 Then
                                ' When the insertion point is a special-area or mountain-area row,
                                ' an ordinary new row is placed just after it (index + 1), while
                                ' another such row goes before it.
                                If data(False).Is特地加算行や中山間地域行 Then
                                    If iデータ(False).Is特地加算行や中山間地域行 Then
                                        targetOfリスト.Insert(c単位数の合計値_forループ._pInt処理中Index, iデータ)
                                    Else
                                        targetOfリスト.Insert(c単位数の合計値_forループ._pInt処理中Index + 1, iデータ)
                                    End If
                                Else
                                    targetOfリスト.Insert(c単位数の合計値_forループ._pInt処理中Index, iデータ)
                                End If

                                Exit Sub
                            End If
                        Next
                        ' No existing row has a larger or equal key, so the row is appended to the
                        ' end of its group.
                        targetOfリスト.Add(iデータ)
                        Exit Sub
                    End If
                End If
            Next
            ' No group matched by kind and facility, so the row starts a new group that later rows
            ' of the same kind and facility will join.
            Dim each新しいリスト = New List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行)
            each新しいリスト.Add(iデータ)
            io元リストOfリスト.Add(each新しいリスト)
        Else

            ' The group key is the kind prefix plus the facility, the time key is the start and
            ' end hour-minute, and the add-on digit is 5 for an initial-addition row, 7 for an
            ' independent reduction row and 0 otherwise. Unless a row is limit-exempt, it
            ' therefore only joins a group whose first row has the same times and digit.
            Dim iキー1 As String = Mid(iデータ(False).サービス種類, 1, 2) & "_" & iデータ(False).FK_事業所
            Dim iキー2 As String = "_" & FCLib.fc.d日付関係.時間HM(iデータ(False).サービス開始_日時, False) & "_" & FCLib.fc.d日付関係.時間HM(iデータ(False).サービス終了_日時, False)
            Dim iキー加算数 As String = "0"
            If iデータ(False).Is地域密着型_7X_初期加算行 Then
                iキー加算数 = "5"
            ElseIf iデータ(False).Is地域密着型_7X_減算独立行 Then
                iキー加算数 = "7"
            End If

            Dim is加算追記した As Boolean = False

            For Each targetOfリスト In io元リストOfリスト


                Dim wk2 As String = Mid(targetOfリスト(0)(False).サービス種類, 1, 2) & "_" & targetOfリスト(0)(False).FK_事業所
                Dim wk2_2 As String = "_" & FCLib.fc.d日付関係.時間HM(targetOfリスト(0)(False).サービス開始_日時, False) & "_" & FCLib.fc.d日付関係.時間HM(targetOfリスト(0)(False).サービス終了_日時, False)
                Dim wk2_加算数 As String = "0"
                If targetOfリスト(0)(False).Is地域密着型_7X_初期加算行 Then
                    wk2_加算数 = "5"
                ElseIf targetOfリスト(0)(False).Is地域密着型_7X_減算独立行 Then
                    wk2_加算数 = "7"
                End If

                Dim w算定単位 As en.スケジュール_算定単位 = iデータ(False).算定単位
                If iデータ(False).Is市町村独自加算行 Then
                    If 0 < InStr((iデータ(False).サービス名称), "日割") Then
                        w算定単位 = en.スケジュール_算定単位.月1回限度
                    End If
                End If


                ' A limit-exempt new row borrows the group's own time and digit parts, so only
                ' kind and facility must match and it joins the first such group. Other rows must
                ' match all parts. The group side always uses its first row's values.
                Dim wk1_a As String = iキー1
                Dim wk2_a As String = wk2
                If iデータ(False).Is限度基準対象外_データ Then
                    wk1_a = wk1_a & wk2_2 & wk2_加算数
                Else
                    wk1_a = wk1_a & iキー2 & iキー加算数
                End If
                If targetOfリスト(0)(False).Is限度基準対象外_データ Then
                    wk2_a = wk2_a & wk2_2 & wk2_加算数
                Else
                    wk2_a = wk2_a & wk2_2 & wk2_加算数
                End If


                ' The row is inserted before the first row in the group that is limit-exempt (only
                ' when the new row is not exempt), care-improvement, or special-area. A new
                ' care-improvement row stops the search at once.
                If wk1_a = wk2_a Then
                    is加算追記した = True

                    '限度基準対象外行や処遇改善加算行、特地加算行がある場合は、その前に挟み込む
                    Dim is特定処遇がある As Boolean = False

                    Dim c単位数の合計値_forループ = New cFor(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行)(targetOfリスト)
                    For Each data As c請求_利用者情報.提供票_予定と実績_マージ後の１行 In c単位数の合計値_forループ


                        If Not iデータ(False).Is限度基準対象外_データ AndAlso data(False).Is限度基準対象外_データ Then
                            is特定処遇がある = True
                            targetOfリスト.Insert(c単位数の合計値_forループ._pInt処理中Index, iデータ)
                            Exit For
                        ElseIf iデータ(False).Is介護職員処遇改善加算行 OrElse iデータ(False).Is介護職員等特定処遇改善加算行 Then
                            Exit For
                        ElseIf data(False).Is介護職員処遇改善加算行 OrElse data(False).Is介護職員等特定処遇改善加算行 Then
                            is特定処遇がある = True
                            targetOfリスト.Insert(c単位数の合計値_forループ._pInt処理中Index, iデータ)
                            Exit For
                        ElseIf data(False).Is特地加算行や中山間地域行 Then
                            is特定処遇がある = True
                            targetOfリスト.Insert(c単位数の合計値_forループ._pInt処理中Index, iデータ)
                            Exit For
                        End If
                    Next

                    ' Nothing was inserted, either because the group has none of those rows or
                    ' because the new row is a care-improvement row, so it is appended.
                    If Not is特定処遇がある Then
                        targetOfリスト.Add(iデータ)
                    End If

                End If

                ' Only the first matching group receives the row.
                If is加算追記した Then

                    Exit Sub
                End If
            Next

            ' No group matched, so the row starts its own group.
            Dim each新しいリスト = New List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行)
            each新しいリスト.Add(iデータ)
            io元リストOfリスト.Add(each新しいリスト)
        End If

    End Sub

    ''' <summary>
    ''' Returns a new flat list. Rows are grouped and ordered as above, and limit-exempt rows that
    ''' are not equipment are either moved to the very end or placed after the last row with the
    ''' same kind prefix and facility. The input list is only read, and an empty input gives an
    ''' empty list.
    ''' </summary>
    Public Shared Function f_sort表示印刷用_提供用リスト_限度対象外行を考慮(ByVal i印刷データ_リスト As List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行), Optional ByVal is限度対象外行は一番最後に並べる As Boolean = False) As List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行)


        'c単位数の合計用1行づつ元リストに追加
        Dim result_行リスト = New List(Of List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行))
        For Each data As c請求_利用者情報.提供票_予定と実績_マージ後の１行 In i印刷データ_リスト
            ' Groups are built one row at a time, so where a row ends up depends on the rows added
            ' before it.
            s_add印刷提供票データ_リスト(result_行リスト, data)

        Next

        Dim each新しいリスト As List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行) = New List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行)

        '限度対象外行は別に集める。
        Dim wk各行リスト_計画単位数の外に出す限度対象外行 As List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行) = New List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行)

        For Each targetOfリスト In result_行リスト

            For Each data As c請求_利用者情報.提供票_予定と実績_マージ後の１行 In targetOfリスト
                ' Equipment rows stay in place even when limit-exempt; only other exempt rows are
                ' taken out.
                If Not data(False).Is福祉用具 AndAlso data(False).Is限度基準対象外_データ Then
                    wk各行リスト_計画単位数の外に出す限度対象外行.Add(data)
                Else
                    each新しいリスト.Add(data)
                End If


            Next
        Next

        If 0 < wk各行リスト_計画単位数の外に出す限度対象外行.Count Then
            If is限度対象外行は一番最後に並べる Then
                For Each data As c請求_利用者情報.提供票_予定と実績_マージ後の１行 In wk各行リスト_計画単位数の外に出す限度対象外行
                    each新しいリスト.Add(data)
                Next

            Else

                ' Each exempt row is put right after the last row with the same kind prefix and
                ' facility, found by scanning from the end. An exempt row inserted earlier then
                ' becomes the last match, so exempt rows A then B for one facility end up as: last
                ' normal row, A, B.
                For Each data As c請求_利用者情報.提供票_予定と実績_マージ後の１行 In wk各行リスト_計画単位数の外に出す限度対象外行


                    Dim is追加した As Boolean = False
                    Dim c単位数の合計値_forループ = New cFor(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行)(each新しいリスト,
                                                                                       cFor(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行).en処理順.最後から)
                    For Each targetOfリスト In c単位数の合計値_forループ
                        If Mid(targetOfリスト(False).サービス種類, 1, 2) = Mid(data(False).サービス種類, 1, 2) Then
                            If targetOfリスト(False).FK_事業所 = data(False).FK_事業所 Then

                                each新しいリスト.Insert(c単位数の合計値_forループ._pInt処理中Index + 1, data)
                                is追加した = True
                                Exit For
                            End If
                        End If

                    Next
                    ' No row of the same service is in the list, so the exempt row is appended at
                    ' the end.
                    If Not is追加した Then
                        each新しいリスト.Add(data)
                    End If
                Next
            End If

        End If

        Return each新しいリスト
    End Function

    ''' <summary>
    ''' Builds the table for the facility being processed, with no service-kind filter, so the
    ''' per-facility figures and the other-facility part below run only when print-all-services is
    ''' on.
    ''' </summary>
    Private Sub m請求計算情報_Notify合計行作成完了(is予定または実績 As FCLib.en.プランまたは実績, ByRef i別表_合計行リスト As List(Of c請求_基本), ByRef i公費リスト As List(Of c請求_公費情報), ByRef i単位数管理DB_リスト As List(Of c単位数管理DB_データ), is提供票別表 As Boolean) Handles m請求計算情報.Notify合計行作成完了
        Call Make別表_明細行と合計行リスト(is予定または実績, i別表_合計行リスト, is提供票別表, Me.m処理対象_事業所番号, Nothing)
    End Sub


    ''' <summary>
    ''' Selects the rows to print, totals them into member fields, and records per-facility unit
    ''' figures. It then removes add-on amounts from the service-unit and over-limit totals, and can
    ''' rebuild the list as other-facility rows plus a synthetic total.
    ''' </summary>
    Private Sub Make別表_明細行と合計行リスト(is予定または実績 As FCLib.en.プランまたは実績, ByVal i別表_合計行リスト As List(Of c請求_基本), is提供票別表 As Boolean, ByVal i事業所番号 As String, ByVal iサービス種類 As String)

        ' Holds the given facility's rows, narrowed to the given service kind when one is passed;
        ' it drives both the exclusion below and the other-facility totals.
        Dim w対象事業所リスト As List(Of c請求_基本)
        If Not String.IsNullOrEmpty(iサービス種類) Then
            w対象事業所リスト = i別表_合計行リスト.Where(Function(a) iサービス種類 = a.サービス種類 AndAlso i事業所番号 = a.FK_事業所).ToList
        Else
            w対象事業所リスト = i別表_合計行リスト.Where(Function(a) i事業所番号 = a.FK_事業所).ToList

        End If

        Me.m別表_明細行と合計行リスト = New List(Of c請求_基本)
        For Each target As c請求_基本 In i別表_合計行リスト

            ' When a service kind is given, rows of that facility and kind are left out of the
            ' printed list.
            If Not String.IsNullOrEmpty(iサービス種類) AndAlso w対象事業所リスト.Contains(target) Then
                Continue For
            End If

            ' In service-provision mode, only rows of the own company's provider for that kind and
            ' facility are kept.
            If FCLib.fc.Isサービス提供モード AndAlso Not mCashManager.Get自社情報.Is自社_サービス提供事業所(target.サービス種類, target.FK_事業所) Then
                Continue For
            End If


            ' Limit-exempt detail rows are always kept. Other detail rows that are not totals are
            ' dropped when they are special-area or care-improvement add-ons.
            If target.Is明細行の限度基準対象外サービス Then
            ElseIf Not target.Is合計行 AndAlso target.Is明細行 Then
                If target.Is特地加算行や中山間地域行 OrElse target.Is介護職員処遇改善加算行 OrElse target.Is介護職員等特定処遇改善加算行 Then
                    Continue For
                End If
            End If

            Me.m別表_明細行と合計行リスト.Add(target)
        Next

        ' The filtered list is stored as the plan list or the actual list according to is予定または実績.
        If is予定または実績 = FCLib.en.プランまたは実績.予定 Then
            Me.予定_別表_明細行と合計行リスト = Me.m別表_明細行と合計行リスト
        Else
            Me.実績_別表_明細行と合計行リスト = Me.m別表_明細行と合計行リスト
        End If

        '二つの変数の型は間違えやすいので注意してください
        Dim ss列番号 As New _SS(Of Integer)(True)
        Dim list As List(Of c単位数管理DB_データ) = Nothing

        '※引数 i別表_合計行リストについては計画単位数事業所計や別表のサービス集計行を含む
        Me.m請求計算情報.Sum単位数_金額(Me.m別表_明細行と合計行リスト, ss列番号, list,
                                   Me.m単位数_利用分,
            Me.m単位数_種類支給限度基準を超える単位数, Me.m単位数_種類支給限度内, Me.m単位数_区分支給限度基準を超える単位数, Me.m単位数_区分支給限度内, Me.m単位数_区分支給限度対象外単位数,
            Me.m金額_費用総額, Me.m金額_保険負担分, Me.m金額_公費負担分, Me.m金額_利用者負担分, Me.m金額_利用者負担_全額自費分, False, Integer.MinValue, i別表_合計行リスト)

        'サービス単位数_金額だけは合計値から明細行を減算する必要がある
        Me.m単位数_サービス単位数_金額 = Me.m単位数_利用分

        ' Per-facility figures are recorded before the subtractions below, as used units, used
        ' minus over-limit units, and over-limit units; e.g. 1,200 used with 200 over gives 1,200,
        ' 1,000 and 200.
        If is提供票別表 AndAlso Not String.IsNullOrEmpty(i事業所番号) Then
            If PropRes_.DlgPrintAllServicesInPage Then
                c請求_利用者情報.提供票別表送信票印刷用単位数.AddTo事業所(Me.m請求計算情報.提供票別表送信票印刷用単位数By事業所番号, i事業所番号, iサービス種類, Me.m単位数_利用分, Me.m単位数_利用分 - Me.m単位数_区分支給限度基準を超える単位数, Me.m単位数_区分支給限度基準を超える単位数)
            Else

                ' Without print-all, figures are recorded only for a call that gives a service
                ' kind. The call must also either have no specific kind selected for printing, or
                ' have this facility among the selected ones with a matching kind.
                If Not String.IsNullOrEmpty(iサービス種類) Then
                    Dim a事業所番号文字() As String = 提供票や別表で指定事業所のみ印刷_事業所情報.事業所番号Array

                    If String.IsNullOrEmpty(提供票や別表で指定事業所のみ印刷_事業所情報.サービス種類_予防To居宅_総合事業To介護) OrElse
                        (a事業所番号文字 IsNot Nothing AndAlso a事業所番号文字.Contains(i事業所番号) AndAlso iサービス種類 = 提供票や別表で指定事業所のみ印刷_事業所情報.サービス種類_予防To居宅_総合事業To介護) Then

                        c請求_利用者情報.提供票別表送信票印刷用単位数.AddTo事業所(Me.m請求計算情報.提供票別表送信票印刷用単位数By事業所番号, i事業所番号, iサービス種類, Me.m単位数_利用分, Me.m単位数_利用分 - Me.m単位数_区分支給限度基準を超える単位数, Me.m単位数_区分支給限度基準を超える単位数)

                    End If
                End If

            End If
        End If

        ' Only special-area, care-improvement, limit-exempt detail and home-medical-management
        ' total rows adjust the totals; rows flagged as over 30 days are left out of the
        ' adjustment.
        For Each target As c請求_基本 In Me.m別表_明細行と合計行リスト
            With target
                If Not (.Is特地加算行や中山間地域行 OrElse .Is介護職員処遇改善加算行 OrElse .Is介護職員等特定処遇改善加算行 _
                    OrElse (.Is明細行の限度基準対象外サービス OrElse (.Is居宅療養管理指導行 AndAlso .Is合計行))) Then
                    Continue For
                End If
                If .Is30日超スケジュール Then
                Else
                    ' Slot-0 service units are removed, except for an exempt detail row with no
                    ' exempt units. Add-on and exempt-data rows also remove their over-limit units
                    ' from the service total, and every adjusted row removes them from the
                    ' over-limit total. E.g. service 10,000 with an add-on row of 500 and 100 over
                    ' gives 9,400, and the over-limit figure drops by 100.
                    If .Is明細行の限度基準対象外サービス AndAlso 0 = .公費含む区分支給限度対象外_単位数(0) Then
                    Else
                        Me.m単位数_サービス単位数_金額 -= .公費含むサービス単位数_金額(0)
                    End If


                    If .Is特地加算行や中山間地域行 OrElse .Is介護職員処遇改善加算行 OrElse .Is介護職員等特定処遇改善加算行 OrElse .Is限度基準対象外_データ Then
                        Me.m単位数_サービス単位数_金額 -= .区分支給限度基準を超える単位数
                    End If
                    Me.m単位数_区分支給限度基準を超える単位数 -= .区分支給限度基準を超える単位数
                End If
            End With
        Next

        ' Runs only for a non-empty facility number, and only when all services print on one page
        ' or a service kind was given.
        If "" <> i事業所番号 AndAlso (PropRes_.DlgPrintAllServicesInPage OrElse Not String.IsNullOrEmpty(iサービス種類)) Then
            '合計欄が自事業所と他事業所計に分かれているのでその計算を行う

            Dim b_明細行の配列 As New List(Of c請求_基本)
            Dim ss列番号2 As New _SS(Of Integer)(True)

            Dim wk配列 As New List(Of c単位数管理DB_データ)
            Dim w保険給付率 As Double = 0
            Dim w他事業所加算行_居宅療養管理指導 As Integer = 0
            ' Only total rows and exempt detail rows are summed. Home-medical-management units are
            ' kept aside so they can be removed from the synthetic total, and the insurance rate
            ' comes from the last total row met.
            For Each data As c請求_基本 In w対象事業所リスト
                If data.Is合計行 OrElse data.Is明細行の限度基準対象外サービス Then
                Else
                    Continue For
                End If


                If data.Is居宅療養管理指導行 Then
                    w他事業所加算行_居宅療養管理指導 += data.公費含むサービス単位数_金額(0)
                End If
                b_明細行の配列.Add(data)
                If data.Is合計行 Then
                    w保険給付率 = data.保険給付率
                End If

            Next

            '総計用
            If 0 < b_明細行の配列.Count Then
                ' Sums the selected rows into the separate other-facility member fields.
                Me.m請求計算情報.Sum単位数_金額(b_明細行の配列, ss列番号2, wk配列,
                   Me.m単位数_その他事業所分_利用分,
                    Me.m単位数_その他事業所分_種類支給限度基準を超える単位数, Me.m単位数_その他事業所分_種類支給限度内, Me.m単位数_その他事業所分_区分支給限度基準を超える単位数, Me.m単位数_その他事業所分_区分支給限度内, Me.m単位数_その他事業所分_区分支給限度対象外単位数,
                        Me.m金額_その他事業所分_費用総額, Me.m金額_その他事業所分_保険負担分, Me.m金額_その他事業所分_公費負担分, Me.m金額_その他事業所分_利用者負担分, Me.m金額_その他事業所分_利用者負担_全額自費分,
                        False, Integer.MinValue, Nothing)

                ' Add-on and exempt rows not over 30 days are taken back out of the other-facility
                ' used units, both their slot-0 and their over-limit units, and their over-limit
                ' units are also removed from the over-limit figure.
                For Each data As c請求_基本 In b_明細行の配列

                    With data
                        If Not (.Is特地加算行や中山間地域行 OrElse .Is介護職員処遇改善加算行 OrElse .Is介護職員等特定処遇改善加算行 _
                     OrElse .Is明細行の限度基準対象外サービス) Then
                            Continue For
                        End If
                        If .Is30日超スケジュール Then
                        Else
                            Me.m単位数_その他事業所分_利用分 -= .公費含むサービス単位数_金額(0)
                            Me.m単位数_その他事業所分_区分支給限度基準を超える単位数 -= .区分支給限度基準を超える単位数

                            Me.m単位数_その他事業所分_利用分 -= .区分支給限度基準を超える単位数
                        End If
                    End With
                Next

                ' Only in care-support mode is a synthetic total built and the list replaced. That
                ' total carries the other-facility figures, with home-medical-management units
                ' removed from slot 0.
                If FCLib.fc.Is居宅支援モード Then
                    Dim other_new_総計 As New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0.0, "", False, False, False, "", False, "", False, en.送迎減算.不明, "", "11", "", Date.MinValue, "", Date.MinValue, Nothing, Integer.MinValue)
                    With other_new_総計
                        .Is合計行 = True
                        .Is明細行 = True
                        .サービス種類 = ""
                        .保険給付率 = w保険給付率
                        .提供票用_事業所名 = "他事業所"

                        .サービス名称 = Me.mConst名称_他事業所計

                        .公費含むサービス単位数_金額(0) = Me.m単位数_その他事業所分_利用分 - w他事業所加算行_居宅療養管理指導

                        .種類支給限度基準を超える単位数 = Me.m単位数_その他事業所分_種類支給限度基準を超える単位数
                        .公費含む種類支給限度基準内単位数(0) = Me.m単位数_その他事業所分_種類支給限度内

                        .区分支給限度基準を超える単位数 = Me.m単位数_その他事業所分_区分支給限度基準を超える単位数
                        .公費含む区分支給限度基準内単位数(0) = Me.m単位数_その他事業所分_区分支給限度内
                        .公費含む区分支給限度対象外_単位数(0) = Me.m単位数_その他事業所分_区分支給限度対象外単位数

                        .費用総額 = Me.m金額_その他事業所分_費用総額
                        .保険給付額 = Me.m金額_その他事業所分_保険負担分
                        .利用者負担額_保険対象分 = Me.m金額_その他事業所分_利用者負担分
                        .利用者負担額_全額自費分 = Me.m金額_その他事業所分_利用者負担_全額自費分
                    End With

                    ' The member list is emptied and refilled with every row that does not belong
                    ' to the given facility, and the synthetic total is appended after them.
                    Me.m別表_明細行と合計行リスト.Clear()
                    Me.m別表_明細行と合計行リスト.AddRange(i別表_合計行リスト.Where(Function(a) Not (i事業所番号 = a.FK_事業所)))
                    If String.IsNullOrEmpty(iサービス種類) OrElse FCLib.fc.Is居宅支援モード Then

                        Me.m別表_明細行と合計行リスト.Add(other_new_総計)
                        ' When the total carries exempt units, a second synthetic row shows them
                        ' as its service units in each of the nine slots and copies the counts. It
                        ' zeroes the limit columns and the public-expense claim and copay amounts.
                        If 0 < other_new_総計.公費含む区分支給限度対象外_単位数(0) Then
                            Dim other_new_限度対象外 As New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0.0, "", False, False, False, "", False, "", False, en.送迎減算.不明, "", "11", "", Date.MinValue, "", Date.MinValue, Nothing, Integer.MinValue)
                            With other_new_限度対象外
                                .Is合計行 = True
                                .Is明細行 = True
                                .サービス種類 = ""
                                .保険給付率 = w保険給付率
                                .提供票用_事業所名 = other_new_総計.提供票用_事業所名

                                .サービス名称 = Me.mConst名称_他事業所計_限度対象外

                                For i As Integer = 0 To 8

                                    If 0 = i Then
                                        ' Fresh nine-element arrays are assigned on the first pass
                                        ' before each slot is filled.
                                        .公費含むサービス単位数_金額 = {0, 0, 0, 0, 0, 0, 0, 0, 0}
                                        .公費含む回数 = {0, 0, 0, 0, 0, 0, 0, 0, 0}
                                        .公費含む区分支給限度基準内単位数 = {0, 0, 0, 0, 0, 0, 0, 0, 0}
                                        .公費含む区分支給限度対象外_単位数 = {0, 0, 0, 0, 0, 0, 0, 0, 0}
                                        .公費含む種類支給限度基準内単位数 = {0, 0, 0, 0, 0, 0, 0, 0, 0}
                                    End If
                                    .公費含むサービス単位数_金額(i) = other_new_総計.公費含む区分支給限度対象外_単位数(i)
                                    .公費含む回数(i) = other_new_総計.公費含む回数(i)
                                    .公費含む区分支給限度基準内単位数(i) = 0
                                    .公費含む区分支給限度対象外_単位数(i) = 0
                                    .公費含む種類支給限度基準内単位数(i) = 0
                                Next

                                ' The public-expense arrays are replaced with three zeros, then
                                ' zeroed again for each index of the total's array.
                                For i As Integer = 0 To other_new_総計.公費請求額.Length - 1
                                    If 0 = i Then
                                        .公費請求額 = {0, 0, 0}
                                        .公費本人負担額 = {0, 0, 0}
                                    End If
                                    .公費請求額(i) = 0
                                    .公費本人負担額(i) = 0
                                Next
                            End With

                            Me.m別表_明細行と合計行リスト.Add(other_new_限度対象外)
                        End If
                    End If
                End If

            End If

        End If

        Me.m別表_明細行と合計行リスト = Me.m別表_明細行と合計行リスト


    End Sub


    '実績と予定は後続の計算のために別表明細行と合計行のデータをメンバに残しておく


    Private Function editKohiSyuruiList(ByRef i別表_合計行リスト As List(Of c請求_基本), ByRef kohiSyuruiList As _SS(Of Boolean)) As String
        ' Joins, with commas, the service-kind prefixes of total rows whose prefix is flagged true
        ' in kohiSyuruiList; rows with an empty prefix are skipped.
        Dim insertMei As New FCLib.cSqlString
        '計画や国保連請求　自社分
        For Each dataB As c請求_基本 In i別表_合計行リスト
            With dataB
                If Not .Is合計行 Then
                    Continue For
                End If

                Dim w As String = Mid(.サービス種類, 1, 2)
                If Not "" = w Then

                    If kohiSyuruiList(w) Then
                        insertMei.Add(w, True, "", ",", "")
                    End If

                End If
            End With
        Next
        Return insertMei.Text("", False, True)
    End Function


End Class
