Public Class cアサインPro_利用者_各種情報アップロード : Inherits cアサインPro_連携基本

    Public responseResult As cデータ_アサインPro_レスポンス

    ''' <summary>
    ''' Uploads the given users' and staff's data and returns the service's response.
    ''' </summary>
    Public Async Function Upload利用者_各種情報(ByVal 利用者キーlist As List(Of String), ByVal 職員キーlist As List(Of String)) As Task(Of cデータ_アサインPro_レスポンス)

        ' The users endpoint's request class and its POST helper are not in the project; the upload goes
        ' through Connect, which sends the same users' and staff's data set by set.
        Return Await Connect(職員キーlist, 利用者キーlist)

    End Function
    
End Class
