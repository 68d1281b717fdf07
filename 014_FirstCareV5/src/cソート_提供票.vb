Partial Public Class c請求_基本

    ''' <summary>
    ''' 提供票の並び（時間順、ただし短期系・福祉用具・特地加算の行はこの順に後ろへ）で使う行の区分。
    ''' </summary>
    Private Shared Function get提供票の並び区分(ByVal x As c請求_基本) As Integer
        If x.Is特地加算行 Then Return 3
        If x.Is福祉用具 Then Return 2
        If x.Is短期系 Then Return 1
        Return 0
    End Function

    Private Shared Function Compare時間順(ByVal x As c請求_基本, ByVal y As c請求_基本) As Integer
        Dim r As Integer = x.サービス開始_日時.CompareTo(y.サービス開始_日時)
        If r = 0 Then r = String.CompareOrdinal(x.サービス種類, y.サービス種類)
        If r = 0 Then r = String.CompareOrdinal(x.サービスコード, y.サービスコード)
        Return r
    End Function

    ''' <summary>画面表示用：時間順、短期系・用具・特地加算の行は後ろ。</summary>
    Public Class cソート_画面表示用時間別_提供票_値比較
        Implements IComparer(Of c請求_基本)
        Public Function Compare(ByVal x As c請求_基本, ByVal y As c請求_基本) As Integer Implements IComparer(Of c請求_基本).Compare
            Dim r As Integer = get提供票の並び区分(x).CompareTo(get提供票の並び区分(y))
            If r = 0 Then r = Compare時間順(x, y)
            Return r
        End Function
    End Class

    ''' <summary>印刷用：事業所別に、その中を画面表示用と同じ順。</summary>
    Public Class cソート_印刷用事業所別_提供票_値比較
        Implements IComparer(Of c請求_基本)
        Public Function Compare(ByVal x As c請求_基本, ByVal y As c請求_基本) As Integer Implements IComparer(Of c請求_基本).Compare
            Dim r As Integer = String.CompareOrdinal(x.事業所番号, y.事業所番号)
            If r = 0 Then r = String.CompareOrdinal(x.FK_事業所, y.FK_事業所)
            If r = 0 Then r = get提供票の並び区分(x).CompareTo(get提供票の並び区分(y))
            If r = 0 Then r = Compare時間順(x, y)
            Return r
        End Function
    End Class

    ''' <summary>実績報告用：サービス種類、事業所、時間の順。</summary>
    Public Class cソート_実績報告用_サービス種類_事業所_時間順
        Implements IComparer(Of c請求_基本)
        Public Function Compare(ByVal x As c請求_基本, ByVal y As c請求_基本) As Integer Implements IComparer(Of c請求_基本).Compare
            Dim r As Integer = String.CompareOrdinal(x.サービス種類, y.サービス種類)
            If r = 0 Then r = String.CompareOrdinal(x.事業所番号, y.事業所番号)
            If r = 0 Then r = String.CompareOrdinal(x.FK_事業所, y.FK_事業所)
            If r = 0 Then r = Compare時間順(x, y)
            Return r
        End Function
    End Class

End Class
