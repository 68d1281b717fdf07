' Edits one month's billing-statement record held in d月単位Data through radio buttons, check boxes,
' date pickers and history combo boxes, and writes the record only when OK succeeds.
' OK_Button_Click copies every control into the record, purges some history rows from M_履歴,
' estimates how many special-note lines the printed form needs, and asks Yes/No about line
' overflow, instruction periods and GAF before closing with OK and isupdate set.
' Clear_Button_Click clears only the controls and raises doneクリアボタン押下; the next OK consults that
' flag and may wipe the record through AllCrearData instead. Load builds 新規登録用傷病リスト, which
' rdo基準2の1_Click later uses to rebuild the disease combos.
Partial Public Class dlg療養費明細書情報
    Inherits System.Windows.Forms.Form

#Region " 言語変換-外だし処理 "

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Copies the end-of-visit status before the debug or validation branch runs, so the record
        ' already holds it if validation later exits. The same mapping is repeated inside the save
        ' block below.
        If Me.rdo訪問終了の状況_1.Checked Then
            Me.d月単位Data.訪問終了の状況 = "1.軽快"
        ElseIf Me.rdo訪問終了の状況_2.Checked Then
            Me.d月単位Data.訪問終了の状況 = "2.施設"
        ElseIf Me.rdo訪問終了の状況_3.Checked Then
            Me.d月単位Data.訪問終了の状況 = "3.医療機関"
        ElseIf Me.rdo訪問終了の状況_4.Checked Then
            Me.d月単位Data.訪問終了の状況 = "4.死亡"
        ElseIf Me.rdo訪問終了の状況_5.Checked Then
            Me.d月単位Data.訪問終了の状況 = "5.その他"
            ' The free-text reason is stored only for option 5, cut to 200 by Mid_半角文字数指定. For
            ' options 1 to 4 the earlier reason stays in the record.
            Me.d月単位Data.訪問終了の状況_その他 = fc.s文字関係.Mid_半角文字数指定(Me.txt訪問終了の状況_その他.Text, 200)
        End If

        ' Radio 0 maps to "1.別表7" and radio 2 to "0.なし", so the index in a control name is not the
        ' stored code. If no radio is checked, the previous value stays.
        With Me.d月単位Data
            If Me.rdo基準告示第２の１に規定する疾病等の有無_0.Checked Then
                .基準告示第２の１に規定する疾病等の有無 = "1.別表7"
            ElseIf Me.rdo基準告示第２の１に規定する疾病等の有無_1.Checked Then
                .基準告示第２の１に規定する疾病等の有無 = "2.別表8"
            ElseIf Me.rdo基準告示第２の１に規定する疾病等の有無_2.Checked Then
                .基準告示第２の１に規定する疾病等の有無 = "0.なし"
            ElseIf Me.rdo基準告示第２の１に規定する疾病等の有無_3.Checked Then
                .基準告示第２の１に規定する疾病等の有無 = "4.別表7と8"

            End If

        End With

        '**** 1.画面の入力内容チェック
        If fc._IsDebug AndAlso My.Computer.Keyboard.ShiftKeyDown Then
            ' Reached only when fc._IsDebug is true and Shift is held during the click. It fills
            ' required fields with fixed values and skips checkコントロール入力値 entirely.
            Me.txt心身の状態.Text = "デバッグモード"
            Me.hist主たる傷病名１._Myデータ取得または設定 = "デバッグモード"
            Me.rdo職務上の事由_0.Checked = True
            Me.rdo基準告示第２の１に規定する疾病等の有無_0.Checked = True
            Me.rdo基準告示第２の１に規定する疾病等の有無_1.Checked = False
            Me.MyD指示期間_開始._My日付 = #1/1/2008#
            Me.MyD指示期間_終了._My日付 = #12/31/2018#
            Me.MyD訪問開始年月日._My日付 = #1/1/2010#
            Me.txt主治医の属する医療機関の名称.Text = "デバッグモード"
            Me.txt主治医の氏名.Text = "デバッグモード"

        Else
            '****** クリアボタン押下されたかチェック用 *****
            If Me.doneクリアボタン押下 Then
                'クリアボタン押下された !
                If checkクリア後_コントロール値入力有無() Then
                    'クリア後、入力あり
                    Me.doneクリアボタン押下 = False
                    ' When checkクリア後_コントロール値入力有無 returns True, the record is reset with
                    ' AllCrearData and the dialog closes with OK. This path skips validation,
                    ' saving and every prompt below.
                    Me.AllCrearData()
                    Me.isupdate = True
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    Me.Close()
                    Exit Sub
                Else
                    'クリア後、入力なし ->　通常処理実施
                End If
            Else
                'すべて入力クリアされていない。
            End If

            ' A False result leaves the dialog open with nothing written past the status fields
            ' set above.
            If Not Me.checkコントロール入力値() Then
                Exit Sub
            End If
        End If


        '**** 2.画面の値を、データクラスに保存
        With Me.d月単位Data
            ' Converts the text with fc.ToInt and then mAdo.Null2Int, so the record always
            ' receives an Integer.
            .負担金額_一部負担金 = mAdo.Null2Int(fc.ToInt(Me.txt負担金額_一部負担金.Text))
            .負担金額_公費分 = mAdo.Null2Int(fc.ToInt(Me.txt負担金額_公費分.Text))
            ' 備考 is stored in its EncodeChar form and is not truncated, unlike most text fields
            ' here.
            .備考 = fc.s文字関係.EncodeChar(Me.txt備考.Text)

            ' If none of the four radios is checked, 職務上の理由 keeps its prior value.
            If Me.rdo職務上の事由_0.Checked Then
                .職務上の理由 = "0.なし"
            ElseIf Me.rdo職務上の事由_1.Checked Then
                .職務上の理由 = "1.職上"
            ElseIf Me.rdo職務上の事由_2.Checked Then
                .職務上の理由 = "2.下３"
            ElseIf Me.rdo職務上の事由_3.Checked Then
                .職務上の理由 = "3.通災"

            End If

            .特記_01公 = Me.chk特記_01公.Checked
            .特記_02長 = Me.chk特記_02長.Checked
            .特記_04後保 = Me.chk特記_04後保.Checked
            .特記_10第三 = Me.chk特記_10第三.Checked
            .特記_16長２ = Me.chk特記_16長２.Checked
            .特記_17上位 = Me.chk特記_17上位.Checked
            .特記_18一般 = Me.chk特記_18一般.Checked
            .特記_19低所 = Me.chk特記_19低所.Checked
            .特記_20二割 = Me.chk特記_20二割.Checked
            .特記_21高半 = Me.chk特記_21高半.Checked
            ' Each text field is cut by Mid_半角文字数指定 to a fixed limit, for example 50 here, 500 for
            ' 心身の状態 and 200 for disease names. The limits differ per field.
            .特記_その他 = fc.s文字関係.Mid_半角文字数指定(Me.txt特記_その他.Text, 50)


            .心身の状態 = fc.s文字関係.Mid_半角文字数指定(Me.txt心身の状態.Text, 500)

            ' Reads each history combo's current value through _Myデータ取得または設定 rather than a Text
            ' property.
            .主たる傷病名１ = fc.s文字関係.Mid_半角文字数指定(Me.hist主たる傷病名１._Myデータ取得または設定, 200)
            .主たる傷病名２ = fc.s文字関係.Mid_半角文字数指定(Me.hist主たる傷病名２._Myデータ取得または設定, 200)
            .主たる傷病名３ = fc.s文字関係.Mid_半角文字数指定(Me.hist主たる傷病名３._Myデータ取得または設定, 200)
            .主たる傷病名_別途 = fc.s文字関係.Mid_半角文字数指定(Me.txt主たる傷病名_別途.Text, 200)

            ' All three combos are saved before the loop below reads the history of combo 1.
            Me.hist主たる傷病名１._Myデータ保存()
            Me.hist主たる傷病名２._Myデータ保存()
            Me.hist主たる傷病名３._Myデータ保存()

            '基準告示第２の１に規定する疾病等2014
            Dim delSql As New cSqlString
            Dim c As String
            ' Each history entry of combo 1 is compared, after trimming both sides, with
            ' 基準告示2の1厚生労働大臣の定める疾病. Each match is added to delSql quoted with "'" and separated by
            ' ",". Exit For stops at the first match, so a value is added once per history entry.
            For Each c In Me.hist主たる傷病名１._Myデータ読込み
                For Each x As String In 基準告示2の1厚生労働大臣の定める疾病
                    If Trim(x) = Trim(c) Then
                        delSql.Add(c, "'", ",")
                        Exit For
                    End If
                Next
            Next

            ' When nothing matched, no command is sent.
            If Not delSql.IsEmpty Then
                Dim cmd As cAdo = fc.AdoObj_Upd
                ' Deletes rows of M_履歴 whose 項目名 equals combo 1's history item name, narrowed by
                ' delSql's condition on the 値 column. Only the values matched above are targeted;
                ' other history entries stay. Combos 2 and 3 are not read here.
                Dim sSql As String = String.Format("Delete From [{0}] {1} [項目名] = '{2}' {3} ",
                                                   "M_履歴",
                                                   mAdo.AdoMakeSqlWhere(),
                                                   Me.hist主たる傷病名１._Myヒストリ項目名,
                                                   delSql.Text("値", True))
                cmd.ExecCmd(sSql)
            End If

            .該当する疾病等 = fc.s文字関係.Mid_半角文字数指定(Me.txt該当する疾病等.Text, 300)

            .指示期間_開始 = Me.MyD指示期間_開始._My日付
            .指示期間_終了 = Me.MyD指示期間_終了._My日付
            .指示期間２_開始 = Me.MyD指示期間2_開始._My日付
            .指示期間２_終了 = Me.MyD指示期間2_終了._My日付

            .特別指示１_開始 = Me.MyD特別指示１_開始._My日付
            .特別指示１_終了 = Me.MyD特別指示１_終了._My日付
            .特別指示２_開始 = Me.MyD特別指示２_開始._My日付
            .特別指示２_終了 = Me.MyD特別指示２_終了._My日付


            .訪問開始年月日 = Me.MyD訪問開始年月日._My日付
            .訪問終了年月日 = Me.MyD訪問終了年月日._My日付
            ' Builds the end time from the end date formatted by 西暦YMD, a space and the time text,
            ' parsed by DateJp.CDate. The date and time pickers therefore must agree on a format
            ' DateJp.CDate accepts.
            .訪問終了時刻 = DateJp.CDate(fc.d日付関係.西暦YMD(Me.MyD訪問終了年月日._My日付) & " " & Me.MyT訪問終了時刻.Text)
            ' The previous-month-crossing picker feeds 特別指示３, which the line-count checks test for
            ' non-null dates.
            .特別指示３_開始 = Me.MyD指示期間_前月跨ぎ_開始._My日付
            .特別指示３_終了 = Me.MyD指示期間_前月跨ぎ_終了._My日付

            If Me.rdo訪問終了の状況_1.Checked Then
                .訪問終了の状況 = "1.軽快"
            ElseIf Me.rdo訪問終了の状況_2.Checked Then
                .訪問終了の状況 = "2.施設"
            ElseIf Me.rdo訪問終了の状況_3.Checked Then
                .訪問終了の状況 = "3.医療機関"
            ElseIf Me.rdo訪問終了の状況_4.Checked Then
                .訪問終了の状況 = "4.死亡"
            ElseIf Me.rdo訪問終了の状況_5.Checked Then
                .訪問終了の状況 = "5.その他"
                .訪問終了の状況_その他 = fc.s文字関係.Mid_半角文字数指定(Me.txt訪問終了の状況_その他.Text, 200)

            End If
            .主治医の属する医療機関の名称 = fc.s文字関係.Mid_半角文字数指定(Me.txt主治医の属する医療機関の名称.Text, 200)
            .主治医の氏名 = fc.s文字関係.Mid_半角文字数指定(Me.txt主治医の氏名.Text, 200)

            ' Only two states are written; with neither radio checked the old value stays.
            If Me.rdo特別地域訪問看護加算_0.Checked Then
                .特別地域訪問看護加算 = "0.なし"
            ElseIf Me.rdo特別地域訪問看護加算_1.Checked Then
                .特別地域訪問看護加算 = "1.有"

            End If

            .主治医への直近報告年月日 = Me.MyD主治医への直近報告年月日._My日付

            ' 特記事項 is encoded first, then cut to 500, then trimmed, so the limit applies to the
            ' encoded text. count行数_特記事項 decodes it again when measuring lines.
            .特記事項 = Trim(fc.s文字関係.Mid_半角文字数指定(fc.s文字関係.EncodeChar(Me.txt特記事項.Text), 500))

            .特記事項１_他１ = Me.chk特記事項１_他１.Checked
            .特記事項１_他１_所在地及び名称 = fc.s文字関係.Mid_半角文字数指定(Me.txt特記事項１_他１_所在地及び名称.Text, 200)

            .特記事項２_他２ = Me.chk特記事項２_他２.Checked
            .特記事項２_他２_所在地及び名称 = fc.s文字関係.Mid_半角文字数指定(Me.txt特記事項２_他２_所在地及び名称.Text, 200)

            .特記事項３_従 = Me.chk特記事項３_従.Checked

            .特記事項４_特地 = Me.chk特記事項４_特地.Checked
            .特記事項４_特地_利用者の住所及び片道時間 = fc.s文字関係.Mid_半角文字数指定(Me.txt特記事項４_特地_利用者の住所.Text, 200)
            ' The one-way travel time is kept as text, capped at 50. It is later joined as "(片道" &
            ' value & "分)" when lines are counted.
            .特別地域訪問看護加算_時間 = fc.s文字関係.Mid_半角文字数指定(Me.txt特記事項４_特地_片道時間.Text, 50)

            .特記事項５_介 = Me.chk特記事項５_介.Checked

            .特記事項６_支援 = Me.chk特記事項６_支援.Checked

            ' d対象年月 is compared as a yyyymm integer, for example 202003 < 202004. For months
            ' before 202004 the GAF fields are left as they were.
            If Me.d対象年月 >= 202004 Then
                '2020年04月度 GAF判定値　用 ****************************************
                .特記事項１０_GAF = Me.chk特記事項１０_GAF.Checked

                ' The family-visit box overrides the typed GAF value with a fixed text and clears
                ' the date to Nothing.
                If Me.chk特記事項１０_GAF家族への訪問.Checked Then
                    .特記事項１０_GAF判定値 = "家族への訪問"
                    .特記事項１０_GAF判定日 = Nothing
                Else
                    .特記事項１０_GAF判定値 = Me.txt特記事項１０_GAF判定値.Text
                    .特記事項１０_GAF判定日 = Me.MyD特記事項１０_GAF判定日._My日付
                End If
                '***************************************************************************
            Else
                '2020年03月度まで ************************************************************
                '何もしない
                '***************************************************************************
            End If

            ' The 26 to 30 check boxes and the psychiatric instruction periods are saved for every
            ' target month, with no yyyymm branch.
            .特記_26区ア = Me.chk特記_26区ア.Checked
            .特記_27区イ = Me.chk特記_27区イ.Checked
            .特記_28区ウ = Me.chk特記_28区ウ.Checked
            .特記_29区エ = Me.chk特記_29区エ.Checked
            .特記_30区オ = Me.chk特記_30区オ.Checked

            .精神指示期間_開始 = Me.MyD精神指示期間1_開始._My日付
            .精神指示期間_終了 = Me.MyD精神指示期間1_終了._My日付
            .精神指示期間２_開始 = Me.MyD精神指示期間2_開始._My日付
            .精神指示期間２_終了 = Me.MyD精神指示期間2_終了._My日付
            .精神特別指示１_開始 = Me.MyD精神特別指示1_開始._My日付
            .精神特別指示１_終了 = Me.MyD精神特別指示1_終了._My日付
            .精神特別指示２_開始 = Me.MyD精神特別指示2_開始._My日付
            .精神特別指示２_終了 = Me.MyD精神特別指示2_終了._My日付
            .精神特別指示３_開始 = Me.MyD精神指示期間_前月跨ぎ_開始._My日付
            .精神特別指示３_終了 = Me.MyD精神指示期間_前月跨ぎ_終了._My日付
        End With
        ' Chooses the line-count rule by target month: the R02 version from 202004, the older one
        ' before it.
        Dim mIs特記事項行数の上限を超えた As Boolean

        If Me.d対象年月 >= 202004 Then
            ' 2020年04月提供分より
            mIs特記事項行数の上限を超えた = Me.check療養費明細書_特記事項行数オーバー_R02(Me.d月単位Data)
        Else
            ' 2020年03月度まで
            mIs特記事項行数の上限を超えた = Me.check療養費明細書_特記事項行数オーバー(Me.d月単位Data)
        End If


        ' If the notes overflow and the user answers No, the empty Then branch runs and the dialog
        ' stays open with the record already updated. Every other answer continues to the checks
        ' in Else.
        If mIs特記事項行数の上限を超えた AndAlso MsgBox("「特記事項」の内容が、" & vbCrLf &
                      "訪問看護療養費明細書（様式第四）に記載できる行数を超えています。" & vbCrLf &
                      "記載しきれない部分は印刷時に割愛されます。" & vbCrLf &
                      "このまま続行しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then


        Else
            '*****************************************

            '@@@20130618追加******
            Dim mIs指示書期間チェック = Is指示書期間チェック.Invoke(Me.d月単位Data, Me.dIs実績)

            ' Answering Yes to the period prompt continues to the GAF checks.
            If mIs指示書期間チェック = False Then
                If MsgBox("指示書期間の範囲外にスケジュールが存在します。" & vbCr & "続行しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            '**********************
            '
            If Me.d対象年月 >= 202004 Then
                '2020年04月度 GAF判定値　用 ****************************************
                If Me.chk特記事項１０_GAF.Checked = False Then
                    ' With GAF unchecked, a leftover value or date only triggers a warning and is
                    ' not cleared.
                    If Not String.IsNullOrEmpty(Me.d月単位Data.特記事項１０_GAF判定値) OrElse d月単位Data.特記事項１０_GAF判定日 <> Nothing Then
                        If MsgBox("特記事項「10 GAF」にチェックがないため、訪問看護療養費明細書（様式第四）に「10 GAF」の内容は出力されません。" & vbCrLf &
                              "このまま続行しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    Else
                    End If
                Else
                    ' A date of Nothing counts as the current month. Otherwise the yyyymm of the
                    ' date must equal d対象年月; for example 2020-05-10 gives 202005, which does not
                    ' match 202004 and raises the prompt.
                    Dim mGAF判定日is当月 As Boolean = (Me.d月単位Data.特記事項１０_GAF判定日 = Nothing OrElse fc.d日付関係.西暦YM_Int(Me.d月単位Data.特記事項１０_GAF判定日) = Me.d対象年月)
                    If mGAF判定日is当月 = False Then
                        ' The message shows the target month as 和暦YM of the first day built from
                        ' d対象年月.
                        If MsgBox(String.Format("特記事項「10 GAF」の判定日が当月（{0}）ではありません。", fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(Me.d対象年月))) & vbCrLf &
                              "このまま続行しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If
                End If
                '***************************************************************************
            Else
                '2020年03月度まで ************************************************************
                '何もしない
            End If
            '**********************
            Me.isupdate = True
            ' isupdate and DialogResult OK are set only after every prompt has passed or been
            ' confirmed with Yes.
            DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If



    End Sub

    ''' <summary>
    ''' Empty in this class; Overridable lets a derived form supply a body.
    ''' </summary>
    Protected Overridable Sub save画面項目Toデータクラス()

    End Sub
    ''' <summary>
    ''' Empty in this class; Overridable lets a derived form supply a body.
    ''' </summary>
    Protected Overridable Sub save基準告示第２の１に規定する疾病等の有無()

    End Sub
    '****** add 2013.5.30
    Protected Overridable Function check療養費明細書_特記事項行数オーバー(d月単位Data As c医療_請求_月単位情報) As Boolean
        ' Counts the lines the pre-202004 form would print and returns True above 7.
        With d月単位Data
            Dim mInt特記事項確定行数 As Integer = 0
            ' A pair counts when either of its two dates is non-null, because the line tests Not
            ' (both null).
            If Not (mAdo.isNullDate(.特別指示３_開始) And mAdo.isNullDate(.特別指示３_終了)) Then
                mInt特記事項確定行数 += 1
            End If

            If Not (mAdo.isNullDate(.精神特別指示３_開始) And mAdo.isNullDate(.精神特別指示３_終了)) Then
                mInt特記事項確定行数 += 1
            End If

            If .特記事項１_他１ Then
                mInt特記事項確定行数 += 1
            End If

            If .特記事項２_他２ Then
                mInt特記事項確定行数 += 1
            End If

            If .特記事項３_従 Then
                mInt特記事項確定行数 += 1
            End If

            If .特記事項４_特地 Then
                ' 特地 adds count行数_特記４ instead of 1, computed with wInt一行の文字数.
                mInt特記事項確定行数 += count行数_特記４(d月単位Data, wInt一行の文字数)
            End If

            If .特記事項５_介 Then
                mInt特記事項確定行数 += 1
            End If

            If .特記事項６_支援 Then
                mInt特記事項確定行数 += 1
            End If


            '期間データより、特記７７作成

            If .特記事項７_同一日 Then
                mInt特記事項確定行数 += 1
            End If

            '上の条件で算出された行数で、文章の長さで更に行数が増加する！！
            If "" <> .特記事項 Then
                ' Free text adds the UBound of its wrapped pieces. For example, with 他１ and 従
                ' checked and text split into 3 pieces, the total is 1 + 1 + 2 = 4, which is not
                ' over 7.
                mInt特記事項確定行数 += count行数_特記事項(d月単位Data, wInt一行の文字数)
            End If

            If mInt特記事項確定行数 > 7 Then
                Return True
            Else
                Return False
            End If

        End With
    End Function
    Protected Overridable Function check療養費明細書_特記事項行数オーバー_R02(d月単位Data As c医療_請求_月単位情報) As Boolean
        ' The 202004 rule starts from 10 unconditional lines, made of four single lines and six
        ' for 特記8, and compares the total with wInt許可する行数_R02.
        With d月単位Data
            Dim mInt特記事項確定行数 As Integer = 0

            '特記事項１ 有. 再交付を求める事由が生じた日 上の3行
            If Not (mAdo.isNullDate(.特別指示３_開始) And mAdo.isNullDate(.特別指示３_終了)) Then
                ' Each present previous-month-crossing pair adds 3 lines here, against 1 in the
                ' older rule.
                mInt特記事項確定行数 += 3
            End If

            '特記事項２ 有. 再交付を求める事由が生じた日 上の3行
            If Not (mAdo.isNullDate(.精神特別指示３_開始) And mAdo.isNullDate(.精神特別指示３_終了)) Then
                mInt特記事項確定行数 += 3
            End If


            '特記事項３ 緊急である旨の医師の指示があった場合 上１行
            mInt特記事項確定行数 += 1


            If .特記事項１_他１ Then
                ' The address text adds the UBound of its wrap at 12 characters per line. For
                ' example, 30 characters wrapped into 3 pieces add 2.
                mInt特記事項確定行数 += count行数_特記事項_XX(.特記事項１_他１_所在地及び名称, 12)
            End If

            '特記事項４ 他２ 下の1行
            mInt特記事項確定行数 += 1

            If .特記事項２_他２ Then
                mInt特記事項確定行数 += count行数_特記事項_XX(.特記事項２_他２_所在地及び名称, 12)
            End If

            '特記事項５ 従事者の1行
            mInt特記事項確定行数 += 1

            '特記事項６ 期間の上に1行
            mInt特記事項確定行数 += 1
            If .特記事項４_特地 Then
                ' Measures the same "(片道…分)" composition as count行数_特記４, but at 12 characters per
                ' line.
                mInt特記事項確定行数 += count行数_特記事項_XX(.特記事項４_特地_利用者の住所及び片道時間 & "(片道" & .特別地域訪問看護加算_時間 & "分)", 12)
            End If
            '期間データより、特記８作成
            mInt特記事項確定行数 += 1
            mInt特記事項確定行数 += 1
            mInt特記事項確定行数 += 1
            mInt特記事項確定行数 += 1
            mInt特記事項確定行数 += 1
            mInt特記事項確定行数 += 1
            '特記事項９ その他の1行
            If Not mAdo.isNullDate(.特記事項１０_GAF判定日) Then
                ' Only a non-null GAF date adds its line; the GAF value text alone adds nothing.
                mInt特記事項確定行数 += 1
            End If
            '上の条件で算出された行数で、文章の長さで更に行数が増加する！！
            If "" <> .特記事項 Then
                ' Free text here is wrapped with wInt一行の文字数_R02 rather than the older width.
                mInt特記事項確定行数 += count行数_特記事項(d月単位Data, wInt一行の文字数_R02)
            End If

            If mInt特記事項確定行数 > wInt許可する行数_R02 Then
                Return True
            Else
                Return False
            End If

        End With
    End Function

    ''' <summary>
    ''' Returns UBound of MakeSentence's array, which is one less than its piece count. One piece
    ''' therefore adds 0, on top of the line the caller already counts.
    ''' </summary>
    Protected Function count行数_特記事項_XX(arg内容 As String, argInt一行の文字数 As Integer) As Integer
        Dim sentences() As String = FirstCareV5.m印刷処理.MakeSentence(arg内容, argInt一行の文字数)
        Return UBound(sentences)
    End Function

    ''' <summary>
    ''' Wraps the same "(4)特地 address(片道N分)" text that printing builds, and returns its UBound.
    ''' </summary>
    Protected Function count行数_特記４(arg月単位情報 As c医療_請求_月単位情報, argInt一行の文字数 As Integer) As Integer
        Dim sentences() As String = FirstCareV5.m印刷処理.MakeSentence("(4)特地 " & arg月単位情報.特記事項４_特地_利用者の住所及び片道時間 & "(片道" & arg月単位情報.特別地域訪問看護加算_時間 & "分)", argInt一行の文字数)
        Return UBound(sentences)
    End Function
    Protected Function count行数_特記事項(arg月単位情報 As c医療_請求_月単位情報, argInt一行の文字数 As Integer) As Integer
        ' Decodes the EncodeChar form stored at save before wrapping, so the width is measured on
        ' the visible text.
        Dim sentences() As String = FirstCareV5.m印刷処理.MakeSentence(fc.s文字関係.DecodeChar(arg月単位情報.特記事項), argInt一行の文字数)
        Return UBound(sentences)
    End Function
    '**********************
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Leaves d月単位Data as the earlier steps left it and closes with Cancel.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Confirms first; answering No leaves both the flag and the controls unchanged.
    ''' </summary>
    Private Sub Clear_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Clear_Button.Click
        If MsgBox("全情報をクリアしてよろしいですか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        ' The record is not touched here. The flag makes the next OK_Button_Click decide between
        ' wiping the record and saving normally.
        Me.doneクリアボタン押下 = True

        Me.clearAllControls()


    End Sub
    ''' <summary>
    ''' Resets controls only; date pickers go to Date.MinValue and text to "". Overridable, so
    ''' derived forms can clear extra controls.
    ''' </summary>
    Protected Overridable Sub clearAllControls()

        Me.txt備考.Text = ""
        Me.txt負担金額_一部負担金.Text = ""
        Me.txt負担金額_公費分.Text = ""
        Me.txt心身の状態.Text = ""

        Me.hist主たる傷病名１._Myデータ取得または設定 = ""
        Me.hist主たる傷病名２._Myデータ取得または設定 = ""
        Me.hist主たる傷病名３._Myデータ取得または設定 = ""
        Me.txt主たる傷病名_別途.Text = ""
        Me.rdo職務上の事由_0.Checked = False
        Me.rdo職務上の事由_1.Checked = False
        Me.rdo職務上の事由_2.Checked = False
        Me.rdo職務上の事由_3.Checked = False
        Me.rdo基準告示第２の１に規定する疾病等の有無_0.Checked = False
        Me.rdo基準告示第２の１に規定する疾病等の有無_1.Checked = False

        Me.txt該当する疾病等.Text = ""

        ' Date.MinValue is the value written into each picker when the controls are cleared.
        Me.MyD指示期間_開始._My日付 = Date.MinValue
        Me.MyD指示期間_終了._My日付 = Date.MinValue
        Me.MyD指示期間2_開始._My日付 = Date.MinValue
        Me.MyD指示期間2_終了._My日付 = Date.MinValue

        Me.MyD特別指示１_開始._My日付 = Date.MinValue
        Me.MyD特別指示１_終了._My日付 = Date.MinValue
        Me.MyD特別指示２_開始._My日付 = Date.MinValue
        Me.MyD特別指示２_終了._My日付 = Date.MinValue
        Me.MyD指示期間_前月跨ぎ_開始._My日付 = Date.MinValue
        Me.MyD指示期間_前月跨ぎ_終了._My日付 = Date.MinValue

        Me.MyD主治医への直近報告年月日._My日付 = Date.MinValue

        Me.chk特記_01公.Checked = False
        Me.chk特記_02長.Checked = False
        Me.chk特記_04後保.Checked = False
        Me.chk特記_10第三.Checked = False
        Me.chk特記_16長２.Checked = False
        Me.chk特記_17上位.Checked = False
        Me.chk特記_18一般.Checked = False
        Me.chk特記_19低所.Checked = False
        Me.chk特記_20二割.Checked = False
        Me.chk特記_21高半.Checked = False
        Me.txt特記_その他.Text = ""


        Me.chk特記事項１_他１.Checked = False
        Me.chk特記事項２_他２.Checked = False
        Me.chk特記事項３_従.Checked = False
        Me.chk特記事項４_特地.Checked = False
        Me.chk特記事項５_介.Checked = False
        Me.chk特記事項６_支援.Checked = False


        Me.txt特記事項.Text = ""
        Me.txt特記事項１_他１_所在地及び名称.Text = ""
        Me.txt特記事項２_他２_所在地及び名称.Text = ""
        Me.txt特記事項４_特地_利用者の住所.Text = ""
        Me.txt特記事項４_特地_片道時間.Text = ""
        Me.chk特記事項１０_GAF.Checked = False
        Me.txt特記事項１０_GAF判定値.Text = ""
        ' The GAF family-visit box is also cleared so the next OK does not force the fixed value.
        Me.MyD特記事項１０_GAF判定日._My日付 = Date.MinValue

        Me.chk特記事項１０_GAF家族への訪問.Checked = False
        Me.MyD訪問開始年月日._My日付 = Date.MinValue
        Me.MyD訪問終了年月日._My日付 = Date.MinValue

        Me.MyT訪問終了時刻.Text = ""
        Me.rdo訪問終了の状況_1.Checked = False
        Me.rdo訪問終了の状況_2.Checked = False
        Me.rdo訪問終了の状況_3.Checked = False
        Me.rdo訪問終了の状況_4.Checked = False
        Me.rdo訪問終了の状況_5.Checked = False
        Me.txt訪問終了の状況_その他.Text = ""

        Me.txt主治医の属する医療機関の名称.Text = ""
        Me.txt主治医の氏名.Text = ""

        ' Radios 2 and 3 of the same group are reset here, away from 0 and 1 above.
        Me.rdo基準告示第２の１に規定する疾病等の有無_2.Checked = False
        Me.rdo基準告示第２の１に規定する疾病等の有無_3.Checked = False

        Me.MyD精神指示期間1_開始._My日付 = Date.MinValue
        Me.MyD精神指示期間1_終了._My日付 = Date.MinValue
        Me.MyD精神指示期間2_開始._My日付 = Date.MinValue
        Me.MyD精神指示期間2_終了._My日付 = Date.MinValue
        Me.MyD精神特別指示1_開始._My日付 = Date.MinValue
        Me.MyD精神特別指示1_終了._My日付 = Date.MinValue
        Me.MyD精神特別指示2_開始._My日付 = Date.MinValue
        Me.MyD精神特別指示2_終了._My日付 = Date.MinValue
        Me.MyD精神指示期間_前月跨ぎ_開始._My日付 = Date.MinValue
        Me.MyD精神指示期間_前月跨ぎ_終了._My日付 = Date.MinValue

        Me.chk特記_26区ア.Checked = False
        Me.chk特記_27区イ.Checked = False
        Me.chk特記_28区ウ.Checked = False
        Me.chk特記_29区エ.Checked = False
        Me.chk特記_30区オ.Checked = False
    End Sub



    ''' <summary>
    ''' Resets the record's fields to "", 0, False or Nothing, including the five state flags such
    ''' as 人工呼吸器使用の状態_１, which this file's controls never set.
    ''' </summary>
    Private Sub AllCrearData()

        With Me.d月単位Data
            .備考 = ""
            .負担金額_一部負担金 = 0
            .負担金額_公費分 = 0
            .心身の状態 = ""
            .主たる傷病名１ = ""
            .主たる傷病名２ = ""
            .主たる傷病名３ = ""
            .主たる傷病名_別途 = ""
            .職務上の理由 = ""
            .基準告示第２の１に規定する疾病等の有無 = ""
            .人工呼吸器使用の状態_１ = False
            .気管カニューレ使用の状態_２ = False
            .真皮を超える褥瘡の状態_３ = False
            .超重症児_４ = False
            .準超重症児_５ = False

            .該当する疾病等 = ""
            .指示期間_開始 = Nothing
            .指示期間_終了 = Nothing
            .指示期間２_開始 = Nothing
            .指示期間２_終了 = Nothing
            .特別指示１_開始 = Nothing
            .特別指示１_終了 = Nothing
            .特別指示２_開始 = Nothing
            .特別指示２_終了 = Nothing
            .特別指示３_開始 = Nothing
            .特別指示３_終了 = Nothing

            .主治医への直近報告年月日 = Nothing

            .特記_01公 = False
            .特記_02長 = False
            .特記_04後保 = False
            .特記_10第三 = False
            .特記_16長２ = False
            .特記_17上位 = False
            .特記_18一般 = False
            .特記_19低所 = False
            .特記_20二割 = False
            .特記_21高半 = False
            .特記_その他 = ""

            .特記事項１_他１ = False
            .特記事項１_他１_所在地及び名称 = ""
            .特記事項２_他２ = False
            .特記事項２_他２_所在地及び名称 = ""
            .特記事項３_従 = False
            .特記事項４_特地 = False
            .特記事項４_特地_利用者の住所及び片道時間 = ""
            .特別地域訪問看護加算_時間 = ""
            .特記事項５_介 = False
            .特記事項６_支援 = False
            .特記事項７_同一日 = False

            .特記事項１０_GAF判定値 = ""
            ' Nothing on a date field gives the default date, which the OK path also treats as "no
            ' GAF date".
            .特記事項１０_GAF判定日 = Nothing
            .特記事項１０_GAF = False

            .特記事項 = ""

            .訪問開始年月日 = Nothing
            .訪問終了年月日 = Nothing
            .訪問終了時刻 = Nothing

            .訪問終了の状況 = ""
            .訪問終了の状況_その他 = ""
            .主治医の属する医療機関の名称 = ""
            .主治医の氏名 = ""


            .精神指示期間_開始 = Nothing
            .精神指示期間_終了 = Nothing
            .精神指示期間２_開始 = Nothing
            .精神指示期間２_終了 = Nothing
            .精神特別指示１_開始 = Nothing
            .精神特別指示１_終了 = Nothing
            .精神特別指示２_開始 = Nothing
            .精神特別指示２_終了 = Nothing
            .精神特別指示３_開始 = Nothing
            .精神特別指示３_終了 = Nothing

        End With

    End Sub
    ''' <summary>
    ''' Clears the five status radios and the reason text, then writes "" to the record at once
    ''' instead of waiting for OK.
    ''' </summary>
    Private Sub btnクリア_訪問終了の状況_ボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.rdo訪問終了の状況_1.Checked = False
        Me.rdo訪問終了の状況_2.Checked = False
        Me.rdo訪問終了の状況_3.Checked = False
        Me.rdo訪問終了の状況_4.Checked = False
        Me.rdo訪問終了の状況_5.Checked = False
        Me.txt訪問終了の状況_その他.Text = ""
        ' Refresh repaints the cleared radios before the record fields are reset.
        Me.Refresh()
        Me.d月単位Data.訪問終了の状況 = ""
        Me.d月単位Data.訪問終了の状況_その他 = ""
    End Sub

    ''' <summary>
    ''' Passes the current text to the picker and writes back only on OK, so Cancel keeps the field
    ''' unchanged.
    ''' </summary>
    Private Sub btn疾病コード一覧_ボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) '2013.4.25
        Dim dlg As New dlg療養費明細書_疾病コード選択
        With dlg
            .疾病コード内容 = Me.txt該当する疾病等.Text
            If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Me.txt該当する疾病等.Text = .疾病コード内容
            End If
        End With
    End Sub
    Protected Overridable Sub rdo基準2の1_Click(sender As Object, e As EventArgs)
        ' Options 0 and 3 add the fixed disease list to all three history combos once, with flg疾病s
        ' preventing a second add on repeated clicks.
        If (Me.rdo基準告示第２の１に規定する疾病等の有無_0.Checked OrElse Me.rdo基準告示第２の１に規定する疾病等の有無_3.Checked) AndAlso Me.flg疾病s = False Then
            'ヒストリー項目に
            Me.hist主たる傷病名１._Myヒストリデータの追加(基準告示2の1厚生労働大臣の定める疾病)
            Me.hist主たる傷病名２._Myヒストリデータの追加(基準告示2の1厚生労働大臣の定める疾病)
            Me.hist主たる傷病名３._Myヒストリデータの追加(基準告示2の1厚生労働大臣の定める疾病)

            Me.flg疾病s = True
        ElseIf Me.rdo基準告示第２の１に規定する疾病等の有無_1.Checked Or Me.rdo基準告示第２の１に規定する疾病等の有無_2.Checked Then
            ' Options 1 and 2 rebuild the lists from 新規登録用傷病リスト and reset flg疾病s, so a later
            ' switch back to 0 or 3 adds the fixed list again. Only combo 1's Items are cleared
            ' explicitly here.
            Me.hist主たる傷病名１.ComboBox1.Items.Clear()
            Me.hist主たる傷病名１._Myデータリスト作成(Me.新規登録用傷病リスト.ToArray)
            Me.hist主たる傷病名２._Myデータリスト作成(Me.新規登録用傷病リスト.ToArray)
            Me.hist主たる傷病名３._Myデータリスト作成(Me.新規登録用傷病リスト.ToArray)

            Me.flg疾病s = False

        End If
        ' The combos are refreshed whichever branch ran, including when neither did.
        Me.hist主たる傷病名１.Refresh()
        Me.hist主たる傷病名２.Refresh()
        Me.hist主たる傷病名３.Refresh()

    End Sub

    ''' <summary>
    ''' Passes mIs文字削除中, mKeyDownイベント発生時の範囲選択の文字列 and 0 to the shared line-limit handler for
    ''' multi-line text boxes.
    ''' </summary>
    Private Sub Event_TextBox_値変更(sender As Object, e As EventArgs)
        c画面_基本.f_TextChanged_テキストボックス_行数制限(sender, e,
                                                     mIs文字削除中, mKeyDownイベント発生時の範囲選択の文字列,
                                                     0)
    End Sub

    ''' <summary>
    ''' Skipped in the designer, so no history or database access happens at design time.
    ''' </summary>
    Private Sub dlg療養費明細書情報_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Me.DesignMode Then
        Else
            ' The list must exist before rdo基準2の1_Click can rebuild the combos from it.
            create新規登録用傷病リスト()
            Me.set画面エリア()

            ' Sets up txt備考 as a 3-line box using its current text.
            c画面_基本.s_Init複数行テキストボックス_データ初期設定(Me.txt備考, 3, Me.txt備考.Text)
            ' The public-expense edit button is shown only when dIs実績 is True.
            btn公費負担額編集.Visible = dIs実績

            Me.addHandlerToControls()
        End If

    End Sub

    ''' <summary>
    ''' Keeps each history entry of combo 1 that is not in 基準告示2の1厚生労働大臣の定める疾病, comparing strings
    ''' exactly with no trimming.
    ''' </summary>
    Private Sub create新規登録用傷病リスト()


        '  　コンボの入力値を対象外として取り込む
        Dim list As String() = Me.hist主たる傷病名１._Myデータ読込み


        ' For every entry, cmb counts the list items visited before a match or the end. Example: a
        ' 3-item list with no match gives cmb = 3 and isFound False, so the entry is added. A
        ' match on the last item also gives 3, but isFound blocks the add.
        For Each cmb傷病名 As String In list
            Dim cmb As Integer = 0
            Dim isFound As Boolean = False
            For Each kei As String In 基準告示2の1厚生労働大臣の定める疾病
                cmb = cmb + 1
                If kei = cmb傷病名 Then
                    isFound = True
                    Exit For
                End If
            Next


            ' With an empty disease list, cmb stays 0, which equals Length 0, so every history
            ' entry is added.
            If 基準告示2の1厚生労働大臣の定める疾病.Length = cmb AndAlso Not isFound Then
                Me.新規登録用傷病リスト.Add(cmb傷病名)

            End If
        Next
    End Sub

#End Region

End Class
