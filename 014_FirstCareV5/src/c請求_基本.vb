Imports FCLib

Partial Public Class c請求_基本

    ''' <summary>利用者毎の公費のリスト=>boo提供票出力行リスト へ</summary>
    Public Shared Sub Make提供票(ByVal ソート順 As en.ソート_請求_基本,
                            ByRef iスケジュールリスト As List(Of c請求_基本), ByRef o提供票リスト As List(Of c請求_基本),
                            ByRef i公費リスト As List(Of c請求_公費情報), Optional is小規模多機能版_サービス種別まで比較する As Boolean = False)

        ' The sort order decides which entry creates each row and which rows later option rows are
        ' placed near; any value other than the two named ones uses the per-office print order.
        If ソート順 = en.ソート_請求_基本.画面表示用_時間順_短期系_用具_特地加算 Then
            iスケジュールリスト.Sort(New cソート_画面表示用時間別_提供票_値比較)
        ElseIf ソート順 = en.ソート_請求_基本.実績報告用_印刷_サービス種類_事業所_時間順 Then
            iスケジュールリスト.Sort(New cソート_実績報告用_サービス種類_事業所_時間順)
        Else
            iスケジュールリスト.Sort(New cソート_印刷用事業所別_提供票_値比較)
        End If

        Dim b月間スケジュールリスト() As Integer '☆
        Dim dt利用者開始日 As Date '☆
        Dim dt利用者開始日_移動後 As Date '☆

        Dim record介護サービス As c請求_基本
        Dim record処理サービス As c請求_基本
        Dim record処理提供票オプション行 As c請求_基本
        Dim I As Integer
        Dim Mlast As Integer
        Dim bリスト保存の必要がある As Boolean

        Dim bフラグ As Boolean
        Dim h個別加算_日付リストあり As Boolean

        Dim bIs同じスケジュール行データ存在 As Boolean
        bIs同じスケジュール行データ存在 = False
        Dim iページ As Integer

        '----------------------------------------------------
        Dim ix As Integer

        Dim sオプションID As String
        Dim i日単位加算集合 As Integer
        Dim bオプション日付範囲が一月につきの条件に使われた As Boolean

        Dim i加算対象となるサービス日件数 As Integer
        Dim i残り日数 As Integer
        Dim i残り日数_オプション As Integer
        Dim b日単位加算が一月につきの条件で算定されている As Boolean

        Dim s定期巡回の加算名称 As String
        Dim i定期巡回の加算単価 As Integer

        Dim i残り_2 As Integer
        Dim i残り最大日数 As Integer
        Dim i一月につきの単位数 As Integer

        Dim s初回加算日 As String


        Dim i日付リスト(,) As Integer '一月分の開始日時から始まるリスト

        Dim i処理回数 As Integer


        Dim bMAX31 As Boolean

        Dim o公費 As List(Of c請求_公費情報)

        Dim is複数月の請求か As Boolean

        ' Nothing entries are skipped; each remaining entry either merges into a matching row or
        ' creates one.
        For Each record介護サービス In iスケジュールリスト
            If record介護サービス Is Nothing Then
                Continue For
            End If
            h個別加算_日付リストあり = False
            Dim s個別加算_日付リスト = ""
            ' The date list and flag filled here are only read when an option row is a 短期系 個別加算 or
            ' 療養食加算 row.
            Get個別加算_日付リスト(record介護サービス, s個別加算_日付リスト, h個別加算_日付リストあり)

            Dim sj療養食加算_日付リスト = ""
            ' Short-stay entries with a 療養食 total above zero carry their own date list and set the
            ' same shared flag, so a 個別加算 row of the same entry also starts from day 1.
            If record介護サービス.IsTypeOf短期系スケジュール AndAlso record介護サービス.get療養食加算_合計数 > 0 Then
                sj療養食加算_日付リスト = record介護サービス._s療養食_日付リスト
                h個別加算_日付リストあり = True
            End If

            bIs同じスケジュール行データ存在 = False
            record処理サービス = Nothing
            '保存しようとしているサービス種類を提供票に行含まれている?
            For I = 0 To o提供票リスト.Count - 1
                record処理サービス = o提供票リスト(I)
                bIs同じスケジュール行データ存在 = record介護サービス.Equals_提供票(record処理サービス, is小規模多機能版_サービス種別まで比較する)
                If bIs同じスケジュール行データ存在 Then
                    Exit For
                End If
            Next

            If bIs同じスケジュール行データ存在 = False Then
                record介護サービス.Is明細行 = True

                ' 看取り連携体制加算 entries are copied whole with Clone完全 and are not passed through
                ' Add明細行_日付リスト below; other entries use Clone日付リスト_回数_単位数以外, and their A2/A6
                ' pattern fields are copied by hand.
                If record介護サービス.Is小規模多機能_73_看取り連携体制加算 Then

                    record処理サービス = Clone完全(record介護サービス)
                Else


                    record処理サービス = Clone日付リスト_回数_単位数以外(record介護サービス)

                    If TypeOf record介護サービス Is c月間スケジュールA2_訪問型サービス独自 Then
                        record処理サービス._A2_パターン =
                            CType(record介護サービス, c月間スケジュールA2_訪問型サービス独自)._sパターン

                    End If

                    If TypeOf record介護サービス Is c月間スケジュールA6_通所型サービス独自 Then
                        record処理サービス._A6_パターン =
                            CType(record介護サービス, c月間スケジュールA6_通所型サービス独自)._sパターン
                    End If
                End If

                ' The update key and medical amount are copied only when the row is created; a
                ' later entry that merges into the same row leaves them as they are.
                record処理サービス.更新キー = record介護サービス.更新キー

                o提供票リスト.Add(record処理サービス)

                record処理サービス._医療_金額 = record介護サービス._医療_金額

            End If

            ' Mlast is the entry's start day as converted by 日付D_Int; it indexes fc提供予定 here and
            ' again for the 通所リハ option rows further down.
            Mlast = fc.d日付関係.日付D_Int(record介護サービス.サービス開始_日時)

            ' The flag is False only when 対象_XX_中山間地域利用者 converts to 2; for example a value of 2
            ' stores False and 1 stores True in fc提供予定 for that day.
            bフラグ = IIf(2 = fc.ToInt(record介護サービス.対象_XX_中山間地域利用者, False), False, True)


            ' Matched and new rows are handled alike, so every merged entry sets the flag for its
            ' own start day on the shared row.
            record処理サービス.fc提供予定(Mlast) = bフラグ

            o公費 = Adj公費リスト(record介護サービス.サービス種類, i公費リスト)
            '以下のもの全てを公費２つ目，３つめに対応させる 2010/2/1

            Dim i一月につき_サービス回数 As Integer = 0
            Dim b非該当 As Boolean = False
            ' calc残り最大_回数 supplies the count and the 非該当 flag that Add明細行_日付リスト uses; main entries
            ' pass True as its last argument, while option rows below pass False.
            If record処理サービス.Is小規模多機能_73_看取り連携体制加算 Then
            Else

                calc残り最大_回数(record介護サービス, o提供票リスト, _
                is小規模多機能版_サービス種別まで比較する, _
                i一月につき_サービス回数, b非該当, True)

                ' The entry's days from start to end time are added into the row with a start day
                ' of 1 and empty 個別/療養食 lists.
                Add明細行_日付リスト(record処理サービス, _
                                    record介護サービス.サービス開始_日時, _
                                    record介護サービス.サービス終了_日時, _
                                    i一月につき_サービス回数, _
                                    o公費, _
                                    True _
                                    , 1 _
                                    , b非該当, record介護サービス.送迎加算区分 _
                                    , "", "")
            End If


            '公費情報に対する，オプション行サービスの情報を設定

            'オプション行を作成するだけでも，公費に取得の必要性が出てくる
            '⑥ 次に、オプション-行-日付-行にー加算を適用
            o公費 = Adj公費リスト(record介護サービス.サービス種類, i公費リスト)

            ' At most 100 option rows are read per entry, and the loop ends at the first index
            ' that returns Nothing.
            For ix = 0 To 99
                record処理提供票オプション行 = record介護サービス.Getオプション行リスト(ix)

                ' The satellite check runs before the Nothing test; option rows it accepts are
                ' skipped without being placed in the list.
                If c請求_サテライトCalculator.checkサテライト月単位加算_初回のサービスで算定(record処理提供票オプション行, record介護サービス, iスケジュールリスト) Then
                    Continue For
                End If

                If record処理提供票オプション行 Is Nothing Then
                    Exit For
                End If

                ' The start day is read from row 0 of the option's date list at its start day, or
                ' at its end day for 片方のみ transport. A value above 0 is one condition for adding
                ' days at the end of this loop; it is set to 0 when no existing row is found to
                ' merge into, and forced to 1 for 個別/療養食 rows that have a date list.
                Dim オプション行_開始_日付D As Integer = record処理提供票オプション行.日付リスト.サービス日(0, fc.d日付関係.日付D_Int(record処理提供票オプション行.サービス開始_日時))

                If record処理提供票オプション行.送迎加算区分 = FCLib.en.送迎加算_タイプ.片方のみ Then
                    オプション行_開始_日付D = record処理提供票オプション行.日付リスト.サービス日(0, fc.d日付関係.日付D_Int(record処理提供票オプション行.サービス終了_日時))
                End If

                Dim record保存先オプション行 As c請求_基本 = Nothing

                Dim i送迎加算行_追加位置1 As Integer = -1 '会の市町村独自加算行の追加位置
                Dim i送迎加算行_追加位置2 As Integer = -1
                Dim i送迎加算行_追加位置3 As Integer = -1 '訪問看護管理体制減算行の追加位置
                For It = I To o提供票リスト.Count - 1
                    If (o提供票リスト(It)).Is市町村独自加算行 Then

                        If Left(record処理提供票オプション行.サービス種類, 2) = _
                            Left((o提供票リスト(It)).サービス種類, 2) _
                            AndAlso record処理提供票オプション行.FK_事業所 = (o提供票リスト(It)).FK_事業所 Then
                            i送迎加算行_追加位置1 = It
                        End If
                    End If

                    If 0 < InStr((o提供票リスト(It)).サービス名称, "医療訪問看護減算") Then
                        If record処理提供票オプション行.サービスコード = (o提供票リスト(It)).サービスコード _
                            AndAlso Left(record処理提供票オプション行.サービス種類, 2) = _
                            Left((o提供票リスト(It)).サービス種類, 2) _
                            AndAlso record処理提供票オプション行.FK_事業所 = (o提供票リスト(It)).FK_事業所 Then
                            i送迎加算行_追加位置2 = It
                        End If
                    End If

                    If 0 < InStr((o提供票リスト(It)).サービス名称, "訪問看護体制減算") Then
                        If record処理提供票オプション行.サービスコード = (o提供票リスト(It)).サービスコード _
                            AndAlso Left(record処理提供票オプション行.サービス種類, 2) = _
                            Left((o提供票リスト(It)).サービス種類, 2) _
                            AndAlso record処理提供票オプション行.FK_事業所 = (o提供票リスト(It)).FK_事業所 Then
                            i送迎加算行_追加位置3 = It
                        End If
                    End If

                Next

                Dim I行追加位置 As Integer = -1
                Dim bAdd As Boolean = False
                For Itx = I To o提供票リスト.Count - 1

                    If record介護サービス.サービスコード = (o提供票リスト(Itx)).サービスコード _
                        AndAlso Left(record処理提供票オプション行.サービス種類, 2) = _
                                Left((o提供票リスト(Itx)).サービス種類, 2) _
                        AndAlso record処理提供票オプション行.FK_事業所 = (o提供票リスト(Itx)).FK_事業所 Then

                        Dim record一致行 As c請求_基本 = (o提供票リスト(Itx))

                        ' Municipal, 同一建物減算 and the two 減算 rows are built from a full clone of the
                        ' parent, not from the option row; the clone links back through 親データ and
                        ' then takes the option's code, name and units.
                        If record処理提供票オプション行.Is市町村独自加算行 OrElse _
                            record処理提供票オプション行.Is定期巡回_76_同一建物減算 OrElse _
                            (0 < InStr(record処理提供票オプション行.サービス名称, _
                            "医療訪問看護減算")) OrElse (0 < InStr(record処理提供票オプション行.サービス名称, "訪問看護体制減算")) Then

                            record保存先オプション行 = Clone完全(record一致行)

                            With record保存先オプション行


                                .Is明細行 = True
                                .Isオプション行 = True
                                .親データ = record一致行


                                ' The clone becomes monthly unless the parent is prorated. A
                                ' prorated parent's unit type is kept, except for a non-prorated
                                ' municipal row, which becomes monthly and drops the prorated
                                ' flag.
                                If record一致行.Is日割タイプ Then
                                    If record処理提供票オプション行.Is市町村独自加算行 AndAlso _
                                        Not record処理提供票オプション行.Is市町村独自加算日割行 Then

                                        .算定単位 = en.スケジュール_算定単位.一月につき
                                        .Is日割タイプ = False

                                    Else

                                    End If
                                Else
                                    .算定単位 = en.スケジュール_算定単位.一月につき

                                End If


                                .サービスコード = record処理提供票オプション行.サービスコード
                                .サービス名称 = record処理提供票オプション行.サービス名称
                                .サービス単位数 = record処理提供票オプション行.サービス単位数
                                .割引後単位数 = record処理提供票オプション行.割引後単位数

                                ' Discounted units take priority; with 0 discounted units and 300
                                ' service units, 300 is used.
                                Dim i処理単位数 As Integer = .割引後単位数
                                If i処理単位数 = 0 Then i処理単位数 = .サービス単位数

                                ' Counts are capped at 1 in every slot, except when the parent is
                                ' prorated and the option is not a non-prorated municipal row;
                                ' then the parent's counts are kept. For a non-prorated municipal
                                ' row under a prorated parent, slots 保険分_1, 公費分_2 and 公費分_3 take
                                ' min(1, option count) when the parent had a count. Each amount is
                                ' count times units, so a capped count of 1 with 50 units gives
                                ' 50, while a kept count of 12 gives 600.
                                For ij As FCLib.en.保険分と公費分 = 0 To 8
                                    If record一致行.Is日割タイプ Then

                                        If record処理提供票オプション行.Is市町村独自加算行 AndAlso _
                                            Not record処理提供票オプション行.Is市町村独自加算日割行 Then


                                            If FCLib.en.保険分と公費分.保険分_1 = ij OrElse _
                                                FCLib.en.保険分と公費分.公費分_2 = ij OrElse _
                                                FCLib.en.保険分と公費分.公費分_3 = ij Then

                                                '追加
                                                If 0 < .公費含む回数(ij) Then
                                                    .公費含む回数(ij) = Math.Min(1, record処理提供票オプション行.公費含む回数(ij))
                                                Else
                                                    .公費含む回数(ij) = Math.Min(1, .公費含む回数(ij))
                                                End If
                                            Else
                                                .公費含む回数(ij) = Math.Min(1, .公費含む回数(ij))
                                            End If
                                        Else
                                        End If
                                    Else
                                        .公費含む回数(ij) = Math.Min(1, .公費含む回数(ij))
                                    End If

                                    .公費含むサービス単位数_金額(ij) = .公費含む回数(ij) * i処理単位数
                                Next

                                ' Municipal rows keep the parent's 摘要, and every other built row
                                ' has it cleared.
                                If .Is市町村独自加算行 Then

                                Else
                                    .摘要 = ""

                                End If
                            End With
                        End If

                        Dim I行追加位置_訪問看護 As Integer = -1
                        Dim b行存在 As Boolean = False


                        'サービスコード順で追加箇所特定
                        For It = (Itx + 1) To o提供票リスト.Count - 1
                            '医療訪問資格行以外の間に挿入しない。 
                            If (o提供票リスト(It)).Isオプション行 = False Then

                                If mAdo_Welnolio.Is医療訪問看護_サービスコード(record介護サービス.サービス種類, record介護サービス.サービスコード) = False Then
                                    Exit For
                                End If

                                If Not record介護サービス.Equals_提供票(o提供票リスト(It), _
                                                        is小規模多機能版_サービス種別まで比較する) Then
                                    I行追加位置 = It
                                    Exit For
                                End If

                                If mAdo_Welnolio.Is医療訪問看護_サービスコード((o提供票リスト(It)).サービス種類, (o提供票リスト(It)).サービスコード) = False Then
                                    I行追加位置 = It
                                    Exit For
                                End If

                                '医療、訪問看護管理療養費Iか否か
                                If c月間スケジュール13_訪問看護.Code医療_訪問看護管理療養費１ = (o提供票リスト(It)).サービスコード OrElse
                                    "B312" = (o提供票リスト(It)).サービスコード _
                                    OrElse "B313" = (o提供票リスト(It)).サービスコード _
                                    OrElse "B315" = (o提供票リスト(It)).サービスコード Then

                                    I行追加位置_訪問看護 = It

                                ElseIf c月間スケジュール13_訪問看護.Code医療_訪問看護管理療養費２ = _
                                    (o提供票リスト(It)).サービスコード Then
                                    b行存在 = True

                                End If
                            End If

                            'サービスコード順の場所で追加してゆく
                            If -1 = I行追加位置 AndAlso _
                                record処理提供票オプション行.サービスコード < _
                                (o提供票リスト(It)).サービスコード Then
                                I行追加位置 = It
                                '算定期間が現在よりも前のもののみ追加していってもいいかもしれない 2010/2/1
                            End If


                            ' A later row with the same type prefix, office and code means the
                            ' option is already listed, so bAdd is set and the option is merged
                            ' instead of added.
                            If Left(record処理提供票オプション行.サービス種類, 2) = _
                                Left((o提供票リスト(It)).サービス種類, 2) _
                                AndAlso record処理提供票オプション行.FK_事業所 = (o提供票リスト(It)).FK_事業所 Then
                                If record処理提供票オプション行.サービスコード = (o提供票リスト(It)).サービスコード Then
                                    bAdd = True
                                    Exit For
                                End If

                            End If

                        Next

                        Exit For
                    End If
                Next


                ' A built row is skipped when an equivalent row exists. For a non-prorated
                ' municipal row that is any non-prorated municipal row of the same type prefix and
                ' office; otherwise it is a row with the same prefix, office, code and prorated
                ' start and end dates.
                If record保存先オプション行 Is Nothing = False Then

                    Dim b既に追加されている As Boolean = False
                    If record保存先オプション行.Is市町村独自加算行 AndAlso
                           record保存先オプション行.Is市町村独自加算日割行 = False Then

                        For Each record処理提供票行 In o提供票リスト
                            With record処理提供票行
                                If Left(record保存先オプション行.サービス種類, 2) = _
                                    Left(.サービス種類, 2) _
                                    AndAlso record保存先オプション行.FK_事業所 = .FK_事業所 _
                                    AndAlso .Is市町村独自加算行 AndAlso .Is市町村独自加算日割行 = False Then

                                    '同じ市町村独自加算行が既に追加されている場合
                                    b既に追加されている = True
                                    Exit For
                                End If
                            End With
                        Next

                    Else
                        For Each record処理提供票行 In o提供票リスト
                            With record処理提供票行
                                If Left(record保存先オプション行.サービス種類, 2) = _
                                    Left(.サービス種類, 2) _
                                    AndAlso record保存先オプション行.FK_事業所 = .FK_事業所 _
                                    AndAlso record保存先オプション行.サービスコード = .サービスコード _
                                    AndAlso
                                    record保存先オプション行.日割_サービス開始日付 = .日割_サービス開始日付 AndAlso _
                                    record保存先オプション行.日割_サービス終了日付 = .日割_サービス終了日付 Then

                                    '同じサービスコードが選定されてある場合
                                    b既に追加されている = True
                                    Exit For
                                End If
                            End With
                        Next
                    End If

                    If b既に追加されている Then

                    Else
                        ' Replacement at a recorded position happens only when the duplicate check
                        ' did not match; for example, a non-prorated municipal row replaces a
                        ' prorated municipal row of the same prefix and office. Without a recorded
                        ' position, municipal rows go to the insertion point or are appended, and
                        ' the other kinds are appended.
                        If record保存先オプション行.Is市町村独自加算行 Then
                            If 0 <= i送迎加算行_追加位置1 Then
                                o提供票リスト(i送迎加算行_追加位置1) = record保存先オプション行

                            ElseIf -1 = I行追加位置 Then
                                o提供票リスト.Add(record保存先オプション行)

                            Else
                                o提供票リスト.Insert(I行追加位置, record保存先オプション行)

                            End If

                        ElseIf 0 < InStr(record保存先オプション行.サービス名称, "医療訪問看護減算") Then
                            If 0 <= i送迎加算行_追加位置2 Then
                                o提供票リスト(i送迎加算行_追加位置2) = record保存先オプション行

                            ElseIf -1 = i送迎加算行_追加位置2 Then
                                o提供票リスト.Add(record保存先オプション行)

                            End If

                        ElseIf 0 < InStr(record保存先オプション行.サービス名称, "訪問看護体制減算") Then
                            If 0 <= i送迎加算行_追加位置3 Then
                                o提供票リスト(i送迎加算行_追加位置3) = record保存先オプション行

                            ElseIf -1 = i送迎加算行_追加位置3 Then
                                o提供票リスト.Add(record保存先オプション行)

                            End If

                        ElseIf record保存先オプション行.Is定期巡回_76_同一建物減算 Then
                            '2017.9.4以降は減算を単価として持つからOK

                            o提供票リスト.Add(record保存先オプション行)

                        End If

                    End If

                Else
                    ' An option not yet in the list is cloned and counted with the False variant
                    ' of calc残り最大_回数.
                    If Not bAdd Then
                        record処理サービス = Clone日付リスト_回数_単位数以外(record処理提供票オプション行)

                        'オプション項目の場合の公費


                        calc残り最大_回数(record処理サービス, o提供票リスト, _
                                        is小規模多機能版_サービス種別まで比較する, _
                                        i一月につき_サービス回数, b非該当, False)



                        Dim b保存 As Boolean = False

                        '日付リストでの追加もするべき，算定単位での追加もするべき
                        If (record処理サービス.算定単位 = en.スケジュール_算定単位.一月につき OrElse _
                            record処理サービス.is総合事業_独自定率定額_月単位) AndAlso Not b非該当 Then

                            '月単位認知症通所対応 2017.4
                            Dim b1月につき_サービスコード As Boolean = False

                            ' This flag only matters inside the type-16 check below, where it
                            ' admits the clone the same way the listed codes do.
                            If record処理サービス.Is居宅療養管理指導行 Then
                                If record処理サービス.サービスコード = "1111" OrElse
                                    record処理サービス.サービスコード = "1101" OrElse
                                    record処理サービス.サービスコード = "1112" Then
                                    b1月につき_サービスコード = True
                                End If
                            End If

                            If fc.ToInt(record処理サービス.サービス種類, False) = 16 Then

                                For Each R2 In o提供票リスト

                                    If Left(record処理サービス.サービス種類, 2) = _
                                        Left(R2.サービス種類, 2) AndAlso _
                                        record処理サービス.FK_事業所 <> R2.FK_事業所 Then
                                        If c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅰ = record処理サービス.サービスコード OrElse
                                            c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅱ１ = record処理サービス.サービスコード OrElse
                                            c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅱ２ = record処理サービス.サービスコード OrElse
                                            c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅲ１ = record処理サービス.サービスコード OrElse
                                            c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅲ２ = record処理サービス.サービスコード OrElse
                                            c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅳ１ = record処理サービス.サービスコード OrElse
                                            c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅳ２ = record処理サービス.サービスコード OrElse
                                            c月間スケジュール16_通所リハ.Code認知症短期集中リハ加算Ⅱ = record処理サービス.サービスコード OrElse
                                            c月間スケジュール16_通所リハ.Code生活行為向上リハ加算１ = record処理サービス.サービスコード OrElse
                                            c月間スケジュール16_通所リハ.Code生活行為向上リハ加算２ = record処理サービス.サービスコード OrElse
                                            c月間スケジュール16_通所リハ.Codeリハ提供体制加算Ⅰ = record処理サービス.サービスコード OrElse
                                            c月間スケジュール16_通所リハ.Codeリハ提供体制加算Ⅱ = record処理サービス.サービスコード OrElse
                                            c月間スケジュール16_通所リハ.Codeリハ提供体制加算Ⅲ = record処理サービス.サービスコード OrElse
                                            c月間スケジュール16_通所リハ.Codeリハ提供体制加算Ⅳ = record処理サービス.サービスコード OrElse
                                            c月間スケジュール16_通所リハ.Codeリハ提供体制加算Ⅴ = record処理サービス.サービスコード OrElse
                                            b1月につき_サービスコード Then
                                        Else
                                            Continue For
                                        End If

                                        b保存 = True
                                        Exit For
                                    End If
                                Next
                            End If
                        Else
                            b保存 = True
                        End If

                        If b保存 Then
                            If -1 = I行追加位置 Then
                                o提供票リスト.Add(record処理サービス)

                            Else
                                o提供票リスト.Insert(I行追加位置, record処理サービス)
                            End If
                        End If

                    Else
                        record処理サービス = Nothing
                        ' Looks for the existing copy of the option, starting at the parent row at
                        ' I. The parent itself is skipped and the next main row ends the search;
                        ' the first option row with the same prefix, code and office becomes the
                        ' target and is recounted.
                        For Ir As Integer = I + 0 To o提供票リスト.Count - 1
                            With o提供票リスト(Ir)
                                If .Isオプション行 = False Then

                                    If Ir = I + 0 Then
                                        Continue For
                                    Else
                                        Exit For
                                    End If

                                Else
                                    If Left(.サービス種類, 2) = Left(record処理提供票オプション行.サービス種類, 2) AndAlso _
                                        .サービスコード = record処理提供票オプション行.サービスコード AndAlso _
                                        .FK_事業所 = record処理提供票オプション行.FK_事業所 Then

                                        record処理サービス = o提供票リスト(Ir)

                                        '月についき複数を一つにまとめる 2017.4
                                        calc残り最大_回数(record処理サービス, o提供票リスト, _
                                            is小規模多機能版_サービス種別まで比較する, _
                                            i一月につき_サービス回数, b非該当, False)


                                        '同じオプションコードで
                                        Exit For
                                    End If
                                End If
                            End With
                        Next
                        ' With no target found, the start day is zeroed, so the first condition
                        ' for adding days below is false.
                        If record処理サービス Is Nothing Then
                            オプション行_開始_日付D = 0
                        End If

                    End If

                    ' For monthly-type options with a public-fund count in slot 1, 2 or 3, the
                    ' option's count and amount arrays are copied onto the first listed row with
                    ' the same prefix, code and office. Array.Copy with Length - 1 copies every
                    ' element except the last.
                    If record処理提供票オプション行.算定単位 = en.スケジュール_算定単位.一月につき OrElse
                        record処理提供票オプション行.算定単位 = en.スケジュール_算定単位.月1回限度 _
                        OrElse record処理提供票オプション行.is総合事業_独自定率定額_月単位 Then

                        If 0 < record処理提供票オプション行.公費含む回数(1) _
                           OrElse 0 < record処理提供票オプション行.公費含む回数(2) _
                           OrElse 0 < record処理提供票オプション行.公費含む回数(3) Then

                            For Each R2 In o提供票リスト
                                If Left(R2.サービス種類, 2) = Left(record処理提供票オプション行.サービス種類, 2) AndAlso _
                                R2.サービスコード = record処理提供票オプション行.サービスコード AndAlso _
                                    R2.FK_事業所 = record処理提供票オプション行.FK_事業所 Then

                                    Array.Copy(record処理提供票オプション行.公費含む回数, _
                                               R2.公費含む回数, _
                                               record処理提供票オプション行.公費含む回数.Length - 1)

                                    Array.Copy(record処理提供票オプション行.公費含むサービス単位数_金額, _
                                               R2.公費含むサービス単位数_金額, _
                                               record処理提供票オプション行.公費含むサービス単位数_金額.Length - 1)

                                    '同じIDだけ
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    ' Days are added when the option has a start day, or when the entry carries a
                    ' 個別/療養食 date list and this row is one of those additions; AndAlso binds
                    ' tighter than OrElse here.
                    If 0 < オプション行_開始_日付D OrElse _
                        h個別加算_日付リストあり AndAlso (record処理サービス.Is短期系_個別加算 OrElse _
                        record処理サービス.Is短期系_療養食加算) Then

                        ' These checks state that the target is an option row with the same code
                        ' and type prefix as the source option, and that a target with a nonzero
                        ' slot-0 count has a start time.
                        fc._Assert(Not (Not record処理サービス.Isオプション行 Or _
                        Not (record処理提供票オプション行.サービスコード = record処理サービス.サービスコード) _
                         Or Not Left(record処理提供票オプション行.サービス種類, 2) = _
                         Left(record処理サービス.サービス種類, 2)), "オプション行でない？！")

                        fc._Assert(Not (mAdo.isNullDate(record処理サービス.サービス開始_日時) AndAlso _
                                        record処理サービス.公費含む回数(0) <> 0), _
                            "オプション<" & record処理サービス.サービス名称 & _
                            ">行の開始日時が未設定?")

                        ' For per-day and 月13日限度 rows, bDbl becomes True when any row with the
                        ' same prefix and code already has a value in row 8 of its date list on
                        ' the option's start day, so that day is not added twice. For 社会参加支援加算 of
                        ' types 14 and 16, only rows from the same office count.
                        Dim bDbl As Boolean = False
                        If record処理サービス.Isオプション行 Then
                            If record処理サービス.算定単位 = en.スケジュール_算定単位.一日につき OrElse _
                            record処理サービス.算定単位 = en.スケジュール_算定単位.月13日限度 Then

                                '該当する単位数ｘ分が加算済み？
                                For Each R2 In o提供票リスト
                                    If Left(record処理サービス.サービス種類, 2) = Left(R2.サービス種類, 2) AndAlso _
                                        record処理サービス.サービスコード = R2.サービスコード Then

                                        If 14 = record処理サービス.intサービス種類 AndAlso
                                            record処理サービス.サービスコード = c月間スケジュール14_訪問リハ.Code社会参加支援加算 _
                                            OrElse
                                           16 = record処理サービス.intサービス種類 AndAlso
                                             record処理サービス.サービスコード = c月間スケジュール16_通所リハ.Code社会参加支援加算 Then
                                            If record処理サービス.FK_事業所 <> R2.FK_事業所 Then
                                                Continue For

                                            End If
                                        End If
                                        If 0 < R2.日付リスト.サービス日(8, fc.d日付関係.日付D_Int(record処理提供票オプション行.サービス開始_日時)) Then

                                            bDbl = True
                                            Exit For
                                        End If
                                    End If
                                Next
                            End If

                            ' Weekly 独自定率定額 rows recompute the count from each matching row
                            ' through calc残り最大_回数_週単位, stopping as soon as it reaches 0.
                            If record処理サービス.Isオプション行 AndAlso _
                                record処理サービス.is総合事業_独自定率定額_週単位 Then
                                For Each R2 In o提供票リスト
                                    If record処理提供票オプション行.FK_事業所 = R2.FK_事業所 AndAlso _
                                        Left(record処理提供票オプション行.サービス種類, 2) = Left(R2.サービス種類, 2) AndAlso _
                                        record処理提供票オプション行.サービスコード = R2.サービスコード Then

                                        calc残り最大_回数_週単位(record処理提供票オプション行, R2, i一月につき_サービス回数)
                                        If 0 = i一月につき_サービス回数 Then
                                            Exit For
                                        End If
                                    End If
                                Next
                            End If


                        End If


                        If bDbl Then


                        Else


                            Dim s個別日付リスト As String = ""
                            Dim s療養食日付リスト As String = ""



                            ' 個別加算 and 療養食加算 rows take their own date list, and they start from
                            ' day 1 when the entry's shared flag is set.
                            If record処理サービス.Is短期系_個別加算 Then
                                s個別日付リスト = s個別加算_日付リスト

                                If h個別加算_日付リストあり Then
                                    オプション行_開始_日付D = 1
                                End If
                            End If

                            If record処理サービス.Is短期系_療養食加算 Then
                                s療養食日付リスト = sj療養食加算_日付リスト
                                If h個別加算_日付リストあり Then
                                    オプション行_開始_日付D = 1
                                End If
                            End If

                            ' Adds the option's days between its start and end time into the
                            ' target row, using the count, funding list and start day worked out
                            ' above.
                            Add明細行_日付リスト(record処理サービス, _
                                                 record処理提供票オプション行.サービス開始_日時, _
                                                 record処理提供票オプション行.サービス終了_日時, _
                                                 i一月につき_サービス回数, _
                                                 o公費, _
                                                 True _
                                                 , オプション行_開始_日付D _
                                                 , b非該当, record処理提供票オプション行.送迎加算区分 _
                                                 , s個別日付リスト _
                                                 , s療養食日付リスト _
                                                 )
                        End If


                    End If

                    If record処理サービス Is Nothing = False Then
                        ' 理学療法士等体制強化加算 rows of type 16 and リハビリ提供体制加算 rows get the same fc提供予定
                        ' flag for the entry's start day as the main row.
                        If fc.ToInt(record処理サービス.サービス種類, False) = 16 AndAlso
                           c月間スケジュール16_通所リハ.Code理学療法士等体制強化加算 = record処理サービス.サービスコード _
                           OrElse record処理サービス.Is16通リハ_リハビリ提供体制加算 Then

                            '理学療法士加算,リハ提供体制加算は集合契約可
                            record処理サービス.fc提供予定(Mlast) = bフラグ

                        End If
                    End If


                End If
            Next
        Next

        ' This fix-up pass covers option rows that have a parent; it runs after all entries, so
        ' merged counts are final.
        For Each record処理提供票行 In o提供票リスト
            If record処理提供票行.Isオプション行 AndAlso Not record処理提供票行.親データ Is Nothing Then
                ' 退院時共同指導加算 rows of types 13, 63, 76 and 77 get a missing count from their amount
                ' divided by the i算定回数 that GetKaigoMasterNameAndTanniSu returns; the lookup code
                ' is prefixed with 13 whatever the row's type. Example: an amount of 1200 and a
                ' value of 600 give a count of 2, and CType rounds a fractional quotient to the
                ' nearest integer, ties to even.
                If 13 = record処理提供票行.intサービス種類 AndAlso c月間スケジュール13_訪問看護_定期巡回.Code退院時共同指導加算 = record処理提供票行.サービスコード OrElse
                    13 = record処理提供票行.intサービス種類 AndAlso c月間スケジュール13_訪問看護.Code退院時共同指導加算 = record処理提供票行.サービスコード OrElse
                    63 = record処理提供票行.intサービス種類 AndAlso c月間スケジュール13_訪問看護.Code退院時共同指導加算 = record処理提供票行.サービスコード OrElse
                    76 = record処理提供票行.intサービス種類 AndAlso c月間スケジュール76_定期巡回随時訪問介護看護.Code退院時共同指導加算 = record処理提供票行.サービスコード OrElse
                    77 = record処理提供票行.intサービス種類 AndAlso c月間スケジュール77_複合型サービス.Code退院時共同指導加算 = record処理提供票行.サービスコード Then

                    Dim r区分名 As String = ""
                    Dim i算定回数 As Integer = 0

                    Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(record処理提供票行.サービス開始_日時, _
                                                          "13" & record処理提供票行.サービスコード, _
                                                         r区分名, _
                                                          i算定回数, Nothing, "")


                    For e区分 As FCLib.en.保険分と公費分 = FCLib.en.保険分と公費分.保険分_1 To FCLib.en.保険分と公費分.公費分_3
                        If 0 < record処理提供票行.公費含むサービス単位数_金額(e区分) Then
                            If 0 = record処理提供票行.公費含む回数(e区分) Then
                                record処理提供票行.公費含む回数(e区分) = CType(record処理提供票行.公費含むサービス単位数_金額(e区分) / i算定回数, Integer)
                            End If
                        End If

                    Next


                ElseIf 13 = record処理提供票行.intサービス種類 AndAlso c月間スケジュール13_訪問看護_定期巡回.Code初回加算 = record処理提供票行.サービスコード AndAlso record処理提供票行.親データ.Is日割タイプ Then
                    ' 2023年のサービスコードにて初回加算は月なりを選択する
                    ' 日割りの場合には公費含む回数のみを設定する。

                    If 13 = record処理提供票行.intサービス種類 Then
                        If c月間スケジュール13_訪問看護_定期巡回.Code初回加算 = record処理提供票行.サービスコード Then

                            For e区分 As FCLib.en.保険分と公費分 = FCLib.en.保険分と公費分.保険分_1 To FCLib.en.保険分と公費分.公費分_3
                                If 0 < record処理提供票行.公費含むサービス単位数_金額(e区分) Then
                                    If 0 = record処理提供票行.公費含む回数(e区分) Then
                                        record処理提供票行.公費含むサービス単位数_金額(e区分) = 0
                                    End If
                                End If
                            Next
                        End If
                    End If

                    '口腔機能向上加算、栄養改善加算の初回に0があれば1，へ
                ElseIf record処理提供票行.算定単位 = en.スケジュール_算定単位.一月につき OrElse
                        record処理提供票行.is総合事業_独自定率定額_月単位 OrElse
                        (74 = record処理提供票行.intサービス種類 AndAlso c月間スケジュール72_認知症通所介護.Code栄養改善加算 = record処理提供票行.サービスコード) _
                        OrElse (74 = record処理提供票行.intサービス種類 AndAlso c月間スケジュール72_認知症通所介護.Code口腔機能向上加算 = record処理提供票行.サービスコード) Then

                    For e区分 As FCLib.en.保険分と公費分 = FCLib.en.保険分と公費分.保険分_1 To FCLib.en.保険分と公費分.公費分_3
                        If 0 < record処理提供票行.公費含むサービス単位数_金額(e区分) Then
                            If 0 = record処理提供票行.公費含む回数(e区分) Then
                                record処理提供票行.公費含む回数(e区分) = 1
                            End If
                        End If
                    Next
                End If

            End If
        Next

        i残り日数 = 0 : i残り日数_オプション = 31

        ReDim b月間スケジュールリスト(6)

        '----------------------------------------
        For I = o提供票リスト.Count - 1 To 0 Step -1

            record処理サービス = o提供票リスト(I)

            If 0 = record処理サービス.公費含む回数(8) Then

                o提供票リスト.RemoveAt(I)
            ElseIf record処理サービス.Isオプション行 AndAlso _
               record処理サービス.算定単位 = en.スケジュール_算定単位.一月につき AndAlso _
               0 = record処理サービス.公費含む回数(0) Then

                '2010/4/15 提供行作成の段階です必要あるのに削除してしまう対応
                o提供票リスト.RemoveAt(I)
            End If

        Next
        '----------------------------------------


        For Each record処理サービス In o提供票リスト

            With record処理サービス
                ' For a 訪問看護初回加算 row whose parent name contains 定期巡回, each of days 1 to 31 keeps
                ' its row-8 value only where it equals the row-0 value. For example, row 0 = 0 and
                ' row 8 = 1 on day 3 sets row 8 to 0.
                If 13 = record処理サービス.intサービス種類 AndAlso "訪問看護初回加算" = record処理サービス.サービス名称 _
                    AndAlso record処理サービス.親データ Is Nothing = False Then
                    If 0 < InStr(record処理サービス.親データ.サービス名称, "定期巡回") Then
                        For iIs As Integer = 1 To 31
                            If record処理サービス.日付リスト.サービス日(8, iIs) = _
                            record処理サービス.日付リスト.サービス日(0, iIs) Then
                                '何もしない
                            Else
                                record処理サービス.日付リスト.サービス日(8, iIs) = 0
                            End If
                        Next
                    End If
                End If
            End With

        Next

    End Sub

End Class
