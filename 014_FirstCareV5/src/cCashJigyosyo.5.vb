' Picks, for each service type code, the stored facility-setup value that applies to one setting,
' returning a 詳細_ field or an initial-value record field as a string, or "" when the code does not
' apply. Most settings come in pairs: the Integer overload pads the code to two digits and passes
' it on, and the String overload keeps only the first two characters. Codes with letters, such as
' 2A or A5, can therefore be reached only through the String overloads. The day-service settings
' can prefer the initial-value record when the flag is set and Is自社_FK_事業所 accepts the code with
' PK_サービス事業者. The month argument is accepted everywhere but read only by the unit-care check and
' the start-support calculation.
Option Strict Off
Option Explicit On

Imports FCLib.fc

Partial Public Class cCashJigyosyo

#Region "インクルード項目"
#Region "設定情報"

#Region "0_11.事業所等体制(インクルード元)"

    '#Region "0_0_1_0.事業所体制(短期系)"
    'ページ内で、サービスコード毎にしか使われてなかった

    ''' <summary>短期入所療養介護　短期入所療養介護費_認知症ケア加算</summary>
    Public Function f_Get事象優先_事業所体制_短期老健_認知症ケア加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' Only code 22 has a value for this setting; every other code gets "", and the month is
        ' not read.
        If 22 = iサービス種類 Then Return 詳細_短期老健_認知症ケア加算
        Return ""
    End Function

#Region "0_0_1_0.事業所体制(短期系共通)"

    ''' <summary>短期入所療養介護　療養体制維持特別加算</summary>
    Public Function f_Get事象優先_事業所体制_短期老健_療養体制維持特別加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' Codes 22 and 25 map to the two 短期老健 variants of the same setting; any other code returns
        ' "".
        If 22 = iサービス種類 Then Return 詳細_短期老健_療養体制維持特別加算
        If 25 = iサービス種類 Then Return 詳細_介護予防短期老健_療養体制維持特別加算
        Return ""
    End Function

    ''' <summary>短期入所療養介護_環境基準・指定介護療養施設サービス(I)のみ</summary>
    Public Function f_Get事象優先_事業所体制_短期医療_環境基準(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' Codes 23 and 26 select the 療養環境 fields; any other code returns "".
        If 23 = iサービス種類 Then Return 詳細_短期医療_療養環境
        If 26 = iサービス種類 Then Return 詳細_介護予防短期医療_療養環境
        Return ""
    End Function

    ''' <summary>短期入所療養介護_環境基準・短期入所療養介護費(II)のみ 廊下</summary>
    Public Function f_Get事象優先_事業所体制_短期医療_環境基準廊下(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' There is no Integer overload because the matched codes contain a letter. Trimming to two
        ' characters lets callers pass a longer code, so "2A1234" is still matched as "2A".
        iサービス種類 = Mid(iサービス種類, 1, 2)
        If "2A" = iサービス種類 Then Return 詳細_短期介護医療院_療養環境廊下
        If "2B" = iサービス種類 Then Return 詳細_介護予防短期介護医療院_療養環境廊下
        Return ""
    End Function
    ''' <summary>短期入所療養介護_環境基準・短期入所療養介護費(II)のみ 療養室</summary>
    Public Function f_Get事象優先_事業所体制_短期医療_環境基準療養室(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        iサービス種類 = Mid(iサービス種類, 1, 2)
        If "2A" = iサービス種類 Then Return 詳細_短期介護医療院_療養環境療養室
        If "2B" = iサービス種類 Then Return 詳細_介護予防短期介護医療院_療養環境療養室
        Return ""
    End Function

    ''' <summary>短期特定施設_夜間看護体制</summary>
    Public Function f_Get事象優先_事業所体制_短期特定施設_夜間看護体制(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' Codes 27 and 28 map to the standard and 地域密着型 variants of the night nursing field.
        If 27 = iサービス種類 Then Return 詳細_短期特定施設_夜間看護体制
        If 28 = iサービス種類 Then Return 詳細_短期地域密着型特定施設_夜間看護体制
        Return ""
    End Function

    ''' <summary>短期入所共通項目ユニットケア体制</summary>
    Public Function f_Get事象優先_事業所体制_短期系_ユニットケア体制(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' Format with "00" turns 5 into "05" and 21 into "21", so the String overload always sees
        ' at least two characters for non-negative codes.
        Return f_Get事象優先_事業所体制_短期系_ユニットケア体制(Format(iサービス種類, "00"), i年月YYYYMM_Int)
    End Function
    ''' <summary>短期入所共通項目ユニットケア体制</summary>
    Public Function f_Get事象優先_事業所体制_短期系_ユニットケア体制(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' Only the first two characters are compared, so a full service code such as "21xxxx" is
        ' treated as "21".
        iサービス種類 = Mid(iサービス種類, 1, 2)
        ' A code gets its unit-care field only when the facility classification for that code and
        ' month contains the character ユ. Date.MinValue is passed as the date argument. Because
        ' each test is AndAlso-guarded by the code comparison, 施設区分 is called at most once per
        ' call.
        If "21" = iサービス種類 AndAlso 0 < InStr(f_Get事象優先_事業所体制_施設区分(iサービス種類, i年月YYYYMM_Int, Date.MinValue), "ユ") Then Return 詳細_短期生活_ユニットケア体制
        If "24" = iサービス種類 AndAlso 0 < InStr(f_Get事象優先_事業所体制_施設区分(iサービス種類, i年月YYYYMM_Int, Date.MinValue), "ユ") Then Return 詳細_介護予防短期生活_ユニットケア体制
        If "22" = iサービス種類 AndAlso 0 < InStr(f_Get事象優先_事業所体制_施設区分(iサービス種類, i年月YYYYMM_Int, Date.MinValue), "ユ") Then Return 詳細_短期老健_ユニットケア体制
        If "25" = iサービス種類 AndAlso 0 < InStr(f_Get事象優先_事業所体制_施設区分(iサービス種類, i年月YYYYMM_Int, Date.MinValue), "ユ") Then Return 詳細_介護予防短期老健_ユニットケア体制
        If "23" = iサービス種類 AndAlso 0 < InStr(f_Get事象優先_事業所体制_施設区分(iサービス種類, i年月YYYYMM_Int, Date.MinValue), "ユ") Then Return 詳細_短期医療_ユニットケア体制
        If "26" = iサービス種類 AndAlso 0 < InStr(f_Get事象優先_事業所体制_施設区分(iサービス種類, i年月YYYYMM_Int, Date.MinValue), "ユ") Then Return 詳細_介護予防短期医療_ユニットケア体制
        If "2A" = iサービス種類 AndAlso 0 < InStr(f_Get事象優先_事業所体制_施設区分(iサービス種類, i年月YYYYMM_Int, Date.MinValue), "ユ") Then Return 詳細_短期介護医療院_ユニットケア体制
        If "2B" = iサービス種類 AndAlso 0 < InStr(f_Get事象優先_事業所体制_施設区分(iサービス種類, i年月YYYYMM_Int, Date.MinValue), "ユ") Then Return 詳細_介護予防短期介護医療院_ユニットケア体制

        ' Reached when the code is not one of the eight listed or when its classification has no
        ' ユ.
        Return ""
    End Function

    ''' <summary>短期入所生活介護/夜勤職員配置加算</summary>
    Public Function f_Get事象優先_事業所体制_短期系_夜勤職員配置加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        Return f_Get事象優先_事業所体制_短期系_夜勤職員配置加算(Format(iサービス種類, "00"), i年月YYYYMM_Int)
    End Function
    ''' <summary>短期入所生活介護/夜勤職員配置加算</summary>
    Public Function f_Get事象優先_事業所体制_短期系_夜勤職員配置加算(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' Only 21, 24, 22 and 25 carry this setting; the 23/26 and 2A/2B codes fall through to "".
        iサービス種類 = Mid(iサービス種類, 1, 2)
        If "21" = iサービス種類 Then Return 詳細_短期生活_夜勤職員配置加算
        If "24" = iサービス種類 Then Return 詳細_介護予防短期生活_夜勤職員配置加算
        If "22" = iサービス種類 Then Return 詳細_短期老健_夜勤職員配置加算
        If "25" = iサービス種類 Then Return 詳細_介護予防短期老健_夜勤職員配置加算
        Return ""
    End Function
    ''' <summary>夜間勤務条件</summary>
    Public Function f_Get事象優先_事業所体制_短期系_夜間勤務条件(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        Return f_Get事象優先_事業所体制_短期系_夜間勤務条件(Format(iサービス種類, "00"), i年月YYYYMM_Int)
    End Function
    ''' <summary>夜間勤務条件</summary>
    Public Function f_Get事象優先_事業所体制_短期系_夜間勤務条件(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' This setting covers the widest set of codes here, including the group-home codes 38 and
        ' 39.
        iサービス種類 = Mid(iサービス種類, 1, 2)
        If "21" = iサービス種類 Then Return 詳細_短期生活_夜間勤務条件
        If "24" = iサービス種類 Then Return 詳細_介護予防短期生活_夜間勤務条件
        If "22" = iサービス種類 Then Return 詳細_短期老健_夜間勤務条件
        If "25" = iサービス種類 Then Return 詳細_介護予防短期老健_夜間勤務条件
        If "23" = iサービス種類 Then Return 詳細_短期医療_夜間勤務条件
        If "26" = iサービス種類 Then Return 詳細_介護予防短期医療_夜間勤務条件
        If "2A" = iサービス種類 Then Return 詳細_短期介護医療院_夜間勤務条件
        If "2B" = iサービス種類 Then Return 詳細_介護予防短期介護医療院_夜間勤務条件
        ' 38 and 39 are two-digit codes, so the Integer overload reaches them with no padding
        ' change.
        If "38" = iサービス種類 Then Return 詳細_短期痴呆共同_夜間勤務条件
        If "39" = iサービス種類 Then Return 詳細_介護予防短期痴呆共同_夜間勤務条件
        Return ""
    End Function

    ''' <summary>送迎体制</summary>
    Public Function f_Get事象優先_事業所体制_短期系_送迎体制(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' Same delegation as the other Integer overloads; the month is passed along but not read
        ' by the String overload.
        Return f_Get事象優先_事業所体制_短期系_送迎体制(Format(iサービス種類, "00"), i年月YYYYMM_Int)
    End Function
    ''' <summary>送迎体制</summary>
    Public Function f_Get事象優先_事業所体制_短期系_送迎体制(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        iサービス種類 = Mid(iサービス種類, 1, 2)
        If "21" = iサービス種類 Then Return 詳細_短期生活_送迎体制
        If "24" = iサービス種類 Then Return 詳細_介護予防短期生活_送迎体制
        If "22" = iサービス種類 Then Return 詳細_短期老健_送迎体制
        If "25" = iサービス種類 Then Return 詳細_介護予防短期老健_送迎体制
        If "23" = iサービス種類 Then Return 詳細_短期医療_送迎体制
        If "26" = iサービス種類 Then Return 詳細_介護予防短期医療_送迎体制
        If "2A" = iサービス種類 Then Return 詳細_短期介護医療院_送迎体制
        If "2B" = iサービス種類 Then Return 詳細_介護予防短期介護医療院_送迎体制
        Return ""
    End Function
    ''' <summary>療養食加算</summary>
    Public Function f_Get事象優先_事業所体制_短期系_療養食加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        Return f_Get事象優先_事業所体制_短期系_療養食加算(Format(iサービス種類, "00"), i年月YYYYMM_Int)
    End Function
    ''' <summary>療養食加算</summary>
    Public Function f_Get事象優先_事業所体制_短期系_療養食加算(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' The code list and its order match 送迎体制, so the two settings accept the same codes.
        iサービス種類 = Mid(iサービス種類, 1, 2)
        If "21" = iサービス種類 Then Return 詳細_短期生活_療養食加算
        If "24" = iサービス種類 Then Return 詳細_介護予防短期生活_療養食加算
        If "22" = iサービス種類 Then Return 詳細_短期老健_療養食加算
        If "25" = iサービス種類 Then Return 詳細_介護予防短期老健_療養食加算
        If "23" = iサービス種類 Then Return 詳細_短期医療_療養食加算
        If "26" = iサービス種類 Then Return 詳細_介護予防短期医療_療養食加算
        If "2A" = iサービス種類 Then Return 詳細_短期介護医療院_療養食加算
        If "2B" = iサービス種類 Then Return 詳細_介護予防短期介護医療院_療養食加算
        Return ""
    End Function
#End Region

#Region "0_0_1_2.事業所体制(短期痴呆共同グループホーム)"

    ''' <summary>
    ''' Only codes 38 and 39 have a value; everything else returns "".
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_短期GH_夜間支援体制加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        If 38 = iサービス種類 Then Return 詳細_短期痴呆共同_夜間支援体制加算
        If 39 = iサービス種類 Then Return 詳細_介護予防短期痴呆共同_夜間支援体制加算
        Return ""
    End Function

    ''' <summary>短期痴呆共同生活介護　医療連携体制　長期共通</summary>
    Public Function f_Get事象優先_事業所体制_短期GH_医療連携体制(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' Only code 38 is mapped, so 39 returns "" here even though other group-home settings
        ' accept it.
        If 38 = iサービス種類 Then Return 詳細_短期痴呆共同_医療連携体制

        Return ""
    End Function

#End Region


#End Region


#Region "0_0_2_0.事業所体制(通所系)"

    ''' <summary>栄養改善体制 ※通所上記"栄養改善加算"地域密着"栄養マネジメント体制加算"通所リハ"栄養改善加算"介護予防通所"栄養改善加算"</summary>
    Public Function f_Get事象優先_事業所体制_通所系_栄養改善体制(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0, Optional ByVal is初期値を優先する As Boolean = True) As String
        ' The priority flag is forwarded unchanged, so the default True also applies when called
        ' with an Integer code.
        Return f_Get事象優先_事業所体制_通所系_栄養改善体制(Format(iサービス種類, "00"), i年月YYYYMM_Int, is初期値を優先する)
    End Function
    ''' <summary>栄養改善体制 ※通所上記"栄養改善加算"地域密着"栄養マネジメント体制加算"通所リハ"栄養改善加算"介護予防通所"栄養改善加算"</summary>
    Public Function f_Get事象優先_事業所体制_通所系_栄養改善体制(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0, Optional ByVal is初期値を優先する As Boolean = True) As String
        ' The trim happens before Is自社_FK_事業所 is called, so the check sees the two-character code.
        iサービス種類 = Mid(iサービス種類, 1, 2)
        ' When the caller asks for initial values first and the code passes Is自社_FK_事業所 with
        ' PK_サービス事業者, most codes read the initial-value record instead of the 詳細_ fields. If
        ' either test fails, the Else branch reads the 詳細_ fields.
        If is初期値を優先する = True AndAlso Is自社_FK_事業所(iサービス種類, PK_サービス事業者) = True Then
            ' f_get初期値情報 is called once and the record is reused for every comparison below.
            Dim intのレコード As cデータ_登録_初期値情報 = Me.f_get初期値情報()

            If "15" = iサービス種類 Then Return intのレコード.val対象_15_栄養改善加算
            If "65" = iサービス種類 Then Return intのレコード.val対象_65_栄養改善加算
            ' A5 and A6 have no record field, so they return the same 詳細_ field in both branches.
            If "A5" = iサービス種類 Then Return 詳細_通所型サービスA5_栄養改善体制
            If "A6" = iサービス種類 Then Return 詳細_通所型サービスA6_栄養改善体制
            If "16" = iサービス種類 Then Return intのレコード.val対象_16_栄養改善加算
            If "66" = iサービス種類 Then Return intのレコード.val対象_66_栄養改善加算
            If "72" = iサービス種類 Then Return intのレコード.val対象_72_栄養改善加算
            If "74" = iサービス種類 Then Return intのレコード.val対象_74_栄養改善加算
            If "78" = iサービス種類 Then Return intのレコード.val対象_通所_78_栄養改善加算

        Else
            ' For some codes the 詳細_ field here has a different name from the record field above,
            ' for example 栄養マネジメント体制 against 栄養改善加算 for 15.
            If "15" = iサービス種類 Then Return 詳細_通所介護_栄養マネジメント体制
            If "65" = iサービス種類 Then Return 詳細_介護予防通所介護_栄養改善体制
            If "A5" = iサービス種類 Then Return 詳細_通所型サービスA5_栄養改善体制
            If "A6" = iサービス種類 Then Return 詳細_通所型サービスA6_栄養改善体制
            If "16" = iサービス種類 Then Return 詳細_通所リハ_栄養マネジメント体制
            If "66" = iサービス種類 Then Return 詳細_介護予防通所リハ_栄養改善体制
            If "72" = iサービス種類 Then Return 詳細_地域密着通所介護_栄養マネジメント体制
            If "74" = iサービス種類 Then Return 詳細_介護予防地域密着通所介護_栄養マネジメント体制
            If "78" = iサービス種類 Then Return 詳細_78_地域密着型通所介護_栄養マネジメント体制
        End If

        ' Reached by any code not listed in whichever branch ran.
        Return ""
    End Function

    ''' <summary>口腔機能改善体制 ※通所上記"口腔機能向上加算"地域密着"口腔機能向上加算"通所リハ"口腔機能向上加算"介護予防通所"口腔機能向上加算"</summary>
    Public Function f_Get事象優先_事業所体制_通所系_口腔機能改善体制(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0, Optional ByVal is初期値を優先する As Boolean = True) As String
        Return f_Get事象優先_事業所体制_通所系_口腔機能改善体制(Format(iサービス種類, "00"), i年月YYYYMM_Int, is初期値を優先する)
    End Function
    ''' <summary>口腔機能改善体制 ※通所上記"口腔機能向上加算"地域密着"口腔機能向上加算"通所リハ"口腔機能向上加算"介護予防通所"口腔機能向上加算"</summary>
    Public Function f_Get事象優先_事業所体制_通所系_口腔機能改善体制(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0, Optional ByVal is初期値を優先する As Boolean = True) As String
        iサービス種類 = Mid(iサービス種類, 1, 2)
        If is初期値を優先する = True AndAlso Is自社_FK_事業所(iサービス種類, PK_サービス事業者) = True Then
            Dim intのレコード As cデータ_登録_初期値情報 = Me.f_get初期値情報()

            If "15" = iサービス種類 Then Return intのレコード.val対象_15_口腔機能向上
            If "65" = iサービス種類 Then Return intのレコード.val対象_65_口腔機能向上
            If "A5" = iサービス種類 Then Return 詳細_通所型サービスA5_口腔機能
            If "A6" = iサービス種類 Then Return 詳細_通所型サービスA6_口腔機能
            If "16" = iサービス種類 Then Return intのレコード.val対象_16_口腔機能向上
            If "66" = iサービス種類 Then Return intのレコード.val対象_66_口腔機能向上
            If "72" = iサービス種類 Then Return intのレコード.val対象_72_口腔機能向上
            If "74" = iサービス種類 Then Return intのレコード.val対象_74_口腔機能向上
            If "78" = iサービス種類 Then Return intのレコード.val対象_通所_78_口腔機能向上

        Else
            If "15" = iサービス種類 Then Return 詳細_通所介護_口腔機能
            If "65" = iサービス種類 Then Return 詳細_介護予防通所介護_口腔機能
            If "A5" = iサービス種類 Then Return 詳細_通所型サービスA5_口腔機能
            If "A6" = iサービス種類 Then Return 詳細_通所型サービスA6_口腔機能
            If "16" = iサービス種類 Then Return 詳細_通所リハ_口腔機能
            If "66" = iサービス種類 Then Return 詳細_介護予防通所リハ_口腔機能
            If "72" = iサービス種類 Then Return 詳細_地域密着通所介護_口腔機能
            If "74" = iサービス種類 Then Return 詳細_介護予防地域密着通所介護_口腔機能
            If "78" = iサービス種類 Then Return 詳細_78_地域密着型通所介護_口腔機能
        End If

        Return ""
    End Function

    Public Function f_Get事象優先_事業所体制_通所系_選択的サービス複数実施加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0, Optional ByVal is初期値を優先する As Boolean = True) As String
        ' Pads the Integer code to two digits and forwards the month and flag unchanged.
        Return f_Get事象優先_事業所体制_通所系_選択的サービス複数実施加算(Format(iサービス種類, "00"), i年月YYYYMM_Int, is初期値を優先する)
    End Function

    Public Function f_Get事象優先_事業所体制_通所系_選択的サービス複数実施加算(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0, Optional ByVal is初期値を優先する As Boolean = True) As String
        iサービス種類 = Mid(iサービス種類, 1, 2)
        ' Codes 65, A5, A6 and 66 map to the same 詳細_ fields in both branches below, so for these
        ' the result does not depend on the flag or on Is自社_FK_事業所.
        If is初期値を優先する = True AndAlso Is自社_FK_事業所(iサービス種類, PK_サービス事業者) = True Then
            If "65" = iサービス種類 Then Return 詳細_介護予防通所介護_選択的サービス複数実施加算
            If "A5" = iサービス種類 Then Return 詳細_通所型サービスA5_選択的サービス複数実施加算
            If "A6" = iサービス種類 Then Return 詳細_通所型サービスA6_選択的サービス複数実施加算
            If "66" = iサービス種類 Then Return 詳細_介護予防通所リハ_選択的サービス複数実施加算

        Else
            If "65" = iサービス種類 Then Return 詳細_介護予防通所介護_選択的サービス複数実施加算
            If "A5" = iサービス種類 Then Return 詳細_通所型サービスA5_選択的サービス複数実施加算
            If "A6" = iサービス種類 Then Return 詳細_通所型サービスA6_選択的サービス複数実施加算
            If "66" = iサービス種類 Then Return 詳細_介護予防通所リハ_選択的サービス複数実施加算
        End If

        Return ""
    End Function

    ''' <summary>事業所評価加算</summary>
    Public Function f_Get事象優先_事業所体制_通所系_事業所評価加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0, Optional ByVal is初期値を優先する As Boolean = True) As String
        Return f_Get事象優先_事業所体制_通所系_事業所評価加算(Format(iサービス種類, "00"), i年月YYYYMM_Int, is初期値を優先する)
    End Function

    ''' <summary>事業所評価加算</summary>
    Public Function f_Get事象優先_事業所体制_通所系_事業所評価加算(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0, Optional ByVal is初期値を優先する As Boolean = True) As String
        iサービス種類 = Mid(iサービス種類, 1, 2)
        ' The record is read only for 65 and 66; 64, A5 and A6 use their 詳細_ fields in either
        ' branch.
        If is初期値を優先する = True AndAlso Is自社_FK_事業所(iサービス種類, PK_サービス事業者) = True Then
            Dim intのレコード As cデータ_登録_初期値情報 = Me.f_get初期値情報()

            ' 64 is the only code in this group outside the day-service range, and it is checked
            ' here as in the Else branch.
            If "64" = iサービス種類 Then Return 詳細_介護予防訪問リハ_事業所評価
            If "65" = iサービス種類 Then Return intのレコード.val対象_65_事業所評価
            If "A5" = iサービス種類 Then Return 詳細_通所型サービスA5_事業所評価
            If "A6" = iサービス種類 Then Return 詳細_通所型サービスA6_事業所評価
            If "66" = iサービス種類 Then Return intのレコード.val対象_66_事業所評価


        Else
            If "64" = iサービス種類 Then Return 詳細_介護予防訪問リハ_事業所評価
            If "65" = iサービス種類 Then Return 詳細_介護予防通所介護_事業所評価
            If "A5" = iサービス種類 Then Return 詳細_通所型サービスA5_事業所評価
            If "A6" = iサービス種類 Then Return 詳細_通所型サービスA6_事業所評価
            If "66" = iサービス種類 Then Return 詳細_介護予防通所リハ_事業所評価
        End If

        Return ""

    End Function


#Region "0_0_2_1.事業所体制(利用介護)"
    ''' <summary>
    ''' There is no String overload, so Is自社_FK_事業所 receives the Integer code as is and only 15 and
    ''' 78 can match.
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_通所介護_認知症加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0, Optional ByVal is初期値を優先する As Boolean = True) As String
        ' The record is fetched, but both branches return the same 詳細_ fields for 15 and 78.
        If is初期値を優先する = True AndAlso Is自社_FK_事業所(iサービス種類, PK_サービス事業者) = True Then
            Dim intのレコード As cデータ_登録_初期値情報 = Me.f_get初期値情報()

            If 15 = iサービス種類 Then Return 詳細_通所介護_認知症加算
            If 78 = iサービス種類 Then Return 詳細_78_地域密着型通所介護_認知症加算

        Else
            If 15 = iサービス種類 Then Return 詳細_通所介護_認知症加算
            If 78 = iサービス種類 Then Return 詳細_78_地域密着型通所介護_認知症加算
        End If

        Return ""
    End Function

    ''' <summary>
    ''' This setting accepts 16 as well as 15 and 78; any other code returns "".
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_通所系_中重度者ケア体制加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0, Optional ByVal is初期値を優先する As Boolean = True) As String
        If is初期値を優先する = True AndAlso Is自社_FK_事業所(iサービス種類, PK_サービス事業者) = True Then
            Dim intのレコード As cデータ_登録_初期値情報 = Me.f_get初期値情報()

            If 15 = iサービス種類 Then Return 詳細_通所介護_中重度者ケア体制加算
            If 16 = iサービス種類 Then Return 詳細_通所リハ_中重度者ケア体制加算
            If 78 = iサービス種類 Then Return 詳細_78_地域密着型通所介護_中重度者ケア体制加算

        Else
            If 15 = iサービス種類 Then Return 詳細_通所介護_中重度者ケア体制加算
            If 16 = iサービス種類 Then Return 詳細_通所リハ_中重度者ケア体制加算
            If 78 = iサービス種類 Then Return 詳細_78_地域密着型通所介護_中重度者ケア体制加算

        End If

        Return ""
    End Function

    Public Function f_Get事象優先_事業所体制_通所介護_個別送迎体制強化加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0, Optional ByVal is初期値を優先する As Boolean = True) As String
        If is初期値を優先する = True AndAlso Is自社_FK_事業所(iサービス種類, PK_サービス事業者) = True Then
            Dim intのレコード As cデータ_登録_初期値情報 = Me.f_get初期値情報()

            If 15 = iサービス種類 Then Return 詳細_通所介護_個別送迎体制強化加算
            If 78 = iサービス種類 Then Return 詳細_78_地域密着型通所介護_個別送迎体制強化加算

        Else
            If 15 = iサービス種類 Then Return 詳細_通所介護_個別送迎体制強化加算
            If 78 = iサービス種類 Then Return 詳細_78_地域密着型通所介護_個別送迎体制強化加算
        End If

        Return ""
    End Function

    Public Function f_Get事象優先_事業所体制_通所介護_入浴介助体制強化加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0, Optional ByVal is初期値を優先する As Boolean = True) As String
        If is初期値を優先する = True AndAlso Is自社_FK_事業所(iサービス種類, PK_サービス事業者) = True Then
            Dim intのレコード As cデータ_登録_初期値情報 = Me.f_get初期値情報()

            If 15 = iサービス種類 Then Return 詳細_通所介護_入浴介助体制強化加算
            If 78 = iサービス種類 Then Return 詳細_78_地域密着型通所介護_入浴介助体制強化加算

        Else
            If 15 = iサービス種類 Then Return 詳細_通所介護_入浴介助体制強化加算
            If 78 = iサービス種類 Then Return 詳細_78_地域密着型通所介護_入浴介助体制強化加算
        End If

        Return ""
    End Function


#End Region

#End Region

#Region "0_0_3_0.事業所体制(訪問系)"

    ''' <summary>
    ''' Only code 71 has this setting; the month is not read.
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_夜間訪問_２４時間通報対応加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        If 71 = iサービス種類 Then Return 詳細_夜間対応型訪問介護_２４時間通報対応加算
        Return ""
    End Function

#End Region

#Region "0_0_4_0.事業所体制(入所系)"

    ''' <summary>小規模多機能_看護職員配置加算</summary>
    Public Function f_Get事象優先_事業所体制_小規模多機能_看護職員配置加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' Only code 73 is mapped; 75 and 77 return "" here, unlike the start-support setting
        ' below.
        If 73 = iサービス種類 Then Return 詳細_小規模多機能_看護職員配置加算
        Return ""
    End Function

    ''' <summary>小規模多機能_事業開始時支援加算</summary>
    Public Function f_Get事象優先_事業所体制_小規模多機能_事業開始時支援加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        Dim dt1から6か月日 As Date

        ' Only these three codes get "2.あり" or "1.なし"; every other code returns "" without
        ' touching any date.
        If 73 = iサービス種類 OrElse 75 = iサービス種類 OrElse 77 = iサービス種類 Then
            ' A month of 0 means "not given" and is replaced by the current month as a YYYYMM
            ' integer from d日付関係.当日(False).
            If 0 = i年月YYYYMM_Int Then
                i年月YYYYMM_Int = d日付関係.西暦YM_Int(d日付関係.当日(False))
            End If

            ' Starts from the 73 start date and overrides it for 75 or 77, so each code reads its
            ' own 事業開始日 field.
            dt1から6か月日 = 詳細_小規模多機能_事業開始日
            If 75 = iサービス種類 Then
                dt1から6か月日 = 詳細_介護予防小規模多機能_事業開始日
            ElseIf 77 = iサービス種類 Then
                dt1から6か月日 = 詳細_複合型サービス_事業開始日
            End If
            ' Moving to the first of the month makes the comparison month-based, so any start day
            ' within the same month gives the same result.
            dt1から6か月日 = d日付関係.月初(dt1から6か月日)

            ' The boundary is the month returned by 翌月または前月 for the month-start date with 12,
            ' converted to YYYYMM. The comparison is strict: if the boundary converts to 202304, a
            ' target of 202303 gives "2.あり" and 202304 gives "1.なし".
            If i年月YYYYMM_Int < d日付関係.西暦YM_Int(d日付関係.翌月または前月(dt1から6か月日, 12)) Then Return "2.あり"
            ' Reached for any of the three codes once the target month is at or past the boundary
            ' month.
            Return "1.なし"
        End If

        ' Returned for codes other than 73, 75 and 77.
        Return ""
    End Function


#End Region

#End Region

#End Region

End Class
