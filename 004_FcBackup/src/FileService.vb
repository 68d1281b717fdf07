''' <summary>
''' Wraps file-system queries and changes in Overridable members so that subclasses can replace
''' them.
''' </summary>
Public Class FileService

    Public Overridable Function GetVersion(fileName As String) As String
        Return FileVersionInfo.GetVersionInfo(fileName).FileVersion
    End Function

    Public Overridable Function DirectoryExistsAndHasAuthority(path As String) As Boolean
        If Not IO.Directory.Exists(path) Then Return False
        ' The authority is learnt by making a file there, which is removed as it is closed.
        Try
            ' The random name avoids clashing with existing files, and the one-byte buffer
            ' suffices because nothing is written.
            Using IO.File.Create(IO.Path.Combine(path, IO.Path.GetRandomFileName()), 1, IO.FileOptions.DeleteOnClose)
            End Using
            Return True
        Catch ex As Exception When TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is IO.IOException
            Return False
        End Try
    End Function

    Public Overridable Sub CreateDirectory(path As String)
        IO.Directory.CreateDirectory(path)
    End Sub

    Public Overridable Sub MoveFile(sourcePath As String, destPath As String)
        IO.File.Move(sourcePath, destPath)
    End Sub

    ''' <summary>
    ''' For example, 1,572,864 free bytes is 1.5 MB, which rounds up to 2.
    ''' </summary>
    Public Overridable Function GetDriveAvailableFreeMegabytes(driveName As String) As Decimal
        ' 小数点以下は切り上げ
        Return CDec(Math.Ceiling(New IO.DriveInfo(driveName).AvailableFreeSpace / 1024 / 1024))
    End Function

End Class
