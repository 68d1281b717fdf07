' Pushes month-level billing settings from a schedule's popup into that month's weekly and monthly
' schedule records, and builds the list of pro-rated day periods for a service type. The
' reflection method starts with the additions every service type keeps uniform across a month. It
' then runs a separate block for each service type, and each block copies only that type's own
' fields. A record is matched by its two-character service code, or by its integer type, together
' with the office key. The period builder scans each day of the target month and collects the
' periods it finds into one sorted list. With Option Strict Off, the many implicit downcasts from
' c請求_基本 to concrete monthly schedule classes compile without explicit casts.
Option Strict Off
Option Explicit On

Imports FCLib
Imports FirstCareV5.SubForm吹き出し
Imports FirstCareV5.cListSmall

Partial Public Class c請求_月単位情報

#Region "週間データに反映する項目 吹き出し [Closedイベント]直後"

    ''' <summary>
    ''' Copies the popup's month-level values onto every weekly record, and for the uniform
    ''' additions also every monthly record, that has the same service code and office. Both lists
    ''' are changed in place; only the medical-nursing early return leaves them untouched.
    ''' </summary>
    Public Sub Set月単位情報_吹き出しClosed直後_週間スケジュール(ByRef iスケジュールデータ_基本 As c請求_基本, _
                                                    io週間スケジュール_リスト As List(Of c週間DB_データ), _
                                                       io月間スケジュール_リスト As List(Of c月間DB_データ))

        ' Medical home-nursing schedules leave both lists exactly as they were passed in.
        If iスケジュールデータ_基本.Is医療訪問看護スケジュール Then Exit Sub

        Dim iサービス種類 As Integer
        Dim sデバッグ_サービス種類 As String

        ' The integer type drives most of the Select blocks below, while the first two characters
        ' of the service code cover letter codes such as "A1" or "A6", which have no integer form,
        ' and are also used to match records.
        iサービス種類 = iスケジュールデータ_基本.intサービス種類
        sデバッグ_サービス種類 = Mid(iスケジュールデータ_基本.サービス種類, 1, 2)

        ' When the code is excluded, the office-master reflection of name-based additions and
        ' subtractions is skipped, but the month-uniform copies below still run.
        If is事業所体制加算反映_対象外(sデバッグ_サービス種類) Then
            '※このプロパティを使うと反映対象外が１箇所ですむ。
            '  結果的に反映対象外の項目に時間を掛けなくてすむようになる。
        Else
            '-----------------------------------------------------------------------------------
            '・処理：月内のすべてのスケジュール(週間DB)
            '・上記の内、サービス名称に加減算関係の文字があれば、
            '     事業所マスタ最新(最後に保存した時の情報)を反映
            '-----------------------------------------------------------------------------------
            s_set週間吹き出しClosed直後のサービス名称に含まれる加減算の反映(XX_対象年月, sデバッグ_サービス種類,
                                                                iスケジュールデータ_基本.FK_事業所, _
                                                                iスケジュールデータ_基本.サービスコード, _
                                                                iスケジュールデータ_基本.サービス名称, _
                                                                io週間スケジュール_リスト)
        End If

        '-----------------------------------------------------------------------------------
        '・処理：月内で統一する加算のみ
        '・対象   ：月内のすべてのスケジュール(週間DB)
        '・反映先 ：月間スケジュール(月間DB)
        '※ここを呼び出す時点で全て設定されているのは月間スケジュール(月間DB)画面の入力項目であり
        '   週単位のスケジュール(週間DB)を入力するために呼び出している画面の入力項目ではないためこのルーチンを呼び出す必要あり
        '   週単位のスケジュール(週間DB)を入力するために呼び出している画面の項目設定は次の行と『Select Case』以降
        '   関数『Set月単位情報_吹き出しClosed直後_週間スケジュール個別_週間スケジュールDB』
        '-----------------------------------------------------------------------------------

        '-----------------------------------------------------------------------------------
        '週間スケジュールに反映
        '-----------------------------------------------------------------------------------
        Dim c As c週間DB_データ
        ' A record qualifies only if its first two code characters and its office key both equal
        ' the popup's, so another office's records of the same type stay untouched.
        For Each c In io週間スケジュール_リスト
            If Mid(c.対象_サービス種類, 1, 2) = sデバッグ_サービス種類 Then
                If c.FK_サービス事業所 = iスケジュールデータ_基本.FK_事業所 Then
                    ' サービス提供体制強化加算、看護体制強化加算は、他の加算とは異なり
                    '同じ月内であっても利用日によって加算の有無が異なることができるが
                    ' 他の加算は同じ月内であれば必ず統一される。
                    ' よって月単位で一つ反映対象としている
                    If c.isサービス提供体制強化加算_月内で統一するサービス() Then
                        ' The service-provision-strengthening flag is overwritten only when the
                        ' record reports its service as month-uniform; otherwise each day keeps
                        ' its own value.
                        c.対象_XX_サービス提供体制強化加算 = iスケジュールデータ_基本.対象_XX_サービス提供体制強化
                    End If
                    c.対象_XX_介護職員処遇改善加算 = iスケジュールデータ_基本.対象_XX_介護職員処遇改善加算
                    c.対象_XX_介護職員等特定処遇改善加算 = iスケジュールデータ_基本.対象_XX_介護職員等特定処遇改善加算
                    c.対象_XX_中山間地域事業所加算 = iスケジュールデータ_基本.対象_XX_中山間地域事業所
                    c.対象_XX_中山間地域利用者加算 = iスケジュールデータ_基本.対象_XX_中山間地域利用者
                End If
            End If
        Next

        '-----------------------------------------------------------------------------------
        '月間スケジュールに反映
        '-----------------------------------------------------------------------------------
        Dim m As c月間DB_データ
        ' Applies the same rule to the monthly list, so both stores end up with identical
        ' month-uniform additions for this office and type.
        For Each m In io月間スケジュール_リスト
            If Mid(m.対象_サービス種類, 1, 2) = sデバッグ_サービス種類 Then
                If m.FK_サービス事業所 = iスケジュールデータ_基本.FK_事業所 Then
                    ' サービス提供体制強化加算、看護体制強化加算は、他の加算とは異なり
                    '同じ月内であっても利用日によって加算の有無が異なることができるが
                    ' 他の加算は同じ月内であれば必ず統一される。
                    ' よって月単位で一つ反映対象としている
                    If m.isサービス提供体制強化加算_月内で統一するサービス() Then
                        m.対象_XX_サービス提供体制強化加算 = iスケジュールデータ_基本.対象_XX_サービス提供体制強化
                    End If
                    m.対象_XX_介護職員処遇改善加算 = iスケジュールデータ_基本.対象_XX_介護職員処遇改善加算
                    m.対象_XX_介護職員等特定処遇改善加算 = iスケジュールデータ_基本.対象_XX_介護職員等特定処遇改善加算
                    m.対象_XX_中山間地域事業所加算 = iスケジュールデータ_基本.対象_XX_中山間地域事業所
                    m.対象_XX_中山間地域利用者加算 = iスケジュールデータ_基本.対象_XX_中山間地域利用者
                End If
            End If
        Next

        ' Each following Select handles one service type. Assigning the base schedule to a typed
        ' variable is an implicit cast, which throws InvalidCastException if the runtime object is
        ' not that class.
        Select Case iサービス種類
            Case 11
                Dim sp月間DBスケジュール As c月間スケジュール11_訪問介護
                sp月間DBスケジュール = iスケジュールデータ_基本
                For Each c In io週間スケジュール_リスト
                    If (sデバッグ_サービス種類 = Mid(c.対象_サービス種類, 1, 2)) Then
                        If sp月間DBスケジュール.FK_事業所 = c.FK_サービス事業所 Then
                            c.対象_11_生活機能向上連携加算 = sp月間DBスケジュール._s生活機能向上連携加算
                        End If
                    End If
                Next
                ' Clearing the variable only drops this local reference; the schedule object
                ' itself is not touched.
                sp月間DBスケジュール = Nothing
        End Select

        Select Case sデバッグ_サービス種類
            Case "A1"
                Dim sp月間DBスケジュール As c月間スケジュールA1_訪問型サービス
                sp月間DBスケジュール = iスケジュールデータ_基本
                For Each c In io週間スケジュール_リスト
                    If (sデバッグ_サービス種類 = Mid(c.対象_サービス種類, 1, 2)) Then
                        If sp月間DBスケジュール.FK_事業所 = c.FK_サービス事業所 Then
                            c.対象_11_生活機能向上連携加算 = sp月間DBスケジュール._s生活機能向上連携加算
                        End If
                    End If
                Next
                sp月間DBスケジュール = Nothing
        End Select

        Select Case sデバッグ_サービス種類
            Case "A2"
                Dim sp月間DBスケジュール As c月間スケジュールA2_訪問型サービス独自
                sp月間DBスケジュール = iスケジュールデータ_基本
                For Each c In io週間スケジュール_リスト
                    If (sデバッグ_サービス種類 = Mid(c.対象_サービス種類, 1, 2)) Then
                        If sp月間DBスケジュール.FK_事業所 = c.FK_サービス事業所 Then
                            ' A2 records are updated only when their own pattern equals the
                            ' popup's pattern, so records under a different pattern keep their
                            ' values.
                            If (c.GetA2A6訪問型通所型サービス独自_パターン() = sp月間DBスケジュール._sパターン) Then
                                c.対象_11_生活機能向上連携加算 = sp月間DBスケジュール._s生活機能向上連携加算
                                c.対象_訪問_生活機能向上加算_パターン = sp月間DBスケジュール._sパターン_生活機能向上加算
                            End If
                        End If
                    End If
                Next
                sp月間DBスケジュール = Nothing
        End Select

        Select Case iサービス種類
            Case 61
                Dim sp月間DBスケジュール As c月間スケジュール61_予防訪問介護
                sp月間DBスケジュール = iスケジュールデータ_基本
                For Each c In io週間スケジュール_リスト
                    If (sデバッグ_サービス種類 = Mid(c.対象_サービス種類, 1, 2)) Then
                        If sp月間DBスケジュール.FK_事業所 = c.FK_サービス事業所 Then
                            ' Type 61 reads the 有無 field rather than the plain field that types 11
                            ' and A1 use.
                            c.対象_11_生活機能向上連携加算 = sp月間DBスケジュール._s有無_生活機能向上連携加算
                        End If
                    End If
                Next
                sp月間DBスケジュール = Nothing
        End Select

        Select Case iサービス種類
            Case 13, 63
                ' The TypeOf guard lets a 13 or 63 schedule of another class skip this block
                ' instead of failing the cast.
                If TypeOf iスケジュールデータ_基本 Is c月間スケジュール13_訪問看護 Then
                    Dim sp月間DBスケジュール As c月間スケジュール13_訪問看護
                    sp月間DBスケジュール = iスケジュールデータ_基本
                    For Each c In io週間スケジュール_リスト
                        ' Records are matched by integer type 13 or 63, not by code prefix, so a
                        ' type-13 popup also updates type-63 records of the same office.
                        If 13 = c.Intサービス種類 OrElse 63 = c.Intサービス種類 Then
                            If sp月間DBスケジュール.FK_事業所 = c.FK_サービス事業所 Then
                                c.対象_13_介護連携強化加算 = sp月間DBスケジュール._s有無_介護連携強化加算
                                c.対象_13_介護連携強化加算_出席日 = sp月間DBスケジュール._s摘要_連携加算_出席日
                                c.対象_13_看護体制強化加算 = sp月間DBスケジュール._s有無_看護体制強化加算
                            End If
                        End If
                    Next
                    sp月間DBスケジュール = Nothing
                End If
        End Select

        Select Case iサービス種類
            Case 13, 63
                ' AndAlso stops the DirectCast from running unless the type check has already
                ' passed; only qualifier category 2 enters the block.
                If TypeOf iスケジュールデータ_基本 Is c月間スケジュール13_訪問看護 AndAlso _
                     2 = FCLib.fc.ToInt(DirectCast(iスケジュールデータ_基本, c月間スケジュール13_訪問看護)._s資格者区分, False) Then
                    '保険資格者区分が『2』（理学療法士、作業療法士、言語聴覚士）の場合、
                    ' 呼び出し元画面では日付の存在、および強制でリハビリ２超の選択状態しか考慮していない。
                    Dim Is強制でリハビリ2超 As Boolean

                    ' The flag is true only when the stored value converts to 2. Any other value,
                    ' including one that does not convert, clears the forced setting on matching
                    ' records.
                    Is強制でリハビリ2超 = (2 = FCLib.fc.ToInt(DirectCast(iスケジュールデータ_基本, c月間スケジュール13_訪問看護)._s有無_強制でリハビリ2超, False))

                    '-----------------------------------------------------------------------------------
                    '強制でリハビリ2超を反映する。
                    '   ・注意 対象項目：[強制でリハビリ2超]（strXXXXX）
                    '         対象をもれにしないよう『有無を含め』、処理している
                    '-----------------------------------------------------------------------------------
                    Dim i As Integer
                    For i = 1 To 31
                        ' Checks each of days 1 to 31, and only days whose entry in the day list
                        ' is positive take part.
                        If 0 < iスケジュールデータ_基本.日付リスト.サービス日(8, i) Then
                            Dim s曜日 As String
                            ' Computes the weekday of day i in the month of the schedule's start
                            ' date, so it can be compared with the weekday of each record.
                            s曜日 = fc.d日付関係.曜日_String(fc.d日付関係.西暦YMD_Date日指定(iスケジュールデータ_基本.サービス開始_日時, i))
                            '-----------------------------------------------------------------------------------
                            '週間
                            '-----------------------------------------------------------------------------------
                            For Each c In io週間スケジュール_リスト
                                If (sデバッグ_サービス種類 = Mid(c.対象_サービス種類, 1, 2)) _
                                     AndAlso _
                                     (iスケジュールデータ_基本.FK_事業所 = c.FK_サービス事業所) Then
                                    ' Records whose name contains "定期" are skipped. Among the
                                    ' others, only those on the same weekday and with qualifier
                                    ' category 2 get the forced flag set to 該当 or 非該当.
                                    If 0 < InStr(c.対象_サービスコード名称, "定期") Then
                                    ElseIf (s曜日 = c.対象_曜日) Then
                                        If 2 = FCLib.fc.ToInt(c.対象_13_資格者区分, False) Then
                                            If (Is強制でリハビリ2超) Then
                                                c.対象_13_強制でリハビリ2超 = cVal._2該当()
                                            Else
                                                c.対象_13_強制でリハビリ2超 = cVal._1非該当()
                                            End If
                                        End If
                                    End If
                                End If
                            Next
                            '-----------------------------------------------------------------------------------
                            '月間
                            '-----------------------------------------------------------------------------------
                            For Each m In io月間スケジュール_リスト
                                If (sデバッグ_サービス種類 = Mid(m.対象_サービス種類, 1, 2)) _
                                      AndAlso _
                                      (iスケジュールデータ_基本.FK_事業所 = m.FK_サービス事業所) Then
                                    If 0 < InStr(m.対象_サービスコード名称, "定期") Then
                                    ElseIf (s曜日 = fc.d日付関係.曜日_String(m.サービス開始日時)) Then
                                        If 2 = FCLib.fc.ToInt(m.対象_13_資格者区分, False) Then
                                            If (Is強制でリハビリ2超) Then
                                                m.対象_13_強制でリハビリ2超 = cVal._2該当()
                                            Else
                                                m.対象_13_強制でリハビリ2超 = cVal._1非該当()
                                            End If
                                        End If
                                    End If
                                End If
                            Next

                        End If
                    Next

                End If
        End Select

        Select Case iサービス種類
            Case 14
                For Each c In io週間スケジュール_リスト
                    If (sデバッグ_サービス種類 = Mid(c.対象_サービス種類, 1, 2)) _
                          AndAlso _
                       (iスケジュールデータ_基本.FK_事業所 = c.FK_サービス事業所) Then
                        ' The cast runs once for each matching record; it is the same object every
                        ' time.
                        Dim sp月間DBスケジュール As c月間スケジュール14_訪問リハ
                        sp月間DBスケジュール = iスケジュールデータ_基本
                        c.対象_14_リハビリマネジメント加算 = sp月間DBスケジュール._sリハビリマネジメント加算
                        ' Converts the 有無 value into the なし/あり form that the weekly field uses.
                        c.対象_14_社会参加支援加算 = cVal.To_1なし_or_2あり(sp月間DBスケジュール._s有無_社会参加支援加算)
                        sp月間DBスケジュール = Nothing
                    End If
                Next
        End Select

        Select Case iサービス種類
            Case 15
                Dim sp月間DBスケジュール As c月間スケジュール15_通所介護
                sp月間DBスケジュール = iスケジュールデータ_基本
                For Each c In io週間スケジュール_リスト
                    ' Types 15 and 78 match on the integer type, not on the two-character code.
                    If (iサービス種類 = c.Intサービス種類) Then
                        If sp月間DBスケジュール.FK_事業所 = c.FK_サービス事業所 Then
                            c.対象_XX_生活機能向上連携加算 = sp月間DBスケジュール._s生活機能向上連携加算
                            c.対象_15_ADL維持等加算 = sp月間DBスケジュール._sADL維持等加算
                        End If
                    End If
                Next
                sp月間DBスケジュール = Nothing
            Case 78
                Dim sp月間DBスケジュール As c月間スケジュール78_地域密着型通所介護
                sp月間DBスケジュール = iスケジュールデータ_基本
                For Each c In io週間スケジュール_リスト
                    If (iサービス種類 = c.Intサービス種類) Then
                        If sp月間DBスケジュール.FK_事業所 = c.FK_サービス事業所 Then
                            c.対象_XX_生活機能向上連携加算 = sp月間DBスケジュール._s生活機能向上連携加算
                            c.対象_78_ADL維持等加算 = sp月間DBスケジュール._sADL維持等加算
                        End If
                    End If
                Next
                sp月間DBスケジュール = Nothing
        End Select

        Select Case iサービス種類
            Case 72, 74
                Dim sp月間DBスケジュール As c月間スケジュール72_認知症通所介護
                sp月間DBスケジュール = iスケジュールデータ_基本
                For Each c In io週間スケジュール_リスト
                    If (iサービス種類 = c.Intサービス種類) Then
                        If sp月間DBスケジュール.FK_事業所 = c.FK_サービス事業所 Then
                            c.対象_XX_生活機能向上連携加算 = sp月間DBスケジュール._s生活機能向上連携加算
                        End If
                    End If
                Next
                sp月間DBスケジュール = Nothing
        End Select
        Select Case iサービス種類
            Case 76
                Dim sp月間DBスケジュール As c月間スケジュール76_定期巡回随時訪問介護看護
                sp月間DBスケジュール = iスケジュールデータ_基本
                For Each c In io週間スケジュール_リスト
                    If (iサービス種類 = c.Intサービス種類) Then
                        If sp月間DBスケジュール.FK_事業所 = c.FK_サービス事業所 Then
                            c.対象_XX_生活機能向上連携加算 = sp月間DBスケジュール._s生活機能向上連携加算
                        End If
                    End If
                Next
                sp月間DBスケジュール = Nothing
        End Select

        Select Case iサービス種類
            Case 16
                For Each c In io週間スケジュール_リスト
                    If (sデバッグ_サービス種類 = Mid(c.対象_サービス種類, 1, 2)) _
                          AndAlso _
                       (iスケジュールデータ_基本.FK_事業所 = c.FK_サービス事業所) Then
                        Dim sp月間DBスケジュール As c月間スケジュール16_通所リハ
                        sp月間DBスケジュール = iスケジュールデータ_基本
                        c.対象_16_リハビリマネジメント加算 = sp月間DBスケジュール._sリハビリマネジメント加算
                        ' Example: a monthly value of 2 leaves the record unchanged. A monthly
                        ' value of なし resets the record to なし unless the record itself holds 3.
                        ' Any other monthly value is copied as it is.
                        If 2 = FCLib.fc.ToInt(sp月間DBスケジュール._s認知症短期集中リハビリ加算, False) Then
                            '通所リハ認知症短期集中リハビリ加算(Ⅱ) -> [取替対象外]
                        ElseIf cVal.Isなし(sp月間DBスケジュール._s認知症短期集中リハビリ加算) Then
                            '月単位情報の設定が「なし」の場合のみ
                            '[取替対象外　又は　月を跨ぐサービス]を除く全てが対象
                            If 3 = FCLib.fc.ToInt(c.対象_16_認知症短期集中リハ, False) Then
                            Else
                                c.対象_16_認知症短期集中リハ = cVal._1なし()
                            End If
                        Else
                            c.対象_16_認知症短期集中リハ = sp月間DBスケジュール._s認知症短期集中リハビリ加算
                        End If
                        c.対象_16_生活行為向上リハ加算 = sp月間DBスケジュール._s生活行為向上リハ加算
                        c.対象_16_生活リハ後の継続減算 = sp月間DBスケジュール._s有無_生活行為向上リハ減算
                        c.対象_16_社会参加支援加算 = sp月間DBスケジュール._s有無_社会参加支援加算
                        sp月間DBスケジュール = Nothing
                    End If
                Next
        End Select

        Select Case sデバッグ_サービス種類
            Case "A5"
                For Each c In io週間スケジュール_リスト
                    If (sデバッグ_サービス種類 = Mid(c.対象_サービス種類, 1, 2)) _
                          AndAlso _
                       (iスケジュールデータ_基本.FK_事業所 = c.FK_サービス事業所) Then
                        Dim sp月間DBスケジュール As c月間スケジュールA5_通所型サービス
                        sp月間DBスケジュール = iスケジュールデータ_基本
                        c.対象_6X_事業所評価 = sp月間DBスケジュール._s有無_事業所評価
                        c.対象_XX_生活機能向上連携加算 = sp月間DBスケジュール._s生活機能向上連携加算
                        sp月間DBスケジュール = Nothing
                    End If
                Next
        End Select

        Select Case sデバッグ_サービス種類
            Case "A6"
                For Each c In io週間スケジュール_リスト
                    ' The cast is evaluated for every weekly record before the match test, so a
                    ' schedule of another class throws even when no record would match.
                    Dim sp月間DBスケジュール As c月間スケジュールA6_通所型サービス独自 = iスケジュールデータ_基本
                    If (sデバッグ_サービス種類 = Mid(c.対象_サービス種類, 1, 2)) _
                          AndAlso _
                       (iスケジュールデータ_基本.FK_事業所 = c.FK_サービス事業所) _
                          AndAlso _
                          (c.GetA2A6訪問型通所型サービス独自_パターン() = sp月間DBスケジュール._sパターン) Then
                        c.対象_6X_事業所評価 = sp月間DBスケジュール._s有無_事業所評価
                        ' Besides the values themselves, A6 also copies the pattern for the
                        ' evaluation and for the function-improvement addition.
                        c.対象_通所_事業所評価_パターン = sp月間DBスケジュール._sパターン_事業所評価
                        c.対象_XX_生活機能向上連携加算 = sp月間DBスケジュール._s生活機能向上連携加算
                        c.対象_通所_生活機能向上加算_パターン = sp月間DBスケジュール._sパターン_生活機能向上連携加算
                    End If
                Next
        End Select

        Select Case iサービス種類
            Case 65
                For Each c In io週間スケジュール_リスト
                    If (sデバッグ_サービス種類 = Mid(c.対象_サービス種類, 1, 2)) _
                          AndAlso _
                       (iスケジュールデータ_基本.FK_事業所 = c.FK_サービス事業所) Then
                        Dim sp月間DBスケジュール As c月間スケジュール65_予防通所介護
                        sp月間DBスケジュール = iスケジュールデータ_基本
                        c.対象_6X_事業所評価 = sp月間DBスケジュール._s有無_事業所評価
                        sp月間DBスケジュール = Nothing
                    End If
                Next
        End Select

        Select Case iサービス種類
            Case 66
                For Each c In io週間スケジュール_リスト
                    If (sデバッグ_サービス種類 = Mid(c.対象_サービス種類, 1, 2)) _
                          AndAlso _
                       (iスケジュールデータ_基本.FK_事業所 = c.FK_サービス事業所) Then
                        Dim sp月間DBスケジュール As c月間スケジュール66_予防通所リハ
                        sp月間DBスケジュール = iスケジュールデータ_基本
                        c.対象_6X_事業所評価 = sp月間DBスケジュール._s有無_事業所評価
                        c.対象_66_リハビリマネジメント加算 = sp月間DBスケジュール._sリハビリマネジメント加算
                        c.対象_66_生活行為向上リハ実施加算 = sp月間DBスケジュール._s生活行為向上リハ実施加算
                        c.対象_66_生活行為向上リハの実施後にリハを継続した場合の減算 = sp月間DBスケジュール._s生活行為向上リハの実施後にリハを継続した場合の減算
                        sp月間DBスケジュール = Nothing
                    End If
                Next
        End Select

        '---------------------------------------------------------------------------------------------------------
        '- 定期巡回・随時対応型訪問介護看護（76)
        '    対象   ：すべての週間DB 
        '--------------------------------------------------------------------------------------------------
        Select Case iサービス種類
            Case 76
                ' The wrapper holds the monthly schedule in sp, so both this loop and the Where
                ' predicate below read the same source.
                Dim cl As New clsp同一建物居住減算制限
                cl.sp = iスケジュールデータ_基本
                For Each c In io週間スケジュール_リスト
                    If 76 = c.Intサービス種類 Then
                        If cl.sp.FK_事業所 = c.FK_サービス事業所 Then
                            c.対象_76_訪問介護看護_訪問介護看護費区分 = cl.sp._s訪問介護看護費区分
                            ' A fee category of 1 or 3 turns off the nursing-service flag on
                            ' matching type-76 records; any other category leaves the flag as it
                            ' is.
                            If 1 = FCLib.fc.ToInt(c.対象_76_訪問介護看護_訪問介護看護費区分, False) _
                                OrElse _
                                3 = FCLib.fc.ToInt(c.対象_76_訪問介護看護_訪問介護看護費区分, False) Then
                                If c.対象_76_訪問介護看護_看護サービス Then
                                    c.対象_76_訪問介護看護_看護サービス = False
                                End If
                            End If
                        End If
                    End If
                Next

                '外部クエリーに対するジェネリックコレクションにおけるメソッド及び演算子を使用した例
                Dim s As c週間DB_データ
                ' Only records that the wrapper's predicate accepts get the same-building
                ' reduction and its resident-count band copied from the monthly schedule.
                For Each s In io週間スケジュール_リスト.Where(AddressOf cl.is訪問_定期巡回随時対応型訪問介護看護_同一建物居住減算_20人以上50人以下_)
                    s.対象_XX_同一建物居住減算 = cl.sp.対象_XX_同一建物居住減算
                    s.対象_XX_同一建物居住減算_20人以上or50人以上 = cl.sp.対象_XX_同一建物居住減算_20人以上or50人以上
                Next

                cl.sp = Nothing
            Case Else

        End Select
        Select Case iサービス種類
            Case 77
                '（※令和3年度改正で修正が、反映されていない。)
        End Select

        ' A final pass over same-code, same-office records sets the municipal-specific additions
        ' for types 71 and 76.
        For Each c In io週間スケジュール_リスト
            If (sデバッグ_サービス種類 = Mid(c.対象_サービス種類, 1, 2)) _
                  AndAlso _
               (iスケジュールデータ_基本.FK_事業所 = c.FK_サービス事業所) Then
                Select Case iサービス種類
                    Case 71
                        ' DirectCast throws if a type-71 schedule is not a c月間スケジュール71_夜間訪問介護
                        ' instance.
                        c.対象_71_夜間訪問_市町村独自加算 = DirectCast(iスケジュールデータ_基本, c月間スケジュール71_夜間訪問介護)._s市町村独自加算
                        Dim cl As c月間スケジュール71_夜間訪問介護
                        cl = iスケジュールデータ_基本
                        ' The reduction band is copied only when the schedule's service name
                        ' contains "介護Ⅱ"; for any other name the record keeps its current band.
                        If (0 < InStr(cl.サービス名称, "介護Ⅱ")) Then
                            c.対象_XX_同一建物居住減算_20人以上or50人以上 = cl.対象_XX_同一建物居住減算_20人以上or50人以上
                        End If
                    Case 76
                        Dim sp月間DBスケジュール As c月間スケジュール76_定期巡回随時訪問介護看護
                        sp月間DBスケジュール = iスケジュールデータ_基本
                        ' Type 76 writes its municipal value into the 7X field.
                        c.対象_7X_小規模多機能_市町村独自加算 = sp月間DBスケジュール._s市町村独自加算
                        sp月間DBスケジュール = Nothing
                End Select
            End If
        Next

    End Sub

#End Region

#Region "日割り判定メソッド(日単位は影響あり!)"

    ''' <summary>
    ''' 日割りリストの作成
    ''' </summary>
    ''' <remarks>
    ''' 【概要】
    '''        ●対象項目
    ''' 　　　　　　　日割りか否かは「c日割項目情報」を参照
    ''' 　　　　●開始・終了日:同日を設定した場合は普通の日単位と同値になる。
    ''' 　　　　　日単位サービスは開始・終了日を使用し、
    ''' 　　　　　月単位サービスは開始日を使用(日数加算する)、終了日を月末日にする。
    ''' 　　　　　つまり、月単位サービスは開始日-月末日とする
    ''' 　　　　  日単位も月単位も日割り対象はの総数は正しい
    ''' 【制限】
    ''' ・訪問看護サービスの利用の有無を検索する時点では日割項目の有無チェックは行っていないので入力されていない場合がある
    ''' 【注意】
    ''' ・訪問看護サービスの利用の有無は日単位で検索している
    ''' </remarks>
    Public Function f_Make日割期間(ByVal iサービス種類 As Integer, ByVal i被保険者証情報 As c請求_保険証情報, ByVal i入力中期間_開始日 As Integer, ByVal i入力中期間_終了日 As Integer) As List(Of c日割_期間)

        ' By default the scan covers day 1 through the last day of the target month, for example 1
        ' to 30 in a 30-day month.
        Dim temp_日割_開始日付 As Integer = 1
        Dim temp_日割_終了日付 As Integer
        temp_日割_終了日付 = fc.d日付関係.日付D_Int(fc.d日付関係.月末(Me.XX_対象年月))
        If 76 = iサービス種類 Then
            ' For type 76 with a mid-month change from 予防 to 居宅, the range starts on the change
            ' day. With a change on day 15 of a 31-day month, days 15 to 31 are scanned. From 居宅
            ' to 予防 it ends the day before, so days 1 to 14 are scanned.
            If i被保険者証情報.Is月途中_予防_居宅 Then
                '利用開始／終了が対象月内の場合: i被保険者証情報.年月_開始日/年月_終了日は名称が逆にした方がわかりやすい
                'リストに追加する一行目開始が "被保険者証_月途中_制度が変わる 日付"(11月1日から移行)
                temp_日割_開始日付 = i被保険者証情報.月途中_変更日
            ElseIf i被保険者証情報.Is月途中_居宅_予防 Then
                ' The end is the change day minus one, so a change on day 1 gives an end of 0 and
                ' the scan loop does not run.
                temp_日割_終了日付 = i被保険者証情報.月途中_変更日 - 1
            Else
            End If
        End If

        ' Collects the periods found for the month and returns them as this method's result.
        Dim sp_日割の基準_月単位情報 As New List(Of c日割_期間)
        Dim sp_日割_期間 As c日割_期間
        Dim i As Integer
        ' Each day is looked up on its own, so a period covering days 3 to 10 is offered to Add
        ' once for each of those days if the lookup returns it for every one.
        For i = temp_日割_開始日付 To temp_日割_終了日付
            sp_日割_期間 = c日割フィールド対応情報.f_find日割期間_指定日を含む(Me, iサービス種類, i)
            ' Days with no period are skipped, so a month with no pro-rated entries returns an
            ' empty list, plus the period being entered if there is one.
            If (sp_日割_期間 IsNot Nothing) Then
                c請求_月単位情報.c日割_期間.Add(sp_日割の基準_月単位情報, sp_日割_期間.開始日付, sp_日割_期間.終了日付)
            End If

        Next

        '現在入力中のサービスを追加
        If (0 < i入力中期間_開始日) Then
            '期間.Add()は期間重複ゆるしてないので連続して期間重複で追加してもOK
            c請求_月単位情報.c日割_期間.Add(sp_日割の基準_月単位情報, i入力中期間_開始日, i入力中期間_終了日)
        End If

        ' A new c日割_期間 acts as the comparer, so the order is whatever that class's comparison
        ' defines.
        Call sp_日割の基準_月単位情報.Sort(New c日割_期間())


        ' Assigning to the function name sets the return value; the list is returned as it is,
        ' with no copy made.
        f_Make日割期間 = sp_日割の基準_月単位情報

    End Function

    ''' <summary>
    ''' Integer overload that forwards to the overload taking a string service code, passing every
    ''' other argument through unchanged.
    ''' </summary>
    Public Function f_Check日割期間_月単位サービス(ByVal iサービス種類 As Integer, ByVal i月間DBスケジュール_リスト As List(Of c月間DB_データ),
                                       ByVal i保険証情報 As c請求_保険証情報, ByVal i公費_切替日 As Integer, ByVal iチェックオプション As enチェックオプション_月単位サービス,
                                       Optional ByVal i吹き出し_スケジュール As c請求_基本 = Nothing,
                                       Optional ByVal i続行Msg As Boolean = False) As List(Of String)
        ' Format "00" pads the type to two digits, so 1 becomes "01" and 76 stays "76", matching
        ' the two-character code form.
        Return f_Check日割期間_月単位サービス(Format(iサービス種類, "00"), i月間DBスケジュール_リスト, i保険証情報, i公費_切替日, iチェックオプション, i吹き出し_スケジュール, i続行Msg)
    End Function

#End Region

End Class
