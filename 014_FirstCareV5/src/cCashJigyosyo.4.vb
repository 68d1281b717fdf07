' Resolves a care-service type code into one stored facility set-up value, such as an add-on
' setting or a day-service start or end time. The value is read from this partial class's 詳細_
' members or, for a few day-service settings, from the registered initial values returned by
' f_get初期値情報. Many lookups have an Integer overload that formats the code with "00" and passes it
' to a String overload, and most String overloads keep only the first two characters before
' comparing. Each method tests the code against a fixed set of literals and returns the matching
' member. An unmatched code gives "" for text results and the default Date for time results. None
' of these methods assigns to a member, so each result reflects what the read members hold at call
' time.
Option Explicit On
Option Strict Off

Imports System.Data.OleDb

Partial Public Class cCashJigyosyo
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_サービス提供体制加算
    '** 機能　　：サービス種類に応じた事業所体制のサービス提供体制強化加算を返す
    '** 戻り　値：サービス提供体制強化加算
    '** ****************履    歴******************
    '** 日付    ： 2012/11/27(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_サービス提供体制加算(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' Cutting to two characters lets a longer code resolve by its prefix: "151" becomes "15"
        ' and takes the day-care branch, while a one-character code such as "1" is left as it is
        ' and matches nothing.
        iサービス種類 = Mid(iサービス種類, 1, 2) '予防以外２ケタの種類名に統合

        ' Every literal in this chain is distinct, so a code can reach at most one branch and
        ' reordering the branches does not change any result. Codes that contain letters, such as
        ' "A5" or "2A", can only arrive through this String parameter.
        If "12" = iサービス種類 Then
            Return Me.詳細_訪問入浴_サービス提供体制強化加算
        ElseIf "62" = iサービス種類 Then
            Return Me.詳細_介護予防訪問入浴_サービス提供体制強化加算
        ElseIf "13" = iサービス種類 Then
            Return Me.詳細_訪問看護_サービス提供体制強化加算
        ElseIf "63" = iサービス種類 Then
            Return Me.詳細_介護予防訪問看護_サービス提供体制強化加算

        ElseIf "14" = iサービス種類 Then
            Return Me.詳細_訪問リハ_サービス提供体制強化加算
        ElseIf "64" = iサービス種類 Then
            Return Me.詳細_介護予防訪問リハ_サービス提供体制強化加算
        ElseIf "15" = iサービス種類 Then
            Return Me.詳細_通所介護_サービス提供体制強化加算
        ElseIf "65" = iサービス種類 Then
            Return Me.詳細_介護予防通所介護_サービス提供体制強化加算
        ElseIf "A5" = iサービス種類 Then '2018/03/29 総合事業 追加
            ' "A5" and "A6" read members of their own, so a value stored for day care under "15"
            ' or "65" is not returned for them.
            Return Me.詳細_通所型サービスA5_サービス提供体制強化加算
        ElseIf "A6" = iサービス種類 Then '2018/04/11 総合事業 追加
            Return Me.詳細_通所型サービスA6_サービス提供体制強化加算

        ElseIf "16" = iサービス種類 Then
            Return Me.詳細_通所リハ_サービス提供体制強化加算
        ElseIf "66" = iサービス種類 Then
            Return Me.詳細_介護予防通所リハ_サービス提供体制強化加算
        ElseIf "21" = iサービス種類 Then
            Return Me.詳細_短期生活_サービス提供体制強化加算
        ElseIf "24" = iサービス種類 Then
            Return Me.詳細_介護予防短期生活_サービス提供体制強化加算
        ElseIf "22" = iサービス種類 Then
            Return Me.詳細_短期老健_サービス提供体制強化加算
        ElseIf "25" = iサービス種類 Then
            Return Me.詳細_介護予防短期老健_サービス提供体制強化加算

        ElseIf "23" = iサービス種類 Then
            Return Me.詳細_短期医療_サービス提供体制強化加算
        ElseIf "26" = iサービス種類 Then
            Return Me.詳細_介護予防短期医療_サービス提供体制強化加算
        ElseIf "2A" = iサービス種類 Then
            Return Me.詳細_短期介護医療院_サービス提供体制強化加算
        ElseIf "2B" = iサービス種類 Then
            Return Me.詳細_介護予防短期介護医療院_サービス提供体制強化加算
        ElseIf "38" = iサービス種類 Then
            Return Me.詳細_短期痴呆共同_サービス提供体制強化加算
        ElseIf "39" = iサービス種類 Then
            Return Me.詳細_介護予防短期痴呆共同_サービス提供体制強化加算
        ElseIf "71" = iサービス種類 Then
            Return Me.詳細_夜間対応型訪問介護_サービス提供体制強化加算
        ElseIf "72" = iサービス種類 Then
            Return Me.詳細_地域密着通所介護_サービス提供体制強化加算
        ElseIf "74" = iサービス種類 Then
            Return Me.詳細_介護予防地域密着通所介護_サービス提供体制強化加算
        ElseIf "73" = iサービス種類 Then
            Return Me.詳細_小規模多機能_サービス提供体制強化加算
        ElseIf "75" = iサービス種類 Then
            Return Me.詳細_介護予防小規模多機能_サービス提供体制強化加算
        ElseIf "76" = iサービス種類 Then
            Return Me.詳細_定期巡回随時訪問介護看護_サービス提供体制強化加算
        ElseIf "77" = iサービス種類 Then
            Return Me.詳細_複合型サービス_サービス提供体制強化加算
        ElseIf "27" = iサービス種類 Then
            Return Me.詳細_短期特定施設_サービス提供体制強化加算
        ElseIf "28" = iサービス種類 Then
            Return Me.詳細_短期地域密着型特定施設_サービス提供体制強化加算
        ElseIf "68" = iサービス種類 Then
            Return Me.詳細_短期小規模_サービス提供体制強化加算
        ElseIf "69" = iサービス種類 Then
            Return Me.詳細_介護予防短期小規模_サービス提供体制強化加算
        ElseIf "79" = iサービス種類 Then
            Return Me.詳細_短期看護小規模_サービス提供体制強化加算
        ElseIf "78" = iサービス種類 Then
            ' "78" reads a member separate from the one used for "72", so the two community
            ' day-care codes can return different values.
            Return Me.詳細_78_地域密着型通所介護_サービス提供体制強化加算
        End If
        ' A code that is not in the chain returns "" instead of raising an error.
        Return ""
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_訪問介護_サービス提供責任者体制
    '** 機能　　：サービス種類に応じた事業所体制のサービス提供責任者体制を返す
    '** 戻り　値：サービス提供責任者体制加算
    '** ****************履    歴******************
    '** 日付    ： 2012/10/31(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_訪問介護_サービス提供責任者体制(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' Format with "00" pads one-digit codes, so 1 becomes "01" and 11 stays "11". The month is
        ' passed on unchanged, so the String overload applies the same month cutoff.
        Return f_Get事象優先_事業所体制_訪問介護_サービス提供責任者体制(Format(iサービス種類, "00"), i年月YYYYMM_Int)
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_訪問介護_サービス提供責任者体制
    '** 機能　　：サービス種類に応じた事業所体制のサービス提供責任者体制を返す
    '** 戻り　値：サービス提供責任者体制加算
    '** ****************履    歴******************
    '** 日付    ： 2012/10/31(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_訪問介護_サービス提供責任者体制(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' A month of 201904 or later, such as 201904 or 202001, returns "" before the code is
        ' examined. The default 0, any negative value and any month up to 201903 go on to the
        ' lookup.
        If i年月YYYYMM_Int > 0 AndAlso i年月YYYYMM_Int >= 201904 Then Return ""
        ' The trim runs after the month check, so a cut-off month returns "" whatever the code is;
        ' otherwise "111" becomes "11" and reads the home-help member.
        iサービス種類 = Mid(iサービス種類, 1, 2) '予防以外２ケタの種類名に統合

        ' Only 11, 61, A1 and A2 are recognised here. A1 and A2 read their own members rather than
        ' sharing those of 11 or 61, so each has to be set separately to be returned.
        If "11" = iサービス種類 Then
            Return Me.詳細_訪問介護_サービス提供責任者体制
        ElseIf "61" = iサービス種類 Then
            Return Me.詳細_介護予防訪問介護_サービス提供責任者体制
        ElseIf "A1" = iサービス種類 Then '2018/03/29 総合事業 追加
            Return Me.詳細_訪問型サービスA1_サービス提供責任者体制
        ElseIf "A2" = iサービス種類 Then '2018/04/11 総合事業 追加
            Return Me.詳細_訪問型サービスA2_サービス提供責任者体制
        End If
        Return ""
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_特定事業所加算
    '** 機能　　：サービス種類に応じた事業所体制の特定事業所加算を返す
    '** 戻り　値：特定事業所加算
    '** ****************履    歴******************
    '** 日付    ： 2012/10/31(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_特定事業所加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' The code is compared as a whole Integer with no trimming, so 11 and 43 match but 111
        ' does not. The two codes read different members.
        If 11 = iサービス種類 Then
            Return Me.詳細_訪問介護_事業所加算
        ElseIf 43 = iサービス種類 Then
            Return Me.詳細_サービス計画_特定事業所加算
        End If
        Return ""
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_特定事業所加算Ⅳ
    '** 機能　　：サービス種類に応じた事業所体制の特定事業所加算Ⅳを返す
    '** 戻り　値：特定事業所加算Ⅳ
    '** ****************履    歴******************
    '** 日付    ： 2012/10/31(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_特定事業所加算Ⅳ(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' Only code 43 yields a value. For the same code, f_Get事象優先_事業所体制_特定事業所加算 reads
        ' 詳細_サービス計画_特定事業所加算 instead, so the two calls can return different values for 43.
        If 43 = iサービス種類 Then
            Return Me.詳細_サービス計画_特定事業所加算Ⅳ
        End If
        Return ""
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_日中の身体介護20分未満体制
    '** 機能　　：サービス種類に応じた事業所体制の日中の身体介護20分未満体制を返す
    '** 戻り　値：日中の身体介護20分未満体制
    '** ****************履    歴******************
    '** 日付    ： 2012/10/31(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_日中の身体介護20分未満体制(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' Only code 11 is recognised; every other Integer, including 61, returns "".
        If 11 = iサービス種類 Then
            Return Me.詳細_訪問介護_日中の身体介護20分未満体制
        End If
        Return ""
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_訪問看護_緊急時加算
    '** 機能　　：サービス種類に応じた事業所体制の緊急時訪問看護加算を返す
    '** 戻り　値：緊急時訪問看護加算
    '** ****************履    歴******************
    '** 日付    ： 2012/10/31(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_訪問看護_緊急時加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' Codes 76 and 77 are answered from their own members, not from the members for 13 and 63,
        ' so each service returns its own setting. Any other code, such as 14, returns "".
        If 13 = iサービス種類 Then
            Return Me.詳細_訪問看護_緊急時訪問看護加算
        ElseIf 63 = iサービス種類 Then
            Return Me.詳細_介護予防訪問看護_緊急時訪問看護加算
        ElseIf 76 = iサービス種類 Then '2015/01/09 緊急時訪問看護加算確認
            Return Me.詳細_定期巡回随時訪問介護看護_緊急時訪問看護加算
        ElseIf 77 = iサービス種類 Then '2015/01/09 緊急時訪問看護加算確認
            Return Me.詳細_複合型サービス_緊急時訪問看護加算
        End If
        Return ""
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_訪問看護_特別管理加算
    '** 機能　　：サービス種類に応じた事業所体制の特別管理体制を返す
    '** 戻り　値：特別管理体制
    '** ****************履    歴******************
    '** 日付    ： 2012/10/31(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_訪問看護_特別管理加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' The codes are 13, 63, 76 and 77, matched as whole Integers, so a three-digit form such
        ' as 130 is not trimmed and returns "".
        If 13 = iサービス種類 Then
            Return Me.詳細_訪問看護_特別管理体制
        ElseIf 63 = iサービス種類 Then
            Return Me.詳細_介護予防訪問看護_特別管理
        ElseIf 76 = iサービス種類 Then '2015 / 05 / 26 追記 定期巡回対応 or 随時対応訪問看護加算の体制加算値取得 
            Return Me.詳細_定期巡回随時訪問介護看護_特別管理体制
        ElseIf 77 = iサービス種類 Then '2015 / 05 / 26 追記 定期巡回対応 or 随時対応訪問看護加算の体制加算値取得 
            Return Me.詳細_複合型サービス_特別管理体制
        End If
        Return ""
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_訪問看護_ターミナルケア体制
    '** 機能　　：サービス種類に応じた事業所体制のターミナルケア体制を返す
    '** 戻り　値：ターミナルケア体制
    '** ****************履    歴******************
    '** 日付    ： 2012/10/31(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_訪問看護_ターミナルケア体制(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' Unlike the emergency and special-management lookups, code 63 is not accepted here and
        ' returns "", as does every code other than 13, 76 and 77.
        If 13 = iサービス種類 Then
            Return Me.詳細_訪問看護_ターミナルケア体制
        ElseIf 76 = iサービス種類 Then '2015/04/23 追加
            Return Me.詳細_定期巡回随時訪問介護看護_ターミナルケア体制
        ElseIf 77 = iサービス種類 Then '2015/04/23 追加
            Return Me.詳細_複合型サービス_ターミナルケア体制
        End If
        Return ""
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_訪問看護_看護体制強化加算
    '** 機能　　：サービス種類に応じた事業所体制の看護体制強化加算を返す
    '** 戻り　値：看護体制強化加算
    '** ****************履    歴******************
    '** 日付    ： 2012/10/31(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_訪問看護_看護体制強化加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' Only 13 and 63 are recognised; 76 and 77, which the neighbouring nursing lookups accept,
        ' return "" here.
        If 13 = iサービス種類 Then
            Return Me.詳細_訪問看護_看護体制強化加算
        ElseIf 63 = iサービス種類 Then
            Return Me.詳細_介護予防訪問看護_看護体制強化加算
        End If
        Return ""
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_通所系_開始時間
    '** 機能　　：サービス種類に応じた事業所体制の開始時間を返す
    '** 戻り　値：開始時間
    '** ****************履    歴******************
    '** 日付    ： 2012/10/31(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_通所系_開始時間(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As Date
        ' Formatting to two digits lets Integer callers share the String overload: 16 becomes
        ' "16", while 7 becomes "07", which matches no branch.
        Return f_Get事象優先_事業所体制_通所系_開始時間(Format(iサービス種類, "00"), i年月YYYYMM_Int)
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_通所系_開始時間
    '** 機能　　：サービス種類に応じた事業所体制の開始時間を返す
    '** 戻り　値：開始時間
    '** ****************履    歴******************
    '** 日付    ： 2012/10/31(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_通所系_開始時間(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0) As Date
        ' The trim means "151" resolves as "15" and "721" as "72".
        iサービス種類 = Mid(iサービス種類, 1, 2) '予防以外２ケタの種類名に統合

        ' Only 15, 16, 72, 74 and 78 carry opening times. Codes such as 65, A5 and A6 are not
        ' recognised and get the default Date.
        If "15" = iサービス種類 Then
            Return Me.詳細_通所介護_開始時間
        ElseIf "16" = iサービス種類 Then
            Return Me.詳細_通所リハ_開始時間
        ElseIf "72" = iサービス種類 Then
            Return Me.詳細_地域密着通所介護_開始時間
        ElseIf "74" = iサービス種類 Then
            Return Me.詳細_介護予防地域密着通所介護_開始時間
        ElseIf "78" = iサービス種類 Then
            Return Me.詳細_78_地域密着型通所介護_開始時間
        End If
        ' Returning Nothing from a Date function yields the default Date, midnight on 1 January of
        ' year 1. An unmatched code is therefore indistinguishable from a member that holds that
        ' same value.
        Return Nothing
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_通所系_終了時間
    '** 機能　　：サービス種類に応じた事業所体制の終了時間を返す
    '** 戻り　値：終了時間
    '** ****************履    歴******************
    '** 日付    ： 2012/10/31(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_通所系_終了時間(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As Date
        ' The Integer overload mirrors the opening-time wrapper, so 15 and "15" give the same
        ' result.
        Return f_Get事象優先_事業所体制_通所系_終了時間(Format(iサービス種類, "00"), i年月YYYYMM_Int)
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_通所系_終了時間
    '** 機能　　：サービス種類に応じた事業所体制の終了時間を返す
    '** 戻り　値：終了時間
    '** ****************履    歴******************
    '** 日付    ： 2012/10/31(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_通所系_終了時間(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0) As Date
        ' Closing times accept the same five codes as the opening-time lookup, so the two agree on
        ' which codes produce a real value.
        iサービス種類 = Mid(iサービス種類, 1, 2) '予防以外２ケタの種類名に統合

        If "15" = iサービス種類 Then
            Return Me.詳細_通所介護_終了時間
        ElseIf "16" = iサービス種類 Then
            Return Me.詳細_通所リハ_終了時間
        ElseIf "72" = iサービス種類 Then
            Return Me.詳細_地域密着通所介護_終了時間
        ElseIf "74" = iサービス種類 Then
            Return Me.詳細_介護予防地域密着通所介護_終了時間
        ElseIf "78" = iサービス種類 Then
            Return Me.詳細_78_地域密着型通所介護_終了時間
        End If
        ' The default Date is also what a caller sees for any code outside the five.
        Return Nothing
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_通所系_単位1_開始時間
    '** 機能　　：サービス種類に応じた事業所体制の単位1の開始時間を返す
    '** 戻り　値：開始時間
    '** ****************履    歴******************
    '** 日付    ： 2014/02/04(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_通所系_単位1_開始時間(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As Date
        ' The Integer is padded to two digits and passed to the String overload, for example 78 to
        ' "78".
        Return f_Get事象優先_事業所体制_通所系_単位1_開始時間(Format(iサービス種類, "00"), i年月YYYYMM_Int)
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_通所系_単位1_開始時間
    '** 機能　　：サービス種類に応じた事業所体制の単位1の開始時間を返す
    '** 戻り　値：開始時間
    '** ****************履    歴******************
    '** 日付    ： 2014/02/04(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_通所系_単位1_開始時間(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0) As Date
        ' The trim lets "161" resolve as "16".
        iサービス種類 = Mid(iサービス種類, 1, 2) '予防以外２ケタの種類名に統合

        ' "72" and "74" hit an empty branch below and leave the If without returning, so they get
        ' the default Date like an unknown code. The whole-day lookups do return times for them,
        ' so here only 15, 16 and 78 yield a unit time.
        If "15" = iサービス種類 Then
            Return Me.詳細_通所介護_単位1_開始時間
        ElseIf "16" = iサービス種類 Then
            Return Me.詳細_通所リハ_単位1_開始時間
        ElseIf "72" = iサービス種類 OrElse "74" = iサービス種類 Then
        ElseIf "78" = iサービス種類 Then
            Return Me.詳細_78_地域密着型通所介護_単位1_開始時間
        End If
        ' Reached for 72, 74 and any unrecognised code alike.
        Return Nothing
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_通所系_単位1_終了時間
    '** 機能　　：サービス種類に応じた事業所体制の単位1の終了時間を返す
    '** 戻り　値：終了時間
    '** ****************履    歴******************
    '** 日付    ： 2012/10/31(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_通所系_単位1_終了時間(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As Date
        ' Same padding as the other wrappers, so 16 becomes "16".
        Return f_Get事象優先_事業所体制_通所系_単位1_終了時間(Format(iサービス種類, "00"), i年月YYYYMM_Int)
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_通所系_単位1_終了時間
    '** 機能　　：サービス種類に応じた事業所体制の単位1の終了時間を返す
    '** 戻り　値：終了時間
    '** ****************履    歴******************
    '** 日付    ： 2012/10/31(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_通所系_単位1_終了時間(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0) As Date
        iサービス種類 = Mid(iサービス種類, 1, 2) '予防以外２ケタの種類名に統合

        ' Same code handling as the unit 1 opening time: 15, 16 and 78 return members, while 72,
        ' 74 and others give the default Date.
        If "15" = iサービス種類 Then
            Return Me.詳細_通所介護_単位1_終了時間
        ElseIf "16" = iサービス種類 Then
            Return Me.詳細_通所リハ_単位1_終了時間
        ElseIf "72" = iサービス種類 OrElse "74" = iサービス種類 Then
        ElseIf "78" = iサービス種類 Then
            Return Me.詳細_78_地域密着型通所介護_単位1_終了時間
        End If
        ' The default Date returned here cannot be told apart from a stored default value.
        Return Nothing
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_通所系_単位2_開始時間
    '** 機能　　：サービス種類に応じた事業所体制の単位2の開始時間を返す
    '** 戻り　値：開始時間
    '** ****************履    歴******************
    '** 日付    ： 2014/02/04(木) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_通所系_単位2_開始時間(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As Date
        ' Wrapper for the unit 2 opening time; the month is passed through unchanged.
        Return f_Get事象優先_事業所体制_通所系_単位2_開始時間(Format(iサービス種類, "00"), i年月YYYYMM_Int)
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_通所系_単位2_開始時間
    '** 機能　　：サービス種類に応じた事業所体制の単位2の開始時間を返す
    '** 戻り　値：開始時間
    '** ****************履    歴******************
    '** 日付    ： 2014/02/04(木) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_通所系_単位2_開始時間(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0) As Date
        iサービス種類 = Mid(iサービス種類, 1, 2) '予防以外２ケタの種類名に統合

        ' 72 and 74 again fall through the empty branch, so only 15, 16 and 78 give a unit 2 time.
        If "15" = iサービス種類 Then
            Return Me.詳細_通所介護_単位2_開始時間
        ElseIf "16" = iサービス種類 Then
            Return Me.詳細_通所リハ_単位2_開始時間
        ElseIf "72" = iサービス種類 OrElse "74" = iサービス種類 Then
        ElseIf "78" = iサービス種類 Then
            Return Me.詳細_78_地域密着型通所介護_単位2_開始時間
        End If
        ' Default Date for 72, 74 and unknown codes.
        Return Nothing
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_通所系_単位2_終了時間
    '** 機能　　：サービス種類に応じた事業所体制の単位2の終了時間を返す
    '** 戻り　値：終了時間
    '** ****************履    歴******************
    '** 日付    ： 2012/10/31(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_通所系_単位2_終了時間(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As Date
        ' Padding example: 78 becomes "78" and reaches the last branch.
        Return f_Get事象優先_事業所体制_通所系_単位2_終了時間(Format(iサービス種類, "00"), i年月YYYYMM_Int)
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_通所系_単位2_終了時間
    '** 機能　　：サービス種類に応じた事業所体制の単位2の終了時間を返す
    '** 戻り　値：終了時間
    '** ****************履    歴******************
    '** 日付    ： 2012/10/31(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_通所系_単位2_終了時間(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0) As Date
        iサービス種類 = Mid(iサービス種類, 1, 2) '予防以外２ケタの種類名に統合

        ' Unit 2 closing times pair with the unit 2 opening times for the same three codes.
        If "15" = iサービス種類 Then
            Return Me.詳細_通所介護_単位2_終了時間
        ElseIf "16" = iサービス種類 Then
            Return Me.詳細_通所リハ_単位2_終了時間
        ElseIf "72" = iサービス種類 OrElse "74" = iサービス種類 Then
        ElseIf "78" = iサービス種類 Then
            Return Me.詳細_78_地域密着型通所介護_単位2_終了時間
        End If
        Return Nothing
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_通所系_単位3_開始時間
    '** 機能　　：サービス種類に応じた事業所体制の単位3の開始時間を返す
    '** 戻り　値：開始時間
    '** ****************履    歴******************
    '** 日付    ： 2014/02/04(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_通所系_単位3_開始時間(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As Date
        ' Wrapper for the unit 3 opening time, padded with "00".
        Return f_Get事象優先_事業所体制_通所系_単位3_開始時間(Format(iサービス種類, "00"), i年月YYYYMM_Int)
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_通所系_単位3_開始時間
    '** 機能　　：サービス種類に応じた事業所体制の単位3の開始時間を返す
    '** 戻り　値：開始時間
    '** ****************履    歴******************
    '** 日付    ： 2014/02/04(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_通所系_単位3_開始時間(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0) As Date
        iサービス種類 = Mid(iサービス種類, 1, 2) '予防以外２ケタの種類名に統合

        ' Unit 3 follows the unit 1 and unit 2 rules: 72 and 74 give the default Date.
        If "15" = iサービス種類 Then
            Return Me.詳細_通所介護_単位3_開始時間
        ElseIf "16" = iサービス種類 Then
            Return Me.詳細_通所リハ_単位3_開始時間
        ElseIf "72" = iサービス種類 OrElse "74" = iサービス種類 Then
        ElseIf "78" = iサービス種類 Then
            Return Me.詳細_78_地域密着型通所介護_単位3_開始時間
        End If
        Return Nothing
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_通所系_単位3_終了時間
    '** 機能　　：サービス種類に応じた事業所体制の単位3の終了時間を返す
    '** 戻り　値：終了時間
    '** ****************履    歴******************
    '** 日付    ： 2012/10/31(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_通所系_単位3_終了時間(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As Date
        ' Wrapper for the unit 3 closing time.
        Return f_Get事象優先_事業所体制_通所系_単位3_終了時間(Format(iサービス種類, "00"), i年月YYYYMM_Int)
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_通所系_単位3_終了時間
    '** 機能　　：サービス種類に応じた事業所体制の単位3の終了時間を返す
    '** 戻り　値：終了時間
    '** ****************履    歴******************
    '** 日付    ： 2012/10/31(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_通所系_単位3_終了時間(ByVal iサービス種類 As String, Optional ByVal i年月YYYYMM_Int As Integer = 0) As Date
        iサービス種類 = Mid(iサービス種類, 1, 2) '予防以外２ケタの種類名に統合

        ' Same three codes as the unit 3 opening time, so a pair of results is either both real
        ' members or both the default Date.
        If "15" = iサービス種類 Then
            Return Me.詳細_通所介護_単位3_終了時間
        ElseIf "16" = iサービス種類 Then
            Return Me.詳細_通所リハ_単位3_終了時間
        ElseIf "72" = iサービス種類 OrElse "74" = iサービス種類 Then
        ElseIf "78" = iサービス種類 Then
            Return Me.詳細_78_地域密着型通所介護_単位3_終了時間
        End If
        Return Nothing
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_通所系_時間延長体制
    '** 機能　　：サービス種類に応じた事業所体制の時間延長体制を返す
    '** 戻り　値：時間延長体制
    '** ****************履    歴******************
    '** 日付    ： 2012/10/31(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_通所系_時間延長体制(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' The code is compared as a whole Integer with no trimming: 15 matches but 151 returns "",
        ' unlike the time lookups, whose String overloads trim to two characters.
        If 15 = iサービス種類 Then
            Return Me.詳細_通所介護_時間延長
        ElseIf 16 = iサービス種類 Then
            Return Me.詳細_通所リハ_時間延長
        ElseIf 72 = iサービス種類 Then
            Return Me.詳細_地域密着通所介護_時間延長
        ElseIf 74 = iサービス種類 Then
            Return Me.詳細_介護予防地域密着通所介護_時間延長
        ElseIf 78 = iサービス種類 Then
            Return Me.詳細_78_地域密着型通所介護_時間延長
        End If
        Return ""
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_通所系_入浴介助体制
    '** 機能　　：サービス種類に応じた事業所体制の入浴介助体制を返す
    '** 戻り　値：入浴介助体制
    '** ****************履    歴******************
    '** 日付    ： 2012/10/31(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_通所系_入浴介助体制(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0,
                                                        Optional ByVal is初期値を優先する As Boolean = True) As String

        ' AndAlso means Is自社_FK_事業所 is called only when the flag is True; passing False always
        ' reads the 詳細_ members. The registered initial values are used only when both conditions
        ' hold.
        If is初期値を優先する AndAlso Is自社_FK_事業所(iサービス種類, PK_サービス事業者) Then
            ' r初期 is fetched once, before the code is checked, so the fetch runs even for a code
            ' that matches no branch.
            Dim r初期 As cデータ_登録_初期値情報 = f_get初期値情報()

            ' Once this branch is taken, an unmatched code falls through to Return "" and does not
            ' fall back to the 詳細_ members below.
            If 15 = iサービス種類 Then
                Return r初期.val対象_15_入浴介助加算
            ElseIf 16 = iサービス種類 Then
                Return r初期.val対象_16_入浴介助加算
            ElseIf 72 = iサービス種類 Then
                Return r初期.val対象_72_入浴
            ElseIf 74 = iサービス種類 Then
                Return r初期.val対象_74_入浴
            ElseIf 78 = iサービス種類 Then
                Return r初期.val対象_通所_78_入浴介助加算
            End If
        Else
            ' This branch accepts the same five codes as the initial-value branch, so for 15, 16,
            ' 72, 74 and 78 the flag and the check alone decide which source supplies the answer.
            If 15 = iサービス種類 Then
                Return Me.詳細_通所介護_入浴介助
            ElseIf 16 = iサービス種類 Then
                Return Me.詳細_通所リハ_入浴介助
            ElseIf 72 = iサービス種類 Then
                Return Me.詳細_地域密着通所介護_入浴介助
            ElseIf 74 = iサービス種類 Then
                Return Me.詳細_介護予防地域密着通所介護_入浴介助
            ElseIf 78 = iサービス種類 Then
                Return Me.詳細_78_地域密着型通所介護_入浴介助
            End If
        End If
        ' Reached by any code outside 15, 16, 72, 74 and 78, whichever branch ran.
        Return ""
    End Function

    ''' <summary>
    ''' 初期時、自社登録されている場合、初期値があればそれに差し替え返す
    ''' </summary>
    ''' <param name="iサービス種類">利用者台帳のサービス種類</param>
    ''' <param name="i年月YYYYMM_Int">年度を考慮する場合に入力YYYYMM形式</param>
    ''' <param name="is初期値を優先する">初期時の場合は初期ボタンにて変換ごTrue</param>
    Public Function f_Get事象優先_事業所体制_通所介護_個別機能訓練体制(
            ByVal iサービス種類 As Integer,
            Optional ByVal i年月YYYYMM_Int As Integer = 0,
            Optional ByVal is初期値を優先する As Boolean = True) As String
        ' ToString("00") pads in the same way as Format in the other wrappers: 15 becomes "15" and
        ' 5 becomes "05".
        Return f_Get事象優先_事業所体制_通所介護_個別機能訓練体制(iサービス種類.ToString("00"), i年月YYYYMM_Int, is初期値を優先する)
    End Function


    ''' <summary>
    ''' Unlike most String overloads in this file, this one does not cut the code to two characters,
    ''' so "15" matches but "151" returns "". Code "16" appears in neither branch, so it always
    ''' returns "".
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_通所介護_個別機能訓練体制(
               ByVal iサービス種類 As String,
               Optional ByVal i年月YYYYMM_Int As Integer = 0,
               Optional ByVal is初期値を優先する As Boolean = True) As String

        ' Here Is自社_FK_事業所 receives the untrimmed String, whereas the bathing lookup passes an
        ' Integer. A False flag skips the call entirely.
        If is初期値を優先する AndAlso Is自社_FK_事業所(iサービス種類, PK_サービス事業者) Then
            Dim r初期 As cデータ_登録_初期値情報 = f_get初期値情報()

            If "15" = iサービス種類 Then
                Return r初期.val対象_15_個別機能訓練加算
            ElseIf "72" = iサービス種類 Then
                Return r初期.val対象_72_機能訓練
            ElseIf "74" = iサービス種類 Then
                Return r初期.val対象_74_機能訓練
            ElseIf "78" = iサービス種類 Then
                Return r初期.val対象_通所_78_個別機能訓練加算
            End If
        Else
            If "15" = iサービス種類 Then
                Return Me.詳細_通所介護_機能訓練体制
            ElseIf "72" = iサービス種類 Then
                Return Me.詳細_地域密着通所介護_機能訓練体制
            ElseIf "74" = iサービス種類 Then
                Return Me.詳細_介護予防地域密着通所介護_機能訓練体制
            ElseIf "78" = iサービス種類 Then
                Return Me.詳細_78_地域密着型通所介護_機能訓練体制
            End If
        End If
        ' An unrecognised code returns "" from either branch, with no fallback from the initial
        ' values to the 詳細_ members.
        Return ""
    End Function

    ''' <summary>
    ''' Integer entry point; Format pads to two digits, so 65 becomes "65" before the String
    ''' overload trims and compares it.
    ''' </summary>
    Public Function f_Get事象優先_事業所体制_介護予防通所系_運動器機能向上体制(
           ByVal iサービス種類 As Integer,
           Optional ByVal i年月YYYYMM_Int As Integer = 0,
           Optional ByVal is初期値を優先する As Boolean = True) As String
        Return f_Get事象優先_事業所体制_介護予防通所系_運動器機能向上体制(Format(iサービス種類, "00"), i年月YYYYMM_Int, is初期値を優先する)
    End Function

    Public Function f_Get事象優先_事業所体制_介護予防通所系_運動器機能向上体制(
           ByVal iサービス種類 As String,
           Optional ByVal i年月YYYYMM_Int As Integer = 0,
           Optional ByVal is初期値を優先する As Boolean = True) As String

        ' The trim happens before Is自社_FK_事業所 is called, so the check sees the two-character code:
        ' "651" is checked and matched as "65".
        iサービス種類 = Mid(iサービス種類, 1, 2) '予防以外２ケタの種類名に統合
        If is初期値を優先する AndAlso Is自社_FK_事業所(iサービス種類, PK_サービス事業者) Then
            Dim r初期 As cデータ_登録_初期値情報 = f_get初期値情報()

            ' Only 65 and 66 take registered initial values. A5 and A6 read the same 詳細_ members
            ' in both branches, so the flag does not change their result.
            If "65" = iサービス種類 Then
                Return r初期.val対象_65_運動器機能向上
            ElseIf "66" = iサービス種類 Then
                Return r初期.val対象_66_運動器機能向上
            ElseIf "A5" = iサービス種類 Then
                Return Me.詳細_通所型サービスA5_運動器機能
            ElseIf "A6" = iサービス種類 Then
                Return Me.詳細_通所型サービスA6_運動器機能
            End If
        Else
            If "65" = iサービス種類 Then
                Return Me.詳細_介護予防通所介護_運動器機能
            ElseIf "66" = iサービス種類 Then
                Return Me.詳細_介護予防通所リハ_運動器機能
            ElseIf "A5" = iサービス種類 Then '2018/03/29 総合事業　追加
                Return Me.詳細_通所型サービスA5_運動器機能
            ElseIf "A6" = iサービス種類 Then '2018/03/29 総合事業　追加
                Return Me.詳細_通所型サービスA6_運動器機能
            End If
        End If
        ' Codes other than 65, 66, A5 and A6 return "".
        Return ""
    End Function

    Public Function f_Get事象優先_事業所体制_介護予防通所介護_生活機能向上グループ活動加算(
          ByVal iサービス種類 As Integer,
          Optional ByVal i年月YYYYMM_Int As Integer = 0,
          Optional ByVal is初期値を優先する As Boolean = True) As String
        ' The Integer is padded with "00"; letter codes such as A5 can only be reached through the
        ' String overload.
        Return f_Get事象優先_事業所体制_介護予防通所介護_生活機能向上グループ活動加算(Format(iサービス種類, "00"), i年月YYYYMM_Int, is初期値を優先する)
    End Function

    Public Function f_Get事象優先_事業所体制_介護予防通所介護_生活機能向上グループ活動加算(
          ByVal iサービス種類 As String,
          Optional ByVal i年月YYYYMM_Int As Integer = 0,
          Optional ByVal is初期値を優先する As Boolean = True) As String

        ' The trim runs before the check, so the check and the comparisons both use the
        ' two-character code.
        iサービス種類 = Mid(iサービス種類, 1, 2) '予防以外２ケタの種類名に統合

        If is初期値を優先する AndAlso Is自社_FK_事業所(iサービス種類, PK_サービス事業者) Then
            Dim r初期 As cデータ_登録_初期値情報 = f_get初期値情報()

            ' Only 65 has a registered initial value here. Code 66 is recognised in neither branch
            ' and returns "". A5 and A6 give the same member whichever branch runs.
            If "65" = iサービス種類 Then
                Return r初期.val対象_65_グループ活動加算
            ElseIf "A5" = iサービス種類 Then
                Return Me.詳細_通所型サービスA5_生活機能向上グループ活動加算
            ElseIf "A6" = iサービス種類 Then
                Return Me.詳細_通所型サービスA6_生活機能向上グループ活動加算
            End If
        Else
            If "65" = iサービス種類 Then
                Return Me.詳細_介護予防通所介護_生活機能向上グループ活動加算
            ElseIf "A5" = iサービス種類 Then '2018/03/29 総合事業　追加
                Return Me.詳細_通所型サービスA5_生活機能向上グループ活動加算
            ElseIf "A6" = iサービス種類 Then '2018/03/29 総合事業　追加
                Return Me.詳細_通所型サービスA6_生活機能向上グループ活動加算
            End If
        End If
        Return ""
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_短期生活_機能訓練体制
    '** 機能　　：サービス種類に応じた事業所体制の機能訓練体制を返す
    '** 戻り　値：機能訓練体制
    '** ****************履    歴******************
    '** 日付    ： 2012/10/31(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_短期生活_機能訓練体制(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' Only 21 and 24 are recognised, and they are compared as whole Integers with no trimming.
        If 21 = iサービス種類 Then
            Return Me.詳細_短期生活_機能訓練体制
        ElseIf 24 = iサービス種類 Then
            Return Me.詳細_介護予防短期生活_機能訓練体制
        End If
        Return ""
    End Function
    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_短期生活_個別機能訓練加算
    '** 機能　　：サービス種類に応じた事業所体制の個別機能訓練体制を返す
    '** 戻り　値：個別機能訓練体制
    '** ****************履    歴******************
    '** 日付    ： 2012/10/31(火) 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_短期生活_個別機能訓練加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' Accepts the same codes as the function-training lookup above, but reads the 個別 members,
        ' so the two settings can differ for the same code.
        If 21 = iサービス種類 Then
            Return Me.詳細_短期生活_個別機能訓練体制
        ElseIf 24 = iサービス種類 Then
            Return Me.詳細_介護予防短期生活_個別機能訓練体制
        End If
        Return ""
    End Function

    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_短期生活_医療連携強化加算
    '** 機能　　：サービス種類に応じた事業所体制の医療連携強化加算を返す
    '** 戻り　値：医療連携強化加算
    '** ****************履    歴******************
    '** 日付    ： 2014/03/06 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_短期生活_医療連携強化加算(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' Only code 21 is recognised; 24, which the neighbouring short-stay lookups accept,
        ' returns "".
        If 21 = iサービス種類 Then '2014/03/06 追加
            Return Me.詳細_短期生活_医療連携強化加算
        End If
        Return ""
    End Function

    '************************************************************************************************
    '** 関数名　：f_Get事象優先_事業所体制_短期老健_人員区分
    '** 機能　　：サービス種類に応じた事業所体制の人員区分を返す
    '** 戻り　値：短期老健_人員区分
    '** ****************履    歴******************
    '** 日付    ： 2014/03/25 　 新規作成
    '************************************************************************************************
    Public Function f_Get事象優先_事業所体制_短期老健_人員区分(ByVal iサービス種類 As Integer, Optional ByVal i年月YYYYMM_Int As Integer = 0) As String
        ' Only 22 and 25 are recognised, matched as whole Integers, so a longer code is not
        ' trimmed and returns "".
        If 22 = iサービス種類 Then
            Return Me.詳細_短期老健_人員区分
        ElseIf 25 = iサービス種類 Then
            Return Me.詳細_介護予防短期老健_人員区分
        End If
        Return ""
    End Function
End Class
