' Runs the home-care evaluation sheet screen: a sheet is written against one home-care plan of the
' selected user, and each sheet row evaluates one item of that plan. After the base loads or
' clears mData, InvokeLoadData fetches the linked plan with its goal and content rows into
' pBase計画書情報, and InvokeData2Screen builds two TableLayoutPanel grids from it. The first grid has
' one row per short-term goal, walked long-term goal by long-term goal; the second has one row per
' service category. Each row pairs read-only plan labels with a date and combo boxes bound to an
' evaluation child record, which is found in mData or created there. The change handlers map a
' control's row back to its plan item by walking the plan lists in the same order the fill used,
' so fill order and handler order must stay in step. Selection highlighting goes through
' mSelectedCell_1/_2 and the CellPaint handlers, and a newly saved sheet's key is carried from
' InvokeSaveData to InvokeMakeList so the list reselects it.
Imports FCLib

Partial Public Class c提供サービス計画書_訪問介護評価書
    Inherits Abstract画面_基本_計画書関連

    ''' <summary>
    ''' Created in New and released by クライアントForm_Nothing; every handler and property below reaches
    ''' its controls through this field.
    ''' </summary>
    Private WithEvents クライアントForm As f提供サービス計画書_訪問介護評価書

    ''' <summary>
    ''' The same table name is given to the context-menu setup, the mData constructor and the list
    ''' query in InvokeMakeList.
    ''' </summary>
    Public Const DB_TBL_NAME As String = "T_サービス計画_提供_訪問介護評価書"

#Region " メンバー変数 "

    ''' <summary>
    ''' Column/row of the selected cell in the goals grid; ClearGrid sets (-1,-1), which makes
    ''' tlpContent_CellPaint_1 skip highlighting.
    ''' </summary>
    Private mSelectedCell_1 As Point
    ''' <summary>
    ''' Same as mSelectedCell_1 but for the contents grid, read by tlpContent_CellPaint_2.
    ''' </summary>
    Private mSelectedCell_2 As Point
    ''' <summary>
    ''' The evaluation sheet being edited. Find援助目標/Find援助内容 look up its child records per plan
    ''' item, and PropData hands it to the base class.
    ''' </summary>
    Private mData As cデータ_提供サービス計画書_訪問介護評価書

    Private ReadOnly mGroupBottomRowColumns As Dictionary(Of Integer, Integer)

    ''' <summary>
    ''' Set as the tooltip of every TextBox that passes through AddPanelControl.
    ''' </summary>
    Private Const ContextTextToolTip As String = _
        "・複数行入力可" & vbCrLf & _
        "・右クリックで「履歴」「文例」等表示照"

    ''' <summary>
    ''' Goal table used in the Exists subquery of m_LoadKeikakusyoList, so only plans with a live
    ''' long-term goal row are listed.
    ''' </summary>
    Private Const TBL_T_KEIKAKUSYO11_長期目標 As String = "T_サービス計画_提供_訪問介護計画書_援助目標01_長期目標"

    ''' <summary>
    ''' Plan whose goal and content rows fill both grids. Set新規作成時Data sets it for a fresh sheet and
    ''' InvokeLoadData for a stored one. While it is Nothing, InvokeData2Screen builds no grids. It
    ''' is also handed to the print class.
    ''' </summary>
    Public pBase計画書情報 As cデータ_提供サービス計画書_訪問介護計画書
    Public pBase短期目標情報 As cデータ_訪問介護計画書_援助目標02_短期目標
    Public pBaseサービス区分情報 As cデータ_訪問介護計画書_援助内容01_サービス区分

#End Region

    ''' <summary>
    ''' Plans of the selected user that have at least one non-deleted long-term goal row, highest
    ''' plan number first; an empty array makes 新規ボタンClick時_判定 refuse a new sheet.
    ''' </summary>
    Public mKeikakusyoList() As cデータ_提供サービス計画書_訪問介護計画書

    ''' <summary>
    ''' Placeholders: {0} user key, {1} goal table, {2} plan table, {3} the key column. The subquery
    ''' is correlated: the qualified {2}.{3} is the outer plan row's key, and the bare {3} resolves
    ''' to the goal table inside the subquery.
    ''' </summary>
    Public Sub m_LoadKeikakusyoList()
        'Viewは無し FK_計画基準にはMAXは有り

        Dim Sql As String = _
            "[FK_利用者] = '{0}' And " & _
            "Exists " & _
            "(Select {3} From {1} Where [レコード削除情報] Is Null And {2}.{3} = {3})"
        ' Single quotes in the key are doubled before formatting, so a key A'1 becomes 'A''1' in
        ' the filter.
        mKeikakusyoList = cデータ_基本.MakeList(Of cデータ_提供サービス計画書_訪問介護計画書)("T_サービス計画_提供_訪問介護計画書", _
                                                    String.Format(Sql, _
                                                                  Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"), _
                                                                  TBL_T_KEIKAKUSYO11_長期目標, "T_サービス計画_提供_訪問介護計画書", _
                                                                  "FK_計画基準"), _
                                                    "Order By [計画書番号] Desc")
    End Sub

    Private Sub Load訪問介護評価書作成状況()
        For Each cash As cCashRiyosya In mCashManager.mRiyosya
            If cash Is Nothing Then Continue For
            cash.LoadData_訪問介護評価書()
        Next
    End Sub
    ''' <summary>
    ''' Refreshes the evaluation-status data of one cached user only; used after a save and after a
    ''' delete.
    ''' </summary>
    Private Sub Load訪問介護評価書作成状況(ByVal iFK_利用者 As String)
        Dim cash As cCashRiyosya = mCashManager.Get利用者情報(iFK_利用者)
        cash.LoadData_訪問介護評価書()
    End Sub

    ''' <summary>
    ''' Order matters: the form must exist before handlers are wired and before CreateControlList
    ''' reads its controls. The same item list feeds both the context menus and mData, so both work
    ''' on the same controls.
    ''' </summary>
    Public Sub New()
        クライアントForm = New f提供サービス計画書_訪問介護評価書
        ReDim m無視するコントロール(0)
        ' The page-switch control is the only entry of m無視するコントロール, the array passed to
        ' 初期状態_コントロール全有効化 in Click_新規ボタン.
        m無視するコントロール(0) = クライアントForm.My提供サービス計画書ページ切り替え_訪問介護1
        mGroupBottomRowColumns = New Dictionary(Of Integer, Integer)
        AddHandler_Sub()
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Dim itemlist As List(Of cItemData) = MyBase.CreateControlList()
        mBrivariaModule.SetContextMenu(DB_TBL_NAME, itemlist, "")
        mData = New cデータ_提供サービス計画書_訪問介護評価書(itemlist, DB_TBL_NAME)
        ' Restores the list position last used by any instance of this screen, because the backing
        ' property is Shared.
        mSelIndex = 訪問介護評価書作成状況ComboLastSelectedIndex
        ' The list's items carry PK_評価書基準 (InvokeMakeListData), not 更新キー.
        mFindKey = "[PK_評価書基準] = {0}"
        ' The user the page opens with: the side list's click loads it only when the user changes.
        m_LoadKeikakusyoList()
    End Sub

#Region " プロパティー "

    Public Overrides ReadOnly Property PropData() As cデータ_基本
        Get
            Return Me.mData
        End Get
    End Property

    ''' <summary>
    ''' Shared, so the value outlives one screen instance. クライアントForm_DataListSelected writes it and
    ''' Create印刷処理クラスインスタンス reads it.
    ''' </summary>
    Public Shared Property 訪問介護評価書作成状況ComboLastSelectedIndex As Integer

    ''' <summary>
    ''' Instance-level wrapper over the shared index above; getting and setting both go straight to
    ''' it.
    ''' </summary>
    Public Property 作成状況ComboLastSelectedIndex() As Integer
        Get
            Return 訪問介護評価書作成状況ComboLastSelectedIndex
        End Get
        Set(ByVal Value As Integer)
            訪問介護評価書作成状況ComboLastSelectedIndex = Value
        End Set
    End Property

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    ''' <summary>
    ''' Combo of this user's evaluation sheets, filled from mViewList with the items built by
    ''' InvokeMakeListData.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_DataSelectList() As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb評価書作成日
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_クライアントForm() As System.Windows.Forms.Form
        Get
            Return クライアントForm
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_利用者パネル() As My利用者パネル
        Get
            Return クライアントForm.My利用者パネル1
        End Get
    End Property

#End Region

#Region " Sub "

    ''' <summary>
    ''' Wires the handlers that stay for the screen's lifetime. The per-control value-change
    ''' handlers of the grids are attached and detached per tab by SetTabControl_Event instead.
    ''' </summary>
    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()

        With Me.クライアントForm
            AddHandler .My提供サービス計画書ページ切り替え_訪問介護1._MyButtonsClicking, AddressOf クライアントForm_ページ切り替えボタンClicking
            'D0004.W/First/CareV3 2008/02/06 【総合的な評価（評価書Main）】Textboxサイズを可変するときのイベント（↑以上）追加した
            AddHandler .Ttxt総合的な評価.SizeChanged, AddressOf クライアントForm_TextSizeChanged_総合評価

            ' Both text boxes share one handler because the special-notes group sits below the
            ' change/request group and must move when either grows.
            AddHandler .Ttxt実施後の変化_サービス要望.SizeChanged, AddressOf クライアントForm_TextSizeChanged_変化要望_特記事項
            AddHandler .Ttxt特記事項.SizeChanged, AddressOf クライアントForm_TextSizeChanged_変化要望_特記事項

            ' Scroll and MouseWheel keep the separate header panel aligned with horizontal
            ' scrolling; CellPaint draws the selection highlight.
            AddHandler .tlpContent_1.Scroll, AddressOf tlpContent_Scroll_1
            AddHandler .tlpContent_1.MouseWheel, AddressOf tlpContent_MouseWheel_1
            AddHandler .tlpContent_1.CellPaint, AddressOf tlpContent_CellPaint_1

            AddHandler .tlpContent_2.Scroll, AddressOf tlpContent_Scroll_2
            AddHandler .tlpContent_2.MouseWheel, AddressOf tlpContent_MouseWheel_2
            AddHandler .tlpContent_2.CellPaint, AddressOf tlpContent_CellPaint_2

            ' Switching tabs moves the value-change handlers onto the grid of the shown tab.
            AddHandler .TabControl1.SelectedIndexChanged, AddressOf クライアントForm_SelectedTab
        End With
    End Sub

    ''' <summary>
    ''' Tab 1 turns on the goals grid's handlers and tab 2 the contents grid's; any other tab, such
    ''' as 0, detaches both. AddPanelRow_1/_2 also call this with Nothing arguments, which is
    ''' harmless because neither argument is read.
    ''' </summary>
    Private Sub クライアントForm_SelectedTab(ByVal sender As Object, ByVal e As EventArgs)
        Select Case クライアントForm.TabControl1.SelectedIndex
            Case 1
                SetTabControl_Event(クライアントForm.tlpContent_1, True)
                SetTabControl_Event(クライアントForm.tlpContent_2, False)
            Case 2
                SetTabControl_Event(クライアントForm.tlpContent_1, False)
                SetTabControl_Event(クライアントForm.tlpContent_2, True)
            Case Else
                SetTabControl_Event(クライアントForm.tlpContent_1, False)
                SetTabControl_Event(クライアントForm.tlpContent_2, False)
        End Select
    End Sub

    ''' <summary>
    ''' Only ComboBox and MyDate children are touched; labels keep no value-change handlers. ByRef
    ''' on the panel has no effect here because the reference is never reassigned.
    ''' </summary>
    Private Sub SetTabControl_Event(ByRef iTlpContent As TableLayoutPanel, ByVal iIsAdd As Boolean)
        If iIsAdd Then
            ' Detaching first keeps a single subscription per handler: AddPanelRow_1/_2 call this
            ' after every added row, so without it earlier controls would gain another copy per
            ' row.
            SetTabControl_Event(iTlpContent, False)

            For Each iContent As Control In iTlpContent.Controls
                Dim combo As ComboBox = TryCast(iContent, ComboBox)
                If Not combo Is Nothing Then
                    '一行に複数のコントロールがある場合、ComboBoxの値変更でCellPaintが起こらないので検討
                    AddHandler combo.TextChanged, AddressOf Event_値変更
                    AddHandler combo.SelectedIndexChanged, AddressOf Event_値変更
                    AddHandler combo.SelectedIndexChanged, AddressOf Event_値変更_ComboBox

                Else
                    Dim myDate As MyDate = TryCast(iContent, MyDate)
                    If Not myDate Is Nothing Then
                        AddHandler myDate._MyTextChanged, AddressOf Event_値変更_MyDate
                    End If
                End If
            Next iContent
        Else

            For Each iContent As Control In iTlpContent.Controls
                Dim combo As ComboBox = TryCast(iContent, ComboBox)
                If Not combo Is Nothing Then
                    '一行に複数のコントロールがある場合、ComboBoxの値変更でCellPaintが起こらないので検討
                    RemoveHandler combo.TextChanged, AddressOf Event_値変更
                    RemoveHandler combo.SelectedIndexChanged, AddressOf Event_値変更
                    RemoveHandler combo.SelectedIndexChanged, AddressOf Event_値変更_ComboBox
                Else
                    Dim myDate As MyDate = TryCast(iContent, MyDate)
                    If Not myDate Is Nothing Then
                        RemoveHandler myDate._MyTextChanged, AddressOf Event_値変更_MyDate
                    End If
                End If
            Next iContent
        End If
    End Sub


    '2008/02/06 【総合的な評価（評価書Main）】Textboxサイズを可変するときのイベント（↑以上）追加した
    Private Sub クライアントForm_TextSizeChanged_総合評価(ByVal sender As Object, ByVal e As EventArgs)
        With Me.クライアントForm
            ' The group box is sized to wrap the text box plus a 10-pixel margin, e.g. Top 20 and
            ' Height 100 give a group height of 130.
            .grp総合的な評価.Height = .Ttxt総合的な評価.Top + .Ttxt総合的な評価.Height + 10
        End With
    End Sub

    Private Sub クライアントForm_TextSizeChanged_変化要望_特記事項(ByVal sender As Object, ByVal e As EventArgs)
        With Me.クライアントForm
            ' Steps must run in this order: the special-notes group's Top depends on the change
            ' group's new height. E.g. the change group at Top 300 growing to 150 puts the
            ' special-notes group at 460.
            .grp実施後の変化_サービス要望.Height = .Ttxt実施後の変化_サービス要望.Top + .Ttxt実施後の変化_サービス要望.Height + 10
            .grp特記事項.Top = .grp実施後の変化_サービス要望.Top + .grp実施後の変化_サービス要望.Height + 10
            .grp特記事項.Height = .Ttxt特記事項.Top + .Ttxt特記事項.Height + 10
        End With
    End Sub

    ''' <summary>
    ''' Flags the user cache as changed and reloads this user's evaluation status before the base
    ''' success handling runs.
    ''' </summary>
    Public Overrides Sub bc保存成功()
        'Cash:利用者の更新を促す
        ''更新したことを明示する
        mCashManager.IsCash更新あり_利用者情報 = en.キャッシュ更新状態.更新あり
        Load訪問介護評価書作成状況(mData.FK_利用者)
        MyBase.bc保存成功()
    End Sub

    Protected Overrides Function Createデータ_基本インスタンス() As cデータ_基本
        'この行だけ変更
        Return New cデータ_提供サービス計画書_訪問介護評価書()
    End Function

    ''' <summary>
    ''' Flow: refuse when 新規ボタンClick時_判定 says so; offer to save pending edits; then ask whether to
    ''' start fresh from a plan or to copy the sheet on screen.
    ''' </summary>
    Public Overrides Sub Click_新規ボタン(ByVal sender As Object, ByVal e As EventArgs)
        'データをクリア
        If 新規ボタンClick時_判定() Then Exit Sub

        Is複写 = False
        mClick保存ボタン_ステータス = en.保存ボタン_ステータス.オプション指定なし
        If IsUpdate Then
            '保存の確認ダイアログ表示
            Click_保存ボタン(Nothing, Nothing)
        End If

        ' When nothing was changed, Click_保存ボタン is not called and the status stays オプション指定なし, so
        ' the dialog still opens.
        If mClick保存ボタン_ステータス = en.保存ボタン_ステータス.保存完了 _
                        OrElse mClick保存ボタン_ステータス = en.保存ボタン_ステータス.オプション指定なし Then

            Dim dlg As Dlg提供サービス計画_訪問介護_新規作成
            ' Stays True unless the dialog returns OK with rdo複写 checked.
            Dim isNotHukusya As Boolean = True

            '新規 複写選択ダイアログで 選択後クリアした場合 複写新規の場合は紐つけできなくなるためPK-NULL
            dlg = New Dlg提供サービス計画_訪問介護_新規作成(Me.画面_DataSelectList.Items.Count)

            ' The dialog receives the current number of stored sheets for this user.
            If dlg.ShowDialog() = DialogResult.OK Then
                If dlg.rdo複写.Checked = True Then isNotHukusya = False
            Else
                '変更フラグを立てたまま、クリアされるとPG:例:自費サービス
                Me.mClick保存ボタン_ステータス = en.保存ボタン_ステータス.キャンセル
                Exit Sub
            End If

            If isNotHukusya Then
                ' Fresh sheet: clear the screen, link mData to the plan chosen in the dialog and
                ' rebuild the grids from that plan's rows.
                Me.InvokeClearData()
                Set新規作成時Data(dlg.p紐付け元_計画書データ)
                Me.InvokeData2Screen()
                Me.初期状態_コントロール全有効化(True, Me.m無視するコントロール)
                'コントロールを全て選択不可にする
                Me.SetForm新規ボタン(False)
                Me.SetForm保存ボタン(False)
                Me.SetForm削除ボタン(False)
            Else
                'C画面_契約()参照   前のデータを表示
                Is複写 = True        'T_Base.Get_更新キーMD5
                'C画面_契約()参照
                Me.Getデータ_基本.更新キー = ""    'これで複写するイベント.Changeを呼び出していないので影響がない

                新規作成のデータ複写後の処理()

                'C画面_契約()参照
                'コントロールを全て選択不可にする
                SetForm新規ボタン(False)

                SetForm削除ボタン(False)
            End If
            ' In both paths printing and the sheet list are disabled, and the list shows no
            ' selection until the new sheet is saved.
            Me.SetForm印刷ボタン(False)
            Me.画面_DataSelectList.Enabled = False
            Me.画面_DataSelectList.SelectedIndex = -1 '選択していない
            ' A copy is marked changed because the copied data is not yet a stored record; a fresh
            ' sheet instead runs 新規作成時の処理, which ticks the special-notes print checkbox.
            If Is複写 Then
                Me.IsUpdate = True
            Else
                Me.新規作成時の処理()
            End If
            ' The overridden Invoke新規ボタンクリック後の処理 below sets today's date as the creation date.
            Me.mSelIndex = 0
            Me.Invoke新規ボタンクリック後の処理()
        End If
    End Sub

    ''' <summary>
    ''' Returns True to block a new sheet. Checks run in order: a user is selected; the user has at
    ''' least one non-deleted plan in the database; mKeikakusyoList is not empty. A user whose two
    ''' plans both lack goal rows passes the count check (2) but fails the list check (0) and gets
    ''' the third message.
    ''' </summary>
    Public Overrides Function 新規ボタンClick時_判定() As Boolean
        If mFirstCare_共通情報.Selected利用者Key = "" Then
            MsgBox("利用者が選択されていません。")
            Return True
        Else
            With fc.AdoObj_Seq
                .GetRs( _
                    String.Format("Select Count(*) As cnt From [{0}] Where [レコード削除情報] Is Null And [FK_利用者] = '{1}'", _
                                  "T_サービス計画_提供_訪問介護計画書", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")))
                If 0 = .GetInt("Cnt") Then
                    MsgBox("対応する計画書が１件も登録されていません。")
                    Return True
                End If
            End With
            If mKeikakusyoList.Length = 0 Then
                MsgBox("旧方式の訪問介護計画書には、訪問介護評価書は作成できません。")
                Return True
            End If
        End If
        Return False
    End Function

    Public Overrides Sub 新規作成時の処理()
        MyBase.新規作成時の処理()
        With クライアントForm
            .chk印刷対象_特記事項.Checked = True
        End With
    End Sub
    Public Overrides Sub Invoke新規ボタンクリック後の処理()
        MyBase.Invoke新規ボタンクリック後の処理()
        クライアントForm.DateS評価書作成日._My日付 = Today()
    End Sub

    ''' <summary>
    ''' Must run before InvokeData2Screen: FillGrid_1/_2 read the goal and content lists loaded
    ''' here, and mData is tied to the plan and its FK_計画基準 so the sheet is stored against that
    ''' plan.
    ''' </summary>
    Private Sub Set新規作成時Data(ByVal w計画書情報 As cデータ_提供サービス計画書_訪問介護計画書)

        pBase計画書情報 = w計画書情報

        pBase計画書情報.Load訪問介護計画書_援助目標行データ()
        pBase計画書情報.Load訪問介護計画書_援助内容行データ()

        mData.新規_データ_計画書 = w計画書情報
        mData.FK_計画基準 = w計画書情報.FK_計画基準

    End Sub

    ''' <summary>
    ''' A copied sheet keeps the plan already loaded for the sheet it was copied from.
    ''' </summary>
    Public Overrides Sub 新規作成のデータ複写後の処理()
        MyBase.新規作成のデータ複写後の処理()

        mData.新規_データ_計画書 = pBase計画書情報
        mData.FK_計画基準 = pBase計画書情報.FK_計画基準
    End Sub

    ''' <summary>
    ''' After confirmation, the conflict check reports another PC's newer update with message 1812
    ''' showing that PC and the time, and the delete is abandoned.
    ''' </summary>
    Public Overrides Sub Click_削除ボタン(ByVal sender As Object, ByVal e As EventArgs)
        Dim dlgRes As MsgBoxResult
        dlgRes = MsgBox("削除しますか？", MsgBoxStyle.YesNo)
        If dlgRes = MsgBoxResult.No Then
            Exit Sub
        ElseIf dlgRes = MsgBoxResult.Yes Then
            '削除前に排他チェック
            '削除フラグを立てる
            Dim strUpdatePC As String = "", LastUpdateDate As Date
            If Is他のユーザにすでに更新されているかのチェック(strUpdatePC, LastUpdateDate) Then
                PropMsg.Show("1812", vbOKOnly, String.Format("更新したPC[ {0} ], 更新時間：{1}", strUpdatePC, fc.d日付関係.和暦YMDHM(LastUpdateDate)))
                Exit Sub
            End If
            If Me.InvokeDeleteData() Then
                Me.InvokeClearData()
            End If
        End If
        ' When no edits are pending, including after a successful delete or a No answer, the
        ' screen restarts at list index 0.
        If Not IsUpdate Then
            mSelIndex = 0
            クライアントForm_Myプログラム開始()
        End If
    End Sub

    ''' <summary>
    ''' A pending reselection key from the previous user is dropped, and the plan list is reloaded
    ''' for the new user.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click後_利用者Change()
        m新規作成_評価書基準 = 0
        MyBase.カテゴリ別共通リスト_Click後_利用者Change()
        m_LoadKeikakusyoList()
    End Sub


    ''' <summary>
    ''' Primary key of a sheet just saved as new; InvokeSaveData sets it and InvokeMakeList consumes
    ''' it to reselect that sheet; 0 means none pending.
    ''' </summary>
    Private m新規作成_評価書基準 As Integer

    ''' <summary>
    ''' The optional parameters are not used; the list is always this user's sheets, ordered by plan
    ''' number and then sheet number, both descending.
    ''' </summary>
    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", _
                             Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", _
                             Optional ByVal orderStr As String = "")

        Dim whereStr As String = _
            String.Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"))

        mViewList = cデータ_基本.MakeList(Of cデータ_提供サービス計画書_訪問介護評価書)(DB_TBL_NAME, whereStr, "[計画書番号] Desc, [評価書番号] Desc")

        MyBase.InvokeMakeList()

        ' After a new sheet with key 57 is saved, the rebuilt combo item whose 内部キー is "57"
        ' becomes selected, and the key is reset so later rebuilds keep the normal position.
        If m新規作成_評価書基準 <> 0 Then
            Dim cd As cComboData
            For Each cd In 画面_DataSelectList.Items

                If m新規作成_評価書基準 = CType(cd.内部キー, Integer) Then
                    画面_DataSelectList.SelectedItem = cd
                    m新規作成_評価書基準 = 0
                    Exit For
                End If
            Next cd
        End If
    End Sub

    ''' <summary>
    ''' Display text is plan number, dash, sheet number, a full-width space and the Japanese-era
    ''' creation date; "0#" pads to two digits, so plan 3 and sheet 12 give "03-12", while 125 stays
    ''' "125". The key is the sheet's primary key, matching mFindKey.
    ''' </summary>
    Public Overrides Function InvokeMakeListData(ByVal d As cデータ_基本) As cComboData
        Dim dc As cデータ_提供サービス計画書_訪問介護評価書 = CType(d, cデータ_提供サービス計画書_訪問介護評価書)
        Dim key As String = CStr(dc.PK_評価書基準)
        Dim sArr As String() = New String() {Format(dc.計画書番号, "0#"), "-", Format(dc.評価書番号, "0#"), "　", fc.d日付関係.和暦YMD(dc.作成日)}
        Return New cComboData(String.Join("", sArr), key)
    End Function

    ''' <summary>
    ''' Remembers the index in the shared property so the next instance of this screen opens at the
    ''' same sheet.
    ''' </summary>
    Public Overrides Sub クライアントForm_DataListSelected(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.クライアントForm_DataListSelected(sender, e)
        訪問介護評価書作成状況ComboLastSelectedIndex = Me.mSelIndex
    End Sub

#Region "印刷処理用"

    Protected Overrides Sub Create印刷処理クラスインスタンス()
        ' The print class receives the list, the remembered index, the sheet and the plan, so it
        ' prints what the screen currently holds.
        Me.m印刷処理クラス = New c提供サービス計画書_印刷_訪問介護評価書(Me.クライアントForm, mFirstCare_共通情報.Selected利用者Key, Me.mViewList, 訪問介護評価書作成状況ComboLastSelectedIndex, Me.mData, Me.mData.FK_計画基準, Me.pBase計画書情報)
    End Sub

    Private m印刷処理クラス As c提供サービス計画書_印刷_訪問介護評価書

    Protected Overrides ReadOnly Property 印刷処理クラス() As I印刷_計画書系_基本
        Get
            Return Me.m印刷処理クラス
        End Get
    End Property

    '2.2.1　印刷するダイアログを閉じた後に他の画面に移る場合の処理　帳票ステータス(0:オプション指定なし、1:印刷プレビュー、2:プレビュー印刷、3:印刷キャンセル)
    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(ByVal sender As Object, ByVal e As System.EventArgs)
        'なし
    End Sub
#End Region

    ''' <summary>
    ''' After the base initialisation, a combo whose Tag contains 作成者 is refilled with the cached
    ''' staff: Nothing entries and staff without IsYuko are skipped, and each item shows family and
    ''' given name with SyokuinCode as its key. Combos without a Tag keep what the base set.
    ''' </summary>
    Public Overrides Sub bcInitCombo(ByVal combo As ComboBox)
        MyBase.bcInitCombo(combo)

        If combo Is Nothing OrElse combo.Tag Is Nothing Then Exit Sub

        Dim tagStr As String = CStr(combo.Tag)
        Dim nameStr As String = combo.Name
        Dim splited As String() = Nothing

        '登録者
        If InStr(tagStr, "作成者") > 0 Then
            With combo
                .Items.Clear()
                For Each syokuinData As cデータ_ログイン In mCashManager.mSyokuinJoho
                    If syokuinData Is Nothing Then Continue For

                    If syokuinData.IsYuko Then _
                        .Items.Add(New cComboData(syokuinData.Sei & " " & syokuinData.Mei, syokuinData.SyokuinCode))
                Next
            End With

        End If
    End Sub

    Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), ByVal isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)
    End Sub

    ''' <summary>
    ''' Asks カテゴリ別共通リスト_Clicking whether there are unsaved changes and passes that to the page
    ''' switcher's 変更フラグ; isCancel is left untouched.
    ''' </summary>
    Private Sub クライアントForm_ページ切り替えボタンClicking(ByVal sender As MyButton, ByRef isCancel As Boolean)
        Dim b As Boolean
        Me.カテゴリ別共通リスト_Clicking(b)
        クライアントForm.My提供サービス計画書ページ切り替え_訪問介護1.変更フラグ = b
    End Sub

#End Region

#Region "データ操作 Clear Del Load Save"

    ''' <summary>
    ''' Grid rows and selection are removed before the base clears the data. Returning Nothing
    ''' yields False as a Boolean.
    ''' </summary>
    Public Overrides Function InvokeClearData() As Boolean
        Me.ClearGrid()
        MyBase.InvokeClearData()
        Return Nothing
    End Function

    Public Overrides Function InvokeDeleteData() As Boolean
        ' Deletes the list entry at the combo's current position; on success the user's cached
        ' status and the user list are refreshed.
        Dim Ret As Boolean = Me.mViewList(Me.画面_DataSelectList.SelectedIndex).DeleteData()
        If Ret Then
            Load訪問介護評価書作成状況(mData.FK_利用者)
            利用者リスト更新()
        End If
        Return Ret
    End Function

    ''' <summary>
    ''' After the base has loaded mData, the plan linked by the user and mData.FK_計画基準 is fetched,
    ''' and its goal and content rows are loaded for FillGrid_1/_2.
    ''' </summary>
    Public Overrides Sub InvokeLoadData(Optional ByVal findStr As String = "")
        MyBase.InvokeLoadData(findStr)

        '新規のときは計画書もNEW。なので計画書01は必要ない

        '2008/01/04
        Dim whereStr As String = _
            String.Format("[FK_利用者] = '{0}' And [FK_計画基準] = {1}", _
                          Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"), mData.FK_計画基準)
        Dim ary() As cデータ_提供サービス計画書_訪問介護計画書 = _
            cデータ_基本.MakeList(Of cデータ_提供サービス計画書_訪問介護計画書)("T_サービス計画_提供_訪問介護計画書", _
                                                    whereStr, "")

        'キーが重複していない(基準が違う)のでStaticにしなくてよい 
        pBase計画書情報 = ary(0)


        'D0007.W/First/CareV3 2008/01/29 Start 【M-4】詳細を表示する時に、下記のコードを追加した
        pBase計画書情報.Load訪問介護計画書_援助目標行データ()
        pBase計画書情報.Load訪問介護計画書_援助内容行データ()

    End Sub

    ''' <summary>
    ''' IsData2Screen処理中 makes Event_値変更_MyDate ignore changes raised while controls are created and
    ''' bound.
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()
        ' The page opens cleared (InvokeClearData shows the empty data) before any plan is chosen.
        If pBase計画書情報 Is Nothing Then Exit Sub

        IsData2Screen処理中 = True

        With Me.クライアントForm
            ' Each grid is rebuilt inside StartWait, scrolled back to the top-left and has its
            ' header realigned to match. Setting IsUpdate to False means the rebuild does not
            ' count as an edit.
            Me.ClearGrid()

            Using .tlpContent_1.StartWait
                FillGrid_1()
            End Using
            .tlpContent_1.AutoScrollPosition = New Point(0, 0)
            .tlpContent_1.CorrectAutoScroll()
            AdjustHeaderScroll_1()

            Using .tlpContent_2.StartWait
                FillGrid_2()
            End Using
            .tlpContent_2.AutoScrollPosition = New Point(0, 0)
            .tlpContent_2.CorrectAutoScroll()
            AdjustHeaderScroll_2()

            Me.IsUpdate = False

        End With
        IsData2Screen処理中 = False

    End Sub

    ''' <summary>
    ''' Besides the base checks, a sheet cannot be saved without a creation date.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        If MyBase.IsDataOK(isNew) Then
            If クライアントForm.DateS評価書作成日._My日付 = Nothing Then
                MsgBox("作成日が未入力です。")
                Return False
            End If
        Else
            Return False
        End If
        Return True
    End Function


    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        ' The sheet stores the number of the plan it evaluates; the combo text in
        ' InvokeMakeListData shows it.
        Me.mData.計画書番号 = Me.pBase計画書情報.計画書番号 '計画書

        Dim 新規判定 As Boolean = False
        'この行は、上のmData.更新キー = ""をチェックする行より上に移動しないこと。
        '上に移動すると、保存成功後にmData.更新キーに自動で値が格納されるためnothingにならず、成功したときに希望のMsgBoxが表示されない。
        If Me.mData.更新キー = "" Then 新規判定 = True

        Dim isOK As Boolean = MyBase.InvokeSaveData(isNew)
        If isOK Then
            ' Only a sheet that had no update key before the save is remembered for reselection in
            ' InvokeMakeList.
            If 新規判定 Then m新規作成_評価書基準 = Me.mData.PK_評価書基準
        End If
        Return isOK
    End Function

    ''' <summary>
    ''' Returns Nothing without adding when the control is Nothing. isSpan picks the proportional
    ''' font, otherwise the fixed-pitch one, both 9 pt; every call here passes False. The list it
    ''' fills is what AddPanelRow_1 and AddPanelRow_2 later wire handlers onto.
    ''' </summary>
    Private Function AddPanelControl(ByVal controls As List(Of Control), _
                                     ByVal control As Control, _
                                     ByVal isSpan As Boolean) As Control
        If control Is Nothing Then Return Nothing

        If TypeOf control Is TextBox Then
            Me.クライアントForm.ttpGridCell.SetToolTip(control, ContextTextToolTip)
        End If

        If isSpan Then
            control.Font = New System.Drawing.Font(New FontFamily("ＭＳ Ｐゴシック"), 9.0!)
        Else
            control.Font = New System.Drawing.Font(New FontFamily("ＭＳ ゴシック"), 9.0!)
        End If
        controls.Add(control)
        Return control
    End Function


#End Region

#Region " 援助目標 "

    ''' <summary>
    ''' Resolves a goals-grid cell to its plan item: a cell bound to an evaluation record maps to
    ''' the first short-term goal bound in the same row, so date and combo cells compare equal to
    ''' their row's goal labels in tlpContent_CellPaint_1.
    ''' </summary>
    Private Function GetBoundItemAs訪問介護計画書Base_1(ByVal columnIndex As Integer, ByVal rowIndex As Integer) As cデータ_訪問介護計画書Base
        With Me.クライアントForm
            Dim d As cデータ_基本 = .tlpContent_1.GetBoundItem(Of cデータ_基本)(columnIndex, rowIndex)
            If TypeOf d Is cデータ_訪問介護評価書_援助目標 Then
                Return (.tlpContent_1.EnumerateRowBoundItems(Of cデータ_訪問介護計画書_援助目標02_短期目標)(rowIndex)).First()
            Else
                Return CType(d, cデータ_訪問介護計画書Base)
            End If
        End With
    End Function

    Private Sub AdjustHeaderScroll_1()
        With Me.クライアントForm
            ' The header moves left by the scroll offset, e.g. scroll value 120 sets Left to -120,
            ' so header columns stay over their content columns.
            .tlpHeader_1.Left = .tlpContent_1.HorizontalScroll.Value * -1
        End With
    End Sub

    Private Sub tlpContent_Scroll_1(ByVal sender As Object, ByVal e As ScrollEventArgs)
        With Me.クライアントForm
            If e.ScrollOrientation = ScrollOrientation.HorizontalScroll Then
                AdjustHeaderScroll_1()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Realigns after wheel input as well, besides the Scroll handler.
    ''' </summary>
    Private Sub tlpContent_MouseWheel_1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        With Me.クライアントForm
            AdjustHeaderScroll_1()
        End With
    End Sub


    ''' <summary>
    ''' A cell is highlighted when its plan item is the selected cell's item or one of that item's
    ''' descendants, and only rows at or below the selected row are checked. Control back colours
    ''' are set as well as the cell fill, because the control covers the cell; errors are logged and
    ''' shown, not thrown out of painting.
    ''' </summary>
    Private Sub tlpContent_CellPaint_1(ByVal sender As Object, ByVal e As System.Windows.Forms.TableLayoutCellPaintEventArgs)
        Try
            If mSelectedCell_1.Y < 0 Then
                Return
            End If

            Dim tlp As TableLayoutPanel = CType(sender, TableLayoutPanel)
            Dim isSelected As Boolean = False
            If e.Row >= mSelectedCell_1.Y Then
                Dim selectedItem As cデータ_訪問介護計画書Base = GetBoundItemAs訪問介護計画書Base_1(mSelectedCell_1.X, mSelectedCell_1.Y)
                Dim item As cデータ_訪問介護計画書Base = GetBoundItemAs訪問介護計画書Base_1(e.Column, e.Row)
                If selectedItem IsNot Nothing AndAlso item IsNot Nothing Then
                    If item Is selectedItem Then
                        isSelected = True
                    ElseIf selectedItem.EnumerateDescendants.Contains(item) Then
                        isSelected = True
                    End If
                End If
            End If

            Dim ctrl As Control = tlp.GetControlFromPosition(e.Column, e.Row)

            If Not ctrl Is Nothing Then
                If isSelected Then
                    Using selectedBrush As New SolidBrush(SelectedCellBackColor)
                        e.Graphics.FillRectangle(selectedBrush, e.CellBounds)
                    End Using
                    ctrl.BackColor = SelectedCellBackColor
                Else
                    ctrl.BackColor = tlp.BackColor
                End If

                Dim myDate As MyDate = TryCast(ctrl, MyDate)
                If Not myDate Is Nothing Then
                    ' MyDate's inner text box gets the same colour so the whole date control
                    ' matches the cell.
                    myDate.TextBox1.BackColor = ctrl.BackColor
                End If
            End If
        Catch ex As Exception
            FCLib.PropLog.WriteTextLog(ex.ToString())
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shared highlight colour for both grids.
    ''' </summary>
    Private Shared ReadOnly SelectedCellBackColor As Color = Color.LightGoldenrodYellow

    ''' <summary>Empties both tables (rows and controls); nothing is selected in either afterwards.</summary>
    Private Sub ClearGrid()
        With Me.クライアントForm
            .tlpContent_1.RemoveRows()
            .tlpContent_2.RemoveRows()
        End With
        ' (-1,-1) is the no-selection marker that both CellPaint handlers test.
        mSelectedCell_1 = New Point(-1, -1)
        mSelectedCell_2 = New Point(-1, -1)
    End Sub

    ''' <summary>Makes the cell of the control the selection of the goals table and repaints it (tlpContent_CellPaint_1 highlights it).</summary>
    Private Sub ApplyControlSelection_1(ByVal ctrl As Control)
        ' Invalidate repaints the whole panel, so the old highlight is also cleared.
        With Me.クライアントForm.tlpContent_1
            Dim pos As TableLayoutPanelCellPosition = .GetCellPosition(ctrl)
            mSelectedCell_1 = New Point(pos.Column, pos.Row)
            .Invalidate()
        End With
    End Sub

    ''' <summary>Makes the cell of the control the selection of the contents table and repaints it (tlpContent_CellPaint_2 highlights it).</summary>
    Private Sub ApplyControlSelection_2(ByVal ctrl As Control)
        With Me.クライアントForm.tlpContent_2
            Dim pos As TableLayoutPanelCellPosition = .GetCellPosition(ctrl)
            mSelectedCell_2 = New Point(pos.Column, pos.Row)
            .Invalidate()
        End With
    End Sub

    ''' <summary>The nearest container of the control that is a T; Nothing when there is none.</summary>
    Private Shared Function GetParent(Of T As Control)(ByVal ctrl As Control) As T
        ' The search starts at the parent, so the control itself is never returned even if it is a
        ' T.
        Dim p As Control = If(ctrl Is Nothing, Nothing, ctrl.Parent)
        While p IsNot Nothing
            If TypeOf p Is T Then Return DirectCast(p, T)
            p = p.Parent
        End While
        Return Nothing
    End Function


    ''' <summary>
    ''' Rows follow long-term goals in list order and, inside each, their short-term goals, so the
    ''' row index is the running count of short-term goals; Event_値変更_MyDate and Event_値変更_ComboBox
    ''' recount in exactly this order. E.g. goals A (2 short) and B (1 short) give rows 0, 1 and 2,
    ''' with row 2 being B's.
    ''' </summary>
    Private Sub FillGrid_1()
        Dim rowIndex As Integer = クライアントForm.tlpContent_1.RowCount
        Dim itemDic As New Dictionary(Of Integer, cデータ_訪問介護計画書Base)
        Dim rowNum As Integer = 0

        For Each 長期目標 As cデータ_訪問介護計画書_援助目標01_長期目標 In pBase計画書情報.訪問介護計画書_長期目標List
            Dim d評価_援助目標 As cデータ_訪問介護評価書_援助目標
            For Each 短期目標 As cデータ_訪問介護計画書_援助目標02_短期目標 In 長期目標.短期目標List
                ' An existing evaluation record for this goal is reused; otherwise a new child of
                ' mData is created so that every row has something to bind to.
                d評価_援助目標 = Me.mData.Find援助目標(短期目標)
                If d評価_援助目標 Is Nothing Then
                    d評価_援助目標 = cデータ_訪問介護評価書_援助目標.CreateAsChild(Me.mData, 短期目標)
                End If
                AddPanelRow_1(短期目標, d評価_援助目標)
                rowNum += 1
            Next 短期目標
        Next 長期目標

        クライアントForm.tlpContent_1.Visible = True
    End Sub


    ''' <summary>
    ''' Appends one row at the current RowCount. Label height is a quarter of the client height
    ''' after a scroll-bar height and 2 pixels, using integer division: 402 - 17 - 2 = 383, \ 4 =
    ''' 95.
    ''' </summary>
    Private Function AddPanelRow_1(ByVal d短期目標 As cデータ_訪問介護計画書_援助目標02_短期目標, ByVal d評価_援助目標 As cデータ_訪問介護評価書_援助目標) As Control()
        Dim colIndex As Integer = 0
        Dim result As List(Of Control) = New List(Of Control)
        Dim cdis As List(Of cItemData) = New List(Of cItemData)

        With クライアントForm
            Dim rowIndex As Integer = .tlpContent_1.RowCount
            TableLayoutPanelExtensions.InsertRow(.tlpContent_1, rowIndex)

            Dim sz As Size = New Size(0, _
                    (.tlpContent_1.ClientSize.Height - SystemInformation.HorizontalScrollBarHeight - 2) \ 4)

            AddPanelControl(result, _
                            TableLayoutPanelExtensions.AddLabel(Of cデータ_訪問介護計画書_援助目標02_短期目標)(.tlpContent_1, colIndex, rowIndex, d短期目標, Function(d) d.Bound_短期目標, "", True, sz), _
                         False)
            colIndex += 1
            AddPanelControl(result, _
                            TableLayoutPanelExtensions.AddLabel(Of cデータ_訪問介護計画書_援助目標02_短期目標)(.tlpContent_1, colIndex, rowIndex, d短期目標, Function(d) d.Bound_短期目標_期間, "", True, sz), _
                         False)
            colIndex += 1
            ' The Tag-like strings name the column and its type; for combos the first part is what
            ' Event_値変更_ComboBox reads.
            AddPanelControl(result, _
                            TableLayoutPanelExtensions.AddMyDate(Of cデータ_訪問介護評価書_援助目標)(.tlpContent_1, colIndex, rowIndex, d評価_援助目標, Function(d) d.Bound_評価日, "評価日,datetime", False, New MyDate._MyTextChangedEventHandler(AddressOf Event_値変更_MyDate)), _
                        False)
            colIndex += 1
            AddPanelControl(result, _
                            TableLayoutPanelExtensions.AddComboBox(Of cデータ_訪問介護評価書_援助目標)(.tlpContent_1, colIndex, rowIndex, New String() {"", "達成", "一部", "未達成"}, d評価_援助目標, Function(d) d.Bound_達成度, "達成度,varchar,10", False, ComboBoxStyle.DropDownList, AddressOf Event_値変更), _
                     False)


            For Each ctrl As Control In result

                Dim combo As ComboBox = TryCast(ctrl, ComboBox)
                If Not combo Is Nothing Then
                    AddHandler combo.SelectedIndexChanged, AddressOf Event_値変更_ComboBox
                End If

                'Click
                AddHandler ctrl.Click, AddressOf tlpContentControl_ControlClick_1
                AddHandler ctrl.Enter, AddressOf tlpContentControl_ControlClick_1

                Dim myDate As MyDate = TryCast(ctrl, MyDate)
                If Not myDate Is Nothing Then
                    ' Clicks on MyDate's inner parts arrive with the inner control as sender, so
                    ' the handler uses its Parent, the MyDate that actually occupies the table
                    ' cell.
                    AddHandler myDate.PictureBox1.Click, AddressOf tlpContentControl_MyControlClick_1
                    AddHandler myDate.TextBox1.Click, AddressOf tlpContentControl_MyControlClick_1
                    AddHandler myDate.TextBox1.Enter, AddressOf tlpContentControl_MyControlClick_1
                End If


            Next


            'イベントの追加、tlpContentにしたとき
            クライアントForm_SelectedTab(Nothing, Nothing)

        End With

        Return result.ToArray()
    End Function

    Private Sub tlpContentControl_ControlClick_1(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctrl As Control = CType(sender, Control)
        Me.ApplyControlSelection_1(ctrl)
    End Sub

    Private Sub tlpContentControl_MyControlClick_1(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctrl As Control = CType(sender, Control)
        Me.ApplyControlSelection_1(ctrl.Parent)
    End Sub
#End Region

#Region " 援助内容 "
    ''' <summary>
    ''' Same mapping as GetBoundItemAs訪問介護計画書Base_1 for the contents grid: evaluation cells resolve
    ''' to the row's service category.
    ''' </summary>
    Private Function GetBoundItemAs訪問介護計画書Base_2(ByVal columnIndex As Integer, ByVal rowIndex As Integer) As cデータ_訪問介護計画書Base
        With Me.クライアントForm
            Dim d As cデータ_基本 = .tlpContent_2.GetBoundItem(Of cデータ_基本)(columnIndex, rowIndex)
            If TypeOf d Is cデータ_訪問介護評価書_援助内容 Then

                'D0012.M//FirstCareV3 2008/02/05 【M-6】１つのせるを実行して、選択行の検討 
                Return (.tlpContent_2.EnumerateRowBoundItems(Of cデータ_訪問介護計画書_援助内容01_サービス区分)(rowIndex)).First()
            Else
                Return CType(d, cデータ_訪問介護計画書Base)
            End If
        End With
    End Function

    Private Sub AdjustHeaderScroll_2()
        With Me.クライアントForm
            .tlpHeader_2.Left = .tlpContent_2.HorizontalScroll.Value * -1
        End With
    End Sub

    Private Sub tlpContent_Scroll_2(ByVal sender As Object, ByVal e As ScrollEventArgs)
        With Me.クライアントForm
            If e.ScrollOrientation = ScrollOrientation.HorizontalScroll Then
                AdjustHeaderScroll_2()
            End If
        End With
    End Sub

    Private Sub tlpContent_MouseWheel_2(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        With Me.クライアントForm
            AdjustHeaderScroll_2()
        End With
    End Sub
    ''' <summary>
    ''' Same highlighting rules as tlpContent_CellPaint_1, applied to the contents grid and
    ''' mSelectedCell_2.
    ''' </summary>
    Private Sub tlpContent_CellPaint_2(ByVal sender As Object, ByVal e As System.Windows.Forms.TableLayoutCellPaintEventArgs)
        Try
            If mSelectedCell_2.Y < 0 Then
                Return
            End If

            Dim tlp As TableLayoutPanel = CType(sender, TableLayoutPanel)
            Dim isSelected As Boolean = False
            If e.Row >= mSelectedCell_2.Y Then
                Dim selectedItem As cデータ_訪問介護計画書Base = GetBoundItemAs訪問介護計画書Base_2(mSelectedCell_2.X, mSelectedCell_2.Y)
                Dim item As cデータ_訪問介護計画書Base = GetBoundItemAs訪問介護計画書Base_2(e.Column, e.Row)
                If selectedItem IsNot Nothing AndAlso item IsNot Nothing Then
                    If item Is selectedItem Then
                        isSelected = True
                    ElseIf selectedItem.EnumerateDescendants.Contains(item) Then
                        isSelected = True
                    End If
                End If
            End If

            Dim ctrl As Control = tlp.GetControlFromPosition(e.Column, e.Row)

            If Not ctrl Is Nothing Then
                If isSelected Then
                    Using selectedBrush As New SolidBrush(SelectedCellBackColor)
                        e.Graphics.FillRectangle(selectedBrush, e.CellBounds)
                    End Using
                    ctrl.BackColor = SelectedCellBackColor
                Else
                    ctrl.BackColor = tlp.BackColor
                End If


                Dim myDate As MyDate = TryCast(ctrl, MyDate)
                If Not myDate Is Nothing Then
                    myDate.TextBox1.BackColor = ctrl.BackColor
                End If
            End If

        Catch ex As Exception
            FCLib.PropLog.WriteTextLog(ex.ToString())
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' One row per service category in list order, so a row index equals the category's list index,
    ''' which the change handlers use directly.
    ''' </summary>
    Private Sub FillGrid_2()
        Dim rowIndex As Integer = クライアントForm.tlpContent_2.RowCount
        Dim itemDic As New Dictionary(Of Integer, cデータ_訪問介護計画書Base)

        Dim rowNum As Integer = 0
        For Each サービス区分 As cデータ_訪問介護計画書_援助内容01_サービス区分 In pBase計画書情報.訪問介護計画書_サービス区分List
            Dim d評価_援助内容 As cデータ_訪問介護評価書_援助内容 = Me.mData.Find援助内容(サービス区分)
            If d評価_援助内容 Is Nothing Then
                d評価_援助内容 = cデータ_訪問介護評価書_援助内容.CreateAsChild(Me.mData, サービス区分)
            End If
            AddPanelRow_2(サービス区分, d評価_援助内容)

            rowNum += 1
            itemDic(rowNum - 1) = CType(サービス区分, cデータ_訪問介護計画書Base)
        Next サービス区分
        クライアントForm.tlpContent_2.Visible = True
    End Sub

    ''' <summary>
    ''' Columns: category label, evaluation date, then implementation and achievement combos, each
    ''' with a blank first choice. Their Tags start with 実施状況 or 達成状況, which tells
    ''' Event_値変更_ComboBox which field to write.
    ''' </summary>
    Private Function AddPanelRow_2(ByVal dサービス区分 As cデータ_訪問介護計画書_援助内容01_サービス区分, ByVal d評価_援助内容 As cデータ_訪問介護評価書_援助内容) As Control()
        Dim colIndex As Integer = 0
        Dim result As List(Of Control) = New List(Of Control)
        Dim cdis As List(Of cItemData) = New List(Of cItemData)

        With クライアントForm
            Dim rowIndex As Integer = .tlpContent_2.RowCount
            TableLayoutPanelExtensions.InsertRow(.tlpContent_2, rowIndex)

            Dim sz As Size = New Size(0, _
                    (.tlpContent_2.ClientSize.Height - SystemInformation.HorizontalScrollBarHeight - 2) \ 4)

            AddPanelControl(result, _
                            TableLayoutPanelExtensions.AddLabel(Of cデータ_訪問介護計画書_援助内容01_サービス区分)(.tlpContent_2, colIndex, rowIndex, dサービス区分, Function(d) d.Bound_サービス区分, "", True, sz), _
                         False)
            colIndex += 1
            AddPanelControl(result, _
                            TableLayoutPanelExtensions.AddMyDate(Of cデータ_訪問介護評価書_援助内容)(.tlpContent_2, colIndex, rowIndex, d評価_援助内容, Function(d) d.Bound_評価日, "評価日,datetime", False, New MyDate._MyTextChangedEventHandler(AddressOf Event_値変更_MyDate)), _
                        False)
            colIndex += 1
            AddPanelControl(result, _
                            TableLayoutPanelExtensions.AddComboBox(Of cデータ_訪問介護評価書_援助内容)(.tlpContent_2, colIndex, rowIndex, New String() {"", "実施", "一部", "未実施"}, d評価_援助内容, Function(d) d.Bound_実施状況, "実施状況,varchar,10", False, ComboBoxStyle.DropDownList, AddressOf Event_値変更), _
                        False)
            colIndex += 1
            AddPanelControl(result, _
                            TableLayoutPanelExtensions.AddComboBox(Of cデータ_訪問介護評価書_援助内容)(.tlpContent_2, colIndex, rowIndex, New String() {"", "達成", "一部", "未達成"}, d評価_援助内容, Function(d) d.Bound_達成状況, "達成状況,varchar,10", False, ComboBoxStyle.DropDownList, AddressOf Event_値変更), _
                        False)


            For Each ctrl As Control In result

                Dim combo As ComboBox = TryCast(ctrl, ComboBox)
                If Not combo Is Nothing Then
                    AddHandler combo.SelectedIndexChanged, AddressOf Event_値変更_ComboBox
                End If

                'Click
                AddHandler ctrl.Click, AddressOf tlpContentControl_ControlClick_2
                AddHandler ctrl.Enter, AddressOf tlpContentControl_ControlClick_2

                Dim myDate As MyDate = TryCast(ctrl, MyDate)
                If Not myDate Is Nothing Then
                    AddHandler myDate.PictureBox1.Click, AddressOf tlpContentControl_MyControlClick_2
                    AddHandler myDate.TextBox1.Click, AddressOf tlpContentControl_MyControlClick_2
                    AddHandler myDate.TextBox1.Enter, AddressOf tlpContentControl_MyControlClick_2
                End If
            Next

            'イベントの追加、tlpContentにしたとき
            クライアントForm_SelectedTab(Nothing, Nothing)

        End With

        Return result.ToArray()
    End Function


    Private Sub tlpContentControl_ControlClick_2(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctrl As Control = CType(sender, Control)
        Me.ApplyControlSelection_2(ctrl)
    End Sub

    Private Sub tlpContentControl_MyControlClick_2(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctrl As Control = CType(sender, Control)
        Me.ApplyControlSelection_2(ctrl.Parent)
    End Sub

#End Region

#Region " テキストボックス入力値変更 "

    Private Sub Event_MyDateText_Leave(ByVal sender As Object, ByVal e As EventArgs)
        Dim TextBox1 As TextBox = CType(sender, TextBox)
        Dim DateStr As MyDate = GetParent(Of MyDate)(TextBox1)
        Dim dateBinding As Binding = DateStr.DataBindings("_My日付")
        If Not dateBinding Is Nothing Then
            '変更フラグ 　DataboundItemはnothingならエラーがでるので
            'Fixed.4.W/First/CareV3 2008/01/20
            'Whereで抽出したTableのAddNewは行えません。表示中にAddNewした場合はOKらしい>VS.Net誰かのHP
            dateBinding.WriteValue()
        End If
    End Sub

    ''' <summary>
    ''' Changes raised while InvokeData2Screen fills the grids are ignored; otherwise the general
    ''' change handling runs first, then the date is copied into the row's evaluation record.
    ''' </summary>
    Private Sub Event_値変更_MyDate(ByVal sender As Object, ByVal e As EventArgs)
        If Me.IsData2Screen処理中 Then
            Exit Sub
        End If

        Dim DateStr As MyDate = CType(sender, MyDate)

        '値変更の処理
        Event_値変更(sender, e)

        With Me.クライアントForm
            Dim parentCtrl As Control = DateStr.Parent
            If .tlpContent_1.Equals(parentCtrl) Then
                'この画面は計画書の目標_短期目標と同じデータグリッドを使用しているのでそこで値が入力されていたら
                Dim selectedControlPos As TableLayoutPanelCellPosition = .tlpContent_1.GetCellPosition(DateStr)
                Dim row As Integer = 0
                Dim isLoopBreak As Boolean = False

                ' Walks goals in FillGrid_1's order, counting rows until the control's row: with A
                ' (2) and B (1), row 2 skips A's two goals and matches B's first.
                For Each 長期目標 As cデータ_訪問介護計画書_援助目標01_長期目標 In pBase計画書情報.訪問介護計画書_長期目標List
                    For Each 短期目標 As cデータ_訪問介護計画書_援助目標02_短期目標 In 長期目標.短期目標List
                        If row <> selectedControlPos.Row Then
                            row += 1
                            Continue For
                        End If

                        Me.mData.Find援助目標(短期目標).評価日 = DateStr._My日付

                        isLoopBreak = True
                        Exit For
                    Next 短期目標
                    If isLoopBreak Then
                        Exit For
                    End If
                Next 長期目標

            ElseIf .tlpContent_2.Equals(parentCtrl) Then
                Dim selectedControlPos As TableLayoutPanelCellPosition = .tlpContent_2.GetCellPosition(DateStr)
                ' In the contents grid the row index is the category list index, so no walk is
                ' needed.
                Dim サービス区分 As cデータ_訪問介護計画書_援助内容01_サービス区分 = pBase計画書情報.訪問介護計画書_サービス区分List(selectedControlPos.Row)
                Me.mData.Find援助内容(サービス区分).評価日 = DateStr._My日付

            End If
        End With

    End Sub


    ''' <summary>
    ''' Writes the chosen combo value into the evaluation record of the control's row, locating the
    ''' row the same way as Event_値変更_MyDate.
    ''' </summary>
    Private Sub Event_値変更_ComboBox(ByVal sender As Object, ByVal e As EventArgs)
        Dim combo As ComboBox = CType(sender, ComboBox)
        With Me.クライアントForm
            Dim parentCtrl As Control = combo.Parent
            If .tlpContent_1.Equals(parentCtrl) Then
                'この画面は計画書の目標_短期目標と同じデータグリッドを使用しているのでそこで値が入力されていたら

                'Scrollを考慮して下記のコードにする('可変行間対応の為、previewの方法を検討

                Dim selectedControlPos As TableLayoutPanelCellPosition = .tlpContent_1.GetCellPosition(combo)

                Dim row As Integer = 0
                Dim isLoopBreak As Boolean = False

                For Each 長期目標 As cデータ_訪問介護計画書_援助目標01_長期目標 In pBase計画書情報.訪問介護計画書_長期目標List
                    For Each 短期目標 As cデータ_訪問介護計画書_援助目標02_短期目標 In 長期目標.短期目標List
                        If row <> selectedControlPos.Row Then
                            row += 1
                            Continue For
                        End If

                        Me.mData.Find援助目標(短期目標).達成度 = CStr(combo.SelectedItem)

                        isLoopBreak = True
                        Exit For
                    Next 短期目標
                    If isLoopBreak Then
                        Exit For
                    End If
                Next 長期目標

            ElseIf .tlpContent_2.Equals(parentCtrl) Then
                Dim selectedControlPos As TableLayoutPanelCellPosition = .tlpContent_2.GetCellPosition(combo)

                Dim サービス区分 As cデータ_訪問介護計画書_援助内容01_サービス区分 = pBase計画書情報.訪問介護計画書_サービス区分List(selectedControlPos.Row)

                ' The contents grid has two combos per row; the first part of the Tag picks the
                ' field, and anything other than 実施状況 is written as 達成状況.
                Dim caArry As String() = Split(CStr(combo.Tag), ",")
                If caArry(0) = "実施状況" Then
                    Me.mData.Find援助内容(サービス区分).実施状況 = CStr(combo.SelectedItem)
                Else
                    Me.mData.Find援助内容(サービス区分).達成状況 = CStr(combo.SelectedItem)
                End If
            End If

        End With

    End Sub

#End Region


End Class
