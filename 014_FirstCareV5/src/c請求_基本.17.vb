' Converts two-character long-term care service type codes into Japanese display labels and
' classifies codes as preventive services. Getサービス種類名称 returns a full, short, calendar or very
' short name, selected by an option enum, optionally prefixed with the code. Get合計サービス種類名称 builds
' the label for a per-type total row; for codes 23 and 26 it also reads a facility category
' character. Is予防サービス種類 treats codes beginning with "A" as preventive and hands every other code
' to Is予防サービス_事業以外. Each function truncates its input to two characters, so longer service codes
' can be passed directly.
Imports System.Xml.Serialization
Imports FcFaxProvider
Imports FcTmgProvider
Imports FCLib
Imports File = System.IO.File
Imports FileInfo = System.IO.FileInfo
Imports GrapeCity.ActiveReports.Export.Html.Section
Imports FirstCareV5.CalendarRecords
Imports System.Dynamic

Partial Public Class c請求_基本

    ''' <summary>
    ''' Resolves all three name lengths for the code in one Select Case, then lets the option pick
    ''' which one is returned. Example: "1111" is cut to "11"; with 番号つき the result is "11:訪問介護",
    ''' with 短縮名 it is "訪問介護", and with 超短縮名 it is "訪介". is印刷_複合型サービス is read only for codes 77 and
    ''' 79.
    ''' </summary>
    Public Overloads Shared Function Getサービス種類名称(ByVal iサービス種類 As String,
                                     Optional getサービス種類名称オプション As en.Getサービス種類名称_オプション = en.Getサービス種類名称_オプション.番号つき,
                                     Optional is印刷_複合型サービス As Boolean = False) As String

        ' Short name, returned for both the 短縮名 and カレンダー表示名称 options; some cases overwrite it
        ' with a calendar-specific form.
        Dim 短縮名 As String = ""
        ' Very short name, returned only for the 超短縮名 option.
        Dim 超短縮名 As String = ""

        ' Only the first two characters identify the service type; a shorter input is compared as
        ' it stands.
        iサービス種類 = Mid(iサービス種類, 1, 2)

        ' An unmatched code leaves this empty, so 番号つき then yields just the code and a colon (e.g.
        ' "ZZ:"), and the short options yield "".
        Getサービス種類名称 = ""

        Select Case iサービス種類
            ' A single-line If covers only the rest of its own line, so the 超短縮名 assignment on the
            ' following line runs whatever option was passed. The calendar form here replaces the
            ' short name with a more compact label, e.g. "訪みなし".
            Case "A1" : Getサービス種類名称 = "訪問型サービス(みなし)" : 短縮名 = "訪問型(みなし)" : If getサービス種類名称オプション = en.Getサービス種類名称_オプション.カレンダー表示名称 Then 短縮名 = "訪みなし"
                超短縮名 = "訪問みなし"
            Case "A2" : Getサービス種類名称 = "訪問型サービス(独自)" : 短縮名 = "訪問型(独自)" : If getサービス種類名称オプション = en.Getサービス種類名称_オプション.カレンダー表示名称 Then 短縮名 = "訪独自"
                超短縮名 = "訪問独自"
            Case "A3" : Getサービス種類名称 = "訪問型サービス(独自／定率)" : 短縮名 = "訪問型(定率)" : If getサービス種類名称オプション = en.Getサービス種類名称_オプション.カレンダー表示名称 Then 短縮名 = "訪定率"
                超短縮名 = "訪問独定率"
            Case "A4" : Getサービス種類名称 = "訪問型サービス(独自／定額)" : 短縮名 = "訪問型(定額)" : If getサービス種類名称オプション = en.Getサービス種類名称_オプション.カレンダー表示名称 Then 短縮名 = "訪定額"
                超短縮名 = "訪問独定額"
            Case "A5" : Getサービス種類名称 = "通所型サービス(みなし)" : 短縮名 = "通所型(みなし)" : If getサービス種類名称オプション = en.Getサービス種類名称_オプション.カレンダー表示名称 Then 短縮名 = "通みなし"
                超短縮名 = "通所みなし"
            Case "A6" : Getサービス種類名称 = "通所型サービス(独自)" : 短縮名 = "通所型(独自)" : If getサービス種類名称オプション = en.Getサービス種類名称_オプション.カレンダー表示名称 Then 短縮名 = "通独自"
                超短縮名 = "通所独自"
            Case "A7" : Getサービス種類名称 = "通所型サービス(独自／定率)" : 短縮名 = "通所型(定率)" : If getサービス種類名称オプション = en.Getサービス種類名称_オプション.カレンダー表示名称 Then 短縮名 = "通定率"
                超短縮名 = "通所独定率"
            Case "A8" : Getサービス種類名称 = "通所型サービス(独自／定額)" : 短縮名 = "通所型(定額)" : If getサービス種類名称オプション = en.Getサービス種類名称_オプション.カレンダー表示名称 Then 短縮名 = "通定額"
                超短縮名 = "通所独定額"
            ' For this and the plain numeric codes below, the calendar option returns the same
            ' text as 短縮名 because no override exists.
            Case "AF" : Getサービス種類名称 = "介護予防ケアマネジメント" : 短縮名 = "介護予防ケアマネ" : 超短縮名 = "介予ケア"
            Case "43" : Getサービス種類名称 = "居宅介護支援" : 短縮名 = Getサービス種類名称 : 超短縮名 = "支援"
            Case "46" : Getサービス種類名称 = "介護予防支援" : 短縮名 = Getサービス種類名称 : 超短縮名 = "予支援"
            Case "11" : Getサービス種類名称 = "訪問介護" : 短縮名 = Getサービス種類名称 : 超短縮名 = "訪介"
            Case "12" : Getサービス種類名称 = "訪問入浴" : 短縮名 = Getサービス種類名称 : 超短縮名 = "入浴"
            Case "13" : Getサービス種類名称 = "訪問看護" : 短縮名 = Getサービス種類名称 : 超短縮名 = "看護"
            Case "14" : Getサービス種類名称 = "訪問リハ" : 短縮名 = Getサービス種類名称 : 超短縮名 = "訪リ"
            Case "15" : Getサービス種類名称 = "通所介護" : 短縮名 = Getサービス種類名称 : 超短縮名 = "通所"
            Case "16" : Getサービス種類名称 = "通所リハ" : 短縮名 = Getサービス種類名称 : 超短縮名 = "通リ"
            Case "17" : Getサービス種類名称 = "用具貸与" : 短縮名 = Getサービス種類名称 : 超短縮名 = "用具"
            Case "21" : Getサービス種類名称 = "短期入所" : 短縮名 = Getサービス種類名称 : 超短縮名 = "短期"
            Case "22" : Getサービス種類名称 = "短期療養" : 短縮名 = Getサービス種類名称 : 超短縮名 = "短老"
            Case "23" : Getサービス種類名称 = "短期医療" : 短縮名 = Getサービス種類名称 : 超短縮名 = "短医"
            ' Mid(短縮名, 3) drops the leading two characters, so "予防短期入所" becomes "短期入所" for the
            ' calendar option. That makes code 24 display the same calendar text as code 21; the
            ' same prefix removal applies to every 予防 short name below.
            Case "24" : Getサービス種類名称 = "介護予防短期入所" : 短縮名 = "予防短期入所" : If getサービス種類名称オプション = en.Getサービス種類名称_オプション.カレンダー表示名称 Then 短縮名 = Mid(短縮名, 3)
                超短縮名 = "予短期"
            Case "2A" : Getサービス種類名称 = "短期介護院" : 短縮名 = Getサービス種類名称 : 超短縮名 = "短院"
            Case "25" : Getサービス種類名称 = "介護予防短期療養" : 短縮名 = "予防短期療養" : If getサービス種類名称オプション = en.Getサービス種類名称_オプション.カレンダー表示名称 Then 短縮名 = Mid(短縮名, 3)
                超短縮名 = "予短老"
            Case "26" : Getサービス種類名称 = "介護予防短期医療" : 短縮名 = "予防短期医療" : If getサービス種類名称オプション = en.Getサービス種類名称_オプション.カレンダー表示名称 Then 短縮名 = Mid(短縮名, 3)
                超短縮名 = "予短医"
            Case "2B" : Getサービス種類名称 = "介護予防短介護院" : 短縮名 = "予防短介護院" : If getサービス種類名称オプション = en.Getサービス種類名称_オプション.カレンダー表示名称 Then 短縮名 = Mid(短縮名, 3)
                超短縮名 = "予短院"
            Case "61" : Getサービス種類名称 = "介護予防訪問介護" : 短縮名 = "予防訪問介護" : If getサービス種類名称オプション = en.Getサービス種類名称_オプション.カレンダー表示名称 Then 短縮名 = Mid(短縮名, 3)
                超短縮名 = "予介護"
            Case "62" : Getサービス種類名称 = "介護予防訪問入浴" : 短縮名 = "予防訪問入浴" : If getサービス種類名称オプション = en.Getサービス種類名称_オプション.カレンダー表示名称 Then 短縮名 = Mid(短縮名, 3)
                超短縮名 = "予入浴"
            Case "63" : Getサービス種類名称 = "介護予防訪問看護" : 短縮名 = "予防訪問看護" : If getサービス種類名称オプション = en.Getサービス種類名称_オプション.カレンダー表示名称 Then 短縮名 = Mid(短縮名, 3)
                超短縮名 = "予看護"
            Case "64" : Getサービス種類名称 = "介護予防訪問リハ" : 短縮名 = "予防訪問リハ" : If getサービス種類名称オプション = en.Getサービス種類名称_オプション.カレンダー表示名称 Then 短縮名 = Mid(短縮名, 3)
                超短縮名 = "予訪リ"
            Case "65" : Getサービス種類名称 = "介護予防通所介護" : 短縮名 = "予防通所介護" : If getサービス種類名称オプション = en.Getサービス種類名称_オプション.カレンダー表示名称 Then 短縮名 = Mid(短縮名, 3)
                超短縮名 = "予通所"
            Case "66" : Getサービス種類名称 = "介護予防通所リハ" : 短縮名 = "予防通所リハ" : If getサービス種類名称オプション = en.Getサービス種類名称_オプション.カレンダー表示名称 Then 短縮名 = Mid(短縮名, 3)
                超短縮名 = "予通リ"
            Case "67" : Getサービス種類名称 = "介護予防用具貸与" : 短縮名 = "予防用具貸与" : If getサービス種類名称オプション = en.Getサービス種類名称_オプション.カレンダー表示名称 Then 短縮名 = Mid(短縮名, 3)
                超短縮名 = "予用具"
            Case "71" : Getサービス種類名称 = "夜間対応型訪問介護" : 短縮名 = "夜間訪問" : 超短縮名 = "夜訪"
            Case "72" : Getサービス種類名称 = "認知症対応型通所介護" : 短縮名 = "認知通所" : 超短縮名 = "認通"
            Case "73" : Getサービス種類名称 = "小規模多機能型居宅介護" : 短縮名 = "小規模多機能" : 超短縮名 = "小多"
                ' Code 73 overrides its calendar name with "小規模多"; the full and very short names
                ' are unaffected.
                If getサービス種類名称オプション = en.Getサービス種類名称_オプション.カレンダー表示名称 Then 短縮名 = "小規模多"
            Case "74" : Getサービス種類名称 = "介護予防認知症対応型通所介護" : 短縮名 = "予防認知通所" : If getサービス種類名称オプション = en.Getサービス種類名称_オプション.カレンダー表示名称 Then 短縮名 = Mid(短縮名, 3)
                超短縮名 = "予認通"
            Case "75" : Getサービス種類名称 = "介護予防小規模多機能型居宅介護" : 短縮名 = "予防小規模" : If getサービス種類名称オプション = en.Getサービス種類名称_オプション.カレンダー表示名称 Then 短縮名 = Mid(短縮名, 3)
                超短縮名 = "予小多"
            Case "31" : Getサービス種類名称 = "居宅療養管理指導" : 短縮名 = "居宅療養" : 超短縮名 = "療養"
            Case "34" : Getサービス種類名称 = "介護予防居宅療養管理指導" : 短縮名 = "予防居宅療養" : If getサービス種類名称オプション = en.Getサービス種類名称_オプション.カレンダー表示名称 Then 短縮名 = Mid(短縮名, 3)
                超短縮名 = "予療養"
            ' GH labels are fixed text, so "38" with 超短縮名 returns "GH短".
            Case "38" : Getサービス種類名称 = "認知症対応型共同生活介護(短期利用)" : 短縮名 = "GH(短期)" : 超短縮名 = "GH短"
            Case "39" : Getサービス種類名称 = "介護予防認知症対応型共同生活介護(短期利用)" : 短縮名 = "予防GH(短期)" : If getサービス種類名称オプション = en.Getサービス種類名称_オプション.カレンダー表示名称 Then 短縮名 = Mid(短縮名, 3)
                超短縮名 = "予GH短"
            Case "99" : Getサービス種類名称 = "保険外" : 短縮名 = Getサービス種類名称 : 超短縮名 = "保険外"
            Case "27" : Getサービス種類名称 = "特定施設(短期)" : 短縮名 = "特定(短期)" : 超短縮名 = "特短"
            Case "28" : Getサービス種類名称 = "地域特定施設(短期)" : 短縮名 = "地特(短期)" : 超短縮名 = "地短"
            Case "76" : Getサービス種類名称 = "定期巡回・随時対応型訪問介護看護" : 短縮名 = "定期巡回・随時" : 超短縮名 = "定期"
                ' The calendar form keeps only "定期巡回", shorter than the default short name
                ' "定期巡回・随時".
                If getサービス種類名称オプション = en.Getサービス種類名称_オプション.カレンダー表示名称 Then 短縮名 = "定期巡回"
            ' Both branches assign identical text, so the flag does not change the result for this
            ' code.
            Case "77" : If is印刷_複合型サービス Then
                    Getサービス種類名称 = "看護小規模" : 短縮名 = "看護小" : 超短縮名 = "看小"
                Else
                    Getサービス種類名称 = "看護小規模" : 短縮名 = "看護小" : 超短縮名 = "看小"
                End If
            Case "68" : Getサービス種類名称 = "小規模多機能(短期利用)" : 短縮名 = "小規模(短期)" : 超短縮名 = "小短"
            Case "69" : Getサービス種類名称 = "予防小規模多機能(短期利用)" : 短縮名 = "予小規模(短期)" : 超短縮名 = "予小短"
            Case "79" : If is印刷_複合型サービス Then
                    Getサービス種類名称 = "看護小規模(短期利用)" : 短縮名 = "看護小(短期)" : 超短縮名 = "看小(短期)"
                Else
                    Getサービス種類名称 = "看護小規模(短期利用)" : 短縮名 = "看護小(短期)" : 超短縮名 = "看小(短期)"
                End If
            Case "78" : Getサービス種類名称 = "地域密着型通所介護" : 短縮名 = "地域通所" : 超短縮名 = "地通"
        End Select


        ' Options are checked in sequence; any enum value not listed here leaves the full name
        ' unchanged.
        If getサービス種類名称オプション = en.Getサービス種類名称_オプション.番号つき Then
            Getサービス種類名称 = iサービス種類 & ":" & Getサービス種類名称
        ElseIf getサービス種類名称オプション = en.Getサービス種類名称_オプション.短縮名 Then
            Getサービス種類名称 = 短縮名
        ElseIf getサービス種類名称オプション = en.Getサービス種類名称_オプション.カレンダー表示名称 Then
            Getサービス種類名称 = 短縮名
        ElseIf getサービス種類名称オプション = en.Getサービス種類名称_オプション.超短縮名 Then
            Getサービス種類名称 = 超短縮名
        End If
    End Function

    ''' <summary>
    ''' Builds the label for a total row per service type. Alphabetic codes are matched as strings
    ''' and numeric ones as integers, with a run of independent Ifs in which the last match wins.
    ''' sisetuKubun23or26 is read only for codes 23 and 26. An unknown code returns "".
    ''' </summary>
    Public Shared Function Get合計サービス種類名称(ByVal iサービス種類 As String,
                                         sisetuKubun23or26 As String,
                                         Optional is印刷_複合型サービス As Boolean = True) As String


        ' 訪問型サービス
        ' 通所型サービス
        Get合計サービス種類名称 = ""

        ' Truncation to two characters matches Getサービス種類名称, so full service codes can be passed
        ' directly.
        iサービス種類 = Mid(iサービス種類, 1, 2)
        ' The integer form is used by the numeric checks below, letting "11" and other numeric
        ' codes be compared without string formatting.
        Dim syurui As Integer = FCLib.fc.ToInt(iサービス種類, False)

        ' Codes containing letters are compared as strings because they cannot be read as a
        ' number.
        If "A1" = iサービス種類 Then Get合計サービス種類名称 = "訪問型サービス（みなし）合計"
        If "A2" = iサービス種類 Then Get合計サービス種類名称 = "訪問型サービス（独自）合計"
        If "A3" = iサービス種類 Then Get合計サービス種類名称 = "訪問型サービス（独自／定率）合計"
        If "A4" = iサービス種類 Then Get合計サービス種類名称 = "訪問型サービス（独自／定額）合計"

        If "A5" = iサービス種類 Then Get合計サービス種類名称 = "通所型サービス（みなし）合計"
        If "A6" = iサービス種類 Then Get合計サービス種類名称 = "通所型サービス（独自）合計"
        If "A7" = iサービス種類 Then Get合計サービス種類名称 = "通所型サービス（独自／定率）合計"
        If "A8" = iサービス種類 Then Get合計サービス種類名称 = "通所型サービス（独自／定額）合計"

        ' These alphabetic codes use full-width parentheses in their labels, as do the 22, 23, 25
        ' and 26 labels.
        If "2A" = iサービス種類 Then Get合計サービス種類名称 = "短期入所療養介護（介護医療院）合計"
        If "2B" = iサービス種類 Then Get合計サービス種類名称 = "介護予防短期入所療養介護（介護医療院）合計"

        If 11 = syurui Then Get合計サービス種類名称 = "訪問介護合計"
        If 12 = syurui Then Get合計サービス種類名称 = "訪問入浴介護合計"
        If 13 = syurui Then Get合計サービス種類名称 = "訪問看護合計"
        If 14 = syurui Then Get合計サービス種類名称 = "訪問リハビリテーション合計"
        If 15 = syurui Then Get合計サービス種類名称 = "通所介護合計"
        If 16 = syurui Then Get合計サービス種類名称 = "通所リハビリテーション合計"
        If 17 = syurui Then Get合計サービス種類名称 = "福祉用具貸与合計"
        If 21 = syurui Then Get合計サービス種類名称 = "短期入所生活介護合計"
        If 22 = syurui Then Get合計サービス種類名称 = "短期入所療養介護（介護老人保健施設）合計"
        Dim s23or26 As String
        ' Code 23 needs the facility category to name the total row, so the first character of
        ' sisetuKubun23or26 selects the type text. Example: "6..." gives "短期入所療養介護（ユニット型病院療養型）合計".
        If 23 = syurui Then
            s23or26 = ""
            ' Any other first character, including an empty string, leaves the type empty, giving
            ' "短期入所療養介護（）合計".
            Select Case Mid(sisetuKubun23or26, 1, 1)
                Case "1"
                    s23or26 = "病院療養型"
                Case "2"
                    s23or26 = "診療所療養型"
                Case "3"
                    s23or26 = "認知症疾患型"
                Case "4"
                    s23or26 = "基準適合診療所型"
                Case "6"
                    s23or26 = "ユニット型病院療養型"
                Case "7"
                    s23or26 = "ユニット型診療所療養型"
                Case "8"
                    s23or26 = "ユニット型認知症疾患型"
                Case "A"
                    s23or26 = "病院経過型"
                Case "B"
                    s23or26 = "認知症経過型"
                Case "C"
                    s23or26 = "ユニット型病院経過型"
            End Select
            Get合計サービス種類名称 = "短期入所療養介護（" & s23or26 & "）合計"
        End If

        If 24 = syurui Then Get合計サービス種類名称 = "介護予防短期入所生活介護合計"
        If 25 = syurui Then Get合計サービス種類名称 = "介護予防短期入所療養介護（介護老人保健施設）合計"
        Dim s25or28 As String

        ' The preventive counterpart of code 23, using the same category table and the same
        ' first-character rule.
        If 26 = syurui Then
            s25or28 = ""
            Select Case Mid(sisetuKubun23or26, 1, 1)
                Case "1"
                    s25or28 = "病院療養型"
                Case "2"
                    s25or28 = "診療所療養型"
                Case "3"
                    s25or28 = "認知症疾患型"
                Case "4"
                    s25or28 = "基準適合診療所型"
                Case "6"
                    s25or28 = "ユニット型病院療養型"
                Case "7"
                    s25or28 = "ユニット型診療所療養型"
                Case "8"
                    s25or28 = "ユニット型認知症疾患型"
                Case "A"
                    s25or28 = "病院経過型"
                Case "B"
                    s25or28 = "認知症経過型"
                Case "C"
                    s25or28 = "ユニット型病院経過型"
            End Select
            ' The "介護予防" prefix is the only difference from the code-23 label, e.g. "A" gives
            ' "介護予防短期入所療養介護（病院経過型）合計".
            Get合計サービス種類名称 = "介護予防短期入所療養介護（" & s25or28 & "）合計"
        End If

        ' Codes 32, 33, 35, 37 and 51 have total labels here but no case in Getサービス種類名称, which
        ' returns "" for them.
        If 32 = syurui Then Get合計サービス種類名称 = "認知症共同生活合計"
        If 33 = syurui Then Get合計サービス種類名称 = "特定施設合計"
        If 35 = syurui Then Get合計サービス種類名称 = "介護予防特定施設入居者生活介護合計"
        If 37 = syurui Then Get合計サービス種類名称 = "介護予防認知症対応型共同生活介護合計"
        If 51 = syurui Then Get合計サービス種類名称 = "介護老人福祉施設合計"

        If 61 = syurui Then Get合計サービス種類名称 = "介護予防訪問介護合計"
        If 62 = syurui Then Get合計サービス種類名称 = "介護予防訪問入浴介護合計"
        If 63 = syurui Then Get合計サービス種類名称 = "介護予防訪問看護合計"
        If 64 = syurui Then Get合計サービス種類名称 = "介護予防訪問リハビリテーション合計"
        If 65 = syurui Then Get合計サービス種類名称 = "介護予防通所介護合計"
        If 66 = syurui Then Get合計サービス種類名称 = "介護予防通所リハビリテーション合計"
        If 67 = syurui Then Get合計サービス種類名称 = "介護予防福祉用具貸与合計"
        If 71 = syurui Then Get合計サービス種類名称 = "夜間対応型訪問介護合計"
        If 72 = syurui Then Get合計サービス種類名称 = "認知症対応型通所介護合計"
        If 74 = syurui Then Get合計サービス種類名称 = "介護予防認知症対応型通所介護合計"
        If 73 = syurui Then Get合計サービス種類名称 = "小規模多機能型居宅介護合計"
        If 75 = syurui Then Get合計サービス種類名称 = "介護予防小規模多機能型居宅介護合計"
        If 31 = syurui Then Get合計サービス種類名称 = "居宅療養管理指導合計"
        If 34 = syurui Then Get合計サービス種類名称 = "介護予防居宅療養管理指導合計"
        If 38 = syurui Then Get合計サービス種類名称 = "認知症対応型共同生活介護(短期利用)合計"
        If 39 = syurui Then Get合計サービス種類名称 = "介護予防認知症対応型共同生活介護(短期利用)合計"
        If 27 = syurui Then Get合計サービス種類名称 = "特定施設入居者生活介護(短期利用)合計"
        If 28 = syurui Then Get合計サービス種類名称 = "地域密着型特定施設(短期利用)合計"
        If 76 = syurui Then Get合計サービス種類名称 = "定期巡回・随時対応型訪問介護看護合計"
        If 77 = syurui Then
            If is印刷_複合型サービス Then
                Get合計サービス種類名称 = "看護小規模多機能(短期利用以外)合計"
            Else
                Get合計サービス種類名称 = "看護小規模多機能(短期利用以外)合計"
            End If
        End If
        If 79 = syurui Then
            If is印刷_複合型サービス Then
                Get合計サービス種類名称 = "看護小規模(短期利用)合計"
            Else
                Get合計サービス種類名称 = "看護小規模(短期利用)合計"
            End If
        End If
        If 68 = syurui Then Get合計サービス種類名称 = "小規模多機能型居宅介護(短期利用)合計"
        If 69 = syurui Then Get合計サービス種類名称 = "介護予防小規模多機能(短期利用)合計"
        If 78 = syurui Then Get合計サービス種類名称 = "地域密着型通所介護合計"
        ' Code 99 is last in sequence, but since each If tests a distinct value, the order of
        ' these checks does not affect the result.
        If 99 = syurui Then Get合計サービス種類名称 = "保険外サービス合計"

    End Function
    Public Shared Function Getサービスコードから要介護度の取得(ByVal iサービス種類 As Integer, ByVal iサービスコード As String) As String
        Getサービスコードから要介護度の取得 = ""


    End Function

    ''' <summary>
    ''' Formats the number as two digits before delegating, so 5 becomes "05" and 61 stays "61",
    ''' matching the string codes used by the string overload.
    ''' </summary>
    Public Shared Function Is予防サービス種類(ByVal syurui As Integer) As Boolean
        Return Is予防サービス種類(Format(syurui, "00"))
    End Function

    ''' <summary>
    ''' Returns True for codes in the "A" series or where Is予防サービス_事業以外 accepts the code, and
    ''' otherwise returns False.
    ''' </summary>
    Public Shared Function Is予防サービス種類(ByVal iサービス種類 As String) As Boolean
        ' Truncation lets a full service code be passed in; only the type prefix is examined.
        iサービス種類 = Mid(iサービス種類, 1, 2)
        ' Every "A"-series code (A1 to A8, AF) counts as preventive without further lookup.
        If "A" = Mid(iサービス種類, 1, 1) Then Return True
        ' Numeric and other non-"A" codes are judged entirely by Is予防サービス_事業以外, which receives the
        ' already truncated two-character code.
        If Is予防サービス_事業以外(iサービス種類) Then Return True
        Return False
    End Function

End Class
