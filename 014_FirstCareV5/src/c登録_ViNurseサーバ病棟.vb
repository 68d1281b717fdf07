' Written from Run.vb (各種登録情報 その他情報 page 0 in 居住モード when ViNurse is enabled in firstCare.ini), its form f登録_ViNurseサーバ病棟 (the ward panel ucViNurse病棟 and the page buttons) and the sibling screens of that page set (祝祭日, 部屋情報). No table or server call for the wards is written anywhere, so the screen shows the panel and keeps the user from leaving it with unsaved changes; it saves nothing of its own.

''' <summary>
''' 各種登録情報 その他情報: the wards (病棟) of the ViNurse server, in the panel MyViNurse病棟.
''' </summary>
Public Class c登録_ViNurseサーバ病棟
    Inherits c画面_基本

    Private WithEvents クライアントForm As f登録_ViNurseサーバ病棟

    Public Sub New()
        クライアントForm = New f登録_ViNurseサーバ病棟
        初期処理前_コントロール非表示()

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Dim itemList As List(Of cItemData) = MyBase.CreateControlList()
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        初期処理前_コントロール全表示()
        クライアントForm.ucViNurse病棟.IsUpdate = False
        IsUpdate = False
        クライアントForm.My登録情報_その他情報PageButton1.Enabled = True
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    ''' <summary>The wards are held by the panel, not by a data record.</summary>
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>Unsaved when the panel says its wards changed.</summary>
    Public Overrides Property IsUpdate As Boolean
        Get
            Return MyBase.IsUpdate OrElse (クライアントForm IsNot Nothing AndAlso クライアントForm.ucViNurse病棟.IsUpdate)
        End Get
        Set(ByVal value As Boolean)
            MyBase.IsUpdate = value
            If クライアントForm IsNot Nothing Then クライアントForm.ucViNurse病棟.IsUpdate = value
        End Set
    End Property

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

End Class
