' Exposes FCLib values and fixed names to this project: the current and previous auth number
' column names, the database password from xConst, and the two executable names. Backup and
' BackupParameter read these values.
Imports FCLib

Module FCLibAccess
    Public ReadOnly Property 認証番号フィールド名 As String
        Get
            Return "Ver7認証番号"
        End Get
    End Property

    Public ReadOnly Property 認証番号フィールド名_前Ver As String
        Get
            Return "Ver6認証番号"
        End Get
    End Property

    Public ReadOnly Property DB_PASSWORD As String
        Get
            Return xConst.DB_PASSWORD
        End Get
    End Property

    Public ReadOnly Property ファーストケアExe名_居宅版 As String
        Get
            Return "FirstCareV7.exe"
        End Get
    End Property

    Public ReadOnly Property ファーストケアExe名_施設版 As String
        Get
            Return "FirstCareV7S.exe"
        End Get
    End Property
End Module
