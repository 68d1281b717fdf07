' Lays out and paints the schedule screen's view area for the current display mode (月間_日単位, 月間,
' 月間_カレンダー or 提供票). dispViewMain is the entry point. It always updates the lock button, but it
' does the rest only when mIsNeedRefreshView is set. In that case it hides baseビュー, clears the
' button state of every schedule item, and runs the gauge and label layouts. It then places the
' sub-views, builds display lists from m請求計算情報 and shows only the controls of the selected mode.
' Finally it shows baseビュー again and reports any billing error. The two paint handlers draw the
' header strips. layout青い線 depends on the sizes set earlier, so it runs after them.
Imports FCLib
Imports FCLib.m掃除
Imports dlg = FCLib.dlgMsgBox

Partial Public Class c予定管理_スケジュール画面
    Inherits c画面_基本


#Region " クライアントForm "

#End Region 'クライアントForm----------------------------------------------------------------------------


#Region " フィールド等 "

    '計画書を表示するかどうか

    '（月間ビューにおいて）プランも表示するか実績も表示するか

    '表示形式


#End Region 'フィールド等---------------------------------------------------------------------------------


#Region " メイン: dispViewMain(); "

    ''' <summary>
    ''' m請求計算情報を基にビューを表示
    ''' </summary>
    Private Sub dispViewMain()
        '確定ロック表示
        If Me.m請求計算情報 IsNot Nothing AndAlso Me.m請求計算情報.DB月単位情報_プラン IsNot Nothing Then
            ' The lock button is shown only in plan mode with confirmed monthly plan data; when
            ' m請求計算情報 or its plan monthly info is Nothing, this block is skipped and the button
            ' keeps its previous visibility.
            With クライアントForm
                .btn確定ロック中.Visible = False
                If Me.Isプラン AndAlso Me.m請求計算情報.DB月単位情報_プラン.確定済フラグ Then .btn確定ロック中.Visible = True
            End With
        End If

        ' Everything below runs only when a refresh was requested; the flag is cleared first, so a
        ' second call does nothing until something sets it again.
        If Not mIsNeedRefreshView Then Exit Sub
        mIsNeedRefreshView = False

        '★ドラッグ多重
        c表示用スケジュール_共通.IsInDrag = FCLib.en.Mouseドラッグ状態.Non

        'いったん隠す
        With クライアントForm
            ' Hidden while controls are moved and resized; it is made visible and refreshed again
            ' after the mode-specific Select below.
            .baseビュー.Visible = False

            ' With no priority office given, the office list selection is cleared; otherwise the
            ' current selection is left as it is.
            If "" = m提供票_指定表示優先事業所_FK_事業所 Then
                .lst事業所別_単位数.ListIndex = -1
            Else

            End If

            ' Resets the button state of every display item in the weekly, monthly and calendar
            ' views; views with no list and Nothing entries are skipped.
            Dim myS週間 As c表示用スケジュール_共通
            If .My週間ビュー1._My表示ViewManager.表示用スケジュールリスト IsNot Nothing Then
                For Each myS週間 In .My週間ビュー1._My表示ViewManager.表示用スケジュールリスト
                    If myS週間 Is Nothing Then Continue For
                    myS週間.Isボタン_状態 = FCLib.en.ボタン_状態.None
                Next
            End If

            Dim myS月間 As c表示用スケジュール_共通
            If .My月間_スケジュールビュー1._My表示ViewManager.表示用スケジュールリスト IsNot Nothing Then
                For Each myS月間 In .My月間_スケジュールビュー1._My表示ViewManager.表示用スケジュールリスト
                    If myS月間 Is Nothing Then Continue For
                    myS月間.Isボタン_状態 = FCLib.en.ボタン_状態.None
                Next
            End If

            Dim mySカレンダー As c表示用スケジュール_共通
            If .Myビュー_月間_カレンダー1._My表示ViewManager.表示用スケジュールリスト IsNot Nothing Then
                For Each mySカレンダー In .Myビュー_月間_カレンダー1._My表示ViewManager.表示用スケジュールリスト
                    If mySカレンダー Is Nothing Then Continue For
                    mySカレンダー.Isボタン_状態 = FCLib.en.ボタン_状態.None
                Next
            End If

        End With

        dispボタン_サービス種類()

        '各ラベルなど
        layout曜日_日付ゲージ()
        ' layout曜日_日付ゲージ above has already sized pic曜日_日付ゲージ for the current mode, and the
        ' calendar view placement further down reads its Top, Height and Width.
        layout時間ゲージ()
        layout計画書の活動状況または回数()
        ' Shows the 日単位 title box only in 月間 mode and hides it otherwise.
        layout月間_日単位()
        layout月間スケジュールリスト()

        layout事業所別_単位数リスト()
        layout単位数情報_負担額情報グループ()

        'ビュー
        With クライアントForm
            ' The monthly schedule view takes the weekly view's origin at a fixed size. The
            ' short-stay/welfare view is stacked directly under it with a 1 px gap, so its Top is
            ' the weekly view's Top + 272 + 1.
            With .My月間_スケジュールビュー1
                .Left = クライアントForm.My週間ビュー1.Left
                .Top = クライアントForm.My週間ビュー1.Top
                .Width = 652
                .Height = 272
            End With
            With .My月間_短期系_福祉用具ビュー1
                .Left = クライアントForm.My月間_スケジュールビュー1.Left
                .Top = クライアントForm.My月間_スケジュールビュー1.Top + クライアントForm.My月間_スケジュールビュー1.Height + 1
                .Width = クライアントForm.My月間_スケジュールビュー1.Width
                .Height = 52
            End With
            ' The short-stay/welfare list lines up with the lst週間活動_提供回数 column and the welfare
            ' view's top, and is 1 px shorter than that view.
            With .lst月間_短期系_福祉用具
                .Left = クライアントForm.lst週間活動_提供回数.Left
                .Width = クライアントForm.lst週間活動_提供回数.Width
                .Top = クライアントForm.My月間_短期系_福祉用具ビュー1.Top
                .Height = クライアントForm.My月間_短期系_福祉用具ビュー1.Height - 1
            End With
            ' The calendar view starts just under the gauge and is 2 px wider than it, e.g. 717
            ' when the calendar-mode gauge width is 715.
            With .Myビュー_月間_カレンダー1
                .Left = 0
                .Top = クライアントForm.pic曜日_日付ゲージ.Top + クライアントForm.pic曜日_日付ゲージ.Height
                .Width = クライアントForm.pic曜日_日付ゲージ.Width + 2
                .Height = 346
            End With
            ' The provision sheet view is made visible here so it can be positioned, its scroll
            ' reset and it brought forward; the 月間_日単位, 月間 and 月間_カレンダー cases below hide it again.
            With .Myビュー_提供票1
                .Visible = True

                .Left = 34
                .Top = 214

                .scrl提供票.Value = .scrl提供票.Minimum

                .BringToFront()
            End With
            クライアントForm.baseプラン状態.BringToFront()

        End With

        'クラス化したビュー
        layout青い線()

        '2020/02/04 位置移動でゴミを招く可能性から
        m担当者コンボ.BringToFront()

        With クライアントForm

            ' Each case sets baseビュー's bounds, fills the monthly schedule list, passes the data of
            ' that mode to its view routine, and shows or hides the other controls.
            Select Case Me.mView表示形式
                Case FCLib.en.View表示形式.月間_日単位

                    .baseビュー.Left = 246
                    .baseビュー.Width = 718
                    .baseビュー.Height = 444

                    ' In this mode both the monthly list and the weekly display list come from
                    ' plan data, whatever Isプラン is.
                    dispList月間スケジュール(Me.m請求計算情報.DB月間プラン_リスト)

                    Dim mySList As List(Of c表示用スケジュール_共通) = c表示用スケジュール_共通.Create週間スケジュールリスト(Me.m請求計算情報.DB週間プラン_リスト)

                    .picゲージ_24時間.Visible = True
                    .My週間ビュー1.Visible = True
                    .lst週間活動_提供回数.Visible = True
                    dispView週間(mySList)
                    Me.mChk実回数を表示.Visible = False

                    ' The care-plan checkbox is hidden in plan mode under service provision mode.
                    ' Otherwise it is shown and restored from mChk計画書Value, and when it is checked
                    ' the weekly list is rebuilt from the care-plan data and drawn with its
                    ' activity states.
                    If Me.Isプラン AndAlso FCLib.fc.Isサービス提供モード Then
                        Me.クライアントForm.chk計画書参照.Visible = False
                    Else
                        Me.クライアントForm.chk計画書参照.Visible = True
                        Me.クライアントForm.chk計画書参照.Text = "最新の居宅サービス計画書を参照"
                        Me.クライアントForm.chk計画書参照.Checked = Me.mChk計画書Value
                        If .chk計画書参照.Checked Then
                            mySList = c表示用スケジュール_共通.Create計画書_週間スケジュールリスト(Me.m請求計算情報.DB週間計画書_リスト)
                            ' An upper bound of 47 gives 48 slots, so the first 48 activity-state
                            ' entries are copied in index order.
                            Dim mySList2(47) As String
                            Dim i As Int32
                            For i = 0 To mySList2.Length - 1
                                mySList2(i) = m請求計算情報.DB週間計画書_活動状況リスト(i)
                            Next
                            dispView週間_計画書表示(mySList, mySList2)
                        End If
                    End If

                    .My月間_スケジュールビュー1.Visible = False
                    .My月間_短期系_福祉用具ビュー1.Visible = False
                    .lst月間_短期系_福祉用具.Visible = False
                    .Myビュー_月間_カレンダー1.Visible = False
                    .Myビュー_提供票1.Visible = False
                ' In monthly mode the data source follows Isプラン: plan lists in plan mode, actual
                ' lists otherwise.
                Case FCLib.en.View表示形式.月間

                    .baseビュー.Left = 246
                    .baseビュー.Width = 718 + 2
                    .baseビュー.Height = 361

                    Dim mySList As List(Of c表示用スケジュール_共通) = Nothing
                    '月間_スケジュールの表示は月単位
                    If Me.Isプラン Then
                        dispList月間スケジュール(Me.m請求計算情報.DB月間プラン_リスト)
                        mySList = c表示用スケジュール_共通.Create月間スケジュールリスト(Me.m請求計算情報.DB月間プラン_リスト, Me.m請求計算情報.DBサービス開始終了_記録ListOfリスト)
                    Else
                        dispList月間スケジュール(Me.m請求計算情報.DB月間実績_リスト)
                        mySList = c表示用スケジュール_共通.Create月間スケジュールリスト(Me.m請求計算情報.DB月間実績_リスト, Me.m請求計算情報.DBサービス開始終了_記録ListOfリスト)
                    End If

                    .picゲージ_24時間.Visible = True
                    .My月間_スケジュールビュー1.Visible = True
                    .lst週間活動_提供回数.Visible = True
                    .My月間_短期系_福祉用具ビュー1.Visible = True
                    .lst月間_短期系_福祉用具.Visible = True

                    dispView月間(mySList)

                    Me.mChk実回数を表示.Visible = False

                    ' The same checkbox is reused here to overlay the other data set: actuals in
                    ' plan mode, plans in actual mode.
                    If Me.Isプラン Then
                        クライアントForm.chk計画書参照.Text = "実績の同時表示"
                    Else
                        クライアントForm.chk計画書参照.Text = "プランの同時表示"
                    End If
                    ' When the checkbox differs from the stored value, it is set to match, and if
                    ' checked, the opposite data set is built and drawn as the paired overlay.
                    ' When it already matches, the CheckedChanged handler is called directly with
                    ' a new EventArgs.
                    If Me.クライアントForm.chk計画書参照.Checked <> Me.mChkプランまたは実績Value Then
                        Me.クライアントForm.chk計画書参照.Checked = Me.mChkプランまたは実績Value
                        If .chk計画書参照.Checked Then
                            If Me.Isプラン Then
                                mySList = c表示用スケジュール_共通.Create月間スケジュールリスト(Me.m請求計算情報.DB月間実績_リスト, Me.m請求計算情報.DBサービス開始終了_記録ListOfリスト)
                            Else
                                mySList = c表示用スケジュール_共通.Create月間スケジュールリスト(Me.m請求計算情報.DB月間プラン_リスト, Me.m請求計算情報.DBサービス開始終了_記録ListOfリスト)
                            End If
                            dispView月間_ペアとなるプランまたは実績表示(mySList)
                        End If
                    Else
                        クライアントForm_chk計画書または実績またはプラン参照_CheckedChanged(クライアントForm.chk計画書参照, New System.EventArgs())
                    End If

                    .My週間ビュー1.Visible = False
                    .Myビュー_月間_カレンダー1.Visible = False
                    .Myビュー_提供票1.Visible = False
                ' Calendar mode uses the same plan/actual choice as monthly mode but a 719 x 365
                ' base view, and hides both the 24-hour gauge and the weekly activity list.
                Case FCLib.en.View表示形式.月間_カレンダー

                    .baseビュー.Left = 246
                    .baseビュー.Width = 719
                    .baseビュー.Height = 361 + 3 + 1
                    Dim mySList As List(Of c表示用スケジュール_共通) = Nothing
                    If Me.Isプラン Then
                        dispList月間スケジュール(Me.m請求計算情報.DB月間プラン_リスト)
                        mySList = c表示用スケジュール_共通.Create月間スケジュールリスト(Me.m請求計算情報.DB月間プラン_リスト, Me.m請求計算情報.DBサービス開始終了_記録ListOfリスト)
                    Else
                        dispList月間スケジュール(Me.m請求計算情報.DB月間実績_リスト)
                        mySList = c表示用スケジュール_共通.Create月間スケジュールリスト(Me.m請求計算情報.DB月間実績_リスト, Me.m請求計算情報.DBサービス開始終了_記録ListOfリスト)
                    End If
                    dispViewカレンダー(mySList)
                    .Myビュー_月間_カレンダー1.Visible = True
                    Me.mChk実回数を表示.Visible = False
                    .picゲージ_24時間.Visible = False
                    .My週間ビュー1.Visible = False
                    .lst週間活動_提供回数.Visible = False
                    .My月間_スケジュールビュー1.Visible = False
                    .My月間_短期系_福祉用具ビュー1.Visible = False
                    .lst月間_短期系_福祉用具.Visible = False
                    .Myビュー_提供票1.Visible = False

                ' Provision sheet mode moves baseビュー left to 32 and widens it to 934. It builds no
                ' schedule display list, because dispView提供票 takes the plan or actual 提供票 list
                ' directly. It is the only mode that shows the 実回数 checkbox.
                Case FCLib.en.View表示形式.提供票
                    .baseビュー.Left = 32
                    .baseビュー.Width = 930 + 4
                    .baseビュー.Height = 300 + 4
                    If Me.Isプラン Then
                        dispView提供票(Me.m請求計算情報.予定_提供票リスト)
                        dispList月間スケジュール(Me.m請求計算情報.DB月間プラン_リスト)
                    Else
                        dispView提供票(Me.m請求計算情報.実績_提供票リスト)
                        dispList月間スケジュール(Me.m請求計算情報.DB月間実績_リスト)
                    End If
                    Me.mChk実回数を表示.Visible = True

                    .picゲージ_24時間.Visible = False
                    .My週間ビュー1.Visible = False
                    .lst週間活動_提供回数.Visible = False
                    .My月間_スケジュールビュー1.Visible = False
                    .My月間_短期系_福祉用具ビュー1.Visible = False
                    .lst月間_短期系_福祉用具.Visible = False
                    .Myビュー_月間_カレンダー1.Visible = False

            End Select

            クライアントForm.baseビュー.Visible = True
            クライアントForm.baseビュー.Refresh()

            '「選択行コンボ」等を押すとそこにフォーカスが移動して狂う場合の対策として
            'ビュー表示の最後で必ずフォーカスを設定する
            .baseビュー.Focus()
            ' The plan status panel is visible in 居宅支援 mode or in plan mode, and hidden in all
            ' other cases.
            .cmb対象年月.Visible = True
            .baseプラン状態.Visible = (FCLib.fc.Is居宅支援モード OrElse Isプラン)
        End With

        ' Error checking is skipped in 月間_日単位 mode. The plan 提供票 list is used unless Is実績 switches
        ' it to the actual list.
        If Me.mView表示形式 <> en.View表示形式.月間_日単位 Then
            'エラー確認
            Dim myKari提供票 As List(Of c請求_基本)
            myKari提供票 = Me.m請求計算情報.予定_提供票リスト
            If Me.Is実績 Then
                myKari提供票 = Me.m請求計算情報.実績_提供票リスト
            End If

            If Not myKari提供票 Is Nothing Then
                Dim i As c請求_基本
                ' Only the first item whose error code is not エラー_なし is reported, with the code
                ' name and its edited message; Exit For stops after that one box.
                For Each i In myKari提供票

                    If i.エラーコード <> en.請求_基本_エラーコード.エラー_なし Then

                        Dim S As String
                        S = "スケジュールのエラーが見つかりました - " & i.エラーコード.ToString()

                        S = S & vbCr & i.Edit_エラーメッセージ()

                        MsgBox(S)

                        Exit For
                    End If
                Next
            End If
        End If

        '医療訪問看護
        disp医療訪問看護情報()

        '20160328 ポータル依頼で下記の対応
        Dim myRiyousya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
        ' The billing month's first day selects the insurance card used for the check below.
        Dim myHokensyo = myRiyousya.GetHokensyoInf(Me.m請求計算情報.請求年月_月初, False, "")
        ' The limit-change button is hidden only when the user has medical insurance for the
        ' billing month and the card's HihoNo is null or empty; for example, medical insurance
        ' with a number present leaves it visible. And evaluates both sides.
        Me.クライアントForm.btn区分支給限度額変更.Visible = Not (myRiyousya.has医療保険On対象年月(Me.m請求計算情報.請求年月_月初) And String.IsNullOrEmpty(myHokensyo.HihoNo))

    End Sub

#Region " クラス化したもの "

    ''' <summary>
    ''' Places four 1 px picture boxes used as blue lines, relative to baseビュー and the gauge. The
    ''' lower line copies the upper line's Left and Width, and the boundary line derives from the
    ''' lower one, so the three must be set in this order after the views are sized.
    ''' </summary>
    Private Sub layout青い線()

        With Me.pic月間ビュー_青い横線_上段
            .Width = 1
            .BringToFront()

            .Left = クライアントForm.baseビュー.Left + (2)
            ' For example, with the gauge 34 high, the top line lands at baseビュー.Top + 35. In 月間
            ' mode the branch below then sets Left 248 and Width 716.
            .Top = (2) + クライアントForm.baseビュー.Top + クライアントForm.pic曜日_日付ゲージ.Height - 1
            If Me.mView表示形式 = en.View表示形式.月間_日単位 Then
                .Left = 248
                .Width = 716
            ElseIf Me.mView表示形式 = en.View表示形式.月間_カレンダー Then
                .Left = 248
                .Width = クライアントForm.pic曜日_日付ゲージ.Width
            ElseIf Me.mView表示形式 = en.View表示形式.月間 Then
                .Left = 248
                .Width = 716
            ElseIf Me.mView表示形式 = en.View表示形式.提供票 Then
                .Left = 34
                .Width = 930
            Else
                ' Reached only for a mode value outside the four named ones; the width then spans
                ' the 24-hour gauge, the date gauge and the plan activity panel.
                .Width = クライアントForm.picゲージ_24時間.Width + クライアントForm.pic曜日_日付ゲージ.Width + クライアントForm.pic計画活動_提供回数.Width
            End If
            .Height = 1

            .Refresh()
        End With
        With Me.pic月間ビュー_青い横線_下段
            .Width = 1
            .BringToFront()

            .Left = Me.pic月間ビュー_青い横線_上段.Left
            .Width = Me.pic月間ビュー_青い横線_上段.Width
            ' The lower line runs along the bottom edge of the monthly schedule view and is shown
            ' only in 月間 mode.
            .Top = (2) + クライアントForm.baseビュー.Top + -1 + クライアントForm.My月間_スケジュールビュー1.Top + クライアントForm.My月間_スケジュールビュー1.Height
            .Height = Me.pic月間ビュー_青い横線_上段.Height
            .Visible = (Me.mView表示形式 = en.View表示形式.月間)
        End With
        With Me.pic月間ビュー_青い横線_短期系と福祉用具の境界
            .Width = 1
            .BringToFront()

            ' Indented 19 px and 19 px narrower than the top line, 18 px below the lower line, and
            ' shown only when the lower line is shown.
            .Left = Me.pic月間ビュー_青い横線_上段.Left + 19
            .Width = Me.pic月間ビュー_青い横線_上段.Width - 19
            .Top = Me.pic月間ビュー_青い横線_下段.Top + 18
            .Height = Me.pic月間ビュー_青い横線_上段.Height
            .Visible = Me.pic月間ビュー_青い横線_下段.Visible
        End With
        With Me.pic月間ビュー_青い縦線
            .Height = 1
            .BringToFront()

            ' Default left edge just past both gauges. 月間 and 提供票 override it with fixed values,
            ' while 月間_日単位 keeps it.
            .Left = (2) + クライアントForm.baseビュー.Left + クライアントForm.picゲージ_24時間.Width + クライアントForm.pic曜日_日付ゲージ.Width - 1 + 1
            .Top = クライアントForm.baseビュー.Top + クライアントForm.pic曜日_日付ゲージ.Top
            .Width = 1
            If Me.mView表示形式 = en.View表示形式.月間_日単位 Then
            ElseIf Me.mView表示形式 = en.View表示形式.月間 Then
                .Left = 917
                ' In 月間 mode the vertical line spans the gauge, the schedule view and the welfare
                ' view; in 提供票 mode it is 6 px shorter than gauge plus schedule view and starts 2
                ' px lower.
                .Height = クライアントForm.pic曜日_日付ゲージ.Height + クライアントForm.My月間_スケジュールビュー1.Height + クライアントForm.My月間_短期系_福祉用具ビュー1.Height
            ElseIf Me.mView表示形式 = en.View表示形式.提供票 Then
                .Height = クライアントForm.pic曜日_日付ゲージ.Height + クライアントForm.My月間_スケジュールビュー1.Height - 6
                .Left = 918
                .Top += 2
            End If
            ' Hidden in the calendar and 日単位 modes, so its default Height of 1 is visible only for
            ' mode values outside the four named ones.
            .Visible = (Me.mView表示形式 <> en.View表示形式.月間_カレンダー) And (Me.mView表示形式 <> en.View表示形式.月間_日単位)
        End With
    End Sub

    ''' <summary>
    ''' The 日単位 title box sits directly under the 24-hour gauge in 月間 mode, and is hidden in every
    ''' other mode.
    ''' </summary>
    Private Sub layout月間_日単位()
        With クライアントForm.pic月間_日単位
            Select Case Me.mView表示形式
                Case FCLib.en.View表示形式.月間
                    .Visible = True
                    .Left = クライアントForm.picゲージ_24時間.Left
                    .Top = クライアントForm.picゲージ_24時間.Top + クライアントForm.picゲージ_24時間.Height
                    .Refresh()
                Case Else
                    .Visible = False
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Paints the title box. It fills it white, draws the bottom, top and right borders, and then
    ''' writes 日, 単 and 位 one above another at y 7, 22 and 36. It does nothing in design mode.
    ''' </summary>
    Private Sub disp月間_日単位タイトル(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        If fc._Isデザインモード Then Exit Sub

        With クライアントForm
            Dim g As Graphics = e.Graphics
            Dim myL, myT, myW, myH As Int32

            myL = 0
            myW = .pic月間_日単位.Width
            myT = 0
            myH = .pic月間_日単位.Height
            fc.gグラフィック関係.draw四角形_塗りつぶし(g, myL, myT, myL + myW, myT + myH, Color.White, Color.White, 1)

            fc.gグラフィック関係.draw直線(g, myL, myT + myH - 1, myL + myW - 1, myT + myH - 1, System.Drawing.Color.FromArgb(178, 178, 210), 1)
            myT += 1
            fc.gグラフィック関係.draw直線(g, myL, myT, myL + myW - 1, myT, System.Drawing.Color.FromArgb(203, 203, 203), 1)

            fc.gグラフィック関係.draw直線(g, myL + myW - 1, myT, myL + myW - 1, myT + myH, System.Drawing.Color.FromArgb(168, 168, 168), 1)

            Dim myFont As New System.Drawing.Font("ＭＳ Ｐゴシック", 10.0!, FontStyle.Regular)

            myT = 7
            fc.gグラフィック関係.draw文字列(g, 0, myT, "日", Color.Black, myFont)
            myT += 15
            fc.gグラフィック関係.draw文字列(g, 0, myT, "単", Color.Black, myFont)
            myT += 14
            fc.gグラフィック関係.draw文字列(g, 0, myT, "位", Color.Black, myFont)

            ' The font is created on every paint and released here, once the text is drawn.
            myFont.Dispose()

        End With
    End Sub

#End Region 'クラス化したもの------

#End Region 'メイン: dispViewMain(); ---------------------------------------------------------------------------


#Region " 曜日_日付ゲージ "

    ''' <summary>
    ''' Sets the gauge's Left, Height and Width for each known mode; Top is never changed here. In
    ''' 提供票 mode Left is 32 + 200 = 232, and any other mode value leaves the gauge unchanged.
    ''' </summary>
    Private Sub layout曜日_日付ゲージ()
        With クライアントForm.pic曜日_日付ゲージ
            Select Case Me.mView表示形式
                Case en.View表示形式.月間_日単位
                    .Left = 18
                    .Height = 34
                    .Width = 545
                Case en.View表示形式.月間
                    .Left = 18
                    .Height = 34
                    .Width = 651
                Case en.View表示形式.月間_カレンダー
                    .Left = 1
                    .Height = 18
                    .Width = 715
                Case en.View表示形式.提供票
                    .Left = (4 * 8) + 200
                    .Height = 34
                    .Width = 651
            End Select

            .Refresh()
        End With
    End Sub

    ''' <summary>
    ''' 曜日と日付のゲージを描画
    ''' </summary>
    Private Sub disp曜日_日付ゲージ(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Paint handler for the weekday/date gauge; it does nothing at design time.
        If fc._Isデザインモード Then Exit Sub

        Dim g As Graphics = e.Graphics

        ' The month starts from the shared base month and is replaced by the combo's selected
        ' month when one exists. dayCount3 is the month-end day number, e.g. 30 for a 30-day
        ' month.
        Dim a対象年月 As DateTime = fc.d日付関係.月初(mFirstCare_共通情報.Selected基準年月)
        If Not Me.propSelected_Cmb対象年月 Is Nothing Then a対象年月 = Me.propSelected_対象年月_年月日
        Dim dayCount3 = fc.d日付関係.日付D_Int(fc.d日付関係.月末(a対象年月))

        '曜日_日付ゲージなど
        Dim myFont3 As New System.Drawing.Font("ＭＳ ゴシック", 9.0!, FontStyle.Regular)
        With クライアントForm
            Dim cH, myGL, myGT As Int32
            Dim colorS, colorF As Color
            myGL = 0
            myGT = 0
            cH = 18
            colorS = Color.FromArgb(230, 234, 237)
            colorF = Color.FromArgb(212, 216, 220)
            ' Background: two gradient bands with a separator line between them, and a white line
            ' down the left edge.
            fc.gグラフィック関係.draw四角形_グラデーション(g, myGL, myGT, .pic曜日_日付ゲージ.Width, cH, colorF, colorS)
            myGT += (18 - 1)
            fc.gグラフィック関係.draw直線(g, myGL, myGT, .pic曜日_日付ゲージ.Width, myGT + cH, Color.FromArgb(228, 230, 233), 1)
            myGT += 1
            cH = 16
            colorS = Color.FromArgb(231, 235, 238)
            colorF = Color.FromArgb(215, 219, 223)
            fc.gグラフィック関係.draw四角形_グラデーション(g, myGL, myGT, .pic曜日_日付ゲージ.Width, myGT + cH, colorF, colorS)
            myGT = .pic曜日_日付ゲージ.Height - 1
            fc.gグラフィック関係.draw直線(g, myGL, 0, myGL, myGT, Color.White, 1)

            Select Case Me.mView表示形式
                Case FCLib.en.View表示形式.月間_日単位
                    Dim myL As Int32 = 0
                    '月から書く
                    myL = 78
                    ' Weekday headers every 78 px, Monday first: myL/78 runs 1 to 7 over
                    ' "月火水木金土日". For example, myL = 156 gives index 2, so 火曜日 is drawn at x 96,
                    ' followed by a grey and a white divider.
                    Do
                        Dim s As String
                        s = Mid("月火水木金土日", CInt(myL / 78), 1) & "曜日"
                        Dim Color曜色 As Color = Color.Black
                        If Mid(s, 1, 1) = "土" Then
                            Color曜色 = Color.Blue
                        ElseIf Mid(s, 1, 1) = "日" Then
                            Color曜色 = Color.FromArgb(198, 64, 64)
                        End If
                        fc.gグラフィック関係.draw文字列(g, (myL - 60), 3, s, Color曜色)
                        fc.gグラフィック関係.draw直線(g, myL - 1, 3, myL - 1, 14, Color.FromArgb(168, 168, 168), 1)
                        fc.gグラフィック関係.draw直線(g, myL, 3, myL, 14, Color.White, 1)
                        myL += 78
                    Loop While (myL <= (78 * 7))

                    ' ai groups the month's dates by weekday index (rows, read as 1 to 7 below),
                    ' putting each date in the first empty column from 0 to 4. Column 5 is never
                    ' written, so it stays 0.
                    Dim ai(7, 5) As Int32
                    Dim i, i2 As Int32
                    For i = 1 To dayCount3
                        Dim ii As Int32
                        ii = fc.d日付関係.曜日_Index(DateSerial(fc.d日付関係.西暦Y_Int(a対象年月), fc.d日付関係.西暦M_Int(a対象年月), i), False)
                        For i2 = 0 To 4
                            '1行目を使用順に
                            If ai(ii, i2) = 0 Then
                                ai(ii, i2) = i
                                Exit For
                            End If
                        Next
                    Next
                    ' Each weekday starts at (i − 1) × _MyTimeWidth. Days with fewer than five
                    ' dates are shifted 8 px, and five-date days starting on 1 or 2 are shifted 2
                    ' px.
                    For i = 1 To 7
                        myL = (i - 1) * (.My週間ビュー1._MyTimeWidth)
                        If ai(i, 4) = 0 Then
                            myL += 8
                        Else
                            If ai(i, 0) = 1 Or ai(i, 0) = 2 Then
                                myL += 2
                            End If

                        End If
                        For i2 = 0 To 4
                            If ai(i, i2) = 0 Then
                                Exit For
                            Else
                                Dim s = CType(ai(i, i2), String)
                                ' A dot follows a date only when another date comes after it;
                                ' after the fifth date the check reads the always-zero column 5,
                                ' so no dot is added.
                                If ai(i, i2 + 1) <> 0 Then s = s & "."
                                Dim Color日付色 As Color = Color.Black
                                If mCashManager.Holiday.IsHoliday(DateSerial(fc.d日付関係.西暦Y_Int(a対象年月), fc.d日付関係.西暦M_Int(a対象年月), ai(i, i2))) Then
                                    Color日付色 = Color.FromArgb(192, 0, 0)
                                End If

                                fc.gグラフィック関係.draw文字列(g, myL, 20, s, Color日付色)

                                Dim my大きさ As System.Drawing.SizeF
                                my大きさ = fc.gグラフィック関係.calc文字列_高さと幅(g, s, myFont3)
                                ' The next date starts at the measured text width minus 1, so a
                                ' five-date day such as 3, 10, 17, 24, 31 reads as one dotted run.
                                myL += CInt(my大きさ.Width) - 1
                            End If
                        Next
                    Next

                ' One column per day, _MyDayWidth wide. If that width were 21, day 10 would start
                ' at myL = 189, and a 13 px label would be centred at offset (21 − 13) / 2 = 4.
                Case FCLib.en.View表示形式.月間, FCLib.en.View表示形式.提供票
                    '月間_スケジュールの表示は月単位
                    Dim myI As Int32
                    Dim myL, myW As Int32
                    myL = 0
                    myW = .My月間_スケジュールビュー1._MyDayWidth
                    For myI = 1 To dayCount3
                        Dim yobi As Int32 = fc.d日付関係.曜日_Index(DateSerial(fc.d日付関係.西暦Y_Int(a対象年月), fc.d日付関係.西暦M_Int(a対象年月), myI), True)
                        Dim s As String = CStr(myI)
                        Dim my大きさ As System.Drawing.SizeF
                        my大きさ = fc.gグラフィック関係.calc文字列_高さと幅(g, s, myFont3)
                        Dim color日付 As Color = Color.White
                        ' The focused day gets a white filled background before its text is drawn.
                        If Me.mフォーカス日付 = myI Then
                            fc.gグラフィック関係.draw四角形_塗りつぶし(g, myL + 2, 1, myL + myW, .pic曜日_日付ゲージ.Height - 1, color日付, color日付, 1)
                        End If

                        Dim bl祝 As Boolean = mCashManager.Holiday.IsHoliday(DateSerial(fc.d日付関係.西暦Y_Int(a対象年月), fc.d日付関係.西暦M_Int(a対象年月), myI))
                        color日付 = Color.Black
                        ' Sunday (index 1) is checked before holidays, so a Sunday holiday is red
                        ' without the holiday box; other holidays get red text plus a box, and
                        ' Saturday (7) is blue.
                        If yobi = 1 Then
                            color日付 = Color.FromArgb(195, 64, 64)
                        ElseIf bl祝 Then
                            color日付 = Color.FromArgb(195, 64, 64)
                            fc.gグラフィック関係.draw四角形(g, myL + 2, 2, myL + myW - 2, 16, color日付, 1)
                        ElseIf yobi = 7 Then
                            color日付 = Color.Blue
                        End If

                        fc.gグラフィック関係.draw文字列(g, myL + CInt((myW - my大きさ.Width) / 2), 4, s, color日付)
                        fc.gグラフィック関係.draw直線(g, myL + myW, 4, myL + myW, 15, Color.FromArgb(168, 168, 168), 1)
                        fc.gグラフィック関係.draw直線(g, myL + myW + 1, 4, myL + myW + 1, 15, Color.White, 1)

                        s = Mid("日月火水木金土", yobi, 1)
                        my大きさ = fc.gグラフィック関係.calc文字列_高さと幅(g, s, myFont3)
                        fc.gグラフィック関係.draw文字列(g, myL + CInt((myW - my大きさ.Width) / 2), 20, s, color日付)

                        ' A vertical marker in the stored colour is drawn at the day matching the
                        ' care-level change day.
                        If myI = Myビュー_提供票._My要介護度変更日 Then
                            fc.gグラフィック関係.draw直線(g, myL + 1, 18, myL + 1, 60, Myビュー_提供票._My要介護度変更日_色, 1)
                        End If

                        myL += myW
                    Next

                ' Calendar headers every 102 px, Sunday first: for example, myL = 714 gives index
                ' 7, so 土曜日 is drawn in blue at x 644.
                Case FCLib.en.View表示形式.月間_カレンダー
                    Dim myL As Int32 = 0
                    myL = 102
                    Do
                        Dim s As String
                        s = Mid("日月火水木金土", CInt(myL / 102), 1) & "曜日"
                        Dim Color曜色 As Color = Color.Black
                        If Mid(s, 1, 1) = "土" Then
                            Color曜色 = Color.Blue
                        ElseIf Mid(s, 1, 1) = "日" Then
                            Color曜色 = Color.FromArgb(198, 64, 64)
                        End If
                        fc.gグラフィック関係.draw文字列(g, (myL - 70), 3, s, Color曜色)
                        fc.gグラフィック関係.draw直線(g, myL - 1, 3, myL - 1, 14, Color.FromArgb(168, 168, 168), 1)
                        fc.gグラフィック関係.draw直線(g, myL, 3, myL, 14, Color.White, 1)
                        myL += 102
                    Loop While (myL <= (102 * 7))

            End Select
        End With

        ' The gauge font is disposed only after every case has finished measuring with it.
        myFont3.Dispose()

    End Sub


#End Region '曜日_日付ゲージ-------------------------------------------------------------------


End Class
