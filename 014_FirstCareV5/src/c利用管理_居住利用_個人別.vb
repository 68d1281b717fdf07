' Drives a per-user monthly screen with one row per day of the chosen month and one column per
' day-based or ad-hoc paid service; monthly-billed services are left out. The constructor builds
' the form and initControls wires every handler. A month change, user change or service-type
' change runs createRiyosyaList to build the rows, then Reload画面上のリスト to fill the list, then
' refresh画面 for the header labels and totals. Cell edits pass through the clicking/click handlers
' into set更新情報, which flags the shared cache record and redraws its row. InvokeSaveData sorts
' flagged cache records into add, change and delete lists that dbUpdateProc writes under a lock.
' mカラム開始Index is shared by every handler to map a visible column to a data column.
Option Strict Off
Option Explicit On

Imports FirstCareV5.FCLib
Imports FirstCareV5.FCLib.mAdo
Imports FirstCareV5.FCLib.mLinq
Imports FirstCareV5.FCLib.mList
Imports FirstCareV5.Run
Imports FirstCareV5.mFirstCare_共通情報
Imports FirstCareV5.mCashManager
Imports FirstCareV5.GlobalEnums
Imports FirstCareV5.FCLib.DateJp
Imports FirstCareV5.FCLib.fc
Imports FirstCareV5.cデータ_登録_有料サービスBase
Imports FcStandardReports.c集計_開始と終了
Imports FirstCareV5.c利用管理_居住利用_共通_全利用者
Public Class c利用管理_居住利用_個人別
    Inherits c一覧表示_基本クラス

    ''' <summary>
    ''' Copied from Isサービス提供モード once, in the constructor. When True, every day of the month gets a
    ''' row and the second column shows the services provided that day. When False, only days with a
    ''' room assignment get a row, and the column shows outing, stay-out, visit or clinic status.
    ''' </summary>
    Private mIs全エディション_ただし高齢者住宅版を除く As Boolean
    ''' <summary>
    ''' Number of paid-service columns shown at once. It sizes the label, button and per-column
    ''' total arrays. initControls re-dims those arrays from six-element control lists, so the two
    ''' counts must stay equal.
    ''' </summary>
    Private m一行当りの項目数 As Integer = 6
#Region "自クラスのフィールド・プロパティ"
    Private クライアントForm As f利用管理_居住利用_個人別
    ''' <summary>
    ''' Receives the old Option基準年月 each time the 画面_基準年月 setter accepts a new value.
    ''' </summary>
    Private m直前の対象年月日 As Date
    Private mData As cデータ_付帯サービス_ダミー
    ''' <summary>
    ''' mIsIgnoreEvent stops the month-combo and service-type handlers from running while the code
    ''' itself changes the combo or is still initialising.
    ''' </summary>
    Private mIsIgnoreEvent, mIsIgnoreRenew As Boolean
    Private mIs画面切替え直前 As Boolean
    Private m居住情報 As cデータ_利用者_スケジュール情報
    ''' <summary>
    ''' Absolute index, in mカラム_有料サービス_リスト, of the leftmost visible column. Every cell handler adds
    ''' it to the visible column index. The next button only raises it while six columns still fit,
    ''' so it stays between 0 and Count-6 once there are more than six columns.
    ''' </summary>
    Private mカラム開始Index As Integer = 0
    Private m一括設定ボタンList(m一行当りの項目数 - 1) As Button
    Private mLabelカラム名称List(m一行当りの項目数 - 1) As Label
    Private mLabelカラム件数List(m一行当りの項目数 - 1) As Label
    Private mLabelカラム金額List(m一行当りの項目数 - 1) As Label
    ''' <summary>
    ''' Column definitions, rebuilt by createRiyosyaList. Each row's 居住利用_有料サービス_リスト is built by
    ''' walking this list in order, so position n in a row always belongs to the service at position
    ''' n here.
    ''' </summary>
    Private mカラム_有料サービス_リスト As New List(Of cデータ_登録_有料サービスBase)
    ''' <summary>
    ''' True when the base year-month is below 201910. It selects the older paid-service registry
    ''' and the price logic that has no body price or tax class.
    ''' </summary>
    Private mIs旧保険外 As Boolean = False
    ''' <summary>
    ''' Holds one entry per displayed day for the selected user. Before the final filter in
    ''' createRiyosyaList removes unused days, entry day-1 is that day in the all-edition branch.
    ''' The annotation code depends on that indexing.
    ''' </summary>
    Private m全利用者_居住利用リスト As List(Of c一覧表示_データクラス)
    Private m姓 As String
    Private m姓_かな As String
    Private m名 As String
    Private m名_かな As String
    Private m部屋情報 As String

    ''' <summary>
    ''' Cleared on every rebuild and after a successful save. A bulk clear on a copy-flagged service
    ''' removes the entries whose 課金コード matches.
    ''' </summary>
    Private m日単位の翌月への複写あり_有料サービス_リスト As New List(Of cデータ_居住利用)

#End Region
    ''' <summary>
    ''' Blank list laid over the real list at the same bounds and brought to front. The first
    ''' refresh画面 removes it, so the real list only shows once it has been filled.
    ''' </summary>
    Private mDummyList As MyGradSelectList

#Region "更新用変数（Update時に明示的なSQL文）"
    ''' <summary>
    ''' Filled by InvokeSaveData just before the locked update. dbUpdateProc runs as a callback with
    ''' no parameters for them, so it reads them from here.
    ''' </summary>
    Private m追加リスト, m削除リスト, m変更リスト As List(Of cデータ_居住利用)
#End Region

    Private mIs強制クリックモード As Boolean

#Region "継承 設計"
    ''' <summary> フォームへの参照 </summary>

    Public Overrides ReadOnly Property 画面_背景Picture As PictureBox
        Get
            ' These overrides give the base class the form controls it draws on and counts in.
            Return クライアントForm.PictureBox1
        End Get
    End Property
    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub
    ''' <summary> 件数表示 Labelコントロールへの参照 </summary>

    Public Overrides ReadOnly Property 画面_lbl表示件数 As Label
        Get
            Return クライアントForm.lbl表示件数
        End Get
    End Property
    ''' <summary> 一覧表示 SelectListコントロールへの参照 </summary>

    Public Overrides ReadOnly Property 画面_SelectList As My一覧SelectList
        Get
            Return クライアントForm.My一覧SelectListコントロール付き1.My一覧SelectList1
        End Get
    End Property
    ''' <summary> 基準年月 </summary>

    Public Overrides Property 画面_基準年月 As Date
        Get
            ' Backed by the base-class field Option基準年月. A null date is ignored, so the previous
            ' month stays in effect.
            Return Option基準年月
        End Get
        Set(value As Date)
            If isNullDate(value) Then
                Return
            End If
            m直前の対象年月日 = Option基準年月
            Option基準年月 = value
            Return
        End Set
    End Property

    ''' <summary>
    ''' Returns the placeholder data object made in the constructor, not a real record.
    ''' </summary>
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function
    ''' <summary>
    ''' 画面初期処理
    ''' </summary>
    Public Sub New()

        ' Read once, so a later mode change does not affect an open screen.
        mIs全エディション_ただし高齢者住宅版を除く = Isサービス提供モード

#Region "フォーム生成など"
        クライアントForm = New f利用管理_居住利用_個人別
        ' The form's Label1 is shown only in residence mode.
        If Is居住モード = False Then
            クライアントForm.Label1.Visible = False
        End If
        ' The status column header is relabelled as a service column when rows list provided
        ' services.
        If mIs全エディション_ただし高齢者住宅版を除く Then
            With クライアントForm
                .lbl外出_外泊状況.Text = "サービス"
            End With
        End If
        With クライアントForm
            ' Clicking lets the base class cancel a service-type switch when there are unsaved
            ' changes. Click rebuilds the list for the new type.
            AddHandler .Myサービス種類ボタン1.btnサービス種類Clicking, AddressOf クライアントForm_btnサービス種類Clicking
            AddHandler .Myサービス種類ボタン1.btnサービス種類Click, AddressOf クライアントForm_btnサービス種類Click
        End With


        ' Each screen instance gets a fresh GUID as the update key of its placeholder data object.
        mData = New cデータ_付帯サービス_ダミー
        mData.更新キー = Guid.NewGuid.ToString()

        ' The form is registered with the Run module before initControls touches its controls.
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        ' The wait cursor is restored when the Using block ends, including when an exception is
        ' caught inside it.
        Using New cWaitカーソル(クライアントForm, True)
            With クライアントForm
                Try
                    ' Events are suppressed while initControls fills the month combo and attaches
                    ' handlers, so no list is built halfway through setup.
                    mIsIgnoreEvent = True
                    Call initControls()
                    mIsIgnoreRenew = True
                    mIsIgnoreRenew = False
                    mIsIgnoreEvent = False
                Catch ex As Exception
                    MsgBox("利用管理 居住利用（月単位）画面 でエラー - " & ex.Message & vbCr & ex.StackTrace)
                    ' Execution breaks into the debugger only in debug builds; otherwise the
                    ' message box is the only report.
                    If _IsDebug() Then Stop
                End Try

            End With
        End Using
#End Region
    End Sub



    ''' <summary>
    ''' 最初の１回コントロール全体の設定
    ''' </summary>
    Private Sub initControls()
        With クライアントForm
            '印刷ボタン
            クライアントForm.btn印刷.Visible = PropIni.IsDebug_利用管理_居住利用画面印刷
        End With

        ' The start date comes from the shared selected month, then the user list's option month,
        ' then today, taking the first that is not null.
        Dim hizuke As Date = Selected付帯サービス_基準年月日
        If isNullDate(hizuke) Then
            hizuke = m利用者リスト.RiyosyaListOptionNengetu
            If isNullDate(hizuke) Then
                hizuke = fc.d日付関係.当日(False)
            End If
        End If
        ' When the chosen date falls in the current year-month, today's full date replaces it, so
        ' the day part is today rather than whatever was stored.
        If fc.d日付関係.西暦YM_Int(hizuke) = fc.d日付関係.西暦YM_Int(fc.d日付関係.当日(False)) Then hizuke = fc.d日付関係.当日(False)
        Me.画面_基準年月 = hizuke
        With クライアントForm

            .lblタイトル部屋情報.Text = ""
            .lbl姓.Text = ""
            .lbl姓_かな.Text = ""
            .lbl名.Text = ""
            .lbl名_かな.Text = ""
            ' Fills the month combo with the base year-month preselected; the Nothing argument is
            ' passed straight through.
            c統計情報.MakeCombo基準年月(クライアントForm.cmb基準年月, fc.d日付関係.西暦YM_Int(画面_基準年月), Nothing)


            mBtn保存 = .btn保存
            AddHandler .btn保存.Click, AddressOf Click_保存ボタン

            mBtn印刷 = .btn印刷
            AddHandler .btn印刷.Click, AddressOf Click_印刷ボタン

            '---料金一覧パート---------------------------------------------------------------------------------------
            Dim lbl名称() As Label = {.Label28, .Label29, .Label32, .Label34, .Label33, .Label4}
            Dim lbl件数() As Label = {.Label3, .Label6, .Label10, .Label40, .Label42, .Label11}
            Dim lbl金額() As Label = {.Label22, .Label21, .Label18, .Label38, .Label41, .Label16}
            Dim btn一括設定() As Button = {.btn一括設定1, .btn一括設定2, .btn一括設定3, .btn一括設定4, .btn一括設定5, .btn一括設定0}

            ' Layout numbers: combo controls start at x 308 and are 78 wide with a 13 gap, a 91
            ' step. Header labels start 38 to the left, at 270. Example: label 0 at 270, label 1
            ' at 361, label 2 at 452. The previous button goes at 254.
            Dim w料名_x, w料名_w, w料名_w間隔 As Integer
            w料名_w = 78
            w料名_x = 308
            Dim left As Integer
            left = w料名_x - 38
            w料名_w間隔 = 13
            .Button1.Left = left - 16

            ' The ReDim sizes each field array from the literal label list, and Array.Copy fills
            ' it. Every header label is cleared and placed on the 91-pixel step.
            ReDim mLabelカラム名称List(lbl名称.Length - 1)
            Array.Copy(lbl名称, mLabelカラム名称List, lbl名称.Length)
            For Each lbl As Label In mLabelカラム名称List
                lbl.Text = ""
                lbl.Left = left
                left += w料名_w + w料名_w間隔
            Next

            ReDim mLabelカラム件数List(lbl件数.Length - 1)
            Array.Copy(lbl件数, mLabelカラム件数List, lbl件数.Length)
            For Each lbl As Label In mLabelカラム件数List
                lbl.Text = ""
            Next

            ReDim mLabelカラム金額List(lbl金額.Length - 1)
            Array.Copy(lbl金額, mLabelカラム金額List, lbl金額.Length)
            For Each lbl As Label In mLabelカラム金額List
                lbl.Text = ""
            Next

            .Label11.Text = ""
            .Label16.Text = ""
            .Label15.Text = ""      '右下の合計値金額

            .lbl表示件数.Text = ""

            ' The bulk buttons start hidden; refresh画面 shows only those above fixed-price columns.
            ' Each is shifted 2 pixels left of its designer position.
            ReDim m一括設定ボタンList(btn一括設定.Length - 1)
            For R1 = 0 To btn一括設定.Length - 1
                m一括設定ボタンList(R1) = btn一括設定(R1)
                AddHandler m一括設定ボタンList(R1).Click, AddressOf クライアントForm_btn一括設定Click
                m一括設定ボタンList(R1).Visible = False
                m一括設定ボタンList(R1).Left += -2
            Next
            ' Both radio buttons share one handler. It relabels every bulk button, and that label
            ' text later decides between set and clear.
            AddHandler .radio一括設定.CheckedChanged, AddressOf クライアントForm_radio一括関連Click
            AddHandler .radio一括解除.CheckedChanged, AddressOf クライアントForm_radio一括関連Click

#Region "コントロール生成"
            Dim wkensu_h As Integer = 18

            '----------ProjectManagerで生成した一覧表示コントロール---------------------------------------
            Dim vEls(m一行当りの項目数 - 1) As My一覧SelectListコントロール付き.cExtraコントロール_定義
            ' One MyComboButton definition per visible column, using the same 308 start and 91
            ' step as the header labels. Each control therefore sits 38 pixels right of its label.
            For ColNo = 0 To vEls.Length - 1
                Dim rEl = New My一覧SelectListコントロール付き.cExtraコントロール_定義
                With rEl
                    .ctl = New MyComboButton
                    .ctl.Height = wkensu_h
                    .left = w料名_x
                    .width = w料名_w
                    .comboList = New cComboData() {}
                End With
                vEls(ColNo) = rEl
                w料名_x += w料名_w + w料名_w間隔
            Next
            ' The list control creates its per-row combo controls from these definitions.
            .My一覧SelectListコントロール付き1._CreateControl(vEls, -2)
            '--------------------------------------------------------------------------------------------

            mDummyList = New MyGradSelectList
            クライアントForm.Controls.Add(mDummyList)
            ' The placeholder list matches the real list's bounds and is pushed to the front,
            ' hiding the empty real list until the first refresh removes it.
            With mDummyList
                .Left = クライアントForm.My一覧SelectListコントロール付き1.Left
                .Width = クライアントForm.My一覧SelectListコントロール付き1.Width
                .Height = クライアントForm.My一覧SelectListコントロール付き1.Height
                .Top = クライアントForm.My一覧SelectListコントロール付き1.Top
                .BeginUpdate()
                .EndUpadte()
                .BringToFront()
            End With
#End Region

            ' The list control asks these handlers to build each cell's items, supply its value
            ' and colour, approve a click (with a cancel flag) and apply a click.
            AddHandler .My一覧SelectListコントロール付き1._MyRequestボタン情報初期化, AddressOf クライアントForm_MyRequestボタン情報初期化
            AddHandler .My一覧SelectListコントロール付き1._MyRequestボタン値, AddressOf クライアントForm_MyRequestボタン値
            AddHandler .My一覧SelectListコントロール付き1._MyRequestボタン表示色, AddressOf クライアントForm_My一覧_Requestボタン表示色
            AddHandler .My一覧SelectListコントロール付き1._MyButtonClicking, AddressOf クライアントForm_MyButtonClicking
            AddHandler .My一覧SelectListコントロール付き1._MyButtonClick, AddressOf クライアントForm_MyButtonClick

            AddHandler .cmb基準年月.SelectedIndexChanged, AddressOf クライアントForm_cmb基準年月Click

            ' Button1 and Button2 move the column window one service left or right.
            AddHandler .Button1.Click, AddressOf クライアントForm_btn前へClick
            AddHandler .Button2.Click, AddressOf クライアントForm_btn次へClick
            .Button2.BringToFront()

            ' VisibleChanged switches the shared category list between normal and hidden as the
            ' form is shown or minimised.
            AddHandler .VisibleChanged, AddressOf クライアントForm_最小化
            If Is居住モード Then .Myサービス種類ボタン1.Visible = False

            ' The reduced-tax button is wired here, and its visibility is set once before any
            ' month is loaded.
            AddHandler .btn飲食品軽減税率累計を反映.Click, AddressOf クライアントForm_btn飲食品軽減税率累計を反映Click
            飲食品軽減税率累計を反映の表示制御()
        End With

    End Sub

    ''' <summary>
    ''' At program start the key controls are made visible and the month handler is called directly
    ''' to build the first list.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()

        With クライアントForm
            初期処理前_コントロール全表示(New Control() {.btn印刷, .cmb基準年月, .Myサービス種類ボタン1, .btn飲食品軽減税率累計を反映})
            クライアントForm_cmb基準年月Click(.cmb基準年月, System.EventArgs.Empty)
        End With
    End Sub

    ''' <summary>基準年月変更
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub クライアントForm_cmb基準年月Click(sender As Object, e As EventArgs)
        ' Skipped while the code itself is changing the combo or still initialising.
        If mIsIgnoreEvent Then Return

        'フォーカスが青いのを防ぐ
        クライアントForm.PictureBox1.Focus()

        ' Set before the unsaved-changes check, so restoring the combo selection on cancel cannot
        ' re-enter this handler.
        mIsIgnoreEvent = True
        ' With unsaved changes, the base class may cancel. On cancel, the combo item whose key
        ' date equals the current month is reselected and the rebuild is skipped.
        If IsUpdate Then
            Dim isCancelB As Boolean = False
            Me.カテゴリ別共通リスト_Clicking(isCancelB)
            If isCancelB Then
                mIsIgnoreEvent = True
                For Each citem As cComboData In DirectCast(sender, ComboBox).Items
                    If DateJp.CDate(citem.内部キー) = 画面_基準年月 Then
                        DirectCast(sender, ComboBox).SelectedItem = citem
                        Exit For
                    End If
                Next
                mIsIgnoreEvent = False
                Return
            End If
        End If

        画面_基準年月 = DateJp.CDate(CType(CType(sender, ComboBox).SelectedItem, cComboData).内部キー)
        ' Months before 201910 use the old registry and hide the reduced-tax legend and button.
        ' Later months show the legend and leave the button to 飲食品軽減税率累計を反映の表示制御.
        If fc.d日付関係.西暦YM_Int(画面_基準年月) < 201910 Then
            mIs旧保険外 = True

            クライアントForm.lbl凡例_軽減税率.Visible = False
            クライアントForm.lbl凡例_軽減税率_色.Visible = False
            クライアントForm.btn飲食品軽減税率累計を反映.Visible = False

        Else
            mIs旧保険外 = False

            クライアントForm.lbl凡例_軽減税率.Visible = True
            クライアントForm.lbl凡例_軽減税率_色.Visible = True

            飲食品軽減税率累計を反映の表示制御()
        End If

        ' The order matters: createRiyosyaList builds the rows and initial data, Reload fills the
        ' list control from that data, and refresh画面 computes totals from the same rows.
        Call createRiyosyaList()
        Reload画面上のリスト(True)
        refresh画面()
        mIsIgnoreEvent = False

        ' The shared selected month is written back only when its year-month differs, so a
        ' same-month date keeps its day part.
        If fc.d日付関係.西暦YM_Int(mFirstCare_共通情報.Selected付帯サービス_基準年月日) <> fc.d日付関係.西暦YM_Int(画面_基準年月) Then
            mFirstCare_共通情報.Selected付帯サービス_基準年月日 = 画面_基準年月
        End If
    End Sub

    ''' <summary>
    ''' 結局テーブルを１行読み込む代物
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub createRiyosyaList()
        ' The copy list is emptied so it never mixes records from two months.
        m日単位の翌月への複写あり_有料サービス_リスト.Clear()

        Dim keikaSBcalcTargetDate As Date = 画面_基準年月

        m部屋情報 = ""
        '居住情報はひとつだけ
        m居住情報 = New cデータ_利用者_スケジュール情報(keikaSBcalcTargetDate, fc.d日付関係.月末(keikaSBcalcTargetDate), "", False)

        ' The cache of whichever paid-service registry matches the month's era is built before
        ' SortedList reads it.
        If mIs旧保険外 Then
            cデータ_登録_有料サービス.CreateCash(False)
        Else
            cデータ_登録_有料サービス_201910.CreateCash(False)
        End If

        mカラム_有料サービス_リスト.Clear()
        ' The filter t starts as all services. Residence mode narrows it to unspecified plus
        ' elderly-housing services, and service mode to unspecified plus care-insurance service
        ' types. The same t also sorts the month's cache list below.
        Dim t As cデータ_登録_有料サービスBase.enサービス種類による絞込み = cデータ_登録_有料サービスBase.enサービス種類による絞込み.全てが対象
        If fc.Is居住モード Then
            t = cデータ_登録_有料サービスBase.enサービス種類による絞込み.無指定と高齢者住宅
        ElseIf fc.Isサービス提供モード Then
            t = cデータ_登録_有料サービスBase.enサービス種類による絞込み.無指定と介護保険サービス種類
        End If
        Dim tmpSrvList As New List(Of cデータ_登録_有料サービスBase)
        If mIs旧保険外 Then
            For Each sBase As cデータ_登録_有料サービス In cデータ_登録_有料サービス.SortedList(t, False)
                tmpSrvList.Add(sBase)
            Next
        Else
            For Each sBase As cデータ_登録_有料サービス_201910 In cデータ_登録_有料サービス_201910.SortedList(t, False)
                tmpSrvList.Add(sBase)
            Next
        End If

        '全事業所対象で作成
        For Each sBase As cデータ_登録_有料サービスBase In tmpSrvList
            ' Only in service mode without the small-scale licence does the selected service type
            ' filter columns. Type 0 keeps every column. Otherwise a column stays when the first
            ' two characters of its target type equal the selected type as two digits, or when 13
            ' is selected and the target is "03".
            If fc.Is居住モード Then
                '無視
            Else
                'サービス提供モード
                If fc.Is小規模多機能版_認証済み Then
                    '無指定
                Else
                    If 0 = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 Then '全サービス
                    ElseIf Mid(sBase.対象_サービス種類, 1, 2) = Format(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00") OrElse
                        (クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 = 13 And sBase.対象_サービス種類 = "03") Then
                    Else
                        Continue For
                    End If
                End If
            End If

            ' Monthly-billed services never become columns; this screen handles only per-day and
            ' ad-hoc charges.
            If sBase._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.月単位 Then
                Continue For
            End If

            mカラム_有料サービス_リスト.Add(sBase)
        Next

        'ヘッダー
        Dim isLoadAllUSer As Boolean = True
        ' ii is the selected service type only under the small-scale licence; elsewhere it stays 0
        ' and the usage count below counts every record.
        Dim ii As Integer = 0
        If fc.Is小規模多機能版_認証済み Then
            ii = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類
        End If

        ' Loads the month's usage records into the shared cache, keyed by user, date and charge
        ' code, then takes them sorted by kana under filter t.
        cデータ_居住利用.CreateCashList_居住利用一覧用リスト(fc.d日付関係.西暦YM_Int(keikaSBcalcTargetDate))
        Dim currList As List(Of cCashData) = cデータ_居住利用.CashList_居住利用一覧用リスト.Sort_フリガナ(t)
        m全利用者_居住利用リスト = New List(Of c一覧表示_データクラス)

        ' Without a selected user no rows are built, and the screen shows an empty list with blank
        ' name labels.
        If "" <> mFirstCare_共通情報.Selected利用者Key Then
            Dim riyosyaBase As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
            m姓 = riyosyaBase.Sei
            m姓_かな = riyosyaBase.KanaSei
            m名 = riyosyaBase.Mei
            m名_かな = riyosyaBase.KanaMei

            ' lastday is the day number of month end, so the loop visits every day of the month,
            ' 28 to 31 of them.
            Dim lastday As Integer = fc.d日付関係.日付D_Int(fc.d日付関係.月末(keikaSBcalcTargetDate))

            For n = 1 To lastday
                Dim nDate As Date = fc.d日付関係.西暦YM_Int2Date日指定(fc.d日付関係.西暦YM_Int(keikaSBcalcTargetDate), n)

                Dim スケ情報 As cデータ_利用者_スケジュール情報.cスケジュール情報 = Nothing
                スケ情報 = m居住情報.Find利用者(riyosyaBase.PK_Key, nDate, False, False)
                If mIs全エディション_ただし高齢者住宅版を除く Then
                    スケ情報 = New cデータ_利用者_スケジュール情報.cスケジュール情報
                Else
                    If スケ情報 Is Nothing Then Continue For
                    If "" = スケ情報.部屋名称 Then Continue For
                End If

                If mIs全エディション_ただし高齢者住宅版を除く Then
                    m部屋情報 = ""
                Else
                    ' The floor and room of the last day processed become the room text shown in
                    ' the title and on prints.
                    m部屋情報 = スケ情報.フロア情報 & " " & スケ情報.部屋名称
                End If

                Dim dt As New c一覧表示_データクラス
                With dt
                    .内部キー_FK_利用者 = riyosyaBase.PK_Key
                    .よみ = riyosyaBase.simeiKana
                    .Dis利用者名 = riyosyaBase.simei
                    .利用者キャッシュデータ = riyosyaBase

                    .居住利用_対象年月日 = nDate
                    .居住利用_利用者氏名 = riyosyaBase.simei
                    .居住利用_居室情報 = m部屋情報
                    .居住利用_外出_外泊状況 = ""
                    If mIs全エディション_ただし高齢者住宅版を除く Then
                    Else
                        ' The rent record's key joins the user key, the base date and an
                        ' underscore plus a space as the code. With no cache entry under that key,
                        ' Continue For abandons the day, so its row is never added.
                        Dim keyStr As String = riyosyaBase.PK_Key & "_" & fc.d日付関係.西暦YMD(keikaSBcalcTargetDate) & "_ "
                        Dim cCash As cCashData = cデータ_居住利用.CashList_居住利用一覧用リスト.Find(keyStr)
                        If cCash Is Nothing Then Continue For
                        .居住利用_家賃 = mAdo.Null2Int(CType(cCash.mData, cデータ_居住利用).単価)
                    End If

                    .居住利用_有料サービス_リスト = New List(Of cデータ_居住利用)
                    ' For each column, the user_date_code key finds the day's record. A missing
                    ' record is created with count 0 and added to the cache. The row and the cache
                    ' then share the same object, so cell edits reach what InvokeSaveData scans.
                    For Each tmpSBase As cデータ_登録_有料サービスBase In mカラム_有料サービス_リスト

                        Dim keyStr As String = riyosyaBase.PK_Key & "_" & fc.d日付関係.西暦YMD(nDate) & "_" & tmpSBase.課金コード
                        Dim tmpCash As cCashData = cデータ_居住利用.CashList_居住利用一覧用リスト.Find(keyStr)
                        Dim tmpData As cデータ_居住利用 = Nothing
                        If tmpCash Is Nothing Then
                            tmpData = New cデータ_居住利用()
                            With tmpData
                                .Set利用者情報(riyosyaBase)
                                .対象年月 = fc.d日付関係.西暦YM_Int(nDate)
                                .日付 = fc.d日付関係.日付D_Int(nDate)
                                .Set有料サービス情報(tmpSBase)

                                .個数 = 0
                            End With
                            tmpCash = New cデータ_居住利用.c一覧表示用データ
                            tmpCash.mData = tmpData
                            cデータ_居住利用.CashList_居住利用一覧用リスト.Add(tmpCash, False)
                        Else
                            tmpData = DirectCast(tmpCash.mData, cデータ_居住利用)
                        End If

                        .居住利用_有料サービス_リスト.Add(tmpData)
                    Next

                    ' 居住利用_対象外の合計値 sums _金額 over all of this user's records for the month, after
                    ' applying daily proration from the schedule, minus this day's shown items.
                    ' Example: month records total 12,000 and today's shown items total 1,500,
                    ' giving 10,500.
                    .居住利用_対象外の合計値 = 0
                    For Each cash As cCashData In currList
                        If riyosyaBase.PK_Key <> DirectCast(cash.mData, cデータ_居住利用).FK_利用者 Then Continue For
                        Dim rData As cデータ_居住利用 = DirectCast(cash.mData, cデータ_居住利用)
                        rData.Set月単位の日割り情報(m居住情報)
                        .居住利用_対象外の合計値 += rData._金額
                    Next

                    .居住利用_対象外の合計値 -= cデータ_居住利用.Calc合計金額(.居住利用_有料サービス_リスト)

                End With

                m全利用者_居住利用リスト.Add(dt)
            Next
            ' Monthly billing information for the month, used below to recompute service codes on
            ' actual-service records that have a matching main key.
            Dim list請求_月単位情報 As List(Of c請求_月単位情報) = c利用管理_居住利用_共通_全利用者.makeList請求_月単位情報(keikaSBcalcTargetDate)

            If mIs全エディション_ただし高齢者住宅版を除く Then
                'サービス提供月間が対象

                Dim non_service_Rs As New List(Of c月間DB_データ)
                ' Actual-service rows for the user run from the base date to the last moment of
                ' month end. The user key has its quotes doubled before it goes into the filter
                ' text.
                Dim 月末 As Date = fc.d日付関係.月末_最終時間(keikaSBcalcTargetDate)
                For Each Rs As cAdo In New SelectAll("T_実績管理_居宅_月間", String.Format("[FK_利用者] = '{0}' And [サービス開始日時] Between '{1}' And '{2}'", Replace(riyosyaBase.PK_Key, "'", "''"), fc.d日付関係.西暦YMD(keikaSBcalcTargetDate), 月末), "", fc.AdoObj_Seq)
                    Dim o実績データ As New c月間DB_データ
                    o実績データ.LoadData_Ado(Rs, en.プランまたは実績.実績)
                    ' A record is kept only when its office equals the company's own office for
                    ' that service type.
                    If o実績データ.FK_サービス事業所 <> 認証適用後のサービス種類別自社FK_事業所List(o実績データ.対象_サービス種類) Then   '同一事業者内か，これに該当すると取り込んであとで自動請求算定する
                        Continue For
                    End If
                    Dim svDay As Integer = fc.d日付関係.日付D_Int(o実績データ.サービス開始日時)
                    ' Non-insurance records pass. Otherwise, under the combined-service licence
                    ' only types 77 and 79 pass, and under the small-scale licence only 73, 75, 68
                    ' and 69 pass. With neither licence, every type passes.
                    If o実績データ.Is保険外_スケジュール Then
                        '保険外はOK
                    Else
                        If fc_.Is複合型サービス版_認証済み Then
                            If 77 <> o実績データ.Intサービス種類 AndAlso 79 <> o実績データ.Intサービス種類 Then
                                Continue For
                            End If
                        Else
                            If Is小規模多機能版_認証済み Then
                                If 73 <> o実績データ.Intサービス種類 AndAlso 75 <> o実績データ.Intサービス種類 AndAlso 68 <> o実績データ.Intサービス種類 AndAlso 69 <> o実績データ.Intサービス種類 Then
                                    Continue For
                                End If
                            End If
                        End If
                    End If
                    ' Initial-addition rows, standalone reduction rows and separately calculated
                    ' schedules are not counted as services of the day.
                    If o実績データ.Is地域密着型_7X_初期加算行 Then
                        Continue For
                    End If
                    If o実績データ.Is地域密着型_7X_減算独立行 Then
                        Continue For
                    End If

                    If o実績データ.Is単独算定可能スケジュール Then
                        '単独算定はわけてある
                        Continue For
                    End If

                    ' Welfare-equipment records are set aside and marked over their whole date
                    ' range after this loop, not on one day.
                    If o実績データ.Is福祉用具 Then
                        non_service_Rs.Add(o実績データ)
                    Else

                        '請求金額の再計算
                        Dim fBase As c請求_月単位情報 = list請求_月単位情報.FirstOrDefault(Function(d) d.PK_XXメイン = o実績データ.FK_XXメイン)
                        If fBase IsNot Nothing Then
                            o実績データ.Setサービスコード再計算(fBase, mCashManager.Get利用者情報(o実績データ.FK_利用者))
                        End If
                        ' svDay-1 addresses the day's row because this branch added every day of
                        ' the month and no row has been removed yet.
                        Dim allDusRs As c一覧表示_データクラス = m全利用者_居住利用リスト(svDay - 1)
                        ' Under the small-scale licence each category label is added once: it is
                        ' appended only when the room text is empty or lacks that word. Subtype 1
                        ' gives 通い, 2 gives 訪問 (訪介 under the combined licence), 6 gives 訪看, 3
                        ' gives 宿泊, 8 gives 短期, and a non-insurance flag gives 保険外.
                        If Is小規模多機能版_認証済み Then
                            Dim sm1 As String = ""
                            If "" = allDusRs.居住利用_居室情報 OrElse 0 = InStr(allDusRs.居住利用_居室情報, "通い") Then
                                If 1 = fc.ToInt(o実績データ.対象_7X_小規模多機能_サービス種別, False) Then
                                    sm1 = "・通い"
                                End If
                            End If


                            Dim sm2 As String = ""
                            Dim h As String = "訪問"
                            If fc_.Is複合型サービス版_認証済み Then
                                h = "訪介"
                            End If
                            If "" = allDusRs.居住利用_居室情報 OrElse 0 = InStr(allDusRs.居住利用_居室情報, h) Then
                                If 2 = fc.ToInt(o実績データ.対象_7X_小規模多機能_サービス種別, False) Then
                                    sm2 = "・" & h
                                End If
                            End If

                            Dim sm4 As String = ""
                            If "" = allDusRs.居住利用_居室情報 OrElse 0 = InStr(allDusRs.居住利用_居室情報, "訪看") Then
                                If 6 = fc.ToInt(o実績データ.対象_7X_小規模多機能_サービス種別, False) Then
                                    sm4 = "・訪看"
                                End If
                            End If

                            Dim sm3 As String = ""
                            If "" = allDusRs.居住利用_居室情報 OrElse 0 = InStr(allDusRs.居住利用_居室情報, "宿泊") Then
                                If 3 = fc.ToInt(o実績データ.対象_7X_小規模多機能_サービス種別, False) Then
                                    sm4 = "・宿泊"
                                End If
                            End If
                            If "" = allDusRs.居住利用_居室情報 OrElse 0 = InStr(allDusRs.居住利用_居室情報, "短期") Then
                                If 8 = fc.ToInt(o実績データ.対象_7X_小規模多機能_サービス種別, False) Then
                                    sm4 = "・短期"
                                End If
                            End If
                            Dim hf As String = ""
                            If o実績データ.Is保険外_スケジュール Then
                                If "" = allDusRs.居住利用_居室情報 OrElse 0 = InStr(allDusRs.居住利用_居室情報, "保険外") Then
                                    hf = "・保険外"
                                End If
                            End If

                            ' AndAlso binds tighter than OrElse, so each line is one pair. The
                            ' day's count rises when ii is 0, or when ii and the subtype match as
                            ' 11/2, 13/6, 15/1, 21/3 or 22/8.
                            If ii = 0 OrElse
                                11 = ii AndAlso 2 = fc.ToInt(o実績データ.対象_7X_小規模多機能_サービス種別, False) OrElse
                                        13 = ii AndAlso 6 = fc.ToInt(o実績データ.対象_7X_小規模多機能_サービス種別, False) OrElse
                                        15 = ii AndAlso 1 = fc.ToInt(o実績データ.対象_7X_小規模多機能_サービス種別, False) OrElse
                                        21 = ii AndAlso 3 = fc.ToInt(o実績データ.対象_7X_小規模多機能_サービス種別, False) OrElse
                                        22 = ii AndAlso 8 = fc.ToInt(o実績データ.対象_7X_小規模多機能_サービス種別, False) Then
                                allDusRs.表示用_利用回数 += 1
                            End If

                            If Is小規模多機能版_認証済み Then
                            ElseIf Isサービス提供モード Then
                                If 0 = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 OrElse c請求_基本.Get予防To居宅_サービス種類(o実績データ.対象_サービス種類) = Format(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00") OrElse
                                    c請求_基本.Get総合支援To居宅_サービス種類(o実績データ.対象_サービス種類) = Format(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00") Then
                                    allDusRs.表示用_利用回数 += 1
                                End If
                            ElseIf Is居住モード Then
                                allDusRs.表示用_利用回数 += 1
                            End If
                            ' The new labels are appended and a leading "・" is dropped. Example:
                            ' empty text plus a 通い record gives "・通い", stored as "通い". A later 訪問
                            ' record makes "通い・訪問". The display code sorts the labels again.
                            Dim tmp小規模多機能myserviceName As String = hf & sm2 & sm4 & sm1 & sm3
                            If "" <> tmp小規模多機能myserviceName Then
                                allDusRs.居住利用_居室情報 &= tmp小規模多機能myserviceName
                                If "・" = Mid(allDusRs.居住利用_居室情報, 1, 1) Then allDusRs.居住利用_居室情報 = Mid(allDusRs.居住利用_居室情報, 2)
                            End If
                        Else
                            ' Outside the small-scale licence, each record appends its service
                            ' code name and a comma to a bucket keyed by its target service type.
                            allDusRs.居住利用_提供したサービス種類List(o実績データ.対象_サービス種類) &= o実績データ.サービスコード名称 & ","
                            ' For non-insurance day-care schedules, the standalone service type of
                            ' the non-insurance registry entry is appended to the bucket. The old
                            ' registry is used for months before 201910 and the new one after.
                            ' Example: bucket "X," becomes "X,15".
                            If o実績データ.Is保険外_スケジュール Then
                                If o実績データ.Is通所系スケジュール Then
                                    Dim bxp As cデータ_登録_保険外サービスBase = Nothing
                                    If fc.d日付関係.西暦YM_Int(o実績データ.サービス開始日時) < 201910 Then
                                        bxp = mCashManager.Get保険外サービス情報(o実績データ.対象_99_保険外コード)
                                    Else
                                        bxp = mCashManager.Get保険外サービス情報_201910(o実績データ.対象_99_保険外コード)
                                    End If

                                    If "" <> bxp.課金コード Then
                                        allDusRs.居住利用_提供したサービス種類List(o実績データ.対象_サービス種類) &= bxp.保険外単独専用_サービス種類
                                    End If
                                End If
                            End If

                            ' With at most one non-empty bucket, the row text is just this
                            ' record's service name. Otherwise it becomes the very short names of
                            ' every non-empty bucket joined with "・" and wrapped in ［］.
                            Dim list数 As Integer = 0
                            For Each cols As KeyValuePair(Of String, String) In allDusRs.居住利用_提供したサービス種類List.GetList_ALL(True)
                                If "" <> allDusRs.居住利用_提供したサービス種類List(cols.Key) Then
                                    list数 += 1
                                End If
                            Next
                            If list数 <= 1 Then
                                allDusRs.居住利用_居室情報 = o実績データ.サービスコード名称
                            Else
                                allDusRs.居住利用_居室情報 = ""
                                For Each cols As KeyValuePair(Of String, String) In allDusRs.居住利用_提供したサービス種類List.GetList_ALL(True)
                                    Dim myserviceType As String = cols.Key
                                    If "" = allDusRs.居住利用_提供したサービス種類List(myserviceType) Then
                                        Continue For
                                    End If
                                    If "" <> allDusRs.居住利用_居室情報 Then
                                        allDusRs.居住利用_居室情報 &= "・"
                                    End If
                                    Dim shortName As String = c請求_基本.Getサービス種類名称(c請求_基本.Get予防To居宅_サービス種類(myserviceType), en.Getサービス種類名称_オプション.超短縮名, False)
                                    If myserviceType = "99" Then
                                        ' ReDim Preserve guarantees a second element even when the
                                        ' bucket has no comma. When that field is 15, 16, 72 or 78
                                        ' the short name is replaced, and 自費 is added whenever the
                                        ' field is not empty. Example: "X,15" gives 通所自費.
                                        Dim splsts() As String = Split(allDusRs.居住利用_提供したサービス種類List(myserviceType), ",")
                                        ReDim Preserve splsts(2)
                                        If splsts(1) <> String.Empty Then
                                            If "15" = splsts(1) Then
                                                shortName = "通所"
                                            ElseIf "16" = splsts(1) Then
                                                shortName = "通リハ"
                                            ElseIf "72" = splsts(1) Then
                                                shortName = "認通所"
                                            ElseIf "78" = splsts(1) Then
                                                shortName = "地通所"
                                            End If
                                            shortName &= "自費"
                                        End If
                                    End If
                                    allDusRs.居住利用_居室情報 &= shortName
                                Next
                                allDusRs.居住利用_居室情報 = "［" & allDusRs.居住利用_居室情報 & "］"
                            End If
                            ' The usage count is rebuilt from zero for every record. It ends up as
                            ' the number of non-empty buckets whose type matches the selected
                            ' type, or all non-empty buckets when 0 is selected.
                            allDusRs.表示用_利用回数 = 0

                            For Each cols As KeyValuePair(Of String, String) In allDusRs.居住利用_提供したサービス種類List.GetList_ALL(True)
                                Dim myserviceType As String = cols.Key

                                If "" <> allDusRs.居住利用_提供したサービス種類List(myserviceType) Then
                                Else
                                    Continue For
                                End If

                                ' When 78 is selected, the _For78 variants of the insurance-type
                                ' mapping decide the match, and the general mapping below is
                                ' skipped.
                                If クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 = 78 Then
                                    '地域密着型
                                    If 0 = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 OrElse c請求_基本.Get予防To居宅_サービス種類_For78(myserviceType) = Format(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00") Then
                                    ElseIf c請求_基本.Get総合支援To居宅_サービス種類_For78(myserviceType) = Format(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00") Then
                                    Else
                                        Continue For
                                    End If
                                    allDusRs.表示用_利用回数 += 1
                                    Continue For
                                End If

                                If 0 = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 OrElse c請求_基本.Get予防To居宅_サービス種類(myserviceType) = Format(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00") Then
                                ElseIf c請求_基本.Get総合支援To居宅_サービス種類(myserviceType) = Format(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00") Then
                                Else
                                    Continue For
                                End If
                                allDusRs.表示用_利用回数 += 1
                            Next
                        End If
                    End If
                Next
                ' Equipment is marked only when all types or type 17 is selected. Each day from
                ' the record's start day to its end day gets a leading tab once and a usage count
                ' of at least 1, so the filter below keeps it. The tab is later drawn as ■.
                If 0 = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 OrElse 17 = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 Then
                    Dim tmpDay As Integer

                    For Each o実績データ As c月間DB_データ In non_service_Rs
                        '日付
                        Dim s1d As Integer = fc.d日付関係.日付D_Int(o実績データ.サービス開始日時)
                        Dim e1d As Integer = fc.d日付関係.日付D_Int(o実績データ.サービス終了日時)

                        For tmpDay = s1d To e1d

                            Dim allDusRs As c一覧表示_データクラス = m全利用者_居住利用リスト(tmpDay - 1)

                            '福祉用具は●をつけない
                            If Mid(allDusRs.居住利用_居室情報, 1, 1) <> vbTab Then
                                allDusRs.居住利用_居室情報 = vbTab & allDusRs.居住利用_居室情報
                                If 0 = allDusRs.表示用_利用回数 Then
                                    allDusRs.表示用_利用回数 = 1
                                End If
                            End If
                        Next

                    Next
                End If
                ' Medical records are added when all types or type 13 is selected. A day whose
                ' text already contains 医療 keeps its text. Otherwise the text becomes "(医療訪問看護)"
                ' when empty, or gets "(医療)・" in front, with any leading equipment tab kept first.
                ' The count rises either way.
                If 0 = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 OrElse 13 = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 Then
                    For Each Rs As cAdo In New SelectAll(c医療_月間DB_データ._TBL名(en.プランまたは実績.実績), mTBL.サービス開始日時Between(keikaSBcalcTargetDate, Nothing) & String.Format(" And [FK_利用者] = '{0}'", Replace(riyosyaBase.PK_Key, "'", "''")), "", fc.AdoObj_Seq)
                        Dim o実績データ As New c医療_月間DB_データ
                        o実績データ.LoadData_Ado(Rs)
                        If o実績データ.is単独算定可能スケジュール Then
                            Continue For
                        End If
                        '日付
                        Dim d As Integer = fc.d日付関係.日付D_Int(o実績データ.サービス開始日時)
                        Dim allDusRs As c一覧表示_データクラス = m全利用者_居住利用リスト(d - 1)
                        If "" <> allDusRs.居住利用_居室情報 AndAlso 0 < InStr(allDusRs.居住利用_居室情報, "医療") Then
                        Else
                            Dim s1 As String = allDusRs.居住利用_居室情報
                            Dim 日割は1 As String = ""
                            If vbTab = Mid(s1, 1, 1) Then
                                日割は1 = Mid(s1, 1, 1)
                                s1 = Mid(s1, 2)
                            End If

                            If "" = s1 Then
                                allDusRs.居住利用_居室情報 = 日割は1 & "(医療訪問看護)"
                            Else
                                allDusRs.居住利用_居室情報 = 日割は1 & "(医療)・" & s1
                            End If
                        End If
                        allDusRs.表示用_利用回数 += 1
                    Next

                End If
            End If

        End If

        ' With a specific service type selected, days with zero usage are removed. The loop runs
        ' backwards so RemoveAt does not shift rows still to be visited. After this, a row's index
        ' no longer equals its day minus one.
        If 0 < クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 Then
            For n As Integer = m全利用者_居住利用リスト.Count - 1 To 0 Step -1
                If 0 = m全利用者_居住利用リスト(n).表示用_利用回数 Then
                    m全利用者_居住利用リスト.RemoveAt(n)
                End If
            Next
        End If
        クライアントForm.My一覧SelectListコントロール付き1._ShowAllButton(False)

        ' The row array becomes the base class's initial data, which Reload画面上のリスト displays.
        ' IsUpdate is cleared because the rows now match the cache exactly.
        Dim data As c一覧表示_データクラス() = m全利用者_居住利用リスト.ToArray
        Make初期データリスト(data)
        IsUpdate = False
    End Sub
    ''' <summary>
    ''' The bulk click handler reads the button text: a text containing 設定 means set and anything
    ''' else means clear.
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

    ''' <summary>一括設定・一括解除
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub クライアントForm_btn一括設定Click(sender As Object, e As EventArgs)
        ' The confirmation text is built from the button's own label. Is設定 is True for 一括設定 and
        ' False for 一括解除.
        Dim btn As Button = CType(sender, Button)
        Dim 実行 As String = btn.Text & "しますか？"
        If vbNo = MsgBox(実行, vbYesNo) Then
            Return
        End If

        Dim iDatas As New List(Of cデータ_居住利用)
        Dim dIndexs As New List(Of Integer)
        Dim Is設定 As Boolean
        Is設定 = (0 < InStr(btn.Text, "設定"))
        Dim カラム As Integer = 0
        ' The clicked button's position plus mカラム開始Index gives the absolute column. Every
        ' displayed day's record in that column gets count 1 or 0 and is collected with its row
        ' index.
        For n = 0 To Me.m一括設定ボタンList.Length - 1
            If m一括設定ボタンList(n).Equals(sender) Then
                カラム = n + mカラム開始Index
                For ni = 0 To m全利用者_居住利用リスト.Count - 1
                    Dim iData As cデータ_居住利用 = m全利用者_居住利用リスト(ni).居住利用_有料サービス_リスト(カラム)
                    iData.個数 = IIf(Is設定, 1, 0)
                    iDatas.Add(iData)
                    dIndexs.Add(ni)
                Next
            End If
        Next
        If 0 < dIndexs.Count Then
            ' Each changed row is redrawn, but the full refresh runs only for the last one, so
            ' there is one refresh per bulk action.
            For m = 0 To iDatas.Count - 1
                set更新情報(iDatas(m), dIndexs(m), IIf(m = iDatas.Count - 1, True, False))
            Next
            ' The first record stands for the whole column because all share one service. On a
            ' clear of a copy-flagged service, matching entries leave the copy list, walking
            ' backwards so RemoveAt is safe.
            If iDatas(0)._最新_日単位のサービスで前月から複写の対象とする Then
                Dim pk_SERVICE As String = iDatas(0).課金コード
                If Is設定 Then

                Else
                    Dim isDel As Boolean = False
                    For n = m日単位の翌月への複写あり_有料サービス_リスト.Count - 1 To 0 Step -1
                        Dim chkbase As cデータ_居住利用 = m日単位の翌月への複写あり_有料サービス_リスト(n)
                        If chkbase.課金コード = pk_SERVICE Then
                            m日単位の翌月への複写あり_有料サービス_リスト.RemoveAt(n)
                        End If
                    Next
                End If
            End If
        End If
    End Sub

    Private Sub クライアントForm_btn前へClick(sender As Object, e As EventArgs)
        ' The left edge never drops below 0, and refresh画面 runs either way.
        If 0 < mカラム開始Index Then mカラム開始Index -= 1
        refresh画面()
    End Sub

    Private Sub クライアントForm_btn次へClick(sender As Object, e As EventArgs)
        ' Moves right only while six columns still fit. Example: with 8 columns the start index
        ' stops at 2, because 2 + 6 = 8 is not less than 8.
        If mカラム開始Index + m一行当りの項目数 < mカラム_有料サービス_リスト.Count Then mカラム開始Index += 1
        refresh画面()
    End Sub
    ''' <summary>
    ''' Redraws everything around the list: the date panel, name and room labels, the column headers
    ''' and tooltips, the paging buttons, bulk buttons, per-column and grand totals, and the print
    ''' and reduced-tax button states.
    ''' </summary>
    Private Sub refresh画面()
        With クライアントForm
            Dim myDate As Date = Option基準年月

            .My日付表示パネル1._My日付 = myDate

            .lbl姓.Text = m姓
            .lbl姓_かな.Text = m姓_かな
            .lbl名.Text = m名
            .lbl名_かな.Text = m名_かな
            ' The room text is cut to 18 half-width characters for the title label.
            .lblタイトル部屋情報.Text = fc.s文字関係.Mid_半角文字数指定(m部屋情報, 18, True)

            Dim index As Integer = 0
            ' All six header labels and tooltips are cleared first, so columns past the end of the
            ' list stay blank.
            For index = 0 To mLabelカラム名称List.Length - 1
                mLabelカラム名称List(index).Text = ""
                .ToolTip1.SetToolTip(mLabelカラム名称List(index), "")
                .BringToFront()
            Next
            .Button2.BringToFront()

            For index = mカラム開始Index To mカラム_有料サービス_リスト.Count - 1
                Dim tmpSBase As cデータ_登録_有料サービスBase = mカラム_有料サービス_リスト(index)
                Dim sname As String = tmpSBase.課金名称
                If 1 = Len(sname) Then
                    sname = "　　 " & sname & " 　　"
                ElseIf 2 = Len(sname) Then
                    sname = "　　" & sname & "　　"
                ElseIf 3 = Len(sname) Then
                    sname = "　 " & sname & " 　"
                ElseIf 4 = Len(sname) Then
                    sname = "　" & sname & "　"
                ElseIf 5 = Len(sname) Then
                    sname = " " & sname & " "
                Else
                    sname = Mid(sname, 1, 6)
                End If
                mLabelカラム名称List(index - mカラム開始Index).Text = "［" & sname & "］"

                '単価
                Dim tankaStr As String = " 単価："
                If tmpSBase._p料金計算単位 = cデータ_登録_有料サービスBase.en料金計算単位.指定 Then
                    If tmpSBase.初期値あり Then
                        tankaStr &= "初期値(" & Format(tmpSBase.デフォルト金額, "##,##0") & "円)"
                    Else
                        tankaStr &= "(設定必要)"
                    End If
                Else
                    tankaStr &= "(" & Format(tmpSBase._金額_日数調整後(myDate, -1), "##,##0") & "円)"
                End If

                'パターン２
                Dim tankaStr2 As String = ""
                ' Newer registry entries add the body price and the tax class to the tooltip, with
                ' the same choice between default and computed amount.
                If TypeOf (tmpSBase) Is cデータ_登録_有料サービス_201910 Then
                    Dim tmp2SBase As cデータ_登録_有料サービス_201910 = DirectCast(tmpSBase, cデータ_登録_有料サービス_201910)
                    tankaStr2 = vbCr & "本体単価："
                    If 0 < InStr(tmp2SBase.料金計算単位, cデータ_登録_有料サービスBase.en料金計算単位.指定.ToString) Then
                        If tmp2SBase.初期値あり Then
                            tankaStr2 &= "初期値(" & Format(tmp2SBase.デフォルト金額_本体, "##,##0") & "円)"
                        Else
                            tankaStr2 &= "(設定必要)"
                        End If
                    Else
                        tankaStr2 &= "(" & Format(tmp2SBase._金額_本体_日数調整後(myDate, -1), "##,##0") & "円)"
                    End If
                    tankaStr2 &= vbCr & "税区分：" & tmp2SBase.税区分
                End If

                Dim preBtn As String = ""
                ' The 【一括展開で作成】 tag appears only with the debug flag and the small-scale licence,
                ' and only for services flagged for copying.
                If PropIni.IsDebug_小規模多機能版で毎月繰り返しの居住サービスに対応済み Then
                    If tmpSBase.前月から複写の対象とする OrElse tmpSBase.日単位の翌月以降への一括複写対象とする Then
                        If Is小規模多機能版_認証済み Then
                            preBtn = "【一括展開で作成】"
                        End If
                    End If
                End If

                .ToolTip1.SetToolTip(mLabelカラム名称List(index - mカラム開始Index), "コード：(" & tmpSBase.課金コード & ") " & tmpSBase._p利用者請求書用課金名称 &
                                     vbCr & "課金単位：" & tmpSBase._p課金単位.ToString & "  " & preBtn &
                                     vbCr & "料金計算単位：" & tmpSBase._p料金計算単位.ToString & tankaStr & tankaStr2)

                ' The loop stops at the last visible label, leaving index on the last shown
                ' absolute column; Button2's state relies on that.
                If index - mカラム開始Index = mLabelカラム名称List.Length - 1 Then Exit For
            Next

            ' With fewer columns left than labels the loop ends normally and index is one past the
            ' end. Example: 8 columns, start 2, the loop exits at index 7, and 7 < 7 disables
            ' Button2.
            .Button1.Enabled = 0 < mカラム開始Index
            .Button2.Enabled = index < mカラム_有料サービス_リスト.Count - 1

            '一括関連
            For index = 0 To m一括設定ボタンList.Length - 1
                Dim cdat As cデータ_登録_有料サービスBase = Nothing
                If mカラム開始Index + index < mカラム_有料サービス_リスト.Count Then
                    cdat = mカラム_有料サービス_リスト(mカラム開始Index + index)
                End If
                m一括設定ボタンList(index).Visible = cdat IsNot Nothing AndAlso (cdat._p料金計算単位 = cデータ_登録_有料サービスBase.en料金計算単位.固定)
            Next


            ' For each visible column, counts the rows with a positive count and sums their
            ' amounts. Columns past a row's item list stop the inner loop.
            Dim 選択された種類の利用者見出し付きの金額 As Integer = 0
            Dim sk(m一行当りの項目数 - 1) As Integer
            Dim kg(UBound(sk)) As Integer
            For Each rId In m全利用者_居住利用リスト
                For index = 0 To sk.Length - 1
                    If index + mカラム開始Index >= rId.居住利用_有料サービス_リスト.Count Then
                        Exit For
                    End If
                    If 0 < rId.居住利用_有料サービス_リスト(mカラム開始Index + index).個数 Then
                        sk(index) += 1
                        kg(index) += rId.居住利用_有料サービス_リスト(mカラム開始Index + index)._金額
                        選択された種類の利用者見出し付きの金額 += rId.居住利用_有料サービス_リスト(mカラム開始Index + index)._金額
                    End If
                Next
            Next
            ' Labels past the last column are blanked. Negative column totals get a separate
            ' colour.
            For index = 0 To mLabelカラム件数List.Length - 1
                If index + mカラム開始Index >= mカラム_有料サービス_リスト.Count Then
                    mLabelカラム件数List(index).Text = ""
                    mLabelカラム金額List(index).Text = ""
                Else
                    mLabelカラム件数List(index).Text = "計 " & sk(index) & " 件"
                    mLabelカラム金額List(index).Text = "\" & Format(kg(index), "##,##0")
                    mLabelカラム金額List(index).ForeColor = Color.Black
                    If kg(index) < 0 Then mLabelカラム金額List(index).ForeColor = Color.FromArgb(192, 0, 0)
                End If
            Next
            選択された種類の利用者見出し付きの金額 = 0
            For Each rId In 表示データリスト
                選択された種類の利用者見出し付きの金額 += cデータ_居住利用.Calc合計金額(rId.居住利用_有料サービス_リスト)
            Next

            .Label15.Text = "\" & Format(選択された種類の利用者見出し付きの金額, "##,##0")
            .Label15.ForeColor = Color.Black
            If 選択された種類の利用者見出し付きの金額 < 0 Then .Label15.ForeColor = Color.FromArgb(192, 0, 0)

            ' The placeholder overlay is removed on the first refresh only; after that the field
            ' is Nothing.
            If mDummyList IsNot Nothing Then
                .My一覧SelectListコントロール付き1._ShowAllButton(False)
                クライアントForm.Controls.Remove(mDummyList)
                mDummyList = Nothing
            End If
            .My一覧SelectListコントロール付き1.Refresh()

            ' Printing is allowed only when the list has items.
            .btn印刷.Enabled = 0 < .My一覧SelectListコントロール付き1.My一覧SelectList1.Items.Count

            飲食品軽減税率累計を反映の表示制御()
        End With
    End Sub
    ''' <summary>fcボタンのチェック状態とデータを反映
    ''' </summary>
    ''' <param name="iData"></param>
    ''' <param name="データ絶対位置_Index"></param>
    ''' <remarks></remarks>
    Private Sub set更新情報(iData As cデータ_居住利用, データ絶対位置_Index As Integer, Optional is画面更新あり As Boolean = True)
        iData.Is更新あり = True
        Me.IsUpdate = True

        '一括展開の場合は月単位の計も変わるので全表示
        Dim iAllData As c一覧表示_データクラス = m全利用者_居住利用リスト(データ絶対位置_Index)

        Dim cd As c一覧ComboData
        cd = New c一覧ComboData(False, "", "  ", iAllData.利用者キャッシュデータ.PK_Key)

        cd.表示テキスト情報 = New List(Of cComboData.ComboTextItem)
        Me.行データ作成_一覧設定(cd, iAllData)

        クライアントForm.My一覧SelectListコントロール付き1.My一覧SelectList1.ListUpd(cd, データ絶対位置_Index)
        If is画面更新あり Then
            クライアントForm.My一覧SelectListコントロール付き1.My一覧SelectList1.Refresh()
            Me.refresh画面()
        End If

    End Sub

#Region "作成_ボタン_初期化"
    ''' <summary>
    ''' Fills one cell's combo before it shows. It returns early before the first build, or when the
    ''' absolute column lies past the row's items.
    ''' </summary>
    Private Sub クライアントForm_MyRequestボタン情報初期化(cmbButton As MyComboButton, データ絶対位置_Index As Integer, カラムIndex As Integer)

        If Me.m全利用者_居住利用リスト Is Nothing Then Return

        カラムIndex = カラムIndex + mカラム開始Index
        If カラムIndex >= m全利用者_居住利用リスト(データ絶対位置_Index).居住利用_有料サービス_リスト.Count Then Return

        Dim itmpData As cデータ_居住利用 = m全利用者_居住利用リスト(データ絶対位置_Index).居住利用_有料サービス_リスト(カラムIndex)

        Dim tmpSBase As cデータ_登録_有料サービスBase = mカラム_有料サービス_リスト(カラムIndex)

        With cmbButton
            .Enabled = True
            '初期状態　あり　と　クリックによる選択なし　を区別している
            ._MyIsクリックのトグル条件に非選択状態あり = True
            ._My非選択時_文字列 = "----"

            ' The tag joins the billing unit and price-calculation unit as text. The other
            ' handlers test it with InStr instead of reading the service again.
            ._MyTag = tmpSBase._p課金単位.ToString & "/" & tmpSBase._p料金計算単位.ToString
            .SelectedIndex = -1
            .Items.Clear()


            If 0 < InStr(._MyTag, cデータ_登録_有料サービスBase.en料金計算単位.固定.ToString) Then

                Dim s As String = ""

                ' Fixed-price cells use the day-adjusted amount at the month's end. In residence
                ' mode, a record carrying its own reduced-tax class gets a tax-inclusive price
                ' from its body price.
                Dim tanka1 As Integer = tmpSBase._金額_日数調整後(fc.d日付関係.西暦YM_Int2Date月末(itmpData.対象年月), -1)
                If fc.Is居住モード AndAlso "" <> itmpData.軽減税率累計_税区分 Then
                    tanka1 = cデータ_登録_有料サービス_201910.calc税込み金額計算_税区分指定(itmpData.軽減税率累計_税区分, itmpData.本体単価)
                End If

                ' Ad-hoc cells list price*1 up to the quantity limit, each keyed "price*n". When
                ' the stored count exceeds the limit, the second entry shows that count and ends
                ' the list, selected. Example: limit 5, count 7, price 500 gives "\500" then "\500
                ' * 7".
                If 0 < InStr(cmbButton._MyTag, cデータ_登録_有料サービスBase.en課金単位.随時.ToString) AndAlso Not tmpSBase.金額を表示しない Then

                    For n = 1 To dlg利用管理詳細設定.制限個数
                        s = "\" & Format(tanka1, "##,##0")
                        If 1 = n Then
                            .Items.Add(New cComboData(s, tanka1 & "*" & n))
                        Else
                            If itmpData.個数 > dlg利用管理詳細設定.制限個数 Then
                                Dim nstr = " * "
                                ' The spaces around "*" are dropped when the price and count
                                ' digits reach 8 characters, so the text fits the button.
                                If 8 <= Len(CStr(tanka1)) + Len(CStr(itmpData.個数)) Then
                                    nstr = "*"
                                End If
                                .Items.Add(New cComboData(s & nstr & itmpData.個数, tanka1 & "*" & itmpData.個数))
                                .SelectedIndex = n - 1
                                Exit For
                            Else
                                .Items.Add(New cComboData(s & " * " & n, tanka1 & "*" & n))
                            End If
                        End If
                        If n = itmpData.個数 Then
                            .SelectedIndex = n - 1
                        End If

                    Next

                Else
                    ' Other fixed-price cells get one item, "該当" when amounts are hidden, selected
                    ' only when the count is positive.
                    If tmpSBase.金額を表示しない Then
                        s = "該当"
                    Else
                        s = "\" & Format(tanka1, "##,##0")
                    End If
                    .Items.Add(New cComboData(s, tanka1 & "*" & 1))
                    If 0 < itmpData.個数 Then
                        .SelectedIndex = 0
                    End If
                End If
            Else
                ' For non-fixed cells, tanka stays Integer.MinValue, treated as null, when nothing
                ' gives a price. Older services use the stored unit price or the default. Newer
                ' ones take the body price, fall back to the default body price when the count is
                ' 0, and convert through the tax class.
                Dim sel As Integer = -1
                Dim tanka As Integer = Integer.MinValue
                Dim tankaStr As String = "0"
                If mIs旧保険外 OrElse TypeOf (tmpSBase) IsNot cデータ_登録_有料サービス_201910 Then
                    If 0 < itmpData.個数 Then
                        tanka = itmpData.単価
                        sel = 0
                    Else
                        If tmpSBase.初期値あり Then
                            tanka = tmpSBase.デフォルト金額
                        End If
                    End If
                Else
                    Dim tmp2SBase As cデータ_登録_有料サービス_201910 = DirectCast(tmpSBase, cデータ_登録_有料サービス_201910)
                    Dim hon_tanka As Integer = mAdo.Null2Int(itmpData.本体単価)
                    If 0 < itmpData.個数 Then
                        sel = 0
                    Else
                        If tmp2SBase.初期値あり Then
                            hon_tanka = mAdo.Null2Int(tmp2SBase.デフォルト金額_本体)
                        End If
                    End If
                    Dim 税区分 As String
                    税区分 = tmp2SBase.税区分
                    If fc.Is居住モード AndAlso "" <> itmpData.軽減税率累計_税区分 Then
                        税区分 = itmpData.軽減税率累計_税区分
                    End If
                    tanka = cデータ_登録_有料サービス_201910.calc税込み金額計算_税区分指定(税区分, hon_tanka)
                End If

                ' The same quantity list as for fixed prices, built only when a price exists. A
                ' null price gives no price item, and "直接入力" with key 0*1 always comes last.
                If Not tmpSBase.金額を表示しない AndAlso 0 < InStr(cmbButton._MyTag, cデータ_登録_有料サービスBase.en課金単位.随時.ToString) AndAlso Not isNullInt(tanka) Then
                    For n = 1 To dlg利用管理詳細設定.制限個数
                        tankaStr = "\" & Format(tanka, "##,##0")
                        If 1 = n Then
                            .Items.Add(New cComboData(tankaStr, tanka & "*" & n))
                        Else
                            If itmpData.個数 > dlg利用管理詳細設定.制限個数 Then
                                Dim nstr = " * "
                                If 8 <= Len(CStr(tanka)) + Len(CStr(itmpData.個数)) Then
                                    nstr = "*"
                                End If
                                .Items.Add(New cComboData(tankaStr & nstr & itmpData.個数, tanka & "*" & itmpData.個数))
                                .SelectedIndex = n - 1
                                Exit For
                            Else
                                .Items.Add(New cComboData(tankaStr & " * " & n, tanka & "*" & n))
                            End If
                        End If
                        If n = itmpData.個数 Then
                            .SelectedIndex = n - 1
                        End If
                    Next
                Else
                    If Not isNullInt(tanka) Then
                        tankaStr = "\" & Format(tanka, "##,##0")
                        .Items.Add(New cComboData(tankaStr, tanka & "*" & 1))
                        If 0 < itmpData.個数 Then
                            .SelectedIndex = 0
                        End If
                    Else
                        'no要素
                    End If
                End If
                .Items.Add(New cComboData("直接入力", 0 & "*" & 1))
            End If

        End With

    End Sub

#End Region
#Region "作成_ボタン_クリック直前"
    ''' <summary>
    ''' Runs before a cell click takes effect. Either a menu choice is applied directly, or the
    ''' detail dialog edits the record, and isCancel tells the button whether to apply its own
    ''' change.
    ''' </summary>
    Private Sub クライアントForm_MyButtonClicking(sender As MyComboButton, i絶対位置_Index As Integer, cd As cComboData, カラムidx As Integer, ByRef isCancel As Boolean)

        カラムidx = カラムidx + mカラム開始Index

        Dim itmpData As cデータ_居住利用 = m全利用者_居住利用リスト(i絶対位置_Index).居住利用_有料サービス_リスト(カラムidx)
        If sender.Isポップアップメニューのクリック動作 Then
            'ポップアップメニューからの選択
            Dim isDel As Boolean = False
            If cd Is Nothing Then
                itmpData.個数 = 0
            Else
                ' The item key is parsed as price*count, with the count at least 1. An empty key
                ' clears the count. A resulting unit price of 0, for example from "直接入力" keyed
                ' 0*1, sets isDel, so the dialog opens instead of returning.
                Dim splt() As String = Split(cd.内部キー, "*")
                ReDim Preserve splt(1)

                '個数
                Dim 個数 As Integer = Math.Max(1, ToInt(splt(1), False))

                '単価or本体単価から計算　済み　金額
                Dim 金額1 As Integer = ToInt(splt(0), True)
                If "" = cd.内部キー Then
                    'クリアする
                    個数 = 0
                Else
                    itmpData.単価 = 金額1
                End If

                If 0 = itmpData.単価 Then
                    isDel = True
                End If

                itmpData.個数 = 個数

            End If
            If Not isDel Then Return

        End If


        Dim tmpSBase As cデータ_登録_有料サービスBase = mカラム_有料サービス_リスト(カラムidx)

        ' Fixed services with hidden amounts need no dialog. Services priced at entry time, and
        ' ad-hoc ones, open the detail dialog.
        If 0 < InStr(sender._MyTag, cデータ_登録_有料サービスBase.en料金計算単位.固定.ToString) AndAlso tmpSBase.金額を表示しない Then
        ElseIf 0 < InStr(sender._MyTag, cデータ_登録_有料サービスBase.en料金計算単位.指定.ToString) OrElse 0 < InStr(sender._MyTag, cデータ_登録_有料サービスBase.en課金単位.随時.ToString) Then

            Dim dlg As New dlg利用管理詳細設定
            ' The dialog's inputs and outputs go through members accessed by its class name, not
            ' through the instance that is shown.
            dlg利用管理詳細設定.見出し = "月日："
            Dim myDate As Date = fc.d日付関係.西暦YM_Int2Date日指定(itmpData.対象年月, itmpData.日付)
            dlg利用管理詳細設定.見出し内容 = fc.d日付関係.和暦MD(myDate, False)
            dlg利用管理詳細設定.見出し表示色 = get曜日_表示色(myDate)
            dlg利用管理詳細設定.課金名称 = tmpSBase.課金コード & " " & tmpSBase.課金名称
            dlg利用管理詳細設定.Is削除ボタン_無効 = tmpSBase._Is家賃

            ' The amount is read-only for fixed prices, and the count is read-only unless the
            ' service is ad hoc.
            dlg利用管理詳細設定.Is金額_入力不可 = 0 < InStr(sender._MyTag, cデータ_登録_有料サービスBase.en料金計算単位.固定.ToString)
            dlg利用管理詳細設定.Is個数_入力不可 = 0 = InStr(sender._MyTag, cデータ_登録_有料サービスBase.en課金単位.随時.ToString)


            ' Newer services pass body price and tax class. A fixed amount uses the month-end
            ' adjusted body price, and an unset body price falls back to the default when one
            ' exists.
            If Not mIs旧保険外 AndAlso TypeOf (tmpSBase) Is cデータ_登録_有料サービス_201910 Then
                dlg利用管理詳細設定.Is旧保険外 = False
                Dim tmp2SBase As cデータ_登録_有料サービス_201910 = DirectCast(tmpSBase, cデータ_登録_有料サービス_201910)

                Dim 税区分 As String
                税区分 = tmp2SBase.税区分
                If fc.Is居住モード AndAlso "" <> itmpData.軽減税率累計_税区分 Then
                    税区分 = itmpData.軽減税率累計_税区分
                End If

                dlg利用管理詳細設定.税区分 = 税区分
                dlg利用管理詳細設定.金額_本体 = mAdo.Null2Int(itmpData.本体単価)
                dlg利用管理詳細設定.金額 = itmpData.単価

                If dlg利用管理詳細設定.Is金額_入力不可 Then
                    dlg利用管理詳細設定.金額_本体 = tmp2SBase._金額_本体_日数調整後(fc.d日付関係.西暦YM_Int2Date月末(itmpData.対象年月), -1)
                Else
                    If 0 = itmpData.本体単価 Then
                        dlg利用管理詳細設定.金額_本体 = 0
                        If tmp2SBase.初期値あり Then
                            dlg利用管理詳細設定.金額_本体 = tmp2SBase.デフォルト金額_本体
                        End If
                    End If
                End If
            Else
                ' Older services carry only one price, with the same fixed and default rules.
                dlg利用管理詳細設定.Is旧保険外 = True
                dlg利用管理詳細設定.金額 = itmpData.単価
                If dlg利用管理詳細設定.Is金額_入力不可 Then
                    dlg利用管理詳細設定.金額 = tmpSBase._金額_日数調整後(fc.d日付関係.西暦YM_Int2Date月末(itmpData.対象年月), -1)
                Else
                    If 0 = itmpData.単価 Then
                        dlg利用管理詳細設定.金額 = 0
                        If tmpSBase.初期値あり Then
                            dlg利用管理詳細設定.金額 = tmpSBase.デフォルト金額
                        End If
                    End If
                End If
            End If

            dlg利用管理詳細設定.個数 = itmpData.個数
            dlg利用管理詳細設定.コメント = itmpData.コメント

            ' On cancel the button keeps its state. The dialog is disposed before its values are
            ' read, so those values come from its class-level members.
            Dim w画面結果 As DialogResult = dlg.ShowDialog(クライアントForm)
            dlg.Dispose()
            If DialogResult.Cancel = w画面結果 Then
                isCancel = True
                Return
            Else
                ' Delete sets the count to 0. isCancel stays False only for a clear with no item,
                ' so the button shows its non-selected state itself.
                If dlg利用管理詳細設定.Is削除 Then
                    itmpData.個数 = 0
                    If cd Is Nothing Then
                        isCancel = False
                    Else
                        isCancel = True
                    End If
                Else
                    If mIs旧保険外 Then
                        itmpData.単価 = dlg利用管理詳細設定.金額
                    Else
                        itmpData.本体単価 = dlg利用管理詳細設定.金額_本体
                        itmpData.単価 = dlg利用管理詳細設定.金額
                    End If
                    itmpData.個数 = dlg利用管理詳細設定.個数
                    itmpData.コメント = dlg利用管理詳細設定.コメント
                End If
                ' The record is already updated and redrawn here, so isCancel True keeps the
                ' button from applying the click a second time.
                set更新情報(itmpData, i絶対位置_Index, True)
                isCancel = True
            End If

        Else
            'その他　初期値なし　随時なし
        End If
    End Sub
#End Region

    Private Sub クライアントForm_MyRequestボタン値(ByRef value As Object, データ絶対位置_Index As Integer, カラムIndex As Integer, ctl As Control)
        カラムIndex = カラムIndex + mカラム開始Index
        ' Cells past the row's item list get Nothing as their value, so they stay empty.
        If カラムIndex >= m全利用者_居住利用リスト(データ絶対位置_Index).居住利用_有料サービス_リスト.Count Then value = Nothing
    End Sub
    Private Sub クライアントForm_My一覧_Requestボタン表示色(btn As MyComboButton, データ絶対位置_Index As Integer, カラムIndex As Integer)
        カラムIndex = カラムIndex + mカラム開始Index

        ' Selected text is white by default and green when the effective tax class is 軽減税率, which
        ' applies only to months from 201910 on. A reduced-tax class on the record wins in
        ' residence mode.
        btn._My選択時_文字色 = Color.FromArgb(255, 255, 255)

        Dim itmpData As cデータ_居住利用 = m全利用者_居住利用リスト(データ絶対位置_Index).居住利用_有料サービス_リスト(カラムIndex)

        If Not mIs旧保険外 Then
            Dim 税区分 As String
            税区分 = itmpData._税区分
            If fc.Is居住モード AndAlso "" <> itmpData.軽減税率累計_税区分 Then
                税区分 = itmpData.軽減税率累計_税区分
            End If

            If 税区分 = "軽減税率" Then
                btn._My選択時_文字色 = Color.Green
            End If
        End If

        Return
    End Sub

    Private Sub クライアントForm_MyButtonClick(sender As Object, データ絶対位置_Index As Integer, cd As cComboData, カラムIndex As Integer)
        カラムIndex = カラムIndex + mカラム開始Index
        Dim pBase As cデータ_居住利用 = m全利用者_居住利用リスト(データ絶対位置_Index).居住利用_有料サービス_リスト(カラムIndex)
        Dim cmbBtn As MyComboButton = CType(sender, MyComboButton)
        ' For fixed-price cells, no selection clears the count. A selection raises the count to at
        ' least 1 and keeps any larger count. Other pricing types change nothing here before the
        ' update.
        If 0 < InStr(cmbBtn._MyTag, cデータ_登録_有料サービスBase.en料金計算単位.固定.ToString) Then
            If cmbBtn.SelectedItem Is Nothing Then
                pBase.個数 = 0
            Else
                Dim tankaStr = cmbBtn.SelectedItem.内部キー
                pBase.個数 = Math.Max(pBase.個数, 1)
            End If
        Else
            '初期値なしの場合　クリックしたカウントアップ
            'その他　初期値なし　随時はサービス種類のスチール自作で行う
        End If

        set更新情報(pBase, データ絶対位置_Index, True)
    End Sub

    ''' <summary>
    ''' Rows without cached user data become blank entries. Other rows use the day's date text as
    ''' their key.
    ''' </summary>
    Public Overrides Sub Display1行分(ByRef cd As c一覧ComboData, id As c一覧表示_データクラス)
        cd = New c一覧ComboData(False, "", "  ", " ")
        If id.利用者キャッシュデータ Is Nothing Then
            Return
        End If

        cd = New c一覧ComboData(False, "", "  ", fc.d日付関係.西暦YMD(id.居住利用_対象年月日))
        cd.表示テキスト情報 = New List(Of cComboData.ComboTextItem)
        Me.行データ作成_一覧設定(cd, id)
    End Sub
    Private Function get曜日_表示色(yyyymmdd As Date) As Color
        Dim col1 As Color
        Dim tmpStr As String = fc.d日付関係.曜日_カッコつき1文字(yyyymmdd)
        ' Sundays and holidays get one colour, Saturdays another, and other days black.
        If 0 < InStr(tmpStr, "日") OrElse mCashManager.Holiday.IsHoliday(yyyymmdd) Then
            col1 = Color.FromArgb(165, 42, 42)
        ElseIf 0 < InStr(tmpStr, "土") Then
            col1 = Color.FromArgb(0, 0, 255)
        Else
            col1 = Color.Black
        End If
        Return col1
    End Function
    ''' <summary>
    ''' Rebuilds the label in a fixed order: 宿泊, 訪問, 通い, 短期, 保険外, whatever order the input had.
    ''' Example: "通い・宿泊" becomes "宿泊・通い". A length mismatch means the input held other text and
    ''' raises the assertion; a Nothing input gives an empty string with no assertion.
    ''' </summary>
    Public Shared Function make小規模多機能_サービス名ソート(services As String) As String
        Dim rStr As String = ""
        If 0 < InStr(services, "宿泊") Then
            rStr &= "・宿泊"
        End If
        If 0 < InStr(services, "訪問") Then
            rStr &= "・訪問"
        End If
        If 0 < InStr(services, "通い") Then
            rStr &= "・通い"
        End If
        If 0 < InStr(services, "短期") Then
            rStr &= "・短期"
        End If
        If 0 < InStr(services, "保険外") Then
            rStr &= "・保険外"
        End If
        rStr = Mid(rStr, 2)
        If services IsNot Nothing Then
            If rStr.Length <> services.Length Then
                _Assert(False, "サービス名ソート失敗")
            End If
        End If
        Return rStr
    End Function
    ''' <summary>
    ''' The same reordering for the combined-service licence, with 訪介 and 訪看 in place of 訪問.
    ''' </summary>
    Public Shared Function make複合型_サービス名ソート(services As String) As String
        Dim rStr As String = ""
        If 0 < InStr(services, "宿泊") Then
            rStr &= "・宿泊"
        End If
        If 0 < InStr(services, "訪介") Then
            rStr &= "・訪介"
        End If
        If 0 < InStr(services, "訪看") Then
            rStr &= "・訪看"
        End If
        If 0 < InStr(services, "通い") Then
            rStr &= "・通い"
        End If
        If 0 < InStr(services, "短期") Then
            rStr &= "・短期"
        End If
        If 0 < InStr(services, "保険外") Then
            rStr &= "・保険外"
        End If
        rStr = Mid(rStr, 2)
        If services IsNot Nothing Then
            If rStr.Length <> services.Length Then
                _Assert(False, "サービス名ソート失敗")
            End If
        End If
        Return rStr
    End Function
    ''' <summary>
    ''' Lays out one list row: the date and weekday at x 10 in the weekday colour, then the status
    ''' or service text, then the row's total amount right-aligned ending at x 905.
    ''' </summary>
    Private Sub 行データ作成_一覧設定(ByRef cd As c一覧ComboData, id As c一覧表示_データクラス)

        Dim col0 As Color = Color.Black
        Dim str0 As String = ""
        Dim col1 As Color = col0

        Dim bleft As Integer

        bleft = 10

        Dim col曜日 As Color = get曜日_表示色(id.居住利用_対象年月日)
        Dim myYouBi As String = fc.d日付関係.曜日_カッコつき1文字(id.居住利用_対象年月日)
        Create表示項目(cd, fc.d日付関係.和暦MD(id.居住利用_対象年月日, False) & myYouBi, bleft, col曜日, False, False, 9)

        str0 = ""
        Dim col2 As Color = col1
        ' Service text is sorted by licence. A leading tab draws a ■ marker 12 pixels left of the
        ' text, then brackets and parentheses are stripped and the rest is cut to 28 half-width
        ' characters.
        If mIs全エディション_ただし高齢者住宅版を除く Then
            str0 = id.居住利用_居室情報
            If fc.Is小規模多機能版_認証済み AndAlso Not fc_.Is複合型サービス版_認証済み Then
                str0 = make小規模多機能_サービス名ソート(str0)
            ElseIf fc_.Is複合型サービス版_認証済み Then
                str0 = make複合型_サービス名ソート(str0)
            End If
            bleft = 98
            If vbTab = Mid(str0, 1, 1) Then
                Create表示項目(cd, "■", bleft - 12, PropIni_.SS_FaceColor("17", en.定義_透明度.なし, False), False, False, 9)
                str0 = Mid(str0, 2)
            End If
            str0 = Replace(Replace(str0, "(", ""), ")", "")
            str0 = Replace(Replace(str0, "［", ""), "］", "")
            str0 = fc.s文字関係.Mid_半角文字数指定(str0, 28, True)
            Create表示項目(cd, str0, bleft, col2, False, False, 9)
        Else
            ' The lookup uses one second past midnight so it falls inside the row's day. Visits,
            ' clinic visits, outings and stay-outs are checked in that order, and only the first
            ' match is shown.
            Dim 居住データ = m居住情報.Find利用者(id.利用者キャッシュデータ.PK_Key, DateJp.CDate(id.居住利用_対象年月日 & " 00:00:01"), False, False)

            If 居住データ.Is面会 Then
                col2 = Color.FromArgb(35, 192, 79)
                str0 = "面会 " & fc.d日付関係.時間HM(居住データ.面会_開始日時, False) & "～" & fc.d日付関係.時間HM(居住データ.面会_終了日時, False)
                str0 &= " " & fc.s文字関係.Mid_半角文字数指定(居住データ.面会者, 12, True)
            ElseIf 居住データ.Is受診 Then
                col2 = Color.FromArgb(136, 136, 255)
                str0 = "受診 " & fc.d日付関係.時間HM(居住データ.受診_開始日時, False) & "～" & fc.d日付関係.時間HM(居住データ.受診_終了日時, False)
                If 居住データ.受診料_払い済みフラグ Then
                    str0 &= "✓"
                Else
                    str0 &= "  "
                End If
                str0 &= fc.s文字関係.Mid_半角文字数指定(居住データ.受診先, 12, True)
            ElseIf 居住データ.Is外出 Then
                col2 = Color.FromArgb(0, 128, 0)
                str0 = "外出 " & fc.d日付関係.時間HM(居住データ.外出_開始日時, False) & "～" & fc.d日付関係.時間HM(居住データ.外出_終了日時, False)
            ElseIf 居住データ.Is外泊 Then
                str0 = "外泊 "
                col2 = Color.FromArgb(128, 0, 0)
                ' A stay-out shows its start time on its first day and its end time on its last
                ' day; days in between show only the word.
                If fc.d日付関係.西暦YMD(居住データ.外泊_開始日時) = fc.d日付関係.西暦YMD(id.居住利用_対象年月日) Then
                    str0 &= fc.d日付関係.時間HM(居住データ.外泊_開始日時, False) & "～"
                ElseIf fc.d日付関係.西暦YMD(居住データ.外泊_終了日時) = fc.d日付関係.西暦YMD(id.居住利用_対象年月日) Then
                    str0 &= "     ～" & fc.d日付関係.時間HM(居住データ.外泊_終了日時, False)
                End If
            End If
            bleft = 90
            Create表示項目(cd, str0, bleft, col2, False, False, 9)
        End If

        Dim tmpKingaku As Integer = cデータ_居住利用.Calc合計金額(id.居住利用_有料サービス_リスト)
        bleft = 905
        show金額_右寄せ(cd, tmpKingaku, bleft, col1, False)

    End Sub
    ''' <summary>
    ''' Draws one character at a time from the last to the first, stepping 7 pixels left, so the
    ''' text ends at the given x. Example: "\1,200" has six characters, running from 905 back to
    ''' 870.
    ''' </summary>
    Private Sub show金額_右寄せ(cd As c一覧ComboData, kingaku As Integer, left As Integer, wColor As Color, is太字 As Boolean)
        Dim wid0 = 7
        Dim strL As String = "\" & Format(kingaku, "##,##0")
        For n As Integer = Len(strL) To 1 Step -1
            Create表示項目(cd, Mid(strL, n, 1), left, wColor, is太字, False, 9)
            left -= wid0
        Next
    End Sub
    ''' <summary>
    ''' Pads to 8 characters on the left and keeps the rightmost 8, so longer amounts lose their
    ''' leading characters.
    ''' </summary>
    Private Function edit金額(kingaku As Integer) As String
        Return Right("        " & "\" & Format(kingaku, "##,##0"), 8)
    End Function

    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean

        Dim ret As Boolean = False

        m追加リスト = New List(Of cデータ_居住利用)
        m削除リスト = New List(Of cデータ_居住利用)
        m変更リスト = New List(Of cデータ_居住利用)

        ' Scans every cached record of the month, not only the displayed columns. Only flagged
        ' records count. A record with no update key and a positive count is added, and a new
        ' record with count 0 is ignored. An existing record is changed when its count is positive
        ' and deleted when it is 0.
        For Each Cash As cCashData In cデータ_居住利用.CashList_居住利用一覧用リスト.Sort_フリガナ(cデータ_登録_有料サービスBase.enサービス種類による絞込み.全てが対象)
            Dim iBase As cデータ_居住利用 = CType(Cash.mData, cデータ_居住利用)
            With iBase
                If .Is更新あり Then
                    If "" = .更新キー Then
                        If 0 < .個数 Then
                            iBase.設定画面ID = "2"
                            m追加リスト.Add(iBase)
                        End If
                    Else
                        If 0 < .個数 Then
                            iBase.設定画面ID = "2"
                            m変更リスト.Add(iBase)
                        Else
                            m削除リスト.Add(iBase)
                        End If
                    End If
                End If
            End With
        Next
        ' The locked update runs only when there is something to write; an empty save counts as
        ' success.
        If 0 < m追加リスト.Count OrElse 0 < m変更リスト.Count OrElse m削除リスト.Count > 0 Then
            ret = fc.AdoObj_Upd.LockありのDB更新(AddressOf dbUpdateProc)
        Else
            ret = True
        End If
        ' After a successful save the changed flags, the copy list and IsUpdate are cleared; a
        ' failure leaves them all set.
        If ret Then
            cデータ_居住利用.Reset更新あり()
            m日単位の翌月への複写あり_有料サービス_リスト.Clear()
            IsUpdate = False
        End If
        Return ret
    End Function
    ''' <summary>
    ''' Runs inside the locked update. Any record whose save or delete fails returns False at once,
    ''' which fails the whole update.
    ''' </summary>
    Private Function dbUpdateProc(ByVal adoObj As cAdo) As Boolean
        dbUpdateProc = False
        With adoObj
            '追加
            If 0 < m追加リスト.Count Then
                ' New records are written through a recordset opened on the table with the filter
                ' 更新キー Is Null.
                .GetRs_Update(cデータ_居住利用._TBL名, "[更新キー] Is Null")
                For Each s As cデータ_居住利用 In m追加リスト
                    If Not s.SaveData_Ado(adoObj, True) Then Return False
                Next
            End If
            '変更
            If 0 < m変更リスト.Count Then
                ' Changes and deletes fetch their rows with one key list, then match each fetched
                ' row to its record by 更新キー.
                Dim sq As New cSqlString
                For Each s As cデータ_居住利用 In m変更リスト
                    sq.Add(s.更新キー, "'", ",", "")
                Next
                For Each Rs As cAdo In New SelectUpdate(cデータ_居住利用._TBL名, sq.Text("更新キー", False, False), adoObj)
                    Dim key As String = Rs.GetString("更新キー")
                    For Each s As cデータ_居住利用 In m変更リスト
                        If s.更新キー = key Then
                            If Not s.SaveData_Ado(Rs, False) Then Return False
                            Exit For
                        End If
                    Next
                Next
            End If
            ' 削除
            If 0 < m削除リスト.Count Then
                Dim sq As New cSqlString
                For Each s As cデータ_居住利用 In m削除リスト
                    sq.Add(s.更新キー, "'", ",", "")
                Next
                For Each Rs As cAdo In New SelectUpdate(cデータ_居住利用._TBL名, sq.Text("更新キー", False, False), adoObj)
                    Dim key As String = Rs.GetString("更新キー")
                    For Each s As cデータ_居住利用 In m削除リスト
                        If s.更新キー = key Then
                            If Not s.DeleteData_Ado(Rs) Then Return False
                            Exit For
                        End If
                    Next
                Next
            End If
            ' Deleted records lose their update key, so they count as new if a positive count is
            ' saved for them later.
            For Each s As cデータ_居住利用 In m削除リスト
                s.更新キー = ""
            Next
            dbUpdateProc = True
        End With
    End Function

#Region "IF機能"

    ''' <summary>
    ''' 最小化された場合再描画
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' </remarks>
    Private Sub クライアントForm_最小化(sender As Object, e As EventArgs)
        If クライアントForm Is Nothing Then Return

        If クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub
    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        MyBase.bcカテゴリ別共通リスト_Refresh()
        Notifyカテゴリ別共通リスト_Refresh()
    End Sub
    '--------------------------------

    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        ' The flag is True only while the base class decides whether switching away is allowed.
        mIs画面切替え直前 = True

        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        mIs画面切替え直前 = False
    End Sub
    ''' <summary>
    ''' Stores the chosen user, drops pending changes, and selects the user list's month in the
    ''' combo. When that item is already selected, the handler is called directly, because setting
    ''' the same SelectedItem raises no SelectedIndexChanged.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Riyosya As String)
        If "" = PK_Riyosya Then Return

        mFirstCare_共通情報.Selected利用者Key = PK_Riyosya

        IsUpdate = False

        If isNullDate(m利用者リスト.RiyosyaListOptionNengetu) Then Return

        For Each item As cComboData In クライアントForm.cmb基準年月.Items
            If DateJp.CDate(item.内部キー) = m利用者リスト.RiyosyaListOptionNengetu Then
                If item.Equals(クライアントForm.cmb基準年月.SelectedItem) Then
                    クライアントForm_cmb基準年月Click(クライアントForm.cmb基準年月, System.EventArgs.Empty)
                Else
                    クライアントForm.cmb基準年月.SelectedItem = item
                End If
                Exit For
            End If
        Next

    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function

#End Region

    ''' <summary>
    ''' A service-type switch is allowed only when the shared list check does not cancel it.
    ''' </summary>
    Private Sub クライアントForm_btnサービス種類Clicking(sender As Object, ByRef isCancel As Boolean)
        Call カテゴリ別共通リスト_Clicking(isCancel)
    End Sub
    Private Sub クライアントForm_btnサービス種類Click(sender As Object, e As EventArgs)
        If mIsIgnoreEvent Then Return

        ' A new service type can change the number of columns, so paging restarts at the first
        ' column before the rebuild.
        mカラム開始Index = 0
        createRiyosyaList()
        Reload画面上のリスト(True)
        refresh画面()
        mIsIgnoreEvent = False
    End Sub

    ''' <summary>
    ''' 飲食品軽減税率累計　for201910
    ''' サービス単位で初期値設定を行えるようにします。
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub クライアントForm_btn飲食品軽減税率累計を反映Click(sender As Object, e As EventArgs)

        Dim actionDone As Boolean = False

        Dim 変更があったか As Boolean = False

        Dim pkriyou As String = mFirstCare_共通情報.Selected利用者Key

        ' Needs a selected user and a confirmation. Each displayed day's records go to the
        ' reduced-tax manager with that day's day number.
        If String.IsNullOrWhiteSpace(pkriyou) Then
            MsgBox("利用者が選択されていません。")
            Return
        End If


        If vbNo = MsgBox("日別の課金設定情報から飲食品の軽減税率累計による税率を反映しますか？", MsgBoxStyle.YesNo) Then
            Return
        End If


        For Each cF As c一覧表示_データクラス In m全利用者_居住利用リスト
            actionDone = c軽減税率対象_実績展開Manager.軽減税率対象の累計計算による税率の操作_日付指定(cF.居住利用_有料サービス_リスト, fc.d日付関係.日付D_Int(cF.居住利用_対象年月日))

            ' One change on any day is enough to enable saving, when the list has rows, and to
            ' mark the screen changed. The list and totals are redrawn whether or not anything
            ' changed.
            If 変更があったか = False Then
                If actionDone Then
                    変更があったか = True
                End If
            End If
        Next

        Reload画面上のリスト(True)
        refresh画面()

        If 変更があったか Then
            クライアントForm.btn保存.Enabled = 0 < クライアントForm.My一覧SelectListコントロール付き1.My一覧SelectList1.Items.Count
            Me.IsUpdate = True
        End If

        MsgBox("反映しました。")

    End Sub

    ''' <summary>
    ''' The button shows only in residence mode on page 1 or 2 for months from 201910 on. It stays
    ''' disabled until the meal-group and reduced-tax tables, loaded once when both are missing, are
    ''' non-empty and the list has rows.
    ''' </summary>
    Private Sub 飲食品軽減税率累計を反映の表示制御()
        With クライアントForm
            .btn飲食品軽減税率累計を反映.Visible = False
            If fc.Is居住モード Then

            Else

                Return
            End If

            'こちらのタブの場合

            If Run.PageNo = 1 OrElse Run.PageNo = 2 Then

                If fc.d日付関係.西暦YM_Int(画面_基準年月) >= 201910 Then

                    .btn飲食品軽減税率累計を反映.Visible = True
                    .btn飲食品軽減税率累計を反映.Enabled = False

                    If mCashManager.m食事グループ Is Nothing AndAlso mCashManager.m飲食品軽減税率 Is Nothing Then
                        mCashManager.Load軽減税率計算情報()
                    End If

                    If mCashManager.m食事グループ.Length = 0 OrElse mCashManager.m飲食品軽減税率.Length = 0 Then
                        Return
                    End If

                    If .My一覧SelectListコントロール付き1.My一覧SelectList1.Items IsNot Nothing Then
                        If .My一覧SelectListコントロール付き1.My一覧SelectList1.Items.Count > 0 Then
                            .btn飲食品軽減税率累計を反映.Enabled = True
                        End If
                    End If
                End If
            End If

        End With
    End Sub

    ''' <summary>
    ''' Column widths in print units, shared by the header, body and footer so their cells line up.
    ''' </summary>
    Private wid居住者名, wid居室情報, wid課金, wid月単位計, wid当月請求合計 As Integer
    Public Overrides Function InvokePrintData() As Boolean
        ' When the base-class print check fails, nothing is printed.
        If MyBase.InvokePrintData() = False Then Return False

        Dim list As New List(Of cデータ_登録_有料サービスBase())
        ' The columns are split into groups, one group per printed page set. Empty slots in a
        ' group come back as Nothing and are filled with blank services before printing.
        list = c利用管理_居住利用_共通_全利用者.GetカラムList(mカラム_有料サービス_リスト)

        Dim f As New c印刷プレビュー(en.印刷_方向.横, "付帯サービス一覧表")

        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
        Dim prtList As New List(Of c印刷_Cell)
        Dim nowTop As Integer = 0

        Dim pageNo As Integer = 1
        wid居住者名 = 250
        wid居室情報 = 300
        wid課金 = 320
        wid月単位計 = 250
        wid当月請求合計 = 300

        Dim holzNo As Integer = 1
        Dim pk利用者 As String = mFirstCare_共通情報.Selected利用者Key
        For Each aカラムList As cデータ_登録_有料サービスBase() In list
            prtList = New List(Of c印刷_Cell)
            nowTop = 0
            PrintHeader(prtList, pk利用者, aカラムList, nowTop, pageNo, holzNo, list.Count)
            m印刷処理.PrintDataListOfList.Add(prtList)

            For n = 0 To 0 + m全利用者_居住利用リスト.Count - 1
                ' Every 33 rows a new page with a fresh header starts. Example: 40 rows put rows 0
                ' to 32 on the first page and rows 33 to 39 on the next.
                If n <> 0 And n Mod 33 = 0 Then
                    '改頁（最初のページ以外)
                    prtList = New List(Of c印刷_Cell)
                    nowTop = 0
                    PrintHeader(prtList, pk利用者, aカラムList, nowTop, pageNo, holzNo, list.Count)
                    pageNo += 1
                    m印刷処理.PrintDataListOfList.Add(prtList)
                End If
                PrintBody(prtList, aカラムList, m全利用者_居住利用リスト(n), nowTop)
            Next
            Call PrintFooter(prtList, aカラムList, nowTop, pageNo)
            holzNo += 1
        Next

        ' The preview receives the range from the first to the last page built.
        f.Show(0, m印刷処理.PrintDataListOfList.Count - 1)
        Return True
    End Function
    ''' <summary>
    ''' Builds the page header and footer cells: the title, page label, month, user name, room,
    ''' print date, a grey band, the column titles, and a bottom band with company name, phone, fax
    ''' and tax notes. RefTop returns the top of the first body row.
    ''' </summary>
    Private Sub PrintHeader(pdList As List(Of c印刷_Cell),
                            i利用者Key As String,
                            aカラムList As cデータ_登録_有料サービスBase(),
                            ByRef RefTop As Integer,
                            PageNo As Integer,
                            Page_holz_No As Integer,
                            Page_holz_cnt As Integer)

        Dim basePrintCell As c印刷_Cell = Nothing

        Dim pSize As Size = m印刷処理.PrintableSize.Size

        'タイトル
        basePrintCell = New c印刷_Cell
        pdList.Add(basePrintCell)

        Dim myTitle As String
        myTitle = "利用料金一覧表"
        With basePrintCell
            .NoFrame = True
            .Text1 = myTitle
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 14
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央
            .left = 0
            .top = 50
            .width = pSize.Width
            .height = 50

        End With

        ' The page cell shows the column-group number, not the running page count.
        Dim nieCell As c印刷_Cell = basePrintCell.CellCopy(pdList, en.印刷セル_コピー方向.Down)
        With nieCell
            .Fontsize = 10
            .top = 1700
            .NoFrame = True
            .Text1 = "P " & Page_holz_No
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .width = m印刷処理.PrintableSize.Width
        End With

        '請求年月
        basePrintCell = basePrintCell.CellCopy(pdList, en.印刷セル_コピー方向.Down)

        With basePrintCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .Fontsize = 10
            .Text1 = fc.d日付関係.和暦YM(画面_基準年月, False)
            .width = 250
            .height = 70
        End With

        '姓名
        nieCell = basePrintCell.CellCopy(pdList, en.印刷セル_コピー方向.Right)
        With nieCell
            .Fontsize = 12
            .width = 500
            .Text1 = mCashManager.Get利用者情報(i利用者Key).simei & " 様"

        End With

        '部屋情報
        nieCell = nieCell.CellCopy(pdList, en.印刷セル_コピー方向.Right)
        With nieCell
            .Fontsize = 10
            .Text1 = m部屋情報
        End With

        basePrintCell = basePrintCell.CellCopy(pdList, en.印刷セル_コピー方向.Down)
        With basePrintCell
            .Text1 = "日単位／随時設定"
            .height = 40
        End With

        '印刷年月
        nieCell = basePrintCell.CellCopy(pdList, en.印刷セル_コピー方向.Up)
        With nieCell
            .Text1 = "印刷日：" & fc.d日付関係.和暦YMD(fc.d日付関係.当日(False), False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.右
            .width = pSize.Width
        End With

        'バンド
        Dim t0Cell As c印刷_Cell = basePrintCell.CellCopy(pdList, en.印刷セル_コピー方向.Down)
        With t0Cell
            .BackColor = mPrintBackColor_Gray
            .NoFrame = True
            .height = 20
            .width = pSize.Width
        End With

        'ヘッダー各項目タイトル
        basePrintCell = basePrintCell.CellCopy(pdList, en.印刷セル_コピー方向.Down)
        With basePrintCell
            .top += 50
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "月日"
            .width = wid居住者名
            .height = 50
        End With

        ' Body rows start right under the column-title row.
        RefTop = basePrintCell.top + basePrintCell.height

        basePrintCell = basePrintCell.CellCopy(pdList, en.印刷セル_コピー方向.Right)
        With basePrintCell
            If fc.Is小規模多機能版_認証済み Then
                .Text1 = "サービス"
            Else
                If fc.Is居住モード Then
                    .Text1 = "外出・外泊状況"
                Else
                    .Text1 = "サービス"
                End If
            End If
            .width = wid居室情報
        End With

        ' A Nothing slot becomes an empty service from the matching era's registry, so its title
        ' cell prints blank.
        For Each sBase As cデータ_登録_有料サービスBase In aカラムList
            If sBase Is Nothing Then
                If fc.d日付関係.西暦YM_Int(画面_基準年月) < 201910 Then
                    sBase = New cデータ_登録_有料サービス
                Else
                    sBase = New cデータ_登録_有料サービス_201910
                End If
            End If
            basePrintCell = basePrintCell.CellCopy(pdList, en.印刷セル_コピー方向.Right)
            With basePrintCell
                .Text1 = sBase.課金名称
                .width = wid課金
            End With
        Next

        basePrintCell = basePrintCell.CellCopy(pdList, en.印刷セル_コピー方向.Right)
        With basePrintCell
            .Text1 = "日／随時合計"
            .width = wid月単位計
        End With

        t0Cell = t0Cell.CellCopy(pdList, en.印刷セル_コピー方向.Down)
        With t0Cell
            .top = 1650
        End With

        basePrintCell = t0Cell.CellCopy(pdList, en.印刷セル_コピー方向.Down)
        With basePrintCell
            .top += 10
            .BackColor = Color.Transparent
            ' Residence mode prints the facility's name and contacts, and other modes print the
            ' office's.
            If fc.Is居住モード Then
                .Text1 = mCashManager.Get自社情報().施設_名称
            Else
                .Text1 = mCashManager.Get自社情報().事業所名称
            End If
            .height = 40
        End With

        basePrintCell = basePrintCell.CellCopy(pdList, en.印刷セル_コピー方向.Right)
        With basePrintCell
            .left -= 800
            If fc.Is居住モード Then
                .Text1 = "TEL:" & mCashManager.Get自社情報().施設_TEL
            Else
                .Text1 = "TEL:" & mCashManager.Get自社情報().電話番号
            End If
            .width = 400
        End With

        basePrintCell = basePrintCell.CellCopy(pdList, en.印刷セル_コピー方向.Right)
        With basePrintCell
            If fc.Is居住モード Then
                .Text1 = "FAX:" & mCashManager.Get自社情報().施設_FAX
            Else
                .Text1 = "FAX:" & mCashManager.Get自社情報().FAX番号
            End If
        End With

        nieCell = basePrintCell.CellCopy(basePrintCell, pdList, en.印刷セル_コピー方向.Down, 1)
        With nieCell
            .Fontsize = 9
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .Text1 = "※金額は税込み価格で出力しています。"
            .left = 1750
            .width = pSize.Width
            .height = 40
        End With
        nieCell = nieCell.CellCopy(nieCell, pdList, en.印刷セル_コピー方向.Down, 1)
        With nieCell
            .Text1 = "　利用者請求計算結果とは税処理分の誤差が生じる場合があります。"
            .width = pSize.Width
        End With
    End Sub
    ''' <summary>
    ''' Prints one day row 40 units high and moves RefTop down by that height. The cells are the
    ''' date, the status or service text for the licence or mode, one amount per column, and the row
    ''' total.
    ''' </summary>
    Private Sub PrintBody(pdList As List(Of c印刷_Cell), aカラムList As cデータ_登録_有料サービスBase(), cr As c一覧表示_データクラス, ByRef RefTop As Integer)
        Dim basePrintCell As New c印刷_Cell
        pdList.Add(basePrintCell)

        Dim myText As String = ""

        With basePrintCell
            .NoFrame = False
            .Text1 = fc.d日付関係.和暦MD(cr.居住利用_対象年月日, False) & fc.d日付関係.曜日_カッコつき1文字(cr.居住利用_対象年月日)
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央
            .left = 0
            .top = RefTop
            .width = wid居住者名
            .height = 40
        End With


        RefTop = basePrintCell.top + basePrintCell.height

        Dim 居住データ = m居住情報.Find利用者(cr.利用者キャッシュデータ.PK_Key, DateJp.CDate(cr.居住利用_対象年月日 & " 00:00:01"), False, False)

        myText = ""
        Dim pre_日割なし As String = ""
        Dim str2 As String = ""

        If fc.Is小規模多機能版_認証済み Then
            myText = cr.居住利用_居室情報
            If fc.Is小規模多機能版_認証済み AndAlso Not fc_.Is複合型サービス版_認証済み Then
                myText = make小規模多機能_サービス名ソート(myText)
            ElseIf fc_.Is複合型サービス版_認証済み Then
                myText = make複合型_サービス名ソート(myText)
            End If
        Else
            If fc.Is居住モード Then
                If 居住データ.Is外出 Then
                    myText = "外出 " & fc.d日付関係.時間HM(居住データ.外出_開始日時, False) & "～" & fc.d日付関係.時間HM(居住データ.外出_終了日時, False)
                ElseIf 居住データ.Is外泊 Then
                    myText = "外泊 "
                    If fc.d日付関係.西暦YMD(居住データ.外泊_開始日時) = fc.d日付関係.西暦YMD(cr.居住利用_対象年月日) Then
                        myText &= fc.d日付関係.時間HM(居住データ.外泊_開始日時, False) & "～"
                    ElseIf fc.d日付関係.西暦YMD(居住データ.外泊_終了日時) = fc.d日付関係.西暦YMD(cr.居住利用_対象年月日) Then
                        myText &= "     ～" & fc.d日付関係.時間HM(居住データ.外泊_終了日時, False)
                    End If
                ElseIf 居住データ.Is面会 Then
                    myText = "面会 " & fc.d日付関係.時間HM(居住データ.面会_開始日時, False) & "～" & fc.d日付関係.時間HM(居住データ.面会_終了日時, False)
                ElseIf 居住データ.Is受診 Then
                    myText = "受診 " & fc.d日付関係.時間HM(居住データ.受診_開始日時, False) & "～" & fc.d日付関係.時間HM(居住データ.受診_終了日時, False)
                    If 居住データ.受診料_払い済みフラグ Then
                        myText &= " ✔"
                    End If
                End If

            Else
                'サービス提供モード

                str2 = cr.居住利用_居室情報
                ' In service mode a leading tab becomes a grey ■ in a zero-width cell above the
                ' text; brackets and parentheses are stripped and the text is cut to 22 half-width
                ' characters.
                If vbTab = Mid(str2, 1, 1) Then
                    pre_日割なし = "■"
                    str2 = Mid(str2, 2)
                End If

                str2 = "　" & str2
                str2 = Replace(Replace(Replace(Replace(str2, "［", ""), "］", ""), "(", ""), ")", "")

                myText = fc.s文字関係.Mid_半角文字数指定(str2, 22, True)
            End If

        End If

        basePrintCell = basePrintCell.CellCopy(pdList, en.印刷セル_コピー方向.Right)
        With basePrintCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .Text1 = myText
            .FontSet(7, "ＭＳ ゴシック", False, False)
            .width = wid居室情報

        End With

        If "" <> pre_日割なし Then
            With basePrintCell.CellCopy(pdList, en.印刷セル_コピー方向.Up)
                .NoFrame = True
                .FontColor = Color.FromArgb(160, 160, 160)
                .Text1 = pre_日割なし
                .width = 0
            End With
        End If

        Dim sv_ As cデータ_居住利用
        For n = 0 To aカラムList.Length - 1
            If aカラムList(n) Is Nothing Then
                If fc.d日付関係.西暦YM_Int(画面_基準年月) < 201910 Then
                    aカラムList(n) = New cデータ_登録_有料サービス
                Else
                    aカラムList(n) = New cデータ_登録_有料サービス_201910
                End If
            End If

            basePrintCell = basePrintCell.CellCopy(pdList, en.印刷セル_コピー方向.Right)
            With basePrintCell
                .FontSet(8, "ＭＳ ゴシック", False, False)
                ' Each column cell finds the day's record with the same charge code. A count over
                ' 1 prints as unit price × count, and a zero amount leaves the cell blank.
                For Each sv_ In cr.居住利用_有料サービス_リスト
                    If aカラムList(n).課金コード = sv_.課金コード Then
                        If 0 <> sv_._金額 Then
                            If 1 < sv_.個数 Then
                                .Text1 = "\" & Format(sv_.単価, "##,##0") & " × " & sv_.個数
                            Else
                                .Text1 = "\" & Format(sv_._金額, "##,##0")
                            End If
                        End If
                    End If

                Next
                .Fontsize = 9
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                .width = wid課金

            End With
        Next

        basePrintCell = basePrintCell.CellCopy(pdList, en.印刷セル_コピー方向.Right)
        With basePrintCell
            If cデータ_居住利用.Calc合計金額(cr.居住利用_有料サービス_リスト) <> 0 Then
                .Text1 = "\" & Format(cデータ_居住利用.Calc合計金額(cr.居住利用_有料サービス_リスト), "##,##0")
            End If
            .width = wid月単位計
        End With

    End Sub
    ''' <summary>
    ''' Prints the row count and a mode-specific note, then per column the number of records with a
    ''' positive count and their amount, and finally the sum of every row's total.
    ''' </summary>
    Private Sub PrintFooter(pdList As List(Of c印刷_Cell), aカラムList As cデータ_登録_有料サービスBase(), ByRef RefTop As Integer, PageNo As Integer)
        Dim basePrintCell As New c印刷_Cell
        Dim nieCell As c印刷_Cell
        pdList.Add(basePrintCell)

        With basePrintCell
            .NoFrame = False
            .Text1 = "表示件数：" & m全利用者_居住利用リスト.Count & " 件"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央
            .left = 0
            .top = RefTop
            .width = wid居住者名 + wid居室情報
            .height = 80
        End With


        '施設利用があった日
        If fc.Is居住モード Then
            nieCell = basePrintCell.CellCopy(pdList, en.印刷セル_コピー方向.Up)
            With nieCell
                .NoFrame = True
                .left += 300
                .FontSet(7, "ＭＳ ゴシック", False, False)
                .Text1 = "✔は受診料払い済み"
            End With

        Else
            ' The equipment-marker note prints only when the company has an office registered for
            ' service type 17 or 67.
            If "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(17) OrElse "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(67) Then
                nieCell = basePrintCell.CellCopy(pdList, en.印刷セル_コピー方向.Down)
                With nieCell
                    .NoFrame = True
                    .left = basePrintCell.left
                    .FontSet(7, "ＭＳ ゴシック", False, False)
                    .Text1 = "※■は福祉用具です。"
                End With
            End If

        End If

        Dim sv_ As cデータ_居住利用
        For n = 0 To aカラムList.Length - 1
            If aカラムList(n) Is Nothing Then
                If fc.d日付関係.西暦YM_Int(画面_基準年月) < 201910 Then
                    aカラムList(n) = New cデータ_登録_有料サービス
                Else
                    aカラムList(n) = New cデータ_登録_有料サービス_201910
                End If
            End If

            Dim nextKinngaku As Integer = 0
            Dim nextKKsu As Integer = 0
            For Each cr As c一覧表示_データクラス In m全利用者_居住利用リスト
                For Each sv_ In cr.居住利用_有料サービス_リスト
                    If aカラムList(n).課金コード = sv_.課金コード And 0 < sv_.個数 Then
                        nextKinngaku += sv_._金額
                        nextKKsu += 1
                    End If
                Next
            Next

            basePrintCell = basePrintCell.CellCopy(pdList, en.印刷セル_コピー方向.Right)
            With basePrintCell
                If 0 < nextKKsu Then
                    .Text1 = "計" & fc.s文字関係.To文字列_半角文字数桁固定(CStr(nextKKsu), 3, False) & " 件"
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                .width = wid課金
                .height = 40
            End With

            nieCell = basePrintCell.CellCopy(pdList, en.印刷セル_コピー方向.Down)
            With nieCell
                If nextKinngaku <> 0 Then
                    .Text1 = "\" & Format(nextKinngaku, "##,##0")
                End If

            End With
        Next

        Dim keyKN As Integer = 0
        Dim sum月単位の合計 As Integer = 0
        Dim sum行全体の合計 As Integer = 0
        For Each cr As c一覧表示_データクラス In m全利用者_居住利用リスト
            If cデータ_居住利用.Calc合計金額(cr.居住利用_有料サービス_リスト) <> 0 Then
                keyKN += 1
            End If
            sum月単位の合計 += cデータ_居住利用.Calc合計金額(cr.居住利用_有料サービス_リスト)
            sum行全体の合計 += cr.居住利用_行全体の合計金額
        Next

        basePrintCell = basePrintCell.CellCopy(pdList, en.印刷セル_コピー方向.Right)
        With basePrintCell
            If sum月単位の合計 <> 0 Then
                .Text1 = "\" & Format(sum月単位の合計, "##,##0")
            End If
            .width = wid月単位計
            .height = 80
        End With

    End Sub
    Public Class c一行_項目

    End Class

#End Region


End Class
