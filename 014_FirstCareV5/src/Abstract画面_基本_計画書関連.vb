' Base for plan-document screens: it lists one selected user's records in a combo box, loads the
' chosen record into the form, and runs the new, copy, save, delete and print flows. Control
' enters through クライアントForm_Myプログラム開始, which clears the screen, rebuilds the combo from mViewList
' via InvokeMakeList, List2MySelectList and InvokeMakeListData, and restores mSelIndex. Changing
' the selection runs クライアントForm_DataListSelected. It may be cancelled by the common-list Clicking
' hook, which puts back mOldObj. AddHandler_Sub must be called to wire these events. Subclasses
' supply the form, data, panel, list and print class and fill the empty hooks.
Imports FCLib

Partial Public MustInherit Class Abstract画面_基本_計画書関連
    Inherits c画面_基本

    Sub New()
        ' Runs on every construction, before the subclass has supplied its form, data or combo.
        m利用者リスト.s_利用者リスト作成日順再表示_サービス計画()
    End Sub

    Public MustOverride ReadOnly Property 画面_クライアントForm() As Form
    Public MustOverride ReadOnly Property PropData() As cデータ_基本

    Public MustOverride ReadOnly Property 画面_利用者パネル() As My利用者パネル
    Public MustOverride ReadOnly Property 画面_DataSelectList() As ComboBox
    ''' <summary>
    ''' Default 0. Click_新規ボタン copies it onto the new-creation dialog, so subclasses override it to
    ''' preset that dialog's value.
    ''' </summary>
    Public Overridable ReadOnly Property 固定複写先_FK_計画_基準() As Integer
        Get
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Source rows for the combo. InvokeDeleteData indexes this array with the combo's
    ''' SelectedIndex, so it relies on each row having produced one combo item in the same order.
    ''' </summary>
    Public mViewList() As cデータ_基本
    ''' <summary>
    ''' Controls left untouched whenever 初期状態_コントロール全有効化 switches the form's controls on or off.
    ''' </summary>
    Public m無視するコントロール() As Control

    ''' <summary>
    ''' String.Format template filled with the selected item's 内部キー. For example, key "A01" gives
    ''' "[更新キー] = 'A01'", which InvokeLoadData passes to LoadData.
    ''' </summary>
    Public mFindKey As String = "[更新キー] = '{0}'"
    ''' <summary>
    ''' Combo index to restore after a rebuild. A user change, a delete restart and the new-record
    ''' flow all reset it to 0.
    ''' </summary>
    Public mSelIndex As Integer = 0

    ''' <summary>
    ''' True after the new dialog chose copying. It is cleared when the New button is clicked and
    ''' after every InvokeSaveData.
    ''' </summary>
    Public Is複写 As Boolean = False
    Public Isヘルパーアサインから引継ぎ As Boolean = False
    Public date新規作成Dlg_作成日_初期値 As Date = Nothing
    ''' <summary>
    ''' True only while カテゴリ別共通リスト_Clicking runs, so a save triggered by switching screens skips the
    ''' user-list refresh in bc保存成功.
    ''' </summary>
    Protected mIs画面切替え直前 As Boolean = False
    ''' <summary>
    ''' Last accepted combo item, put back when a selection change is cancelled.
    ''' </summary>
    Private mOldObj As cComboData
    ''' <summary>
    ''' Set while the handler itself changes SelectedItem, so the re-raised SelectedIndexChanged
    ''' returns at once.
    ''' </summary>
    Private mIsIgnoreEvent As Boolean
    '
    Public NewDate As Date = Now()
    Public NewK1Data As New cデータ_計画書_計画書1
    Public NewService As String = ""
    '作成するデータ
    Private Newひな型Data As New cデータ_日常業務_日誌_基本
    '
    Public Overrides Sub クライアントForm_Myプログラム開始()
        InvokeClearData()
        ' Data controls are enabled only when a user is selected.
        InvokeEnabledControls(Me.PropData.ItemList, mFirstCare_共通情報.Selected利用者Key <> "")
        Me.InvokeMakeList()

        Me.SetForm新規ボタン(mFirstCare_共通情報.Selected利用者Key <> "")
        With 画面_DataSelectList
            .Enabled = (.Items.Count > 0)
            ' With no records, every control not listed in m無視するコントロール is disabled.
            If .Items.Count > 0 Then
                ' Reapplies the stored index. List2MySelectList has already set it when it fits,
                ' so with 3 items and mSelIndex 2 the selection made there stands.
                If mSelIndex < .Items.Count - 1 Then
                    .SelectedIndex = mSelIndex
                End If
            Else
                初期状態_コントロール全有効化(False, m無視するコントロール)
            End If
        End With

        ' Cleared so that the freshly loaded data is not taken for unsaved edits.
        Me.IsUpdate = False
        bcShow利用者パネル(mFirstCare_共通情報.Selected利用者Key)

        Me.Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    ''' <summary>
    ''' 複写作成かどうか。
    ''' </summary>
    Public Overrides ReadOnly Property Is新規作成時の複写あり As Boolean
        Get
            ' True whenever a combo item is selected. -1 means there is no current record to copy
            ' from.
            Return (Me.画面_DataSelectList.SelectedIndex >= 0)
        End Get
    End Property
    ''' <summary>
    ''' セレクトボックスの選択解除
    ''' </summary>
    Public Overrides Sub 新規作成のデータ複写後の処理()
        ' Setting -1 raises SelectedIndexChanged. The handler then finds no item and loads
        ' nothing, so the copied values stay on screen.
        Me.画面_DataSelectList.SelectedIndex = -1
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Me.PropData
    End Function
    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return Me.画面_クライアントForm
    End Function
    ''' <summary>
    ''' Accepts every record. Subclasses override this to add checks.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        With Me.PropData
        End With

        Return True

    End Function


    ''' <summary>
    ''' Shows the common list while the client form is visible and hides it otherwise. It does
    ''' nothing when no form is supplied.
    ''' </summary>
    Private Sub クライアントForm_最小化(sender As Object, e As EventArgs)
        If Me.画面_クライアントForm Is Nothing Then

        ElseIf Me.画面_クライアントForm.Visible Then
            Me.カテゴリ別共通リスト_通常表示()
        Else
            Me.カテゴリ別共通リスト_非表示()
        End If
    End Sub
    ''' <summary>
    ''' Each call adds another pair of handlers, so call it once, after the form and combo exist.
    ''' </summary>
    Public Overridable Sub AddHandler_Sub()

        AddHandler 画面_クライアントForm.VisibleChanged, AddressOf Me.クライアントForm_最小化

        AddHandler 画面_DataSelectList.SelectedIndexChanged, AddressOf Me.クライアントForm_DataListSelected
    End Sub

    Public Overrides Sub bcShow利用者パネル(PK_Key As String)
        If Me.画面_利用者パネル Is Nothing Then
        Else
            ' Looks up the cached user record and fills the panel, passing Date.MinValue as the
            ' date argument.
            Dim C As cCashRiyosya = mCashManager.Get利用者情報(PK_Key)
            With Me.画面_クライアントForm
                Call Set利用者パネル情報(Me.画面_利用者パネル, C, Date.MinValue)
            End With
        End If
    End Sub
    Public Overrides Sub bc保存成功()
        With Me.PropData
            ' The user list is refreshed only outside a screen switch.
            If Me.mIs画面切替え直前 = False Then
                m利用者リスト.RenewCashAndRiyosyaList(False)
            End If
            ' No selection means a newly created record was just saved, so the whole screen
            ' restarts to list it and select it.
            If 画面_DataSelectList.SelectedIndex = -1 Then
                クライアントForm_Myプログラム開始()
            End If
        End With
    End Sub

    Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)
    End Sub
    Public Overrides Sub bcInitCombo(combo As ComboBox)
        MyBase.bcInitCombo(combo)
    End Sub
    Public Overrides Sub InvokeMakeList(Optional findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "",
                                        Optional key4 As String = "", Optional orderStr As String = "")
        Call List2MySelectList()
    End Sub

    ''' <summary>
    ''' Rebuilds the combo from mViewList. A row is skipped when InvokeMakeListData gives an empty
    ''' 内部キー, and the base version always does, so subclasses must override it. Setting
    ''' SelectedIndex raises the selection handler, which loads that record.
    ''' </summary>
    Public Overridable Sub List2MySelectList()
        With 画面_DataSelectList
            .Text = ""
            .Items.Clear()
            Dim data As cデータ_基本
            For Each data In Me.mViewList
                If Me.InvokeMakeListData(data).内部キー = "" Then
                    Continue For
                End If
                ' InvokeMakeListData runs a second time here, so the item added is a new object
                ' from the one that was checked.
                .Items.Add(Me.InvokeMakeListData(data))
            Next

            If .Items.Count > 0 Then
                ' An out-of-range index falls back to the first item. For example, with 2 items
                ' and mSelIndex 5, SelectedIndex becomes 0.
                If mSelIndex <= .Items.Count - 1 Then
                    .SelectedIndex = mSelIndex
                Else
                    If Me.mViewList.Length Then
                        .SelectedIndex = 0
                    End If
                End If
            End If
        End With
    End Sub

    Public Overridable Function InvokeMakeListData(d As cデータ_基本) As cComboData
        Return New cComboData("", "")
    End Function

    Protected Overridable Sub 印刷処理クラス_ダイアログLoad(sender As Object, e As System.EventArgs)
        MsgBox("Load処理未実装")
    End Sub
    Public Overrides Sub Click_印刷ボタン(sender As Object, e As System.EventArgs)
        ' Screen values are copied into the data first, so the printout includes unsaved edits.
        Me.InvokeScreen2Data()
        Me.InvokePrintData()
    End Sub
    Public Overrides Function InvokePrintData() As Boolean
        Dim isOK As Boolean
        ' Creates the print object, hooks its dialog-load event and prints. Any exception is shown
        ' with its stack trace and returns False.
        Try
            Call Create印刷処理クラスインスタンス()
            AddHandler 印刷処理クラス.Loaded印刷ダイアログ, AddressOf Me.印刷処理クラス_ダイアログLoad
            Call 印刷処理クラス.DoPrint()
            isOK = True
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
            isOK = False
        End Try
        Return isOK
    End Function
    Protected MustOverride Sub Create印刷処理クラスインスタンス()
    Protected MustOverride ReadOnly Property 印刷処理クラス() As I印刷_計画書系_基本


    ''' <summary>
    ''' 利用者一覧が選択され、発生するイベント。
    ''' </summary>
    Public Overridable Sub クライアントForm_DataListSelected(sender As Object, e As EventArgs)
        With Me.画面_クライアントForm
            ' Guards against the re-entry raised when a cancelled change restores the old item.
            If Me.mIsIgnoreEvent Then
                Exit Sub
            End If
            '１．現在書いている記録の保存など、利用者一覧のSelectedIndexが切り代わる前にする処理　（担当）
            Dim isCancel As Boolean = False
            ' Lets the common list save or veto the switch before the new record loads.
            Me.カテゴリ別共通リスト_Clicking(isCancel)
            If isCancel Then
                ' If there is no previous item to restore, a cancelled change carries on and loads
                ' the new selection without calling Load前.
                If Me.mOldObj IsNot Nothing Then
                    Me.mIsIgnoreEvent = True
                    Me.画面_DataSelectList.SelectedItem = Me.mOldObj
                    Me.mIsIgnoreEvent = False
                    Exit Sub
                End If
            Else
                InvokeDataSelectListChanged_Load前()
            End If
            ' Recorded before loading, so a later cancel returns to this item.
            Me.mOldObj = Me.画面_DataSelectList.SelectedItem
            '２．データロード
            Dim c As cComboData = DirectCast(Me.画面_DataSelectList.SelectedItem, cComboData)
            ' Nothing is loaded when the selection was cleared, but Load後 still runs below.
            If c IsNot Nothing Then
                '選択した行を記録
                Me.mSelIndex = Me.画面_DataSelectList.SelectedIndex
                Me.InvokeLoadData(String.Format(Me.mFindKey, c.内部キー))
                'データを画面へ
                Me.InvokeData2Screen()
                '①制御項目でコントロールの有効、無効制御
                Call Me.初期状態_コントロール全有効化(True, Me.m無視するコントロール)
            End If

            '３．データが切り代わった後に行う処理　（サービス計画関連処理）
            InvokeDataSelectListChanged_Load後()
        End With
    End Sub
    Public Overridable Sub InvokeDataSelectListChanged_Load前()

    End Sub
    Public Overridable Sub InvokeDataSelectListChanged_Load後()

    End Sub
    Public Overridable Sub InvokeLoadData(Optional ByVal findStr As String = "")
        ' LoadData gets empty first and third arguments, and the filter built from mFindKey.
        Call Me.PropData.LoadData("", findStr, "")
    End Sub
    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()
    End Sub
    Public Overrides Function InvokeScreen2Data() As Boolean
        If MyBase.InvokeScreen2Data() = False Then
            Return False
        End If
        Return True
    End Function
    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        Dim ResultSave As Boolean
        ' The user-list refresh below follows whether or not the save succeeded. Only the hook
        ' decides.
        ResultSave = MyBase.InvokeSaveData(isNew)
        If Me.InovkeSave利用者リスト更新前(isNew) Then
            利用者リスト更新()
        End If
        Me.Is複写 = False
        Return ResultSave
    End Function

    Public Overridable Function InovkeSave利用者リスト更新前(isNew As Boolean) As Boolean
        ' Subclasses return False to skip the user-list refresh after saving.
        Return True 'デフォルトはTrue
    End Function

    Public Overrides Function InvokeDeleteData() As Boolean
        ' Deletes the row at the combo's current position in mViewList.
        Dim result As Boolean = Me.mViewList(Me.画面_DataSelectList.SelectedIndex).DeleteData("", "")
        If result Then
            利用者リスト更新()
        End If
        Return result
    End Function


    Public Overridable Sub 利用者リスト更新()
        ' The cache is reloaded before the list is refreshed, so the list reads current data.
        Call mCashManager.ReloadCashData(False)
        Call m利用者リスト.RefreshRiyosyaList()
    End Sub

    ''' <summary>
    ''' Returns True to stop the New action. It does so, with a message, when no user is selected.
    ''' </summary>
    Public Overridable Function 新規ボタンClick時_判定() As Boolean
        If mFirstCare_共通情報.Selected利用者Key = "" Then
            MsgBox("利用者が選択されていません。")
            Return True
        End If

        Return False
    End Function
    Public Overrides Sub Click_新規ボタン(sender As System.Object, e As System.EventArgs)
        If 新規ボタンClick時_判定() Then
            Exit Sub
        End If
        Me.Is複写 = False
        Me.mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.該当なし

        ' Unsaved edits go through the save prompt first. That sets mClick保存ボタン_ステータス to
        ' cancelled, succeeded or failed.
        If Me.IsUpdate Then
            Me.Click_保存ボタン(Nothing, Nothing) '保存確認メッセージが表示される
            '保存していない→→ステータスはキャンセル
            '保存成功→→ステータスは保存成功
            '保存失敗→→ステータスは保存失敗
        End If
        ' Continues only after a successful save or when there was nothing to save.
        If Me.mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.保存成功 _
            OrElse Me.mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.該当なし Then
            Dim isNew画面 As Boolean = True
            ' The dialog receives the current record count and the default creation date.
            Dim dlg As New d島村_新規作成_基本Dlg(Me.画面_DataSelectList.Items.Count, Me.date新規作成Dlg_作成日_初期値)
            dlg.固定複写先_FK_計画_基準 = Me.固定複写先_FK_計画_基準
            dlg.CurrentData = Me.PropData
            If dlg.ShowDialog() = DialogResult.OK Then
                Me.NewDate = dlg.新規作成日
                Me.NewK1Data = dlg.新規_計画書1データ
                Me.NewService = dlg.新規サービス種類
                Newひな型Data = dlg.新規ひな型

                If dlg.rdo複写.Checked Then
                    isNew画面 = False
                End If
                Me.Isヘルパーアサインから引継ぎ = dlg.chkヘルパーアサインから引継ぎ.Checked
            Else
                ' Cancelling the dialog is recorded as a failed save and ends the action.
                Me.mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.保存失敗
                Exit Sub
            End If

            If isNew画面 Then
                ' Blank-screen creation: clear the screen, let the subclass fill the data from the
                ' dialog values, display it, then disable New, Save and Delete.
                Call InvokeClearData() '現在表示されている画面をクリアする
                Call Invoke新規作成時DataSet(Me.NewDate, Me.NewK1Data, Me.NewService, Me.Newひな型Data)
                Call InvokeData2Screen()
                Call 初期状態_コントロール全有効化(True, Me.m無視するコントロール)
                Call Me.SetForm新規ボタン(False)
                Call Me.SetForm保存ボタン(False)
                Call Me.SetForm削除ボタン(False)
            Else
                Me.Is複写 = True
                ' Copy creation keeps the displayed values but empties 更新キー, so the next save
                ' stores them as a new record.
                Me.Getデータ_基本.更新キー = ""
                Call 新規作成のデータ複写後の処理()
                Call Me.SetForm新規ボタン(False)
                Call Me.SetForm削除ボタン(False)
            End If
            Call Me.SetForm印刷ボタン(False)

            With 画面_DataSelectList
                .Enabled = False
                ' The combo is locked and deselected until the new record is saved. The selection
                ' handler loads nothing at -1.
                .SelectedIndex = -1
            End With
            If Me.Is複写 Then
                ' A copy counts as unsaved at once, while a blank record goes to 新規作成時の処理.
                Me.IsUpdate = True
            Else
                新規作成時の処理()
            End If
            Me.mSelIndex = 0
            Invoke新規ボタンクリック後の処理()
        End If
    End Sub

    ''' <summary>
    ''' Hook called with the dialog's choices to fill the new record. The base version does nothing.
    ''' </summary>
    Public Overridable Sub Invoke新規作成時DataSet(NewDate As Date, NewK1Data As cデータ_計画書_計画書1, NewService As String, Newひな型 As cデータ_日常業務_日誌_基本)

    End Sub


    ''' <summary>
    ''' サービス計画各モデルの新規ボタンクリック後の個別処理。
    ''' 「c_画面_基本.Format_画面.Click_新規ボタン」の続きの処理をここに記述する。
    ''' </summary>
    Public Overridable Sub Invoke新規ボタンクリック後の処理()

    End Sub

    Public Overridable Sub 新規作成時の処理()

    End Sub
    ''' <summary>
    ''' 削除ボタンクリック時の処理
    ''' </summary>
    Public Overrides Sub Click_削除ボタン(sender As System.Object, e As System.EventArgs)
        Dim rc As Boolean = False
        ' Runs the confirm-and-delete step with "削除" as its label.
        Me.データ保存確認(rc, "削除", False)
        ' If no unsaved edits remain, the screen restarts on the first record.
        If Me.IsUpdate = False Then
            Me.mSelIndex = 0
            クライアントForm_Myプログラム開始()
        End If
    End Sub
    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        Call MyBase.bcカテゴリ別共通リスト_Refresh()
        Call Me.Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    ''' <summary>
    ''' 切り替え前の処理
    ''' </summary>
    ''' <param name="isCancel">切り替えを中止したい場合、Trueをセットする。</param>
    ''' <remarks></remarks>
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        ' The flag brackets the base call so that a save triggered inside it skips the user-list
        ' refresh.
        Me.mIs画面切替え直前 = True

        MyBase.カテゴリ別共通リスト_Clicking(isCancel)

        Me.mIs画面切替え直前 = False
    End Sub

    Private Old_Selected利用者Key As String
    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Riyosya As String)
        ' Empty keys and re-clicks on the current user are ignored. A different user resets the
        ' index, runs the hook and restarts the screen.
        If PK_Riyosya = "" Then
            Exit Sub
        End If
        If Old_Selected利用者Key = PK_Riyosya Then
            Exit Sub
        Else
            Old_Selected利用者Key = PK_Riyosya
            Me.mSelIndex = 0
            Call カテゴリ別共通リスト_Click後_利用者Change()
            クライアントForm_Myプログラム開始()
        End If
    End Sub

    ''' <summary>
    ''' 《オーバーライド用》
    ''' 利用者が選択された時に、割り込んで開始する処理。
    ''' </summary>
    Public Overridable Sub カテゴリ別共通リスト_Click後_利用者Change()

    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function


    Public Function MakeListOfNew(ByVal argTableName As String, _
                               ByVal argSQL検索条件 As String, _
                               ByVal argSQLソート As String) As cデータ_基本()
        ' Builds one new data instance per row returned by SelectAll. Each is filled through
        ' reflection over its fields, and the array grows by one per row, so no rows gives an
        ' empty array.
        Dim MakeList() As cデータ_基本 = {}
        Dim IDX As Integer = 0

        For Each aDB As cAdo In New SelectAll(argTableName, argSQL検索条件, argSQLソート, Nothing)
            Dim aD As cデータ_基本 = Me.Createデータ_基本インスタンス
            ReDim Preserve MakeList(IDX)
            aDB.Load_1レコード(aD, aD.GetType.GetFields)

            MakeList(IDX) = aD
            IDX += 1
        Next

        Return MakeList
    End Function
    Public Function GetSelectedIndexOf作成リストBy前回作成時データ() As Integer
        ' Linear search for the row whose 更新キー matches. With an empty key or no match, the
        ' function ends without a Return and yields the Integer default 0.
        If Me.前回作成時データ_更新キー <> "" Then
            For I As Integer = 0 To Me.mViewList.Length - 1
                If Me.mViewList(I).更新キー = Me.前回作成時データ_更新キー Then
                    Return I
                End If
            Next
        End If
    End Function
    Protected Overridable Property 前回作成時データ_更新キー As String


    ''' <summary>
    ''' リストアップするSQL文をクエリーで作成する
    ''' </summary>
    ''' <param name="argData"></param>
    ''' <remarks></remarks>
    Protected Sub makeViewList居宅サービス計画_4_5_6(ByVal argData As Abstractデータ_サービス計画_居宅サービス計画_4_5_6, _
                                                ByRef 関連計画書1データリスト() As cデータ_計画書_計画書1, _
                                                ByVal tableName As String, _
                                                ByVal sql_OrderBy As String)
        ' Fills mViewList from the left-join query, then lets each row fetch its related plan data
        ' from the list passed in by reference.
        Me.mViewList = Abstractデータ_サービス計画_居宅サービス計画_4_5_6.getViewListLeftJoin居宅サービス計画書1( _
                                                      argData, _
                                                      tableName, _
                                                      sql_OrderBy)

        For Each D As Abstractデータ_サービス計画_居宅サービス計画_4_5_6 In Me.mViewList
            D.Get関連計画書1_Is小規模多機能作成(関連計画書1データリスト)
        Next
    End Sub


End Class
