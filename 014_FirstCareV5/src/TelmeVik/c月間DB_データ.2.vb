' Decides whether two schedule records count as the same entry, comparing this monthly record
' against a weekly record, another monthly record or a c請求_基本 billing row. The weekly and monthly
' comparisons check weekday or date, start and end times, service-type prefix, code and office,
' and switches let callers ignore the code, the end time or the office. The deletion comparisons
' pass both sides' fields into the private equals_削除専用_Sub, where the first side's flags choose
' the timing rule. The public wrappers then add checks for per-day ranges, out-of-insurance names
' and prices, and small multi-function subtypes.
Option Explicit On
Option Strict On

Imports FirstCareV5
Imports FCLib

Partial Public Class c月間DB_データ
    Implements IComparable, I介護スケジュール_初回加算



    ''' <summary>
    ''' A per-period monthly record never matches a weekly template. Otherwise the weekday, type
    ''' prefix and, for type 99, the out-of-insurance code are checked, then the times, and the
    ''' office key decides last. The service code is consulted only when the type prefixes differ.
    ''' </summary>
    Public Overloads Function Equals_スケジュール一致(ByVal targetData As c週間DB_データ) As Boolean

        With targetData

            ' The weekday is compared on its first character only.
            Dim uI_対象日 As String = Mid(fc.d日付関係.曜日_String(Me.サービス開始日時), 1, 1)

            Dim is一致 As Boolean = True

            If Me.Is期間あり_スケジュール Then
                is一致 = False

            Else

                '曜日
                If Mid(.対象_曜日, 1, 1) <> uI_対象日 Then
                    is一致 = False

                    'サービス種類/コード
                ElseIf Mid(Me.対象_サービス種類, 1, 2) <> Mid(targetData.対象_サービス種類, 1, 2) Then

                    ' Different type prefixes still match when both sides pass Is医療訪問看護_サービスコード.
                    If Is医療訪問看護_サービスコード(Me.対象_サービス種類, Me.対象_サービスコード) AndAlso
                        Is医療訪問看護_サービスコード(targetData.対象_サービス種類, targetData.対象_サービスコード) Then
                        '一致
                    Else

                        is一致 = False
                    End If

                ElseIf Me.Intサービス種類 = 99 Then
                    If Me.対象_99_保険外コード <> targetData.対象_99_保険外コード Then
                        is一致 = False

                    End If
                End If

            End If

            ' The weekly record's flag picks the time rule. For 通院乗降, this record must be 通院乗降 too
            ' and only the start is compared. Otherwise both start and end are compared via 時間HM.
            If .Is通院乗降 Then
                '通院乗降の場合は、マスターから保存されていないと一致あり得ないと言うことで、マスターからのデータも参照しとかないといけなかった。 2019/07/30
                If Me.Is通院乗降 = False Then
                    is一致 = False
                ElseIf fc.d日付関係.時間HM(Me.サービス開始日時) <> fc.d日付関係.時間HM(.サービス開始日時) Then
                    is一致 = False

                End If

            Else
                '時間　JIS XXXに既に存在
                If _
                fc.d日付関係.時間HM(Me.サービス開始日時) <> fc.d日付関係.時間HM(.サービス開始日時) OrElse
                fc.d日付関係.時間HM(Me.サービス終了日時) <> fc.d日付関係.時間HM(.サービス終了日時) _
                Then
                    is一致 = False

                End If

            End If

            If is一致 = True Then
                If Me.FK_サービス事業所 = .FK_サービス事業所 Then
                    Return True

                Else
                    Return False
                End If
            End If

            Return False
        End With
    End Function
    ''' <summary>
    ''' Adds a day check on top of the monthly comparison. The base overload compares 西暦YMD only for
    ''' period targets, so here start and end days must agree for every kind of record.
    ''' </summary>
    Public Overloads Function Equals_スケジュール一致_日付も一致(ByVal targetData As c月間DB_データ, Optional isサービスコードは無視する As Boolean = False) As Boolean

        If Me.Equals_スケジュール一致(targetData, isサービスコードは無視する:=isサービスコードは無視する) = False Then
            Return False
        End If
        '日付
        If fc.d日付関係.西暦YMD(Me.サービス開始日時) <> fc.d日付関係.西暦YMD(targetData.サービス開始日時) OrElse
            fc.d日付関係.西暦YMD(Me.サービス終了日時) <> fc.d日付関係.西暦YMD(targetData.サービス終了日時) Then

            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' isOK collects the timing checks, and the final condition adds type prefix, code, office and
    ''' subtype. The switches relax the code (not for 福祉用具 targets), the end time, and both the
    ''' office key and the type-99 price.
    ''' </summary>
    Public Overloads Function Equals_スケジュール一致(ByVal targetData As c月間DB_データ,
           Optional isサービスコードは無視する As Boolean = False,
           Optional is終了時間は無視する As Boolean = False,
           Optional is週月の比較で事業所を無視する As Boolean = False) As Boolean

        With targetData



            Dim isOK As Boolean = True

            ' For 通院乗降 targets, only the start is compared, and the end and the date play no part.
            If targetData.Is通院乗降 Then
                If Me.Is通院乗降 = False Then
                    isOK = False
                ElseIf fc.d日付関係.時間HM(Me.サービス開始日時) <> fc.d日付関係.時間HM(targetData.サービス開始日時) Then
                    isOK = False
                End If

            Else


                ' When both rows are 減算独立行 rows, the jump skips every date and time check, so they
                ' match on the checks after NEXT_PROCESS alone.
                If Me.Is地域密着型_7X_減算独立行 AndAlso
                   targetData.Is地域密着型_7X_減算独立行 Then
                    '逆算となる初期加算があると追加で日付等でひっかかるのでここから下の条件は無視する
                GoTo NEXT_PROCESS
                End If


                ' Period targets are matched by start and end day, the 30日超 flag and this record
                ' also being a period schedule, without comparing times.
                If targetData.Is期間あり_スケジュール Then

                    '日付
                    If fc.d日付関係.西暦YMD(Me.サービス開始日時) <> fc.d日付関係.西暦YMD(targetData.サービス開始日時) OrElse
                            fc.d日付関係.西暦YMD(Me.サービス終了日時) <> fc.d日付関係.西暦YMD(targetData.サービス終了日時) Then

                        isOK = False
                    End If


                    '短期系種類(30超しか無いが)
                    If Me.Is30日超スケジュール <> targetData.Is30日超スケジュール Then
                        isOK = False
                    End If


                    If Me.Is期間あり_スケジュール = False Then
                        isOK = False
                    End If

                Else


                    Dim 終了時間_String2 = fc.d日付関係.時間HM(Me.サービス終了日時)
                    Dim 終了時間_String1 = fc.d日付関係.時間HM(targetData.サービス終了日時)

                    ' Copying this record's end over the target's leaves only the start times
                    ' deciding. For example, two rows starting at 09:00 and ending at 10:00 and
                    ' 11:00 then match.
                    If is終了時間は無視する = True Then
                        終了時間_String1 = 終了時間_String2
                    End If

                    If fc.d日付関係.時間HM(Me.サービス開始日時) <> fc.d日付関係.時間HM(targetData.サービス開始日時) OrElse
                        終了時間_String2 <> 終了時間_String1 Then
                        isOK = False
                    End If

                End If


            End If
NEXT_PROCESS:
            '_99   単価は比較しない。保険外事業所	     12345601005.0     倉敷　単価 を同じとみなすことがあるから。
            'Aのグループは、キチンと見なければならないが、OrElse targetData.Is保険外_スケジュールはなくても良い。2014/11/01追加



            If fc.ToInt(targetData.対象_サービス種類) = 99 AndAlso
                fc.ToInt(Me.対象_サービス種類) = 99 Then

                With targetData

                    ' Type-99 prices are compared as strings only when both sides are type 99, and
                    ' the office-ignoring switch also disables this check.
                    If is週月の比較で事業所を無視する = False Then
                        If targetData.対象_99_単価 <> Me.対象_99_単価 Then
                            isOK = False
                        End If
                    End If

                End With

            End If


            Dim サービスコード1 As String = Me.対象_サービスコード
            Dim サービスコード2 As String = targetData.対象_サービスコード

            ' For type 15, the first character of this record's code is replaced by the target's.
            ' For example, 1234 against 9234 becomes 9234 and matches, so codes are effectively
            ' compared from the second character on.
            If fc.ToInt(targetData.対象_サービス種類) = 15 Then
                サービスコード1 = Mid(サービスコード2, 1, 1) & Mid(サービスコード1, 2)
            End If


            If targetData.Is福祉用具 = False Then

                If isサービスコードは無視する Then
                    サービスコード1 = サービスコード2

                    '　サービス事業所名、サテライト名更新が先に行われて、DB更新が行われて出ないため、月間DBを見たほうが良いのじゃねえのって考える。

                End If

            End If

            Dim 事業所1 As String = Me.FK_サービス事業所
            Dim 事業所2 As String = targetData.FK_サービス事業所


            If is週月の比較で事業所を無視する Then
                事業所2 = 事業所1
            Else


                ' For out-of-insurance targets whose office key is exactly that literal, the
                ' out-of-insurance office names are compared instead of the keys.
                If targetData.Is保険外_スケジュール AndAlso
                targetData.FK_サービス事業所 = "000000000000_0" Then

                    事業所1 = Me.対象_99_保険外事業所名
                    事業所2 = targetData.対象_99_保険外事業所名

                End If

            End If

            ' For types 13 and 63, when only this record carries _医療_月間DB_データ, code and office are
            ' forced equal, so timing, prefix and subtype decide.
            If targetData.Intサービス種類 = 13 OrElse targetData.Intサービス種類 = 63 Then


                If Me._医療_月間DB_データ IsNot Nothing AndAlso
                    targetData._医療_月間DB_データ Is Nothing Then
                    サービスコード1 = サービスコード2
                    事業所2 = 事業所1
                End If

            End If

            Dim サービス種別1 As Integer = 0
            Dim サービス種別2 As Integer = 0

            ' Subtypes are compared for types 73, 75, 76, 77 and 13 only. For other types both
            ' stay 0 and always agree.
            Select Case targetData.Intサービス種類

                Case 73, 75, 77, 76
                    サービス種別1 = fc.ToInt(Me.対象_7X_小規模多機能_サービス種別)
                    サービス種別2 = fc.ToInt(targetData.対象_7X_小規模多機能_サービス種別)

                Case 13
                    サービス種別1 = fc.ToInt(Me.対象_13_サービス種別)
                    サービス種別2 = fc.ToInt(targetData.対象_13_サービス種別)

            End Select

            If isOK = True AndAlso
                Mid(Me.対象_サービス種類, 1, 2) = Mid(targetData.対象_サービス種類, 1, 2) AndAlso
               サービスコード1 = サービスコード2 AndAlso
              事業所1 = 事業所2 AndAlso
               サービス種別1 = サービス種別2 Then

                Return True

            Else
                Return False
            End If


        End With
    End Function
    ''' <summary>
    ''' Never reads this instance. It compares the two arguments: office, type prefix, code and
    ''' satellite first, then a timing rule chosen by the billing row. Any failed check returns at
    ''' once, and reaching the end means a match.
    ''' </summary>
    Public Function Equals_提供票_行削除用_スケジュール一致(ByVal i参考となる請求_基本スケジュール As c請求_基本, ByVal i比較対象の月間DB_スケジュール As c月間DB_データ) As Boolean

        Dim is一致 As Boolean = False

        With i参考となる請求_基本スケジュール

            If .FK_事業所 = i比較対象の月間DB_スケジュール.FK_サービス事業所 AndAlso
                Mid(.サービス種類, 1, 2) = Mid(i比較対象の月間DB_スケジュール.対象_サービス種類, 1, 2) AndAlso
               .サービスコード = i比較対象の月間DB_スケジュール.対象_サービスコード AndAlso
                .FK_サテライト = i比較対象の月間DB_スケジュール.FK_サテライト Then

            Else
                Return False
            End If


            ' 福祉用具 period rows need identical start and end DateTime values, and short-stay rows
            ' need only the same 30日超 flag. Other period rows pass with no date check.
            If .Is期間あり_スケジュール Then

                If .Is福祉用具 Then


                    If .サービス開始_日時 = i比較対象の月間DB_スケジュール.サービス開始日時 AndAlso
                        .サービス終了_日時 = i比較対象の月間DB_スケジュール.サービス終了日時 Then


                    Else
                        Return False
                    End If


                ElseIf .Is短期系 Then

                    If .Is30日超スケジュール = i比較対象の月間DB_スケジュール.Is30日超スケジュール Then

                    Else
                        Return False
                    End If

                Else

                End If

            Else

                ' When both sides are out-of-insurance, the monthly price text goes through
                ' Double.Parse, which throws if it is not numeric.
                If fc.d日付関係.時間HM(.サービス開始_日時) = fc.d日付関係.時間HM(i比較対象の月間DB_スケジュール.サービス開始日時) AndAlso
                    fc.d日付関係.時間HM(.サービス終了_日時) = fc.d日付関係.時間HM(i比較対象の月間DB_スケジュール.サービス終了日時) Then


                    '保険外だけオリジナル
                    If .Is保険外サービス AndAlso i比較対象の月間DB_スケジュール.Is保険外_スケジュール Then

                        If .保険外事業所名 = i比較対象の月間DB_スケジュール.対象_99_保険外事業所名 AndAlso
                             .保険外_単価 = Double.Parse(i比較対象の月間DB_スケジュール.対象_99_単価) Then

                        Else
                            Return False
                        End If

                    Else

                    End If

                Else
                    Return False
                End If


            End If


        End With

        Return True
    End Function


    ''' <summary>
    ''' The timing rule follows side 1. 通院乗降 compares exact start DateTime values and needs side 2
    ''' to be 通院乗降 too. Small multi-function short stays compare codes instead of time, and 夜間訪問
    ''' only needs side 2 to be 夜間訪問. Period rows compare days, and other rows compare 時間HM or full
    ''' DateTime depending on is通常のスケジュールで日付を無視する. Code, whole type via ToInt, office and satellite
    ''' must then all agree.
    ''' </summary>
    Private Overloads Function equals_削除専用_Sub(ByVal is通常のスケジュールで日付を無視する As Boolean,
                                                  ByVal iサービス種類1 As String, ByVal iサービス種類2 As String,
                                               ByVal iIs通院乗降1 As Boolean, ByVal iIs通院乗降2 As Boolean,
                                                  ByVal iIs福祉用具1 As Boolean, ByVal iIs福祉用具2 As Boolean,
                                               ByVal iIs夜間訪問_基本_スケジュール1 As Boolean, ByVal iIs夜間訪問_基本_スケジュール2 As Boolean,
                                               ByVal iIs期間あり_スケジュール1 As Boolean, ByVal iIs期間あり_スケジュール2 As Boolean,
                                               ByVal iサービス開始日時1 As DateTime, ByVal iサービス開始日時2 As DateTime,
                                               ByVal iサービス終了日時1 As DateTime, ByVal iサービス終了日時2 As DateTime,
                                             ByVal iサービスコード1 As String, ByVal iサービスコード2 As String,
                                               ByVal iFK_サービス事業所1 As String, ByVal iFK_サービス事業所2 As String,
                                               ByVal iFK_サテライト1 As Integer, ByVal iFK_サテライト2 As Integer) As Boolean


        Dim is一致 As Boolean = True

        '★制限は、その単位で追加して行く必要がある。しかも　月間の年月日だけは、どこに使われているかをわかりやすくする必要mある
        '以下　日付/時間 ==================================================================
        If iIs通院乗降1 = True Then
            If iIs通院乗降1 <> iIs通院乗降2 Then
                is一致 = False
            ElseIf iサービス開始日時1 <> iサービス開始日時2 Then
                is一致 = False

            End If
        Else

            '時間　JIS XXXに既に存在
            If c請求_基本.Is小規模系短期利用スケジュール(fc.ToInt(iサービス種類1)) Then
                If iサービスコード1 <> iサービスコード2 Then
                    is一致 = False
                End If

            ElseIf iIs夜間訪問_基本_スケジュール1 Then

                If iIs夜間訪問_基本_スケジュール2 = False Then
                    is一致 = False
                End If

            ElseIf iIs期間あり_スケジュール1 Then

                If fc.d日付関係.西暦YMD(iサービス開始日時1) <> fc.d日付関係.西暦YMD(iサービス開始日時2) OrElse
fc.d日付関係.西暦YMD(iサービス終了日時1) <> fc.d日付関係.西暦YMD(iサービス終了日時2) Then
                    is一致 = False
                End If

            Else

                '月間原本から選択されて時間は JIS XXXに既に在るが Deviceの時問題。
                If is通常のスケジュールで日付を無視する = True Then
                    '判明だから、日付ではなく、時間で一致をみる
                    If fc.d日付関係.時間HM(iサービス開始日時1) <> fc.d日付関係.時間HM(iサービス開始日時2) OrElse
                        fc.d日付関係.時間HM(iサービス終了日時1) <> fc.d日付関係.時間HM(iサービス終了日時2) Then

                        is一致 = False
                    End If
                Else

                    'JIS_XXXでは、時間を直に見れるので、DateTimeで見る（メモリ上は同じ何だろうけど。）
                    If iサービス開始日時1 <> iサービス開始日時2 OrElse
                        iサービス終了日時1 <> iサービス終了日時2 Then
                        is一致 = False
                    End If
                End If
            End If
        End If

        '以下　内容 ==================================================================
        'Bug_20190145_複合時、吸引の有無が月間に反映されない・・・・・載せ替えうつ(SS-117,Device-033) 解決
        Dim サービスコード1 As String = iサービスコード2
        ' The codes are taken crosswise. For type 15, the next step builds side 1's code from the
        ' first character of iサービスコード1 plus the rest of iサービスコード2, so the first character is
        ' ignored.
        Dim サービスコード2 As String = iサービスコード1

        If fc.ToInt(iサービス種類1) = 15 Then
            サービスコード1 = Mid(サービスコード2, 1, 1) & Mid(サービスコード1, 2)
        End If

        ' Non-福祉用具 period or 夜間訪問 rows skip the code comparison, and all other rows need equal
        ' codes.
        If iIs福祉用具1 = False AndAlso (iIs期間あり_スケジュール1 OrElse iIs夜間訪問_基本_スケジュール1) Then

        Else
            If サービスコード1 <> サービスコード2 Then

                is一致 = False
            End If
        End If


        If is一致 = True AndAlso
            fc.ToInt(iサービス種類1) = fc.ToInt(iサービス種類2) AndAlso
            iFK_サービス事業所1 = iFK_サービス事業所2 AndAlso
            iFK_サテライト1 = iFK_サテライト2 Then
            Return True
        Else

            Return False
        End If

    End Function

    ''' <summary>
    ''' Two 7X reduction-only rows, or two 7X initial-bonus rows, match on office alone, with no
    ''' timing or code check. A row of either kind never matches a row lacking that flag. The
    ''' argument is side 1, so its flags choose the timing rule.
    ''' </summary>
    Public Overloads Function Equals_提供票行削除専用_完全一致(ByVal i月間_スケジュール As c月間DB_データ, Optional is通常のスケジュールで日付を無視する As Boolean = False) As Boolean


        With i月間_スケジュール
            Dim サービスコード_1 As String = Me.対象_サービスコード
            Dim サービスコード_2 As String = .対象_サービスコード

            '1212_Death__■Fatal＋緊急_■小規模の提供票画面'_'_'_'令和元年度_ＳＳ
            If i月間_スケジュール.Is地域密着型_7X_減算独立行 AndAlso
                Me.Is地域密着型_7X_減算独立行 Then
                '初期加算行の(相対(関連)スケジュールがなくても削除できるように、
                Return Me.FK_サービス事業所 = i月間_スケジュール.FK_サービス事業所
            End If

            If i月間_スケジュール.Is地域密着型_7X_初期加算行 AndAlso
                Me.Is地域密着型_7X_初期加算行 Then
                '初期加算行の(相対(関連)スケジュールがなくても削除できるように、
                Return Me.FK_サービス事業所 = i月間_スケジュール.FK_サービス事業所
            End If
            If i月間_スケジュール.Is地域密着型_7X_減算独立行 <> Me.Is地域密着型_7X_減算独立行 Then
                Return False
            End If

            If i月間_スケジュール.Is地域密着型_7X_初期加算行 <> Me.Is地域密着型_7X_初期加算行 Then
                Return False
            End If


            Dim is一致 As Boolean =
           equals_削除専用_Sub(is通常のスケジュールで日付を無視する, .対象_サービス種類, Me.対象_サービス種類,
         .Is通院乗降, Me.Is通院乗降,
                               .Is福祉用具, Me.Is福祉用具, .Is夜間訪問_基本, Me.Is夜間訪問_基本, .Is期間あり_スケジュール, Me.Is期間あり_スケジュール,
               .サービス開始日時, Me.サービス開始日時, .サービス終了日時, Me.サービス終了日時, サービスコード_2, サービスコード_1,
               .FK_サービス事業所, Me.FK_サービス事業所, .FK_サテライト, Me.FK_サテライト)


            If is一致 Then

                ' The type list is read from the argument, but the A1–A8 prefixes are read from
                ' this record. These rows also need equal 日割 start and end.
                If .Intサービス種類 = 76 OrElse
                  .Intサービス種類 = 77 OrElse
                  .Intサービス種類 = 61 OrElse
                  .Intサービス種類 = 65 OrElse
                  .Intサービス種類 = 66 OrElse
                  .Intサービス種類 = 71 OrElse
                  .Intサービス種類 = 73 OrElse
                  .Intサービス種類 = 75 OrElse
                  .Intサービス種類 = 13 OrElse
                    Mid(Me.対象_サービス種類, 1, 2) = "A1" OrElse
                    Mid(Me.対象_サービス種類, 1, 2) = "A2" OrElse
                    Mid(Me.対象_サービス種類, 1, 2) = "A3" OrElse
                    Mid(Me.対象_サービス種類, 1, 2) = "A4" OrElse
                    Mid(Me.対象_サービス種類, 1, 2) = "A5" OrElse
                    Mid(Me.対象_サービス種類, 1, 2) = "A6" OrElse
                    Mid(Me.対象_サービス種類, 1, 2) = "A7" OrElse
                    Mid(Me.対象_サービス種類, 1, 2) = "A8" Then

                    If .対象_XX_日割開始日 <> Me.対象_XX_日割開始日 OrElse
                           .対象_XX_日割終了日 <> Me.対象_XX_日割終了日 Then

                        is一致 = False
                    End If
                End If
            End If


            If is一致 = True AndAlso
                Me.Is保険外_スケジュール AndAlso
                i月間_スケジュール.Is保険外_スケジュール Then

                If Me.対象_99_保険外事業所名 <> i月間_スケジュール.対象_99_保険外事業所名 OrElse
                    Me.対象_99_単価 <> i月間_スケジュール.対象_99_単価 Then

                    is一致 = False
                End If
            End If


            Return is一致
        End With

    End Function


    ''' <summary>
    ''' The billing row is side 1, and the date-ignoring flag is fixed to False, so plain rows
    ''' compare full DateTime values. Type 99 rows then need equal office names and a price equal
    ''' after ToInt.
    ''' </summary>
    Public Overloads Function Equals_削除専用_完全一致(ByVal i請求_基本Data As c請求_基本, Optional isサービス種別 As Boolean = False) As Boolean

        With i請求_基本Data

            Dim サービスコード_1 As String = Me.対象_サービスコード
            Dim サービスコード_2 As String = .サービスコード


            Dim is一致 As Boolean =
            equals_削除専用_Sub(False, .サービス種類, Me.対象_サービス種類,
            .Is通院乗降, Me.Is通院乗降,
                              .Is福祉用具, Me.Is福祉用具, .Is夜間訪問_基本_スケジュール, Me.Is夜間訪問_基本, .Is期間あり_スケジュール, Me.Is期間あり_スケジュール,
                .サービス開始_日時, Me.サービス開始日時, .サービス終了_日時, Me.サービス終了日時, サービスコード_2, サービスコード_1,
                      .FK_事業所, Me.FK_サービス事業所, .FK_サテライト, Me.FK_サテライト)

            If is一致 = True AndAlso
                fc.ToInt(.サービス種類) = 99 Then

                If Me.対象_99_保険外事業所名 <> .保険外事業所名 OrElse
                    fc.ToInt(Me.対象_99_単価, True) <> .保険外_単価 _
                    Then
                    is一致 = False
                End If
            End If


            '30日超でも小規模短期だけは、種別変わっても削除すべき一致を認めるように変更。
            If is一致 = True AndAlso
                isサービス種別 = True AndAlso
                (
                fc.ToInt(.サービス種類) = 73 OrElse
                fc.ToInt(.サービス種類) = 75 OrElse
                fc.ToInt(.サービス種類) = 77) Then


                ' The allowed pairs are 通い with 1, 訪問_介護 with 2, 訪問_看護 with 6, 宿泊 with 3 and 看取り
                ' with 7. Anything else clears the match; for example, a 宿泊 billing row against
                ' subtype 1 fails.
                If .Is小規模多機能_提供票ビュー用_サービス種別_通い AndAlso
                     fc.ToInt(Me.対象_7X_小規模多機能_サービス種別) = 1 Then
                ElseIf .Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 AndAlso
                      fc.ToInt(Me.対象_7X_小規模多機能_サービス種別) = 2 Then
                ElseIf .Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護 AndAlso
                       fc.ToInt(Me.対象_7X_小規模多機能_サービス種別) = 6 Then

                ElseIf .Is小規模多機能_提供票ビュー用_サービス種別_宿泊 AndAlso
                        fc.ToInt(Me.対象_7X_小規模多機能_サービス種別) = 3 Then

                ElseIf .Is小規模多機能_提供票ビュー用_サービス種別_看取り AndAlso
                   fc.ToInt(Me.対象_7X_小規模多機能_サービス種別) = 7 Then


                Else
                    is一致 = False
                End If
            End If


            Return is一致
        End With
    End Function
End Class
