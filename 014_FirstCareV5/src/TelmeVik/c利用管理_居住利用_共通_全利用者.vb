' Builds and edits a grid of paid services (rent plus extra charges) for every user, either for
' one month (Run.PageNo 0) or for one day (PageNo 1), and saves the edits. The constructor and
' initControls set up the form and wire its events. クライアントForm_Myプログラム開始 then calls the date
' handler, which runs createRiyosyaList to build the service columns and one row per user, then
' Reload画面上のリスト and refresh画面 to draw headers and totals. Grid callbacks read and change the
' cデータ_居住利用 entries in the shared CashList_居住利用一覧用リスト, and set更新情報 marks them changed.
' InvokeSaveData sorts the changed entries into add, change and delete lists, which dbUpdateProc
' writes under a lock. mカラム開始Index is the shared offset from visible column to service index, and
' mIsIgnoreEvent stops handlers from running inside one another.
Imports FirstCareV5
Imports FCLib

''' <summary>
''' 付帯サービス一覧
''' </summary>
Public Class c利用管理_居住利用_共通_全利用者
    Inherits c一覧表示_基本クラス

    ''' <summary>
    ''' Set from fc.Isサービス提供モード in the constructor. When True, the second column shows usage counts
    ''' or services instead of room and rent, the two filter checkboxes appear, and
    ''' createRiyosyaList skips the room and floor lookups and reads the monthly records instead.
    ''' </summary>
    Private mIs全エディション_ただし高齢者住宅版を除く As Boolean

    ''' <summary>
    ''' Number of service columns shown at once. It starts at 5, so the four arrays below get five
    ''' slots when fields are initialised. initControls later sets it to the form's six name labels
    ''' and replaces those arrays, and from then on it sizes the totals arrays and limits paging.
    ''' </summary>
    Private m一行当りの項目数 As Integer = 5

    Private クライアントForm As f利用管理_居住利用_共通_全利用者
    ''' <summary>
    ''' Lets a cancelled change on the daily date picker put back the date that was shown before;
    ''' the 画面_基準年月 setter fills it.
    ''' </summary>
    Private m直前の対象年月日 As Date  'onkeyup で比較するための対象年月日を記録しておく

    ''' <summary>
    ''' Key of the selected floor or remark-unit entry, updated ByRef through the shared combo
    ''' handler so a cancelled change can reselect the old item.
    ''' </summary>
    Private 画面_フロア As String = ""
    Private 画面_備考ユニット As String = ""

    ''' <summary>
    ''' Returned by Getデータ_基本; the constructor gives it a fresh GUID as 更新キー.
    ''' </summary>
    Private mData As cデータ_付帯サービス_ダミー

    Private mIsIgnoreEvent As Boolean   '一覧選択処理実行中なら True      
    Private mIsIgnoreRenew As Boolean   '条件変更時に画面をリフレッシュしない場合 True
    ''' <summary>
    ''' Schedule data from the target date to the end of its month, rebuilt by each
    ''' createRiyosyaList; the rent-cell and row-colour callbacks look users up in it later.
    ''' </summary>
    Private m居住情報 As cデータ_利用者_スケジュール情報

    ''' <summary>
    ''' 最左の項目名称カラムのIndex
    ''' </summary>
    Private mカラム開始Index As Integer = 0
    ''' <summary>
    ''' These four arrays hold one control per visible column, so index i in each refers to the same
    ''' column; initControls swaps them for copies of the form's six-label sets.
    ''' </summary>
    Private m一括設定ボタンList(m一行当りの項目数 - 1) As Button
    Private mLabelカラム名称List(m一行当りの項目数 - 1) As Label
    Private mLabelカラム件数List(m一行当りの項目数 - 1) As Label
    Private mLabelカラム金額List(m一行当りの項目数 - 1) As Label

    ''' <summary>
    ''' Both checkboxes are created in code rather than on the form and are shown only in サービス提供
    ''' mode. Their CheckedChanged event reruns the date handler, so each toggle rebuilds the whole
    ''' list.
    ''' </summary>
    Private mChk実績がある利用者のみ表示 As CheckBox
    Private mChk割当て済み利用者のみ表示 As CheckBox

    ''' <summary>
    ''' Column order rule: each row's 居住利用_有料サービス_リスト is built by walking this list in order, so
    ''' position k means the same service in both lists, and every callback indexes both with the
    ''' same absolute column index.
    ''' </summary>
    Private mカラム_有料サービス_リスト As New List(Of cデータ_登録_有料サービスBase) ' 先頭を 家賃 とし、その後に 付帯サービスを格納する
    Private m家賃 As cデータ_登録_有料サービスBase
    ''' <summary>
    ''' Filled only when rent is inserted as the first column. Slot k holds k while k is below the
    ''' column count and -1 otherwise; for example, rent plus two services with six labels gives
    ''' {0,1,2,-1,-1,-1}.
    ''' </summary>
    Private mカラム_インデックス_リスト() As Integer

    ''' <summary>
    ''' One display row per listed user. It is Nothing until the first createRiyosyaList, so the
    ''' button callbacks check for Nothing or an empty list first.
    ''' </summary>
    Private m全利用者_居住利用リスト As List(Of c一覧表示_データクラス)
    ''' <summary>
    ''' Reset in the constructor and cleared after every successful save.
    ''' </summary>
    Private m日単位の翌月への複写あり_有料サービス_リスト As New List(Of cデータ_居住利用)

    ''' <summary>
    ''' True when the shown year-month is before the threshold tested in the date handler; it
    ''' chooses between cデータ_登録_有料サービス and the _201910 classes in every place that loads, prices or
    ''' prints services.
    ''' </summary>
    Private mIs旧保険外 As Boolean = False

    ''' <summary>
    ''' Overlay list laid over the grid in initControls; the first refresh画面 removes it so the real
    ''' grid becomes visible.
    ''' </summary>
    Private mDummyList As MyGradSelectList
    Private mサービス種類ボタンList() As MyButton

    Private mList小規模多機能() As Integer = New Integer() {1, 2, 3}

    ''' <summary>
    ''' Filled by InvokeSaveData and read by dbUpdateProc, which runs later through
    ''' fc.AdoObj_Upd.LockありのDB更新, so these must be members rather than locals.
    ''' </summary>
    Private m追加リスト As List(Of cデータ_居住利用)
    Private m削除リスト As List(Of cデータ_居住利用)
    Private m変更リスト As List(Of cデータ_居住利用)

    Private mIs強制クリックモード As Boolean


    Public Overrides ReadOnly Property 画面_背景Picture() As PictureBox
        Get
            Return クライアントForm.PictureBox1
        End Get
    End Property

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
            Return クライアントForm.My一覧SelectListコントロール付き1.My一覧SelectList1
        End Get
    End Property

    ''' <summary>
    ''' The monthly page keeps the date in Option基準年月 and the daily page in the date picker. The
    ''' setter ignores null dates and records the previous value in m直前の対象年月日 before writing; on the
    ''' daily page it does nothing while the form is Nothing.
    ''' </summary>
    Public Overrides Property 画面_基準年月() As Date
        Get
            If Run.PageNo = 0 Then
                Return Option基準年月
            Else
                Return クライアントForm.date対象年月日._My日付
            End If
        End Get
        Set(ByVal value As Date)
            If Not mAdo.isNullDate(value) Then
                If Run.PageNo = 0 Then
                    m直前の対象年月日 = Option基準年月
                    Option基準年月 = value
                Else
                    If クライアントForm IsNot Nothing Then
                        m直前の対象年月日 = クライアントForm.date対象年月日._My日付
                        クライアントForm.date対象年月日._My日付 = value
                        Option基準年月 = value
                    End If
                End If
            End If
        End Set
    End Property

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function


    ''' <summary>
    ''' Order matters here: the form and checkboxes must exist before initControls positions
    ''' controls relative to them, and Run.クライアントForm is published before initialisation starts.
    ''' </summary>
    Public Sub New()

        クライアントForm = New f利用管理_居住利用_共通_全利用者
        mChk実績がある利用者のみ表示 = New CheckBox
        mChk割当て済み利用者のみ表示 = New CheckBox
        クライアントForm.Controls.Add(mChk実績がある利用者のみ表示)
        クライアントForm.Controls.Add(mChk割当て済み利用者のみ表示)
        mChk実績がある利用者のみ表示.Visible = False
        mChk割当て済み利用者のみ表示.Visible = False

        ' Read once; later code tests this field instead of asking fc again.
        mIs全エディション_ただし高齢者住宅版を除く = fc.Isサービス提供モード

        If mIs全エディション_ただし高齢者住宅版を除く Then

            With クライアントForm

                .lbl居住者名.Text = "利用者名"
                .lbl居室情報.Text = "利用回数"
                If Run.PageNo = 1 Then .lbl居室情報.Text = "サービス"  '居室情報>サービスに変更

                .lbl家賃.Text = ""
                .radio利用者名順.Visible = False
                .radio居室情報登録順.Visible = False

                ' Both checkboxes share this top; the second is placed 5 px to the right of the
                ' first after AutoSize has set its width.
                Dim t As Integer = 116
                Dim l As Integer = 745
                With mChk割当て済み利用者のみ表示
                    .Top = t
                    .Left = l
                    .Text = "割当済みのみ表示"
                    .AutoSize = True
                    .Checked = False
                    .BackColor = Color.FromArgb(235, 235, 235)
                    .BringToFront()
                    .Visible = True
                End With
                ' Both checkboxes use one handler, which reruns the date handler so the filters in
                ' createRiyosyaList apply again.
                AddHandler mChk割当て済み利用者のみ表示.CheckedChanged, AddressOf クライアントForm_chk実績がある利用者のみ表示Click

                With mChk実績がある利用者のみ表示
                    .Top = t
                    .Left = mChk割当て済み利用者のみ表示.Left + mChk割当て済み利用者のみ表示.Width + 5
                    .Text = "実績ありのみ表示"
                    .AutoSize = True
                    ' Checked by default, so the first list in サービス提供 mode drops users whose usage
                    ' count is zero. In other modes the box keeps its default unchecked state and
                    ' removes nothing.
                    .Checked = True
                    .BackColor = Color.FromArgb(235, 235, 235)
                    .BringToFront()
                    .Visible = True
                End With
                AddHandler mChk実績がある利用者のみ表示.CheckedChanged, AddressOf クライアントForm_chk実績がある利用者のみ表示Click
            End With
        End If

        ' Adds one column on the monthly page, but initControls replaces the count with the label
        ' count, so this value does not last.
        If Run.PageNo = 0 Then m一行当りの項目数 += 1

        mData = New cデータ_付帯サービス_ダミー

        ' Gives the dummy data object a unique update key each time the screen opens.
        Me.mData.更新キー = System.Guid.NewGuid.ToString


        Run.クライアントForm = Me.クライアントForm
        Run.クライアントFormLoadCompeted = True


        '2) mFormに対してフォーム共通の初期化処理()を呼び出し
        Using wクリック待機 As New cWaitカーソル(クライアントForm, True)
            With クライアントForm
                Try

                    ' Stays True while initControls sets control values, so any handler those
                    ' changes raise returns at once instead of building a list on a half-built
                    ' form.
                    Me.mIsIgnoreEvent = True    'すぐ下の初期化でフラグをセットしてない
                    initControls()              'コントロールの初期化          
                    mIsIgnoreRenew = True       'これより上で、この処理を行うと例外が発生
                    mIsIgnoreRenew = False
                    Me.mIsIgnoreEvent = False

                    '正常起動してFormを終了する時にもデータ保存されるように設定する
                    Run.ProcessEndIsDataSave = True

                    ' No list exists until the first date-handler run from クライアントForm_Myプログラム開始.
                    m全利用者_居住利用リスト = Nothing
                    m日単位の翌月への複写あり_有料サービス_リスト = New List(Of cデータ_居住利用)
                Catch ex As Exception
                    ' Any setup failure is shown together with its stack trace; the constructor
                    ' then returns normally with the form partly set up.
                    MsgBox("利用管理 居住利用（月単位）画面 でエラー - " & ex.Message & vbCr & ex.StackTrace)
                    If fc._IsDebug Then Stop

                End Try

            End With

        End Using

    End Sub


    ''' <summary>
    ''' Lays out the monthly or daily variant of the form, keeps the column labels and bulk buttons
    ''' in member arrays, creates one combo button per column in the grid, restores the sort order
    ''' and attaches every event handler. Handlers are attached after the values are set, so setting
    ''' those values here does not start a list build.
    ''' </summary>
    Private Sub initControls()

        Dim lblカラム名称List() As Label
        Dim lblカラム件数List() As Label
        Dim lblカラム金額List() As Label

        With クライアントForm

            ' The print button is shown only when the ini debug flag for this screen is on.
            .btn印刷.Visible = PropIni.IsDebug_利用管理_居住利用画面印刷

            ' Start date priority: the shared selected date, then the user-list option month, then
            ' today. If the chosen date falls in the current year-month it becomes today, so the
            ' daily page opens on the current day.
            Dim w選択年月日 As Date = mFirstCare_共通情報.Selected付帯サービス_基準年月日
            If mAdo.isNullDate(w選択年月日) Then
                w選択年月日 = m利用者リスト.RiyosyaListOptionNengetu
                If mAdo.isNullDate(w選択年月日) Then w選択年月日 = fc.d日付関係.当日(False)
            End If
            If fc.d日付関係.西暦YM_Int(w選択年月日) = fc.d日付関係.西暦YM_Int(fc.d日付関係.当日(False)) Then w選択年月日 = fc.d日付関係.当日(False)

            ' Goes through the property setter, which stores the value in Option基準年月 or the date
            ' picker depending on the page.
            Me.画面_基準年月 = w選択年月日


            If Run.PageNo = 0 Then
                '月単位

                .My日付表示パネル1._My表示パターン = My日付表示パネル.en日付表示パネル_表示パターン.年月
                .lblタイトル全利用者.Location = New Point(.My日付表示パネル1.Left + 180, .My日付表示パネル1.Top + 20)

                .date対象年月日.Visible = False
                .lbl基準年月.Location = New Point(.lblタイトル全利用者.Left + 240, .lblタイトル全利用者.Top + 4)
                .cmb基準年月.Location = New Point(.lbl基準年月.Left + .lbl基準年月.Width + 4, .lbl基準年月.Top - 4)
                ' Fills the month combo around the year-month just chosen.
                c統計情報.MakeCombo基準年月(.cmb基準年月, fc.d日付関係.西暦YM_Int(Me.画面_基準年月), Date.MinValue)

                If mIs全エディション_ただし高齢者住宅版を除く Then
                    .Label23.Left += 16
                Else
                    .Label23.Left += 16
                End If

                ' The batch-expand button starts visible; in サービス提供 mode it is hidden unless
                ' fc.Is小規模多機能版_認証済み, and in that mode it is also renamed.
                .btn前月からの一括展開.Visible = True
                If fc.Is小規模多機能版_認証済み Then
                Else
                    If mIs全エディション_ただし高齢者住宅版を除く Then .btn前月からの一括展開.Visible = False
                End If
                If mIs全エディション_ただし高齢者住宅版を除く Then .btn前月からの一括展開.Text = "対象年月の一括展開"
                .btn前月からの一括展開.Left = .cmb基準年月.Left + .cmb基準年月.Width + 4
                .btn前月からの一括展開.Top = .cmb基準年月.Top - 1
                .btn前月からの一括展開.Width = 120

            Else
                '日単位
                .My日付表示パネル1._My表示パターン = My日付表示パネル.en日付表示パネル_表示パターン.年月日_曜日
                .lblタイトル全利用者.Location = New Point(.My日付表示パネル1.Left + 250, .My日付表示パネル1.Top + 22)
                ' Overwritten below by the label count, as on the monthly page.
                m一行当りの項目数 = 6

                .lbl基準年月.Text = "対象日"
                .cmb基準年月.Visible = False
                .lbl基準年月.Location = New Point(.lblタイトル全利用者.Left + 170, .lblタイトル全利用者.Top + 2)
                .date対象年月日.Location = New Point(.lbl基準年月.Left + .lbl基準年月.Width + 4, .lbl基準年月.Top - 4)


                .Label35.Text = "【日／随時計】"
                .Label35.Left -= 3
                .Button1.Left = 174
                .lbl家賃.Left += 8
                .lbl家賃.SendToBack()   '文字にアンダーラインを引く時に必須
                .Label23.Left = .Label1.Left + .Label1.Width - .Label23.Width


                .btn前月からの一括展開.Visible = False

            End If


            AddHandler .btn前月からの一括展開.Click, AddressOf クライアントForm_btn前月からの一括複写Click

            '保存ボタンのイベント
            mBtn保存 = .btn保存
            AddHandler .btn保存.Click, AddressOf Click_保存ボタン


            '印刷ボタンのイベント
            mBtn印刷 = .btn印刷
            AddHandler .btn印刷.Click, AddressOf Click_印刷ボタン


            ' Three parallel six-element label sets, one label per visible column in each;
            ' refresh画面 fills them by the same index.
            lblカラム名称List = New Label() {.lbl家賃, .Label28, .Label29, .Label32, .Label34, .Label33}
            lblカラム件数List = New Label() {.Label1, .Label3, .Label6, .Label10, .Label40, .Label42}
            lblカラム金額List = New Label() {.Label23, .Label22, .Label21, .Label18, .Label38, .Label41}

            Dim btn一括設定List() As Button = New Button() {.btn一括設定0, .btn一括設定1, .btn一括設定2, .btn一括設定3, .btn一括設定4, .btn一括設定5}


            ' Spreads the name labels 90 px apart from x=280; the column loop below moves them
            ' again to sit over the combo buttons.
            Dim w名称left As Integer = 280
            Dim w名称width As Integer = 90
            Me.mLabelカラム名称List = New Label(lblカラム名称List.Length - 1) {}
            Array.Copy(lblカラム名称List, Me.mLabelカラム名称List, lblカラム名称List.Length)
            For Each w名称ctl As Label In Me.mLabelカラム名称List
                w名称ctl.Text = ""
                w名称ctl.Left = w名称left
                w名称ctl.Width = w名称width
                w名称left += w名称width
            Next


            Me.mLabelカラム件数List = New Label(lblカラム件数List.Length - 1) {}
            Array.Copy(lblカラム件数List, Me.mLabelカラム件数List, lblカラム件数List.Length)
            For Each ctl As Label In Me.mLabelカラム件数List
                ctl.Text = ""
            Next

            Me.mLabelカラム金額List = New Label(lblカラム金額List.Length - 1) {}
            Array.Copy(lblカラム金額List, Me.mLabelカラム金額List, lblカラム金額List.Length)
            For Each ctl As Label In Me.mLabelカラム金額List
                ctl.Text = ""
            Next

            .Label23.Text = ""
            .Label11.Text = ""
            .Label16.Text = ""
            .Label15.Text = ""
            .lbl表示件数.Text = ""


            .Button1.BringToFront()
            .Button2.BringToFront()
            .Button2.Left += 5

            '一括設定ボタンの設定

            Me.m一括設定ボタンList = New Button(btn一括設定List.Length - 1) {}

            ' All six bulk buttons share one handler and start hidden; refresh画面 shows only those
            ' over fixed-price columns.
            For i As Integer = 0 To btn一括設定List.Length - 1
                Me.m一括設定ボタンList(i) = btn一括設定List(i)
                AddHandler Me.m一括設定ボタンList(i).Click, AddressOf クライアントForm_btn一括設定Click
                Me.m一括設定ボタンList(i).Visible = False
            Next
            ' Both radios share one handler, which only relabels the bulk buttons to 設定 or 解除.
            AddHandler .radio一括設定.CheckedChanged, AddressOf クライアントForm_radio一括関連Click
            AddHandler .radio一括解除.CheckedChanged, AddressOf クライアントForm_radio一括関連Click


            '一覧データ作成
            Dim w幅 As Integer = 78
            Dim w項目_高 As Integer = 18
            ' Ties the column count to the label arrays (six), so the grid, the totals arrays and
            ' paging all agree on the number of visible columns.
            m一行当りの項目数 = mLabelカラム名称List.Length
            Dim mExtra一覧(m一行当りの項目数 - 1) As My一覧SelectListコントロール付き.cExtraコントロール_定義

            ' Columns are 78 px wide with a 12 px gap, and each name label sits 34 px left of its
            ' combo. For example, the monthly page puts combos at x=228, 318, 408 and labels at
            ' 194, 284, 374; the daily page starts 2 px further left and moves each label another
            ' 4 px.
            Dim w_name基準left As Integer = 218 + 10
            If Run.PageNo = 1 Then
                '日単位画面サイズ調整
                w_name基準left -= 2
            End If

            For i As Integer = 0 To mExtra一覧.Length - 1
                Dim w項目 As New My一覧SelectListコントロール付き.cExtraコントロール_定義
                With w項目
                    .ctl = New MyComboButton
                    .ctl.Height = w項目_高
                    .left = w_name基準left
                    .width = w幅
                    .comboList = New cComboData() {}
                End With

                mExtra一覧(i) = w項目
                mLabelカラム名称List(i).Left = w_name基準left - 34

                If Run.PageNo = 1 Then
                    '日単位画面サイズ調整
                    With lblカラム名称List(i)
                        .Left -= 4
                    End With
                End If
                w_name基準left += w幅 + 12   '次の一覧コンボのleft
            Next

            ' The monthly page fixes the first column at 228 and sends its label to the back so
            ' its underline is drawn.
            If Run.PageNo = 0 Then
                mExtra一覧(0).left = 228
                mLabelカラム名称List(0).Left = mExtra一覧(0).left - 34
                mLabelカラム名称List(0).SendToBack()   'テキスト 下線 を使用するための処置

                .Button1.Left = 176
            End If


            ' Builds one MyComboButton per definition in every grid row.
            .My一覧SelectListコントロール付き1._CreateControl(mExtra一覧, -2)


            ' The empty overlay hides the grid until data is first drawn.
            Me.mDummyList = New MyGradSelectList
            クライアントForm.Controls.Add(mDummyList)
            With mDummyList
                .Left = クライアントForm.My一覧SelectListコントロール付き1.Left
                .Width = クライアントForm.My一覧SelectListコントロール付き1.Width
                .Height = クライアントForm.My一覧SelectListコントロール付き1.Height
                .Top = クライアントForm.My一覧SelectListコントロール付き1.Top

                .BeginUpdate()

                .EndUpadte()
                .BringToFront()
            End With

            ' Fills the floor and unit combos before their handlers are attached, so setting
            ' SelectedIndex there raises no rebuild.
            Me.MakeフロアCombo()

            ' The sort order is restored from the ini: "1" means room registration order, and any
            ' other value means name order.
            If fc.Is居住モード Then
                Dim wDisplayOrder As String = PropIni_.居住サービス_利用者表示順
                Select Case wDisplayOrder
                    Case "0"    '名前順
                        .radio利用者名順.Checked = True
                    Case "1"    '居室情報登録順
                        .radio居室情報登録順.Checked = True
                    Case Else
                        .radio利用者名順.Checked = True
                End Select
            End If


            ' Grid callbacks: the first two supply a cell's menu items and value, Clicking may
            ' open the detail dialog and cancel, Click stores the choice, and the last picks the
            ' text colour.
            AddHandler .My一覧SelectListコントロール付き1._MyRequestボタン情報初期化, AddressOf クライアントForm_MyRequestボタン情報初期化
            AddHandler .My一覧SelectListコントロール付き1._MyRequestボタン値, AddressOf クライアントForm_MyRequestボタン値
            AddHandler .My一覧SelectListコントロール付き1._MyButtonClicking, AddressOf クライアントForm_MyButtonClicking
            AddHandler .My一覧SelectListコントロール付き1._MyButtonClick, AddressOf クライアントForm_MyButtonClick
            AddHandler .My一覧SelectListコントロール付き1._MyRequestボタン表示色, AddressOf クライアントForm_My一覧_Requestボタン表示色

            AddHandler .My一覧SelectListコントロール付き1.My一覧SelectList1._MyListClick, AddressOf クライアントForm_My一覧SelectListコントロール付きClick

            ' The month combo and the date picker share one handler, which decides from Run.PageNo
            ' which control to read.
            AddHandler .cmb基準年月.SelectedIndexChanged, AddressOf クライアントForm_cmb基準年月Click
            AddHandler .date対象年月日._MyTextChanged, AddressOf クライアントForm_cmb基準年月Click
            AddHandler .cmbフロア.SelectedIndexChanged, AddressOf Me.クライアントForm_cmbフロア_Click
            AddHandler .cmb備考ユニット名等.SelectedIndexChanged, AddressOf Me.クライアントForm_cmb備考ユニット_Click

            AddHandler .Button1.Click, AddressOf クライアントForm_btn前へClick
            AddHandler .Button2.Click, AddressOf クライアントForm_btn次へClick

            AddHandler .radio利用者名順.CheckedChanged, AddressOf Me.クライアントForm_radio利用者名順_居室情報登録順Click
            AddHandler .radio居室情報登録順.CheckedChanged, AddressOf Me.クライアントForm_radio利用者名順_居室情報登録順Click

            AddHandler .VisibleChanged, AddressOf Me.クライアントForm_最小化


            'サービス種類による絞込み
            AddHandler .Myサービス種類ボタン1.btnサービス種類Clicking, AddressOf クライアントForm_btnサービス種類Clicking
            AddHandler .Myサービス種類ボタン1.btnサービス種類Click, AddressOf クライアントForm_btnサービス種類Click
            ' The service-type buttons are hidden in 居住 mode on both pages, and also on the
            ' monthly page when fc.Is小規模多機能版_認証済み.
            If Run.PageNo = 0 Then
                '月単位
                If fc.Is居住モード OrElse fc.Is小規模多機能版_認証済み Then
                    .Myサービス種類ボタン1.Visible = False
                End If
            Else
                '日単位
                If fc.Is居住モード Then
                    .Myサービス種類ボタン1.Visible = False
                End If

            End If

            AddHandler .btn飲食品軽減税率累計を反映.Click, AddressOf Me.クライアントForm_btn飲食品軽減税率累計を反映Click
            飲食品軽減税率累計を反映の表示制御()

        End With

    End Sub


    ''' <summary>
    ''' Shows the eight listed controls through the base class, then builds the first list by
    ''' calling the date handler directly with the month combo as sender.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()

        With クライアントForm
            Dim initcontrols_WAIT(7) As Control
            initcontrols_WAIT(0) = .btn前月からの一括展開
            initcontrols_WAIT(1) = .btn印刷
            initcontrols_WAIT(2) = .cmb基準年月
            initcontrols_WAIT(3) = .date対象年月日
            initcontrols_WAIT(4) = mChk実績がある利用者のみ表示
            initcontrols_WAIT(5) = mChk割当て済み利用者のみ表示
            initcontrols_WAIT(6) = .Myサービス種類ボタン1
            initcontrols_WAIT(7) = .btn飲食品軽減税率累計を反映


            Me.初期処理前_コントロール全表示(initcontrols_WAIT)

            クライアントForm_cmb基準年月Click(.cmb基準年月, System.EventArgs.Empty)

            クライアントForm.pnl住宅版絞込.Visible = (fc.Is高齢者住宅版_認証済み AndAlso fc.Is居住モード)


        End With

    End Sub

    ''' <summary>
    ''' Rebuilds everything for a new date. If unsaved edits exist, カテゴリ別共通リスト_Clicking may cancel,
    ''' and then the old value is put back. Otherwise the date is stored, the pricing era is chosen,
    ''' and the list is rebuilt, reloaded and redrawn, all under a wait cursor.
    ''' </summary>
    Private Sub クライアントForm_cmb基準年月Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Guards against reentry; the flag stays True until the rebuild ends, so value changes
        ' made below, such as restoring the picker, return here at once.
        If Me.mIsIgnoreEvent Then Exit Sub
        クライアントForm.PictureBox1.Focus()
        Me.mIsIgnoreEvent = True
        If Me.IsUpdate Then
            Dim wIsキャンセル As Boolean = False
            Me.カテゴリ別共通リスト_Clicking(wIsキャンセル)

            If wIsキャンセル Then
                Me.mIsIgnoreEvent = True
                '値をもとの戻す


                If Run.PageNo = 0 Then
                    Dim w As cComboData
                    For Each w In CType(sender, System.Windows.Forms.ComboBox).Items
                        ' 画面_基準年月 has not been changed yet, so it still holds the old date whose
                        ' combo item should be reselected.
                        If DateJp.CDate(w.内部キー) = 画面_基準年月 Then
                            CType(sender, System.Windows.Forms.ComboBox).SelectedItem = w
                            Exit For
                        End If
                    Next
                Else
                    クライアントForm.date対象年月日._My日付 = m直前の対象年月日
                End If
                Me.mIsIgnoreEvent = False
                Exit Sub
            End If
        End If


        ' On the monthly page the date comes from the selected combo item's key; on the daily page
        ' it comes from the picker.
        If Run.PageNo = 0 Then
            画面_基準年月 = DateJp.CDate(CType((CType(sender, System.Windows.Forms.ComboBox).SelectedItem), cComboData).内部キー)
        Else
            画面_基準年月 = クライアントForm.date対象年月日._My日付
        End If

        ' Year-months before the threshold use the old service classes and hide the reduced-tax
        ' legend and button; later ones show the legend and let 飲食品軽減税率累計を反映の表示制御 decide on the
        ' button.
        If fc.d日付関係.西暦YM_Int(画面_基準年月) < 201910 Then
            mIs旧保険外 = True
            クライアントForm.lbl凡例_軽減税率.Visible = False
            クライアントForm.lbl凡例_軽減税率_色.Visible = False
            クライアントForm.btn飲食品軽減税率累計を反映.Visible = False
        Else
            mIs旧保険外 = False
            クライアントForm.lbl凡例_軽減税率.Visible = True
            クライアントForm.lbl凡例_軽減税率_色.Visible = True
            Me.飲食品軽減税率累計を反映の表示制御()

        End If

        ' Fills the combos only the first time, because MakeフロアCombo returns early once the floor
        ' combo has items.
        MakeフロアCombo()

        Using wクリック待機 As New cWaitカーソル(クライアントForm, True)

            createRiyosyaList()

            'キャッシュ日付が1日ずれてしまいます。(V3継承)
            Me.Reload画面上のリスト(True)

            Me.refresh画面()

        End Using

        mIsIgnoreEvent = False

        ' Writes back to the shared info only when the year-month changes, so moving between days
        ' of the same month keeps the stored date.
        If fc.d日付関係.西暦YM_Int(mFirstCare_共通情報.Selected付帯サービス_基準年月日) <> fc.d日付関係.西暦YM_Int(画面_基準年月) Then
            mFirstCare_共通情報.Selected付帯サービス_基準年月日 = 画面_基準年月
        End If

    End Sub

    Private Sub クライアントForm_cmbフロア_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        クライアントForm_cmbフロア備考ユニット共通_Click(sender, e, 画面_フロア)
    End Sub

    Private Sub クライアントForm_cmb備考ユニット_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        クライアントForm_cmbフロア備考ユニット共通_Click(sender, e, 画面_備考ユニット)
    End Sub


    ''' <summary>
    ''' Shared handler for the floor and unit combos. ref画面_選択 is the member passed ByRef by the
    ''' caller, so a cancel can reselect the item whose key equals the stored value, and a success
    ''' stores the new key before the list is rebuilt.
    ''' </summary>
    Private Sub クライアントForm_cmbフロア備考ユニット共通_Click(ByVal sender As System.Object, ByVal e As System.EventArgs, ByRef ref画面_選択 As String)

        If Me.mIsIgnoreEvent Then Exit Sub
        クライアントForm.PictureBox1.Focus()
        Me.mIsIgnoreEvent = True
        If Me.IsUpdate Then
            Dim wIsキャンセル As Boolean = False
            Me.カテゴリ別共通リスト_Clicking(wIsキャンセル)

            If wIsキャンセル Then
                Me.mIsIgnoreEvent = True
                '値をもとの戻す

                Dim w As cComboData
                For Each w In CType(sender, System.Windows.Forms.ComboBox).Items
                    If w.内部キー = ref画面_選択 Then
                        CType(sender, System.Windows.Forms.ComboBox).SelectedItem = w
                        Exit For
                    End If
                Next

                Me.mIsIgnoreEvent = False
                Exit Sub
            End If
        End If


        ' The new key is stored before createRiyosyaList runs; createRiyosyaList reads the combo's
        ' SelectedItem itself.
        ref画面_選択 = CType((CType(sender, System.Windows.Forms.ComboBox).SelectedItem), cComboData).内部キー

        Using wクリック待機 As New cWaitカーソル(クライアントForm, True)

            createRiyosyaList()

            'キャッシュ日付が1日ずれてしまいます。(V3継承)
            Me.Reload画面上のリスト(True)

            Me.refresh画面()

        End Using

        mIsIgnoreEvent = False

    End Sub

    ''' <summary>
    ''' Works only when both fc.Is高齢者住宅版_認証済み and fc.Is居住モード are true, and only while the floor
    ''' combo is empty. It reads every room record once, registers each used bed slot (up to four
    ''' per room), and collects the distinct remark texts, sorted, for the unit combo.
    ''' </summary>
    Private Sub MakeフロアCombo()

        If fc.Is高齢者住宅版_認証済み AndAlso fc.Is居住モード Then

            With クライアントForm

                If 0 = .cmbフロア.Items.Count Then
                    Dim w一覧 As New List(Of Myビュー_施設利用管理_空床管理.Myビュー_日常業務デイ_施設系_Data)

                    Dim wWork As New Myビュー_施設利用管理_空床管理.Myビュー_日常業務デイ_施設系_Data

                    Dim w備考ユニット As New List(Of String)
                    Dim wFLOOR, wROOM, wBIKO As String

                    Dim i As Integer
                    Dim wBEDS() As String

                    For Each w As cAdo In New FCLib.SelectAll("M_登録情報_部屋", "", "", Nothing)

                        wROOM = fc.s文字関係.DecodeChar(w.GetString("コード"), True)
                        wFLOOR = fc.s文字関係.DecodeChar(w.GetString("部屋名称"), True)

                        wBEDS = New String() {
                                                    fc.s文字関係.DecodeChar(w.GetString("ベッド区分1"), True),
                                                    fc.s文字関係.DecodeChar(w.GetString("ベッド区分2"), True),
                                                    fc.s文字関係.DecodeChar(w.GetString("ベッド区分3"), True),
                                                    fc.s文字関係.DecodeChar(w.GetString("ベッド区分4"), True)}

                        For i = 0 To wBEDS.Length - 1
                            ' Empty bed slots are skipped. Each used slot is registered under the
                            ' room code plus "." and its 1-based slot number, e.g. "R1.2" for the
                            ' second slot of room code "R1".
                            If "" = wBEDS(i) Then
                                Continue For
                            End If

                            Call wWork.Add部屋情報(w一覧, wROOM & "." & CStr(i + 1), Mid(wROOM, 2, 1), wFLOOR, wBEDS(i))
                        Next

                        wBIKO = fc.s文字関係.DecodeChar(w.GetString("備考"), True)
                        ' Empty remarks are skipped, and each remark text is added only once.
                        If "" <> wBIKO Then
                            If Not w備考ユニット.Contains(wBIKO) Then
                                w備考ユニット.Add(wBIKO)
                            End If
                        End If

                    Next

                    w備考ユニット.Sort()

                    With .cmbフロア.Items
                        .Clear()

                        .Add(New cComboData("(全フロア)", ""))

                        Dim w21 = Myビュー_施設利用管理_空床管理.Myビュー_日常業務デイ_施設系_Data.Makeフロア情報リスト(w一覧)

                        ' Two LINQ sorts: the second is stable and orders by the first key
                        ' character, so items sharing a first character keep the third-character
                        ' order from the first sort.
                        Dim w22 = From item In w21
                                  Order By FCLib.fc.ToInt(Mid(item.内部キー, 3, 1), False)
                        Dim w23 = From item In w22
                                  Order By FCLib.fc.ToInt(Mid(item.内部キー, 1, 1), False)

                        Dim w24 = w23.ToList

                        Dim w_distinct As New List(Of String)

                        For Each w3 In w24

                            ' The first time a leading key character appears, a building-wide item
                            ' with that one-character key goes in before its floors.
                            ' createRiyosyaList treats a one-character key as a building filter,
                            ' an empty key as no filter, and a longer key as one exact floor.
                            If Not w_distinct.Contains(Mid(w3.内部キー, 1, 1)) Then

                                w_distinct.Add(Mid(w3.内部キー, 1, 1))

                                .Add(New cComboData(c登録_NewType_部屋情報画面.Get建物名称(Mid(w3.内部キー, 1, 1)) & " (全フロア)", Mid(w3.内部キー, 1, 1)))
                            End If

                            .Add(w3)
                        Next

                    End With

                    ' Index 0 is the "(全フロア)" item with an empty key, so no floor filter is
                    ' applied at first.
                    .cmbフロア.SelectedIndex = 0


                    '備考ユニット名等
                    With .cmb備考ユニット名等.Items
                        .Clear()

                        .Add(New cComboData("(全て)", ""))

                        For Each w3 In w備考ユニット
                            .Add(New cComboData(w3, w3))
                        Next

                    End With
                    ' Index 0 is "(全て)" with an empty key, meaning no unit filter.
                    .cmb備考ユニット名等.SelectedIndex = 0
                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the column list and every user row for the shown date. First the service columns
    ''' are chosen. Then each valid user gets a row whose cell entries are found in, or added to,
    ''' the shared cache. In サービス提供 mode, usage counts and service labels are then added from the
    ''' monthly and medical records. Finally the checkbox and service-type filters drop rows, the
    ''' list is sorted and handed to the grid, and IsUpdate is cleared.
    ''' </summary>
    Private Sub createRiyosyaList()

        Dim i2ctlList As Dictionary(Of String, c一覧表示_データクラス)


        i2ctlList = New Dictionary(Of String, c一覧表示_データクラス)
        Dim i As Integer '対象行

        Dim w対象年月日 As Date = Me.画面_基準年月()

        ' The schedule range always runs to month end, even on the daily page, because later
        ' lookups search days across the month.
        m居住情報 = New cデータ_利用者_スケジュール情報(w対象年月日, fc.d日付関係.月末(w対象年月日), "", False)
        '-----------------

        If mIs旧保険外 Then
            cデータ_登録_有料サービス.CreateCash(False)
        Else
            cデータ_登録_有料サービス_201910.CreateCash(False)
        End If

        Me.mカラム_有料サービス_リスト.Clear()
        '========================================================
        Dim w対象_サービス種類 As cデータ_登録_有料サービスBase.enサービス種類による絞込み = cデータ_登録_有料サービスBase.enサービス種類による絞込み.全てが対象
        ' 居住 mode keeps unspecified plus housing services; サービス提供 mode keeps unspecified plus
        ' care-service types; any other mode keeps all.
        If fc.Is居住モード Then
            w対象_サービス種類 = cデータ_登録_有料サービスBase.enサービス種類による絞込み.無指定と高齢者住宅
        ElseIf fc.Isサービス提供モード Then
            w対象_サービス種類 = cデータ_登録_有料サービスBase.enサービス種類による絞込み.無指定と介護保険サービス種類
        End If

        Dim w = New List(Of cデータ_登録_有料サービスBase)
        If mIs旧保険外 Then
            For Each v As cデータ_登録_有料サービス In cデータ_登録_有料サービス.SortedList(w対象_サービス種類, False)
                w.Add(v)
            Next
        Else
            For Each v As cデータ_登録_有料サービス_201910 In cデータ_登録_有料サービス_201910.SortedList(w対象_サービス種類, False)
                w.Add(v)
            Next
        End If

        ' Column filter: only in サービス提供 mode without fc.Is小規模多機能版_認証済み does the chosen
        ' service-type button narrow the columns. A selected value of 13 also keeps services whose
        ' 対象_サービス種類 is "03", and 0 keeps all.
        For Each v As cデータ_登録_有料サービスBase In w
            If fc.Is居住モード Then
            ElseIf fc.Is小規模多機能版_認証済み Then
            Else
                'サービス提供モード時
                If クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 = 0 Then
                    '絞込みなし
                Else
                    '絞込みあり
                    If fc.ToInt(v.対象_サービス種類, False) = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 _
                        OrElse (クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 = 13 And v.対象_サービス種類 = "03") Then
                        '選択済みのサービス種類と一致
                    Else
                        Continue For
                    End If
                End If
            End If

            ' The daily page drops monthly-billed services; the monthly page keeps only
            ' monthly-billed ones.
            If Run.PageNo = 1 Then
                If v._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.月単位 Then Continue For
            Else
                If v._p課金単位 <> cデータ_登録_有料サービスBase.en課金単位.月単位 Then Continue For
            End If

            mカラム_有料サービス_リスト.Add(v)
        Next


        Dim w_利用者 As cCashRiyosya
        Dim w該当日 As cデータ_利用者_スケジュール情報.cスケジュール情報
        Dim w部屋 As cデータ_予約情報
        Dim w一覧データ As c一覧表示_データクラス
        Dim k As Integer

        If Run.PageNo = 0 Then

            If mIs全エディション_ただし高齢者住宅版を除く Then

            Else

                ' Rent is column 0 only on the monthly page, outside サービス提供 mode, and when the
                ' room-rent setting is on; column index 0 then refers to rent in every row.
                If mCashManager.m初期値情報.各種登録情報_部屋情報の家賃を使う Then

                    If mIs旧保険外 Then
                        m家賃 = cデータ_登録_有料サービス.Create家賃データ()
                    Else
                        m家賃 = cデータ_登録_有料サービス_201910.Create家賃データ()
                    End If
                    mカラム_有料サービス_リスト.Insert(0, m家賃)
                    ReDim mカラム_インデックス_リスト(mLabelカラム名称List.Length - 1)
                    For k = 0 To mカラム_インデックス_リスト.Length - 1
                        If k < mカラム_有料サービス_リスト.Count Then
                            mカラム_インデックス_リスト(k) = k
                        Else
                            mカラム_インデックス_リスト(k) = -1
                        End If
                    Next
                End If

            End If
        End If
        '========================================================

        i = 0


        Dim wret小規模多機能 As Integer = 0
        If fc.Is小規模多機能版_認証済み Then
            wret小規模多機能 = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類
            '				=0:全てを対象とする
            '				=1:通所介護（1:通い/2:訪問/6:訪看/3:宿泊/4:泊まり/8 短期/15：自費月毎)

        End If

        ' Loads the cache for the year-month; its entries are matched below by key and later saved
        ' by InvokeSaveData.
        Call cデータ_居住利用.CreateCashList_居住利用一覧用リスト(fc.d日付関係.西暦YM_Int(w対象年月日))

        Dim w自費対象サービス_利用者日付単位_List As List(Of cCashData) = cデータ_居住利用.CashList_居住利用一覧用リスト.Sort_フリガナ(w対象_サービス種類)

        m全利用者_居住利用リスト = New List(Of c一覧表示_データクラス)

        For Each w_利用者 In mCashManager.mRiyosya

            ' Skips empty slots and invalid users, and in サービス提供 mode skips users flagged Is自立.
            If w_利用者 Is Nothing Then Continue For
            If Not w_利用者.IsYuko Then Continue For
            If w_利用者.Is自立 AndAlso fc.Isサービス提供モード = True Then Continue For

            w該当日 = Nothing

            ' サービス提供 mode uses an empty schedule object, so there is no room check and no floor or
            ' unit filter.
            If mIs全エディション_ただし高齢者住宅版を除く Then

                w該当日 = New cデータ_利用者_スケジュール情報.cスケジュール情報

            Else
                '1: 寮生 .FK_部屋コード isnullでない場合は 全ての日割りについて equならば OK
                w部屋 = Nothing

                '空の部屋情報ではない日付を探す
                Dim fromDay As Integer = 1
                Dim toDay As Integer = 31

                If Run.PageNo = 1 Then
                    fromDay = fc.d日付関係.日付D_Int(w対象年月日)
                    toDay = fromDay
                End If

                For ip3 As Integer = fromDay To toDay
                    w該当日 = m居住情報.Find利用者(w_利用者.PK_Key, fc.d日付関係.西暦YM_Int2Date日指定(fc.d日付関係.西暦YM_Int(w対象年月日), ip3), False, False)
                    w部屋 = m居住情報.Find利用者_部屋情報データ(w_利用者.PK_Key, fc.d日付関係.西暦YM_Int2Date日指定(fc.d日付関係.西暦YM_Int(w対象年月日), ip3))

                    If w該当日 IsNot Nothing Then
                        If "" <> w該当日.フロア情報 Then Exit For
                        '空室時以外の日付を捜す
                    End If
                Next

                ' A row is created only when a schedule was found and it names a room.
                If w該当日 Is Nothing Then Continue For

                If "" = w該当日.部屋名称 Then
                    Continue For
                End If

                With クライアントForm

                    ' Floor filter: w_フロア is the room code's third character, a tab, then its
                    ' second character. For code "X23" that gives "3", tab, "2". A one-character
                    ' key such as "3" compares only the first character; a longer key must equal
                    ' the whole string.
                    If .cmbフロア.SelectedItem IsNot Nothing AndAlso w部屋 IsNot Nothing Then
                        'フロア指定あり
                        Dim wFloor As cComboData = CType(.cmbフロア.SelectedItem, cComboData)

                        Dim w_フロア As String = Mid(w部屋.FK_部屋コード, 3, 1) & vbTab & Mid(w部屋.FK_部屋コード, 2, 1)

                        If "" <> wFloor.内部キー AndAlso 1 <> wFloor.内部キー.Length Then
                            'フロアの各階及び全フロア指定時
                            If w_フロア <> wFloor.内部キー Then Continue For
                        End If

                        If 1 = wFloor.内部キー.Length Then
                            '1文字の時は「棟」を指定
                            If Mid(w_フロア, 1, 1) <> Mid(wFloor.内部キー, 1, 1) Then Continue For
                        End If
                    End If


                    ' Unit filter: with a non-empty key, the room's 備考 must equal the chosen
                    ' remark text.
                    If .cmb備考ユニット名等.SelectedItem IsNot Nothing AndAlso w部屋 IsNot Nothing Then
                        Dim w備考ユニット名 As cComboData = CType(.cmb備考ユニット名等.SelectedItem, cComboData)

                        Dim w部屋情報 As cデータ_NewType_登録_部屋情報 = mCashManager.Get部屋情報(w部屋.FK_部屋コード)

                        If "" <> w備考ユニット名.内部キー Then
                            '備考ユニット名等検索
                            If w部屋情報.備考 <> w備考ユニット名.内部キー Then Continue For
                        End If
                    End If
                End With
            End If
            '--------------------------------

            w一覧データ = New c一覧表示_データクラス

            With w一覧データ
                .内部キー_FK_利用者 = w_利用者.PK_Key
                .よみ = w_利用者.simeiKana
                .Dis利用者名 = w_利用者.simei

                .利用者キャッシュデータ = w_利用者

            End With


            Dim wn通番 As Integer = Integer.MinValue
            Dim wn通番_max As Integer = 0

            With w一覧データ
                .居住利用_対象年月日 = w対象年月日

                .居住利用_利用者氏名 = w_利用者.simei

                ' In サービス提供 mode the daily page starts with empty text, which the service labels
                ' below fill in; in other modes it is floor info plus room name.
                If mIs全エディション_ただし高齢者住宅版を除く Then
                    If Run.PageNo = 1 Then .居住利用_居室情報 = ""
                Else
                    .居住利用_居室情報 = w該当日.フロア情報 & " " & w該当日.部屋名称
                End If

                .居住利用_表示用通番 = w該当日.表示用通番

                If mIs全エディション_ただし高齢者住宅版を除く Then

                Else
                    ' Outside サービス提供 mode a user needs a cached rent entry for this month.
                    ' Continue For here skips the user's whole row, not just the rent cell.
                    Dim wキーCode_家賃 As String = ""
                    If mIs旧保険外 Then
                        wキーCode_家賃 = cデータ_登録_有料サービスBase.Make家賃キー(w_利用者.PK_Key, w対象年月日)
                    Else
                        wキーCode_家賃 = cデータ_登録_有料サービスBase.Make家賃キー(w_利用者.PK_Key, w対象年月日)
                    End If


                    '------------------------

                    Dim w_家賃 As cCashData = cデータ_居住利用.CashList_居住利用一覧用リスト.Find(wキーCode_家賃)
                    If w_家賃 Is Nothing Then Continue For
                    .居住利用_家賃 = Null2Int(CType(w_家賃.mData, cデータ_居住利用).単価)
                End If


                .居住利用_外出_外泊状況 = ""

                .居住利用_有料サービス_リスト = New List(Of cデータ_居住利用)
                ' Cache key is user key, "_", target date (YMD), "_", and charge code. A missing
                ' entry is created with 個数 0 and added to the shared cache, so later edits and
                ' saves find the same object; such entries stay unsaved unless their count becomes
                ' positive.
                For Each w_有料 As cデータ_登録_有料サービスBase In mカラム_有料サービス_リスト

                    Dim wキーCode As String = w_利用者.PK_Key & "_" & fc.d日付関係.西暦YMD(w対象年月日) & "_" & w_有料.課金コード

                    Dim work_自費 As cCashData = cデータ_居住利用.CashList_居住利用一覧用リスト.Find(wキーCode)

                    Dim w_自費 As cデータ_居住利用 = Nothing
                    If work_自費 Is Nothing Then
                        '<なし>は、データが無い時、新しいデータを作っているだけ

                        w_自費 = New cデータ_居住利用

                        With w_自費
                            .Set利用者情報(w_利用者)
                            .対象年月 = fc.d日付関係.西暦YM_Int(w対象年月日)
                            ' Monthly entries carry Integer.MinValue as 日付; daily entries carry
                            ' the target day number.
                            .日付 = Integer.MinValue
                            If Run.PageNo = 1 Then .日付 = fc.d日付関係.日付D_Int(w対象年月日)

                            .Set有料サービス情報(w_有料)
                            .個数 = 0
                        End With


                        Dim work_居住利用 As New cデータ_居住利用.c一覧表示用データ
                        work_居住利用.mData = w_自費
                        cデータ_居住利用.CashList_居住利用一覧用リスト.Add(work_居住利用, False)

                    Else
                        w_自費 = (CType(work_自費.mData, cデータ_居住利用))
                    End If

                    ' Refreshes the day-split information from the current schedule for both new
                    ' and cached entries.
                    w_自費.Set月単位の日割り情報(m居住情報)

                    .居住利用_有料サービス_リスト.Add(w_自費)
                Next

                ' Total of the user's cached entries outside this screen's columns: the sum over
                ' all the user's entries minus this screen's column total. For example, entries
                ' adding to 12,000 with columns totalling 2,000 give 10,000.
                .居住利用_対象外の合計値 = 0
                For Each w_自費課金 As cCashData In w自費対象サービス_利用者日付単位_List
                    If w_利用者.PK_Key <> CType(w_自費課金.mData, cデータ_居住利用).FK_利用者 Then Continue For

                    Dim w対象外 = CType(w_自費課金.mData, cデータ_居住利用)
                    w対象外.Set月単位の日割り情報(m居住情報)

                    .居住利用_対象外の合計値 += w対象外._金額

                Next
                .居住利用_対象外の合計値 = .居住利用_対象外の合計値 - cデータ_居住利用.Calc合計金額(.居住利用_有料サービス_リスト)

            End With

            m全利用者_居住利用リスト.Add(w一覧データ)
        Next


        ' Monthly billing info for the same year-month, used below to recompute service codes for
        ' matching records.
        Dim w自費情報_月間 As List(Of c請求_月単位情報) = makeList請求_月単位情報(w対象年月日)

        If mIs全エディション_ただし高齢者住宅版を除く Then

            Dim w対象月初 As Date = fc.d日付関係.月初(w対象年月日)
            Dim w対象月末 As Date = fc.d日付関係.月末_最終時間(w対象年月日)

            '2) cスケジュールごと、月間自費毎に結びつける
            For Each w_ado As cAdo In _
                New SelectAll("T_実績管理_居宅_月間", String.Format("[サービス開始日時] Between '{0}' And '{1}'", fc.d日付関係.西暦YMD(w対象月初), fc.d日付関係.月末_最終時間(w対象月末)), "", fc.AdoObj_Seq)

                Dim mサービス種類 As String = Mid(w_ado.GetString("対象_サービス種類"), 1, 2)

                Dim wサービス開始日時 As Date = w_ado.GetDate("サービス開始日時")
                Dim wサービス終了日時 As Date = w_ado.GetDate("サービス終了日時")
                Dim wFK_サービス事業所 As String = w_ado.GetString("FK_サービス事業所")

                'サービス提供事業所と同一の月間情報を探す
                If wFK_サービス事業所 <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(mサービス種類) Then
                    Continue For
                End If

                ' On the daily page, records of types 17 or 67 count when the target date lies
                ' between their start and end dates; any other type must start on the target date.
                If "17" = mサービス種類 OrElse "67" = mサービス種類 Then
                    If Run.PageNo = 1 AndAlso Not (wサービス開始日時 <= w対象年月日 AndAlso w対象年月日 <= fc.d日付関係.西暦YMD_Date(wサービス終了日時)) Then Continue For

                Else
                    '一日用のスケジュール・月間情報
                    If Run.PageNo = 1 AndAlso fc.d日付関係.西暦YMD(w対象年月日) <> fc.d日付関係.西暦YMD(wサービス開始日時) Then Continue For
                End If

                Dim w月間DBデータ As New c月間DB_データ
                w月間DBデータ.LoadData_Ado(w_ado, en.プランまたは実績.実績)

                ' Each licensed edition accepts only its own set of service-type numbers; others
                ' pass every type.
                If fc_.Is複合型サービス版_認証済み Then
                    If 77 <> w月間DBデータ.Intサービス種類 AndAlso 79 <> w月間DBデータ.Intサービス種類 AndAlso 99 <> w月間DBデータ.Intサービス種類 Then
                        Continue For
                    End If
                ElseIf fc.Is小規模多機能版_認証済み Then

                    If 73 <> w月間DBデータ.Intサービス種類 _
                        AndAlso 75 <> w月間DBデータ.Intサービス種類 _
                        AndAlso 68 <> w月間DBデータ.Intサービス種類 AndAlso 69 <> w月間DBデータ.Intサービス種類 _
                        AndAlso 99 <> w月間DBデータ.Intサービス種類 _
                        Then
                        Continue For
                    End If
                End If

                '####################################################################
                '小規模多機能用
                If w月間DBデータ.Is地域密着型_7X_初期加算行 Then Continue For
                If w月間DBデータ.Is地域密着型_7X_減算独立行 Then Continue For
                If w月間DBデータ.Is単独算定可能スケジュール Then Continue For
                '####################################################################

                Dim w自費情報 As c請求_月単位情報 = w自費情報_月間.FirstOrDefault(Function(d) d.PK_XXメイン = w月間DBデータ.FK_XXメイン)

                If w自費情報 IsNot Nothing Then
                    Call w月間DBデータ.Setサービスコード再計算(w自費情報, mCashManager.Get利用者情報(w月間DBデータ.FK_利用者))
                End If

                Dim w保外課金名称 As String = ""
                ' For a non-insurance schedule shown on day-care dates, the label follows its
                ' single-use service type: "15", "16" and "72" map to the three short names; other
                ' types leave it empty.
                If w月間DBデータ.Is保険外_スケジュール Then

                    '保険外サービスが、通所介護とみなし算定可能かを調査
                    Dim w_保険外サービス基本 As cデータ_登録_保険外サービスBase = Nothing

                    If fc.d日付関係.西暦YM_Int(w月間DBデータ.サービス開始日時) < 201910 Then
                        w_保険外サービス基本 = mCashManager.Get保険外サービス情報(w月間DBデータ.対象_99_保険外コード)
                    Else
                        w_保険外サービス基本 = mCashManager.Get保険外サービス情報_201910(w月間DBデータ.対象_99_保険外コード)
                    End If

                    If w_保険外サービス基本.通所日付別で表示対象とする Then
                        If "15" = w_保険外サービス基本.保険外単独専用_サービス種類 Then
                            w保外課金名称 = "通所自費"
                        ElseIf "16" = w_保険外サービス基本.保険外単独専用_サービス種類 Then
                            w保外課金名称 = "通リハ自費"
                        ElseIf "72" = w_保険外サービス基本.保険外単独専用_サービス種類 Then
                            w保外課金名称 = "認通所自費"
                        End If
                    End If
                End If

                ' Only the first row with the record's user is updated; Exit For stops the search
                ' there.
                For Each w一覧データ In m全利用者_居住利用リスト

                    If w一覧データ.内部キー_FK_利用者 = w月間DBデータ.FK_利用者 Then

                        ' Small-multifunction editions add each service fragment only when the
                        ' room text does not already contain it. Fragments are joined and a
                        ' leading "・" is removed; for example, empty text with kind 1 yields "・通い"
                        ' and then "通い".
                        If fc.Is小規模多機能版_認証済み Then
                            Dim w通い As String = ""
                            If "" = w一覧データ.居住利用_居室情報 OrElse 0 = InStr(w一覧データ.居住利用_居室情報, "通い") Then
                                If 1 = fc.ToInt(w月間DBデータ.対象_7X_小規模多機能_サービス種別, False) Then
                                    w通い = "・通い"
                                End If
                            End If

                            Dim w訪問 As String = ""
                            Dim w訪問2 As String = "訪問"
                            If fc_.Is複合型サービス版_認証済み Then
                                w訪問2 = "訪介"
                            End If

                            If "" = w一覧データ.居住利用_居室情報 OrElse 0 = InStr(w一覧データ.居住利用_居室情報, w訪問2) Then
                                If 2 = fc.ToInt(w月間DBデータ.対象_7X_小規模多機能_サービス種別, False) Then
                                    w訪問 = "・" & w訪問2
                                End If
                            End If
                            Dim w訪看 As String = ""
                            If "" = w一覧データ.居住利用_居室情報 OrElse 0 = InStr(w一覧データ.居住利用_居室情報, "訪看") Then
                                If 6 = fc.ToInt(w月間DBデータ.対象_7X_小規模多機能_サービス種別, False) Then
                                    w訪看 = "・訪看"
                                End If
                            End If


                            Dim w宿泊 As String = ""
                            If "" = w一覧データ.居住利用_居室情報 OrElse 0 = InStr(w一覧データ.居住利用_居室情報, "宿泊") Then
                                If 3 = fc.ToInt(w月間DBデータ.対象_7X_小規模多機能_サービス種別, False) Then
                                    w訪看 = "・宿泊"
                                End If
                            End If
                            If "" = w一覧データ.居住利用_居室情報 OrElse 0 = InStr(w一覧データ.居住利用_居室情報, "短期") Then
                                If 8 = fc.ToInt(w月間DBデータ.対象_7X_小規模多機能_サービス種別, False) Then
                                    w訪看 = "・短期"
                                End If
                            End If

                            Dim w保険外 As String = ""
                            If w月間DBデータ.Is保険外_スケジュール Then
                                If "" = w一覧データ.居住利用_居室情報 OrElse 0 = InStr(w一覧データ.居住利用_居室情報, "保険外") Then
                                    w保険外 = "・保険外"
                                End If
                            End If


                            '表示を制限　※利用者側の利用区分をオプションと一致するか

                            If 0 = wret小規模多機能 _
                                OrElse (11 = wret小規模多機能 AndAlso 2 = fc.ToInt(w月間DBデータ.対象_7X_小規模多機能_サービス種別, False)) _
                                OrElse (13 = wret小規模多機能 AndAlso 6 = fc.ToInt(w月間DBデータ.対象_7X_小規模多機能_サービス種別, False)) _
                                OrElse (15 = wret小規模多機能 AndAlso 1 = fc.ToInt(w月間DBデータ.対象_7X_小規模多機能_サービス種別, False)) _
                                OrElse (21 = wret小規模多機能 AndAlso 3 = fc.ToInt(w月間DBデータ.対象_7X_小規模多機能_サービス種別, False)) _
                                OrElse (22 = wret小規模多機能 AndAlso 8 = fc.ToInt(w月間DBデータ.対象_7X_小規模多機能_サービス種別, False)) Then
                                '実績を追加

                                w一覧データ.表示用_利用回数 += 1
                            End If



                            Dim w腐れ缶 As String = w保険外 & w訪問 & w訪看 & w通い & w宿泊

                            If "" <> w腐れ缶 Then
                                w一覧データ.居住利用_居室情報 &= w腐れ缶

                                If "・" = Mid(w一覧データ.居住利用_居室情報, 1, 1) Then
                                    w一覧データ.居住利用_居室情報 = Mid(w一覧データ.居住利用_居室情報, 2)
                                End If
                            End If
                        Else
                            ' Selection 78 compares through the For78 mappings; otherwise a match
                            ' of either mapped code to the two-digit selection counts the record,
                            ' and selection 0 counts every record.
                            If 78 = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 Then
                                Dim サービス_1 As Boolean = c請求_基本.Get予防To居宅_サービス種類_For78(w月間DBデータ.対象_サービス種類) = Format(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00")
                                Dim サービス_2 As Boolean = c請求_基本.Get総合支援To居宅_サービス種類_For78(w月間DBデータ.対象_サービス種類) = Format(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00")

                                If サービス_1 OrElse サービス_2 Then
                                    w一覧データ.表示用_利用回数 += 1
                                End If
                            Else
                                Dim サービス_1 As Boolean = 0 = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 _
                                    OrElse c請求_基本.Get予防To居宅_サービス種類(w月間DBデータ.対象_サービス種類) = Format(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00")
                                Dim サービス_2 As Boolean = c請求_基本.Get総合支援To居宅_サービス種類(w月間DBデータ.対象_サービス種類) = Format(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00")

                                If サービス_1 OrElse サービス_2 Then
                                    w一覧データ.表示用_利用回数 += 1
                                End If
                            End If

                            ' Collects service code names per service type, comma-terminated, so
                            ' later steps can tell how many types the user has.
                            w一覧データ.居住利用_提供したサービス種類List(w月間DBデータ.対象_サービス種類) &= w月間DBデータ.サービスコード名称 & ","

                            If "" <> w保外課金名称 Then
                                w一覧データ.居住利用_通所日付別専用の保険外単独サービス_略称 = w保外課金名称
                            End If

                            ' Non-empty types are counted, with 17 and 67 kept apart as room-less
                            ' types.
                            Dim w数_本体 As Integer = 0
                            Dim w数_居室なし As Integer = 0

                            For Each kvs In w一覧データ.居住利用_提供したサービス種類List.GetList_ALL(True)
                                Dim i_key As String = kvs.Key
                                If "" = w一覧データ.居住利用_提供したサービス種類List(i_key) Then
                                    Continue For
                                End If

                                If "17" = i_key OrElse "67" = i_key Then
                                    w数_居室なし += 1
                                Else
                                    w数_本体 += 1
                                End If
                            Next

                            ' With at most one main type, the text is this record's service code
                            ' name, except that welfare-equipment records leave the existing text
                            ' unchanged.
                            If w数_本体 <= 1 Then
                                If w月間DBデータ.Is福祉用具 Then
                                    '福祉用具　重複一覧
                                Else
                                    '福祉用具でないとき、単一情報の表示
                                    w一覧データ.居住利用_居室情報 = w月間DBデータ.サービスコード名称
                                End If
                            Else
                                w一覧データ.居住利用_居室情報 = ""

                                For Each kvs In w一覧データ.居住利用_提供したサービス種類List.GetList_ALL(True)
                                    Dim i_key As String = kvs.Key

                                    If "" <> w一覧データ.居住利用_提供したサービス種類List(i_key) Then
                                        '複数対象のみ

                                        If "17" = i_key OrElse "67" = i_key Then
                                            '居室なしは対象外
                                        Else

                                            If "" <> w一覧データ.居住利用_居室情報 Then
                                                w一覧データ.居住利用_居室情報 &= "・"
                                            End If

                                            If "99" = i_key AndAlso "" <> w一覧データ.居住利用_通所日付別専用の保険外単独サービス_略称 Then
                                                w一覧データ.居住利用_居室情報 &= w一覧データ.居住利用_通所日付別専用の保険外単独サービス_略称

                                            Else
                                                w一覧データ.居住利用_居室情報 &= c請求_基本.Getサービス種類名称(c請求_基本.Get予防To居宅_サービス種類(i_key), en.Getサービス種類名称_オプション.超短縮名, False)

                                            End If

                                        End If

                                    End If
                                Next
                                w一覧データ.居住利用_居室情報 = "［" & w一覧データ.居住利用_居室情報 & "］"


                            End If

                            ' A leading tab marks that room-less services exist; the daily row and
                            ' PrintBody strip it and show "■" instead.
                            If 0 < w数_居室なし Then w一覧データ.居住利用_居室情報 = vbTab & w一覧データ.居住利用_居室情報

                        End If

                        Exit For
                    End If
                Next
            Next

            '自費情報
            Dim w表示開始 As Date

            ' On the daily page the medical query ends at 23:59:59 on the target day.
            If Run.PageNo = 1 Then
                w表示開始 = DateJp.CDate(fc.d日付関係.西暦YMD(w対象年月日) & " 23:59:59")
            End If


            For Each w_ado As cAdo In New SelectAll(c医療_月間DB_データ._TBL名(en.プランまたは実績.実績), mTBL.サービス開始日時Between(w対象年月日, w表示開始), "", fc.AdoObj_Seq)

                Dim w月間DBデータ As New c医療_月間DB_データ
                w月間DBデータ.LoadData_Ado(w_ado)

                If w月間DBデータ.is単独算定可能スケジュール Then Continue For

                For Each w一覧データ In m全利用者_居住利用リスト
                    If w一覧データ.内部キー_FK_利用者 = w月間DBデータ.FK_利用者 Then

                        Dim w居住利用_居室情報 As String = w一覧データ.居住利用_居室情報

                        ' A leading tab is kept aside so the medical edits below work on plain
                        ' text, and it is put back afterwards.
                        Dim wStart_区別 As String = ""
                        If vbTab = Mid(w居住利用_居室情報, 1, 1) Then
                            wStart_区別 = Mid(w居住利用_居室情報, 1, 1)
                            w居住利用_居室情報 = Mid(w居住利用_居室情報, 2)
                        End If

                        ' Adds the medical marker once: empty text becomes "(医療訪問看護)", bracketed
                        ' text gets "医療・" after the opening bracket, and plain text is rebuilt
                        ' from the first non-empty type other than 17 or 67.
                        If 0 < InStr(w居住利用_居室情報, "医療") Then
                            '既に医療が付加されている時
                        Else
                            If "" = w居住利用_居室情報 Then
                                w居住利用_居室情報 = "(医療訪問看護)"
                            Else
                                If 0 < InStr(w居住利用_居室情報, "［") Then
                                    w居住利用_居室情報 = Replace(w居住利用_居室情報, "［", "［医療・")
                                Else
                                    For Each kvs In w一覧データ.居住利用_提供したサービス種類List.GetList_ALL(True)
                                        Dim i_key As String = kvs.Key
                                        If "17" = i_key OrElse "67" = i_key Then
                                            '居室なし
                                        Else
                                            If "" <> w一覧データ.居住利用_提供したサービス種類List(i_key) Then
                                                w居住利用_居室情報 = "［医療・" & c請求_基本.Getサービス種類名称(c請求_基本.Get予防To居宅_サービス種類(i_key), en.Getサービス種類名称_オプション.超短縮名, False) & "］"
                                                Exit For
                                            End If
                                        End If
                                    Next
                                End If
                            End If


                            ' Text with "・" that is 10 or more characters long loses its brackets
                            ' to save width.
                            If 0 < InStr(w居住利用_居室情報, "・") AndAlso 10 <= Len(w居住利用_居室情報) Then
                                w居住利用_居室情報 = Replace(Replace(w居住利用_居室情報, "［", ""), "］", "")
                            End If

                            w一覧データ.居住利用_提供したサービス種類List(13) &= "(医療訪問看護),"

                        End If

                        w一覧データ.居住利用_居室情報 = wStart_区別 & w居住利用_居室情報


                        ' Medical records count toward usage when no filter is chosen or the
                        ' selection is 13.
                        If 0 = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 _
                            OrElse "13" = Format(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00") Then
                            w一覧データ.表示用_利用回数 += 1
                        End If

                    End If
                Next
            Next

        End If


        ' Keeps a user only if any of the user's cached entries for this year-month and service
        ' kind has 個数 above 0. The loop runs backwards so RemoveAt never shifts rows still to be
        ' checked.
        If mChk割当て済み利用者のみ表示.Checked Then

            For p As Integer = m全利用者_居住利用リスト.Count - 1 To 0 Step -1

                Dim w割当てList = cデータ_居住利用.CashList_居住利用一覧用リスト.f_DoFK_利用者と年月かつ指定サービス種類でデータを抽出する(m全利用者_居住利用リスト(p).利用者キャッシュデータ.PK_Key, fc.d日付関係.西暦YM_Int(w対象年月日), w対象_サービス種類)
                Dim wIsかり割当て As Boolean = False
                For Each cc In w割当てList
                    If 0 < TryCast(cc, cデータ_居住利用).個数 Then
                        wIsかり割当て = True
                        Exit For
                    End If
                Next

                If Not wIsかり割当て Then
                    m全利用者_居住利用リスト.RemoveAt(p)
                End If
            Next
        End If

        ' Drops users with no counted usage; only the サービス提供 checkbox setup makes this active by
        ' default.
        If mChk実績がある利用者のみ表示.Checked Then
            For p As Integer = m全利用者_居住利用リスト.Count - 1 To 0 Step -1

                If 0 = m全利用者_居住利用リスト(p).表示用_利用回数 Then
                    m全利用者_居住利用リスト.RemoveAt(p)
                End If

            Next
        End If


        '------------------------
        If クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 = 0 Then
            '絞込みなし
        Else
            If fc.Is小規模多機能版_認証済み Then
                'CreateCashList_居住利用一覧用リスト() の前に絞込まれている
            ElseIf fc.Is居住モード Then
            Else

                'サービス提供モード時
                Dim wIs対象 As Boolean
                ' サービス提供 mode without small-multifunction: a row stays only if one of its
                ' non-empty service types maps to the chosen type, with 78 using its own mappings.
                For i = m全利用者_居住利用リスト.Count - 1 To 0 Step -1
                    wIs対象 = False
                    For Each kvs In m全利用者_居住利用リスト(i).居住利用_提供したサービス種類List.GetList_ALL(True)
                        Dim i_key As String = kvs.Key
                        If "" <> m全利用者_居住利用リスト(i).居住利用_提供したサービス種類List(i_key) Then
                            If Format(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00") = "78" Then
                                Dim サービス_1 As Boolean = c請求_基本.Get予防To居宅_サービス種類_For78(i_key) = Format(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00")
                                Dim サービス_2 As Boolean = c請求_基本.Get総合支援To居宅_サービス種類_For78(i_key) = Format(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00")

                                If サービス_1 OrElse サービス_2 Then
                                    wIs対象 = True
                                End If
                            Else
                                Dim サービス_1 As Boolean = c請求_基本.Get予防To居宅_サービス種類(i_key) = Format(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00")
                                Dim サービス_2 As Boolean = c請求_基本.Get総合支援To居宅_サービス種類(i_key) = Format(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00")

                                If サービス_1 OrElse サービス_2 Then
                                    wIs対象 = True
                                End If
                            End If
                        End If
                    Next
                    If Not wIs対象 Then
                        m全利用者_居住利用リスト.RemoveAt(i)
                    End If
                Next
            End If
        End If

        クライアントForm.My一覧SelectListコントロール付き1._ShowAllButton(False) '全選択ボタンは、非表示

        ' Sorting comes before Make初期データリスト, so the grid rows and m全利用者_居住利用リスト share one order;
        ' set更新情報 depends on that when it replaces a row by index.
        Call Me.sort一覧データ()

        '1行(利用者)のデータリストを生成する
        Dim w初期データリスト() As c一覧表示_データクラス = m全利用者_居住利用リスト.ToArray
        Call Make初期データリスト(w初期データリスト)

        ' A fresh build matches the cache, so nothing is pending.
        IsUpdate = False

    End Sub

    ''' <summary>
    ''' Sorts the member list in place by furigana or by room registration number, following
    ''' whichever radio is checked; with neither checked the order is kept.
    ''' </summary>
    Private Sub sort一覧データ()
        Dim S As f利用管理_居住利用_共通_全利用者 = クライアントForm

        If S.radio利用者名順.Checked Then
            m全利用者_居住利用リスト.Sort(New cCashComparer(Of c一覧表示_データクラス)(FCLib.en.ソート順.フリガナ))
        ElseIf S.radio居室情報登録順.Checked Then
            m全利用者_居住利用リスト.Sort(New cソート_居室情報登録順())

        End If

        S = Nothing

    End Sub

    Private Sub クライアントForm_radio利用者名順_居室情報登録順Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '基本情報の順 利用者名の順 or 居室情報の登録順

        Dim radioCtl As RadioButton = CType(sender, RadioButton)

        ' Switching radios raises CheckedChanged on both; only the newly checked one goes on to
        ' re-sort, store the order in the ini, and rebuild the grid.
        If Not radioCtl.Checked Then
            Exit Sub
        End If

        Call sort一覧データ()

        If クライアントForm.radio利用者名順.Checked Then
            PropIni_.居住サービス_利用者表示順 = "0"
        Else
            PropIni_.居住サービス_利用者表示順 = "1"
        End If


        '1行(利用者)のデータリストを生成する
        Dim w初期データリスト() As c一覧表示_データクラス = m全利用者_居住利用リスト.ToArray
        Call Make初期データリスト(w初期データリスト)

        Call Me.Reload画面上のリスト(True)
        Call Me.refresh画面()
    End Sub

    Private Sub クライアントForm_radio一括関連Click(ByVal sender As Object, ByVal e As System.EventArgs)

        With (クライアントForm)
            For Each w As Button In Me.m一括設定ボタンList
                If sender.Equals(.radio一括設定) Then
                    w.Text = "一括設定"
                Else
                    w.Text = "一括解除"
                End If

            Next
        End With


    End Sub

    ''' <summary>
    ''' Sets or clears the pressed button's column for every listed user, after confirmation. The
    ''' button text decides: text containing 設定 sets 個数 to 1, and anything else sets 0.
    ''' </summary>
    Private Sub クライアントForm_btn一括設定Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim btn As Button = CType(sender, Button)

        If MsgBox(btn.Text & "しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim cData As cデータ_居住利用

        Dim carrList As New List(Of cデータ_居住利用)
        Dim arr行Index As New List(Of Integer)

        Dim Is設定 As Boolean = (0 < InStr(btn.Text, "設定"))

        Dim col絶対Index As Integer
        For col As Integer = 0 To Me.m一括設定ボタンList.Length - 1
            If Me.m一括設定ボタンList(col).Equals(sender) Then
                '該当ボタンが押された列

                col絶対Index = col + Me.mカラム開始Index

                For row_RiyosyaItem As Integer = 0 To Me.m全利用者_居住利用リスト.Count - 1

                    cData = Me.m全利用者_居住利用リスト(row_RiyosyaItem).居住利用_有料サービス_リスト(col絶対Index)

                    cData.個数 = CType(IIf(Is設定, 1, 0), Integer)


                    carrList.Add(cData)
                    arr行Index.Add(row_RiyosyaItem)

                Next
            End If
        Next

        ' Only the last row asks set更新情報 to redraw, so with 40 rows the grid is rebuilt row by row
        ' but repainted once.
        If 0 < arr行Index.Count Then

            For i As Integer = 0 To carrList.Count - 1
                Dim wIsIgnoreRefresh As Boolean = CType(IIf(i = carrList.Count - 1, True, False), Boolean)

                Me.set更新情報(carrList(i), arr行Index(i), wIsIgnoreRefresh)
            Next

        End If


    End Sub

    Private Sub クライアントForm_My一覧SelectListコントロール付きClick(ByVal Index As Integer, ByRef cd As c一覧ComboData)

        ' Only keys starting with "KY" are treated as user keys; they clear the shared user-list
        ' selection and become the selected user.
        If "" <> cd.内部キー AndAlso "KY" = Mid(cd.内部キー, 1, 2) Then

            '一覧設定時に 選択されている 全て 及び KY* 情報 選択を解除する
            m利用者リスト.UnSelectRiyosyaList()
            mFirstCare_共通情報.Selected利用者Key = cd.内部キー

        End If


    End Sub

    Private Sub クライアントForm_btn前へClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Scrolls one column left, never past 0.
        If 0 < mカラム開始Index Then mカラム開始Index -= 1
        refresh画面()
    End Sub

    Private Sub クライアントForm_btn次へClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Scrolls right while columns remain beyond the view: with 8 columns and 6 visible, the
        ' offset stops at 2, showing columns 2 to 7.
        If mカラム開始Index + m一行当りの項目数 < mカラム_有料サービス_リスト.Count Then mカラム開始Index += 1
        refresh画面()
    End Sub

    ''' <summary>
    ''' Redraws the parts outside the grid rows: column names and tooltips for the visible window,
    ''' paging and bulk-button state, per-column and overall totals, and the grid itself. On the
    ''' first call it also removes the overlay.
    ''' </summary>
    Private Sub refresh画面()

        With クライアントForm


            .My日付表示パネル1._My日付 = Me.Option基準年月

            Dim i As Integer
            For i = 0 To Me.mLabelカラム名称List.Length - 1

                Me.mLabelカラム名称List(i).Text = ""

                .ToolTip1.SetToolTip(Me.mLabelカラム名称List(i), "")
            Next

            Dim カラム名称 As String

            For i = mカラム開始Index To mカラム_有料サービス_リスト.Count - 1

                Dim w有料 As cデータ_登録_有料サービスBase = mカラム_有料サービス_リスト(i)

                カラム名称 = w有料.課金名称

                If 1 = Len(カラム名称) Then
                    カラム名称 = "　　 " & カラム名称 & " 　　"
                ElseIf 2 = Len(カラム名称) Then
                    カラム名称 = "　　" & カラム名称 & "　　"
                ElseIf 3 = Len(カラム名称) Then
                    カラム名称 = "　 " & カラム名称 & " 　"
                ElseIf 4 = Len(カラム名称) Then
                    カラム名称 = "　" & カラム名称 & "　"
                ElseIf 5 = Len(カラム名称) Then
                    カラム名称 = " " & カラム名称 & " "
                Else
                    カラム名称 = Mid(カラム名称, 1, 6)
                End If


                Me.mLabelカラム名称List(i - mカラム開始Index).Text = "［" & カラム名称 & "］"

                Dim 料金計算単位Str As String
                Dim 税込み単価str As String

                料金計算単位Str = " 単価："

                ' Services priced by 指定 show their default price or a note that a price is needed;
                ' others show the day-adjusted price for the base month.
                If 0 < InStr(w有料.料金計算単位, cデータ_登録_有料サービスBase.en料金計算単位.指定.ToString) Then
                    If w有料.初期値あり Then
                        料金計算単位Str = 料金計算単位Str & "初期値(" & Format(w有料.デフォルト金額, "##,##0") & "円)"
                    Else
                        料金計算単位Str &= "(設定必要)"
                    End If
                Else
                    料金計算単位Str = 料金計算単位Str & "(" & Format(w有料._金額_日数調整後(Me.Option基準年月, -1), "##,##0") & "円)"
                End If

                税込み単価str = ""
                If TypeOf w有料 Is cデータ_登録_有料サービス_201910 Then
                    Dim w As cデータ_登録_有料サービス_201910 = CType(w有料, cデータ_登録_有料サービス_201910)
                    税込み単価str = vbCr & "本体単価："

                    If 0 < InStr(w.料金計算単位, cデータ_登録_有料サービスBase.en料金計算単位.指定.ToString) Then
                        If w.初期値あり Then
                            税込み単価str &= "初期値(" & Format(w.デフォルト金額_本体, "##,##0") & "円)"
                        Else
                            税込み単価str &= "(設定必要)"
                        End If
                    Else
                        税込み単価str &= "(" & Format(w._金額_本体_日数調整後(Me.Option基準年月, -1), "##,##0") & "円)"
                    End If

                    税込み単価str &= vbCr & "税区分：" & w.税区分

                End If

                Dim w通所日付別_Bstr As String = ""

                If PropIni.IsDebug_小規模多機能版で毎月繰り返しの居住サービスに対応済み Then
                    If w有料.前月から複写の対象とする _
                            OrElse w有料.日単位の翌月以降への一括複写対象とする Then
                        If fc.Is小規模多機能版_認証済み Then
                            '行の色は 毎月 or 前月から で処理されている
                            w通所日付別_Bstr = "【一括展開で作成】"
                        End If
                    End If
                End If

                .ToolTip1.SetToolTip(Me.mLabelカラム名称List(i - mカラム開始Index), _
                                       "コード：(" & _
                                       w有料.課金コード & _
                                       ") " & _
                                       w有料._p利用者請求書用課金名称 & _
                                       vbCr & _
                                      "課金単位：" & w有料._p課金単位.ToString & _
                                      "  " & _
                                      w通所日付別_Bstr & _
                                      vbCr & _
                                       "料金計算単位：" & w有料._p料金計算単位.ToString & _
                                       料金計算単位Str & _
                                       税込み単価str _
                                       )

                ' Stops once the last label is filled, leaving i at the last shown index.
                If i - mカラム開始Index = mLabelカラム名称List.Length - 1 Then Exit For
            Next

            .Button1.Enabled = (0 < mカラム開始Index)
            ' i is the last shown index or the column count. For example, with 8 columns the loop
            ' stops at i=5 from offset 0 (next enabled), and at i=7 from offset 2 (next disabled).
            .Button2.Enabled = ((i < mカラム_有料サービス_リスト.Count - 1))

            For i = 0 To Me.m一括設定ボタンList.Length - 1

                Dim c As cデータ_登録_有料サービスBase
                c = Nothing
                If (Me.mカラム開始Index + i) < Me.mカラム_有料サービス_リスト.Count Then
                    c = mカラム_有料サービス_リスト(Me.mカラム開始Index + i)
                End If

                ' Bulk buttons appear only over columns with a service whose calculation unit is
                ' 固定.
                Me.m一括設定ボタンList(i).Visible = (c IsNot Nothing AndAlso c._p料金計算単位 = cデータ_登録_有料サービスBase.en料金計算単位.固定)

            Next

            Dim i全体_家賃 As Integer = 0
            Dim i全体_件数 As Integer = 0
            Dim i全体_利用者数 As Integer = 0
            Dim i全体_請求合計 As Integer = 0

            Dim iCount(m一行当りの項目数 - 1) As Integer
            Dim iKingaku(UBound(iCount)) As Integer

            For Each r As c一覧表示_データクラス In Me.m全利用者_居住利用リスト
                i全体_家賃 += r.居住利用_家賃

                For i = 0 To iCount.Length - 1

                    ' Stops when a row has fewer entries than the visible column index.
                    If mカラム開始Index + i >= r.居住利用_有料サービス_リスト.Count Then Exit For
                    ' Only entries with 個数 above 0 count toward a column's total count and amount.
                    If 0 < r.居住利用_有料サービス_リスト(mカラム開始Index + i).個数 Then
                        iCount(i) += 1
                        iKingaku(i) += r.居住利用_有料サービス_リスト(mカラム開始Index + i)._金額
                    End If
                Next

                ' Users whose row total is non-zero are counted, and the row totals are summed
                ' into i全体_件数, which is shown as an amount.
                Dim i行_金額 As Integer = cデータ_居住利用.Calc合計金額(r.居住利用_有料サービス_リスト)
                If 0 <> i行_金額 Then
                    i全体_利用者数 += 1
                End If

                i全体_件数 += i行_金額
                '請求合計
                i全体_請求合計 += r.居住利用_行全体の合計金額
            Next
            For i = 0 To Me.mLabelカラム件数List.Length - 1

                If i + mカラム開始Index >= mカラム_有料サービス_リスト.Count Then
                    Me.mLabelカラム件数List(i).Text = ""
                    Me.mLabelカラム金額List(i).Text = ""
                Else
                    Me.mLabelカラム件数List(i).Text = "計 " & CStr(iCount(i)) & " 件"

                    Me.mLabelカラム金額List(i).Text = "\" & Format(iKingaku(i), "##,##0")
                    Me.mLabelカラム金額List(i).ForeColor = System.Drawing.Color.Black
                    ' Negative amounts are drawn in dark red; the same rule applies to the totals
                    ' below.
                    If iKingaku(i) < 0 Then
                        Me.mLabelカラム金額List(i).ForeColor = Color.FromArgb(192, 0, 0)
                    End If
                End If
            Next

            .Label11.Text = "計 " & CStr(i全体_利用者数) & " 件"


            .Label16.Text = "\" & Format(i全体_件数, "##,##0")
            .Label16.ForeColor = System.Drawing.Color.Black
            If i全体_件数 < 0 Then
                .Label16.ForeColor = Color.FromArgb(192, 0, 0)
            End If

            .Label15.Text = "\" & Format(i全体_請求合計, "##,##0")
            .Label15.ForeColor = System.Drawing.Color.Black
            If i全体_請求合計 < 0 Then
                .Label15.ForeColor = Color.FromArgb(192, 0, 0)
            End If

            'Refresh 前に削除(既に展開されていた場合)
            If Me.mDummyList IsNot Nothing Then
                .My一覧SelectListコントロール付き1._ShowAllButton(False) '全選択ボタンは、非表示
                クライアントForm.Controls.Remove(Me.mDummyList)
                Me.mDummyList = Nothing


            End If
            .My一覧SelectListコントロール付き1.Refresh()
            ' Printing is allowed only when the grid has rows.
            .btn印刷.Enabled = (0 < .My一覧SelectListコントロール付き1.My一覧SelectList1.Items.Count)


            Me.飲食品軽減税率累計を反映の表示制御()

        End With

    End Sub

    ''' <summary>
    ''' 変更のあったデータを一覧に反映する
    ''' </summary>
    ''' <param name="iData">
    ''' 変更のあったデータ
    ''' </param>
    ''' <param name="データ絶対位置_Index">
    ''' 変更のあったデータのリストの位置
    ''' </param>
    Private Sub set更新情報(ByVal iData As cデータ_居住利用, ByVal データ絶対位置_Index As Integer, Optional ByVal is画面更新あり As Boolean = True)
        ' Marks the entry so InvokeSaveData puts it in the add, change or delete list.
        iData.Is更新あり = True

        '更新フラグをあげる
        Me.IsUpdate = True
        Dim cmb行データ As c一覧ComboData

        Dim lib1 As c一覧表示_データクラス = m全利用者_居住利用リスト(データ絶対位置_Index)

        ' Rebuilds one display row from the list row at the same index and swaps it in; the grid
        ' and m全利用者_居住利用リスト must share one order, which sort一覧データ sets before each build.
        cmb行データ = New c一覧ComboData(False, "", "  ", lib1.利用者キャッシュデータ.PK_Key)
        cmb行データ.表示テキスト情報 = New List(Of cComboData.ComboTextItem)

        Call 行データ作成_一覧設定(cmb行データ, lib1)

        With クライアントForm
            .My一覧SelectListコントロール付き1.My一覧SelectList1.ListUpd(cmb行データ, データ絶対位置_Index)       'データを入れ替える(現在は1行毎)
            If is画面更新あり Then
                .My一覧SelectListコントロール付き1.My一覧SelectList1.Refresh()
                refresh画面()
            End If
        End With

    End Sub

    ''' <summary>
    ''' Fills one cell's drop-down for the visible column. Each item's key has the form
    ''' "price*count", which MyButtonClicking splits. Rent gets one item; fixed prices get the
    ''' adjusted amount; other units offer the entry's price or a default and always end with
    ''' "直接入力".
    ''' </summary>
    Private Sub クライアントForm_MyRequestボタン情報初期化(ByVal cmbButton As MyComboButton, ByVal データ絶対位置_Index As Integer, ByVal カラムIndex As Integer)

        If m全利用者_居住利用リスト Is Nothing OrElse m全利用者_居住利用リスト.Count = 0 Then Exit Sub

        カラムIndex += Me.mカラム開始Index

        If カラムIndex >= m全利用者_居住利用リスト(データ絶対位置_Index).居住利用_有料サービス_リスト.Count Then Exit Sub
        Dim c自費 = m全利用者_居住利用リスト(データ絶対位置_Index).居住利用_有料サービス_リスト(カラムIndex)

        Dim r As c一覧表示_データクラス = m全利用者_居住利用リスト(データ絶対位置_Index)
        Dim w有料サービス As cデータ_登録_有料サービスBase = mカラム_有料サービス_リスト(カラムIndex)
        ' Services with an empty charge code get no items.
        If "" = w有料サービス.課金コード Then Exit Sub

        With cmbButton
            .Enabled = True

            ._MyIs非選択状態なし = False
            ._MyIsクリックのトグル条件に非選択状態あり = True
            ._My非選択時_文字列 = "----"
            ._MyTag = w有料サービス._p課金単位.ToString & "/" & w有料サービス._p料金計算単位.ToString

            .SelectedIndex = -1
            .Items.Clear()


            Dim item数 As Integer
            Dim displayText As String
            Dim key金額 As String

            ' Rent has one item with the entry's amount and count 1, and cannot be unselected.
            If w有料サービス._Is家賃 Then
                ._MyIs非選択状態なし = True
                item数 = c自費._金額
                displayText = "\" & Format(item数, "##,##0")
                key金額 = item数 & "*" & 1
                .Items.Add(New cComboData(displayText, key金額))

                If 0 < c自費.個数 Then
                    .SelectedIndex = 0
                End If

            ElseIf 0 < InStr(._MyTag, cデータ_登録_有料サービスBase.en料金計算単位.固定.ToString) Then
                '計算タイプは 固定

                displayText = ""

                ' Fixed price is the service amount adjusted for the user's days in the month. In
                ' 居住 mode, a reduced-rate tax category on the entry replaces it with the
                ' tax-inclusive base price.
                item数 = w有料サービス._金額_日数調整後(fc.d日付関係.西暦YM_Int2Date月末(c自費.対象年月), c自費.居住日数)
                If fc.Is居住モード AndAlso c自費.軽減税率累計_税区分 <> "" Then
                    item数 = cデータ_登録_有料サービス_201910.calc税込み金額計算_税区分指定(c自費.軽減税率累計_税区分, c自費.本体単価)
                End If

                If 0 < InStr(cmbButton._MyTag, cデータ_登録_有料サービスBase.en課金単位.随時.ToString) AndAlso Not w有料サービス.金額を表示しない Then

                    ' For services billed 随時 the menu offers counts 1 up to the dialog's limit.
                    ' For example, with limit 5, price 500 and count 3, the items run from "\500"
                    ' to "\500 * 5" and index 2 is selected.
                    For i As Integer = 1 To dlg利用管理詳細設定.制限個数


                        displayText = "\" & Format(item数, "##,##0")

                        key金額 = item数 & "*" & i
                        If 1 = i Then

                            '初期用

                            .Items.Add(New cComboData(displayText, key金額))
                        Else
                            ' When the stored count exceeds the limit, the second slot becomes one
                            ' item with the real count and is selected. For example, count 8 gives
                            ' "\500", then "\500 * 8", selected, and the loop ends.
                            If c自費.個数 > dlg利用管理詳細設定.制限個数 Then
                                '個数が 制限個数 より多い場合は１行要素を追加

                                Dim w数量_間隔 As String = " * "
                                ' The spaces around "*" are dropped when the amount and count
                                ' together have 8 or more digits, e.g. 1000000 and 12.
                                If 8 <= Len(CStr(item数)) + Len(CStr(c自費.個数)) Then
                                    w数量_間隔 = "*"
                                End If

                                .Items.Add(New cComboData(displayText & w数量_間隔 & c自費.個数, CStr(item数) & "*" & c自費.個数))
                                .SelectedIndex = i - 1

                                Exit For
                            Else
                                .Items.Add(New cComboData(displayText & " * " & i, CStr(item数) & "*" & i))
                            End If
                        End If

                        If i = c自費.個数 Then
                            .SelectedIndex = i - 1
                        End If

                    Next
                Else
                    ' Non-随時 fixed services show "該当" when amounts are hidden, or else the amount,
                    ' followed by the days in parentheses when there are any.
                    If w有料サービス.金額を表示しない Then
                        '該当
                        displayText = "該当"
                    Else
                        If 0 < Null2Int(c自費.居住日数) Then
                            displayText = "\" & Format(item数, "##,##0") & "(" & c自費.居住日数 & ")"
                        Else
                            displayText = "\" & Format(item数, "##,##0")
                        End If
                    End If

                    .Items.Add(New cComboData(displayText, CStr(item数) & "*" & 1))

                    If 0 < c自費.個数 Then
                        .SelectedIndex = 0
                    End If
                End If


            Else
                ' Non-fixed units: the old-style price comes from the entry when its count is
                ' positive, or else from the service default. The new-style price is computed from
                ' the base price and tax category, where a reduced-rate category on the entry
                ' takes priority in 居住 mode.
                Dim vaid金額 As Integer = -1

                ' Stays Integer.MinValue when no initial price is known, so only the "直接入力" item
                ' is offered.
                Dim w初期値_日付ごと As Integer = Integer.MinValue

                key金額 = "0"

                If mIs旧保険外 OrElse Not TypeOf (w有料サービス) Is cデータ_登録_有料サービス_201910 Then
                    '金額の設定

                    If 0 < c自費.個数 Then
                        w初期値_日付ごと = c自費.単価
                        vaid金額 = 0
                    Else
                        If w有料サービス.初期値あり Then
                            w初期値_日付ごと = w有料サービス.デフォルト金額
                        End If
                    End If
                Else
                    '金額の設定

                    Dim w有料_201910 As cデータ_登録_有料サービス_201910 = CType(w有料サービス, cデータ_登録_有料サービス_201910)

                    Dim w本体初期値_作業 As Integer = Null2Int(c自費.本体単価)

                    If 0 < c自費.個数 Then
                        vaid金額 = 0
                    Else
                        If w有料_201910.初期値あり Then
                            w本体初期値_作業 = Null2Int(w有料_201910.デフォルト金額_本体)
                        End If
                    End If

                    Dim w税区分_作業 As String = w有料_201910.税区分

                    If fc.Is居住モード AndAlso c自費.軽減税率累計_税区分 <> "" Then
                        w税区分_作業 = c自費.軽減税率累計_税区分

                    End If

                    w初期値_日付ごと = cデータ_登録_有料サービス_201910.calc税込み金額計算_税区分指定(w税区分_作業, w本体初期値_作業)
                End If

                If Not w有料サービス.金額を表示しない _
                    AndAlso 0 < InStr(cmbButton._MyTag, cデータ_登録_有料サービスBase.en課金単位.随時.ToString) AndAlso Not mAdo.isNullInt(w初期値_日付ごと) Then
                    For i As Integer = 1 To dlg利用管理詳細設定.制限個数

                        displayText = "\" & Format(w初期値_日付ごと, "##,##0")

                        key金額 = w初期値_日付ごと & "*" & i

                        If 1 = i Then
                            '初期用

                            .Items.Add(New cComboData(displayText, key金額))
                        Else
                            If c自費.個数 > dlg利用管理詳細設定.制限個数 Then
                                '個数が 制限個数 より多い場合は１行要素を追加

                                Dim w数量_間隔 As String = " * "
                                If 8 <= Len(CStr(w初期値_日付ごと)) + Len(CStr(c自費.個数)) Then
                                    w数量_間隔 = "*"
                                End If

                                .Items.Add(New cComboData(displayText & w数量_間隔 & c自費.個数, CStr(w初期値_日付ごと) & "*" & c自費.個数))
                                .SelectedIndex = i - 1

                                Exit For
                            Else
                                .Items.Add(New cComboData(displayText & " * " & i, CStr(w初期値_日付ごと) & "*" & i))

                            End If

                        End If

                        If i = c自費.個数 Then
                            .SelectedIndex = i - 1
                        End If

                    Next

                ElseIf Not mAdo.isNullInt(w初期値_日付ごと) Then
                    displayText = "\" & Format(w初期値_日付ごと, "##,##0")
                    .Items.Add(New cComboData(displayText, CStr(w初期値_日付ごと) & "*1"))

                    If 0 < c自費.個数 Then
                        .SelectedIndex = 0
                    End If

                End If

                ' Always last; its key "0*1" has price 0, which MyButtonClicking treats as no
                ' price entered and answers by opening the detail dialog.
                .Items.Add(New cComboData("直接入力", CStr(0) & "*" & 1))

            End If

        End With

    End Sub

    ''' <summary>
    ''' Handles a menu pick before the grid applies it. A pick with a usable price is stored and the
    ''' click goes on. For a pick without a price, or a non-menu click, the detail dialog opens for
    ''' 指定 and 随時 columns; whatever the dialog decides is applied here, and the grid's own handling
    ''' is cancelled.
    ''' </summary>
    Private Sub クライアントForm_MyButtonClicking(ByVal sender As MyComboButton, ByVal i絶対位置_Index As Integer, ByVal cd As cComboData, ByVal カラムidx As Integer, ByRef isCancel As Boolean)

        カラムidx += Me.mカラム開始Index

        Dim c自費 = m全利用者_居住利用リスト(i絶対位置_Index).居住利用_有料サービス_リスト(カラムidx)
        Dim r As c一覧表示_データクラス = m全利用者_居住利用リスト(i絶対位置_Index)

        If sender.Isポップアップメニューのクリック動作 Then
            '実際にマウスがクリックされた時

            Dim wIs単価未入力 As Boolean = False

            If cd Is Nothing Then
                c自費.個数 = 0
            Else
                ' The key "price*count" is split, and ReDim keeps at least two parts; for example
                ' "500*3" gives price 500 and count 3, and the count is never below 1.
                Dim wData() As String = Split(cd.内部キー, "*")
                ReDim Preserve wData(1)

                Dim w数量 As Integer = Math.Max(1, fc.ToInt(wData(1), False))
                Dim w単価 As Integer = CInt(wData(0))

                'キーがなければ、非選択状態
                If "" = cd.内部キー Then
                    w数量 = 0
                Else
                    If 0 < w単価 Then
                        c自費.単価 = w単価
                    Else
                        ' A zero price on a 指定 service means no price yet, so the old count is
                        ' kept and the dialog opens below.
                        If 0 < InStr(c自費.料金計算単位, "指定") Then
                            '指定
                            wIs単価未入力 = True
                            w数量 = c自費.個数
                        End If
                    End If
                End If
                c自費.個数 = w数量

                If 0 = c自費.単価 Then
                    wIs単価未入力 = True
                End If
            End If


            ' A usable price ends here, and MyButtonClick then records the change.
            If Not wIs単価未入力 Then

                Exit Sub
            End If
        End If

        Dim w有料サービス As cデータ_登録_有料サービスBase = mカラム_有料サービス_リスト(カラムidx)

        ' Fixed services with hidden amounts never open the dialog.
        If 0 < InStr(sender._MyTag, "固定") AndAlso w有料サービス.金額を表示しない Then
            'スルー
        Else

            If 0 < InStr(sender._MyTag, "指定") OrElse 0 < InStr(sender._MyTag, "随時") Then

                ' The dialog's settings are shared class-level properties, set here and read back
                ' after it closes.
                Dim f月間自費入力画面 As dlg利用管理詳細設定 = New dlg利用管理詳細設定
                dlg利用管理詳細設定.見出し = "氏名："

                dlg利用管理詳細設定.見出し内容 = c自費.氏名
                dlg利用管理詳細設定.見出し表示色 = Color.Green

                dlg利用管理詳細設定.課金名称 = w有料サービス.課金コード & " " & w有料サービス.課金名称

                dlg利用管理詳細設定.Is削除ボタン_無効 = w有料サービス._Is家賃

                ' The amount is locked for fixed services, and the count can be edited only for 随時
                ' services with visible amounts.
                dlg利用管理詳細設定.Is金額_入力不可 = (0 < InStr(sender._MyTag, "固定"))

                dlg利用管理詳細設定.Is個数_入力不可 = Not (0 <> InStr(sender._MyTag, "随時") AndAlso Not w有料サービス.金額を表示しない)


                If Not mIs旧保険外 AndAlso TypeOf (w有料サービス) Is cデータ_登録_有料サービス_201910 Then
                    dlg利用管理詳細設定.Is旧保険外 = False

                    Dim w有料_201910 = CType(w有料サービス, cデータ_登録_有料サービス_201910)

                    Dim w税区分 As String = w有料_201910.税区分

                    If fc.Is居住モード AndAlso c自費.軽減税率累計_税区分 <> "" Then
                        w税区分 = c自費.軽減税率累計_税区分
                    End If

                    dlg利用管理詳細設定.税区分 = w税区分
                    dlg利用管理詳細設定.金額_本体 = Null2Int(c自費.本体単価)

                    dlg利用管理詳細設定.金額 = c自費.単価
                    ' A locked amount shows the service's day-adjusted base price; otherwise a
                    ' zero base price falls back to the service default when one exists.
                    If dlg利用管理詳細設定.Is金額_入力不可 Then
                        dlg利用管理詳細設定.金額_本体 = w有料_201910._金額_本体_日数調整後(fc.d日付関係.西暦YM_Int2Date月末(c自費.対象年月), -1)
                    Else
                        If 0 = c自費.本体単価 Then
                            dlg利用管理詳細設定.金額_本体 = 0
                            If w有料_201910.初期値あり Then
                                dlg利用管理詳細設定.金額_本体 = w有料_201910.デフォルト金額_本体
                            End If
                        End If
                    End If
                Else
                    dlg利用管理詳細設定.Is旧保険外 = True
                    dlg利用管理詳細設定.金額 = c自費.単価
                    If dlg利用管理詳細設定.Is金額_入力不可 Then
                        dlg利用管理詳細設定.金額 = w有料サービス._金額_日数調整後(fc.d日付関係.西暦YM_Int2Date月末(c自費.対象年月), -1)
                    Else
                        If 0 = c自費.単価 Then
                            dlg利用管理詳細設定.金額 = 0
                            If w有料サービス.初期値あり Then
                                dlg利用管理詳細設定.金額 = w有料サービス.デフォルト金額
                            End If
                        End If
                    End If
                End If

                dlg利用管理詳細設定.個数 = c自費.個数

                dlg利用管理詳細設定.コメント = c自費.コメント

                Dim w画面結果 As DialogResult = f月間自費入力画面.ShowDialog(クライアントForm)
                ' Results come from the shared properties, so they can still be read after
                ' Dispose.
                f月間自費入力画面.Dispose()
                If w画面結果 = DialogResult.Cancel Then
                    isCancel = True
                    Exit Sub
                End If
                ' Delete sets the count to 0. The grid's own handling proceeds only when the click
                ' carried no item, so the cell shows as unselected.
                If dlg利用管理詳細設定.Is削除 = True Then

                    c自費.個数 = 0
                    If cd Is Nothing Then
                        'キーがなければ、非選択状態
                        isCancel = False
                    Else
                        isCancel = True
                    End If
                Else
                    If mIs旧保険外 Then
                        c自費.単価 = dlg利用管理詳細設定.金額
                    Else
                        c自費.本体単価 = dlg利用管理詳細設定.金額_本体
                        c自費.単価 = dlg利用管理詳細設定.金額

                    End If

                    c自費.個数 = dlg利用管理詳細設定.個数
                    c自費.コメント = dlg利用管理詳細設定.コメント

                End If

                ' Changes from the dialog are already applied and the row redrawn, so the grid's
                ' own click is cancelled.
                Call set更新情報(c自費, i絶対位置_Index, True)
                '結果により単価を更新
                isCancel = True

            End If
        End If

    End Sub

    ''' <summary>
    ''' Supplies a cell value. It answers Nothing for an empty list or a column past the row's
    ''' entries. For the rent column it also answers Nothing when the room covers the shown month in
    ''' full; partial-month stays leave value as passed in.
    ''' </summary>
    Private Sub クライアントForm_MyRequestボタン値(ByRef value As Object, ByVal データ絶対位置_Index As Integer, ByVal カラムIndex As Integer, ByVal ctl As Control)

        If m全利用者_居住利用リスト Is Nothing OrElse m全利用者_居住利用リスト.Count = 0 Then
            value = Nothing
            Exit Sub
        End If

        カラムIndex += Me.mカラム開始Index

        If カラムIndex >= m全利用者_居住利用リスト(データ絶対位置_Index).居住利用_有料サービス_リスト.Count Then
            value = Nothing
            Exit Sub
        End If

        If mカラム_有料サービス_リスト(カラムIndex)._Is家賃 Then
            '家賃部分
            Dim w利用者ID As String = m全利用者_居住利用リスト(データ絶対位置_Index).内部キー_FK_利用者

            Dim w入居日 As Date = fc.d日付関係.月初(画面_基準年月)
            Dim w退去日 As Date = fc.d日付関係.月末(画面_基準年月)

            ' The room is looked up at month start, then at month end if none was found.
            Dim w部屋 As cデータ_予約情報 = m居住情報.Find利用者_部屋情報データ(w利用者ID, w入居日)
            If w部屋 Is Nothing Then w部屋 = m居住情報.Find利用者_部屋情報データ(w利用者ID, w退去日)

            If w部屋 IsNot Nothing Then

                ' A stay that starts this month counts as full only if it starts on day 1 and
                ' lasts to month end. One that ends this month must end on the month's last day
                ' and have started by month start. One that neither starts nor ends this month
                ' counts as full.
                If fc.d日付関係.西暦YM_Int(w入居日) = fc.d日付関係.西暦YM_Int(w部屋.開始日) Then
                    If 1 = fc.d日付関係.日付D_Int(w部屋.開始日) AndAlso w退去日 <= w部屋.終了日 Then
                        value = Nothing
                    End If
                ElseIf fc.d日付関係.西暦YM_Int(w退去日) = fc.d日付関係.西暦YM_Int(w部屋.終了日) Then
                    If fc.d日付関係.日付D_Int(fc.d日付関係.月末(w部屋.終了日)) = fc.d日付関係.日付D_Int(w部屋.終了日) _
                        AndAlso fc.d日付関係.西暦YMD(w部屋.開始日) <= fc.d日付関係.西暦YMD(w入居日) Then
                        value = Nothing
                    End If

                Else
                    value = Nothing
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Selected text is white, or green when the effective tax category is "軽減税率"; in 居住 mode a
    ''' reduced-rate category on the entry takes priority. Old-style months are always white.
    ''' </summary>
    Private Sub クライアントForm_My一覧_Requestボタン表示色(ByVal btn As MyComboButton, ByVal データ絶対位置_Index As Integer, ByVal カラムIndex As Integer)
        カラムIndex += Me.mカラム開始Index


        btn._My選択時_文字色 = Color.FromArgb(255, 255, 255)

        Dim sss As cデータ_居住利用 = m全利用者_居住利用リスト(データ絶対位置_Index).居住利用_有料サービス_リスト(カラムIndex)
        '税区分
        Dim w税区分 As String
        If Not mIs旧保険外 Then
            w税区分 = sss._税区分

            If fc.Is居住モード AndAlso sss.軽減税率累計_税区分 <> "" Then
                w税区分 = sss.軽減税率累計_税区分
            End If

            If w税区分 = "軽減税率" Then
                btn._My選択時_文字色 = Color.Green
            End If
        End If

    End Sub

    ''' <summary>
    ''' 一覧表内の月間利用者別時間帯サービス毎ボタン及び、入力・選択欄をクリックしたときの処理
    ''' </summary>
    Private Sub クライアントForm_MyButtonClick(ByVal sender As System.Object, ByVal データ絶対位置_Index As Integer, ByVal cd As cComboData, ByVal カラムIndex As Integer)
        カラムIndex += Me.mカラム開始Index

        Dim sss As cデータ_居住利用
        sss = m全利用者_居住利用リスト(データ絶対位置_Index).居住利用_有料サービス_リスト(カラムIndex)

        With CType(sender, MyComboButton)
            ' For fixed services no selection sets the count to 0, and a selection makes it at
            ' least 1 while keeping any larger count. Other tags change nothing but are still
            ' marked updated.
            If 0 < InStr(._MyTag, "固定") Then
                If .SelectedItem Is Nothing Then
                    sss.個数 = 0
                Else
                    Dim w個数_aCDB As String = CType(.SelectedItem, cComboData).内部キー

                    sss.個数 = Math.Max(sss.個数, 1)

                End If
            Else
                'データ絶対位置_Index,カラムIndex に該当する情報を作成、置き換える

            End If
        End With

        Call set更新情報(sss, データ絶対位置_Index, True)

    End Sub

    ''' <summary>
    ''' 一覧に１行分のデータを表示する
    ''' </summary>
    Public Overrides Sub Display1行分(ByRef cd As c一覧ComboData, ByVal id As c一覧表示_データクラス)

        ' Rows without user data keep a placeholder with key " " and no text.
        cd = New c一覧ComboData(False, "", "  ", " ")

        If id.利用者キャッシュデータ Is Nothing Then

        Else

            cd = New c一覧ComboData(False, "", "  ", id.利用者キャッシュデータ.PK_Key)
            cd.表示テキスト情報 = New List(Of cComboData.ComboTextItem)

            Call 行データ作成_一覧設定(cd, id)


        End If
    End Sub

    ''' <summary>
    ''' Draws one grid row as positioned text items: the name cut to 13 half-width characters, the
    ''' service or room column, rent on the monthly page, and the column total and row grand total,
    ''' right-aligned in bold at x 820 and 912.
    ''' </summary>
    Private Sub 行データ作成_一覧設定(ByRef cd As c一覧ComboData, ByVal id As c一覧表示_データクラス)
        Dim w合計金額 As Integer
        Dim w項目Left As Integer
        Dim w現在表示文字色 As Color
        Dim w訂正文字 As String
        Dim w文字色 As System.Drawing.Color = Color.Black
        w訂正文字 = ""
        Dim w標準文字色 As Color = w文字色
        Dim w小計列IsBold As Boolean = False
        Dim w標準Fontsize As Integer = 9

        w項目Left = 2
        ' Users marked IsYobo or IsJigyoTaisyo get the ini colour for preventive care.
        If id.被保険者証データ.IsYobo OrElse id.被保険者証データ.IsJigyoTaisyo Then
            w文字色 = PropIni.Get介護予防_文字色()
        End If
        '利用者名
        Call Create表示項目(cd, fc.s文字関係.Mid_半角文字数指定(id.Dis利用者名, 13, False), w項目Left, w文字色, False, False, w標準Fontsize)

        w現在表示文字色 = w標準文字色

        If mIs全エディション_ただし高齢者住宅版を除く Then
            w項目Left = 90

            w訂正文字 = id.居住利用_居室情報
            If fc.Is小規模多機能版_認証済み AndAlso Not fc_.Is複合型サービス版_認証済み Then
                w訂正文字 = c利用管理_居住利用_個人別.make小規模多機能_サービス名ソート(w訂正文字)
            ElseIf fc_.Is複合型サービス版_認証済み Then
                w訂正文字 = c利用管理_居住利用_個人別.make複合型_サービス名ソート(w訂正文字)
            End If

            ' The daily page removes brackets and parentheses. A leading tab becomes a "■" in the
            ' type-17 face colour drawn just left of the text, and every tab is then removed.
            If Run.PageNo = 1 Then
                w訂正文字 = Replace(Replace(w訂正文字, "(", ""), ")", "")
                w訂正文字 = Replace(Replace(w訂正文字, "［", ""), "］", "")
                If vbTab = Mid(w訂正文字, 1, 1) Then
                    w項目Left -= 6
                    Call Create表示項目(cd, "■", w項目Left, PropIni_.SS_FaceColor("17", en.定義_透明度.不透明, False), False, False, w標準Fontsize)
                    Dim w編集文字 As String = ""
                    For i As Integer = 1 To Len(w訂正文字)
                        If vbTab <> Mid(w訂正文字, i, 1) Then w編集文字 &= Mid(w訂正文字, i, 1)
                    Next
                    w訂正文字 = w編集文字
                End If
                w項目Left = 95
                w訂正文字 = fc.s文字関係.Mid_半角文字数指定(w訂正文字, 18, True)
                Call Create表示項目(cd, fc.s文字関係.Mid_半角文字数指定(w訂正文字, 18, False), w項目Left, w現在表示文字色, False, False, w標準Fontsize)

            ElseIf Run.PageNo = 0 Then

                If vbTab = Mid(w訂正文字, 1, 1) Then
                    w訂正文字 = Mid(w訂正文字, 2)
                End If
                ' The monthly page shows the usage count padded to 3 digits, e.g. "   12 回" with
                ' its padding.
                w訂正文字 = "   " & fc.s文字関係.To文字列_半角文字数桁固定(CStr(id.表示用_利用回数), 3, False) & " 回"
                Call Create表示項目(cd, fc.s文字関係.Mid_半角文字数指定(w訂正文字, 18, False), w項目Left, w現在表示文字色, False, False, w標準Fontsize)
            End If
        Else

            If Run.PageNo = 1 Then
                Dim w対象日付の居住情報 As cデータ_利用者_スケジュール情報.cスケジュール情報

                w対象日付の居住情報 = Me.m居住情報.Find利用者(id.利用者キャッシュデータ.PK_Key, DateJp.CDate(CStr(id.居住利用_対象年月日) & " 00:00:01"), False, False)

                ' Outside サービス提供 mode the daily page colours the room text by the day's status:
                ' blue for out, red for overnight.
                If w対象日付の居住情報.Is外出 Then
                    w現在表示文字色 = Color.FromArgb(128, 128, 255)
                ElseIf w対象日付の居住情報.Is外泊 Then
                    w現在表示文字色 = Color.FromArgb(192, 0, 0)
                End If

            End If

            w項目Left = 90
            Call Create表示項目(cd, fc.s文字関係.Mid_半角文字数指定(id.居住利用_居室情報, 18, False), w項目Left, w現在表示文字色, False, False, w標準Fontsize)

        End If

        If Run.PageNo = 0 Then
            w項目Left = 257

            ' Rent is drawn only on the monthly page and only when positive.
            If 0 < id.居住利用_家賃 Then
                Me.show金額_右寄せ(cd, id.居住利用_家賃, w項目Left, w標準文字色, w小計列IsBold)
            End If
        End If

        w合計金額 = cデータ_居住利用.Calc合計金額(id.居住利用_有料サービス_リスト)

        w項目Left = 820
        Me.show金額_右寄せ(cd, w合計金額, w項目Left, w標準文字色, True)

        '合計
        w項目Left = 912

        Call Me.show金額_右寄せ(cd, id.居住利用_行全体の合計金額, w項目Left, w標準文字色, True)

    End Sub

    ''' <summary>
    ''' Draws the formatted amount one character at a time from the right, 7 px apart. For example,
    ''' 12345 becomes "\12,345", seven characters, with the last at left and the first 42 px further
    ''' left.
    ''' </summary>
    Private Sub show金額_右寄せ(ByVal cd As c一覧ComboData, ByVal kingaku As Integer, ByVal left As Integer, ByVal wColor As Color, ByVal is太字 As Boolean)
        Dim w文字間隔 As Integer = 7
        Dim ZZZ As String = "\" & Format(kingaku, "##,##0")
        For i As Integer = Len(ZZZ) To 1 Step -1

            Create表示項目(cd, Mid(ZZZ, i, 1), left, wColor, is太字, False, 9)
            left -= w文字間隔
        Next

    End Sub


    ''' <summary>
    ''' Right-aligns to 8 characters; "\1,234" gets two leading spaces, and longer text keeps only
    ''' its last 8 characters.
    ''' </summary>
    Private Function edit金額(ByVal kingaku As Integer) As String
        Return Right("        \" & Format(kingaku, "##,##0"), 8)
    End Function


    ''' <summary>
    ''' Walks every cached entry of every service kind. A changed entry with no 更新キー is added when
    ''' its count is positive, and skipped otherwise because it was never stored. A changed stored
    ''' entry is updated when its count is positive and deleted when it is 0. The database is
    ''' touched only if a list is non-empty, and success clears the change flags and IsUpdate.
    ''' </summary>
    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        Dim SaveProcResult As Boolean = False

        m追加リスト = New List(Of cデータ_居住利用)
        m削除リスト = New List(Of cデータ_居住利用)
        m変更リスト = New List(Of cデータ_居住利用)

        Dim w抽出 As cデータ_居住利用

        For Each w_データItem As cCashData In cデータ_居住利用.CashList_居住利用一覧用リスト.Sort_フリガナ(cデータ_登録_有料サービスBase.enサービス種類による絞込み.全てが対象)

            w抽出 = CType(w_データItem.mData, cデータ_居住利用)

            With w抽出
                If .Is更新あり Then
                    If "" = .更新キー Then
                        If 0 < .個数 Then
                            ' Added and updated records are tagged with 設定画面ID "1".
                            w抽出.設定画面ID = "1"
                            m追加リスト.Add(w抽出)
                        Else
                            '追加されて　更新時に削除
                        End If
                    Else
                        If 0 < .個数 Then
                            w抽出.設定画面ID = "1"
                            m変更リスト.Add(w抽出)
                        Else
                            m削除リスト.Add(w抽出)
                        End If
                    End If

                End If

            End With

        Next

        If 0 < m追加リスト.Count OrElse 0 < m変更リスト.Count OrElse 0 < m削除リスト.Count Then

            Using wWAIT As New cWaitカーソル(クライアントForm, True)
                SaveProcResult = fc.AdoObj_Upd.LockありのDB更新(AddressOf dbUpdateProc)
            End Using
        Else
            SaveProcResult = True
        End If

        If SaveProcResult Then


            cデータ_居住利用.Reset更新あり()

            m日単位の翌月への複写あり_有料サービス_リスト.Clear()
            Me.IsUpdate = False

        End If
        Return SaveProcResult

    End Function

    ''' <summary>
    ''' Runs inside the locked update and returns False at the first save or delete that fails. New
    ''' rows go through an update recordset opened with a null-key filter; changed and deleted rows
    ''' are loaded by an IN list of their keys and matched to entries by key.
    ''' </summary>
    Private Function dbUpdateProc(ByVal adoObj As cAdo) As Boolean
        Dim reVal As Boolean = False

        With adoObj

            If 0 < m追加リスト.Count Then

                .GetRs_Update(cデータ_居住利用._TBL名, "[更新キー] Is Null")
                For Each w_aCDB_New As cデータ_居住利用 In m追加リスト
                    If Not w_aCDB_New.SaveData_Ado(adoObj, True) Then
                        Return False
                    End If

                Next

            End If


            If 0 < Me.m変更リスト.Count Then
                Dim w更新キーWhereIN As New cSqlString

                For Each w_aCDB_更新 As cデータ_居住利用 In Me.m変更リスト

                    w更新キーWhereIN.Add(w_aCDB_更新.更新キー, "'", ",", "")

                Next

                For Each w_ado As cAdo In New SelectUpdate(cデータ_居住利用._TBL名, w更新キーWhereIN.Text("更新キー", False, False), adoObj)
                    Dim w更新キー As String = w_ado.GetString("更新キー")

                    For Each w_aCDB_更新 As cデータ_居住利用 In Me.m変更リスト

                        If w_aCDB_更新.更新キー = w更新キー Then

                            If Not w_aCDB_更新.SaveData_Ado(w_ado, False) Then
                                Return False

                            End If
                            Exit For

                        End If

                    Next

                Next

            End If

            If 0 < m削除リスト.Count Then
                Dim w更新キーWhereIN As New cSqlString
                For Each w_aCDB_削除 As cデータ_居住利用 In Me.m削除リスト

                    w更新キーWhereIN.Add(w_aCDB_削除.更新キー, "'", ",", "")

                Next

                For Each w_ado As cAdo In New SelectUpdate(cデータ_居住利用._TBL名, w更新キーWhereIN.Text("更新キー", False, False), adoObj)
                    Dim w更新キー As String = w_ado.GetString("更新キー")

                    For Each w_aCDB_削除 As cデータ_居住利用 In Me.m削除リスト
                        If w_aCDB_削除.更新キー = w更新キー Then
                            If Not w_aCDB_削除.DeleteData_Ado(w_ado) Then
                                Return False
                            End If
                            Exit For
                        End If
                    Next
                Next

            End If

            ' Deleted entries lose their key, so a later count above 0 saves them as new rows.
            For Each w_aCDB_削除 As cデータ_居住利用 In Me.m削除リスト

                w_aCDB_削除.更新キー = ""

            Next

            reVal = True
        End With

        Return reVal

    End Function


    ''' <summary>
    ''' Hides the shared category list whenever the form's visibility changes, unless the form is
    ''' already released.
    ''' </summary>
    Private Sub クライアントForm_最小化(ByVal sender As Object, ByVal e As System.EventArgs)
        If クライアントForm Is Nothing Then Exit Sub

        カテゴリ別共通リスト_非表示()
    End Sub

    Public Overrides Function Is条件_一致(ByVal id As c一覧表示_データクラス) As Boolean

        ' The base class's result is returned unchanged.
        Dim w結果 As Boolean = MyBase.Is条件_一致(id)


        If w結果 Then
        End If

        Return w結果
    End Function

    ''' <summary>
    ''' Either checkbox rebuilds the list through the date handler, with the month combo as sender.
    ''' </summary>
    Private Sub クライアントForm_chk実績がある利用者のみ表示Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim c As CheckBox = CType(sender, System.Windows.Forms.CheckBox)
        With クライアントForm

        End With
        クライアントForm_cmb基準年月Click(クライアントForm.cmb基準年月, System.EventArgs.Empty)

    End Sub

    Private Sub クライアントForm_btnサービス種類Clicking(ByVal sender As Object, ByRef isCancel As Boolean)
        Call Me.カテゴリ別共通リスト_Clicking(isCancel)
    End Sub

    Private Sub クライアントForm_btnサービス種類Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The offset goes back to 0 because the new column set may be shorter.
        If Not mIsIgnoreEvent Then
            Using wクリック待機 As New cWaitカーソル(クライアントForm, True)

                mカラム開始Index = 0

                Call createRiyosyaList()
                Me.Reload画面上のリスト(True)
                Me.refresh画面()

            End Using

            mIsIgnoreEvent = False
        End If

    End Sub


    ''' <summary>
    ''' Opens the monthly expansion dialog for the shown year-month. First it checks for services
    ''' marked for copying (in サービス提供 mode, none means a message and exit), then the registration
    ''' check from Run, then saves pending edits (a cancelled save aborts). Afterwards the screen
    ''' reloads and runs its start-up again.
    ''' </summary>
    Private Sub クライアントForm_btn前月からの一括複写Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim S2 As dスケジュールの一括月展開_居住サービスのみ
        Dim w一覧有料サービス = New List(Of cデータ_登録_有料サービスBase)
        Dim is登録あり = False

        If mIs旧保険外 Then
            If fc.Isサービス提供モード Then
                For Each w As cデータ_登録_有料サービス In cデータ_登録_有料サービス.SortedList(cデータ_登録_有料サービスBase.enサービス種類による絞込み.無指定と介護保険サービス種類, False)
                    w一覧有料サービス.Add(w)
                Next

            Else
                For Each w As cデータ_登録_有料サービス In cデータ_登録_有料サービス.SortedList(cデータ_登録_有料サービスBase.enサービス種類による絞込み.無指定と高齢者住宅, False)
                    w一覧有料サービス.Add(w)
                Next

            End If
        Else
            If fc.Isサービス提供モード Then
                For Each w As cデータ_登録_有料サービス_201910 In cデータ_登録_有料サービス_201910.SortedList(cデータ_登録_有料サービスBase.enサービス種類による絞込み.無指定と介護保険サービス種類, False)
                    w一覧有料サービス.Add(w)
                Next

            Else
                For Each w As cデータ_登録_有料サービス_201910 In cデータ_登録_有料サービス_201910.SortedList(cデータ_登録_有料サービスBase.enサービス種類による絞込み.無指定と高齢者住宅, False)
                    w一覧有料サービス.Add(w)
                Next

            End If

        End If

        For Each 有料 In w一覧有料サービス
            If 有料.前月から複写の対象とする OrElse 有料.日単位の翌月以降への一括複写対象とする Then
                is登録あり = True
                Exit For
            End If
        Next

        If is登録あり Then
        Else
            If mIs全エディション_ただし高齢者住宅版を除く Then
                MsgBox("一括展開用の" & FCLib.xConst.Get居住サービス_名称() & "が存在しません。", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If

        ' Run.Is保険外複写一括登録済で展開可 returning False stops the expansion with a message.
        If Not Run.Is保険外複写一括登録済で展開可(fc.d日付関係.西暦YM_Int(Option基準年月)) Then

            Dim wStr As String = "令和元年10月以降の居住サービスが登録されていません。" & vbCrLf &
                                "《各種登録情報》〈ＴＯＰ〉画面「保険外サービス一括登録」ボタンで" & vbCrLf &
                                "一括登録を行ってから「部屋予約の一括展開」を実施してください。"

            MsgBox(wStr, MsgBoxStyle.Exclamation)
            Exit Sub

        End If


        If Me.IsUpdate Then
            Me.Click_保存ボタン(Nothing, e)

            If Me.mClick保存ボタン_ステータス = en.保存ボタン_ステータス.ユーザー操作_中止 _
                OrElse Me.mClick保存ボタン_ステータス = en.保存ボタン_ステータス.保存処理_中止 Then
                Exit Sub
            End If
            Me.IsUpdate = False

        End If

        S2 = New dスケジュールの一括月展開_居住サービスのみ

        S2.対象年月YYYYMM_Int = fc.d日付関係.西暦YM_Int(Option基準年月)
        S2.よみ = Optionよみ

        S2.ShowDialog(クライアントForm)

        ' The grid is reloaded from all cached users before start-up rebuilds the filtered list.
        Call Make初期データリスト(mCashManager.mRiyosya)

        クライアントForm_Myプログラム開始()

    End Sub

    ''' <summary>
    ''' 自費一括展開以下の画面用
    ''' </summary>
    ''' <param name="w対象年月日"></param>
    ''' <returns></returns>
    ''' <remarks>一覧表示で使用</remarks>
    Public Shared Function makeList請求_月単位情報(ByVal w対象年月日 As Date) As List(Of c請求_月単位情報)
        Dim w自費情報_月間 As New List(Of c請求_月単位情報)
        Dim data As c請求_月単位情報

        For Each w_ado As cAdo In New FCLib.SelectAll("T_実績管理_月単位情報", String.Format("[実績_対象年月] = '{0}'", fc.d日付関係.西暦YM_Int(w対象年月日)), "", Nothing)
            data = New c請求_月単位情報("", 0)
            data.LoadData_Ado(w_ado, en.プランまたは実績.実績)
            w自費情報_月間.Add(data)
        Next

        Return w自費情報_月間
    End Function

    ''' <summary>
    ''' Asks c軽減税率対象_実績展開Manager to set tax categories on each row's entries for the row's day. If
    ''' any row reports a change, the save button is enabled when there are rows and IsUpdate is
    ''' set; the grid is redrawn either way.
    ''' </summary>
    Private Sub クライアントForm_btn飲食品軽減税率累計を反映Click(sender As Object, e As EventArgs)
        Dim isSet As Boolean = False
        Dim isVisit As Boolean = False

        If MsgBox("日別の課金設定情報から飲食品の軽減税率累計による税率を反映しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        For Each v As c一覧表示_データクラス In Me.m全利用者_居住利用リスト


            isSet = c軽減税率対象_実績展開Manager.軽減税率対象の累計計算による税率の操作_日付指定(v.居住利用_有料サービス_リスト, fc.d日付関係.日付D_Int(v.居住利用_対象年月日))
            If Not isVisit Then
                If isSet Then
                    isVisit = True
                End If
            End If

        Next

        Call Me.Reload画面上のリスト(True)

        Call Me.refresh画面()

        If isVisit Then
            クライアントForm.btn保存.Enabled = (0 < クライアントForm.My一覧SelectListコントロール付き1.My一覧SelectList1.Items.Count)

            Me.IsUpdate = True

        End If

        MsgBox("反映しました。")


    End Sub

    ''' <summary>
    ''' The button is hidden unless fc.Is居住モード is true, the page is 1 or 2, and the year-month is at
    ''' or after the threshold. It is then shown but enabled only when both meal-group and
    ''' reduced-tax settings are non-empty and the grid has rows; those settings are loaded first if
    ''' both are Nothing.
    ''' </summary>
    Private Sub 飲食品軽減税率累計を反映の表示制御()

        Dim c As f利用管理_居住利用_共通_全利用者 = クライアントForm

        c.btn飲食品軽減税率累計を反映.Visible = False

        If Not fc.Is居住モード Then
            Exit Sub
        End If
        If Run.PageNo = 1 OrElse Run.PageNo = 2 Then
            If fc.d日付関係.西暦YM_Int(画面_基準年月) >= 201910 Then
                c.btn飲食品軽減税率累計を反映.Visible = True
                c.btn飲食品軽減税率累計を反映.Enabled = False

                If mCashManager.m食事グループ Is Nothing AndAlso mCashManager.m飲食品軽減税率 Is Nothing Then
                    mCashManager.Load軽減税率計算情報()
                End If

                If mCashManager.m食事グループ.Length = 0 OrElse mCashManager.m飲食品軽減税率.Length = 0 Then
                    '設定情報がない
                Else
                    If c.My一覧SelectListコントロール付き1.My一覧SelectList1.Items IsNot Nothing Then
                        If 0 < c.My一覧SelectListコントロール付き1.My一覧SelectList1.Items.Count Then
                            c.btn飲食品軽減税率累計を反映.Enabled = True
                        End If
                    End If

                End If
            End If

        End If
        c = Nothing
    End Sub
#Region " 印刷結果の要素の整理 "

    Public Class c一行_項目

    End Class


#End Region


    ''' <summary>
    ''' 居室情報の登録順に並べる
    ''' </summary>
    Private Class cソート_居室情報登録順
        Implements IComparer(Of c一覧表示_データクラス)

        ''' <summary>
        ''' Nothing sorts before any row; rows compare by 居住利用_表示用通番, and equal numbers give 0.
        ''' </summary>
        Public Function Compare(x As c一覧表示_データクラス, y As c一覧表示_データクラス) As Integer Implements IComparer(Of c一覧表示_データクラス).Compare

            If x Is Nothing AndAlso y Is Nothing Then
                Return 0
            ElseIf (x IsNot Nothing AndAlso y Is Nothing) Then
                Return 1
            ElseIf x Is Nothing AndAlso y IsNot Nothing Then
                Return -1

            ElseIf x.居住利用_表示用通番 < y.居住利用_表示用通番 Then
                Return -1

            ElseIf x.居住利用_表示用通番 > y.居住利用_表示用通番 Then
                Return 1

            Else
                '不可
            End If

            Return 0

        End Function
    End Class

    ''' <summary>
    ''' 印刷用に有料サービスのカラムを6項目ずつに分ける
    ''' </summary>
    Public Shared Function GetカラムList(ByVal iカラム_有料サービス_リスト As List(Of cデータ_登録_有料サービスBase)) As List(Of cデータ_登録_有料サービスBase())
        Dim wカラム() As cデータ_登録_有料サービスBase
        Dim wList As New List(Of cデータ_登録_有料サービスBase())
        wカラム = New cデータ_登録_有料サービスBase(5) {}
        Dim wIndex As Integer = 0

        If 6 > iカラム_有料サービス_リスト.Count Then
            For i As Integer = 0 To iカラム_有料サービス_リスト.Count - 1
                wカラム(i) = iカラム_有料サービス_リスト(i)
            Next
            wList.Add(wカラム)
        Else
            For i As Integer = 0 To iカラム_有料サービス_リスト.Count - 1
                wカラム(wIndex) = iカラム_有料サービス_リスト(i)
                wIndex += 1
                ' An array is added when six slots are full or the last column is reached; i=0 is
                ' excluded because the fewer-than-six branch already handles a single column.
                If Not (i = 0) And (wIndex = 6 Or i = iカラム_有料サービス_リスト.Count - 1) Then
                    wList.Add(wカラム)
                    wカラム = New cデータ_登録_有料サービスBase(5) {}
                    wIndex = 0
                End If
            Next
        End If

        Return wList
    End Function

    Public Overrides Function InvokePrintData() As Boolean

        ' Returns at once when the base print step returns False.
        If Not MyBase.InvokePrintData Then Exit Function

        Dim w一括印刷用_カラムList As New List(Of cデータ_登録_有料サービスBase())
        w一括印刷用_カラムList = c利用管理_居住利用_共通_全利用者.GetカラムList(mカラム_有料サービス_リスト)

        Dim w印刷_A As New c印刷プレビュー(en.印刷_方向.横, "付帯サービス一覧表")

        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
        Dim wList_Cele As New List(Of c印刷_Cell)
        Dim wtop As Integer = 0
        Dim Page As Integer = 1

        wid居住者名 = 250
        wid居室情報 = 450
        wid課金 = 250
        wid月単位計 = 250
        wid当月請求合計 = 300
        Dim i As Integer = 1

        ' Each six-column group prints as its own page run: header, up to 33 users per page with a
        ' fresh header every 33 rows, then a footer. For example, 70 users give pages starting at
        ' rows 0, 33 and 66.
        For Each wカラムList_1 As cデータ_登録_有料サービスBase() In w一括印刷用_カラムList
            wList_Cele = New List(Of c印刷_Cell)
            wtop = 0
            Page = 1

            Call PrintHeader(wList_Cele, wカラムList_1, wtop, Page, i, w一括印刷用_カラムList.Count)
            m印刷処理.PrintDataListOfList.Add(wList_Cele)

            For ii As Integer = 0 To m全利用者_居住利用リスト.Count - 1

                If ii <> 0 And ii Mod 33 = 0 Then


                    wList_Cele = New List(Of c印刷_Cell)
                    wtop = 0
                    Page += 1

                    Call PrintHeader(wList_Cele, wカラムList_1, wtop, Page, i, w一括印刷用_カラムList.Count)

                    m印刷処理.PrintDataListOfList.Add(wList_Cele)

                End If

                Call Me.PrintBody(wList_Cele, wカラムList_1, m全利用者_居住利用リスト(ii), ii, wtop)

            Next

            Call Me.PrintFooter(wList_Cele, wカラムList_1, wtop, Page, i, w一括印刷用_カラムList.Count)

            i += 1

        Next

        w印刷_A.Show(0, m印刷処理.PrintDataListOfList.Count - 1)

        Return True

    End Function

    ''' <summary>
    ''' Column widths set in InvokePrintData and shared by the header, body and footer so their
    ''' cells line up.
    ''' </summary>
    Dim wid居住者名 As Integer
    Dim wid居室情報 As Integer
    Dim wid課金 As Integer
    Dim wid月単位計 As Integer


    Dim wid当月請求合計 As Integer
    ''' <summary>
    ''' Builds the title, page number, date, page-type cells and the column header row, then sets
    ''' RefTop to just below the header row for the first body row.
    ''' </summary>
    Private Sub PrintHeader(ByVal pdList As List(Of c印刷_Cell), ByVal aカラムList() As cデータ_登録_有料サービスBase, ByRef RefTop As Integer, ByVal PageNo As Integer, ByVal Page_holz_No As Integer, ByVal Page_holz_cnt As Integer)

        Dim Right印刷可能サイズ As Integer = m印刷処理.PrintableSize.Width

        Dim pd1 As New c印刷_Cell
        pdList.Add(pd1)

        '--[タイトル]---------------------
        With pd1
            .NoFrame = True
            .Text1 = "利用料金一覧表"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 14
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央揃え
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央揃え

            .left = 0
            .top = 50
            .width = Right印刷可能サイズ
            .height = 50
        End With

        Dim pd1_2 As c印刷_Cell = pd1.CellCopy(pdList, en.印刷セル_コピー方向.下)

        With pd1_2
            .Fontsize = 10

            .top = 1700
            .NoFrame = True
            .Text1 = "P " & PageNo
            ' The page label adds the group number, e.g. "P 2 - 1" for the second page of the
            ' first group.
            If 0 <> Page_holz_cnt Then
                .Text1 &= " - " & Page_holz_No
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央揃え
            .width = m印刷処理.PrintableSize.Width

        End With
        '----[対象年月]-------------------
        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With pd1


            .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え
            .Fontsize = 10

            If 0 = Run.PageNo Then
                .Text1 = fc.d日付関係.和暦YM(Me.画面_基準年月, False)
            Else
                .Text1 = fc.d日付関係.和暦YMD(Me.画面_基準年月, False)
            End If


            .width = 250
            .height = 70
        End With

        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With pd1

            If 0 = Run.PageNo Then
                .Text1 = "月単位設定（全利用者）"
            Else
                .Text1 = "日単位設定（全利用者）"
            End If
            .height = 70

        End With

        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With pd1
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央揃え
            If fc.Is居住モード Then
                .Text1 = "居住者名"
            Else
                .Text1 = "利用者名"
            End If
            .width = wid居住者名
            .height = 50
        End With
        RefTop = pd1.top + pd1.height

        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With pd1
            If fc.Is小規模多機能版_認証済み Then
                If 0 = Run.PageNo Then
                    .Text1 = "利用回数"
                Else
                    .Text1 = "サービス"
                End If

            Else
                If fc.Is居住モード Then
                    .Text1 = "居室情報"
                Else
                    If 0 = Run.PageNo Then
                        .Text1 = "利用回数"

                    Else
                        .Text1 = " サービス"
                        .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え
                        ' The "■" note is printed only when the company has an office for type 17
                        ' or 67.
                        If "" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(17) OrElse "" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(67) Then

                            Dim pd注記 As c印刷_Cell = pd1.CellCopy(pdList, en.印刷セル_コピー方向.上)

                            With pd注記
                                .FontSet(6, "ＭＳ ゴシック", False, False)
                                .NoFrame = True
                                If 1 = Run.PageNo Then
                                    .Text1 = "　※■は福祉用具です。"
                                End If
                                .left += CInt(pd1.width / 3) * 2
                            End With

                        End If

                    End If

                End If
            End If
            .width = wid居室情報
        End With

        For Each 課金サービス項目 As cデータ_登録_有料サービスBase In aカラムList

            ' Padding slots become blank service objects of the era matching the shown year-month,
            ' so empty columns still print a cell.
            If 課金サービス項目 Is Nothing Then
                If fc.d日付関係.西暦YM_Int(画面_基準年月) < 201910 Then
                    課金サービス項目 = New cデータ_登録_有料サービス
                Else
                    課金サービス項目 = New cデータ_登録_有料サービス_201910

                End If

            End If
            pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右)
            With pd1
                .Text1 = 課金サービス項目.課金名称
                .width = wid課金
            End With

        Next

        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With pd1
            If 0 = Run.PageNo Then
                .Text1 = "月単位計"
            Else
                .Text1 = "日／随時合計"
            End If
            .width = wid月単位計

        End With

        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With pd1
            .Text1 = "当月請求合計"
            .width = wid当月請求合計
        End With

    End Sub


    ''' <summary>
    ''' Adds one 40-unit-high row starting at RefTop, shaded on even rows, and moves RefTop down by
    ''' the row height for the next call.
    ''' </summary>
    Private Sub PrintBody(ByVal pdList As List(Of c印刷_Cell), ByVal aカラムList() As cデータ_登録_有料サービスBase, ByVal cr As c一覧表示_データクラス, ByVal GyoNo As Integer, ByRef RefTop As Integer)
        '一覧

        Dim pd11 As New c印刷_Cell
        pdList.Add(pd11)

        '----[利用者名（実名）]---------------------
        With pd11
            .NoFrame = False
            .Text1 = cr.利用者キャッシュデータ.simei
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央揃え

            .left = 0
            .top = RefTop
            .width = wid居住者名
            .height = 40

            If GyoNo Mod 2 = 0 Then
                .BackColor = Color.FromArgb(244, 244, 244)
            Else
                .BackColor = Color.White
            End If
        End With

        RefTop = pd11.top + pd11.height


        '----[居室情報・サービス]---------------------
        pd11 = pd11.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With pd11
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8

            If fc.Is小規模多機能版_認証済み AndAlso 0 = Run.PageNo Then
                .Text1 = cr.表示用_利用回数.ToString & " 回"
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央揃え
            ElseIf fc.Is居住モード Then
                .Text1 = cr.居住利用_居室情報
            Else
                If 0 = Run.PageNo Then
                    .Text1 = cr.表示用_利用回数.ToString & " 回"
                    .TextAlignH = en.印刷セル_テキスト印刷位置.中央揃え
                Else
                    Dim w_居室 As String = cr.居住利用_居室情報

                    If fc.Is小規模多機能版_認証済み AndAlso Not fc_.Is複合型サービス版_認証済み Then
                        w_居室 = c利用管理_居住利用_個人別.make小規模多機能_サービス名ソート(w_居室)
                    ElseIf fc_.Is複合型サービス版_認証済み Then
                        w_居室 = c利用管理_居住利用_個人別.make複合型_サービス名ソート(w_居室)
                    End If

                    Dim 福祉用具Str As String = ""
                    ' A leading tab becomes a "■" printed in grey as a separate cell above the
                    ' text.
                    If vbTab = Mid(w_居室, 1, 1) Then
                        福祉用具Str = "■"
                        w_居室 = Mid(w_居室, 2)
                    End If
                    w_居室 = "　" & w_居室
                    w_居室 = Replace(Replace(Replace(Replace(w_居室, "［", ""), "］", ""), "(", ""), ")", "")

                    .Text1 = fc.s文字関係.Mid_半角文字数指定(w_居室, 28, True)

                    If "" <> 福祉用具Str Then

                        Dim pd2 As c印刷_Cell = pd11.CellCopy(pdList, en.印刷セル_コピー方向.上)
                        With pd2
                            .NoFrame = True
                            .FontColor = Color.FromArgb(160, 160, 160)
                            .Text1 = 福祉用具Str

                            .width = 0
                        End With

                    End If

                End If

            End If


            .width = wid居室情報
        End With


        For Each カラムitem As cデータ_登録_有料サービスBase In aカラムList

            If カラムitem Is Nothing Then
                If fc.d日付関係.西暦YM_Int(画面_基準年月) < 201910 Then
                    カラムitem = New cデータ_登録_有料サービス
                Else
                    カラムitem = New cデータ_登録_有料サービス_201910

                End If
            End If

            pd11 = pd11.CellCopy(pdList, en.印刷セル_コピー方向.右)
            With pd11


                ' A column shows the entry with its charge code and a positive count: "\price ×
                ' count" when the count is above 1, or else the amount, plus days in parentheses
                ' when a day-split price is set.
                For Each w As cデータ_居住利用 In cr.居住利用_有料サービス_リスト
                    If カラムitem.課金コード = w.課金コード AndAlso 0 < w.個数 Then

                        If 1 < w.個数 Then
                            .Text1 = "\" & Format(w.単価, "##,##0") & " × " & w.個数
                        Else
                            .Text1 = "\" & Format(w._金額, "##,##0")

                            If Not w._Is日割り単価_未設定 And 0 < w.居住日数 Then
                                .Text1 &= String.Format(" ({0})", w.居住日数)

                            End If
                        End If


                    End If
                Next
                .Fontsize = 9
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央揃え

                .width = wid課金
            End With
        Next

        '月単位計-------------------------
        pd11 = pd11.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With pd11

            ' The column total is printed only when non-zero.
            If 0 <> cデータ_居住利用.Calc合計金額(cr.居住利用_有料サービス_リスト) Then
                .Text1 = "\" & Format(cデータ_居住利用.Calc合計金額(cr.居住利用_有料サービス_リスト), "##,##0")
            End If
            .width = wid月単位計

        End With
        '合計

        pd11 = pd11.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With pd11

            .Text1 = "\" & Format(cr.居住利用_行全体の合計金額, "##,##0")

            .width = wid当月請求合計

        End With

    End Sub


    ''' <summary>
    ''' Adds the display-count cell and, under each column, its count and amount, then the user
    ''' count, the column-total sum and the grand total. These totals cover every listed user, not
    ''' just the rows on the current page.
    ''' </summary>
    Private Sub PrintFooter(ByVal pdList As List(Of c印刷_Cell), ByVal aカラムList() As cデータ_登録_有料サービスBase, ByRef RefTop As Integer, ByVal PageNo As Integer, ByVal Page_holz_No As Integer, ByVal Page_holz_cnt As Integer)

        Dim Right印刷可能サイズ As Integer = m印刷処理.PrintableSize.Width

        Dim pd12 As New c印刷_Cell
        Dim pd13 As c印刷_Cell


        pdList.Add(pd12)

        '----------------------
        With pd12
            .NoFrame = False
            .Text1 = "表示件数：" & Me.m全利用者_居住利用リスト.Count & " 件"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央揃え

            .left = 0
            .top = RefTop
            .width = wid居住者名 + wid居室情報
            .height = 80


            If fc.Is居住モード Then

            ElseIf "" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(17) OrElse "" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(67) Then
                Dim pd注記 As c印刷_Cell = pd12.CellCopy(pdList, en.印刷セル_コピー方向.下)
                With pd注記
                    .NoFrame = True
                    .left = pd12.left
                    .FontSet(7, "ＭＳ ゴシック", False, False)
                    If 1 = Run.PageNo Then
                        .Text1 = "※■は福祉用具です。"
                    End If
                End With
            End If

        End With

        '件数
        For Each 課金サービス項目 As cデータ_登録_有料サービスBase In aカラムList
            If 課金サービス項目 Is Nothing Then
                If fc.d日付関係.西暦YM_Int(画面_基準年月) < 201910 Then
                    課金サービス項目 = New cデータ_登録_有料サービス
                Else
                    課金サービス項目 = New cデータ_登録_有料サービス_201910
                End If
            End If

            Dim wK_件数 As Integer = 0
            Dim wK_金額 As Integer = 0

            For Each r As c一覧表示_データクラス In Me.m全利用者_居住利用リスト
                For Each w As cデータ_居住利用 In r.居住利用_有料サービス_リスト
                    ' Counts and sums entries with this charge code and a positive count across
                    ' all users.
                    If 課金サービス項目.課金コード = w.課金コード And 0 < w.個数 Then
                        wK_金額 += w._金額
                        wK_件数 += 1
                    End If

                Next
            Next
            pd12 = pd12.CellCopy(pdList, en.印刷セル_コピー方向.右)
            With pd12
                If 0 < wK_件数 Then
                    .Text1 = "計" & fc.s文字関係.To文字列_半角文字数桁固定(CStr(wK_件数), 3, False) & " 件"
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央揃え
                .width = wid課金
                .height = 40
            End With

            pd13 = pd12.CellCopy(pdList, en.印刷セル_コピー方向.下)
            With pd13
                If 0 <> wK_金額 Then
                    .Text1 = "\" & Format(wK_金額, "##,##0")
                End If
            End With


        Next

        Dim 利用者計 As Integer = 0
        Dim on件数 As Integer = 0
        Dim on金額 As Integer = 0

        For Each r As c一覧表示_データクラス In Me.m全利用者_居住利用リスト
            If 0 <> cデータ_居住利用.Calc合計金額(r.居住利用_有料サービス_リスト) Then
                利用者計 += 1
            End If
            on金額 += cデータ_居住利用.Calc合計金額(r.居住利用_有料サービス_リスト)

            ' on件数 sums each row's grand total and is printed as an amount.
            on件数 += r.居住利用_行全体の合計金額
        Next

        pd12 = pd12.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With pd12
            .Text1 = "計" & fc.s文字関係.To文字列_半角文字数桁固定(CStr(利用者計), 3, False) & " 件"
            .width = wid月単位計
        End With

        pd13 = pd12.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With pd13
            If 0 <> on金額 Then
                .Text1 = "\" & Format(on金額, "##,##0")
            End If
        End With

        '請求全体の合計

        pd12 = pd12.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With pd12

            .Text1 = "\" & Format(on件数, "##,##0")
            .height = 80
            .width = wid当月請求合計

        End With


        ' Two note lines about tax-inclusive amounts go below the grand-total cell, starting at
        ' left 1750.
        pd13 = pd12.CellCopy(pd12, pdList, en.印刷セル_コピー方向.下, 1)
        With pd13
            .NoFrame = True

            .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え

            .Text1 = "※金額は税込み価格で出力しています。"
            .left = 1750
            .width = Right印刷可能サイズ
            .height = 40
        End With


        pd13 = pd13.CellCopy(pd13, pdList, en.印刷セル_コピー方向.下, 1)
        With pd13
            .Text1 = "　利用者請求計算結果とは税処理分の誤差が生じる場合があります。"
            .width = Right印刷可能サイズ
        End With


    End Sub


End Class
