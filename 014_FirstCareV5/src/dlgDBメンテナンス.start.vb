Partial Public Class dlgDBメンテナンス

    ''' <summary>The kind of SQL statement fDB_MakeSQL文 builds from the chosen table and conditions.</summary>
    Private Enum enSQL文_タイプ
        Select文
        SelectCount文
        SelectMax文
        SelectMin文
        Delete文
        Update文
    End Enum

End Class
