' Recalculates billing for the schedule screen's selected month and drives its status controls.
' calc請求計算 clears the schedule data held in m請求計算情報, runs a plan pass and then an actual pass, and
' in each pass builds the per-service lists, the provision-sheet rows and the 別表 rows. It then
' copies unit figures from 別表 total rows onto the matching addition rows and hands the merged
' list, over-limit dates and office switch dates to the provision view. dispボタン_プラン状態 either marks
' one of the three plan-state buttons or syncs the billing-excluded checkbox from the selected
' month record.
Imports FCLib
Imports FC
Imports JxMenu
Imports en_予実 = FCLib.en.プランまたは実績

Partial Public Class c予定管理_スケジュール画面
    Inherits c画面_基本
    ''' <summary>
    ''' In 居宅支援 mode or plan mode, all three buttons are cleared and then at most one is selected by
    ''' searching the first display text of the selected month item. The checks run in the order 試算,
    ''' 確定, 暫定, so a text containing both 試算 and 確定 selects only 試算. In other modes the buttons are
    ''' left alone and only the checkbox is updated.
    ''' </summary>
    Private Sub dispボタン_プラン状態()
        Dim objCmb As ComboBox = クライアントForm.cmb対象年月
        Dim cd As FCLib.cComboData = objCmb.SelectedItem
        With クライアントForm
            If (FCLib.fc.Is居宅支援モード OrElse Isプラン = True) Then
                .btn状態_試算._Myボタンタイプ = FCLib.en.ButtonType.その他VB
                .btn状態_試算._MyIs選択状態 = False
                .btn状態_暫定._Myボタンタイプ = FCLib.en.ButtonType.その他VB
                .btn状態_暫定._MyIs選択状態 = False
                .btn状態_確定._Myボタンタイプ = FCLib.en.ButtonType.その他VB
                .btn状態_確定._MyIs選択状態 = False
                If cd IsNot Nothing Then
                    If InStr(CType(objCmb.SelectedItem, FCLib.cComboData).表示テキスト情報(0).表示テキスト, "試算") > 0 Then
                        .btn状態_試算._MyIs選択状態 = True
                    ElseIf InStr(CType(objCmb.SelectedItem, FCLib.cComboData).表示テキスト情報(0).表示テキスト, "確定") > 0 Then
                        .btn状態_確定._MyIs選択状態 = True
                    ElseIf InStr(CType(objCmb.SelectedItem, FCLib.cComboData).表示テキスト情報(0).表示テキスト, "暫定") > 0 Then
                        .btn状態_暫定._MyIs選択状態 = True
                    End If
                End If
                ' Each button is refreshed, selected or not, so that a button cleared above is
                ' also redrawn.
                .btn状態_試算.Refresh()
                .btn状態_暫定.Refresh()
                .btn状態_確定.Refresh()
            Else
                ' If there is no selected item, no checkbox, or no month record for the item's
                ' 内部キー, the checkbox keeps its current value.
                If cd IsNot Nothing AndAlso Me.objChk請求対象外 IsNot Nothing Then
                    Dim mtmp管理 As c請求_月単位情報 = c請求_月単位情報.Find(mCmb対象年月リスト, cd.内部キー)
                    If mtmp管理 IsNot Nothing Then
                        Me.objChk請求対象外.Checked = mtmp管理.請求外フラグ
                    End If
                End If
            End If
        End With
        objCmb = Nothing

    End Sub
    ''' <summary>
    ''' isメッセージ表示可能 only controls whether the pro-rata warning dialog appears. The shown-once flag
    ''' is set either way, so a call with False suppresses that warning for later calls too.
    ''' </summary>
    Private Sub calc請求計算(Optional isメッセージ表示可能 As Boolean = True)
        With m請求計算情報
            ' With no user key the method returns before clearing anything, so the previous
            ' results stay in place.
            If "" = .FK_利用者 Then Exit Sub
            .Clearスケジュール情報()
            Dim l提供票 As New List(Of c請求_基本)
            Dim l請求予定 As New List(Of c請求_基本)

            ' This runs only when the medical-insurance debug setting is on. Medical billing is
            ' recomputed first, and then the plan and actual monthly lists are reconciled against
            ' the medical monthly lists.
            If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
                '----------------------------
                m請求計算情報_医療.Calc医療_請求計算_利用者請求書など(CType(IIf(Is実績, en_予実.実績, en_予実.プラン), en_予実))
                m請求計算情報_医療.make予定スケジュール画面_指示期間表示_開始終了日(Is実績)
                m請求計算情報_医療.kouhiTyouseigakuCollector.make公費負担額調整list()
                Dim s_プランまたは実績() As en_予実 = New en_予実() {en_予実.プラン, en_予実.実績}
                For Each plan実績 As en_予実 In s_プランまたは実績

                    Dim m月間DB_データ_ As List(Of c月間DB_データ)
                    Dim m医療_月間DB_データ_ As List(Of c医療_月間DB_データ)

                    m月間DB_データ_ = m請求計算情報.DB月間プラン_リスト
                    If plan実績 = en_予実.実績 Then
                        m月間DB_データ_ = m請求計算情報.DB月間実績_リスト
                    End If
                    m医療_月間DB_データ_ = m請求計算情報_医療.DB月間予定_リスト
                    If plan実績 = en_予実.実績 Then
                        m医療_月間DB_データ_ = m請求計算情報_医療.DB月間実績_リスト
                    End If

                    ' The loop runs backwards because RemoveAt shifts later elements, and a
                    ' forward loop would skip one. A row that carries medical data is relinked to
                    ' the medical row with the same non-empty 更新キー, or removed if none matches.
                    ' Rows without medical data are kept as they are.
                    For i As Integer = m月間DB_データ_.Count - 1 To 0 Step -1
                        Dim isfind As Boolean = False
                        If m月間DB_データ_(i)._医療_月間DB_データ IsNot Nothing Then
                            Dim m月間DB_データ As c月間DB_データ = m月間DB_データ_(i)
                            For Each m医療_月間DB_データ As c医療_月間DB_データ In m医療_月間DB_データ_
                                If "" <> m医療_月間DB_データ.更新キー AndAlso m医療_月間DB_データ.更新キー = m月間DB_データ.更新キー Then
                                    m月間DB_データ_(i)._医療_月間DB_データ = m医療_月間DB_データ
                                    isfind = True
                                    Exit For
                                End If
                            Next

                            If isfind = False Then
                                m月間DB_データ_.RemoveAt(i)
                            End If
                        End If
                    Next

                Next '2回繰返し（プランまたは実績）

            End If

            '----------------------------

            Me.mIsNeed請求計算_実績 = True
            Me.mIsNeed請求計算_プラン = True

            ' The per-service-type unit list is rebuilt from scratch on each call.
            mサービス種類別単位数リスト = New _SS(Of Integer)(True)

            Dim chk30 As Boolean = False
            If mIsNeed請求計算_プラン Then
                Me.mIsNeed請求計算_プラン = False
                ' The weekly plan list is marked as well as the monthly one; in the actual pass
                ' only the monthly list is.
                c請求_月単位情報.s_Set訪問看護_２回超スケジュール(.DB週間プラン_リスト)
                c請求_月単位情報.s_Set訪問看護_２回超スケジュール(.DB月間プラン_リスト)

                .Make初期_日割情報(.DB月間プラン_リスト, .DB月単位情報_プラン)
                For Each o月間DB_データ As c月間DB_データ In .DB月間プラン_リスト
                    .Makeサービス種類別スケジュール_リスト追加(.DB月単位情報_プラン, o月間DB_データ, en_予実.プラン, False, False)
                Next
                ' Service code and name are copied back onto the first DB row with the same 更新キー.
                ' Rows with no matching schedule entry keep their previous values.
                For Each m請求予定 As c請求_基本 In m請求計算情報.予定_月間スケジュールリスト
                    For Each dr As c月間DB_データ In .DB月間プラン_リスト
                        If m請求予定.更新キー = dr.更新キー Then
                            dr.対象_サービスコード = m請求予定.サービスコード
                            dr.対象_サービスコード名称 = m請求予定.サービス名称
                            Exit For
                        End If
                    Next
                Next
                If check居宅療養ⅠorⅡの回数(.DB月間プラン_リスト) Then chk30 = True

                ' The plan 別表 is built without total-row creation, while the actual 別表 turns it on
                ' only in plan mode.
                Dim is合計行作成 As Boolean = False

                .DB月単位情報_プラン.Set月単位情報_再設定(.DB月間プラン_リスト)
                'リスト作成
                .Makeサービス種類別単位数リスト初期化(.DB月間プラン_リスト, .DB月単位情報_プラン, .DB単位数管理プラン_リスト)
                .Make提供票リスト(en.ソート_請求_基本.画面表示用_時間順_短期系_用具_特地加算, en_予実.プラン, FCLib.fc.Is小規模多機能版_認証済み)

                c画面_請求_医療保険請求.Calc_医療_本体の保険分回数(m請求計算情報.予定_提供票リスト, .DB月単位情報_プラン)

                ' This is cleared before the plan 別表 is built so rows from an earlier call are not
                ' reused.
                m別表_明細行と合計行リスト = Nothing
                l請求予定 = .Make別表リスト(en_予実.プラン, is合計行作成, False, False)

                ' Only addition rows (特地, 中山間, 処遇改善, 特定処遇改善) are processed. Each one is matched to
                ' the first 別表 total row with the same first two characters of サービス種類, the same
                ' office and satellite, and the same addition kind. Example: an addition row with
                ' 10 over-limit units and a total row with 5 ends with 15, unless it is a 30日超
                ' row.
                For Each 請求_本体 As c請求_基本 In .予定_提供票リスト
                    If (請求_本体.Is特地加算行や中山間地域行 = True OrElse 請求_本体.Is介護職員処遇改善加算行 = True OrElse 請求_本体.Is介護職員等特定処遇改善加算行 = True) = False Then Continue For
                    For Each 請求_加算 As c請求_基本 In l請求予定
                        If (請求_加算.Is合計行 AndAlso Mid(請求_本体.サービス種類, 1, 2) = Mid(請求_加算.サービス種類, 1, 2) AndAlso 請求_本体.FK_事業所 = 請求_加算.FK_事業所 AndAlso 請求_本体.FK_サテライト = 請求_加算.FK_サテライト) = False Then Continue For
                        If (請求_本体.Is特地加算行 AndAlso 請求_加算.Is特地加算行) = False AndAlso (請求_本体.Is中山間地域_事業所加算行 AndAlso 請求_加算.Is中山間地域_事業所加算行 = True) = False AndAlso (請求_本体.Is中山間地域_利用者加算行 AndAlso 請求_加算.Is中山間地域_利用者加算行 = True) = False AndAlso (請求_本体.Is介護職員処遇改善加算行 AndAlso 請求_加算.Is介護職員処遇改善加算行 = True) = False AndAlso (請求_本体.Is介護職員等特定処遇改善加算行 AndAlso 請求_加算.Is介護職員等特定処遇改善加算行 = True) = False Then Continue For
                        If 請求_本体.Is30日超スケジュール = False Then
                            請求_本体.区分支給限度基準を超える単位数 += 請求_加算.区分支給限度基準を超える単位数
                        End If
                        ' Exit For makes sure only one total row is added per addition row.
                        Exit For
                    Next
                Next
            End If

            If mIsNeed請求計算_実績 Then
                Me.mIsNeed請求計算_実績 = False
                c請求_月単位情報.s_Set訪問看護_２回超スケジュール(.DB月間実績_リスト)

                .Make初期_日割情報(.DB月間実績_リスト, .DB月単位情報_実績)

                For Each o月間DB_データ As c月間DB_データ In .DB月間実績_リスト
                    .Makeサービス種類別スケジュール_リスト追加(.DB月単位情報_実績, o月間DB_データ, en_予実.実績, False, False)
                Next
                For Each m請求実績 As c請求_基本 In .実績_月間スケジュールリスト
                    For Each dr As c月間DB_データ In .DB月間実績_リスト
                        If m請求実績.更新キー = dr.更新キー Then
                            dr.対象_サービスコード = m請求実績.サービスコード
                            dr.対象_サービスコード名称 = m請求実績.サービス名称
                            Exit For
                        End If
                    Next
                Next

                If chk30 = False Then check居宅療養ⅠorⅡの回数(.DB月間実績_リスト)

                Dim is合計行作成 As Boolean = False
                If Isプラン Then
                    is合計行作成 = True
                End If
                .DB月単位情報_実績.Set月単位情報_再設定(.DB月間実績_リスト)
                'リスト作成
                .Makeサービス種類別単位数リスト初期化(.DB月間実績_リスト, .DB月単位情報_実績, .DB単位数管理実績_リスト)
                .Make提供票リスト(en.ソート_請求_基本.画面表示用_時間順_短期系_用具_特地加算, en_予実.実績, FCLib.fc.Is小規模多機能版_認証済み)
                Me.m請求計算情報.実績_提供票リスト = Me.m請求計算情報.実績_提供票リスト

                c画面_請求_医療保険請求.Calc_医療_本体の保険分回数(m請求計算情報.実績_提供票リスト, .DB月単位情報_実績)
                l提供票 = .Make別表リスト(en_予実.実績, is合計行作成, False, False)
                ' This is the same accumulation as in the plan pass, using the actual provision
                ' rows and the actual 別表.
                For Each 請求_本体 As c請求_基本 In .実績_提供票リスト
                    If (請求_本体.Is特地加算行や中山間地域行 = True OrElse 請求_本体.Is介護職員処遇改善加算行 = True OrElse 請求_本体.Is介護職員等特定処遇改善加算行 = True) = False Then Continue For
                    For Each 請求_加算 As c請求_基本 In l提供票
                        If (請求_加算.Is合計行 AndAlso Mid(請求_本体.サービス種類, 1, 2) = Mid(請求_加算.サービス種類, 1, 2) AndAlso 請求_本体.FK_事業所 = 請求_加算.FK_事業所 AndAlso 請求_本体.FK_サテライト = 請求_加算.FK_サテライト) Then
                        Else
                            Continue For
                        End If
                        If (請求_本体.Is特地加算行 AndAlso 請求_加算.Is特地加算行) = False AndAlso (請求_本体.Is中山間地域_事業所加算行 AndAlso 請求_加算.Is中山間地域_事業所加算行 = True) = False AndAlso (請求_本体.Is中山間地域_利用者加算行 AndAlso 請求_加算.Is中山間地域_利用者加算行 = True) = False AndAlso (請求_本体.Is介護職員処遇改善加算行 AndAlso 請求_加算.Is介護職員処遇改善加算行 = True) = False AndAlso (請求_本体.Is介護職員等特定処遇改善加算行 AndAlso 請求_加算.Is介護職員等特定処遇改善加算行 = True) = False Then
                            Continue For
                        End If
                        If (請求_本体.Is30日超スケジュール = False) Then
                            請求_本体.区分支給限度基準を超える単位数 += 請求_加算.区分支給限度基準を超える単位数
                        End If
                        Exit For
                    Next
                Next
            End If

            ' The merge runs only after both passes, so the plan and actual provision lists are
            ' both complete.
            m請求計算情報.提供票データリスト_マージ()

            ' Index 0 pairs the plan provision rows with the plan 別表, and index 1 pairs the actual
            ' rows with the actual 別表.
            Dim a提供票リスト() As List(Of c請求_基本) = {.予定_提供票リスト, .実績_提供票リスト}
            Dim a別表リスト() As List(Of c請求_基本) = {l請求予定, l提供票}
            For i As Integer = 0 To a提供票リスト.Length - 1
                For Each l提供票_本体 As c請求_基本 In a提供票リスト(i)
                    ' Here the match also requires the same 30日超 flag. The addition row takes
                    ' amount slot 0 from the total row, but a 30日超 row instead takes the total's
                    ' over-limit units. Rows marked 福祉用具 are skipped.
                    If (l提供票_本体.Is特地加算行や中山間地域行 = True OrElse l提供票_本体.Is介護職員処遇改善加算行 = True OrElse l提供票_本体.Is介護職員等特定処遇改善加算行 = True) AndAlso l提供票_本体.Is福祉用具 = False Then
                        For Each l提供票_加算 As c請求_基本 In a別表リスト(i)
                            If (l提供票_本体.Is特地加算行 AndAlso l提供票_加算.Is特地加算行) = False AndAlso (l提供票_本体.Is中山間地域_事業所加算行 AndAlso l提供票_加算.Is中山間地域_事業所加算行 = True) = False AndAlso (l提供票_本体.Is中山間地域_利用者加算行 AndAlso l提供票_加算.Is中山間地域_利用者加算行 = True) = False AndAlso (l提供票_本体.Is介護職員処遇改善加算行 AndAlso l提供票_加算.Is介護職員処遇改善加算行 = True) = False AndAlso (l提供票_本体.Is介護職員等特定処遇改善加算行 AndAlso l提供票_加算.Is介護職員等特定処遇改善加算行 = True) = False Then Continue For
                            If (l提供票_加算.Is合計行 AndAlso Mid(l提供票_加算.サービス種類, 1, 2) = Mid(l提供票_本体.サービス種類, 1, 2) AndAlso l提供票_加算.FK_事業所 = l提供票_本体.FK_事業所 AndAlso l提供票_加算.FK_サテライト = l提供票_本体.FK_サテライト AndAlso l提供票_加算.Is30日超スケジュール = l提供票_本体.Is30日超スケジュール) Then
                                l提供票_本体.公費含むサービス単位数_金額(0) = l提供票_加算.公費含むサービス単位数_金額(0)
                                If l提供票_本体.Is30日超スケジュール Then l提供票_本体.公費含むサービス単位数_金額(0) = l提供票_加算.区分支給限度基準を超える単位数
                                Exit For
                            End If
                        Next
                    ElseIf l提供票_本体.Is同一建物減算1or2行 OrElse l提供票_本体.Is共生型行 Then
                        ' Same-building reduction and 共生型 rows take amount slot 0 from the first
                        ' total row with the same service prefix, office, satellite and 30日超 flag.
                        ' With no match, the amount stays unchanged.
                        Dim ta共生型or同一建物減算基礎 = a別表リスト(i).FirstOrDefault(Function(別表行)
                                                                                        Return 別表行.Is合計行 AndAlso Mid(別表行.サービス種類, 1, 2) = Mid(l提供票_本体.サービス種類, 1, 2) AndAlso 別表行.FK_事業所 = l提供票_本体.FK_事業所 AndAlso 別表行.FK_サテライト = l提供票_本体.FK_サテライト AndAlso 別表行.Is30日超スケジュール = l提供票_本体.Is30日超スケジュール
                                                                                    End Function)

                        If ta共生型or同一建物減算基礎 IsNot Nothing Then
                            l提供票_本体.公費含むサービス単位数_金額(0) = ta共生型or同一建物減算基礎.公費含むサービス単位数_金額(0)
                        End If

                    End If

                Next
            Next
            ' Two passes reorder the list so that rows belonging to the preferred office come
            ' first and all others follow, each group keeping its original order. A row's office
            ' comes from the plan row, or from the actual row when the plan side has no office.
            If PropIni.IsDebug提供票画面_指定事業所優先表示 = True Then
                Dim l As New List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行)
                For Each item1 As c請求_利用者情報.提供票_予定と実績_マージ後の１行 In .表示印刷用_提供票リスト
                    Dim cd As String = ""
                    If item1.予定_提供票 IsNot Nothing AndAlso "" <> item1.予定_提供票.FK_事業所 Then
                        cd = item1.予定_提供票.FK_事業所
                    ElseIf item1.実績_提供票 IsNot Nothing AndAlso "" <> item1.実績_提供票.FK_事業所 Then
                        cd = item1.実績_提供票.FK_事業所
                    End If
                    If m提供票_指定表示優先事業所_FK_事業所 = cd Then
                        l.Add(item1)
                    End If
                Next
                For Each item1 As c請求_利用者情報.提供票_予定と実績_マージ後の１行 In .表示印刷用_提供票リスト
                    Dim cd As String = ""
                    If item1.予定_提供票 IsNot Nothing AndAlso "" <> item1.予定_提供票.FK_事業所 Then
                        cd = item1.予定_提供票.FK_事業所
                    ElseIf item1.実績_提供票 IsNot Nothing AndAlso "" <> item1.実績_提供票.FK_事業所 Then
                        cd = item1.実績_提供票.FK_事業所
                    End If
                    If m提供票_指定表示優先事業所_FK_事業所 <> cd Then l.Add(item1)
                Next
                .表示印刷用_提供票リスト = l
            End If

            ' Only the first service type that produces pro-rata messages is reported, and only
            ' its first message is shown before the loop stops. If dialogs are not allowed, every
            ' type is checked but nothing is shown.
            If mIs日割警告メッセージ表示済み = False Then
                For Each o月間_サービス種類 In [Enum].GetValues(GetType(en.月単位_サービス種類))
                    Dim l注意メッセージ_日割 As List(Of String) = m請求計算情報._p予定または実績_月単位情報DBデータ.f_Check日割期間_月単位サービス(
                                                      o月間_サービス種類, m請求計算情報._p予定または実績_月間DBデータ_リスト,
                                                      m請求計算情報.保険証情報, c請求_公費情報.f_Get公費月途中_日付(m請求計算情報.公費リスト, m請求計算情報.請求年月_月初),
                                                      c請求_月単位情報.enチェックオプション_月単位サービス.全てをチェック, Nothing, False)

                    If 0 < l注意メッセージ_日割.Count Then
                        If isメッセージ表示可能 Then
                            Dim mg As New MsgBox_FC(FCLib.fc.d日付関係.和暦YM(m請求計算情報.請求年月_月初, False) & "分 【" & c請求_基本.Getサービス種類名称(o月間_サービス種類, en.Getサービス種類名称_オプション.番号つき, False) & "】" & vbCr & l注意メッセージ_日割(0), MsgBoxStyle.OkOnly, "月間個人予定(実績)", "", "", "閉じる", True)
                            mg.ShowDialog(クライアントForm)
                            Exit For
                        End If
                    End If
                Next
                mIs日割警告メッセージ表示済み = True
            End If

            ' The final display list is passed through this step before the view receives it.
            .表示印刷用_提供票リスト = m請求計算情報.f_do市町村加算行スリム化や通所利用減算行や初期加算行の移動(True, .表示印刷用_提供票リスト)
            Me.クライアントForm.Myビュー_提供票1.利用提供票_予定と実績マージ済み_リスト = .表示印刷用_提供票リスト
            ' Over-limit dates come from the plan 別表 on the plan screen and from the actual 別表
            ' when Is実績 is set.
            Dim l別表 = l請求予定
            If Is実績 Then l別表 = l提供票
            Myビュー_提供票._My単位数超過の翌日List = m請求計算情報.Getサービス種類ごとの単位数超過日List(l別表)
            Myビュー_提供票._My居宅支援事業所_切替り日付1 = m請求計算情報.保険証情報.月内_居宅支援事業所_切替り日付1
            Myビュー_提供票._My居宅支援事業所_切替り日付2 = m請求計算情報.保険証情報.月内_居宅支援事業所_切替り日付2
        End With

        ' Nutrition screening history is built after the With block, for actual when Is実績 is set
        ' and for plan otherwise.
        Dim i栄養スクリーニング日チェック As en_予実 = en_予実.プラン
        If Is実績 Then i栄養スクリーニング日チェック = en_予実.実績
        m請求計算情報.Make栄養スクリーニング_前回算定情報(i栄養スクリーニング日チェック)
    End Sub

    ''' <summary>
    ''' Counts rows whose 対象_サービス種類 converts to 31 or 34 and whose 対象_サービスコード is 1101, 1111 or 1112;
    ''' every other row is skipped.
    ''' </summary>
    Private Function check居宅療養ⅠorⅡの回数(iリスト As List(Of c月間DB_データ)) As Boolean
        Dim cnt_ As Integer = 0
        For Each m在リスト As c月間DB_データ In iリスト
            If 31 = FCLib.fc.ToInt(m在リスト.対象_サービス種類, False) OrElse 34 = FCLib.fc.ToInt(m在リスト.対象_サービス種類, False) Then
                If "1101" = m在リスト.対象_サービスコード OrElse "1111" = m在リスト.対象_サービスコード OrElse "1112" = m在リスト.対象_サービスコード Then
                    cnt_ += 1
                Else
                    Continue For
                End If
            Else
                Continue For
            End If
        Next
        Return False
    End Function

End Class
