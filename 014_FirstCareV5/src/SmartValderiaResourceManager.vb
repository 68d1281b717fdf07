' Builds file paths next to the running executable. GetSmartValderiaDescription overwrites the RTF
' file there with the embedded resource on every call. It returns the path even when writing
' fails, so the file may be missing or stale. GetSmartValderiaRegister only builds the registrar's
' path.
Imports System.Windows.Forms
Imports System.IO

Public Class SmartValderiaResourceManager
    Private Const SMART_VALDERIA_DESCRIPTION_FILE_NAME As String = "SmartValderiaDescription.rtf"
    Private Const SMART_VALDERIA_REGISTER_FILE_NAME As String = "SDRegister.exe"

    Public Shared Function GetSmartValderiaDescription() As String

        Dim exePath As String = FCLib.fc.aシステム関係.実行時のEXEパス

        ' For example "C:\App" gives "C:\App\SmartValderiaDescription.rtf".
        Dim path As String = String.Format("{0}\{1}", exePath, SMART_VALDERIA_DESCRIPTION_FILE_NAME)
        Try
            ' Passing False opens the file for overwrite rather than append.
            Using writer As StreamWriter = New StreamWriter(path, False)
                writer.Write(My.Resources.SmartValderiaDescription)
            End Using
        Catch ex As Exception

        End Try
        Return path

    End Function

    Public Shared Function GetSmartValderiaRegister() As String
        Dim exePath As String = FCLib.fc.aシステム関係.実行時のEXEパス
        Return String.Format("{0}\{1}", exePath, SMART_VALDERIA_REGISTER_FILE_NAME)
    End Function

End Class
