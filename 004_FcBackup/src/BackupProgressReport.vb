''' <summary>
''' Progress message whose counts are nullable, so it can carry text alone.
''' </summary>
Public Class BackupProgressReport
    Public Property TotalCount As Integer?
    Public Property ProcessedCount As Integer?
    Public Property Text As String
End Class
