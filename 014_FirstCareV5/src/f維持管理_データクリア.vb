''' <summary>
''' Declares f維持管理_データクリア with no members in this class body.
''' </summary>
Public Class f維持管理_データクリア

End Class
