' Runs the monthly service-user billing screen. It builds the list of users billable in a chosen
' month and lets the operator pick all or some users and service types. It runs the billing
' calculation through c印刷_利用者請求書, then prints invoices and receipts, a summary list and a CSV, and
' writes the amounts into receivable records. The constructor builds the controls and handlers,
' and クライアントForm_Myプログラム開始 fills the month combo and user lists before lifting the
' event-suppression flags. m全体_利用者リスト holds every user with a selection state, while m利用者リスト holds
' the kana-filtered view. Any change of month, selection or service type disables the output
' buttons until a successful calculation enables them again.
Option Explicit On

Imports FCLib
Imports BelriTix
Imports FcStandardReports

Imports FirstCareV5.c請求_利用者情報


''' <summary>
''' Inherits c画面_基本. The Overrides members further down (data access, screen and data transfer,
''' clearing, the shared category list) are the hooks through which the base screen drives this one.
''' </summary>
Public Class c画面_利用者請求
    Inherits c画面_基本

    ''' <summary>
    ''' Declared WithEvents and created in the constructor. Run.クライアントForm points at the same form,
    ''' and クライアントForm_Nothing drops this reference.
    ''' </summary>
    Private WithEvents クライアントForm As f利用者請求
    ''' <summary>
    ''' Table name handed, together with the control list, to cデータ_請求手順定義 when mData is built.
    ''' </summary>
    Public Const DB_TBL_NAME As String = "T_請求管理_請求手順_定義"

    '-----------
    'SELECT用
    Private mFindStr As String = "[更新キー] Is Not Null"
    Private mKey1 As String = ""
    Private mKey2 As String = ""
    Private mKey3 As String = ""
    Private mKey4 As String = ""
    Private mOrderStr As String = "Order By [対象年月]"

    ''' <summary>
    ''' Screen data object. Its 対象年月 is an integer year-month taken from the combo's inner key, and
    ''' the user list, the payment-method dialog, the withdrawal date and the print file prefix all
    ''' read it. disp選択済み_件数 refreshes its 選択中の利用者数.
    ''' </summary>
    Private mData As cデータ_請求手順定義

    Private m請求JOBリスト() As cデータ_請求手順定義
    Private mYYYYMM As Integer
    ''' <summary>
    ''' Wrapper around the user-list panel. Manual clicks reach the Is選択済み flags in m全体_利用者リスト
    ''' through its selection events, which are handled further down.
    ''' </summary>
    Private WithEvents mコントロール_利用者一覧リスト As cObj利用者請求_利用者一覧

    ''' <summary>
    ''' These four arrays are parallel. Index i in each of them, and in mSyuruiList and mYoboList,
    ''' describes the same service-type row: checkbox, caption, headcount and amount. initControls
    ''' fills them and may cut them down to three entries for the small-multifunction editions.
    ''' </summary>
    Private mChkサービス種類List() As CheckBox
    Private mLblサービス種類List() As Label
    Private mLblサービス種類_人数List() As Label
    Private mLblサービス種類_金額List() As Label

    ''' <summary>
    ''' Service-type codes matched by index to mChkサービス種類List. The list starts with 13 codes for 14
    ''' checkboxes, and the 14th code is appended only under the medical-insurance debug flag.
    ''' Without that flag the 14th row is hidden, and the enable loop in initControls runs over this
    ''' array's length, so it never reaches that row.
    ''' </summary>
    Private mSyuruiList() As Integer = {11, 12, 13, 14, 15, 16, 17, 31, 76, 72, 78, 71, 99}    'サービス種類
    ''' <summary>
    ''' Preventive counterparts, matched by the same index. Where an entry equals the main code (76,
    ''' 78, 71 and 99 here), calc請求計算 skips the preventive addition so the same code is not counted
    ''' twice.
    ''' </summary>
    Private mYoboList() As Integer = {61, 62, 63, 64, 65, 66, 67, 34, 76, 74, 78, 71, 99}    '予防のサービス種類

    ''' <summary>
    ''' Page last shown by dispページ; bc保存成功 redraws this page.
    ''' </summary>
    Private mページ番号 As en.請求_画面ページ番号
    ''' <summary>
    ''' True until the first dispページ call for the billing page, which then runs defaultコントロール表示 once
    ''' and clears the flag.
    ''' </summary>
    Private mIs起動_初回 As Boolean = True

    Private mIs請求データ登録_初回 As Boolean = False

    ''' <summary>
    ''' When True, クライアントForm_cmb請求対象年月_Click returns at once. It is set around code that changes
    ''' the month combo so the user list is not rebuilt, and it stays True from the constructor
    ''' until クライアントForm_Myプログラム開始.
    ''' </summary>
    Private mIsIgnoreComboEvent As Boolean = False
    ''' <summary>
    ''' When True, クライアントForm_Value_Changed ignores radio changes. Like the combo flag, the
    ''' constructor leaves it True until the screen starts.
    ''' </summary>
    Private mIsIgnoreValueChangeEvent As Boolean = False
    Private mIsIgnoreListEvent As Boolean = False

    Private mIsInitDone As Boolean = False
    ''' <summary>
    ''' Only read in this class. While it is False, a month change first asks カテゴリ別共通リスト_Clicking
    ''' whether to cancel.
    ''' </summary>
    Private mIsNoUpdateStatus As Boolean = False
    ''' <summary>
    ''' Last month item the combo accepted. It is restored when a month change is cancelled and is
    ''' the source of mData.対象年月 in the month handler.
    ''' </summary>
    Private mOldCmb対象年月 As FCLib.cComboData
    Private mIs利用者選択中のイベント As Boolean = False

    Private mIs請求計算可能 As Boolean = False
    ''' <summary>
    ''' Selected users in kana order. calc請求計算 builds it, and it is passed both to the calculation
    ''' and to make請求履歴.
    ''' </summary>
    Private m計算用_請求JOB_利用者List() As cデータ_請求手順_利用者別

    ''' <summary>
    ''' Created anew by each calculation and reused by the invoice print handler, whose button a
    ''' successful calculation enables again.
    ''' </summary>
    Private m印刷_請求計算 As c印刷_利用者請求書

    ''' <summary>
    ''' Set True in initControls and cleared whenever any service-type checkbox is unchecked. While
    ''' it is False, the receivable export warns and continues only with Shift held.
    ''' </summary>
    Private mIs売掛入金管理へ反映可能 As Boolean
    ''' <summary>
    ''' Payment-method filter last chosen in the target-user dialog, offered as that dialog's
    ''' default next time. An empty string means all users.
    ''' </summary>
    Private m対象者支払方法 As String = ""
    ''' <summary>
    ''' True for the legacy print path. That path is taken for target months before the cutoff month
    ''' 201910, or when Ctrl is held while printing.
    ''' </summary>
    Private mIsOldFormat As Boolean

    ''' <summary>
    ''' Controls disabled through setDisabledControl. Each call appends again, so one control can be
    ''' listed several times. setEnabledControl re-enables every entry, and the list is not cleared
    ''' afterwards.
    ''' </summary>
    Private mDisabledList As List(Of Control)

    ''' <summary>
    ''' Checked by bc保存成功 to skip redrawing the page while a screen switch is under way.
    ''' </summary>
    Private mIs画面切替え直前 As Boolean = False
    ''' <summary>
    ''' Every valid user for the target month, with error state and Is選択済み. The calculation, the
    ''' counts and the selection helpers all read this list, not the filtered view.
    ''' </summary>
    Private m全体_利用者リスト As New List(Of cデータ_請求手順_利用者別)
    ''' <summary>
    ''' Subset of m全体_利用者リスト that passes the current kana filter. Both lists hold the same objects,
    ''' so flags set through one are seen through the other.
    ''' </summary>
    Private m利用者リスト As New List(Of cデータ_請求手順_利用者別)
    Private mIsよみ_強制リフレッシュ As Boolean = True
    ''' <summary>
    ''' Last kana index passed to make利用者リスト. Passing -1 keeps the stored value, and any value of 1
    ''' or less applies no filter.
    ''' </summary>
    Private mOldYomiIndex As Integer = -1

    Private is売掛入金データを再作成する As Boolean
    ''' <summary>
    ''' Receivable records of the target month, loaded when the export runs. Clones of these records
    ''' go to the update list.
    ''' </summary>
    Private m当月請求分_登録済み_売掛入金データリスト As New List(Of cV4_データ_売掛入金)
    ''' <summary>
    ''' New receivable records for users who have no record in the target month.
    ''' </summary>
    Private m当月請求分_追加リスト As New List(Of cV4_データ_売掛入金)
    ''' <summary>
    ''' Clones of existing target-month records that carry the new amounts.
    ''' </summary>
    Private m当月請求分_更新リスト As New List(Of cV4_データ_売掛入金)

    ''' <summary>
    ''' Builds the form and mData, clears the data, then sets up controls and handlers in that
    ''' order. initControls must run before AddHandler_Sub, because AddHandler_Sub loops over the
    ''' service-type checkbox array that initControls fills.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        クライアントForm = New f利用者請求
        ' Registers the form with Run so the main frame can host it, and marks the form's load as
        ' complete.
        Run.クライアントForm = クライアントForm : Run.クライアントFormLoadCompeted = True

        '---------------------------------------------------------------------------------
        'ページが切り替わる時にDB更新する場合、コントロールリストを作成する。
        Dim lst As List(Of cItemData) = CreateControlList()
        mData = New cデータ_請求手順定義(lst, DB_TBL_NAME)

        クライアントForm.btn医療費控除利用者存在チェック.Parent.Visible = False
        クライアントForm.btn初回加算の算定利用者をチェック.Parent.Visible = False
        ' The click handler for the first-visit-addition check is attached only under this debug
        ' flag.
        If FCLib.PropIni.IsDebug_利用者請求書_訪問介護初回加算対象者チェック Then
            クライアントForm.btn初回加算の算定利用者をチェック.Parent.Visible = True
            AddHandler クライアントForm.btn初回加算の算定利用者をチェック.Click, AddressOf クライアントForm_btn初回加算の算定利用者をチェックClick
        End If

        ' Empty arrays rather than Nothing, so later code sees zero length for the job lists.
        ReDim Me.m請求JOBリスト(-1)
        Dim i利用者別(-1) As cデータ_請求手順_利用者別
        mData.請求JOB_利用者List = i利用者別
        ' Value-change events are suppressed while clearing, so no radio handler runs against a
        ' half-built screen.
        mIsIgnoreValueChangeEvent = True
        InvokeClearData()
        mIsIgnoreValueChangeEvent = False
        initControls()
        AddHandler_Sub()
        ' Both flags stay True after construction. クライアントForm_Myプログラム開始 clears them only after the
        ' first page has been drawn, so combo and radio changes made while filling defaults do not
        ' run their handlers.
        mIsIgnoreValueChangeEvent = True
        mIsIgnoreComboEvent = True
    End Sub
    ''' <summary>
    ''' Creates the list on first use, records the control for setEnabledControl, and disables the
    ''' control.
    ''' </summary>
    Private Sub setDisabledControl(ByVal ctl As Control)
        If mDisabledList Is Nothing Then
            mDisabledList = New List(Of Control)
        End If
        mDisabledList.Add(ctl)
        ctl.Enabled = False
    End Sub
    ''' <summary>
    ''' Re-enables every control ever passed to setDisabledControl. mDisabledList exists only after
    ''' one such call; dispページ calls s_set請求計算ボタン_無効 when the page first shows, so the list exists
    ''' before any calculation can finish.
    ''' </summary>
    Private Sub setEnabledControl()
        For Each ctl As Control In mDisabledList
            ctl.Enabled = True
        Next
    End Sub
    ''' <summary>
    ''' One-time control setup. It builds the list wrapper and the parallel service-type arrays, and
    ''' adapts the rows to the licensed edition and the available offices. It enables each service
    ''' type that has an office, restores the saved print options, and loads the title texts from
    ''' M_初期値情報.
    ''' </summary>
    Private Sub initControls()
        With クライアントForm
            mコントロール_利用者一覧リスト = _
                New cObj利用者請求_利用者一覧(.base対象者リスト.Parent, _
                                 .base対象者リスト, .scrl対象者リスト, .ToolTip1, _
                                 .lbl氏名01, .lbl被保番号01, .lbl中止日付01, .lbl中止理由01)

            ' Up to day 10, the combo's base month moves to the first of the previous month. For
            ' example, on the 8th the base is last month and on the 15th it is this month.
            ' DateSerial turns month 0 into December of the prior year.
            Dim toDay As Date = d日付関係.当日(False)
            If d日付関係.日付D_Int(toDay) <= 10 Then toDay = DateSerial(d日付関係.西暦Y_Int(toDay), d日付関係.西暦M_Int(toDay) - 1, 1)

            ' defaultコントロール表示 later clears this combo and refills it from makeCmb対象年月, so this
            ' first fill is replaced when the page first shows.
            c統計情報.MakeCombo基準年月(.cmb請求対象年月, d日付関係.西暦YM_Int(toDay), Nothing)
            With .cmb請求対象年月
                .DropDownHeight += 6
            End With

            Dim i As Integer, ii As Integer
            ' This order fixes the index used by every parallel array: 14 rows, with 保険外 at index
            ' 12 (code 99) and the medical row last.
            Dim btn() As CheckBox = {.chk訪問介護, _
                    .chk訪問入浴, .chk訪問看護, .chk訪問リハビリ, .chk通所介護, _
                    .chk通所リハビリ, .chk用具貸与, .chk療養指導, _
                    .chk定期巡回, .chk認知通所, .chk地域通所, .chk夜間訪問, .chk保険外, .chk医療訪問看護}
            ReDim Me.mChkサービス種類List(btn.Length - 1)
            For i = 0 To btn.Length - 1
                Me.mChkサービス種類List(i) = btn(i)
            Next
            Dim lbl() As Label = {.lbl訪問介護, .lbl訪問入浴, .lbl訪問看護, .lbl訪問リハビリ, .lbl通所介護, _
                         .lbl通所リハビリ, .lbl用具貸与, .lbl療養指導, .lbl定期巡回, _
                         .lbl認知通所, .lbl地域通所, .lbl夜間訪問, .lbl保険外, .lbl医療訪問看護}
            ReDim Me.mLblサービス種類List(lbl.Length - 1)
            For i = 0 To lbl.Length - 1
                Me.mLblサービス種類List(i) = lbl(i)
            Next
            Dim lbl_人数() As Label = {.lbl訪問介護_人数, .lbl訪問入浴_人数, .lbl訪問看護_人数, .lbl訪問リハビリ_人数, .lbl通所介護_人数, _
                     .lbl通所リハビリ_人数, .lbl用具貸与_人数, .lbl療養指導_人数, .lbl定期巡回_人数, _
                     .lbl認知通所_人数, .lbl地域通所_人数, .lbl夜間訪問_人数, .lbl保険外_人数, .lbl医療訪問看護_人数}
            ' Count and amount labels start blank; calc請求計算 fills them after a completed
            ' calculation.
            ReDim Me.mLblサービス種類_人数List(lbl_人数.Length - 1)
            For i = 0 To lbl_人数.Length - 1
                Me.mLblサービス種類_人数List(i) = lbl_人数(i)
                Me.mLblサービス種類_人数List(i).Text = ""
            Next
            Dim lbl_金額() As Label = {.lbl訪問介護_金額, .lbl訪問入浴_金額, .lbl訪問看護_金額, .lbl訪問リハビリ_金額, .lbl通所介護_金額, _
                     .lbl通所リハビリ_金額, .lbl用具貸与_金額, .lbl療養指導_金額, .lbl定期巡回_金額, _
                     .lbl認知通所_金額, .lbl地域通所_金額, .lbl夜間訪問_金額, .lbl保険外_金額, .lbl医療訪問看護_金額}
            ReDim Me.mLblサービス種類_金額List(lbl_金額.Length - 1)
            For i = 0 To lbl_金額.Length - 1
                Me.mLblサービス種類_金額List(i) = lbl_金額(i)
                Me.mLblサービス種類_金額List(i).Text = ""
            Next
            .lbl合計.Text = ""
            .lbl消費税.Text = ""
            .lbl消費税_見出し.Text = ""

            .chkご利用日を印刷する.Checked = PropIni.PrintOption利用者請求書_ご利用日カレンダーを印刷する
            .chk保険外のご利用日を印刷する.Checked = PropIni.PrintOption利用者請求書_保険外のご利用日を印刷する
            .chk保険外のご利用日を印刷する.Enabled = .chkご利用日を印刷する.Checked
            .chkご利用日を領収書にも印刷.Checked = PropIni.PrintOption利用者請求書_ご利用日カレンダーを領収書にも印刷する
            .chkご利用日を領収書にも印刷.Enabled = .chkご利用日を印刷する.Checked
            ' Under the medical-insurance debug flag, both code lists gain code 3, which gives 14
            ' entries that match the 14 checkboxes.
            If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
                ReDim Preserve mSyuruiList(UBound(mSyuruiList) + 1)
                mSyuruiList(UBound(mSyuruiList)) = 3

                ReDim Preserve mYoboList(UBound(mYoboList) + 1)
                mYoboList(UBound(mYoboList)) = 3

                .chk医療保険請求額を出力.Checked = PropIni.PrintOption医療利用者請求書_保険請求額を印刷する
            Else
                ' Without the flag, the medical row is hidden and Panel1 shrinks by one row
                ' (PictureBox2's height plus 2 pixels). The total and tax labels move up to sit 4
                ' pixels under the panel.
                .chk医療訪問看護.Visible = False
                .lbl医療訪問看護.Visible = False
                .lbl医療訪問看護_人数.Visible = False
                .lbl医療訪問看護_金額.Visible = False
                .Panel1.Height = .Panel1.Height - (.PictureBox2.Height + 2)
                .lbl合計.Top = .Panel1.Top + .Panel1.Height + 4
                .lbl合計_見出し.Top = .lbl合計.Top
                .lbl消費税.Top = .lbl合計.Top
                .lbl消費税_見出し.Top = .lbl合計_見出し.Top

                .chk医療保険請求額を出力.Visible = False
            End If

            ' When own offices exist for both code 71 and code 76, the 療養指導 group is hidden and
            ' the 夜間訪問 group takes its place.
            If "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(71) AndAlso "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(76) Then
                .lbl療養指導.Parent.Visible = False
                .lbl夜間訪問.Parent.Location = .lbl療養指導.Parent.Location
            End If

            '************************************************************************************************
            '小規模多機能用****************************************************************************************************
            '************************************************************************************************

            If FCLib.fc.Is小規模多機能版_認証済み Then  '2019-10
                ' Picture boxes in the same row order. The loop hides rows from index 2 up to, but
                ' not including, 保険外, which leaves the first two rows for the small-multifunction
                ' services.
                Dim pic() As PictureBox = {.PictureBox10, .PictureBox15, .PictureBox16, .PictureBox12, .PictureBox17, .PictureBox19, .PictureBox18, .PictureBox7, .PictureBox23, .PictureBox22, .PictureBox6, .PictureBox3, .PictureBox21}
                For ii = 2 To btn.Length - 1
                    If btn(ii).Equals(.chk保険外) Then Exit For

                    btn(ii).Visible = False
                    lbl(ii).Visible = False
                    lbl_人数(ii).Visible = False
                    lbl_金額(ii).Visible = False
                    pic(ii).Visible = False
                Next

                ' When an office is found, the four arrays are cut to three rows: the 訪問介護 and
                ' 訪問入浴 controls are reused with new captions, and 保険外 is set as the third row
                ' after this If. The code lists are replaced to match, ending with 99.
                If fc_.Is複合型サービス版_認証済み Then
                    If "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(77) Then
                        ReDim Me.mChkサービス種類List(2)
                        ReDim Me.mLblサービス種類List(2)
                        ReDim Me.mLblサービス種類_人数List(2)
                        ReDim Me.mLblサービス種類_金額List(2)
                        Me.mChkサービス種類List(0) = .chk訪問介護
                        Me.mLblサービス種類List(0) = .lbl訪問介護
                        Me.mLblサービス種類_人数List(0) = .lbl訪問介護_人数
                        Me.mLblサービス種類_金額List(0) = .lbl訪問介護_金額
                        .chk訪問介護.Text = "看護小規模多機能"
                        .lbl訪問介護.Text = .chk訪問介護.Text
                        Me.mChkサービス種類List(1) = .chk訪問入浴
                        Me.mLblサービス種類List(1) = .lbl訪問入浴
                        Me.mLblサービス種類_人数List(1) = .lbl訪問入浴_人数
                        Me.mLblサービス種類_金額List(1) = .lbl訪問入浴_金額
                        ' The second row moves directly under the first, 4 pixels below it,
                        ' because the rows in between are hidden.
                        .chk訪問入浴.Location = New Point(.chk訪問介護.Left, .chk訪問介護.Top + .chk訪問介護.Height + 4)
                        .chk訪問入浴.Text = "看護小規模多機能(短期利用)"
                        .lbl訪問入浴.Text = .chk訪問入浴.Text
                        Me.mSyuruiList = New Integer() {77, 79, 99}
                        Me.mYoboList = New Integer() {77, 79, 99}
                        .chk医療系の介護保険サービスを併せて利用する場合のみ医療費控除の対象となります_文言.Text = "（短期利用）「医療系の介護保険サービスを併せて利用する場合のみ医療費控除の対象となります。」の文言を加える"
                        .chk医療系の介護保険サービスを併せて利用する場合のみ医療費控除の対象となります_文言.Checked = PropIni.請求オプション_小規模多機能版_医療系サービスと併用の時のみ医療費控除対象額を印刷
                    Else
                        ' Under unit testing the message box is skipped, so no dialog blocks the
                        ' run.
                        If FCLib.fc.IsUnitTesting Then
                        Else
                            MsgBox("看護小規模多機能の認証済みですが、" & vbCr &
                                   "自社サービスに事業所が設定されていません")
                        End If
                    End If
                Else
                    If "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(73) OrElse
                      "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(75) Then
                        ReDim Me.mChkサービス種類List(2)
                        ReDim Me.mLblサービス種類List(2)
                        ReDim Me.mLblサービス種類_人数List(2)
                        ReDim Me.mLblサービス種類_金額List(2)
                        Me.mChkサービス種類List(0) = .chk訪問介護
                        Me.mLblサービス種類List(0) = .lbl訪問介護
                        Me.mLblサービス種類_人数List(0) = .lbl訪問介護_人数
                        Me.mLblサービス種類_金額List(0) = .lbl訪問介護_金額
                        .chk訪問介護.Text = "小規模多機能居宅介護"
                        .lbl訪問介護.Text = .chk訪問介護.Text
                        Me.mChkサービス種類List(1) = .chk訪問入浴
                        Me.mLblサービス種類List(1) = .lbl訪問入浴
                        Me.mLblサービス種類_人数List(1) = .lbl訪問入浴_人数
                        Me.mLblサービス種類_金額List(1) = .lbl訪問入浴_金額
                        .chk訪問入浴.Location = New Point(.chk訪問介護.Left, .chk訪問介護.Top + .chk訪問介護.Height + 4)
                        .chk訪問入浴.Text = "小規模多機能(短期利用)"
                        .lbl訪問入浴.Text = .chk訪問入浴.Text
                        Me.mSyuruiList = New Integer() {73, 68, 99}
                        Me.mYoboList = New Integer() {75, 69, 99}
                        .chk医療系の介護保険サービスを併せて利用する場合のみ医療費控除の対象となります_文言.Text = "（短期利用）「医療系の介護保険サービスを併せて利用する場合のみ医療費控除の対象となります。」の文言を加える"
                        .chk医療系の介護保険サービスを併せて利用する場合のみ医療費控除の対象となります_文言.Checked = PropIni.請求オプション_小規模多機能版_医療系サービスと併用の時のみ医療費控除対象額を印刷
                    Else
                        If FCLib.fc.IsUnitTesting Then
                        Else
                            MsgBox("小規模多機能居宅介護の認証済みですが、" & vbCr &
                                   "自社サービスに事業所が設定されていません")
                        End If
                    End If
                End If
                ' Index 2 is 保険外 in both edition branches, which lines it up with the trailing 99
                ' in the replaced code lists. Its checkbox is moved to the first row's left edge.
                Me.mChkサービス種類List(2) = .chk保険外
                .chk保険外.Left = Me.mChkサービス種類List(0).Left
                Me.mLblサービス種類List(2) = .lbl保険外
                Me.mLblサービス種類_人数List(2) = .lbl保険外_人数
                Me.mLblサービス種類_金額List(2) = .lbl保険外_金額
            Else
                ' Outside the small-multifunction edition, the medical-deduction wording option is
                ' always switched on.
                .chk医療系の介護保険サービスを併せて利用する場合のみ医療費控除の対象となります_文言.Checked = True
            End If

            '
            '有料サービスチェック
            Dim i自社 As cデータ_登録_自社情報 = mCashManager.Get自社情報
            With i自社
                Dim isAssignJisyaServiceJosho As Boolean
                ' A row is enabled when its main or its preventive code has an own office;
                ' otherwise it is greyed and left unchecked. Enabled rows start checked, so by
                ' default every available service type is billed.
                For i = 0 To mSyuruiList.Length - 1
                    If "" = mCashManager.認証適用後のサービス種類別自社FK_事業所List(mSyuruiList(i)) AndAlso
                        "" = mCashManager.認証適用後のサービス種類別自社FK_事業所List(mYoboList(i)) Then
                        isAssignJisyaServiceJosho = False
                    Else
                        isAssignJisyaServiceJosho = True
                    End If

                    If False = isAssignJisyaServiceJosho Then
                        ' For code 15, a row with no direct office is still enabled when any code
                        ' returned by Get居宅Or予防To総合支援_サービス種類すべて has an own office.
                        If 15 = mSyuruiList(i) Then
                            Dim lst = c請求_基本.Get居宅Or予防To総合支援_サービス種類すべて(mSyuruiList(i).ToString())
                            Dim あり As IEnumerable(Of String) =
                                From str In lst
                                Where Not ("" = mCashManager.認証適用後のサービス種類別自社FK_事業所List(str))
                            If Not あり Is Nothing AndAlso あり.Count() > 0 Then
                                isAssignJisyaServiceJosho = True
                            End If
                        End If
                    End If

                    ' In the senior-housing edition, the 保険外 row is enabled regardless of offices.
                    If mChkサービス種類List(i).Equals(クライアントForm.chk保険外) AndAlso FCLib.fc.Is高齢者住宅版_認証済み Then
                        isAssignJisyaServiceJosho = True
                    End If

                    If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
                        If mChkサービス種類List(i).Equals(クライアントForm.chk医療訪問看護) Then
                            isAssignJisyaServiceJosho = True
                        End If
                    End If
                    ' Checking enabled rows here fires no service-type handler, because the
                    ' CheckedChanged handlers are attached only later.
                    mChkサービス種類List(i).Enabled = isAssignJisyaServiceJosho
                    If mChkサービス種類List(i).Enabled = False Then
                        mLblサービス種類List(i).ForeColor = Color.FromArgb(200, 200, 200)
                        Me.mLblサービス種類_金額List(i).ForeColor = Me.mLblサービス種類List(i).ForeColor
                        Me.mLblサービス種類_金額List(i).ForeColor = Me.mLblサービス種類List(i).ForeColor
                    Else
                        Me.mChkサービス種類List(i).Checked = True
                    End If
                Next
            End With


            ' The screen starts in bulk mode, with the kana selector and the individual buttons
            ' disabled until the individual radio is chosen.
            .radio一括.Checked = True
            .MySelectYomi1.Enabled = False
            .pnl対象者個別Buttons.Enabled = False
            .lbl選択利用者数.Text = " "
            .lbl表示利用者数.Text = " "

            If PropRes.Selected利用者請求書_個別_利用者選択リスト Is Nothing Then PropRes.Selected利用者請求書_個別_利用者選択リスト = New List(Of String)

            ' If no print target was saved, all four are switched on. A debug build then narrows
            ' an all-on state to the receipt only.
            If Not (PropRes.Selected利用者請求書_印刷対象_請求書 OrElse
                    PropRes.Selected利用者請求書_印刷対象_請求書_控え OrElse
                    PropRes.Selected利用者請求書_印刷対象_領収書 OrElse
                    PropRes.Selected利用者請求書_印刷対象_領収書_控え) Then
                PropRes.Selected利用者請求書_印刷対象_請求書 = True
                PropRes.Selected利用者請求書_印刷対象_請求書_控え = True
                PropRes.Selected利用者請求書_印刷対象_領収書 = True
                PropRes.Selected利用者請求書_印刷対象_領収書_控え = True
            End If
            If PropRes.Selected利用者請求書_印刷対象_請求書 = True AndAlso
               PropRes.Selected利用者請求書_印刷対象_請求書_控え = True AndAlso
               PropRes.Selected利用者請求書_印刷対象_領収書 = True AndAlso
               PropRes.Selected利用者請求書_印刷対象_領収書_控え = True Then
                If fc._IsDebug Then
                    PropRes.Selected利用者請求書_印刷対象_請求書 = False
                    PropRes.Selected利用者請求書_印刷対象_請求書_控え = False
                    PropRes.Selected利用者請求書_印刷対象_領収書 = True
                    PropRes.Selected利用者請求書_印刷対象_領収書_控え = False
                End If
            End If

            .chk請求書.Checked = PropRes.Selected利用者請求書_印刷対象_請求書
            .chk請求書_控.Checked = PropRes.Selected利用者請求書_印刷対象_請求書_控え
            .chk領収書.Checked = PropRes.Selected利用者請求書_印刷対象_領収書
            .chk領収書_控.Checked = PropRes.Selected利用者請求書_印刷対象_領収書_控え
            ' Withdrawal-date printing starts off each time the screen opens. Its date and wording
            ' stay disabled until the checkbox is ticked.
            .chk引き落とし日印字.Checked = False
            .date引落日.Enabled = .chk引き落とし日印字.Checked
            .txt引き落とし日文言１.Enabled = False
            .txt引き落とし日文言２.Enabled = False

            .chk窓付き封筒対応.Checked = PropIni_.印刷オプション_利用者請求_窓付き封筒対応
            .chk窓付き封筒_利用者名を窓内に印字.Checked = PropIni_.印刷オプション_利用者請求_窓付き封筒_窓内に利用者名を印字
            .chk窓付き封筒_利用者名を窓内に印字.Enabled = .chk窓付き封筒対応.Checked

            .chk領収日空欄元号印字.Checked = PropIni.PrintOption利用者請求書_領収日空欄元号印字

            .radio請求書_備考.Checked = True
            .txt請求書_備考.Text = mCashManager.mJisyaJoho.請求_請求書備考
            .txt領収書_備考.Text = mCashManager.mJisyaJoho.請求_領収書備考
            ' The receipt remarks box sits exactly over the invoice remarks box, and the remarks
            ' radio buttons show one box at a time.
            .txt領収書_備考.Left = .txt請求書_備考.Left
            .txt領収書_備考.Top = .txt請求書_備考.Top

            .chk医療費控除の金額を印刷する.Checked = True

            .chk税区分を印刷しない.Checked = PropIni.PrintOption利用者請求書_税区分を印刷しない

            .date請求日._My日付 = d日付関係.当日(False)

            .txt住所1.MaxLength = 100
            .txt住所2.MaxLength = 100
            ' The controls' values are passed ByRef, so the own-info helper fills the name, postal
            ' code, prefecture, city, address lines and phone directly.
            Dim str事業所No As String = ""
            mCashManager.mJisyaJoho.Get請求書用_名称や住所など(str事業所No, _
                                                         .txt名称.Text, _
                                                         .my郵便番号._My郵便番号, _
                                                         .hist都道府県._Myデータ取得または設定, _
                                                         .hist市区町村._Myデータ取得または設定, _
                                                         .txt住所1.Text, .txt住所2.Text, _
                                                         .My電話番号._My電話番号)

            .btnCSV.Visible = True

            ' The medical-deduction check group is shown outside trial mode in two cases. The
            ' first is when code 11 has an own office. The second is when 17 or 67 has one and
            ' some other provided own-office type, besides 17, 67, 43 and 46, also has one.
            Dim is医療費控除表示 As Boolean = False
            If fc.Is体験版ボタン押下による体験版モード Then
            Else
                If "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(11) Then
                    is医療費控除表示 = True
                Else
                    If "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(17) OrElse
                       "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(67) Then

                        For Each kvp As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報) In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含まない()
                            Dim syurui As String = kvp.Key
                            If "17" = syurui OrElse "67" = syurui OrElse "43" = syurui OrElse "46" = syurui Then
                                Continue For
                            ElseIf "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(syurui) Then
                                is医療費控除表示 = True
                                Exit For
                            End If
                        Next
                    End If
                End If
            End If
            .btn医療費控除利用者存在チェック.Parent.Visible = is医療費控除表示
            ' The first-visit-addition check group is shown when code 11 or code 61 has an own
            ' office.
            .btn初回加算の算定利用者をチェック.Parent.Visible = If("" = mCashManager.認証適用後のサービス種類別自社FK_事業所List(11) AndAlso
                                      "" = mCashManager.認証適用後のサービス種類別自社FK_事業所List(61), False, True)

            .chk金額０円でも印刷する.Checked = PropIni_.PrintOption利用者請求書_Is請求金額0円でも印刷
            .btn売掛入金管理へ反映.Visible = PropIni_.IsDebug_口座振替
            ' Receivable export starts out allowed. Unchecking any service type clears the flag
            ' through クライアントForm_chkサービス種類Click.
            mIs売掛入金管理へ反映可能 = True

            ' Attached after the rows were checked, so only later changes reach the handler. Null
            ' entries are skipped.
            For Each chk As CheckBox In mChkサービス種類List
                If chk IsNot Nothing Then AddHandler chk.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            Next

            ' Builds one column list from every title enum name and reads them all in a single
            ' SELECT. For example, names A and B give "利用者請求書領収書タイトル_A,利用者請求書領収書タイトル_B".
            Dim str列 As String = String.Empty
            For i = 0 To [Enum].GetValues(GetType(en.利用者請求書領収書タイトル)).Length - 1
                If 0 < i Then str列 &= ","
                str列 &= String.Format("{0}_{1}", NameOf(en.利用者請求書領収書タイトル), [Enum].GetName(GetType(en.利用者請求書領収書タイトル), i))
            Next
            Dim ado As cAdo = fc.AdoObj_Seq
            ado.GetRs(String.Format("SELECT {0} FROM [M_初期値情報]", str列))
            For i = 0 To [Enum].GetValues(GetType(en.利用者請求書領収書タイトル)).Length - 1
                ' Without the medical flag, enum rows 3 to 6 are collapsed. The panel loses each
                ' of those rows' heights, the row heights become 0, and their textboxes are not
                ' filled.
                If Not mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
                    If i = 3 OrElse i = 5 OrElse i = 4 OrElse i = 6 Then
                        .TableLayoutPanel1.Height = .TableLayoutPanel1.Height - CInt(.TableLayoutPanel1.RowStyles(i).Height)
                        .TableLayoutPanel1.RowStyles(i).Height = 0
                        Continue For
                    End If
                End If
                ' Each title textbox must be named "txt" plus the enum name. A missing control
                ' would leave tb as Nothing and fail on .Text.
                Dim tb As TextBox = .TableLayoutPanel1.Controls.Item(String.Format("txt{0}", [Enum].GetName(GetType(en.利用者請求書領収書タイトル), i)))
                tb.Text = ado.GetString(String.Format("{0}_{1}", NameOf(en.利用者請求書領収書タイトル), [Enum].GetName(GetType(en.利用者請求書領収書タイトル), i)))
            Next

            クライアントForm_請求書領収書タブ切替(0)

        End With
        初期処理前_コントロール非表示()
    End Sub
    ''' <summary>
    ''' Screen start. It shows the controls and draws the billing page, which fills the defaults on
    ''' the first call, and sets the remarks box visibility. It lifts the two ignore flags last, so
    ''' filling the defaults did not trigger any handlers.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        初期処理前_コントロール全表示(New Control() {クライアントForm.btnCSV, クライアントForm.gb医療費控除再チェック})
        クライアントForm.gb医療費控除再チェック.Visible = False

        dispページ(en.請求_画面ページ番号.利用者請求書)

        With クライアントForm
            .txt請求書_備考.Visible = .radio請求書_備考.Checked
            .txt領収書_備考.Visible = Not .txt請求書_備考.Visible
        End With
        mIsIgnoreComboEvent = False
        mIsIgnoreValueChangeEvent = False
    End Sub
    ''' <summary>
    ''' Handles only the billing page. It disables the output buttons, fills the defaults on the
    ''' first call, and resets both step buttons to disabled. While disabled, the calc-target button
    ''' is drawn in its selected colours and the print-forms button in grey, which marks the current
    ''' step.
    ''' </summary>
    Private Sub dispページ(ByVal iPageNo As en.請求_画面ページ番号)
        mページ番号 = iPageNo
        With クライアントForm
            Select Case iPageNo

                Case en.請求_画面ページ番号.利用者請求書
                    s_set請求計算ボタン_無効()

                    ' First entry only. Value events are suppressed around the defaults, so
                    ' setting the radios does not clear or reselect users.
                    If mIs起動_初回 Then
                        mIs起動_初回 = False

                        mIsIgnoreValueChangeEvent = True
                        defaultコントロール表示()
                        mIsIgnoreValueChangeEvent = False
                    End If

                    With .btn請求対象の計算
                        .Enabled = False
                        ._My無効_文字色 = ._My選択中_文字色
                        ._My無効_表面色 = ._My選択中_表面色
                        ._My無効_左上枠色 = ._My選択中_左上枠色
                        ._My無効_右下枠色 = ._My選択中_右下枠色
                        .Refresh()
                    End With

                    With .btn帳票類の印刷
                        .Enabled = False
                        ._My無効_文字色 = Color.FromArgb(200, 200, 200)
                        ._My無効_表面色 = Color.White
                        ._My無効_左上枠色 = ._My通常_左上枠色
                        ._My無効_右下枠色 = ._My通常_右下枠色
                        .Refresh()
                    End With
            End Select
        End With
    End Sub
    Private Function cleanup請求データ() As Boolean
        Return mData.DeleteAllJob()
    End Function
    ''' <summary>
    ''' Fills the mode radios, month combo, office combo and user lists from saved state.
    ''' mIsIgnoreComboEvent is still True from the constructor, so selecting the month item here
    ''' does not run the month handler. make初期_利用者リスト takes the month from the combo while
    ''' mData.対象年月 is 0.
    ''' </summary>
    Private Sub defaultコントロール表示()
        With クライアントForm
            .radio一括.Checked = Not (PropRes.Selected利用者請求書_個別)
            .radio個別.Checked = (PropRes.Selected利用者請求書_個別)

            Dim iList() As cComboData = makeCmb対象年月()


            ' The default month is the previous month. It is replaced by the month saved in common
            ' info if there is one; otherwise it becomes the current month when today is after day
            ' 11. For example, on the 11th the previous month is proposed and on the 12th the
            ' current one. The result is then raised to at least the fixed month that makeCmb対象年月
            ' uses as its normal earliest entry.
            Dim iデフォールト年月 As Integer = fc.d日付関係.西暦YM_Int(fc.d日付関係.翌月または前月(d日付関係.当日(False), -1))
            If Not (mAdo.isNullDate(mFirstCare_共通情報.Selected利用者請求_対象年月日)) Then
                iデフォールト年月 = fc.d日付関係.西暦YM_Int(mFirstCare_共通情報.Selected利用者請求_対象年月日)
            Else
                If 11 < d日付関係.日付D_Int(d日付関係.当日(False)) Then
                    iデフォールト年月 = d日付関係.西暦YM_Int(d日付関係.月初(d日付関係.当日(False)))
                End If
            End If
            If iデフォールト年月 < fc.d日付関係.西暦YM_Int(New DateTime(2018, 4, 1)) Then iデフォールト年月 = fc.d日付関係.西暦YM_Int(New DateTime(2018, 4, 1))

            Dim iDef As cComboData = Nothing

            With .cmb請求対象年月.Items
                .Clear()
                Dim d As cComboData
                For Each d In iList
                    .Add(d)
                    If fc.ToInt(d.内部キー, False) = iデフォールト年月 Then iDef = d
                Next
            End With

            ' If the default month is not in the list, the last item is selected; because the list
            ' runs newest first, that is the oldest month.
            .cmb請求対象年月.SelectedItem = iDef
            If iDef Is Nothing Then
                .cmb請求対象年月.SelectedIndex = .cmb請求対象年月.Items.Count - 1
            End If

            makeCmb事業所情報()

            make初期_利用者リスト()


            ' Individual mode restores, by FK, the users selected in the last calculation;
            ' calc請求計算 saved that list in PropRes.
            If PropRes.Selected利用者請求書_個別 Then
                If Not (PropRes.Selected利用者請求書_個別_利用者選択リスト Is Nothing) Then
                    If 0 < PropRes.Selected利用者請求書_個別_利用者選択リスト.Count Then
                        For Each str As String In PropRes.Selected利用者請求書_個別_利用者選択リスト
                            cデータ_請求手順_利用者別.Select利用者(Me.m全体_利用者リスト, str, True)
                        Next
                    End If
                End If
            End If

            make利用者リスト()

            ' Bulk mode selects everyone. Individual mode keeps the restored selection and enables
            ' the kana selector and the individual buttons.
            If PropRes.Selected利用者請求書_個別 = False Then
                selectAllList()
            Else
                disp選択済み_件数()
                .MySelectYomi1.Enabled = True
                .pnl対象者個別Buttons.Enabled = True
            End If
        End With
    End Sub
    ''' <summary>
    ''' Counts Is選択済み over the whole list rather than the filtered view, and enables the calc button
    ''' when at least one user is selected. The second label shows the total number of users, also
    ''' unfiltered.
    ''' </summary>
    Private Sub disp選択済み_件数()
        With クライアントForm
            If mコントロール_利用者一覧リスト Is Nothing Then Exit Sub

            Dim iCnt As Integer = 0
            With mData
                .選択中の利用者数 = 0
                クライアントForm.btn請求計算.Enabled = False
                For Each t As cデータ_請求手順_利用者別 In Me.m全体_利用者リスト
                    With t
                        If .Is選択済み Then
                            mData.選択中の利用者数 += 1
                            クライアントForm.btn請求計算.Enabled = True
                        End If
                    End With
                Next
            End With
            .lbl選択利用者数.Text = " " & mData.選択中の利用者数 & "名"
            .lbl表示利用者数.Text = " " & Me.m全体_利用者リスト.Count & "名"

        End With
    End Sub
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function
    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        With mData
        End With
        Return True
    End Function
    ''' <summary>
    ''' Follows the form's visibility: the shared category list is shown while the form is visible
    ''' and hidden while it is not.
    ''' </summary>
    Private Sub クライアントForm_最小化(sender As Object, e As EventArgs)
        If クライアントForm Is Nothing Then Exit Sub
        If クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub
    Private Sub クライアントForm_My請求JOBリストClicking(ByVal sender As MyButton, ByRef isCancel As Boolean, ByRef obj As cComboData)
        With クライアントForm
            カテゴリ別共通リスト_Clicking(isCancel)
        End With
    End Sub
    ''' <summary>
    ''' Selection lives in two places, the display control's rows and m全体_利用者リスト. Each select helper
    ''' therefore updates both and then recounts.
    ''' </summary>
    Private Sub selectAllList()
        Me.mコントロール_利用者一覧リスト.SelectAll()
        cデータ_請求手順_利用者別.SelectAll利用者(Me.m全体_利用者リスト, False, False, True)
        disp選択済み_件数()
    End Sub
    Private Sub select利用者一括(ByVal iFKs As IList(Of String))
        Me.mコントロール_利用者一覧リスト.Select利用者一括(iFKs)
        cデータ_請求手順_利用者別.Select利用者一括(Me.m全体_利用者リスト, False, False, True, iFKs)
        disp選択済み_件数()
    End Sub
    Private Sub selectClear()
        Me.mコントロール_利用者一覧リスト.SelectClear()
        cデータ_請求手順_利用者別.SelectClear利用者(Me.m全体_利用者リスト)
        disp選択済み_件数()
    End Sub
    ''' <summary>
    ''' Month change. It may offer a cancel, then records the new item and forces bulk mode with no
    ''' kana filter. It stores the month in mData and in common info, rebuilds the full and visible
    ''' lists, selects all users, and disables output until the next calculation.
    ''' </summary>
    Private Sub クライアントForm_cmb請求対象年月_Click(sender As Object, e As EventArgs)
        If mIsIgnoreComboEvent Then Exit Sub

        If Not (Me.mIsNoUpdateStatus) Then
            Dim isCancel As Boolean = False
            カテゴリ別共通リスト_Clicking(isCancel)
            ' On cancel, the previous item is restored with combo events suppressed, so this
            ' handler does not run again.
            If isCancel Then
                If Not (mOldCmb対象年月 Is Nothing) Then
                    mIsIgnoreComboEvent = True
                    クライアントForm.cmb請求対象年月.SelectedItem = mOldCmb対象年月
                    mIsIgnoreComboEvent = False
                    Exit Sub
                End If
            End If
        End If

        With CType(sender, ComboBox)
            If .SelectedItem Is Nothing Then Exit Sub

            ' The accepted item is kept so a later cancel can restore it, and focus moves off the
            ' combo.
            mOldCmb対象年月 = CType(クライアントForm.cmb請求対象年月.SelectedItem, cComboData)
            クライアントForm.base1.Focus()
        End With

        ' Value events are suppressed so switching to bulk does not run クライアントForm_Value_Changed;
        ' the list is rebuilt once further down instead.
        mIsIgnoreValueChangeEvent = True
        クライアントForm.radio一括.Checked = True
        クライアントForm.MySelectYomi1.SelectYomi(1)
        クライアントForm.MySelectYomi1.Enabled = False
        クライアントForm.pnl対象者個別Buttons.Enabled = False
        mIsIgnoreValueChangeEvent = False

        With クライアントForm
            mData.対象年月 = fc.ToInt(mOldCmb対象年月.内部キー, False)
            ' Stored as the first of the month in shared common info. defaultコントロール表示 and
            ' Set利用者請求年月_MakeCombo請求年月 use it as their default month next time.
            mFirstCare_共通情報.Selected利用者請求_対象年月日 = d日付関係.西暦YM_Int2Date月初(mData.対象年月)

            make初期_利用者リスト()

            ' Index 1 matches the SelectYomi(1) call above, so no kana filter is applied.
            make利用者リスト(1)

            selectAllList()

            s_set請求計算ボタン_無効()

            If Not (mIsNoUpdateStatus) Then
            End If
        End With
    End Sub
    ''' <summary>
    ''' Shared by all five print-target checkboxes. It saves their states to PropRes. When
    ''' withdrawal-date printing is on, it computes the date and fills the wording; when it is off,
    ''' it clears and disables the date and wording.
    ''' </summary>
    Private Sub クライアントForm_chk請求書などClick(sender As System.Object, e As System.EventArgs)
        Dim ado As cAdo

        With クライアントForm
            PropRes.Selected利用者請求書_印刷対象_請求書 = .chk請求書.Checked
            PropRes.Selected利用者請求書_印刷対象_請求書_控え = .chk請求書_控.Checked
            PropRes.Selected利用者請求書_印刷対象_領収書 = .chk領収書.Checked
            PropRes.Selected利用者請求書_印刷対象_領収書_控え = .chk領収書_控.Checked
            PropRes.Selected利用者請求書_印刷対象_口座引き落とし日 = .chk引き落とし日印字.Checked

            If PropRes.Selected利用者請求書_印刷対象_口座引き落とし日 Then
                .date引落日.Enabled = True
                .txt引き落とし日文言１.Enabled = True
                .txt引き落とし日文言２.Enabled = True

                '★★引き落としの日付
                If 0 < mCashManager.mJisyaJoho.振替日 Then

                    ' The date needs a positive transfer day in own info. For example, target
                    ' month M with day 27 and 0.翌月 gives the 27th of month M+1, and 1.翌々月 gives
                    ' the 27th of M+2. Any other kind leaves the date unchanged.
                    Select Case mCashManager.mJisyaJoho.振替月_区分
                        Case "0.翌月"
                            .date引落日._My日付 = d日付関係.翌月または前月(d日付関係.西暦YM_Int2Date日指定(mData.対象年月, mCashManager.mJisyaJoho.振替日), 1)

                        Case "1.翌々月"
                            .date引落日._My日付 = d日付関係.翌月または前月(d日付関係.翌月または前月(d日付関係.西暦YM_Int2Date日指定(mData.対象年月, mCashManager.mJisyaJoho.振替日), 1), 1)
                        Case Else
                    End Select

                End If
                '★マスタを読み込む
                mCashManager.Get自社情報() _
                            .Get利用者請求_口座引き落とし日関連(.txt引き落とし日文言１.Text, .txt引き落とし日文言２.Text, True)
                If Not (.chk引き落とし日印字.Checked) Then .chk引き落とし日印字.Checked = True
                ' When own info leaves the first text empty, both texts are read from the
                ' M_登録情報_自社 columns. Each text that is still empty after that gets its fixed
                ' default.
                If "" = .txt引き落とし日文言１.Text Then
                    ado = fc.AdoObj_Seq
                    ado.GetRs_SelectAll("M_登録情報_自社", "", "")
                    .txt引き落とし日文言１.Text = ado.GetString("利用者請求_口座引き落とし日文言_前")
                    .txt引き落とし日文言２.Text = ado.GetString("利用者請求_口座引き落とし日文言_後")
                End If

                If "" = .txt引き落とし日文言１.Text Then .txt引き落とし日文言１.Text = "口座振替日 "
                If "" = .txt引き落とし日文言２.Text Then .txt引き落とし日文言２.Text = "※金融機関休業日は翌営業日"

            Else
                .date引落日._My日付 = Nothing
                .txt引き落とし日文言１.Text = ""
                .txt引き落とし日文言２.Text = ""

                .date引落日.Enabled = False
                .txt引き落とし日文言１.Enabled = False
                .txt引き落とし日文言２.Enabled = False

            End If

        End With
    End Sub

    ''' <summary>
    ''' Radio handler. The unchecked radio's event is dropped, since each switch raises
    ''' CheckedChanged on both buttons. Individual mode clears the job list and every selection.
    ''' Bulk mode resets the kana selector to index 1, rebuilds the view and selects everyone.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(sender As Object, e As EventArgs)

        If mIsIgnoreValueChangeEvent Then Exit Sub

        If TypeOf sender Is RadioButton Then
            Dim r As RadioButton = TryCast(sender, RadioButton)
            If Not (r.Checked) Then Exit Sub
        End If

        With クライアントForm
            If sender.Equals(.radio個別) Then
                mData.請求JOB_利用者List = Nothing
                Me.selectClear()
                .MySelectYomi1.Enabled = True
                .pnl対象者個別Buttons.Enabled = True
            End If

            If sender.Equals(.radio一括) Then
                .MySelectYomi1.SelectYomi(1)
                MySelectYomi1_MySelectYomi(1)
                Me.selectAllList()
                .MySelectYomi1.Enabled = False
                .pnl対象者個別Buttons.Enabled = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Wires every form event. Where one event has two handlers, they run in the order added: the
    ''' month combo and the mode radios run their main handler before s_set請求計算ボタン_無効. The
    ''' service-type checkboxes already carry クライアントForm_chkサービス種類Click from initControls.
    ''' </summary>
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化
        AddHandler クライアントForm.btn帳票類の印刷._MyClick, AddressOf クライアントForm_btn請求の流れClick

        AddHandler クライアントForm.MySelectYomi1.Load, AddressOf MySelectYomi1_Load
        AddHandler クライアントForm.MySelectYomi1._MySelectYomi, AddressOf MySelectYomi1_MySelectYomi
        AddHandler クライアントForm.btn請求対象の計算._MyClick, AddressOf クライアントForm_btn請求対象の計算Click
        AddHandler クライアントForm.cmb請求対象年月.SelectedIndexChanged, AddressOf クライアントForm_cmb請求対象年月_Click
        AddHandler クライアントForm.radio一括.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio個別.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.btn対象者全選択.Click, AddressOf クライアントForm_btn対象者全選択_Click
        AddHandler クライアントForm.btn対象者全解除.Click, AddressOf クライアントForm_btn対象者全解除_Click
        AddHandler クライアントForm.btn対象者支払方法.Click, AddressOf クライアントForm_btn対象者支払方法_Click

        AddHandler クライアントForm.btn請求計算.Click, AddressOf クライアントForm_btn請求計算Click
        AddHandler クライアントForm.btn請求書_領収書印刷.Click, AddressOf クライアントForm_btn請求書印刷Click
        AddHandler クライアントForm.btn請求一覧印刷.Click, AddressOf クライアントForm_btn請求一覧表印刷Click

        AddHandler クライアントForm.radio請求書_備考.CheckedChanged, AddressOf クライアントForm_radio請求書備考Click
        AddHandler クライアントForm.radio領収書_備考.CheckedChanged, AddressOf クライアントForm_radio請求書備考Click
        AddHandler クライアントForm.cmb事業所情報.SelectedIndexChanged, AddressOf クライアントForm_cmb事業所番号_Click
        AddHandler クライアントForm.btn右の事業所情報を反映.Click, AddressOf クライアントForm_btn右の事業所情報を反映Click
        AddHandler クライアントForm.btnCSV.Click, AddressOf クライアントForm_btnCSV_Click

        AddHandler クライアントForm.chk請求書.CheckedChanged, AddressOf クライアントForm_chk請求書などClick
        AddHandler クライアントForm.chk請求書_控.CheckedChanged, AddressOf クライアントForm_chk請求書などClick
        AddHandler クライアントForm.chk領収書.CheckedChanged, AddressOf クライアントForm_chk請求書などClick
        AddHandler クライアントForm.chk領収書_控.CheckedChanged, AddressOf クライアントForm_chk請求書などClick
        AddHandler クライアントForm.chk引き落とし日印字.CheckedChanged, AddressOf クライアントForm_chk請求書などClick
        AddHandler クライアントForm.btn売掛入金管理へ反映.Click, AddressOf クライアントForm_btn売掛入金管理へ反映

        AddHandler クライアントForm.chk窓付き封筒対応.CheckedChanged, AddressOf クライアントForm_chk窓付き封筒対応_CheckedChanged

        AddHandler クライアントForm.chkご利用日を印刷する.CheckedChanged, AddressOf クライアントForm_chkご利用日を印刷する_CheckedChanged

        AddHandler クライアントForm.lblタイトル設定.Click, AddressOf クライアントForm_lblタイトル設定_Click
        AddHandler クライアントForm.lbl請求書領収書印刷.Click, AddressOf クライアントForm_lbl請求書領収書印刷_Click
        AddHandler クライアントForm.LinkLabel1.LinkClicked, AddressOf クライアントForm_LinkClicked_タイトル設定の説明

        ' These extra handlers disable the output buttons on any month, service-type or mode
        ' change, so the results of an earlier calculation cannot be printed after the inputs
        ' change.
        AddHandler クライアントForm.cmb請求対象年月.SelectedIndexChanged, AddressOf s_set請求計算ボタン_無効
        For Each chk As CheckBox In Me.mChkサービス種類List
            If chk IsNot Nothing Then AddHandler chk.CheckedChanged, AddressOf s_set請求計算ボタン_無効
        Next
        AddHandler クライアントForm.radio一括.CheckedChanged, AddressOf s_set請求計算ボタン_無効
        AddHandler クライアントForm.radio個別.CheckedChanged, AddressOf s_set請求計算ボタン_無効
    End Sub
    ''' <summary>
    ''' Output is disabled even when the click is ignored in bulk mode. In individual mode, the view
    ''' is rebuilt with the current filter and every user is selected.
    ''' </summary>
    Private Sub クライアントForm_btn対象者全選択_Click(sender As Object, e As EventArgs)
        s_set請求計算ボタン_無効()
        With クライアントForm
            If Not (.radio個別.Checked) Then Exit Sub

            make利用者リスト()
            selectAllList()

        End With
    End Sub
    ''' <summary>
    ''' Same pattern: output is disabled first, and only in individual mode is every selection
    ''' cleared.
    ''' </summary>
    Private Sub クライアントForm_btn対象者全解除_Click(sender As Object, e As EventArgs)
        s_set請求計算ボタン_無効()
        With クライアントForm
            If Not (.radio個別.Checked) Then Exit Sub

            selectClear()
        End With
    End Sub
    ''' <summary>
    ''' Collects each listed user's payment method for the target month and offers them after "全て",
    ''' which has an empty key. On OK, an empty choice selects everyone; otherwise the selection is
    ''' cleared and only users accepted by the dialog's IsMatch are selected. The choice is kept as
    ''' next time's default.
    ''' </summary>
    Private Sub クライアントForm_btn対象者支払方法_Click(sender As Object, e As EventArgs)
        Using dlg As New d利用者請求書_支払方法選択()

            Dim strs As New cSqlString()
            For Each t As cデータ_請求手順_利用者別 In Me.m全体_利用者リスト
                Dim r As cCashRiyosya = mCashManager.Get利用者情報(t.FK_利用者)
                Dim str As String = Get利用者請求書_お支払い方法(r, d日付関係.西暦YM_Int2Date月初(Me.mData.対象年月))
                strs.Add(str, True, "", ",", "")
            Next
            dlg.支払方法データ_リスト = New List(Of cComboData)
            dlg.支払方法データ_リスト.Add(New cComboData("全て", ""))
            dlg.Add支払方法Items(strs.List)
            dlg.Default支払方法 = m対象者支払方法
            If dlg.ShowDialog(クライアントForm) <> DialogResult.OK Then Exit Sub

            s_set請求計算ボタン_無効()

            m対象者支払方法 = dlg.選択後_支払方法
            make利用者リスト()
            If String.IsNullOrEmpty(m対象者支払方法) Then
                selectAllList()
            Else
                Dim lst As New List(Of String)
                For Each r As cデータ_請求手順_利用者別 In Me.m全体_利用者リスト
                    Dim ii As cCashRiyosya = mCashManager.Get利用者情報(r.FK_利用者)
                    If dlg.IsMatch(ii, Me.mData.対象年月) Then
                        lst.Add(ii.PK_Key)
                    End If
                Next
                selectClear()
                Me.select利用者一括(lst)
            End If
        End Using
    End Sub

    Private Sub クライアントForm_btn請求の流れClick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Prints the summary list of calculated users. Zero-amount users are dropped unless the option
    ''' is on, and invoices with no rows are dropped. Under the new-list flag, a dialog chooses
    ''' per-method, single-method or old bulk printing before both lists are sorted.
    ''' </summary>
    Private Sub クライアントForm_btn請求一覧表印刷Click(sender As Object, e As EventArgs)
        With クライアントForm

            PropIni_.PrintOption利用者請求書_Is請求金額0円でも印刷 = .chk金額０円でも印刷する.Checked

            Dim InfList As New List(Of c請求_利用者情報)


            '----------------------------
            '請求計算に成功した利用者一覧表
            '        （一覧印刷）

            '一覧表の作成
            For Each objInf As c請求_利用者情報 In c印刷_利用者請求書.請求計算結果_利用者リスト
                ' The zero-yen option was saved just above, so this check and later prints use the
                ' same setting.
                If objInf.Is利用者請求書_金額が０円 = True Then
                    If PropIni_.PrintOption利用者請求書_Is請求金額0円でも印刷 = True Then
                    Else
                        System.Diagnostics.Debug.Print("利用者請求書の印刷で、金額０円のため印刷をスキップ >" & objInf.氏名)
                        Continue For
                    End If
                End If
                InfList.Add(objInf)
            Next

            Dim serList As New List(Of cデータ_請求_利用者請求書)
            For Each ser As cデータ_請求_利用者請求書 In c印刷_利用者請求書.請求書データ_リスト
                ' Invoices without rows are left out of the invoice list only; InfList is filtered
                ' separately by amount.
                If 0 = ser.行ごとの請求データ_リスト.Count Then Continue For
                serList.Add(ser)
            Next

            c印刷_利用者請求_一覧表.Is支払方法_対応 = False
            If FCLib.PropIni.IsDebug_New利用者請求書一覧印刷 Then
                c印刷_利用者請求_一覧表.Is支払方法_対応 = True
                Using dlg As New d利用者請求書_支払方法選択()

                    dlg.Title = "利用者請求書一覧印刷の設定"
                    dlg.Default支払方法 = PropIni_.PrintOption利用者請求書_支払い方法
                    dlg.支払方法データ_リスト = New List(Of cComboData)

                    Dim str As New cSqlString
                    For Each objInf As c請求_利用者情報 In InfList
                        str.Add(objInf.利用者請求書_お支払い方法, True, "", ",", "")
                    Next

                    ' The empty key means printing grouped by every method. The last item's
                    ' tab-prefixed key selects the old bulk print, and any other key means a
                    ' single method.
                    dlg.支払方法データ_リスト.Add(New cComboData("(全ての「お支払い方法」別に印刷)", ""))
                    dlg.Add支払方法Items(str.List)
                    dlg.支払方法データ_リスト.Add(New cComboData("「お支払い方法」を無視した一括印刷", vbTab & "旧方式の一括印刷"))

                    If dlg.ShowDialog(クライアントForm) <> DialogResult.OK Then
                        Exit Sub
                    End If

                    PropIni_.PrintOption利用者請求書_支払い方法 = dlg.選択後_支払方法
                    If vbTab & "旧方式の一括印刷" = dlg.選択後_支払方法 Then
                        c印刷_利用者請求_一覧表.Is支払方法_対応 = False
                    ElseIf "" = dlg.選択後_支払方法 Then
                    Else
                        ' For one method, invoices are walked in order and kept, together with
                        ' their user info, only when IsMatch accepts the user. The two lists
                        ' therefore stay aligned by user, and users without an invoice drop out.
                        Dim infList2 As New List(Of c請求_利用者情報)
                        Dim serList2 As New List(Of cデータ_請求_利用者請求書)
                        For iSer As Integer = 0 To serList.Count - 1
                            Dim ser As cデータ_請求_利用者請求書 = serList(iSer)
                            Dim objInf As c請求_利用者情報 = Nothing
                            For i As Integer = 0 To InfList.Count - 1
                                If InfList(i).FK_利用者 = ser.FK_利用者 Then
                                    objInf = InfList(i)
                                    Exit For
                                End If
                            Next
                            If Not objInf Is Nothing Then
                                Dim iR As cCashRiyosya = mCashManager.Get利用者情報(objInf.FK_利用者)
                                If dlg.IsMatch(iR, Me.mData.対象年月) Then
                                    infList2.Add(objInf)
                                    serList2.Add(ser)
                                End If
                            End If
                        Next
                        InfList = infList2
                        serList = serList2
                    End If

                End Using

                ' Users are sorted by payment method then kana, and invoices by the matching
                ' static sort order. This also runs for the old bulk choice, where Is支払方法_対応 is
                ' False and the comparer sorts by kana only.
                InfList.Sort(New cソート_利用者請求書_お支払い方法)
                cデータ_請求_利用者請求書.ソート順 = en.印刷_ソート順.利用者請求書_お支払い方法順
                serList.Sort(New cデータ_請求_利用者請求書.ソート_利用者請求書())
            End If

            ' The month comes from the combo rather than mData, and the print date is today.
            Dim iYYYYMM As Integer = fc.ToInt(CType(.cmb請求対象年月.SelectedItem, cComboData).内部キー, False)
            c印刷_利用者請求_一覧表.印刷_請求日 = fc.d日付関係.当日(False)
            Dim iSyutuRyoku As en.印刷_方向 = en.印刷_方向.milクライアント指定

            Dim cls1 As New c印刷_利用者請求_一覧表
            Using New cWaitカーソル(Run.メインフレームForm, True)

                Dim dlg印刷中 As New d印刷中
                dlg印刷中.InitContols("印刷中です...", "印刷準備をしています...")
                dlg印刷中.Show()
                cls1.Exec利用者請求一覧表_印刷(iYYYYMM, serList, InfList)
                dlg印刷中.Close()

            End Using
            '
            Dim pre As c印刷プレビュー
            pre = New c印刷プレビュー(iSyutuRyoku, "利用者請求一覧表")
            ' Previews every page that the print routine placed in m印刷処理.PrintDataListOfList.
            pre.Show(0, m印刷処理.PrintDataListOfList.Count - 1)
        End With
    End Sub
    ''' <summary>
    ''' After confirmation, stores the name, address, phone and both remarks texts into own info.
    ''' </summary>
    Private Sub クライアントForm_btn右の事業所情報を反映Click(ByVal sender As Object, ByVal e As System.EventArgs)

        With クライアントForm

            If MsgBox("現在の情報を反映しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

            mCashManager.mJisyaJoho.Set請求書用_名称や住所など(.txt名称.Text, .my郵便番号._My郵便番号, _
                                                    .hist都道府県._Myデータ取得または設定, .hist市区町村._Myデータ取得または設定, _
                                                    .txt住所1.Text, .txt住所2.Text, .My電話番号._My電話番号,
                                                    .txt請求書_備考.Text, .txt領収書_備考.Text)
        End With
    End Sub
    ''' <summary>
    ''' Keeps exactly one remarks box visible, matching the selected radio.
    ''' </summary>
    Private Sub クライアントForm_radio請求書備考Click(ByVal sender As Object, ByVal e As System.EventArgs)
        With クライアントForm
            .txt請求書_備考.Visible = .radio請求書_備考.Checked
            .txt領収書_備考.Visible = Not .txt請求書_備考.Visible
        End With
    End Sub
    ''' <summary>
    ''' Fills the address block from the chosen office. The placeholder item has an empty key and is
    ''' ignored. An office key fills from the office record, and the facility item, whose key is the
    ''' facility name itself, fills from the facility fields of own info.
    ''' </summary>
    Private Sub クライアントForm_cmb事業所番号_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        With クライアントForm
            Dim cmb As ComboBox = CType(sender, ComboBox)
            If String.IsNullOrEmpty(CType(cmb.SelectedItem, cComboData).内部キー) Then Exit Sub

            Dim iJigyosyo As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(CType(cmb.SelectedItem, cComboData).内部キー)
            If Not ("" = iJigyosyo.PK_サービス事業者) Then
                .my郵便番号._My郵便番号 = iJigyosyo.住所_郵便番号
                .txt名称.Text = iJigyosyo.名称
                .txt住所1.Text = iJigyosyo.住所_その他
                .txt住所2.Text = iJigyosyo.住所_その他2
                .hist都道府県._Myデータ取得または設定 = iJigyosyo.住所_都道府県
                .hist市区町村._Myデータ取得または設定 = iJigyosyo.住所_市区町村
                .My電話番号._My電話番号 = iJigyosyo.TEL
            Else
                If CType(cmb.SelectedItem, cComboData).内部キー = mCashManager.Get自社情報.施設_名称 Then
                    Dim jisya As cデータ_登録_自社情報 = mCashManager.Get自社情報
                    .my郵便番号._My郵便番号 = jisya.施設住所_郵便番号
                    .txt名称.Text = jisya.施設_名称
                    .txt住所1.Text = jisya.施設住所_その他
                    .txt住所2.Text = jisya.施設住所_その他2
                    .hist都道府県._Myデータ取得または設定 = jisya.施設住所_都道府県
                    .hist市区町村._Myデータ取得または設定 = jisya.施設住所_市区町村
                    .My電話番号._My電話番号 = jisya.施設_TEL
                End If

            End If
        End With
    End Sub
    ''' <summary>
    ''' Builds the month list newest first, from three months ahead of today down to a fixed
    ''' earliest month, with at most 100 items. Each item's text is the era year-month and its key
    ''' is the integer year-month.
    ''' </summary>
    Private Shared Function makeCmb対象年月() As cComboData()

        Dim iList(100) As cComboData
        Dim i As Integer = -1

        Dim iYYMM As Date = DateSerial(d日付関係.西暦Y_Int(d日付関係.当日(False)), _
                                      d日付関係.西暦M_Int(d日付関係.当日(False)) + 3, 1)

        ' When certification has expired, the list starts at the month after the expiry date
        ' instead.
        If m認証.Is認証期限切れ_機能制限中 Then
            iYYMM = fc.d日付関係.翌月または前月(PropDB.FC_認証期限日付, 1)
        ElseIf fc_.Is体験版モード AndAlso fc_.Is期間限定の体験版 Then
        End If
        Dim min年月1 As Date
        Dim max年月1 As Date = #3/31/2021#
        ' A later start is capped at the first of a fixed latest month. The debug extension is
        ' applied after the cap, so it can go past it.
        If max年月1 < iYYMM Then iYYMM = fc.d日付関係.月初(max年月1)

        If 0 <> PropIni.IsDebug_各種年月コンボ延長月数 Then
            iYYMM = fc.d日付関係.翌月または前月(iYYMM, PropIni.IsDebug_各種年月コンボ延長月数)
        End If

        min年月1 = #4/1/2018#
        If PropIni.IsDebug_平成24年1月から表示 Then
            min年月1 = #1/1/2011#
        End If

        ' Each month is added before the range check, so when the loop exits, i is the index of
        ' the last added item. For example, with the earliest month five months before the start,
        ' items 0 to 5 are added, the loop exits at i = 5 and six items are kept. If the loop runs
        ' to the end, i finishes at 100 and Math.Min keeps 100 items.
        For i = 0 To 99
            Dim itemData As cComboData = New cComboData(fc.d日付関係.和暦YM(iYYMM, False), fc.d日付関係.西暦YM_Int(iYYMM))
            iList(i) = itemData
            iYYMM = DateSerial(d日付関係.西暦Y_Int(iYYMM), d日付関係.西暦M_Int(iYYMM) - 1, 1)
            If min年月1 > iYYMM Then Exit For
        Next
        ReDim Preserve iList(Math.Min(i, 99))


        Return iList
    End Function
    ''' <summary>
    ''' Lists own offices for filling the address block. Index 0 is a placeholder with an empty key,
    ''' followed by one item per own-office key found for the provided service types (insurance-free
    ''' included), then the facility name as both text and key. Selecting index 0 raises the combo
    ''' handler, which returns on the empty key.
    ''' </summary>
    Private Sub makeCmb事業所情報()
        With クライアントForm
            With .cmb事業所情報
                .BeginUpdate()
                With .Items
                    .Clear()
                    .Add(New cComboData("(反映させる自社の事業所を指定してください)", ""))

                    Dim strs As New cSqlString()
                    For Each kvp As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報) In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含む()
                        Dim syurui As String = kvp.Key
                        If "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(syurui) Then
                            strs.Add(mCashManager.認証適用後のサービス種類別自社FK_事業所List(syurui), True, "", ",", "")
                        End If
                    Next
                    For Each str As String In strs.List
                        If "" <> str Then
                            Dim iJigyosyo As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(str)
                            ' Keys that resolve to an office with an empty PK are skipped.
                            If Not ("" = iJigyosyo.PK_サービス事業者) Then
                                .Add(New cComboData(iJigyosyo.事業所番号 & " " & iJigyosyo.名称, iJigyosyo.PK_サービス事業者))
                            End If
                        End If
                    Next

                    Dim j施設 As String = mCashManager.Get自社情報.施設_名称
                    If Not (String.IsNullOrEmpty(j施設)) Then
                        .Add(New cComboData(j施設, j施設))
                    End If

                End With
                .EndUpdate()
                .SelectedIndex = 0
            End With
        End With
    End Sub
    ''' <summary>
    ''' Selects the combo item matching mData.対象年月 with month events suppressed, then lets the base
    ''' copy the rest to the screen. If the month is not listed, the combo is left as it is.
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()
        With クライアントForm
            For Each d As cComboData In .cmb請求対象年月.Items
                If fc.ToInt(d.内部キー, False) = Me.mData.対象年月 Then
                    mIsIgnoreComboEvent = True
                    .cmb請求対象年月.SelectedItem = d
                    mIsIgnoreComboEvent = False
                    Exit For
                End If
            Next
        End With

        MyBase.InvokeData2Screen()

        With クライアントForm
        End With
    End Sub
    ''' <summary>
    ''' After a save, redraws the current page and clears the update flag, unless a screen switch is
    ''' under way.
    ''' </summary>
    Public Overrides Sub bc保存成功()
        With mData
            If Not (mIs画面切替え直前) Then
                Call dispページ(mページ番号)
                Me.IsUpdate = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Base transfer first; then the month comes from the combo's inner key, so the combo must have
    ''' a selected item.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        If Not (MyBase.InvokeScreen2Data()) Then Return False

        mData.対象年月 = fc.ToInt(CType(クライアントForm.cmb請求対象年月.SelectedItem, cComboData).内部キー, False)

        Return True
    End Function
    ''' <summary>
    ''' Clearing only blanks the update key. The constructor calls this before the controls are set
    ''' up.
    ''' </summary>
    Public Overrides Function InvokeClearData() As Boolean
        mData.更新キー = ""
        Return True
    End Function
    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
    End Sub
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        mIs画面切替え直前 = True
        mIs画面切替え直前 = False
    End Sub
    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Riyosya As String)
    End Sub

    ''' <summary>
    ''' Rebuilds the visible list for the kana index that the selector reports.
    ''' </summary>
    Private Sub MySelectYomi1_MySelectYomi(Index As Integer)
        make利用者リスト(Index)
    End Sub

    ''' <summary>
    ''' On load the selector is set to index 0, which make利用者リスト treats as no filter.
    ''' </summary>
    Private Sub MySelectYomi1_Load(sender As Object, e As EventArgs)
        クライアントForm.MySelectYomi1.SelectYomi(0)
    End Sub
    ''' <summary>
    ''' Rebuilds m全体_利用者リスト for the target month. It loads the paid-service and residence caches for
    ''' that month, then builds one entry per valid cached user with an error cause and message,
    ''' insurance identity and initial selection. The result is sorted by office number. With a
    ''' registered job list, selection and job keys come from that list; without one, bulk mode
    ''' preselects every error-free user.
    ''' </summary>
    Private Sub make初期_利用者リスト(Optional ByVal i請求JOB登録済みリスト() As cデータ_請求手順_利用者別 = Nothing)
        Me.m全体_利用者リスト = New List(Of cデータ_請求手順_利用者別)()
        Me.m利用者リスト = New List(Of cデータ_請求手順_利用者別)()

        Dim jiSya As cデータ_登録_自社情報
        Dim 対象年月日 As Date = fc.d日付関係.西暦YM_Int2Date月初(Me.mData.対象年月)
        ' When no month is set yet, the combo's month is used and written back to mData.
        If 0 = mData.対象年月 AndAlso クライアントForm.cmb請求対象年月.SelectedItem IsNot Nothing Then
            対象年月日 = fc.d日付関係.西暦YM_Int2Date月初(fc.ToInt(CType(クライアントForm.cmb請求対象年月.SelectedItem, cComboData).内部キー, False))
            mData.対象年月 = fc.d日付関係.西暦YM_Int(対象年月日)
        End If

        ' The paid-service cache version depends on whether the month is before the cutoff month
        ' 201910.
        If fc.d日付関係.西暦YM_Int(対象年月日) < 201910 Then
            cデータ_登録_有料サービス.CreateCash(False)
        Else
            cデータ_登録_有料サービス_201910.CreateCash(False)
        End If
        cデータ_居住利用.CreateCashList_居住利用一覧用リスト(fc.d日付関係.西暦YM_Int(対象年月日))

        Dim dicLiyousyaHosyouNo As New Dictionary(Of String, String)
        Dim shinninsyoNoSeigen As New _SS(Of Boolean)(True)
        m認証.Get新認証番号(shinninsyoNoSeigen)
        jiSya = mCashManager.Get自社情報
        For Each riyousya As cCashRiyosya In mCashManager.mRiyosya
            If riyousya IsNot Nothing Then
                ' Users that are not valid are skipped entirely and never appear in the list.
                If Not (riyousya.IsYuko) Then Continue For

                ' Insurance card in force on the first of the target month.
                Dim hokensyo As cCashHokensyo = riyousya.GetHokensyoInf(対象年月日, False, "")

                Dim hoken_iryou_lst As New List(Of cデータ_利用者_医療保険_被保)
                Dim koku_iryou_lst As New List(Of cデータ_利用者_医療保険_公費)
                ' The medical insurance and public-expense lists are read only under the medical
                ' debug flag. Otherwise they stay empty, so the care-insurance checks below apply
                ' to every user.
                If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
                    hoken_iryou_lst = riyousya.GetHokensyoInf_IryoN(対象年月日)
                    koku_iryou_lst = riyousya.Get医療公費_n件分リスト(対象年月日, Date.MinValue)
                End If

                Dim kyotaku_jigyosyo_tantosyaFkey As String = ""
                Dim service_jogai_sinseisya As String = ""
                ' The care-plan office on the card is looked up under a different key per card
                ' type, matching the error texts below: 46 for preventive cards, "AF" for the 事業
                ' type, and 43 otherwise. The key found is written to the ByRef argument.
                If hokensyo.IsYobo AndAlso "" <> hokensyo.SiteiJigyosyoNo43_Jno Then
                    Call mCashManager.Get_サービス事業所情報_JigyosyoNo(46,
                       hokensyo.SiteiJigyosyoNo43_Jno, kyotaku_jigyosyo_tantosyaFkey, service_jogai_sinseisya,
                       False, "", "", True)
                End If
                If hokensyo.IsJigyo AndAlso "" <> hokensyo.SiteiJigyosyoNo43_Jno Then
                    Call mCashManager.Get_サービス事業所情報_JigyosyoNo("AF",
                        hokensyo.SiteiJigyosyoNo43_Jno, kyotaku_jigyosyo_tantosyaFkey, service_jogai_sinseisya,
                        False, "", "", True)
                End If

                Dim kihon_kyotaku_jigyosyo_tantosyaFkey As String = ""
                Dim kihon_service_jogai_sinseisya As String = ""
                Dim sbtysa_taku_jigyosyo As cCashJigyosyo = Nothing
                If Not (hokensyo.IsYoboOrJigyo) AndAlso "" <> hokensyo.SiteiJigyosyoNo43_Jno Then
                    Call mCashManager.Get_サービス事業所情報_JigyosyoNo(43,
                                                                        hokensyo.SiteiJigyosyoNo43_Jno,
                                                                        kihon_kyotaku_jigyosyo_tantosyaFkey,
                                                                        kihon_service_jogai_sinseisya,
                                                                        False, "", "", True)
                    ' When the 43 lookup finds nothing, the office is searched by number across
                    ' all offices. This lets the message tell an unknown office apart from an
                    ' office that is not a care-plan office.
                    If kihon_kyotaku_jigyosyo_tantosyaFkey = "" Then
                        For Each jigyosyo As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2
                            If jigyosyo Is Nothing Then Continue For

                            If jigyosyo.事業所番号 = hokensyo.SiteiJigyosyoNo43_Jno Then
                                sbtysa_taku_jigyosyo = jigyosyo
                                Exit For
                            End If
                        Next
                    End If
                End If

                Dim iTtl As New cデータ_請求手順_利用者別
                With iTtl
                    .FK_利用者 = riyousya.PK_Key
                    .氏名 = riyousya.simei
                    .氏名_フリガナ = riyousya.KanaSei & " " & riyousya.KanaMei
                    .サービス中止日付 = riyousya.ServiceSyuryoBi
                    .サービス中止理由 = riyousya.serviceSyuryoRiyu

                    ' Each entry starts error-free with blank identity fields. Those fields are
                    ' filled only when the card has a number and there is no medical coverage.
                    .エラー要因 = en.請求_利用者JOB_定義.エラー_なし
                    .ErrMsg = ""

                    '初期はいったん空白。
                    .Is予防 = False
                    .Is他事業所 = False
                    .保険者番号 = ""
                    .被保険者番号 = ""
                    .要介護度 = ""

                    If "" = riyousya.PK_Key Then
                        '削除された利用者？
                        .エラー要因 = en.請求_利用者JOB_定義.エラー_削除された利用者
                        .ErrMsg = "削除された利用者です"
                    ElseIf Not (riyousya.IsYuko) Then
                        '無効な利用者？
                        .エラー要因 = en.請求_利用者JOB_定義.エラー_無効
                        .ErrMsg = "無効な利用者です"
                    ElseIf "" = hokensyo.HihoNo Then
                        '被保険者証がない
                        If 0 = hoken_iryou_lst.Count AndAlso 0 = koku_iryou_lst.Count Then
                            ' Reached when the card has no number and there is no medical
                            ' coverage. Senior-housing residents are not flagged. Others get the
                            ' no-card error, and the message adds the period of the later card
                            ' when that card has a number.
                            If riyousya.Is高齢者住宅版_入居の利用者 Then
                                'チェックしない
                            Else
                                '将来の被保険者証を見て、被保険者証がある場合は該当月に被保険者証がないということになり、
                                'エラーとする
                                hokensyo = riyousya.GetHokensyoInf(#12/31/2099#, False, "")
                                .エラー要因 = en.請求_利用者JOB_定義.エラー_被保_なし
                                .ErrMsg = "被保険者証が存在しません"
                                If "" <> hokensyo.HihoNo Then
                                    .ErrMsg &= "(" & d日付関係.和暦簡略Dot表示YMD(hokensyo(False)) & " ～ " & d日付関係.和暦簡略Dot表示YMD(hokensyo.syuryoBi(False)) & ")"
                                End If
                            End If
                        End If
                    Else
                        ' The checks run in order, and the first match sets the error. In this
                        ' no-medical branch, the identity fields below are filled afterwards
                        ' whether or not an error was set.
                        If 0 = hoken_iryou_lst.Count AndAlso 0 = koku_iryou_lst.Count Then
                            If "" = hokensyo.SiteiJigyosyoNo43_Jno Then
                                '居宅支援事業所（被保険者証に記載された事業所）が未入力
                                .エラー要因 = en.請求_利用者JOB_定義.エラー_被保険者証_支援事業所が存在しない
                                Dim t As Date = d日付関係.月末(対象年月日)
                                Dim tx As Date = hokensyo.JigyosyoNo43_KaisiBi_1
                                ' The message shows the first of the three notification dates that
                                ' falls after month end. If the first two are both on or before
                                ' month end, the third is shown.
                                If tx <= t Then
                                    tx = hokensyo.JigyosyoNo43_KaisiBi_2
                                    If tx <= t Then tx = hokensyo.JigyosyoNo43_KaisiBi_3
                                End If
                                .ErrMsg = "居宅支援事業所が未定義です。(届出年月日が" &
                                    d日付関係.和暦YM(対象年月日, False) & "よりも未来です - " &
                                    d日付関係.和暦YMD(tx, False) & ")"
                            ElseIf hokensyo.IsYobo AndAlso "" = kyotaku_jigyosyo_tantosyaFkey Then
                                '居宅支援事業所（被保険者証に記載された事業所）が未入力
                                .エラー要因 = en.請求_利用者JOB_定義.エラー_被保険者証_支援事業所が存在しない
                                .ErrMsg = "居宅支援事業所(" & hokensyo.SiteiJigyosyoNo43_Jno & ")の「46.予防支援」のサービスが指定されていません"

                            ElseIf hokensyo.IsJigyo AndAlso "" = kyotaku_jigyosyo_tantosyaFkey Then
                                '居宅支援事業所（被保険者証に記載された事業所）が未入力
                                .エラー要因 = en.請求_利用者JOB_定義.エラー_被保険者証_支援事業所が存在しない
                                .ErrMsg = "居宅支援事業所(" & hokensyo.SiteiJigyosyoNo43_Jno & ")の「AF.予防ケアマネジメント」のサービスが指定されていません"

                            ElseIf Not (hokensyo.IsYoboOrJigyo) _
                                      AndAlso "" = kihon_kyotaku_jigyosyo_tantosyaFkey Then
                                .エラー要因 = en.請求_利用者JOB_定義.エラー_被保険者証_支援事業所が存在しない
                                If sbtysa_taku_jigyosyo Is Nothing Then
                                    .ErrMsg = "居宅支援事業所(" & hokensyo.SiteiJigyosyoNo43_Jno & ")が存在しません"
                                Else
                                    .ErrMsg = "(" & sbtysa_taku_jigyosyo.事業所番号 & " " & sbtysa_taku_jigyosyo.名称 & ")は居宅支援事業所ではありません"
                                End If


                            ElseIf "H" = Mid(hokensyo.HihoNo, 1, 1) Then
                                '生活保護の場合、生保の公費が存在するか確認する

                                Dim ed As Date = d日付関係.月末(対象年月日)
                                ' Numbers starting with "H" need a public-expense record whose 制度
                                ' starts with "12" and that overlaps the billing span. The span
                                ' runs from month start to month end, or to SisetuTaisyoBi when
                                ' that falls in the same month. The SQL accepts a record that
                                ' starts inside the span or that contains either end of the span,
                                ' and the user key has its apostrophes doubled.
                                If d日付関係.西暦YM_Int(ed) = d日付関係.西暦YM_Int(riyousya.SisetuTaisyoBi) Then
                                    ed = riyousya.SisetuTaisyoBi
                                End If
                                Dim is老健_生保存在 As Boolean = False
                                For Each al As cAdo In New SelectAll("M_利用者情報_公費", _
                                                String.Format("[FK_利用者] = '{0}' And " &
                                                "([有効期間_開始] Between '{1}' And '{2}' Or '{1}' Between [有効期間_開始] And [有効期間_終了] Or '{2}' Between [有効期間_開始] And [有効期間_終了]) And " &
                                                "SubString([制度], 1, 2) = '12'",
                                                riyousya.PK_Key.Replace("'", "''"),
                                                fc.d日付関係.西暦YMD(d日付関係.月初(対象年月日)), fc.d日付関係.西暦YMD(ed)),
                                                "", fc.AdoObj_Seq)
                                    is老健_生保存在 = True
                                Next
                                If is老健_生保存在 = False Then
                                    .エラー要因 = en.請求_利用者JOB_定義.エラー_生保単独利用者で公費が未設定
                                    .ErrMsg = "生保単独2号保険者で、生保の公費が存在しません"
                                End If
                            End If

                            .Is予防 = hokensyo.IsYoboOrJigyo
                            .Is他事業所 = hokensyo.IsTajigyosyo
                            .保険者番号 = hokensyo.HokensyaNo
                            .被保険者番号 = hokensyo.HihoNo
                            .要介護度 = hokensyo.Yokaigodo
                        End If


                        ' An application status containing neither 認定 nor その他 sets only a warning
                        ' message. エラー要因 stays エラー_なし, so the user can still be selected.
                        If 0 = InStr(hokensyo.SinseiKubun, "認定") AndAlso
                            0 = InStr(hokensyo.SinseiKubun, "その他") Then '未調査とか、申請中とか
                            .ErrMsg = cObj利用者請求_利用者一覧.Message_被保険者証_申請区分
                        End If
                    End If

                    If .エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then
                        Dim shisetu_home As String = ""
                        If dicLiyousyaHosyouNo.TryGetValue(.FK_利用者, shisetu_home) Then

                            .エラー要因 = en.請求_利用者JOB_定義.エラー_施設系サービスを利用しているため対象外
                            Dim tx As String = "特養版"
                            If shinninsyoNoSeigen(52) Then tx = "老健版"
                            .ErrMsg = String.Format("施設系のスケジュールが存在するので、{0}で利用者請求を行ってください", tx)
                        End If
                    End If

                    ' With a registered list, matching users are selected and keep their job key
                    ' and form types. Unmatched users stay unselected whatever the mode.
                    If .エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then
                        If Not i請求JOB登録済みリスト Is Nothing Then
                            Dim found As Boolean = False
                            For Each iRegistedJOB As cデータ_請求手順_利用者別 In i請求JOB登録済みリスト
                                With iRegistedJOB
                                    If .FK_利用者 = iTtl.FK_利用者 Then
                                        found = True
                                        iTtl.Is選択済み = True
                                        iTtl.更新キー = .更新キー
                                        iTtl.様式11_タイプ = .様式11_タイプ
                                        iTtl.請求区分_様式７_区分 = .請求区分_様式７_区分
                                        iTtl.請求区分_様式２_区分 = .請求区分_様式２_区分
                                        Exit For
                                    End If
                                End With
                            Next
                        Else
                            If クライアントForm.radio一括.Checked Then
                                .Is選択済み = True
                            End If
                        End If
                    End If
                End With 'With iTtl
                Me.m全体_利用者リスト.Add(iTtl)

            End If
        Next
        Me.m全体_利用者リスト = Me.m全体_利用者リスト
        ' Sorted with the office-number comparer; calc請求計算 re-sorts its own copy by kana.
        Me.m全体_利用者リスト.Sort(New cCashComparer(Of cデータ_請求手順_利用者別)(en.ソート順.事業所番号順))

    End Sub
    ''' <summary>
    ''' Rebuilds m利用者リスト and the display rows. A given index replaces mOldYomiIndex, while -1 keeps
    ''' it. One row is added per visible user and is marked selected only if the user is error-free
    ''' and Is選択済み. The calc button follows whether anyone in the full list is selected.
    ''' </summary>
    Private Sub make利用者リスト(Optional ByVal iYomiIndex As Integer = -1)
        Me.m利用者リスト = New List(Of cデータ_請求手順_利用者別)()

        If -1 <> iYomiIndex Then
            mOldYomiIndex = iYomiIndex
        End If

        Dim sel済みフラグ As Boolean = False
        For Each iTtl As cデータ_請求手順_利用者別 In Me.m全体_利用者リスト
            If Not (iTtl Is Nothing) Then
                ' Selection is noted before the filter, so users hidden by the filter still count.
                If iTtl.Is選択済み Then sel済みフラグ = True
                ' An index of 1 or less shows everyone. Otherwise a user is kept when the kana
                ' index of the reading, plus one, equals it; for example, index 3 keeps readings
                ' whose index is 2.
                If 1 < mOldYomiIndex AndAlso mOldYomiIndex <> fc.get__よみインデックス(iTtl.氏名_フリガナ) + 1 Then
                    Continue For
                End If
                Me.m利用者リスト.Add(iTtl)
            End If
        Next

        Dim 対象年月日 As Date = fc.d日付関係.西暦YM_Int2Date月初(Me.mData.対象年月)
        If 0 = mData.対象年月 AndAlso クライアントForm.cmb請求対象年月.SelectedItem IsNot Nothing Then
            対象年月日 = fc.d日付関係.西暦YM_Int2Date月初(fc.ToInt(CType(クライアントForm.cmb請求対象年月.SelectedItem, cComboData).内部キー, False))
        End If
        Dim jiSya As cデータ_登録_自社情報 = mCashManager.Get自社情報
        With mコントロール_利用者一覧リスト
            .BeginUpdate()
            ' Set請求エラー情報 receives the whole list. The visible entries are the same objects, so
            ' anything it sets on them is read by the rows built below.
            Call cデータ_請求手順_利用者別.Set請求エラー情報(対象年月日, Me.m全体_利用者リスト)

            For Each iTtl As cデータ_請求手順_利用者別 In Me.m利用者リスト
                Dim v As New cObj利用者請求_利用者一覧.ObjListData()
                With v
                    .Is他事業所 = iTtl.Is他事業所
                    .Is予防 = iTtl.Is予防
                    .FK_利用者 = iTtl.FK_利用者
                    .列1氏名 = iTtl.氏名
                    .列2被保番号 = iTtl.被保険者番号

                    .非表示_保険者番号 = iTtl.保険者番号

                    .列3サービス中止日付 = ""
                    .列4サービス中止理由 = ""
                    ' A stop date and reason are shown only when the stop date is not the null
                    ' date.
                    If Not mAdo.isNullDate(iTtl.サービス中止日付) Then
                        .列3サービス中止日付 = fc.d日付関係.和暦YMD(iTtl.サービス中止日付, False)
                        .列4サービス中止理由 = iTtl.サービス中止理由
                    End If
                    .エラー要因 = iTtl.エラー要因
                    .ErrMsg = iTtl.ErrMsg
                    If .エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then
                        .Is選択行 = iTtl.Is選択済み
                    End If
                End With
                .Items.Add(v)
            Next

            .EndUpdate()
        End With

        クライアントForm.btn請求計算.Enabled = sel済みフラグ
    End Sub
    ''' <summary>
    ''' A manual selection change disables output, copies the row's selection into m全体_利用者リスト by FK,
    ''' and recounts.
    ''' </summary>
    Private Sub mコントロール_利用者一覧リスト_MySelectedChanged(ByVal sender As cObj利用者請求_利用者一覧, ByVal changedData As cObj利用者請求_利用者一覧.ObjListData) Handles mコントロール_利用者一覧リスト._MySelectedChanged
        s_set請求計算ボタン_無効()

        With changedData
            Dim iTtl As cデータ_請求手順_利用者別 = cデータ_請求手順_利用者別.Select利用者(Me.m全体_利用者リスト, .FK_利用者, .Is選択行)
            Call disp選択済み_件数()
        End With
    End Sub
    ''' <summary>
    ''' Bulk mode cancels every manual selection change, because in that mode all users are
    ''' selected.
    ''' </summary>
    Private Sub mコントロール_利用者一覧リスト_MySelectedChanging(sender As cObj利用者請求_利用者一覧, changedData As cObj利用者請求_利用者一覧.ObjListData, ByRef isCancel As Boolean) Handles mコントロール_利用者一覧リスト._MySelectedChanging
        If クライアントForm.radio一括.Checked Then
            isCancel = True
        End If
    End Sub
    ''' <summary>
    ''' A value change on an unselected row selects that row first; the selection is then synced as
    ''' for a click.
    ''' </summary>
    Private Sub mコントロール_利用者一覧リスト_MyValueChanged(sender As cObj利用者請求_利用者一覧, changedData As cObj利用者請求_利用者一覧.ObjListData) Handles mコントロール_利用者一覧リスト._MyValueChanged
        If changedData.Is選択行 = False Then
            sender.SelectData(changedData)
        End If
        Me.mコントロール_利用者一覧リスト_MySelectedChanged(sender, changedData)
    End Sub

    ''' <summary>
    ''' Shift-click only runs the medical-insurance CSV read into three local lists. Otherwise,
    ''' after a confirmation outside debug, it clears the result labels, reloads the withdrawal-date
    ''' settings and saves the address history. It then runs the calculation, writes the billing
    ''' history and, unless the run was interrupted, enables printing.
    ''' </summary>
    Private Sub クライアントForm_btn請求計算Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If My.Computer.Keyboard.ShiftKeyDown Then
            Dim lst1 As New List(Of cデータ_医療_保険請求)()
            Dim lst2 As New List(Of cデータ_医療_保険請求)()
            Dim lst3 As New List(Of cデータ_医療_保険請求)()
            c画面_請求_医療保険請求.do医療請求CSVデータ読込み(lst1, lst2, lst3)

        Else
            If fc._IsDebug Then
            Else
                If MsgBoxResult.No = MsgBox("請求計算を行いますか？", MsgBoxStyle.YesNo) Then Exit Sub
            End If

            Dim isIng As Boolean = False

            Dim i As Integer
            With クライアントForm

                For i = 0 To mChkサービス種類List.Length - 1
                    Me.mLblサービス種類_人数List(i).Text = ""
                    Me.mLblサービス種類_金額List(i).Text = ""
                Next
                .lbl合計.Text = ""
                .lbl消費税.Text = ""
                .lbl消費税_見出し.Text = ""

                ' Withdrawal printing is reset and reloaded from own info, whose helper may tick
                ' the checkbox through the ByRef argument.
                .chk引き落とし日印字.Checked = False
                mCashManager.Get自社情報().Get利用者請求_口座引き落とし日関連(.txt引き落とし日文言１.Text, .txt引き落とし日文言２.Text, .chk引き落とし日印字.Checked)
                If .chk引き落とし日印字.Checked Then
                    .txt引き落とし日文言１.Enabled = True
                    .txt引き落とし日文言２.Enabled = True
                End If
                ' When own info has no wording, the M_登録情報_自社 columns supply it. The checkbox is
                ' ticked only when that row's 印字有無 column is "有".
                If "" = .txt引き落とし日文言１.Text Then
                    Dim ado As cAdo = fc.AdoObj_Seq
                    ado.GetRs_SelectAll("M_登録情報_自社", "", "")
                    .txt引き落とし日文言１.Text = ado.GetString("利用者請求_口座引き落とし日文言_前")
                    .txt引き落とし日文言２.Text = ado.GetString("利用者請求_口座引き落とし日文言_後")
                    If "有" = ado.GetString("利用者請求_口座引き落とし日印字有無") Then
                        .chk引き落とし日印字.Checked = True
                        .txt引き落とし日文言１.Enabled = True
                        .txt引き落とし日文言２.Enabled = True
                    Else
                        .chk引き落とし日印字.Checked = False
                        .txt引き落とし日文言１.Enabled = False
                        .txt引き落とし日文言２.Enabled = False
                    End If
                End If
                .hist都道府県._Myデータ保存("")
                .hist市区町村._Myデータ保存("")


                ' History is written for the month end of the combo's month and the users just
                ' calculated. It is written even when the calculation was interrupted.
                If exec請求JOB_計算処理() = True Then
                    Call make請求履歴(fc.d日付関係.西暦YM_Int2Date月末(fc.ToInt(CType(クライアントForm.cmb請求対象年月.SelectedItem, cComboData).内部キー, False)), Me.m計算用_請求JOB_利用者List)

                    ' An interrupted run marks the result incomplete and keeps output disabled.
                    If c印刷_利用者請求書.Is処理中断 Then
                        c印刷_利用者請求書.Is処理完了 = False
                        s_set請求計算ボタン_無効()
                    Else
                        '請求計算結果が「全員エラー」の場合、印刷できない可能性があります
                        'それを含めて、印刷ボタンは有効とします
                        .grp印刷出力.Enabled = True

                        Call setEnabledControl()


                        If fc._IsDebug Then
                            Call setEnabledControl()

                            クライアントForm_btn請求書印刷Click(Nothing, EventArgs.Empty)
                        End If

                    End If
                End If

                ' Brings the main frame back to the foreground after any dialogs.
                Win32API.SetForegroundWindow(Run.メインフレームForm.Handle)

            End With
        End If
    End Sub
    ''' <summary>
    ''' Runs the calculation under a wait cursor. Any exception is shown with its stack trace and
    ''' yields False, so callers see True only when calc請求計算 returns normally.
    ''' </summary>
    Private Function exec請求JOB_計算処理() As Boolean
        Dim isComp As Boolean = False
        Try
            Using mCursol As New cWaitカーソル(Run.メインフレームForm, True)
                Call calc請求計算()
                isComp = True
            End Using
        Catch ex As Exception
            MsgBox("請求計算でエラーが発生しました。 - " & ex.Message & vbCr & ex.StackTrace)
        End Try
        Return isComp
    End Function
    ''' <summary>
    ''' Saves the mode and the selected FKs to PropRes, where defaultコントロール表示 restores them next
    ''' time. It collects the selected users, sorts them by kana, builds the set of checked codes
    ''' and runs the calculation. On completion it fills per-row counts, amounts and totals, and
    ''' moves the step buttons to the print step.
    ''' </summary>
    Private Sub calc請求計算()
        PropRes.Selected利用者請求書_個別 = クライアントForm.radio個別.Checked
        PropRes.Selected利用者請求書_個別_利用者選択リスト = New List(Of String)

        Dim iCnt As Integer = -1
        ' Sized for the whole list, then trimmed to the selected count. With nobody selected, iCnt
        ' stays -1 and the array becomes empty.
        ReDim Me.m計算用_請求JOB_利用者List(Me.m全体_利用者リスト.Count - 1)
        For Each iTtl As cデータ_請求手順_利用者別 In Me.m全体_利用者リスト
            If iTtl.Is選択済み Then
                iCnt += 1
                Me.m計算用_請求JOB_利用者List(iCnt) = iTtl
                PropRes.Selected利用者請求書_個別_利用者選択リスト.Add(iTtl.FK_利用者)
            End If
        Next
        ReDim Preserve m計算用_請求JOB_利用者List(iCnt)

        Dim iii As Integer = -1
        Dim strs(m計算用_請求JOB_利用者List.Length - 1) As String
        For Each iTtl As cデータ_請求手順_利用者別 In Me.m計算用_請求JOB_利用者List
            iii += 1
            strs(iii) = iTtl.氏名_フリガナ
        Next
        ' Array.Sort with a key array reorders the users by their kana reading; the key array was
        ' built in the same order as the users.
        Array.Sort(strs, m計算用_請求JOB_利用者List)

        With クライアントForm
            ' A checked row adds both its main and its preventive code to the set passed to the
            ' calculation.
            Dim iSyuruiList As New _SS(Of Boolean)(True)
            For iii = 0 To Me.mChkサービス種類List.Length - 1
                If Me.mChkサービス種類List(iii).Checked Then
                    iSyuruiList(Me.mSyuruiList(iii)) = True
                    iSyuruiList(mYoboList(iii)) = True
                End If
            Next
            Dim i_対象年月 As Integer = fc.ToInt(CType(.cmb請求対象年月.SelectedItem, cComboData).内部キー, False)
            Dim i_請求対象経過措置 As Boolean = False
            ' The transition flag is set only when the target month is exactly 201910.
            If i_対象年月 = 201910 Then i_請求対象経過措置 = True

            Me.m印刷_請求計算 = New c印刷_利用者請求書
            m印刷_請求計算.Exec利用者請求書印刷_請求計算(i_対象年月, Me.m計算用_請求JOB_利用者List, iSyuruiList, True, クライアントForm.chk保険外.Checked, False, i_請求対象経過措置)

            If c印刷_利用者請求書.Is処理完了 = True Then


                Dim iSum As Integer = 0
                For iii = 0 To Me.mChkサービス種類List.Length - 1
                    If Me.mChkサービス種類List(iii).Checked Then
                        Dim i人数 As Integer = c印刷_利用者請求書.サービス種類別_人数(Me.mSyuruiList(iii))
                        Dim iKingaku_ As Integer = c印刷_利用者請求書.サービス種類別_利用者負担額合計(Me.mSyuruiList(iii)) - c印刷_利用者請求書.サービス種類別_負担額減額合計(Me.mSyuruiList(iii))

                        ' Preventive figures are added except where the main code's paired
                        ' preventive entry is the same code, which would count it twice. For
                        ' example, a row with main 11 and preventive 61 showing 3 and 2 users
                        ' reads 5名. Its amount is the burden minus the reduction, summed over both
                        ' codes.
                        If Not (3 = Me.mSyuruiList(iii) OrElse
                                71 = Me.mSyuruiList(iii) OrElse
                                99 = Me.mSyuruiList(iii) OrElse
                                76 = Me.mSyuruiList(iii) OrElse
                                77 = Me.mSyuruiList(iii) OrElse
                                78 = Me.mSyuruiList(iii) OrElse
                                79 = Me.mSyuruiList(iii)) Then
                            i人数 += c印刷_利用者請求書.サービス種類別_人数(Me.mYoboList(iii))
                            iKingaku_ += c印刷_利用者請求書.サービス種類別_利用者負担額合計(Me.mYoboList(iii)) - c印刷_利用者請求書.サービス種類別_負担額減額合計(Me.mYoboList(iii))

                        End If
                        Me.mLblサービス種類_人数List(iii).Text = Format(i人数, "##0") & "名"
                        Me.mLblサービス種類_金額List(iii).Text = "\" & Format(iKingaku_, "###,##0")
                        iSum += iKingaku_
                    Else
                        Me.mLblサービス種類_人数List(iii).Text = ""
                        Me.mLblサービス種類_金額List(iii).Text = ""
                    End If
                Next

                ' Before the cutoff no tax line is shown. From the cutoff on, the tax label shows
                ' the overall tax and the total is the row sum plus that tax; for example, 10,000
                ' plus 800 gives 10,800.
                If i_対象年月 < 201910 Then
                    .lbl消費税_見出し.Text = ""
                    .lbl消費税.Text = ""
                    .lbl合計.Text = "\" & Format(iSum, "##,###,##0")
                Else
                    With .lbl消費税_見出し
                        .Text = "消費税"
                    End With
                    .lbl消費税.Text = "\" & Format(c印刷_利用者請求書.全体_消費税, "##,###,##0")
                    .lbl合計.Text = "\" & Format(iSum + c印刷_利用者請求書.全体_消費税, "##,###,##0")
                End If


                Call setEnabledControl()


                .btn請求書_領収書印刷.Enabled = True

                ' The calc-target button becomes a normal enabled button, while the print-forms
                ' button is drawn as the selected, disabled step.
                With .btn請求対象の計算
                    ._MyIs選択状態 = False
                    .Enabled = True
                    ._My無効_文字色 = Color.FromArgb(200, 200, 200)
                    ._My無効_表面色 = Color.White
                    ._My無効_左上枠色 = ._My通常_左上枠色
                    ._My無効_右下枠色 = ._My通常_右下枠色
                    .Refresh()
                End With

                'では、状態を変える
                With .btn帳票類の印刷
                    .Enabled = False
                    ._MyIs選択状態 = True
                    ._My無効_文字色 = Color.White
                    ._My無効_表面色 = Color.FromArgb(128, 128, 128)
                    ._My無効_左上枠色 = ._My無効_表面色
                    ._My通常_右下枠色 = Color.FromArgb(160, 160, 160)
                    .Refresh()

                End With

                ' Completion messages are skipped under the debug settings; otherwise they report
                ' a cancel or a success.
                If PropIni.IsDebug利用者請求書_計算しましたメッセージなし Then
                ElseIf fc._IsDebug Then
                Else
                    If c印刷_利用者請求書.Is処理中断 = True Then
                        MsgBox("請求計算がキャンセルされました。")
                    Else
                        MsgBox("請求計算が終了しました。印刷できます。")
                    End If
                End If

            End If

        End With
    End Sub

    ''' <summary>
    ''' Prints invoices and receipts from the last calculation. It warns about mixed per-type tax,
    ''' validates the withdrawal date, and saves address, remarks and options to own info and
    ''' settings. It then passes the options to the static print fields and prints by the legacy
    ''' path or the report path. Unless the preview was aborted, it saves the title texts.
    ''' </summary>
    Private Sub クライアントForm_btn請求書印刷Click(ByVal sender As Object, ByVal e As System.EventArgs)


        ' A full garbage collection runs before and after printing; see GCCollect.
        GCCollect()

        ' Months before the cutoff use the legacy format. Ctrl is checked again after the
        ' confirmation, so holding it at either point also selects the legacy format.
        Dim b20191001 As Boolean = mData.対象年月 < 201910
        mIsOldFormat = False
        If b20191001 OrElse My.Computer.Keyboard.CtrlKeyDown Then
            '２０１９年１０月以降はＡＲ
            mIsOldFormat = True
        End If

        If PropIni.IsDebug利用者請求書_印刷しますかメッセージなし Then
        ElseIf fc._IsDebug Then
        Else
            If MsgBoxResult.No = MsgBox("請求書・領収書を印刷しますか？", MsgBoxStyle.YesNo) Then Exit Sub
        End If

        If b20191001 OrElse My.Computer.Keyboard.CtrlKeyDown Then
            '２０１９年１０月以降はＡＲ
            mIsOldFormat = True

        End If

        '-------------------------------------------------------------------

        If Not b20191001 Then
            ' Applies only when per-type tax calculation is on. Checked rows are scanned in order,
            ' and a continue-or-stop question is raised in three cases: 99 after any other row,
            ' another row after 99, or, when the setting is 1, a second non-99 row. For example,
            ' setting 1 with two non-99 rows warns, while setting 2 warns only if 99 is mixed in.
            If 0 <> fc.ToInt(mCashManager.m初期値情報.消費税_サービス種類別計算, False) Then
                Dim bまぜは警告 As Boolean = False
                Dim b総合 As Boolean = False
                Dim b居宅 As Boolean = False
                Dim i As Integer

                For i = 0 To Me.mChkサービス種類List.Length - 1
                    If Me.mChkサービス種類List(i).Checked Then
                        If Me.mSyuruiList(i) = 99 Then
                            If b総合 Then
                                bまぜは警告 = True
                                Exit For
                            End If
                            b居宅 = True
                        Else
                            If b居宅 OrElse
                                (b総合 AndAlso 1 = fc.ToInt(mCashManager.m初期値情報.消費税_サービス種類別計算, False)) Then
                                bまぜは警告 = True
                                Exit For
                            End If
                            b総合 = True
                        End If
                    End If
                Next
                If bまぜは警告 Then
                    If MsgBoxResult.No = MsgBox("設定により、サービス種類別に消費税の計算を行っています。" & vbCrLf &
                                                "複数のサービス種類を指定した場合、サービス種類別に消費税の内訳を印刷することはできません。" & vbCrLf &
                                                vbCrLf &
                                                "このまま印刷を続けますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Information) Then Exit Sub
                End If

            End If
        End If

        With クライアントForm

            ' When withdrawal printing is on, the date must be set and must not be earlier than
            ' the billing date.
            If クライアントForm.chk引き落とし日印字.Checked Then
                If Not (mAdo.isNullDate(クライアントForm.date引落日._My日付)) Then
                    If クライアントForm.date請求日._My日付 > クライアントForm.date引落日._My日付 Then
                        クライアントForm.date引落日.Focus()
                        MsgBox("口座振替日が請求日より前の日付となっています")
                        Exit Sub
                    End If
                Else
                    クライアントForm.date引落日.Focus()
                    MsgBox("口座振替日を指定してください")
                    Exit Sub
                End If
            End If

            .hist都道府県._Myデータ保存("")
            .hist市区町村._Myデータ保存("")

            '--------------------------------------------------
            mCashManager.Get自社情報() _
                        .Set利用者請求_口座引き落とし日関連(.txt引き落とし日文言１.Text, .txt引き落とし日文言２.Text, .chk引き落とし日印字.Checked)

            mCashManager.Get自社情報() _
                .Set請求書用_名称や住所など(.txt名称.Text, _
                                   .my郵便番号._My郵便番号, _
                                   .hist都道府県._Myデータ取得または設定, .hist市区町村._Myデータ取得または設定, _
                                   .txt住所1.Text, .txt住所2.Text, _
                                   .My電話番号._My電話番号,
                                   .txt請求書_備考.Text, .txt領収書_備考.Text)

            c印刷_利用者請求書.Is印刷_引き落とし日 = .chk引き落とし日印字.Checked
            c印刷_利用者請求書.引き落とし日文言_前 = .txt引き落とし日文言１.Text
            c印刷_利用者請求書.引き落とし日 = .date引落日._My日付
            c印刷_利用者請求書.引き落とし日文言_後 = .txt引き落とし日文言２.Text

            c印刷_利用者請求書.請求日 = .date請求日._My日付
            c印刷_利用者請求書.領収日 = .date領収日._My日付
            c印刷_利用者請求書.領収日空欄元号印字 = .chk領収日空欄元号印字.Checked

            ' A value of -1 means the computed deduction is used. A typed amount applies only when
            ' exactly one user is selected and the operator confirms. With several users selected,
            ' the amount is ignored and a message says so.
            c印刷_利用者請求書.入力_医療費控除額 = -1
            PropIni.PrintOption医療利用者請求書_保険請求額を印刷する = .chk医療保険請求額を出力.Checked
            c印刷_利用者請求書.Is印刷_医療保険請求額 = PropIni.PrintOption医療利用者請求書_保険請求額を印刷する
            If "" <> .num医療費控除額.TextBox1.Text Then

                Dim iCnt As Integer = 0
                Me.mコントロール_利用者一覧リスト.count件数(iCnt)
                If 1 = iCnt Then
                    Dim iName As String = ""
                    For Each data As cObj利用者請求_利用者一覧.ObjListData In Me.mコントロール_利用者一覧リスト.Items
                        If data.Is選択行 Then
                            iName = data.列1氏名
                        End If
                    Next
                    Dim i医療費控除額 As Integer = fc.ToInt(.num医療費控除額.TextBox1.Text, False)
                    If MsgBoxResult.Yes = MsgBox(iName & " さんの医療費控除額を " & Format(i医療費控除額, "##,##0") & " 円で印刷しますか？", MsgBoxStyle.YesNo) Then
                        c印刷_利用者請求書.入力_医療費控除額 = i医療費控除額
                    End If
                ElseIf 0 = iCnt Then
                Else
                    MsgBox("利用者一名で指定されていないので、医療費控除額は従来どおり," & vbCr &
                           "自動で計算された金額を印刷します。")
                End If
            End If

            c印刷_利用者請求書.Is印刷_請求書 = .chk請求書.Checked
            c印刷_利用者請求書.Is印刷_請求書控 = .chk請求書_控.Checked
            c印刷_利用者請求書.Is印刷_領収書 = .chk領収書.Checked
            c印刷_利用者請求書.Is印刷_領収書控 = .chk領収書_控.Checked


            PropIni_.印刷オプション_利用者請求_窓付き封筒対応 = .chk窓付き封筒対応.Checked
            PropIni_.印刷オプション_利用者請求_窓付き封筒_窓内に利用者名を印字 = .chk窓付き封筒_利用者名を窓内に印字.Checked


            c印刷_利用者請求書.Is印刷_医療費控除_金額 = .chk医療費控除の金額を印刷する.Checked
            PropIni.PrintOption利用者請求書_税区分を印刷しない = .chk税区分を印刷しない.Checked
            PropIni_.PrintOption利用者請求書_Is請求金額0円でも印刷 = .chk金額０円でも印刷する.Checked
            PropIni.PrintOption利用者請求書_ご利用日カレンダーを印刷する = .chkご利用日を印刷する.Checked
            PropIni.PrintOption利用者請求書_保険外のご利用日を印刷する = .chk保険外のご利用日を印刷する.Checked
            PropIni.PrintOption利用者請求書_ご利用日カレンダーを領収書にも印刷する = .chkご利用日を領収書にも印刷.Checked
            PropIni.PrintOption利用者請求書_領収日空欄元号印字 = .chk領収日空欄元号印字.Checked

            PropIni.請求オプション_小規模多機能版_医療系サービスと併用の時のみ医療費控除対象額を印刷 = .chk医療系の介護保険サービスを併せて利用する場合のみ医療費控除の対象となります_文言.Checked
            c印刷_利用者請求書.Is印刷_小規模多機能_医療系サービスと併用の時に医療費控除対象額を印刷 = .chk医療系の介護保険サービスを併せて利用する場合のみ医療費控除の対象となります_文言.Checked
            c印刷_利用者請求書.Is印刷_医療費控除_文言印刷 = .chk医療系の介護保険サービスを併せて利用する場合のみ医療費控除の対象となります_文言.Checked

            ' The title array is grown for each enum value and indexed by it, so the enum values
            ' must run 0, 1, 2 and so on. Isタイトル設定あり becomes True when any title is non-empty.
            c印刷_利用者請求書.Isタイトル設定あり = False
            c印刷_利用者請求書.利用者請求書領収書_タイトル_初期値情報 = New String(0) {}
            For Each i As Integer In [Enum].GetValues(GetType(en.利用者請求書領収書タイトル))
                ReDim Preserve c印刷_利用者請求書.利用者請求書領収書_タイトル_初期値情報(i)
                Dim tb As TextBox = .TableLayoutPanel1.Controls.Item(String.Format("txt{0}", [Enum].GetName(GetType(en.利用者請求書領収書タイトル), i)))
                c印刷_利用者請求書.利用者請求書領収書_タイトル_初期値情報(i) = tb.Text
                If Not (String.IsNullOrEmpty(tb.Text)) Then c印刷_利用者請求書.Isタイトル設定あり = True
            Next

            Dim isUsrCancel As Boolean = False
            ' The legacy path prints through m印刷処理 and previews its page list. On this path the
            ' user-cancel flag stays False.
            If mIsOldFormat Then
                Dim eOutPutHoukou As en.印刷_方向 = en.印刷_方向.milクライアント指定
                Using New cWaitカーソル(Run.メインフレームForm, True)
                    Dim dlg印刷中 As New d印刷中
                    dlg印刷中.InitContols("印刷中です...", "印刷準備をしています...")
                    dlg印刷中.Show()
                    Me.m印刷_請求計算.Exec利用者請求書印刷_印刷処理() '印刷をクリック！
                    dlg印刷中.Close()
                End Using

                Dim a As New c印刷プレビュー(eOutPutHoukou, "請求書・領収書など")
                a.Show(0, m印刷処理.PrintDataListOfList.Count - 1)
            Else
                Dim 印刷オプション As c利用者請求書PrintOption = cデータ_請求_利用者請求書Converter.Create印刷オプション()
                Using mCursol As New cWaitカーソル(Run.メインフレームForm, True), dlg印刷中 As New d印刷中
                    dlg印刷中.InitContols("印刷中です...", "印刷準備をしています...")
                    dlg印刷中.Show()

                    Using rpts As rpt利用者請求書 = Me.m印刷_請求計算.Exec利用者請求書印刷_印刷処理_ActiveReport(印刷オプション) '印刷をクリック！
                        ' No report object means there is nothing to print. Exit Sub inside the
                        ' Using blocks still disposes the wait cursor and the progress dialog.
                        If rpts Is Nothing Then
                            MsgBox("印刷データはありません。")
                            Exit Sub
                        End If
                        ' With the usage calendar on and more than 1000 report sources, the user
                        ' must confirm, with No as the default button.
                        If 印刷オプション.Is印刷_利用日カレンダー Then
                            If 1000 < rpts.ReportSources.Count Then
                                Dim astr As New System.Text.StringBuilder()
                                astr.AppendLine("印刷枚数が1000枚を超えるためパソコン環境によっては時間がかかったり、")
                                astr.AppendLine("印刷できない場合がございます。")
                                astr.AppendLine("請求書と領収書を別々に印刷するなど、1回あたりの印刷枚数を1000枚程度に")
                                astr.AppendLine("絞り込んでから印刷することをお勧めします。このまま印刷しますか？")
                                If MsgBox(astr.ToString(),
                                          MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
                                    Exit Sub
                                End If
                            End If

                        End If
                        If PropIni_.IsDebugStandardReportsSerialize Then
                            Dim s As New ReportSourceSerializer()
                            Dim file As String = fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成("利用者請求書.zip")
                            s.SerializeToFile(印刷オプション, rpts.ReportSources, file)
                        End If

                        Dim eOutPutHoukou As AR_en.印刷_方向 = Nothing
                        ' The file prefix joins 請求書 and/or 領収書 according to what is printed, then
                        ' an underscore and the integer target month. For example, printing both
                        ' gives 請求書領収書_ followed by the month.
                        Dim fileNamePrefix As String = String.Format("{0}{1}_{2}", IIf(c印刷_利用者請求書.Is印刷_請求書 OrElse c印刷_利用者請求書.Is印刷_請求書控, "請求書", ""), IIf(c印刷_利用者請求書.Is印刷_領収書 OrElse c印刷_利用者請求書.Is印刷_領収書控, "領収書", ""), Me.mData.対象年月)
                        Using a As New c印刷プレビューActiveReports(eOutPutHoukou, fileNamePrefix, fcReport印刷.Get印刷設定(True, True), True, False)
                            a.Show(rpts)
                            ' An Abort result from the preview counts as a user cancel, and the
                            ' titles are then not saved.
                            isUsrCancel = (a.dForm_AR.DialogResult = DialogResult.Abort)
                        End Using
                        dlg印刷中.Close()
                    End Using
                End Using

            End If

            ' Titles are written to the first row of M_初期値情報 only, because the loop exits after
            ' one update.
            If Not (isUsrCancel) Then
                For Each ado As cAdo In New SelectUpdate("M_初期値情報", "", Nothing)
                    For Each str As String In [Enum].GetNames(GetType(en.利用者請求書領収書タイトル))
                        Dim tb As TextBox = クライアントForm.TableLayoutPanel1.Controls.Item(String.Format("txt{0}", str))
                        ado.SetString(String.Format("{0}_{1}", NameOf(en.利用者請求書領収書タイトル), str), tb.Text)
                    Next
                    ado.Update()
                    Exit For
                Next
            End If
        End With

        GCCollect()
    End Sub
    ''' <summary>
    ''' Records the calculated user list as one history row. A missing or empty list, or one whose
    ''' first entry is Nothing, writes nothing and returns True. The DB lock is released on success
    ''' and cancelled on failure, and errors are logged rather than raised.
    ''' </summary>
    Private Function make請求履歴(ByVal i対象年月 As Date,
                                ByVal i利用者請求用_一覧List() As cデータ_請求手順_利用者別) As Boolean

        '決定した一覧を履歴として残す

        Dim bRes As Boolean = False
        If i利用者請求用_一覧List Is Nothing OrElse
           0 = i利用者請求用_一覧List.Length Then
        ElseIf Not (i利用者請求用_一覧List(0) Is Nothing) Then

            Dim ado As cAdo = mLock.LockDB()
            Try

                '
                '一覧表が出力されたことを記録する
                With ado
                    Dim uid As String = "一括"
                    If クライアントForm.radio個別.Checked Then uid = "個別"

                    Dim i As New cデータ_請求履歴()

                    .GetRs_Update("T_請求管理_請求履歴一覧", "[更新キー] Is Null")
                    With i
                        .該当者数 = i利用者請求用_一覧List.Length
                        .請求対象年月 = i対象年月
                        .請求先 = "利用者"
                        .内容 = "利用者請求書"
                        .事業所番号 = ""
                        .帳票出力済み = True
                        .メモ = ""

                        .SetToコメント(i利用者請求用_一覧List)

                        ' The bulk memo shows the count, for example 【一括】25 名. The individual memo
                        ' shows the first user's name and how many others there are; for example,
                        ' 3 users give the name followed by 他 2 名.
                        If "一括" = uid Then
                            .メモ = "【一括】" & i利用者請求用_一覧List.Length & " 名"

                        Else
                            .メモ = i利用者請求用_一覧List(0).氏名
                            If 1 < i利用者請求用_一覧List.Length Then
                                .メモ &= " 他 " & i利用者請求用_一覧List.Length - 1 & " 名"
                            End If
                        End If

                        .SaveData_Ado(ado, True)

                    End With
                End With
                bRes = True

            Catch ex As Exception
                PropLog.ErrCatchMsg = "請求計算 請求履歴の書出しでエラーが発生しました - " & ex.Message & vbCr & ex.StackTrace
            Finally
                If bRes Then
                    mLock.UnLockDB(ado, "", Date.MinValue)
                Else
                    mLock.CancelLockDB(ado)
                    PropLog.ExceptionLog("利用者請求画面.make請求履歴()：")
                End If
            End Try
            Return bRes
        End If
        Return True
    End Function
    ''' <summary>
    ''' Returns to the calculation step: both step buttons are disabled, the calc-target button is
    ''' drawn as selected, and the print group is disabled.
    ''' </summary>
    Private Sub クライアントForm_btn請求対象の計算Click(ByVal sender As Object, ByVal e As System.EventArgs)
        With クライアントForm

            With .btn請求対象の計算
                .Enabled = False
                ._My無効_文字色 = ._My選択中_文字色
                ._My無効_表面色 = ._My選択中_表面色
                ._My無効_左上枠色 = ._My選択中_左上枠色
                ._My無効_右下枠色 = ._My選択中_右下枠色
                .Refresh()
            End With

            With .btn帳票類の印刷
                .Enabled = False
                ._My無効_文字色 = Color.FromArgb(200, 200, 200)
                ._My無効_表面色 = Color.White
                ._My無効_左上枠色 = ._My通常_左上枠色
                ._My無効_右下枠色 = ._My通常_右下枠色
                .Refresh()
            End With

            .grp印刷出力.Enabled = False
        End With
    End Sub

    ''' <summary>
    ''' Runs the first-visit-addition check dialog. Errors are shown in a message, and the main
    ''' frame is enabled again afterwards in either case.
    ''' </summary>
    Private Sub クライアントForm_btn初回加算の算定利用者をチェックClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim dlg0 As New dlg訪問介護初回加算_チェック()
            dlg0.ShowDialog(クライアントForm)
        Catch ex As Exception
            MsgBox("初回加算の算定利用者チェックでエラーが発生しました。 - " & ex.Message)
        End Try
        Run.メインフレームForm.Enabled = True
    End Sub
    Private Sub クライアントForm_btn医療費控除再計算Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim dlg As New dlg医療費控除額_チェック()
            dlg.ShowDialog(クライアントForm)
            If dlg医療費控除額_チェック.Is画面_再計算が必要 Then
                With クライアントForm
                    .btnCSV.Enabled = False
                    .btn請求書_領収書印刷.Enabled = False
                    .btn請求一覧印刷.Enabled = False
                End With
            End If
        Catch ex As Exception

        End Try
        Run.メインフレームForm.Enabled = True
    End Sub
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function
    ''' <summary>
    ''' Writes the calculated amounts into receivable records of the target month. Existing records
    ''' are cloned into the update list with the new amounts, and users without a record get new
    ''' records. After the dialog confirms, records of users left out are restored from a backup,
    ''' and the merged list is saved and summarised.
    ''' </summary>
    Private Sub クライアントForm_btn売掛入金管理へ反映(ByVal sender As Object, ByVal e As System.EventArgs)

        ' After a service type has been unchecked, the export warns, and holding Shift continues
        ' anyway.
        If mIs売掛入金管理へ反映可能 = False Then
            MsgBox("サービス種類の指定が変更されたので、売掛入金管理へ反映できません。")
            If Not (My.Computer.Keyboard.ShiftKeyDown) Then
                Exit Sub
            End If
        End If

        With クライアントForm

            If mAdo.isNullDate(.date請求日._My日付) Then
                MsgBox("請求日を設定してください。")
                If .date請求日.Enabled Then .date請求日.Focus()
                Exit Sub
            End If

            Dim ado As cAdo = fc.AdoObj_Upd

            Dim iReflect286売掛入金管理用 As New List(Of String)()
            m当月請求分_登録済み_売掛入金データリスト.Clear()
            m当月請求分_追加リスト.Clear()
            m当月請求分_更新リスト.Clear()



            Dim i請求対象年月 As Integer = fc.ToInt(CType(.cmb請求対象年月.SelectedItem, cComboData).内部キー, False)
            ' Loads every receivable record with recalculation. Only target-month records are kept
            ' in the field, but the full list is what gets saved.
            Dim list當月分_全 As List(Of cV4_データ_売掛入金) = cV4_データ_売掛入金.Load全データ読込みと再計算による更新あり(ado)
            For Each 売 As cV4_データ_売掛入金 In list當月分_全
                If Not (i請求対象年月 = 売.対象年月) Then Continue For
                m当月請求分_登録済み_売掛入金データリスト.Add(売)
            Next
            '元データを残しておく
            Dim listBackup As New List(Of cV4_データ_売掛入金)
            ' These clones are taken before anything changes and are later used to restore the
            ' records of users who are not reflected.
            For Each 売 As cV4_データ_売掛入金 In m当月請求分_登録済み_売掛入金データリスト
                Dim t As New cV4_データ_売掛入金()
                t.Clone(売)
                listBackup.Add(t)
            Next


            Dim lstもう既に売掛入金管理にデータがある As New List(Of cV4_データ_売掛入金)
            Dim 利用者請求書データ_リスト As New List(Of cデータ_請求_利用者請求書)
            Dim str利用者FKs_リスト As New cSqlString()

            For Each objInf As c請求_利用者情報 In c印刷_利用者請求書.請求計算結果_利用者リスト
                With objInf
                    Dim iSer As cデータ_請求_利用者請求書 = cデータ_請求_利用者請求書.Find(c印刷_利用者請求書.請求書データ_リスト, .FK_利用者)
                    If Not (iSer Is Nothing) Then

                        str利用者FKs_リスト.Add(iSer.FK_利用者, True, "", ",", "")

                        For Each ur As cV4_データ_売掛入金 In m当月請求分_登録済み_売掛入金データリスト
                            If ur.FK_利用者 = iSer.FK_利用者 Then
                                If Not (ur.Is新規作成) Then
                                    lstもう既に売掛入金管理にデータがある.Add(ur)
                                End If
                                Exit For
                            End If
                        Next
                    End If
                End With
            Next

            For Each objInf As c請求_利用者情報 In c印刷_利用者請求書.請求計算結果_利用者リスト
                With objInf
                    Dim iSer As cデータ_請求_利用者請求書 = cデータ_請求_利用者請求書.Find(c印刷_利用者請求書.請求書データ_リスト, .FK_利用者)
                    If Not (iSer Is Nothing) Then
                        ' The insured part is the insurance burden. The rest is the sum of 付帯,
                        ' 保険外課金 and 全額自費, plus tax from the cutoff month on; for example, 1,000 +
                        ' 500 + 0 with 150 tax gives 1,650.
                        Dim i合計_利用者負担額_保険請求分 As Integer = iSer.合計_利用者負担額_保険請求分
                        Dim i合計_利用者負担額_保険外請求分 As Integer = iSer.合計_利用者_付帯サービス + iSer.合計_利用者_保険外課金分 + iSer.合計_利用者負担額_全額自費分
                        If 201910 <= i請求対象年月 Then
                            i合計_利用者負担額_保険外請求分 += iSer.合計_消費税額
                        End If

                        Dim isAlreadyUserInterfaceExists As Boolean = False
                        Dim lst未印刷分_追加And更新 As New List(Of cV4_データ_売掛入金)()
                        For Each ur As cV4_データ_売掛入金 In Me.m当月請求分_更新リスト
                            lst未印刷分_追加And更新.Add(ur)
                        Next
                        For Each ur As cV4_データ_売掛入金 In Me.m当月請求分_追加リスト
                            lst未印刷分_追加And更新.Add(ur)
                        Next
                        ' If the user is already in the add or update list, the amounts are added
                        ' to that entry instead of creating another one. This is skipped when
                        ' 更新抑止フラグ is set, and the insurer numbers are refreshed for month end.
                        For Each ur As cV4_データ_売掛入金 In lst未印刷分_追加And更新
                            If iSer.FK_利用者 = ur.FK_利用者 Then
                                isAlreadyUserInterfaceExists = True
                                With ur
                                    If Not (.更新抑止フラグ) Then

                                        Dim iR As cCashRiyosya = mCashManager.Get利用者情報(ur.FK_利用者)
                                        Dim iH As cCashHokensyo = iR.GetHokensyoInf(d日付関係.西暦YM_Int2Date月末(i請求対象年月), False, "")
                                        ._p保険者番号 = iH.HokensyaNo
                                        ._p被保険者番号 = iH.HihoNo

                                        .当月請求金額_保険内 += i合計_利用者負担額_保険請求分
                                        .当月請求金額_保険外 += i合計_利用者負担額_保険外請求分

                                        .Set支払い方法_当月請求金額()

                                    End If

                                End With
                                Exit For
                            End If
                        Next
                        If isAlreadyUserInterfaceExists Then
                        Else
                            利用者請求書データ_リスト.Add(iSer)

                            Dim u As cV4_データ_売掛入金 = Nothing
                            Dim isFound As Boolean = False
                            ' A registered record of the user is cloned, so the loaded record is
                            ' not touched here. Unless 更新抑止フラグ is set, the clone keeps any
                            ' existing creation date, is passed the new amounts through Set初期設定,
                            ' gets ._p支払い方法_未回収フラグ set, and is logged as a later reflection.
                            For Each ur As cV4_データ_売掛入金 In m当月請求分_登録済み_売掛入金データリスト
                                If ur.FK_利用者 = iSer.FK_利用者 Then
                                    u = New cV4_データ_売掛入金()
                                    u.Clone(ur)
                                    isFound = True
                                    Exit For

                                End If
                            Next

                            If isFound Then
                                '通常の上書き　又は備考追加のシチュエーション

                                With u
                                    If Not (.更新抑止フラグ) Then
                                        If (mAdo.isNullDate(.請求データ作成_年月日)) Then
                                            .請求データ作成_年月日 = d日付関係.当日(False)
                                        End If
                                        Dim ri As cCashRiyosya = mCashManager.Get利用者情報(iSer.FK_利用者)
                                        .Set初期設定(ri, iSer.保険者番号, iSer.被保険者番号,
                                                     i請求対象年月, クライアントForm.date請求日._My日付, mCashManager.mJisyaJoho.振替日, i合計_利用者負担額_保険請求分, i合計_利用者負担額_保険外請求分)

                                        ._p支払い方法_未回収フラグ = True

                                        .ログ設定("<2回目以降の請求額反映 \" & Format(.合計_当月請求金額, "0") & ">")
                                    End If
                                End With

                                Me.m当月請求分_更新リスト.Add(u)
                                Me.m当月請求分_登録済み_売掛入金データリスト.Remove(u)

                            Else

                                ' With no record, a new one is created with state 利用者請求書から作成済み,
                                ' the new-record flag and a fresh GUID key.
                                Dim ri As cCashRiyosya = mCashManager.Get利用者情報(iSer.FK_利用者)
                                u = New cV4_データ_売掛入金()
                                With u
                                    .Set初期設定(ri, iSer.保険者番号, iSer.被保険者番号,
                                                 i請求対象年月, クライアントForm.date請求日._My日付, mCashManager.mJisyaJoho.振替日, i合計_利用者負担額_保険請求分, i合計_利用者負担額_保険外請求分)
                                    ._p状態 = cV4_データ_売掛入金.en状態.利用者請求書から作成済み
                                    .Is新規作成 = True
                                    .更新キー = Guid.NewGuid().ToString

                                    ._p支払い方法_未回収フラグ = True

                                    .ログ設定("<初回の請求額反映 \" & Format(.合計_当月請求金額, "0") & ">")
                                End With
                                Me.m当月請求分_追加リスト.Add(u)
                            End If

                        End If

                    End If
                End With
            Next

            ' Each update entry's amounts are also passed to the matching record in the full list,
            ' matched by user and month. That record's Is更新あり is then copied back onto the entry.
            For i As Integer = 0 To m当月請求分_更新リスト.Count - 1
                For Each 売 As cV4_データ_売掛入金 In list當月分_全
                    With 売
                        If .FK_利用者 = m当月請求分_更新リスト(i).FK_利用者 AndAlso
                           .対象年月 = m当月請求分_更新リスト(i).対象年月 Then
                            Dim iR As cCashRiyosya = mCashManager.Get利用者情報(売.FK_利用者)
                            Dim iH As cCashHokensyo = iR.GetHokensyoInf(d日付関係.西暦YM_Int2Date月末(i請求対象年月), False, "")
                            .Set初期設定(iR, iH.HokensyaNo, iH.HihoNo,
                                         i請求対象年月, クライアントForm.date請求日._My日付, mCashManager.mJisyaJoho.振替日, m当月請求分_更新リスト(i).当月請求金額_保険内, m当月請求分_更新リスト(i).当月請求金額_保険外)

                            m当月請求分_更新リスト(i).Is更新あり = .Is更新あり

                            Exit For
                        End If
                    End With
                Next
            Next

            ' Stops when nothing is to be added or updated.
            If 0 = (Me.m当月請求分_追加リスト.Count + Me.m当月請求分_更新リスト.Count) Then
                MsgBox("売掛入金管理へ反映する利用者は、存在しませんでした")
                Exit Sub
            End If

            Using dlg As New dlg売掛入金管理への反映()
                With dlg
                    .利用者_売掛入金データ_更新リスト = Me.m当月請求分_更新リスト
                    .利用者_売掛入金データ_追加リスト = Me.m当月請求分_追加リスト
                    If .ShowDialog() <> DialogResult.OK Then Exit Sub
                End With
            End Using

            '反映対象外の利用者は元データに戻す
            Dim lst対象年月分 As List(Of cV4_データ_売掛入金) = cV4_データ_売掛入金.Get対象年月分指定_リスト(list當月分_全, i請求対象年月)
            ' A target-month record counts as reflected when its 更新キー is in the add or update
            ' list. Otherwise its user is noted, the record is restored from the backup by month
            ' and user, and its change flag is cleared.
            For Each 売 As cV4_データ_売掛入金 In lst対象年月分
                Dim is反映リストあり As Boolean = False
                For Each ur As cV4_データ_売掛入金 In Me.m当月請求分_追加リスト
                    If ur.更新キー = 売.更新キー Then
                        is反映リストあり = True
                        Exit For
                    End If
                Next
                If Not (is反映リストあり) Then
                    For Each ur As cV4_データ_売掛入金 In Me.m当月請求分_更新リスト
                        If ur.更新キー = 売.更新キー Then
                            is反映リストあり = True
                            Exit For
                        End If
                    Next
                End If
                If Not (is反映リストあり) Then
                    iReflect286売掛入金管理用.Add(売.FK_利用者)
                    For Each bk As cV4_データ_売掛入金 In listBackup
                        If 売.対象年月 = bk.対象年月 AndAlso 売.FK_利用者 = bk.FK_利用者 Then
                            売.Clone(bk)
                            Exit For
                        End If
                    Next
                    売.Is更新あり = False
                End If
            Next

            Dim is更新あり As Boolean = False
            Dim isChanged As Boolean = False

            ' Entries of noted users are skipped, and the rest are merged into the full list. In
            ' debug, an entry without Is更新あり stops in the debugger.
            For Each ur_add As cV4_データ_売掛入金 In Me.m当月請求分_追加リスト
                Dim is対象外 As Boolean = False
                For Each fkRiy As String In iReflect286売掛入金管理用
                    With ur_add
                        If .FK_利用者 = fkRiy Then
                            is対象外 = True
                            Exit For
                        End If
                    End With
                Next
                If Not (is対象外) Then
                    If Not (ur_add.Is更新あり) AndAlso fc._IsDebug Then
                        MsgBox("Debug:追加リストに含まれるのに、更新あり になっていない？")
                        Debugger.Break()
                    End If
                    cV4_データ_売掛入金.Add(list當月分_全, ur_add, True)
                    isChanged = True
                End If
            Next
            For Each ur_Upd As cV4_データ_売掛入金 In Me.m当月請求分_更新リスト
                Dim is対象外 As Boolean = False
                For Each fkRiy As String In iReflect286売掛入金管理用
                    With ur_Upd
                        If .FK_利用者 = fkRiy Then
                            is対象外 = True
                            Exit For
                        End If
                    End With
                Next
                If Not (is対象外) Then
                    If Not (ur_Upd.Is更新あり) AndAlso fc._IsDebug Then
                        MsgBox("Debug:変更リストに含まれるのに、更新あり になっていない？")
                        Debugger.Break()
                    End If
                    cV4_データ_売掛入金.Add(list當月分_全, ur_Upd, True)
                    isChanged = True
                End If
            Next
            If isChanged Then

                list當月分_全 = cV4_データ_売掛入金.Sort(list當月分_全)
                ' The whole list, all months included, is saved with recalculation. A failed save
                ' shows a message and ends here without the summary.
                If Not (cV4_データ_売掛入金.Saveリスト内の全売掛入金データ保存_さらに保存直前に再計算あり(list當月分_全, "")) Then
                    If fc._IsDebug Then
                        MsgBox("売掛入金管理へ反映: 保存でエラー？")
                        Debugger.Break()
                    Else
                        MsgBox("売掛入金管理への保存でエラーが発生しました。")
                    End If
                    Exit Sub
                End If

                is更新あり = True

            End If

            ' The message names at most ten users, adds first and then updates, each sorted. For
            ' example, 12 adds and 3 updates show ten adds followed by 他 5 名, since 15 - 11 + 1 =
            ' 5.
            If is更新あり Then
                Dim strs As String = ""
                Dim iCnt As Integer = 0
                m当月請求分_追加リスト = cV4_データ_売掛入金.s_Sort売掛入金データ(Me.m当月請求分_追加リスト)
                For Each u As cV4_データ_売掛入金 In Me.m当月請求分_追加リスト
                    iCnt += 1
                    If 10 < iCnt Then
                        strs &= vbCr & "　　　... 他 " & Me.m当月請求分_追加リスト.Count + Me.m当月請求分_更新リスト.Count - iCnt + 1 & " 名"
                        Exit For
                    End If
                    strs &= vbCr & "    (追加)" & u.氏名 & " さん"
                Next
                If 10 >= iCnt Then
                    m当月請求分_更新リスト = cV4_データ_売掛入金.s_Sort売掛入金データ(Me.m当月請求分_更新リスト)
                    For Each u As cV4_データ_売掛入金 In Me.m当月請求分_更新リスト
                        iCnt += 1
                        If 10 < iCnt Then
                            strs &= vbCr & "　　　... 他 " & Me.m当月請求分_追加リスト.Count + Me.m当月請求分_更新リスト.Count - iCnt + 1 & " 名"
                            Exit For
                        End If
                        strs &= vbCr & "    (更新)" & u.氏名 & " さん"
                    Next

                End If
                MsgBox(Me.m当月請求分_追加リスト.Count + Me.m当月請求分_更新リスト.Count & "名分、売掛入金管理に出力しました" & vbCr &
                       strs)

            End If
        End With
    End Sub
    ''' <summary>
    ''' Shared helper that fills any combo with the month list. The default month follows the same
    ''' rule as defaultコントロール表示, and when no month is saved it also stores that default in common
    ''' info. There is no earliest-month floor here, and a default that is not listed leaves no item
    ''' selected.
    ''' </summary>
    Public Shared Sub Set利用者請求年月_MakeCombo請求年月(ByVal combo As ComboBox)

        Dim iList() As cComboData = makeCmb対象年月()

        Dim iデフォールト年月 As Integer = fc.d日付関係.西暦YM_Int(fc.d日付関係.翌月または前月(fc.d日付関係.当日(False), -1))
        If Not (mAdo.isNullDate(mFirstCare_共通情報.Selected利用者請求_対象年月日)) Then
            iデフォールト年月 = fc.d日付関係.西暦YM_Int(mFirstCare_共通情報.Selected利用者請求_対象年月日)
        Else
            If 11 < d日付関係.日付D_Int(fc.d日付関係.当日(False)) Then
                iデフォールト年月 = fc.d日付関係.西暦YM_Int(fc.d日付関係.月初(fc.d日付関係.当日(False)))
            End If
            mFirstCare_共通情報.Selected利用者請求_対象年月日 = d日付関係.西暦YM_Int2Date月初(iデフォールト年月)
        End If

        Dim iDef As cComboData = Nothing
        With combo.Items
            .Clear()
            Dim d As cComboData
            For Each d In iList
                .Add(d)
                If fc.ToInt(d.内部キー, False) = iデフォールト年月 Then iDef = d
            Next
        End With
        combo.SelectedItem = iDef
    End Sub
    ''' <summary>
    ''' Unchecking any service type blocks the receivable export for the rest of this screen
    ''' instance.
    ''' </summary>
    Private Sub クライアントForm_chkサービス種類Click(sender As Object, e As EventArgs)
        Dim c As CheckBox = CType(sender, CheckBox)
        If Not (c.Checked) Then
            mIs売掛入金管理へ反映可能 = False
        End If
    End Sub
    ''' <summary>
    ''' Public entry point that sets mData.対象年月, rebuilds both user lists and returns the full list
    ''' as an array. Bulk-mode preselection still follows the form's radio.
    ''' </summary>
    Public Function Get初期_利用者リスト(ByVal 対象年月 As Integer) As cデータ_請求手順_利用者別()

        Dim v(-1) As cデータ_請求手順_利用者別
        Me.mData.対象年月 = 対象年月
        Me.make初期_利用者リスト()
        Return Me.m全体_利用者リスト.ToArray
    End Function

    ''' <summary>
    ''' Event-signature wrapper, so the disable routine can be attached with AddHandler.
    ''' </summary>
    Private Sub s_set請求計算ボタン_無効(sender As Object, e As EventArgs)
        Me.s_set請求計算ボタン_無効()
    End Sub
    ''' <summary>
    ''' Disables the CSV, print, list-print and receivable buttons and records them.
    ''' setEnabledControl, called after a successful calculation, turns them all back on.
    ''' </summary>
    Private Sub s_set請求計算ボタン_無効()
        With クライアントForm
            Call setDisabledControl(.btnCSV)
            Call setDisabledControl(.btn請求書_領収書印刷)
            Call setDisabledControl(.btn請求一覧印刷)
            Call setDisabledControl(.btn売掛入金管理へ反映)
        End With
    End Sub

    ''' <summary>
    ''' Printing the name inside the window is available only while window-envelope support is on.
    ''' </summary>
    Private Sub クライアントForm_chk窓付き封筒対応_CheckedChanged(sender As Object, e As EventArgs)
        クライアントForm.chk窓付き封筒_利用者名を窓内に印字.Enabled = クライアントForm.chk窓付き封筒対応.Checked
    End Sub

    ''' <summary>
    ''' Both calendar sub-options follow the main calendar option.
    ''' </summary>
    Private Sub クライアントForm_chkご利用日を印刷する_CheckedChanged(sender As Object, e As EventArgs)
        クライアントForm.chk保険外のご利用日を印刷する.Enabled = クライアントForm.chkご利用日を印刷する.Checked
        クライアントForm.chkご利用日を領収書にも印刷.Enabled = クライアントForm.chkご利用日を印刷する.Checked
    End Sub


    Private Sub クライアントForm_lblタイトル設定_Click(sender As Object, e As EventArgs)
        クライアントForm_請求書領収書タブ切替(1)
    End Sub

    Private Sub クライアントForm_lbl請求書領収書印刷_Click(sender As Object, e As EventArgs)
        クライアントForm_請求書領収書タブ切替(0)
    End Sub
    ''' <summary>
    ''' Tab 0 is the print tab and tab 1 the title settings; the active tab's label is white and the
    ''' other light grey. On the print tab, the indicator panel is shown when any title text is set.
    ''' </summary>
    Private Sub クライアントForm_請求書領収書タブ切替(ByVal selectTabIndex As Integer)
        With クライアントForm
            .TabControl1.SelectTab(selectTabIndex)

            クライアントForm.pnlタイトル設定有無.Visible = False
            Select Case selectTabIndex
                Case 0
                    .lbl請求書領収書印刷.BackColor = Color.White
                    .lblタイトル設定.BackColor = Color.FromArgb(235, 235, 235)
                    For Each str As String In [Enum].GetNames(GetType(en.利用者請求書領収書タイトル))
                        Dim tb As TextBox = .TableLayoutPanel1.Controls.Item(String.Format("txt{0}", str))
                        If Not (String.IsNullOrEmpty(tb.Text)) Then クライアントForm.pnlタイトル設定有無.Visible = True
                    Next
                Case 1
                    .lbl請求書領収書印刷.BackColor = Color.FromArgb(235, 235, 235)
                    .lblタイトル設定.BackColor = Color.White
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Hands a fixed help address to fc.aシステム関係.URLまたはMailで開く.
    ''' </summary>
    Private Sub クライアントForm_LinkClicked_タイトル設定の説明(sender As Object, e As EventArgs)
        '説明ページを開く

        Dim 開く As String
        開く = "https://www.vendor.example/support/1493.html"

        fc.aシステム関係.URLまたはMailで開く(開く)

    End Sub
    ''' <summary>
    ''' Four rounds of full collection, each followed by a wait for finalizers. CompactOnce applies
    ''' only to the next blocking full collection and then resets, so it is set again before every
    ''' round to compact the large-object heap.
    ''' </summary>
    Private Shared Sub GCCollect()
        For ii As Integer = 0 To 3
            System.Runtime.GCSettings.LargeObjectHeapCompactionMode = System.Runtime.GCLargeObjectHeapCompactionMode.CompactOnce

            System.GC.Collect()
            System.GC.WaitForPendingFinalizers()  '.Finalize メソッドの完了を待機
        Next
    End Sub

    ''' <summary>
    ''' Sets the billing date, the deduction option and the zero-yen option, and sorts the
    ''' calculation results, before the CSV export runs.
    ''' </summary>
    Private Sub クライアントForm_btnCSV_Click(sender As Object, e As EventArgs)
        c印刷_利用者請求書.請求日 = クライアントForm.date請求日._My日付
        c印刷_利用者請求書.Is印刷_医療費控除_金額 = クライアントForm.chk医療費控除の金額を印刷する.Checked

        PropIni_.PrintOption利用者請求書_Is請求金額0円でも印刷 = クライアントForm.chk金額０円でも印刷する.Checked


        c印刷_利用者請求書.請求計算結果_利用者リスト = c印刷_利用者請求書.s_Sort請求利用者情報データ(c印刷_利用者請求書.請求計算結果_利用者リスト)

        Dim c As New cCSV_利用者請求データ_詳細()
        c.Exec()
    End Sub

    ''' <summary>
    ''' The users of the invoices in payment-method order (when the list shows the payment method),
    ''' then in name-kana order, as ソート_利用者請求書 orders their invoices; Nothing first.
    ''' </summary>
    Private Class cソート_利用者請求書_お支払い方法
        Implements IComparer(Of c請求_利用者情報)

        Public Function Compare(x As c請求_利用者情報, y As c請求_利用者情報) As Integer Implements IComparer(Of c請求_利用者情報).Compare
            If x Is Nothing AndAlso y Is Nothing Then Return 0
            If x Is Nothing Then Return -1
            If y Is Nothing Then Return 1
            ' Reads the static flag set by the list-print handler, so that flag must be set before
            ' sorting. Ties on payment method fall through to the adjusted kana comparison.
            If c印刷_利用者請求_一覧表.Is支払方法_対応 Then
                Dim r As Integer = StrComp(x.利用者請求書_お支払い方法, y.利用者請求書_お支払い方法)
                If r <> 0 Then Return r
            End If
            Return StrComp(cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(x.氏名_フリガナ),
                           cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(y.氏名_フリガナ))
        End Function
    End Class

End Class
