' Written from Run.vb (各種登録情報_職員, with the staff list beside it), c登録_ユーザログイン (the login screen of the same M_登録情報_職員 rows, which also calls Get職員_担当サービス), the data class cデータ_登録_職員 and the form f登録_職員画面.

''' <summary>
''' 各種登録情報 職員: one staff member of M_登録情報_職員 (code, name, reading, valid flag and the
''' 居宅介護支援 / 福祉用具 duties), chosen in the staff list.
''' </summary>
Public Class c登録_職員画面
    Inherits c画面_基本

    Public Const DB_TBL_NAME As String = cデータ_登録_職員.TBL_NAME

    Private WithEvents クライアントForm As f登録_職員画面

    Private mFindStr As String = "[職員コード] = '{0}'"
    Private mData As cデータ_登録_職員
    Private mIs画面切替え直前 As Boolean = False

    ''' <summary>Choices of 職員区分 (the four the staff statistics count, and なし).</summary>
    Private Shared ReadOnly m職員区分 As String() = {"なし", "常勤専従", "常勤非専従", "非常勤専従", "非常勤非専従"}

    Public Sub New()
        クライアントForm = New f登録_職員画面()
        クライアントForm.cmb職員区分43.Items.AddRange(m職員区分)

        初期処理前_コントロール非表示()

        AddHandler クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim ctlList As List(Of cItemData) = MyBase.CreateControlList
        mData = New cデータ_登録_職員(ctlList, DB_TBL_NAME)
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        Me.InvokeLoadData(mFirstCare_共通情報.Selected職員Key)
        Me.InvokeData2Screen()
        Me.bcShow利用者パネル(mFirstCare_共通情報.Selected職員Key)
        初期処理前_コントロール全表示()
        ' Edit controls are enabled only when a staff member is chosen.
        Me.初期状態_コントロール全有効化(mFirstCare_共通情報.Selected職員Key <> "")
        Me.Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        Me.クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function

    Private Sub クライアントForm_最小化(ByVal sender As Object, ByVal e As EventArgs)
        If クライアントForm Is Nothing Then Exit Sub
        If クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub

    ''' <summary>Reads the staff member with the code (doubled quotes keep the code inside the literal).</summary>
    Public Sub InvokeLoadData(ByVal 職員コード As String)
        mData.LoadData("", String.Format(mFindStr, Replace(If(職員コード, ""), "'", "''")))
    End Sub

    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()
        show担当する介護サービス()
    End Sub

    ''' <summary>An emptied record (新規, or after a delete) lets go of the staff member chosen in the list, as the other registers do.</summary>
    Public Overrides Function InvokeClearData() As Boolean
        MyBase.InvokeClearData()
        Notifyカテゴリ別共通リスト_非選択状態()
        Return True
    End Function

    ''' <summary>
    ''' The colour a service label takes for a staff member's 職員区分 of that service: blue when
    ''' the member works in it, silver when the class is empty or なし.
    ''' </summary>
    Public Shared Sub Get職員_担当サービス(ByVal i職員区分 As String, ByRef o表示色 As System.Drawing.Color)
        If "" <> If(i職員区分, "") AndAlso "なし" <> i職員区分 Then
            o表示色 = System.Drawing.Color.Blue
        Else
            o表示色 = System.Drawing.Color.Silver
        End If
    End Sub

    ''' <summary>Colours the service labels by the services the chosen member handles (as the login screen does).</summary>
    Private Sub show担当する介護サービス()
        With クライアントForm
            Dim lblサービスSelect() As Label = {
                .lblサービス43, .lblサービス11, .lblサービス12, .lblサービス13, .lblサービス14, .lblサービス15,
                .lblサービス78, .lblサービス16, .lblサービス17, .lblサービス71, .lblサービス72, .lblサービス73,
                .lblサービス31, .lblサービス76, .lblサービス77}
            Dim service() As Integer = {43, 11, 12, 13, 14, 15, 78, 16, 17, 71, 72, 73, 31, 76, 77}
            Dim 対象職員 As cデータ_ログイン = mCashManager.Get職員情報(mFirstCare_共通情報.Selected職員Key)
            For i As Integer = 0 To service.Length - 1
                If 対象職員 IsNot Nothing AndAlso "" <> 対象職員.GetTantoService(service(i)) Then
                    lblサービスSelect(i).ForeColor = System.Drawing.Color.Blue
                Else
                    lblサービスSelect(i).ForeColor = System.Drawing.Color.Silver
                End If
            Next
            ' 居宅介護支援 follows the class on screen, which may not be saved yet.
            Get職員_担当サービス(mData.職員区分43, .lblサービス43.ForeColor)
        End With
    End Sub

    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        With mData
            If Trim(.職員コード) = "" Then
                Call PropMsg.Show("6201", MsgBoxStyle.OkOnly, "職員コード")
                クライアントForm.txt職員コード.Focus()
                Return False
            End If
            If Trim(.職員名称_姓) = "" Then
                Call PropMsg.Show("6201", MsgBoxStyle.OkOnly, "氏名")
                クライアントForm.txt職員名称_姓.Focus()
                Return False
            End If
            ' The code is the key of the staff list: another record may not hold it (an unknown code
            ' comes back as an empty entry).
            Dim other As cデータ_ログイン = mCashManager.Get職員情報(.職員コード)
            If "" <> other.SyokuinCode AndAlso (isNew OrElse .職員コード <> mFirstCare_共通情報.Selected職員Key) Then
                Call PropMsg.Show("8101", MsgBoxStyle.OkOnly, "職員コード[" & .職員コード & "]")
                クライアントForm.txt職員コード.Focus()
                Return False
            End If
        End With
        Return True
    End Function

    ''' <summary>After a save the staff cache is reloaded and the chosen member follows the saved code.</summary>
    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        If Not MyBase.InvokeSaveData(isNew) Then Return False
        mCashManager.Update管理情報_職員情報(fc.AdoObj_Upd)
        mFirstCare_共通情報.Selected職員Key = mData.職員コード
        Return True
    End Function

    Public Overrides Sub bc保存成功()
        m職員リスト.RefreshSyokuinList()
        show担当する介護サービス()
        bcShow利用者パネル(mFirstCare_共通情報.Selected職員Key)
    End Sub

    Public Overrides Function InvokeDeleteData() As Boolean
        If Not MyBase.InvokeDeleteData() Then Return False
        mCashManager.Update管理情報_職員情報(fc.AdoObj_Upd)
        mFirstCare_共通情報.Selected職員Key = ""
        m職員リスト.RefreshSyokuinList()
        Return True
    End Function

    Public Overrides Sub bcShow利用者パネル(ByVal 職員コード As String)
        Dim 対象職員 As cデータ_ログイン = mCashManager.Get職員情報(職員コード)
        With Me.クライアントForm
            m利用者パネル情報.Set利用者パネル情報_職員(対象職員, .lbl姓_かな, .lbl名_かな, .lbl姓, .lbl名, Nothing, Nothing)
        End With
    End Sub

    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        MyBase.bcカテゴリ別共通リスト_Refresh()
        Me.Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        mIs画面切替え直前 = True
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        mIs画面切替え直前 = False
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal 職員コード As String)
        If 職員コード = "" Then Exit Sub
        mFirstCare_共通情報.Selected職員Key = 職員コード
        Me.クライアントForm_Myプログラム開始()
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.職員情報リスト
    End Function

End Class
