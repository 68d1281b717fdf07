Imports FCLib

Partial Public Class c請求_利用者情報

    ''' <summary>
    ''' ByRef lets a handler replace the lists themselves.
    ''' </summary>
    Public Delegate Sub Notify合計行作成完了EventHandler(is予定または実績 As en.プランまたは実績, ByRef i別表_合計行リスト As List(Of c請求_基本), ByRef i公費リスト As List(Of c請求_公費情報), ByRef i単位数管理DB_リスト As List(Of c単位数管理DB_データ), is提供票別表 As Boolean)

    ''' <summary>
    ''' One day of short-stay use: the 2-character service type and the offices (FK_サービス事業所) that
    ''' served it. A day served by two offices (a move between them) counts twice.
    ''' </summary>
    Partial Private Structure ShortDayUse

        Public Syurui As String

        Private mJigyoshoKeys As HashSet(Of String)

        Public ReadOnly Property JigyoshoKeys As HashSet(Of String)
            Get
                If mJigyoshoKeys Is Nothing Then mJigyoshoKeys = New HashSet(Of String)
                Return mJigyoshoKeys
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return JigyoshoKeys.Count
            End Get
        End Property

        ''' <summary>
        ''' True if any key appears in both uses; false when this use has no keys.
        ''' </summary>
        Public Function HasSameJigyosho(other As ShortDayUse) As Boolean
            Return JigyoshoKeys.Any(Function(k) other.JigyoshoKeys.Contains(k))
        End Function

    End Structure

End Class
