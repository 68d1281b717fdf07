''' <summary>
''' Holds shared billing constants grouped in nested classes and shared predicates that classify
''' service-type codes. Get支給限度額 turns a year-month and a care-level string into a limit in units,
''' matching against the 要介護度 constants. Most predicates compare only the first two characters of
''' the service number, so a full type-plus-code string works with them. isサービス種類_A5A6A7A8 and
''' isサービス種類_A7A8 need the bare type instead. No state is kept; every member is a constant or a
''' Shared function.
''' </summary>
Public Class 請求Utility
    ''' <summary>
    ''' The MustInherit classes holding only constants act as name groups and are never
    ''' instantiated. Values are matched as exact strings with full-width digits, so "要支援1" with a
    ''' half-width 1 would not match any case in Get支給限度額.
    ''' </summary>
    Public MustInherit Class 要介護度
        Public Const 事業対象者 As String = "事業対象者"
        Public Const 要支援１ As String = "要支援１"
        Public Const 要支援２ As String = "要支援２"
        Public Const 要介護１ As String = "要介護１"
        Public Const 要介護２ As String = "要介護２"
        Public Const 要介護３ As String = "要介護３"
        Public Const 要介護４ As String = "要介護４"
        Public Const 要介護５ As String = "要介護５"
    End Class

    Public MustInherit Class 総合事業_サービス種類
        Public Const A1 As String = "A1"
        Public Const A2 As String = "A2"
        Public Const A3 As String = "A3"
        Public Const A4 As String = "A4"
        Public Const A5 As String = "A5"
        Public Const A6 As String = "A6"
        Public Const A7 As String = "A7"
        Public Const A8 As String = "A8"
        Public Const AF As String = "AF"
    End Class

    ''' <summary>
    ''' 様式第二の三 contains letters, so these identifiers must be handled as strings, never parsed as
    ''' numbers.
    ''' </summary>
    Public MustInherit Class 交換情報識別番号
        Public Const 様式第一の二 As String = "7113"
        Public Const 様式第二 As String = "7131"
        Public Const 様式第二の二 As String = "7132"
        Public Const 様式第二の三 As String = "71R1"
        Public Const 様式七 As String = "8124"
        Public Const 様式七の二 As String = "8125"
        Public Const 様式七の三 As String = "8171"
    End Class

    ''' <summary>
    ''' Each value includes its numeric prefix and period, so comparisons must use the whole string,
    ''' such as "6.総合事業".
    ''' </summary>
    Public MustInherit Class 給付管理_識別コード
        Public Const 指定サービス As String = "1.指定サービス"
        Public Const 総合事業 As String = "6.総合事業"
    End Class

    Public MustInherit Class 総合事業_単価区分
        Public Const 単価_地域 As String = "1"
        Public Const 単価_10円 As String = "2"
    End Class

    ''' <summary>
    ''' The members take the default underlying values 0, 1 and 2 in declaration order, so
    ''' reordering them changes any stored numeric value.
    ''' </summary>
    Public Enum 様式第二_区分

        様式二
        様式二の二
        様式二の三

    End Enum

    ' 支給限度額
    Private Const 支給限度額_要支援1_201404改定後 As Integer = 5003
    Private Const 支給限度額_要支援2_201404改定後 As Integer = 10473
    Private Const 支給限度額_要介護1_201404改定後 As Integer = 16692
    Private Const 支給限度額_要介護2_201404改定後 As Integer = 19616
    Private Const 支給限度額_要介護3_201404改定後 As Integer = 26931
    Private Const 支給限度額_要介護4_201404改定後 As Integer = 30806
    Private Const 支給限度額_要介護5_201404改定後 As Integer = 36065

    ''' <summary>
    ''' This set applies to target months from 201910 onward. The set above covers 201404 through
    ''' 201909.
    ''' </summary>
    Private Const 支給限度額_要支援1_201910改定後 As Integer = 5032
    Private Const 支給限度額_要支援2_201910改定後 As Integer = 10531
    Private Const 支給限度額_要介護1_201910改定後 As Integer = 16765
    Private Const 支給限度額_要介護2_201910改定後 As Integer = 19705
    Private Const 支給限度額_要介護3_201910改定後 As Integer = 27048
    Private Const 支給限度額_要介護4_201910改定後 As Integer = 30938
    Private Const 支給限度額_要介護5_201910改定後 As Integer = 36217

    Public Const 請求CSV_事業明細書Prefix = "J"

    ''' <summary>
    ''' i対象年月 is a yyyymm integer and both boundaries are inclusive. For example, (201912, "要介護３")
    ''' gives 27048 and (201905, "要支援２") gives 10473. 事業対象者 shares the 要支援１ limit.
    ''' </summary>
    Public Shared Function Get支給限度額(i対象年月 As Integer, i要介護度 As String) As Integer

        If i対象年月 >= 201910 Then

            Select Case i要介護度
                Case 要介護度.要支援１, 要介護度.事業対象者
                    Return 支給限度額_要支援1_201910改定後
                Case 要介護度.要支援２
                    Return 支給限度額_要支援2_201910改定後

                Case 要介護度.要介護１
                    Return 支給限度額_要介護1_201910改定後
                Case 要介護度.要介護２
                    Return 支給限度額_要介護2_201910改定後
                Case 要介護度.要介護３
                    Return 支給限度額_要介護3_201910改定後

                Case 要介護度.要介護４
                    Return 支給限度額_要介護4_201910改定後
                Case 要介護度.要介護５
                    Return 支給限度額_要介護5_201910改定後
                ' An unlisted care level, including Nothing, falls through the Case Else to the
                ' final Return 0.
                Case Else
            End Select

        ElseIf i対象年月 >= 201404 Then
            Select Case i要介護度
                Case 要介護度.要支援１, 要介護度.事業対象者
                    Return 支給限度額_要支援1_201404改定後
                Case 要介護度.要支援２
                    Return 支給限度額_要支援2_201404改定後

                Case 要介護度.要介護１
                    Return 支給限度額_要介護1_201404改定後
                Case 要介護度.要介護２
                    Return 支給限度額_要介護2_201404改定後
                Case 要介護度.要介護３
                    Return 支給限度額_要介護3_201404改定後

                Case 要介護度.要介護４
                    Return 支給限度額_要介護4_201404改定後
                Case 要介護度.要介護５
                    Return 支給限度額_要介護5_201404改定後
                Case Else

            End Select
        Else
            ' Months before 201404 report through FCLib.fc._Assert, with the month formatted by
            ' the FCLib date helpers. If that call returns, the function falls through to 0.
            FCLib.fc._Assert(False, "年月不正のため、限度単位数の取得不可 - " & FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.西暦YM_Int2Date月初(i対象年月), False))
        End If

        ' A result of 0 covers both an unknown care level and an unsupported month, so callers
        ' cannot tell the two apart from the value alone.
        Return 0
    End Function

    ''' <summary>
    ''' リハ職員と連携してケアプラン作成・訪問リハビリテーションの提供を行っているときの加算ⅡorⅢの判定.
    ''' サービス種類+サービスコードで渡すこと.
    ''' </summary>
    ''' <param name="serviceCode">サービス種類+サービスコード</param>
    Public Shared Function isリハビリマネジメント加算ⅡorⅢ(serviceCode As String) As Boolean

        ' Each case is a service-type prefix ("14" or "16") joined to a code. A bare code such as
        ' the value of Codeリハビリマネジメント加算Ⅱ alone never matches.
        Select Case serviceCode
            Case "14" & c月間スケジュール14_訪問リハ.Codeリハビリマネジメント加算Ⅱ, "14" & c月間スケジュール14_訪問リハ.Codeリハビリマネジメント加算Ⅲ,
                 "16" & c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅱ１, "16" & c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅱ２,
                 "16" & c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅲ１, "16" & c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅲ２
                Return True
            Case Else
                ' noop
        End Select

        Return False
    End Function
    ''' <summary>
    ''' 単独行為可能なスケジュールなのか？
    ''' </summary>
    ''' <remarks>将来的に加算以外のスケジュールについて増える可能性あり</remarks>
    Public Shared Function is単独算定可能スケジュール(serviceSyurui As String, serviceCode As String) As Boolean

        ' Here + joins two strings, so the rehab check receives type plus code. The medical check
        ' receives only serviceCode, and either check returning True is enough.
        If isリハビリマネジメント加算ⅡorⅢ(serviceSyurui + serviceCode) OrElse
            Lib医療訪問看護.is医療_単独算定可能スケジュールコード(serviceCode) Then
            Return True
        End If

        Return False
    End Function

    Public Shared Function isサービス提供体制強化加算_月内で統一するサービス(serviceNo As String) As Boolean

        ' Only the first two characters decide the result. For example, "A6" followed by any code
        ' returns True, while anything starting "15" returns False.
        Select Case Left(serviceNo, 2)
            Case "12", "62"
                Return True
            Case "13", "63"
                Return True
            Case "14", "64"
                Return True
            Case "71"
                Return True
            Case "27", "28", "65"
                Return True
            Case "A5"
                Return True
            Case "A6"
                Return True
            Case "66"
                Return True

            Case Else
                ' noop
        End Select

        Return False
    End Function

    ''' <summary>
    ''' This matches the whole string exactly, unlike the Left-based checks. "A6" returns True but
    ''' "A6" followed by a code returns False.
    ''' </summary>
    Public Shared Function isサービス種類_A5A6A7A8(serviceNo As String) As Boolean
        Select Case serviceNo
            Case 総合事業_サービス種類.A5
                Return True
            Case 総合事業_サービス種類.A6
                Return True
            Case 総合事業_サービス種類.A7
                Return True
            Case 総合事業_サービス種類.A8
                Return True

            Case Else
                Return False
        End Select
    End Function

    Public Shared Function isサービス種類_A7A8(serviceNo As String) As Boolean
        Select Case serviceNo
            Case 総合事業_サービス種類.A7, 総合事業_サービス種類.A8
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Like the checks above, only the first two characters of serviceNo are examined.
    ''' </summary>
    Public Shared Function isサテライト対応サービス(serviceNo As String) As Boolean
        Select Case Left(serviceNo, 2)
            Case "13", "63"
                Return True
            Case "15", "65"
                Return True
            Case "A5"
                Return True

            Case Else
                Return False
        End Select
    End Function
    ''' <summary>
    ''' サテライトの特地加算対応サービス
    ''' </summary>
    Public Shared Function isサテライト_特地加算有り(serviceNo As String) As Boolean
        ' Accepts only the "13" and "63" prefixes, a subset of those accepted by isサテライト対応サービス.
        Select Case Left(serviceNo, 2)
            Case "13", "63"
                Return True

            Case Else
                Return False
        End Select
    End Function

End Class
