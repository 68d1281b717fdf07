' Written from its callers (Calc請求計算, 国保連請求CSVCreator, c実績管理_一覧.2: Add様式第二_利用者; the user-invoice calculation: 集計行 / 社会福祉法人行) and the record classes c伝送データ_02_明細情報 / c伝送データ_10_集計情報 / c伝送データ_12_社会福祉法人, whose 項番 fields give the columns.
Option Strict Off
Option Explicit On

''' <summary>
''' One 介護給付費明細書 (様式第二, 第二の二 for 予防, 第二の三 for 総合事業) of one user at one office,
''' made from the user's computed 別表 rows: the detail rows (service code, units, count) and one
''' summary row per service type with the amounts the 別表 holds (made from its units where プラン mode leaves them out).
''' </summary>
Public Class cデータ_様式第二

    Public Class c明細
        Public サービス種類コード As String = ""
        Public サービス項目コード As String = ""
        Public 単位数 As Integer
        Public 日数または回数 As Integer
        Public サービス単位数 As Integer
        Public 公費1_日数または回数 As Integer
        Public 公費1_サービス単位数 As Integer
        Public 摘要 As String = ""
    End Class

    Public Class c集計
        Public サービス種類コード As String = ""
        Public サービス実日数 As Integer
        Public 計画単位数 As Integer
        Public 限度額管理対象単位数 As Integer
        Public 限度額管理対象外単位数 As Integer
        Public 短期入所実日数 As Integer
        Public 保険_単位数合計 As Integer
        ''' <summary>In 1/100 yen, as the 別表 holds it (1000 = 10.00 yen).</summary>
        Public 保険_単位数単価 As Integer
        Public 保険_請求額 As Integer
        Public 保険_利用者負担額 As Integer
        Public 公費1_単位数合計 As Integer
        Public 公費1_請求額 As Integer
        Public 公費1_本人負担額 As Integer
    End Class

    Public Class c社会福祉法人
        Public サービス種類コード As String = ""
        Public 軽減率 As Integer
        Public 受領すべき利用者負担の総額 As Integer
        Public 軽減額 As Integer
        Public 軽減後利用者負担額 As Integer
        Public 備考 As String = ""
    End Class

    Public 区分 As 請求Utility.様式第二_区分
    Public 事業所番号 As String = ""
    Public サービス提供年月 As Integer
    Public FK_利用者 As String = ""
    Public 保険者番号 As String = ""
    Public 被保険者番号 As String = ""
    Public 生年月日 As Date
    Public 性別 As String = ""
    Public 要介護状態区分 As String = ""
    Public 認定有効期間_開始 As Date
    Public 認定有効期間_終了 As Date
    Public 公費負担者番号 As String = ""
    Public 公費受給者番号 As String = ""
    Public 公費給付率 As Integer
    ''' <summary>1 居宅介護支援事業所, 2 自己作成, 3 介護予防支援事業所 (the card's 居宅サービス計画 office).</summary>
    Public 居宅サービス計画作成区分コード As String = ""
    Public 居宅サービス計画事業所番号 As String = ""
    ''' <summary>In percent (90).</summary>
    Public 保険給付率 As Integer

    Public 明細_リスト As New List(Of c明細)
    Public 集計_リスト As New List(Of c集計)
    Public 社会福祉法人_リスト As New List(Of c社会福祉法人)

    Public ReadOnly Property 交換情報識別番号 As String
        Get
            Select Case 区分
                Case 請求Utility.様式第二_区分.様式二の二 : Return 請求Utility.交換情報識別番号.様式第二の二
                Case 請求Utility.様式第二_区分.様式二の三 : Return 請求Utility.交換情報識別番号.様式第二の三
                Case Else : Return 請求Utility.交換情報識別番号.様式第二
            End Select
        End Get
    End Property

    ''' <summary>
    ''' A summary row as text by column: 0 service type, 1 actual days, 2 planned units, 3 units under
    ''' the limit, 4 units outside it, 5 short-stay days, 6 total units, 7 unit price, 8 insurance
    ''' claim, 9 user share. "" past the last row.
    ''' </summary>
    Public ReadOnly Property 集計行(ByVal i行 As Integer, ByVal i列 As Integer) As String
        Get
            If i行 < 0 OrElse 集計_リスト.Count <= i行 Then Return ""
            With 集計_リスト(i行)
                Select Case i列
                    Case 0 : Return .サービス種類コード
                    Case 1 : Return CStr(.サービス実日数)
                    Case 2 : Return CStr(.計画単位数)
                    Case 3 : Return CStr(.限度額管理対象単位数)
                    Case 4 : Return CStr(.限度額管理対象外単位数)
                    Case 5 : Return CStr(.短期入所実日数)
                    Case 6 : Return CStr(.保険_単位数合計)
                    Case 7 : Return CStr(.保険_単位数単価)
                    Case 8 : Return CStr(.保険_請求額)
                    Case 9 : Return CStr(.保険_利用者負担額)
                End Select
            End With
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' A 社会福祉法人 reduction row by column: 0 service type, 1 rate, 3 share before, 4 reduction,
    ''' 5 share after. "" past the last row.
    ''' </summary>
    Public ReadOnly Property 社会福祉法人行(ByVal i行 As Integer, ByVal i列 As Integer) As String
        Get
            If i行 < 0 OrElse 社会福祉法人_リスト.Count <= i行 Then Return ""
            With 社会福祉法人_リスト(i行)
                Select Case i列
                    Case 0 : Return .サービス種類コード
                    Case 1 : Return CStr(.軽減率)
                    Case 3 : Return CStr(.受領すべき利用者負担の総額)
                    Case 4 : Return CStr(.軽減額)
                    Case 5 : Return CStr(.軽減後利用者負担額)
                    Case 6 : Return .備考
                End Select
            End With
            Return ""
        End Get
    End Property

#Region "作成"
    ''' <summary>The form a service type is claimed on: letters are 総合事業, the 予防 types are 第二の二.</summary>
    Public Shared Function Get区分(ByVal iサービス種類 As String) As 請求Utility.様式第二_区分
        Dim s As String = Trim("" & iサービス種類)
        If "" <> s AndAlso Not Char.IsDigit(s(0)) Then Return 請求Utility.様式第二_区分.様式二の三
        Select Case fc.ToInt(s, False)
            Case 61 To 69, 74, 75, 24, 34, 35, 37, 39
                Return 請求Utility.様式第二_区分.様式二の二
        End Select
        Return 請求Utility.様式第二_区分.様式二
    End Function

    ''' <summary>True for the types claimed on this form (not care management 43/46, not out-of-insurance).</summary>
    Private Shared Function Is対象サービス種類(ByVal iサービス種類 As String) As Boolean
        Dim s As String = Trim("" & iサービス種類)
        If "" = s Then Return False
        If "43" = s OrElse "46" = s Then Return False
        If Char.IsDigit(s(0)) AndAlso 0 = fc.ToInt(s, False) Then Return False
        Return True
    End Function

    ''' <summary>True when the row's office is one of the own offices for its service type.</summary>
    Private Shared Function Is自社の行(ByVal r As c請求_基本) As Boolean
        If "" = r.FK_事業所 Then Return False
        Dim s As String = "" & mCashManager.認証適用後のサービス種類別自社FK_事業所List(r.サービス種類)
        Return 0 < InStr(s, r.FK_事業所)
    End Function

    ''' <summary>
    ''' Makes the user's forms of the given kind, one per own office, from the 別表 rows: detail rows
    ''' from the 明細 rows and one summary per 合計 row. Each form goes to the office's entry in
    ''' io国保連データ_リスト, and its amounts are added to that office's 様式第一. True when a form
    ''' was made. o作成_リスト, when given, receives the forms made.
    ''' </summary>
    Public Shared Function Add様式第二_利用者(ByVal i区分 As 請求Utility.様式第二_区分, ByVal rd As c請求_利用者情報,
                                       ByVal i別表リスト As List(Of c請求_基本), ByVal io国保連データ_リスト As List(Of cデータ_請求_国保連),
                                       Optional ByVal o作成_リスト As List(Of cデータ_様式第二) = Nothing) As Boolean
        If rd Is Nothing OrElse i別表リスト Is Nothing OrElse io国保連データ_リスト Is Nothing Then Return False

        Dim d As New Dictionary(Of String, cデータ_様式第二)
        For Each r As c請求_基本 In i別表リスト
            If r Is Nothing Then Continue For
            If Not Is対象サービス種類(r.サービス種類) Then Continue For
            If Get区分(r.サービス種類) <> i区分 Then Continue For
            If Not Is自社の行(r) Then Continue For
            If Not (r.Is明細行 OrElse r.Is合計行) Then Continue For

            Dim f As cデータ_様式第二 = Nothing
            If Not d.TryGetValue(r.事業所番号, f) Then
                f = New cデータ_様式第二
                f.区分 = i区分
                f.事業所番号 = r.事業所番号
                f.サービス提供年月 = fc.d日付関係.西暦YM_Int(rd.請求年月_月初)
                f.FK_利用者 = rd.FK_利用者
                f.保険者番号 = rd.保険証情報.保険者番号
                f.被保険者番号 = rd.保険証情報.被保険者番号
                f.生年月日 = rd.生年月日
                f.性別 = rd.性別
                f.要介護状態区分 = rd.保険証情報.月末の要介護度
                f.認定有効期間_開始 = rd.保険証情報.認定有効期間_開始
                f.認定有効期間_終了 = rd.保険証情報.認定有効期間_終了
                f.居宅サービス計画事業所番号 = rd.保険証情報.月末の居宅サービス計画_事業所番号
                f.居宅サービス計画作成区分コード = If("" = f.居宅サービス計画事業所番号, "2", If(rd.保険証情報.Is予防Or事業, "3", "1"))
                If 0 < rd.公費リスト.Count Then
                    f.公費負担者番号 = rd.公費リスト(0).公費負担者番号
                    f.公費受給者番号 = rd.公費リスト(0).公費受給者番号
                    f.公費給付率 = rd.公費リスト(0).公費の給付率
                End If
                d.Add(r.事業所番号, f)
            End If

            If r.Is合計行 Then
                Dim s As New c集計
                s.サービス種類コード = r.サービス種類
                s.サービス実日数 = r.サービス実日数
                ' In プラン mode (the claim's 別表) the total row keeps its units in 公費含む種類支給限度基準内単位数.
                s.限度額管理対象単位数 = If(0 < r.公費含む区分支給限度基準内単位数(0), r.公費含む区分支給限度基準内単位数(0), r.公費含む種類支給限度基準内単位数(0))
                s.限度額管理対象外単位数 = r.公費含む区分支給限度対象外_単位数(0)
                s.計画単位数 = s.限度額管理対象単位数
                s.保険_単位数合計 = s.限度額管理対象単位数 + s.限度額管理対象外単位数
                s.保険_単位数単価 = r.単位数単価
                s.保険_請求額 = r.保険給付額
                s.保険_利用者負担額 = r.利用者負担額_保険対象分
                s.公費1_単位数合計 = r.公費含む区分支給限度基準内単位数(1)
                s.公費1_請求額 = r.公費請求額(0)
                s.公費1_本人負担額 = r.公費本人負担額(0)
                f.保険給付率 = CInt(If(r.保険給付率 <= 1, r.保険給付率 * 100, r.保険給付率))
                If 0 = r.費用総額 Then ' プラン mode leaves the amounts at 0: made as the 別表 makes them (units × unit price, the rate's share)
                    Dim i費用 As Integer = Fix(s.保険_単位数合計 * r.単位数単価 / 100.0#)
                    s.保険_請求額 = Fix(i費用 * f.保険給付率 / 100.0#)
                    s.保険_利用者負担額 = i費用 - s.保険_請求額
                End If
                f.集計_リスト.Add(s)
            End If
            If r.Is明細行 Then ' a type's only detail row is its total row too
                Dim m As New c明細
                m.サービス種類コード = r.サービス種類
                Dim sCode As String = Trim("" & r.サービスコード)
                m.サービス項目コード = IIf(6 <= Len(sCode), Right(sCode, 4), sCode)
                m.単位数 = r.サービス単位数
                m.日数または回数 = r.公費含む回数(0)
                m.サービス単位数 = r.公費含むサービス単位数_金額(0)
                If 0 = m.サービス単位数 Then m.サービス単位数 = m.単位数 * m.日数または回数
                m.公費1_日数または回数 = r.公費含む回数(1)
                m.公費1_サービス単位数 = r.公費含むサービス単位数_金額(1)
                m.摘要 = r.摘要
                f.明細_リスト.Add(m)
            End If
        Next

        For Each f As cデータ_様式第二 In d.Values
            If 0 = f.明細_リスト.Count AndAlso 0 = f.集計_リスト.Count Then Continue For
            Dim k As cデータ_請求_国保連 = cデータ_請求_国保連.FindOrAdd(io国保連データ_リスト, f.事業所番号, rd.請求年月_月初)
            k.様式第二_リスト.Add(f)
            If o作成_リスト IsNot Nothing Then o作成_リスト.Add(f)
            With k.様式第一
                .Add(en.様式第一_行.保険請求_サービス提供, en.様式第一_列.件数, 1)
                For Each s As c集計 In f.集計_リスト
                    .Add(en.様式第一_行.保険請求_サービス提供, en.様式第一_列.単位数, s.保険_単位数合計)
                    .Add(en.様式第一_行.保険請求_サービス提供, en.様式第一_列.費用合計, s.保険_請求額 + s.保険_利用者負担額 + s.公費1_請求額)
                    .Add(en.様式第一_行.保険請求_サービス提供, en.様式第一_列.保険請求額, s.保険_請求額)
                    .Add(en.様式第一_行.保険請求_サービス提供, en.様式第一_列.利用者負担額, s.保険_利用者負担額)
                    .Add(en.様式第一_行.保険請求_サービス提供, en.様式第一_列.公費請求額, s.公費1_請求額)
                Next
            End With
        Next
        Return 0 < d.Values.Where(Function(f) 0 < f.明細_リスト.Count OrElse 0 < f.集計_リスト.Count).Count
    End Function
#End Region

#Region "CSV"
    Private Shared Function Q(ByVal ParamArray v() As Object) As String
        Return String.Join(",", v.Select(Function(x) """" & If(x Is Nothing, "", x.ToString) & """"))
    End Function

    Private Shared Function YMD(ByVal d As Date) As String
        If d = Date.MinValue OrElse d.Year < 1900 Then Return ""
        Return Format(d, "yyyyMMdd")
    End Function

    ''' <summary>Adds the basic record (01), the detail records (02) and the summary records (10) of this form.</summary>
    Public Sub MakeCSV(ByVal o出力リスト As List(Of String))
        Dim id As String = 交換情報識別番号
        ' The basic record in the viewer's columns: 公費1-3, the person in codes, the plan office, the rates and the totals.
        o出力リスト.Add(Q(id, "01", サービス提供年月, 事業所番号, 保険者番号, 被保険者番号, 公費負担者番号, 公費受給者番号, "", "", "", "",
                        YMD(生年月日), cデータ_様式第七.f_性別コード(性別), cデータ_様式第七.f_要介護状態区分コード(要介護状態区分), "", YMD(認定有効期間_開始), YMD(認定有効期間_終了),
                        居宅サービス計画作成区分コード, 居宅サービス計画事業所番号, "", "", "", "", "", "", "", "",
                        保険給付率, If("" = 公費負担者番号, "", CStr(公費給付率)), "", "",
                        集計_リスト.Sum(Function(s) s.保険_単位数合計), 集計_リスト.Sum(Function(s) s.保険_請求額), 集計_リスト.Sum(Function(s) s.保険_利用者負担額), 0, 0, 0,
                        集計_リスト.Sum(Function(s) s.公費1_単位数合計), 集計_リスト.Sum(Function(s) s.公費1_請求額), 集計_リスト.Sum(Function(s) s.公費1_本人負担額), 0, 0, 0,
                        0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0))
        For Each m As c明細 In 明細_リスト
            o出力リスト.Add(Q(id, "02", サービス提供年月, 事業所番号, 保険者番号, 被保険者番号, m.サービス種類コード, m.サービス項目コード,
                            m.単位数, m.日数または回数, m.公費1_日数または回数, 0, 0, m.サービス単位数, m.公費1_サービス単位数, 0, 0, m.摘要))
        Next
        For Each s As c集計 In 集計_リスト
            o出力リスト.Add(Q(id, "10", サービス提供年月, 事業所番号, 保険者番号, 被保険者番号, s.サービス種類コード, s.サービス実日数,
                            s.計画単位数, s.限度額管理対象単位数, s.限度額管理対象外単位数, "00", Format(s.短期入所実日数, "00"),
                            s.保険_単位数合計, s.保険_単位数単価, s.保険_請求額, s.保険_利用者負担額,
                            s.公費1_単位数合計, s.公費1_請求額, s.公費1_本人負担額, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0))
        Next
        For Each r As c社会福祉法人 In 社会福祉法人_リスト
            o出力リスト.Add(Q(id, "12", サービス提供年月, 事業所番号, 保険者番号, 被保険者番号, r.軽減率, r.サービス種類コード,
                            r.受領すべき利用者負担の総額, r.軽減額, r.軽減後利用者負担額, r.備考))
        Next
    End Sub
#End Region

End Class
