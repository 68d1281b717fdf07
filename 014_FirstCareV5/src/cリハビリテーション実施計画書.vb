''' <summary>
''' リハビリテーション実施計画書 page of the provided-service plans. Written from its dispatch line
''' (mRun_Brivaria, 提供サービス計画書_リハビリ実施計画書) alone: no file holds its data class or names its
''' items (its table T_サービス計画_提供_リハビリ実施計画書 has only the shared columns), so the screen
''' shows the selected user on its plain form and has no data to load or save.
''' </summary>
Public Class cリハビリテーション実施計画書
    Inherits c画面_基本

    Private WithEvents クライアントForm As fリハビリテーション実施計画書
    Private mOld_PK_Riyosya As String = ""

    Public Sub New()
        クライアントForm = New fリハビリテーション実施計画書
        AddHandler クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Dim lst As List(Of cItemData) = CreateControlList()
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        bcShow利用者パネル(mFirstCare_共通情報.Selected利用者Key)
        Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing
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

    Public Overrides Sub bcShow利用者パネル(ByVal PK_Key As String)
        Dim user As cCashRiyosya = mCashManager.Get利用者情報(PK_Key)
        m利用者パネル情報.Set利用者パネル情報(クライアントForm.My利用者パネル1, user, Date.MinValue)
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Riyosya As String)
        If PK_Riyosya = "" Then Return
        If mOld_PK_Riyosya <> PK_Riyosya Then
            mOld_PK_Riyosya = PK_Riyosya
            クライアントForm_Myプログラム開始()
        End If
    End Sub

End Class
