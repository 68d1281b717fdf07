''' <summary>
''' Holds one office number, its set of service types and two billing flags, and derives multi-line
''' display text and a 支援/提供 label from that set.
''' </summary>
Public Class c国保連請求権限

    Public Property 事業所番号 As String
    Public Property サービス種類CodeNames As New _SS(Of String)(True)
    Public ReadOnly Property サービス種類Text As String
        Get
            ' Joins the Value of each entry from GetList_ALL(True), one entry per line.
            Return String.Join(Environment.NewLine, Me.サービス種類CodeNames.GetList_ALL(True).Select(Function(p) p.Value).ToArray)
        End Get
    End Property
    Public ReadOnly Property 区分 As String
        Get
            Dim l As New List(Of String)
            If Me.サービス種類CodeNames.Has支援サービス Then l.Add("支援")
            If Me.サービス種類CodeNames.Has提供サービス Then l.Add("提供")
            ' Having both kinds gives 支援 and 提供 on two lines, and having neither gives an empty
            ' string.
            Return String.Join(vbCrLf, l.ToArray)
        End Get
    End Property

    Public Property 請求 As Boolean
    Public Property FC伝送 As Boolean

End Class
