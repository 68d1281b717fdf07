' Lists, loads, edits, creates, prints and deletes day-care plan records (通所介護計画書) for the user
' picked in the shared user list, and keeps summary fields on the user master row in step with
' them. Records come from mViewList, which the concrete screen fills, for example with
' MakeListOfNew. List2MySelectList turns them into combo entries. A selection change then goes
' through クライアントForm_DataListSelected: it builds a filter from mFindKey, calls InvokeLoadData and
' pushes the record to the screen. AddHandler_Sub must run before selections can load anything.
' mSelIndex, mOldObj, mIsIgnoreEvent, Is複写 and IsUpdate carry the state between these steps.
Imports FCLib

Partial Public MustInherit Class Abstract画面_基本_H27通書介護計画書関連
    Inherits c画面_基本

    ''' <summary>
    ''' Source records for the combo, walked by List2MySelectList and searched by
    ''' GetSelectedIndexOf作成リストBy前回作成時データ; For Each and Length both need it to be an array, even an
    ''' empty one, before the list is built.
    ''' </summary>
    Public mViewList() As cデータ_基本
    Public m無視するコントロール() As Control 'クライアントフォームControl
    ''' <summary>
    ''' The {0} placeholder receives the 内部キー of the selected combo entry, and the result is passed
    ''' to LoadData as the search filter.
    ''' </summary>
    Public mFindKey As String = "[PK_通所介護計画書] = '{0}'" '検索キー
    ''' <summary>
    ''' Combo position to restore when the list is rebuilt; it is set on each loaded selection and
    ''' reset to 0 on a new record, a delete or a change of user.
    ''' </summary>
    Public mSelIndex As Integer = 0
    Public mSelIndex_機能訓練 As Integer = 0
    Public Is複写 As Boolean = False
    Public date新規作成Dlg_作成日_初期値 As Date
    Public IsCopy機能訓練計画書 As Boolean = False
    Public MustOverride ReadOnly Property 画面_クライアントForm() As Windows.Forms.Form

    ''' <summary>
    ''' True only while カテゴリ別共通リスト_Clicking runs its base call; bc保存成功 skips the user list reload
    ''' during that window.
    ''' </summary>
    Private mIs画面切替え直前 As Boolean = False
    ''' <summary>
    ''' Last accepted combo entry, used to put the selection back when the switch is cancelled.
    ''' </summary>
    Private mOldObj As FCLib.cComboData
    ''' <summary>
    ''' Set while the selection is being restored, so that the SelectedIndexChanged event raised by
    ''' that restore does nothing.
    ''' </summary>
    Private mIsIgnoreEvent As Boolean
    Public NewDate As Date = Now()
    '新規作成 Dlg_作成日

    Public MustOverride ReadOnly Property 画面_利用者パネル() As My利用者パネル
    Public MustOverride ReadOnly Property PropData() As cデータ_基本
    Public MustOverride ReadOnly Property 画面_DataSelectList() As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Reorders the user list before the screen is used.
    ''' </summary>
    Public Sub New()
        '利用者リスト更新
        m利用者リスト.s_利用者リスト作成日順再表示_サービス計画()
    End Sub
    ''' <summary>
    ''' Restarts the screen for the current user. It clears the data, enables the inputs only when a
    ''' user is selected, rebuilds the combo and sets the new button. The combo rebuild may already
    ''' select an entry and, once AddHandler_Sub has run, load that record. It then resets IsUpdate,
    ''' shows the user panel and recolours the common list.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        'データクリア
        InvokeClearData()

        '初期状態 入力項目全無効化、検索条件有効化
        InvokeEnabledControls(PropData.ItemList, Selected利用者Key <> "")

        'リスト作成
        InvokeMakeList()

        'ボタン活性制御
        SetForm新規ボタン(Selected利用者Key <> "")

        'コンボの選択位置復元
        With 画面_DataSelectList
            ' An empty combo stays disabled, and the input controls, apart from m無視するコントロール, get
            ' the initial-state call with False instead of a loaded record.
            .Enabled = (.Items.Count > 0)
            If .Items.Count > 0 Then
                If mSelIndex < .Items.Count - 1 Then
                    .SelectedIndex = mSelIndex
                End If
            Else
                '初期状態 コントロール全有効化
                MyBase.初期状態_コントロール全有効化(False, m無視するコントロール)
            End If
        End With
        '更新可能フラグ初期化
        IsUpdate = False

        '利用者パネル表示
        bcShow利用者パネル(Selected利用者Key)

        'リスト色付け
        Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    ''' <summary>
    ''' Copying on a new record is offered only while a combo entry is selected; 新規作成のデータ複写後の処理 then
    ''' clears the selection so the screen no longer points at the source record.
    ''' </summary>
    Public Overrides ReadOnly Property Is新規作成時の複写あり() As Boolean
        Get
            Return 画面_DataSelectList.SelectedIndex >= 0
        End Get
    End Property
    Public Overrides Sub 新規作成のデータ複写後の処理()
        画面_DataSelectList.SelectedIndex = -1
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return PropData
    End Function

    Public Overrides Function Getフォーム_クライアント() As Windows.Forms.Form
        Return 画面_クライアントForm
    End Function

    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        'データチェック

        Dim data = PropData
        data = Nothing

        Return True
    End Function

    ''' <summary>
    ''' Handles VisibleChanged, so the common list is shown or hidden together with the client form.
    ''' </summary>
    Private Sub クライアントForm_最小化(sender As Object, e As EventArgs)
        If 画面_クライアントForm Is Nothing Then Exit Sub
        If 画面_クライアントForm.Visible Then
            'アクティベートされない場合
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub
    ''' <summary>
    ''' Wires both events; without this call, picking a combo entry never loads a record.
    ''' </summary>
    Public Overridable Sub AddHandler_Sub()
        AddHandler 画面_クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化
        AddHandler 画面_DataSelectList.SelectedIndexChanged, AddressOf クライアントForm_DataListSelected
    End Sub

    ''' <summary>
    ''' Reads the user's cached details and draws them on the panel, passing DateTime.MinValue as
    ''' the date.
    ''' </summary>
    Public Overrides Sub bcShow利用者パネル(PK_Key As String)
        If 画面_利用者パネル Is Nothing Then Exit Sub
        Dim cashData As cCashRiyosya = mCashManager.Get利用者情報(PK_Key)
        With 画面_クライアントForm
            m利用者パネル情報.Set利用者パネル情報(画面_利用者パネル, cashData, DateTime.MinValue)
        End With
    End Sub
    ''' <summary>
    ''' After a save, reloads the user list unless a screen switch is in progress. With no combo
    ''' entry selected, as after saving a new record, it restarts the screen so the saved record
    ''' appears in the list.
    ''' </summary>
    Public Overrides Sub bc保存成功()
        Dim data = PropData
        If Not mIs画面切替え直前 Then
            m利用者リスト.RenewCashAndRiyosyaList(False)
        End If

        If 画面_DataSelectList.SelectedIndex = -1 Then
            クライアントForm_Myプログラム開始()
        End If
        data = Nothing
    End Sub
    Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)
    End Sub
    Public Overrides Sub bcInitCombo(combo As ComboBox)
        MyBase.bcInitCombo(combo)
    End Sub
    Public Overrides Sub InvokeMakeList(Optional findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")
        List2MySelectList()
    End Sub
    ''' <summary>
    ''' Rebuilds the combo from mViewList and skips entries whose key is empty. The base
    ''' InvokeMakeListData always returns an empty key, so the base class lists nothing until a
    ''' screen overrides it. Example of the index fallback: with 3 entries, an mSelIndex of 2
    ''' selects entry 2, while an mSelIndex of 5 selects entry 0.
    ''' </summary>
    Public Overridable Sub List2MySelectList()
        Dim data As cデータ_基本

        With 画面_DataSelectList 'cbo複数計画対応_機能訓練ケアプラン_データ選択
            .Text = ""
            .Items.Clear()
            For Each data In mViewList
                If InvokeMakeListData(data).内部キー = "" Then Continue For   '仮登録

                .Items.Add(InvokeMakeListData(data))
            Next

            If .Items.Count > 0 Then
                ' Falls back to the first entry when the saved index is past the end of the list.
                If mSelIndex <= .Items.Count - 1 Then
                    .SelectedIndex = mSelIndex
                Else
                    If mViewList.Length <> 0 Then
                        .SelectedIndex = 0
                    End If
                End If
            End If
        End With

    End Sub
    ''' <summary>
    ''' Converts a record into a combo entry; override it to supply the display text and the 内部キー.
    ''' </summary>
    Public Overridable Function InvokeMakeListData(d As cデータ_基本) As FCLib.cComboData
        Return New FCLib.cComboData("", "")
    End Function
    Protected Overridable Sub 印刷処理クラス_ダイアログLoad(sender As Object, e As EventArgs)
        MsgBox("Load処理未実装")
    End Sub

    ''' <summary>
    ''' Copies the screen into the data first, so the printout includes edits that are not yet
    ''' saved.
    ''' </summary>
    Public Overrides Sub Click_印刷ボタン(sender As Object, e As EventArgs)
        InvokeScreen2Data()

        InvokePrintData()
    End Sub
    ''' <summary>
    ''' The concrete screen creates the print object, the dialog-load handler is attached, and
    ''' DoPrint runs. Any exception is shown with its stack trace and turned into False.
    ''' </summary>
    Public Overrides Function InvokePrintData() As Boolean

        Try
            Create印刷処理クラスインスタンス()


            AddHandler Me.印刷処理クラス.Loaded印刷ダイアログ, AddressOf 印刷処理クラス_ダイアログLoad

            Me.印刷処理クラス.DoPrint()


            Return True
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace)
            Return False
        End Try
    End Function
    Protected MustOverride Sub Create印刷処理クラスインスタンス()

    Protected MustOverride ReadOnly Property 印刷処理クラス() As I印刷_計画書系_基本

    ''' <summary>
    ''' Runs the common-list clicking hook, which may cancel the switch. On a cancel with a previous
    ''' entry, it puts that entry back under mIsIgnoreEvent and stops. On a cancel with no previous
    ''' entry, it goes on and loads the new one. Without a cancel, it runs the pre-load hook. It
    ''' then remembers the entry, loads the record by key, shows it and enables the controls.
    ''' </summary>
    Public Overridable Sub クライアントForm_DataListSelected(sender As Object, e As EventArgs)
        With 画面_クライアントForm
            If mIsIgnoreEvent Then Exit Sub

            Dim cancel As Boolean = False

            カテゴリ別共通リスト_Clicking(cancel)

            If cancel Then
                If mOldObj IsNot Nothing Then
                    mIsIgnoreEvent = True
                    画面_DataSelectList.SelectedItem = mOldObj
                    mIsIgnoreEvent = False
                    Exit Sub
                End If
            Else
                InvokeDataSelectListChanged_Load前()
            End If

            mOldObj = CType(画面_DataSelectList.SelectedItem, FCLib.cComboData)

            Dim data As FCLib.cComboData = CType(画面_DataSelectList.SelectedItem, FCLib.cComboData)


            ' SelectedItem is Nothing after the selection is cleared, as the new button does, so
            ' nothing is loaded.
            If data Is Nothing Then
            Else
                mSelIndex = 画面_DataSelectList.SelectedIndex

                ' Example: an entry whose 内部キー is 12_3 gives the filter [PK_通所介護計画書] = '12_3'.
                InvokeLoadData(String.Format(mFindKey, data.内部キー))

                InvokeData2Screen()

                '初期状態 コントロール全有効化
                MyBase.初期状態_コントロール全有効化(True, m無視するコントロール)

            End If
        End With

    End Sub
    Public Overridable Sub InvokeDataSelectListChanged_Load前()
    End Sub
    ''' <summary>
    ''' Loads PropData using only the filter; the first and third arguments are empty.
    ''' </summary>
    Overridable Sub InvokeLoadData(Optional findStr As String = "")

        'データセット
        PropData.LoadData("", findStr, "")
    End Sub
    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()

    End Sub
    Public Overrides Sub InvokeData2ScreenForH27評価(isDisp As Boolean)
        MyBase.InvokeData2ScreenForH27評価(isDisp)
    End Sub

    Overrides Function InvokeScreen2Data() As Boolean
        If Not MyBase.InvokeScreen2Data() Then Return False

        Return True
    End Function
    ''' <summary>
    ''' データ保存時の処理
    ''' </summary>
    ''' <remarks>保存時は、コレを呼ぶ</remarks>
    Overrides Function InvokeSaveData(isNew As Boolean) As Boolean

        ' The user list reload depends only on the hook, not on whether the base save succeeded.
        ' Is複写 is cleared after every save attempt.
        Dim ret As Boolean = MyBase.InvokeSaveData(isNew)
        If InovkeSave利用者リスト更新前(isNew) Then
            利用者リスト更新()
        End If
        Is複写 = False

        Return ret
    End Function
    ''' <summary>
    ''' Hook for screens; returning False skips the user list reload after a save.
    ''' </summary>
    Public Overridable Function InovkeSave利用者リスト更新前(isNew As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' The user list is reloaded only when the delete reports success.
    ''' </summary>
    Public Overrides Function InvokeDeleteData() As Boolean

        Dim ret = PropData.DeleteData("", "")

        If ret Then
            '利用者リスト更新
            利用者リスト更新()
        End If

        Return ret
    End Function
    ''' <summary>
    ''' The cache is reloaded before the list refresh, so the list reads fresh data.
    ''' </summary>
    Public Overridable Sub 利用者リスト更新()
        mCashManager.ReloadCashData(False)
        m利用者リスト.RefreshRiyosyaList()
    End Sub
    ''' <summary>
    ''' Returns True to abort the new-record flow; the base version aborts when no user is selected.
    ''' </summary>
    Public Overridable Function 新規ボタンClick時_判定() As Boolean

        If Selected利用者Key = "" Then
            MsgBox("利用者が選択されていません。")
            Return True
        End If
        Return False
    End Function
    Public Overrides Sub Click_新規ボタン(sender As Object, e As EventArgs)

        If 新規ボタンClick時_判定() Then Exit Sub   '独自判定

        Me.Is複写 = False
        ' Preset to success, so when nothing is pending and no save runs, the status check below
        ' still passes.
        mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.イベント保存成功

        If IsUpdate Then
            Click_保存ボタン(Nothing, Nothing)
        End If

        ' Continues only when the pending save succeeded or there was nothing to save.
        If Me.mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.イベント保存成功 OrElse
           Me.mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.保存対象なし Then
            '確認ダイアログ
            Dim FRM As d新規作成_H27基本Dlg
            Dim FLG As Boolean = True
            ' The dialog receives the current number of records and the initial creation date;
            ' cancelling it marks the status as failed and stops.
            FRM = New d新規作成_H27基本Dlg(画面_DataSelectList.Items.Count,
                                          Me.date新規作成Dlg_作成日_初期値)
            If FRM.ShowDialog() = Windows.Forms.DialogResult.OK Then
                NewDate = FRM.新規作成日
                ' RadioButton2 selects the copy path (FLG = False); otherwise a blank record is
                ' created.
                If FRM.RadioButton2.Checked = True Then FLG = False
                IsCopy機能訓練計画書 = FRM.chkH27複写する.Checked

            Else
                mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.イベント保存失敗
                Exit Sub
            End If

            ' Blank path: clears the data, lets the screen fill defaults for the new date, and
            ' disables new, save and delete until editing starts.
            If FLG = True Then
                'データクリア
                InvokeClearData()

                Invoke新規作成時DataSet(NewDate)

                初期状態_コントロール全有効化(True, m無視するコントロール)

                SetForm新規ボタン(False)
                SetForm保存ボタン(False)
                SetForm削除ボタン(False)


            Else
                ' Copy path: keeps the loaded data on screen, clears its 更新キー so it no longer
                ' carries the source record's key, and lets the screen apply the new date. Save
                ' stays enabled.
                Me.Is複写 = True
                Me.Getデータ_基本().更新キー = ""
                Me.新規作成のデータ複写後の処理()
                Me.データ複写後の処理_H27計画書(NewDate)

                SetForm新規ボタン(False)
                SetForm削除ボタン(False)
            End If

            ' Both paths disable printing and the combo, and clear the selection; the resulting
            ' selection event finds no item and loads nothing.
            SetForm印刷ボタン(False)
            画面_DataSelectList.Enabled = False
            画面_DataSelectList.SelectedIndex = -1


            ' A copy counts as unsaved at once. The base Invoke新規ボタンクリック後の処理 also sets IsUpdate to
            ' True after the blank path, unless a screen overrides it.
            If Is複写 Then
                IsUpdate = True
            Else
                新規作成時の処理()
                IsUpdate = False
            End If

            mSelIndex = 0

            Invoke新規ボタンクリック後の処理()

        End If
    End Sub
    Public Overridable Sub Invoke新規作成時DataSet(NewDate As Date)
    End Sub
    Public Overridable Sub Invoke新規ボタンクリック後の処理()
        IsUpdate = True
    End Sub
    Public Overridable Sub 新規作成時の処理()
    End Sub
    ''' <summary>
    ''' Runs the save confirmation in delete mode. If nothing is left pending afterwards, the screen
    ''' restarts at the first entry.
    ''' </summary>
    Public Overrides Sub Click_削除ボタン(sender As Object, e As EventArgs)
        Dim isCancel As Boolean = False '処理成功/失敗をキャンセル

        データ保存確認(isCancel, "削除", False)

        If IsUpdate = False Then
            mSelIndex = 0
            クライアントForm_Myプログラム開始()
        End If
    End Sub
    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        MyBase.bcカテゴリ別共通リスト_Refresh()
        Notifyカテゴリ別共通リスト_Refresh()
    End Sub
    ''' <summary>
    ''' Marks the switch window around the base call so that bc保存成功 can tell a save triggered by the
    ''' switch.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        mIs画面切替え直前 = True
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        mIs画面切替え直前 = False
    End Sub
    ''' <summary>
    ''' User key last loaded through the common list; clicks on the same user do not reload the
    ''' screen.
    ''' </summary>
    Private Old_Selected利用者Key As String
    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Riyosya As String)
        If PK_Riyosya = "" Then Exit Sub 'ここに入った場合、例外とする
        If Old_Selected利用者Key <> PK_Riyosya Then
            Old_Selected利用者Key = PK_Riyosya
            mSelIndex = 0

            カテゴリ別共通リスト_Click後_利用者Change()

            クライアントForm_Myプログラム開始()
        End If
    End Sub
    Public Overridable Sub カテゴリ別共通リスト_Click後_利用者Change()
    End Sub
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function
    ''' <summary>A new, empty instance of the screen's record class; MakeListOfNew loads the list into such instances.</summary>
    Protected MustOverride Function Createデータ_基本インスタンス() As cデータ_基本

    ''' <summary>Called after a record was copied into a new one with the new creation date; a screen that keeps the date in its record sets it here.</summary>
    Public Overridable Sub データ複写後の処理_H27計画書(ByVal NewDate As Date)
    End Sub

    ''' <summary>
    ''' Loads each row of the query into a fresh record instance through that record's fields. The
    ''' array grows by one per row, so an empty result gives a zero-length array that is still
    ''' usable as mViewList.
    ''' </summary>
    Public Function MakeListOfNew(argTableName As String, argSQL検索条件 As String, argSQLソート As String) As cデータ_基本()

        Dim listOfNew(-1) As cデータ_基本
        Dim listCount As Integer = 0
        For Each ad In New SelectAll(argTableName, argSQL検索条件, argSQLソート, Nothing)
            Dim xmData As cデータ_基本 = Createデータ_基本インスタンス()
            ReDim Preserve listOfNew(listCount)
            ad.Load_1レコード(xmData, xmData.GetType.GetFields)
            listOfNew(listCount) = xmData
            listCount += 1
        Next

        Return listOfNew
    End Function

    ''' <summary>
    ''' Index of the record whose 更新キー matches the previous one; it is 0 when the key is empty or no
    ''' record matches.
    ''' </summary>
    Public Function GetSelectedIndexOf作成リストBy前回作成時データ() As Integer
        Dim selIndex As Integer
        If 前回作成時データ_更新キー <> "" Then
            For i As Integer = 0 To mViewList.Length - 1
                If mViewList(i).更新キー = 前回作成時データ_更新キー Then
                    selIndex = i
                    Exit For
                End If
            Next
        End If
        Return selIndex
    End Function
    Protected Overridable Property 前回作成時データ_更新キー As String

    ''' <summary>
    ''' Returns the default Date when the user has no undeleted plan; otherwise returns the latest
    ''' creation date.
    ''' </summary>
    Public Function Get通所介護計画書_前回作成日(adoObj As cAdo, pFK_利用者 As String) As Date
        Dim cnt As Integer
        Dim rtnDate As Date = Nothing
        cnt = adoObj.GetRs_SelectCount(cデータ_提供サービス計画書_H27通所介護計画書.TBL_NAME,
                                       $"FK_利用者 = '{Replace(pFK_利用者, "'", "''")}' AND レコード削除情報 IS NULL", "", False)
        If cnt > 0 Then
            rtnDate = Get最新作成日(adoObj, pFK_利用者)
        End If
        Return rtnDate
    End Function

    ''' <summary>
    ''' Takes the maximum 作成日 over undeleted plans and parses it only when the returned text is not
    ''' empty. Apostrophes in the key are doubled, as in the other queries here.
    ''' </summary>
    Private Function Get最新作成日(adoObj As cAdo, pFK_利用者 As String) As Date
        Dim rtnDate As Date = Nothing
        Dim strDate As String
        Dim selQuery As String
        selQuery = "SELECT MAX([作成日]) AS [LATEST] " &
                    "FROM " & cデータ_提供サービス計画書_H27通所介護計画書.TBL_NAME &
                    " WHERE [レコード削除情報] Is NULL AND " &
                    $"FK_利用者 = '{Replace(pFK_利用者, "'", "''")}'"
        adoObj.GetRs(selQuery)
        strDate = adoObj.GetString("LATEST")
        If strDate <> "" Then
            rtnDate = DateJp.Parse(strDate)
        End If
        Return rtnDate
    End Function
    ''' <summary>
    ''' True when at least one undeleted function-training plan refers to the given plan key.
    ''' </summary>
    Public Function IsExists機能訓練計画書(p通所介護計画書 As String) As Boolean
        Dim cnt As Integer
        Dim rtnFlg As Boolean = False
        Dim adoObj As cAdo
        adoObj = fc.AdoObj_Seq
        cnt = adoObj.GetRs_SelectCount(cデータ_提供サービス計画_H27機能訓練計画01_基本.TBL_NAME,
                                       $"FK_通所介護計画書 = '{Replace(p通所介護計画書, "'", "''")}' AND レコード削除情報 IS NULL", "", False)
        If cnt > 0 Then
            rtnFlg = True
        End If
        Return rtnFlg
    End Function
    ''' <summary>
    ''' Re-reads seven columns of the stored plan, one query per column, into the record before
    ''' printing.
    ''' </summary>
    Public Function SetPrintData_通所介護(pmData As cデータ_提供サービス計画書_H27通所介護計画書) As cデータ_提供サービス計画書_H27通所介護計画書
        Dim adoObj As cAdo
        adoObj = fc.AdoObj_Seq
        pmData.計画作成者 = Get通所介護計画書H27_01_基本_カラム指定(adoObj, "計画作成者", pmData.PK_通所介護計画書)
        pmData.特記事項 = Get通所介護計画書H27_01_基本_カラム指定(adoObj, "特記事項", pmData.PK_通所介護計画書)
        pmData.障害老人の日常生活自立度 = Get通所介護計画書H27_01_基本_カラム指定(adoObj, "障害老人の日常生活自立度", pmData.PK_通所介護計画書)
        pmData.認知症老人の日常生活自立度 = Get通所介護計画書H27_01_基本_カラム指定(adoObj, "認知症老人の日常生活自立度", pmData.PK_通所介護計画書)
        pmData.要介護度 = Get通所介護計画書H27_01_基本_カラム指定(adoObj, "要介護度", pmData.PK_通所介護計画書)
        pmData.介護支援専門員名称 = Get通所介護計画書H27_01_基本_カラム指定(adoObj, "介護支援専門員名称", pmData.PK_通所介護計画書)
        pmData.FK_介護支援事業所 = Get通所介護計画書H27_01_基本_カラム指定(adoObj, "FK_介護支援事業所", pmData.PK_通所介護計画書)

        Return pmData
    End Function
    ''' <summary>
    ''' Reads a single named column of the plan with the given primary key, as text.
    ''' </summary>
    Public Function Get通所介護計画書H27_01_基本_カラム指定(adoObj As cAdo, カラム名 As String, PK_通所介護計画書 As String) As String
        Dim rStr As String = String.Empty
        adoObj.GetRs($"SELECT [{カラム名}] FROM [{cデータ_提供サービス計画書_H27通所介護計画書.TBL_NAME}] WHERE [PK_通所介護計画書] = '{Replace(PK_通所介護計画書, "'", "''")}'")
        rStr = adoObj.GetString(カラム名)

        Return rStr
    End Function
    ''' <summary>
    ''' Writes the plan's date, number and short-term goal dates to the user master row. A lock
    ''' passed in stays with the caller; otherwise this method takes one and releases it itself. A
    ''' null 作成日 writes MinValue sentinels instead. A missing user row writes nothing.
    ''' </summary>
    Public Sub 利用者個人_H27計画書作成日_update(FK_利用者 As String, mData As cデータ_提供サービス計画書_H27通所介護計画書, Optional iLockedAdo As FCLib.cAdo = Nothing)
        'ADO取得
        Dim ado As FCLib.cAdo
        Dim tmpDate As Date = Nothing
        Dim tmpInt As Integer = 0
        Dim tmpS As String = ""
        Dim tmpStartDate As Date = Nothing
        Dim tmpEndDate As Date = Nothing

        ado = iLockedAdo
        If ado Is Nothing Then ado = FCLib.mLock.LockDB(FCLib.en.LOCK_TYPE.READ_ONLY)

        tmpDate = mData.作成日
        tmpInt = mData.計画書番号
        '★2020/09/18_短期目標の更新処理がなかった為追加
        tmpStartDate = mData.短期目標_設定日
        tmpEndDate = mData.短期目標_達成予定日
        '★
        If FCLib.mAdo.isNullDate(tmpDate) Then
            ado.GetRs_Update("M_利用者_個人", $"[PK_利用者] = '{Replace(FK_利用者, "'", "''")}'")
            If ado.EOF Then
                If iLockedAdo Is Nothing Then FCLib.mLock.UnLockDB(ado, "", DateTime.MinValue)
                Exit Sub
            End If
            ado.SetDate("H27_通所介護計画書_最新作成日", DateTime.MinValue)
            ado.SetInt("H27_通所介護計画書_最新作成番号", Integer.MinValue)
            ado.SetDate("H27_通所介護計画書_短期目標設定日", DateTime.MinValue)
            ado.SetDate("H27_通所介護計画書_短期目標達成予定日", DateTime.MinValue)
            ado.Update()
            If iLockedAdo Is Nothing Then FCLib.mLock.UnLockDB(ado, "", DateTime.MinValue)
        Else
            ado.GetRs_Update("M_利用者_個人", $"[PK_利用者] = '{Replace(FK_利用者, "'", "''")}'")
            If ado.EOF = False Then
                ado.SetDate("H27_通所介護計画書_最新作成日", tmpDate)
                ado.SetInt("H27_通所介護計画書_最新作成番号", tmpInt)
                '★2020/09/18_短期目標の更新処理がなかった為追加
                ado.SetDate("H27_通所介護計画書_短期目標設定日", tmpStartDate)
                ado.SetDate("H27_通所介護計画書_短期目標達成予定日", tmpEndDate)
                '★
                ado.Update()
            End If
            If iLockedAdo Is Nothing Then FCLib.mLock.UnLockDB(ado, "", DateTime.MinValue)
        End If

    End Sub
    ''' <summary>
    ''' Copies the re-evaluation date and number of the newest plan to the user master row; with no
    ''' plan, it writes the default date and 0. It always takes and releases its own lock.
    ''' </summary>
    Public Sub 利用者個人_H27計画書作成日_update_評価(FK_利用者 As String)
        'ADO取得
        Dim ado As FCLib.cAdo
        Dim data As FCLib.cAdo = GetDataRow_T_サービス計画_提供_通所介護計画書H27_01_基本(FK_利用者)
        Dim tmpDate As Date = Nothing
        Dim tmpInt As Integer = 0

        If data.EOF = False Then
            tmpDate = data.GetDate("再評価日")
            tmpInt = data.GetInt("計画書番号")
        End If

        ado = Nothing
        If ado Is Nothing Then ado = FCLib.mLock.LockDB(FCLib.en.LOCK_TYPE.READ_ONLY)
        ado.GetRs_Update("M_利用者_個人", $"[PK_利用者] = '{Replace(FK_利用者, "'", "''")}'")
        If ado.EOF Then
            FCLib.mLock.UnLockDB(ado, "", DateTime.MinValue)
            Exit Sub
        End If
        ado.SetDate("H27_通所介護計画書_最新評価日", tmpDate)
        ado.SetInt("H27_通所介護計画書_最新評価番号", tmpInt)
        ado.Update()
        FCLib.mLock.UnLockDB(ado, "", DateTime.MinValue)
    End Sub
    ''' <summary>
    ''' Builds the values for 利用者個人_H27計画書作成日_update. Example: if the latest 作成日 has plans numbered
    ''' 2 and 3, number 3 is chosen and its goal dates are read. With no plan, the date stays at its
    ''' default, so that update clears the fields.
    ''' </summary>
    Public Function Get更新用利用者データ_通所介護計画書(FK_利用者 As String) As cデータ_提供サービス計画書_H27通所介護計画書
        Dim rData As New cデータ_提供サービス計画書_H27通所介護計画書
        Dim adoObj As cAdo
        adoObj = FCLib.fc.AdoObj_Seq
        Dim tmpDate As Date = Nothing
        Dim tmpInt As Integer = Integer.MinValue
        Dim tmpS As String = ""
        Dim tmpStartDate As Date = Nothing
        Dim tmpEndDate As Date = Nothing
        tmpDate = Get最新作成日(adoObj, FK_利用者)
        If FCLib.mAdo.isNullDate(tmpDate) = False Then
            adoObj.GetRs($"SELECT MAX([計画書番号]) As [MAX] FROM [{ cデータ_提供サービス計画書_H27通所介護計画書.TBL_NAME()}] WHERE [FK_利用者] = '{Replace(FK_利用者, "'", "''")}' AND [作成日] = '{tmpDate}' AND [レコード削除情報] Is NULL")
            tmpS = adoObj.GetString("MAX")
            If tmpS <> "" Then
                tmpInt = Integer.Parse(tmpS)
            End If
            adoObj.GetRs($"SELECT [短期目標_設定日] AS [STARTDATE], [短期目標_達成予定日] AS [ENDDATE] FROM [{cデータ_提供サービス計画書_H27通所介護計画書.TBL_NAME()}] WHERE [レコード削除情報] Is NULL AND [FK_利用者] = '{Replace(FK_利用者, "'", "''")}' AND [計画書番号] = '{tmpInt}'")
            tmpS = adoObj.GetString("STARTDATE")
            If tmpS <> "" Then
                tmpStartDate = DateJp.Parse(tmpS)
            End If
            tmpS = adoObj.GetString("ENDDATE")
            If tmpS <> "" Then
                tmpEndDate = DateJp.Parse(tmpS)
            End If
        End If
        rData.作成日 = tmpDate
        rData.計画書番号 = tmpInt
        '★2020/09/18_短期目標の作成部分が行われておらず、利用者の個人物で追加されていない為追加
        rData.短期目標_設定日 = tmpStartDate
        rData.短期目標_達成予定日 = tmpEndDate
        '★


        Return rData
    End Function
    ''' <summary>
    ''' Picks the newest plan by the integer before the first underscore of its key, so 12_1 ranks
    ''' above 9_5. The cAdo is returned positioned on that row, and it is at EOF when the user has
    ''' none.
    ''' </summary>
    Public Function GetDataRow_T_サービス計画_提供_通所介護計画書H27_01_基本(P_FK_利用者 As String) As cAdo
        Dim adoObj As cAdo
        adoObj = FCLib.fc.AdoObj_Seq

        adoObj.GetRs($"SELECT TOP 1 * FROM [{cデータ_提供サービス計画書_H27通所介護計画書.TBL_NAME()}] WHERE [FK_利用者] = '{Replace(P_FK_利用者, "'", "''")}' AND [レコード削除情報] Is NULL ORDER BY CAST(SUBSTRING([PK_通所介護計画書], 1, CHARINDEX('_', [PK_通所介護計画書]) - 1) AS int) DESC")
        Return adoObj
    End Function
End Class
