' Result code, message and list data of one AssignPro download.
Imports FCLib

Public Class cデータ_アサインPro_レスポンスDL
    Public errorCode As resultEnum
    Public data As ArrayList
    Public errorMsg As String
End Class
