''' <summary>
''' Exception type with an optional message and inner exception, each passed straight to
''' System.Exception.
''' </summary>
Public Class FcReceptErrorException
    Inherits System.Exception

    Public Sub New()
    End Sub

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub

    Public Sub New(ByVal message As String, ByVal inner As System.Exception)
        MyBase.New(message, inner)
    End Sub
End Class
