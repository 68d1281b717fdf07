''' <summary>
''' Fetches record data from the records endpoint through the inherited GetHttp and returns the
''' typed download response.
''' </summary>
Public Class cアサインPro_記録データダウンロード : Inherits cアサインPro_連携基本

    Public Async Function Download記録データ() As Task(Of cデータ_アサインPro_レスポンスDL)
        Const API_NAME = "/api/dvdr/v2/evvavik/records"
        Return Await GetHttp(Of cデータ_アサインPro_レスポンスDL)(API_NAME)
    End Function

End Class
