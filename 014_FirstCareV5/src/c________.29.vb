Imports FCLib

Partial Public Class c請求_利用者情報

    ''' <summary>
    ''' ByRef lets a handler replace the lists themselves.
    ''' </summary>
    Public Delegate Sub Notify合計行作成完了EventHandler(is予定または実績 As en.プランまたは実績, ByRef i別表_合計行リスト As List(Of c請求_基本), ByRef i公費リスト As List(Of c請求_公費情報), ByRef i単位数管理DB_リスト As List(Of c単位数管理DB_データ), is提供票別表 As Boolean)

    Partial Private Structure ShortDayUse

        ''' <summary>
        ''' True if any key appears in both uses; false when this use has no keys.
        ''' </summary>
        Public Function HasSameJigyosho(other As ShortDayUse) As Boolean
            Return JigyoshoKeys.Any(Function(k) other.JigyoshoKeys.Contains(k))
        End Function

    End Structure

End Class
