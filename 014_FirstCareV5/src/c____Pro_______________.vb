Public Class cアサインPro_利用者_各種情報アップロード : Inherits cアサインPro_連携基本

    Public responseResult As cデータ_アサインPro_レスポンス

    ''' <summary>
    ''' Builds the request from the given user and staff keys, then POSTs it to the users endpoint
    ''' and returns the service's response.
    ''' </summary>
    Public Async Function Upload利用者_各種情報(ByVal 利用者キーlist As List(Of String), ByVal 職員キーlist As List(Of String)) As Task(Of cデータ_アサインPro_レスポンス)

        Const API_NAME = "/api/dvdr/v1/evvavik/users"

        Dim request_data As cデータ_アサインPro_Upload利用者_各種情報 = Await Get_リクエスト_利用者_各種情報(利用者キーlist, 職員キーlist)

        Dim response As cデータ_アサインPro_レスポンス = Await PostHttp(Of cデータ_アサインPro_Upload利用者_各種情報, cデータ_アサインPro_レスポンス)(API_NAME, request_data)

        Return response

    End Function
    
End Class
