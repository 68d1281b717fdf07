' Written from its callers (前月からの複写 in the weekly/monthly schedule screens and the month expansion d月展開), the
' 通所介護 code builder Get_15_ServiceCode, and the public scheme: from 2016-04 (平成28年4月) the small-scale
' 通所介護 (pre-2016 通所介護Ⅰ, 施設区分 3) and 療養通所介護 left type 15 for 地域密着型通所介護 (78).
''' <summary>
''' 前月の通所介護（15）の予定を次月へ複写するときの判定。2016年4月以降、小規模型と療養通所介護の通所介護は
''' 15 ではなく地域密着型通所介護（78）になるので、そのような事業所の予定（と、その事業所の保険外サービス）は複写しない。
''' </summary>
Public Class c通所介護_複写処理Utility

    ''' <summary>小規模型・療養通所介護が通所介護（15）から外れた年月（平成28年4月）。</summary>
    Public Const 地域密着型通所介護_移行年月 As Integer = 201604

    ''' <summary>次月のサービスコードを再計算するときに渡す月単位情報（複写先の利用者と年月）。</summary>
    Public Property 次月のサービスコード取得のためのプランメイン As c請求_月単位情報

    ''' <summary>指定日が、通所介護（15）の小規模型・療養通所介護の期間（2016年3月まで）ではない。</summary>
    Public Function IsNot_Term_15(ByVal i日付 As Date) As Boolean
        Return 地域密着型通所介護_移行年月 <= fc.d日付関係.西暦YM_Int(i日付)
    End Function

    ''' <summary>指定年月（yyyyMM）が、通所介護（15）の小規模型・療養通所介護の期間（2016年3月まで）ではない。</summary>
    Public Function IsNot_Term_15(ByVal i年月YYYYMM_Int As Integer) As Boolean
        Return 地域密着型通所介護_移行年月 <= i年月YYYYMM_Int
    End Function

    ''' <summary>
    ''' 種類つきのサービスコード（"15"＋4桁）が小規模型の通所介護のもの。2016年3月までの表で「通所介護Ⅰ」の名称
    ''' （Get_15_ServiceCode の施設区分 3：旧Ⅰ）。2016年4月以降の通所介護（15）に小規模型はない。
    ''' </summary>
    Public Function Is_15小規模通所介護(ByVal i種類コード As String) As Boolean
        Dim i年月 As Integer = get対象年月()
        If 地域密着型通所介護_移行年月 <= i年月 Then Return False
        Return get名称(i年月, i種類コード).StartsWith("通所介護Ⅰ")
    End Function

    ''' <summary>種類つきのサービスコード（"15"＋4桁）が療養通所介護のもの。</summary>
    Public Function Is_療養通所介護(ByVal i種類コード As String) As Boolean
        Return get名称(get対象年月(), i種類コード).StartsWith("療養通所介護")
    End Function

    ''' <summary>
    ''' 保険外サービス（課金コード）が、複写しない通所介護事業所（iFK_事業所）の通所介護に付くもの。
    ''' </summary>
    Public Function Is_保険外_15小規模通所介護(ByVal iFK_事業所 As String, ByVal i保険外コード As String) As Boolean
        If String.IsNullOrEmpty(i保険外コード) Then Return False
        Dim s保険外 As cデータ_登録_保険外サービス = mCashManager.Get保険外サービス情報(i保険外コード)
        If s保険外 Is Nothing Then Return False
        Return s保険外.FK_サービス事業者 = iFK_事業所 AndAlso s保険外.種類15_通所介護
    End Function

    Private Function get対象年月() As Integer
        If 次月のサービスコード取得のためのプランメイン IsNot Nothing AndAlso 0 < 次月のサービスコード取得のためのプランメイン.XX_対象年月 Then
            Return 次月のサービスコード取得のためのプランメイン.XX_対象年月
        End If
        Return fc.d日付関係.西暦YM_Int(Now)
    End Function

    ''' <summary>介護保険マスタ（各行：先頭4文字がコード、12文字目以降が名称）から、種類つきコードの名称を引く。無ければ ""。</summary>
    Private Shared Function get名称(ByVal i年月 As Integer, ByVal i種類コード As String) As String
        If String.IsNullOrEmpty(i種類コード) OrElse i種類コード.Length < 6 Then Return ""
        Dim sコード As String = Mid(i種類コード, 3, 4)
        For Each s As String In Ver4対応_サービスコード.Get介護保険マスタ(i年月, Left(i種類コード, 2))
            If Mid(s, 1, 4) = sコード Then Return Mid(s, 12)
        Next
        Return ""
    End Function

End Class
