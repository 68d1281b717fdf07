''' <summary>
''' The 維持管理 sheet スマート伝送申込 (Run.DispatchPage opens it with New SmartValderia()). Written from that
''' dispatch line and its form SmartValderiaForm: a screen with no data class that shows the application form
''' in the client area, as the other 維持管理 screens do.
''' </summary>
Public Class SmartValderia
    Inherits c画面_基本

    Private WithEvents クライアントForm As SmartValderiaForm

    Public Sub New()
        クライアントForm = New SmartValderiaForm
        Run.クライアントForm = Me.クライアントForm
        Run.クライアントFormLoadCompeted = True
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return Me.クライアントForm
    End Function

    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        Return True
    End Function

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

End Class
