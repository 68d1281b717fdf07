' Maps a care service type code to the facility setting this class holds for that service, with
' one lookup for each kind of setting: the 処遇改善 add-on, the 等特定処遇改善 add-on, the insurer number of
' the location, staff shortage, and the mountainous small facility add-on. Each lookup cuts the
' code to its first two characters and walks an If/ElseIf chain, so the first matching code picks
' a 詳細_ member, and a code with no branch gives "". Integer overloads pad the number to two digits
' with Format and pass the text to the String overload of the same name. The mountainous lookup is
' the only one here that builds its answer from two settings instead of returning one stored
' value. Option Strict Off lets the Object result of IIf be returned as String without a cast.
Option Strict Off
Option Explicit On

Imports FCLib

Partial Public Class cCashJigyosyo

    ''' <summary>
    ''' Returns the stored 処遇改善 add-on setting of the matched service as it is held, with no
    ''' conversion, or "" when no branch matches.
    ''' </summary>
    Private Function get介護職員処遇改善加算_体制値(ByVal iサービス種類 As String) As String

        ' Only the first two characters select the setting, so a longer code maps by its prefix
        ' ("15X" reads as "15"). A code shorter than two characters matches nothing and returns
        ' "".
        iサービス種類 = Mid(iサービス種類, 1, 2)

        ' All codes in this chain are distinct, so the order of the branches does not change the
        ' result, and a new service type needs its own ElseIf before the Else. Example: "2A3" is
        ' cut to "2A" and returns 詳細_短期介護医療院_介護職員処遇改善加算.
        If "11" = iサービス種類 Then
            Return 詳細_訪問介護_介護職員処遇改善加算
        ElseIf "61" = iサービス種類 Then
            Return 詳細_介護予防訪問介護_介護職員処遇改善加算
        ElseIf "12" = iサービス種類 Then
            Return 詳細_訪問入浴_介護職員処遇改善加算
        ElseIf "62" = iサービス種類 Then
            Return 詳細_介護予防訪問入浴_介護職員処遇改善加算
        ElseIf "15" = iサービス種類 Then
            Return 詳細_通所介護_介護職員処遇改善加算
        ElseIf "65" = iサービス種類 Then
            Return 詳細_介護予防通所介護_介護職員処遇改善加算
        ElseIf "16" = iサービス種類 Then
            Return 詳細_通所リハ_介護職員処遇改善加算
        ElseIf "66" = iサービス種類 Then
            Return 詳細_介護予防通所リハ_介護職員処遇改善加算
        ElseIf "21" = iサービス種類 Then
            Return 詳細_短期生活_介護職員処遇改善加算
        ElseIf "24" = iサービス種類 Then
            Return 詳細_介護予防短期生活_介護職員処遇改善加算
        ElseIf "22" = iサービス種類 Then
            Return 詳細_短期老健_介護職員処遇改善加算
        ElseIf "25" = iサービス種類 Then
            Return 詳細_介護予防短期老健_介護職員処遇改善加算
        ElseIf "23" = iサービス種類 Then
            Return 詳細_短期医療_介護職員処遇改善加算
        ElseIf "26" = iサービス種類 Then
            Return 詳細_介護予防短期医療_介護職員処遇改善加算
        ElseIf "2A" = iサービス種類 Then
            ' "2A" and "2B" have a letter as their second character, so they can only arrive as
            ' text; Format of an Integer with "00" always yields digits.
            Return 詳細_短期介護医療院_介護職員処遇改善加算  'ADD 2018/10/29
        ElseIf "2B" = iサービス種類 Then
            Return 詳細_介護予防短期介護医療院_介護職員処遇改善加算
        ElseIf "38" = iサービス種類 Then
            Return 詳細_短期痴呆共同_介護職員処遇改善加算
        ElseIf "39" = iサービス種類 Then
            Return 詳細_介護予防短期痴呆共同_介護職員処遇改善加算
        ElseIf "27" = iサービス種類 Then
            Return 詳細_短期特定施設_介護職員処遇改善加算
        ElseIf "28" = iサービス種類 Then
            Return 詳細_短期地域密着型特定施設_介護職員処遇改善加算
        ElseIf "71" = iサービス種類 Then
            Return 詳細_夜間対応型訪問介護_介護職員処遇改善加算
        ElseIf "72" = iサービス種類 Then
            Return 詳細_地域密着通所介護_介護職員処遇改善加算
        ElseIf "74" = iサービス種類 Then
            Return 詳細_介護予防地域密着通所介護_介護職員処遇改善加算
        ElseIf "73" = iサービス種類 Then
            Return 詳細_小規模多機能_介護職員処遇改善加算
        ElseIf "75" = iサービス種類 Then
            Return 詳細_介護予防小規模多機能_介護職員処遇改善加算
        ElseIf "76" = iサービス種類 Then
            Return 詳細_定期巡回随時訪問介護看護_介護職員処遇改善加算
        ElseIf "77" = iサービス種類 Then
            Return 詳細_複合型サービス_介護職員処遇改善加算  'ADD 2016/03/25 ELSEより前に追加
        ElseIf "68" = iサービス種類 Then
            Return 詳細_短期小規模_介護職員処遇改善加算
        ElseIf "69" = iサービス種類 Then
            Return 詳細_介護予防短期小規模_介護職員処遇改善加算
        ElseIf "79" = iサービス種類 Then
            Return 詳細_短期看護小規模_介護職員処遇改善加算
            'ADD 2018/04/01 >>>>
        ElseIf "A1" = iサービス種類 Then
            ' The A-series codes start with a letter, so, like "2A", they match only when a caller
            ' passes the code as a String.
            Return 詳細_訪問型サービスA1_介護職員処遇改善加算
        ElseIf "A2" = iサービス種類 Then
            Return 詳細_訪問型サービスA2_介護職員処遇改善加算
        ElseIf "A5" = iサービス種類 Then
            Return 詳細_通所型サービスA5_介護職員処遇改善加算
        ElseIf "A6" = iサービス種類 Then
            Return 詳細_通所型サービスA6_介護職員処遇改善加算
            'ADD 2018/04/01 <<<<
        ElseIf "78" = iサービス種類 Then
            Return 詳細_78_地域密着型通所介護_介護職員処遇改善加算
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Returns the stored 等特定処遇改善 add-on setting of the matched service. Apart from "61" and "65",
    ''' it accepts the same codes as get介護職員処遇改善加算_体制値, each mapped to the same service's field.
    ''' Nothing ties the two lists together, so a service added to only one of them returns "" from
    ''' the other.
    ''' </summary>
    Private Function get介護職員等特定処遇改善加算_体制値(ByVal iサービス種類 As String) As String

        ' As in the add-on lookup above, only the first two characters are compared.
        iサービス種類 = Mid(iサービス種類, 1, 2)

        ' This list is not the same as the 処遇改善 lookup. "61" and "65" are not mapped here and
        ' return "".
        If "11" = iサービス種類 Then
            Return 詳細_訪問介護_介護職員等特定処遇改善加算
        ElseIf "12" = iサービス種類 Then
            Return 詳細_訪問入浴_介護職員等特定処遇改善加算
        ElseIf "62" = iサービス種類 Then
            Return 詳細_介護予防訪問入浴_介護職員等特定処遇改善加算
        ElseIf "15" = iサービス種類 Then
            Return 詳細_通所介護_介護職員等特定処遇改善加算
        ElseIf "16" = iサービス種類 Then
            Return 詳細_通所リハ_介護職員等特定処遇改善加算
        ElseIf "66" = iサービス種類 Then
            Return 詳細_介護予防通所リハ_介護職員等特定処遇改善加算
        ElseIf "21" = iサービス種類 Then
            Return 詳細_短期生活_介護職員等特定処遇改善加算
        ElseIf "24" = iサービス種類 Then
            Return 詳細_介護予防短期生活_介護職員等特定処遇改善加算
        ElseIf "22" = iサービス種類 Then
            Return 詳細_短期老健_介護職員等特定処遇改善加算
        ElseIf "25" = iサービス種類 Then
            Return 詳細_介護予防短期老健_介護職員等特定処遇改善加算
        ElseIf "23" = iサービス種類 Then
            Return 詳細_短期医療_介護職員等特定処遇改善加算
        ElseIf "26" = iサービス種類 Then
            Return 詳細_介護予防短期医療_介護職員等特定処遇改善加算
        ElseIf "2A" = iサービス種類 Then
            Return 詳細_短期介護医療院_介護職員等特定処遇改善加算
        ElseIf "2B" = iサービス種類 Then
            Return 詳細_介護予防短期介護医療院_介護職員等特定処遇改善加算
        ElseIf "38" = iサービス種類 Then
            Return 詳細_短期痴呆共同_介護職員等特定処遇改善加算
        ElseIf "39" = iサービス種類 Then
            Return 詳細_介護予防短期痴呆共同_介護職員等特定処遇改善加算
        ElseIf "27" = iサービス種類 Then
            Return 詳細_短期特定施設_介護職員等特定処遇改善加算
        ElseIf "28" = iサービス種類 Then
            Return 詳細_短期地域密着型特定施設_介護職員等特定処遇改善加算
        ElseIf "71" = iサービス種類 Then
            Return 詳細_夜間対応型訪問介護_介護職員等特定処遇改善加算
        ElseIf "72" = iサービス種類 Then
            Return 詳細_地域密着通所介護_介護職員等特定処遇改善加算
        ElseIf "74" = iサービス種類 Then
            Return 詳細_介護予防地域密着通所介護_介護職員等特定処遇改善加算
        ElseIf "73" = iサービス種類 Then
            Return 詳細_小規模多機能_介護職員等特定処遇改善加算
        ElseIf "75" = iサービス種類 Then
            Return 詳細_介護予防小規模多機能_介護職員等特定処遇改善加算
        ElseIf "76" = iサービス種類 Then
            Return 詳細_定期巡回随時訪問介護看護_介護職員等特定処遇改善加算
        ElseIf "77" = iサービス種類 Then
            Return 詳細_複合型サービス_介護職員等特定処遇改善加算
        ElseIf "68" = iサービス種類 Then
            Return 詳細_短期小規模_介護職員等特定処遇改善加算
        ElseIf "69" = iサービス種類 Then
            Return 詳細_介護予防短期小規模_介護職員等特定処遇改善加算
        ElseIf "79" = iサービス種類 Then
            Return 詳細_短期看護小規模_介護職員等特定処遇改善加算
        ElseIf "A1" = iサービス種類 Then
            Return 詳細_訪問型サービスA1_介護職員等特定処遇改善加算
        ElseIf "A2" = iサービス種類 Then
            Return 詳細_訪問型サービスA2_介護職員等特定処遇改善加算
        ElseIf "A5" = iサービス種類 Then
            Return 詳細_通所型サービスA5_介護職員等特定処遇改善加算
        ElseIf "A6" = iサービス種類 Then
            Return 詳細_通所型サービスA6_介護職員等特定処遇改善加算
        ElseIf "78" = iサービス種類 Then
            Return 詳細_78_地域密着型通所介護_介護職員等特定処遇改善加算
        Else
            ' An empty or one-character code, or any code not listed above, ends here, just as in
            ' the first lookup.
            Return ""
        End If
    End Function


    'UPD 2018/05/07 事象優先事業所Aから呼ぶ場合の引数を応急的に2桁に
    ''' <summary>
    ''' 地域密着型サービス事業所所在地の保険者番号
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_地域密着型サービス事業所所在地の保険者番号(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String

        'ADD START 2018/03/26 事業所FK桁数不足の応急対応
        iサービス種類 = Mid(iサービス種類, 1, 2)
        'ADD  E N D  2018/03/26

        If "71" = iサービス種類 Then
            ' Only the community-based service types and the A-series types are mapped. "AF" is
            ' mapped here and in no other lookup in this file. Codes such as "11" or "15" return
            ' "". Example: "76X" is cut to "76" and returns 詳細_定期巡回随時訪問介護看護_所在地保険者番号.
            Return 詳細_夜間対応型訪問介護_所在地保険者番号
        ElseIf "72" = iサービス種類 Then
            Return 詳細_地域密着通所介護_所在地保険者番号
        ElseIf "74" = iサービス種類 Then
            Return 詳細_介護予防地域密着通所介護_所在地保険者番号
        ElseIf "73" = iサービス種類 Then
            Return 詳細_小規模多機能_所在地保険者番号
        ElseIf "75" = iサービス種類 Then
            Return 詳細_介護予防小規模多機能_所在地保険者番号
        ElseIf "76" = iサービス種類 Then
            Return 詳細_定期巡回随時訪問介護看護_所在地保険者番号
        ElseIf "77" = iサービス種類 Then
            Return 詳細_複合型サービス_所在地保険者番号
        ElseIf "68" = iサービス種類 Then
            Return 詳細_短期小規模_所在地保険者番号
        ElseIf "69" = iサービス種類 Then
            Return 詳細_介護予防短期小規模_所在地保険者番号
        ElseIf "79" = iサービス種類 Then
            Return 詳細_短期看護小規模_所在地保険者番号
        ElseIf "A1" = iサービス種類 Then
            Return 詳細_訪問型サービスA1_所在地保険者番号
        ElseIf "A2" = iサービス種類 Then
            Return 詳細_訪問型サービスA2_所在地保険者番号
        ElseIf "A5" = iサービス種類 Then
            Return 詳細_通所型サービスA5_所在地保険者番号
        ElseIf "A6" = iサービス種類 Then
            Return 詳細_通所型サービスA6_所在地保険者番号
        ElseIf "AF" = iサービス種類 Then
            Return 詳細_介護予防ケアマネジメントAF_所在地保険者番号
        ElseIf "78" = iサービス種類 Then
            Return 詳細_78_地域密着型通所介護_所在地保険者番号
        Else
            ' "" here means no location insurer number is returned for that service type. It is
            ' the same value an unmatched code gives in every other lookup in this file.
            Return ""
        End If
    End Function


    '職員欠員
    Public Function f_Get事象優先_事業所体制_職員欠員(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' Format pads to at least two digits, so 5 becomes "05" and 15 stays "15". A value of 100
        ' or more gives three digits, and the String overload then cuts it to the first two (123
        ' gives "12"). Only numeric codes can arrive this way, so codes such as "2A" or "A5" need
        ' the String overload.
        Return f_Get事象優先_事業所体制_職員欠員(Format(iサービス種類, "00"), i年月YYYYMM_Int)
    End Function

    ''' <summary>
    ''' String form of the staff shortage lookup. The Integer overload above pads its number and
    ''' forwards it here, so both paths end in the same chain, which returns the stored 職員欠員 setting
    ''' or "".
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_職員欠員(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String


        If mCashManager.認証適用後のサービス種類別自社FK_事業所List(iサービス種類) = PK_サービス事業者 Then
        End If
        ' The list lookup above uses the full code, and only then is the code cut to two
        ' characters for the branch match.
        iサービス種類 = Mid(iサービス種類, 1, 2)

        ' "11", "12", "61" and "62" are not mapped here, so staff shortage is always "" for those
        ' types.
        If "15" = iサービス種類 Then
            ' Besides the types named above, "71", "76", "A1" and "A2" also fall through to "",
            ' even though both add-on lookups map them. Example: "A5" returns 詳細_通所型サービスA5_職員欠員,
            ' but "A1" gives "".
            Return 詳細_H15_通所介護_職員欠員
        ElseIf "65" = iサービス種類 Then
            Return 詳細_介護予防通所介護_職員欠員
        ElseIf "A5" = iサービス種類 Then
            Return 詳細_通所型サービスA5_職員欠員
        ElseIf "A6" = iサービス種類 Then
            Return 詳細_通所型サービスA6_職員欠員
        ElseIf "16" = iサービス種類 Then
            Return 詳細_H15_通所リハ_職員欠員
        ElseIf "66" = iサービス種類 Then
            Return 詳細_介護予防通所リハ_職員欠員
        ElseIf "21" = iサービス種類 Then
            Return 詳細_短期生活_職員欠員
        ElseIf "24" = iサービス種類 Then
            Return 詳細_介護予防短期生活_職員欠員
        ElseIf "22" = iサービス種類 Then
            Return 詳細_短期老健_職員欠員
        ElseIf "25" = iサービス種類 Then
            Return 詳細_介護予防短期老健_職員欠員
        ElseIf "23" = iサービス種類 Then
            Return 詳細_短期医療_職員欠員
        ElseIf "26" = iサービス種類 Then
            Return 詳細_介護予防短期医療_職員欠員
        ElseIf "2A" = iサービス種類 Then
            Return 詳細_短期介護医療院_職員欠員  'ADD 2018/10/29
        ElseIf "2B" = iサービス種類 Then
            Return 詳細_介護予防短期介護医療院_職員欠員
        ElseIf "72" = iサービス種類 Then
            Return 詳細_地域密着通所介護_職員欠員
        ElseIf "74" = iサービス種類 Then
            Return 詳細_介護予防地域密着通所介護_職員欠員
        ElseIf "73" = iサービス種類 Then
            Return 詳細_小規模多機能_職員欠員
        ElseIf "75" = iサービス種類 Then
            Return 詳細_介護予防小規模多機能_職員欠員
        ElseIf "38" = iサービス種類 Then
            Return 詳細_短期痴呆共同_職員欠員
        ElseIf "39" = iサービス種類 Then
            Return 詳細_介護予防短期痴呆共同_職員欠員
        ElseIf "27" = iサービス種類 Then
            Return 詳細_短期特定施設_職員欠員
        ElseIf "28" = iサービス種類 Then
            Return 詳細_短期地域密着型特定施設_職員欠員
        ElseIf "77" = iサービス種類 Then
            Return 詳細_複合型サービス_職員欠員  'ADD 2016/03/25 ELSEより前に追加
        ElseIf "68" = iサービス種類 Then
            Return 詳細_短期小規模_職員欠員
        ElseIf "69" = iサービス種類 Then
            Return 詳細_介護予防短期小規模_職員欠員
        ElseIf "79" = iサービス種類 Then
            Return 詳細_短期看護小規模_職員欠員
        ElseIf "78" = iサービス種類 Then
            Return 詳細_78_地域密着型通所介護_職員欠員
        Else
            ' Any unlisted code, as well as one shorter than two characters after the cut, ends
            ' here with "".
            Return ""
        End If
    End Function


    ''' <summary>
    ''' 中山間小規模事業所
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_中山間小規模事業所加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' Same padding as the other Integer overloads: 5 becomes "05", and 123 is later cut to
        ' "12".
        Return f_Get事象優先_事業所体制_中山間小規模事業所加算(Format(iサービス種類, "00"), i年月YYYYMM_Int)
    End Function

    '中山間小規模事業所
    Public Function f_Get事象優先_事業所体制_中山間小規模事業所加算(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' Only the first two characters count. A code shorter than two characters matches no
        ' branch and returns "".
        iサービス種類 = Mid(iサービス種類, 1, 2)

        ' AndAlso skips the area setting entirely when the size setting does not give 2. IIf
        ' evaluates both of its result arguments, which has no effect here because both are string
        ' constants. The Object it returns becomes the String result through the implicit
        ' conversion that Option Strict Off allows.
        If "11" = iサービス種類 Then
            ' The facility counts as eligible only when both the size setting and the area setting
            ' convert to 2. Any other value of either one gives "1.非該当".
            Return IIf(fc.ToInt(詳細_訪問介護_中山間地域加算_規模, False) = 2 AndAlso fc.ToInt(詳細_訪問介護_中山間地域加算_地域, False) = 2, "2.該当", "1.非該当")
        ElseIf "61" = iサービス種類 Then
            Return IIf(fc.ToInt(詳細_介護予防訪問介護_中山間地域加算_規模, False) = 2 AndAlso fc.ToInt(詳細_介護予防訪問介護_中山間地域加算_地域, False) = 2, "2.該当", "1.非該当")
        ElseIf "A1" = iサービス種類 Then
            Return IIf(fc.ToInt(詳細_訪問型サービスA1_中山間地域加算_規模, False) = 2 AndAlso fc.ToInt(詳細_訪問型サービスA1_中山間地域加算_地域, False) = 2, "2.該当", "1.非該当")
        ElseIf "A2" = iサービス種類 Then
            Return IIf(fc.ToInt(詳細_訪問型サービスA2_中山間地域加算_規模, False) = 2 AndAlso fc.ToInt(詳細_訪問型サービスA2_中山間地域加算_地域, False) = 2, "2.該当", "1.非該当")
        ElseIf "12" = iサービス種類 Then
            Return IIf(fc.ToInt(詳細_訪問入浴_中山間地域加算_規模, False) = 2 AndAlso fc.ToInt(詳細_訪問入浴_中山間地域加算_地域, False) = 2, "2.該当", "1.非該当")
        ElseIf "62" = iサービス種類 Then
            Return IIf(fc.ToInt(詳細_介護予防訪問入浴_中山間地域加算_規模, False) = 2 AndAlso fc.ToInt(詳細_介護予防訪問入浴_中山間地域加算_地域, False) = 2, "2.該当", "1.非該当")
        ElseIf "13" = iサービス種類 Then
            ' The codes "13", "14", "63", "64", "17", "67", "43", "31" and "34" appear only in
            ' this lookup in this file. The day-care and short-stay types mapped by the other
            ' lookups, such as "15" or "21", return "" here.
            Return IIf(fc.ToInt(詳細_訪問看護_中山間地域加算_規模, False) = 2 AndAlso fc.ToInt(詳細_訪問看護_中山間地域加算_地域, False) = 2, "2.該当", "1.非該当")
        ElseIf "14" = iサービス種類 Then
            Return IIf(fc.ToInt(詳細_訪問リハ_中山間地域加算_規模, False) = 2 AndAlso fc.ToInt(詳細_訪問リハ_中山間地域加算_地域, False) = 2, "2.該当", "1.非該当")
        ElseIf "63" = iサービス種類 Then
            Return IIf(fc.ToInt(詳細_介護予防訪問看護_中山間地域加算_規模, False) = 2 AndAlso fc.ToInt(詳細_介護予防訪問看護_中山間地域加算_地域, False) = 2, "2.該当", "1.非該当")
        ElseIf "64" = iサービス種類 Then
            Return IIf(fc.ToInt(詳細_介護予防訪問リハ_中山間地域加算_規模, False) = 2 AndAlso fc.ToInt(詳細_介護予防訪問リハ_中山間地域加算_地域, False) = 2, "2.該当", "1.非該当")
        ElseIf "17" = iサービス種類 Then
            Return IIf(fc.ToInt(詳細_福祉用具_中山間地域加算_規模, False) = 2 AndAlso fc.ToInt(詳細_福祉用具_中山間地域加算_地域, False) = 2, "2.該当", "1.非該当")
        ElseIf "67" = iサービス種類 Then
            Return IIf(fc.ToInt(詳細_介護予防福祉用具_中山間地域加算_規模, False) = 2 AndAlso fc.ToInt(詳細_介護予防福祉用具_中山間地域加算_地域, False) = 2, "2.該当", "1.非該当")
        ElseIf "43" = iサービス種類 Then
            Return IIf(fc.ToInt(詳細_サービス計画_中山間地域加算_規模, False) = 2 AndAlso fc.ToInt(詳細_サービス計画_中山間地域加算_地域, False) = 2, "2.該当", "1.非該当")
        ElseIf "76" = iサービス種類 Then
            Return IIf(fc.ToInt(詳細_定期巡回随時訪問介護看護_中山間地域加算_規模, False) = 2 AndAlso fc.ToInt(詳細_定期巡回随時訪問介護看護_中山間地域加算_地域, False) = 2, "2.該当", "1.非該当")
        ElseIf "31" = iサービス種類 Then
            Return IIf(fc.ToInt(詳細_療養指導_中山間地域加算_規模, False) = 2 AndAlso fc.ToInt(詳細_療養指導_中山間地域加算_地域, False) = 2, "2.該当", "1.非該当")
        ElseIf "34" = iサービス種類 Then
            Return IIf(fc.ToInt(詳細_介護予防療養指導_中山間地域加算_規模, False) = 2 AndAlso fc.ToInt(詳細_介護予防療養指導_中山間地域加算_地域, False) = 2, "2.該当", "1.非該当")
        Else
            ' An unmapped code returns "" rather than "1.非該当", so a service type without
            ' mountainous settings is reported as not handled instead of as not eligible.
            Return ""
        End If
    End Function

    'UPD 2018/04/24 サービス種類Aの場合に再帰呼び出ししている
    '事象優先事業所Aの場合の引数を応急的に2桁に
    Public Function f_Get事象優先_事業所体制_サービス提供体制加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' Format turns the number into a String, so overload resolution picks the String overload
        ' of this name over this Integer one. The two-digit padding works as in the other Integer
        ' overloads: 5 becomes "05".
        Return f_Get事象優先_事業所体制_サービス提供体制加算(Format(iサービス種類, "00"), i年月YYYYMM_Int)
    End Function

End Class
