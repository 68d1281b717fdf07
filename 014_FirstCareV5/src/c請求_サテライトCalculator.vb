''' <summary>
''' サテライト事業所ごとの明細行の扱い。
''' </summary>
Partial Public Class c請求_サテライトCalculator

    ''' <summary>
    ''' 月単位の加算（一月につき）は、その月のその事業所・サービス種類で最初にサービスを行ったサテライトの
    ''' 明細行だけで算定する。ほかのサテライトの明細行のオプション行なら True（その行は作らない）。
    ''' </summary>
    Public Shared Function checkサテライト月単位加算_初回のサービスで算定(ByVal iオプション行 As c請求_基本, ByVal i明細行 As c請求_基本, ByVal iスケジュールリスト As List(Of c請求_基本)) As Boolean
        If iオプション行 Is Nothing OrElse i明細行 Is Nothing OrElse iスケジュールリスト Is Nothing Then Return False
        If iオプション行.算定単位 <> en.スケジュール_算定単位.一月につき Then Return False

        Dim 初回 As c請求_基本 = iスケジュールリスト.Where(Function(p) p.FK_事業所 = i明細行.FK_事業所 AndAlso p.サービス種類 = i明細行.サービス種類 AndAlso Not p.Isオプション行) _
                                                  .OrderBy(Function(p) p.サービス開始_日時).FirstOrDefault
        If 初回 Is Nothing OrElse 初回 Is i明細行 Then Return False
        Return 初回.FK_サテライト <> i明細行.FK_サテライト
    End Function

End Class
