Partial Public Class c請求_利用者情報

    ''' <summary>
    ''' 生保単独 (insured number "H"): the 別表 amounts of one service type (2 characters) and office, with
    ''' the public-fund claim, the recipient's share and the public-fund personal charge recalculated over
    ''' all offices (s_Cals再計算_生保単独専用).
    ''' </summary>
    Public Class c生保単独専用_公費請求額_利用者負担額_公費本人負担額_再計算

        Public サービス種類 As String = ""
        Public FK_事業所 As String = ""
        Public 費用総額 As Integer
        Public 保険給付率 As Double
        Public 単位数単価 As Integer
        ''' <summary>Units by en.保険分と公費分 slot: 0 all, 1 to 3 those the first to third fund covers.</summary>
        Public 単位数 As Integer() = New Integer(3) {}

        Public 公費請求額 As Integer
        Public 利用者負担額 As Integer
        Public 公費本人負担額 As Integer

        ''' <summary>
        ''' Adds one 別表 row to the entry of its service type and office, appending the entry when the list
        ''' has none yet; entries keep the order their first row came in.
        ''' </summary>
        Public Shared Sub Add(ByVal io計算済みリスト As List(Of c生保単独専用_公費請求額_利用者負担額_公費本人負担額_再計算),
                              ByVal iサービス種類 As String, ByVal iFK_事業所 As String, ByVal i費用総額 As Integer, ByVal i保険給付率 As Double, ByVal i単位数単価 As Integer,
                              ByVal i単位数0 As Integer, ByVal i単位数1 As Integer, ByVal i単位数2 As Integer, ByVal i単位数3 As Integer)
            Dim sサービス種類 As String = Mid(iサービス種類, 1, 2)
            Dim o As c生保単独専用_公費請求額_利用者負担額_公費本人負担額_再計算 = io計算済みリスト.Find(Function(r) r.サービス種類 = sサービス種類 AndAlso r.FK_事業所 = iFK_事業所)
            If o Is Nothing Then
                o = New c生保単独専用_公費請求額_利用者負担額_公費本人負担額_再計算
                o.サービス種類 = sサービス種類
                o.FK_事業所 = iFK_事業所
                io計算済みリスト.Add(o)
            End If
            With o
                .費用総額 += i費用総額
                If .保険給付率 = 0.0# Then .保険給付率 = i保険給付率
                If .単位数単価 = 0 Then .単位数単価 = i単位数単価
                .単位数(0) += i単位数0
                .単位数(1) += i単位数1
                .単位数(2) += i単位数2
                .単位数(3) += i単位数3
            End With
        End Sub

        ''' <summary>
        ''' Splits each entry's cost after insurance into the public-fund claim and the recipient's share.
        ''' The fund covers the cost of the units it covers (all of it for entries added without units); the
        ''' personal charge is taken out of that claim entry by entry in list order until it is used up: the
        ''' per-service-type charge where one is set for the type, else i公費本人負担額.
        ''' </summary>
        Public Shared Sub Calc利用者負担額と公費本人負担額(ByVal io計算済みリスト As List(Of c生保単独専用_公費請求額_利用者負担額_公費本人負担額_再計算),
                                                 ByVal i公費本人負担額 As Integer, ByVal i利用者負担額_サービス毎 As _SS(Of Integer))
            Dim i残り_本人負担額 As Integer = Math.Max(0, i公費本人負担額)
            Dim i残り_サービス毎 As New _SS(Of Integer)(False)
            If i利用者負担額_サービス毎 IsNot Nothing Then i残り_サービス毎.ToCopy(i利用者負担額_サービス毎)

            For Each r In io計算済みリスト
                With r
                    Dim i保険給付額 As Integer = Fix(.費用総額 * .保険給付率 / 100.0#)
                    Dim i負担対象額 As Integer = .費用総額 - i保険給付額

                    Dim i公費対象額 As Integer = i負担対象額
                    If 0 < .単位数(0) Then
                        Dim i公費単位数 As Integer = Math.Min(.単位数(0), .単位数(1) + .単位数(2) + .単位数(3))
                        i公費対象額 = Math.Min(i負担対象額, CInt(Fix(CDbl(i公費単位数) * .単位数単価 / 100.0#)))
                    End If
                    i公費対象額 = Math.Max(0, i公費対象額)

                    Dim i本人負担額 As Integer
                    If 0 < Getサービス毎の負担額(i利用者負担額_サービス毎, .サービス種類) Then
                        i本人負担額 = Math.Min(i公費対象額, i残り_サービス毎(.サービス種類))
                        i残り_サービス毎(.サービス種類) -= i本人負担額
                    Else
                        i本人負担額 = Math.Min(i公費対象額, i残り_本人負担額)
                        i残り_本人負担額 -= i本人負担額
                    End If

                    .公費本人負担額 = i本人負担額
                    .公費請求額 = i公費対象額 - i本人負担額
                    .利用者負担額 = i負担対象額 - .公費請求額
                End With
            Next
        End Sub

        Private Shared Function Getサービス毎の負担額(ByVal i利用者負担額_サービス毎 As _SS(Of Integer), ByVal iサービス種類 As String) As Integer
            If i利用者負担額_サービス毎 Is Nothing Then Return 0
            Return i利用者負担額_サービス毎(iサービス種類)
        End Function

    End Class

End Class
