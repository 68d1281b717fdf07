' Written from the callers of cデータ_様式第七 (Calc請求計算, 国保連請求CSVCreator and c実績管理_一覧.2: Add; the TMS invoice step and cデータ_委託手数料_印刷用: the fields) and c伝送データ_様式第七_サービス計画費, whose 項番 fields give the columns; units come from the 介護保険 master (国保連サービスコード).
Option Strict Off
Option Explicit On

''' <summary>
''' One 居宅サービス計画費 / 介護予防サービス計画費 statement (様式第七) of one user: the care-management
''' fee and the add-ons claimed this month, each with its units from the master, and the amount at
''' the office's unit price.
''' </summary>
Partial Public Class cデータ_様式第七

    Public Class c明細
        Public サービスコード As String = ""
        Public 単位数 As Integer
        Public 回数 As Integer = 1
        Public ReadOnly Property サービス単位数 As Integer
            Get
                Return 単位数 * 回数
            End Get
        End Property
    End Class

    Public サービス種類 As String = "43"
    Public 事業所番号 As String = ""
    Public サービス提供年月 As Integer
    Public FK_利用者 As String = ""
    Public 保険者番号 As String = ""
    Public 被保険者番号 As String = ""
    Public 被保険者_氏名 As String = ""
    Public 被保険者_フリガナ As String = ""
    Public 生年月日 As Date
    Public 性別 As String = ""
    Public 要介護状態区分 As String = ""
    Public 認定有効期間_開始 As Date
    Public 認定有効期間_終了 As Date
    Public 届出年月日 As Date
    Public 公費負担者番号 As String = ""
    Public 公費受給者番号 As String = ""
    Public 担当介護支援専門員番号 As String = ""
    ''' <summary>In 1/100 yen (1000 = 10.00 yen).</summary>
    Public 単位数単価 As Integer

    '介護予防（包括）
    Public 包括事業所番号 As String = ""
    Public 包括事業所名称 As String = ""
    Public 委託手数料 As Integer

    Public has初回加算 As Boolean
    Public has小規模多機能連携加算 As Boolean

    Public 明細_リスト As New List(Of c明細)

    ''' <summary>True when the care-management fee itself has no service code (only add-ons, or nothing).</summary>
    Public isサービスコード未設定 As Boolean = True

    Public ReadOnly Property サービス単位数合計 As Integer
        Get
            Return 明細_リスト.Sum(Function(m) m.サービス単位数)
        End Get
    End Property

    ''' <summary>The total units at the unit price, rounded down to the yen.</summary>
    Public ReadOnly Property 請求金額 As Integer
        Get
            Return CInt(Math.Floor(CDec(サービス単位数合計) * 単位数単価 / 100D))
        End Get
    End Property

    Public ReadOnly Property 交換情報識別番号 As String
        Get
            If "46" = サービス種類 Then Return 請求Utility.交換情報識別番号.様式七の二
            Return 請求Utility.交換情報識別番号.様式七
        End Get
    End Property

#Region "作成"
    ''' <summary>The 4-character item code in a month-record value ("1111", "431111 ...", ...); "" when none.</summary>
    Private Shared Function f_項目コード(ByVal v As String) As String
        Dim m = System.Text.RegularExpressions.Regex.Match("" & v, "^\s*(\d{2})?([0-9A-Z]{4})\b")
        If Not m.Success Then Return ""
        Return m.Groups(2).Value
    End Function

    ''' <summary>The units of an item code of the service type in the 介護保険 master; 0 when not found.</summary>
    Private Shared Function f_単位数(ByVal iサービス種類 As String, ByVal i項目コード As String) As Integer
        If "" = i項目コード Then Return 0
        Dim d = 国保連サービスコード.get介護保険マスタDictionary()
        Dim rows As String() = Nothing
        If d Is Nothing OrElse Not d.TryGetValue(iサービス種類, rows) Then Return 0
        For Each r As String In rows
            Dim f As String() = Split(r, ",", 3)
            If f(0) = i項目コード AndAlso 1 < f.Length Then Return fc.ToInt(f(1), False)
        Next
        Return 0
    End Function

    ''' <summary>The item code in the value, else the given default code.</summary>
    Private Shared Function f_コード(ByVal v As String, ByVal i既定 As String) As String
        Dim s As String = f_項目コード(v)
        Return If("" <> s, s, "" & i既定)
    End Function

    Private Sub s_Add明細(ByVal i項目コード As String)
        If "" = i項目コード Then Return
        明細_リスト.Add(New c明細 With {.サービスコード = i項目コード, .単位数 = f_単位数(サービス種類, i項目コード)})
    End Sub

    ''' <summary>True for a set add-on value ("", "0", "1" (加減算設定's 1.なし), "なし" count as not set).</summary>
    Private Shared Function Is算定(ByVal v As String) As Boolean
        Dim s As String = Trim("" & v)
        Return Not ("" = s OrElse "0" = s OrElse "1" = s OrElse 0 < InStr(s, "なし"))
    End Function

    ''' <summary>
    ''' Makes the user's statement from the month record's care-management values and adds it to the
    ''' office's entry: the fee's own code, then each add-on that is set (its code taken from the value
    ''' when it holds one, else from the shared Code* of this class). 運営基準減算, 中山間 and 集中減算 are
    ''' kept on the statement only through the fee code the month record already chose.
    ''' </summary>
    Public Shared Sub Add(ByVal rd As c請求_利用者情報, ByVal i居宅介護支援費 As String, ByVal i初回加算 As String, ByVal i運営基準減算 As String,
                          ByVal i退院_退所加算 As String, ByVal i中山間地域_サービス提供加算 As String, ByVal i入院時連携加算 As String,
                          ByVal i緊急時カンファレンス連携加算 As String, ByVal i看護小規模連携加算 As String, ByVal i小規模多機能連携加算 As String,
                          ByVal iターミナルケア加算 As String, ByVal i特定事業所加算区分 As String, ByVal i特定事業所加算Ⅳ区分 As String,
                          ByVal i中山間事業所加算区分 As String, ByVal i集中減算区分 As String, ByVal io国保連データ_リスト As List(Of cデータ_請求_国保連))
        If rd Is Nothing OrElse io国保連データ_リスト Is Nothing Then Return
        Dim f As New cデータ_様式第七
        With rd.保険証情報
            f.サービス種類 = IIf(.Is予防Or事業, "46", "43")
            f.事業所番号 = .月末の居宅サービス計画_事業所番号
            f.単位数単価 = .月末の居宅サービス計画_地域単価
            f.届出年月日 = .月末の居宅サービス計画_届出年月日
            f.保険者番号 = .保険者番号
            f.被保険者番号 = .被保険者番号
            f.要介護状態区分 = .月末の要介護度
            f.認定有効期間_開始 = .認定有効期間_開始
            f.認定有効期間_終了 = .認定有効期間_終了
        End With
        If "" = f.事業所番号 Then
            Dim j As cCashJigyosyo = mCashManager.get自社_居宅介護支援事業者()
            If j IsNot Nothing Then f.事業所番号 = j.事業所番号
        End If
        ' The card gives no unit price: the own office of the service type gives it by its 地域区分.
        If 0 = f.単位数単価 Then
            Dim j As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(f.サービス種類))
            If j IsNot Nothing Then f.単位数単価 = c請求_基本.Get単位数単価(f.サービス種類, j.地域区分)
        End If
        f.サービス提供年月 = fc.d日付関係.西暦YM_Int(rd.請求年月_月初)
        f.FK_利用者 = rd.FK_利用者
        f.被保険者_氏名 = rd.氏名
        f.被保険者_フリガナ = rd.氏名_フリガナ
        f.生年月日 = rd.生年月日
        f.性別 = rd.性別
        f.担当介護支援専門員番号 = rd.ケアマネージャ_専門員番号
        If 0 < rd.公費リスト.Count Then
            f.公費負担者番号 = rd.公費リスト(0).公費負担者番号
            f.公費受給者番号 = rd.公費リスト(0).公費受給者番号
        End If
        If "46" = f.サービス種類 Then
            f.包括事業所番号 = f.事業所番号
            f.包括事業所名称 = mCashManager.GetFirst事業所名(f.事業所番号)
        End If

        Dim s基本 As String = f_項目コード(i居宅介護支援費)
        f.isサービスコード未設定 = ("" = s基本)
        f.s_Add明細(s基本)

        f.has初回加算 = Is算定(i初回加算)
        If f.has初回加算 Then f.s_Add明細(f_コード(i初回加算, Code初回加算))
        If Is算定(i特定事業所加算区分) Then
            Dim s As String = f_項目コード(i特定事業所加算区分)
            If "" = s Then
                If 0 < InStr(i特定事業所加算区分, "Ⅲ") Then
                    s = Code特定事業所加算Ⅲ
                ElseIf 0 < InStr(i特定事業所加算区分, "Ⅱ") Then
                    s = Code特定事業所加算Ⅱ
                Else
                    s = Code特定事業所加算Ⅰ
                End If
            End If
            f.s_Add明細(s)
        End If
        If Is算定(i特定事業所加算Ⅳ区分) Then f.s_Add明細(f_コード(i特定事業所加算Ⅳ区分, Code特定事業所加算Ⅳ))
        If Is算定(i入院時連携加算) Then
            f.s_Add明細(f_コード(i入院時連携加算, If(0 < InStr(i入院時連携加算, "Ⅱ") OrElse "3" = Trim(i入院時連携加算), Code入院時連携加算Ⅱ, Code入院時連携加算Ⅰ)))
        End If
        If Is算定(i退院_退所加算) Then
            Dim s As String = f_項目コード(i退院_退所加算)
            If "" = s Then
                Dim v As String = i退院_退所加算
                If 2 <= fc.ToInt(v, False) AndAlso fc.ToInt(v, False) <= 6 Then
                    ' 加減算設定's 2.Ⅰイ … 6.Ⅲ
                    s = {Code退院退所加算Ⅰ１, Code退院退所加算Ⅰ２, Code退院退所加算Ⅱ１, Code退院退所加算Ⅱ２, Code退院退所加算Ⅲ}(fc.ToInt(v, False) - 2)
                ElseIf 0 < InStr(v, "Ⅲ") Then
                    s = Code退院退所加算Ⅲ
                ElseIf 0 < InStr(v, "Ⅱ") Then
                    s = If(0 < InStr(v, "２") OrElse 0 < InStr(v, "2"), Code退院退所加算Ⅱ２, Code退院退所加算Ⅱ１)
                Else
                    s = If(0 < InStr(v, "２") OrElse 0 < InStr(v, "2"), Code退院退所加算Ⅰ２, Code退院退所加算Ⅰ１)
                End If
            End If
            f.s_Add明細(s)
        End If
        If Is算定(i緊急時カンファレンス連携加算) Then
            f.s_Add明細(f_コード(i緊急時カンファレンス連携加算, Code緊急時カンファレンス加算))
            ' 加減算設定's 2.１回, 3.２回
            If 3 = fc.ToInt(i緊急時カンファレンス連携加算, False) Then f.明細_リスト.Last().回数 = 2
        End If
        If Is算定(i看護小規模連携加算) Then f.s_Add明細(f_コード(i看護小規模連携加算, Code看護小規模連携加算))
        f.has小規模多機能連携加算 = Is算定(i小規模多機能連携加算)
        If f.has小規模多機能連携加算 Then f.s_Add明細(f_コード(i小規模多機能連携加算, Code小規模多機能連携加算))
        If Is算定(iターミナルケア加算) Then f.s_Add明細(f_コード(iターミナルケア加算, Codeターミナルケア加算))

        If 0 = f.明細_リスト.Count Then Return
        cデータ_請求_国保連.FindOrAdd(io国保連データ_リスト, f.事業所番号, rd.請求年月_月初).様式第七_リスト.Add(f)
    End Sub
#End Region

    ''' <summary>Adds one record per line (項番01-23 of c伝送データ_様式第七_サービス計画費, and 項番24 摘要, empty, which the
    ''' viewer reads as the last item of an 8124 line). The lines are numbered 01, 02 …; the last is 99 and alone carries
    ''' the total units and the amount, where the viewer takes the person and the totals from.</summary>
    Public Sub MakeCSV(ByVal o出力リスト As List(Of String))
        Dim n As Integer = 0
        For Each m As c明細 In 明細_リスト
            n += 1
            Dim is99 As Boolean = (n = 明細_リスト.Count)
            Dim v As Object() = {交換情報識別番号, 事業所番号, "1", サービス提供年月, 保険者番号, 単位数単価, 被保険者番号, 公費負担者番号, 公費受給者番号,
                                 YMD(生年月日), f_性別コード(性別), f_要介護状態区分コード(要介護状態区分), YMD(認定有効期間_開始), YMD(認定有効期間_終了), YMD(届出年月日),
                                 If(is99, "99", Format(n, "00")), サービス種類 & m.サービスコード, m.単位数, m.回数, m.サービス単位数,
                                 If(is99, CStr(サービス単位数合計), ""), If(is99, CStr(請求金額), ""), 担当介護支援専門員番号, ""}
            o出力リスト.Add(String.Join(",", v.Select(Function(x) """" & If(x Is Nothing, "", x.ToString) & """")))
        Next
    End Sub

    ''' <summary>The sex as the claim records code it: 1 male, 2 female (the value as kept when it is neither).</summary>
    Friend Shared Function f_性別コード(ByVal v As String) As String
        Select Case Mid(Trim("" & v), 1, 1)
            Case "男" : Return "1"
            Case "女" : Return "2"
        End Select
        Return "" & v
    End Function

    ''' <summary>The care level as the claim records code it: 要支援１/２ 12/13, 要介護１-５ 21-25, 経過的要介護 11, 非該当 01
    ''' (the value as kept when it is none of them).</summary>
    Friend Shared Function f_要介護状態区分コード(ByVal v As String) As String
        Dim s As String = Trim("" & v)
        If 0 < InStr(s, "経過") Then Return "11"
        If 0 < InStr(s, "非該当") Then Return "01"
        Dim d As Integer = InStr("１２３４５", Right(s, 1))
        If 0 = d Then d = InStr("12345", Right(s, 1))
        If 0 < d AndAlso 0 < InStr(s, "要支援") Then Return CStr(11 + d)
        If 0 < d AndAlso 0 < InStr(s, "要介護") Then Return CStr(20 + d)
        Return s
    End Function

    Private Shared Function YMD(ByVal d As Date) As String
        If d = Date.MinValue OrElse d.Year < 1900 Then Return ""
        Return Format(d, "yyyyMMdd")
    End Function

End Class
