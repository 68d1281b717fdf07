Partial Public Class c請求_利用者情報

    ''' <summary>
    ''' One 特地/中山間 add-on row being built: the 2-character service type, office and add-on code it is
    ''' keyed by (add特地加算行_データ), and the slip row it becomes.
    ''' </summary>
    Private Class 特地加算行_データ
        Public サービス種類 As String = ""
        Public FK_事業所 As String = ""
        Public 加算サービスコード As String = ""
        Public 請求_データ As c請求_基本
    End Class

End Class
