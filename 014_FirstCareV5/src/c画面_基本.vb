Imports FCLib

''' <summary>
''' Base of every screen controller. A screen makes its form (Getフォーム_クライアント) and its data
''' (Getデータ_基本); Run shows the form, keeps the side list in step through the
''' カテゴリ別共通リスト_* calls and asks the screen before it leaves it (カテゴリ別共通リスト_Clicking).
''' New, save, delete and print run through Click_*ボタン, which call the Invoke* steps a screen
''' may override. Controls whose Tag names a DB field become the items of the data class
''' (CreateControlList); buttons tagged 新規/保存/削除/印刷 are wired to the Click_*ボタン routines.
''' </summary>
Partial Public MustInherit Class c画面_基本

#Region "状態"
    ''' <summary>
    ''' True while the screen holds changes that are not saved yet; a change enables 保存 (the
    ''' screens grey it out on 新規 until the first edit).
    ''' </summary>
    Private mIsUpdate As Boolean
    Public Overridable Property IsUpdate() As Boolean
        Get
            Return mIsUpdate
        End Get
        Set(ByVal value As Boolean)
            mIsUpdate = value
            If value Then SetForm保存ボタン(True)
        End Set
    End Property

    ''' <summary>
    ''' Set by the page buttons and the frame while they ask the screen to let go of the user.
    ''' </summary>
    Public Property Is他の画面へ移ろうとしているとき As Boolean

    ''' <summary>
    ''' True when this screen was opened from a modal dialog, so Run leaves the frame enabled.
    ''' </summary>
    Public Property モーダルダイアログから起動 As Boolean

    ''' <summary>
    ''' True while data is being shown on the form; value-change events then do not mark the
    ''' screen as edited.
    ''' </summary>
    Public IsData2Screen処理中 As Boolean

    ''' <summary>
    ''' True between Click_新規ボタン and the next successful save or selection. A record with no
    ''' 更新キー (a new or copied one, as the screens' own 新規 routines leave it) saves as new too.
    ''' </summary>
    Protected Property Is新規作成中 As Boolean

    ''' <summary>
    ''' Outcome of the last Click_保存ボタン (and of the new-record dialog below).
    ''' </summary>
    Protected mClick保存ボタン_ステータス As en.保存ボタン_ステータス
    Protected m新規作成ダイアログ_Closeステータス As en.保存ボタン_ステータス

    ''' <summary>
    ''' Buttons found by CreateControlList through their Tag (新規/保存/削除/印刷).
    ''' </summary>
    Private mCommandButtons As New Dictionary(Of String, List(Of Control))
    ''' <summary>
    ''' The form's 新規/保存/削除/印刷 buttons: the first of each tag CreateControlList finds; a screen may
    ''' set its own.
    ''' </summary>
    Protected mBtn新規 As Button
    Protected mBtn保存 As Button
    Protected mBtn削除 As Button
    Protected mBtn印刷 As Button
#End Region

#Region "各画面で必ず実装する"
    Public MustOverride Function Getデータ_基本() As cデータ_基本
    Public MustOverride Function Getフォーム_クライアント() As Form
    Public MustOverride Function IsDataOK(ByVal isNew As Boolean) As Boolean
    Public MustOverride Sub クライアントForm_Myプログラム開始()
    Public MustOverride Sub クライアントForm_Nothing()
    Public MustOverride Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
#End Region

#Region "Run から呼ばれる"
    Public Overridable ReadOnly Property 画面_背景Picture() As PictureBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overridable Sub クライアントForm_Myフォーム表示直後()
    End Sub

    Public Overridable Sub Init()
    End Sub

    ''' <summary>
    ''' Asked before the user, the page or the tab changes. With unsaved changes the user chooses
    ''' to save (a failed save cancels the move), to discard, or to stay (cancel).
    ''' </summary>
    Public Overridable Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        isCancel = False
        If Not IsUpdate Then Exit Sub
        Select Case MsgBox("データが変更されています。保存しますか？", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question)
            Case MsgBoxResult.Yes
                mIs保存確認済み = True
                Try
                    Click_保存ボタン(Nothing, Nothing)
                Finally
                    mIs保存確認済み = False
                End Try
                If mClick保存ボタン_ステータス <> en.保存ボタン_ステータス.保存成功 Then isCancel = True
            Case MsgBoxResult.No
                IsUpdate = False
            Case Else
                isCancel = True
        End Select
        If isCancel Then bc画面遷移がキャンセルされた()
    End Sub
    Private mIs保存確認済み As Boolean

    ''' <summary>
    ''' The side list selected another entry: the screen leaves new-record mode; a screen loads the
    ''' entry in its override.
    ''' </summary>
    Public Overridable Sub カテゴリ別共通リスト_Click(ByVal PK_Key As String)
        Is新規作成中 = False
        IsUpdate = False
    End Sub

    Public Overridable Sub bcカテゴリ別共通リスト_Refresh()
    End Sub

    Public Overridable Sub カテゴリ別共通リスト_Notify非表示()
    End Sub

    Public Overridable Sub FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
    End Sub

    Public Overridable Sub 利用者一覧リスト付き_ダイアログ_Closed()
    End Sub

    ''' <summary>
    ''' Asked by a schedule dialog whether schedules overlapping kaisiBi..syuryoBi may be removed.
    ''' </summary>
    Public Overridable Function 短期系スケジュール_期間重複スケジュール削除確認(ByVal kaisiBi As Date, ByVal syuryoBi As Date) As Boolean
        Return True
    End Function
#End Region

#Region "画面ごとの拡張点"
    Public Overridable Sub bc保存成功()
    End Sub

    Public Overridable Sub bc画面遷移がキャンセルされた()
    End Sub

    Public Overridable Sub bcShow利用者パネル(ByVal PK_Key As String)
    End Sub

    Public Overridable Sub bcInitCombo(ByVal combo As ComboBox)
    End Sub

    ''' <summary>
    ''' False stops the save (for example when the same record already exists).
    ''' </summary>
    Public Overridable Function bc保存時に二重登録の可否確認() As Boolean
        Return True
    End Function

    Public Overridable ReadOnly Property Is新規作成時の複写あり() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overridable ReadOnly Property Is新規作成時のダイアログで複写を有効にする() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overridable ReadOnly Property Is新規作成の許可あり() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overridable Function IsNew時RefreshRiyosyaListが必要() As Boolean
        Return False
    End Function

    Public Overridable Sub 新規作成のデータ複写後の処理()
    End Sub

    ''' <summary>
    ''' Shows the screen's own new-record dialog, if it has one. isNeedClear asks the caller to
    ''' clear the form; isCancel stops the new record.
    ''' </summary>
    Public Overridable Function f_Show新規作成ダイアログ(ByRef isNeedClear As Boolean, ByRef isCancel As Boolean) As Boolean
        isNeedClear = True
        isCancel = False
        Return True
    End Function

    ''' <summary>
    ''' Another PC may have saved the record since it was read; the base keeps no read stamp.
    ''' </summary>
    Public Overridable Function Is他のユーザにすでに更新されているかのチェック(ByRef oPC_Name As String, ByRef oUpdateTime As DateTime) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Called by CreateControlList for each tagged control before it is registered.
    ''' </summary>
    Public Overridable Sub ItemList追加直前(ByVal ctl As Control, ByVal tag As String)
    End Sub

    Public Overridable Sub InvokeAddHandler()
    End Sub
#End Region

#Region "データと画面の受け渡し"
    Public Overridable Sub InvokeData2Screen()
        Dim lastIsData2Screen As Boolean = IsData2Screen処理中
        IsData2Screen処理中 = True
        Try
            Getデータ_基本().Data2Screen()
        Finally
            IsData2Screen処理中 = lastIsData2Screen
        End Try
        IsUpdate = False
    End Sub

    Public Overridable Sub InvokeData2ScreenForH27評価(ByVal isDisp As Boolean)
    End Sub

    Public Overridable Function InvokeScreen2Data() As Boolean
        Return Getデータ_基本().Screen2Data()
    End Function

    Public Overridable Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        Return Getデータ_基本().SaveData(isNew)
    End Function

    Public Overridable Function InvokeDeleteData() As Boolean
        Return Getデータ_基本().DeleteData()
    End Function

    ''' <summary>
    ''' Empties the data and shows the empty record.
    ''' </summary>
    Public Overridable Function InvokeClearData() As Boolean
        Dim data As cデータ_基本 = Getデータ_基本()
        If data Is Nothing Then Return False
        data.ClearData()
        InvokeData2Screen()
        Return True
    End Function

    Public Overridable Function InvokePrintData() As Boolean
        Return Getデータ_基本().PrintData()
    End Function

    Public Overridable Sub InvokeMakeList(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
    End Sub

    Public Overridable Sub InvokeMakeList_H27機能訓練計画書(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
    End Sub

    Public Overridable Sub InvokeMakeList_H27機能訓練計画書_評価(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
    End Sub

    ''' <summary>
    ''' Enables or disables the controls of the given items.
    ''' </summary>
    Public Overridable Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), ByVal isEnabled As Boolean)
        If itemList Is Nothing Then Exit Sub
        For Each item As cItemData In itemList
            If item.画面_コントロール IsNot Nothing Then item.画面_コントロール.Enabled = isEnabled
        Next
    End Sub

    ''' <summary>
    ''' Marks the screen as edited, unless the change comes from showing data.
    ''' </summary>
    Public Overridable Sub Event_値変更(ByVal sender As Object, ByVal e As EventArgs)
        If IsData2Screen処理中 Then Exit Sub
        IsUpdate = True
        写しへ表示(sender)
    End Sub

    ''' <summary>
    ''' A column that several controls show (a field's copies on other panels) takes the value of the one
    ''' the user changes: it is shown on the copies too, so the save, reading each in turn, keeps it.
    ''' </summary>
    Private Sub 写しへ表示(ByVal sender As Object)
        Dim data As cデータ_基本 = Getデータ_基本()
        Dim ctl As Control = TryCast(sender, Control)
        If data Is Nothing OrElse ctl Is Nothing OrElse Not ctl.Enabled OrElse TypeOf ctl Is RadioButton Then Exit Sub
        Dim src As cItemData = If(data.ItemList.Find(Function(x) x.FI_項目 IsNot Nothing AndAlso x.画面_コントロール Is ctl),
                                  data.ItemList.Find(Function(x) x.FI_項目 IsNot Nothing AndAlso x.画面_コントロール IsNot Nothing AndAlso x.画面_コントロール.Contains(ctl)))
        If src Is Nothing Then Exit Sub
        Dim copies As List(Of cItemData) = data.ItemList.FindAll(Function(x) x IsNot src AndAlso x.FI_項目 Is src.FI_項目 AndAlso x.画面_コントロール IsNot Nothing AndAlso Not TypeOf x.画面_コントロール Is RadioButton)
        If copies.Count = 0 Then Exit Sub
        Dim old As Object = src.GetValue(data)
        IsData2Screen処理中 = True
        Try
            cItemData.ReadVal(src, data)
            For Each c As cItemData In copies : cItemData.DispVal(c, data) : Next
        Finally
            src.SetValue(data, old)
            IsData2Screen処理中 = False
        End Try
    End Sub
#End Region

#Region "ボタン"
    ''' <summary>
    ''' Starts a new record: pending changes are settled first, the screen's dialog may cancel,
    ''' then the form is cleared (or keeps the copied data) and opened for input.
    ''' </summary>
    Public Overridable Sub Click_新規ボタン(ByVal sender As Object, ByVal e As EventArgs)
        If Not Is新規作成の許可あり Then Exit Sub
        Dim isCancel As Boolean = False
        ' 再表示: nothing was pending; キャンセル: pending changes were let go (a save sets its own outcome).
        mClick保存ボタン_ステータス = If(IsUpdate, en.保存ボタン_ステータス.キャンセル, en.保存ボタン_ステータス.再表示)
        If IsUpdate Then カテゴリ別共通リスト_Clicking(isCancel)
        If isCancel Then
            m新規作成ダイアログ_Closeステータス = en.保存ボタン_ステータス.Click_Cancel
            Exit Sub
        End If

        Dim isNeedClear As Boolean = True
        f_Show新規作成ダイアログ(isNeedClear, isCancel)
        If isCancel Then
            m新規作成ダイアログ_Closeステータス = en.保存ボタン_ステータス.Click_Cancel
            Exit Sub
        End If
        m新規作成ダイアログ_Closeステータス = en.保存ボタン_ステータス.OK

        If isNeedClear Then
            InvokeClearData()
        Else
            新規作成のデータ複写後の処理()
        End If
        Is新規作成中 = True
        初期状態_コントロール全有効化(True)
        SetForm保存ボタン(True)
        SetForm削除ボタン(False)
        IsUpdate = Not isNeedClear
    End Sub

    ''' <summary>
    ''' Save flow: Screen2Data, the screen's checks (IsDataOK, duplicate check), InvokeSaveData,
    ''' then bc保存成功 and a refresh of the side list. Called from code (sender Nothing) it first
    ''' asks whether to save. The outcome is left in mClick保存ボタン_ステータス: 保存成功, 保存失敗,
    ''' キャンセル (not saved on request), 処理を中断 (a check refused) or 保存対象なし.
    ''' </summary>
    Public Overridable Sub Click_保存ボタン(ByVal sender As Object, ByVal e As EventArgs)
        ' A screen that keeps no record of its own (飲食品軽減税率) saves its pending changes in its InvokeSaveData.
        Dim data As cデータ_基本 = Getデータ_基本()
        If data Is Nothing AndAlso Not IsUpdate Then
            mClick保存ボタン_ステータス = en.保存ボタン_ステータス.保存対象なし
            Exit Sub
        End If
        Dim isNew As Boolean = Is新規作成中 OrElse (data IsNot Nothing AndAlso "" = data.更新キー)
        If sender Is Nothing AndAlso Not mIs保存確認済み Then
            If MsgBox("データが変更されています。保存しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then
                mClick保存ボタン_ステータス = en.保存ボタン_ステータス.キャンセル
                Exit Sub
            End If
        End If

        mClick保存ボタン_ステータス = en.保存ボタン_ステータス.処理を中断
        If data IsNot Nothing AndAlso Not InvokeScreen2Data() Then Exit Sub
        If Not IsDataOK(isNew) Then Exit Sub
        If Not bc保存時に二重登録の可否確認() Then Exit Sub

        If Not InvokeSaveData(isNew) Then
            mClick保存ボタン_ステータス = en.保存ボタン_ステータス.保存失敗
            MsgBox("データの保存に失敗しました。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        mClick保存ボタン_ステータス = en.保存ボタン_ステータス.保存成功
        Is新規作成中 = False
        IsUpdate = False
        SetForm新規ボタン(True)
        SetForm削除ボタン(True)
        bc保存成功()
        Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    Public Overridable Sub Click_削除ボタン(ByVal sender As Object, ByVal e As EventArgs)
        Dim isCancel As Boolean = False
        データ保存確認(isCancel, "削除")
    End Sub

    Public Overridable Sub Click_印刷ボタン(ByVal sender As Object, ByVal e As EventArgs)
        If IsUpdate Then
            Click_保存ボタン(Nothing, Nothing)
            If mClick保存ボタン_ステータス <> en.保存ボタン_ステータス.保存成功 Then Exit Sub
        End If
        InvokePrintData()
    End Sub

    ''' <summary>
    ''' Confirms i処理名 (削除) and carries it out. With is保存確認, unsaved changes are offered for
    ''' saving first. Afterwards IsUpdate is False when the record was deleted and True when the
    ''' user stopped (isCancel).
    ''' </summary>
    Public Sub データ保存確認(ByRef isCancel As Boolean, ByVal i処理名 As String, Optional ByVal is保存確認 As Boolean = True)
        isCancel = False
        If is保存確認 AndAlso IsUpdate Then
            カテゴリ別共通リスト_Clicking(isCancel)
            If isCancel Then
                IsUpdate = True
                Exit Sub
            End If
        End If
        If MsgBox(String.Format("{0}してもよろしいですか？", i処理名), MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then
            isCancel = True
            IsUpdate = True
            Exit Sub
        End If
        If Not InvokeDeleteData() Then
            isCancel = True
            IsUpdate = True
            MsgBox(String.Format("{0}に失敗しました。", i処理名), MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Is新規作成中 = False
        InvokeClearData()
        IsUpdate = False
        SetForm削除ボタン(False)
        Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    Public Sub SetForm新規ボタン(ByVal isEnabled As Boolean)
        setCommandButton("新規", isEnabled)
    End Sub
    Public Sub SetForm保存ボタン(ByVal isEnabled As Boolean)
        setCommandButton("保存", isEnabled)
    End Sub
    Public Sub SetForm削除ボタン(ByVal isEnabled As Boolean)
        setCommandButton("削除", isEnabled)
    End Sub
    Public Sub SetForm印刷ボタン(ByVal isEnabled As Boolean)
        setCommandButton("印刷", isEnabled)
    End Sub
    Private Sub setCommandButton(ByVal tag As String, ByVal isEnabled As Boolean)
        If Not mCommandButtons.ContainsKey(tag) Then Exit Sub
        For Each btn As Control In mCommandButtons(tag)
            btn.Enabled = isEnabled
        Next
    End Sub
#End Region

#Region "共通リスト（利用者リスト等）への通知"
    ' The frame (Run) carries these out; its part of this class is c画面_基本.Run.vb.
    Public Sub Notifyカテゴリ別共通リスト_Refresh()
        OnNotifyカテゴリ別共通リスト_Refresh()
    End Sub

    Public Sub Notifyカテゴリ別共通リスト_非選択状態()
        OnNotifyカテゴリ別共通リスト_非選択状態()
    End Sub

    Public Sub カテゴリ別共通リスト_通常表示()
        Onカテゴリ別共通リスト_表示切替(True)
    End Sub

    Public Sub カテゴリ別共通リスト_非表示()
        Onカテゴリ別共通リスト_表示切替(False)
    End Sub

    Partial Private Sub OnNotifyカテゴリ別共通リスト_Refresh()
    End Sub
    Partial Private Sub OnNotifyカテゴリ別共通リスト_非選択状態()
    End Sub
    Partial Private Sub Onカテゴリ別共通リスト_表示切替(ByVal isVisible As Boolean)
    End Sub
#End Region

#Region "コントロール"
    ''' <summary>
    ''' Hides the form's controls while the screen sets itself up.
    ''' </summary>
    Public Sub 初期処理前_コントロール非表示()
        Dim frm As Form = Getフォーム_クライアント()
        If frm Is Nothing Then Exit Sub
        For Each ctl As Control In frm.Controls
            ctl.Visible = False
        Next
    End Sub

    ''' <summary>
    ''' Shows the form's controls again, except the given ones.
    ''' </summary>
    Public Sub 初期処理前_コントロール全表示(ByVal ParamArray i除外コントロール() As Control)
        初期処理前_コントロール全表示(DirectCast(i除外コントロール, IEnumerable(Of Control)))
    End Sub
    Public Sub 初期処理前_コントロール全表示(ByVal i除外コントロール As IEnumerable(Of Control))
        Dim frm As Form = Getフォーム_クライアント()
        If frm Is Nothing Then Exit Sub
        For Each ctl As Control In frm.Controls
            If (i除外コントロール Is Nothing) OrElse Not i除外コントロール.Contains(ctl) Then ctl.Visible = True
        Next
    End Sub

    ''' <summary>
    ''' Enables (or disables) every control of the form except the given ones. Disabling leaves the
    ''' 新規 buttons as they are, so a screen with no record yet can start one.
    ''' </summary>
    Public Overridable Sub 初期状態_コントロール全有効化(ByVal isEnable As Boolean, Optional ByVal i無視するコントロールリスト() As Control = Nothing)
        Dim frm As Form = Getフォーム_クライアント()
        If frm Is Nothing Then Exit Sub
        For Each ctl As Control In mComSub.GetChildControlsList(frm, False)
            If i無視するコントロールリスト IsNot Nothing AndAlso Array.IndexOf(i無視するコントロールリスト, ctl) >= 0 Then Continue For
            If Not isEnable AndAlso "新規" = fc.s文字関係.Null2String(ctl.Tag) Then Continue For
            ctl.Enabled = isEnable
        Next
    End Sub

    ''' <summary>
    ''' Walks the form (or the given parent) and makes one item per control whose Tag names a
    ''' DB field ("項目名[,型,長さ,...]"); buttons tagged 新規/保存/削除/印刷 are wired to the
    ''' Click_*ボタン routines instead. The tagged combo boxes are filled first (the screen's
    ''' bcInitCombo), before any change handler is attached.
    ''' </summary>
    Public Function CreateControlList(Optional ByVal parent As Control = Nothing) As List(Of cItemData)
        Dim itemList As New List(Of cItemData)
        If parent Is Nothing Then parent = Getフォーム_クライアント()
        If parent Is Nothing Then Return itemList
        For Each ctl As Control In mComSub.GetChildControlsList(parent, True)
            If TypeOf ctl Is ComboBox AndAlso fc.s文字関係.Null2String(ctl.Tag) <> "" Then bcInitCombo(DirectCast(ctl, ComboBox))
        Next
        For Each ctl As Control In mComSub.GetChildControlsList(parent, True)
            AddControl_List(ctl, fc.s文字関係.Null2String(ctl.Tag), itemList)
        Next
        Return itemList
    End Function

    ''' <summary>
    ''' Registers one control: a command button, or a data item whose changes mark the screen as
    ''' edited. The item type is the control's class name (TransTextbox registers as TransTextBox).
    ''' </summary>
    Protected Sub AddControl_List(ByVal ctl As Control, ByVal ctlTag As String, ByRef itemList As List(Of cItemData))
        If ctlTag = "" Then Exit Sub
        If TypeOf ctl Is ButtonBase AndAlso Not (TypeOf ctl Is CheckBox OrElse TypeOf ctl Is RadioButton) Then
            Select Case ctlTag
                Case "新規", "保存", "削除", "印刷"
                    addCommandButton(ctl, ctlTag)
                    Exit Sub
            End Select
        End If

        ItemList追加直前(ctl, ctlTag)

        Dim ctrlType As String = ctl.GetType.Name
        If ctrlType = "TransTextbox" Then ctrlType = "TransTextBox"
        addChangeHandler(ctl)
        If TypeOf ctl Is TextBox Then
            AddHandler ctl.KeyDown, AddressOf Event_TextBox_文字入力
            AddHandler ctl.TextChanged, AddressOf Event_TextBox_行数制限
        End If
        cItemData.Add(itemList, ctl, ctrlType, ctlTag, Nothing)
    End Sub

    Private Sub addCommandButton(ByVal ctl As Control, ByVal tag As String)
        If Not mCommandButtons.ContainsKey(tag) Then mCommandButtons.Add(tag, New List(Of Control))
        mCommandButtons(tag).Add(ctl)
        Dim btn As Button = TryCast(ctl, Button)
        If btn IsNot Nothing Then
            Select Case tag
                Case "新規" : If mBtn新規 Is Nothing Then mBtn新規 = btn
                Case "保存" : If mBtn保存 Is Nothing Then mBtn保存 = btn
                Case "削除" : If mBtn削除 Is Nothing Then mBtn削除 = btn
                Case "印刷" : If mBtn印刷 Is Nothing Then mBtn印刷 = btn
            End Select
        End If
        Select Case tag
            Case "新規" : AddHandler ctl.Click, AddressOf Click_新規ボタン
            Case "保存" : AddHandler ctl.Click, AddressOf Click_保存ボタン
            Case "削除" : AddHandler ctl.Click, AddressOf Click_削除ボタン
            Case "印刷" : AddHandler ctl.Click, AddressOf Click_印刷ボタン
        End Select
    End Sub

    ''' <summary>
    ''' Value changes of the control (or, for a user control, of the boxes inside it) go to
    ''' Event_値変更.
    ''' </summary>
    Private Sub addChangeHandler(ByVal ctl As Control)
        If TypeOf ctl Is CheckBox Then
            AddHandler DirectCast(ctl, CheckBox).CheckedChanged, AddressOf Event_値変更
        ElseIf TypeOf ctl Is RadioButton Then
            AddHandler DirectCast(ctl, RadioButton).CheckedChanged, AddressOf Event_値変更
        ElseIf TypeOf ctl Is ComboBox Then
            Dim c As ComboBox = DirectCast(ctl, ComboBox)
            If c.DropDownStyle = ComboBoxStyle.DropDownList Then
                AddHandler c.SelectedIndexChanged, AddressOf Event_値変更
            Else
                AddHandler c.TextChanged, AddressOf Event_値変更
            End If
        ElseIf TypeOf ctl Is TextBoxBase OrElse TypeOf ctl Is Label Then
            If TypeOf ctl Is TextBoxBase Then AddHandler ctl.TextChanged, AddressOf Event_値変更
        ElseIf TypeOf ctl Is UserControl Then
            For Each child As Control In ctl.Controls
                addChangeHandler(child)
            Next
        Else
            AddHandler ctl.TextChanged, AddressOf Event_値変更
        End If
    End Sub

    Private mSelChar As String = ""
    Private mIs行数制限中 As Boolean
    Private Sub Event_TextBox_文字入力(ByVal sender As Object, ByVal e As KeyEventArgs)
        mSelChar = f_KeyDown_テキストボックス_最大行数(sender, e, 0)
    End Sub
    Private Sub Event_TextBox_行数制限(ByVal sender As Object, ByVal e As EventArgs)
        f_TextChanged_テキストボックス_行数制限(sender, e, mIs行数制限中, mSelChar, 0)
    End Sub
#End Region

#Region "複数行テキストボックス（共用）"
    ''' <summary>
    ''' KeyDown of a multi-line text box: Enter is refused once the box holds i最大行数 lines
    ''' (0 = no limit). Returns the text that was selected when the key went down.
    ''' </summary>
    Public Shared Function f_KeyDown_テキストボックス_最大行数(ByVal sender As Object, ByVal e As KeyEventArgs, ByVal i最大行数 As Integer) As String
        Dim txt As TextBoxBase = TryCast(sender, TextBoxBase)
        If txt Is Nothing Then Return ""
        If i最大行数 > 0 AndAlso e.KeyCode = Keys.Enter AndAlso txt.Lines.Length >= i最大行数 Then
            e.SuppressKeyPress = True
        End If
        Return txt.SelectedText
    End Function

    ''' <summary>
    ''' TextChanged of a multi-line text box: lines beyond i最大行数 (0 = no limit) are cut off.
    ''' io処理中 guards against the change this routine makes itself.
    ''' </summary>
    Public Shared Sub f_TextChanged_テキストボックス_行数制限(ByVal sender As Object, ByVal e As EventArgs, ByRef io処理中 As Boolean, ByRef i選択文字列 As String, ByVal i最大行数 As Integer)
        If io処理中 Then Exit Sub
        Dim txt As TextBoxBase = TryCast(sender, TextBoxBase)
        If txt Is Nothing Then Exit Sub
        Dim newText As String = f_行数制限(txt.Text, i最大行数)
        If newText <> txt.Text Then
            io処理中 = True
            Try
                Dim pos As Integer = txt.SelectionStart
                txt.Text = newText
                txt.SelectionStart = Math.Min(pos, newText.Length)
            Finally
                io処理中 = False
            End Try
        End If
        i選択文字列 = ""
    End Sub

    ''' <summary>
    ''' Puts text into a multi-line box, cut to i最大行数 lines (0 = no limit).
    ''' </summary>
    Public Shared Sub s_Init複数行テキストボックス_データ初期設定(ByVal txt As TextBoxBase, ByVal i最大行数 As Integer, ByVal text As String)
        txt.Multiline = True
        txt.Text = f_行数制限(text, i最大行数)
    End Sub

    Private Shared Function f_行数制限(ByVal text As String, ByVal i最大行数 As Integer) As String
        If text Is Nothing Then Return ""
        If i最大行数 <= 0 Then Return text
        Dim lines() As String = text.Split({vbCrLf}, StringSplitOptions.None)
        If lines.Length <= i最大行数 Then Return text
        Return String.Join(vbCrLf, lines, 0, i最大行数)
    End Function
#End Region

End Class
