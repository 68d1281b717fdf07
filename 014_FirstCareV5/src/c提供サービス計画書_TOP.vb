''' <summary>
''' TOP page of the 提供サービス計画書 tab. Written from its dispatch line (mRun_Brivaria) and its tab
''' definition, which gives the page only its function-description image
''' (TOP画面_Image_機能説明); it follows the daily-work 機能説明 screen and holds no data of its own.
''' </summary>
Public Class c提供サービス計画書_TOP
    Inherits c画面_基本

    Private WithEvents クライアントForm As f提供サービス計画書_TOP

    Public Sub New()
        クライアントForm = New f提供サービス計画書_TOP
        初期処理前_コントロール非表示()

        AddHandler クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Dim cItemList = Me.CreateControlList()

        ' The description image depends on the current Run.MinorNo.
        クライアントForm.pic背景_機能説明.Image = RunNew_タブボタン_タブシート.Get機能説明Image(Run.MinorNo)
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        初期処理前_コントロール全表示()
        クライアントForm.Cursor = System.Windows.Forms.Cursors.Default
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

    Private Sub クライアントForm_最小化(ByVal sender As Object, ByVal e As EventArgs)
        If クライアントForm Is Nothing Then Exit Sub
        If クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub

    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
    End Sub
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
    End Sub
    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Key As String)
    End Sub
    ''' <summary>
    ''' This screen shows no category list.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

End Class
