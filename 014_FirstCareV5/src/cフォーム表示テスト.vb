''' <summary>
''' Fills in the c画面_基本 screen hooks with fixed answers: the shared list is always the 利用者情報リスト
''' view, every IsDataOK check passes, the two client-form hooks do nothing, and the form comes from
''' Run.クライアントForm.
''' </summary>
Public Class cフォーム表示テスト
    Inherits c画面_基本

    Private mData As cデータ_基本
    Public Sub New()
    End Sub
    ''' <summary>
    ''' 選択タブとカテゴリに応じた抽出項目を取得
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        Return True
    End Function

    Public Overrides Sub クライアントForm_Myプログラム開始()
    End Sub
    Public Overrides Sub クライアントForm_Nothing()
    End Sub
    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return Run.クライアントForm
    End Function
    End Class
