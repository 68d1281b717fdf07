' Written from its callers (Calc請求計算, 国保連請求CSVCreator, c実績管理_一覧.2: Add) and c伝送データ_様式第十一_給付管理票, whose 項番 fields give the columns.
Option Strict Off
Option Explicit On

''' <summary>
''' One 給付管理票 (様式第十一) of one user, made by the own care-management office: one line per
''' service office and service type with the planned units inside the benefit limit, taken from
''' the user's 別表 total rows.
''' </summary>
Public Class cデータ_様式第十一

    ''' <summary>The exchange-information code of the 給付管理票 records.</summary>
    Public Const 交換情報識別番号 As String = "8222"

    Public Class c明細
        Public サービス事業所番号 As String = ""
        Public サービス種類コード As String = ""
        Public 給付計画単位数 As Integer
    End Class

    Public 対象年月 As Integer
    Public 保険者番号 As String = ""
    Public 事業所番号 As String = ""
    ''' <summary>"1" new, "2" correction, "3" cancellation (the leading digit of the job's kind).</summary>
    Public 作成区分コード As String = "1"
    Public 種別区分コード As String = "1"
    Public FK_利用者 As String = ""
    Public 被保険者番号 As String = ""
    Public 生年月日 As Date
    Public 性別 As String = ""
    Public 要介護状態区分 As String = ""
    Public 限度額適用期間_開始 As Integer
    Public 限度額適用期間_終了 As Integer
    Public 支給限度額 As Integer
    Public 居宅サービス計画作成区分コード As String = "1"
    Public 担当介護支援専門員番号 As String = ""
    Public 明細_リスト As New List(Of c明細)

    Public ReadOnly Property 給付計画合計単位数 As Integer
        Get
            Return 明細_リスト.Sum(Function(m) m.給付計画単位数)
        End Get
    End Property

    Private Shared Function Is給付管理対象(ByVal r As c請求_基本) As Boolean
        Dim s As String = Trim("" & r.サービス種類)
        If "" = s OrElse "43" = s OrElse "46" = s Then Return False
        If Char.IsDigit(s(0)) AndAlso 0 = fc.ToInt(s, False) Then Return False
        Return r.Is合計行 AndAlso 0 < 計画単位数(r)
    End Function

    ''' <summary>
    ''' The planned units of a 別表 total row. The claim (国保連請求CSVCreator) builds its 別表 in プラン mode, where
    ''' the total row keeps them in 公費含む種類支給限度基準内単位数 and leaves 公費含む区分支給限度基準内単位数 at 0;
    ''' built from actuals (the certificate path) they stand in 公費含む区分支給限度基準内単位数.
    ''' </summary>
    Private Shared Function 計画単位数(ByVal r As c請求_基本) As Integer
        If 0 < r.公費含む区分支給限度基準内単位数(0) Then Return r.公費含む区分支給限度基準内単位数(0)
        Return r.公費含む種類支給限度基準内単位数(0)
    End Function

    ''' <summary>
    ''' Makes the user's 給付管理票 for the own care-management office (46 for a 要支援 user when there is one, else 43) and adds it to that office's
    ''' entry. i作成区分 is the job's kind ("1.新規", "新規", ...); its leading digit is used, 1 when
    ''' there is none. o作成した and the result are True when a form was made.
    ''' </summary>
    Public Shared Function Add(ByRef o作成した As Boolean, ByVal rd As c請求_利用者情報, ByVal i作成区分 As String,
                               ByVal i別表リスト As List(Of c請求_基本), ByVal io国保連データ_リスト As List(Of cデータ_請求_国保連)) As Boolean
        o作成した = False
        If rd Is Nothing OrElse i別表リスト Is Nothing OrElse io国保連データ_リスト Is Nothing Then Return False

        ' A 要支援 (or 事業対象者) user's form is the own 介護予防支援 (46) office's where there is one, as the 包括支援請求 tab claims it.
        Dim j As cCashJigyosyo = mCashManager.get自社_居宅介護支援事業者()
        If rd.保険証情報.Is予防Or事業 AndAlso mCashManager.has自社_介護予防支援事業() Then j = mCashManager.get自社_介護予防支援事業者()
        If j Is Nothing OrElse "" = j.事業所番号 Then Return False

        Dim f As New cデータ_様式第十一
        f.対象年月 = fc.d日付関係.西暦YM_Int(rd.請求年月_月初)
        f.保険者番号 = rd.保険証情報.保険者番号
        f.事業所番号 = j.事業所番号
        Dim c As String = Mid(Trim("" & i作成区分), 1, 1)
        f.作成区分コード = IIf(IsNumeric(c), c, "1")
        f.FK_利用者 = rd.FK_利用者
        f.被保険者番号 = rd.保険証情報.被保険者番号
        f.生年月日 = rd.生年月日
        f.性別 = rd.性別
        f.要介護状態区分 = rd.保険証情報.月末の要介護度
        f.限度額適用期間_開始 = fc.d日付関係.西暦YM_Int(rd.保険証情報.認定有効期間_開始)
        f.限度額適用期間_終了 = fc.d日付関係.西暦YM_Int(rd.保険証情報.認定有効期間_終了)
        f.支給限度額 = rd.保険証情報.月内_最高支給限度額
        f.担当介護支援専門員番号 = rd.ケアマネージャ_専門員番号

        For Each r As c請求_基本 In i別表リスト
            If r Is Nothing OrElse Not Is給付管理対象(r) Then Continue For
            Dim m As c明細 = f.明細_リスト.Find(Function(x) x.サービス事業所番号 = r.事業所番号 AndAlso x.サービス種類コード = r.サービス種類)
            If m Is Nothing Then
                m = New c明細 With {.サービス事業所番号 = r.事業所番号, .サービス種類コード = r.サービス種類}
                f.明細_リスト.Add(m)
            End If
            m.給付計画単位数 += 計画単位数(r)
        Next
        If 0 = f.明細_リスト.Count Then Return False

        cデータ_請求_国保連.FindOrAdd(io国保連データ_リスト, f.事業所番号, rd.請求年月_月初).様式第十一_リスト.Add(f)
        o作成した = True
        Return True
    End Function

    ''' <summary>Adds one record per detail line (項番01-27 of c伝送データ_様式第十一_給付管理票), numbered 01, 02 …, then the
    ''' 99 line with the totals (no service), which closes the user's form in the viewer.</summary>
    Public Sub MakeCSV(ByVal o出力リスト As List(Of String), ByVal i作成日 As Date)
        Dim n As Integer = 0
        For Each m As c明細 In 明細_リスト.Concat({Nothing})
            n += 1
            Dim is99 As Boolean = m Is Nothing
            Dim v As Object() = {交換情報識別番号, 対象年月, 保険者番号, 事業所番号, 作成区分コード, Format(i作成日, "yyyyMMdd"), 種別区分コード, If(is99, "99", Format(n, "00")),
                                 被保険者番号, IIf(生年月日 = Date.MinValue, "", Format(生年月日, "yyyyMMdd")), cデータ_様式第七.f_性別コード(性別), cデータ_様式第七.f_要介護状態区分コード(要介護状態区分),
                                 限度額適用期間_開始, 限度額適用期間_終了, 支給限度額, 居宅サービス計画作成区分コード,
                                 If(is99, "", m?.サービス事業所番号), If(is99, "", "1"), If(is99, "", m?.サービス種類コード), If(is99, "", CStr(m?.給付計画単位数)), "",
                                 If(is99, CStr(給付計画合計単位数), ""), If(is99, "0", ""), If(is99, CStr(給付計画合計単位数), ""),
                                 担当介護支援専門員番号, "", ""}
            o出力リスト.Add(String.Join(",", v.Select(Function(x) """" & If(x Is Nothing, "", x.ToString) & """")))
        Next
    End Sub

End Class
