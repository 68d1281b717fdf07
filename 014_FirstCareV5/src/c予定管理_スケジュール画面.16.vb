' Connects the schedule screen's client form controls to this class's handlers and answers a few
' questions about the medical home-visit nursing data. AddHandler_Sub wires every control once,
' covering display-format buttons, service-kind buttons, views, lists, paint surfaces and action
' buttons. The focus-event set and the target-month combo handler can also be attached and
' detached on their own, each tracked by a flag so repeated calls don't stack or over-remove
' subscriptions. The remaining handlers write the billing-exclusion flag into the month data,
' overlay the counterpart schedule in week or month view, and run the two nursing checks that
' depend on Is実績.
Option Strict Off
Option Explicit On

Imports FcFaxProvider.c文書_文章文_FC
Imports FCLib
Imports FCLib.en
Imports FcLicense.cFcLicense


Partial Public Class c予定管理_スケジュール画面
    Inherits c画面_基本


    '-------------------------状態

    Private Sub AddHandler_Sub()
        ' Visibility changes of the client form, including hiding on minimise, go to the minimise
        ' handler.
        AddHandler クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化
        ' All four display-format buttons raise the same handler, so the chosen format has to be
        ' worked out from the event's sender or arguments, not from which handler ran.
        AddHandler クライアントForm.btn表示形式_週間._MyClick, AddressOf クライアントForm_Set表示形式_モード
        AddHandler クライアントForm.btn表示形式_月間._MyClick, AddressOf クライアントForm_Set表示形式_モード
        AddHandler クライアントForm.btn表示形式_カレンダー._MyClick, AddressOf クライアントForm_Set表示形式_モード
        AddHandler クライアントForm.btn表示形式_提供票._MyClick, AddressOf クライアントForm_Set表示形式_モード

        ' Every service-kind button is wired in the same pair: its click selects the service-kind
        ' mode and its focus event goes to one shared focus handler. This block also covers
        ' btn種類_76, which the focus add/remove methods below leave out.
        AddHandler クライアントForm.btn種類_11._MyClick, AddressOf クライアントForm_Setサービス種類_モード
        AddHandler クライアントForm.btn種類_11._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_12._MyClick, AddressOf クライアントForm_Setサービス種類_モード
        AddHandler クライアントForm.btn種類_12._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_13._MyClick, AddressOf クライアントForm_Setサービス種類_モード
        AddHandler クライアントForm.btn種類_13._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_14._MyClick, AddressOf クライアントForm_Setサービス種類_モード
        AddHandler クライアントForm.btn種類_14._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_15._MyClick, AddressOf クライアントForm_Setサービス種類_モード
        AddHandler クライアントForm.btn種類_15._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_16._MyClick, AddressOf クライアントForm_Setサービス種類_モード
        AddHandler クライアントForm.btn種類_16._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_17._MyClick, AddressOf クライアントForm_Setサービス種類_モード
        AddHandler クライアントForm.btn種類_17._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_21._MyClick, AddressOf クライアントForm_Setサービス種類_モード
        AddHandler クライアントForm.btn種類_21._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_22._MyClick, AddressOf クライアントForm_Setサービス種類_モード
        AddHandler クライアントForm.btn種類_22._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_23._MyClick, AddressOf クライアントForm_Setサービス種類_モード
        AddHandler クライアントForm.btn種類_23._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_38._MyClick, AddressOf クライアントForm_Setサービス種類_モード
        AddHandler クライアントForm.btn種類_38._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_31._MyClick, AddressOf クライアントForm_Setサービス種類_モード
        AddHandler クライアントForm.btn種類_31._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_72._MyClick, AddressOf クライアントForm_Setサービス種類_モード
        AddHandler クライアントForm.btn種類_72._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_71._MyClick, AddressOf クライアントForm_Setサービス種類_モード
        AddHandler クライアントForm.btn種類_71._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_73._MyClick, AddressOf クライアントForm_Setサービス種類_モード
        AddHandler クライアントForm.btn種類_73._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_他社_73._MyClick, AddressOf クライアントForm_Setサービス種類_モード
        AddHandler クライアントForm.btn種類_他社_73._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_99._MyClick, AddressOf クライアントForm_Setサービス種類_モード
        AddHandler クライアントForm.btn種類_99._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_73_73._MyClick, AddressOf クライアントForm_Setサービス種類_モード
        AddHandler クライアントForm.btn種類_73_73._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_73_11._MyClick, AddressOf クライアントForm_Setサービス種類_モード
        AddHandler クライアントForm.btn種類_73_11._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_73_15._MyClick, AddressOf クライアントForm_Setサービス種類_モード
        AddHandler クライアントForm.btn種類_73_15._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_73_21._MyClick, AddressOf クライアントForm_Setサービス種類_モード
        AddHandler クライアントForm.btn種類_73_21._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_73_13._MyClick, AddressOf クライアントForm_Setサービス種類_モード
        AddHandler クライアントForm.btn種類_73_13._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_73_22._MyClick, AddressOf クライアントForm_Setサービス種類_モード
        AddHandler クライアントForm.btn種類_73_22._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_76._MyClick, AddressOf クライアントForm_Setサービス種類_モード
        AddHandler クライアントForm.btn種類_76._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン

        ' The picture-box gauges and titles are drawn in their Paint handlers, so they are redrawn
        ' on every repaint rather than once.
        AddHandler クライアントForm.picゲージ_24時間.Paint, AddressOf disp時間ゲージ

        AddHandler クライアントForm.pic曜日_日付ゲージ.Paint, AddressOf disp曜日_日付ゲージ

        AddHandler クライアントForm.pic計画活動_提供回数.Paint, AddressOf disp計画活動_提供回数タイトル

        AddHandler クライアントForm.pic月間_日単位.Paint, AddressOf disp月間_日単位タイトル

        ' The week activity list's vertical scroll is routed to a row-scroll handler so the
        ' related rows can follow the list's position.
        AddHandler クライアントForm.lst週間活動_提供回数._MyListVScrollChange, AddressOf クライアントForm_ビュー_行スクロール

        AddHandler クライアントForm.lst月間_短期系_福祉用具._MyListVScrollChange, AddressOf クライアントForm_短期系と福祉用具の行スクロール

        ' The plan-reference checkbox drives the overlay logic in the CheckedChanged handler
        ' further down, which acts only in week or month view.
        AddHandler クライアントForm.chk計画書参照.CheckedChanged, AddressOf クライアントForm_chk計画書または実績またはプラン参照_CheckedChanged

        AddHandler クライアントForm.btn表示形式_カレンダー._MyPainting, AddressOf クライアントForm_btn表示形式_カレンダーPainting

        ' Deleting from the week view goes to the same delete handler that the month schedule and
        ' short-stay/welfare-equipment views use.
        AddHandler クライアントForm.My週間ビュー1._MyDel, AddressOf クライアントForm_Delete月間スケジュール
        AddHandler クライアントForm.My週間ビュー1._MyClick, AddressOf クライアントForm_Click週間スケジュール
        AddHandler クライアントForm.My週間ビュー1._MyDoubleClick, AddressOf クライアントForm_DoubleClick週間スケジュール
        AddHandler クライアントForm.My週間ビュー1._MyChanged, AddressOf クライアントForm_Changed週間スケジュール
        AddHandler クライアントForm.My週間ビュー1._MyWheel, AddressOf クライアントForm_Wheel週間スケジュール

        AddHandler クライアントForm.My月間_スケジュールビュー1._MyDel, AddressOf クライアントForm_Delete月間スケジュール
        AddHandler クライアントForm.My月間_スケジュールビュー1._MyClick, AddressOf クライアントForm_Click月間スケジュール
        AddHandler クライアントForm.My月間_スケジュールビュー1._MyDoubleClick, AddressOf クライアントForm_DoubleClick月間スケジュール
        AddHandler クライアントForm.My月間_スケジュールビュー1._MyFocus, AddressOf クライアントForm_Focus月間スケジュール
        AddHandler クライアントForm.My月間_スケジュールビュー1._MyWheel, AddressOf クライアントForm_Wheel月間スケジュール
        AddHandler クライアントForm.My月間_スケジュールビュー1._MyChanged, AddressOf クライアントForm_Changed月間スケジュール

        AddHandler クライアントForm.My月間_短期系_福祉用具ビュー1._MyClick, AddressOf クライアントForm_Click月間スケジュール
        AddHandler クライアントForm.My月間_短期系_福祉用具ビュー1._MyDel, AddressOf クライアントForm_Delete月間スケジュール
        AddHandler クライアントForm.My月間_短期系_福祉用具ビュー1._MyDoubleClick, AddressOf クライアントForm_DoubleClick月間スケジュール
        AddHandler クライアントForm.My月間_短期系_福祉用具ビュー1._MyFocus, AddressOf クライアントForm_Focus月間スケジュール
        AddHandler クライアントForm.My月間_短期系_福祉用具ビュー1._MyWheel, AddressOf クライアントForm_Wheel短期系_福祉用具スケジュール
        AddHandler クライアントForm.My月間_短期系_福祉用具ビュー1._MyChanged, AddressOf クライアントForm_Changed月間スケジュール

        ' The provider-sheet view raises its own delete event, so it has a separate delete
        ' handler.
        AddHandler クライアントForm.Myビュー_提供票1._MyDelTeikyohyo, AddressOf クライアントForm_Delete提供票スケジュール
        AddHandler クライアントForm.Myビュー_提供票1._MyFocus, AddressOf クライアントForm_Focus月間スケジュール
        AddHandler クライアントForm.Myビュー_提供票1._MyWheel, AddressOf クライアントForm_Wheel提供票スケジュール
        AddHandler クライアントForm.Myビュー_提供票1._MyClick, AddressOf クライアントForm_Click提供票_見出し
        AddHandler クライアントForm.Myビュー_提供票1._MyDayClick, AddressOf クライアントForm_Click提供票_日付ボタン
        ' The provider-sheet day button raises a "clicking" event before the click event, each
        ' with its own handler.
        AddHandler クライアントForm.Myビュー_提供票1._MyDayClicking, AddressOf クライアントForm_Click提供票_日付ボタン_クリック直前


        ' The month calendar view only reports clicks, and those go to the shared month-schedule
        ' click handler.
        AddHandler クライアントForm.Myビュー_月間_カレンダー1._MyClick, AddressOf クライアントForm_Click月間スケジュール
        ' The per-kind month list also raises a "clicking" event ahead of Click, and each is given
        ' its own handler.
        AddHandler クライアントForm.lst種類別_月間スケジュール._MyListClicking, AddressOf クライアントForm_月間スケジュールリストClicking
        AddHandler クライアントForm.lst種類別_月間スケジュール._MyListClick, AddressOf クライアントForm_月間スケジュールリストClick
        AddHandler クライアントForm.lst種類別_月間スケジュール._MyListDoubleClick, AddressOf クライアントForm_月間スケジュールリストDoubleClick
        AddHandler クライアントForm.lst種類別_月間スケジュール._MyPainting, AddressOf クライアントForm_月間スケジュールリストPainting

        AddHandler クライアントForm.lst事業所別_単位数._MyListClick, AddressOf クライアントForm_事業所別単位数リストClick
        AddHandler クライアントForm.lst事業所別_単位数._MyListDoubleClick, AddressOf クライアントForm_事業所別単位数リストDoubleClick
        AddHandler クライアントForm.lst事業所別_単位数._MyPainting, AddressOf クライアントForm_事業所別単位数リストPainting

        ' The four buttons in each of these groups share one handler per group.
        AddHandler クライアントForm.btn自費優先1._MyClick, AddressOf クライアントForm_btn自費優先_ボタン_Click
        AddHandler クライアントForm.btn自費優先2._MyClick, AddressOf クライアントForm_btn自費優先_ボタン_Click
        AddHandler クライアントForm.btn自費優先3._MyClick, AddressOf クライアントForm_btn自費優先_ボタン_Click
        AddHandler クライアントForm.btn自費優先4._MyClick, AddressOf クライアントForm_btn自費優先_ボタン_Click

        AddHandler クライアントForm.btn制限給付1._MyClick, AddressOf クライアントForm_btn制限給付_ボタン_Click
        AddHandler クライアントForm.btn制限給付2._MyClick, AddressOf クライアントForm_btn制限給付_ボタン_Click
        AddHandler クライアントForm.btn制限給付3._MyClick, AddressOf クライアントForm_btn制限給付_ボタン_Click
        AddHandler クライアントForm.btn制限給付4._MyClick, AddressOf クライアントForm_btn制限給付_ボタン_Click

        AddHandler クライアントForm.btn管理外超過_総合事業定率定額1._MyClick, AddressOf クライアントForm_btn管理外超過_総合事業定率定額_ボタン_Click
        AddHandler クライアントForm.btn管理外超過_総合事業定率定額2._MyClick, AddressOf クライアントForm_btn管理外超過_総合事業定率定額_ボタン_Click
        AddHandler クライアントForm.btn管理外超過_総合事業定率定額3._MyClick, AddressOf クライアントForm_btn管理外超過_総合事業定率定額_ボタン_Click
        AddHandler クライアントForm.btn管理外超過_総合事業定率定額4._MyClick, AddressOf クライアントForm_btn管理外超過_総合事業定率定額_ボタン_Click

        AddHandler クライアントForm.lst週間活動_提供回数._MyPainting, AddressOf クライアントForm_活動状況_回数リストPainting
        ' The plan-state buttons are wired twice: the Clicking handler runs before the Click
        ' handler for the same press.
        AddHandler クライアントForm.btn状態_試算._MyClicking, AddressOf クライアントForm_btnプラン状態_Clicking
        AddHandler クライアントForm.btn状態_暫定._MyClicking, AddressOf クライアントForm_btnプラン状態_Clicking
        AddHandler クライアントForm.btn状態_確定._MyClicking, AddressOf クライアントForm_btnプラン状態_Clicking

        AddHandler クライアントForm.btn状態_試算._MyClick, AddressOf クライアントForm_btnプラン状態_Click
        AddHandler クライアントForm.btn状態_暫定._MyClick, AddressOf クライアントForm_btnプラン状態_Click
        AddHandler クライアントForm.btn状態_確定._MyClick, AddressOf クライアントForm_btnプラン状態_Click

        ' These buttons use the standard WinForms Click event, while most controls above raise the
        ' custom _MyClick.
        AddHandler クライアントForm.btn保存.Click, AddressOf クライアントForm_btn保存_Click
        ' The bulk plan delete button is wired to the handler named for clearing the plan.
        AddHandler クライアントForm.btnプランの一括削除.Click, AddressOf クライアントForm_btnプランのクリア_Click
        ' The button that clears the self-pay priority order is wired to the self-pay setting
        ' handler.
        AddHandler クライアントForm.btn自費優先順位のクリア.Click, AddressOf クライアントForm_btn自費優先設定_Click

        'チェックボックス
        For Each チェックボックス As CheckBox In m実施チェックボックス_List
            ' Only checkboxes already in m実施チェックボックス_List at this point get a handler, so the list
            ' has to be filled before AddHandler_Sub runs.
            AddHandler チェックボックス.CheckedChanged, AddressOf クライアントForm_chk実施チェック_CheckedChanged
        Next
        AddHandler クライアントForm.btn実績からプラン.Click, AddressOf クライアントForm_btn実績からプラン_Click
        ' mChk実回数を表示 must already be assigned here, because adding a handler to Nothing throws.
        AddHandler mChk実回数を表示.CheckedChanged, AddressOf クライアントForm_chk実績回数を表示_CheckedChanged

        AddHandler クライアントForm.LinkLabel1.LinkClicked, AddressOf クライアントForm_LinkClicked_単位数の説明

        '-------------------------------------分割したサブルーチン--
        AddHandler_Sub_Welnolio()
        ' The limit-amount change button is wired after the split-off subroutine has run.
        AddHandler クライアントForm.btn区分支給限度額変更.Click, AddressOf クライアントForm_区分支給限度額変更_Click

        '------ スケジュール画面　一括削除
        AddHandler クライアントForm.btn締め一括削除.Click, AddressOf クライアントForm_btn締め一括削除_Click
    End Sub
    ''' <summary>
    ''' Attaches the focus handlers for the three schedule views and 23 service-kind buttons. The
    ''' mIsAdded_Focusイベント flag makes a second call a no-op, so a handler is never added twice
    ''' through here. The flag tracks only subscriptions made by this method and
    ''' RemoveHandler_Focusイベント, not those made in AddHandler_Sub.
    ''' </summary>
    Private Sub AddHandler_Focusイベント()
        If mIsAdded_Focusイベント Then Exit Sub
        AddHandler クライアントForm.My月間_スケジュールビュー1._MyFocus, AddressOf クライアントForm_Focus月間スケジュール
        AddHandler クライアントForm.My月間_短期系_福祉用具ビュー1._MyFocus, AddressOf クライアントForm_Focus月間スケジュール
        AddHandler クライアントForm.Myビュー_提供票1._MyFocus, AddressOf クライアントForm_Focus月間スケジュール

        AddHandler クライアントForm.btn種類_11._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_12._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_13._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_14._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_15._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_16._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_17._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_21._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_22._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_23._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_31._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_38._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_72._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_71._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_73._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_他社_73._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_99._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_73_73._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_73_11._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_73_15._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_73_21._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_73_13._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        AddHandler クライアントForm.btn種類_73_22._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        ' The flag is set only after every handler is attached, so it means "all added".
        mIsAdded_Focusイベント = True

    End Sub
    ''' <summary>
    ''' Mirror of AddHandler_Focusイベント that detaches the same 23 buttons and three views and clears
    ''' the flag. Any control added to one method must be added to the other, or its handler will
    ''' linger or be removed without being added.
    ''' </summary>
    Private Sub RemoveHandler_Focusイベント()
        If mIsAdded_Focusイベント = False Then Exit Sub
        RemoveHandler クライアントForm.My月間_スケジュールビュー1._MyFocus, AddressOf クライアントForm_Focus月間スケジュール
        RemoveHandler クライアントForm.My月間_短期系_福祉用具ビュー1._MyFocus, AddressOf クライアントForm_Focus月間スケジュール
        RemoveHandler クライアントForm.Myビュー_提供票1._MyFocus, AddressOf クライアントForm_Focus月間スケジュール

        RemoveHandler クライアントForm.btn種類_11._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        RemoveHandler クライアントForm.btn種類_12._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        RemoveHandler クライアントForm.btn種類_13._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        RemoveHandler クライアントForm.btn種類_14._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        RemoveHandler クライアントForm.btn種類_15._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        RemoveHandler クライアントForm.btn種類_16._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        RemoveHandler クライアントForm.btn種類_17._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        RemoveHandler クライアントForm.btn種類_21._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        RemoveHandler クライアントForm.btn種類_22._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        RemoveHandler クライアントForm.btn種類_23._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        RemoveHandler クライアントForm.btn種類_31._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        RemoveHandler クライアントForm.btn種類_38._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        RemoveHandler クライアントForm.btn種類_72._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        RemoveHandler クライアントForm.btn種類_71._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        RemoveHandler クライアントForm.btn種類_73._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        RemoveHandler クライアントForm.btn種類_他社_73._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        RemoveHandler クライアントForm.btn種類_99._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        RemoveHandler クライアントForm.btn種類_73_73._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        RemoveHandler クライアントForm.btn種類_73_11._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        RemoveHandler クライアントForm.btn種類_73_15._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        RemoveHandler クライアントForm.btn種類_73_21._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        RemoveHandler クライアントForm.btn種類_73_13._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        RemoveHandler クライアントForm.btn種類_73_22._MyFocus, AddressOf クライアントForm_Focusサービス種類_ボタン
        mIsAdded_Focusイベント = False

    End Sub

    ''' <summary>
    ''' Subscribes the target-month combo's SelectedIndexChanged at most once. If the form is
    ''' Nothing the flag stays False, so a later call can still attach the handler.
    ''' </summary>
    Private Sub AddHandler_cmb対象年月()
        If mIsAdded_cmb対象年月 Then Exit Sub
        If クライアントForm Is Nothing Then Exit Sub

        AddHandler クライアントForm.cmb対象年月.SelectedIndexChanged, AddressOf クライアントForm_cmb対象年月_Click
        mIsAdded_cmb対象年月 = True
    End Sub
    ''' <summary>
    ''' Detaches the target-month handler only when it was attached and the form exists. When the
    ''' form is Nothing the flag is kept True.
    ''' </summary>
    Private Sub RemoveHanlder_cmb対象年月()
        If mIsAdded_cmb対象年月 = False Then Exit Sub
        If クライアントForm Is Nothing Then Exit Sub
        RemoveHandler クライアントForm.cmb対象年月.SelectedIndexChanged, AddressOf クライアントForm_cmb対象年月_Click
        mIsAdded_cmb対象年月 = False
    End Sub

    ''' <summary>
    ''' Marks the selected billing month as excluded or included, depending on the checkbox. The
    ''' month entry is found from the combo's month list and the billing month's first day. If no
    ''' entry matches, nothing is changed and IsUpdate stays untouched.
    ''' </summary>
    Private Sub クライアントForm_chk請求対象外Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim 月単位請求情報 As c請求_月単位情報 = c請求_月単位情報.Find(mCmb対象年月リスト, m請求計算情報.請求年月_月初, Nothing)
        If 月単位請求情報 Is Nothing Then Exit Sub
        Dim ChkBox As CheckBox = DirectCast(sender, CheckBox)

        月単位請求情報.請求外フラグ = ChkBox.Checked

        '---医療のリストもまとめてチェック
        If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
            ' The medical data keeps the exclusion flag as the string "1" or an empty string,
            ' unlike the Boolean on the care side. It is set only on the actual-record month info
            ' and only when the nursing-medical debug switch is on.
            If m請求計算情報_医療 IsNot Nothing Then
                If m請求計算情報_医療.DB月単位情報_実績 IsNot Nothing Then
                    m請求計算情報_医療.DB月単位情報_実績.請求外フラグ = IIf(ChkBox.Checked, "1", "")
                End If
            End If
        End If
        ' Flags the screen as changed so the edit is treated as unsaved.
        IsUpdate = True
    End Sub


    ''' <summary>
    ''' Overlays the counterpart schedule on the current view. With the box checked, week view loads
    ''' the weekly care-plan schedule and its 48 activity-status strings, while month view loads
    ''' plan or actual schedules. With the box unchecked, an empty list and the blank 48-slot array
    ''' are passed on as they are. Views other than week and month are ignored.
    ''' </summary>
    Private Sub クライアントForm_chk計画書または実績またはプラン参照_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        ' list(47) gives 48 slots, indices 0 to 47, and the loop below fills every one of them.
        Dim list(47) As String
        list = fc.s文字関係.RedimPreserve(list, 47)
        Dim 週間スケジュール As List(Of c表示用スケジュール_共通) = New List(Of c表示用スケジュール_共通)

        Dim ChkBox As CheckBox = DirectCast(sender, CheckBox)

        If ChkBox.Checked = True Then

            If mView表示形式 = View表示形式.週間 Then
                週間スケジュール = c表示用スケジュール_共通.Create計画書_週間スケジュールリスト(m請求計算情報.DB週間計画書_リスト)
                ' DB週間計画書_活動状況リスト must hold at least list.Length (48) entries, or the indexing
                ' fails.
                For i As Integer = 0 To list.Length - 1 Step 1
                    list(i) = m請求計算情報.DB週間計画書_活動状況リスト(i)
                Next

            ElseIf mView表示形式 = View表示形式.月間 Then
                週間スケジュール = c表示用スケジュール_共通.Create月間スケジュールリスト(m請求計算情報.DB月間実績_リスト, m請求計算情報.DBサービス開始終了_記録ListOfリスト)
                ' The counterpart is chosen here. Viewing actuals (Is実績 True) replaces the list
                ' with the monthly plan, while viewing the plan keeps the monthly actuals built
                ' just above.
                If Is実績 Then
                    週間スケジュール = c表示用スケジュール_共通.Create月間スケジュールリスト(m請求計算情報.DB月間プラン_リスト, m請求計算情報.DBサービス開始終了_記録ListOfリスト)
                End If
            End If
        End If
        ' The checkbox state is kept separately per format, mChk計画書Value for week and
        ' mChkプランまたは実績Value for month, so each view remembers its own toggle.
        If mView表示形式 = View表示形式.週間 Then
            mChk計画書Value = ChkBox.Checked
            dispView週間_計画書表示(週間スケジュール, list)

        ElseIf mView表示形式 = View表示形式.月間 Then
            mChkプランまたは実績Value = ChkBox.Checked
            dispView月間_ペアとなるプランまたは実績表示(週間スケジュール)
        End If

    End Sub
    ''' <summary>
    ''' Returns True when no medical billing data exists. Otherwise it passes the scheduled (予定)
    ''' month info, or the actual month info when Is実績, to the medical period check together with
    ''' the same Is実績 flag.
    ''' </summary>
    Private Function is医療訪問看護_期間内チェックOK() As Boolean
        If m請求計算情報_医療 Is Nothing Then Return True
        Dim 月単位情報 As c医療_請求_月単位情報 = m請求計算情報_医療.DB月単位情報_予定
        If Is実績 Then 月単位情報 = m請求計算情報_医療.DB月単位情報_実績
        Return m請求計算情報_医療.is期間指定あり_医療訪問看護_期間内チェックOK(月単位情報, Is実績)
    End Function

    ''' <summary>
    ''' Returns True when the nursing-medical debug switch is off or there is no medical data.
    ''' Otherwise it pairs care and medical month info of the same kind, plan with scheduled or
    ''' actual with actual according to Is実績, and checks them for duplicated nursing additions.
    ''' </summary>
    Private Function f_Is介護と医療加算OK_訪問看護() As Boolean
        If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 = False Then Return True
        If m請求計算情報_医療 Is Nothing Then Return True
        Dim 請求月単位情報 As c請求_月単位情報 = m請求計算情報.DB月単位情報_プラン
        Dim 請求月単位情報_医療 As c医療_請求_月単位情報 = m請求計算情報_医療.DB月単位情報_予定
        If Is実績 Then
            請求月単位情報 = m請求計算情報.DB月単位情報_実績
            請求月単位情報_医療 = m請求計算情報_医療.DB月単位情報_実績
        End If

        Return f_Check加算重複_訪問看護(請求月単位情報, 請求月単位情報_医療)
    End Function

End Class
