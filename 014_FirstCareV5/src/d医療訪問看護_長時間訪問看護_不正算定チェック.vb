''' <summary>Lists the medical visiting-nursing records that charge the long-visit addition more than once a week.</summary>
Public Class d医療訪問看護_長時間訪問看護_不正算定チェック
    Inherits dメンテナンス通知

    Public ReadOnly Property TextBox1 As TextBox
        Get
            Return txtリスト
        End Get
    End Property

    Public Sub New()
        MyBase.New("医療訪問看護 長時間訪問看護加算の確認", True, Nothing,
                   "同じ週に長時間訪問看護加算が算定されている実績があります。",
                   "長時間訪問看護加算は週1回までです。下記の実績をご確認ください。")
    End Sub

End Class
