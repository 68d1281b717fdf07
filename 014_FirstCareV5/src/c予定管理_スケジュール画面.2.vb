' Refreshes the schedule screen's service-type buttons and handles view-mode switching and
' vertical scrolling. dispボタン_サービス種類 walks the button array with the parallel code and label
' arrays. For each button it works out the effective service code, the enabled state, colours,
' selection and label visibility, and in service-provision mode it may move some buttons into the
' slots of hidden ones. dispサービス種類ボタン_小規模系 then runs on each button and may override Enabled. The
' view-mode handler sets PageNo and mView表示形式 before redrawing, and the scroll handlers keep the
' weekly and monthly top hours in step.
Imports FCLib.CommonConst
Imports FCLib.DB.clsDb
Imports FCLib.DB.Tableltem_
Imports FCLib.MyCalendar_
Imports FCLib.fc

Partial Public Class c予定管理_スケジュール画面
    Inherits c画面_基本

#Region "member ビュー 関連"

    ''' <summary>
    ''' Indexed in parallel with mサービス種類居宅_List, mサービス種類予防_List and mサービス種類LabelList, since the loop
    ''' reads index i from each, so those arrays must be at least as long as this one.
    ''' </summary>
    Private mサービス種類ボタンList As MyButton()
    ''' <summary>
    ''' One label per button at the same index; outside calendar view its Visible follows the
    ''' button's Enabled.
    ''' </summary>
    Private mサービス種類LabelList As System.Windows.Forms.Label()

#End Region


    ''' <summary>
    ''' Recomputes every service-type button from the selected user, the record mode, which
    ''' own-office keys exist per service code, the edition and mode flags, and the current view,
    ''' then runs the small-scale pass on it and repaints it.
    ''' </summary>
    Private Sub dispボタン_サービス種類()
        With クライアントForm

            ' Every array read at index i must line up with this button, or the wrong code, colour
            ' and label are used.
            For i = 0 To mサービス種類ボタンList.Length - 1
                Dim myBtn As MyButton
                myBtn = mサービス種類ボタンList(i)
                Dim サービス種類 As String
                サービス種類 = mサービス種類居宅_List(i)
                Dim ボタンの有効判定 As Boolean
                ボタンの有効判定 = (mSelected利用者Key <> "")

                ' In actual-record mode, buttons are disabled when neither the care nor the
                ' medical monthly actual record exists with a non-empty status.
                If Is実績 Then
                    If ((m請求計算情報.DB月単位情報_実績 Is Nothing) OrElse (m請求計算情報.DB月単位情報_実績.XX_状態 = "")) AndAlso _
                       ((m請求計算情報_医療.DB月単位情報_実績 Is Nothing) OrElse (m請求計算情報_医療.DB月単位情報_実績.状態 = "")) Then
                        ボタンの有効判定 = False
                    End If
                End If

                ' These flags stay False unless the small-scale edition is not authenticated and
                ' the mode is service provision; the inputs do not depend on i, so each pass of
                ' the loop gives the same values.
                Dim is自社に共同生活介護_短期入所のみあり = False
                Dim is自社に福祉用具_介護予防のみあり = False
                Dim is自社に短期入所_介護予防のみあり = False
                Dim is自社に福祉用具_介護予防_短期入所_介護予防なし = False

                If False = fc.Is小規模多機能版_認証済み Then
                    ' 自社分の事業所種別に依っては、小規模多機能以外のボタンをまとめておく
                    If fc.Isサービス提供モード Then

                        ' The four tests check which of codes 71, 72, 74 and 76 have an own-office
                        ' key, and their patterns exclude each other, so at most one flag is set;
                        ' e.g. only 72 non-empty sets the first flag.
                        If mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(71) = "" AndAlso _
                           mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(72) <> "" AndAlso _
                           mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(74) = "" AndAlso _
                           mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(76) = "" Then
                            '短期入所ボタンのみ表示
                            is自社に短期入所_介護予防のみあり = True
                        End If

                        If mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(72) = "" AndAlso _
                           mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(74) = "" AndAlso _
                           mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(76) = "" AndAlso _
                           mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(71) <> "" Then
                            '介護予防福祉用具ボタンのみ表示
                            is自社に福祉用具_介護予防のみあり = True
                        End If

                        If mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(71) = "" AndAlso _
                           mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(72) = "" AndAlso _
                           mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(74) = "" AndAlso _
                           mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(76) <> "" Then
                            is自社に共同生活介護_短期入所のみあり = True
                        End If

                        If mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(71) = "" AndAlso _
                           mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(72) = "" AndAlso _
                           mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(74) = "" AndAlso _
                           mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(76) = "" Then
                            is自社に福祉用具_介護予防_短期入所_介護予防なし = True
                        End If

                    End If
                End If

                Dim btn短期入所_介護予防か As Boolean

                btn短期入所_介護予防か = False

                With myBtn
                    If fc.Is小規模多機能版_認証済み Then
                        ' Name-derived code: Mid(name, len-1, 2) takes the last two characters, so
                        ' btn種類_73_21 yields "21"; code "21", or the listed buttons under "73",
                        ' mark the button for the weekly-view exception further down.
                        If ((サービス種類 = "73") Or (サービス種類 = "75")) Then

                            サービス種類 = Mid(myBtn.Name, myBtn.Name.Length - 1, 2)

                            Select Case サービス種類
                                Case "73"
                                    If myBtn.Equals(クライアントForm.btn種類_73_73) OrElse _
                                     myBtn.Equals(クライアントForm.btn種類_73_21) OrElse _
                                     myBtn.Equals(クライアントForm.btn種類_73_22) Then
                                        btn短期入所_介護予防か = True
                                    End If
                                Case "21"
                                    btn短期入所_介護予防か = True
                            End Select
                        End If
                    End If

                    ' Colours are looked up by the effective code, so a name-derived code can give
                    ' a colour different from the list entry.
                    Dim 色_普通枠色 As System.Drawing.Color
                    Dim 色_光陰 As System.Drawing.Color
                    Dim 色_影 As System.Drawing.Color

                    色_普通枠色 = PropIni_.SS_FaceColor(サービス種類, FCLib.en.定義_透明度.不透明, False)
                    色_影 = PropIni_.SS_DarkShadowColor(サービス種類, FCLib.en.定義_透明度.不透明, False)
                    色_光陰 = PropIni_.SS_BrightShadowColor(サービス種類, FCLib.en.定義_透明度.不透明, False)
                    Dim is月初実績_許可状態 As Boolean

                    ' Calendar view disables every button outright and paints it with its service
                    ' colours and grey text; labels and selection state are left as they were.
                    If (mView表示形式 = en.View表示形式.カレンダー) Then
                        .Enabled = False
                        ._My無効_表面色 = 色_普通枠色
                        ._My無効_左上枠色 = 色_影
                        ._My無効_右下枠色 = 色_光陰
                        ._My無効_文字色 = Color.FromArgb(160, 160, 160)

                        ' Code 13 also disables the medical-expense detail button, but only when
                        ' it is visible.
                        If サービス種類 = "13" Then
                            If クライアントForm.btn_療養費明細情報.Visible Then
                                クライアントForm.btn_療養費明細情報.Enabled = False
                            End If
                        End If
                    Else

                        ' Permission starts true when either the care or the prevention code at
                        ' index i (the list values, not the name-derived code) has an own-office
                        ' key.
                        If (mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(mサービス種類居宅_List(i)) = "") AndAlso _
                       (mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(mサービス種類予防_List(i)) = "") _
                       Then
                            '居宅も予防の自社情報がない
                            is月初実績_許可状態 = False
                        Else
                            is月初実績_許可状態 = True

                        End If
                        '居宅支援モードの場合、小規模多機能を利用できない場合には、触れない
                        'base支援モードの場合でも、小規模多機能を利用している人がいるとき
                        'という状態にあわせ、例外的に自社にない場合でも有効にしておく
                        If fc_.Is複合型サービス版_認証済み Then
                            ' Under the composite edition this replaces the result above:
                            ' permission depends only on whether code 77 has an own-office key.
                            is月初実績_許可状態 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(77) <> ""
                        End If

                        ' In service-provision mode, an own-office key for codes 76, 72, 71 or 15
                        ' grants permission whatever the earlier checks gave; for 76, 72 and 71
                        ' the button also takes over another button's slot, and that button is
                        ' hidden.
                        If fc.Isサービス提供モード Then
                            '共同生活介護+短期入所生活介護という場合もあり
                            If サービス種類 = "76" Then

                                ' A button with code 76 moves into the 73 slot (Left and Top), and
                                ' its unit label takes the 73 label's position.
                                If mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(76) <> "" Then
                                    '無条件に利用できる
                                    'クライアントなので、小規模な人のではない点のみ
                                    is月初実績_許可状態 = True
                                    クライアントForm.btn種類_73.Visible = False
                                    クライアントForm.btn種類_76.Visible = True
                                    クライアントForm.btn種類_76.Left = クライアントForm.btn種類_73.Left
                                    クライアントForm.btn種類_76.Top = クライアントForm.btn種類_73.Top
                                    クライアントForm.lbl単位数_76.Location = クライアントForm.lbl単位数_73.Location
                                End If
                            End If
                            If サービス種類 = "72" Then
                                '共同生活介護+短期入所生活介護という場合もあり
                                If (mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(72) <> "") OrElse _
                                   (mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(74) <> "") Then
                                    '無条件に利用できる
                                    'クライアントなので、小規模な人のではない点のみ
                                    is月初実績_許可状態 = True

                                    ' A button with code 72 goes to the 73 slot when only 72 is
                                    ' present or 76 has no key (only Left is copied for the
                                    ' button); otherwise it replaces button 38 at its full
                                    ' location.
                                    If is自社に短期入所_介護予防のみあり OrElse _
                                        mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(76) = "" Then
                                        クライアントForm.btn種類_73.Visible = False
                                        クライアントForm.btn種類_72.Visible = True
                                        クライアントForm.btn種類_72.Left = クライアントForm.btn種類_73.Left
                                        クライアントForm.lbl単位数_72.Location = クライアントForm.lbl単位数_73.Location
                                    Else
                                        クライアントForm.btn種類_38.Visible = False
                                        クライアントForm.btn種類_72.Visible = True
                                        クライアントForm.btn種類_72.Location = クライアントForm.btn種類_38.Location
                                        クライアントForm.lbl単位数_72.Location = クライアントForm.lbl単位数_38.Location
                                    End If
                                End If
                            End If
                            If サービス種類 = "71" Then
                                If (mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(71) <> "") Then

                                    is月初実績_許可状態 = True

                                    ' A button with code 71 takes the 73 slot (Left only) when
                                    ' only 71 is present; otherwise it replaces button 23.
                                    If is自社に福祉用具_介護予防のみあり Then
                                        クライアントForm.btn種類_73.Visible = False
                                        クライアントForm.btn種類_71.Visible = True
                                        クライアントForm.btn種類_71.Left = クライアントForm.btn種類_73.Left
                                    Else
                                        クライアントForm.btn種類_23.Visible = False
                                        クライアントForm.btn種類_71.Visible = True
                                        クライアントForm.btn種類_71.Location = クライアントForm.btn種類_23.Location
                                    End If
                                End If
                            End If

                            If サービス種類 = "15" Then
                                ' Code 15 is permitted by an own-office key for either 15 or 78.
                                If (mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(15) <> "") OrElse _
                                   (mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(78) <> "") Then

                                    is月初実績_許可状態 = True

                                End If
                            End If

                        ElseIf fc.Is居宅支援モード Then
                            If サービス種類 = "73" Then

                                If is自社に短期入所_介護予防のみあり Then
                                    クライアントForm.btn種類_73.Visible = True
                                    クライアントForm.btn種類_72.Visible = False
                                End If

                                If is自社に短期入所_介護予防のみあり Then
                                    クライアントForm.btn種類_73.Visible = True
                                    クライアントForm.btn種類_71.Visible = False
                                End If

                            End If
                        End If

                        ボタンの有効判定 = ボタンの有効判定 AndAlso _
                               (fc.Is居宅支援モード OrElse is月初実績_許可状態)
                        ' Final state: user selected, the actual-record check passed, and either
                        ' home-support mode or permission; e.g. service mode with no own key for
                        ' the codes gives False, which paints the face white.
                        If False = ボタンの有効判定 Then
                            If fc.Isサービス提供モード Then
                                色_普通枠色 = Color.White
                                色_影 = Color.White
                                色_光陰 = Color.FromArgb(160, 160, 160)
                            End If
                        End If


                        ' This disabled colour set is stored even when the button ends up enabled,
                        ' so it applies if a later pass disables it.
                        .Enabled = ボタンの有効判定

                        ._My無効_表面色 = 色_普通枠色
                        ._My無効_左上枠色 = 色_影
                        ._My無効_右下枠色 = 色_光陰

                        ._My無効_文字色 = Color.FromArgb(160, 160, 160)
                        ' Codes 17, 21, 22, 23 and 38, and the buttons flagged above, are disabled
                        ' in weekly view even when otherwise allowed.
                        If サービス種類 = "17" OrElse _
                           サービス種類 = "21" OrElse _
                           サービス種類 = "22" OrElse _
                           サービス種類 = "23" OrElse _
                           サービス種類 = "38" OrElse _
                           btn短期入所_介護予防か Then

                            myBtn.Enabled = ボタンの有効判定 AndAlso mView表示形式 <> en.View表示形式.スケジュール週間

                            ' A flagged button whose effective code is "21" is re-enabled after
                            ' the weekly-view rule, so it stays usable in weekly view when
                            ' ボタンの有効判定 holds.
                            If btn短期入所_介護予防か AndAlso "21" = サービス種類 Then
                                If ボタンの有効判定 Then
                                    .Enabled = True
                                End If
                            End If
                        End If
                        ' Reflects Enabled as set up to here; the small-scale pass below can
                        ' change Enabled without updating the label.
                        Me.mサービス種類LabelList(i).Visible = .Enabled

                        ' Normal state uses the same two shade colours as disabled, in swapped
                        ' corners.
                        ._My通常_左上枠色 = 色_光陰
                        ._My通常_右下枠色 = 色_影

                        ' Selected when the effective (possibly name-derived) code equals the
                        ' current mサービス種類.
                        ._MyIs選択状態 = (サービス種類 = mサービス種類)
                        If サービス種類 = "13" Then
                            If クライアントForm.btn_療養費明細情報.Visible Then
                                クライアントForm.btn_療養費明細情報.Enabled = ボタンの有効判定
                            End If
                        End If
                    End If
                End With

                ' Runs in every view, though it exits at once in calendar view, and can override
                ' Enabled set above.
                dispサービス種類ボタン_小規模系(myBtn)

                ' Repaints so the colour and state changes show immediately.
                myBtn.Refresh()

            Next

            ' The other-company button is hidden by default and shown below only when the
            ' small-scale conditions all hold.
            .btn種類_他社_73.Visible = False

            If fc.Is小規模多機能版_認証済み Then
                If fc.Is居宅支援モード Then
                    If .btn種類_73.Visible Then
                        Dim 保険証情報 As cCashHokensyo

                        保険証情報 = mCashManager.Get利用者情報(mSelected利用者Key).GetHokensyoInf(m請求計算情報.請求年月_月初, False, "")
                        ' Checked only in the small-scale edition, in home-support mode, with the
                        ' 73 button visible; the insurance data of the billing month's first day
                        ' decides whether other-company use is also self-managed.
                        If 保険証情報.Is小規模多機能系_他社分も自社給付管理(m請求計算情報.保険証情報.Is月途中_自他小規模) Then
                            Dim 有効日数 As Integer

                            有効日数 = 0

                            Dim 支援事業所名 As String
                            Dim サービスTea_名 As String

                            Dim 居宅サービスTea_名 As String

                            ' The office lookup uses code "77" under the composite edition,
                            ' otherwise "73".
                            If fc_.Is複合型サービス版_認証済み Then
                                居宅サービスTea_名 = "77"
                            Else
                                居宅サービスTea_名 = "73"
                            End If

                            ' Distinct skips repeated office numbers, and the loop stops at the
                            ' first one that resolves to a non-empty office name; 有効日数 only serves
                            ' as a found flag (0 or 1).
                            For Each v In (From i In m請求計算情報.保険証情報.月内_居宅支援事業所マップ Distinct)
                                支援事業所名 = ""
                                サービスTea_名 = ""

                                mCashManager.Get_サービス事業所情報_JigyosyoNo(居宅サービスTea_名, v, 支援事業所名, サービスTea_名, False, "", "", True)
                                If 支援事業所名 <> "" Then
                                    有効日数 = 1
                                    Exit For
                                End If
                            Next
                            .btn種類_他社_73.Visible = (有効日数 > 0)
                            ' Placed at the same horizontal position as the 73 button.
                            .btn種類_他社_73.Left = .btn種類_73.Left
                        End If
                    End If
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Second pass for small-scale and composite editions that sets Enabled for specific buttons;
    ''' it does nothing in calendar view, in other editions, or in actual-record mode without a
    ''' monthly record main key.
    ''' </summary>
    Private Sub dispサービス種類ボタン_小規模系(iサービス種類ボタン As MyButton)
        If mView表示形式 = en.View表示形式.カレンダー Then
            Exit Sub
        End If

        If fc.Is小規模多機能版_認証済み = False Then

            If False = fc_.Is複合型サービス版_認証済み Then
                Exit Sub
            End If
        End If

        If Me.Is実績 Then
            If (m請求計算情報.DB月単位情報_実績 Is Nothing) OrElse _
               (m請求計算情報.DB月単位情報_実績.PK_XXメイン = "") Then
                Exit Sub
            End If
        End If


        With クライアントForm
            ' A positive support-office switch date in the month enables the button outright, even
            ' one the first pass disabled, except the two listed buttons in weekly view.
            If 0 < m請求計算情報.保険証情報.月内_居宅支援事業所_切替り日付1 Then

                If mView表示形式 = en.View表示形式.スケジュール週間 AndAlso _
                    (iサービス種類ボタン.Equals(.btn種類_73_22) OrElse _
                     iサービス種類ボタン.Equals(.btn種類_17)) Then
                    iサービス種類ボタン.Enabled = False
                Else
                    iサービス種類ボタン.Enabled = True
                End If
            Else
                ' With no switch date only specific buttons are disabled here; all others keep the
                ' state from the first pass.
                If fc.Is居宅支援モード Then
                    '他社分の場合
                    If (iサービス種類ボタン.Equals(.btn種類_73_22)) Then
                        iサービス種類ボタン.Enabled = False
                    End If
                ElseIf fc.Isサービス提供モード Then
                    ' The self-managed user loses only the 73_22 button; another company's user
                    ' loses the 73 group buttons.
                    If (m請求計算情報.保険証情報.Is自社の利用者) Then
                        If (iサービス種類ボタン.Equals(.btn種類_73_22)) Then
                            ' 自社分の小規模では、登録は行わない
                            iサービス種類ボタン.Enabled = False
                        End If

                    Else
                        '他社分の場合
                        If (iサービス種類ボタン.Equals(.btn種類_73) OrElse _
                            iサービス種類ボタン.Equals(.btn種類_73_73) OrElse _
                            iサービス種類ボタン.Equals(.btn種類_73_11) OrElse _
                            iサービス種類ボタン.Equals(.btn種類_73_13) OrElse _
                            iサービス種類ボタン.Equals(.btn種類_73_15) OrElse _
                            iサービス種類ボタン.Equals(.btn種類_73_21) _
                            ) Then
                            ' 他社分の選択は行わない
                            iサービス種類ボタン.Enabled = False
                        End If

                    End If
                End If
            End If

        End With
    End Sub

    ''' <summary>
    ''' Chooses the view from a substring of the clicked button's name, tested in the order 週間, 月間,
    ''' 提供票, カレ, so the first match wins; with no match the mode and PageNo stay unchanged, but the
    ''' screen is still redrawn.
    ''' </summary>
    Private Sub クライアントForm_Set表示形式_モード(sender As Object, e As System.EventArgs)
        Dim ボタン As MyButton

        ボタン = CType(sender, MyButton)

        If InStr(ボタン.Name, "週間") > 0 Then
            PageNo = 0
            mView表示形式 = en.View表示形式.スケジュール週間

        ElseIf InStr(ボタン.Name, "月間") > 0 Then
            PageNo = 1
            mView表示形式 = en.View表示形式.スケジュール月間

        ElseIf InStr(ボタン.Name, "提供票") > 0 Then
            PageNo = 2
            mView表示形式 = en.View表示形式.提供票
            ' Billing is recalculated on entering the provision-sheet view only when a preferred
            ' office key is set.
            If "" <> m提供票_指定表示優先事業所_FK_事業所 Then
                calc請求計算(True)
            End If
        ElseIf InStr(ボタン.Name, "カレ") > 0 Then
            PageNo = 3
            mView表示形式 = en.View表示形式.カレンダー
        End If

        ' Button states are redrawn before the view so they match the new mode.
        dispボタン_View表示形式()

        ' The flag forces dispViewMain to rebuild instead of reusing the current view.
        mIsNeedRefreshView = True
        dispViewMain()
    End Sub

    Private Sub クライアントForm_ビュー_行スクロール(sender As Object, topIndex As Integer)
        '' ビューを 縦 にスクロールさせる。 引数は、 Gapped_CellView の RowHeader 部で操作したスクロールの行数。
        '' CellView の表示部もそれに呼応してスクロールする。
        ''  スクロール幅は、すべてのビューにて、  時間１コマ分のセルとする。
        '' topIndex は、現在表示されている Gapped_CellView の行番号。
        '' RowHeader のスクロールのために使われる。

        Select Case mView表示形式
            Case en.View表示形式.スケジュール週間
                ' topIndex is halved; CInt rounds half to even, so 5 gives 2 and 7 gives 4.
                mView週間_Top時間 = CInt(topIndex / 2)
                クライアントForm.picゲージ_24時間.Refresh()
                '' 週間 View：表示用スケジュールリスト を再作成  引数 v は dispView週間() で同値に変わるので、実質無意味。
                '' つまり、すべて 表示用スケジュールリスト を参照する
                dispView週間(クライアントForm.My週間ビュー1._My表示ViewManager.表示用スケジュールリスト)
                ' The monthly top is kept in step but capped at 8, e.g. a weekly top of 10 sets
                ' the monthly top to 8.
                mView月間_Top時間 = Math.Min(8, mView週間_Top時間)
            Case en.View表示形式.スケジュール月間
                ' The same cap of 8 applies to the monthly view's own scroll, and the weekly top
                ' then copies the monthly value.
                mView月間_Top時間 = Math.Min(8, topIndex)
                クライアントForm.picゲージ_24時間.Refresh()
                '' 月間 View：表示用スケジュールリスト を再作成　引数 v は dispView月間() で同値に変わるので、実質無意味。
                '' つまり、すべて 表示用スケジュールリスト を参照する
                dispView月間(クライアントForm.My月間_スケジュールビュー1._My表示ViewManager.表示用スケジュールリスト)
                mView週間_Top時間 = mView月間_Top時間
        End Select
    End Sub
    ''' <summary>
    ''' Ignores sender and topIndex and rebuilds the short-stay and equipment rows from the monthly
    ''' view's display list.
    ''' </summary>
    Private Sub クライアントForm_短期系と福祉用具の行スクロール(sender As Object, topIndex As Integer)
        '' 表示用スケジュールリスト を再作成
        dispView月間_短期系と福祉用具(クライアントForm.My月間_スケジュールビュー1._My表示ViewManager.表示用スケジュールリスト)
    End Sub
End Class
