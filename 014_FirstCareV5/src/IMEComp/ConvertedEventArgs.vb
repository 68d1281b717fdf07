' Immutable event payload holding a reading string, a single-character flag and a length, all
' fixed by the constructor.
Namespace IMEComp
Public Class ConvertedEventArgs
    Inherits EventArgs

    Private yomi As String
    Private bSingle As Boolean
    Private yomiLength As Integer = 0

    Public Sub New(ByVal f As String, ByVal singleFlag As Boolean, ByVal friLen As Integer)
        yomi = f
        bSingle = singleFlag
        ' Stored as passed, not computed from f, so it need not match FuriganaString's length.
        yomiLength = friLen
    End Sub

    Public ReadOnly Property FuriganaString() As String
        Get
            Return yomi
        End Get
    End Property

    Public ReadOnly Property YomiLen() As Integer
        Get
            Return yomiLength
        End Get
    End Property

    Public ReadOnly Property IsSingleChar() As Boolean
        Get
            Return bSingle
        End Get
    End Property
End Class
End Namespace
