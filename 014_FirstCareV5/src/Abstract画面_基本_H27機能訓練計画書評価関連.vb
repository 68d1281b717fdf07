' Drives an abstract screen with three linked combo boxes: a top list, a plan list and an
' evaluation list, each filled from its own view array through an overridable item builder.
' Startup builds the lists in order, filling each later list only when the one before it has
' items, and restores the remembered selection indices. The plan and evaluation handlers run the
' shared dirty check, return to the previous item on cancel, then split the item's 内部キー on "___"
' and load the plan record. The new-button path checks preconditions, saves pending edits, asks
' for a plan through a dialog, loads it and hands it to subclass hooks. State is shared through
' the mSelIndex fields, mOldObj and mIsIgnoreEvent, and through static flags on other classes.
Option Explicit On

Imports FCLib.clsComboItem
Imports FCLib
Imports FCLib.cErr
Imports FirstCareV5.cMyDateFormat
Imports FirstCareV5.c画面_基本
Imports FirstCareV5.cユーザークラス

''' <summary>
''' Subclasses supply the form, the data object, the three combo boxes, the print class and the data
''' factories; the base supplies the list, selection, new, save, delete and print flow around them.
''' </summary>
Public MustInherit Class Abstract画面_基本_H27機能訓練計画書評価関連
    Inherits c画面_基本

    ' プロパティー
    Public mViewList() As cデータ_基本     ' Key1 項目選択用配列
    ''' <summary>
    ''' Source for List2MySelectList_H27機能訓練計画書; the same rules as mViewList apply.
    ''' </summary>
    Public mViewList_H27機能訓練計画書() As cデータ_基本     ' Key1 項目選択用配列
    ''' <summary>
    ''' Source for List2MySelectList_H27機能訓練計画書_評価; the same rules as mViewList apply.
    ''' </summary>
    Public mViewList_H27機能訓練計画書_評価() As cデータ_基本     ' Key1 項目選択用配列

    ''' <summary>
    ''' Passed to 初期状態_コントロール全有効化 when the top list is empty and when a new record is set up.
    ''' </summary>
    Public m無視するコントロール() As Control
    ''' <summary>
    ''' Passed to 初期状態_コントロール全有効化 when the plan or evaluation list is empty, and after a plan or
    ''' evaluation loads.
    ''' </summary>
    Public mH27機能訓練ボタン制御() As Control

    ''' <summary>
    ''' {0} receives the second "___" field of a plan or evaluation item's 内部キー. For example, a key
    ''' "A___12___..." yields "[PK_機能訓練計画書_基本] = '12' AND H27フォーマット = '1'".
    ''' </summary>
    Public mFindKey As String = "[PK_機能訓練計画書_基本] = '{0}' AND H27フォーマット = '1'"
    Public mFindKey_評価 As String = "[FK_機能訓練計画書_基本] = '{0}' AND [評価No] = '{1}'"

    ''' <summary>
    ''' Remembered position in the top list. It is restored on each rebuild and reset to 0 when a
    ''' different user is chosen.
    ''' </summary>
    Public mSelIndex As Integer = 0
    ''' <summary>
    ''' Remembered position in the plan list; -1 makes the builder pick the first item.
    ''' </summary>
    Public mSelIndex_機能訓練 As Integer = 0
    ''' <summary>
    ''' Remembered position in the evaluation list. Startup sets -1 when no plan exists, and the
    ''' builder maps -1 to the first item.
    ''' </summary>
    Public mSelIndex_機能訓練_評価 As Integer = 0

    ''' <summary>
    ''' Cleared at the start of Click_新規ボタン and after every save. When it is True at the end of
    ''' Click_新規ボタン, the screen is left dirty instead of running 新規作成時の処理.
    ''' </summary>
    Public Is複写 As Boolean = False

    ''' <summary>
    ''' Initial evaluation date handed to the new-evaluation dialog.
    ''' </summary>
    Public dateDlg_評価日_初期値 As Date = Nothing

    '画面切替え直前かの判定用
    Private mIs画面切替え直前 As Boolean = False
    ''' <summary>
    ''' Last accepted item of whichever list changed last. All three handlers share this one field.
    ''' </summary>
    Private mOldObj As cComboData
    ''' <summary>
    ''' Set while a handler puts the previous item back, so the SelectedIndexChanged that this
    ''' raises returns at once instead of repeating the dirty check.
    ''' </summary>
    Private mIsIgnoreEvent As Boolean
    ''' <summary>
    ''' Evaluation date, plan key and plan text captured from the new-evaluation dialog. Click_新規ボタン
    ''' uses them right after the dialog closes.
    ''' </summary>
    Public NewDate As Date = Now
    Public wPK機能訓練計画書 As String = ""
    Public w機能訓練計画書SelectedText As String = ""
    Public MustOverride ReadOnly Property 画面_クライアントForm() As Form
    Public MustOverride ReadOnly Property PropData() As cデータ_基本
    Public MustOverride ReadOnly Property 画面_利用者パネル() As My利用者パネル
    Public MustOverride ReadOnly Property 画面_DataSelectList() As ComboBox
    Public MustOverride ReadOnly Property 画面_DataSelectList_H27機能訓練計画書() As ComboBox
    Public MustOverride ReadOnly Property 画面_DataSelectList_H27機能訓練計画書_評価() As ComboBox
    Protected MustOverride Sub Create印刷処理クラスインスタンス()
    Protected MustOverride ReadOnly Property 印刷処理クラス() As I印刷_計画書系_基本

    ' コンストラクタ
    Public Sub New()
        ' After base construction, the user list is redisplayed in its date-ordered form for
        ' service plans.
        MyBase.New()

        m利用者リスト.s_利用者リスト作成日順再表示_サービス計画()
    End Sub

    ''' <summary>
    ''' フォームロード時処理
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        'クラス各変数の初期化
        ' データクラス クリア
        InvokeClearData()

        'データ系クリア
        InvokeEnabledControls(Me.PropData.ItemList, "" <> mFirstCare_共通情報.Selected利用者Key)

        ' コンボボックス 内容設定
        InvokeMakeList()
        ' Startup runs in a fixed order: clear data, enable item controls only when a user is
        ' selected, build the top list, then the plan list, then the evaluation list. Each later
        ' list depends on the earlier one having items.
        SetForm新規ボタン("" <> mFirstCare_共通情報.Selected利用者Key)

        ' The list is selectable only when it has items. With none, every control is disabled
        ' except those in m無視するコントロール.
        With Me.画面_DataSelectList
            If .Items.Count > 0 Then
                .Enabled = True
            Else
                .Enabled = False
            End If

            ' The strict "< Count - 1" test skips the last item; in that case the selection
            ' already set by List2MySelectList stays. For example, with 3 items and mSelIndex 2
            ' nothing is reassigned here.
            If .Items.Count > 0 Then
                '先頭 or New 位置へ
                If mSelIndex < .Items.Count - 1 Then .SelectedIndex = mSelIndex
            Else
                初期状態_コントロール全有効化(False, m無視するコントロール)  'データ無しなら検索条件のあるコントロール以外はdisable
            End If
        End With

        ' The plan list is rebuilt only when the top list has items. Otherwise it keeps its
        ' previous contents while the controls are disabled.
        If Me.画面_DataSelectList.Items.Count > 0 Then
            InvokeMakeList_H27機能訓練計画書()

            'コンボボックス選択可否 設定 & 先頭選択
            With Me.画面_DataSelectList_H27機能訓練計画書
                If .Items.Count > 0 Then
                    .Enabled = True
                Else
                    ' Clearing the selection before disabling the list prevents a stale item from
                    ' showing when there are no plans.
                    .SelectedIndex = -1
                    .Enabled = False
                End If

                If .Items.Count > 0 Then
                    '先頭 or New 位置へ
                    If mSelIndex_機能訓練 < .Items.Count - 1 Then .SelectedIndex = mSelIndex_機能訓練
                Else
                    初期状態_コントロール全有効化(False, mH27機能訓練ボタン制御)  'データ無しなら検索条件のあるコントロール以外はdisable
                End If
            End With
        Else
            Me.初期状態_コントロール全有効化(False, Me.m無視するコントロール)  'データ無しなら検索条件のあるコントロール以外はdisable
        End If

        ' The evaluation list is rebuilt only when the plan list has items. Otherwise its
        ' selection is cleared and its index set to -1, so a later rebuild starts at the first
        ' item.
        If Me.画面_DataSelectList_H27機能訓練計画書.Items.Count > 0 Then
            InvokeMakeList_H27機能訓練計画書_評価()

            'コンボボックス選択可否 設定 & 先頭選択
            With Me.画面_DataSelectList_H27機能訓練計画書_評価
                If .Items.Count > 0 Then
                    .Enabled = True
                Else
                    .SelectedIndex = -1
                    .Enabled = False
                End If

                If .Items.Count > 0 Then
                    '先頭 or New 位置へ
                    If mSelIndex_機能訓練_評価 < .Items.Count - 1 Then .SelectedIndex = mSelIndex_機能訓練_評価
                Else
                    初期状態_コントロール全有効化(False, mH27機能訓練ボタン制御)  'データ無しなら検索条件のあるコントロール以外はdisable
                End If
            End With
        Else
            Me.画面_DataSelectList_H27機能訓練計画書_評価.SelectedIndex = -1
            Me.mSelIndex_機能訓練_評価 = -1
        End If

        'Dirty False
        IsUpdate = False
        ' IsUpdate is reset only after every list has been positioned, so any change the selection
        ' handlers made to it while loading is discarded. The user panel and the shared list are
        ' then refreshed.
        bcShow利用者パネル(mFirstCare_共通情報.Selected利用者Key)
        Notifyカテゴリ別共通リスト_Refresh() 'INSERT FOR CF
    End Sub

    Public Overrides ReadOnly Property Is新規作成時の複写あり() As Boolean
        Get
            ' Copying on new is offered only when the top list has a selection.
            Return 画面_DataSelectList.SelectedIndex >= 0
        End Get
    End Property

    Public Overrides Sub 新規作成のデータ複写後の処理()
        ' After a copy, the evaluation list shows no selection, the same state Click_新規ボタン sets
        ' for a new record.
        Me.画面_DataSelectList_H27機能訓練計画書_評価.SelectedIndex = -1
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Me.PropData
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return Me.画面_クライアントForm
    End Function

    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        ' Accepts every record. No checks run here, so isNew does not affect the result.
        Dim data As cデータ_基本 = Me.PropData

        '保存用データチェック

        Return True
    End Function

    Private Sub クライアントForm_最小化(sender As Object, e As EventArgs)
        ' VisibleChanged handler: the shared category list is shown while the client form is
        ' visible and hidden otherwise.
        If 画面_クライアントForm Is Nothing Then Exit Sub

        If 画面_クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub

    Public Overridable Sub AddHandler_Sub()
        ' Only VisibleChanged and the evaluation list's SelectedIndexChanged are attached here.
        ' Calling this twice attaches each handler twice, and each change then runs twice.
        AddHandler 画面_クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化

        '機能訓練評価のリストで選択
        AddHandler 画面_DataSelectList_H27機能訓練計画書_評価.SelectedIndexChanged, AddressOf クライアントForm_DataListSelected_H27機能訓練計画書_評価
    End Sub

    ''' <summary>
    ''' 画面のカスタマイズ(利用者パネルの表示)
    ''' </summary>
    ''' <param name="PK_Key"></param>
    ''' <remarks></remarks>
    Public Overrides Sub bcShow利用者パネル(PK_Key As String)
        ' Without a panel nothing is shown. Otherwise the cached user for PK_Key fills the panel,
        ' with Date.MinValue as the date argument.
        If 画面_利用者パネル Is Nothing Then Exit Sub

        Dim Cash利用者 As cCashRiyosya = mCashManager.Get利用者情報(PK_Key)

        With 画面_クライアントForm
            '================================================
            'KEY:PK_Keyによる利用者情報
            '------------------------------------------------
            m利用者パネル情報.Set利用者パネル情報(画面_利用者パネル, Cash利用者, Date.MinValue)
        End With
    End Sub

    ''' <summary>
    ''' 保存成功後処理
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub bc保存成功()
        ' Two paths after a save. If the evaluation list had no selection, the remembered indices
        ' are reset to 0 and the whole startup reruns, so the lists are rebuilt with the saved
        ' record. Otherwise the lists are re-enabled at their stored positions.
        Dim PropData As cデータ_基本 = Me.PropData

        '利用者リスト更新===========================================
        If mIs画面切替え直前 = False Then m利用者リスト.RenewCashAndRiyosyaList(False)

        '機能訓練計画書評価 のコンボボックスが選択されていない場合、新規ボタンクリック
        If 画面_DataSelectList_H27機能訓練計画書_評価.SelectedIndex = -1 Then
            '更新後にクエリ選択位置を最後へ

            c提供サービス計画書_H27機能訓練計画書評価.機能訓練計画書_評価ComboLastSelectedIndex = 0
            ' Both the static combo index and this screen's index go to 0 before the rerun, so the
            ' evaluation list opens on its first item.
            Me.mSelIndex_機能訓練_評価 = 0
            クライアントForm_Myプログラム開始()
        Else
            ' The top and plan lists are restored from static indices kept on other classes, not
            ' from mSelIndex or mSelIndex_機能訓練.
            If 画面_DataSelectList.Items.Count > 0 Then
                画面_DataSelectList.Enabled = True
                画面_DataSelectList.SelectedIndex = c提供サービス計画書_H27通所介護計画書.通所介護計画書ComboLastSelectedIndex
            End If

            If 画面_DataSelectList_H27機能訓練計画書.Items.Count > 0 Then
                画面_DataSelectList_H27機能訓練計画書.Enabled = True
                画面_DataSelectList_H27機能訓練計画書.SelectedIndex = c提供サービス計画書_H27機能訓練計画書.機能訓練計画書ComboLastSelectedIndex
            End If

            If 画面_DataSelectList_H27機能訓練計画書_評価.Items.Count > 0 Then
                画面_DataSelectList_H27機能訓練計画書_評価.Enabled = True
                ' The current evaluation position is remembered so the next rebuild returns to it.
                mSelIndex_機能訓練_評価 = 画面_DataSelectList_H27機能訓練計画書_評価.SelectedIndex
            End If
        End If

        ' The evaluation-dialog flag set in Click_新規ボタン is cleared on both paths.
        c提供サービス計画書_H27機能訓練計画書評価.IsMake評価Dialog = False
    End Sub

    ''' <summary>
    ''' 画面のカスタマイズ(利用者共通コントロールの制御)
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub InvokeEnabledControls(ByRef itemList As System.Collections.Generic.List(Of cItemData), isEnabled As Boolean)
        ' Delegates to the base only; kept as an override point.
        MyBase.InvokeEnabledControls(itemList, isEnabled)

        Return
    End Sub

    ''' <summary>
    ''' FCXコンボボックスの設定
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub bcInitCombo(combo As ComboBox)
        MyBase.bcInitCombo(combo)

        Return
    End Sub

    ''' <summary>
    ''' データムから選択用リスト作成
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", _
                              Optional ByVal key1 As String = "", _
                              Optional ByVal key2 As String = "", _
                              Optional ByVal key3 As String = "", _
                              Optional ByVal key4 As String = "", _
                              Optional ByVal orderStr As String = "")
        ' All the optional filter arguments are ignored; the list is always rebuilt from
        ' mViewList.
        List2MySelectList()
    End Sub

    ''' <summary>
    ''' H27機能訓練計画書 データムから選択用リスト作成
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub InvokeMakeList_H27機能訓練計画書(Optional ByVal findStr As String = "", _
                              Optional ByVal key1 As String = "", _
                              Optional ByVal key2 As String = "", _
                              Optional ByVal key3 As String = "", _
                              Optional ByVal key4 As String = "", _
                              Optional ByVal orderStr As String = "")
        ' The filter arguments are ignored; the plan list is rebuilt from mViewList_H27機能訓練計画書.
        List2MySelectList_H27機能訓練計画書()
    End Sub

    ''' <summary>
    ''' H27機能訓練計画書評価 データムから選択用リスト作成
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub InvokeMakeList_H27機能訓練計画書_評価(Optional ByVal findStr As String = "", _
                             Optional ByVal key1 As String = "", _
                             Optional ByVal key2 As String = "", _
                             Optional ByVal key3 As String = "", _
                             Optional ByVal key4 As String = "", _
                             Optional ByVal orderStr As String = "")
        ' The filter arguments are ignored; the evaluation list is rebuilt from
        ' mViewList_H27機能訓練計画書_評価.
        List2MySelectList_H27機能訓練計画書_評価()
    End Sub

    Public Overridable Sub List2MySelectList()
        Dim data As cデータ_基本

        With Me.画面_DataSelectList
            ' Text and items are cleared first, so a rebuild never mixes old and new entries.
            .Text = ""
            .Items.Clear()

            '抽出データ を 配列にコピー こうしないと数が合わない
            For Each data In mViewList
                ' InvokeMakeListData runs twice per element, once for this test and once to add
                ' the item, so an override must give the same result on each call. The base
                ' returns an empty key, which skips every element.
                If InvokeMakeListData(data).内部キー = "" Then Continue For

                .Items.Add(InvokeMakeListData(data))
            Next

            '先頭選択
            If .Items.Count > 0 Then
                ' The remembered index is used when it fits the item count. For example, with 3
                ' items and mSelIndex 5, the list falls back to item 0.
                If mSelIndex <= .Items.Count - 1 Then
                    .SelectedIndex = mSelIndex
                Else
                    ' This branch is reached only when items exist, so mViewList is non-empty here
                    ' and item 0 is chosen.
                    If mViewList.Length <> 0 Then .SelectedIndex = 0
                End If
            End If
        End With
    End Sub

    Public Overridable Sub List2MySelectList_H27機能訓練計画書()
        Dim data As cデータ_基本

        With Me.画面_DataSelectList_H27機能訓練計画書
            .Text = ""
            .Items.Clear()

            '抽出データ を 配列にコピー こうしないと数が合わない
            For Each data In mViewList_H27機能訓練計画書
                ' As in List2MySelectList, the builder runs twice per element, and elements whose
                ' key is empty are left out.
                If InvokeMakeListData_H27機能訓練計画書(data).内部キー = "" Then Continue For

                .Items.Add(InvokeMakeListData_H27機能訓練計画書(data))
            Next

            '先頭選択
            If .Items.Count > 0 Then
                ' The range test uses the view array's length rather than the item count. -1 is
                ' the marker for no earlier choice.
                If mSelIndex_機能訓練 <= mViewList_H27機能訓練計画書.Length - 1 Then
                    '通常モード
                    If mSelIndex_機能訓練 = -1 Then
                        '機能訓練計画書評価 の更新時に　機能訓練計画書 が再表示された場合、一番上(機能訓練計画書)０を選択する
                        .SelectedIndex = 0
                    Else
                        ' The saved index is applied; assigning SelectedIndex raises
                        ' SelectedIndexChanged on this combo.
                        .SelectedIndex = mSelIndex_機能訓練
                    End If
                Else
                    ' An index past the array end falls back to the first item.
                    If mViewList_H27機能訓練計画書.Length <> 0 Then .SelectedIndex = 0
                End If
            Else
                ' An empty plan list is disabled so nothing can be chosen.
                .Enabled = False
            End If
        End With
    End Sub

    Public Overridable Sub List2MySelectList_H27機能訓練計画書_評価()
        Dim data As cデータ_基本

        With Me.画面_DataSelectList_H27機能訓練計画書_評価
            .Text = ""
            .Items.Clear()

            '抽出データ を 配列にコピー こうしないと数が合わない
            For Each data In mViewList_H27機能訓練計画書_評価
                ' Elements whose built key is empty are left out, exactly as in the other two
                ' builders.
                If InvokeMakeListData_H27機能訓練計画書_評価(data).内部キー = "" Then Continue For

                .Items.Add(InvokeMakeListData_H27機能訓練計画書_評価(data))
            Next
            '先頭選択
            If .Items.Count > 0 Then
                ' Same index rules as the plan list: -1 or an out-of-range value leads to item 0.
                If mSelIndex_機能訓練_評価 <= mViewList_H27機能訓練計画書_評価.Length - 1 Then
                    '通常モード
                    If mSelIndex_機能訓練_評価 = -1 Then
                        '機能訓練計画書評価 の更新時に　機能訓練計画書 が再表示された場合、一番上(機能訓練計画書)０を選択する
                        .SelectedIndex = 0
                    Else
                        .SelectedIndex = mSelIndex_機能訓練_評価
                    End If
                Else
                    If mViewList_H27機能訓練計画書_評価.Length <> 0 Then .SelectedIndex = 0
                End If
            Else
                ' An empty evaluation list is disabled.
                .Enabled = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' リストに表示する文字列を作成　データ毎に　Oveerride要
    ''' </summary>
    ''' <param name="d">データークラス</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Function InvokeMakeListData(d As cデータ_基本) As cComboData
        ' キー
        Return New cComboData("", "")
    End Function

    ''' <summary>
    ''' リストに表示する文字列を作成　データ毎に　Oveerride要
    ''' </summary>
    ''' <param name="d">データークラス</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Function InvokeMakeListData_H27機能訓練計画書(d As cデータ_基本) As cComboData
        ' キー
        Return New cComboData("", "")
    End Function

    ''' <summary>
    ''' リストに表示する H27機能訓練計画書評価 文字列を作成　データ毎に　Oveerride要
    ''' </summary>
    ''' <param name="d">データークラス</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Function InvokeMakeListData_H27機能訓練計画書_評価(d As cデータ_基本) As cComboData
        ' キー
        Return New cComboData("", "")
    End Function

    ''' <summary>
    ''' Attached to Loaded印刷ダイアログ by InvokePrintData; subclasses replace the base message box.
    ''' </summary>
    Protected Overridable Sub 印刷処理クラス_ダイアログLoad(sender As Object, e As EventArgs)
        MsgBox("Load処理未実装")
    End Sub

    Public Overrides Sub Click_印刷ボタン(sender As Object, e As EventArgs)
        ' Screen values are copied into the data object before printing, so the printout reflects
        ' edits that have not been saved.
        InvokeScreen2Data()

        InvokePrintData()
    End Sub

    Public Overrides Function InvokePrintData() As Boolean
        Try
            ' A new print instance is created on each call, and the handler is attached to
            ' whatever 印刷処理クラス returns after that creation.
            Me.Create印刷処理クラスインスタンス()
            AddHandler 印刷処理クラス.Loaded印刷ダイアログ, AddressOf 印刷処理クラス_ダイアログLoad

            '印刷可能かの判定がここで行われる　※印刷処理クラスに任意の判定条件を記述すること
            印刷処理クラス.DoPrint()

            Return True

        Catch ex As Exception
            ' Any exception during creation or DoPrint is shown with its stack trace and turns
            ' into a False result.
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
            Return False
        End Try
    End Function

    Public Overridable Sub クライアントForm_DataListSelected(sender As Object, e As EventArgs)
        With 画面_クライアントForm
            ' Ignores the change raised by the handler's own revert.
            If mIsIgnoreEvent Then Exit Sub

            'DirtyCheck
            Dim isCancel As Boolean = False
            カテゴリ別共通リスト_Clicking(isCancel)
            ' On cancel the previous item is put back with events suppressed. If mOldObj is
            ' Nothing there is nothing to return to, so the handler continues without calling the
            ' Load前 hook.
            If isCancel Then
                If mOldObj IsNot Nothing Then
                    mIsIgnoreEvent = True
                    Me.画面_DataSelectList.SelectedItem = mOldObj
                    mIsIgnoreEvent = False
                    Exit Sub
                End If
            Else
                InvokeDataSelectListChanged_Load前()
            End If

            ' mOldObj is shared by all three lists, so after this it holds a top-list item.
            mOldObj = Me.画面_DataSelectList.SelectedItem

            Dim obj As cComboData = 画面_DataSelectList.SelectedItem
            If obj Is Nothing = False Then
                ' The top list only records its position; it loads no data.
                mSelIndex = Me.画面_DataSelectList.SelectedIndex

            End If
        End With
    End Sub

    Public Overridable Sub クライアントForm_DataListSelected_H27機能訓練計画書(sender As Object, e As EventArgs)
        With 画面_クライアントForm
            ' Same dirty-check and revert pattern as the top list, applied to the plan list.
            If mIsIgnoreEvent Then Exit Sub

            'DirtyCheck
            Dim isCancel As Boolean = False
            カテゴリ別共通リスト_Clicking(isCancel)
            If isCancel Then
                If mOldObj IsNot Nothing Then
                    mIsIgnoreEvent = True
                    Me.画面_DataSelectList_H27機能訓練計画書.SelectedItem = mOldObj
                    mIsIgnoreEvent = False
                    Exit Sub
                End If
            Else
                InvokeDataSelectListChanged_Load前()
            End If

            mOldObj = Me.画面_DataSelectList_H27機能訓練計画書.SelectedItem

            Dim obj As cComboData = 画面_DataSelectList_H27機能訓練計画書.SelectedItem
            If obj Is Nothing = False Then
                ' The remembered plan position is updated before the load, so a rebuild after
                ' saving returns here.
                mSelIndex_機能訓練 = Me.画面_DataSelectList_H27機能訓練計画書.SelectedIndex

                Dim arKey() As String = {}
                ' 内部キー is split on "___" and field 1 is the plan key. For example, "A___12___..."
                ' makes arKey(1) "12".
                If obj.内部キー <> "" Then arKey = Split(obj.内部キー, "___")

                ' The record is loaded into PropData and then copied to the screen; the controls
                ' in mH27機能訓練ボタン制御 are enabled afterwards.
                InvokeLoadData(String.Format(mFindKey, arKey(1)))
                InvokeData2Screen()

                'クラス => 画面コントロール 反映
                ''コントロール制御
                初期状態_コントロール全有効化(True, mH27機能訓練ボタン制御)
            End If
        End With
    End Sub

    Public Overridable Sub クライアントForm_DataListSelected_H27機能訓練計画書_評価(sender As Object, e As EventArgs)
        With 画面_クライアントForm
            ' Same dirty-check and revert pattern as the plan list, applied to the evaluation
            ' list.
            If mIsIgnoreEvent Then Exit Sub

            'DirtyCheck
            Dim isCancel As Boolean = False
            カテゴリ別共通リスト_Clicking(isCancel)
            If isCancel Then
                If mOldObj IsNot Nothing Then
                    mIsIgnoreEvent = True
                    Me.画面_DataSelectList_H27機能訓練計画書_評価.SelectedItem = mOldObj
                    mIsIgnoreEvent = False
                    Exit Sub
                End If
            Else
                InvokeDataSelectListChanged_Load前()
            End If

            mOldObj = Me.画面_DataSelectList_H27機能訓練計画書_評価.SelectedItem

            Dim obj As cComboData = 画面_DataSelectList_H27機能訓練計画書_評価.SelectedItem
            If obj Is Nothing = False Then
                mSelIndex_機能訓練_評価 = Me.画面_DataSelectList_H27機能訓練計画書_評価.SelectedIndex

                Dim arKey() As String = {}
                If obj.内部キー <> "" Then arKey = Split(obj.内部キー, "___")

                ' The static evaluation flag and number are set before InvokeLoadData, so the
                ' shared data class already has them during the load. arKey(3) must be numeric or
                ' Integer.Parse throws FormatException.
                cデータ_提供サービス計画_H27機能訓練計画01_基本.Is機能訓練計画書_評価 = True
                cデータ_提供サービス計画_H27機能訓練計画01_基本.w機能訓練計画書_評価No = Integer.Parse(arKey(3))  '機能訓練計画書_基本.H27_機能訓練計画書_評価No

                ' The plan record is looked up by key field 1, the same way as in the plan
                ' handler.
                InvokeLoadData(String.Format(mFindKey, arKey(1)))
                InvokeData2Screen()

                'クラス => 画面コントロール 反映
                ''コントロール制御
                初期状態_コントロール全有効化(True, mH27機能訓練ボタン制御)

            End If
        End With
    End Sub

    ''' <summary>
    ''' Called after a dirty check that was not cancelled and before the new item loads.
    ''' </summary>
    Public Overridable Sub InvokeDataSelectListChanged_Load前()
        '必要なら 機能訓練classCommon で update post処理
    End Sub

    Public Overridable Sub InvokeLoadData(Optional findStr As String = "")
        Dim data As cデータ_基本 = PropData
        ' Loads PropData with findStr as the filter; the other two arguments are passed as empty
        ' strings.
        data.LoadData("", findStr, "")
    End Sub

    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()
    End Sub

    Public Overrides Function InvokeScreen2Data() As Boolean

        ' The base result is passed on unchanged.
        If MyBase.InvokeScreen2Data() = False Then Return False

        Return True
    End Function

    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        ' The user list refresh depends only on the hook, not on whether the base save succeeded.
        ' Is複写 is cleared either way.
        InvokeSaveData = MyBase.InvokeSaveData(isNew)

        If InovkeSave利用者リスト更新前(isNew) Then 利用者リスト更新()
        Is複写 = False
    End Function

    Public Overridable Function InovkeSave利用者リスト更新前(isNew As Boolean) As Boolean
        'Overrideで 利用者リスト更新 の条件変更
        Return True
    End Function

    Public Overrides Function InvokeDeleteData() As Boolean
        ' The static flag is set first so that the data class uses its evaluation-delete
        ' condition.
        cデータ_提供サービス計画_H27機能訓練計画01_基本.IsDelete_機能訓練計画書_評価 = True   'データクラスDelete 条件

        ' With no evaluation selected, nothing is deleted and True is returned.
        InvokeDeleteData = True
        'データーセットする
        Dim MySelectItem As cComboData = Me.画面_DataSelectList_H27機能訓練計画書_評価.SelectedItem

        If MySelectItem IsNot Nothing Then
            'PKをもとめる
            Dim arKey() As String = {}
            ' Key field 4 of the evaluation item is used as the row key in the evaluation table.
            If MySelectItem.内部キー <> "" Then arKey = Split(MySelectItem.内部キー, "___")

            'データー削除
            InvokeDeleteData = PropData.DeleteData(cデータ_提供サービス計画_H27機能訓練計画04_評価.TBL_NAME(), arKey(4))

            ' The user list is refreshed only after a successful delete.
            If InvokeDeleteData Then
                利用者リスト更新()
            End If
        End If
    End Function

    Public Overridable Sub 利用者リスト更新()
        'Cashデータ更新
        mCashManager.ReloadCashData(False)

        'Cash中の利用者データから利用者MDIタブ 及び 利用者リストを表示
        m利用者リスト.RefreshRiyosyaList()
    End Sub

    Public Overridable Function 新規ボタンClick時_判定() As Boolean
        ' Returns True to stop the new action: first when no user is selected, then when the user
        ' has no plans, each with a message box.
        If mFirstCare_共通情報.Selected利用者Key = "" Then
            MsgBox("利用者が選択されていません。")
            Return True
        End If

        If Get機能訓練計画書数(mFirstCare_共通情報.Selected利用者Key) < 1 Then
            MsgBox("機能訓練計画書を作成後、評価してください。")
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' データを保存せず新規ボタンをclickされた場合の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Overrides Sub Click_新規ボタン(sender As Object, e As EventArgs)
        '判定処理
        If 新規ボタンClick時_判定() Then Exit Sub

        ' The save status starts as NONE. If nothing is dirty it stays NONE, so the dialog opens
        ' when the save succeeded or no save was needed.
        Is複写 = False
        mClick保存ボタン_ステータス = en.保存ボタン_ステータス.NONE

        ' Pending edits are saved through the normal save button path before a new record is
        ' started.
        If IsUpdate Then Click_保存ボタン(Nothing, Nothing)

        If mClick保存ボタン_ステータス = en.保存ボタン_ステータス.保存成功 OrElse mClick保存ボタン_ステータス = en.保存ボタン_ステータス.NONE Then

            ' The dialog receives the plan combo, its current index and item count, and the
            ' initial date.
            Dim dlg As New d新規作成_H27機能訓練評価Dlg(画面_DataSelectList_H27機能訓練計画書, _
                                                      画面_DataSelectList_H27機能訓練計画書.SelectedIndex, _
                                                      画面_DataSelectList_H27機能訓練計画書.Items.Count, _
                                                      dateDlg_評価日_初期値)

            ' OK with no plan chosen (the key is left empty) goes the way of a cancel.
            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso dlg.PK機能訓練計画書 <> "" Then
                ' Dialog results are stored. Static flags mark the evaluation dialog as active and
                ' the plan dialog as inactive, and the evaluation number 0 marks a new evaluation.
                NewDate = dlg.評価日
                wPK機能訓練計画書 = dlg.PK機能訓練計画書
                w機能訓練計画書SelectedText = dlg.cmb機能訓練計画書.Text
                c提供サービス計画書_H27機能訓練計画書.IsMakeDialog = False
                c提供サービス計画書_H27機能訓練計画書評価.IsMake評価Dialog = True
                cデータ_提供サービス計画_H27機能訓練計画01_基本.w機能訓練計画書_評価No = 0
            Else
                ' Cancel marks the save status as failed and leaves the screen unchanged.
                mClick保存ボタン_ステータス = en.保存ボタン_ステータス.保存失敗
                Exit Sub
            End If
            InvokeClearData()

            Dim PK機能訓練計画書() As String = {}

            ' The dialog key is split on "___". Field 1 loads the plan and, parsed as Integer,
            ' goes to the hook; field 0 is passed as PK通所介護計画書. For example, "7___12" loads with
            ' '12' and passes "7" and 12.
            If wPK機能訓練計画書 <> "" Then PK機能訓練計画書 = Split(wPK機能訓練計画書, "___")
            InvokeLoadData(String.Format(mFindKey, PK機能訓練計画書(1)))
            Invoke新規作成時DataSet(NewDate, PK機能訓練計画書(0), Integer.Parse(PK機能訓練計画書(1)), w機能訓練計画書SelectedText)

            '新規ボタン以外Disabled
            初期状態_コントロール全有効化(True, Me.m無視するコントロール)

            ' Every button is disabled while the new record is being set up.
            SetForm新規ボタン(False)
            SetForm保存ボタン(False)
            SetForm削除ボタン(False)
            SetForm印刷ボタン(False)

            'リストコントロールをFalseにして選択できないようにする
            '通所介護計画書リスト
            画面_DataSelectList.Enabled = False
            ' All lists are disabled but still positioned, so the user sees the context of the new
            ' record.
            If 画面_DataSelectList.Items.Count > 0 Then
                画面_DataSelectList.SelectedIndex = mSelIndex
            Else
                画面_DataSelectList.SelectedIndex = -1
            End If

            '機能訓練計画書リスト
            画面_DataSelectList_H27機能訓練計画書.Enabled = False
            If 画面_DataSelectList_H27機能訓練計画書.Items.Count > 0 Then
                画面_DataSelectList_H27機能訓練計画書.SelectedIndex = mSelIndex_機能訓練
            Else
                画面_DataSelectList_H27機能訓練計画書.SelectedIndex = -1
            End If

            '機能訓練計画書リスト　評価
            画面_DataSelectList_H27機能訓練計画書_評価.Enabled = False
            画面_DataSelectList_H27機能訓練計画書_評価.SelectedIndex = -1

            '複写？
            If Is複写 Then
                ' A copy starts dirty; otherwise the new-record hook runs and IsUpdate starts
                ' False.
                IsUpdate = True

            Else
                新規作成時の処理()
                IsUpdate = False

            End If

            '新規作成後機能訓練計画書インデックスを先頭にする
            mSelIndex_機能訓練 = 0

            ' The base hook then sets IsUpdate back to True, so a new record can always be saved.
            Invoke新規ボタンクリック後の処理()
        End If
    End Sub

    ''' <summary>
    ''' Hook that fills the new record from the dialog's date, keys and plan text; the base does
    ''' nothing.
    ''' </summary>
    Public Overridable Sub Invoke新規作成時DataSet(NewDate As Date, PK通所介護計画書 As String, PK機能訓練計画書 As Integer, 機能訓練計画書SelectedText As String)

    End Sub

    ''' <summary>
    ''' Overrides that do not set IsUpdate leave a new record unsaveable.
    ''' </summary>
    Public Overridable Sub Invoke新規ボタンクリック後の処理()
        '新規時は保存可能にする
        IsUpdate = True
    End Sub

    ''' <summary>
    ''' Runs only for a new record that is not a copy; the base does nothing.
    ''' </summary>
    Public Overridable Sub 新規作成時の処理()

    End Sub

    Public Overrides Sub Click_削除ボタン(sender As Object, e As EventArgs)
        ' データ保存確認 runs the confirmation flow for "削除". The screen is reset only when IsUpdate is
        ' False afterwards.
        Dim UserSelect As Boolean = False

        データ保存確認(UserSelect, "削除", False)
        If IsUpdate = False Then

            'コンボボックスを先頭にする
            If 画面_DataSelectList_H27機能訓練計画書_評価.Items.Count > 0 Then
                ' The evaluation position goes to 0 when items remain, or to -1 when the list is
                ' empty, before startup reruns.
                mSelIndex_機能訓練_評価 = 0
            Else
                mSelIndex_機能訓練_評価 = -1
            End If
            クライアントForm_Myプログラム開始()
        End If
    End Sub

    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        ' The base refresh runs first, then this screen's notification.
        MyBase.bcカテゴリ別共通リスト_Refresh()
        'INSERT FOR CF
        Notifyカテゴリ別共通リスト_Refresh()
        'END
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        'Save確認する？Dirtyか？
        mIs画面切替え直前 = True
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        mIs画面切替え直前 = False
    End Sub

    ''' <summary>
    ''' The last user handled, so choosing the same user again reloads nothing.
    ''' </summary>
    Private Old_Selected利用者Key As String

    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Riyosya As String)
        ' An empty user key is ignored.
        If PK_Riyosya = "" Then
            Exit Sub
        End If

        ' For a new user, all three positions are reset, the user-change hook runs, and then
        ' startup reruns.
        If Old_Selected利用者Key <> PK_Riyosya Then
            Old_Selected利用者Key = PK_Riyosya
            mSelIndex = 0                   '通所介護計画書
            mSelIndex_機能訓練 = 0          '機能訓練計画書
            mSelIndex_機能訓練_評価 = 0     '機能訓練計画書評価

            '利用者切替え後の機能訓練_利用者依存処理
            Call カテゴリ別共通リスト_Click後_利用者Change()

            クライアントForm_Myプログラム開始()
        End If
    End Sub

    Public Overridable Sub カテゴリ別共通リスト_Click後_利用者Change()
        '利用者切替え処理
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        ' This screen always shows the user information list.
        Return en.XXリスト表示.利用者情報リスト
    End Function

    ' T通所情報検索用
    Public Function MakeListOfNew( _
           argTableName As String, _
           argSQL検索条件 As String, _
           argSQLソート As String _
          ) As cデータ_基本()
        ' Starts as an empty array, not Nothing, so callers can read Length and loop over it when
        ' no rows match.
        Dim result() As cデータ_基本 = {}
        Dim iCtr As Integer = 0

        '抽出データ を 配列にコピー こうしないと数が合わない
        For Each adoObj As cAdo In New SelectAll(argTableName, argSQL検索条件, argSQLソート, Nothing)
            Dim d As cデータ_基本 = Createデータ_基本インスタンス()
            ReDim Preserve result(iCtr)
            ' データ設定
            adoObj.Load_1レコード(d, d.GetType.GetFields)
            result(iCtr) = d
            iCtr += 1
        Next

        Return result
    End Function

    ''' <summary>
    ''' H27用cデータクラスを作成する
    ''' </summary>
    ''' <param name="argTableName"></param>
    ''' <param name="argSQL検索条件"></param>
    ''' <param name="argSQLソート"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function MakeListOfNew_H27機能訓練計画書( _
           argTableName As String, _
           argSQL検索条件 As String, _
           argSQLソート As String _
          ) As cデータ_基本()
        ' Same as MakeListOfNew, using the plan factory.
        Dim result() As cデータ_基本 = {}
        Dim iCtr As Integer = 0

        '抽出データ を 配列にコピー こうしないと数が合わない
        For Each adoObj As cAdo In New SelectAll(argTableName, argSQL検索条件, argSQLソート, Nothing)
            Dim d As cデータ_基本 = Createデータ_基本インスタンス_H27機能訓練計画書()
            ReDim Preserve result(iCtr)
            ' データ設定
            adoObj.Load_1レコード(d, d.GetType.GetFields)
            result(iCtr) = d
            iCtr += 1
        Next

        Return result
    End Function

    ''' <summary>
    ''' H27用cデータクラスを作成する　機能訓練計画書評価
    ''' </summary>
    ''' <param name="argTableName"></param>
    ''' <param name="argSQL検索条件"></param>
    ''' <param name="argSQLソート"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function MakeListOfNew_H27機能訓練計画書_評価( _
           argTableName As String, _
           argSQL検索条件 As String, _
           argSQLソート As String _
          ) As cデータ_基本()
        ' Same as MakeListOfNew, using the evaluation factory.
        Dim result() As cデータ_基本 = {}
        Dim iCtr As Integer = 0

        '抽出データ を 配列にコピー こうしないと数が合わない
        For Each adoObj As cAdo In New SelectAll(argTableName, argSQL検索条件, argSQLソート, Nothing)
            Dim d As cデータ_基本 = Createデータ_基本インスタンス_H27機能訓練計画書_評価()
            ReDim Preserve result(iCtr)
            ' データ設定
            adoObj.Load_1レコード(d, d.GetType.GetFields)
            result(iCtr) = d
            iCtr += 1
        Next

        Return result
    End Function

    Protected Overridable Function Createデータ_基本インスタンス() As cデータ_基本
        ' The base factories throw NotImplementedException, so a subclass must override each one
        ' before the matching MakeListOfNew is called.
        Throw New NotImplementedException ' Override Me
    End Function

    Protected Overridable Function Createデータ_基本インスタンス_H27機能訓練計画書() As cデータ_基本
        Throw New NotImplementedException ' Override Me
    End Function

    Protected Overridable Function Createデータ_基本インスタンス_H27機能訓練計画書_評価() As cデータ_基本
        Throw New NotImplementedException ' Override Me
    End Function

    ''あらゆるデータを表示する場合はここをOverrideしてReturn -1
    Public Function GetSelectedIndexOf作成リストBy前回作成時データ() As Integer
        ' Returns the index of the first mViewList element whose 更新キー matches. With an empty key
        ' or no match, it returns the Integer default 0.
        If 前回作成時データ_更新キー <> "" Then
            For i As Integer = 0 To mViewList.Length - 1
                If mViewList(i).更新キー = 前回作成時データ_更新キー Then
                    Return i
                End If
            Next i
        End If
    End Function

    ''' <summary>
    ''' Key of the previously created data. An empty value skips the search in
    ''' GetSelectedIndexOf作成リストBy前回作成時データ.
    ''' </summary>
    Protected Overridable Property 前回作成時データ_更新キー As String

    Public Function SetPrintData_機能訓練(pmData As cデータ_提供サービス計画_H27機能訓練計画01_基本) As cデータ_提供サービス計画_H27機能訓練計画01_基本
        ' Six columns are read by separate queries keyed on pmData.PK_機能訓練計画書_基本. The same object
        ' is changed in place and returned.
        Dim adoObj As cAdo = fc.AdoObj_Seq

        pmData.作成者 = Get機能訓練計画01データ_カラム指定(adoObj, "作成者", pmData.PK_機能訓練計画書_基本)
        pmData.特記事項 = Get機能訓練計画01データ_カラム指定(adoObj, "特記事項", pmData.PK_機能訓練計画書_基本)

        'FC内部構造内　機能訓練計画01から印刷用08へ

        pmData.障害老人の日常生活自立度 = Get機能訓練計画01データ_カラム指定(adoObj, "障害老人の日常生活自立度", pmData.PK_機能訓練計画書_基本)
        pmData.認知症老人の日常生活自立度 = Get機能訓練計画01データ_カラム指定(adoObj, "認知症老人の日常生活自立度", pmData.PK_機能訓練計画書_基本)

        pmData.加算1_プログラム立案者 = Get機能訓練計画01データ_カラム指定(adoObj, "加算1_プログラム立案者", pmData.PK_機能訓練計画書_基本)
        pmData.加算2_プログラム立案者 = Get機能訓練計画01データ_カラム指定(adoObj, "加算2_プログラム立案者", pmData.PK_機能訓練計画書_基本)

        Return pmData
    End Function

    Private Function Get機能訓練計画01データ_カラム指定(adoObj As cAdo, カラム名 As String, PK_機能訓練計画書 As Integer) As String
        Dim s As String = String.Empty
        ' Builds a single-column SELECT with the column and table names in brackets and the key in
        ' quotes, then reads that column as a string.
        adoObj.GetRs(String.Format("SELECT [{0}] FROM [{1}] WHERE [PK_機能訓練計画書_基本] = '{2}'", カラム名, cデータ_提供サービス計画_H27機能訓練計画01_基本.TBL_NAME(), PK_機能訓練計画書))
        s = adoObj.GetString(カラム名)

        Return s
    End Function


    ''' <summary>
    ''' Finds the highest evaluation PK across the whole table, for every user. An empty table gives
    ''' 0. With DB登録用番号 it adds 1, so a maximum of 41 gives 42.
    ''' </summary>
    Public Function GetPK機能訓練計画書評価(Optional DB登録用番号 As Boolean = False) As Integer
        GetPK機能訓練計画書評価 = 0

        Dim adoObj As cAdo = fc.AdoObj_Seq
        Dim s1 As String

        adoObj.GetRs(String.Format("SELECT MAX(PK_機能訓練計画書_評価) AS [MAXNO] FROM T_サービス計画_提供_機能訓練計画書04_評価"))
        s1 = adoObj.GetString("MAXNO")

        If s1 <> "" Then
            GetPK機能訓練計画書評価 = Integer.Parse(s1)
        Else
            'レコード無しならNONE
        End If

        'DB登録の為なら次のカウント番号
        If DB登録用番号 Then
            GetPK機能訓練計画書評価 += 1
        End If
    End Function

    ''' <summary>
    ''' 機能訓練計画書数
    ''' </summary>
    ''' <param name="FK利用者"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Get機能訓練計画書数(FK利用者 As String) As Integer
        ' Counts this user's plans with H27フォーマット '1' that are not marked deleted. Quotes in the
        ' key are doubled before it is put into the SQL.
        Get機能訓練計画書数 = 0

        Dim adoObj As cAdo = fc.AdoObj_Seq
        Dim s1 As String

        adoObj.GetRs(String.Format("SELECT COUNT(*) AS [CNT] FROM T_サービス計画_提供_機能訓練計画書01_基本 WHERE [FK_利用者] = '{0}' AND [H27フォーマット] = '1' AND [レコード削除情報] IS NULL", Replace(FK利用者, "'", "''")))
        s1 = adoObj.GetString("CNT")

        If s1 <> "" Then
            Get機能訓練計画書数 = Integer.Parse(s1)
        Else
            'レコード無しならNONE
        End If
    End Function

    ''' <summary>
    ''' 利用者個人の『機能訓練計画書_最新評価日』と機能訓練計画書_最新評価Noの更新
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub 利用者個人_H27機能訓練計画書評価日_update(FK_利用者 As String)

        Dim adoObj As cAdo = Nothing
        ' Reads the latest evaluation first. With none, the date stays at its default and the
        ' number at 0, and those values are written.
        Dim adoObj_H27機能訓練計画書_評価 As cAdo = GetDataRow_T_サービス計画_提供_機能訓練計画書04_評価(FK_利用者)
        Dim dtH27_機能訓練計画書_最新評価日 As Date = Nothing
        Dim H27_機能訓練計画書_最新評価番号 As Integer = 0
        If adoObj_H27機能訓練計画書_評価.EOF = False Then
            dtH27_機能訓練計画書_最新評価日 = adoObj_H27機能訓練計画書_評価.GetDate("評価日")
            H27_機能訓練計画書_最新評価番号 = adoObj_H27機能訓練計画書_評価.GetInt("評価No")
        End If

        ' adoObj is always Nothing at this point, so a lock is always taken.
        If adoObj Is Nothing Then
            adoObj = mLock.LockDB()
        End If

        ' Opens the user's M_利用者_個人 row for update. If no row is returned, the lock is released
        ' and nothing is written.
        adoObj.GetRs_Update("M_利用者_個人", String.Format("[PK_利用者] = '{0}'", Replace(FK_利用者, "'", "''")))
        If adoObj.EOF Then
            'アクセス権無し？
            mLock.UnLockDB(adoObj, "", Date.MinValue)
            Exit Sub
        Else
            ' Writes both values, saves the row and releases the lock.
            adoObj.SetDate("H27_機能訓練計画書_最新評価日", dtH27_機能訓練計画書_最新評価日)
            adoObj.SetInt("H27_機能訓練計画書_最新評価番号", H27_機能訓練計画書_最新評価番号)
            adoObj.Update()
            mLock.UnLockDB(adoObj, "", Date.MinValue)
        End If
    End Sub

    ''' <summary>
    ''' 利用者情報_情報_最大評価日取得
    ''' </summary>
    ''' <param name="FK_利用者">利用者情報FK</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetDataRow_T_サービス計画_提供_機能訓練計画書04_評価(FK_利用者 As String) As cAdo
        Dim adoObj As cAdo = fc.AdoObj_Seq
        ' TOP 1 picks the latest undeleted evaluation. Rows are sorted by the number before the
        ' first "_" in FK_通所介護計画書, then by plan key, then by evaluation PK, all descending.
        ' Because the prefix is cast to int, "12_3" sorts before "9_5".
        adoObj.GetRs("Select TOP 1 * From [T_サービス計画_提供_機能訓練計画書04_評価] " &
                 "Where [FK_利用者] = '" & Replace(FK_利用者, "'", "''") & "' AND [レコード削除情報] Is NULL " &
                      "Order By CAST(SUBSTRING([FK_通所介護計画書], 1, CHARINDEX('_', [FK_通所介護計画書]) - 1) AS int) desc, [FK_機能訓練計画書_基本] desc, PK_機能訓練計画書_評価 desc")

        Return adoObj
    End Function

End Class
