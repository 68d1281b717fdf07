' Handles the schedule screen's terminal-care add-on, and the screen's start-up and per-user
' control state. f_getターミナル算定可能事業所 finds an own-company office whose terminal-care setup is 2 for
' the screen's month. dispBtnターミナルケア算定 uses that office to show and colour objBtnターミナルケア算定. The
' click handler checks the user and office, opens dlgターミナルケア算定, writes the choice into the plan or
' actual monthly record, then flags and reruns the billing calculation and redraws.
' クライアントForm_Myプログラム開始 sets the billing month, checks a newly selected user's insurance card
' against the mode and reloads the user's data, detaching the month-combo handler until it has
' finished.
Imports FCLib
Imports FCLib.fc
Imports FCLib.fc.d日付関係

Partial Public Class c予定管理_スケジュール画面
    Inherits c画面_基本

    ''' <summary>
    ''' Stays False until the first start-up run completes, so Notifyカテゴリ別共通リスト_Refresh runs only on
    ''' that first run.
    ''' </summary>
    Private mIs開始時_1回のみ As Boolean

    ''' <summary>
    ''' May be Nothing; enabledControls checks for that before enabling it.
    ''' </summary>
    Private objChk請求対象外 As CheckBox

    ''' <summary>
    ''' May be Nothing; dispBtnターミナルケア算定 exits and enabledControls skips it in that case.
    ''' </summary>
    Private objBtnターミナルケア算定 As MyButton

    ''' <summary>
    ''' The ByRef argument is both input and output. A nonzero kind tests only that kind. A 0 tests
    ''' 看護小規模多機能型居宅介護, then 訪問介護看護 (which also needs 施設区分 1), then 訪問看護. On the first pass it writes
    ''' the kind back and returns the office. Otherwise it returns Nothing and leaves the argument
    ''' untouched. Example: with 0 passed, if only the 訪問看護 office has setup 2 for the month, the
    ''' argument becomes 訪問看護 and that office is returned.
    ''' </summary>
    Private Function f_getターミナル算定可能事業所(ByRef oターミナルケア算定_サービス種類 As Integer) As cCashJigyosyo
        Dim iサービス種類 As Integer = oターミナルケア算定_サービス種類

        Dim result As cCashJigyosyo
        Dim 自社need As String
        ' 0 means no kind was requested, so the search starts from 看護小規模多機能型居宅介護.
        If 0 = iサービス種類 Then
            iサービス種類 = en.サービス種類.看護小規模多機能型居宅介護
        End If
        ' Every check here uses the screen's reference month as a yyyymm integer, while the click
        ' handler uses the billing month start.
        Dim i画面_年月 As Integer = 西暦YM_Int(f_get画面_基準_対象年月())
        自社need = mCashManager.認証適用後のサービス種類別自社FK_事業所List(iサービス種類)
        result = mCashManager.Get_サービス事業所情報_PK_Key(自社need)

        'ﾁｪｯｸOK
        If 2 = ToInt(result.f_Get事象優先_事業所体制_訪問看護_ターミナルケア体制(iサービス種類, i画面_年月), False) Then
            ' The click handler's messages show 2 as the "あり" setting of the terminal-care setup.
            oターミナルケア算定_サービス種類 = iサービス種類
            Return result
        End If

        ' The argument is still 0 here only if the caller asked for no kind, because it is written
        ' only on success.
        If 0 = oターミナルケア算定_サービス種類 Then
            iサービス種類 = en.サービス種類.訪問介護看護
            自社need = mCashManager.認証適用後のサービス種類別自社FK_事業所List(iサービス種類)
            result = mCashManager.Get_サービス事業所情報_PK_Key(自社need)
            'ﾁｪｯｸOK
            If 1 = ToInt(result.f_Get事象優先_事業所体制_施設区分(iサービス種類, 0, Nothing), False) AndAlso
                2 = ToInt(result.f_Get事象優先_事業所体制_訪問看護_ターミナルケア体制(iサービス種類, i画面_年月), False) Then
                oターミナルケア算定_サービス種類 = iサービス種類
                Return result
            End If

            iサービス種類 = en.サービス種類.訪問看護
            自社need = mCashManager.認証適用後のサービス種類別自社FK_事業所List(iサービス種類)
            result = mCashManager.Get_サービス事業所情報_PK_Key(自社need)
            'ﾁｪｯｸOK
            If 2 = ToInt(result.f_Get事象優先_事業所体制_訪問看護_ターミナルケア体制(iサービス種類, i画面_年月), False) Then
                oターミナルケア算定_サービス種類 = iサービス種類
                Return result
            End If
        End If

        ' Nothing tells dispBtnターミナルケア算定 to hide the button.
        Return Nothing
    End Function

    ''' <summary>
    ''' Guards run in order and the first failure shows its message and stops: no user, expired
    ''' card, preventive user, then 事業対象者.
    ''' </summary>
    Private Sub クライアントForm_btnターミナルケアClick(sender As Object, e As EventArgs)
        If "" = mSelected利用者Key Then
            MsgBox("利用者を選択してください。")
            Exit Sub

        ElseIf m請求計算情報.Is保険証期限切れ Then
            MsgBox("利用者の被保険者証が存在しません。")
            Exit Sub

        ElseIf m請求計算情報.保険証情報.Is予防 Then
            MsgBox("予防の利用者には設定できません。")
            Exit Sub

        ElseIf m請求計算情報.保険証情報.Is事業対象者 Then
            MsgBox("事業対象者には設定できません。")
            Exit Sub

        End If

        '想定自社が利用できるか？

        Dim iサービス種類 As Integer = en.サービス種類.訪問介護看護
        ' 訪問看護_Flag shows the dialog's "bill via 訪問看護" checkbox, and 定期巡回_Flag sets its initial
        ' check state.
        Dim 訪問看護_Flag As Boolean = False
        Dim 定期巡回_Flag As Boolean = False
        ' The default candidate is the 訪問介護看護 office; an empty PK_サービス事業者 below means no such own
        ' office exists.
        Dim 自社 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.認証適用後のサービス種類別自社FK_事業所List(iサービス種類))

        ' 複合型サービス版の場合では、複合型サービスからターミナルケア算定を行う
        If fc_.Is複合型サービス版_認証済み Then
            ' 複合型サービスに指定する
            iサービス種類 = en.サービス種類.看護小規模多機能型居宅介護
            自社 = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.認証適用後のサービス種類別自社FK_事業所List(iサービス種類))
            ' In the composite-service edition, only the 看護小規模多機能型居宅介護 office is accepted, and its
            ' setup must not be なし.
            If 自社.PK_サービス事業者 = "" Then
                MsgBox("自社は「複合型サービス」のサービス提供事業所ではありません。")
                Exit Sub
            ElseIf cVal.Isなし(自社.詳細_複合型サービス_ターミナルケア体制) Then
                MsgBox("自社の複合型サービスの「ターミナルケア体制」が 2.あり ではありません。")
                Exit Sub
            End If
            '複合型サービスのチェック終わり
        Else
            ' With no 訪問介護看護 office, the handler falls back to 訪問看護, which must exist and have
            ' setup 2 for the billing month.
            If 自社.PK_サービス事業者 = "" Then
                iサービス種類 = en.サービス種類.訪問看護
                自社 = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.認証適用後のサービス種類別自社FK_事業所List(iサービス種類))
                If 自社.PK_サービス事業者 = "" Then
                    MsgBox("自社は「訪問看護」のサービス提供事業所ではありません。")
                    Exit Sub
                End If

                If 2 <> ToInt(自社.f_Get事象優先_事業所体制_訪問看護_ターミナルケア体制(iサービス種類, 西暦YM_Int(m請求計算情報.請求年月_月初)), False) Then
                    MsgBox("自社の訪問看護の「ターミナルケア体制」が 2.あり ではありません。")
                    Exit Sub
                End If
                '訪問看護のチェック終わり

            Else
                ' The 訪問介護看護 office is unusable when its 施設区分 is 2 or its setup is not 2, so the
                ' kind switches to 訪問看護. If no 訪問看護 office key comes back, 自社 stays as it was and
                ' no further check runs.
                If 2 = ToInt(自社.f_Get事象優先_事業所体制_施設区分(iサービス種類, 西暦YM_Int(m請求計算情報.請求年月_月初), Nothing), False) OrElse 2 <> ToInt(自社.f_Get事象優先_事業所体制_訪問看護_ターミナルケア体制(iサービス種類, 西暦YM_Int(m請求計算情報.請求年月_月初)), False) Then
                    iサービス種類 = en.サービス種類.訪問看護
                    If mCashManager.認証適用後のサービス種類別自社FK_事業所List(iサービス種類) <> "" Then
                        自社 = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.認証適用後のサービス種類別自社FK_事業所List(iサービス種類))
                        If 2 <> ToInt(自社.f_Get事象優先_事業所体制_訪問看護_ターミナルケア体制(iサービス種類, 西暦YM_Int(m請求計算情報.請求年月_月初)), False) Then
                            MsgBox("自社の定期巡回の「ターミナルケア体制」が 2.あり ではありません。")
                            Exit Sub
                        Else
                            定期巡回_Flag = True
                        End If
                    End If

                Else
                    自社 = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.認証適用後のサービス種類別自社FK_事業所List(en.サービス種類.訪問看護))
                    ' Here 訪問介護看護 qualifies. If a 訪問看護 office also has setup 2, the dialog offers
                    ' billing via 訪問看護, pre-checked when the actual record already holds kind 13.
                    If 自社.PK_サービス事業者 <> "" Then
                        If 2 = ToInt(自社.f_Get事象優先_事業所体制_訪問看護_ターミナルケア体制(en.サービス種類.訪問看護, 西暦YM_Int(m請求計算情報.請求年月_月初)), False) Then
                            訪問看護_Flag = True
                            If 13 = ToInt(m請求計算情報.DB月単位情報_実績.ターミナルケア算定_サービス種類, False) Then
                                定期巡回_Flag = True
                            End If
                        End If
                    End If
                End If
            End If
        End If


        ' Billing is treated as already done if the monthly data names an office for any of the
        ' three kinds, or any daily actual row is marked.
        Dim p算定済のターミナルケアがある As Boolean = False

        If m請求計算情報._p予定または実績_月単位情報DBデータ._pターミナルケア加算_FK_事業所(en.サービス種類.訪問看護) <> "" OrElse
            m請求計算情報._p予定または実績_月単位情報DBデータ._pターミナルケア加算_FK_事業所(en.サービス種類.訪問介護看護) <> "" OrElse
            m請求計算情報._p予定または実績_月単位情報DBデータ._pターミナルケア加算_FK_事業所(en.サービス種類.看護小規模多機能型居宅介護) <> "" Then

            p算定済のターミナルケアがある = True
        End If
        ' 訪問介護看護 rows count only when their fee class is 訪問看護 and the nursing flag is set. A row
        ' is marked when the first character of 対象_13_ターミナルケア is "Y" or "2". The scan stops at the
        ' first hit.
        For Each data As c月間DB_データ In m請求計算情報.DB月間実績_リスト
            If en.サービス種類.訪問介護看護 = data.Intサービス種類 Then
                If en.介護.訪問介護看護費区分.訪問看護 = ToInt(data.対象_76_訪問介護看護_訪問介護看護費区分, False) AndAlso data.対象_76_訪問介護看護_看護サービス Then
                    If "Y" = Mid(data.対象_13_ターミナルケア, 1, 1) OrElse
                       "2" = Mid(data.対象_13_ターミナルケア, 1, 1) Then
                        p算定済のターミナルケアがある = True
                        Exit For
                    End If
                End If
            ElseIf en.サービス種類.訪問看護 = data.Intサービス種類 OrElse
                    en.サービス種類.看護小規模多機能型居宅介護 = data.Intサービス種類 Then
                If "Y" = Mid(data.対象_13_ターミナルケア, 1, 1) OrElse
                   "2" = Mid(data.対象_13_ターミナルケア, 1, 1) Then
                    p算定済のターミナルケアがある = True
                    Exit For
                End If
            End If
        Next
        If p算定済のターミナルケアがある Then
            MsgBox("月間スケジュールで「ターミナルケア加算」を算定済みです。")
            ' Holding Shift when the message is closed lets the user continue past the
            ' already-billed warning.
            If My.Computer.Keyboard.ShiftKeyDown = False Then
                Exit Sub
            End If
        End If

        Dim dlg As dlgターミナルケア算定 = New dlgターミナルケア算定
        With dlg
            ._対象年月_月初 = m請求計算情報.請求年月_月初
            ._月単位情報 = m請求計算情報.DB月単位情報_プラン
            ' The dialog edits the actual record in actual mode and the plan record otherwise, and
            ' the writes below go to that same object.
            If Is実績 Then
                ._月単位情報 = m請求計算情報.DB月単位情報_実績
            End If
            ._サービス種類 = iサービス種類
            .chk訪問看護で算定.Visible = 訪問看護_Flag
            .chk訪問看護で算定.Checked = 定期巡回_Flag

            ' Cancel leaves the record untouched and skips the recalculation.
            If .ShowDialog(クライアントForm) = DialogResult.Cancel Then
                Exit Sub
            End If

            ' Withdrawal clears every terminal-care field of the record, using Integer.MinValue as
            ' the cleared satellite value.
            If ._Is取り消し Then
                ._月単位情報.ターミナルケア算定_サービス種類 = ""
                ._月単位情報.ターミナルケア算定_FK_事業所 = ""
                ._月単位情報.ターミナルケア_摘要_死亡日 = Nothing
                ._月単位情報.ターミナルケア_FK_サテライト = Integer.MinValue
                ._月単位情報.ターミナルケア_介護職員処遇改善加算 = String.Empty
                ._月単位情報.ターミナルケア_介護職員等特定処遇改善加算 = String.Empty
            Else
                ' A checked box forces 訪問看護, and the office is looked up again so the stored key
                ' matches the final kind.
                If .chk訪問看護で算定.Checked Then
                    iサービス種類 = en.サービス種類.訪問看護
                End If
                自社 = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.認証適用後のサービス種類別自社FK_事業所List(iサービス種類))
                ._月単位情報.ターミナルケア算定_サービス種類 = iサービス種類
                ._月単位情報.ターミナルケア算定_FK_事業所 = 自社.PK_サービス事業者

                ' The stored kind is a string here. For any kind other than "13", the
                ' improvement-add-on values are copied from the office for the billing month; "13"
                ' leaves them as they were.
                If ._月単位情報.ターミナルケア算定_サービス種類 <> "13" Then
                    ._月単位情報.ターミナルケア_介護職員処遇改善加算 = 自社.f_Get事象優先_事業所体制_介護職員処遇改善加算_スケジュール画面用(._月単位情報.ターミナルケア算定_サービス種類,
                                                                                                            西暦YM_Int(m請求計算情報.請求年月_月初))
                    ' For months before the cutoff year-month in the code, an office value of
                    ' "6.加算Ⅰ" is stored as "1.なし".
                    If 西暦YM_Int(m請求計算情報.請求年月_月初) < 201704 AndAlso ._月単位情報.ターミナルケア_介護職員処遇改善加算 = "6.加算Ⅰ" Then
                        ._月単位情報.ターミナルケア_介護職員処遇改善加算 = "1.なし"
                    End If
                    ._月単位情報.ターミナルケア_介護職員等特定処遇改善加算 = 自社.f_Get事象優先_事業所体制_介護職員等特定処遇改善加算(._月単位情報.ターミナルケア算定_サービス種類,
                                                                                                               西暦YM_Int(m請求計算情報.請求年月_月初))

                    If 西暦YM_Int(m請求計算情報.請求年月_月初) < 201910 Then
                        '2019年10月より前は介護職員等特定処遇改善加算がないため、なしにする。
                        ._月単位情報.ターミナルケア_介護職員等特定処遇改善加算 = cVal._1なし
                    End If
                End If

                ' The per-kind terminal fields are reset whenever a new billing is saved, so
                ' nothing from an earlier choice carries over.
                ._月単位情報.対象_13_ターミナル = ""
                ._月単位情報.対象_76_ターミナル = ""
                ._月単位情報.対象_77_ターミナル = ""
            End If

            ' Repaints the button right away so its colour reflects whether an office is now
            ' stored.
            dispBtnターミナルケア算定()

            ' Builds the numbered kind name used as the care-insurance label in the duplicate
            ' check.
            Dim batu As String = c請求_基本.Getサービス種類名称(._月単位情報.ターミナルケア算定_サービス種類, en.Getサービス種類名称_オプション.番号つき, False)
            Dim b1 As Boolean = ("" <> ._月単位情報.ターミナルケア算定_サービス種類)
            Dim b2 As Boolean = m請求計算情報_医療.DB月単位情報_実績._Isターミナル算定済

            ' The arrays pair up by position: the medical-insurance side with its 療養費 flag, and
            ' the care side with whether a kind is now stored.
            Dim b3 As Boolean = f_check医療系_加算別重複算定({"医療保険", batu},
                                {"ターミナルケア療養費", "ターミナルケア加算"},
                                {b2, b1}, False)
        End With

        ' Only the calculation for the current mode is flagged before rerunning it. Setting
        ' IsUpdate last enables saving.
        If Isプラン Then
            mIsNeed請求計算_プラン = True
        Else
            mIsNeed請求計算_実績 = True
        End If

        calc請求計算(True)
        mIsNeedRefreshView = True

        dispViewMain()
        IsUpdate = True

    End Sub

    ''' <summary>
    ''' Visibility comes from f_getターミナル算定可能事業所 and the mode. Colours depend only on whether the
    ''' current record stores an office.
    ''' </summary>
    Private Sub dispBtnターミナルケア算定()
        Dim objBtn As MyButton = objBtnターミナルケア算定
        If objBtn Is Nothing Then
            Exit Sub
        End If

        '無効
        Dim is請求計算対象 As Boolean = False
        ' In the composite or small-multifunction edition, a user with no own care-support office
        ' in the month-end map counts as a billing target, and the button is hidden for that user.
        If (fc_.Is複合型サービス版_認証済み OrElse Is小規模多機能版_認証済み) Then
            Dim d日付D = 日付D_Int(m請求計算情報.請求年月_月末)
            If m請求計算情報.保険証情報.月内_自社の居宅支援事業所マップ(d日付D) Then
                'OK これは、請求対象ではない。
            Else
                is請求計算対象 = True
            End If
        End If


        'プラン OK
        Dim 自社 As cCashJigyosyo
        Dim iサービス種類 As Integer = 0
        自社 = f_getターミナル算定可能事業所(iサービス種類)
        objBtn.Visible = (Isサービス提供モード AndAlso
                          自社 IsNot Nothing AndAlso
                          Is実績 AndAlso
                          (is請求計算対象 = False))

        Dim mdata = m請求計算情報.DB月単位情報_プラン
        If Is実績 Then
            mdata = m請求計算情報.DB月単位情報_実績
        End If
        ' A stored office gets different surface and text colours from the unbilled state. In both
        ' branches the selected state swaps the two border colours and focus uses DarkOrange
        ' borders.
        If "" <> mdata.ターミナルケア算定_FK_事業所 Then
            objBtn._My通常_表面色 = Color.FromArgb(&HFF, &H80, &H80)
            objBtn._My通常_左上枠色 = Color.FromArgb(&HF7, &HF7, &HE1)
            objBtn._My通常_右下枠色 = Color.FromArgb(&HAC, &HAC, &H2D)
            objBtn._My通常_文字色 = Color.White

            objBtn._My無効_表面色 = Color.White
            objBtn._My無効_左上枠色 = Color.White
            objBtn._My無効_右下枠色 = Color.DarkGray
            objBtn._My無効_文字色 = Color.LightGray
            objBtn._My選択中_表面色 = objBtn._My通常_表面色
            objBtn._My選択中_左上枠色 = objBtn._My通常_右下枠色
            objBtn._My選択中_右下枠色 = objBtn._My通常_左上枠色
            objBtn._My選択中_文字色 = Color.Black
            objBtn._Myフォーカス_表面色 = objBtn._My通常_表面色
            objBtn._Myフォーカス_左上枠色 = Color.DarkOrange
            objBtn._Myフォーカス_右下枠色 = Color.DarkOrange
            objBtn._Myフォーカス_文字色 = Color.White
        Else
            objBtn._My通常_表面色 = Color.FromArgb(&HFF, &HEE, &HD5)
            objBtn._My通常_左上枠色 = Color.FromArgb(&HF7, &HF7, &HE1)
            objBtn._My通常_右下枠色 = Color.FromArgb(&HAC, &HAC, &H2D)
            objBtn._My通常_文字色 = Color.Black

            objBtn._My無効_表面色 = Color.White
            objBtn._My無効_左上枠色 = Color.White
            objBtn._My無効_右下枠色 = Color.DarkGray
            objBtn._My無効_文字色 = Color.LightGray

            objBtn._My選択中_表面色 = objBtn._My通常_表面色
            objBtn._My選択中_左上枠色 = objBtn._My通常_右下枠色
            objBtn._My選択中_右下枠色 = objBtn._My通常_左上枠色
            objBtn._My選択中_文字色 = Color.Black

            objBtn._Myフォーカス_表面色 = objBtn._My通常_表面色
            objBtn._Myフォーカス_左上枠色 = Color.DarkOrange
            objBtn._Myフォーカス_右下枠色 = Color.DarkOrange
            objBtn._Myフォーカス_文字色 = Color.Black
        End If

        ' Refresh is needed so the changed colour properties are redrawn at once.
        objBtnターミナルケア算定.Refresh()
    End Sub

    ''' <summary>
    ''' Runs each time the screen is entered. The whole body runs under a wait cursor disposed by
    ''' Using.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        Using waitCursor As New cWaitカーソル(クライアントForm, True)
            クライアントForm.btn確定ロック中.Visible = False

            ' Detaching the month combo handler stops the month and combo changes below from
            ' triggering its event; it is reattached near the end.
            RemoveHanlder_cmb対象年月()
            ' The yyyymm integer is split into year by /100 and month by Mod 100. CInt rounds, but
            ' the fraction is at most .12, so the year is not rounded up.
            m請求計算情報.請求年月_月初 = DateSerial(CInt(mFirstCare_共通情報.Selected基準年月 / 100), mFirstCare_共通情報.Selected基準年月 Mod 100, 1)

            If Not mIsInit Then
                mIsInit = True

                With クライアントForm

                    .Refresh()

                End With


            End If
            ' Clears the provision-slip view's next-day list of unit-count overflows so that it is
            ' rebuilt.
            Myビュー_提供票._My単位数超過の翌日List = Nothing

            mIsNeedRefreshView = True

            bcShow利用者パネル("")

            dispボタン_View表示形式()
            クライアントForm.btn印刷.Enabled = False
            クライアントForm.btn実績からプラン.Enabled = False

            '利用者の変化は？

            If mSelected利用者Key <> mFirstCare_共通情報.Selected利用者Key Then

                ' The card check runs only when the shared selection differs from this screen's
                ' user.
                Dim r = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
                Dim 医保あり = r.has医療保険On対象年月(m請求計算情報.請求年月_月初)

                Dim htmp = r.GetHokensyoInf(m請求計算情報.請求年月_月初, False, "")

                Dim myErr As Boolean = False
                ' In plan mode, if the month has no card, the search starts at the month from
                ' 翌月または前月(当日(False), 6) and steps back one month at a time. It stops when a card
                ' with HihoNo is found or the month falls before the fixed floor date.
                If Isプラン Then
                    If htmp.HihoNo = "" Then
                        Dim b過去ではない = 月初(翌月または前月(当日(False), 6))
                        Do
                            htmp = r.GetHokensyoInf(b過去ではない, False, "")
                            If htmp.HihoNo <> "" Then
                                Exit Do
                            End If
                            b過去ではない = 翌月または前月(b過去ではない, -1)

                            If b過去ではない < DateJp.CDate("平成18年4月1日") Then
                                Exit Do
                            End If
                        Loop
                    End If

                    ' In care-support mode the card must exist and must not be IsTajigyosyo. In
                    ' other modes a card that is not IsTajigyosyo is an error, and a missing card
                    ' is an error only without medical insurance.
                    If Is居宅支援モード Then
                        If htmp.HihoNo = "" OrElse
                            htmp.IsTajigyosyo Then
                            myErr = True
                        End If
                    Else
                        If htmp.HihoNo = "" OrElse
                            htmp.IsTajigyosyo = False Then
                            If htmp.HihoNo <> "" Then
                                If htmp.IsTajigyosyo = False Then
                                    If 医保あり AndAlso htmp.IsTajigyosyo Then
                                        'OK
                                    Else
                                        myErr = True
                                    End If
                                End If
                            Else
                                If 医保あり = False Then
                                    myErr = True
                                End If
                            End If
                        End If
                    End If
                Else
                    ' In actual mode, care-support mode needs an existing card that is not
                    ' IsTajigyosyo, and the other modes accept any card state.
                    If Is居宅支援モード Then
                        If htmp.IsTajigyosyo = False AndAlso
                           (htmp.HihoNo <> "") Then
                            'OK
                        Else
                            'エラー
                            myErr = True
                        End If
                    Else
                        'OK
                    End If
                End If
                ' Messages appear only when some user was already selected. The list selection is
                ' cleared and mSelected利用者Key keeps its previous value.
                If myErr Then
                    If mSelected利用者Key <> "" Then
                        If Is居宅支援モード Then
                            If 医保あり Then
                                MsgBox("医療保険のみ持つ利用者は、スケジュールの作成を【居宅提供モード】で行ってください。")
                            Else
                                PropMsg.Show("7342", MsgBoxStyle.OkOnly, "")
                            End If
                        Else
                            '居宅支援モード以外
                            If 医保あり = False Then
                                PropMsg.Show("7341", MsgBoxStyle.OkOnly, "")
                            End If
                        End If
                    End If

                    m利用者リスト.UnSelectRiyosyaList()

                Else
                    mIsNeedRefreshView = True
                    ' The new user is adopted only after passing the check.
                    mSelected利用者Key = mFirstCare_共通情報.Selected利用者Key
                End If

            End If


            InvokeClearData()


            ' The panel is shown for whichever key survived the check, which can be empty.
            bcShow利用者パネル(mSelected利用者Key)

            If mIs開始時_1回のみ = False Then
                Notifyカテゴリ別共通リスト_Refresh()
            End If

            ' Controls are enabled only when a user is selected.
            Dim isEnabled = (mSelected利用者Key <> "")
            enabledControls(isEnabled)

            dispボタン_View表示形式()

            disp利用者_プラン情報()

            With クライアントForm
                .btnプランの一括削除.Visible = (Is居宅支援モード OrElse Isプラン)

                .btn印刷.Visible = True
                .btn保存.Visible = True

            End With

            ' Pending UI events are processed before the first-run flag is set and the combo
            ' handler is reattached.
            _DoEvents()
            mIs開始時_1回のみ = True

            AddHandler_cmb対象年月()

            alert担当ケアマネジャーが未設定()

            ' The remaining setup runs after the month handler is back in place.
            InitBtn締め一括削除()
        End Using
    End Sub

    ''' <summary>
    ''' Applies only in care-support mode or on the actual-management tab. It stops if no user is
    ''' selected, the card is IsTajigyosyo, a care manager is set, or no 43 office number exists. It
    ''' prompts only when the user has neither medical insurance nor a medical public-expense record
    ''' for the month end, then moves to the user information basic page.
    ''' </summary>
    Private Sub alert担当ケアマネジャーが未設定()
        '担当CMが未設定の場合情報入力促進画面を表示
        If String.IsNullOrEmpty(mSelected利用者Key) Then Exit Sub
        If Is居宅支援モード OrElse Run.MajorNo = en.タブボタン_番号.実績管理 Then
            Dim 利用者 = mCashManager.Get利用者情報(mSelected利用者Key)
            Dim 保険証 = 利用者.GetHokensyoInf(m請求計算情報.請求年月_月初, False, "")
            If 保険証.IsTajigyosyo Then Exit Sub
            If String.IsNullOrEmpty(利用者.TantosyaId) Then
                If String.IsNullOrEmpty(保険証.SiteiJigyosyoNo43_Jno) Then Exit Sub
                Dim 被保険者証_医療normal = 利用者.GetHokensyoInf_IryoN(m請求計算情報.請求年月_月末)
                Dim 被保険者証ヨトク_医療normal = 利用者.GetKohiInf_IryoN(m請求計算情報.請求年月_月末, Nothing, 190001)
                If 被保険者証_医療normal Is Nothing OrElse 被保険者証_医療normal.Count = 0 Then
                    If 被保険者証ヨトク_医療normal Is Nothing OrElse 被保険者証ヨトク_医療normal.Count = 0 Then
                        MsgBox(利用者.simei & " さんの『担当ケアマネジャー』を移動後の画面で選択してください。" & vbCr & vbCr & "利用者情報の「基本情報」画面に移動します。", MsgBoxStyle.Exclamation)
                        ' The re-entry guard is cleared so DispatchPage can switch screens from
                        ' inside this screen's start-up.
                        Run.クライアントClassの多重呼出し禁止 = False
                        Run.DispatchPage(en.タブボタン_番号.利用者情報, en.タブシート_番号.利用者情報_基本, 0, False)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Besides enabling or disabling, this always clears the per-office unit list and hides the
    ''' priority, limit-benefit and flat-rate buttons and the done checkboxes, whatever isEnabled
    ''' is.
    ''' </summary>
    Private Sub enabledControls(isEnabled As Boolean)

        With クライアントForm
            .chk計画書参照.Enabled = isEnabled

            .btn種類_11.Enabled = isEnabled
            .btn種類_12.Enabled = isEnabled
            .btn種類_13.Enabled = isEnabled
            .btn種類_14.Enabled = isEnabled
            .btn種類_15.Enabled = isEnabled
            .btn種類_16.Enabled = isEnabled
            .btn種類_17.Enabled = isEnabled
            .btn種類_21.Enabled = isEnabled
            .btn種類_22.Enabled = isEnabled
            .btn種類_23.Enabled = isEnabled
            .btn種類_38.Enabled = isEnabled
            .btn種類_31.Enabled = isEnabled
            .btn種類_72.Enabled = isEnabled
            .btn種類_71.Enabled = isEnabled
            .btn種類_76.Enabled = isEnabled
            .btn種類_73.Enabled = isEnabled
            .btn種類_他社_73.Enabled = isEnabled
            .btn種類_99.Enabled = isEnabled

            .cmb対象年月.Enabled = isEnabled


            .btn状態_確定.Enabled = isEnabled
            .btn状態_暫定.Enabled = isEnabled
            .btn状態_試算.Enabled = isEnabled

            .btn表示形式_週間.Enabled = isEnabled
            .btn表示形式_月間.Enabled = isEnabled
            .btn表示形式_カレンダー.Enabled = isEnabled
            .btn表示形式_提供票.Enabled = isEnabled

            With .lst事業所別_単位数
                .ListClear()
                .Refresh()
            End With

            For Each mybtn In m優先ボタン_List
                mybtn.Visible = False
            Next
            For Each mybtn In m制限給付ボタン_List
                mybtn.Visible = False
            Next
            For Each mybtn In m管理外超過_総合事業定率定額ボタン_List
                mybtn.Visible = False
            Next


            For Each Chk As CheckBox In m実施チェックボックス_List
                Chk.Visible = False
                Chk.Checked = False
            Next

            .btn自費優先順位のクリア.Enabled = isEnabled
            m担当者コンボ.Enabled = isEnabled

            ' Runs through the IsUpdate override, where False only disables the save button.
            IsUpdate = False

            .btn印刷.Enabled = (isEnabled AndAlso mSelected利用者Key <> "")
            .btn実績からプラン.Enabled = (isEnabled AndAlso Is実績 AndAlso mSelected利用者Key <> "")

            .btnプランの一括削除.Enabled = isEnabled
            .btn_療養費明細情報.Enabled = isEnabled

            If objChk請求対象外 IsNot Nothing Then
                objChk請求対象外.Enabled = isEnabled
            End If

            If objBtnターミナルケア算定 IsNot Nothing Then
                objBtnターミナルケア算定.Enabled = isEnabled
            End If

            '区分支給限度額の変更
            .btn区分支給限度額変更.Enabled = isEnabled

        End With

    End Sub
    ''' <summary>
    ''' Setting True in plan mode on a 確定 month demotes it to 暫定 and rebuilds that combo item. The
    ''' handler is detached while the item is replaced so no change event fires. Every set makes the
    ''' save button's enabled state follow the value.
    ''' </summary>
    Public Overrides Property IsUpdate As Boolean
        Get
            Return MyBase.IsUpdate
        End Get
        Set(Value As Boolean)
            MyBase.IsUpdate = Value

            With クライアントForm

                If Value Then
                    With .cmb対象年月
                        Dim myCom As cComboData = .SelectedItem
                        If myCom IsNot Nothing Then
                            Dim getData = c請求_月単位情報.Find(mCmb対象年月リスト, myCom.内部キー)
                            If getData IsNot Nothing Then
                                With getData
                                    If Isプラン Then
                                        If "確定" = .XX_状態 Then
                                            .XX_状態 = "暫定"
                                            '新しいコンボデータを作り直す
                                            myCom = getData.MakeCombo行情報
                                            mOldSelected_Cmb対象年月 = myCom
                                        End If
                                    End If
                                End With

                                RemoveHanlder_cmb対象年月()
                                .Items(.SelectedIndex) = myCom
                                AddHandler_cmb対象年月()
                                dispボタン_プラン状態()

                            End If
                        End If
                    End With
                End If

                .btn保存.Enabled = Value
            End With
        End Set
    End Property
    ''' <summary>
    ''' Loads the user's rows by filtering on FK_利用者, then rebuilds the view-format buttons, month
    ''' combo and plan-state buttons. It initialises and runs the billing calculation before drawing
    ''' the main view, because the view shows calculated results.
    ''' </summary>
    Private Sub disp利用者_プラン情報()
        InvokeMakeList("[FK_利用者] = '{0}'",
                        mSelected利用者Key, "", "", "", "")

        dispボタン_View表示形式()
        dispコンボ_対象年月()
        dispボタン_プラン状態()
        calcInit請求計算(False)
        calc請求計算(True)
        dispViewMain()

        Dim myBiko As String = ""
        Dim myColor As Color
        ' Derives the remark text and colour from the actual record's initial add-on and the
        ' operating-standard reduction into local variables.
        c請求_月単位情報.Make加算減算_文字列(m請求計算情報.DB月単位情報_実績.居宅介護支援_初回加算,
                                        m請求計算情報.DB月単位情報_実績.H15_43_運営基準減算,
                                        myBiko, myColor)
        initボタン(Nothing, False)

    End Sub
End Class
