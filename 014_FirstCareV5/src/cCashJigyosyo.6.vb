' Maps a service-type code to the matching per-facility setting held in this cached facility
' record, and derives a few yes/no facts from those settings. Most lookups are chains of code
' comparisons that return one 詳細_ field, or "" (the default Date for the start-date lookup) when
' the code has no match. String overloads keep only the first two characters, and integer
' overloads zero-pad to two digits before delegating. The 若年性認知症利用者受入加算 lookup can instead read
' flags from the manager's shared 初期値情報 when the caller prefers initial values and the code
' belongs to this provider. The 中山間 checks combine a user's cached address with the four
' configured サービス提供地域 strings, and the per-service-type properties read records found through
' get__Find事業所情報 and mDicサービス種類別_事業所情報.
Imports FCLib.cMathEx
Imports FCLib.fc
Imports FirstCareV5.cUtilCode
Imports FirstCareV5.cUtil_PublicFieldValue
Imports FirstCareV5.DataCashKey
Imports FirstCareV5.cBasePadding

Partial Public Class cCashJigyosyo

#Region "独自仕様"
    ''' <summary>
    ''' Only codes 73, 75 and 77 have a start date here. Any other code yields the default Date
    ''' value (Date.MinValue), so callers should treat that value as "no date" rather than a real
    ''' start.
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_小規模多機能_事業開始日(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As Date
        If 73 = iサービス種類 Then
            Return 詳細_小規模多機能_事業開始日
        ElseIf 75 = iサービス種類 Then
            Return 詳細_介護予防小規模多機能_事業開始日
        ElseIf 77 = iサービス種類 Then
            Return 詳細_複合型サービス_事業開始日
        Else
            Return CDate(Nothing)
        End If
    End Function
    ''' <summary>
    ''' Only code 73 maps to a value and every other code gets "". The following single-code lookups
    ''' use the same empty fallback.
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_小規模多機能_看取り連携体制加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        If 73 = iサービス種類 Then
            Return 詳細_小規模多機能_看取り連携体制加算
        Else
            Return ""
        End If
    End Function
    Public Function f_Get事象優先_事業所体制_小規模多機能_訪問体制強化加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        If 73 = iサービス種類 Then
            Return 詳細_小規模多機能_訪問体制強化加算
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Code 71, 73, 76 or 77 selects that service's 市町村独自加算 field. Code 75 is not in this chain, so
    ''' it returns "" here even though the 総合マネジメント lookup below accepts it.
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_地域密着_市町村独自加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        If 71 = iサービス種類 Then
            Return 詳細_夜間対応型訪問介護_市町村独自加算
        ElseIf 73 = iサービス種類 Then
            Return 詳細_小規模多機能_市町村独自加算
        ElseIf 76 = iサービス種類 Then
            Return 詳細_定期巡回随時訪問介護看護_市町村独自加算
        ElseIf 77 = iサービス種類 Then
            Return 詳細_複合型サービス_市町村独自加算
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Covers 73, 75, 76 and 77; any other code, including 71, gives "".
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_地域密着_総合マネジメント体制強化加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        If 73 = iサービス種類 Then
            Return 詳細_小規模多機能_総合マネジメント体制強化加算
        ElseIf 75 = iサービス種類 Then
            Return 詳細_介護予防小規模多機能_総合マネジメント体制強化加算
        ElseIf 76 = iサービス種類 Then
            Return 詳細_定期巡回随時訪問介護看護_総合マネジメント体制強化加算
        ElseIf 77 = iサービス種類 Then
            Return 詳細_複合型サービス_総合マネジメント体制強化加算
        Else
            Return ""
        End If
    End Function
    Public Function f_Get事象優先_事業所体制_複合型サービス_訪問看護体制強化加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        If 77 = iサービス種類 Then
            Return 詳細_複合型サービス_訪問看護体制強化加算
        Else
            Return ""
        End If
    End Function
    Public Function f_Get事象優先_事業所体制_複合型サービス_訪問看護体制減算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        If 77 = iサービス種類 Then
            Return 詳細_複合型サービス_訪問看護体制減算
        Else
            Return ""
        End If
    End Function
    Public Function f_Get事象優先_事業所体制_複合型サービス_訪問体制強化加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        If 77 = iサービス種類 Then
            Return 詳細_複合型サービス_訪問体制強化加算
        Else
            Return ""
        End If
    End Function
    Public Function f_Get事象優先_事業所体制_複合型サービス_サテライト体制(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        If 77 = iサービス種類 Then
            Return 詳細_複合型サービス_サテライト体制
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Formats the integer to two digits before delegating, so 5 becomes "05" and 73 stays "73".
    ''' Codes of three or more digits are then cut to their first two characters by the string
    ''' overload.
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_若年性認知症利用者受入加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0, Optional ByVal is初期値を優先する As Boolean = True) As String
        Return f_Get事象優先_事業所体制_若年性認知症利用者受入加算(Format(iサービス種類, "00"), i年月YYYYMM_Int, is初期値を優先する)
    End Function
    Public Function f_Get事象優先_事業所体制_若年性認知症利用者受入加算(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0, Optional ByVal is初期値を優先する As Boolean = True) As String
        ' Only the first two characters decide the branch, so a longer code such as "1511" is
        ' matched as "15".
        iサービス種類 = Mid(iサービス種類, 1, 2)
        ' This branch runs when the caller prefers initial values and Is自社_FK_事業所 returns True for
        ' the code and PK_サービス事業者. Here the flags in 初期値情報 win for 15, 65, 16, 66, 72, 74 and 78,
        ' while A5, A6, 73, 75 and 77 still read their 詳細_ fields.
        If True = is初期値を優先する AndAlso True = Is自社_FK_事業所(iサービス種類, PK_サービス事業者) Then
            ' f_get初期値情報 never returns Nothing, so the flag reads below need no null check.
            Dim m初期値情報 = f_get初期値情報()
            If "15" = iサービス種類 Then
                Return f_convertBoolean_ありorなし(m初期値情報.val対象_15_若年性認知症利用者受入加算)
            ElseIf "65" = iサービス種類 Then
                Return f_convertBoolean_ありorなし(m初期値情報.val対象_65_若年性認知症利用者受入加算)
            ElseIf "A5" = iサービス種類 Then
                Return 詳細_通所型サービスA5_若年性認知症利用者受入加算
            ElseIf "A6" = iサービス種類 Then
                Return 詳細_通所型サービスA6_若年性認知症利用者受入加算
            ElseIf "16" = iサービス種類 Then
                Return f_convertBoolean_ありorなし(m初期値情報.val対象_16_若年性認知症利用者受入加算)
            ElseIf "66" = iサービス種類 Then
                Return f_convertBoolean_ありorなし(m初期値情報.val対象_66_若年性認知症利用者受入加算)
            ElseIf "72" = iサービス種類 Then
                Return f_convertBoolean_ありorなし(m初期値情報.val対象_72_若年性認知症利用者受入加算)
            ElseIf "73" = iサービス種類 Then
                Return 詳細_小規模多機能_若年性認知症利用者受入加算
            ElseIf "74" = iサービス種類 Then
                Return f_convertBoolean_ありorなし(m初期値情報.val対象_74_若年性認知症利用者受入加算)
            ElseIf "75" = iサービス種類 Then
                Return 詳細_介護予防小規模多機能_若年性認知症利用者受入加算
            ElseIf "77" = iサービス種類 Then
                Return 詳細_複合型サービス_若年性認知症利用者受入加算
            ElseIf "78" = iサービス種類 Then
                Return f_convertBoolean_ありorなし(m初期値情報.val対象_通所_78_若年性認知症利用者受入加算)
            Else
                Return ""
            End If
        Else
            ' Reached when initial values are not preferred or the provider check fails; every
            ' listed code reads its stored 詳細_ field.
            If "15" = iサービス種類 Then
                Return 詳細_通所介護_若年性認知症利用者受入加算
            ElseIf "65" = iサービス種類 Then
                Return 詳細_介護予防通所介護_若年性認知症利用者受入加算
            ElseIf "A5" = iサービス種類 Then
                Return 詳細_通所型サービスA5_若年性認知症利用者受入加算
            ElseIf "A6" = iサービス種類 Then
                Return 詳細_通所型サービスA6_若年性認知症利用者受入加算
            ElseIf "16" = iサービス種類 Then
                Return 詳細_通所リハ_若年性認知症利用者受入加算
            ElseIf "66" = iサービス種類 Then
                Return 詳細_介護予防通所リハ_若年性認知症利用者受入加算
            ElseIf "21" = iサービス種類 Then
                Return 詳細_短期生活_若年性認知症利用者受入加算
            ElseIf "24" = iサービス種類 Then
                Return 詳細_介護予防短期生活_若年性認知症利用者受入加算
            ElseIf "22" = iサービス種類 Then
                Return 詳細_短期老健_若年性認知症利用者受入加算
            ElseIf "25" = iサービス種類 Then
                Return 詳細_介護予防短期老健_若年性認知症利用者受入加算
            ElseIf "23" = iサービス種類 Then
                Return 詳細_短期医療_若年性認知症利用者受入加算
            ElseIf "26" = iサービス種類 Then
                Return 詳細_介護予防短期医療_若年性認知症利用者受入加算
            ElseIf "2A" = iサービス種類 Then
                Return 詳細_短期介護医療院_若年性認知症利用者受入加算
            ElseIf "2B" = iサービス種類 Then
                Return 詳細_介護予防短期介護医療院_若年性認知症利用者受入加算
            ElseIf "38" = iサービス種類 Then
                Return 詳細_短期痴呆共同_若年性認知症利用者受入加算
            ElseIf "39" = iサービス種類 Then
                Return 詳細_介護予防短期痴呆共同_若年性認知症利用者受入加算
            ElseIf "27" = iサービス種類 Then
                Return 詳細_短期特定施設_若年性認知症利用者受入加算
            ElseIf "28" = iサービス種類 Then
                Return 詳細_短期地域密着型特定施設_若年性認知症利用者受入加算
            ElseIf "72" = iサービス種類 Then
                Return 詳細_地域密着通所介護_若年性認知症利用者受入加算
            ElseIf "73" = iサービス種類 Then
                Return 詳細_小規模多機能_若年性認知症利用者受入加算
            ElseIf "74" = iサービス種類 Then
                Return 詳細_介護予防地域密着通所介護_若年性認知症利用者受入加算
            ElseIf "75" = iサービス種類 Then
                Return 詳細_介護予防小規模多機能_若年性認知症利用者受入加算
            ElseIf "77" = iサービス種類 Then
                Return 詳細_複合型サービス_若年性認知症利用者受入加算
            ElseIf "78" = iサービス種類 Then
                Return 詳細_78_地域密着型通所介護_若年性認知症利用者受入加算
            Else
                Return ""
            End If
        End If
    End Function
    ''' <summary>
    ''' Codes are trimmed to two characters, so "2A11" resolves to "2A"; anything outside the eight
    ''' listed codes returns "".
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_短期系_認知症専門ケア加算(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        iサービス種類 = Mid(iサービス種類, 1, 2)
        If "2A" = iサービス種類 Then
            Return 詳細_短期介護医療院_認知症専門ケア加算
        ElseIf "2B" = iサービス種類 Then
            Return 詳細_介護予防短期介護医療院_認知症専門ケア加算
        ElseIf "21" = iサービス種類 Then
            Return 詳細_短期生活_認知症専門ケア加算
        ElseIf "24" = iサービス種類 Then
            Return 詳細_介護予防短期生活_認知症専門ケア加算
        ElseIf "22" = iサービス種類 Then
            Return 詳細_短期老健_認知症専門ケア加算
        ElseIf "25" = iサービス種類 Then
            Return 詳細_介護予防短期老健_認知症専門ケア加算
        ElseIf "23" = iサービス種類 Then
            Return 詳細_短期医療_認知症専門ケア加算
        ElseIf "26" = iサービス種類 Then
            Return 詳細_介護予防短期医療_認知症専門ケア加算
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Only code "2A" has this setting; all others, including "2B", return "".
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_短期系_重度認知症疾患療養体制加算(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        iサービス種類 = Mid(iサービス種類, 1, 2)
        If "2A" = iサービス種類 Then
            Return 詳細_短期介護医療院_重度認知症疾患療養体制加算
        Else
            Return ""
        End If
    End Function

    Public Function f_Get事象優先_事業所体制_生活機能向上連携加算(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        iサービス種類 = Mid(iサービス種類, 1, 2)
        If "72" = iサービス種類 Then
            Return 詳細_地域密着通所介護_生活機能向上連携加算
        ElseIf "74" = iサービス種類 Then
            Return 詳細_介護予防地域密着通所介護_生活機能向上連携加算
        ElseIf "21" = iサービス種類 Then
            Return 詳細_短期生活_生活機能向上連携加算
        ElseIf "24" = iサービス種類 Then
            Return 詳細_介護予防短期生活_生活機能向上連携加算
        ElseIf "15" = iサービス種類 Then
            Return 詳細_通所介護_生活機能向上連携加算
        ElseIf "78" = iサービス種類 Then
            Return 詳細_78_地域密着型通所介護_生活機能向上連携加算
        ElseIf "A5" = iサービス種類 Then
            ' For A5 and A6 a month gate applies. With i年月YYYYMM_Int = 201809 the If fails and
            ' control drops to the final Return "", while 201810 or later returns the field. The
            ' default argument 0 therefore always gives "" for these two codes.
            If i年月YYYYMM_Int >= 201810 Then
                Return 詳細_通所型サービスA5_生活機能向上連携加算
            End If
        ElseIf "A6" = iサービス種類 Then
            If i年月YYYYMM_Int >= 201810 Then
                Return 詳細_通所型サービスA6_生活機能向上連携加算
            End If
        End If
        ' Shared fallback, both for unmatched codes and for A5/A6 before the gate month.
        Return ""
    End Function
    ''' <summary>
    ''' Unlike the lookups above, this one and the next five compare the whole string without
    ''' trimming. The caller must pass exactly the two-character code, since "2111" would return "".
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_生活相談員配置等加算(ByVal iサービス種類 As String) As String
        If "21" = iサービス種類 Then
            Return 詳細_短期生活_生活相談員配置等加算
        ElseIf "24" = iサービス種類 Then
            Return 詳細_介護予防短期生活_生活相談員配置等加算
        ElseIf "15" = iサービス種類 Then
            Return 詳細_通所介護_生活相談員配置等加算
        ElseIf "78" = iサービス種類 Then
            Return 詳細_78_地域密着型通所介護_生活相談員配置等加算
        Else
            Return ""
        End If
    End Function
    Public Function f_Get事象優先_事業所体制_ＡＤＬ維持等加算(ByVal iサービス種類 As String) As String
        If "15" = iサービス種類 Then
            Return 詳細_通所介護_ＡＤＬ維持等加算
        ElseIf "78" = iサービス種類 Then
            Return 詳細_78_地域密着型通所介護_ＡＤＬ維持等加算
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' The four 共生型 lookups share one shape: only "15" and "78" have values, each reading its own
    ''' 詳細_ field.
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_共生型_生活介護事業所(ByVal iサービス種類 As String) As String
        If "15" = iサービス種類 Then
            Return 詳細_通所介護_共生型サービス_生活
        ElseIf "78" = iサービス種類 Then
            Return 詳細_78_地域密着型通所介護_共生型サービス_生活
        Else
            Return ""
        End If
    End Function
    Public Function f_Get事象優先_事業所体制_共生型_自立訓練事業所(ByVal iサービス種類 As String) As String
        If "15" = iサービス種類 Then
            Return 詳細_通所介護_共生型サービス_自立
        ElseIf "78" = iサービス種類 Then
            Return 詳細_78_地域密着型通所介護_共生型サービス_自立
        Else
            Return ""
        End If
    End Function
    Public Function f_Get事象優先_事業所体制_共生型_児童発達支援事業所(ByVal iサービス種類 As String) As String
        If "15" = iサービス種類 Then
            Return 詳細_通所介護_共生型サービス_児童
        ElseIf "78" = iサービス種類 Then
            Return 詳細_78_地域密着型通所介護_共生型サービス_児童
        Else
            Return ""
        End If
    End Function
    Public Function f_Get事象優先_事業所体制_共生型_放課後等デイサービス事業所(ByVal iサービス種類 As String) As String
        If "15" = iサービス種類 Then
            Return 詳細_通所介護_共生型サービス_デイ
        ElseIf "78" = iサービス種類 Then
            Return 詳細_78_地域密着型通所介護_共生型サービス_デイ
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Integer comparison, so only 16 matches and the field is returned as stored.
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_通所リハ_リハ提供体制加算(ByVal iサービス種類 As Integer) As String
        If 16 = iサービス種類 Then
            Return 詳細_通所リハ_リハ提供体制加算
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' IIf returns Object, which is converted to String on return. True maps to "2.あり" and False to
    ''' "1.なし", matching the display form of the 詳細_ fields in the same lookups.
    ''' </summary>
    Private Function f_convertBoolean_ありorなし(ByVal isTrue As Boolean) As String
        Return IIf(isTrue = True, "2.あり", "1.なし")
    End Function
    ''' <summary>
    ''' When the manager has no 初期値情報 loaded, a new instance is built on every call and not stored
    ''' back. Its flags then hold whatever that class initializes them to.
    ''' </summary>
    Private Function f_get初期値情報() As cデータ_登録_初期値情報
        If IsNothing(mCashManager.m初期値情報) Then
            Return New cデータ_登録_初期値情報
        Else
            Return mCashManager.m初期値情報
        End If
    End Function
#End Region

    '中山間地域___
    '     利用者加算を取得(I/F通般)
    ' -------------------------------------------------------------------------------
    '     戻り: 該当の場合：TRUE , 基準を満たしていない場合:FALSE
    ' 
    '   履歴: 2016/11/07		新規作成
    '         2021/04/05		厚労省Q&A(vol.3 問26)に基づき、地域に含まれない住所について該当としない修正
    ' -------------------------------------------------------------------------------
    Public Function f_Get中山間利用者加算(ByVal iFK_利用者 As String) As Boolean
        ' The user record comes from the shared cache in mCashManager.
        Dim mCashRiyosya As cCashRiyosya = mCashManager.Get利用者情報(iFK_利用者)

        '中山間地域に住んでいる利用者場合
        If mCashRiyosya.Is中山間地域に居住 = True Then
            ' Living in the area is not enough: an address inside the configured service area
            ' cancels the addition. Isサービス提供地域内 treats an empty address or an unset area list as
            ' inside, so both of those cases also give False here. For example, flag True with an
            ' address outside all four areas gives True, and flag True with an empty address gives
            ' False.
            If Isサービス提供地域内(mCashRiyosya.jusyo) = True Then Return False
            '加算できる
            Return True
        End If

        Return False
    End Function

    '提供地域内でるかどうかをチェック
    '     Isサービス提供地域内を取得(I/F通般)
    ' -------------------------------------------------------------------------------
    '     戻り: 該当の場合：TRUE , 基準を満たしていない場合:FALSE
    ' 
    '   履歴: 2021/04/05		厚労省Q&A(vol.3 問26)に基づき、地域に含まれない住所について該当としない修正
    ' -------------------------------------------------------------------------------
    Public Function Isサービス提供地域内(ByVal i利用者住所 As String) As Boolean
        ' An empty address counts as inside the area, which in f_Get中山間利用者加算 means no addition.
        If "" = i利用者住所 Then Return True '住所がない場合は、市内とみなす。

        Dim isリスト未設定 As Boolean = True
        ' The four configured area strings are checked in order 1 to 4, and the first match
        ' returns.
        Dim lstサービス提供地域 As String() = {サービス提供地域1, サービス提供地域2, サービス提供地域3, サービス提供地域4}

        For Each sサービス提供地域 As String In lstサービス提供地域
            ' "全域" is stripped, so an entry like "X市全域" matches any address containing "X市". An
            ' entry consisting only of "全域" becomes "" and is ignored.
            Dim s分割 As String = Replace(sサービス提供地域, "全域", "")
            If "" <> s分割 Then
                isリスト未設定 = False
                ' InStr gives a 1-based position or 0, so the area text appearing anywhere in the
                ' address counts as a match.
                If 0 < InStr(i利用者住所, s分割) Then Return True
            End If
        Next

        ' No usable entry at all means the area is unrestricted, so every address counts as
        ' inside.
        If isリスト未設定 = True Then Return True

        Return False
    End Function

    ''' <summary>
    ''' サービス提供地域リストを取得する
    ''' </summary>
    ''' <param name="isツールチップ形式">TRUEの場合は一行の文字列配列で取得する</param>
    Public Function Getサービス提供地域リスト(Optional ByVal isツールチップ形式 As Boolean = False) As String()
        Dim m地域 As New FCLib.cSqlString
        ' Empty area slots are skipped. Each non-empty one is added with vbCr passed as the
        ' separator argument, which the non-tooltip branch later splits on.
        If "" <> サービス提供地域1 Then m地域.Add(サービス提供地域1, "", vbCr, "")
        If "" <> サービス提供地域2 Then m地域.Add(サービス提供地域2, "", vbCr, "")
        If "" <> サービス提供地域3 Then m地域.Add(サービス提供地域3, "", vbCr, "")
        If "" <> サービス提供地域4 Then m地域.Add(サービス提供地域4, "", vbCr, "")
        If True = isツールチップ形式 Then
            ' The tooltip form returns the combined text as a one-element array, keeping the vbCr
            ' breaks inside it.
            Return New String() {m地域.Text("", False, True)}
        Else
            Return Split(m地域.Text("", False, True), vbCr)
        End If
    End Function
    ''' <summary>
    ''' Both the 地域 and 規模 settings must convert to 2 for "2.該当". For example, 地域 → 2 and 規模 → 1
    ''' gives i = 0 and "1.非該当"; IIf treats i = 1 as True. The properties below apply this rule to
    ''' their own service's pair of settings.
    ''' </summary>
    Public ReadOnly Property 詳細_訪問介護_中山間地域事業所() As String
        Get
            Dim i As Integer
            If 2 <> FCLib.fc.ToInt(詳細_訪問介護_中山間地域加算_地域, False) Then
                i = 0
            ElseIf 2 <> FCLib.fc.ToInt(詳細_訪問介護_中山間地域加算_規模, False) Then
                i = 0
            Else
                i = 1
            End If
            Return IIf(i, "2.該当", "1.非該当")
        End Get
    End Property
    Public ReadOnly Property 詳細_訪問入浴_中山間地域事業所() As String
        Get
            Dim i As Integer
            If 2 <> FCLib.fc.ToInt(詳細_訪問入浴_中山間地域加算_地域, False) Then
                i = 0
            ElseIf 2 <> FCLib.fc.ToInt(詳細_訪問入浴_中山間地域加算_規模, False) Then
                i = 0
            Else
                i = 1
            End If
            Return IIf(i, "2.該当", "1.非該当")
        End Get
    End Property
    Public ReadOnly Property 詳細_訪問看護_中山間地域事業所() As String
        Get
            Dim i As Integer
            If 2 <> FCLib.fc.ToInt(詳細_訪問看護_中山間地域加算_地域, False) Then
                i = 0
            ElseIf 2 <> FCLib.fc.ToInt(詳細_訪問看護_中山間地域加算_規模, False) Then
                i = 0
            Else
                i = 1
            End If
            Return IIf(i, "2.該当", "1.非該当")
        End Get
    End Property
    Public ReadOnly Property 詳細_定期巡回随時訪問介護看護_中山間地域事業所() As String
        Get
            Dim i As Integer
            If 2 <> FCLib.fc.ToInt(詳細_定期巡回随時訪問介護看護_中山間地域加算_地域, False) Then
                i = 0
            ElseIf 2 <> FCLib.fc.ToInt(詳細_定期巡回随時訪問介護看護_中山間地域加算_規模, False) Then
                i = 0
            Else
                i = 1
            End If
            Return IIf(i, "2.該当", "1.非該当")
        End Get
    End Property
    Public ReadOnly Property 詳細_福祉用具_中山間地域事業所() As String
        Get
            Dim i As Integer
            If 2 <> FCLib.fc.ToInt(詳細_福祉用具_中山間地域加算_地域, False) Then
                i = 0
            ElseIf 2 <> FCLib.fc.ToInt(詳細_福祉用具_中山間地域加算_規模, False) Then
                i = 0
            Else
                i = 1
            End If
            Return IIf(i, "2.該当", "1.非該当")
        End Get
    End Property
    Public ReadOnly Property 詳細_サービス計画_中山間地域事業所() As String
        Get
            Dim i As Integer
            If 2 <> FCLib.fc.ToInt(詳細_サービス計画_中山間地域加算_地域, False) Then
                i = 0
            ElseIf 2 <> FCLib.fc.ToInt(詳細_サービス計画_中山間地域加算_規模, False) Then
                i = 0
            Else
                i = 1
            End If
            Return IIf(i, "2.該当", "1.非該当")
        End Get
    End Property
    Public ReadOnly Property 詳細_介護予防訪問介護_中山間地域事業所() As String
        Get
            Dim i As Integer
            If 2 <> FCLib.fc.ToInt(詳細_介護予防訪問介護_中山間地域加算_地域, False) Then
                i = 0
            ElseIf 2 <> FCLib.fc.ToInt(詳細_介護予防訪問介護_中山間地域加算_規模, False) Then
                i = 0
            Else
                i = 1
            End If
            Return IIf(i, "2.該当", "1.非該当")
        End Get
    End Property
    Public ReadOnly Property 詳細_介護予防訪問入浴_中山間地域事業所() As String
        Get
            Dim i As Integer
            If 2 <> FCLib.fc.ToInt(詳細_介護予防訪問入浴_中山間地域加算_地域, False) Then
                i = 0
            ElseIf 2 <> FCLib.fc.ToInt(詳細_介護予防訪問入浴_中山間地域加算_規模, False) Then
                i = 0
            Else
                i = 1
            End If
            Return IIf(i, "2.該当", "1.非該当")
        End Get
    End Property
    Public ReadOnly Property 詳細_介護予防訪問看護_中山間地域事業所() As String
        Get
            Dim i As Integer
            If 2 <> FCLib.fc.ToInt(詳細_介護予防訪問看護_中山間地域加算_地域, False) Then
                i = 0
            ElseIf 2 <> FCLib.fc.ToInt(詳細_介護予防訪問看護_中山間地域加算_規模, False) Then
                i = 0
            Else
                i = 1
            End If
            Return IIf(i, "2.該当", "1.非該当")
        End Get
    End Property
    Public ReadOnly Property 詳細_介護予防福祉用具_中山間地域事業所() As String
        Get
            Dim i As Integer
            If 2 <> FCLib.fc.ToInt(詳細_介護予防福祉用具_中山間地域加算_地域, False) Then
                i = 0
            ElseIf 2 <> FCLib.fc.ToInt(詳細_介護予防福祉用具_中山間地域加算_規模, False) Then
                i = 0
            Else
                i = 1
            End If
            Return IIf(i, "2.該当", "1.非該当")
        End Get
    End Property
    Public ReadOnly Property 詳細_訪問型サービスA1_中山間地域事業所() As String
        Get
            Dim i As Integer
            If 2 <> FCLib.fc.ToInt(詳細_訪問型サービスA1_中山間地域加算_地域, False) Then
                i = 0
            ElseIf 2 <> FCLib.fc.ToInt(詳細_訪問型サービスA1_中山間地域加算_規模, False) Then
                i = 0
            Else
                i = 1
            End If
            Return IIf(i, "2.該当", "1.非該当")
        End Get
    End Property
    Public ReadOnly Property 詳細_訪問型サービスA2_中山間地域事業所() As String
        Get
            Dim i As Integer
            If 2 <> FCLib.fc.ToInt(詳細_訪問型サービスA2_中山間地域加算_地域, False) Then
                i = 0
            ElseIf 2 <> FCLib.fc.ToInt(詳細_訪問型サービスA2_中山間地域加算_規模, False) Then
                i = 0
            Else
                i = 1
            End If
            Return IIf(i, "2.該当", "1.非該当")
        End Get
    End Property

#Region "サービス種類別_事業所情報"
    ''' <summary>
    ''' Zero-pads the integer and defers to the string overload, e.g. 15 → "15" and 5 → "05".
    ''' </summary>
    Public ReadOnly Property TantoService(ByVal iサービス種類 As Integer) As Boolean
        Get
            Return TantoService(Format(iサービス種類, "00"))
        End Get
    End Property
    ''' <summary>
    ''' The service counts as handled by this facility exactly when the record found for the
    ''' two-character code has a non-empty PK_事業所.
    ''' </summary>
    Public ReadOnly Property TantoService(ByVal iサービス種類 As String) As Boolean
        Get
            iサービス種類 = Mid(iサービス種類, 1, 2)
            Dim mサービス種類別_事業所情報 As cサービス種類別_事業所情報
            mサービス種類別_事業所情報 = get__Find事業所情報(iサービス種類)
            If "" = mサービス種類別_事業所情報.PK_事業所 Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property
    Public ReadOnly Property KobetuMeisyo(ByVal iサービス種類 As Integer) As String
        Get
            Return KobetuMeisyo(Format(iサービス種類, "00"))
        End Get
    End Property
    ''' <summary>
    ''' Returns the 個別名称 of the record found for the first two characters of the code.
    ''' </summary>
    Public ReadOnly Property KobetuMeisyo(ByVal iサービス種類 As String) As String
        Get
            iサービス種類 = Mid(iサービス種類, 1, 2)
            Dim mサービス種類別_事業所情報 As cサービス種類別_事業所情報
            mサービス種類別_事業所情報 = get__Find事業所情報(iサービス種類)
            Return mサービス種類別_事業所情報.個別名称
        End Get
    End Property
    Public ReadOnly Property KobetuWaribiki(ByVal iサービス種類 As Integer) As Double
        Get
            Return KobetuWaribiki(Format(iサービス種類, "00"))
        End Get
    End Property
    ''' <summary>
    ''' Returns the record's 割引率 as stored, looked up the same way as the name above.
    ''' </summary>
    Public ReadOnly Property KobetuWaribiki(ByVal iサービス種類 As String) As Double
        Get
            iサービス種類 = Mid(iサービス種類, 1, 2)
            Dim mサービス種類別_事業所情報 As cサービス種類別_事業所情報
            mサービス種類別_事業所情報 = get__Find事業所情報(iサービス種類)
            Return mサービス種類別_事業所情報.割引率
        End Get
    End Property
    ''' <summary>
    ''' True only when the provided-services list has a filled PK_事業所 under key "99" and under no
    ''' other key. For example, {"99" filled, "15" empty} gives True, {"99" and "15" filled} gives
    ''' False, and no filled entries gives False.
    ''' </summary>
    Public ReadOnly Property Is保険外サービス提供者_単独() As Boolean
        Get
            Dim is保険外 As Boolean = False
            Dim isその他 As Boolean = False
            For Each pair In mDicサービス種類別_事業所情報.GetList_サービス提供分のみ(True, True)
                Dim mSL As cサービス種類別_事業所情報 = pair.Value
                If "" <> pair.Value.PK_事業所 Then
                    If "99" = pair.Key Then
                        is保険外 = True
                    Else
                        isその他 = True
                    End If
                End If
                mSL = Nothing
            Next
            If True = is保険外 AndAlso False = isその他 Then Return True
            Return False
        End Get
    End Property
    ''' <summary>
    ''' Parameterless constructor; MyPublicFieldList creates a throwaway instance through it to
    ''' obtain the type.
    ''' </summary>
    Public Sub New()
    End Sub

#End Region

    ''' <summary>
    ''' Loads the field list from mClassPool on first use and returns the cached array afterwards.
    ''' The reload happens only while the array is empty, so an empty result from the pool is
    ''' fetched again on the next read.
    ''' </summary>
    Private ReadOnly Property MyPublicFieldList As System.Reflection.FieldInfo()
        Get
            If UBound(mPublicFieldList) < 0 Then mPublicFieldList = mClassPool.GetClassPool(New cCashJigyosyo().GetType)
            Return mPublicFieldList
        End Get
    End Property

End Class
