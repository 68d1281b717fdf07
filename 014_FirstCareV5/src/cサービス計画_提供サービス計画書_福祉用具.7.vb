' Rebuilds the welfare equipment service plan screen on クライアントForm into its second-edition layout
' in a single pass. It removes and reorders tab pages and restores the previously selected tab. It
' rewrites caption texts and moves, shows or hides controls through setControl. For each stored
' value in mData that is an empty string, it calls SetTabStop on the matching panel. Finally, it
' changes the stored length of two ItemList entries and sets the MaxLength of their text boxes to
' match.
Option Strict Off
Option Explicit On
Imports FirstCareV7.Basic
Imports FirstCareV7.CLogic
Imports BelriTix

Partial Public Class cサービス計画_提供サービス計画書_福祉用具
    Inherits Abstract画面_基本_計画書関連


    '----------
    '非表示にする項目「印」用 X



    ''' <summary>
    ''' 画面を第二版用に作り変える
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub makeSecondEditionScreen()

        With クライアントForm

            ' The rows below are placed by absolute coordinates inside this scrolling panel. In
            ' WinForms, a child's Location inside a scrolled panel is offset by the current scroll
            ' position, so the panel is scrolled back to the origin first.
            .pnl身体状況ADL.AutoScrollPosition = New Point(0, 0)   '右スクロール部分を初期値にしておく

            ' The selection is captured before any pages are removed, because removing the
            ' selected page makes the control select another one.
            Dim selectedTab As TabPage = .Tab福祉用具計画書.SelectedTab

            ' Each Contains check keeps Remove and Insert from acting on a page that is already
            ' absent or already present, so the removals and insertions can run again without
            ' error.
            If .Tab福祉用具計画書.TabPages.Contains(.Tab福祉用具利用目標) = True Then .Tab福祉用具計画書.TabPages.Remove(.Tab福祉用具利用目標)   '一旦Tabを消す
            If .Tab福祉用具計画書.TabPages.Contains(.Tab必要な理由) = True Then .Tab福祉用具計画書.TabPages.Remove(.Tab必要な理由)   '一旦Tabを消す
            If .Tab福祉用具計画書.TabPages.Contains(.Tab提案福祉用具) = True Then .Tab福祉用具計画書.TabPages.Remove(.Tab提案福祉用具)   '一旦Tabを消す
            If .Tab福祉用具計画書.TabPages.Contains(.Tab意欲意向) = False Then .Tab福祉用具計画書.TabPages.Insert(4, .Tab意欲意向)   'タブ順序変更
            ' 課題目標 is removed whenever present and then inserted, so it always ends up at index 6
            ' wherever it was before.
            If .Tab福祉用具計画書.TabPages.Contains(.Tab課題目標) = True Then .Tab福祉用具計画書.TabPages.Remove(.Tab課題目標)
            ' The indices 4, 6 and 7 are counted among the pages left after the removals above, so
            ' the final order depends on which other pages remain at this point.
            If .Tab福祉用具計画書.TabPages.Contains(.Tab課題目標) = False Then .Tab福祉用具計画書.TabPages.Insert(6, .Tab課題目標)
            If .Tab福祉用具計画書.TabPages.Contains(.Tab住環境) = True Then .Tab福祉用具計画書.TabPages.Remove(.Tab住環境)
            If .Tab福祉用具計画書.TabPages.Contains(.Tab住環境) = False Then .Tab福祉用具計画書.TabPages.Insert(7, .Tab住環境)

            .Tbl課題と目標一覧.ColumnStyles(0).Width = 671  '仕方がないので決め打ち
            .Pnl課題と目標一覧.Width = 946
            .Tbl選定福祉用具一覧.ColumnStyles(0).Width = 719  '仕方がないので決め打ち
            .Pnl選定福祉用具一覧.Width = 946


            '選択状態を復元
            If .Tab福祉用具計画書.Contains(selectedTab) Then
                ' Contains here checks whether the page is still a child control of the tab
                ' control, and a page removed above no longer is.
                .Tab福祉用具計画書.SelectedTab = selectedTab
            Else
                '対象のタブが表示されていない場合、先頭のタブを選択
                .Tab福祉用具計画書.SelectedIndex = 0
            End If

            .grp福祉用具専門相談員.Text = "福祉用具専門相談員名"
            .lblTitle1.Text = "※福祉用具サービス計画書は、"
            .lblTitle2.Text = "『一般社団法人　全国福祉用具専門相談員協会』"
            .lblTitle3.Text = "「ふくせん福祉用具サービス計画書」"
            .lblTitle4.Text = "「ふくせんモニタリングシート」に準拠しています。"

            .lbl介護度.Text = "要介護度" '様式受け入れ開始日以降のレコードで要支援表現が有り得るため、要介護度へ戻す。
            .lbl居宅介護支援事業所名.Text = "居宅介護支援事業所名"
            ' The FAX label and the second phone control are both hidden, and the phone control is
            ' also disabled.
            .lblFAX.Visible = False
            .MyTel2.Visible = False
            .MyTel2.Enabled = False

            '日常生活自立度のランクDの追加
            setControl(.lbl寝返り, X_身体状況_Label, 70, True)
            ' The label-and-panel rows are stacked 25 pixels apart, from 70 for 寝返り down to 370
            ' for 意思の伝達. Each panel sits 5 pixels above its label, for example label 70 and panel
            ' 65.
            setControl(.p_寝返り, X_身体状況_Panel, 65, True)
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
            '視覚聴覚
            setControl(.lbl視覚聴覚, X_身体状況_Label, 410, True)
            ' The spacing widens to 40 pixels for the multi-line text rows: 410, 450 and 490.
            setControl(.txt身体状況ADL_視覚聴覚, X_身体状況_Panel, 405, True)
            '疾病
            setControl(.lbl疾病, X_身体状況_Label, 450, True)
            setControl(.txt身体状況ADL_疾病, X_身体状況_Panel, 445, True)
            '麻痺
            .lbl麻痺.Text = "麻痺・筋力低下"
            setControl(.lbl麻痺, X_身体状況_Label, 490, True)
            setControl(.txt身体状況ADL_麻痺, X_身体状況_Panel, 485, True)

            '日常生活自立度判定基準
            .grp日常生活自立度判定基準.Location = New Point(X_身体状況_Label, 530)
            ' This group is positioned directly through Location rather than setControl, at the
            ' label column and y 530. 特記事項 follows 120 pixels lower, at 650.
            .grp日常生活自立度判定基準.Enabled = True
            .grp日常生活自立度判定基準.Visible = True

            '特記事項
            setControl(.lbl特記事項, X_身体状況_Label, 650, True)
            setControl(.txt身体状況ADL_特記事項, X_身体状況_Panel, 645, True)

            '以下非表示化し要素ずれを無くす。
            setControl(.lbl歩行, 0, 0, False)
            ' The controls hidden here are given location 0,0 and False through setControl.
            setControl(.p_歩行, 0, 0, False)
            setControl(.lblその他, 0, 0, False)
            setControl(.txt身体状況ADL_その他, 0, 0, False)

            'タブインデックスの再定義

            If mData.身体状況ADL_寝返り = "" Then SetTabStop(.p_寝返り)
            ' SetTabStop is called only for ADL fields whose stored value is an empty string. A
            ' field that already has a value leaves its panel untouched.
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

            .lbl本人との続柄.Text = "利用者との続柄"
            .lbl相談内容.Text = "相談内容"

            ' The four groups that stay visible are stacked at x 15, y 21, 100, 195 and 290. The
            ' TabIndex values 1 to 4 below follow the same top-to-bottom order.
            setControl(.gb_家族主介護者, 15, 21, True)
            setControl(.grp他のサービス利用状況, 15, 100, True)
            setControl(.gb_利用福祉用具, 15, 195, True)
            setControl(.gb_特記事項, 15, 290, True)
            setControl(.gb_自立度, 0, 0, False)
            setControl(.gb_本人の気持ち, 0, 0, False)

            .lbl特記事項_注意.Visible = True

            .gb_家族主介護者.TabIndex = 1
            .grp他のサービス利用状況.TabIndex = 2
            .gb_利用福祉用具.TabIndex = 3
            .gb_特記事項.TabIndex = 4

            '意欲意向_利用者の意欲意向
            setControl(.gb_利用者の意欲意向, 15, 15, True)
            .gp_居住サービス計画_本人家族生活意向.Text = "利用者及び家族の生活に対する意向"
            .lbl居住サービス計画_本人.Text = "利用者"
            .lbl居住サービス計画_家族.Text = "家族"

            setControl(.gb_生活全般の解決すべき課題, 0, 0, False)

            ' The same empty-value rule decides SetTabStop for the 意欲意向, 住環境 and monitoring option
            ' panels.
            If mData.ご本人の気持ち_確認状態 = "" Then SetTabStop(.p_本人の気持ち_new)
            If mData.住環境_住居 = "" Then SetTabStop(.p_住居)
            If mData.住環境_エレベーター_有無 = "" Then SetTabStop(.p_エレベーター有無)
            If mData.お話を伺った人 = "" Then SetTabStop(.p_お話を伺った人)
            If mData.確認手段 = "" Then SetTabStop(.p_確認手段)
            If mData.身体状況ADLの変化_有無 = "" Then SetTabStop(.p_身体状況ADLの変化)
            If mData.介護環境1の変化_有無 = "" Then SetTabStop(.p_介護環境1の変化)
            If mData.意欲意向等の変化_有無 = "" Then SetTabStop(.p_意欲意向等の変化)
            If mData.介護環境2の変化_有無 = "" Then SetTabStop(.p_介護環境2の変化)
            If mData.見直しの必要性_有無 = "" Then SetTabStop(.p_見直しの必要性)

            setControl(.pnl課題目標, 0, 0, True)

            .grp納入予定日.Enabled = False
            .grp納入予定日.Visible = False

            '提案福祉用具取込み非表示(第二版対応)
            .Btn提案福祉用具取り込み.Visible = False

            setControl(.txt福祉用具利用目標, 0, 0, False)

            ' The old notes box is disabled, hidden and cleared, and txt留意事項_New is shown in its
            ' place.
            .txt留意点.Enabled = False
            .txt留意点.Visible = False
            .txt留意点.Text = ""

            .txt留意事項_New.Enabled = True
            .txt留意事項_New.Visible = True
            .grp説明日.Enabled = False
            .grp説明日.Visible = False
            .grp説明担当者名.Enabled = False
            .grp説明担当者名.Visible = False

            ' カウント counts the matched entries so the loop can stop once both names have been seen.
            ' For example, if 留意点 matches first, カウント becomes 1, and the later ご本人の気持ち_内容 match
            ' makes it 2 and exits. A name that appears twice would also end the loop after its
            ' second hit.
            Dim カウント As Integer = 0
            For Each item As cItemData In mData.ItemList
                If item.DB_項目名 = "ご本人の気持ち_内容" Then
                    ' The stored lengths are exactly twice the MaxLength values set below: 384 = 2
                    ' × 192 and 1296 = 2 × 648.
                    item.DB_長さ = 384
                    カウント += 1
                ElseIf item.DB_項目名 = "留意点" Then
                    item.DB_長さ = 1296
                    カウント += 1
                End If
                If カウント > 1 Then Exit For
            Next
            .txt_意欲意向_ご本人の気持ち_内容.MaxLength = 192
            .txt留意事項_New.MaxLength = 648

            ' Both the proposed-equipment note and the selected-equipment note labels are hidden.
            .lbl提案福祉用具の注意点.Visible = False '3つ並ぶ注意テキストの内、提案福祉用具の注意点を一旦非表示とする
            .lbl選定福祉用具の注意点.Visible = False

        End With

    End Sub


End Class
