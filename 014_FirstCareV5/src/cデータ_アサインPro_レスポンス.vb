' Result code, message and key/value data of one AssignPro call.
Imports FCLib

Public Class cデータ_アサインPro_レスポンス
    Public errorCode As resultEnum
    Public data As Dictionary(Of String, String)
    Public errorMsg As String
End Class
