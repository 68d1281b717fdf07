' Written from the dispatch in mRun_Brivaria (訪問看護 page 6), the form f提供サービス計画書_訪問看護報告書 and the plain screens beside it (cTOP画面).
''' <summary>
''' The 訪問看護報告書 screen of the 提供サービス計画書 tab, in its plainest form: it opens the report form
''' and offers it to the frame; the report's data class is cデータ_提供サービス計画書_訪問看護報告書.
''' </summary>
Public Class c提供サービス計画書_訪問看護報告書
    Inherits c画面_基本

    Private WithEvents クライアントForm As f提供サービス計画書_訪問看護報告書
    Private mData As cデータ_基本

    Public Sub New()
        クライアントForm = New f提供サービス計画書_訪問看護報告書
        Run.クライアントForm = クライアントForm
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

    Public Overrides Sub クライアントForm_Myプログラム開始()
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function
End Class
