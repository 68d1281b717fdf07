Option Explicit On

Imports FCLib
Imports FCLib.cErr

''' <summary>
''' Base of the H27 training plan screen. Two lists cascade: the H27 day-care plans (画面_DataSelectList)
''' and the training plans made under them (画面_DataSelectList_H27機能訓練計画書). A training plan list key
''' is "&lt;day-care plan key&gt;___&lt;PK_機能訓練計画書_基本&gt;".
''' </summary>
Public MustInherit Class Abstract画面_基本_H27機能訓練計画書関連
    Inherits c画面_基本

    ' プロパティー
    Public mViewList() As cデータ_基本     ' Key1 項目選択用配列
    Public mViewList_H27機能訓練計画書() As cデータ_基本     ' Key1 項目選択用配列

    Public m無視するコントロール() As Control
    Public mH27機能訓練ボタン制御() As Control

    ''' <summary>
    ''' {0} is the training plan key. Only H27-format plans match.
    ''' </summary>
    Public mFindKey As String = "[PK_機能訓練計画書_基本] = '{0}' AND H27フォーマット = '1'"

    Public mSelIndex As Integer = 0
    Public mSelIndex_機能訓練 As Integer = 0

    Public Is複写 As Boolean = False

    ''' <summary>
    ''' Starting date of the new-plan dialog. Nothing means today.
    ''' </summary>
    Public date新規作成Dlg_作成日_初期値 As Date = Nothing

    '画面切替え直前かの判定用
    Private mIs画面切替え直前 As Boolean = False
    Private mOldObj As cComboData
    Private mIsIgnoreEvent As Boolean
    Public NewDate As Date = Now

    Public MustOverride ReadOnly Property 画面_クライアントForm() As Form
    Public MustOverride ReadOnly Property PropData() As cデータ_基本
    Public MustOverride ReadOnly Property 画面_利用者パネル() As My利用者パネル
    Public MustOverride ReadOnly Property 画面_DataSelectList() As ComboBox
    Public MustOverride ReadOnly Property 画面_DataSelectList_H27機能訓練計画書() As ComboBox
    Protected MustOverride Sub Create印刷処理クラスインスタンス()
    Protected MustOverride ReadOnly Property 印刷処理クラス() As I印刷_計画書系_基本

    ' コンストラクタ
    Public Sub New()
        MyBase.New()

        m利用者リスト.s_利用者リスト作成日順再表示_サービス計画()
    End Sub

    ''' <summary>
    ''' フォームロード時処理
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        ' データクラス クリア
        InvokeClearData()

        InvokeEnabledControls(Me.PropData.ItemList, "" <> mFirstCare_共通情報.Selected利用者Key)

        ' コンボボックス 内容設定
        InvokeMakeList()
        SetForm新規ボタン("" <> mFirstCare_共通情報.Selected利用者Key)

        With Me.画面_DataSelectList
            .Enabled = .Items.Count > 0
            If .Items.Count > 0 Then
                If mSelIndex < .Items.Count Then .SelectedIndex = Math.Max(mSelIndex, 0)
            End If
        End With

        ' The training plan list is filled only when the person has day-care plans.
        If Me.画面_DataSelectList.Items.Count > 0 Then
            InvokeMakeList_H27機能訓練計画書()

            With Me.画面_DataSelectList_H27機能訓練計画書
                If .Items.Count > 0 Then
                    .Enabled = True
                    If mSelIndex_機能訓練 < .Items.Count Then .SelectedIndex = Math.Max(mSelIndex_機能訓練, 0)
                Else
                    .SelectedIndex = -1
                    .Enabled = False
                    初期状態_コントロール全有効化(False, m無視するコントロール)  'データ無しなら検索条件のあるコントロール以外はdisable
                End If
            End With
        Else
            Me.画面_DataSelectList_H27機能訓練計画書.Items.Clear()
            Me.画面_DataSelectList_H27機能訓練計画書.Enabled = False
            Me.初期状態_コントロール全有効化(False, Me.m無視するコントロール)  'データ無しなら検索条件のあるコントロール以外はdisable
        End If

        'Dirty False
        IsUpdate = False
        bcShow利用者パネル(mFirstCare_共通情報.Selected利用者Key)
        Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    Public Overrides ReadOnly Property Is新規作成時の複写あり() As Boolean
        Get
            ' A copy needs a training plan on screen.
            Return 画面_DataSelectList_H27機能訓練計画書.SelectedIndex >= 0
        End Get
    End Property

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Me.PropData
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return Me.画面_クライアントForm
    End Function

    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        Return True
    End Function

    Private Sub クライアントForm_最小化(sender As Object, e As EventArgs)
        If 画面_クライアントForm Is Nothing Then Exit Sub

        If 画面_クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub

    Public Overridable Sub AddHandler_Sub()
        AddHandler 画面_クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化

        AddHandler 画面_DataSelectList.SelectedIndexChanged, AddressOf クライアントForm_DataListSelected
        AddHandler 画面_DataSelectList_H27機能訓練計画書.SelectedIndexChanged, AddressOf クライアントForm_DataListSelected_H27機能訓練計画書
    End Sub

    ''' <summary>
    ''' 画面のカスタマイズ(利用者パネルの表示)
    ''' </summary>
    Public Overrides Sub bcShow利用者パネル(PK_Key As String)
        If 画面_利用者パネル Is Nothing Then Exit Sub

        Dim Cash利用者 As cCashRiyosya = mCashManager.Get利用者情報(PK_Key)
        m利用者パネル情報.Set利用者パネル情報(画面_利用者パネル, Cash利用者, Date.MinValue)
    End Sub

    ''' <summary>
    ''' 保存成功後処理
    ''' </summary>
    Public Overrides Sub bc保存成功()
        '利用者リスト更新
        If mIs画面切替え直前 = False Then m利用者リスト.RenewCashAndRiyosyaList(False)

        ' A new plan has no list entry yet: the lists are rebuilt with it on top.
        If 画面_DataSelectList_H27機能訓練計画書.SelectedIndex = -1 Then
            c提供サービス計画書_H27機能訓練計画書.機能訓練計画書ComboLastSelectedIndex = 0
            Me.mSelIndex_機能訓練 = 0
            クライアントForm_Myプログラム開始()
        Else
            If 画面_DataSelectList.Items.Count > 0 Then 画面_DataSelectList.Enabled = True
            If 画面_DataSelectList_H27機能訓練計画書.Items.Count > 0 Then
                画面_DataSelectList_H27機能訓練計画書.Enabled = True
                mSelIndex_機能訓練 = 画面_DataSelectList_H27機能訓練計画書.SelectedIndex
            End If
        End If

        c提供サービス計画書_H27機能訓練計画書.IsMakeDialog = False
    End Sub

    Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)
    End Sub

    Public Overrides Sub bcInitCombo(combo As ComboBox)
        MyBase.bcInitCombo(combo)
    End Sub

    ''' <summary>
    ''' データムから選択用リスト作成
    ''' </summary>
    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "",
                              Optional ByVal key1 As String = "",
                              Optional ByVal key2 As String = "",
                              Optional ByVal key3 As String = "",
                              Optional ByVal key4 As String = "",
                              Optional ByVal orderStr As String = "")
        List2MySelectList()
    End Sub

    Public Overrides Sub InvokeMakeList_H27機能訓練計画書(Optional ByVal findStr As String = "",
                              Optional ByVal key1 As String = "",
                              Optional ByVal key2 As String = "",
                              Optional ByVal key3 As String = "",
                              Optional ByVal key4 As String = "",
                              Optional ByVal orderStr As String = "")
        List2MySelectList_H27機能訓練計画書()
    End Sub

    Public Overridable Sub List2MySelectList()
        mIsIgnoreEvent = True
        With Me.画面_DataSelectList
            .Text = ""
            .Items.Clear()
            If mViewList IsNot Nothing Then
                For Each data As cデータ_基本 In mViewList
                    Dim item As cComboData = InvokeMakeListData(data)
                    If item.内部キー = "" Then Continue For
                    .Items.Add(item)
                Next
            End If
        End With
        mIsIgnoreEvent = False
    End Sub

    Public Overridable Sub List2MySelectList_H27機能訓練計画書()
        mIsIgnoreEvent = True
        With Me.画面_DataSelectList_H27機能訓練計画書
            .Text = ""
            .Items.Clear()
            If mViewList_H27機能訓練計画書 IsNot Nothing Then
                For Each data As cデータ_基本 In mViewList_H27機能訓練計画書
                    Dim item As cComboData = InvokeMakeListData_H27機能訓練計画書(data)
                    If item.内部キー = "" Then Continue For
                    .Items.Add(item)
                Next
            End If
            If .Items.Count = 0 Then .Enabled = False
        End With
        mIsIgnoreEvent = False
    End Sub

    ''' <summary>
    ''' リストに表示する文字列を作成　データ毎に　Oveerride要
    ''' </summary>
    Public Overridable Function InvokeMakeListData(d As cデータ_基本) As cComboData
        Return New cComboData("", "")
    End Function

    Public Overridable Function InvokeMakeListData_H27機能訓練計画書(d As cデータ_基本) As cComboData
        Return New cComboData("", "")
    End Function

    Protected Overridable Sub 印刷処理クラス_ダイアログLoad(sender As Object, e As EventArgs)
    End Sub

    Public Overrides Sub Click_印刷ボタン(sender As Object, e As EventArgs)
        InvokeScreen2Data()

        InvokePrintData()
    End Sub

    Public Overrides Function InvokePrintData() As Boolean
        Try
            Me.Create印刷処理クラスインスタンス()
            AddHandler 印刷処理クラス.Loaded印刷ダイアログ, AddressOf 印刷処理クラス_ダイアログLoad

            印刷処理クラス.DoPrint()
            Return True

        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Day-care plan list: the subclass keeps its index.
    ''' </summary>
    Public Overridable Sub クライアントForm_DataListSelected(sender As Object, e As EventArgs)
        If mIsIgnoreEvent Then Exit Sub
        If 画面_DataSelectList.SelectedIndex >= 0 Then mSelIndex = 画面_DataSelectList.SelectedIndex
    End Sub

    ''' <summary>
    ''' Training plan list: loads the chosen plan after the dirty check.
    ''' </summary>
    Public Overridable Sub クライアントForm_DataListSelected_H27機能訓練計画書(sender As Object, e As EventArgs)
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
        If obj IsNot Nothing Then
            mSelIndex_機能訓練 = Me.画面_DataSelectList_H27機能訓練計画書.SelectedIndex

            Dim arKey() As String = Split(obj.内部キー, "___")

            ' The day-care list follows the plan's parent.
            mIsIgnoreEvent = True
            For i As Integer = 0 To 画面_DataSelectList.Items.Count - 1
                If CType(画面_DataSelectList.Items(i), cComboData).内部キー = arKey(0) Then
                    画面_DataSelectList.SelectedIndex = i
                    mSelIndex = i
                    Exit For
                End If
            Next
            mIsIgnoreEvent = False

            InvokeLoadData(String.Format(mFindKey, arKey(1)))
            InvokeData2Screen()

            初期状態_コントロール全有効化(True, m無視するコントロール)
            SetForm削除ボタン(True)
            SetForm印刷ボタン(True)
            SetForm保存ボタン(True)
            IsUpdate = False
        End If
    End Sub

    Public Overridable Sub InvokeDataSelectListChanged_Load前()
    End Sub

    Public Overridable Sub InvokeLoadData(Optional findStr As String = "")
        PropData.LoadData("", findStr, "")
    End Sub

    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()
    End Sub

    Public Overrides Function InvokeScreen2Data() As Boolean
        Return MyBase.InvokeScreen2Data()
    End Function

    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        InvokeSaveData = MyBase.InvokeSaveData(isNew)

        If InovkeSave利用者リスト更新前(isNew) Then 利用者リスト更新()
        Is複写 = False
    End Function

    Public Overridable Function InovkeSave利用者リスト更新前(isNew As Boolean) As Boolean
        Return True
    End Function

    Public Overridable Sub 利用者リスト更新()
        mCashManager.ReloadCashData(False)
        m利用者リスト.RefreshRiyosyaList()
    End Sub

    Public Overridable Function 新規ボタンClick時_判定() As Boolean
        If mFirstCare_共通情報.Selected利用者Key = "" Then
            MsgBox("利用者が選択されていません。")
            Return True
        End If

        ' A training plan is made under a day-care plan.
        If 画面_DataSelectList.Items.Count = 0 Then
            MsgBox("通所介護計画書を作成後、機能訓練計画書を作成してください。")
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' 新規: the dialog gives the creation date, the day-care plan and whether to copy the plan on screen.
    ''' </summary>
    Public Overrides Sub Click_新規ボタン(sender As Object, e As EventArgs)
        If 新規ボタンClick時_判定() Then Exit Sub

        Is複写 = False
        mClick保存ボタン_ステータス = en.保存ボタン_ステータス.イベント保存成功

        If IsUpdate Then Click_保存ボタン(Nothing, Nothing)

        If mClick保存ボタン_ステータス <> en.保存ボタン_ステータス.イベント保存成功 AndAlso
           mClick保存ボタン_ステータス <> en.保存ボタン_ステータス.保存対象なし Then Exit Sub

        Dim dlg As New d新規作成_H27機能訓練基本Dlg(画面_DataSelectList, 画面_DataSelectList.SelectedIndex,
                                                  画面_DataSelectList_H27機能訓練計画書.Items.Count,
                                                  date新規作成Dlg_作成日_初期値)
        If dlg.ShowDialog() <> DialogResult.OK Then
            mClick保存ボタン_ステータス = en.保存ボタン_ステータス.イベント保存失敗
            Exit Sub
        End If
        NewDate = dlg.新規作成日
        Is複写 = dlg.RadioButton2.Checked
        c提供サービス計画書_H27機能訓練計画書.IsMakeDialog = True

        If Is複写 Then
            ' The plan on screen is kept and saved as a new one.
            Me.Getデータ_基本().更新キー = ""
            Me.新規作成のデータ複写後の処理()
            データ複写後の処理_H27機能訓練計画書(NewDate, dlg.PK通所介護計画書, dlg.通所介護計画書selectedIndex)
        Else
            InvokeClearData()
            Invoke新規作成時DataSet(NewDate, dlg.PK通所介護計画書, dlg.通所介護計画書selectedIndex)
            初期状態_コントロール全有効化(True, m無視するコントロール)
        End If

        SetForm新規ボタン(False)
        SetForm削除ボタン(False)
        SetForm印刷ボタン(False)

        ' The lists stay locked while the new plan is edited.
        画面_DataSelectList.Enabled = False
        mIsIgnoreEvent = True
        画面_DataSelectList_H27機能訓練計画書.SelectedIndex = -1
        mIsIgnoreEvent = False
        画面_DataSelectList_H27機能訓練計画書.Enabled = False

        If Is複写 Then
            IsUpdate = True
        Else
            新規作成時の処理()
            IsUpdate = False
        End If

        mSelIndex_機能訓練 = 0

        Invoke新規ボタンクリック後の処理()
    End Sub

    Public Overridable Sub Invoke新規作成時DataSet(NewDate As Date, PK通所介護計画書 As String, 通所介護SelectedIndex As Integer)
    End Sub

    Public Overridable Sub データ複写後の処理_H27機能訓練計画書(NewDate As Date, PK通所介護計画書 As String, 通所介護SelectedIndex As Integer)
    End Sub

    Public Overridable Sub Invoke新規ボタンクリック後の処理()
        '新規時は保存可能にする
        IsUpdate = True
    End Sub

    Public Overridable Sub 新規作成時の処理()
    End Sub

    Public Overrides Sub Click_削除ボタン(sender As Object, e As EventArgs)
        Dim UserSelect As Boolean = False

        データ保存確認(UserSelect, "削除", False)
        If IsUpdate = False Then
            mSelIndex_機能訓練 = 0
            クライアントForm_Myプログラム開始()
        End If
    End Sub

    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        MyBase.bcカテゴリ別共通リスト_Refresh()
        Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        mIs画面切替え直前 = True
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        mIs画面切替え直前 = False
    End Sub

    Private Old_Selected利用者Key As String

    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Riyosya As String)
        If PK_Riyosya = "" Then Exit Sub

        If Old_Selected利用者Key <> PK_Riyosya Then
            Old_Selected利用者Key = PK_Riyosya
            mSelIndex = 0
            mSelIndex_機能訓練 = 0
            カテゴリ別共通リスト_Click後_利用者Change()
            クライアントForm_Myプログラム開始()
        End If
    End Sub

    Public Overridable Sub カテゴリ別共通リスト_Click後_利用者Change()
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function

    Public Function MakeListOfNew(argTableName As String, argSQL検索条件 As String, argSQLソート As String) As cデータ_基本()
        Dim result As New List(Of cデータ_基本)
        For Each adoObj As cAdo In New SelectAll(argTableName, argSQL検索条件, argSQLソート, Nothing)
            Dim d As cデータ_基本 = Createデータ_基本インスタンス()
            adoObj.Load_1レコード(d, d.GetType.GetFields)
            result.Add(d)
        Next
        Return result.ToArray
    End Function

    Public Function MakeListOfNew_H27機能訓練計画書(argTableName As String, argSQL検索条件 As String, argSQLソート As String) As cデータ_基本()
        Dim result As New List(Of cデータ_基本)
        For Each adoObj As cAdo In New SelectAll(argTableName, argSQL検索条件, argSQLソート, Nothing)
            Dim d As cデータ_基本 = Createデータ_基本インスタンス_H27機能訓練計画書()
            adoObj.Load_1レコード(d, d.GetType.GetFields)
            result.Add(d)
        Next
        Return result.ToArray
    End Function

    Protected Overridable Function Createデータ_基本インスタンス() As cデータ_基本
        Throw New NotImplementedException ' Override Me
    End Function

    Protected Overridable Function Createデータ_基本インスタンス_H27機能訓練計画書() As cデータ_基本
        Throw New NotImplementedException ' Override Me
    End Function

    ''' <summary>
    ''' Creation date of the newest live training plan made under the given day-care plan (Nothing if none).
    ''' </summary>
    Public Shared Function Get機能訓練計画書_前回作成日(adoObj As cAdo, pFK_利用者 As String, pFK_通所介護計画書 As String) As Date
        Dim rtnDate As Date = Nothing
        adoObj.GetRs($"SELECT MAX([作成日]) AS [LATEST] FROM [{cデータ_提供サービス計画_H27機能訓練計画01_基本.TBL_NAME()}] " &
                     $"WHERE [FK_利用者] = '{Replace(pFK_利用者, "'", "''")}' AND [FK_通所介護計画書] = '{Replace(pFK_通所介護計画書, "'", "''")}' " &
                     "AND [H27フォーマット] = '1' AND [レコード削除情報] IS NULL")
        Dim s As String = adoObj.GetString("LATEST")
        If s <> "" Then rtnDate = DateJp.Parse(s)
        Return rtnDate
    End Function

    ''' <summary>
    ''' The day-care plan (number and creation date) of the given key.
    ''' </summary>
    Public Function Get_通所介護計画書_計画書番号_作成日(PK_通所介護計画書 As String) As cデータ_提供サービス計画書_H27通所介護計画書
        Dim rec As New cデータ_提供サービス計画書_H27通所介護計画書
        For Each dr As cAdo In New SelectAll(cデータ_提供サービス計画書_H27通所介護計画書.TBL_NAME, $"[PK_通所介護計画書] = '{Replace(PK_通所介護計画書, "'", "''")}'", "", fc.AdoObj_Seq)
            dr.Load_1レコード(rec, rec.GetType.GetFields)
            Exit For
        Next
        Return rec
    End Function

    ''' <summary>
    ''' The training plan with the highest number under the given day-care plan.
    ''' </summary>
    Public Function Get_機能訓練計画書_最大計画書番号_作成日(PK_通所介護計画書 As String) As cデータ_提供サービス計画_H27機能訓練計画01_基本
        Dim rec As New cデータ_提供サービス計画_H27機能訓練計画01_基本
        For Each dr As cAdo In New SelectAll(cデータ_提供サービス計画_H27機能訓練計画01_基本.TBL_NAME, $"[FK_通所介護計画書] = '{Replace(PK_通所介護計画書, "'", "''")}' AND [H27フォーマット] = '1' AND [レコード削除情報] IS NULL", "[計画書番号] desc, [PK_機能訓練計画書_基本] desc", fc.AdoObj_Seq)
            dr.Load_1レコード(rec, rec.GetType.GetFields)
            Exit For
        Next
        Return rec
    End Function

    ''' <summary>
    ''' The day-care plan a new training plan takes its data from.
    ''' </summary>
    Public Function Get_通所介護計画書_基本データ_For機能訓練計画書(FK_利用者 As String, PK_通所介護計画書 As String) As cデータ_提供サービス計画書_H27通所介護計画書
        Dim rec As New cデータ_提供サービス計画書_H27通所介護計画書
        For Each dr As cAdo In New SelectAll(cデータ_提供サービス計画書_H27通所介護計画書.TBL_NAME, $"[FK_利用者] = '{Replace(FK_利用者, "'", "''")}' AND [PK_通所介護計画書] = '{Replace(PK_通所介護計画書, "'", "''")}'", "", fc.AdoObj_Seq)
            dr.Load_1レコード(rec, rec.GetType.GetFields)
            Exit For
        Next
        Return rec
    End Function

    ''' <summary>
    ''' True when an evaluation is made on the training plan.
    ''' </summary>
    Public Function IsExists機能訓練計画書評価(PK_機能訓練計画書_基本 As Integer, FK_利用者 As String) As Boolean
        Dim adoObj As cAdo = fc.AdoObj_Seq
        Dim cnt As Integer = adoObj.GetRs_SelectCount(cデータ_提供サービス計画_H27機能訓練計画04_評価.TBL_NAME(),
                                       $"[FK_機能訓練計画書_基本] = '{PK_機能訓練計画書_基本}' AND [FK_利用者] = '{Replace(FK_利用者, "'", "''")}' AND [レコード削除情報] IS NULL", "", False)
        Return cnt > 0
    End Function

    ''' <summary>
    ''' The person's newest live H27 training plan (作成日 Nothing when none).
    ''' </summary>
    Public Function Get更新用利用者データ_機能訓練計画書(FK_利用者 As String) As cデータ_提供サービス計画_H27機能訓練計画01_基本
        Dim rec As New cデータ_提供サービス計画_H27機能訓練計画01_基本
        For Each dr As cAdo In New SelectAll(cデータ_提供サービス計画_H27機能訓練計画01_基本.TBL_NAME, $"[FK_利用者] = '{Replace(FK_利用者, "'", "''")}' AND [H27フォーマット] = '1' AND [レコード削除情報] IS NULL", "[作成日] desc, [計画書番号] desc", fc.AdoObj_Seq)
            dr.Load_1レコード(rec, rec.GetType.GetFields)
            Exit For
        Next
        Return rec
    End Function

    ''' <summary>
    ''' Writes the newest training plan date to the person (M_利用者_個人.H27_機能訓練計画書_最新作成日).
    ''' A locked ado passed in stays locked.
    ''' </summary>
    Public Sub 利用者個人_H27機能訓練計画書作成日_update(FK_利用者 As String, mData As cデータ_提供サービス計画_H27機能訓練計画01_基本, Optional iLockedAdo As cAdo = Nothing)
        Dim ado As cAdo = iLockedAdo
        If ado Is Nothing Then ado = mLock.LockDB(en.LOCK_TYPE.READ_ONLY)

        ado.GetRs_Update("M_利用者_個人", $"[PK_利用者] = '{Replace(FK_利用者, "'", "''")}'")
        If ado.EOF = False Then
            ado.SetDate("H27_機能訓練計画書_最新作成日", If(mAdo.isNullDate(mData.作成日), DateTime.MinValue, mData.作成日))
            ado.Update()
        End If
        If iLockedAdo Is Nothing Then mLock.UnLockDB(ado, "", DateTime.MinValue)
    End Sub

    Protected Overridable Property 前回作成時データ_更新キー As String

End Class
