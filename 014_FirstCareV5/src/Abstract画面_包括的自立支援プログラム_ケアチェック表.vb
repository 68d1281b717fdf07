Imports FCLib

''' <summary>
''' Base of the care check sheet screens 1-7 of the 包括的自立支援プログラム. Written from their dispatch
''' lines (mRun_Brivaria) and cデータ_包括的自立支援プログラム_在宅の検討, in the pattern of
''' Abstractアセスメント_ガイドライン: the list shows the user's assessments (在宅の検討 records, newest
''' first); a sheet belongs to the chosen assessment through 登録seq番号 and is made with it, so the
''' sheet screens have no new or delete of their own. A sheet missing for an assessment is inserted
''' on save.
''' </summary>
Public MustInherit Class Abstract画面_包括的自立支援プログラム_ケアチェック表
    Inherits c画面_基本

    Public MustOverride ReadOnly Property 画面_クライアントForm As Form
    Public MustOverride ReadOnly Property PropData As Abstractデータ_アセスメント_包括的自立支援プログラム
    Public MustOverride ReadOnly Property 画面_利用者パネル As My利用者パネル
    Public MustOverride ReadOnly Property 画面_アセスメントSelectList As ComboBox

    Private mViewList() As cデータ_包括的自立支援プログラム_在宅の検討 = {}
    Private mSelIndex As Integer = 0
    Private mIs画面切替え直前 As Boolean = False
    Private mIsIgnoreEvent As Boolean = False
    Private mOldObj As cComboData
    Private mOld_PK_Riyosya As String = ""

    ''' <summary>
    ''' Called by the subclass once its form exists.
    ''' </summary>
    Protected Sub AddHandler_Sub()
        AddHandler 画面_クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化
        AddHandler 画面_アセスメントSelectList.SelectedIndexChanged, AddressOf クライアントForm_アセスメントリストSelected
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        InvokeClearData()
        InvokeMakeList()
        With 画面_アセスメントSelectList
            .Enabled = (.Items.Count > 0)
            If .Items.Count > 0 Then
                .SelectedIndex = Math.Min(mSelIndex, .Items.Count - 1)
            Else
                ' Without an assessment there is no sheet to edit.
                初期状態_コントロール全有効化(False)
                .Enabled = False
            End If
        End With
        IsUpdate = False
        bcShow利用者パネル(mFirstCare_共通情報.Selected利用者Key)
        Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return PropData
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return 画面_クライアントForm
    End Function

    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        Return True
    End Function

    Public Overrides ReadOnly Property Is新規作成の許可あり As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function

    Private Sub クライアントForm_最小化(sender As Object, e As EventArgs)
        If 画面_クライアントForm Is Nothing Then Return
        If 画面_クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub

    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        mViewList = cデータ_基本.MakeList(Of cデータ_包括的自立支援プログラム_在宅の検討)(TBL_包括的自立支援プログラム_在宅,
                            String.Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")),
                            "[作成番号] desc", "", Nothing)
        If mViewList Is Nothing Then mViewList = {}
        mIsIgnoreEvent = True
        With 画面_アセスメントSelectList
            .Items.Clear()
            For Each d As cデータ_包括的自立支援プログラム_在宅の検討 In mViewList
                .Items.Add(New cComboData(Format(d.作成番号, "0#") & "　" & fc.d日付関係.和暦YMD(d.作成年月日, False), CStr(d.登録seq番号)))
            Next
            .SelectedIndex = -1
        End With
        mIsIgnoreEvent = False
        mOldObj = Nothing
    End Sub

    ''' <summary>
    ''' Loads the sheet of the chosen assessment after unsaved changes are settled; a sheet not
    ''' stored yet starts empty with the assessment's keys.
    ''' </summary>
    Private Sub クライアントForm_アセスメントリストSelected(sender As Object, e As EventArgs)
        If mIsIgnoreEvent Then Return
        Dim isCancel As Boolean = False
        カテゴリ別共通リスト_Clicking(isCancel)
        If isCancel AndAlso mOldObj IsNot Nothing Then
            mIsIgnoreEvent = True
            画面_アセスメントSelectList.SelectedItem = mOldObj
            mIsIgnoreEvent = False
            Return
        End If
        mOldObj = TryCast(画面_アセスメントSelectList.SelectedItem, cComboData)
        If mOldObj Is Nothing Then Return
        mSelIndex = 画面_アセスメントSelectList.SelectedIndex
        Dim main As cデータ_包括的自立支援プログラム_在宅の検討 = mViewList(mSelIndex)
        PropData.ClearData()
        PropData.LoadData("", String.Format("[登録seq番号] = {0}", main.登録seq番号), "")
        If PropData.更新キー = "" Then
            PropData.FK_利用者 = main.FK_利用者
            PropData.利用者氏名 = main.利用者氏名
            PropData.登録seq番号 = main.登録seq番号
        End If
        InvokeData2Screen()
        初期状態_コントロール全有効化(True)
    End Sub

    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        Return MyBase.InvokeSaveData(PropData.更新キー = "")
    End Function

    Public Overrides Sub bcShow利用者パネル(ByVal PK_Key As String)
        Dim user As cCashRiyosya = mCashManager.Get利用者情報(PK_Key)
        m利用者パネル情報.Set利用者パネル情報(画面_利用者パネル, user, Date.MinValue)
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

    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Riyosya As String)
        If PK_Riyosya = "" Then Return
        If mOld_PK_Riyosya <> PK_Riyosya Then
            mOld_PK_Riyosya = PK_Riyosya
            mSelIndex = 0
            クライアントForm_Myプログラム開始()
        End If
    End Sub

End Class
