''' <summary>
''' Builds and prices the same-building reduction rows for a billing month. New_Remake同一建物減算行_国保連用
''' filters schedule rows to the eligible service types and groups them by office, service type and
''' satellite. For each reduction category of 2 or more it clones one schedule row, resets it with
''' initNew減算行 and passes the new rows to insert減算行 for merging into the provision list.
''' s_Calc同一建物減算行_単位数 then fills each reduction row's units per insurance/public-fund index by
''' multiplying the matching schedule units by get減算率. The two calc特地or中山間 functions and
''' clear単位数_全超過時 read those computed values back, so they only give useful results after that step.
''' </summary>
Public Class c請求_同一建物減算計算

    Private w減算型計算 As New c請求_減算型計算

    '国保連 対象--------------------------------------------
    ''' <summary>
    ''' 　　寄って計算処理。国保連対象
    ''' </summary>
    ''' <param name="iスケジュール_リスト">
    ''' 　　スケジュールデータ一覧（全部をまとめたもの）
    ''' </param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function New_Remake同一建物減算行_国保連用(ByVal iスケジュール_リスト As List(Of c請求_基本),
                                        ByVal i提供票リスト As List(Of c請求_基本),
                                        ByVal i請求対象年月_月初 As Date) As List(Of c請求_基本)
        ' Only rows whose service type passes is同一建物減算対象サービス are kept, and each
        ' office/service/satellite combination is handled as its own group.
        Dim w寄って計算する行 = iスケジュール_リスト.Where(Function(row) Me.is同一建物減算対象サービス(row.サービス種類)) _
                                                     .GroupBy(Function(row) New With {Key row.事業所番号, Key row.サービス種類, Key row.FK_サテライト}) _
                                                     .ToList
        Dim mewInsert行 As New List(Of c請求_基本)
        'スケジュールは事業所ごと、サービスごと、0,2,3
        For Each w親データcollection In w寄って計算する行

            ' Within a group, rows flagged Is夜間訪問_基本_スケジュール and rows whose category converts to
            ' less than 2 are dropped, and the rest are grouped by category. For example, a group
            ' holding categories 2 and 3 yields two reduction rows.
            Dim ws減算区分List = w親データcollection.Where(Function(row) Not (row.Is夜間訪問_基本_スケジュール OrElse fc.ToInt(row.対象_XX_同一建物居住減算_20人以上or50人以上) < 2)) _
                                                     .GroupBy(Function(row) row.対象_XX_同一建物居住減算_20人以上or50人以上) _
                                                     .ToList

            '2行・・・2,3
            mewInsert行.AddRange(ws減算区分List.Select(Function(gBy減算区分)
                                                            ' The first row of each category group serves as the
                                                            ' template. initNew減算行 overwrites its billing fields
                                                            ' and keeps that first row as 親データ.
                                                            Dim wNew行 As c請求_基本 = c請求_基本.Clone完全(gBy減算区分.FirstOrDefault)
                                                            Me.initNew減算行(wNew行, gBy減算区分.FirstOrDefault, i請求対象年月_月初)
                                                            Return wNew行
                                                        End Function).ToList)
        Next


        ' When no reduction rows were built, the provision list is returned unchanged and
        ' insert減算行 is not called.
        If mewInsert行.Count = 0 Then
            Return i提供票リスト
        End If

        Return w減算型計算.insert減算行(i提供票リスト, mewInsert行)
    End Function
    ''' <summary>
    ''' 　　１単位数単位で丸める場合に、毎回実行する
    ''' </summary>
    ''' <param name="i明細行別表リスト"></param>
    ''' <remarks></remarks>
    Public Sub s_Calc同一建物減算行_単位数(ByVal iスケジュール_リスト As List(Of c請求_基本), ByRef i明細行別表リスト As List(Of c請求_基本))
        For Each w区分支給限度の超える行 In i明細行別表リスト.Where(Function(row) row.Is同一建物減算1or2行)
            ' Here the schedule rows are matched on FK_事業所, while the creation step grouped them
            ' by 事業所番号.
            Dim w回数チェック用 As List(Of c請求_基本) = iスケジュール_リスト.Where(Function(row) row.FK_事業所 = w区分支給限度の超える行.FK_事業所 AndAlso
                                                                                         row.サービス種類 = w区分支給限度の超える行.サービス種類) _
                                                                   .ToList

            ' A non-empty result selects the 共生型 summing branch below, provided at least two
            ' categories are also present.
            Dim wKyotu回数チェック用 As List(Of IGrouping(Of String, c請求_基本)) = w回数チェック用.Where(Function(row) fc.ToInt(row._s共生型, False) >= 2) _
                                                                                         .GroupBy(Function(row) row._s共生型) _
                                                                                         .ToList

            Dim w減算区分回数チェック用 As List(Of IGrouping(Of String, c請求_基本)) = w回数チェック用.GroupBy(Function(row) row.対象_XX_同一建物居住減算_20人以上or50人以上) _
                                                                                         .ToList

            Dim W2行 As New List(Of c請求_基本)
            ' Only schedule rows in the same category as the reduction row form the base.
            W2行 = w減算区分回数チェック用.Where(Function(g) g.Key = w区分支給限度の超える行.対象_XX_同一建物居住減算_20人以上or50人以上) _
                                          .FirstOrDefault _
                                          .ToList
            Dim w別表リスト共生型 = i明細行別表リスト.Where(Function(row) row.Is共生型行 AndAlso
                                                                row.FK_事業所 = w区分支給限度の超える行.FK_事業所 AndAlso
                                                                row.サービス種類 = w区分支給限度の超える行.サービス種類)

            Dim w別表リスト = i明細行別表リスト.Where(Function(row) row.FK_事業所 = w区分支給限度の超える行.FK_事業所 AndAlso
                                                                    row.サービス種類 = w区分支給限度の超える行.サービス種類) _
                                               .ToList
            ' When the office/service rows span two or more satellites, each satellite's reduction
            ' row sums only its own schedule rows.
            Dim w別表ロジックによる減算行サービス種類数 = w別表リスト.GroupBy(Function(row) row.FK_サテライト).Count

            If w別表ロジックによる減算行サービス種類数 >= 2 Then

                W2行 = W2行.Where(Function(row) row.FK_サテライト = w区分支給限度の超える行.FK_サテライト).ToList

            ElseIf w別表リスト.Any(Function(row) row.Is特地加算行) AndAlso
                w別表リスト.GroupBy(Function(row) row.FK_サテライトOrg).Count <>
                w別表リスト.Where(Function(row) row.Is特地加算行).Count Then

                ' When a special-area row exists and the number of distinct FK_サテライトOrg values
                ' differs from the number of special-area rows, the base is narrowed by
                ' FK_サテライトOrg instead. For example, two Org values with one special-area row gives
                ' 2 ≠ 1, so the rows are narrowed.
                W2行 = W2行.Where(Function(row) row.FK_サテライトOrg = w区分支給限度の超える行.FK_サテライトOrg).ToList

            End If
            ' The same rows that were excluded when the reduction rows were created are also left
            ' out of the base.
            W2行 = W2行.Where(Function(row) Not row.Is夜間訪問_基本_スケジュール).ToList
            ' Monthly-limit rows sharing a service code are collapsed so that their units count
            ' once. The first such row is kept, and rows of any other unit are all kept.
            If W2行.Any(Function(row) row.intサービス種類 = 71 AndAlso
                                       row.算定単位 = en.スケジュール_算定単位.月1回限度) = True Then
                'リストに既に夜間訪問行が追加、追加予定の場合、
                Dim mewReturnList As New List(Of c請求_基本)
                For Each w夜間訪問Verger行 In W2行
                    If w夜間訪問Verger行.算定単位 = en.スケジュール_算定単位.月1回限度 AndAlso
                        mewReturnList.Any(Function(row) row.サービスコード = w夜間訪問Verger行.サービスコード) Then
                        '夜間訪問の月1回の行、もう既にリストにある場合、
                        'NOP
                    Else
                        mewReturnList.Add(w夜間訪問Verger行)
                    End If
                Next
                W2行 = mewReturnList
            End If


            ' Indices 0 through 8 are each computed on their own; index 8 is the one forced to a
            ' count of 1 at the end of every pass.
            For wIdx保険分と公費分 As en.保険分と公費分 = CType(0, en.保険分と公費分) To CType(8, en.保険分と公費分)
                Dim w区分支給限度の超えている単位数 As Integer = 0
                ' In the 共生型 case, each row contributes its units plus calc減算分単位数 for that row.
                ' Otherwise the base is the plain sum plus the units of all 共生型 bill rows for the
                ' same office and service.
                If wKyotu回数チェック用.Count >= 1 AndAlso w減算区分回数チェック用.Count >= 2 Then
                    W2行.ForEach(Sub(row) w区分支給限度の超えている単位数 += row.公費含むサービス単位数_金額(wIdx保険分と公費分) + c請求_共生型計算.calc減算分単位数(row.公費含むサービス単位数_金額(wIdx保険分と公費分), row.サービス種類, row._s共生型))
                Else
                    '減算は同一建物減算対象のみ対象とする
                    w区分支給限度の超えている単位数 = W2行.Sum(Function(row) row.公費含むサービス単位数_金額(wIdx保険分と公費分))

                    Dim w共生型単位数 = w別表リスト共生型.Sum(Function(row) row.公費含むサービス単位数_金額(wIdx保険分と公費分))
                    w区分支給限度の超えている単位数 += w共生型単位数

                End If

                ' When a type-71 row is in the base, the 24-hour add-on rows for the same office
                ' and service are added to it.
                If W2行.Any(Function(row) row.intサービス種類 = 71) Then
                    Dim w24時間通報対応加算行 = i明細行別表リスト.Where(Function(row) row.intサービス種類 = 71 AndAlso
                                                                           row.FK_事業所 = w区分支給限度の超える行.FK_事業所 AndAlso
                                                                           row.サービス種類 = w区分支給限度の超える行.サービス種類 AndAlso
                                                                           row.サービスコード = c月間スケジュール71_夜間訪問介護.Code２４時間通報対応加算)
                    Dim w24時間通報対応加算単位数 = w24時間通報対応加算行.Sum(Function(row) row.公費含むサービス単位数_金額(wIdx保険分と公費分))
                    w区分支給限度の超えている単位数 += w24時間通報対応加算単位数
                End If


                ' The base is multiplied by a negative rate and rounded away from zero. For
                ' example, 1,235 × -0.1 = -123.5 gives -124, and 1,235 × -0.15 = -185.25 gives
                ' -185.
                w区分支給限度の超える行.公費含む区分支給限度対象外_単位数(wIdx保険分と公費分) = Convert.ToInt32(Math.Round(w区分支給限度の超えている単位数 * Me.get減算率(w区分支給限度の超える行.対象_XX_同一建物居住減算_20人以上or50人以上), MidpointRounding.AwayFromZero))
                ' The service units are set to the same negative value, so the reduction row
                ' lowers the totals.
                w区分支給限度の超える行.公費含むサービス単位数_金額(wIdx保険分と公費分) = w区分支給限度の超える行.公費含む区分支給限度対象外_単位数(wIdx保険分と公費分)


                ' The count becomes 1 whenever any base row has a count at this index, however
                ' many visits there were.
                If W2行.Sum(Function(row) row.公費含む回数(wIdx保険分と公費分)) > 0 Then
                    '減算されても 回数 がある場合、
                    '回数を1を保証する
                    w区分支給限度の超える行.公費含む回数(wIdx保険分と公費分) = 1
                End If
                '合計行のみ
                w区分支給限度の超える行.公費含む回数(CType(8, en.保険分と公費分)) = 1
            Next
        Next
    End Sub
    ''' <summary>
    ''' 　　特地or中山間行のベース単位数
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function calc特地or中山間_元となる単位数(ByVal i提供票リスト As List(Of c請求_基本),
                                        ByVal i特地or中山間行 As c請求_基本,
                                        ByVal idx保険分と公費分 As en.保険分と公費分) As Integer
        ' Sums the out-of-limit units written by s_Calc同一建物減算行_単位数 for reduction rows with the
        ' same service, office and satellite. The result is therefore the negative base for the
        ' area add-on, and it is 0 if that step has not run.
        Dim w合計 = i提供票リスト.Where(Function(row) row.Is同一建物減算1or2行 AndAlso
                                                    row.サービス種類 = i特地or中山間行.サービス種類 AndAlso
                                                    row.FK_事業所 = i特地or中山間行.FK_事業所 AndAlso
                                                    row.FK_サテライト = i特地or中山間行.FK_サテライト) _
                                 .Sum(Function(row) row.公費含む区分支給限度対象外_単位数(idx保険分と公費分))


        Return w合計
    End Function

    Function calc特地or中山間_元となる単位数_定期巡回_同一建物減算分(ByVal i提供票リスト As List(Of c請求_基本),
                                        ByVal i特地or中山間行 As c請求_基本,
                                        ByVal idx保険分と公費分 As en.保険分と公費分) As Integer
        ' Works like the function above, but only over rows flagged Is定期巡回_76_同一建物減算, which this
        ' class neither creates nor prices.
        Dim w合計 = i提供票リスト.Where(Function(row) row.Is定期巡回_76_同一建物減算 AndAlso
                                                    row.サービス種類 = i特地or中山間行.サービス種類 AndAlso
                                                    row.FK_事業所 = i特地or中山間行.FK_事業所 AndAlso
                                                    row.FK_サテライト = i特地or中山間行.FK_サテライト) _
                                 .Sum(Function(row) row.公費含む区分支給限度対象外_単位数(idx保険分と公費分))


        Return w合計
    End Function
#Region "汎糖Version"
    ''' <summary>
    ''' The service types eligible for reduction rows. This also limits which types get_同一建物減算コード
    ''' can meet when called from initNew減算行.
    ''' </summary>
    Private Function is同一建物減算対象サービス(ByVal iサービス種類 As String) As Boolean
        Select Case iサービス種類
            Case "11", "12", "62",
                    "13", "63",
                    "14", "64",
                    "71"
                Return True
            Case Else
                Return False
        End Select
    End Function
    ''' <summary>
    ''' Must run on a fresh clone, because the clone still carries the parent's codes, units and
    ''' times until they are reset here.
    ''' </summary>
    Private Sub initNew減算行(ByRef iNewRow As c請求_基本, ByVal i親データ行 As c請求_基本, ByVal i請求対象年月_月初 As Date)
        With iNewRow
            .Is同一建物減算1or2行 = True
            .親データ = i親データ行
            'スケジュール対象を対象
            .サービスコード = Me.get同一建物減算コード(.サービス種類, .対象_XX_同一建物居住減算_20人以上or50人以上)
            .Is明細行 = True
            .Is合計行 = False
            .訪問介護_実サービス時間数 = 0
            .摘要 = String.Empty
            .Isオプション行 = True
            .算定単位 = en.スケジュール_算定単位.一月につき
            Dim w名称 As String = ""
            Dim w単位数 As Integer = 0
            Dim w備考 As String = ""
            ' The master lookup is keyed by the first two characters of the service type joined to
            ' the new code, for the billing month. Only the name is used; w単位数 is discarded
            ' because the units are computed later.
            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(i請求対象年月_月初, Mid(.サービス種類, 1, 2) & .サービスコード, w名称, w単位数, ._対象_総合事業_適用開始年月, ._対象_総合事業_保険者番号)
            .サービス名称 = w名称
            .割引後単位数 = 0
            .サービス単位数 = 0
            .サービス開始_日時 = Nothing
            .サービス終了_日時 = Nothing
            .更新キー = ""


            ' A count of 1 is set only where the parent has a positive count; otherwise the cloned
            ' count stays. All unit fields are zeroed for the later calculation to fill.
            For wIdx保険分と公費分 As en.保険分と公費分 = CType(0, en.保険分と公費分) To CType(8, en.保険分と公費分)
                If 0 < i親データ行.公費含む回数(wIdx保険分と公費分) Then
                    .公費含む回数(wIdx保険分と公費分) = 1
                End If
                .公費含むサービス単位数_金額(wIdx保険分と公費分) = 0
                .公費含む種類支給限度基準内単位数(wIdx保険分と公費分) = 0
                .公費含む区分支給限度基準内単位数(wIdx保険分と公費分) = 0
                .公費含む区分支給限度対象外_単位数(wIdx保険分と公費分) = 0
            Next

        End With
    End Sub
    Private Function get減算率(ByVal i区分 As String) As Double
        ' Category "3" gives -0.15, and any other value, such as "2", keeps -0.1.
        Dim w係数 As Double = -0.1
        If 3 = fc.ToInt(i区分) Then
            w係数 = -0.15
        End If
        Return w係数
    End Function
    Private Function get同一建物減算コード(ByVal iサービス種類 As String, ByVal i区分 As String) As String
        Select Case iサービス種類
            Case "11"
                Select Case fc.ToInt(i区分)
                    Case 2
                        Return c月間スケジュール11_訪問介護.Code同一建物減算１
                    Case 3
                        Return c月間スケジュール11_訪問介護.Code同一建物減算２
                End Select
            Case "12", "62"
                Select Case fc.ToInt(i区分)
                    Case 2
                        Return c月間スケジュール12_訪問入浴.Code同一建物減算１
                    Case 3
                        Return c月間スケジュール12_訪問入浴.Code同一建物減算２
                End Select

            Case "13", "63"
                Select Case fc.ToInt(i区分)
                    Case 2
                        Return c月間スケジュール13_訪問看護.Code同一建物減算１
                    Case 3
                        Return c月間スケジュール13_訪問看護.Code同一建物減算２
                End Select
            Case "14", "64"
                Select Case fc.ToInt(i区分)
                    Case 2
                        Return c月間スケジュール14_訪問リハ.Code同一建物減算１
                    Case 3
                        Return c月間スケジュール14_訪問リハ.Code同一建物減算２
                End Select
            Case "71"
                Select Case fc.ToInt(i区分)
                    Case 2
                        Return c月間スケジュール71_夜間訪問介護.Code同一建物減算１
                    Case 3
                        Return c月間スケジュール71_夜間訪問介護.Code同一建物減算２
                End Select
        End Select

        ' Reached for service types not listed above, and for categories other than 2 or 3.
        Return String.Empty
    End Function

    ''' <summary>
    ''' 　　１単位数単位で全超過が発生した場合、
    ''' 　　区分支給限度基準を超える単位数に余っている単位数を更新する。
    ''' </summary>
    ''' <param name="i提供票リスト"></param>
    ''' <remarks></remarks>
    Shared Sub clear単位数_全超過時(ByRef i提供票リスト As List(Of c請求_基本), w別表リスト As List(Of c請求_基本))

        ' For each reduction row, finds the first total row in w別表リスト with the same service,
        ' office and satellite, skipping area and care-worker improvement add-on rows.
        i提供票リスト.Where(Function(row) row.Is同一建物減算1or2行).ToList.ForEach(Sub(row明細行)
                                                    Dim w総単位数の設定された行合計1 = w別表リスト.FirstOrDefault(Function(rowk) Not rowk.Is特地加算行や中山間地域行 AndAlso
                                                                                                                      Not rowk.Is介護職員処遇改善加算行 AndAlso
                                                                                                                      Not rowk.Is介護職員等特定処遇改善加算行 AndAlso
                                                                                                                      rowk.Is合計行 AndAlso
                                                                                                                      rowk.サービス種類 = row明細行.サービス種類 AndAlso
                                                                                                                      rowk.FK_事業所 = row明細行.FK_事業所 AndAlso
                                                                                                                      rowk.FK_サテライト = row明細行.FK_サテライト
                                                                                                                      )
                                                    ' When that total has zero within-limit units at
                                                    ' index 0, the whole amount is over the limit. The
                                                    ' index-0 reduction is then moved to 区分支給限度基準を超える単位数
                                                    ' and every index's out-of-limit units are cleared.
                                                    ' Rows with no matching total are left as they are.
                                                    If w総単位数の設定された行合計1 IsNot Nothing AndAlso w総単位数の設定された行合計1.公費含む区分支給限度基準内単位数(CType(0, en.保険分と公費分)) = 0 Then
                                                        '11100099 サービス提供票 Modified 2018/08/06
                                                        For wIdx保険分と公費分 As en.保険分と公費分 = CType(0, en.保険分と公費分) To CType(8, en.保険分と公費分)
                                                            If wIdx保険分と公費分 = CType(0, en.保険分と公費分) Then
                                                                row明細行.区分支給限度基準を超える単位数 = row明細行.公費含む区分支給限度対象外_単位数(wIdx保険分と公費分)
                                                            End If
                                                            row明細行.公費含む区分支給限度対象外_単位数(wIdx保険分と公費分) = 0
                                                        Next
                                                    End If
                                                End Sub)
    End Sub
#End Region

End Class
