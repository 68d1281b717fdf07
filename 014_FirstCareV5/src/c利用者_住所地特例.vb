Imports FCLib

''' <summary>
''' 住所地特例 screen: the selected user's periods in which the insurer of the facility's location
''' stands for the user's own insurer. Written from its dispatch line (Run.vb), its form
''' f利用者_住所地特例 and its data class cデータ_利用者_住所地特例, in the pattern of c利用者_負担画面:
''' the list shows one row per period, newest first; saving or deleting reloads the cache the
''' billing reads (Listデータ_利用者_住所地特例.キャッシュList).
''' </summary>
Public Class c利用者_住所地特例 : Inherits c画面_基本

    Private WithEvents クライアントForm As f利用者_住所地特例
    Public Const DB_TBL_NAME As String = cデータ_利用者_住所地特例.TBL_NAME

    Private mData As cデータ_利用者_住所地特例
    Private mViewList() As cデータ_利用者_住所地特例 = {}
    Private mIs画面切替え直前 As Boolean = False
    Private mOld_PK_Riyosya As String = ""

    Sub New()
        クライアントForm = New f利用者_住所地特例
        初期処理前_コントロール非表示()

        AddHandler クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化
        AddHandler クライアントForm.lst住所地特例情報._MyListClicking, AddressOf クライアントForm_住所地特例リストClicking
        AddHandler クライアントForm.lst住所地特例情報._MyListClick, AddressOf クライアントForm_住所地特例リストClick

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim il As List(Of cItemData) = MyBase.CreateControlList()
        mData = New cデータ_利用者_住所地特例(il, DB_TBL_NAME)
    End Sub

    Overrides Sub クライアントForm_Myプログラム開始()
        MyBase.InvokeClearData()
        mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        ' Inputs are enabled only while a user is selected.
        InvokeEnabledControls(mData.ItemList, mFirstCare_共通情報.Selected利用者Key <> "")
        InvokeMakeList()

        初期処理前_コントロール全表示(Nothing)
        初期状態_コントロール全有効化(False, Nothing)
        クライアントForm.lst住所地特例情報.Parent.Enabled = (0 < mViewList.Length)

        bcShow利用者パネル(mFirstCare_共通情報.Selected利用者Key)
        Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    Overrides ReadOnly Property Is新規作成時の複写あり() As Boolean
        Get
            Return True
        End Get
    End Property

    Overrides ReadOnly Property Is新規作成時のダイアログで複写を有効にする() As Boolean
        Get
            ' Copying is offered only when a list row is selected.
            Return クライアントForm.lst住所地特例情報.ListIndex >= 0
        End Get
    End Property

    Overrides Sub 新規作成のデータ複写後の処理()
        クライアントForm.lst住所地特例情報.ListIndex = -1
        mData.更新キー = ""
    End Sub

    Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function

    ''' <summary>
    ''' The insurer and both ends of the period are required, and the period may not run backwards.
    ''' </summary>
    Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        With mData
            If .施設所在保険者番号 = "" Then
                PropMsg.Show("6202", MsgBoxStyle.OkOnly, "施設所在保険者")
                Return False
            End If
            If mAdo.isNullDate(.適用期間_開始) Then
                PropMsg.Show("6201", MsgBoxStyle.OkOnly, "適用期間(開始)")
                クライアントForm.date適用期間_開始.Focus()
                Return False
            End If
            If mAdo.isNullDate(.適用期間_終了) Then
                PropMsg.Show("6201", MsgBoxStyle.OkOnly, "適用期間(終了)")
                クライアントForm.date適用期間_終了.Focus()
                Return False
            End If
            If .適用期間_開始 > .適用期間_終了 Then
                PropMsg.Show("7031", MsgBoxStyle.OkOnly, "")
                クライアントForm.date適用期間_終了.Focus()
                Return False
            End If
        End With
        Return True
    End Function

    Private Sub クライアントForm_最小化(ByVal sender As Object, ByVal e As System.EventArgs)
        If クライアントForm Is Nothing Then
            Exit Sub
        ElseIf クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub

    Private Sub クライアントForm_住所地特例リストClicking(ByVal sender As MyButton, ByRef isCancel As Boolean, ByRef obj As FCLib.cComboData)
        ' The flag stops bc保存成功 from restarting the screen when a save happens during the switch.
        mIs画面切替え直前 = True
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        mIs画面切替え直前 = False
        クライアントForm.lst住所地特例情報.Refresh()
    End Sub

    Private Sub クライアントForm_住所地特例リストClick(ByVal Index As Integer, ByRef obj As FCLib.cComboData)
        mData.LoadData("", String.Format("[更新キー] = '{0}'", Replace(obj.内部キー, "'", "''")), "")
        InvokeData2Screen()
        MyBase.初期状態_コントロール全有効化(True, Nothing)
    End Sub

    Overrides Sub bcInitCombo(ByVal combo As System.Windows.Forms.ComboBox)
        If combo Is Nothing OrElse combo.Tag Is Nothing Then Exit Sub
        ' The insurer list offers every valid insurer, after a blank entry.
        If InStr(CStr(combo.Tag), "保険者番号") > 0 Then
            combo.Items.Clear()
            combo.Items.Add(New FCLib.cComboData("", ""))
            For Each data As cデータ_保険者 In mCashManager.mHokensyaJoho
                If data IsNot Nothing AndAlso data.IsYuko Then
                    combo.Items.Add(New FCLib.cComboData(data.保険者番号 & " " & data.保険者名, data.保険者番号))
                End If
            Next
        End If
    End Sub

    Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        mViewList = cデータ_基本.MakeList(Of cデータ_利用者_住所地特例)(DB_TBL_NAME,
                            String.Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")),
                            "[適用期間_終了] Desc, [適用期間_開始] Desc", "", Nothing)
        If mViewList Is Nothing Then mViewList = {}
        With クライアントForm.lst住所地特例情報
            .ListClear()
            For Each d As cデータ_利用者_住所地特例 In mViewList
                .ListAdd(New FCLib.cComboData("   " & fc.d日付関係.和暦YMD(d.適用期間_開始) & " ～ " & fc.d日付関係.和暦YMD(d.適用期間_終了) & "   " & d.施設所在保険者番号, d.更新キー))
            Next
            .Refresh()
        End With
    End Sub

    Overrides Function InvokeClearData() As Boolean
        MyBase.InvokeClearData()
        mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        クライアントForm.lst住所地特例情報.ListIndex = -1
        クライアントForm.lst住所地特例情報.Refresh()
        Return True
    End Function

    Overrides Function InvokeScreen2Data() As Boolean
        If Not MyBase.InvokeScreen2Data() Then Return False
        mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        Return True
    End Function

    Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        Dim ret As Boolean = MyBase.InvokeSaveData(isNew)
        ' The billing reads the periods from the cache, so it is reloaded after each change.
        If ret Then mCashManager.ReloadCashData()
        Return ret
    End Function

    Overrides Function InvokeDeleteData() As Boolean
        Dim ret As Boolean = MyBase.InvokeDeleteData()
        If ret Then
            mCashManager.ReloadCashData()
            クライアントForm_Myプログラム開始()
        End If
        Return ret
    End Function

    Overrides Sub bcShow利用者パネル(ByVal PK_Key As String)
        Dim user As cCashRiyosya = mCashManager.Get利用者情報(PK_Key)
        m利用者パネル情報.Set利用者パネル情報(クライアントForm.My利用者パネル1, user, Date.MinValue)
    End Sub

    Overrides Sub bc保存成功()
        If Not mIs画面切替え直前 Then クライアントForm_Myプログラム開始()
    End Sub

    Overrides Sub bcカテゴリ別共通リスト_Refresh()
        MyBase.bcカテゴリ別共通リスト_Refresh()
        Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        mIs画面切替え直前 = True
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        mIs画面切替え直前 = False
    End Sub

    Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Riyosya As String)
        If PK_Riyosya = "" Then Return
        If mOld_PK_Riyosya <> PK_Riyosya Then
            mOld_PK_Riyosya = PK_Riyosya
            クライアントForm_Myプログラム開始()
        End If
    End Sub

End Class
