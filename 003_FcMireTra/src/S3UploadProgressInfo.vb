''' <summary>One report of S3Upload: the step's message and the bytes/KB sent of the file.</summary>
Public Class S3UploadProgressInfo
    Public Property Message As String
    Public Property TotalBytes As Long
    Public Property ProcessedBytes As Long
    Public Property MaximumBytes As Long
    Public Property MaximumKb As Integer
    Public Property ProcessedKb As Integer
End Class
