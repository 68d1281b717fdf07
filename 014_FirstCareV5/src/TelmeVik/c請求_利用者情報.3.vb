' Builds the rows of the separate-table (別表) billing sheet for either the plan or the actual
' record of the month, and returns them as one ordered list. Make別表リスト picks the source lists,
' then calls c請求_基本.Make別表 three times: once for detail rows, once for totals used to compute
' limit-exempt and improvement or area additions, and once more for the final totals. It then
' prunes rows, places each total after its matching detail rows with its service-day count, and
' raises Notify合計行作成完了 unless told not to. The working burden fields on each 公費リスト entry are reset
' before the first pass and restored before the final pass, so each pass starts from a known
' state.
Option Strict Off
Option Explicit On

Imports FirstCareV5
Imports FCLib
Imports FCLib.fc

Partial Public Class c請求_利用者情報


    ''' <summary>
    ''' 合計行の作成が完了した時に発生します。
    ''' </summary>


    ''提供表用の行だけを集めたリスト

    ''' <summary>別表用データを作成する前提（負担額減額変更などは再計算する前提）</summary>
    Public Function Make別表リスト(ByVal isプランor実績 As FCLib.en.プランまたは実績, Optional is完了イベント不要 As Boolean = False, Optional is提供票別表 As Boolean = False, Optional isサービス毎印刷 As Boolean = False) As List(Of c請求_基本)

        ' Only the source lists differ between plan and actual; every later step runs the same way
        ' for both.
        Me.debug用_プランor実績 = isプランor実績
        Dim i月間DBリスト As List(Of c月間DB_データ)
        Dim i請求データ月間1 As List(Of c請求_基本)
        Dim i請求データ月間 As List(Of c請求_基本)
        Dim i請求DB As List(Of c単位数管理DB_データ)

        Dim i利用者負担の額の減額の保険給付率 As Double

        Dim is通所リハにより利用者の要介護度が要支援に変わっている As Boolean

        ' Seeds the working burden fields of each public-funding entry from its stored values, so
        ' the Make別表 passes below can consume them without altering the stored figures.
        For Each i公費 In Me.公費リスト
            i公費.計算用_本人負担額 = i公費.本人負担額1
            i公費.計算用_利用者負担額_サービス毎 = New _SS(Of Integer)(True)
            i公費.計算用_利用者負担額_サービス毎.ToCopy(i公費.利用者負担額_サービス毎)
        Next


        '一旦、制限給付で給付されている分を抜いておく。
        Dim i制限給付単位数 As New _SS(Of Integer)(True)
        ' Every numeric service kind from 11 to 99 and each alphanumeric code below starts at
        ' Integer.MinValue. Only the up to three kinds named on the insurance card then get a real
        ' restricted-benefit unit count.
        For i = 11 To 99
            i制限給付単位数.item(i) = Integer.MinValue
        Next

        For Each No In {"A1", "A2", "A3", "A4", "A5", "A6", "A7", "A8", "A9", "AA", "AB", "AC", "AD", "AE", "AF", "2A", "2B"}
            i制限給付単位数.item(No) = Integer.MinValue

        Next
        If 0 < Me.保険証情報.種類別制限給付サービス種類1 Then
            i制限給付単位数.Item(Me.保険証情報.種類別制限給付サービス種類1) = Me.保険証情報.種類別制限給付単位数1
        End If
        If 0 < Me.保険証情報.種類別制限給付サービス種類2 Then
            i制限給付単位数.Item(Me.保険証情報.種類別制限給付サービス種類2) = Me.保険証情報.種類別制限給付単位数2
        End If
        If 0 < Me.保険証情報.種類別制限給付サービス種類3 Then
            i制限給付単位数.Item(Me.保険証情報.種類別制限給付サービス種類3) = Me.保険証情報.種類別制限給付単位数3
        End If

        ' A negative result means no burden-reduction approval applies at month end, so the card's
        ' restricted benefit rate is used instead.
        i利用者負担の額の減額の保険給付率 = c請求_負担額減額.Get負担額減額認定による変更された保険給付率(Me.負担額減額リスト, Me.請求年月_月末)
        If i利用者負担の額の減額の保険給付率 < 0 Then
            '負担額減額の適用がなされていない場合
            i利用者負担の額の減額の保険給付率 = 保険証情報.制限給付率
        End If

        ' The provision-table list is copied into a new list, so the passes below can reorder or
        ' extend their input without touching the member list; the row objects themselves are
        ' shared.
        If isプランor実績 = FCLib.en.プランまたは実績.予定 Then
            i月間DBリスト = Me.DB月間プラン_リスト
            i請求データ月間1 = New List(Of c請求_基本)(Me.予定_提供票リスト.ToArray)

            i請求DB = Me.DB単位数管理プラン_リスト
            i請求データ月間 = Me.予定_月間スケジュールリスト
        Else
            i月間DBリスト = Me.DB月間実績_リスト
            i請求データ月間1 = New List(Of c請求_基本)(Me.実績_提供票リスト.ToArray)
            i請求DB = Me.DB単位数管理実績_リスト
            i請求データ月間 = Me.実績_月間スケジュールリスト
        End If

        '自社の利用者 → 通所系の減算の考慮はされない
        '国保の利用者 → 通所系の減算の考慮をする
        '国保の利用者 → かつ通所系の要支援の利用者の場合は減算は無条件で常にする
        is通所リハにより利用者の要介護度が要支援に変わっている = False
        ' The flag is set only when the insured number starts with "H". Further down it also
        ' forces the insured-cost branch even when the benefit rate is 0.
        If "H" = Mid(Me.保険証情報.被保険者番号, 1, 1) Then
            is通所リハにより利用者の要介護度が要支援に変わっている = True
        End If

        ' This overwrites 制限給付率 on the member card object itself, so the zero rate stays in effect
        ' after this call returns. The later "_最新" rate is read again from the reduction list and
        ' is not zeroed here.
        If Me.Isサービス提供証明書印刷中 Then
            With dlgサービス計画証明書
                If .Is利用者全額負担 Then
                    '利用者の保険証情報上の給付率を上書きする。
                    Me.保険証情報.制限給付率 = 0

                    'この関数の中で使っている給付率も0にする。
                    i利用者負担の額の減額の保険給付率 = 0

                    is通所リハにより利用者の要介護度が要支援に変わっている = False

                End If
            End With
        End If

        Dim is途中変更あり As Boolean
        ' True when the card shows a mid-month switch in either direction between care and
        ' prevention coverage.
        is途中変更あり = Me.保険証情報.Is月途中_居宅_予防 OrElse Me.保険証情報.Is月途中_予防_居宅
        Dim i請求計算用_区分支給限度額 As Integer = Me.get請求計算用_区分支給限度額(isプランor実績)

        '資料01-09　利用者負担額減額について P.49 の考え方
        '期末の時点で（保険証の有効期限）負担額減額の最新の認定年月日があり、その結果、保険給付率が0%になったら、保険給付率0%による加算として再計算する。
        '逆に期末において、負担額減額の効力がなくなっていたら、保険給付率0%による加算として計算しない
        Dim i利用者負担の額の減額の保険給付率_最新 = c請求_負担額減額.Get負担額減額認定による変更された保険給付率(Me.負担額減額リスト, Me.請求年月_月末)

        '明細行だけ作る
        Dim i別表_明細行リスト As New List(Of c請求_基本)

        '---------------------------------------------------------------------------------
        '単位数の計算
        '　一旦明細行を作る
        '---------------------------------------------------------------------------------
        If Me._p請求計算方式 = en.請求計算方式.国保連請求_方式 Then
            'Fix108対応 サテライトの内容変更（IDの移行）
            Call c請求_サテライトCalculator.reAssignFK_サテライトFor特地_中山間_処遇_加算(i請求データ月間1, i月間DBリスト)
        End If

        ' First pass: builds detail rows per office service code from the provision rows. The
        ' fallback rate and the unadjusted latest reduction rate are passed separately, so a
        ' negative latest value still reaches Make別表.
        Call c請求_基本.Make別表(Me._p請求計算方式, en.別表_集計タイプ.明細行_事業所サービスコード別, i請求データ月間1, i別表_明細行リスト _
                        , Me.保険証情報.Is自社の利用者, i利用者負担の額の減額の保険給付率, i請求計算用_区分支給限度額 _
                        , Me.公費リスト, i制限給付単位数, i請求DB _
                        , is通所リハにより利用者の要介護度が要支援に変わっている, i利用者負担の額の減額の保険給付率_最新, i請求データ月間 _
                        , False, is途中変更あり, False, isサービス毎印刷, False)


        ' Snapshot of each funding's working self-pay after the detail pass. It is restored
        ' further down, so the final pass starts from here and not from what the interim total
        ' pass consumed.
        For Each i公費 As c請求_公費情報 In Me.公費リスト
            i公費.計算用_Debug_直前の本人負担額 = i公費.計算用_本人負担額
        Next

        '---------------------------------------------------------------------------------
        '合計行作成
        '　明細行から合計行だけ作る
        '---------------------------------------------------------------------------------
        Dim i別表_明細行と合計行リスト As New List(Of c請求_基本)
        ' Second pass: turns the detail rows into per-office, per-service-kind totals. These
        ' totals feed only the limit calculations and addition rows that follow; the list is
        ' rebuilt from scratch before the final pass.
        Call c請求_基本.Make別表(Me._p請求計算方式, en.別表_集計タイプ.合計行_事業所サービス種類別, i別表_明細行リスト, i別表_明細行と合計行リスト _
                        , Me.保険証情報.Is自社の利用者, i利用者負担の額の減額の保険給付率, i請求計算用_区分支給限度額 _
                        , Me.公費リスト, i制限給付単位数, i請求DB _
                        , is通所リハにより利用者の要介護度が要支援に変わっている, i利用者負担の額の減額の保険給付率_最新, i請求データ月間 _
                        , False, is途中変更あり, False, isサービス毎印刷, False)

        '　　給付率０％による支給限度対象内単位数や超過分対象外単位数にも式を使っているので要注意

        '---------------------------------------------------------------------------------
        '支給限度内単位数や超過分対象外単位数の処理
        '---------------------------------------------------------------------------------
        '合計行に支給限度内単位数や超過分対象外単位数をセットする
        c単位数管理DB_データ.s_Set単位数_支給限度内単位数など(i別表_明細行と合計行リスト, i請求DB)

        ' With no total rows there is nothing to attach limit-exempt excess units to, so the whole
        ' step is skipped.
        If 0 < i別表_明細行と合計行リスト.Count Then
            '合計行に保険対象外情報を超えているサービス単位数と超過分対象外の加算分単位をセットする
            Dim i単位数管理DB_支給限度対象外加算 = From dbx In i請求DB Where dbx.Is支給限度対象外加算サービス = True

            ' Runs once for each unit-management DB row flagged as a limit-exempt addition
            ' service, each time against the full row lists.
            For Each i単位数管理DB_支給限度対象外加算_行 In i単位数管理DB_支給限度対象外加算
                s_Calc支給限度対象外加算_超過分(i月間DBリスト _
                                        , i請求データ月間1 _
                                        , i別表_明細行リスト _
                                        , i別表_明細行と合計行リスト _
                                        , i単位数管理DB_支給限度対象外加算_行 _
                                        , Me.公費リスト _
                                        )
            Next

            s_Calc_総合事業独自定率定額_支給限度対象外_超過(i月間DBリスト _
                                        , i請求データ月間1 _
                                        , i別表_明細行リスト _
                                        , i別表_明細行と合計行リスト _
                                        , i請求DB _
                                        , Me.公費リスト _
                                        )

        End If

        '---------------------------------------------------------------------------------
        '処遇改善加算　と　特地加算
        '---------------------------------------------------------------------------------
        '資料完成版 p40 4143-3-1-4
        '処遇改善加算の合計行は除き、特地加算・中山間地域加算の合計行は対応する明細行に置き換える
        Dim i合計行For As New cFor(Of c請求_基本)(i別表_明細行と合計行リスト, cFor(Of c請求_基本).en処理順.最後から)
        ' Walks the totals from the last row, so removing the current index cannot shift rows not
        ' yet visited. Improvement-addition totals are dropped. A special-area or hilly-area total
        ' replaces, as a full clone, the first detail row with the same two-character service
        ' kind, office, satellite, over-30-day flag and addition kind, and is then removed from
        ' the totals.
        For Each i合計行 As c請求_基本 In i合計行For
            If i合計行.Is介護職員処遇改善加算行 OrElse i合計行.Is介護職員等特定処遇改善加算行 Then
                i別表_明細行と合計行リスト.RemoveAt(i合計行For._pInt処理中Index)
            Else
                Dim i明細行For As New cFor(Of c請求_基本)(i別表_明細行リスト, cFor(Of c請求_基本).en処理順.先頭から)
                For Each i明細行 As c請求_基本 In i明細行For
                    If Mid(i明細行.サービス種類, 1, 2) = Mid(i合計行.サービス種類, 1, 2) AndAlso i明細行.FK_事業所 = i合計行.FK_事業所 AndAlso
                        i明細行.FK_サテライト = i合計行.FK_サテライト AndAlso i明細行.Is30日超スケジュール = i合計行.Is30日超スケジュール Then
                        If (i合計行.Is特地加算行 AndAlso i明細行.Is特地加算行) OrElse
                            (i合計行.Is中山間地域_事業所加算行 AndAlso i明細行.Is中山間地域_事業所加算行) OrElse
                            (i合計行.Is中山間地域_利用者加算行 AndAlso i明細行.Is中山間地域_利用者加算行) Then
                            i別表_明細行リスト(i明細行For._pInt処理中Index) = c請求_基本.Clone完全(i合計行)
                            i別表_明細行と合計行リスト.RemoveAt(i合計行For._pInt処理中Index)
                            ' Leaves only the detail-row loop, so the outer walk continues with
                            ' the next total.
                            Exit For
                        End If
                    End If
                Next
            End If
        Next

        Dim is処遇改善加算行の存在あり As Boolean = False
        '---------------------------------------------------------------------------------
        '29年度資料 P2-8(5）加算を取得するためのサービス提供体制強化加算の算定 ～(iii)
        '処遇改善加算については、厳密には(iii)に記載されていますが、省略しています
        '---------------------------------------------------------------------------------

        For Each i処遇改善加算行 In i別表_明細行リスト
            ' One call covers all improvement-addition rows because it takes both whole lists.
            ' Exit For stops it from running again for a second such row.
            If i処遇改善加算行.Is介護職員処遇改善加算行 Then
                Call c介護職員処遇改善_加算率.s_Calc介護職員処遇改善加算行_単位数(i別表_明細行と合計行リスト, i別表_明細行リスト, True, d日付関係.西暦YM_Int(Me.請求年月_月初))

                is処遇改善加算行の存在あり = True
                Exit For
            End If
        Next

        Dim is処遇改善加算_特定行の存在あり As Boolean = False
        For Each i行 In i別表_明細行リスト
            If i行.Is介護職員等特定処遇改善加算行 Then
                ' Same pattern as the improvement addition above: at most one call, over the whole
                ' lists.
                Call c介護職員等特定処遇改善_加算率.s_Calc介護職員等特定処遇改善加算行_単位数(i別表_明細行と合計行リスト, i別表_明細行リスト, True, d日付関係.西暦YM_Int(Me.請求年月_月初))
                is処遇改善加算_特定行の存在あり = True
                Exit For
            End If
        Next

        Dim is特地加算_中山間地域加算の行の存在あり As Boolean = False
        For Each i行 In i別表_明細行リスト
            ' Welfare-equipment rows are passed over. Only the first other special or hilly-area
            ' row is switched from total to detail, because the loop exits after it.
            If i行.Is特地加算行や中山間地域行 Then
                If i行.Is福祉用具 Then
                Else
                    i行.Is合計行 = False
                    i行.Is明細行 = True
                    is特地加算_中山間地域加算の行の存在あり = True
                    Exit For
                End If
            End If
        Next


        ' Satellite keys are regrouped by area unit price only in the national health insurance
        ' federation (国保連) mode, matching the earlier satellite reassignment in the same mode.
        If Me._p請求計算方式 = en.請求計算方式.国保連請求_方式 Then
            Call c請求_サテライトCalculator.reAssignFK_サテライトGroupby地域単価(i別表_明細行リスト, i月間DBリスト)
        End If

        '共生型 1468 note144　や　特地の計算は後から行われるので、その前に初期化が必要
        For Each i公費 As c請求_公費情報 In Me.公費リスト
            ' Restores the snapshot taken after the detail pass and re-copies the per-service
            ' burden. This keeps the amounts used by the second pass from being subtracted twice
            ' in the final pass.
            i公費.計算用_本人負担額 = i公費.計算用_Debug_直前の本人負担額
            i公費.計算用_利用者負担額_サービス毎 = New _SS(Of Integer)(True)
            i公費.計算用_利用者負担額_サービス毎.ToCopy(i公費.利用者負担額_サービス毎)

        Next


        '---------------------------------------------------------------------------------
        '上記の制限給付や限度基準を超過した合計行を作る　↑で作った明細行をこちらで明細行として利用する
        '---------------------------------------------------------------------------------
        i別表_明細行と合計行リスト = New List(Of c請求_基本)

        ' Final pass on a fresh list, now using the detail rows that carry the cloned area totals
        ' and computed improvement units. The two True arguments differ from the earlier calls.
        Call c請求_基本.Make別表(Me._p請求計算方式 _
                        , en.別表_集計タイプ.合計行_事業所サービス種類別 _
                        , i別表_明細行リスト, i別表_明細行と合計行リスト _
                        , Me.保険証情報.Is自社の利用者, i利用者負担の額の減額の保険給付率, i請求計算用_区分支給限度額 _
                        , Me.公費リスト, i制限給付単位数, i請求DB _
                        , is通所リハにより利用者の要介護度が要支援に変わっている _
                        , i利用者負担の額の減額の保険給付率_最新 _
                        , i請求データ月間 _
                        , True _
                        , is途中変更あり _
                        , False _
                        , isサービス毎印刷 _
                        , True
                        )

        ' Must run after the final totals exist, because it reads and zeroes both the detail list
        ' and the total list.
        Call Me.s_送迎減算による合計単位数の調整(i別表_明細行リスト, i別表_明細行と合計行リスト)

        ' Runs backward so that RemoveAt(i) never shifts a row still to be checked. Each Continue
        ' For skips the remaining checks for a removed row.
        For i = i別表_明細行リスト.Count - 1 To 0 Step -1

            With i別表_明細行リスト(i)

                '共生型では、日割計算においても合計行が存在する。
                'CALC：38276
                'CALC：38437

                If c請求_基本.is総合事業_独自定率サービス(i別表_明細行リスト(i).サービス種類) OrElse c請求_基本.is総合事業_独自定額サービス(i別表_明細行リスト(i).サービス種類) Then
                    If .Isオプション行 Then
                        ' For community-program flat-rate or fixed-amount option rows, the row
                        ' goes only when units, fully self-paid units and the self-pay amount are
                        ' all zero.
                        If .公費含むサービス単位数_金額(0) = 0 AndAlso .利用者全額負担分単位数 = 0 AndAlso .利用者負担額_全額自費分 = 0 Then
                            i別表_明細行リスト.RemoveAt(i)
                            Continue For
                        End If
                    End If
                Else
                    If .Isオプション行 Then
                        If .公費含むサービス単位数_金額(0) = 0 AndAlso .利用者全額負担分単位数 = 0 Then

                            ' A zero option row whose name contains "サービス提供体制" is kept; any other
                            ' zero option row is removed.
                            If 0 < InStr(i別表_明細行リスト(i).サービス名称, "サービス提供体制") Then
                            Else
                                i別表_明細行リスト.RemoveAt(i)
                            End If
                            Continue For
                        End If
                    End If
                End If

                'CALC：90815 & 94572　及び CALC：77086　資料完成版29年度 p52
                If (.Is合計行 OrElse .Is介護職員処遇改善加算行 OrElse .Is介護職員等特定処遇改善加算行) AndAlso
                    Me._p請求計算方式 = en.請求計算方式.利用提供票別表_方式 Then

                    ' In the usage-provision-table mode, total rows and improvement-addition rows
                    ' are removed from the detail list.
                    i別表_明細行リスト.RemoveAt(i)
                    Continue For
                End If


                'fix48 保険額がない行を除く。
                If .Is限度基準対象外_データ Then

                    ' A limit-exempt row with zero units is dropped only while the current tab is
                    ' the federation data-output sheet; other tabs keep it.
                    If Run.MinorNo = en.タブシート_番号.請求_国保連_データ出力 Then
                        If 0 = .公費含むサービス単位数_金額(0) Then
                            i別表_明細行リスト.RemoveAt(i)

                            Continue For
                        End If

                    End If
                End If

            End With
        Next

        '資料完成版p181より
        Dim i特地加算行の削除後の請求基本 = New List(Of c請求_基本)

        ' Output order is built here: special and hilly-area totals go in as they are. Every other
        ' total is preceded by its matching detail rows.
        For Each i In i別表_明細行と合計行リスト
            If i.Is特地加算行や中山間地域行 Then
                i特地加算行の削除後の請求基本.Add(i)
                Continue For
            End If

#Region "サービス実日数（スケジュール日数)"
            '利用者×見出し（事業所）×サービス種類
            Dim i請求月指定リスト(0 To 31) As Boolean
            ' A row flagged as both detail and total skips the detail-matching block, but it still
            ' gets its amounts and day count below.
            If i.Is明細行 And i.Is合計行 Then
                '同じ行を２回サービス実日数？の表示の色の設定のため加算かのチェックがあるので、ここではスルー
            Else
                Dim i合計行再計算用 As Boolean = False
                Dim i合計行の再計算 As c請求_基本 = Nothing
                For i個数 As Integer = 0 To i別表_明細行リスト.Count - 1
                    i合計行の再計算 = i別表_明細行リスト(i個数)
                    ' Rows match on the two-character service kind and the satellite. For a
                    ' non-insurance row printed per service, the converted service kind must match
                    ' as well.
                    Dim i窓口は As Boolean = Mid(i.サービス種類, 1, 2) = Mid(i合計行の再計算.サービス種類, 1, 2) And i.FK_サテライト = i合計行の再計算.FK_サテライト
                    If i窓口は Then
                        If isサービス毎印刷 AndAlso i.Is保険外サービス Then
                            i窓口は = (i.サービス種類_保険外変換 = i合計行の再計算.サービス種類_保険外変換)
                        End If
                    End If
                    'サービス種類_保険外変換:まとめた事業所サービスコード名称
                    If i.事業所番号_保険外変換 = i合計行の再計算.事業所番号_保険外変換 Then
                        '事業所・サービス種類が同じなら
                        If i窓口は AndAlso i.Is30日超スケジュール = i合計行の再計算.Is30日超スケジュール Then
                            ' Each matching detail row is appended before its total, which is
                            ' added at the end of this iteration.
                            i特地加算行の削除後の請求基本.Add(i別表_明細行リスト(i個数))
                            If i合計行の再計算.Is介護職員処遇改善加算行 OrElse i合計行の再計算.Is介護職員等特定処遇改善加算行 Then
                                Dim i合計行に再計算 As c請求_基本 = i
                                i合計行に再計算.区分支給限度基準を超える単位数 += i別表_明細行リスト(i個数).区分支給限度基準を超える単位数
                                ' Recomputed from the accumulated excess units, truncated with
                                ' Fix. For example, 150 units at a unit price of 1072 gives
                                ' Fix(150 × 1072 / 100) = 1608.
                                i.利用者負担額_全額自費分 = CInt(Fix(i.区分支給限度基準を超える単位数 * i.単位数単価 / 100))
                                i合計行再計算用 = True
                            End If
                        End If
                    End If
                    ' This runs for every detail row visited, matched or not, and clears its
                    ' type-limit units.
                    For i個数2 As Integer = 0 To i合計行の再計算.公費含む種類支給限度基準内単位数.Length - 1
                        i合計行の再計算.公費含む種類支給限度基準内単位数(i個数2) = 0
                        i合計行の再計算.種類支給限度基準を超える単位数 = 0
                    Next
                Next
                ' The zero-percent reimbursement amount is added once per total, and only when at
                ' least one improvement-addition detail row matched it.
                If i合計行再計算用 Then
                    Dim i合計行に再計算2 As c請求_基本
                    i合計行に再計算2 = i
                    i合計行に再計算2.利用者負担額_全額自費分 += i.償還払い等での給付率0パーセントによる全額利用者負担金額
                End If
            End If
#End Region
            ' Non-insurance and community-program rows skip the amount calculation and go straight
            ' to the day count.
            If i.Is保険外サービス Then
                '保険外費用はまた別のところで計算されている
                GoTo 総合事業_定率定額へ
            End If
            If i.is総合事業_独自定額 OrElse i.is総合事業_独自定率 Then GoTo 総合事業_定率定額へ

            '合計金額　＝　単位数　×（5）地域区分別の金額
            Dim i負担対象外を含む全額自費_利用者金額計算用単位数 As Integer = i.公費含む区分支給限度基準内単位数(0) + i.公費含む区分支給限度対象外_単位数(0) + i.区分支給限度基準を超える単位数
            Dim i負担対象外を含む全額自費_利用者金額 As Integer = CInt(Fix(i負担対象外を含む全額自費_利用者金額計算用単位数 * i.単位数単価 / 100))

            ' Same sum without the over-limit units: Fix(1000 × 1000 / 100) = 10000 in the
            ' example.
            Dim i全額自費の単位数 As Integer = CInt(Fix((i負担対象外を含む全額自費_利用者金額計算用単位数 - i.区分支給限度基準を超える単位数) * i.単位数単価 / 100))
            '福祉用具のように全額自費が発生していても特地加算行は作成されるが、単位は計上されないケースがあるので対応は必要

            '総額による負担割合での額　＝　「単位数」　×　負担割合
            If Not (0 <> i.保険給付率 OrElse is通所リハにより利用者の要介護度が要支援に変わっている) Then
                '---------------------------------------------------------
                '保険の適用がない場合の全額自費
                '---------------------------------------------------------
                i.利用者負担額_全額自費分 = i負担対象外を含む全額自費_利用者金額
            Else
                '---------------------------------------------------------
                '保険の適用はあるが制限を受けている場合
                '---------------------------------------------------------

                'nn0199
                If i.Is30日超スケジュール Then
                    '当月分のスケジュールが翌月の30日に差し掛かっている場合は計算しない（中山間地域等加算など)
                Else
                    'fix48 表とデータ出力の計算を分けるための対応
                    '＊0136 の資料より
                    '　訪問介護の常時の全額自費の場合

                    If c請求_基本._pIs別表印刷のために支給限度対象外の行を分離する Then
                        'fix48 表とデータ出力の計算を分けるための対応
                        '後から計算できるように無視する
                    Else
                        ' With the example figures, 12000 − 10000 = 2000, which is the price of
                        ' the over-limit units alone. The value is truncated separately from each
                        ' term.
                        i.利用者負担額_全額自費分 = i負担対象外を含む全額自費_利用者金額 - i全額自費の単位数
                    End If
                End If


            End If
総合事業_定率定額へ:
            'サービス日数の取得
            'サービス提供事業所をドリルダウンして、窓口受け渡し分と受け渡し先に分けて日付にセットする。
            Dim i窓口とサービス提供先の同事業所で異なるサービス日のチェック要 As Boolean = False
            ' Only satellite-capable service kinds are checked. The check is true when any group
            ' of monthly rows, keyed by counter service and provider service, has a non-empty
            ' handover date; it looks at the whole monthly list, not just this row.
            If 請求Utility.isサテライト対応サービス(i.サービス種類) Then
                Dim i窓口と提供先_対象group = i月間DBリスト.GroupBy(Function(x2) New With {Key x2.窓口名称_FK_サービス, Key x2.サービス提供名_FK_サービス}) _
                                                  .Where(Function(g) g.Any(Function(x3) x3.サービス提供_受渡日 <> ""))

                i窓口とサービス提供先の同事業所で異なるサービス日のチェック要 = i窓口と提供先_対象group.Count >= 1
            End If

            ' Days are counted into a 0–31 flag array, so several monthly rows on the same date
            ' count as one day.
            i.サービス実日数 = 0

            For Each i請求日データ As c月間DB_データ In i月間DBリスト

                With i
                    ' Monthly rows match on the two-character service kind, office and satellite.
                    ' Night-visit base rows and 7X initial or reduction rows contribute no days.
                    If Mid(.サービス種類, 1, 2) = Mid(i請求日データ.対象_サービス種類, 1, 2) AndAlso .FK_事業所 = i請求日データ.FK_サービス事業所 AndAlso .FK_サテライト = i請求日データ.FK_サテライト Then
                        If i請求日データ.Is夜間訪問_基本 Then
                        ElseIf i請求日データ.Is地域密着型_7X_初期加算行 OrElse i請求日データ.Is地域密着型_7X_減算独立行 Then
                        Else

                            If Not .Is30日超スケジュール Then

                                If .Is期間あり_スケジュール Then
                                    '夜やショートを計上する場合
                                    For i日付 = d日付関係.日付D_Int(i請求日データ.サービス開始日時) To d日付関係.日付D_Int(i請求日データ.サービス終了日時)
                                        i請求月指定リスト(i日付) = True
                                    Next
                                Else

                                    i請求月指定リスト(d日付関係.日付D_Int(i請求日データ.サービス開始日時)) = True
                                End If
                            End If
                        End If
                    End If
                End With

            Next

            For ii請求月日付 = 1 To 31
                If i請求月指定リスト(ii請求月日付) Then
                    i.サービス実日数 += 1
                    ' The visiting-nursing day slot is set to 1 only when the counter and provider
                    ' may have different service days.
                    If i窓口とサービス提供先の同事業所で異なるサービス日のチェック要 Then
                        'i.日付については２種類になる場合がある表示上（窓口とサービス提供先）
                        '別表帳票以外の処理で問題ないはず

                        i.日付リスト.サービス日(en.日付訪問看護区分._8_訪問看護サービス日数, ii請求月日付) = 1

                    End If
                End If
            Next

            ' The total is appended after its detail rows, which is the order remake明細行兼合計行 relies
            ' on.
            i特地加算行の削除後の請求基本.Add(i)
        Next

        Call Me.s_make居宅療養_サポート薬局_サービス日List(i特地加算行の削除後の請求基本, i月間DBリスト)

        If c請求_基本._pIs別表印刷のために支給限度対象外の行を分離する Then

            ' Only in the mode that separates limit-exempt rows for printing, totals with a single
            ' matching detail row are folded into that row.
            i特地加算行の削除後の請求基本 = Me.remake明細行兼合計行(i特地加算行の削除後の請求基本)

        End If

        ' The short-term stay days are counted from the plan or actual monthly list, chosen again
        ' by the same flag, before listeners receive the finished rows.
        If Not is完了イベント不要 Then
            '当月分の短期利用日数を集計する。
            Dim i月間DBリスト2 = Me.DB月間プラン_リスト
            If isプランor実績 = FCLib.en.プランまたは実績.実績 Then
                i月間DBリスト2 = Me.DB月間実績_リスト
            End If
            Call Me.Calc当月分短期利用日数(i月間DBリスト2)

            'i特地加算行の削除後の請求基本 = 別表帳票の行リスト
            RaiseEvent Notify合計行作成完了(isプランor実績, i特地加算行の削除後の請求基本, Me.公費リスト, i請求DB, is提供票別表)

        End If

        Return i特地加算行の削除後の請求基本

    End Function

    ''' <summary>
    ''' For each home-care-management detail row, counts the monthly rows with the same
    ''' two-character service kind, the same service code name and the support-pharmacy flag set.
    ''' The count goes into the day-of-month slot, so two such visits on the 10th give slot 10 the
    ''' value 2.
    ''' </summary>
    Private Sub s_make居宅療養_サポート薬局_サービス日List(ByVal io別表_明細行と合計行リスト As List(Of c請求_基本), ByVal i月間スケジュール_リスト As List(Of c月間DB_データ))

        For Each i行 In io別表_明細行と合計行リスト
            If i行.Is居宅療養管理指導行 Then
                If i行.Is明細行 Then
                    For Each i月間_day_Data In i月間スケジュール_リスト
                        If Mid(i行.サービス種類, 1, 2) = Mid(i月間_day_Data.対象_サービス種類, 1, 2) AndAlso i行.サービス名称 = i月間_day_Data.サービスコード名称 Then
                            If cVal.Is該当(i月間_day_Data.対象_3X_療養管理_サポート薬局) Then
                                i行.居宅療養_サポート薬局_サービス日List(d日付関係.日付D_Int(i月間_day_Data.サービス開始日時)) += 1
                            End If
                        End If
                    Next
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Walks from the end and inserts at index 0, so the result keeps the input order. Limit-exempt
    ''' rows, rows that are both detail and total, and plain detail rows are kept as they are.
    ''' </summary>
    Private Function remake明細行兼合計行(i別表_明細行と合計行リスト As List(Of c請求_基本)) As List(Of c請求_基本)

        Dim rtn保険外を除く行リスト As New List(Of c請求_基本)

        For Each itリストの中味 As c請求_基本 In New cFor(Of c請求_基本)(i別表_明細行と合計行リスト, cFor(Of c請求_基本).en処理順.最後から)

            If itリストの中味.Is限度基準対象外_データ Then
                rtn保険外を除く行リスト.Insert(0, itリストの中味)
                Continue For
            End If

            If itリストの中味.Is合計行 AndAlso itリストの中味.Is明細行 Then
                rtn保険外を除く行リスト.Insert(0, itリストの中味)
                Continue For
            End If

            If itリストの中味.Is合計行 Then
            Else
                '明細行はそのままセット
                rtn保険外を除く行リスト.Insert(0, itリストの中味)
                Continue For
            End If

            Dim i合計行と合致する事業所の明細行数 As Integer = 0
            Dim i合計行箇所の明細行が一意に決まる場合 As c請求_基本 = Nothing


            ' Counts detail rows that match the total on service kind prefix, office number,
            ' satellite and over-30-day flag, and stops counting at two. With two or more matches
            ' the total row is kept.
            For Each i明細行候補 In i別表_明細行と合計行リスト

                If i明細行候補.Is合計行 Then
                    Continue For
                Else
                    If i明細行候補.Is限度基準対象外_データ Then
                        Continue For
                    End If

                    If Mid(itリストの中味.サービス種類, 1, 2) = Mid(i明細行候補.サービス種類, 1, 2) AndAlso
                        itリストの中味.事業所番号 = i明細行候補.事業所番号 AndAlso itリストの中味.FK_サテライト = i明細行候補.FK_サテライト AndAlso itリストの中味.Is30日超スケジュール = i明細行候補.Is30日超スケジュール Then
                        i合計行と合致する事業所の明細行数 += 1
                        If 1 < i合計行と合致する事業所の明細行数 Then
                            Exit For
                        End If
                        i合計行箇所の明細行が一意に決まる場合 = i明細行候補
                    End If
                End If

            Next
            If 1 < i合計行と合致する事業所の明細行数 Then
                rtn保険外を除く行リスト.Insert(0, itリストの中味)
                Continue For
            End If

            ' With exactly one match, that detail row takes the total's amounts and arrays and is
            ' marked as a total, and the total itself is not added. Because detail rows come
            ' before their total, the walk reaches the merged row later and keeps it through the
            ' detail-and-total check.
            With i合計行箇所の明細行が一意に決まる場合
                .Is合計行 = True
                .費用総額 = itリストの中味.費用総額
                .保険給付額 = itリストの中味.保険給付額

                For i = 0 To itリストの中味.公費請求額.Length - 1
                    .公費請求額(i) = itリストの中味.公費請求額(i)
                Next

                For i = 0 To itリストの中味.公費含む公費別請求額.Length - 1
                    .公費含む公費別請求額(i) = itリストの中味.公費含む公費別請求額(i)
                Next

                For i = 0 To itリストの中味.公費本人負担額.Length - 1
                    .公費本人負担額(i) = itリストの中味.公費本人負担額(i)
                Next

                For i = 0 To itリストの中味.公費含む区分支給限度基準内単位数.Length - 1
                    .公費含む区分支給限度基準内単位数(i) = itリストの中味.公費含む区分支給限度基準内単位数(i)
                Next

                For i = 0 To itリストの中味.公費含む区分支給限度対象外_単位数.Length - 1
                    .公費含む区分支給限度対象外_単位数(i) = itリストの中味.公費含む区分支給限度対象外_単位数(i)
                Next

                .区分支給限度基準を超える単位数 = itリストの中味.区分支給限度基準を超える単位数

                .単位数単価 = itリストの中味.単位数単価
                .保険給付率 = itリストの中味.保険給付率
                .利用者負担額_保険対象分 = itリストの中味.利用者負担額_保険対象分
                .利用者負担額_全額自費分 = itリストの中味.利用者負担額_全額自費分
                .償還払い等での給付率0パーセントによる全額利用者負担金額 = itリストの中味.償還払い等での給付率0パーセントによる全額利用者負担金額

            End With
        Next



        Return rtn保険外を除く行リスト

    End Function


    ''' <summary>
    ''' A total with negative units triggers a re-sum of unit slot 0 over every row in the total
    ''' list with the same two-character service kind and office.
    ''' </summary>
    Private Sub s_送迎減算による合計単位数の調整(io別表_明細行リスト As List(Of c請求_基本), io別表_合計行リスト As List(Of c請求_基本))

        For Each i合計単位数の再計算行 In io別表_合計行リスト

            If i合計単位数の再計算行.Is合計行 AndAlso i合計単位数の再計算行.公費含むサービス単位数_金額(0) < 0 Then '送迎加算によるマイナス単位が合計されている


                Dim i初期値 As Integer = 0
                For Each i調整値込の行 In io別表_合計行リスト
                    With i調整値込の行
                        If Mid(i合計単位数の再計算行.サービス種類, 1, 2) = Mid(.サービス種類, 1, 2) AndAlso i合計単位数の再計算行.FK_事業所 = .FK_事業所 Then
                            i初期値 += .公費含むサービス単位数_金額(0)
                        End If
                    End With

                Next

                ' Only when the whole group is still negative (for example −50 and +30 gives −20)
                ' are the group's rows cleared. A non-negative sum leaves everything unchanged.
                If i初期値 < 0 Then
                    If io別表_明細行リスト IsNot Nothing Then
                        For Each i減算行の調整の行 In io別表_明細行リスト

                            With i減算行の調整の行
                                If Mid(i合計単位数の再計算行.サービス種類, 1, 2) = Mid(.サービス種類, 1, 2) AndAlso i合計単位数の再計算行.FK_事業所 = .FK_事業所 Then
                                Else
                                    Continue For
                                End If
                                '処遇改善加算行（複数行あり）
                                If .Is特地加算行や中山間地域行 OrElse .Is介護職員処遇改善加算行 Then
                                    '合計行は再度作り直すので明細行の加算分は消しておく
                                ElseIf .Is介護職員等特定処遇改善加算行 Then
                                Else
                                    Continue For
                                End If
                                For i = 0 To .公費含むサービス単位数_金額.Length - 1
                                    .公費含むサービス単位数_金額(i) = 0
                                    .公費含む種類支給限度基準内単位数(i) = 0

                                    .公費含む区分支給限度対象外_単位数(i) = 0
                                Next
                                .区分支給限度基準を超える単位数 = 0
                            End With
                        Next
                    End If

                    ' Every total-list row of the same service kind and office has its units,
                    ' cost, benefit and insured self-pay set to zero, including the triggering
                    ' row.
                    For Each i計算行は無視したもう一方の行のオフセット行 In io別表_合計行リスト
                        With i計算行は無視したもう一方の行のオフセット行
                            If Mid(i合計単位数の再計算行.サービス種類, 1, 2) = Mid(.サービス種類, 1, 2) AndAlso i合計単位数の再計算行.FK_事業所 = .FK_事業所 Then
                                For i = 0 To .公費含むサービス単位数_金額.Length - 1
                                    .公費含むサービス単位数_金額(i) = 0
                                    .公費含む種類支給限度基準内単位数(i) = 0
                                    .公費含む区分支給限度基準内単位数(i) = 0

                                    .公費含む区分支給限度対象外_単位数(i) = 0
                                Next
                                .区分支給限度基準を超える単位数 = 0
                                .費用総額 = 0
                                .保険給付額 = 0
                                .利用者負担額_保険対象分 = 0
                            End If
                        End With
                    Next
                End If
            End If
        Next

    End Sub


End Class

