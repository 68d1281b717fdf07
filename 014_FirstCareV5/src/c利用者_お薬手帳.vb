' Builds and filters a grid of users alongside their medication-notebook status. The constructor
' creates the form, registers it with Run, and sets the admin and 居宅版 flags on the medicine-note
' provider. It then builds the filter combos and grid columns, and only after that attaches the
' event handlers. Each filter handler stores its value in a filter field and calls 利用者一覧描画. That
' method rebuilds every row, asking the provider for dates and member IDs, and keeps only the
' users that Is条件一致 accepts. Button and cell clicks are forwarded to お薬情報CellClickAsync, and a
' one-second timer keeps the date panel current.
Imports FCLib

''' <summary>
''' The grid, filter controls and timer all belong to one f利用者_お薬手帳 form, which this object creates
''' and keeps for its whole life.
''' </summary>
Public Class c利用者_お薬手帳
    Inherits c一覧表示_基本クラス



    '==========================================================================================
    '
    '   クライアントFormの初期化
    '

    Public Sub New()
        'クライアントフォームの初期化
        クライアントForm = New f利用者_お薬手帳

        ' The form is registered with Run and marked as loaded before any control is initialised,
        ' so Run already sees it while the grid is first drawn.
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Dim ログイン職員 As cデータ_ログイン = mCashManager.Get職員情報(PropRes.LoginUserId)
        ' Admin mode on the provider follows the logged-in staff member's admin permission; the
        ' 居宅版 flag is always set to True here.
        FcDalriroMedicineNoteProvider.EmnProvider.SetAdminAccount(ログイン職員.Is権限_Admin)
        FcDalriroMedicineNoteProvider.EmnProvider.Set居宅版(True)

        クライアントForm.Cursor = Cursors.WaitCursor
        ' Controls are filled before addHandler_Sub runs, so the SelectedIndex assignments made
        ' during setup do not fire the filter handlers or trigger extra redraws.
        InitializeControls()    'コントロールの初期化

        addHandler_Sub()
        クライアントForm.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Nothing is released here; the form reference stays set.
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
    End Sub
    ''' <summary>
    ''' Declared WithEvents, but every handler is attached explicitly with AddHandler in
    ''' addHandler_Sub.
    ''' </summary>
    Private WithEvents クライアントForm As f利用者_お薬手帳
    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function
    ''' <summary>
    ''' A new, empty My一覧SelectList is returned on every access, so nothing stored on it persists.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_SelectList() As My一覧SelectList
        Get
            Return New My一覧SelectList
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl表示件数() As Label
        Get
            Return クライアントForm.lbl表示件数
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_よみSelect() As MySelectYomi
        Get
            Return クライアントForm.MySelectYomi1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_無効Check() As CheckBox
        Get
            Return クライアントForm.chk無効
        End Get
    End Property
    ''' <summary>
    ''' The grid is drawn inside Init利用者一覧 while the filter fields are still Nothing, which means no
    ''' filter. Make調剤年月コンボ runs after that draw.
    ''' </summary>
    Private Sub InitializeControls()

        Initialize性別ComboBox()        '性別初期化
        InitializeフロアComboBox()      'フロア初期化
        Init利用者一覧()                 '一覧初期化
        Make調剤年月コンボ()
        'お薬手帳用日付パネル初期化
        With クライアントForm
            .My日付表示パネル1.pic背景.Image = My.Resources.ネームプレート_1_利用者
            .My日付表示パネル1.pic表示枠.Image = My.Resources.名前欄_11お薬手帳_長バー
            .My日付表示パネル1._My表示パターン = My日付表示パネル.en日付表示パネル_表示パターン.年月日_曜日_時分秒
            ' The one-second interval drives クライアントForm_タイマー, which refreshes the clock in the
            ' date panel.
            .Timer1.Interval = 1000
            .Timer1.Enabled = True
        End With

    End Sub

    ''' <summary>
    ''' Each item's internal key is the enum member's name. Index 0, 指定なし, is treated by Is条件一致 as
    ''' no sex filter.
    ''' </summary>
    Private Sub Initialize性別ComboBox()
        With クライアントForm.cmb性別.Items
            .Add(New cComboData("(指定なし)", en.部屋情報_性別.指定なし.ToString))
            .Add(New cComboData("男性のみ", en.部屋情報_性別.単男性.ToString))
            .Add(New cComboData("女性のみ", en.部屋情報_性別.単女性.ToString))
        End With
        クライアントForm.cmb性別.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Residence mode fills the building combo from mRoom. Service-provision mode hides the floor
    ''' and remarks controls. In any other mode the controls are left as designed.
    ''' </summary>
    Private Sub InitializeフロアComboBox()
        If fc.Is居住モード = True Then
            cデータ_NewType_登録_部屋情報.Make建物区分Combo(mCashManager.mRoom, クライアントForm.cmbフロア)
            クライアントForm.cmbフロア.SelectedIndex = 0
        ElseIf fc.Isサービス提供モード = True Then
            With クライアントForm
                .lblフロア.Visible = False
                .cmbフロア.Visible = False
                .lbl部屋名称備考.Visible = False
                .txt備考.Visible = False
            End With
        End If
    End Sub


    ''' <summary>
    ''' Each name serves both as the column Name used for cell lookups and as the header or button
    ''' text, so renaming one changes both the display and every Cells(name) access.
    ''' </summary>
    Private セル名_PK利用者 As String = "PK_利用者"
    Private セル名_利用者名 As String = "利用者名"
    Private セル名_部屋番号 As String = "部屋番号"
    Private セル名_フロア As String = "フロア"
    Private セル名_備考 As String = "部屋名称備考"
    Private セル名_性別 As String = "性別"
    Private セル名_ユーザー登録状況 As String = "ユーザー登録状況"
    Private セル名_ユーザー登録 As String = "ユーザー登録"
    ''' <summary>
    ''' The embedded line break wraps the button text. Service-provision mode replaces this field's
    ''' value in Init利用者一覧.
    ''' </summary>
    Private セル名_かかりつけ薬局一覧 As String = "かかりつけ薬局" & vbNewLine & "一覧"
    Private セル名_最新の調剤年月日 As String = "最新の調剤年月日"
    Private セル名_お薬手帳一覧 As String = "お薬情報一覧"
    Private セル名_お薬手帳ダウンロード As String = "お薬情報" & vbNewLine & "ダウンロード"

    ''' <summary>
    ''' Twelve columns are created; the hidden PK column is added first, at index 0, which
    ''' dgv利用者一覧_CellContentClick reads with Item(0, row).
    ''' </summary>
    Private Sub Init利用者一覧()

        With クライアントForm.dgv利用者一覧

            .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            .ColumnHeadersVisible = True
            .ColumnHeadersDefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle.BackColor = クライアントForm.Panel1.BackColor
            .ColumnHeadersHeight = 30
            .DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
            .RowTemplate.Height = 37
            .ScrollBars = System.Windows.Forms.ScrollBars.Vertical

            ' Rows are cleared before columns, and both are cleared so this method can rebuild the
            ' grid from scratch.
            .Rows.Clear()
            .Columns.Clear()

            Dim colPK As New DataGridViewTextBoxColumn
            Dim col名前 As New DataGridViewTextBoxColumn
            Dim col部屋番号 As New DataGridViewTextBoxColumn
            Dim colフロア As New DataGridViewTextBoxColumn
            Dim col備考 As New DataGridViewTextBoxColumn
            Dim col性別 As New DataGridViewTextBoxColumn
            Dim colユーザー登録状況 As New DataGridViewTextBoxColumn
            Dim colユーザー登録 As New DataGridViewButtonColumn
            Dim col薬局一覧 As New DataGridViewButtonColumn
            Dim col最新の調剤年月日 As New DataGridViewTextBoxColumn
            Dim colお薬手帳一覧 As New DataGridViewButtonColumn
            Dim colお薬手帳ダウンロード As New DataGridViewButtonColumn

            colPK.Name = セル名_PK利用者
            colPK.HeaderText = セル名_PK利用者
            colPK.Visible = False

            col名前.Name = セル名_利用者名
            col名前.HeaderText = セル名_利用者名
            col名前.Width = 80
            col名前.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft

            col部屋番号.Name = セル名_部屋番号
            col部屋番号.HeaderText = セル名_部屋番号
            col部屋番号.Width = 60
            col部屋番号.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter

            colフロア.Name = セル名_フロア
            colフロア.HeaderText = セル名_フロア
            colフロア.Width = 60
            colフロア.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter

            col備考.Name = セル名_備考
            col備考.HeaderText = セル名_備考
            col備考.Width = 90
            col備考.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft

            col性別.Name = セル名_性別
            col性別.HeaderText = セル名_性別
            col性別.Width = 35
            col性別.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter

            colユーザー登録状況.Name = セル名_ユーザー登録状況
            colユーザー登録状況.HeaderText = セル名_ユーザー登録状況
            colユーザー登録状況.Width = 100
            colユーザー登録状況.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter

            colユーザー登録.Name = セル名_ユーザー登録
            ' With UseColumnTextForButtonValue, each button shows the column Text. The button
            ' columns set no HeaderText or Width.
            colユーザー登録.Text = セル名_ユーザー登録
            colユーザー登録.UseColumnTextForButtonValue = True

            col薬局一覧.Name = セル名_かかりつけ薬局一覧
            col薬局一覧.Text = セル名_かかりつけ薬局一覧
            col薬局一覧.UseColumnTextForButtonValue = True

            col最新の調剤年月日.Name = セル名_最新の調剤年月日
            col最新の調剤年月日.HeaderText = セル名_最新の調剤年月日
            col最新の調剤年月日.Width = 105
            col最新の調剤年月日.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter

            colお薬手帳一覧.Name = セル名_お薬手帳一覧
            colお薬手帳一覧.Text = セル名_お薬手帳一覧
            colお薬手帳一覧.UseColumnTextForButtonValue = True

            colお薬手帳ダウンロード.Name = セル名_お薬手帳ダウンロード
            colお薬手帳ダウンロード.Text = セル名_お薬手帳ダウンロード
            colお薬手帳ダウンロード.UseColumnTextForButtonValue = True

            ' Service-provision mode hides the three room columns and adds their width to the name
            ' column: 80 + 60 + 60 = 140.
            If fc.Isサービス提供モード = True Then
                col部屋番号.Visible = False
                colフロア.Visible = False
                col備考.Visible = False
                col名前.Width += col部屋番号.Width + colフロア.Width
                col性別.Width += 20    '性別の横幅が小さいので横幅調整

                セル名_かかりつけ薬局一覧 = "かかりつけ薬局一覧"
                ' The field itself was reassigned just above, so later Cells(セル名_かかりつけ薬局一覧)
                ' lookups use the name without a line break. This must happen before the columns
                ' are added.
                col薬局一覧.Name = セル名_かかりつけ薬局一覧
                col薬局一覧.Text = セル名_かかりつけ薬局一覧
                col薬局一覧.Width += 60 'かかりつけ薬局一覧部分の横幅調整

                colお薬手帳一覧.Width += 10
            End If

            ' The order of this array fixes the column indices.
            .Columns.AddRange(New DataGridViewColumn() {colPK, col名前, col部屋番号, colフロア, col備考, col性別, colユーザー登録状況, colユーザー登録, col薬局一覧, col最新の調剤年月日, colお薬手帳一覧, colお薬手帳ダウンロード})

        End With


        利用者一覧描画()

    End Sub
    ''' <summary>
    ''' Entries run in descending order from the first of the month six months after today, down to
    ''' the fixed start month. For example, if today is in month M, the first dated entry is month
    ''' M+6 and each following entry is one month earlier.
    ''' </summary>
    Private Sub Make調剤年月コンボ()

        With クライアントForm.cmb調剤年月
            .Items.Clear()
            'コンボボックスの初期化
            Dim 対象年月 As System.DateTime = #4/1/2018#
            Dim To年月 As System.DateTime
            Dim 今年月 As System.DateTime = 対象年月
            To年月 = fc.d日付関係.月初(fc.d日付関係.翌月または前月(fc.d日付関係.当日(False), 6))
            ' A nonzero ini value shifts the upper bound by that many months; with a value of 3,
            ' the first entry becomes month M+9.
            If 0 <> PropIni.IsDebug_各種年月コンボ延長月数 Then  'Proeprty.Iniの値
                To年月 = fc.d日付関係.翌月または前月(To年月, PropIni.IsDebug_各種年月コンボ延長月数)
            End If
            対象年月 = To年月
            Do While 対象年月 >= 今年月
                ' The internal key is DateTime.ToString(); the handler and Is条件一致 turn it back
                ' into a date with DateJp.CDate.
                .Items.Add(New FCLib.cComboData(対象年月.ToString("yyyy年MM月"), 対象年月.ToString))
                対象年月 = fc.d日付関係.翌月または前月(対象年月, -1)
            Loop
            ' "（すべて）" carries a Nothing key and sits at index 0, so it is the initial selection
            ' and means no month filter.
            .Items.Insert(0, New FCLib.cComboData("（すべて）", Nothing))
            .SelectedIndex = 0

            Dim D As FCLib.cComboData = CType(.SelectedItem, FCLib.cComboData)
            filter調剤年月指定なし = D.内部キー Is Nothing

        End With

    End Sub
    ''' <summary>
    ''' Handlers are attached only after initialisation, so only user changes trigger redraws.
    ''' </summary>
    Private Sub addHandler_Sub()

        With クライアントForm

            AddHandler .btn薬局登録.Click, AddressOf btn薬局登録_Click
            AddHandler .btnお薬情報ダウンロード.Click, AddressOf btnお薬情報ダウンロード_Click
            AddHandler .dgv利用者一覧.CellContentClick, AddressOf dgv利用者一覧_CellContentClick
            AddHandler .cmbフロア.SelectedIndexChanged, AddressOf クライアントForm_フロア_Click
            AddHandler .txt備考.TextChanged, AddressOf クライアントForm_備考Changed
            AddHandler .cmb性別.SelectedIndexChanged, AddressOf クライアントForm_性別Changed
            AddHandler .txt氏名.TextChanged, AddressOf クライアントForm_氏名Changed
            AddHandler .cmb調剤年月.SelectedIndexChanged, AddressOf クライアントForm_調剤年月_Click
            AddHandler クライアントForm.Timer1.Tick, AddressOf クライアントForm_タイマー

        End With
    End Sub

    '----------------------------------------------------------------------------------------------
    '
    ' 表示処理
    '
    Public Overrides Sub Show表示件数()
        画面_lbl表示件数.Text = "表示件数：" & クライアントForm.dgv利用者一覧.Rows.Count & "件"
    End Sub
    ''' <summary>
    ''' isRenew is ignored; every call redraws the whole list.
    ''' </summary>
    Public Overrides Sub Reload画面上のリスト(Optional ByVal isRenew As Boolean = False)
        利用者一覧描画()
    End Sub

    '
    ' 表示処理
    '
    '----------------------------------------------------------------------------------------------
    Private Sub 利用者一覧描画()
        Dim I As Integer = 0
        クライアントForm.dgv利用者一覧.Rows.Clear()

        '全利用者表示
        For Each user In mCashManager.mRiyosya
            If user Is Nothing Then Continue For
            Dim 部屋番号 As String = ""
            Dim フロア As String = ""
            Dim 備考 As String = ""
            If fc.Is居住モード = True Then
                ' One sequential ADO object serves both queries. The room query replaces the
                ' reservation recordset only after the reservation data has been loaded from it.
                Dim sql = fc.AdoObj_Seq
                With sql
                    '入居管理-入居期間管理-部屋予約情報　から
                    .GetRs_SelectAll("T_入居管理_入居期間管理_部屋予約情報", mV4_Ado.SQL_検索_FK_利用者(user.PK_Key, False) & String.Format("And [予約確定フラグ] = '1' And '{0}' Between [開始日] And [終了日]", fc.d日付関係.西暦YMD(fc.d日付関係.当日(False)), sql), "")
                    Dim m部屋予約情報 As New cデータ_予約情報
                    ' With no current reservation, the room number, floor and remarks stay empty
                    ' strings.
                    If .EOF = False Then
                        m部屋予約情報.LoadData_Ado(sql)

                        ' The room code is cut at the character before the ".", and single quotes
                        ' are doubled so the value stays a valid SQL string literal.
                        .GetRs_SelectAll("M_登録情報_部屋", String.Format("[コード] = '{0}'", fc.s文字関係.Mid_指定文字直前まで(m部屋予約情報.FK_部屋コード, ".").Replace("'", "''")), "")
                        Dim m部屋 As New cデータ_NewType_登録_部屋情報
                        m部屋.LoadData_Ado(sql)
                        部屋番号 = m部屋.部屋名称
                        フロア = c登録_NewType_部屋情報画面.Get建物名称(Mid(m部屋予約情報.FK_部屋コード, 3, 1)) & " " & m部屋.フロア情報
                        備考 = m部屋.備考
                    End If
                End With

            End If

            ' An empty latest date is shown as "---". Because of this, Is条件一致 receives the
            ' placeholder rather than an empty string.
            Dim 取得年月日 As String
            取得年月日 = FcDalriroMedicineNoteProvider.EmnProvider.GetLatestDate(user.PK_Key)
            If String.IsNullOrEmpty(取得年月日) Then
                取得年月日 = "---"
            End If
            ' Registration status comes from GetMemberId, while whether the notebook-list button
            ' stays comes from GetMemberIdAll; the two are checked separately.
            Dim is登録済み As Boolean = True
            Dim memberId As String = FcDalriroMedicineNoteProvider.EmnProvider.GetMemberId(user.PK_Key)
            If String.IsNullOrEmpty(memberId) Then is登録済み = False

            Dim お薬情報表示 As Boolean = True
            memberId = FcDalriroMedicineNoteProvider.EmnProvider.GetMemberIdAll(user.PK_Key)
            If String.IsNullOrEmpty(memberId) Then お薬情報表示 = False

            ' The resident check comes after the SQL and provider calls, so those calls still run
            ' for users who are skipped here.
            If fc.Is居住モード = True Then
                If user.Is高齢者住宅版_入居の利用者 = False Then Continue For
            End If

            If Is条件一致(user, 取得年月日, フロア, 備考) = False Then Continue For
            クライアントForm.dgv利用者一覧.Rows.Add()

            With クライアントForm.dgv利用者一覧.Rows(I)
                .Cells(セル名_PK利用者).Value = user.PK_Key
                .Cells(セル名_利用者名).Value = user.simei
                .Cells(セル名_性別).Value = user.seibetu
                .Cells(セル名_部屋番号).Value = 部屋番号
                .Cells(セル名_フロア).Value = フロア
                .Cells(セル名_備考).Value = 備考
                .Cells(セル名_最新の調剤年月日).Value = 取得年月日
                If is登録済み = True Then
                    .Cells(セル名_ユーザー登録状況).Value = "登録済み"
                    ' Registered users get a button labelled "ユーザー削除" in place of the column text.
                    ' The Count check makes the removal run only when an extra cell actually
                    ' exists.
                    .Cells(セル名_ユーザー登録) = New DataGridViewButtonCell   'テキストボックスセルから変換
                    If .Cells.Count > .DataGridView.Columns.Count Then .Cells.RemoveAt(.Cells(セル名_ユーザー登録).ColumnIndex + 1) 'Mono's Cells(name) = inserts the new cell before the old one
                    .Cells(セル名_ユーザー登録).Value = "ユーザー削除"
                Else
                    .Cells(セル名_ユーザー登録状況).Value = ""
                    ' Unregistered users see "---" text instead of the pharmacy-list button, and
                    ' also instead of the notebook-list button when GetMemberIdAll returns
                    ' nothing. The download button always stays.
                    .Cells(セル名_かかりつけ薬局一覧) = New DataGridViewTextBoxCell
                    If .Cells.Count > .DataGridView.Columns.Count Then .Cells.RemoveAt(.Cells(セル名_かかりつけ薬局一覧).ColumnIndex + 1) 'Mono's Cells(name) = inserts the new cell before the old one
                    .Cells(セル名_かかりつけ薬局一覧).Value = "---"
                    If お薬情報表示 = False Then
                        .Cells(セル名_お薬手帳一覧) = New DataGridViewTextBoxCell
                        If .Cells.Count > .DataGridView.Columns.Count Then .Cells.RemoveAt(.Cells(セル名_お薬手帳一覧).ColumnIndex + 1) 'Mono's Cells(name) = inserts the new cell before the old one
                        .Cells(セル名_お薬手帳一覧).Value = "---"
                    End If
                End If

            End With
            I += 1

        Next

        '列のソート変更不可の設定
        For Each colItem As DataGridViewColumn In クライアントForm.dgv利用者一覧.Columns
            ' Sorting is disabled after every redraw, so rows keep the order of mRiyosya.
            colItem.SortMode = DataGridViewColumnSortMode.NotSortable
            colItem.HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.None
        Next
        ' The count label is refreshed from the rows actually added.
        Show表示件数()
    End Sub
    ''' <summary>
    ''' Returns False at the first filter that fails. The checks run in this order: validity, room
    ''' filters (residence mode only), sex, reading index, kana prefix, then dispensing month.
    ''' </summary>
    Private Function Is条件一致(ByVal user As cCashRiyosya, ByVal 最新調剤年月日 As String, ByVal フロア As String, ByVal 備考 As String) As Boolean
        With クライアントForm
            ' Option有効 splits users exclusively: when it is True only valid users pass, and when
            ' it is False only invalid users pass.
            If Me.Option有効 = True And user.IsYuko = False Then
                Return False
            ElseIf Me.Option有効 = False And user.IsYuko = True Then
                Return False
            End If
            '部屋条件
            If fc.Is居住モード = True Then
                If String.IsNullOrEmpty(filterフロア) = False Then
                    ' This is an exact match against the "building name + space + floor" string
                    ' built in 利用者一覧描画, so the combo's internal key must have that same form.
                    If フロア <> filterフロア Then Return False
                End If
                If String.IsNullOrEmpty(filter備考) = False Then
                    ' A Nothing remark is compared as an empty string, and the remark must begin
                    ' with the filter text.
                    If (If(備考, "")).StartsWith(filter備考) = False Then Return False
                End If
            End If
            '性別
            If String.IsNullOrEmpty(filter性別) = False And filter性別 <> en.部屋情報_性別.指定なし.ToString Then
                If user.seibetu <> filter性別 Then Return False
            End If
            'よみインデックス
            'よみSelectIndexが大だったら　条件外
            If 画面_よみSelect._よみIndex <> 0 Then
                ' Reading index 0 means all readings; any other value must equal the index
                ' computed from the user's kana name.
                If fc.get__よみインデックス(user.simeiKana) <> 画面_よみSelect._よみIndex Then Return False
            End If
            If String.IsNullOrEmpty(filter氏名ｶﾅ) = False Then
                ' The 氏名 text box filter is matched as a prefix of simeiKana.
                If (If(user.simeiKana, "")).StartsWith(filter氏名ｶﾅ) = False Then Return False
            End If
            If String.IsNullOrEmpty(最新調剤年月日) = True Then Return False
            Dim 最新日付 As New Date

            ' If parsing fails, 最新日付 stays as the default Date, which will not match any
            ' selectable month, so users shown with "---" drop out whenever a month is chosen.
            If DateJp.TryParse(最新調剤年月日, 最新日付) Then
            Else
                最新日付 = New Date
            End If

            ' No selection, or the Nothing-keyed "（すべて）" entry, accepts every date. Otherwise the
            ' year-month integers must be equal; for example, a latest date on the 20th of the
            ' chosen month passes, but one in the following month fails.
            If m選択済_基準年月データ Is Nothing Then
            ElseIf m選択済_基準年月データ.内部キー Is Nothing Then
            Else
                Dim 基準年月 = DateJp.CDate(m選択済_基準年月データ.内部キー)
                If fc.d日付関係.西暦YM_Int(基準年月) <> fc.d日付関係.西暦YM_Int(最新日付) Then Return False
            End If
        End With
        '------------------------------------------
        Return True
    End Function


    ''' <summary>
    ''' Toolbar buttons pass a fixed action string and an empty second argument.
    ''' </summary>
    Private Sub btnお薬情報ダウンロード_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        お薬情報CellClickAsync("お薬情報ダウンロード", "")
    End Sub
    Private Sub btn薬局登録_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        お薬情報CellClickAsync("薬局登録", "")
    End Sub
    ''' <summary>
    ''' The first argument is the clicked cell's value (for a button cell, its label), and the
    ''' second is the hidden PK in column 0.
    ''' </summary>
    Private Sub dgv利用者一覧_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        ' A header click reports index -1, so it is ignored.
        If e.ColumnIndex < 0 OrElse e.RowIndex < 0 Then Exit Sub

        Dim userId As String = ""
        If クライアントForm.dgv利用者一覧.Item(e.ColumnIndex, e.RowIndex).Value IsNot Nothing Then
            userId = クライアントForm.dgv利用者一覧.Item(e.ColumnIndex, e.RowIndex).Value.ToString
        End If
        Dim pharmacy As String = ""
        If クライアントForm.dgv利用者一覧.Item(0, e.RowIndex).Value IsNot Nothing Then
            pharmacy = クライアントForm.dgv利用者一覧.Item(0, e.RowIndex).Value.ToString
        End If
        お薬情報CellClickAsync(userId, pharmacy)
    End Sub

    ''' <summary>
    ''' Every filter field starts as Nothing, which Is条件一致 treats as no filter.
    ''' </summary>
    Private filter性別 As String
    Private filter調剤年月指定なし As Boolean
    Private filter調剤年月 As Date
    Private filterフロア As String
    Private filter備考 As String
    Private filter氏名ｶﾅ As String
    Private isかかりつけ薬局一覧取得中 As Boolean = False

    ''' <summary>
    ''' A Nothing selection keeps the previous floor filter, but the list is still redrawn.
    ''' </summary>
    Private Sub クライアントForm_フロア_Click(sender As Object, e As EventArgs)

        If Me.クライアントForm.cmbフロア.SelectedItem Is Nothing Then
        Else
            filterフロア = CType(Me.クライアントForm.cmbフロア.SelectedItem, FCLib.cComboData).内部キー
        End If
        利用者一覧描画()

    End Sub
    Private Sub クライアントForm_備考Changed(sender As Object, e As EventArgs)
        filter備考 = Me.クライアントForm.txt備考.Text.Trim
        利用者一覧描画()
    End Sub
    Private Sub クライアントForm_性別Changed(sender As Object, e As EventArgs)
        ' The cast assumes an item is selected; index 0 is selected during initialisation.
        filter性別 = CType(Me.クライアントForm.cmb性別.SelectedItem, FCLib.cComboData).内部キー
        利用者一覧描画()
    End Sub
    Private Sub クライアントForm_調剤年月_Click(sender As Object, e As EventArgs)

        Dim combo = CType(sender, ComboBox)

        ' Events from a hidden combo, or with no selection, are ignored.
        If combo.Visible = False Or combo.SelectedIndex < 0 Then
            '処理：なし
            Exit Sub
        End If

        ' This is stored before the redraw, because Is条件一致 reads the selected year-month from
        ' m選択済_基準年月データ.
        m選択済_基準年月データ = CType(combo.SelectedItem, cComboData)

        ' "（すべて）" has a Nothing key, so this branch always redraws without a month filter.
        If String.IsNullOrEmpty(m選択済_基準年月データ.内部キー) = True Then
            filter調剤年月指定なし = True
            Reload画面上のリスト(True)
        Else
            Dim old調剤年月 As Boolean = filter調剤年月指定なし
            filter調剤年月指定なし = False
            Dim 新調剤年月 As Date = DateJp.CDate(m選択済_基準年月データ.内部キー)

            '初回指定(from:指定なし)の場合
            '又は2回目以降で 年月がチェンジした場合のみ、再描画
            If old調剤年月 = True OrElse 新調剤年月 <> filter調剤年月 Then
                ' The year-month integer is also written to the shared
                ' mFirstCare_共通情報.Selected基準年月. The redraw runs only on the first dated choice or
                ' when the month actually changes.
                filter調剤年月 = 新調剤年月
                mFirstCare_共通情報.Selected基準年月 = fc.d日付関係.西暦YM_Int(DateJp.CDate(m選択済_基準年月データ.内部キー))
                Reload画面上のリスト(True)
            End If
        End If

    End Sub

    Private Sub クライアントForm_氏名Changed(sender As Object, e As EventArgs)
        filter氏名ｶﾅ = Me.クライアントForm.txt氏名.Text.Trim
        利用者一覧描画()
    End Sub

    '項目概要：タイマー
    Private mOldTime As Date = Nothing
    Private mOldTime_Data As Date = Nothing
    ''' <summary>
    ''' Each tick refreshes the date panel. mOldTime is reset when it is still null, when at least
    ''' 60 seconds have passed since it was set, or when the formatted time ends in "00"; for
    ''' example, a time ending ":00" resets it even 30 seconds after the last reset.
    ''' </summary>
    Private Sub クライアントForm_タイマー(sender As Object, e As EventArgs)
        With クライアントForm
            Dim Now時刻 As String = fc.d日付関係.和暦YMDHMS(fc.d日付関係.当日(False))
            .My日付表示パネル1._My日付 = fc.d日付関係.当日(False)
            Dim isNothing_mOldTime = mAdo.isNullDate(mOldTime)
            Dim isNothing_mOldTime_Data = mAdo.isNullDate(mOldTime_Data)
            Dim tm As Long
            If isNothing_mOldTime = False Then
                tm = DateDiff(DateInterval.Second, mOldTime, fc.d日付関係.当日(False))

                If tm >= 60L Or "00" = Mid(Now時刻, Len(Now時刻) - 1, 2) Then
                    isNothing_mOldTime = True
                    tm = DateDiff(DateInterval.Second, mOldTime_Data, fc.d日付関係.当日(False))
                    If tm >= 15L * 60 Then
                        isNothing_mOldTime_Data = True
                    End If
                End If
            End If
            If isNothing_mOldTime = True Then
                mOldTime = fc.d日付関係.当日(False)
            End If
        End With
    End Sub
End Class
