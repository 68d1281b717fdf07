' Drives a list screen, built on c一覧表示_基本クラス, that shows care-service records from T_実績管理_居宅_月間
' and lets the user attach up to nine 付帯 service codes to each record. It runs in one of four
' modes taken from Run.PageNo and kept in mPageNo: one day for all users, one user over a month, a
' month totalled per day, and a month totalled per user. The constructor wires the form events and
' then calls initControls and createRiyosyaList, which reads the period's records into
' m利用者日付別_全利用者List and passes them to Make初期データリスト. Renew表示用リストBy条件一致 then rebuilds the per-mode
' display arrays from the base-class 表示データリスト by matching 更新キー, and the grid, totals and print
' routines read those arrays. Six combo boxes choose the codes shown in six columns, and grid
' buttons, popup menus and bulk buttons edit record slots through set付帯サービスコード. InvokeSaveData
' writes changed slots back to 課金情報_リスト, and the handlers check mIsIgnoreEvent so that changes
' made by the code itself do not start another reload.
Imports FCLib

Public Class c付帯サービス設定と表示
    Inherits c一覧表示_基本クラス

    ''' <summary>
    ''' Page modes compared against Run.PageNo and mPageNo. Much of the class compares mPageNo with
    ''' the literals 0 to 3 instead of these members, so the members must keep the values 0 to 3.
    ''' </summary>
    Private Enum en画面ID
        日付別設定_対象日 = 0
        利用者別設定_基準年月 = 1
        月別表示_日付毎 = 2
        月別表示_利用者毎 = 3
    End Enum

    ''' <summary>
    ''' Copy of Run.PageNo taken in the constructor and never changed afterwards by this class.
    ''' Every mode branch reads it, except _p対象年月, which reads Run.PageNo directly.
    ''' </summary>
    Private mPageNo As Integer
    ''' <summary>
    ''' Number of service columns. It sizes the selected-code array, the grid buttons made in
    ''' initControls and the slot cells added by Display1行分. The combo, label and bulk-button arrays
    ''' are built with six entries and the print loops run 0 To 5, so this value has to stay 6.
    ''' </summary>
    Private m一行当りのボタン数 As Integer = 6
    Private クライアントForm As f付帯サービス設定と表示

    ''' <summary>
    ''' The six column combos, in column order. Index i here matches index i in the code, amount,
    ''' count and bulk-button arrays.
    ''' </summary>
    Private mCmb介護保険サービス名称List As ComboBox()
    ''' <summary>
    ''' Code chosen for each column. An empty column holds "---" when set by setCombo保険外名称 and ""
    ''' after the user picks the blank combo item. Is付帯サービスコード存在 treats both as absent.
    ''' </summary>
    Private m選択済み_介護保険サービスコードList() As String = New String(m一行当りのボタン数 - 1) {}
    ''' <summary>
    ''' Per-column count labels, written by show合計_金額と件数 as "計 n 件", or cleared when the column is
    ''' "---".
    ''' </summary>
    Private m合計件数List As Label()
    Private m合計金額List As Label()
    ''' <summary>
    ''' Per-column bulk buttons. Their captions follow the radio pair, and clicks go to
    ''' クライアントForm_btn一括設定Click.
    ''' </summary>
    Private m一括設定ボタンList As Button()
    ''' <summary>
    ''' Every per-user month entry built by createRiyosyaList in mode 3. The display subset below is
    ''' picked from it by 更新キー.
    ''' </summary>
    Private m月別表示_利用者毎_全利用者分List As c一覧_日常業務_月別表示_利用者毎用()
    ''' <summary>
    ''' Mode 3 entries in display order. The totals, the double-click detail dialog and printing
    ''' read this array, not the full one.
    ''' </summary>
    Private m月別表示_利用者毎_表示用List As c一覧_日常業務_月別表示_利用者毎用()
    ''' <summary>
    ''' One bucket per day that has any code, used in mode 2. createRiyosyaList and
    ''' Renew表示用リストBy条件一致 replace this initial 32-slot array.
    ''' </summary>
    Private m月別表示_日付毎用List As c一覧_日常業務_月別表示_日付毎用() = New c一覧_日常業務_月別表示_日付毎用(31) {}
    ''' <summary>
    ''' Object returned by Getデータ_基本. The constructor gives it a new GUID as 更新キー.
    ''' </summary>
    Private mData As cデータ_付帯サービス_ダミー
    ''' <summary>
    ''' Every record read for the current period, sorted by kana name and birth date. Mode 2 and
    ''' mode 3 aggregate from it, and the list of codes in use is built from it.
    ''' </summary>
    Private m利用者日付別_全利用者List As c一覧_日常業務_日付別()
    ''' <summary>
    ''' Displayed records in 表示データリスト order. They are the same objects as in the full list, so grid
    ''' edits show in both, and InvokeSaveData saves exactly these records.
    ''' </summary>
    Private m利用者日付別_画面表示用List As c一覧_日常業務_日付別()
    ''' <summary>
    ''' Unit price and count for each column. Every call to show合計_金額と件数 rebuilds both, and the
    ''' print routines use them for the per-column footer totals.
    ''' </summary>
    Private m付帯サービス単価List As Integer()
    Private m付帯サービス件数List As Integer()


    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub
    Public Overrides ReadOnly Property 画面_lbl表示件数() As Label
        Get
            Return クライアントForm.lbl表示件数
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_SelectList() As My一覧SelectList
        Get
            ' The selection list inside the 付帯 control is handed to the base class as its list.
            Return クライアントForm.My一覧SelectList_日常業務_付帯1.My一覧SelectList1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_よみSelect() As MySelectYomi
        Get
            ' These overrides return Nothing for controls this screen does not have.
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_基準年月combo() As ComboBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_居宅ボタン() As MyButton
        Get
            Return クライアントForm.MyBtn居宅
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_事業所情報combo() As ComboBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_担当者combo() As ComboBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_無効Check() As CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_予防ボタン() As MyButton
        Get
            Return クライアントForm.MyBtn予防
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_Myサービス種類Button() As Myサービス種類ボタン
        Get
            Return クライアントForm.Myサービス種類ボタン1
        End Get
    End Property
    ''' <summary>
    ''' Getter and setter work on Option基準年月. The setter ignores a null date, so the previous month
    ''' is kept.
    ''' </summary>
    Public Overrides Property 画面_基準年月() As Date
        Get
            Return Option基準年月
        End Get
        Set(value As Date)
            If mAdo.isNullDate(value) = False Then
                Option基準年月 = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Target month as a yyyymm-style integer. It is read from date対象年月日 in mode 0 and from the
    ''' selected cmb基準年月 item in modes 1 to 3, and it is 0 when no month item is selected. Callers
    ''' compare it with 201910 to choose between the _201910 master and the older master, so a 0
    ''' picks the older one. For example, 15 March 2020 gives 202003, which selects the _201910
    ''' lookups.
    ''' </summary>
    Private ReadOnly Property _p対象年月() As Integer
        Get
            With クライアントForm
                If Run.PageNo = en画面ID.日付別設定_対象日 Then
                    Return d日付関係.西暦YM_Int(.date対象年月日._My日付)
                ElseIf Run.PageNo = en画面ID.利用者別設定_基準年月 OrElse Run.PageNo = en画面ID.月別表示_日付毎 OrElse Run.PageNo = en画面ID.月別表示_利用者毎 Then
                    If .cmb基準年月.SelectedItem Is Nothing = False Then
                        Return d日付関係.西暦YM_Int(DateJp.CDate(CType(.cmb基準年月.SelectedItem, cComboData).内部キー))
                    End If
                End If
            End With
            Return 0
        End Get
    End Property
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function
    ''' <summary>
    ''' Creates the form, registers it with Run and colours the labels for the current tab. Then,
    ''' with events suppressed, it wires every handler, fills the column control arrays and runs
    ''' initControls and createRiyosyaList(True). Any exception is only shown in a message box, and
    ''' execution stops in debug builds.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        クライアントForm = New f付帯サービス設定と表示
        mData = New cデータ_付帯サービス_ダミー
        mData.更新キー = System.Guid.NewGuid.ToString

        ' Run must know the form before the layout and data work below, because Run.Get背景色と枠色 and
        ' Run.DispatchPage belong to the same object.
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        With クライアントForm
            ' From the 日常業務 tab the four mode-switch buttons are hidden, so the screen stays in
            ' the mode it opened in.
            If Run.MajorNo = en.タブボタン_番号.日常業務 Then
                .btn日付別設定_全利用者.Visible = False
                .btn利用者別設定_基準年月.Visible = False
                .btn月別表示_日付毎.Visible = False
                .btn月別表示_利用者毎.Visible = False
            End If
            .lbl対象日.BackColor = Run.Get背景色と枠色(Run.MajorNo)
            .lbl表示件数.BackColor = Run.Get背景色と枠色(Run.MajorNo)
            .lbl合計額税込.BackColor = Run.Get背景色と枠色(Run.MajorNo)
            .lbl画面別_対象XX件数.BackColor = Run.Get背景色と枠色(Run.MajorNo)
            .Panel2.BackColor = Run.Get背景色と枠色(Run.MajorNo)
            .zBase合計.BackColor = Run.Get背景色と枠色(Run.MajorNo)
        End With

        ' Shows a wait cursor over the form for the whole setup and restores it when the Using
        ' block ends.
        Using New cWaitカーソル(クライアントForm, True)
            With クライアントForm
                Try
                    ' Keeps the combo, date and category handlers from reloading while the
                    ' controls are filled. It is set back to False only at the end of the Try
                    ' block.
                    mIsIgnoreEvent = True
                    ' mPageNo is fixed here. Switching modes goes through Run.DispatchPage in
                    ' クライアントForm_btn画面遷移Click.
                    mPageNo = Run.PageNo

                    AddHandler .btn保存.Click, AddressOf Click_保存ボタン
                    AddHandler .btn印刷.Click, AddressOf Click_印刷ボタン

                    ' A day change in mode 0 and a month change in modes 1 to 3 both rebuild the
                    ' record list through the handlers registered here.
                    AddHandler .date対象年月日._MyTextChanged, AddressOf クライアントForm_date対象年月日Click
                    AddHandler .cmb基準年月.SelectedIndexChanged, AddressOf クライアントForm_cmb基準年月Click
                    AddHandler .btn日付別設定_全利用者._MyClick, AddressOf クライアントForm_btn画面遷移Click
                    AddHandler .btn利用者別設定_基準年月._MyClick, AddressOf クライアントForm_btn画面遷移Click
                    AddHandler .btn月別表示_日付毎._MyClick, AddressOf クライアントForm_btn画面遷移Click
                    AddHandler .btn月別表示_利用者毎._MyClick, AddressOf クライアントForm_btn画面遷移Click

                    ' The popup Clicking, Click and caption events let the grid control ask this
                    ' class for button state and report edits, and _My呼び出し元からポップアップメニュー文字列の取得
                    ' supplies the menu items.
                    AddHandler .My一覧SelectList_日常業務_付帯1._MyポップアップメニューClicking, AddressOf クライアントForm_My一覧_付帯_MyポップアップメニューClicking
                    AddHandler .My一覧SelectList_日常業務_付帯1._MyポップアップメニューClick, AddressOf クライアントForm_My一覧_付帯_MyポップアップメニューClick
                    AddHandler .My一覧SelectList_日常業務_付帯1._MyButtonClick, AddressOf クライアントForm_My一覧_付帯_ButtonClick
                    AddHandler .My一覧SelectList_日常業務_付帯1._MyPost付帯サービスボタン_該当情報, AddressOf クライアントForm_My一覧_付帯_キャプション決定
                    AddHandler .My一覧SelectList_日常業務_付帯1.My一覧SelectList1._MyListDoubleClick, AddressOf クライアントForm_My一覧リスト_MyListDoubleClick
                    AddHandler .My一覧SelectList_日常業務_付帯1.My一覧SelectList1._MyListClick, AddressOf クライアントForm_My一覧リスト_MyListClick
                    AddHandler .My一覧SelectList_日常業務_付帯1._My呼び出し元からポップアップメニュー文字列の取得, AddressOf クライアントForm_ポップアップメニュー文字列の返却

                    AddHandler .cmb分類.SelectedIndexChanged, AddressOf クライアントForm_cmb分類Click

                    ' The combos, the amount labels, the count labels and the bulk buttons go into
                    ' arrays in the same column order, so index i always means the same service
                    ' column.
                    Dim cmbList As ComboBox() = New ComboBox() {
                      .cmb介護保険サービス名称1, .cmb介護保険サービス名称2, .cmb介護保険サービス名称3,
                      .cmb介護保険サービス名称4, .cmb介護保険サービス名称5, .cmb介護保険サービス名称6
                       }
                    ReDim mCmb介護保険サービス名称List(cmbList.Length - 1)
                    For ii As Integer = 0 To cmbList.Length - 1
                        mCmb介護保険サービス名称List(ii) = cmbList(ii)
                        mCmb介護保険サービス名称List(ii).DropDownWidth = 200
                        ' All six combos share one handler, which finds its column by comparing
                        ' sender with this array.
                        AddHandler mCmb介護保険サービス名称List(ii).SelectedIndexChanged, AddressOf クライアントForm_cmb付帯サービスClick
                    Next
                    Dim 金額LabelList As Label() = New Label() {
                        .Label23,
                        .Label22,
                        .Label21,
                        .Label18,
                        .Label16,
                        .Label15}
                    ReDim m合計金額List(金額LabelList.Length - 1)
                    For i As Integer = 0 To 金額LabelList.Length - 1
                        m合計金額List(i) = 金額LabelList(i)
                    Next
                    Dim 件数LabelList As Label() = New Label() {
                        .Label1,
                        .Label3,
                        .Label6,
                        .Label10,
                        .Label11,
                        .Label14}
                    ReDim m合計件数List(件数LabelList.Length - 1)
                    For i As Integer = 0 To 件数LabelList.Length - 1
                        m合計件数List(i) = 件数LabelList(i)
                    Next
                    Dim btnList As Button() = New Button() {
                        .btn一括設定1, .btn一括設定2, .btn一括設定3,
                        .btn一括設定4, .btn一括設定5, .btn一括設定6
                        }
                    ReDim m一括設定ボタンList(btnList.Length - 1)
                    For i As Integer = 0 To btnList.Length - 1
                        m一括設定ボタンList(i) = btnList(i)
                        AddHandler m一括設定ボタンList(i).Click, AddressOf クライアントForm_btn一括設定Click
                    Next
                    AddHandler .radio一括設定.CheckedChanged, AddressOf クライアントForm_radio一括関連Click
                    AddHandler .radio一括解除.CheckedChanged, AddressOf クライアントForm_radio一括関連Click

                    ' initControls must run before createRiyosyaList, because it sets date対象年月日
                    ' and builds cmb基準年月, and createRiyosyaList reads both for the period.
                    initControls()
                    ' Blocks refresh一覧 during the first load. The records are still passed to
                    ' Make初期データリスト.
                    mIsIgnoreRenew = True
                    createRiyosyaList(True)
                    mIsIgnoreRenew = False

                    mIsIgnoreEvent = False
                Catch ex As Exception
                    MsgBox("日常業務 付帯サービス管理 でエラー - " & ex.Message & vbCr & ex.StackTrace, MsgBoxStyle.OkOnly)
                    If fc._IsDebug Then Stop
                End Try
            End With
        End Using
    End Sub

    ''' <summary>
    ''' After the base class starts the screen, applies the header texts and layout for each mode.
    ''' Mode 1 reloads the stored user. Modes 2 and 3 hide the per-row buttons and move the totals
    ''' panel to where the bulk panel was. IsUpdate ends False, so opening the screen does not count
    ''' as an edit.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        MyBase.クライアントForm_Myプログラム開始()
        With クライアントForm
            ' The list of all codes in use is shown only when PropIni.IsDebug付帯サービスコンボ表示 is set.
            .cmb付帯サービス一覧.Visible = PropIni.IsDebug付帯サービスコンボ表示
            If 0 = mPageNo Then
            ElseIf 1 = mPageNo Then
                ' Re-selecting the stored user runs カテゴリ別共通リスト_Click, which fills the user panel
                ' and reloads the combos and totals for that user.
                If mFirstCare_共通情報.Selected利用者Key <> "" Then カテゴリ別共通リスト_Click(mFirstCare_共通情報.Selected利用者Key)
                .lbl利用者名_月日.Text = "月日"
            ElseIf 2 = mPageNo Then
                .My一覧SelectList_日常業務_付帯1._MyIs付帯_ボタン_表示 = False
                .zBase一括設定.Visible = False
                ' In mode 2 the bulk panel is hidden and the totals panel takes its position.
                .zBase合計.Location = .zBase一括設定.Location
                .lbl利用者名_月日.Text = "月日"
                .lbl開始時間.Text = "利用者数"
                .lbl開始時間.Left += 10
                .lbl介護保険サービス名称.Text = "件数　　　　　　　 金額"
                .lblサービス種類数.Text = ""

                ' With the 小規模多機能 edition licensed, the service-type button is hidden in the month
                ' modes.
                If fc.Is小規模多機能版_認証済み Then
                    Me.画面_Myサービス種類Button.Visible = False
                End If

            ElseIf 3 = mPageNo Then
                .My一覧SelectList_日常業務_付帯1._MyIs付帯_ボタン_表示 = False
                .zBase合計.Location = .zBase一括設定.Location
                .lbl利用者名_月日.Text = "利用者名"
                .lbl開始時間.Text = "利用回数　　　件数　　　　　　　 金額"
                .lbl開始時間.Left += 10
                .lbl介護保険サービス名称.Text = ""
                .lblサービス種類数.Text = ""

                If fc.Is小規模多機能版_認証済み Then
                    Me.画面_Myサービス種類Button.Visible = False
                End If

            End If
            ' With the 複合型 edition licensed, both 居宅 and 予防 buttons are hidden in every mode.
            If fc_.Is複合型サービス版_認証済み Then
                .MyBtn居宅.Visible = False
                .MyBtn予防.Visible = False
            End If
        End With

        ' Clears the edit flag that the layout work may have set.
        IsUpdate = False
    End Sub

    ''' <summary>
    ''' Runs before the user, month, day, mode or service type changes, and stores the six combo
    ''' choices. In mode 1 they go to M_履歴 through Save利用者別ヒストリ for the user shown before the
    ''' change. In other modes they go to PropIni_ under the selected service type and column number
    ''' 1 to 6. Only the base call can set isCancel.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)

        Dim iSelectServiceShubetsu As Integer = f_get選択中_サービス種類()

        Dim new付帯サービスコードList() As String = New String(mCmb介護保険サービス名称List.Length - 1) {}
        For i As Integer = 0 To mCmb介護保険サービス名称List.Length - 1
            ' Index 0 is the blank item that setCombo保険外名称 adds, so it is stored as "", the same
            ' as no selection.
            If mCmb介護保険サービス名称List(i).SelectedItem Is Nothing OrElse 0 = mCmb介護保険サービス名称List(i).SelectedIndex Then
                new付帯サービスコードList(i) = ""
            Else
                new付帯サービスコードList(i) = CType(mCmb介護保険サービス名称List(i).SelectedItem, cComboData).内部キー
            End If
        Next
        If mPageNo = en画面ID.利用者別設定_基準年月 Then
            ' mクリック直前_FK_利用者 still names the previous user here, so the choices are filed under
            ' the user they were made for.
            Save利用者別ヒストリ("付帯サービス", Me.mクリック直前_FK_利用者, new付帯サービスコードList)
        Else
            For i As Integer = 0 To new付帯サービスコードList.Length - 1
                PropIni_.Set付帯サービス_コンボ項目(iSelectServiceShubetsu, i + 1, new付帯サービスコードList(i))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Handles a user chosen in the shared list. It stores the key, fills the user panel for the
    ''' current target month and syncs cmb基準年月 to the shared list's month. In mode 1 it also clears
    ''' the category filter, reloads the combos from that user's history and recomputes the totals.
    ''' An empty key does nothing.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Key As String)
        If PK_Key = "" Then
            Return
        End If
        mFirstCare_共通情報.Selected利用者Key = PK_Key
        クライアントForm.My利用者パネル1.s_Set利用者情報(PK_Key, _p対象年月)

        ' A user switch starts with no unsaved edits.
        Me.IsUpdate = False

        'サービス提供年月日
        If mAdo.isNullDate(m利用者リスト.RiyosyaListOptionNengetu) = False Then
            ' Looks for the month item that equals RiyosyaListOptionNengetu. If that item is
            ' already selected, the handler is called directly, because assigning the same
            ' SelectedItem raises no SelectedIndexChanged. Otherwise the assignment raises the
            ' event and the handler runs.
            For Each o As cComboData In クライアントForm.cmb基準年月.Items
                If DateJp.CDate(o.内部キー) = m利用者リスト.RiyosyaListOptionNengetu Then
                    If o.Equals(クライアントForm.cmb基準年月.SelectedItem) Then
                        クライアントForm_cmb基準年月Click(クライアントForm.cmb基準年月, EventArgs.Empty)
                    Else
                        クライアントForm.cmb基準年月.SelectedItem = o
                    End If
                    Exit For
                End If
            Next
        End If
        ' Set after the month sync, so the month handler's Clicking step still saves history under
        ' the previous user.
        mクリック直前_FK_利用者 = PK_Key
        If mPageNo = en画面ID.利用者別設定_基準年月 Then
            クライアントForm.cmb分類.SelectedIndex = 0
            Me.setCombo保険外名称()
            Me.show合計_金額と件数()

            ' Looks through the records currently loaded for this user. If none is found, a
            ' message says the user has no own records.
            If m利用者日付別_全利用者List Is Nothing = False Then
                Dim r As cCashRiyosya = mCashManager.Get利用者情報(PK_Key)
                Dim b As Boolean = False
                For Each d As c一覧_日常業務_日付別 In m利用者日付別_全利用者List
                    If r.PK_Key = d.FK_利用者 Then
                        b = True
                        Exit For
                    End If
                Next
                If b = False Then
                    MsgBox(r.simei & " さんの自社の実績は存在しません")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the code stored for column i番号 in the M_履歴 entry of mクリック直前_FK_利用者, and "" for an
    ''' index outside the stored list. Each call reads the database again. A user with no entry
    ''' leaves the array unfilled, so the result is Nothing, which VB string comparison treats as
    ''' equal to "".
    ''' </summary>
    Private Function getヒストリ(ByVal i番号 As Integer) As String
        Dim iSave_Rec_FK_保険外サービス(mCmb介護保険サービス名称List.Length - 1) As String
        Load利用者別ヒストリ("付帯サービス", Me.mクリック直前_FK_利用者, iSave_Rec_FK_保険外サービス)
        If 0 <= i番号 AndAlso i番号 <= iSave_Rec_FK_保険外サービス.Length - 1 Then
            Return iSave_Rec_FK_保険外サービス(i番号)
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Saves the current column choices through カテゴリ別共通リスト_Clicking. It then asks Run.DispatchPage
    ''' to open the 実績管理 付帯サービス sheet in the mode (0 to 3) of the clicked button. A cancel from the
    ''' Clicking step stops the switch.
    ''' </summary>
    Private Sub クライアントForm_btn画面遷移Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim iIsCancel As Boolean = False
        カテゴリ別共通リスト_Clicking(iIsCancel)
        If iIsCancel Then Exit Sub
        With クライアントForm
            If sender.Equals(.btn日付別設定_全利用者) Then
                Run.DispatchPage(en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_付帯サービス, 0, False)

            ElseIf sender.Equals(.btn利用者別設定_基準年月) Then
                Run.DispatchPage(en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_付帯サービス, 1, False)

            ElseIf sender.Equals(.btn月別表示_日付毎) Then
                Run.DispatchPage(en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_付帯サービス, 2, False)

            ElseIf sender.Equals(.btn月別表示_利用者毎) Then
                Run.DispatchPage(en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_付帯サービス, 3, False)

            End If
        End With
    End Sub
    ''' <summary>
    ''' Sets up the form for mPageNo. It creates the per-row buttons, picks the starting day or
    ''' month, shows either the date picker or the month combo, and disables and greys the current
    ''' mode's button. It then loads each column's preferred code and fills the category and service
    ''' combos.
    ''' </summary>
    Private Sub initControls()
        With クライアントForm
            ' The row buttons start at the first combo's left plus its parent's left and are one
            ' combo width plus 2 wide. Display1行分 steps its count cells by the same width plus 2.
            .My一覧SelectList_日常業務_付帯1._CreateButton(m一行当りのボタン数, .cmb介護保険サービス名称1.Left + (.cmb介護保険サービス名称1.Parent.Left), .My一覧SelectList_日常業務_付帯1.Top - 1, .cmb介護保険サービス名称1.Width + 2)

            .btn日付別設定_全利用者._MyIs選択状態 = False

            ' The start date comes from the shared list's month. If that month is the current
            ' month, today is used instead, and with no month stored today is used as well.
            mFirstCare_共通情報.Selected付帯サービス_基準年月日 = m利用者リスト.RiyosyaListOptionNengetu
            Dim d基準月 As Date = Nothing
            If mAdo.isNullDate(mFirstCare_共通情報.Selected付帯サービス_基準年月日) = False Then
                d基準月 = mFirstCare_共通情報.Selected付帯サービス_基準年月日
                If d日付関係.西暦YM_Int(d基準月) = d日付関係.西暦YM_Int(d日付関係.当日(False)) Then
                    d基準月 = d日付関係.当日(False)
                End If
            Else
                d基準月 = d日付関係.当日(False)
            End If
            If en画面ID.日付別設定_対象日 = mPageNo Then
                .My日付表示パネル1.Visible = True
                .lbl対象日.Visible = True
                .date対象年月日.Visible = True
                ' From the 日常業務 tab, mode 0 always opens on today, and that date is also stored as
                ' the shared 付帯 date.
                If Run.MajorNo = en.タブボタン_番号.日常業務 Then
                    d基準月 = d日付関係.当日(False)
                    mFirstCare_共通情報.Selected付帯サービス_基準年月日 = d基準月
                End If
                .date対象年月日._My日付 = d基準月
                .My利用者パネル1.Visible = False
                .lbl基準年月.Visible = False
                .cmb基準年月.Visible = False
                ' Moves the category controls up to the row freed by the hidden month combo.
                .Label31.Top = 68
                .cmb分類.Top = .Label31.Top - 3

                With .btn日付別設定_全利用者
                    .Enabled = False
                    ._My無効_左上枠色 = Color.FromArgb(128, 128, 128)
                    ._My無効_右下枠色 = Color.FromArgb(230, 230, 230)
                    ._My無効_表面色 = Color.FromArgb(192, 192, 192)
                    ._My無効_文字色 = Color.White
                End With
            ElseIf en画面ID.利用者別設定_基準年月 = mPageNo Then
                ' Mode 1 starts with the shared selected user, so the history lookup and the user
                ' filter in createRiyosyaList refer to the same person.
                mクリック直前_FK_利用者 = mFirstCare_共通情報.Selected利用者Key
                .My日付表示パネル1.Visible = False
                .date対象年月日.Visible = False
                .lbl対象日.Visible = False
                .My利用者パネル1.Visible = True
                .My利用者パネル1.Label1.Top -= 4
                .My利用者パネル1.lbl認定有効期間.Top = .My利用者パネル1.Label1.Top
                .Label31.Left -= 3
                .Label31.Top = 73
                .cmb分類.Top = .Label31.Top - 3
                .lbl基準年月.Top = .Label31.Top
                .cmb基準年月.Top = .cmb分類.Top
                ' Builds the month list around d基準月's month. _p対象年月 and createRiyosyaList read the
                ' selected item, so this has to happen before the first load.
                c統計情報.MakeCombo基準年月(.cmb基準年月, d日付関係.西暦YM_Int(d基準月), Nothing)

                With .btn利用者別設定_基準年月
                    .Enabled = False
                    ._My無効_左上枠色 = Color.FromArgb(128, 128, 128)
                    ._My無効_右下枠色 = Color.FromArgb(230, 230, 230)
                    ._My無効_表面色 = Color.FromArgb(192, 192, 192)
                    ._My無効_文字色 = Color.White
                End With
                ' Mode 1 hides the 居宅 and 予防 buttons because the list already covers one user.
                Me.画面_居宅ボタン.Visible = False
                Me.画面_予防ボタン.Visible = False
            ElseIf en画面ID.月別表示_日付毎 = mPageNo Then
                .My日付表示パネル1.Visible = True
                .lbl対象日.Visible = False
                .My利用者パネル1.Visible = False
                .date対象年月日.Visible = False
                .Label31.Top = 68
                .cmb分類.Top = .Label31.Top - 3
                c統計情報.MakeCombo基準年月(.cmb基準年月, d日付関係.西暦YM_Int(d基準月), Nothing)

                With .btn月別表示_日付毎
                    .Enabled = False
                    ._My無効_左上枠色 = Color.FromArgb(128, 128, 128)
                    ._My無効_右下枠色 = Color.FromArgb(230, 230, 230)
                    ._My無効_表面色 = Color.FromArgb(192, 192, 192)
                    ._My無効_文字色 = Color.White
                End With
                .lbl利用者名_月日.Text = "月日"
            ElseIf 3 = mPageNo Then
                .My日付表示パネル1.Visible = True
                .lbl対象日.Visible = False
                .My利用者パネル1.Visible = False
                .date対象年月日.Visible = False
                .Label31.Top = 68
                .cmb分類.Top = .Label31.Top - 3
                ' Mode 3 builds the same month list and also hides the bulk panel, because its
                ' rows are per-user totals that cannot be edited.
                c統計情報.MakeCombo基準年月(.cmb基準年月, d日付関係.西暦YM_Int(d基準月), Nothing)
                .zBase一括設定.Visible = False
                With .btn月別表示_利用者毎
                    .Enabled = False
                    ._My無効_左上枠色 = Color.FromArgb(128, 128, 128)
                    ._My無効_右下枠色 = Color.FromArgb(230, 230, 230)
                    ._My無効_表面色 = Color.FromArgb(192, 192, 192)
                    ._My無効_文字色 = Color.White
                End With
                .lbl利用者名_月日.Text = "月日"
            End If

            .lbl画面別_対象XX合計.Text = ""

            'クリア
            ReDim m選択済み_介護保険サービスコードList(m一行当りのボタン数 - 1)

            For i As Integer = 0 To m選択済み_介護保険サービスコードList.Length - 1
                If 1 = mPageNo Then
                    m選択済み_介護保険サービスコードList(i) = getヒストリ(i)
                Else
                    m選択済み_介護保険サービスコードList(i) = PropIni_.Get付帯サービス_コンボ項目(0, i + 1)
                End If
            Next

            ' setCombo分類 must come first, because setCombo保険外名称 reads the selected cmb分類 item's
            ' key.
            setCombo分類()
            setCombo保険外名称()

            ' Passes the save and print buttons to base-class fields.
            mBtn保存 = .btn保存
            mBtn印刷 = .btn印刷
            .ToolTip1.SetToolTip(.lblサービス種類数, "()内の数字は付帯サービスの種類数を表しています")
        End With
    End Sub
    ''' <summary>
    ''' Sets all six bulk-button captions from the radio button that raised the event, not from its
    ''' Checked state.
    ''' </summary>
    Private Sub クライアントForm_radio一括関連Click(sender As Object, e As EventArgs)
        With クライアントForm
            For Each btn As Button In m一括設定ボタンList
                If sender.Equals(.radio一括設定) Then
                    btn.Text = "一括設定"
                Else
                    btn.Text = "一括解除"
                End If
            Next
        End With
    End Sub
    ''' <summary>
    ''' Handles a month change. It saves the column choices, then reloads the categories, the
    ''' records and the service combos for the new month. On a cancel it detaches itself, puts the
    ''' combo back on the month of mクリック直前_Cmb対象年月日 and reattaches, so the reset does not run the
    ''' handler again.
    ''' </summary>
    Private Sub クライアントForm_cmb基準年月Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If mIsIgnoreEvent = False Then
            クライアントForm.PictureBox1.Focus()
            Dim iCancel As Boolean = False
            カテゴリ別共通リスト_Clicking(iCancel)
            If iCancel Then
                With クライアントForm
                    RemoveHandler .cmb基準年月.SelectedIndexChanged, AddressOf クライアントForm_cmb基準年月Click

                    For Each o As cComboData In .cmb基準年月.Items
                        If DateJp.CDate(o.内部キー) = d日付関係.月初(mクリック直前_Cmb対象年月日) Then
                            .cmb基準年月.SelectedItem = o
                            Exit For
                        End If
                    Next
                    AddHandler .cmb基準年月.SelectedIndexChanged, AddressOf クライアントForm_cmb基準年月Click
                End With
                Return
            End If
            ' Order matters: the new month is already selected for createRiyosyaList, and the
            ' category list must exist before setCombo保険外名称 reads it.
            setCombo分類()
            createRiyosyaList()
            setCombo保険外名称()

            クライアントForm.lbl合計額税込.Left = (クライアントForm.lbl表示件数.Left)
        End If
        ' This block runs even while events are ignored, so the shared 付帯 month and
        ' mクリック直前_Cmb対象年月日 always follow the combo.
        With クライアントForm
            If d日付関係.西暦YM_Int(mFirstCare_共通情報.Selected付帯サービス_基準年月日) <> d日付関係.西暦YM_Int(DateJp.CDate(CType(.cmb基準年月.SelectedItem, cComboData).内部キー)) Then
                mFirstCare_共通情報.Selected付帯サービス_基準年月日 = DateJp.CDate(CType(.cmb基準年月.SelectedItem, cComboData).内部キー)
            End If
            mクリック直前_Cmb対象年月日 = mFirstCare_共通情報.Selected付帯サービス_基準年月日
        End With
    End Sub
    ''' <summary>
    ''' Handles a day change in mode 0. It saves the column choices and reloads the combos, and
    ''' set日付情報 rebuilds the record list for the new day. On a cancel, with the handler detached,
    ''' the picker is set to Nothing and then back to mクリック直前_Date日付.
    ''' </summary>
    Private Sub クライアントForm_date対象年月日Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If mIsIgnoreEvent = False Then
            Dim iCancel As Boolean = False
            カテゴリ別共通リスト_Clicking(iCancel)
            If iCancel Then
                With クライアントForm
                    RemoveHandler .date対象年月日._MyTextChanged, AddressOf クライアントForm_date対象年月日Click
                    .date対象年月日._My日付 = Nothing
                    .date対象年月日._My日付 = mクリック直前_Date日付
                    AddHandler .date対象年月日._MyTextChanged, AddressOf クライアントForm_date対象年月日Click
                End With
                Exit Sub
            End If
            setCombo分類()
            setCombo保険外名称()

            クライアントForm.lbl合計額税込.Left = (クライアントForm.lbl表示件数.Left)
        End If

        ' Runs even while events are ignored, so mクリック直前_Date日付 and the shared date always follow
        ' the picker. set日付情報 skips the reload in that case.
        set日付情報()
        mFirstCare_共通情報.Selected付帯サービス_基準年月日 = クライアントForm.date対象年月日._My日付
    End Sub
    ''' <summary>
    ''' Keeps the date for a later cancel and rebuilds the record list unless events are suppressed.
    ''' </summary>
    Private Sub set日付情報()
        With クライアントForm
            'その時点での対象のdate（人別実績を表示するため）
            mクリック直前_Date日付 = .date対象年月日._My日付
            If mIsIgnoreEvent = False Then createRiyosyaList()
        End With
    End Sub
    ''' <summary>
    ''' While True, the combo, date, category and service-type handlers skip their reload work.
    ''' setCombo分類 and setCombo保険外名称 set it for their own duration and then restore the caller's
    ''' value.
    ''' </summary>
    Private mIsIgnoreEvent As Boolean
    ''' <summary>
    ''' While True, refresh一覧 does not reload the base-class list.
    ''' </summary>
    Private mIsIgnoreRenew As Boolean
    ''' <summary>
    ''' Values captured before a change, used to roll the month back, roll the date back and name
    ''' the history owner.
    ''' </summary>
    Private mクリック直前_Cmb対象年月日 As Date
    Private mクリック直前_Date日付 As Date
    Private mクリック直前_FK_利用者 As String
    ''' <summary>
    ''' Footer totals summed by the print body routines for modes 0 and 1. The page routines reset
    ''' them before each print.
    ''' </summary>
    Private m対象日数合計金額 As Integer = 0
    Private m対象日数合計件数 As Integer = 0
    Private m対象月合計金額 As Integer = 0
    Private m対象月合計件数 As Integer = 0
    ''' <summary>
    ''' Fills cmb分類 with "(絞込み可能)" (empty key, no filter) and then each distinct 分類 of the master
    ''' rows that match the selected type, in master order. It selects index 0 with events
    ''' suppressed. A row qualifies when 介護保険サービス種類との関連 is empty or starts with "2". setCombo保険外名称
    ''' lists only rows starting with "2", and also skips rows that are not valid or have a zero
    ''' price.
    ''' </summary>
    Private Sub setCombo分類()
        With クライアントForm

            ' Holds at most 501 categories. The array is trimmed at the first empty slot. With no
            ' categories the trim leaves an empty array, so only the "(絞込み可能)" item is added.
            Dim s分類List(500) As String
            Dim n分類 As Integer = 0
            Dim iSelectServiceShubetsu As Integer = f_get選択中_サービス種類()

            Dim hokengai As cデータ_登録_保険外サービスBase() = Nothing
            ' Target months from 201910 use mHokengaiService_201910, and earlier months use
            ' mHokengaiService.
            If Me._p対象年月 >= 201910 Then
                hokengai = mCashManager.mHokengaiService_201910
            Else
                hokengai = mCashManager.mHokengaiService
            End If


            For Each r As cデータ_登録_保険外サービスBase In hokengai
                If r Is Nothing Then Continue For
                If "" = r.介護保険サービス種類との関連 OrElse "2" = Mid(r.介護保険サービス種類との関連, 1, 1) Then
                    Dim bExistShubetsu As Boolean = True
                    If iSelectServiceShubetsu <> 0 Then
                        ' The master row is indexed by the two-digit type, so type 15 reads
                        ' r("15"). If that is False, the row is checked under 79 or 68, depending
                        ' on which edition is licensed. With neither edition licensed it is
                        ' checked under r("00").
                        bExistShubetsu = r(Format(iSelectServiceShubetsu, "00"))

                        If bExistShubetsu Then

                        Else
                            'その他として設定してあるか
                            Dim iSonota_サービス種類 As Integer = 0
                            If fc_.Is複合型サービス版_認証済み Then
                                iSonota_サービス種類 = 79
                            ElseIf fc.Is小規模多機能版_認証済み Then
                                iSonota_サービス種類 = 68
                            End If
                            bExistShubetsu = r(Format(iSonota_サービス種類, "00"))
                        End If
                    End If
                    If bExistShubetsu Then
                        ' A linear search finds the category or the first empty slot, so each
                        ' category is kept once, in the order first seen.
                        For n分類 = 0 To s分類List.Length - 1
                            If "" = s分類List(n分類) OrElse r.分類 = s分類List(n分類) Then Exit For
                        Next
                        s分類List(n分類) = r.分類
                    End If
                End If
            Next
            For n分類 = 0 To s分類List.Length - 1
                If "" = s分類List(n分類) Then
                    ReDim Preserve s分類List(n分類 - 1)
                    Exit For
                End If
            Next
            ' The caller's flag is restored rather than set to False, so a caller that had events
            ' suppressed keeps them suppressed.
            Dim bIsIgnoreEvent As Boolean = mIsIgnoreEvent
            mIsIgnoreEvent = True
            With .cmb分類.Items
                .Clear()
                .Add(New cComboData("(絞込み可能)", ""))
                For i As Integer = 0 To s分類List.Length - 1
                    .Add(New cComboData(s分類List(i), s分類List(i)))
                Next
            End With
            .cmb分類.SelectedIndex = 0
            mIsIgnoreEvent = bIsIgnoreEvent
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the six service combos from the target month's master for the selected type and
    ''' category. Every combo gets a blank item at index 0, then the matching services, and the
    ''' column's preferred code is selected if it is listed. With no category filter, preferences
    ''' come from history (mode 1) or PropIni_. With a filter, the first six matching codes fill
    ''' columns 1 to 6 in master order: three matches A, B, C give columns A, B, C and leave columns
    ''' 4 to 6 blank.
    ''' </summary>
    Private Sub setCombo保険外名称()
        Dim bIsIgnoreEvent As Boolean = mIsIgnoreEvent
        mIsIgnoreEvent = True
        For Each cmb As ComboBox In mCmb介護保険サービス名称List
            If cmb Is Nothing = False Then
                cmb.Items.Clear()
            End If
        Next

        Dim iSelectServiceShubetsu As Integer = f_get選択中_サービス種類()
        Dim s分類 As String = CType(クライアントForm.cmb分類.SelectedItem, cComboData).内部キー
        For i As Integer = 0 To m選択済み_介護保険サービスコードList.Length - 1
            If "" = s分類 Then
                If 1 = mPageNo Then
                    m選択済み_介護保険サービスコードList(i) = getヒストリ(i)
                Else
                    m選択済み_介護保険サービスコードList(i) = PropIni_.Get付帯サービス_コンボ項目(iSelectServiceShubetsu, i + 1)
                End If
                ' An empty preference becomes "---", so the totals and the popup handler treat the
                ' column as unset.
                If "" = m選択済み_介護保険サービスコードList(i) Then
                    m選択済み_介護保険サービスコードList(i) = "---"
                End If
            Else
                m選択済み_介護保険サービスコードList(i) = "---"
            End If
        Next

        Dim listコード As New List(Of String)
        Dim list名称 As New List(Of String)
        Dim list単価 As New List(Of Integer)
        Dim bExistShubetsu As Boolean

        Dim hokengai As cデータ_登録_保険外サービスBase() = Nothing
        If Me._p対象年月 >= 201910 Then
            hokengai = mCashManager.mHokengaiService_201910
        Else
            hokengai = mCashManager.mHokengaiService
        End If

        For Each r As cデータ_登録_保険外サービスBase In hokengai
            If r Is Nothing Then Continue For
            ' Only rows that are valid, have a non-zero 金額 and have a relation value starting with
            ' "2" can be chosen.
            If r.有効フラグ = False Then Continue For
            If 0 = r.金額 Then Continue For

            If "2" <> Mid(r.介護保険サービス種類との関連, 1, 1) Then Continue For

            bExistShubetsu = True
            ' The type check follows setCombo分類: the selected type's flag first, then the
            ' edition's 79 or 68 flag as a fallback.
            If iSelectServiceShubetsu <> 0 Then
                bExistShubetsu = r(Format(iSelectServiceShubetsu, "00"))
            End If
            If bExistShubetsu Then
            Else
                'その他として設定してあるか
                Dim iSonota_サービス種類 As Integer = 0
                If fc_.Is複合型サービス版_認証済み Then
                    iSonota_サービス種類 = 79
                ElseIf fc.Is小規模多機能版_認証済み Then
                    iSonota_サービス種類 = 68
                End If
                bExistShubetsu = r(Format(iSonota_サービス種類, "00"))
            End If
            If bExistShubetsu Then

            Else
                Continue For
            End If
            If s分類 = r.分類 OrElse "" = s分類 Then
                ' Auto-assignment stops at six columns. Further matches are still listed in every
                ' combo.
                If "" <> s分類 AndAlso listコード.Count < m選択済み_介護保険サービスコードList.Length Then
                    m選択済み_介護保険サービスコードList(listコード.Count) = r.課金コード
                End If
                listコード.Add(r.課金コード)
                list名称.Add(r.課金名称)
                list単価.Add(r.金額)
            End If
        Next
        Dim k As Integer = 0
        For k = 0 To mCmb介護保険サービス名称List.Length - 1
            ' The combos were cleared at the start, so with no matching services each combo ends
            ' up holding only the blank item.
            If listコード.Count = 0 AndAlso 0 < mCmb介護保険サービス名称List(k).Items.Count Then
                mCmb介護保険サービス名称List(k).SelectedIndex = 0
            Else
                With mCmb介護保険サービス名称List(k)
                    Dim iselectIndex As Integer = 0
                    ' BeginUpdate and EndUpdate stop a repaint for each item. The
                    ' SelectedIndexChanged raised by setting SelectedIndex is ignored because
                    ' mIsIgnoreEvent is True here.
                    .BeginUpdate()
                    With .Items
                        .Clear()
                        .Add(New cComboData("", ""))
                        For m As Integer = 0 To listコード.Count - 1
                            .Add(New cComboData(list名称(m), listコード(m)))
                            If listコード(m) = m選択済み_介護保険サービスコードList(k) Then iselectIndex = m + 1
                        Next
                    End With
                    .EndUpdate()
                    .SelectedIndex = iselectIndex
                    ' Each combo's tooltip is refreshed for its new selection.
                    setCmb付帯サービス名称_ツールチップ(mCmb介護保険サービス名称List(k))
                End With
            End If
        Next
        ' Restores the flag the caller had.
        mIsIgnoreEvent = bIsIgnoreEvent
    End Sub


    ''' <summary>
    ''' Before the type changes, the base check runs and the column choices are saved under the old
    ''' type.
    ''' </summary>
    Public Overrides Sub evMyサービス種類Button_Clicking(ByVal sender As Object, ByRef isCancel As Boolean)
        MyBase.evMyサービス種類Button_Clicking(sender, isCancel)
        カテゴリ別共通リスト_Clicking(isCancel)
    End Sub
    ''' <summary>
    ''' After the type changes, rebuilds the records without refreshing the grid, then the
    ''' categories and combos. It finally calls the category handler, so the grid and totals refresh
    ''' once.
    ''' </summary>
    Public Overrides Sub evMyサービス種類Button_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.evMyサービス種類Button_Click(sender, e)
        If mIsIgnoreEvent = False Then
            createRiyosyaList(False)
            setCombo分類()
            setCombo保険外名称()
            クライアントForm_cmb分類Click(Nothing, Nothing)
        End If
    End Sub


    ''' <summary>
    ''' Handles a category change. It reloads the service combos for the new filter, refreshes the
    ''' grid and recomputes the totals. Nothing happens while the combo is hidden.
    ''' </summary>
    Private Sub クライアントForm_cmb分類Click(sender As Object, e As EventArgs)
        If mIsIgnoreEvent = False Then
            If クライアントForm.cmb分類.Visible = False Then Exit Sub
            setCombo保険外名称()
            クライアントForm.My一覧SelectList_日常業務_付帯1.Focus()

            refresh一覧()
            Me.show合計_金額と件数()
        End If
    End Sub
    Private Sub setCmb付帯サービス名称_ツールチップ(ByVal combo As ComboBox)
        If combo.SelectedItem Is Nothing Then
            クライアントForm.ToolTip1.SetToolTip(combo, "")
        Else
            Dim sツールチップ As String = ""
            Dim 保険外 As cデータ_登録_保険外サービスBase = Nothing

            If Me._p対象年月 >= 201910 Then
                保険外 = mCashManager.Get保険外サービス情報_201910(CType(combo.SelectedItem, cComboData).内部キー)
            Else
                保険外 = mCashManager.Get保険外サービス情報(CType(combo.SelectedItem, cComboData).内部キー)
            End If
            If "" <> 保険外.課金コード Then
                sツールチップ = 保険外.課金コード & " " & 保険外.課金名称 & " @" & Format(保険外.金額, "###,##0") & "円"
            End If
            クライアントForm.ToolTip1.SetToolTip(combo, sツールチップ)
        End If
    End Sub
    ''' <summary>
    ''' Handles a user change of one column combo. s以後付帯サービスコード holds that column's previous code.
    ''' If the new code is already chosen in another column, a message appears and the combo goes
    ''' back to the previous code, with "---" matched to the blank item. Otherwise the tooltip, the
    ''' column's stored code and the grid are updated. Choosing the blank item stores "".
    ''' </summary>
    Private Sub クライアントForm_cmb付帯サービスClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If mIsIgnoreEvent Then Exit Sub
        ' Hidden combos are ignored.
        If TryCast(sender, Control).Visible = False Then Exit Sub
        Dim s以後付帯サービスコード As String = ""
        Dim iIndex As Integer = 0
        For iIndex = 0 To mCmb介護保険サービス名称List.Length - 1
            If sender.Equals(mCmb介護保険サービス名称List(iIndex)) Then
                s以後付帯サービスコード = m選択済み_介護保険サービスコードList(iIndex)
                Exit For
            End If
        Next
        Dim s付帯サービスコード As String = ""
        If CType(sender, ComboBox).SelectedItem Is Nothing = False Then
            s付帯サービスコード = CType(CType(sender, ComboBox).SelectedItem, cComboData).内部キー
        End If
        If "" <> s付帯サービスコード Then
            For Each combo As ComboBox In mCmb介護保険サービス名称List
                If sender.Equals(combo) = False Then
                    If combo.SelectedItem Is Nothing Then
                    ElseIf s付帯サービスコード = CType(combo.SelectedItem, cComboData).内部キー Then
                        MsgBox("すでに、他の場所で選択済みです。")
                        ' The combo is put back with events suppressed, so this handler does not
                        ' run again.
                        For Each cd As cComboData In CType(sender, ComboBox).Items
                            If cd.内部キー = Replace(s以後付帯サービスコード, "---", "") Then
                                mIsIgnoreEvent = True
                                CType(sender, ComboBox).SelectedItem = cd
                                mIsIgnoreEvent = False
                                クライアントForm.My一覧SelectList_日常業務_付帯1.Focus()
                                Exit Sub
                            End If
                        Next
                    End If
                End If
            Next
        End If
        setCmb付帯サービス名称_ツールチップ(CType(sender, ComboBox))
        クライアントForm.My一覧SelectList_日常業務_付帯1.Focus()
        ' iIndex is the column found at the top, so the stored code follows the combo that
        ' changed.
        m選択済み_介護保険サービスコードList(iIndex) = s付帯サービスコード
        refresh一覧()
    End Sub
    ''' <summary>
    ''' In modes 0 and 3, clicking a row makes that row's user the shared selected user and clears
    ''' the shared list's selection. Modes 1 and 2 ignore clicks. Only keys beginning with "KY" are
    ''' taken.
    ''' </summary>
    Private Sub クライアントForm_My一覧リスト_MyListClick(ByVal Index As Integer, ByRef obj As c一覧ComboData)
        If 1 = mPageNo OrElse 2 = mPageNo Then Exit Sub

        Dim s利用者ID As String = ""
        If 0 = mPageNo Then
            ' Clicks beyond the end of the displayed data are ignored.
            If Index < 表示データリスト.Count Then
                s利用者ID = 表示データリスト(Index).内部キー_FK_利用者
            End If
        ElseIf 3 = mPageNo Then
            ' In mode 3 the row key is the user key, as set by Display1行分.
            s利用者ID = obj.内部キー
        End If
        If "KY" = Mid(s利用者ID, 1, 2) Then
            m利用者リスト.UnSelectRiyosyaList()
            mFirstCare_共通情報.Selected利用者Key = s利用者ID
        End If
    End Sub
    ''' <summary>
    ''' In modes 0, 1 and 3, opens d加算サービス詳細表示 modally for the clicked row. Mode 3 passes the
    ''' per-user month entry and the other modes pass the record. Index points into the display
    ''' arrays that Renew表示用リストBy条件一致 builds in 表示データリスト order.
    ''' </summary>
    Private Sub クライアントForm_My一覧リスト_MyListDoubleClick(ByVal Index As Integer, ByRef obj As c一覧ComboData)
        If 3 <> mPageNo AndAlso 0 <> mPageNo AndAlso 1 <> mPageNo Then Exit Sub
        Dim ipage As New d加算サービス詳細表示
        With ipage
            If 3 = mPageNo Then
                .付帯サービス情報_月別利用者毎 = Me.m月別表示_利用者毎_表示用List(Index)
            Else
                .付帯サービス情報_日付別 = Me.m利用者日付別_画面表示用List(Index)
            End If
        End With

        ' A row whose key begins with "KY" also becomes the shared selected user before the dialog
        ' opens.
        If "KY" = Mid(obj.内部キー, 1, 2) Then
            mFirstCare_共通情報.Selected利用者Key = obj.内部キー
        End If
        ipage.ShowDialog(Run.メインフレームForm)
        ipage = Nothing
    End Sub
    ''' <summary>
    ''' The grid control asks this for the state of each button. is該当 becomes True and o個数 counts
    ''' how many of the row's slots hold the column's selected code. Slots {A, A, B, ---, ...} with
    ''' column code A give is該当 True and o個数 2. A row or column out of range, or a column with
    ''' nothing selected, leaves every output at its default.
    ''' </summary>
    Private Sub クライアントForm_My一覧_付帯_キャプション決定(ByVal sender As MyButton, ByVal 行Idx As Integer,
                                   ByVal 列Idx As Integer, ByRef is該当 As Boolean,
                                   ByRef is無効 As Boolean, ByRef o個数 As Integer,
                                   ByRef oキャプション文字列 As String, ByRef oツールチップ文字列 As String)
        is該当 = False
        is無効 = False
        o個数 = 0
        oキャプション文字列 = ""
        oツールチップ文字列 = ""
        Dim i利用者データ As c一覧_日常業務_日付別
        If 行Idx > Me.m利用者日付別_画面表示用List.Length - 1 Then Exit Sub
        If 列Idx > m一行当りのボタン数 - 1 Then Exit Sub
        If mCmb介護保険サービス名称List(列Idx).SelectedItem Is Nothing Then Exit Sub
        Dim s付帯サービスコード As String = CType(mCmb介護保険サービス名称List(列Idx).SelectedItem, cComboData).内部キー
        i利用者データ = Me.m利用者日付別_画面表示用List(行Idx)
        For Each sサービスコード As String In i利用者データ.付帯_サービスコードList
            If s付帯サービスコード = sサービスコード Then
                is該当 = True
                o個数 += 1
            End If
        Next
    End Sub



    ''' <summary>
    ''' A column with a code offers a count from none to four. For a "---" column the array is left
    ''' as passed in.
    ''' </summary>
    Private Sub クライアントForm_ポップアップメニュー文字列の返却(ByRef oポップアップメニュー文字列List() As String, ByVal i列番号 As Integer)
        If "---" <> m選択済み_介護保険サービスコードList(i列番号) Then
            oポップアップメニュー文字列List = {"なし", "1個", "2個", "3個", "4個"}
        End If
    End Sub
    ''' <summary>
    ''' Cancels the popup for a column whose combo shows nothing or the blank item, after asking the
    ''' user to choose a service.
    ''' </summary>
    Private Sub クライアントForm_My一覧_付帯_MyポップアップメニューClicking(ByVal sender As MyButton, ByVal menuText As String, ByVal itemsIdx As Integer, ByVal cd As cComboData, ByVal column As Integer, ByRef isCancel As Boolean)
        isCancel = False
        If mCmb介護保険サービス名称List(column).SelectedItem Is Nothing OrElse "" = CType(mCmb介護保険サービス名称List(column).SelectedItem, cComboData).内部キー Then
            MsgBox("「付帯サービス" & column + 1 & "」を選択してください")
            isCancel = True
        End If
    End Sub
    ''' <summary>
    ''' "なし" removes every slot holding the column's code. Any other item sets the row to exactly
    ''' the count given by fc.ToInt of the menu text. The button look is set first, then the record,
    ''' then the row is redrawn and IsUpdate marks unsaved changes.
    ''' </summary>
    Private Sub クライアントForm_My一覧_付帯_MyポップアップメニューClick(ByVal sender As MyButton, ByVal menuText As String, ByVal itemsIdx As Integer, ByVal cd As cComboData, ByVal column As Integer)
        If 0 <= column AndAlso column <= mCmb介護保険サービス名称List.Length - 1 Then
            Dim s付帯サービス保険外コード As String = CType(mCmb介護保険サービス名称List(column).SelectedItem, cComboData).内部キー    '内部キーが付帯サービス項目のコード.表示テキストが付帯サービス項目名
            If "なし" = menuText Then
                クライアントForm.My一覧SelectList_日常業務_付帯1.Set付帯サービスボタン_未設定(sender)
                set付帯サービスコード(m利用者日付別_画面表示用List(itemsIdx), s付帯サービス保険外コード, False)
            Else
                Dim i件数 As Integer = fc.ToInt(menuText, False)
                クライアントForm.My一覧SelectList_日常業務_付帯1.Set付帯サービスボタン_該当(sender, i件数)
                set付帯サービスコード(m利用者日付別_画面表示用List(itemsIdx), s付帯サービス保険外コード, True, i件数)
            End If
            IsUpdate = True
            show一行再表示(itemsIdx)
        End If
    End Sub
    ''' <summary>
    ''' Redraws one grid row in modes 0 and 1 after its slots change. It recounts サービス種類数, copies it
    ''' to the row's display data, rebuilds the cells with Display1行分 and pushes them into the list.
    ''' Passing isRefresh False lets the bulk loop leave the repaint to one refresh at the end.
    ''' </summary>
    Private Sub show一行再表示(ByVal itemsIdx As Integer, Optional ByVal isRefresh As Boolean = True)
        If 0 = mPageNo OrElse 1 = mPageNo Then
            ' Rows beyond the list's current item count are not redrawn.
            If itemsIdx < クライアントForm.My一覧SelectList_日常業務_付帯1.My一覧SelectList1.List.Count Then
                Dim c1 As c一覧ComboData = クライアントForm.My一覧SelectList_日常業務_付帯1.My一覧SelectList1.List(itemsIdx)
                Dim c2 As c一覧表示_データクラス = Me.表示データリスト(itemsIdx)
                Dim i利用者データ As c一覧_日常業務_日付別 = Me.m利用者日付別_画面表示用List(itemsIdx)

                If i利用者データ.付帯_サービスコードList Is Nothing = False Then
                    Dim sc As New cSqlString
                    'サービス種類数
                    i利用者データ.サービス種類数 = 0
                    For i As Integer = 0 To i利用者データ.付帯_サービスコードList.Length - 1
                        If "---" = i利用者データ.付帯_サービスコードList(i) Then
                        Else
                            sc.Add(i利用者データ.付帯_サービスコードList(i), True, "'", ",", "")
                            i利用者データ.サービス種類数 += 1
                        End If
                    Next
                    ' The loop counter is replaced by sc.List.Length, the number of entries
                    ' cSqlString holds after every non-"---" code has been added.
                    i利用者データ.サービス種類数 = sc.List.Length
                    c2.表示用_サービス種類数 = i利用者データ.サービス種類数


                    Display1行分(c1, c2)
                    クライアントForm.My一覧SelectList_日常業務_付帯1.My一覧SelectList1.ListUpd(c1, itemsIdx)

                    If isRefresh Then
                        クライアントForm.My一覧SelectList_日常業務_付帯1.Refresh()
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggles the column's code on the clicked row. A button showing "---" adds one slot of the
    ''' code. It goes back to unset if set付帯サービスコード adds nothing, for example because the code is
    ''' not flagged for the row's service type or no free slot is left. Any other caption removes
    ''' every slot with that code.
    ''' </summary>
    Private Sub クライアントForm_My一覧_付帯_ButtonClick(ByVal sender As MyButton, ByVal itemsIdx As Integer, ByVal cd As cComboData, ByVal column As Integer)
        If 0 <= column AndAlso column <= mCmb介護保険サービス名称List.Length - 1 Then
            If mCmb介護保険サービス名称List(column).SelectedItem Is Nothing OrElse "" = CType(mCmb介護保険サービス名称List(column).SelectedItem, cComboData).内部キー Then
                MsgBox("「付帯サービス" & column + 1 & "」を選択してください")
                Exit Sub
            End If
            Dim s付帯サービス保険外コード As String = CType(mCmb介護保険サービス名称List(column).SelectedItem, cComboData).内部キー    '内部キーが付帯サービス項目のコード.表示テキストが付帯サービス項目名
            If "---" = sender._My文字列 Then
                クライアントForm.My一覧SelectList_日常業務_付帯1.Set付帯サービスボタン_該当(sender, 1)
                If set付帯サービスコード(m利用者日付別_画面表示用List(itemsIdx), s付帯サービス保険外コード, True, 1) = False Then
                    クライアントForm.My一覧SelectList_日常業務_付帯1.Set付帯サービスボタン_未設定(sender)
                End If
            Else
                クライアントForm.My一覧SelectList_日常業務_付帯1.Set付帯サービスボタン_未設定(sender)
                set付帯サービスコード(m利用者日付別_画面表示用List(itemsIdx), s付帯サービス保険外コード, False)
            End If
            IsUpdate = True
            show一行再表示(itemsIdx)
        End If
    End Sub
    ''' <summary>
    ''' Bulk set or clear for one column, after a Yes/No confirmation. In set mode every displayed
    ''' row gets one slot of the column's code; in clear mode every slot with that code is removed.
    ''' Rows are redrawn without repainting, and refresh一覧 runs once at the end. Exit For after a
    ''' message or a No ends the whole search.
    ''' </summary>
    Private Sub クライアントForm_btn一括設定Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For i As Integer = 0 To Me.m一括設定ボタンList.Length - 1
            If Me.m一括設定ボタンList(i).Equals(sender) Then
                ' Index 0 is the blank item, so a column showing it has no service to apply.
                If mCmb介護保険サービス名称List(i).SelectedItem Is Nothing OrElse mCmb介護保険サービス名称List(i).SelectedIndex = 0 Then
                    MsgBox("「付帯サービス" & i + 1 & "」を選択してください")
                    Exit For
                End If
                Dim 操作名 As String = "設定"
                If クライアントForm.radio一括解除.Checked Then 操作名 = "解除"
                If MsgBox("「" & CType(mCmb介護保険サービス名称List(i).SelectedItem, cComboData).表示テキスト情報(0).表示テキスト & "」の一括" & 操作名 & "を行いますか？",
             MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit For
                End If
                For ii As Integer = 0 To Me.m利用者日付別_画面表示用List.Length - 1
                    ' The radio state is read for each row, and set mode passes a count of 1.
                    Dim 設定 As Boolean = クライアントForm.radio一括設定.Checked
                    set付帯サービスコード(m利用者日付別_画面表示用List(ii), CType(mCmb介護保険サービス名称List(i).SelectedItem, cComboData).内部キー, 設定, 1)
                    show一行再表示(ii, False)
                    IsUpdate = True
                Next
                ' Clears the renew block so the closing refresh reloads the base-class list.
                mIsIgnoreRenew = False
                refresh一覧()
            End If
        Next

    End Sub

    ''' <summary>
    ''' Edits one record's slots. Clearing (isSet False) turns every slot equal to the code into
    ''' "---". Setting looks the code up in the month's master. If the master row is not flagged for
    ''' the record's type, a message is shown when the count is 1. Otherwise all slots of the code
    ''' are cleared and the first i個数 free slots receive it. Returns True when at least one slot was
    ''' written, and recalculates the totals in every case.
    ''' </summary>
    Private Function set付帯サービスコード(ByRef o一覧利用者データ As c一覧_日常業務_日付別, ByVal i付帯サービスコード As String, ByVal isSet As Boolean, Optional ByVal i個数 As Integer = 10) As Boolean
        Dim bUpdated As Boolean = False
        Dim s付帯サービスコード As String

        Dim r As cデータ_登録_保険外サービスBase

        If isSet = False Then
            For i As Integer = 0 To o一覧利用者データ.付帯_サービスコードList.Length - 1
                s付帯サービスコード = o一覧利用者データ.付帯_サービスコードList(i)
                If i付帯サービスコード = s付帯サービスコード Then
                    o一覧利用者データ.付帯_サービスコードList(i) = "---"
                    i個数 -= 1
                End If
            Next
        Else
            r = Nothing
            If Me._p対象年月 >= 201910 Then
                r = mCashManager.Get保険外サービス情報_201910(i付帯サービスコード)
            Else
                r = mCashManager.Get保険外サービス情報(i付帯サービスコード)
            End If
            ' An unknown code (empty 課金コード) changes nothing and returns False.
            If "" <> r.課金コード Then
                ' The first two characters of サービスコード6桁 index the master row's type flags.
                If r(Mid(o一覧利用者データ.サービスコード6桁, 1, 2)) = False Then
                    If 1 = i個数 Then
                        MsgBox("「" & r.課金名称 & "」は、介護保険サービス(" & o一覧利用者データ.サービス名称 & ")の対象となる付帯サービスではありません")
                    End If
                Else
                    Dim i個数初期 As Integer = i個数
                    ' Existing slots of the code are cleared first, so the count given becomes the
                    ' total for the row rather than an addition.
                    For i As Integer = 0 To o一覧利用者データ.付帯_サービスコードList.Length - 1
                        s付帯サービスコード = o一覧利用者データ.付帯_サービスコードList(i)
                        If i付帯サービスコード = s付帯サービスコード Then
                            o一覧利用者データ.付帯_サービスコードList(i) = "---"
                        End If
                    Next
                    ' Fills free slots from the left until i個数 reaches 0.
                    If 0 < i個数 Then
                        For i As Integer = 0 To o一覧利用者データ.付帯_サービスコードList.Length - 1
                            If "---" = o一覧利用者データ.付帯_サービスコードList(i) Then
                                o一覧利用者データ.付帯_サービスコードList(i) = i付帯サービスコード
                                bUpdated = True
                                i個数 -= 1
                                If i個数 < 1 Then
                                    For ii As Integer = i + 1 To o一覧利用者データ.付帯_サービスコードList.Length - 1
                                        If o一覧利用者データ.付帯_サービスコードList(ii) = i付帯サービスコード Then
                                            o一覧利用者データ.付帯_サービスコードList(ii) = "---"
                                        End If
                                    Next
                                    Exit For
                                End If
                            End If
                        Next

                    End If

                    ' When seven slots hold other codes and 3 are requested, two free slots are
                    ' filled, i個数 ends at 1 and the message reports 2 assigned. With no free slot,
                    ' i個数 stays at 3 and the second message appears.
                    If 0 < i個数 Then
                        If i個数初期 <> i個数 Then
                            MsgBox("一日の割当てが最大9個までなので、" & (i個数初期 - i個数) & "個のみ割当てました")
                        Else
                            MsgBox("一日の割当てが最大9個までなので、割り当てできません")
                        End If
                    End If
                End If
            End If
        End If
        ' Totals are recomputed after every call, so per-column and overall labels stay current.
        Me.show合計_金額と件数()
        Return bUpdated
    End Function
    ''' <summary>
    ''' Loads the period's records and rebuilds every per-mode list. Rows from T_実績管理_居宅_月間 pass
    ''' through the SQL filters, the office check, the user and row-type checks and the kind check.
    ''' Each kept row gets up to nine codes parsed from 課金情報_リスト. The sorted result is given to
    ''' Make初期データリスト in the shape the mode needs, and IsUpdate is reset because unsaved slot edits
    ''' are discarded.
    ''' </summary>
    Private Sub createRiyosyaList(Optional ByVal isRefresh As Boolean = True)
        Using New cWaitカーソル(Run.メインフレームForm, True)
            With クライアントForm
                ' Hides all per-row buttons before the list is rebuilt.
                .My一覧SelectList_日常業務_付帯1._ShowAllButton(False)
                Dim s保険外無視条件 As String = ""

                Dim dt開始 As Date = .date対象年月日._My日付
                Dim dt終了 As Date = dt開始

                Dim serviceShubetsu As en.小規模多機能サービス種別 = en.小規模多機能サービス種別.未定義
                ' In the licensed editions, the selected type number 11, 13, 15, 21 or 22 chooses
                ' which 小規模多機能サービス種別 is kept later. Any other number leaves 未定義, which keeps every
                ' kind.
                If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then
                    If 11 = .Myサービス種類ボタン1._選択済み_サービス種類 Then
                        serviceShubetsu = en.小規模多機能サービス種別.訪問
                    ElseIf 13 = .Myサービス種類ボタン1._選択済み_サービス種類 Then
                        serviceShubetsu = en.小規模多機能サービス種別.複合型サービス_訪問看護

                    ElseIf 15 = .Myサービス種類ボタン1._選択済み_サービス種類 Then
                        serviceShubetsu = en.小規模多機能サービス種別.通所
                    ElseIf 21 = .Myサービス種類ボタン1._選択済み_サービス種類 Then
                        serviceShubetsu = en.小規模多機能サービス種別.宿泊
                    ElseIf 22 = .Myサービス種類ボタン1._選択済み_サービス種類 Then
                        serviceShubetsu = en.小規模多機能サービス種別.短期利用

                    End If
                End If

                If 0 = mPageNo Then
                    ' Mode 0 covers one day up to 23:59:59. Modes 1 to 3 run from the first of the
                    ' selected month to 23:59:59 on its last day.
                    dt終了 = DateJp.CDate(d日付関係.西暦YMD(dt開始) & " 23:59:59")
                ElseIf 1 = mPageNo OrElse 2 = mPageNo OrElse 3 = mPageNo Then
                    dt開始 = d日付関係.月初(DateJp.CDate(CType(.cmb基準年月.SelectedItem, cComboData).内部キー))
                    dt終了 = DateJp.CDate(d日付関係.西暦YMD(d日付関係.月末(dt開始)) & " 23:59:59")
                    If 1 = mPageNo Then
                        If mFirstCare_共通情報.Selected利用者Key <> "" Then
                            ' Quote marks in the key are doubled before it goes into the SQL text.
                            ' With no user selected, the [更新キー] Is Null condition is used instead.
                            s保険外無視条件 = String.Format(" And [FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"))
                        Else
                            s保険外無視条件 = " And [更新キー] Is Null"
                        End If
                    End If
                End If

                Dim s検索条件 As String = ""

                ' Two-digit selected type. "00" means no type and skips the type filter below,
                ' leaving only the not-99 condition.
                Dim s選択中_サービス種類 As String = Format(f_get選択中_サービス種類(), "00")

                If "00" < s選択中_サービス種類 Then
                    If fc_.Is複合型サービス版_認証済み Then
                        ' The licensed editions filter on fixed pairs or sets of type prefixes
                        ' instead of the selected type. In the 複合型 edition, [更新キー] Is Null is used
                        ' when the 予防 button is pressed.
                        If .MyBtn予防._MyIs選択状態 Then
                            '予防・総合支援はすべて保険外あり
                            s検索条件 = String.Format("([更新キー] Is Null) And ")
                        Else

                            s検索条件 = String.Format("(SubString([対象_サービス種類], 1, 2) = '{0}' Or SubString([対象_サービス種類], 1, 2) = '{1}') And ",
                                                    77, 79)
                        End If
                    ElseIf fc.Is小規模多機能版_認証済み Then
                        If .MyBtn予防._MyIs選択状態 Then
                            s検索条件 = String.Format("(SubString([対象_サービス種類], 1, 2) = '{0}' Or SubString([対象_サービス種類], 1, 2) = '{1}') And ",
                                          75, 69)
                        Else
                            If .MyBtn居宅._MyIs選択状態 Then
                                s検索条件 = String.Format("(SubString([対象_サービス種類], 1, 2) = '{0}' Or SubString([対象_サービス種類], 1, 2) = '{1}') And ",
                                          73, 68)
                            Else
                                s検索条件 = String.Format("(SubString([対象_サービス種類], 1, 2) = '{0}' Or SubString([対象_サービス種類], 1, 2) = '{1}' Or SubString([対象_サービス種類], 1, 2) = '{2}' Or SubString([対象_サービス種類], 1, 2) = '{3}') And ",
                                          73, 75, 68, 69)
                            End If
                        End If

                    Else
                        ' In the standard edition, the 居宅 button keeps only the selected type. The
                        ' 予防 button uses the 予防 counterpart and any 総合支援 types from c請求_基本. With
                        ' neither button pressed, the type, its counterpart and those types are
                        ' searched together. If the counterpart equals the type itself, [更新キー] Is
                        ' Null is used instead.
                        If .MyBtn居宅._MyIs選択状態 OrElse .MyBtn予防._MyIs選択状態 Then
                            If .MyBtn居宅._MyIs選択状態 Then
                                s検索条件 = String.Format("(SubString([対象_サービス種類], 1, 2) = '{0}') And ",
                                                    s選択中_サービス種類)
                            Else
                                Dim s予防対象 As String = c請求_基本.Get居宅To予防_サービス種類(s選択中_サービス種類)
                                If s予防対象 = s選択中_サービス種類 Then
                                    s検索条件 = String.Format("([更新キー] Is Null) And ")
                                Else
                                    Dim list総合対象 As List(Of String) = c請求_基本.Get居宅Or予防To総合支援_サービス種類すべて(s選択中_サービス種類).ToList
                                    If 0 = list総合対象.Count Then
                                        s検索条件 = String.Format("(SubString([対象_サービス種類], 1, 2) = '{0}') And ",
                                                    s予防対象)
                                    Else
                                        list総合対象.Insert(0, s予防対象)
                                        s検索条件 = Me.createQuerySearchJigyoService(list総合対象.ToArray)
                                    End If
                                End If
                            End If
                        Else
                            Dim list予防対象 As List(Of String)
                            ' Type 78 takes its 総合支援 list and 予防 counterpart from type 15.
                            If "78" <> s選択中_サービス種類 Then
                                list予防対象 = c請求_基本.Get居宅Or予防To総合支援_サービス種類すべて(s選択中_サービス種類).ToList
                            Else
                                list予防対象 = c請求_基本.Get居宅Or予防To総合支援_サービス種類すべて("15").ToList
                            End If
                            If 0 = list予防対象.Count Then
                                s検索条件 = Me.createQuerySearchJigyoService(New String() {s選択中_サービス種類, c請求_基本.Get居宅To予防_サービス種類(s選択中_サービス種類)})
                            Else
                                list予防対象.Insert(0, s選択中_サービス種類)
                                If "78" <> s選択中_サービス種類 Then
                                    list予防対象.Insert(1, c請求_基本.Get居宅To予防_サービス種類(s選択中_サービス種類))
                                Else
                                    list予防対象.Insert(1, c請求_基本.Get居宅To予防_サービス種類(15))

                                End If
                                s検索条件 = createQuerySearchJigyoService(list予防対象.ToArray)
                            End If
                        End If
                    End If
                End If
                s検索条件 = fc.s文字関係.connect文字列(" ", s検索条件, "And ")
                ' Rows with a 99 type prefix are always excluded.
                s検索条件 &= "(SubString([対象_サービス種類], 1, 2) <> '99') "

                Dim sc As New cSqlString
                ' Builds an FK_サービス事業所 condition from the 自社 offices for each service type. Each
                ' row is checked again below against the office for its own type.
                For Each kvp As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報) In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含む()
                    sc.Add(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(kvp.Key), "'", ",", "")
                Next
                Dim s自社事業所 As String = sc.Text("FK_サービス事業所", True, False)

                Dim cado As cAdo = fc.AdoObj_Seq

                Dim li月単位 As New List(Of c請求_月単位情報)

                ' Modes 0 and 1 also load the month's 月単位 records, which are used below to
                ' recalculate each row's service code.
                If 0 = mPageNo OrElse 1 = mPageNo Then
                    ' [実績_対象年月] is matched with dt開始's year-month, and mode 1 adds the same user
                    ' condition.
                    cado.GetRs_SelectAll("T_実績管理_月単位情報", "[実績_対象年月] = '" & d日付関係.西暦YM_Int(dt開始) & "' " & s保険外無視条件, "")
                    Do Until cado.EOF
                        Dim w_月単位情報 As New c請求_月単位情報(cado.GetString("FK_利用者"), d日付関係.西暦YM_Int(dt開始))
                        w_月単位情報.LoadData_Ado(cado, FCLib.en.プランまたは実績.実績)
                        li月単位.Add(w_月単位情報)
                        cado.MoveNext()
                    Loop
                End If

                Dim iDims As Integer = -1
                ' Starts with 5001 slots and grows by 5000 when nearly full. After the loop it is
                ' trimmed to iDims, which leaves an empty array when nothing matched.
                ReDim Me.m利用者日付別_全利用者List(5000)

                For Each ado As cAdo In New SelectAll("T_実績管理_居宅_月間", String.Format("[サービス開始日時] Between '{0}' And '{1}' {2} {3} {4}",
                                                                                      dt開始, dt終了, s検索条件, s自社事業所, s保険外無視条件), "[サービス開始日時]", cado)
                    ' A row is skipped when its office is not the 自社 office for its own type
                    ' prefix.
                    If ado.GetString("FK_サービス事業所") <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(Mid(ado.GetString("対象_サービス種類"), 1, 2)) Then
                        Continue For
                    End If
                    Dim d利用者日付別 As New c一覧_日常業務_日付別
                    d利用者日付別.FK_利用者 = cado.GetString("FK_利用者")
                    d利用者日付別.cr = mCashManager.Get利用者情報(d利用者日付別.FK_利用者)
                    ' Users whose IsYuko is False are dropped, except in mode 1.
                    If 1 <> mPageNo AndAlso d利用者日付別.cr.IsYuko = False Then
                        Continue For
                    End If
                    ' Nine slots, all "---" until filled below. This is the per-day limit that
                    ' set付帯サービスコード's messages refer to.
                    d利用者日付別.付帯_サービスコードList = New String(8) {}
                    For i As Integer = 0 To d利用者日付別.付帯_サービスコードList.Length - 1
                        d利用者日付別.付帯_サービスコードList(i) = "---"
                    Next

                    d利用者日付別.更新キー = cado.GetString("更新キー")
                    ' サービス日 drops the time, so day buckets and month grouping use the calendar
                    ' date.
                    d利用者日付別.サービス日 = DateJp.CDate(d日付関係.西暦YMD(cado.GetDate("サービス開始日時")))
                    d利用者日付別.開始時間 = cado.GetDate("サービス開始日時")
                    d利用者日付別.終了時間 = cado.GetDate("サービス終了日時")
                    d利用者日付別.訪問介護_介護内容区分 = cado.GetString("対象_個別項目01")

                    Dim d月間 As New c月間DB_データ()
                    d月間.LoadData_Ado(cado, FCLib.en.プランまたは実績.実績)
                    ' Rows for which d月間 reports Is地域密着型_7X_初期加算行, Is地域密着型_7X_減算独立行 or
                    ' Is単独算定可能スケジュール are not listed.
                    If d月間.Is地域密着型_7X_初期加算行 Then
                        Continue For
                    ElseIf d月間.Is地域密着型_7X_減算独立行 Then
                        Continue For
                    ElseIf d月間.Is単独算定可能スケジュール Then
                        Continue For
                    End If

                    d利用者日付別.小規模多機能サービス種別 = c共通_各サービス.小規模多機能.Cast小規模多機能サービス種別(d月間.対象_7X_小規模多機能_サービス種別)
                    ' In the licensed editions, a row is kept only if its kind matches the chosen
                    ' kind or no kind was chosen.
                    If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then
                        If serviceShubetsu = en.小規模多機能サービス種別.未定義 OrElse
                        serviceShubetsu = d利用者日付別.小規模多機能サービス種別 Then
                        Else
                            Continue For
                        End If
                    End If
                    ' Only the first 月単位 record for the user is applied.
                    For Each w_月単位情報 As c請求_月単位情報 In li月単位
                        If w_月単位情報.FK_利用者 = d利用者日付別.FK_利用者 Then
                            d月間.Setサービスコード再計算(w_月単位情報, d利用者日付別.cr)
                            Exit For
                        End If
                    Next


                    Dim sc2 As New cSqlString

                    ' 課金情報_リスト holds lines separated by "&r_" or carriage returns, and each line
                    ' has tab-separated fields with the code in field 1. Only codes whose master
                    ' relation value is 2 are taken, in order, and reading stops once nine are
                    ' stored.
                    Dim sArray() As String = Split(Replace(cado.GetString("課金情報_リスト"), "&r_", vbCr), vbCr)
                    Dim ik As Integer = -1
                    For Each s課金 As String In sArray
                        Dim s課金項目() As String = Split(s課金, vbTab)
                        s課金項目 = fc.s文字関係.RedimPreserve(s課金項目, 2)
                        Dim r保険 As cデータ_登録_保険外サービスBase = Nothing
                        If Me._p対象年月 >= 201910 Then
                            r保険 = mCashManager.Get保険外サービス情報_201910(s課金項目(1))
                        Else
                            r保険 = mCashManager.Get保険外サービス情報(s課金項目(1))
                        End If

                        If "" <> r保険.課金コード AndAlso 2 = fc.ToInt(r保険.介護保険サービス種類との関連, False) Then
                            ik += 1
                            d利用者日付別.付帯_サービスコードList(ik) = r保険.課金コード
                            sc2.Add(r保険.課金コード, True, "", ",", "")
                            If 8 = ik Then Exit For
                        End If
                    Next

                    ' The count kept is the number of entries sc2 holds for this row's codes.
                    d利用者日付別.サービス種類数 = sc2.List.Length

                    ' A row whose user is missing from the cache (empty PK_Key) is dropped here
                    ' and never reaches the list.
                    If "" <> d利用者日付別.cr.PK_Key Then
                        ' Uses the insurance card valid at the end of the service month.
                        Dim hoken As cCashHokensyo = d利用者日付別.cr.GetHokensyoInf(d日付関係.月末(d利用者日付別.サービス日), False, "")
                        d利用者日付別.保険証情報 = hoken
                        ' The two-digit type prefix followed by 対象_サービスコード. set付帯サービスコード, the sort
                        ' and サービス日付String read its first two characters.
                        d利用者日付別.サービスコード6桁 = Mid(d月間.対象_サービス種類, 1, 2) & d月間.対象_サービスコード

                        Dim s名称 As String = ""
                        Dim sフラグ As String = ""
                        Dim nタンニ加算 As Integer = 0
                        ' Type 99 rows take their name from the 保険外 master by 対象_個別項目01. Other
                        ' rows take it from the care master, with the 小規模多機能 short name used when
                        ' that edition is licensed. Short-use schedules show 短期利用.
                        If 99 = fc.ToInt(Mid(d利用者日付別.サービスコード6桁, 1, 2), False) Then
                            Dim r介護保険外サービス As cデータ_登録_保険外サービスBase = Nothing
                            If Me._p対象年月 >= 201910 Then
                                r介護保険外サービス = mCashManager.Get保険外サービス情報_201910(cado.GetString("対象_個別項目01"))
                            Else
                                r介護保険外サービス = mCashManager.Get保険外サービス情報(cado.GetString("対象_個別項目01"))
                            End If

                            If "" <> r介護保険外サービス.課金コード Then
                                '保険外サービス
                                s名称 = r介護保険外サービス.課金名称
                            End If
                        Else
                            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(d利用者日付別.サービス日, d利用者日付別.サービスコード6桁, s名称, nタンニ加算, Nothing, d月間.対象_総合事業_保険者番号)

                            If fc.Is小規模多機能版_認証済み Then
                                s名称 = c共通_各サービス.小規模多機能.Get小規模多機能_略称_最短(d利用者日付別.サービス名称, d利用者日付別.サービスコード6桁, d利用者日付別.小規模多機能サービス種別)
                                If d月間.Is小規模系短期利用スケジュール Then s名称 = "短期利用"
                            End If

                        End If
                        d利用者日付別.サービス名称 = s名称
                        If UBound(m利用者日付別_全利用者List) <= iDims + 1 Then
                            ReDim Preserve m利用者日付別_全利用者List(UBound(m利用者日付別_全利用者List) + 5000)
                        End If
                        iDims += 1
                        m利用者日付別_全利用者List(iDims) = d利用者日付別
                    End If
                Next
                ReDim Preserve m利用者日付別_全利用者List(iDims)

                ' Sorted with cCashComparer by 利用者名カナ_生年月日.
                Array.Sort(m利用者日付別_全利用者List, New cCashComparer(Of c一覧_日常業務_日付別)(FCLib.en.ソート順.利用者名カナ_生年月日))
                Dim a日付 As c一覧_日常業務_月別表示_日付毎用() = New c一覧_日常業務_月別表示_日付毎用(31) {}
                ' The per-mode arrays are emptied, so only the current mode's list is filled and
                ' nothing from an earlier period remains.
                Me.m月別表示_日付毎用List = New c一覧_日常業務_月別表示_日付毎用(-1) {}
                Me.m月別表示_利用者毎_全利用者分List = New c一覧_日常業務_月別表示_利用者毎用(-1) {}
                Me.m月別表示_利用者毎_表示用List = New c一覧_日常業務_月別表示_利用者毎用(-1) {}

                If 0 = mPageNo OrElse 1 = mPageNo Then
                    ' Modes 0 and 1 list one row per record.
                    Me.Make初期データリスト(m利用者日付別_全利用者List)
                ElseIf 2 = mPageNo Then
                    ' Mode 2 puts codes in one bucket per day, indexed by the day number of the
                    ' service date. Each bucket counts distinct users and the slots of each code.
                    ' Non-empty buckets are then copied in index order.
                    For Each d As c付帯サービス設定と表示.c一覧_日常業務_日付別 In Me.m利用者日付別_全利用者List
                        Dim i日付 As Integer = d日付関係.日付D_Int(d.サービス日)
                        For Each s付帯サービスコード As String In d.付帯_サービスコードList
                            If "---" <> s付帯サービスコード Then
                                If a日付(i日付) Is Nothing Then
                                    a日付(i日付) = New c一覧_日常業務_月別表示_日付毎用
                                    a日付(i日付).サービス年月日 = DateJp.CDate(d日付関係.西暦YMD(d.サービス日))
                                End If
                                a日付(i日付).Add利用者(d.FK_利用者)
                                a日付(i日付).Add付帯サービス(s付帯サービスコード)
                            End If
                        Next
                    Next
                    Dim iDims2 As Integer = -1
                    For Each a As c一覧_日常業務_月別表示_日付毎用 In a日付
                        If Not a Is Nothing Then
                            iDims2 += 1
                            ReDim Preserve m月別表示_日付毎用List(iDims2)
                            Me.m月別表示_日付毎用List(iDims2) = a
                        End If
                    Next
                    Me.Make初期データリスト(Me.m月別表示_日付毎用List)
                ElseIf 3 = mPageNo Then
                    Dim l月別表示_利用者毎用 As New List(Of c一覧_日常業務_月別表示_利用者毎用)

                    For Each d As c付帯サービス設定と表示.c一覧_日常業務_日付別 In Me.m利用者日付別_全利用者List
                        ' Mode 3 merges each record into one entry per user, counting visits and
                        ' code slots.
                        c一覧_日常業務_月別表示_利用者毎用.Add利用者(l月別表示_利用者毎用, d.サービス日, d.FK_利用者, d.付帯_サービスコードList, d.更新キー)
                    Next
                    ReDim Me.m月別表示_利用者毎_全利用者分List(l月別表示_利用者毎用.Count - 1)
                    For i As Integer = 0 To l月別表示_利用者毎用.Count - 1
                        Me.m月別表示_利用者毎_全利用者分List(i) = l月別表示_利用者毎用(i)
                    Next

                    Me.Make初期データリスト(Me.m月別表示_利用者毎_全利用者分List)
                End If
                ' createRiyosyaList(False) lets callers that rebuild combos first refresh once
                ' afterwards.
                If isRefresh Then
                    refresh一覧()
                End If
                Me.IsUpdate = False
            End With
        End Using
    End Sub


    ''' <summary>
    ''' Fills a row's insurance fields from the card valid on the date in date対象年月日. A user without
    ''' a card number keeps these fields unset.
    ''' </summary>
    Public Overrides Sub SetData1行分(ByVal id As c一覧表示_データクラス)
        If id.利用者キャッシュデータ Is Nothing Then Exit Sub
        Dim hoken As cCashHokensyo = id.利用者キャッシュデータ.GetHokensyoInf(クライアントForm.date対象年月日._My日付, False, "")
        If "" <> hoken.HihoNo Then
            id.被保険者証データ = hoken
            id.要介護度 = hoken.Yokaigodo
            id.Dis要介護度 = hoken.Yokaigodo
            id.Chk予防 = hoken.IsYobo
            id.Chk事業対象 = hoken.IsJigyoTaisyo
        End If
    End Sub

    ''' <summary>
    ''' Reloads the base-class list unless mIsIgnoreRenew is set. All grid reloads in this class go
    ''' through here.
    ''' </summary>
    Private Sub refresh一覧()
        If mIsIgnoreRenew = False Then
            MyBase.Reload画面上のリスト(True)
        End If
    End Sub

    ''' <summary>
    ''' A user can be listed only if a card number exists for the date in date対象年月日, and the month
    ''' modes read that same control.
    ''' </summary>
    Public Overrides Function Is利用者_一覧リスト_登録可能(ByVal cr As cCashRiyosya) As Boolean
        Dim b As Boolean = True
        Dim hoken As cCashHokensyo = cr.GetHokensyoInf(クライアントForm.date対象年月日._My日付, False, "")
        If "" = hoken.HihoNo Then b = False
        Return b
    End Function
    ''' <summary>
    ''' Builds one grid row's cells at fixed pixel offsets for each mode: name, visits and amount
    ''' (modes 0 and 3), date and weekday (modes 1 and 2), user count and amount (mode 2),
    ''' per-column counts against the row total (modes 2 and 3), and time, service name and kinds
    ''' (modes 0 and 1). The row key is the user key in mode 3 and the record's 更新キー otherwise.
    ''' </summary>
    Public Overrides Sub Display1行分(ByRef cd As c一覧ComboData, id As c一覧表示_データクラス)
        If id.利用者キャッシュデータ Is Nothing Then Exit Sub
        If 3 = mPageNo Then
            cd = New c一覧ComboData(False, "", "", id.内部キー_FK_利用者)
        Else
            cd = New c一覧ComboData(False, "", "", id.内部キー_更新キー)
        End If
        Dim iLeft As Integer
        Dim c変更可能 As Color = Color.Black
        Dim c変更不可 As Color = Color.Black
        iLeft = 2

        If 0 = mPageNo OrElse 3 = mPageNo Then
            ' 予防 and 事業対象 users are drawn in the colour from PropIni.Get介護予防_文字色.
            If id.被保険者証データ.IsYobo OrElse id.被保険者証データ.IsJigyoTaisyo Then
                c変更不可 = PropIni.Get介護予防_文字色()
            End If
            Create表示項目(cd, fc.s文字関係.Mid_半角文字数指定(id.Dis利用者名, 13, False), iLeft, c変更不可, False, False, 9)
            If 3 = mPageNo Then
                iLeft += 104
                Create表示項目(cd, fc.s文字関係.To文字列_半角文字数桁固定(id.表示用_利用回数, 3, False) & "回", iLeft, c変更可能, False, False, 9)
                iLeft = 231
                Create表示項目(cd, fc.s文字関係.To文字列_半角文字数桁固定("\" & Format(id.表示用_付帯サービス_行ごとの合計金額, "#,###,##0"), 9, False), iLeft, c変更可能, False, False, 9)

            End If

        End If
        If 1 = mPageNo OrElse 2 = mPageNo OrElse 3 = mPageNo Then
            If 1 = mPageNo OrElse 2 = mPageNo Then
                Create表示項目(cd, d日付関係.和暦MD(id.表示用_サービス日, False), iLeft, c変更可能, False, False, 9)
                Dim cv As Color = c変更可能
                Dim s曜日漢字 As String = Mid(d日付関係.曜日_String(id.表示用_サービス日), 1, 1)
                ' Saturdays and Sundays get their own colours, chosen from the first character of
                ' 曜日_String.
                If "土" = s曜日漢字 Then
                    cv = Color.FromArgb(70, 130, 180)
                ElseIf "日" = s曜日漢字 Then
                    cv = Color.FromArgb(255, 96, 96)
                End If
                iLeft += 50
                Create表示項目(cd, "(" & s曜日漢字 & ")", iLeft, cv, False, False, 9)
            End If

            If 2 = mPageNo Then
                iLeft += 55
                Create表示項目(cd, fc.s文字関係.To文字列_半角文字数桁固定(id.表示用_利用者件数, 3, False) & "名", iLeft, c変更可能, False, False, 9)
                iLeft = 232
                Create表示項目(cd, fc.s文字関係.To文字列_半角文字数桁固定("\" & Format(id.表示用_付帯サービス_行ごとの合計金額, "#,###,##0"), 9, False), iLeft, c変更可能, False, False, 9)
            End If

            If 2 = mPageNo OrElse 3 = mPageNo Then
                Dim n件数合計 As Integer = 0
                ' Count cells start 45 pixels right of the first combo and step one combo width
                ' plus 2, matching the columns above them.
                iLeft = mCmb介護保険サービス名称List(0).Left + 45
                For xx As Integer = 0 To mCmb介護保険サービス名称List.Length - 1
                    Dim s件数 As String = "---"
                    If mCmb介護保険サービス名称List(xx).SelectedItem Is Nothing = False Then
                        For ii As Integer = 0 To id.付帯_サービス_保険外コード.Length - 1
                            If id.付帯_サービス_保険外コード(ii) = CType(mCmb介護保険サービス名称List(xx).SelectedItem, cComboData).内部キー Then
                                s件数 = fc.s文字関係.To文字列_半角文字数桁固定(id.付帯_サービス_保険外件数(ii), 3, False) & "件"
                                n件数合計 += id.付帯_サービス_保険外件数(ii)
                                Exit For
                            End If
                        Next
                    End If
                    Create表示項目(cd, s件数, iLeft, c変更可能, False, False, 9)
                    iLeft += mCmb介護保険サービス名称List(0).Width + 2
                Next
                Dim c総件数色 As Color = c変更可能
                ' Visible column counts of 3 and 2 against a row total of 7 give n件数合計 5, so the
                ' total is drawn in the highlight colour.
                If n件数合計 <> id.表示用_付帯サービス_行ごとの合計件数 Then
                    c総件数色 = Color.FromArgb(&HC0, &H0, &H40)
                End If
                iLeft = 166
                Create表示項目(cd, fc.s文字関係.To文字列_半角文字数桁固定(id.表示用_付帯サービス_行ごとの合計件数, 3, False) & "件", iLeft, c総件数色, False, False, 9)

            End If
        End If

        If 0 = mPageNo OrElse 1 = mPageNo Then
            If 0 = mPageNo Then
                iLeft += 100
            Else
                iLeft += 50
            End If
            iLeft -= 10
            ' A time text containing both 00:00 and 23:59 is shown as a stay.
            If 0 < InStr(id.表示用_サービス開始_終了時間, "00:00") AndAlso 0 < InStr(id.表示用_サービス開始_終了時間, "23:59") Then
                Create表示項目(cd, "  (宿泊)  ", iLeft, c変更可能, False, False, 9)
            Else
                Create表示項目(cd, id.表示用_サービス開始_終了時間, iLeft, c変更可能, False, False, 9)
            End If
            Dim s表示用_サービス名称 As String = id.表示用_サービス名称
            If fc.Is小規模多機能版_認証済み Then
                If "" <> s表示用_サービス名称 Then
                    ' With the 小規模多機能 edition licensed, a trailing "・" on the service name is
                    ' removed for display.
                    If "・" = Mid(s表示用_サービス名称, Len(s表示用_サービス名称)) Then
                        s表示用_サービス名称 = Mid(s表示用_サービス名称, 1, Len(s表示用_サービス名称) - 1)
                    End If
                End If
            End If
            iLeft += 82
            Create表示項目(cd, fc.s文字関係.Mid_半角文字数指定(s表示用_サービス名称, 18, False), iLeft, c変更可能, False, False, 9)
            iLeft += 110
            Create表示項目(cd, "(" & id.表示用_サービス種類数 & ")", iLeft, c変更可能, False, False, 9)

            Dim ip As My一覧SelectList_日常業務_付帯 = クライアントForm.My一覧SelectList_日常業務_付帯1
            Dim iMyGrad行頭Index As Integer = Math.Max(0, ip.My一覧SelectList1._My行頭Index)
            For j As Integer = 0 To m利用者日付別_画面表示用List.Length - 1
                Dim r As c一覧_日常業務_日付別 = Me.m利用者日付別_画面表示用List(j)
                If r.更新キー = id.内部キー_更新キー Then
                    Dim i行位置 As Integer = j - iMyGrad行頭Index
                    If 0 <= i行位置 AndAlso i行位置 <= ip.My一覧SelectList1.MyGradSelectList1._My行数 - 1 Then
                        iLeft = 2000
                        For ik As Integer = 0 To m一行当りのボタン数 - 1
                            Create表示項目(cd, Me.m利用者日付別_画面表示用List(i行位置).付帯_サービスコードList(ik), iLeft, Color.Black, False, False, 9)
                            iLeft += 50
                        Next
                    End If
                    Exit For

                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Mode 2 opts out of the 居宅/予防 check, because Renew表示用リストBy条件一致 applies Option居宅予防 itself when
    ''' it builds day buckets.
    ''' </summary>
    Public Overrides Function Is居宅と予防の判定あり() As Boolean
        Return 2 <> mPageNo
    End Function
    ''' <summary>
    ''' Runs after the base class chooses the displayed rows. Modes 0, 1 and 3 map those rows back
    ''' to records or month entries by 更新キー. Mode 2 rebuilds the day buckets with the Option居宅予防
    ''' filter. All modes then recompute the totals and refill cmb付帯サービス一覧 with every code in use.
    ''' </summary>
    Public Overrides Sub Renew表示用リストBy条件一致()
        MyBase.Renew表示用リストBy条件一致()

        If 0 = mPageNo OrElse 1 = mPageNo Then
            ReDim Me.m利用者日付別_画面表示用List(表示データリスト.Count - 1)
            Dim iDims As Integer = -1
            For Each c As c一覧表示_データクラス In 表示データリスト
                For Each c利用者日付別 As c一覧_日常業務_日付別 In Me.m利用者日付別_全利用者List
                    If c利用者日付別.更新キー = c.内部キー_更新キー Then
                        iDims += 1
                        Me.m利用者日付別_画面表示用List(iDims) = c利用者日付別
                        Exit For
                    End If
                Next
            Next

            ' Trimmed to the records matched. Display rows with no matching record are left out.
            ReDim Preserve Me.m利用者日付別_画面表示用List(iDims)
        ElseIf 2 = mPageNo Then
            Dim a日付 As c一覧_日常業務_月別表示_日付毎用() = New c一覧_日常業務_月別表示_日付毎用(31) {}
            For Each d As c付帯サービス設定と表示.c一覧_日常業務_日付別 In Me.m利用者日付別_全利用者List
                Dim i日付 As Integer = d日付関係.日付D_Int(d.サービス日)
                For Each s付帯サービスコード As String In d.付帯_サービスコードList
                    ' Option居宅予防 1 drops 予防 and 事業対象 users, 2 keeps only them, and 0 keeps
                    ' everyone.
                    If 0 <> Me.Option居宅予防 Then
                        If (d.保険証情報.IsYobo OrElse d.保険証情報.IsJigyoTaisyo) AndAlso 1 = Me.Option居宅予防 Then Continue For
                        If d.保険証情報.IsYobo = False AndAlso d.保険証情報.IsJigyoTaisyo = False AndAlso 2 = Me.Option居宅予防 Then Continue For
                    End If
                    If "---" <> s付帯サービスコード Then
                        If a日付(i日付) Is Nothing Then
                            a日付(i日付) = New c一覧_日常業務_月別表示_日付毎用
                            a日付(i日付).サービス年月日 = DateJp.CDate(d日付関係.西暦YMD(d.サービス日))
                        End If
                        a日付(i日付).Add利用者(d.FK_利用者)
                        a日付(i日付).Add付帯サービス(s付帯サービスコード)
                    End If
                Next
            Next
            Dim iDims2 As Integer = -1
            For Each a As c一覧_日常業務_月別表示_日付毎用 In a日付
                If Not a Is Nothing Then
                    iDims2 += 1
                    ReDim Preserve m月別表示_日付毎用List(iDims2)
                    Me.m月別表示_日付毎用List(iDims2) = a
                End If
            Next
            ' The rebuilt buckets go back to Make初期データリスト, and the base selection runs again on
            ' them.
            Me.Make初期データリスト(Me.m月別表示_日付毎用List)
            MyBase.Renew表示用リストBy条件一致()

        ElseIf 3 = mPageNo Then
            ReDim Me.m月別表示_利用者毎_表示用List(表示データリスト.Count - 1)
            Dim iDims As Integer = -1
            For Each c As c一覧表示_データクラス In 表示データリスト
                For Each d As c一覧_日常業務_月別表示_利用者毎用 In Me.m月別表示_利用者毎_全利用者分List
                    If d.更新キー = c.内部キー_更新キー Then
                        iDims += 1
                        Me.m月別表示_利用者毎_表示用List(iDims) = d
                        Exit For
                    End If
                Next
            Next

            ReDim Preserve m月別表示_利用者毎_表示用List(iDims)
        End If

        With クライアントForm
            .My一覧SelectList_日常業務_付帯1._ShowAllButton(False)
            Me.show合計_金額と件数()

            ' Collects up to 301 distinct codes from all loaded records, in the order first seen.
            Dim s選択済み保険外Joho As String() = New String(300) {}

            For Each c利用者日付別 As c付帯サービス設定と表示.c一覧_日常業務_日付別 In Me.m利用者日付別_全利用者List
                For i保険 As Integer = 0 To c利用者日付別.付帯_サービスコードList.Length - 1
                    If "---" = c利用者日付別.付帯_サービスコードList(i保険) Then Continue For
                    For jj As Integer = 0 To s選択済み保険外Joho.Length - 1
                        If c利用者日付別.付帯_サービスコードList(i保険) = s選択済み保険外Joho(jj) Then
                            Exit For
                        ElseIf "" = s選択済み保険外Joho(jj) Then
                            s選択済み保険外Joho(jj) = c利用者日付別.付帯_サービスコードList(i保険)
                            Exit For
                        End If
                    Next
                Next
            Next

            With .cmb付帯サービス一覧
                .BeginUpdate()
                With .Items
                    .Clear()
                    For ii As Integer = 0 To s選択済み保険外Joho.Length - 1
                        If "" = s選択済み保険外Joho(ii) Then Exit For
                        Dim 保険外 As cデータ_登録_保険外サービスBase = Nothing
                        If Me._p対象年月 >= 201910 Then
                            保険外 = mCashManager.Get保険外サービス情報_201910(s選択済み保険外Joho(ii))
                        Else
                            保険外 = mCashManager.Get保険外サービス情報(s選択済み保険外Joho(ii))
                        End If
                        If "" <> 保険外.課金コード Then
                            .Add(保険外.課金コード & " " & 保険外.課金名称)
                        End If
                    Next
                End With
                .EndUpdate()
                .BringToFront()
            End With

        End With
    End Sub
    ''' <summary>
    ''' For each column, the count is the number of displayed slots holding its code (modes 0 and 1)
    ''' or the sum of the bucket counts (modes 2 and 3), and the amount is unit price × count. A
    ''' column at 300 yen with 4 slots shows 計 1,200 円 and 計 4 件. The overall labels are computed
    ''' separately.
    ''' </summary>
    Private Sub show合計_金額と件数()
        Dim s対象 As String

        Dim i総合計金額 As Integer = 0
        Dim i件数合計 As Integer = 0
        ' Rebuilt to the column count on every call, so counts start at 0.
        ReDim m付帯サービス件数List(UBound(m選択済み_介護保険サービスコードList))
        ReDim m付帯サービス単価List(UBound(m選択済み_介護保険サービスコードList))

        For i As Integer = 0 To m選択済み_介護保険サービスコードList.Length - 1
            If "---" = m選択済み_介護保険サービスコードList(i) Then
            Else
                Dim r As cデータ_登録_保険外サービスBase = Nothing
                If Me._p対象年月 >= 201910 Then
                    r = mCashManager.Get保険外サービス情報_201910(m選択済み_介護保険サービスコードList(i))
                Else
                    r = mCashManager.Get保険外サービス情報(m選択済み_介護保険サービスコードList(i))
                End If
                If "" <> r.課金コード Then
                    Me.m付帯サービス単価List(i) = r.金額
                    If 0 = mPageNo OrElse 1 = mPageNo Then
                        For ii As Integer = 0 To Me.m利用者日付別_画面表示用List.Length - 1
                            For iii As Integer = 0 To Me.m利用者日付別_画面表示用List(ii).付帯_サービスコードList.Length - 1
                                If r.課金コード = Me.m利用者日付別_画面表示用List(ii).付帯_サービスコードList(iii) Then
                                    Me.m付帯サービス件数List(i) += 1
                                End If
                            Next
                        Next
                    ElseIf 2 = mPageNo Then
                        For ii As Integer = 0 To Me.m月別表示_日付毎用List.Length - 1
                            For iii As Integer = 0 To Me.m月別表示_日付毎用List(ii).付帯サービスリスト.Count - 1
                                If r.課金コード = Me.m月別表示_日付毎用List(ii).付帯サービスリスト(iii) Then
                                    Me.m付帯サービス件数List(i) += Me.m月別表示_日付毎用List(ii).付帯サービス件数(iii)
                                End If
                            Next
                        Next
                    ElseIf 3 = mPageNo Then
                        For ii As Integer = 0 To Me.m月別表示_利用者毎_表示用List.Length - 1
                            For iii As Integer = 0 To Me.m月別表示_利用者毎_表示用List(ii).付帯サービスリスト.Count - 1
                                If r.課金コード = Me.m月別表示_利用者毎_表示用List(ii).付帯サービスリスト(iii) Then
                                    Me.m付帯サービス件数List(i) += Me.m月別表示_利用者毎_表示用List(ii).付帯サービス件数(iii)
                                End If
                            Next
                        Next
                    End If
                End If
            End If
        Next


        For i As Integer = 0 To m合計金額List.Length - 1
            If "---" = m選択済み_介護保険サービスコードList(i) Then
                m合計金額List(i).Text = ""
                m合計件数List(i).Text = ""
            Else
                i総合計金額 += Me.m付帯サービス単価List(i) * Me.m付帯サービス件数List(i)
                m合計金額List(i).Text = "計 " & Format(Me.m付帯サービス単価List(i) * Me.m付帯サービス件数List(i), "###,##0") & " 円"
                m合計件数List(i).Text = "計 " & Format(Me.m付帯サービス件数List(i), "##0") & " 件"
            End If
        Next

        ' The overall totals cover every code in the displayed data, including codes not chosen in
        ' any column.
        Dim r2 As cデータ_登録_保険外サービスBase
        i総合計金額 = 0
        i件数合計 = 0
        If 0 = mPageNo OrElse 1 = mPageNo Then
            For i As Integer = 0 To Me.m利用者日付別_画面表示用List.Length - 1
                For ii As Integer = 0 To Me.m利用者日付別_画面表示用List(i).付帯_サービスコードList.Length - 1
                    If "---" = Me.m利用者日付別_画面表示用List(i).付帯_サービスコードList(ii) Then Continue For
                    r2 = Nothing
                    If Me._p対象年月 >= 201910 Then
                        r2 = mCashManager.Get保険外サービス情報_201910(Me.m利用者日付別_画面表示用List(i).付帯_サービスコードList(ii))
                    Else
                        r2 = mCashManager.Get保険外サービス情報(Me.m利用者日付別_画面表示用List(i).付帯_サービスコードList(ii))
                    End If
                    If "" <> r2.課金コード Then
                        i総合計金額 += r2.金額
                        i件数合計 += 1
                    End If
                Next
            Next
        ElseIf 2 = mPageNo Then
            Dim i件数 As Integer
            Dim i金額 As Integer
            For i As Integer = 0 To Me.m月別表示_日付毎用List.Length - 1
                i金額 = 0
                i件数 = 0
                ' Each day bucket supplies its own count and amount.
                Me.m月別表示_日付毎用List(i).Calc日付単位の合計(i件数, i金額)
                i総合計金額 += i金額
                i件数合計 += i件数
            Next
        ElseIf 3 = mPageNo Then
            Dim i件数 As Integer
            Dim i金額 As Integer
            For i As Integer = 0 To Me.m月別表示_利用者毎_表示用List.Length - 1
                i金額 = 0
                i件数 = 0
                Me.m月別表示_利用者毎_表示用List(i).Calc利用者単位の合計(i件数, i金額)
                i総合計金額 += i金額
                i件数合計 += i件数
            Next
        End If
        ' The label reads 対象日 in mode 0 and 対象月 in the month modes.
        s対象 = "対象日"
        If 1 = mPageNo OrElse 2 = mPageNo OrElse 3 = mPageNo Then
            s対象 = "対象月"
        End If
        クライアントForm.lbl画面別_対象XX件数.Text = s対象 & "件数 " & Format(i件数合計, "#,##0") & " 件"
        クライアントForm.lbl画面別_対象XX合計.Text = s対象 & "合計 " & Format(i総合計金額, "###,###,##0") & " 円"
    End Sub
    ''' <summary>
    ''' Under mLock, opens the displayed records by 更新キー. Each record whose slots differ from its
    ''' stored 課金情報_リスト gets that field rewritten and an old→new entry appended to ログ更新情報. On
    ''' success the lock is released, on an exception it is cancelled and the error logged, and
    ''' SetForm保存ボタン(False) runs either way.
    ''' </summary>
    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        Dim ado As cAdo = mLock.LockDB()
        Dim bOK As Boolean = False
        Try
            With ado
                Dim sc As New cSqlString
                For Each c利用者日付別 As c一覧_日常業務_日付別 In Me.m利用者日付別_画面表示用List
                    sc.Add(c利用者日付別.更新キー, "'", ",", "")
                Next
                ' The 更新キー list limits the update recordset to the displayed records.
                .GetRs_Update("T_実績管理_居宅_月間", sc.Text("更新キー", False, False))

                Do Until .EOF
                    Dim b As Boolean = False
                    Dim s更新キー As String = .GetString("更新キー")
                    For Each c利用者日付別 As c一覧_日常業務_日付別 In Me.m利用者日付別_画面表示用List
                        If s更新キー = c利用者日付別.更新キー Then
                            Dim s課金 As String = .GetString("課金情報_リスト")
                            Dim arr() As String = Split(Replace(s課金, "&r_", vbCr), vbCr)
                            arr = fc.s文字関係.RedimPreserve(arr, 8)


                            For i As Integer = 0 To arr.Length - 1
                                Dim arr1() As String = Split(arr(i), vbTab)
                                arr1 = fc.s文字関係.RedimPreserve(arr1, 1)
                                If "---" = c利用者日付別.付帯_サービスコードList(i) AndAlso "" <> arr1(1) Then
                                    b = True : Exit For
                                ElseIf "---" <> c利用者日付別.付帯_サービスコードList(i) AndAlso c利用者日付別.付帯_サービスコードList(i) <> arr1(1) Then
                                    b = True : Exit For
                                End If
                            Next
                            ' Unchanged records are not written, so their log entry is not
                            ' touched.
                            If b Then
                                Dim s新課金 As String = ""
                                For i As Integer = 0 To arr.Length - 1
                                    Dim arr1() As String = Split(arr(i), vbTab)
                                    arr1 = fc.s文字関係.RedimPreserve(arr1, 1)
                                    ' An empty slot writes a bare tab line. A code keeps the old
                                    ' line's field 0 and puts the code in field 1.
                                    If c利用者日付別.付帯_サービスコードList.Length - 1 < i OrElse "---" = c利用者日付別.付帯_サービスコードList(i) Then
                                        s新課金 &= vbTab & vbCr
                                    Else
                                        s新課金 &= arr1(0) & vbTab & c利用者日付別.付帯_サービスコードList(i) & vbCr
                                    End If
                                Next
                                .SetString("課金情報_リスト", s新課金)

                                Dim ログ更新情報 As String = .GetString("ログ更新情報")
                                Dim str追加分 As String
                                ' The log keeps the whole old and new field text.
                                str追加分 = "課金:" & s課金 & "→" & s新課金
                                .SetString("ログ更新情報", cデータ_基本.f_Appendログ更新情報_ログ内容はString型(ログ更新情報, str追加分))
                                .Update()
                            End If
                        End If


                    Next

                    .MoveNext()
                Loop
            End With
            bOK = True
        Catch ex As Exception
            PropLog.ErrCatchMsg = ex.Message & vbCr & ex.StackTrace
        Finally
            If bOK = False Then
                mLock.CancelLockDB(ado)
            Else
                mLock.UnLockDB(ado, "", Nothing)
            End If
            If bOK = False Then
                PropLog.ExceptionLog("日常業務（日付別）:データ保存")
            End If
        End Try
        SetForm保存ボタン(False)
        Return bOK
    End Function
    ''' <summary>
    ''' Stores the column codes, joined by commas, in M_履歴 under the item name prefix_userKey. If no
    ''' row exists, a new one with a GUID 更新キー is appended. An empty user key writes nothing.
    ''' </summary>
    Public Shared Sub Save利用者別ヒストリ(ByVal iPrefix As String, ByVal iFK_利用者 As String, ByVal iコンボList() As String)
        If "" = iFK_利用者 Then
        Else
            Dim a As cAdo = fc.AdoObj_Upd
            Dim s As String = ""
            With a
                Dim iItem名 As String = iPrefix & "_" & iFK_利用者
                .GetRs_Update("M_履歴", String.Format("[項目名] = '{0}'", Replace(iItem名, "'", "''")))
                If .EOF Then
                    .Append()
                    .SetString("更新キー", System.Guid.NewGuid.ToString)
                End If
                .SetString("項目名", iItem名)
                .SetInt("登録Seq番号", 0)
                Dim sc As New cSqlString
                For Each s値 As String In iコンボList
                    sc.Add(s値, "", ",", "")
                Next
                .SetString("値", sc.Text("", False, True))
                .Update()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Reads the same M_履歴 row and splits its value on commas into iコンボList. With no row the passed
    ''' array is left as it was, so callers size it first. The array that comes back may be longer
    ''' or shorter than six.
    ''' </summary>
    Public Shared Sub Load利用者別ヒストリ(ByVal iPrefix As String, ByVal iFK_利用者 As String, ByRef iコンボList() As String)
        Dim a As cAdo = fc.AdoObj_Seq
        Dim s As String = ""
        With a
            Dim iItem名 As String = iPrefix & "_" & iFK_利用者
            .GetRs_SelectAll("M_履歴", String.Format("[項目名] = '{0}'", Replace(iItem名, "'", "''")), "")
            If .EOF Then
            Else
                Dim str値Array() As String = Split(.GetDecodeString("値"), ",")
                ReDim iコンボList(UBound(str値Array))
                Array.Copy(str値Array, iコンボList, str値Array.Length)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Only mode 1 shows the shared user list.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        If 1 = mPageNo Then
            Return en.XXリスト表示.利用者情報リスト
        Else
            Return en.XXリスト表示.リスト表示なし
        End If
    End Function

    ''' <summary>
    ''' The licensed editions always use type 77 or 73. Otherwise the number selected on the type
    ''' button is used.
    ''' </summary>
    Private Function f_get選択中_サービス種類() As Integer
        If fc_.Is複合型サービス版_認証済み Then
            Return 77
        ElseIf fc.Is小規模多機能版_認証済み Then
            Return 73
        Else
            Return クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類
        End If
    End Function

    ''' <summary>
    ''' Builds print pages for the current mode from the same arrays and per-column totals the
    ''' screen shows, then opens the landscape preview over all pages.
    ''' </summary>
    Public Overrides Function InvokePrintData() As Boolean
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
        Dim ipre As New c印刷プレビュー(FCLib.en.印刷_方向.横, "付帯サービス一覧表")
        Dim bOK As Boolean
        Dim iPrintWidth As Integer = m印刷処理.PrintableSize.Width

        Dim s分類 As String = CType(クライアントForm.cmb分類.SelectedItem, cComboData).内部キー

        Dim iサービス種類 As Integer = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類
        ' When a type is selected in a licensed edition, the title uses 77 or 73 like
        ' f_get選択中_サービス種類.
        If 0 < iサービス種類 Then
            If fc_.Is複合型サービス版_認証済み Then
                iサービス種類 = 77
            ElseIf fc.Is小規模多機能版_認証済み Then
                iサービス種類 = 73
            End If
        End If

        If 0 = mPageNo Then
            Print利用者日付別(mPageNo, iPrintWidth, s分類, クライアントForm.date対象年月日._My日付, iサービス種類,
          Me.m選択済み_介護保険サービスコードList, Me.m付帯サービス単価List, Me.m付帯サービス件数List, Me.m利用者日付別_画面表示用List)
        ElseIf 1 = mPageNo Then
            Print利用者基準年月別(mPageNo, iPrintWidth, s分類, d日付関係.和暦YM(mFirstCare_共通情報.Selected付帯サービス_基準年月日, False), mFirstCare_共通情報.Selected利用者Key, iサービス種類,
                          Me.m選択済み_介護保険サービスコードList, Me.m付帯サービス単価List, Me.m付帯サービス件数List, Me.m利用者日付別_画面表示用List)
        ElseIf 2 = mPageNo Then
            Print月別表示日付毎(mPageNo, iPrintWidth, s分類, d日付関係.和暦YM(mFirstCare_共通情報.Selected付帯サービス_基準年月日, False), mFirstCare_共通情報.Selected利用者Key, iサービス種類,
                          Me.m選択済み_介護保険サービスコードList, Me.m付帯サービス単価List, Me.m付帯サービス件数List, Me.m月別表示_日付毎用List)
        ElseIf 3 = mPageNo Then
            Print月別表示利用者毎(mPageNo, iPrintWidth, s分類, d日付関係.和暦YM(mFirstCare_共通情報.Selected付帯サービス_基準年月日, False), mFirstCare_共通情報.Selected利用者Key, iサービス種類,
                          Me.m選択済み_介護保険サービスコードList, Me.m付帯サービス単価List, Me.m付帯サービス件数List, Me.m月別表示_利用者毎_表示用List)
        End If
        ipre.Show(0, m印刷処理.PrintDataListOfList.Count - 1)

        Return bOK
    End Function
    ''' <summary>
    ''' Prints 30 records per page. A page starts with PrintHeader and is closed by its 30th row,
    ''' and the footer goes on the last page list, which is added after the loop. For example, 65
    ''' records give pages of 30, 30 and 5 with the footer on the third.
    ''' </summary>
    Private Sub Print利用者日付別(ByVal PageNo As Integer, ByVal PrintWidth As Integer, ByVal Selected分類 As String,
                               ByVal d対象年月日 As Date, ByVal Selectedサービス種類 As Integer,
                               ByVal mSelected付帯サービスコードList() As String, ByVal mSelected付帯サービス単価List() As Integer,
                               ByVal mSelected付帯サービス件数List() As Integer, ByVal m利用者List() As c一覧_日常業務_日付別)

        Dim PrintDataList As New List(Of c印刷_Cell)
        m対象日数合計金額 = 0
        m対象日数合計件数 = 0
        Dim iCount As Integer = 1
        Dim sv As Integer
        Dim page As Integer
        For i As Integer = 0 To m利用者List.Length - 1
            If iCount = 1 Then
                page += 1 : sv = 0

                PrintDataList = New List(Of c印刷_Cell)
                PrintHeader(PageNo, sv, PrintDataList, PrintWidth, Selected分類, d対象年月日, Selectedサービス種類, "", "",
                        mSelected付帯サービスコードList, page)
                PrintBody利用者日付別(i + 1, sv, PrintDataList, PrintWidth, m利用者List(i), mSelected付帯サービスコードList)
            ElseIf iCount = 30 Then
                PrintBody利用者日付別(i + 1, sv, PrintDataList, PrintWidth, m利用者List(i), mSelected付帯サービスコードList)
                m印刷処理.PrintDataListOfList.Add(PrintDataList)
                iCount = 0
            Else
                PrintBody利用者日付別(i + 1, sv, PrintDataList, PrintWidth, m利用者List(i), mSelected付帯サービスコードList)
            End If
            iCount += 1
        Next
        If 0 <> m利用者List.Length Then
            PrintFooter利用者日付別(sv, PrintDataList, PrintWidth, m利用者List.Length, mSelected付帯サービスコードList, mSelected付帯サービス件数List)
            m印刷処理.PrintDataListOfList.Add(PrintDataList)
        End If
    End Sub
    ''' <summary>
    ''' "---" and "" both count as no code.
    ''' </summary>
    Private Function Is付帯サービスコード存在(iCode As String) As Boolean
        If iCode = "---" Or iCode = "" Then Return False Else Return True
    End Function
    ''' <summary>
    ''' Adds the header cells: print date and page number on the right; category and day or user
    ''' name on the left; the month in modes 1 to 3; the title and mode name; and the column
    ''' headings for the mode. Each of the six columns with a code gets its name, split over two
    ''' lines when longer than six characters, and its price. RefTop is set below the headings for
    ''' the body rows.
    ''' </summary>
    Private Sub PrintHeader(ByVal PageNo As Integer, ByRef RefTop As Integer, ByVal PrintDataList As List(Of c印刷_Cell),
                            ByVal PrintWidth As Integer, ByVal Selected分類 As String, ByVal d対象年月日 As Date, ByVal Selectedサービス種類 As Integer,
                            ByVal Selected利用者名 As String, ByVal Selected基準年月 As String,
                            ByVal mSelected付帯サービスコードList() As String, ByVal ページ番号 As Integer)
        Dim sv As Integer
        Dim d As c印刷_Cell
        Dim arr1(0) As String
        Dim clnA As System.Drawing.Color = mBrivariaModule.mPrintBackColor_Gray
        Dim iサービスTop As Integer
        Dim str家族氏名cd As String = ""
        Dim st左 As String = ""
        Dim st右 As String = ""
        Dim c As New c印刷_Cell
        PrintDataList.Add(c)

        With c
            .NoFrame = True
            .Text1 = "印刷：" & fc.d日付関係.和暦YMD(Now, False)
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右揃え
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .left = PrintWidth
            .top = 0
            iサービスTop = .top
            .width = 0
            .height = 40
        End With
        d = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With d
            .top += 10
            .Text1 = ページ番号 & "ページ"
        End With
        c = New c印刷_Cell
        PrintDataList.Add(c)
        With c
            .Text1 = "分類：" & Selected分類
            .FontName = "ＭＳ ゴシック" : .Fontsize = 9
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左揃え
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .left = 0
            .top = iサービスTop
            .width = 0 : .height = 40
        End With
        d = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With d
            If 0 = mPageNo Then
                .Text1 = d日付関係.和暦YMD(d対象年月日, False) & "：" & d日付関係.曜日_String(d対象年月日)
            ElseIf 1 = mPageNo Then
                .Text1 = "利用者名：" & mCashManager.Get利用者情報(Selected利用者名).simei
            End If
        End With
        If 1 <= mPageNo Then
            d = d.CellCopy(d, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
            With d
                .left += 500
                .Text1 = Selected基準年月
            End With
        End If

        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            .Fontsize = 9
            .FontBold = False : .FontColor = Color.Black
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左揃え
            .left = 1110 : .width = PrintWidth - .left
            .height = 40

        End With


        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .Text1 = c請求_基本.Getサービス種類名称(Selectedサービス種類, en.Getサービス種類名称_オプション.番号なし, False) & " 利用者付帯サービス一覧表"
            ' Option居宅予防 2 puts 介護予防 in front of the title.
            If Option居宅予防 = 2 Then .Text1 = "介護予防" & .Text1
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央

            .NoFrame = True
            .left = 0 : .width = PrintWidth
            .height = 50
        End With


        d = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_上, 1)
        With d
            .Fontsize = 10
            .FontBold = False

            .left += 1000
            If 0 = mPageNo Then
                .Text1 = "（日付別設定：全利用者）"
            ElseIf 1 = mPageNo Then
                .Text1 = "（利用者別設定：基準年月）"
            ElseIf 2 = mPageNo Then
                .Text1 = "（月別表示：日付毎）"
            ElseIf 3 = mPageNo Then
                .Text1 = "（月別表示：利用者毎）"
            End If

        End With

        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c
            .BackColor = clnA : .NoFrame = True
            .left = sv
            .height = 20 : .width = PrintWidth
        End With
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c
            .top += 30
            .left += 50 : .Fontsize = 10 : .FontBold = False
            .BackColor = Color.White
            If 0 = mPageNo Or 3 = mPageNo Then
                .Text1 = "利用者氏名"
            ElseIf 1 = mPageNo Or 2 = mPageNo Then
                .Text1 = "月日"
            End If
            .width = 240 : .height = 40
        End With


        If 0 = mPageNo Or 1 = mPageNo Then
            c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
            With c
                .Text1 = "開始-終了"
            End With
            c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
            With c
                .Text1 = "介護保険サービス名称"
                .width = 450
            End With
            c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
            With c
                .Text1 = "種類数"
                .width = 150
            End With
            c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
            With c
                .Text1 = "金額"
                .width = 150
            End With
        ElseIf 2 = mPageNo Or 3 = mPageNo Then
            c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
            With c
                If 2 = mPageNo Then
                    .Text1 = "利用者数"
                ElseIf 3 = mPageNo Then
                    .Text1 = "利用回数"
                End If
                .width = 200
            End With
            c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
            With c
                .Text1 = "件数※"
            End With
            c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
            With c
                .Text1 = "種類数"
                .width = 220
            End With
            c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
            With c
                .Text1 = "金額"
                .width = 150
            End With

        End If
        For kk As Integer = 0 To 5
            c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
            If Is付帯サービスコード存在(mSelected付帯サービスコードList(kk)) Then
                Dim r As cデータ_登録_保険外サービスBase = Nothing
                If Me._p対象年月 >= 201910 Then
                    r = mCashManager.Get保険外サービス情報_201910(mSelected付帯サービスコードList(kk))
                Else
                    r = mCashManager.Get保険外サービス情報(mSelected付帯サービスコードList(kk))
                End If
                With c
                    .NoFrame = True
                    If r.課金名称 IsNot Nothing AndAlso r.課金名称.Length > 6 Then

                        ' Names longer than six characters are split into lines, and the second
                        ' and third entries of the result are printed in a smaller font.
                        Dim arr() As String = m印刷処理.MakeSentence(r.課金名称, 6, vbCrLf, False)
                        ReDim Preserve arr(2)
                        .Fontsize = 8
                        .Text1 = arr(1)
                        .Text2 = arr(2)
                    Else
                        .Fontsize = 10
                        .Text1 = r.課金名称
                    End If
                    .width = 250
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                End With
                d = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
                With d
                    .Text1 = "(\" & Format(r.金額, "#,##0") & ")"
                End With
            End If
        Next
        ' Body rows start 40 units below the last heading cell.
        RefTop = c.top + c.height + 40

        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c
            .left = 0
            .AttrLine = True
            .top = RefTop
            .width = PrintWidth : .height = 0
        End With
    End Sub

    ''' <summary>
    ''' Prints one record row: serial number, user name, time or stay mark, service name, distinct
    ''' kinds, row amount, a 該当 mark per column with the count when above one, and a separator line.
    ''' It adds the row's amount and slot count to the mode 0 footer totals. Slots A, A, B with A at
    ''' 200 and B at 500 give 2 種, \900 and 該当(2) under A.
    ''' </summary>
    Private Sub PrintBody利用者日付別(ByVal 通しNo As Integer, ByRef RefTop As Integer, ByVal PrintDataList As List(Of c印刷_Cell),
                            ByVal PrintWidth As Integer, i利用者データ As c一覧_日常業務_日付別, ByVal mSelected付帯サービスコードList() As String)

        Dim i総数 As Integer
        Dim i付帯サービス行数 As Integer

        Dim c As New c印刷_Cell
        PrintDataList.Add(c)
        Dim d As c印刷_Cell
        Dim i付帯サービス件数 As Integer
        With c
            .top = RefTop : .AttrLine = False : .NoFrame = True : .height = 45 : .width = 80
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .Text1 = 通しNo
        End With
        RefTop = c.top + c.height
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左揃え
            .Text1 = i利用者データ.cr.simei : .width = 250
        End With


        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)

        With c
            ' Contents containing 宿泊 or 短期 print as （宿泊） instead of times.
            If 0 < InStr(i利用者データ.訪問介護_介護内容区分, "宿泊") OrElse 0 < InStr(i利用者データ.訪問介護_介護内容区分, "短期") Then
                .Text1 = "（宿泊）" : .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            Else
                .Text1 = サービス日付String(i利用者データ)
            End If
            .width = 240
        End With

        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左揃え
            .Text1 = fc.s文字関係.Mid_半角文字数指定(i利用者データ.サービス名称, 26, True)
            .width = 450
        End With
        i付帯サービス件数 = 0
        i付帯サービス行数 = 0
        For Each b As String In i利用者データ.付帯_サービスコードList
            If b <> "---" Then
                i付帯サービス件数 += 1
                If _p対象年月 >= 201910 Then
                    i付帯サービス行数 += mCashManager.Get保険外サービス情報_201910(b).金額
                Else
                    i付帯サービス行数 += mCashManager.Get保険外サービス情報(b).金額
                End If
            End If
        Next
        m対象日数合計金額 += i付帯サービス行数
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            If 0 <> i付帯サービス件数 Then
                .Text1 = Get付帯サービス種類数(i利用者データ.付帯_サービスコードList) & " 種"
            End If
            .width = 90
        End With
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右揃え : .width = 170
        End With

        d = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_上, 1)
        With d
            .width = 140
            If 0 <> i付帯サービス行数 Then
                .Text1 = "\" & fc.s文字関係.To文字列_半角文字数桁固定(Format(i付帯サービス行数, "#,##0"), 6, False)
            End If
        End With
        For h As Integer = 0 To 5
            c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
            Dim b_have As Boolean = False : Dim i_number As Integer
            With c
                .NoFrame = True
                i_number = 0
                For Each b As String In i利用者データ.付帯_サービスコードList
                    If b <> "---" Then
                        If b = mSelected付帯サービスコードList(h) Then
                            b_have = True : i_number = Get付帯サービス個数(b, i利用者データ.付帯_サービスコードList)
                        End If
                    End If
                Next
                If b_have Then
                    .Text1 = "該当"
                    If i_number > 1 Then .Text1 &= String.Format("({0})", i_number)
                Else
                    .Text1 = ""
                End If
                .width = 250 : .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            End With
        Next
        i総数 = 0
        For Each b As String In i利用者データ.付帯_サービスコードList
            If b <> "---" Then
                i総数 += 1
            End If
        Next
        m対象日数合計件数 += i総数
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c
            .left = 0
            .AttrLine = True
            .width = PrintWidth : .height = 0
        End With
    End Sub
    ''' <summary>
    ''' Prints the user count, the summed slot and amount totals, the tax notes and, for each
    ''' column, its count and count × unit price. A count of 4 at 250 yen prints 4件 and 計 \1,000.
    ''' </summary>
    Private Sub PrintFooter利用者日付別(ByRef RefTop As Integer, ByVal PrintDataList As List(Of c印刷_Cell), ByVal PrintWidth As Integer, ByVal 利用者数 As Integer, mSelected付帯サービスコードList() As String, mSelected付帯サービス件数List() As Integer)
        Dim c As New c印刷_Cell
        PrintDataList.Add(c)
        Dim c2 As c印刷_Cell
        Dim t As Integer
        Dim ik As Integer
        With c
            .AttrLine = True : .top = RefTop
            .width = PrintWidth : .height = 0
        End With
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_上, 1)
        With c
            .top += 4
        End With
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c
            .AttrLine = False
            .NoFrame = True
            .left = 160
            .height = 45
            .width = 80
            .FontBold = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .Text1 = "利用者数：" & 利用者数 & "名"
        End With
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            .left = 800
            .Text1 = "合計："
        End With
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            .left = 1150
            .Text1 = m対象日数合計件数 & " 件"
        End With
        c2 = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c2
            .Text1 = "計 \ " & Format(m対象日数合計金額, "###,##0")
        End With
        c2 = c2.CellCopy(c2, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_上, 1)
        With c2
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左揃え
            .Text1 = "※金額は税込み価格で出力しています。"
            .left = 1750
            .width = PrintWidth : .top += 40
        End With
        c2 = c2.CellCopy(c2, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c2
            .Text1 = "　利用者請求計算結果とは税処理分の誤差が生じる場合があります。"
            .width = PrintWidth
        End With
        For kk As Integer = 0 To 5
            c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
            t = 0
            If Is付帯サービスコード存在(mSelected付帯サービスコードList(kk)) Then
                ik = 0
                If _p対象年月 >= 201910 Then
                    ik = mCashManager.Get保険外サービス情報_201910(mSelected付帯サービスコードList(kk)).金額
                Else
                    ik = mCashManager.Get保険外サービス情報(mSelected付帯サービスコードList(kk)).金額
                End If
                t = ik * mSelected付帯サービス件数List(kk)
            End If
            With c
                If kk = 0 Then .left = 1300
                If Is付帯サービスコード存在(mSelected付帯サービスコードList(kk)) And mSelected付帯サービス件数List(kk) <> 0 Then .Text1 = mSelected付帯サービス件数List(kk) & "件"
                .width = 250
            End With

            c2 = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
            With c2
                If Is付帯サービスコード存在(mSelected付帯サービスコードList(kk)) Then .Text1 = "計 \" & Format(t, "###,##0")
            End With


        Next

    End Sub
    ''' <summary>
    ''' Uses the same 30-row paging as mode 0, with one row per record of the selected user's month
    ''' and the month totals.
    ''' </summary>
    Private Sub Print利用者基準年月別(ByVal PageNo As Integer, ByVal PrintWidth As Integer, ByVal Selected分類 As String,
                       ByVal d基準年月 As String, ByVal selected利用者 As String, ByVal Selectedサービス種類 As Integer,
                               ByVal mSelected付帯サービスコードList() As String, ByVal mSelected付帯サービス単価List() As Integer,
                               ByVal mSelected付帯サービス件数List() As Integer, ByVal m利用者List() As c一覧_日常業務_日付別)
        Dim PrintDataList As New List(Of c印刷_Cell)
        m対象月合計金額 = 0
        m対象月合計件数 = 0
        Dim iCount As Integer = 1
        Dim sv As Integer
        Dim page As Integer
        For i As Integer = 0 To m利用者List.Length - 1
            If iCount = 1 Then
                page += 1 : sv = 0

                PrintDataList = New List(Of c印刷_Cell)
                PrintHeader(PageNo, sv, PrintDataList, PrintWidth, Selected分類, Nothing, Selectedサービス種類,
                        selected利用者, d基準年月, mSelected付帯サービスコードList, page)

                PrintBody利用者基準年月別(i + 1, sv, PrintDataList, PrintWidth, m利用者List(i), mSelected付帯サービスコードList)
            ElseIf iCount = 30 Then
                PrintBody利用者基準年月別(i + 1, sv, PrintDataList, PrintWidth, m利用者List(i), mSelected付帯サービスコードList)
                m印刷処理.PrintDataListOfList.Add(PrintDataList)
                iCount = 0
            Else
                PrintBody利用者基準年月別(i + 1, sv, PrintDataList, PrintWidth, m利用者List(i), mSelected付帯サービスコードList)
            End If
            iCount += 1
        Next
        If 0 <> m利用者List.Length Then
            PrintFooter利用者基準年月別(sv, PrintDataList, PrintWidth, m利用者List.Length, mSelected付帯サービスコードList, mSelected付帯サービス件数List)
            m印刷処理.PrintDataListOfList.Add(PrintDataList)
        End If
    End Sub
    ''' <summary>
    ''' Like the mode 0 row, but begins with the date and weekday instead of serial number and name,
    ''' and adds to the month totals.
    ''' </summary>
    Private Sub PrintBody利用者基準年月別(ByVal 通しNo As Integer, ByRef RefTop As Integer, ByVal PrintDataList As List(Of c印刷_Cell),
                            ByVal PrintWidth As Integer, i利用者データ As c一覧_日常業務_日付別, ByVal mSelected付帯サービスコードList() As String)

        Dim i総数 As Integer
        Dim i付帯サービス行数 As Integer

        Dim c As New c印刷_Cell
        PrintDataList.Add(c)
        Dim d As c印刷_Cell
        Dim i付帯サービス件数 As Integer
        With c
            .top = RefTop : .AttrLine = False : .NoFrame = True : .height = 45 : .width = 250 : .left = 80
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左揃え
            .Text1 = d日付関係.和暦MD(i利用者データ.サービス日, False) & "(" & Mid(d日付関係.曜日_String(i利用者データ.サービス日), 1, 1) & ")"
        End With
        RefTop = c.top + c.height
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            If 0 < InStr(i利用者データ.訪問介護_介護内容区分, "宿泊") OrElse 0 < InStr(i利用者データ.訪問介護_介護内容区分, "短期") Then
                .Text1 = "（宿泊）" : .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            Else
                .Text1 = サービス日付String(i利用者データ)
            End If
            .width = 240
        End With

        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左揃え
            .Text1 = fc.s文字関係.Mid_半角文字数指定(i利用者データ.サービス名称, 26, True)
            .width = 450
        End With
        i付帯サービス件数 = 0
        i付帯サービス行数 = 0
        For Each b As String In i利用者データ.付帯_サービスコードList
            If b <> "---" Then
                i付帯サービス件数 += 1
                If _p対象年月 >= 201910 Then
                    i付帯サービス行数 += mCashManager.Get保険外サービス情報_201910(b).金額
                Else
                    i付帯サービス行数 += mCashManager.Get保険外サービス情報(b).金額
                End If
            End If
        Next
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            If 0 <> i付帯サービス件数 Then
                .Text1 = Get付帯サービス種類数(i利用者データ.付帯_サービスコードList) & " 種"
            End If
            .width = 90
        End With
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右揃え : .width = 170
        End With

        d = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_上, 1)
        With d
            .width = 140
            If 0 <> i付帯サービス行数 Then
                .Text1 = "\" & fc.s文字関係.To文字列_半角文字数桁固定(Format(i付帯サービス行数, "#,##0"), 6, False)
            End If
        End With

        m対象月合計金額 += i付帯サービス行数
        For h As Integer = 0 To 5
            c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
            Dim b_have As Boolean = False : Dim i_number As Integer
            With c
                .NoFrame = True
                i_number = 0
                For Each b As String In i利用者データ.付帯_サービスコードList
                    If b <> "---" Then
                        If b = mSelected付帯サービスコードList(h) Then
                            b_have = True : i_number = Get付帯サービス個数(b, i利用者データ.付帯_サービスコードList)
                        End If
                    End If
                Next
                If b_have Then
                    .Text1 = "該当"
                    If i_number > 1 Then .Text1 &= String.Format("({0})", i_number)
                Else
                    .Text1 = ""
                End If
                .width = 250 : .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            End With

        Next
        i総数 = 0
        For Each b As String In i利用者データ.付帯_サービスコードList
            If b <> "---" Then
                i総数 += 1
            End If
        Next
        m対象月合計件数 += i総数
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c
            .left = 0
            .AttrLine = True
            .width = PrintWidth : .height = 0
        End With
    End Sub
    ''' <summary>
    ''' Labels the record count as 介護保険サービス件数. Otherwise it matches the mode 0 footer.
    ''' </summary>
    Private Sub PrintFooter利用者基準年月別(ByRef RefTop As Integer, ByVal PrintDataList As List(Of c印刷_Cell), ByVal PrintWidth As Integer, ByVal サービス件数 As Integer,
                       mSelected付帯サービスコードList() As String, mSelected付帯サービス件数List() As Integer)
        Dim c As New c印刷_Cell
        PrintDataList.Add(c)
        Dim c2 As c印刷_Cell
        Dim t As Integer
        Dim ik As Integer
        With c
            .AttrLine = True : .top = RefTop
            .width = PrintWidth : .height = 0
        End With
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_上, 1)
        With c
            .top += 4
        End With
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c
            .AttrLine = False
            .NoFrame = True
            .left = 160
            .height = 45
            .width = 80
            .FontBold = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .Text1 = "介護保険サービス件数：" & サービス件数 & "件"
        End With
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            .left = 800
            .Text1 = "合計："
        End With
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            .left = 1150
            .Text1 = m対象月合計件数 & " 件"
        End With
        c2 = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c2
            .Text1 = "計 \ " & Format(m対象月合計金額, "###,##0")
        End With
        c2 = c2.CellCopy(c2, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_上, 1)
        With c2
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左揃え
            .Text1 = "※金額は税込み価格で出力しています。"
            .left = 1750
            .width = PrintWidth : .top += 40
        End With
        c2 = c2.CellCopy(c2, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c2
            .Text1 = "　利用者請求計算結果とは税処理分の誤差が生じる場合があります。"
            .width = PrintWidth
        End With
        For kk As Integer = 0 To 5
            c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
            t = 0
            If mSelected付帯サービスコードList(kk) <> "---" Then
                ik = 0
                If _p対象年月 >= 201910 Then
                    ik = mCashManager.Get保険外サービス情報_201910(mSelected付帯サービスコードList(kk)).金額
                Else
                    ik = mCashManager.Get保険外サービス情報(mSelected付帯サービスコードList(kk)).金額
                End If
                t = ik * mSelected付帯サービス件数List(kk)
            End If
            With c
                If kk = 0 Then .left = 1300
                If mSelected付帯サービスコードList(kk) <> "---" And mSelected付帯サービス件数List(kk) <> 0 Then .Text1 = mSelected付帯サービス件数List(kk) & "件"
                .width = 250
            End With
            c2 = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
            With c2
                If Is付帯サービスコード存在(mSelected付帯サービスコードList(kk)) Then .Text1 = "計 \" & Format(t, "###,##0")
            End With
        Next

    End Sub


    ''' <summary>
    ''' Prints one header and then one row per day bucket, summing users, slots and amounts for the
    ''' footer.
    ''' </summary>
    Private Sub Print月別表示日付毎(ByVal PageNo As Integer, ByVal PrintWidth As Integer, ByVal Selected分類 As String,
                       ByVal d基準年月 As String, ByVal selected利用者 As String, ByVal Selectedサービス種類 As Integer,
                               ByVal mSelected付帯サービスコードList() As String, ByVal mSelected付帯サービス単価List() As Integer,
                               ByVal mSelected付帯サービス件数List() As Integer, ByVal m日付List() As c一覧_日常業務_月別表示_日付毎用)
        Dim PrintDataList As New List(Of c印刷_Cell)
        m月別表示日付毎_合計利用者数 = 0
        m月別表示日付毎_合計件数 = 0
        m月別表示日付毎_合計金額 = 0
        Dim iCount As Integer = 1
        Dim sv As Integer
        Dim page As Integer
        For i As Integer = 0 To m日付List.Length - 1
            If iCount = 1 Then
                page += 1 : sv = 0

                PrintDataList = New List(Of c印刷_Cell)
                PrintHeader(PageNo, sv, PrintDataList, PrintWidth, Selected分類, Nothing, Selectedサービス種類, selected利用者, d基準年月,
                        mSelected付帯サービスコードList, page)

                PrintBody月別表示日付毎(i + 1, sv, PrintDataList, PrintWidth, m日付List(i), mSelected付帯サービスコードList)
            Else
                PrintBody月別表示日付毎(i + 1, sv, PrintDataList, PrintWidth, m日付List(i), mSelected付帯サービスコードList)
            End If
            iCount += 1
        Next
        If 0 <> m日付List.Length Then
            PrintFooter月別表示日付毎(sv, PrintDataList, PrintWidth, m日付List.Length, mSelected付帯サービスコードList, mSelected付帯サービス件数List)
            m印刷処理.PrintDataListOfList.Add(PrintDataList)
        End If
    End Sub
    ''' <summary>
    ''' Prints a separator and then one day: date, distinct users, slots and amount from
    ''' Calc日付単位の合計, kinds, and for each column that code's count or "---".
    ''' </summary>
    Private Sub PrintBody月別表示日付毎(ByVal 通しNo As Integer, ByRef RefTop As Integer, ByVal PrintDataList As List(Of c印刷_Cell),
                            ByVal PrintWidth As Integer, i日付毎データ As c一覧_日常業務_月別表示_日付毎用, ByVal mSelected付帯サービスコードList() As String)


        Dim c As New c印刷_Cell
        PrintDataList.Add(c)

        With c
            .AttrLine = True : .top = RefTop : .width = PrintWidth : .height = 0
        End With

        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c
            .AttrLine = False : .NoFrame = True

            .height = 45 : .width = 270 : .left = 80
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左揃え
            .Text1 = d日付関係.和暦MD(i日付毎データ.サービス年月日, False) & "(" & Mid(d日付関係.曜日_String(i日付毎データ.サービス年月日), 1, 1) & ")"

        End With

        RefTop = c.top + c.height
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            .Text1 = fc.s文字関係.To文字列_半角文字数桁固定(i日付毎データ.利用者リスト.Count, 2, False) & " 名"
            .width = 200
        End With
        m月別表示日付毎_合計利用者数 += i日付毎データ.利用者リスト.Count

        Dim i付帯サービス件数 As Integer = 0
        Dim i付帯サービス行数 As Integer = 0
        i日付毎データ.Calc日付単位の合計(i付帯サービス件数, i付帯サービス行数)
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            .Text1 = fc.s文字関係.To文字列_半角文字数桁固定(i付帯サービス件数, 2, False) & " 件"
            .width = 200
        End With
        m月別表示日付毎_合計件数 += i付帯サービス件数
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            .Text1 = fc.s文字関係.To文字列_半角文字数桁固定(i日付毎データ.付帯サービスリスト.Count, 2, False) & " 種"
            .width = 200
        End With
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            .Text1 = "\" & fc.s文字関係.To文字列_半角文字数桁固定(Format(i付帯サービス行数, "#,##0"), 6, False)
            .width = 200
        End With
        m月別表示日付毎_合計金額 += i付帯サービス行数

        ' When the column code is missing from the bucket, i位置 ends at the list length and the
        ' count stays 0.
        For Each s As String In mSelected付帯サービスコードList
            Dim i位置 As Integer = 0
            Dim i件数 As Integer = 0
            For Each s2 As String In i日付毎データ.付帯サービスリスト
                If s = s2 Then
                    Exit For
                End If
                i位置 += 1
            Next
            If i位置 <= i日付毎データ.付帯サービス件数.Count - 1 Then
                i件数 = i日付毎データ.付帯サービス件数(i位置)
            End If
            c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
            With c
                If 0 <> i件数 Then
                    .Text1 = fc.s文字関係.To文字列_半角文字数桁固定(i件数, 3, False) & " 件"
                Else
                    .Text1 = "---"
                End If
                .width = 250
            End With
        Next
    End Sub
    ''' <summary>
    ''' Prints totals (延べ) and averages per printed row (平均), dividing by the row count and
    ''' truncating with Int. 95 users over 30 days print 95 名 and 3 名. The caller passes a count
    ''' above zero.
    ''' </summary>
    Private Sub PrintFooter月別表示日付毎(ByRef RefTop As Integer, ByVal PrintDataList As List(Of c印刷_Cell), ByVal PrintWidth As Integer, ByVal サービス件数 As Integer,
                      mSelected付帯サービスコードList() As String, mSelected付帯サービス件数List() As Integer)
        Dim c As New c印刷_Cell
        PrintDataList.Add(c)
        Dim c2 As c印刷_Cell
        Dim i金額 As Integer
        Dim ik As Integer
        With c
            .AttrLine = True : .top = RefTop
            .width = PrintWidth : .height = 0
        End With
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_上, 1)
        With c
            .top += 4
        End With
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c
            .AttrLine = False
            .NoFrame = True
            .left = 80
            .height = 45 : .width = 175
            .FontBold = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左揃え
            .Text1 = "上段：延べ"
        End With
        c2 = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c2
            .Text1 = "下段：平均"
        End With
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右揃え
            .left = 265
            .Text1 = Format(m月別表示日付毎_合計利用者数, "##,##0") & " 名"
        End With
        c2 = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c2
            .Text1 = Int(m月別表示日付毎_合計利用者数 / サービス件数) & " 名"
        End With
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            .left = 465
            .Text1 = Format(m月別表示日付毎_合計件数, "##,##0") & " 件"
        End With
        c2 = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c2
            .Text1 = Int(m月別表示日付毎_合計件数 / サービス件数) & " 件"
        End With
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            .left = 875
            .Text1 = "\ " & Format(m月別表示日付毎_合計金額, "#,####,##0")
        End With
        c2 = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c2
            .Text1 = "\ " & Format(Int(m月別表示日付毎_合計金額 / サービス件数), "#,####,##0")
        End With
        c2 = c2.CellCopy(c2, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_上, 1)
        With c2
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左揃え
            .Text1 = "※介護保険サービス件数"
            .left = 1750
            .width = PrintWidth : .top += 40
        End With
        c2 = c2.CellCopy(c2, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c2
            .Text1 = "※金額は税込み価格で出力しています。"
            .width = PrintWidth
        End With
        c2 = c2.CellCopy(c2, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c2
            .Text1 = "　利用者請求計算結果とは税処理分の誤差が生じる場合があります。"
            .width = PrintWidth
        End With
        For kk As Integer = 0 To 5
            c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
            With c
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                If kk = 0 Then .left = 1060
                If Is付帯サービスコード存在(mSelected付帯サービスコードList(kk)) Then .Text1 = "計 " & mSelected付帯サービス件数List(kk) & "件"
                .width = 250
            End With
            i金額 = 0
            If Is付帯サービスコード存在(mSelected付帯サービスコードList(kk)) Then
                ik = 0
                If _p対象年月 >= 201910 Then
                    ik = mCashManager.Get保険外サービス情報_201910(mSelected付帯サービスコードList(kk)).金額
                Else
                    ik = mCashManager.Get保険外サービス情報(mSelected付帯サービスコードList(kk)).金額
                End If
                i金額 = ik * mSelected付帯サービス件数List(kk)
            End If
            c2 = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
            With c2
                If Is付帯サービスコード存在(mSelected付帯サービスコードList(kk)) Then .Text1 = "計 \" & Format(i金額, "###,##0")
            End With
        Next

    End Sub

    ''' <summary>
    ''' Footer accumulators for modes 2 and 3, reset at the start of each print.
    ''' </summary>
    Private m月別表示日付毎_合計利用者数 As Integer
    Private m月別表示日付毎_合計件数 As Integer
    Private m月別表示日付毎_合計金額 As Integer
    Private m月別表示利用者毎_合計利用回数 As Integer
    Private m月別表示利用者毎_合計件数 As Integer
    Private m月別表示利用者毎_合計金額 As Integer
    ''' <summary>
    ''' Prints 30 users per page as in mode 0, each row taken from the per-user month entry.
    ''' </summary>
    Private Sub Print月別表示利用者毎(ByVal PageNo As Integer, ByVal PrintWidth As Integer, ByVal Selected分類 As String,
                       ByVal d基準年月 As String, ByVal selected利用者 As String, ByVal Selectedサービス種類 As Integer,
                               ByVal mSelected付帯サービスコードList() As String, ByVal mSelected付帯サービス単価List() As Integer,
                               ByVal mSelected付帯サービス件数List() As Integer, ByVal m利用者List() As c一覧_日常業務_月別表示_利用者毎用)
        Dim PrintDataList As New List(Of c印刷_Cell)
        m月別表示利用者毎_合計利用回数 = 0
        m月別表示利用者毎_合計件数 = 0
        m月別表示利用者毎_合計金額 = 0
        Dim iCount As Integer = 1
        Dim sv As Integer
        Dim page As Integer
        For i As Integer = 0 To m利用者List.Length - 1
            If iCount = 1 Then
                page += 1 : sv = 0

                PrintDataList = New List(Of c印刷_Cell)
                PrintHeader(PageNo, sv, PrintDataList, PrintWidth, Selected分類, Nothing, Selectedサービス種類, selected利用者, d基準年月,
                        mSelected付帯サービスコードList, page)

                PrintBody月別表示利用者毎(i + 1, sv, PrintDataList, PrintWidth, m利用者List(i), mSelected付帯サービスコードList)
            ElseIf iCount = 30 Then
                PrintBody月別表示利用者毎(i + 1, sv, PrintDataList, PrintWidth, m利用者List(i), mSelected付帯サービスコードList)
                m印刷処理.PrintDataListOfList.Add(PrintDataList)
                iCount = 0
            Else
                PrintBody月別表示利用者毎(i + 1, sv, PrintDataList, PrintWidth, m利用者List(i), mSelected付帯サービスコードList)
            End If
            iCount += 1
        Next
        If 0 <> m利用者List.Length Then
            PrintFooter月別表示利用者毎(sv, PrintDataList, PrintWidth, m利用者List.Length, mSelected付帯サービスコードList, mSelected付帯サービス件数List)
            m印刷処理.PrintDataListOfList.Add(PrintDataList)
        End If
    End Sub
    ''' <summary>
    ''' Prints one user's month: serial number, name, visits, slots and amount from Calc利用者単位の合計,
    ''' kinds, and for each column that code's count or "---", and adds to the footer totals.
    ''' </summary>
    Private Sub PrintBody月別表示利用者毎(ByVal 通しNo As Integer, ByRef RefTop As Integer, ByVal PrintDataList As List(Of c印刷_Cell),
                            ByVal PrintWidth As Integer, i利用者毎データ As c一覧_日常業務_月別表示_利用者毎用, ByVal mSelected付帯サービスコードList() As String)

        Dim c As New c印刷_Cell
        PrintDataList.Add(c)
        With c
            .top = RefTop
            .AttrLine = False : .NoFrame = True
            .height = 45 : .width = 80
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .Text1 = 通しNo
        End With

        RefTop = c.top + c.height
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左揃え
            .Text1 = i利用者毎データ.cr.simei
            .width = 270
        End With
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            .Text1 = fc.s文字関係.To文字列_半角文字数桁固定(i利用者毎データ.利用回数, 2, False) & " 件"
            .width = 200
        End With
        m月別表示利用者毎_合計利用回数 += i利用者毎データ.利用回数

        Dim i付帯サービス件数 As Integer = 0
        Dim i付帯サービス行数 As Integer = 0
        i利用者毎データ.Calc利用者単位の合計(i付帯サービス件数, i付帯サービス行数)
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            .Text1 = fc.s文字関係.To文字列_半角文字数桁固定(i付帯サービス件数, 2, False) & " 件"
            .width = 200
        End With
        m月別表示利用者毎_合計件数 += i付帯サービス件数
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            .Text1 = fc.s文字関係.To文字列_半角文字数桁固定(i利用者毎データ.付帯サービスリスト.Count, 2, False) & " 種"
            .width = 200
        End With
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            .Text1 = "\" & fc.s文字関係.To文字列_半角文字数桁固定(Format(i付帯サービス行数, "#,##0"), 6, False)
            .width = 200
        End With
        m月別表示利用者毎_合計金額 += i付帯サービス行数

        For Each s As String In mSelected付帯サービスコードList
            Dim i付帯サービス位置 As Integer = 0
            Dim i件数 As Integer = 0
            For Each s2 As String In i利用者毎データ.付帯サービスリスト
                If s = s2 Then
                    Exit For
                End If
                i付帯サービス位置 += 1
            Next
            If i付帯サービス位置 <= i利用者毎データ.付帯サービス件数.Count - 1 Then
                i件数 = i利用者毎データ.付帯サービス件数(i付帯サービス位置)
            End If

            c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
            With c
                If i件数 <> 0 Then
                    .Text1 = fc.s文字関係.To文字列_半角文字数桁固定(i件数, 3, False) & " 件"
                Else
                    .Text1 = "---"
                End If
                .width = 250
            End With
        Next
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c
            .left = 0
            .AttrLine = True
            .width = PrintWidth : .height = 0
        End With
    End Sub


    ''' <summary>
    ''' Same layout as the mode 2 footer, with visits instead of users and averages per printed
    ''' user.
    ''' </summary>
    Private Sub PrintFooter月別表示利用者毎(ByRef RefTop As Integer, ByVal PrintDataList As List(Of c印刷_Cell), ByVal PrintWidth As Integer, ByVal サービス件数 As Integer,
                      mSelected付帯サービスコードList() As String, mSelected付帯サービス件数List() As Integer)
        Dim c As New c印刷_Cell
        PrintDataList.Add(c)
        Dim c2 As c印刷_Cell
        Dim i金額 As Integer
        Dim ik As Integer
        With c
            .AttrLine = True : .top = RefTop
            .width = PrintWidth : .height = 0
        End With
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_上, 1)
        With c
            .top += 4
        End With
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c
            .AttrLine = False
            .NoFrame = True
            .left = 80
            .height = 45 : .width = 175
            .FontBold = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左揃え
            .Text1 = "上段：延べ"
        End With
        c2 = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c2
            .Text1 = "下段：平均"
        End With
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右揃え
            .left = 265
            .Text1 = Format(m月別表示利用者毎_合計利用回数, "##,##0") & " 回"
        End With
        c2 = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c2
            .Text1 = Int(m月別表示利用者毎_合計利用回数 / サービス件数) & " 回"
        End With
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            .left = 465
            .Text1 = Format(m月別表示利用者毎_合計件数, "##,##0") & " 件"
        End With
        c2 = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c2
            .Text1 = Int(m月別表示利用者毎_合計件数 / サービス件数) & " 件"
        End With
        c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
        With c
            .left = 875
            .Text1 = "\ " & Format(m月別表示利用者毎_合計金額, "#,####,##0")
        End With
        c2 = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c2
            .Text1 = "\ " & Format(Int(m月別表示利用者毎_合計金額 / サービス件数), "#,####,##0")
        End With
        c2 = c2.CellCopy(c2, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_上, 1)
        With c2
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左揃え
            .Text1 = "※介護保険サービス件数"
            .left = 1750
            .width = PrintWidth : .top += 40

        End With
        c2 = c2.CellCopy(c2, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c2
            .Text1 = "※金額は税込み価格で出力しています。"
            .width = PrintWidth
        End With
        c2 = c2.CellCopy(c2, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
        With c2
            .Text1 = "　利用者請求計算結果とは税処理分の誤差が生じる場合があります。"
            .width = PrintWidth
        End With
        For kk As Integer = 0 To 5
            c = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.図心_右, 1)
            With c
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                If kk = 0 Then .left = 1060
                If Is付帯サービスコード存在(mSelected付帯サービスコードList(kk)) Then .Text1 = "計 " & mSelected付帯サービス件数List(kk) & "件"
                .width = 250
            End With
            i金額 = 0
            If Is付帯サービスコード存在(mSelected付帯サービスコードList(kk)) Then
                ik = 0
                If _p対象年月 >= 201910 Then
                    ik = mCashManager.Get保険外サービス情報_201910(mSelected付帯サービスコードList(kk)).金額
                Else
                    ik = mCashManager.Get保険外サービス情報(mSelected付帯サービスコードList(kk)).金額
                End If
                i金額 = ik * mSelected付帯サービス件数List(kk)
            End If
            c2 = c.CellCopy(c, PrintDataList, FCLib.en.印刷セル_コピー方向.同セル_下, 1)
            With c2
                If Is付帯サービスコード存在(mSelected付帯サービスコードList(kk)) Then .Text1 = "計 \" & Format(i金額, "###,##0")
            End With
        Next

    End Sub
    ''' <summary>
    ''' Time text for a record: start and end day for 福祉用具 rows with a 17 or 67 prefix, only the
    ''' start time for 通院乗降 rows with an 11 or 61 prefix, and start―end times otherwise.
    ''' </summary>
    Private Function サービス日付String(ByVal d As c一覧_日常業務_日付別) As String
        If d.Is福祉用具 And (Mid(d.サービスコード6桁, 1, 2) = "17" Or Mid(d.サービスコード6桁, 1, 2) = "67") Then
            Return d日付関係.日付D(d.開始時間) & "日 ― " & d日付関係.日付D(d.終了時間) & "日"
        ElseIf d.Is通院乗降 And (Mid(d.サービスコード6桁, 1, 2) = "11" Or Mid(d.サービスコード6桁, 1, 2) = "61") Then
            Return d日付関係.時間HM(d.開始時間, False)
        Else
            Return d日付関係.時間HM(d.開始時間, False) & "―" & d日付関係.時間HM(d.終了時間, False)
        End If
    End Function
    ''' <summary>
    ''' Counts exact matches of iCode in iList.
    ''' </summary>
    Public Function Get付帯サービス個数(ByVal iCode As String, ByVal iList As String()) As Integer
        Dim i件数 As Integer = 0
        For Each S As String In iList
            If iCode = S Then i件数 += 1
        Next
        Return i件数
    End Function
    ''' <summary>
    ''' Counts distinct codes other than "---". {A, A, B, ---} gives 2.
    ''' </summary>
    Public Function Get付帯サービス種類数(ByVal iList As String()) As Integer
        Dim listあり As New List(Of String)
        For Each s As String In iList
            If s <> "---" Then
                Dim i一致数 As Integer = 0
                For Each s1 As String In listあり
                    If s = s1 Then i一致数 += 1
                Next
                If i一致数 = 0 Then listあり.Add(s)
            End If
        Next
        Return listあり.Count
    End Function

    ''' <summary>
    ''' One care-service record with its nine 付帯 code slots. The full list and the display list
    ''' share these objects.
    ''' </summary>
    Public Class c一覧_日常業務_日付別
        Public FK_利用者 As String
        Public cr As cCashRiyosya
        Public 保険証情報 As cCashHokensyo
        Public サービス日 As Date
        Public 開始時間 As Date
        Public 終了時間 As Date
        Public サービスコード6桁 As String
        Public サービス名称 As String
        Public 訪問介護_介護内容区分 As String
        Public 付帯_サービスコードList() As String
        Public サービス種類数 As Integer
        Public 更新キー As String
        Public 小規模多機能サービス種別 As en.小規模多機能サービス種別

        Public ReadOnly Property Is福祉用具() As Boolean
            Get
                ' True for any record whose type prefix is 17 or 67.
                Return "17" = Mid(Me.サービスコード6桁, 1, 2) OrElse "67" = Mid(Me.サービスコード6桁, 1, 2)
            End Get
        End Property
        Public ReadOnly Property Is通院乗降() As Boolean
            Get
                ' True when 訪問介護_介護内容区分 starts with "2".
                Return "2" = Mid(Me.訪問介護_介護内容区分, 1, 1)
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Month summary for one user: visit count plus, matched by index, the distinct codes and their
    ''' slot counts.
    ''' </summary>
    Public Class c一覧_日常業務_月別表示_利用者毎用
        Public FK_利用者 As String
        Public cr As cCashRiyosya

        Public 被保番号 As String
        Public サービス年月_1日 As Date
        Public 利用回数 As Integer
        Public 付帯サービスリスト As List(Of String)
        Public 付帯サービス件数 As List(Of Integer)
        Public 更新キー As String

        ''' <summary>
        ''' Adds one record to the list. An entry for the same user gets one more visit and higher
        ''' code counts; otherwise a new entry is made from this record. Users missing from the
        ''' cache are not added. Two visits with slots {A, A} and {A, B} give 利用回数 2 with A=3 and
        ''' B=1.
        ''' </summary>
        Public Shared Sub Add利用者(ByRef io月別表示_利用者毎用リスト As List(Of c一覧_日常業務_月別表示_利用者毎用),
                                 ByVal iサービス年月日 As Date, ByVal iFK_利用者 As String, ByVal i付帯サービスコードList As String(),
                                 ByVal i更新キー As String)

            For Each d As c一覧_日常業務_月別表示_利用者毎用 In io月別表示_利用者毎用リスト
                If d.cr.PK_Key = iFK_利用者 Then
                    d.利用回数 += 1
                    Dim i As Integer = 0
                    For i = 0 To i付帯サービスコードList.Length - 1
                        If "---" = i付帯サービスコードList(i) Then Continue For
                        Dim b As Boolean = False
                        Dim i付帯サービス件数 As Integer = 0
                        For i付帯サービス件数 = 0 To d.付帯サービスリスト.Count - 1
                            If "---" = d.付帯サービスリスト(i付帯サービス件数) Then Continue For
                            If i付帯サービスコードList(i) = d.付帯サービスリスト(i付帯サービス件数) Then

                                d.付帯サービス件数(i付帯サービス件数) += 1
                                b = True

                            End If
                        Next
                        If b = False Then
                            d.付帯サービスリスト.Add(i付帯サービスコードList(i))
                            d.付帯サービス件数.Add(1)
                        End If
                    Next
                    Exit Sub
                End If
            Next

            '該当データ無し、新規作成
            Dim d新 As New c一覧_日常業務_月別表示_利用者毎用
            With d新
                ' Only the first record's 更新キー is kept, and Renew表示用リストBy条件一致 matches display rows
                ' to entries by it.
                .更新キー = i更新キー
                .cr = mCashManager.Get利用者情報(iFK_利用者)
                If "" = .cr.PK_Key Then
                    Exit Sub
                End If
                .FK_利用者 = iFK_利用者
                .サービス年月_1日 = d日付関係.月初(iサービス年月日)
                ' The card number is taken from the card valid on the first of the month.
                Dim 保険 As cCashHokensyo = .cr.GetHokensyoInf(.サービス年月_1日, False, "")
                .被保番号 = 保険.HihoNo
                .利用回数 = 1
                .付帯サービスリスト = New List(Of String)
                .付帯サービス件数 = New List(Of Integer)

                For Each s付帯サービスコード As String In i付帯サービスコードList
                    If "---" = s付帯サービスコード Then Continue For
                    Dim b As Boolean = False
                    For ix As Integer = 0 To .付帯サービスリスト.Count - 1
                        If .付帯サービスリスト(ix) = s付帯サービスコード Then
                            .付帯サービス件数(ix) += 1
                            b = True
                            Exit For
                        End If
                    Next
                    If b = False Then
                        .付帯サービスリスト.Add(s付帯サービスコード)
                        .付帯サービス件数.Add(1)
                    End If
                Next
                io月別表示_利用者毎用リスト.Add(d新)
            End With
        End Sub
        ''' <summary>
        ''' Sums the slot counts and count × master price, using the master chosen by comparing the
        ''' entry's month with 201910. A code missing from the master adds to the count but not to
        ''' the amount.
        ''' </summary>
        Public Sub Calc利用者単位の合計(ByRef o件数 As Integer, ByRef o金額 As Integer)
            o件数 = 0
            o金額 = 0
            For ix As Integer = 0 To 付帯サービスリスト.Count - 1
                If "---" = 付帯サービスリスト(ix) Then Continue For
                o件数 += 付帯サービス件数(ix)
                Dim r As cデータ_登録_保険外サービスBase = Nothing
                Dim dt基準 As Integer = d日付関係.西暦YM_Int(サービス年月_1日)
                If dt基準 >= 201910 Then
                    r = mCashManager.Get保険外サービス情報_201910(付帯サービスリスト(ix))
                Else
                    r = mCashManager.Get保険外サービス情報(付帯サービスリスト(ix))
                End If
                If "" <> r.課金コード Then
                    o金額 += r.金額 * 付帯サービス件数(ix)
                End If
            Next

        End Sub
    End Class
    ''' <summary>
    ''' Bucket for one day: distinct users plus, matched by index, the distinct codes and their slot
    ''' counts. A bucket is created only when its first code is added, so its lists exist whenever
    ''' it is read.
    ''' </summary>
    Public Class c一覧_日常業務_月別表示_日付毎用
        Public サービス年月日 As Date
        Public 利用者リスト As List(Of String)
        Public 付帯サービスリスト As List(Of String)
        Public 付帯サービス件数 As List(Of Integer)
        ''' <summary>
        ''' Each user is added once.
        ''' </summary>
        Public Sub Add利用者(ByVal iFK_利用者 As String)
            If 利用者リスト Is Nothing Then 利用者リスト = New List(Of String)
            For Each s As String In 利用者リスト
                If iFK_利用者 = s Then Exit Sub
            Next
            利用者リスト.Add(iFK_利用者)
        End Sub
        ''' <summary>
        ''' Both lists are created together, so they stay aligned by index. The code then gets its
        ''' count increased or is added with count 1.
        ''' </summary>
        Public Sub Add付帯サービス(ByVal i付帯サービス As String)
            If 付帯サービスリスト Is Nothing Then
                付帯サービスリスト = New List(Of String)
                付帯サービス件数 = New List(Of Integer)
            End If
            For ix As Integer = 0 To 付帯サービスリスト.Count - 1
                If 付帯サービスリスト(ix) = i付帯サービス Then
                    付帯サービス件数(ix) += 1
                    Exit Sub
                End If
            Next
            付帯サービスリスト.Add(i付帯サービス)
            付帯サービス件数.Add(1)
        End Sub
        ''' <summary>
        ''' Same rule as Calc利用者単位の合計, with the master chosen by the bucket's own date.
        ''' </summary>
        Public Sub Calc日付単位の合計(ByRef o件数 As Integer, ByRef o金額 As Integer)
            o件数 = 0
            o金額 = 0
            For ix As Integer = 0 To 付帯サービスリスト.Count - 1
                If "---" = 付帯サービスリスト(ix) Then Continue For
                o件数 += 付帯サービス件数(ix)
                Dim r As cデータ_登録_保険外サービスBase = Nothing
                Dim dt基準 As Integer = d日付関係.西暦YM_Int(サービス年月日)
                If dt基準 >= 201910 Then
                    r = mCashManager.Get保険外サービス情報_201910(付帯サービスリスト(ix))
                Else
                    r = mCashManager.Get保険外サービス情報(付帯サービスリスト(ix))
                End If
                If "" <> r.課金コード Then
                    o金額 += r.金額 * 付帯サービス件数(ix)
                End If
            Next
        End Sub
    End Class
    ''' <summary>
    ''' Orders records by kana surname, then kana given name, then non-福祉用具 before 福祉用具, then
    ''' service date. Nothing sorts before any record.
    ''' </summary>
    Private Class cソート_利用者別
        Implements IComparer(Of c付帯サービス設定と表示.c一覧_日常業務_日付別)

        Public Function Compare(x As c付帯サービス設定と表示.c一覧_日常業務_日付別, y As c付帯サービス設定と表示.c一覧_日常業務_日付別) As Integer Implements IComparer(Of c付帯サービス設定と表示.c一覧_日常業務_日付別).Compare
            If x Is Nothing AndAlso y Is Nothing Then
                Return 0
            ElseIf x Is Nothing AndAlso y IsNot Nothing Then
                Return -1
            ElseIf x IsNot Nothing AndAlso y Is Nothing Then
                Return 1
            End If


            If x.cr.KanaSei < y.cr.KanaSei Then Return -1
            If x.cr.KanaSei > y.cr.KanaSei Then Return 1
            If x.cr.KanaMei < y.cr.KanaMei Then Return -1
            If x.cr.KanaMei > y.cr.KanaMei Then Return 1

            Dim sg1 As String = Mid(x.サービスコード6桁, 1, 2)
            If x.Is福祉用具 Then
                sg1 = "80"
            Else
                sg1 = "00"
            End If
            Dim sg2 As String = Mid(y.サービスコード6桁, 1, 2)
            If y.Is福祉用具 Then
                sg2 = "80"
            Else
                sg2 = "00"
            End If
            If sg1 < sg2 Then Return -1
            If sg1 > sg2 Then Return 1

            If x.サービス日 < y.サービス日 Then Return -1
            If x.サービス日 > y.サービス日 Then Return 1

            Return 0
        End Function
    End Class
End Class
