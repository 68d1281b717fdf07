Partial Public Class c請求_利用者情報

    ''' <summary>
    ''' The units one office's 提供票別表 send sheet prints, summed over the office's service types.
    ''' Each service type holds the figures of its last calculation, so recalculating a type replaces its
    ''' share instead of adding it again.
    ''' </summary>
    Public Class 提供票別表送信票印刷用単位数

        Private ReadOnly mサービス種類別 As New Dictionary(Of String, Integer())

        Public ReadOnly Property 予定単位数 As Integer
            Get
                Return mサービス種類別.Values.Sum(Function(v) v(0))
            End Get
        End Property

        Public ReadOnly Property 国保請求単位数 As Integer
            Get
                Return mサービス種類別.Values.Sum(Function(v) v(1))
            End Get
        End Property

        Public ReadOnly Property 超過単位数 As Integer
            Get
                Return mサービス種類別.Values.Sum(Function(v) v(2))
            End Get
        End Property

        Public Shared Sub AddTo事業所(ByVal io事業所番号別 As Dictionary(Of String, 提供票別表送信票印刷用単位数), ByVal i事業所番号 As String, ByVal iサービス種類 As String,
                                  ByVal i予定単位数 As Integer, ByVal i国保請求単位数 As Integer, ByVal i超過単位数 As Integer)
            Dim o単位数 As 提供票別表送信票印刷用単位数 = Nothing
            If Not io事業所番号別.TryGetValue(i事業所番号, o単位数) Then
                o単位数 = New 提供票別表送信票印刷用単位数
                io事業所番号別.Add(i事業所番号, o単位数)
            End If
            o単位数.mサービス種類別(If(iサービス種類, "")) = New Integer() {i予定単位数, i国保請求単位数, i超過単位数}
        End Sub

    End Class

End Class
