' Rebuilds the welfare equipment service plan screen into its third-edition layout. It reorders
' the tab pages, resizes the list tables, sets new captions, repositions the body-condition rows
' and hides the controls that layout no longer uses. Radio groups whose stored value in mData is
' empty are unchecked by SetTabStop, which also makes their first option a tab stop. Event_値変更
' then takes the other options out of the tab order once one is checked. The setControl overloads
' always switch Enabled and Visible together, and they move a control only when it is being shown.
Option Explicit On

Partial Public Class cサービス計画_提供サービス計画書_福祉用具
    Inherits Abstract画面_基本_計画書関連

    ''' <summary>
    ''' 3版のシート構成に変更する
    ''' </summary>
    Private Sub makeThirdEditionScreen()

        With クライアントForm
            ' Control locations inside an auto-scrolling panel are relative to its current scroll
            ' offset, so scrolling back to the origin first makes the absolute Y values below land
            ' where intended.
            Dim savePos As System.Drawing.Point = New Point(0, 0)
            .pnl身体状況ADL.AutoScrollPosition = savePos
            ' Reordering pages can change the selection, so the current page is kept here and
            ' restored once the tab order is final.
            Dim tabPage = .Tab福祉用具計画書.SelectedTab
            '福祉用具使用目標タブ削除
            If .Tab福祉用具計画書.TabPages.Contains(.Tab福祉用具利用目標) Then
                .Tab福祉用具計画書.TabPages.Remove(.Tab福祉用具利用目標)
            End If

            '意欲意向タブ追加
            If Not .Tab福祉用具計画書.TabPages.Contains(.Tab意欲意向) Then
                ' Each insert is guarded by Contains, so running this again does not add a page
                ' twice.
                .Tab福祉用具計画書.TabPages.Insert(4, .Tab意欲意向)
            End If
            '住環境タブの位置を変える
            If .Tab福祉用具計画書.TabPages.Contains(.Tab住環境) Then
                ' Removing first guarantees that the check below succeeds, so the page always ends
                ' up at index 6 wherever it was before.
                .Tab福祉用具計画書.TabPages.Remove(.Tab住環境)
            End If
            If Not .Tab福祉用具計画書.TabPages.Contains(.Tab住環境) Then
                .Tab福祉用具計画書.TabPages.Insert(6, .Tab住環境)
            End If
            If Not .Tab福祉用具計画書.TabPages.Contains(.Tab必要な理由) Then
                .Tab福祉用具計画書.TabPages.Insert(7, .Tab必要な理由)
            End If
            If Not .Tab福祉用具計画書.TabPages.Contains(.Tab提案福祉用具) Then
                .Tab福祉用具計画書.TabPages.Insert(8, .Tab提案福祉用具)
            End If
            '課題タブの位置を変える
            If .Tab福祉用具計画書.TabPages.Contains(.Tab課題目標) Then
                .Tab福祉用具計画書.TabPages.Remove(.Tab課題目標)
            End If
            If Not .Tab福祉用具計画書.TabPages.Contains(.Tab課題目標) Then
                .Tab福祉用具計画書.TabPages.Insert(9, .Tab課題目標)
            End If
            '課題目標一覧
            .Tbl課題と目標一覧.ColumnStyles(0).Width = 671
            .Pnl課題と目標一覧.Width = 946
            '選定福祉用具一覧の幅を入力項目に合わせる
            .Tbl選定福祉用具一覧.ColumnStyles(0).Width = 719
            .Pnl選定福祉用具一覧.Width = 946
            .Tbl福祉用具が必要な理由一覧.ColumnStyles(0).Width = 461
            .Pnl福祉用具が必要な理由一覧.Width = 946
            .Tbl提案福祉用具一覧.ColumnStyles(0).Width = 598
            .Pnl提案福祉用具一覧.Width = 946

            ' If the remembered page was removed above, such as the usage-goal page, selection
            ' falls back to the first tab.
            If .Tab福祉用具計画書.Contains(tabPage) Then
                .Tab福祉用具計画書.SelectedTab = tabPage
            Else
                .Tab福祉用具計画書.SelectedIndex = 0
            End If
            '福祉用具専門相談員名
            .grp福祉用具専門相談員.Text = "福祉用具専門相談員名"
            .lblTitle1.Text = "※福祉用具サービス計画書は、"
            .lblTitle2.Text = "『一般社団法人　全国福祉用具専門相談員協会』"
            .lblTitle3.Text = "「ふくせん福祉用具サービス計画書」"
            .lblTitle4.Text = "「ふくせんモニタリングシート」に準拠しています。"
            '介護度ラベル
            .lbl介護度.Text = "要介護度"
            '居宅介護支援事業所名
            .lbl居宅介護支援事業所名.Text = "居宅介護支援事業所名"
            'FAX・携帯電話入力を不可
            .lblFAX.Visible = False
            ' The second phone box is both hidden and disabled, so it cannot receive focus or
            ' input.
            .MyTel2.Visible = False
            .MyTel2.Enabled = False

            '◆身体状況
            setControl(.lbl寝返り, X_身体状況_Label, 70, True)
            setControl(.p_寝返り, X_身体状況_Panel, 65, True)
            ' This overload only shows the partial-assist option; it does not move it.
            setControl(.rb_寝返り_一部介助, True)
            setControl(.lbl起き上がり, X_身体状況_Label, 95, True)
            setControl(.p_起き上がり, X_身体状況_Panel, 90, True)
            setControl(.rb_起き上がり_一部介助, True)
            setControl(.lbl立ち上がり, X_身体状況_Label, 120, True)
            setControl(.p_立ち上がり, X_身体状況_Panel, 115, True)
            setControl(.rb_立ち上がり_一部介助, True)
            setControl(.lbl移乗, X_身体状況_Label, 145, True)
            setControl(.p_移乗, X_身体状況_Panel, 140, True)
            setControl(.lbl座位, X_身体状況_Label, 170, True)
            setControl(.p_座位, X_身体状況_Panel, 165, True)
            setControl(.lbl屋内歩行, X_身体状況_Label, 195, True)
            setControl(.p_屋内歩行, X_身体状況_Panel, 190, True)
            setControl(.lbl屋外歩行, X_身体状況_Label, 220, True)
            setControl(.pnl屋外歩行, X_身体状況_Panel, 215, True)
            setControl(.lbl移動, X_身体状況_Label, 245, True)
            setControl(.p_移動, X_身体状況_Panel, 240, True)
            setControl(.lbl排泄, X_身体状況_Label, 270, True)
            setControl(.p_排泄, X_身体状況_Panel, 265, True)
            setControl(.lbl入浴, X_身体状況_Label, 295, True)
            setControl(.p_入浴, X_身体状況_Panel, 290, True)
            setControl(.lbl食事, X_身体状況_Label, 320, True)
            setControl(.pnl食事, X_身体状況_Panel, 315, True)
            setControl(.lbl更衣, X_身体状況_Label, 345, True)
            setControl(.pnl更衣, X_身体状況_Panel, 340, True)
            setControl(.lbl意思の伝達, X_身体状況_Label, 370, True)
            setControl(.pnl意思の伝達, X_身体状況_Panel, 365, True)
            setControl(.lbl視覚聴覚, X_身体状況_Label, 410, True)
            setControl(.txt身体状況ADL_視覚聴覚, X_身体状況_Panel, 405, True)
            setControl(.lbl疾病, X_身体状況_Label, 450, True)
            setControl(.txt身体状況ADL_疾病, X_身体状況_Panel, 445, True)
            '麻痺
            .lbl麻痺.Text = "麻痺・筋力低下"
            setControl(.lbl麻痺, X_身体状況_Label, 490, True)
            setControl(.txt身体状況ADL_麻痺, X_身体状況_Panel, 485, True)

            '日常生活自立度等
            .grp日常生活自立度判定基準.Location = New Point(X_身体状況_Label, 530)
            .grp日常生活自立度判定基準.Enabled = True
            .grp日常生活自立度判定基準.Visible = True

            setControl(.lbl特記事項, X_身体状況_Label, 650, True)
            setControl(.txt身体状況ADL_特記事項, X_身体状況_Panel, 645, True)

            ' Hidden controls keep their old location, because setControl ignores x and y when
            ' hiding.
            setControl(.lbl歩行, 0, 0, False)
            setControl(.p_歩行, 0, 0, False)
            setControl(.lblその他, 0, 0, False)
            setControl(.txt身体状況ADL_その他, 0, 0, False)

            'リリース
            If mData.身体状況ADL_寝返り = "" Then SetTabStop(.p_寝返り)
            If mData.身体状況ADL_起き上がり = "" Then SetTabStop(.p_起き上がり)
            If mData.身体状況ADL_立ち上がり = "" Then SetTabStop(.p_立ち上がり)
            If mData.身体状況ADL_移乗 = "" Then SetTabStop(.p_移乗)
            If mData.身体状況ADL_座位 = "" Then SetTabStop(.p_座位)
            If mData.身体状況ADL_屋内歩行 = "" Then SetTabStop(.p_屋内歩行)
            If mData.身体状況ADL_屋外歩行 = "" Then SetTabStop(.pnl屋外歩行)
            If mData.身体状況ADL_移動 = "" Then SetTabStop(.p_移動)
            If mData.身体状況ADL_排泄 = "" Then SetTabStop(.p_排泄)
            If mData.身体状況ADL_入浴 = "" Then SetTabStop(.p_入浴)
            If mData.身体状況ADL_食事 = "" Then SetTabStop(.pnl食事)
            If mData.身体状況ADL_更衣 = "" Then SetTabStop(.pnl更衣)
            If mData.身体状況ADL_意思の伝達 = "" Then SetTabStop(.pnl意思の伝達)

            '家族状況
            .lbl本人との続柄.Text = "利用者との続柄"

            .lbl相談内容.Text = "相談内容"
            setControl(.gb_家族主介護者, 15, 21, True)
            setControl(.grp他のサービス利用状況, 15, X_身体状況_Panel, True)
            setControl(.gb_利用福祉用具, 15, 195, True)
            setControl(.gb_特記事項, 15, 290, True)

            setControl(.gb_自立度, 0, 0, False)
            setControl(.gb_本人の気持ち, 0, 0, False)
            '福祉用具が必要な状態
            .lbl特記事項_注意.Visible = True
            ' Sets the keyboard order of the four visible groups on this page.
            .gb_家族主介護者.TabIndex = 1
            .grp他のサービス利用状況.TabIndex = 2
            .gb_利用福祉用具.TabIndex = 3
            .gb_特記事項.TabIndex = 4
            '利用者の意欲意向
            setControl(.gb_利用者の意欲意向, 15, 15, True)
            .gp_居住サービス計画_本人家族生活意向.Text = "利用者及び家族の生活に対する意向"
            .lbl居住サービス計画_本人.Text = "利用者"
            .lbl居住サービス計画_家族.Text = "家族"

            '生活全般の解決すべき課題
            setControl(.gb_生活全般の解決すべき課題, 0, 0, False)

            'リリース
            If mData.ご本人の気持ち_確認状態 = "" Then Me.SetTabStop(.p_本人の気持ち_new)
            If mData.住環境_住居 = "" Then Me.SetTabStop(.p_住居)
            If mData.住環境_エレベーター_有無 = "" Then Me.SetTabStop(.p_エレベーター有無)
            If mData.お話を伺った人 = "" Then Me.SetTabStop(.p_お話を伺った人)
            If mData.確認手段 = "" Then Me.SetTabStop(.p_確認手段)
            If mData.身体状況ADLの変化_有無 = "" Then Me.SetTabStop(.p_身体状況ADLの変化)
            If mData.介護環境1の変化_有無 = "" Then Me.SetTabStop(.p_介護環境1の変化)
            If mData.意欲意向等の変化_有無 = "" Then Me.SetTabStop(.p_意欲意向等の変化)
            If mData.介護環境2の変化_有無 = "" Then Me.SetTabStop(.p_介護環境2の変化)
            If mData.見直しの必要性_有無 = "" Then Me.SetTabStop(.p_見直しの必要性)
            setControl(.pnl課題目標, 0, 0, True)
            setControl(.pnl必要な理由, 0, 0, True)
            setControl(.pnl提案福祉用具, 0, 0, True)
            .grp納入予定日.Enabled = False
            .grp納入予定日.Visible = False
            .Btn提案福祉用具取り込み.Visible = True
            setControl(.txt福祉用具利用目標, 0, 0, False)
            '説明日等
            .txt留意点.Enabled = False
            .txt留意点.Visible = False
            .txt留意点.Text = ""
            .txt留意事項_New.Enabled = True
            .txt留意事項_New.Visible = True
            .grp説明日.Enabled = True
            .grp説明日.Visible = True
            .grp説明担当者名.Enabled = True
            .grp説明担当者名.Visible = True
            ' cnt counts matched item names, and the loop exits after the second match. Both
            ' lengths are only updated when each name appears once in ItemList.
            Dim cnt = 0
            For Each itm In mData.ItemList
                If itm.DB_項目名 = "ご本人の気持ち_内容" Then
                    itm.DB_長さ = 384  '文字数が増えるのでDBの長さを変える
                    cnt += 1
                ElseIf itm.DB_項目名 = "留意点" Then
                    itm.DB_長さ = 1296  '文字数が増えるのでDBの長さを変える
                    cnt += 1
                End If
                If cnt > 1 Then Exit For
            Next

            ' Each limit is exactly half the DB length set above: 384 / 2 = 192 and 1296 / 2 =
            ' 648.
            .txt_意欲意向_ご本人の気持ち_内容.MaxLength = 192
            .txt留意事項_New.MaxLength = 648
            .lbl提案福祉用具の注意点.Visible = True
            .lbl選定福祉用具の注意点.Visible = True
        End With
    End Sub

    ''' <summary>
    ''' コントロール配下のコントロールのTabStopを初期化する(TabIndexが0であれば)
    ''' </summary>
    ''' <param name="pnl">処理対象のコントロール</param>
    Private Sub SetTabStop(ByRef pnl As Panel)
        ' Only radio buttons that are direct children of pnl are handled. Every one of them is
        ' unchecked, but TabStop is set to True only on the one with TabIndex 0; the others keep
        ' their current TabStop.
        For Each ctrl As Control In pnl.Controls
            If TypeOf ctrl Is RadioButton Then
                CType(ctrl, RadioButton).Checked = False
                If CType(ctrl, RadioButton).TabIndex = 0 Then
                    CType(ctrl, RadioButton).TabStop = True
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' コントロールの値を更新した
    ''' </summary>
    Public Overrides Sub Event_値変更(sender As Object, e As EventArgs)
        ' The base handler runs first. Unchecking a button, or checking one whose parent is not a
        ' Panel, leaves TabStop unchanged.
        MyBase.Event_値変更(sender, e)
        If TypeOf sender Is RadioButton Then
            Dim tRadioButton = CType(sender, RadioButton)
            Dim pnl = tRadioButton.Parent
            If tRadioButton.Checked AndAlso TypeOf pnl Is Panel Then
                ' Removing the siblings from the tab order means Tab enters the group at the
                ' checked option only. The checked button's own TabStop is left unchanged here.
                For Each ctrl As Control In pnl.Controls
                    If TypeOf ctrl Is RadioButton AndAlso Not ctrl.Equals(tRadioButton) Then
                        CType(ctrl, RadioButton).TabStop = False
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' The location is applied only when the control is shown, so callers that hide a control can
    ''' pass 0, 0.
    ''' </summary>
    Private Overloads Sub setControl(ByRef control As System.Windows.Forms.Label, x As Integer, y As Integer, enabledAndVisible As Boolean)
        control.Enabled = enabledAndVisible
        control.Visible = enabledAndVisible
        If enabledAndVisible Then control.Location = New Point(x, y)
    End Sub

    Private Overloads Sub setControl(ByRef control As System.Windows.Forms.Panel, x As Integer, y As Integer, enabledAndVisible As Boolean)
        control.Enabled = enabledAndVisible
        control.Visible = enabledAndVisible
        If enabledAndVisible Then control.Location = New Point(x, y)
    End Sub

    Private Overloads Sub setControl(ByRef control As System.Windows.Forms.TextBox, x As Integer, y As Integer, enabledAndVisible As Boolean)
        control.Enabled = enabledAndVisible
        control.Visible = enabledAndVisible
        If enabledAndVisible Then control.Location = New Point(x, y)
    End Sub

    ''' <summary>
    ''' The radio-button overload takes no coordinates and leaves the button where the designer
    ''' placed it.
    ''' </summary>
    Private Overloads Sub setControl(ByRef control As MyRadioButton, enabledAndVisible As Boolean)
        control.Enabled = enabledAndVisible
        control.Visible = enabledAndVisible
    End Sub

    ''' <summary>
    ''' Group boxes follow the same rule: they are moved only when shown, and hidden ones keep their
    ''' previous location.
    ''' </summary>
    Private Overloads Sub setControl(ByRef control As System.Windows.Forms.GroupBox, x As Integer, y As Integer, enabledAndVisible As Boolean)
        control.Enabled = enabledAndVisible
        control.Visible = enabledAndVisible
        If enabledAndVisible Then control.Location = New Point(x, y)
    End Sub

End Class
