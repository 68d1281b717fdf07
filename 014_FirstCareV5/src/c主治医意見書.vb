Imports FCLib

''' <summary>
''' 主治医意見書 (the attending doctor's opinion) of the selected user. Written from its dispatch line
''' (mRun_Brivaria, 療養指導 page 8) and its data class cデータ_主治医意見書, in the pattern of the
''' plan screens (c療養管理_在宅医療計画書): the list shows the user's opinions newest first; the
''' data class numbers a new one when it is saved. The data class has no print class, so the
''' screen has no print button. The doctor's page bar leads to its sibling sheets, as on those sheets.
''' </summary>
Public Class c主治医意見書
    Inherits c画面_基本

    Private WithEvents クライアントForm As f主治医意見書
    Public Const DB_TBL_NAME As String = "T_サービス計画_療養管理_病院_主治医意見書"

    Private mData As cデータ_主治医意見書
    Private mViewList() As cデータ_主治医意見書 = {}
    Private mSelIndex As Integer = 0
    Private mIs画面切替え直前 As Boolean = False
    Private mIsIgnoreEvent As Boolean = False
    Private mOldObj As FCLib.cComboData
    Private mOld_PK_Riyosya As String = ""

    Sub New()
        クライアントForm = New f主治医意見書

        AddHandler クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化
        AddHandler クライアントForm.cmb作成日.SelectedIndexChanged, AddressOf クライアントForm_作成日リストSelected
        AddHandler クライアントForm.My療養管理_医師向け_計画書PageButton1._MyButtonsClicking, AddressOf クライアントForm_計画書PageButtonsCliking

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim items As List(Of cItemData) = MyBase.CreateControlList()
        SetContextMenu(DB_TBL_NAME, items, "")
        mData = New cデータ_主治医意見書(items, DB_TBL_NAME)
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        InvokeClearData()
        ' Inputs and the new button are enabled only while a user is selected.
        InvokeEnabledControls(mData.ItemList, mFirstCare_共通情報.Selected利用者Key <> "")
        InvokeMakeList()
        SetForm新規ボタン(mFirstCare_共通情報.Selected利用者Key <> "")
        With クライアントForm.cmb作成日
            .Enabled = (.Items.Count > 0)
            If .Items.Count > 0 Then
                ' The list is newest first; the remembered row is kept while it exists.
                .SelectedIndex = Math.Min(mSelIndex, .Items.Count - 1)
            Else
                初期状態_コントロール全有効化(False, {クライアントForm.My療養管理_医師向け_計画書PageButton1})
            End If
        End With
        IsUpdate = False
        bcShow利用者パネル(mFirstCare_共通情報.Selected利用者Key)
        Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        Return True
    End Function

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function

    Private Sub クライアントForm_最小化(ByVal sender As Object, ByVal e As EventArgs)
        If クライアントForm Is Nothing Then
            Exit Sub
        ElseIf クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub

    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        mViewList = cデータ_基本.MakeList(Of cデータ_主治医意見書)(DB_TBL_NAME,
                            String.Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")),
                            "[作成番号] desc", "", Nothing)
        If mViewList Is Nothing Then mViewList = {}
        mIsIgnoreEvent = True
        With クライアントForm.cmb作成日
            .Items.Clear()
            For Each d As cデータ_主治医意見書 In mViewList
                .Items.Add(New FCLib.cComboData(Format(d.作成番号, "0#") & "　" & fc.d日付関係.和暦YMD(d.記入年月日, False), d.更新キー))
            Next
            .SelectedIndex = -1
        End With
        mIsIgnoreEvent = False
        mOldObj = Nothing
    End Sub

    ''' <summary>
    ''' A record chosen in the list is loaded after unsaved changes are settled; a cancel puts the
    ''' previous record back in the list.
    ''' </summary>
    Private Sub クライアントForm_作成日リストSelected(ByVal sender As Object, ByVal e As EventArgs)
        If mIsIgnoreEvent Then Exit Sub
        Dim isCancel As Boolean = False
        カテゴリ別共通リスト_Clicking(isCancel)
        If isCancel AndAlso mOldObj IsNot Nothing Then
            mIsIgnoreEvent = True
            クライアントForm.cmb作成日.SelectedItem = mOldObj
            mIsIgnoreEvent = False
            Exit Sub
        End If
        mOldObj = TryCast(クライアントForm.cmb作成日.SelectedItem, FCLib.cComboData)
        If mOldObj Is Nothing Then Exit Sub
        mSelIndex = クライアントForm.cmb作成日.SelectedIndex
        Is新規作成中 = False
        mData.LoadData("", String.Format("[更新キー] = '{0}'", Replace(mOldObj.内部キー, "'", "''")), "")
        InvokeData2Screen()
        初期状態_コントロール全有効化(True)
        SetForm削除ボタン(True)
    End Sub

    Public Overrides Sub Click_新規ボタン(ByVal sender As Object, ByVal e As EventArgs)
        If mFirstCare_共通情報.Selected利用者Key = "" Then
            MsgBox("利用者が選択されていません。")
            Exit Sub
        End If
        MyBase.Click_新規ボタン(sender, e)
        If Not Is新規作成中 Then Exit Sub
        ' The new record stays out of the list until it is saved.
        mIsIgnoreEvent = True
        クライアントForm.cmb作成日.SelectedIndex = -1
        mIsIgnoreEvent = False
        mOldObj = Nothing
        mData.記入年月日 = Today
        InvokeData2Screen()
    End Sub

    Public Overrides Function InvokeScreen2Data() As Boolean
        If Not MyBase.InvokeScreen2Data() Then Return False
        mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        Return True
    End Function

    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        Dim ret As Boolean = MyBase.InvokeSaveData(isNew)
        If ret Then
            If isNew Then mSelIndex = 0
            利用者リスト更新()
        End If
        Return ret
    End Function

    Public Overrides Function InvokeDeleteData() As Boolean
        Dim ret As Boolean = MyBase.InvokeDeleteData()
        If ret Then
            mSelIndex = 0
            利用者リスト更新()
            クライアントForm_Myプログラム開始()
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Keeps the user's latest record in M_利用者_個人 and the cached user list in step.
    ''' </summary>
    Private Sub 利用者リスト更新()
        mBrivariaModule.利用者個人_計画書作成日_update(DB_TBL_NAME, "作成番号", "主治医意見書_最新作成番号", "記入年月日", "主治医意見書_最新作成日")
        mCashManager.ReloadCashData(False)
        m利用者リスト.RefreshRiyosyaList()
    End Sub

    Public Overrides Sub bcShow利用者パネル(ByVal PK_Key As String)
        Dim user As cCashRiyosya = mCashManager.Get利用者情報(PK_Key)
        m利用者パネル情報.Set利用者パネル情報(クライアントForm.My利用者パネル1, user, Date.MinValue)
    End Sub

    Public Overrides Sub bc保存成功()
        If Not mIs画面切替え直前 Then クライアントForm_Myプログラム開始()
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

    ''' <summary>
    ''' A page change first settles unsaved changes; a cancel keeps this page.
    ''' </summary>
    Private Sub クライアントForm_計画書PageButtonsCliking(ByVal sender As MyButton, ByRef isCancel As Boolean)
        Dim chgFlg As Boolean
        カテゴリ別共通リスト_Clicking(chgFlg)
        クライアントForm.My療養管理_医師向け_計画書PageButton1.変更フラグ = chgFlg
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Riyosya As String)
        If PK_Riyosya = "" Then Return
        If mOld_PK_Riyosya <> PK_Riyosya Then
            mOld_PK_Riyosya = PK_Riyosya
            mSelIndex = 0
            クライアントForm_Myプログラム開始()
        End If
    End Sub

End Class
