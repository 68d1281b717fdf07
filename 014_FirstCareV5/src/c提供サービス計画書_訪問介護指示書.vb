' Drives the screen for an instruction sheet tied to a home-care plan: it lists the selected
' user's sheets, loads the chosen sheet together with its plan, and shows one service category of
' that plan at a time in a scrolling grid plus detail fields. pBase計画書情報 holds the plan,
' mSelectedサービス区分 indexes its category list, and pBaseサービス区分情報 is the category on screen. Each
' category has one matching 手順 child record in mData, created when missing. Category switches,
' loads and saves go through InvokeScreen2Data (screen to the current 手順 record) and Set手順情報
' (record to screen, rebuilding the grid). New sheets start blank from a chosen plan or as a copy,
' and a new sheet's key is kept so the rebuilt list reselects it.
Imports FCLib

''' <summary>訪問介護計画書 クラス</summary>
Partial Public Class c提供サービス計画書_訪問介護指示書
    Inherits Abstract画面_基本_計画書関連

#Region "DB Table"
    ''' <summary>
    ''' Used as the table for the data object, for the context menus of the main controls, and for
    ''' the sheet list query in InvokeMakeList.
    ''' </summary>
    Public Const DB_TBL_NAME As String = "T_サービス計画_提供_訪問介護指示書"
    ''' <summary>
    ''' Appears only in the Exists subquery of m_LoadKeikakusyoList, which limits the listed plans
    ''' to those with at least one live row in this table.
    ''' </summary>
    Private Const TBL_T_KEIKAKUSYO11_長期目標 As String = "T_サービス計画_提供_訪問介護計画書_援助目標01_長期目標"
    Private Const TBL_T_KEIKAKUSYO11_短期目標 As String = "T_サービス計画_提供_訪問介護計画書_援助目標02_短期目標"
    Private Const TBL_T_KEIKAKUSYO11_サービス区分 As String = "T_サービス計画_提供_訪問介護計画書_援助内容01_サービス区分"
    ''' <summary>
    ''' The five detail fields and every grid 手順 box register their context menus under this table,
    ''' because their values live in the 手順 child records, not in the sheet row.
    ''' </summary>
    Private Const TBL_T_KEIKAKUSYO11S_手順 As String = "T_サービス計画_提供_訪問介護指示書_手順"
#End Region

#Region "画面 Local 関数"
    ''' <summary>
    ''' Set to Nothing by クライアントForm_Nothing, after which every member that reaches into the form
    ''' would fail.
    ''' </summary>
    Private WithEvents クライアントForm As f提供サービス計画書_訪問介護指示書
    ''' <summary>現在選択されているカテゴリを表すコントロール</summary>
    Private mSelectedCell As System.Drawing.Point

    ''' <summary>
    ''' The sheet being edited; its 訪問介護指示書_手順List holds one 手順 record per service category, matched
    ''' on FK_計画基準 and サービス区分_関連付番号.
    ''' </summary>
    Private mData As cデータ_提供サービス計画書_訪問介護指示書

    ''' <summary>
    ''' Rebuilt by FillGrid: key is the last grid row of a category group, value is the first column
    ''' whose row-0 bound item has the same type as the category record. Example: a category with 3
    ''' contents gives key 2, and since column 0 is bound to the category, value 0.
    ''' </summary>
    Private ReadOnly mGroupBottomRowColumns As New Dictionary(Of Integer, Integer)
    ''' <summary>マウスオーバー時に表示されるコメント</summary>
    Private Const ContextTextToolTip As String = "・複数行入力可" & vbCrLf & "・右クリックで「履歴」「文例」等表示照"

    ''' <summary>
    ''' Index into pBase計画書情報.訪問介護計画書_サービス区分List; set to 0 on load and on new creation, and the
    ''' prev/next handlers keep it within 0 to Count-1.
    ''' </summary>
    Private mSelectedサービス区分 As Integer
    ''' <summary>
    ''' The plan the sheet belongs to, with its goal and content rows loaded; Nothing until a sheet
    ''' is loaded or created, which InvokeData2Screen checks.
    ''' </summary>
    Public pBase計画書情報 As cデータ_提供サービス計画書_訪問介護計画書
    ''' <summary>
    ''' The category currently on screen, always the list entry at mSelectedサービス区分 when set by this
    ''' class.
    ''' </summary>
    Public pBaseサービス区分情報 As cデータ_訪問介護計画書_援助内容01_サービス区分

    Private Shared ReadOnly SelectedCellBackColor As Color = Color.LightGoldenrodYellow

    ''' <summary>
    ''' Filled by m_LoadKeikakusyoList; an empty array blocks creation of a new sheet in
    ''' 新規ボタンClick時_判定.
    ''' </summary>
    Public mKeikakusyoList() As cデータ_提供サービス計画書_訪問介護計画書
    ''' <summary>対応する計画書を取得する</summary>
    Public Sub m_LoadKeikakusyoList()
        ' Selects the user's plans that have a live 長期目標 row with the same FK_計画基準, highest 計画書番号
        ' first; single quotes in the user key are doubled so the literal stays closed.
        mKeikakusyoList = cデータ_基本.MakeList(Of cデータ_提供サービス計画書_訪問介護計画書)(
                "T_サービス計画_提供_訪問介護計画書",
                String.Format("[FK_利用者] = '{0}' And Exists (Select {3} From {1} Where [レコード削除情報] Is Null And {2}.{3} = {3})",
                        Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"), TBL_T_KEIKAKUSYO11_長期目標, "T_サービス計画_提供_訪問介護計画書", "FK_計画基準"),
                "Order By [計画書番号] Desc")
    End Sub
    ''' <summary>
    ''' Shared, so the last chosen list index outlives each screen instance: New copies it into
    ''' mSelIndex, list selection updates it, and the print class receives it.
    ''' </summary>
    Public Shared Property 訪問介護指示書作成状況ComboLastSelectedIndex As Integer
    ''' <summary>
    ''' Reloads the 訪問介護指示書 data of every cached user entry, skipping empty slots.
    ''' </summary>
    Private Sub Load訪問介護指示書作成状況()
        For Each c As cCashRiyosya In mCashManager.mRiyosya
            If c Is Nothing Then Continue For
            c.LoadData_訪問介護指示書()
        Next
    End Sub

    ''' <summary>
    ''' One-user variant, called after a successful save or delete so the cache for that user
    ''' reflects the change.
    ''' </summary>
    Private Sub Load訪問介護指示書作成状況(ByVal iFK_利用者 As String)
        Dim cr As cCashRiyosya
        cr = mCashManager.Get利用者情報(iFK_利用者)
        cr.LoadData_訪問介護指示書()
    End Sub

#End Region


#Region "クラス内共通関数"
    ''' <summary>
    ''' Order matters: the form must exist before handlers are attached, and the control list is
    ''' built after AddHandler_Sub and handed to both the context menu setup and the data object.
    ''' </summary>
    Public Sub New()
        クライアントForm = New f提供サービス計画書_訪問介護指示書
        ' The page-switch control is the only entry in m無視するコントロール, so the enable-all call in
        ' Click_新規ボタン leaves it as it is.
        ReDim m無視するコントロール(0)
        m無視するコントロール(0) = クライアントForm.My提供サービス計画書ページ切り替え_訪問介護1
        AddHandler_Sub()
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Dim itemlist As List(Of cItemData) = MyBase.CreateControlList()
        mBrivariaModule.SetContextMenu(DB_TBL_NAME, itemlist, "")
        mData = New cデータ_提供サービス計画書_訪問介護指示書(itemlist, DB_TBL_NAME)
        ' The 手順 boxes are tagged after the list above: their columns are the 手順 table's.
        Set手順関連Controls()
        ' Restores the list position that the last instance of this screen left in the shared
        ' property.
        mSelIndex = 訪問介護指示書作成状況ComboLastSelectedIndex
        ' The list's items carry PK_指示書基準 (InvokeMakeListData), not 更新キー.
        mFindKey = "[PK_指示書基準] = {0}"
        ' The user the page opens with: the side list's click loads it only when the user changes.
        m_LoadKeikakusyoList()
    End Sub

    Public Overrides ReadOnly Property PropData As cデータ_基本
        Get
            Return Me.mData
        End Get
    End Property
    ''' <summary>
    ''' Instance-level access to the shared index, so reads and writes through any instance hit the
    ''' same value.
    ''' </summary>
    Public Property 作成状況ComboLastSelectedIndex As Integer
        Get
            Return 訪問介護指示書作成状況ComboLastSelectedIndex
        End Get
        Set(value As Integer)
            訪問介護指示書作成状況ComboLastSelectedIndex = value
        End Set
    End Property
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub
    Public Overrides ReadOnly Property 画面_DataSelectList As ComboBox
        Get
            Return クライアントForm.cmb指示書作成日
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_クライアントForm As Form
        Get
            Return クライアントForm
        End Get
    End Property
    ''' <summary>利用者パネルオブジェクトを返す</summary>
    Public Overrides ReadOnly Property 画面_利用者パネル As My利用者パネル
        Get
            Return クライアントForm.My利用者パネル1
        End Get
    End Property
    ''' <summary>フォームの各コントロール イベントハンドラを追加する</summary>
    Public Overrides Sub AddHandler_Sub()
        ' Base handlers come first; the handlers below add the page-switching, layout, scrolling,
        ' category and radio behaviour specific to this screen.
        MyBase.AddHandler_Sub()

        With クライアントForm
            AddHandler .My提供サービス計画書ページ切り替え_訪問介護1._MyButtonsClicking, AddressOf クライアントForm_ページ切り替えボタンClicking

            ' These two SizeChanged handlers resize the surrounding group boxes so they grow and
            ' shrink with their multi-line text boxes.
            AddHandler .Ttxt訪問に関する留意事項.SizeChanged, AddressOf クライアントForm_TextSizeChanged_留意事項
            AddHandler .Ttxt特記事項.SizeChanged, AddressOf クライアントForm_TextSizeChanged_特記事項

            AddHandler .tlpContent.Scroll, AddressOf tlpContent_Scroll
            AddHandler .tlpContent.MouseWheel, AddressOf tlpContent_MouseWheel

            AddHandler .TabControl1.SelectedIndexChanged, AddressOf クライアントForm_SelectedTab

            AddHandler .btnサービス区分_prev.Click, AddressOf クライアントForm_サービス区分_prev
            AddHandler .btnサービス区分_next.Click, AddressOf クライアントForm_サービス区分_next
            AddHandler .btn短期目標設定.Click, AddressOf クライアントForm_短期目標設定

            ' Each radio button gets both CheckedChanged, which marks the data changed, and Click,
            ' which lets a shift-click clear the choice.
            AddHandler .rdoあり_装着使用機器.CheckedChanged, AddressOf Event_値変更
            AddHandler .rdoあり_装着使用機器.Click, AddressOf Event_ラジオボタンのチェッククリア
            AddHandler .rdoなし_装着使用機器.CheckedChanged, AddressOf Event_値変更
            AddHandler .rdoなし_装着使用機器.Click, AddressOf Event_ラジオボタンのチェッククリア
            AddHandler .rdoあり_褥瘡.CheckedChanged, AddressOf Event_値変更
            AddHandler .rdoあり_褥瘡.Click, AddressOf Event_ラジオボタンのチェッククリア
            AddHandler .rdoなし_褥瘡.CheckedChanged, AddressOf Event_値変更
            AddHandler .rdoなし_褥瘡.Click, AddressOf Event_ラジオボタンのチェッククリア

            AddHandler .chk印刷対象_特記事項.CheckedChanged, AddressOf Event_値変更
        End With

    End Sub
    ''' <summary>
    ''' Tags use the "column,type,length" form; these five fields belong to the 手順 record of the
    ''' current category, so Set手順情報 and InvokeScreen2Data copy them by hand rather than through
    ''' mData's control list.
    ''' </summary>
    Private Sub Set手順関連Controls()
        Dim l As New List(Of cItemData)
        With クライアントForm
            .txt援助目標.Tag = "短期目標,varchar,4000"
            AddControl_List(.txt援助目標, CStr(.txt援助目標.Tag), l)
            .Ttxt訪問に関する留意事項.Tag = "訪問に関する留意事項,varchar,4000"
            AddControl_List(.Ttxt訪問に関する留意事項, CStr(.Ttxt訪問に関する留意事項.Tag), l)
            .txt装着_使用機器.Tag = "装着・使用機器_内容,varchar,78"
            AddControl_List(.txt装着_使用機器, CStr(.txt装着_使用機器.Tag), l)
            .txt褥瘡.Tag = "褥瘡,varchar,78"
            AddControl_List(.txt褥瘡, CStr(.txt褥瘡.Tag), l)
            .Ttxt特記事項.Tag = "特記事項,varchar,4000"
            AddControl_List(.Ttxt特記事項, CStr(.Ttxt特記事項.Tag), l)
        End With
        SetContextMenu(TBL_T_KEIKAKUSYO11S_手順, l)

    End Sub
    Private Sub クライアントForm_SelectedTab(ByVal sender As Object, ByVal e As EventArgs)
        ' On tab index 1 the change handler is attached, on other tabs it is detached; every
        ' TextBox in the grid is affected, and each gets the handler at most once.
        Select Case クライアントForm.TabControl1.SelectedIndex
            Case 1
                For Each c As Control In クライアントForm.tlpContent.Controls
                    Dim t = TryCast(c, TextBox)
                    If t IsNot Nothing Then
                        RemoveHandler t.TextChanged, AddressOf Event_値変更
                        AddHandler t.TextChanged, AddressOf Event_値変更
                    End If
                Next
            Case Else
                For Each c As Control In クライアントForm.tlpContent.Controls
                    Dim t = TryCast(c, TextBox)
                    If t IsNot Nothing Then
                        RemoveHandler t.TextChanged, AddressOf Event_値変更
                    End If
                Next
        End Select
    End Sub

    ''' <summary>サービス分表表示コントロールに表示する内容</summary>
    Private Function dispText_サービス区分表示() As String
        ' Shows a one-based position. Example: index 1 of 3 categories gives "2/3表示".
        Return (mSelectedサービス区分 + 1) & "/" & pBase計画書情報.訪問介護計画書_サービス区分List.Count & "表示"
    End Function

    Private Sub クライアントForm_サービス区分_prev(ByVal sender As Object, ByVal e As EventArgs)
        ' Already at the first category, so there is nothing to step back to.
        If mSelectedサービス区分 = 0 Then Exit Sub
        ' IsUpdate is saved and restored because writing the screen and refilling the controls
        ' raise change events; switching category alone then leaves the changed flag as it was.
        Dim wIsUpdate = Me.IsUpdate
        ' Writes the edits of the current category into its 手順 record before the index moves,
        ' otherwise they would be overwritten when the next category is shown.
        Me.InvokeScreen2Data()
        mSelectedサービス区分 -= 1
        Me.pBaseサービス区分情報 = pBase計画書情報.訪問介護計画書_サービス区分List(mSelectedサービス区分)
        Set手順情報()
        Me.IsUpdate = wIsUpdate
    End Sub

    Private Sub クライアントForm_サービス区分_next(ByVal sender As Object, ByVal e As EventArgs)
        ' Already at the last category; an index past Count-1 would fail on the list lookup below.
        If mSelectedサービス区分 = pBase計画書情報.訪問介護計画書_サービス区分List.Count - 1 Then Exit Sub
        Dim wIsUpdate = Me.IsUpdate
        Me.InvokeScreen2Data()
        mSelectedサービス区分 += 1
        Me.pBaseサービス区分情報 = pBase計画書情報.訪問介護計画書_サービス区分List(mSelectedサービス区分)
        Set手順情報()
        Me.IsUpdate = wIsUpdate
    End Sub
    Private Sub クライアントForm_短期目標設定(ByVal sender As Object, ByVal e As EventArgs)
        ' The dialog gets the plan's long-term goal list and the current text; only an OK result
        ' replaces the text with the dialog's m設定用短期目標, any other result leaves it.
        Dim fm短期目標選択 As New Dlg提供サービス計画書_訪問介護指示書_短期目標選択(pBase計画書情報.訪問介護計画書_長期目標List, クライアントForm.txt援助目標.Text)
        If fm短期目標選択.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        クライアントForm.txt援助目標.Text = fm短期目標選択.m設定用短期目標
    End Sub
    Private Sub クライアントForm_TextSizeChanged_留意事項(ByVal sender As Object, ByVal e As EventArgs)
        With クライアントForm
            ' Group height is the text box bottom plus a 10-pixel margin, and the next group is
            ' placed 10 below. Example: text Top 20, Height 100 gives group Height 130 and the
            ' next group at group Top plus 140.
            .grp訪問に関する留意事項.Height = .Ttxt訪問に関する留意事項.Top + .Ttxt訪問に関する留意事項.Height + 10
            .grp装着_使用機器等.Top = .grp訪問に関する留意事項.Top + .grp訪問に関する留意事項.Height + 10
        End With
    End Sub
    Private Sub クライアントForm_TextSizeChanged_特記事項(ByVal sender As Object, ByVal e As EventArgs)
        With クライアントForm
            .grp特記事項.Height = .Ttxt特記事項.Top + .Ttxt特記事項.Height + 10
        End With
    End Sub
    ''' <summary>
    ''' Marks the user cache as changed and reloads this user's sheet data before the base finishes
    ''' the save.
    ''' </summary>
    Public Overrides Sub bc保存成功()
        mCashManager.IsCash更新あり_利用者情報 = en.キャッシュ更新状態.DB更新あり
        Load訪問介護指示書作成状況(mData.FK_利用者)
        MyBase.bc保存成功()
    End Sub

    Protected Overrides Function Createデータ_基本インスタンス() As cデータ_基本
        Return New cデータ_提供サービス計画書_訪問介護指示書
    End Function

    Public Overrides Sub Click_新規ボタン(sender As Object, e As EventArgs)
        ' A True result means a check failed and a message was shown, so no new sheet is started.
        If 新規ボタンClick時_判定() Then Exit Sub

        Is複写 = False

        ' Reset to なし so that, when no save is needed, the test below still lets creation proceed;
        ' Click_保存ボタン sets it when it runs.
        mClick保存ボタン_ステータス = en.保存ボタン_ステータス.なし

        If Me.IsUpdate Then
            Me.Click_保存ボタン(Nothing, Nothing)
        End If

        ' Creation continues only if the save succeeded or none was attempted; a failed or
        ' interrupted save keeps the current sheet.
        If mClick保存ボタン_ステータス = en.保存ボタン_ステータス.正常終了 OrElse _
            mClick保存ボタン_ステータス = en.保存ボタン_ステータス.なし Then
            Dim is新規作成 As Boolean = True

            ' The dialog gets the number of existing sheets; cancelling it marks the process as
            ' interrupted and stops.
            Dim fm As Dlg提供サービス計画_訪問介護_新規作成 = New Dlg提供サービス計画_訪問介護_新規作成(画面_DataSelectList.Items.Count)
            If fm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                If fm.rdo複写.Checked Then is新規作成 = False
            Else
                mClick保存ボタン_ステータス = en.保存ボタン_ステータス.処理を中断
                Exit Sub
            End If

            ' Blank path: clear, bind to the plan chosen in the dialog and show it. Copy path:
            ' keep the loaded sheet but empty 更新キー, which InvokeSaveData reads as a new record.
            If is新規作成 Then
                Me.InvokeClearData()
                Set新規作成時Data(fm.p紐付け元_計画書データ)

                Me.InvokeData2Screen()

                Me.初期状態_コントロール全有効化(True, m無視するコントロール)
                Me.SetForm新規ボタン(False)
                Me.SetForm保存ボタン(False)
                Me.SetForm削除ボタン(False)
            Else
                Me.Is複写 = True
                MyBase.Getデータ_基本().更新キー = ""
                新規作成のデータ複写後の処理()
                Me.SetForm新規ボタン(False)
                Me.SetForm削除ボタン(False)
            End If

            Me.SetForm印刷ボタン(False)


            ' The sheet list is disabled and deselected while a new sheet is being made, so no
            ' list selection can replace it.
            Me.画面_DataSelectList.Enabled = False
            Me.画面_DataSelectList.SelectedIndex = -1
            ' A copy is marked changed at once so it can be saved without further edits; a blank
            ' sheet goes through 新規作成時の処理 instead.
            If Me.Is複写 Then
                Me.IsUpdate = True
            Else
                新規作成時の処理()
            End If
            Me.mSelIndex = 0
            Me.Invoke新規ボタンクリック後の処理()

        End If
    End Sub
    ''' <summary>新規ボタンclicked時の判定</summary>
    Public Overrides Function 新規ボタンClick時_判定() As Boolean
        ''利用者が選択されているか
        If mFirstCare_共通情報.Selected利用者Key = "" Then
            MsgBox("利用者が選択されていません。")
            Return True
        End If

        '訪問介護計画がないと、訪問介護指示書作成不可
        With fc.AdoObj_Seq
            ' Counts the user's plans that are not marked deleted; the key's quotes are doubled as
            ' in the other queries.
            .GetRs(String.Format("Select Count(*) As cnt From [{0}] Where [レコード削除情報] Is Null And [FK_利用者] = '{1}'", _
                                "T_サービス計画_提供_訪問介護計画書", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")))
            If .GetInt("Cnt") = 0 Then
                MsgBox("対応する計画書が１件も登録されていません。")
                Return True
            End If
            '旧方式の計画書である（サービス区分がない）場合、訪問介護指示書作成不可
            If Me.mKeikakusyoList.Length = 0 Then
                MsgBox("旧方式の訪問介護計画書には、訪問介護指示書は作成できません。")
                Return True
            End If
        End With


        Return False
    End Function
    Public Overrides Sub Invoke新規ボタンクリック後の処理()
        MyBase.Invoke新規ボタンクリック後の処理()
        クライアントForm.DateS指示書作成日._My日付 = Today()
    End Sub
    ''' <summary>
    ''' Loads the chosen plan's goal and content rows and shows its first category; the plan must
    ''' have at least one category for the index 0 lookup.
    ''' </summary>
    Private Sub Set新規作成時Data(ByVal w計画書情報 As cデータ_提供サービス計画書_訪問介護計画書)
        Me.pBase計画書情報 = w計画書情報
        Me.pBase計画書情報.Load訪問介護計画書_援助目標行データ()
        Me.pBase計画書情報.Load訪問介護計画書_援助内容行データ()
        mSelectedサービス区分 = 0
        Me.pBaseサービス区分情報 = Me.pBase計画書情報.訪問介護計画書_サービス区分List(mSelectedサービス区分)

        ' Links the new sheet to the plan so its FK_計画基準 is stored with it.
        mData.新規_データ_計画書 = w計画書情報
        mData.FK_計画基準 = w計画書情報.FK_計画基準
    End Sub
    ''' <summary>
    ''' For a copy, the new sheet is relinked to the plan already loaded and the grid is rebuilt
    ''' from it, with scroll positions reset as in Set手順情報.
    ''' </summary>
    Public Overrides Sub 新規作成のデータ複写後の処理()
        MyBase.新規作成のデータ複写後の処理()
        mData.新規_データ_計画書 = Me.pBase計画書情報
        mData.FK_計画基準 = Me.pBase計画書情報.FK_計画基準
        With クライアントForm
            .txtご本人及びご家族の希望.Text = Me.pBase計画書情報.本人家族の希望
            ClearGrid()
            Using .tlpContent.StartWait()
                FillGrid()
            End Using
            '縦のスクロールを戻す
            .tlpContent.AutoScrollPosition = New Point
            .tlpContent.CorrectAutoScroll()
            ''横のスクロールを合わせる
            AdjustHeaderScroll()
        End With
    End Sub

    Public Overrides Sub Click_削除ボタン(sender As Object, e As EventArgs)
        Dim ret As MsgBoxResult

        ' Any answer other than Yes or No ends the handler without deleting or resetting.
        ret = MsgBox("削除しますか？", vbYesNo)

        If ret = MsgBoxResult.No Then
            Exit Sub
        ElseIf ret = vbYes Then
            'データ削除
            Dim msg_pc As String = ""
            Dim msg_updDate As Date = Nothing
            ' If another PC changed the record since it was loaded, a message with that PC and
            ' time is shown and nothing is deleted.
            If Me.Is他のユーザにすでに更新されているかのチェック(msg_pc, msg_updDate) Then
                PropMsg.Show("1812", vbOKOnly, String.Format("更新したPC[ {0} ], 更新時間：{1}", msg_pc, fc.d日付関係.和暦YMDHM(msg_updDate)))
                Exit Sub
            Else
                If Me.InvokeDeleteData() Then Me.InvokeClearData()
            End If
        End If

        ' When no unsaved edits remain, the list position goes back to the first entry and the
        ' page restarts.
        If Me.IsUpdate = False Then
            mSelIndex = 0
            クライアントForm_Myプログラム開始()
        End If
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Click後_利用者Change()
        ' A pending new-sheet key belongs to the previous user, so it is dropped before the base
        ' reloads the list.
        m新規作成_指示書基準 = 0
        MyBase.カテゴリ別共通リスト_Click後_利用者Change()
        ' The plan list depends on the selected user and must be rebuilt after the change.
        m_LoadKeikakusyoList()
    End Sub
#End Region

    ''' <summary>
    ''' Primary key of a sheet just saved as new; InvokeMakeList selects the matching list item and
    ''' then sets it back to 0.
    ''' </summary>
    Private m新規作成_指示書基準 As Integer = 0

#Region "Copy＆Paste　関数"

    Public Overrides Sub InvokeMakeList(Optional findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")
        ' Lists all sheets of the selected user, newest plan number first and, within a plan,
        ' newest sheet number first.
        Dim where_val = String.Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"))
        mViewList = cデータ_基本.MakeList(Of cデータ_提供サービス計画書_訪問介護指示書)(DB_TBL_NAME, where_val, "[計画書番号] Desc, [指示書番号] Desc")
        MyBase.InvokeMakeList()
        ' After a new sheet is saved, its entry is located by the key stored in InvokeSaveData and
        ' selected, so the user stays on it.
        If m新規作成_指示書基準 <> 0 Then
            For Each c As cComboData In 画面_DataSelectList.Items
                If m新規作成_指示書基準 = CInt(c.内部キー) Then
                    画面_DataSelectList.SelectedItem = c
                    m新規作成_指示書基準 = 0
                    Exit For
                End If
            Next
        End If

    End Sub

    Public Overrides Function InvokeMakeListData(d As cデータ_基本) As cComboData
        Dim v作成日基準 As cデータ_提供サービス計画書_訪問介護指示書 = DirectCast(d, cデータ_提供サービス計画書_訪問介護指示書)
        ' "0#" pads to two digits. Example: 計画書番号 3 and 指示書番号 12 give "03-12" followed by a
        ' full-width space and the era date; the internal key is the sheet's primary key as text.
        Return New cComboData(Format$(v作成日基準.計画書番号, "0#") & "-" & Format$(v作成日基準.指示書番号, "0#") & "　" & fc.d日付関係.和暦YMD(v作成日基準.作成日), CStr(v作成日基準.PK_指示書基準))
    End Function
    ''' <summary>計画書一覧がチェンジされたとき</summary>
    ''' <remarks>計画書一覧がクリックされたときに使用</remarks>
    Public Overrides Sub クライアントForm_DataListSelected(sender As Object, e As EventArgs)
        ' Remembers the chosen index in the shared property so the next screen instance and the
        ' print class start from it.
        MyBase.クライアントForm_DataListSelected(sender, e)
        訪問介護指示書作成状況ComboLastSelectedIndex = mSelIndex
    End Sub

#End Region
#Region "印刷"

    Private m印刷処理クラス As c提供サービス計画書_印刷_訪問介護指示書

    Protected Overrides Sub Create印刷処理クラスインスタンス()
        ' The print class is given the current list, the shared index, the sheet, its plan key,
        ' the plan and the category on screen.
        Me.m印刷処理クラス = New c提供サービス計画書_印刷_訪問介護指示書(クライアントForm,
                                                        mFirstCare_共通情報.Selected利用者Key,
                                                        Me.mViewList,
                                                        訪問介護指示書作成状況ComboLastSelectedIndex,
                                                        Me.mData,
                                                        mData.FK_計画基準,
                                                        Me.pBase計画書情報,
                                                        Me.pBaseサービス区分情報)
    End Sub
    Protected Overrides ReadOnly Property 印刷処理クラス() As I印刷_計画書系_基本
        Get
            Return Me.m印刷処理クラス
        End Get
    End Property

    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(sender As Object, e As EventArgs)

    End Sub
#End Region

#Region "個別対応　関数"
    ''' <summary>画面共通のコンボボックスの設定内容を作成する</summary>
    Public Overrides Sub bcInitCombo(ByVal combo As ComboBox)
        ' The base fills the combo first; a combo whose Tag contains "作成者" is then refilled with
        ' cached staff where IsYuko is set, showing "Sei Mei" and keyed by SyokuinCode.
        MyBase.bcInitCombo(combo)
        If combo Is Nothing OrElse combo.Tag Is Nothing Then Exit Sub
        Dim Tag = CStr(combo.Tag)
        Dim comName = combo.Name
        Dim argStr() As String = Nothing
        With combo
            If InStr(Tag, "作成者") > 0 Then
                'cbo作成者
                .Items.Clear()
                Dim w作成者 As cデータ_ログイン
                For Each w作成者 In mCashManager.mSyokuinJoho
                    If w作成者 Is Nothing Then Continue For
                    If w作成者.IsYuko Then
                        .Items.Add(New cComboData(w作成者.Sei & " " & w作成者.Mei, w作成者.SyokuinCode))
                    End If
                Next
            End If
        End With
    End Sub
    ''' <summary>レコード表示に従ってコントロールの有意性を設定する。キーの情報のままIDにYOUIが格納されている時に、IDから変換する場合ここを使用する</summary>
    Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)
    End Sub


    ''' <summary>
    ''' Runs the shared list-click check, which sets bln, and passes that result to the page-switch
    ''' control's 変更フラグ; isCancel is left untouched.
    ''' </summary>
    Private Sub クライアントForm_ページ切り替えボタンClicking(ByVal sender As FirstCareV5.MyButton, ByRef isCancel As Boolean)
        Dim bln = False
        カテゴリ別共通リスト_Clicking(bln)
        クライアントForm.My提供サービス計画書ページ切り替え_訪問介護1.変更フラグ = bln
    End Sub

    Private Sub Event_ラジオボタンのチェッククリア(ByVal sender As Object, ByVal e As EventArgs)
        Dim rdo As RadioButton = CType(sender, RadioButton)
        ' Only acts on a button that is checked after the click.
        If rdo.Checked Then
            If My.Computer.Keyboard.ShiftKeyDown Then
                'Shiftキー押下時はチェックを外す
                rdo.Checked = False
                ' A cleared button keeps its TabStop so the group stays reachable by Tab.
                rdo.TabStop = True
            Else
                ' With a normal click, every other radio button under the same parent loses its
                ' TabStop, so Tab lands on the checked one.
                For Each c As Control In rdo.Parent.Controls
                    If TypeOf c Is RadioButton Then
                        Dim r As RadioButton = CType(c, RadioButton)
                        If Not rdo.Equals(r) Then
                            r.TabStop = False
                        End If
                    End If
                Next
            End If
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Clears every detail field and the grid before the base clears the shared controls; the label
    ''' shows an empty "  /   表示" layout until a category is shown.
    ''' </summary>
    Public Overrides Function InvokeClearData() As Boolean

        Dim ret As Boolean
        With クライアントForm
            .txtご本人及びご家族の希望.Text = ""

            .txtサービス区分.Text = ""

            .lblサービス区分表示.Text = "  /   表示"

            .txt援助目標.Text = ""
            .Ttxt訪問に関する留意事項._MyText = ""

            .rdoあり_装着使用機器.Checked = False
            .rdoなし_装着使用機器.Checked = False
            .txt装着_使用機器.Text = ""

            .rdoあり_褥瘡.Checked = False
            .rdoなし_褥瘡.Checked = False
            .txt褥瘡.Text = ""

            .Ttxt特記事項._MyText = ""

            .chk印刷対象_特記事項.Checked = False

        End With

        ClearGrid()
        MyBase.InvokeClearData()

        Return ret
    End Function
    ''' <summary>
    ''' Deletes the record of the selected list entry; on success the user's cached sheet data and
    ''' the user list are refreshed.
    ''' </summary>
    Public Overrides Function InvokeDeleteData() As Boolean
        Dim bln As Boolean
        bln = Me.mViewList(画面_DataSelectList.SelectedIndex).DeleteData
        If bln Then
            Load訪問介護指示書作成状況(mData.FK_利用者)
            利用者リスト更新()
        End If
        Return bln
    End Function
    Public Overrides Sub InvokeLoadData(Optional findStr As String = "")
        ' The base fills mData first, since the plan lookup below uses its FK_計画基準.
        MyBase.InvokeLoadData(findStr)
        Dim wfind = String.Format("[FK_利用者] = '{0}' And [FK_計画基準] = {1}", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"), mData.FK_計画基準)
        ' Loads the sheet's plan by user and plan key, then its goal and content rows; the first
        ' match is taken.
        Dim w計画書情報 = cデータ_基本.MakeList(Of cデータ_提供サービス計画書_訪問介護計画書)("T_サービス計画_提供_訪問介護計画書", wfind, "")
        Me.pBase計画書情報 = w計画書情報(0)
        Me.pBase計画書情報.Load訪問介護計画書_援助目標行データ()

        Me.pBase計画書情報.Load訪問介護計画書_援助内容行データ()

        mSelectedサービス区分 = 0
        Me.pBaseサービス区分情報 = Me.pBase計画書情報.訪問介護計画書_サービス区分List(mSelectedサービス区分)

        '計画書内に新たに作成された区分の手順がない場合、生成
        For Each d区分 In Me.pBase計画書情報.訪問介護計画書_サービス区分List
            If mData.Find手順(d区分) Is Nothing Then
                cデータ_訪問介護指示書_手順.CreateAsChild(mData, d区分)
            End If
        Next
    End Sub
    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()
        ' The page opens cleared (InvokeClearData shows the empty data) before any plan is chosen.
        If pBase計画書情報 Is Nothing Then Exit Sub

        With クライアントForm
            .txtご本人及びご家族の希望.Text = Me.pBase計画書情報.本人家族の希望

            Set手順情報()
            ' Filling the controls raises change events; resetting IsUpdate afterwards leaves a
            ' freshly shown sheet unchanged.
            IsUpdate = False
        End With
    End Sub

    ''' <summary>手順情報をクライアントフォームに設定する</summary>
    Private Sub Set手順情報()
        ' FillGrid creates the 手順 record of the category when missing, so the grid must be rebuilt
        ' before the FirstOrDefault lookup below can find it.
        With クライアントForm
            .lblサービス区分表示.Text = dispText_サービス区分表示()

            ClearGrid()
            Using .tlpContent.StartWait()
                FillGrid()
            End Using
            '縦のスクロールを戻す
            .tlpContent.AutoScrollPosition = New Point
            .tlpContent.CorrectAutoScroll()
            ''横のスクロールを合わせる
            AdjustHeaderScroll()

            Dim w手順 As cデータ_訪問介護指示書_手順 = mData.訪問介護指示書_手順List.FirstOrDefault(Function(d) _
                d.FK_計画基準 = Me.pBaseサービス区分情報.FK_計画基準 AndAlso d.サービス区分_関連付番号 = Me.pBaseサービス区分情報.サービス区分_関連付番号)

            .txt援助目標.Text = w手順.短期目標
            .Ttxt訪問に関する留意事項._MyText = w手順.訪問に関する留意事項
            ' Stored values "あり" and "なし" check the matching button; any other value leaves both
            ' unchecked.
            .rdoあり_装着使用機器.Checked = (w手順.wy = "あり")
            .rdoなし_装着使用機器.Checked = (w手順.wy = "なし")
            .txt装着_使用機器.Text = w手順.装着_中黒_使用機器_内容
            .rdoあり_褥瘡.Checked = (w手順.褥瘡 = "あり")
            .rdoなし_褥瘡.Checked = (w手順.褥瘡 = "なし")
            .txt褥瘡.Text = w手順.褥瘡_内容
            .Ttxt特記事項._MyText = w手順.特記事項
            .chk印刷対象_特記事項.Checked = w手順.印刷対象_特記事項

        End With

    End Sub
    Public Overrides Function InvokeScreen2Data() As Boolean
        ' Nothing is copied when the base reports a failure, but the method still returns True.
        If MyBase.InvokeScreen2Data() Then
            With クライアントForm
                ' Writes the grid's text boxes back into their bound records, which holds the
                ' per-row 手順 text.
                .tlpContent.WriteValuesToDataSource()

                ' Finds the 手順 record of the category on screen by the same two keys used in
                ' Set手順情報.
                Dim w手順 As cデータ_訪問介護指示書_手順 = mData.訪問介護指示書_手順List.FirstOrDefault(Function(d) _
                    d.FK_計画基準 = Me.pBaseサービス区分情報.FK_計画基準 AndAlso d.サービス区分_関連付番号 = Me.pBaseサービス区分情報.サービス区分_関連付番号)

                w手順.短期目標 = .txt援助目標.Text
                w手順.訪問に関する留意事項 = .Ttxt訪問に関する留意事項._MyText
                ' Inverse of the mapping in Set手順情報: a checked button gives "あり" or "なし", neither
                ' gives an empty string.
                w手順.wy = If(.rdoあり_装着使用機器.Checked, "あり", If(.rdoなし_装着使用機器.Checked, "なし", ""))
                w手順.装着_中黒_使用機器_内容 = .txt装着_使用機器.Text
                w手順.褥瘡 = If(.rdoあり_褥瘡.Checked, "あり", If(.rdoなし_褥瘡.Checked, "なし", ""))
                w手順.褥瘡_内容 = .txt褥瘡.Text
                w手順.特記事項 = .Ttxt特記事項._MyText
                w手順.印刷対象_特記事項 = .chk印刷対象_特記事項.Checked

            End With
        End If
        Return True
    End Function

    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean

        If MyBase.IsDataOK(isNew) Then
            ' Besides the base checks, the creation date is required.
            If クライアントForm.DateS指示書作成日._My日付 = Nothing Then
                MsgBox("作成日が未入力です。")
                Return False
            End If
        Else
            Return False
        End If

        Return True 'OK！
    End Function

    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        Debug.Assert(Me.mData IsNot Nothing)

        ' The sheet takes its plan number from the plan it belongs to at every save.
        mData.計画書番号 = Me.pBase計画書情報.計画書番号

        Dim bln As Boolean
        Dim is新規作成 As Boolean = False
        ' Captured before the base save, which is why the new state is judged from 更新キー as it was
        ' before saving.
        If mData.更新キー = "" Then is新規作成 = True
        bln = MyBase.InvokeSaveData(isNew)

        If bln Then
            If is新規作成 Then
                ' The key of the newly inserted sheet is kept so the next list rebuild reselects
                ' it.
                m新規作成_指示書基準 = mData.PK_指示書基準
            End If
        End If

        Return bln

    End Function


#Region "集計時用　関数"

    Private Function AddPanelControl(ByVal controls As List(Of Control), ByVal ctrl As Control, ByVal isSpan As Boolean) As Control
        ' Nothing passes through, which lets callers test the returned control before using it.
        If ctrl Is Nothing Then Return Nothing
        ' Every grid text box gets the tooltip about multi-line input and the right-click menu.
        If TypeOf ctrl Is TextBox Then
            クライアントForm.ttpGridCell.SetToolTip(ctrl, ContextTextToolTip)
        End If
        If isSpan Then
            ctrl.Font = New Font(New FontFamily("ＭＳ Ｐゴシック"), 9)
        Else
            ctrl.Font = New Font(New FontFamily("ＭＳ ゴシック"), 9)
        End If
        controls.Add(ctrl)
        Return ctrl
    End Function


    ''' <summary>指定位置にBindされている訪問介護計画書Baseが属する、対応するサービス区分データを返す</summary>
    Private Function GetBoundItemAs訪問介護計画書Base(columnIndex As Integer, rowIndex As Integer) As cデータ_訪問介護計画書Base
        With クライアントForm
            ' A cell bound to a 手順 record is mapped to the first category record in its row; other
            ' bound items are returned as they are.
            Dim bound = .tlpContent.GetBoundItem(Of cデータ_基本)(columnIndex, rowIndex)
            If TypeOf bound Is cデータ_訪問介護指示書_手順 Then
                Return .tlpContent.EnumerateRowBoundItems(Of cデータ_訪問介護計画書_援助内容01_サービス区分)(rowIndex).First()
            Else
                Return CType(bound, cデータ_訪問介護計画書Base)
            End If
        End With
    End Function


    ''' <summary>Empties the procedure table (its rows and controls); nothing is selected afterwards.</summary>
    Private Sub ClearGrid()
        クライアントForm.tlpContent.RemoveRows()
        ' (-1,-1) marks that no cell is selected.
        mSelectedCell = New Point(-1, -1)
    End Sub

    ''' <summary>
    ''' Makes the cell of the control the selection: the controls of its row take SelectedCellBackColor,
    ''' the others the table's colour.
    ''' </summary>
    Private Sub ApplyControlSelection(ByVal ctrl As Control)
        With クライアントForm.tlpContent
            ' Selection is by row: every control in the same row as the clicked one is
            ' highlighted, the rest take the table's own colour.
            Dim pos As TableLayoutPanelCellPosition = .GetCellPosition(ctrl)
            mSelectedCell = New Point(pos.Column, pos.Row)
            For Each c As Control In .Controls
                c.BackColor = If(.GetCellPosition(c).Row = pos.Row, SelectedCellBackColor, .BackColor)
            Next
        End With
    End Sub

    ''' <summary>ヘッダーテーブルの位置を本体テーブルに連動させる</summary>
    Private Sub AdjustHeaderScroll()
        With クライアントForm
            ' The header moves left by the body's horizontal scroll. Example: scroll value 120
            ' gives Left -120, keeping columns aligned.
            .tlpHeader.Left = .tlpContent.HorizontalScroll.Value * -1
        End With
    End Sub

    Private Sub tlpContent_Scroll(sender As Object, e As ScrollEventArgs)
        With クライアントForm
            ' Vertical scrolling does not move the header, so only horizontal scroll events adjust
            ' it.
            If e.ScrollOrientation = ScrollOrientation.HorizontalScroll Then
                AdjustHeaderScroll()
            End If
        End With
    End Sub
    Private Sub tlpContent_MouseWheel(sender As Object, e As MouseEventArgs)
        With クライアントForm
            AdjustHeaderScroll()
        End With
    End Sub

    Private Sub FillGrid()
        Dim length = クライアントForm.tlpContent.RowCount
        Dim dicGroupBottomRow As New Dictionary(Of Integer, cデータ_訪問介護計画書Base)

        Dim r As Integer = 0
        Dim w手順 As cデータ_訪問介護指示書_手順

        ' The 手順 record of the category on screen is found or created, so every row and the detail
        ' fields bind to an existing record.
        w手順 = mData.Find手順(pBaseサービス区分情報)

        If w手順 IsNot Nothing Then
        Else
            w手順 = cデータ_訪問介護指示書_手順.CreateAsChild(mData, pBaseサービス区分情報)
        End If

        クライアントForm.txtサービス区分.Text = pBaseサービス区分情報.サービス区分

        ' One grid row per service content of the category, each also showing the category's own
        ' columns.
        For Each dサービス内容 In pBaseサービス区分情報.サービス内容List

            AddPanelRow(pBaseサービス区分情報, dサービス内容, w手順)
            r += 1
        Next
        ' Records the group's last row; with no contents r stays 0 and the key is -1.
        dicGroupBottomRow(r - 1) = pBaseサービス区分情報

        mGroupBottomRowColumns.Clear()

        With クライアントForm.tlpContent
            If .RowCount > 0 Then
                For Each itm In dicGroupBottomRow
                    For c As Integer = 0 To .ColumnCount - 1
                        ' Matches by the type of the record bound in row 0. Example: the category
                        ' record is bound in column 0, so the first match is column 0.
                        If itm.Value.GetType Is .GetBoundItem(Of cデータ_基本)(c, 0).GetType Then
                            mGroupBottomRowColumns(itm.Key) = c
                            Exit For
                        End If
                    Next
                Next
            End If
        End With

        クライアントForm.tlpContent.Visible = True
    End Sub

    ''' <summary>
    ''' Appends one row of seven cells: category name, content, time, 手順 box, helper, weekdays and
    ''' service time, with count giving each column index.
    ''' </summary>
    Private Function AddPanelRow(ByVal dサービス区分 As cデータ_訪問介護計画書_援助内容01_サービス区分, ByVal dサービス内容 As cデータ_訪問介護計画書_援助内容02_サービス内容, ByVal d手順 As cデータ_訪問介護指示書_手順) As Control()
        Dim count As Integer = 0
        Dim controls As New List(Of Control)
        Dim sl = New List(Of cItemData)

        With クライアントForm

            Dim r = .tlpContent.RowCount
            .tlpContent.InsertRow(r)


            ' Label height is a quarter of the visible area minus a scroll bar and 2 pixels.
            ' Example: 402 high with a 17-pixel bar gives (402-17-2)\4 = 95; width 0 is passed.
            Dim cellSize As New Size(0, (.tlpContent.ClientSize.Height - SystemInformation.HorizontalScrollBarHeight - 2) \ 4)


            'サービス区分名称
            AddPanelControl(controls, .tlpContent.AddLabel(Of cデータ_訪問介護計画書_援助内容01_サービス区分)(count, r, dサービス区分, Function(d) d.Bound_サービス名称, "", True, cellSize), False)
            count += 1
            'サービス内容
            AddPanelControl(controls, .tlpContent.AddLabel(Of cデータ_訪問介護計画書_援助内容02_サービス内容)(count, r, dサービス内容, Function(d) d.Bound_サービス内容, "", True, cellSize), False)
            count += 1
            '所要時間
            AddPanelControl(controls, .tlpContent.AddLabel(Of cデータ_訪問介護計画書_援助内容02_サービス内容)(count, r, dサービス内容, Function(d) d.Bound_所要時間, "", True, cellSize), False)
            count += 1
            '手順
            Dim t手順 As TextBox = AddPanelControl(controls, .tlpContent.AddTextBox(Of cデータ_訪問介護指示書_手順)(count, r, d手順, Function(d) d.Bound_手順, "手順,varchar,4000", True), False)
            If t手順 IsNot Nothing Then
                t手順.ImeMode = ImeMode.On
                AddControl_List(t手順, CStr(t手順.Tag), sl)
            End If
            count += 1
            '訪問予定ヘルパー
            AddPanelControl(controls, .tlpContent.AddLabel(Of cデータ_訪問介護計画書_援助内容01_サービス区分)(count, r, dサービス区分, Function(d) d.Bound_訪問予定ヘルパー, "", True, cellSize), False)
            count += 1
            '派遣曜日
            AddPanelControl(controls, .tlpContent.AddLabel(Of cデータ_訪問介護計画書_援助内容01_サービス区分)(count, r, dサービス区分, Function(d) d.Bound_派遣曜日, "", True, cellSize), False)
            count += 1
            'サービス提供時間
            AddPanelControl(controls, .tlpContent.AddLabel(Of cデータ_訪問介護計画書_援助内容01_サービス区分)(count, r, dサービス区分, Function(d) d.Bound_サービス提供時間, "", True, cellSize), False)
            count += 1
            ' Clicks and focus select the row, and a validated text box makes the panel recheck
            ' its scroll position.
            For Each c As Control In controls
                AddHandler c.Click, AddressOf tlpContentControl_ControlClick
                AddHandler c.GotFocus, AddressOf tlpContentControl_ControlGotFocus
                Dim t = TryCast(c, TextBox)
                If t IsNot Nothing Then AddHandler t.Validated, AddressOf tlpContentTextBox_Validated
            Next
            クライアントForm_SelectedTab(Nothing, Nothing)

        End With
        SetContextMenu(TBL_T_KEIKAKUSYO11S_手順, sl)
        Return controls.ToArray
    End Function

    ''' <summary>コントロールがクリックされた時の処理</summary>
    Private Sub tlpContentControl_ControlClick(sender As Object, e As EventArgs)
        Dim ctrl = CType(sender, Control)
        ' Clicking any cell selects its whole row.
        ApplyControlSelection(ctrl)
    End Sub

    ''' <summary>コントロールがフォーカスされた時の処理</summary>
    Private Sub tlpContentControl_ControlGotFocus(sender As Object, e As EventArgs)
        Dim ctrl = CType(sender, Control)
        ' Focus by keyboard selects the row the same way as a click.
        ApplyControlSelection(ctrl)
    End Sub

    ''' <summary>テキストボックスのフォーカス検証後の処理</summary>
    ''' <remarks>日付入力後、必要な変換をした後にスクロールを調整する</remarks>
    Private Sub tlpContentTextBox_Validated(sender As Object, e As EventArgs)
        クライアントForm.tlpContent.CorrectAutoScroll()
    End Sub

#End Region

End Class
