''' <summary>
''' Validates one month's visiting-care record entered on a form and returns a single message
''' listing the problems found, or an empty string when there are none. check月単位情報 runs the
''' required-field, date-order, special-area, GAF and amount checks itself and hands the instruction
''' periods to the private helpers. check指示期間エラー runs once for the general periods and once for the
''' psychiatric ones, and calls createエラーメッセージ指示書期間3 for the third special row. All checks append
''' Japanese messages to one shared list, which is then turned into the returned text with a count
''' header and a cap on how many messages are shown.
''' </summary>
Public Class c医療_月単位情報_入力値Checker

    ''' <summary>
    ''' 対象月単位情報の入力値検証
    ''' </summary>
    Public Function check月単位情報(ByVal i心身の状態 As String, ByVal i主たる傷病名１ As String _
              , ByVal i指示日_開始 As Date, ByVal i指示日_終了 As Date _
              , ByVal i指示日_開始２ As Date, ByVal i指示日_終了２ As Date _
              , ByVal i特指示日_開始１ As Date, ByVal i特指示日_終了１ As Date _
              , ByVal i特指示日_開始２ As Date, ByVal i特指示日_終了２ As Date _
              , ByVal i特指示日_開始３ As Date, ByVal i特指示日_終了３ As Date _
              , ByVal i精神指示日_開始 As Date, ByVal i精神指示日_終了 As Date _
              , ByVal i精神指示日_開始２ As Date, ByVal i精神指示日_終了２ As Date _
              , ByVal i精神特指示日_開始１ As Date, ByVal i精神特指示日_終了１ As Date _
              , ByVal i精神特指示日_開始２ As Date, ByVal i精神特指示日_終了２ As Date _
              , ByVal i精神特指示日_開始３ As Date, ByVal i精神特指示日_終了３ As Date _
              , ByVal i主治医の医療機関 As String, ByVal i主治医の氏名 As String _
              , ByVal i訪問開始日 As Date, ByVal i特別地域 As Boolean, ByVal i特別地域_住所 As String, ByVal i特別地域_時間 As String _
              , ByVal i対象年月 As Integer _
              , ByVal iGAF As Boolean, ByVal iGAF判定値 As String, ByVal iGAF判定日 As Date, Optional ByVal i訪問終了日 As Date = Nothing, Optional ByVal i訪問終了時刻 As String = "", Optional ByVal i訪問終了の状況 As String = "", Optional ByVal i訪問終了の状況_その他 As String = "", Optional ByVal i一部負担金 As String = "", Optional ByVal i一部負担金_公費 As String = "", Optional ByVal iGAF家族への訪問 As Boolean = False) As String
        '① 整合性
        Dim outMsg As String = ""
        ' Element 0 holds only the header suffix, so real errors start at index 1 and the error
        ' count is always Count - 1.
        Dim listエラー文 As New List(Of String)
        listエラー文.Add("件のエラーが見つかりました。")

        ' VB string equality treats a Nothing string as "", so these checks also catch fields that
        ' were never set.
        If "" = i心身の状態 Then
            listエラー文.Add(String.Format("「心身の状態」に入力してください。"))
        End If
        If "" = i主たる傷病名１ Then
            listエラー文.Add(String.Format("「主たる傷病名１」に入力してください。"))
        End If

        ' Both helpers always run, but their messages are added only when both fail, so one
        ' complete period set of either kind is enough. Example: general period empty and
        ' psychiatric row 1 complete gives er1 non-empty and er1_精神 "", so nothing is added.
        Dim er1 As String = check指示期間入力有無(i指示日_開始, i指示日_終了, i特指示日_開始１, i特指示日_終了１)
        Dim er1_精神 As String = check指示期間入力有無(i精神指示日_開始, i精神指示日_終了, i精神特指示日_開始１, i精神特指示日_終了１, "精神")
        If "" <> er1 And "" <> er1_精神 Then
            listエラー文.Add(er1)
            listエラー文.Add(er1_精神)
        End If
        '指示書期間
        check指示期間エラー(listエラー文, i対象年月 _
                            , i指示日_開始, i指示日_終了, i指示日_開始２, i指示日_終了２ _
                            , i特指示日_開始１, i特指示日_終了１ _
                            , i特指示日_開始２, i特指示日_終了２ _
                            , i特指示日_開始３, i特指示日_終了３)
        '精神科指示書期間
        check指示期間エラー(listエラー文, i対象年月 _
                            , i精神指示日_開始, i精神指示日_終了, i精神指示日_開始２, i精神指示日_終了２ _
                            , i精神特指示日_開始１, i精神特指示日_終了１ _
                            , i精神特指示日_開始２, i精神特指示日_終了２ _
                            , i精神特指示日_開始３, i精神特指示日_終了３ _
                            , "精神")

        If "" = i主治医の医療機関 Then
            listエラー文.Add(String.Format("「主治医の属する医療機関の名称」に入力してください。"))
        End If
        If "" = i主治医の氏名 Then
            listエラー文.Add(String.Format("「主治医の氏名」に入力してください。"))
        End If

        ' For a Date, Nothing is the type's default value, so an unset date compares equal to
        ' Nothing here.
        If Nothing = i訪問開始日 Then
            listエラー文.Add(String.Format("「訪問開始年月日」を設定してください。"))
        Else
            ' The end-of-visit fields are checked only when at least one of date, time or status
            ' is filled. All three empty means the visit has not ended and raises no error. The
            ' その他 detail alone does not trigger the block.
            If Nothing = i訪問終了日 And "" = i訪問終了時刻 And "" = i訪問終了の状況 Then
            Else
                If Nothing = i訪問終了日 Then
                    listエラー文.Add(String.Format("「訪問終了年月日」を設定してください。"))
                ElseIf i訪問開始日 > i訪問終了日 Then
                    ' Only a strictly earlier end date fails, so ending on the start day is
                    ' accepted.
                    listエラー文.Add(String.Format("「訪問終了年月日」が「訪問開始年月日」以前となっています。年月を確認してください。"))
                End If
                If "" = i訪問終了時刻 Then
                    listエラー文.Add(String.Format("「訪問終了年月日」の「時刻」を設定してください。"))
                End If
                ' The free-text detail is required only when the status is exactly "5.その他".
                If "" = i訪問終了の状況 Then
                    listエラー文.Add(String.Format("「訪問終了の状況」を設定してください。"))
                ElseIf "5.その他" = i訪問終了の状況 AndAlso "" = i訪問終了の状況_その他 Then
                    listエラー文.Add(String.Format("「訪問終了の状況」が「その他」の場合、内容を設定してください。"))
                End If
            End If
        End If


        If i特別地域 Then
            If "" = i特別地域_住所 Then
                listエラー文.Add(String.Format("「特別地域訪問看護加算」の「住所」を設定してください。"))
            End If
            ' OrElse keeps CInt from running on text that Is数値 rejected. A numeric value must then
            ' be at least 60: "45" fails and "60" passes.
            If "" = i特別地域_時間 Then
                listエラー文.Add(String.Format("「特別地域訪問看護加算」の「訪問に要する時間(片道)」を設定してください。"))
            ElseIf Not FCLib.fc.s文字関係.Is数値(i特別地域_時間, True, True) OrElse 60 > CInt(i特別地域_時間) Then
                listエラー文.Add(String.Format("「特別地域訪問看護加算」の「訪問に要する時間(片道)」は、60(分)以上の数値を設定してください。"))
            End If
        End If


        ' 対象年月 is a yyyyMM integer, so 202003 skips every GAF check and 202004 or later runs them.
        ' Ticking the family-visit flag, or a 判定値 of "家族への訪問", bypasses all of them.
        If i対象年月 >= 202004 Then 'GAFの廃止
            If iGAF家族への訪問 OrElse iGAF判定値 = "家族への訪問" Then
                'GAF家族への訪問入力OK
            Else
                ' When GAF is ticked and both the value and the date are missing, one combined
                ' message replaces the two separate ones below.
                If iGAF AndAlso
                    String.IsNullOrEmpty(iGAF判定値) AndAlso
                    Nothing = iGAF判定日 Then
                    listエラー文.Add(String.Format("「GAF」の「判定値」と「判定日」を設定してください。" & vbCrLf &
"（家族に対する訪問看護のみでGAF尺度による判定を行えなかった場合は「家族への訪問」にチェックをつけてください。)"))

                Else
                    ' A value that is present must be numeric even when iGAF is False. A missing
                    ' value is reported only when GAF is ticked.
                    If iGAF AndAlso String.IsNullOrEmpty(iGAF判定値) Then
                        listエラー文.Add(String.Format("「GAF」の「判定値」を設定してください。"))
                    Else
                        'gaf判定日のみあり
                        If Not String.IsNullOrEmpty(iGAF判定値) AndAlso Not FCLib.fc.s文字関係.Is数値(iGAF判定値, True, False) Then
                            listエラー文.Add(String.Format("「GAF」の「判定値」は、数値を設定してください。"))
                        End If
                    End If

                    ' The date check is independent of the value branch, so one entry can produce
                    ' both a value message and a date message.
                    If iGAF AndAlso Nothing = iGAF判定日 Then
                        listエラー文.Add(String.Format("「GAF」の「判定日」を設定してください。"))
                    End If
                End If
            End If
        End If
        ' Both amounts are optional and are validated only when non-empty.
        If "" <> i一部負担金 Then
            If Not FCLib.fc.s文字関係.Is数値(i一部負担金, True, True) Then
                listエラー文.Add(String.Format("「負担金額」の「一部負担金」は、数値を設定してください。"))
            End If
        End If
        If "" <> i一部負担金_公費 Then
            If Not FCLib.fc.s文字関係.Is数値(i一部負担金_公費, True, True) Then
                listエラー文.Add(String.Format("「負担金額」の「公費負担分」は、数値を設定してください。"))
            End If
        End If

        ' The header becomes "N件…" with N = Count - 1. At most eight messages follow. At i = 9 a
        ' remaining-count line replaces the rest. Example: 12 errors give Count 13, so messages
        ' 1–8 are shown, then 13 - 9 = 4 remaining are reported. Messages are joined with vbCr.
        If 1 < listエラー文.Count Then
            outMsg = listエラー文.Count - 1 & listエラー文(0)
            For i As Integer = 1 To listエラー文.Count - 1
                If 8 < i Then
                    outMsg &= vbCr & vbCr & cDefine.FULL_SPACE & cDefine.FULL_SPACE & "... 以下、" & listエラー文.Count - i & "件のエラーがあります。"
                    Exit For
                End If
                outMsg &= vbCr & listエラー文(i)
            Next

        End If
        Return outMsg
    End Function


    ''' <summary>
    ''' Looks only at row 1 of the instruction period and of special period 1. is精神 is prefixed to
    ''' the field names so the same code serves both kinds. It returns at most one message, chosen
    ''' by the priority below.
    ''' </summary>
    Private Function check指示期間入力有無(ByVal i指示日_開始 As Date, ByVal i指示日_終了 As Date, ByVal i特指示日_開始１ As Date, ByVal i特指示日_終了１ As Date, Optional ByVal is精神 As String = "") As String
        Dim returnMsg As String = ""
        Dim sit指示期間 As String
        Dim sit特別指示期間 As String

        sit指示期間 = String.Format("{0}指示期間", is精神)
        sit特別指示期間 = String.Format("{0}特別指示期間", is精神)

        Dim st指示期間 As String = ""
        Dim st特別指示期間 As String = ""
        '指示期間　有無
        If Nothing <> i指示日_開始 Then
            ' The implicit Date-to-String conversion serves only as a non-empty marker, so an
            ' unset date leaves the string "".
            st指示期間 = i指示日_開始
        End If
        If Nothing <> i指示日_終了 Then
            st指示期間 &= i指示日_終了
        End If
        '特別指示期間1　有無
        If Nothing <> i特指示日_開始１ Then
            st特別指示期間 = i特指示日_開始１
        End If
        If Nothing <> i特指示日_終了１ Then
            st特別指示期間 &= i特指示日_終了１
        End If

        ' Order matters: the "set either period" message wins over the partial-entry messages, and
        ' a half-filled instruction period is reported before a half-filled special period.
        If "" = st指示期間 And "" = st特別指示期間 Then
            returnMsg = String.Format("「{0}」又は「{1}」を設定してください。", sit指示期間, sit特別指示期間)

        ElseIf "" <> st指示期間 And (Nothing = i指示日_開始 Or Nothing = i指示日_終了) Then
            returnMsg = String.Format("「{0}」は開始日と終了日を設定してください。", sit指示期間)


        ElseIf "" <> st特別指示期間 And (Nothing = i特指示日_開始１ Or Nothing = i特指示日_終了１) Then
            returnMsg = String.Format("「{0}」は開始日と終了日を設定してください。", sit特別指示期間)
        Else
            'ok
        End If
        Return returnMsg
    End Function
    ''' <summary>
    ''' The list is a reference type, so items added here appear in the caller's list even though it
    ''' is passed ByVal. Row-level order checks run first, then the row-3 helper, then checks that
    ''' each row overlaps the target month.
    ''' </summary>
    Private Sub check指示期間エラー(ByVal errMsg As List(Of String) _
                                    , ByVal i対象年月 As Integer _
                                    , ByVal i指示日_開始 As Date, ByVal i指示日_終了 As Date _
                                    , ByVal i指示日_開始２ As Date, ByVal i指示日_終了２ As Date _
                                    , ByVal i特指示日_開始１ As Date, ByVal i特指示日_終了１ As Date _
                                    , ByVal i特指示日_開始２ As Date, ByVal i特指示日_終了２ As Date _
                                    , ByVal i特指示日_開始３ As Date, ByVal i特指示日_終了３ As Date _
                                    , Optional ByVal is精神 As String = "")
        Dim sit指示期間 As String
        Dim sit特別指示期間 As String
        sit指示期間 = String.Format("{0}指示期間", is精神)
        sit特別指示期間 = String.Format("{0}特別指示期間", is精神)

        '指示日
        '①
        If Not FCLib.mAdo.isNullDate(i指示日_開始) And Not FCLib.mAdo.isNullDate(i指示日_終了) And i指示日_開始 > i指示日_終了 Then
            errMsg.Add(String.Format("「{0}(１行目)」の[開始日]が[終了日]よりも未来の日付を指定しています。", sit指示期間))
        End If
        ' Row 2 with exactly one date set gets a completeness message. The order check runs only
        ' when that message was not added.
        If (Not FCLib.mAdo.isNullDate(i指示日_開始２) AndAlso FCLib.mAdo.isNullDate(i指示日_終了２)) OrElse
            (Not FCLib.mAdo.isNullDate(i指示日_終了２) AndAlso FCLib.mAdo.isNullDate(i指示日_開始２)) Then
            errMsg.Add(String.Format("「{0}(２行目)」は開始日と終了日を設定してください。", sit指示期間))
        Else
            '②
            If Not FCLib.mAdo.isNullDate(i指示日_開始２) And Not FCLib.mAdo.isNullDate(i指示日_終了２) And i指示日_開始２ > i指示日_終了２ Then
                errMsg.Add(String.Format("「{0}(２行目)」の[開始日]が[終了日]よりも未来の日付を指定しています。", sit指示期間))
            End If
        End If

        '特指示日
        '①
        If Not FCLib.mAdo.isNullDate(i特指示日_開始１) And Not FCLib.mAdo.isNullDate(i特指示日_終了１) And i特指示日_開始１ > i特指示日_終了１ Then
            errMsg.Add(String.Format("「{0}(１行目)」の[開始日]が[終了日]よりも未来の日付を指定しています。", sit特別指示期間))
        End If
        If (Not FCLib.mAdo.isNullDate(i特指示日_開始２) AndAlso FCLib.mAdo.isNullDate(i特指示日_終了２)) OrElse
            (Not FCLib.mAdo.isNullDate(i特指示日_終了２) AndAlso FCLib.mAdo.isNullDate(i特指示日_開始２)) Then
            errMsg.Add(String.Format("「{0}(２行目)」は開始日と終了日を設定してください。", sit特別指示期間))
        Else
            '②
            If Not FCLib.mAdo.isNullDate(i特指示日_開始２) And Not FCLib.mAdo.isNullDate(i特指示日_終了２) And i特指示日_開始２ > i特指示日_終了２ Then
                errMsg.Add(String.Format("「{0}(２行目)」の[開始日]が[終了日]よりも未来の日付を指定しています。", sit特別指示期間))
            End If
        End If


        '指示書期間3(「前月から跨った*指示期間」) in精神科指示書期間
        createエラーメッセージ指示書期間3(errMsg, i特指示日_開始３, i特指示日_終了３, i対象年月, is精神)


        '月の期間がオーバーしているか(該当月が入っていないとエラー)
        Dim errFlg_指示日_Sec1 As Boolean = False
        ' These flags let only the first row that misses the month emit the full "当月が含まれていません"
        ' header. Later failing rows add just an indented "確認してください" line under it.
        Dim errFlg_指示日_Sec2 As Boolean = False
        Dim errFlg_特指示日Sec1 As Boolean = False
        '①
        If Not FCLib.mAdo.isNullDate(i指示日_開始) AndAlso
            Not FCLib.fc.d日付関係.Isお互いの期間が重なっている(i指示日_開始, i指示日_終了 _
                                                      , FCLib.fc.d日付関係.西暦YM_Int2Date月初(i対象年月) _
                                                      , FCLib.fc.d日付関係.西暦YM_Int2Date月末(i対象年月), True) Then
            ' A row is compared with the first and last day of the target month. Rows whose start
            ' is unset are skipped.
            errFlg_指示日_Sec1 = True
            errMsg.Add(String.Format("{0}・{1}に当月(" & FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.西暦YM_Int2Date月初(i対象年月), False) & ")が含まれていません。" & vbCrLf & _
                                                cDefine.FULL_SPACE & "{0}(１行目)を確認してください。", sit指示期間, sit特別指示期間))

        End If
        '②
        If Not FCLib.mAdo.isNullDate(i指示日_開始２) AndAlso
            Not FCLib.fc.d日付関係.Isお互いの期間が重なっている(i指示日_開始２, i指示日_終了２ _
                                                      , FCLib.fc.d日付関係.西暦YM_Int2Date月初(i対象年月) _
                                                      , FCLib.fc.d日付関係.西暦YM_Int2Date月末(i対象年月), True) Then
            errFlg_指示日_Sec2 = True
            ' Example: rows 1 and 2 both miss the month, giving one header naming row 1, then an
            ' indented line for row 2.
            If errFlg_指示日_Sec1 Then
                errMsg.Add(String.Format(cDefine.FULL_SPACE & "{0}(２行目)を確認してください。", sit指示期間))
            Else
                errMsg.Add(String.Format("{0}・{1}に当月(" & FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.西暦YM_Int2Date月初(i対象年月), False) & ")が含まれていません。" & vbCrLf & _
                                                    cDefine.FULL_SPACE & "{0}(２行目)を確認してください。", sit指示期間, sit特別指示期間))
            End If
        End If
        '特指示日
        If Not FCLib.mAdo.isNullDate(i特指示日_開始１) AndAlso
            Not FCLib.fc.d日付関係.Isお互いの期間が重なっている(i特指示日_開始１, i特指示日_終了１ _
                                                      , FCLib.fc.d日付関係.西暦YM_Int2Date月初(i対象年月) _
                                                      , FCLib.fc.d日付関係.西暦YM_Int2Date月末(i対象年月), True) Then
            '月の期間がオーバーしているか(該当月が入っていないとエラー)
            errFlg_特指示日Sec1 = True
            ' Special row 1 drops the header if either instruction row already emitted it.
            If errFlg_指示日_Sec1 OrElse errFlg_指示日_Sec2 Then
                errMsg.Add(String.Format(cDefine.FULL_SPACE & "{0}を確認してください。", sit特別指示期間))
            Else
                errMsg.Add(String.Format("{0}・{1}に当月(" & FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.西暦YM_Int2Date月初(i対象年月), False) & ")が含まれていません。" & vbCrLf & _
                                                cDefine.FULL_SPACE & "{1}(１行目)を確認してください。", sit指示期間, sit特別指示期間))            '特指示日
            End If
        End If
        ' Special row 2 also checks the special row 1 flag. Row 3 gets no overlap test here,
        ' because its month rule is in createエラーメッセージ指示書期間3.
        If Not FCLib.mAdo.isNullDate(i特指示日_開始２) AndAlso
            Not FCLib.fc.d日付関係.Isお互いの期間が重なっている(i特指示日_開始２, i特指示日_終了２ _
                                                      , FCLib.fc.d日付関係.西暦YM_Int2Date月初(i対象年月) _
                                                      , FCLib.fc.d日付関係.西暦YM_Int2Date月末(i対象年月), True) Then
            '月の期間がオーバーしているか(該当月が入っていないとエラー)
            If errFlg_指示日_Sec1 OrElse errFlg_指示日_Sec2 OrElse errFlg_特指示日Sec1 Then
                errMsg.Add(String.Format(cDefine.FULL_SPACE & "{0}(２行目)を確認してください。", sit特別指示期間))
            Else
                errMsg.Add(String.Format("{0}・{1}に当月(" & FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.西暦YM_Int2Date月初(i対象年月), False) & ")が含まれていません。" & vbCrLf & _
                                                cDefine.FULL_SPACE & "{1}(２行目)を確認してください。", sit指示期間, sit特別指示期間))

            End If
        End If
    End Sub

    ''' <summary>
    ''' ５訪問看護指示書期間３(前月指示期間から継続)エラーメッセージを作成　(精神科指示書も選択可)
    ''' </summary>
    ''' <remarks>2015,10,30 ９月エラーで誤検出していた検証を修正</remarks>
    Private Sub createエラーメッセージ指示書期間3(ByRef errMsg As List(Of String), ByVal i特指示日_開始 As Date, ByVal i特指示日_終了 As Date, ByVal i対象年月 As Integer, ByVal is精神 As String)
        '開始，終了どちらかの入力があれば処理を行う
        If FCLib.mAdo.isNullDate(i特指示日_開始) And FCLib.mAdo.isNullDate(i特指示日_終了) Then
            ' Nothing is checked or added when both dates are unset.
            Exit Sub
        End If


        Dim sitタイトル3 As String = String.Format("前月から跨った{0}指示期間", is精神)


        ' err1 flags a row with exactly one date set. err2 uses >=, so unlike rows 1 and 2, a
        ' same-day start and end is an error here.
        Dim err1 As Boolean = (Nothing = i特指示日_開始 And Not FCLib.mAdo.isNullDate(i特指示日_終了)) Or (Nothing = i特指示日_終了 And Not FCLib.mAdo.isNullDate(i特指示日_開始))
        Dim err2 As Boolean = Not FCLib.mAdo.isNullDate(i特指示日_開始) And Not FCLib.mAdo.isNullDate(i特指示日_終了) And i特指示日_開始 >= i特指示日_終了
        ' Only the year-month of each endpoint is compared, so a period fails unless it starts or
        ' ends in the target month. Example: target 202003, 2020-01-15 to 2020-05-10 gives 202001
        ' and 202005, neither equals 202003, so err3 is set.
        Dim err3 As Boolean = FCLib.fc.d日付関係.西暦YM_Int(i特指示日_開始) <> i対象年月 And FCLib.fc.d日付関係.西暦YM_Int(i特指示日_終了) <> i対象年月

        ' Flags and messages are matched by index. Every flagged condition is added in order 1, 2,
        ' 3, so one row can yield several messages.
        Dim errFlgArray() As Boolean = {err1, err2, err3}
        Dim errMsgArray() As String = {String.Format("「{0}」は開始日と終了日を設定してください。", sitタイトル3) _
                                       , String.Format("「{0}」の[開始日]が[終了日]よりも未来の日付を指定しています。", sitタイトル3) _
                                       , String.Format("「{0}」期間に当月({1})が含まれていません。" & vbCrLf & "期間を確認してください。", sitタイトル3, FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.西暦YM_Int2Date月初(i対象年月), False))}

        ' The bounds assume exactly three entries. Adding a check means extending both arrays and
        ' this upper bound together.
        For i As Integer = 0 To 2
            If errFlgArray(i) Then
                errMsg.Add(errMsgArray(i))
            End If
        Next i

    End Sub



End Class
