' Fills the service-code fields of c月間スケジュール77_複合型サービス and c月間スケジュール79_看護小規模多機能_短期利用 from the
' care-insurance master list that Get介護保険マスタ returns for service kinds "77" and "79". Each routine
' finds the first master entry whose text contains 加算 or 減算, then assigns the first four
' characters of each following entry to one field, strictly in order. The mapping is purely
' positional, so the order of assignments must match the order of entries in the master list
' exactly. The _H2903 fields are not read from the list; they are copied from other fields that
' have already been filled.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module Ver4対応_サービスコード

    ''' <summary>
    ''' Reads kind "77" in two positional blocks: 61 monthly codes from the first adjustment entry
    ''' onward, then 31 日割 codes from the next adjustment entry found after them. One shared index i
    ''' walks both blocks.
    ''' </summary>
    Public Sub InitServiceCodeTable_77()    '20210220

        Dim tmpArray() As String

        Dim i As Integer

        ' Each element is treated as one master entry whose first four characters are the service
        ' code stored below.
        tmpArray = Get介護保険マスタ(#12/31/2099#, "77")

        '共通ベース

        For i = 0 To tmpArray.Length - 1
            ' InStr returns a 1-based position, or 0 when the text is absent, so the loop stops at
            ' the first entry naming an adjustment. If no entry matches, i ends equal to
            ' tmpArray.Length and the read on the next line goes past the array.
            If InStr(tmpArray(i), "加算") > 0 OrElse InStr(tmpArray(i), "減算") > 0 Then Exit For
        Next

        ' Example: if the first match is at index 10, this field takes entry 10, the 看護体制減算 fields
        ' take 11 to 15, and so on. After the last 市町村独自加算 assignment, i is 71. Mid returns the
        ' whole string when an entry is shorter than four characters.
        c月間スケジュール77_複合型サービス.Code中山間地域利用者加算 = Mid(tmpArray(i), 1, 4) : i += 1

        ' Each `i += 1` moves to the next entry, so inserting, removing or reordering any of these
        ' lines shifts every later field onto the wrong code.
        c月間スケジュール77_複合型サービス.Code看護体制減算１ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code看護体制減算２ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code看護体制減算３ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code看護体制減算４ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code看護体制減算５ = Mid(tmpArray(i), 1, 4) : i += 1

        c月間スケジュール77_複合型サービス.Code医療訪問看護減算１ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code医療訪問看護減算２ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code医療訪問看護減算３ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code医療訪問看護減算４ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code医療訪問看護減算５ = Mid(tmpArray(i), 1, 4) : i += 1

        c月間スケジュール77_複合型サービス.Code訪問看護特別指示減算１ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code訪問看護特別指示減算２ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code訪問看護特別指示減算３ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code訪問看護特別指示減算４ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code訪問看護特別指示減算５ = Mid(tmpArray(i), 1, 4) : i += 1

        c月間スケジュール77_複合型サービス.Code初期加算 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code認知症加算Ⅰ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code認知症加算Ⅱ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code若年性認知症利用者受入加算 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code栄養スクリーニング加算 = Mid(tmpArray(i), 1, 4) : i += 1

        c月間スケジュール77_複合型サービス.Code退院時共同指導加算 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code緊急時訪問看護加算 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code特別管理加算Ⅰ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code特別管理加算Ⅱ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Codeターミナルケア加算 = Mid(tmpArray(i), 1, 4) : i += 1

        c月間スケジュール77_複合型サービス.Code看護体制強化加算Ⅰ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code看護体制強化加算Ⅱ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code訪問体制強化加算 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code総合マネジメント体制強化加算 = Mid(tmpArray(i), 1, 4) : i += 1

        c月間スケジュール77_複合型サービス.Codeサービス提供体制加算Ⅰイ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Codeサービス提供体制加算Ⅰロ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Codeサービス提供体制加算Ⅱ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Codeサービス提供体制加算Ⅲ = Mid(tmpArray(i), 1, 4) : i += 1

        c月間スケジュール77_複合型サービス.Code処遇改善加算Ⅰ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code処遇改善加算Ⅱ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code処遇改善加算Ⅲ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code処遇改善加算Ⅳ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code処遇改善加算Ⅴ = Mid(tmpArray(i), 1, 4) : i += 1

        ' These four lines copy from levels Ⅱ to Ⅴ, one level up, and do not advance i. The next
        ' read therefore continues at the entry after 処遇改善加算Ⅴ.
        c月間スケジュール77_複合型サービス.Code処遇改善加算Ⅰ_H2903 = c月間スケジュール77_複合型サービス.Code処遇改善加算Ⅱ
        c月間スケジュール77_複合型サービス.Code処遇改善加算Ⅱ_H2903 = c月間スケジュール77_複合型サービス.Code処遇改善加算Ⅲ
        c月間スケジュール77_複合型サービス.Code処遇改善加算Ⅲ_H2903 = c月間スケジュール77_複合型サービス.Code処遇改善加算Ⅳ
        c月間スケジュール77_複合型サービス.Code処遇改善加算Ⅳ_H2903 = c月間スケジュール77_複合型サービス.Code処遇改善加算Ⅴ

        c月間スケジュール77_複合型サービス.Code特定処遇改善加算Ⅰ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code特定処遇改善加算Ⅱ = Mid(tmpArray(i), 1, 4) : i += 1

        ' The twenty 市町村独自加算 entries close the monthly block. Together with the 41 entries before
        ' them, the block consumes 61 entries in total.
        c月間スケジュール77_複合型サービス.Code市町村独自加算１ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算２ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算３ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算４ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算５ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算６ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算７ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算８ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算９ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算１０ = Mid(tmpArray(i), 1, 4) : i += 1

        c月間スケジュール77_複合型サービス.Code市町村独自加算１１ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算１２ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算１３ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算１４ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算１５ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算１６ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算１７ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算１８ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算１９ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算２０ = Mid(tmpArray(i), 1, 4) : i += 1

        ' The scan resumes from the current i rather than from 0. Entries between the monthly
        ' block and the next one containing 加算 or 減算 are skipped. If entry i already matches,
        ' nothing is skipped. The same no-match rule as the first scan applies here.
        For i = i To tmpArray.Length - 1
            If InStr(tmpArray(i), "加算") > 0 OrElse InStr(tmpArray(i), "減算") > 0 Then Exit For
        Next

        ' The 日割 block holds 1 + 5 + 5 + 20 = 31 entries in this fixed order. It has no 特別指示, 初期
        ' or 処遇改善 counterparts.
        c月間スケジュール77_複合型サービス.Code中山間地域利用者加算日割 = Mid(tmpArray(i), 1, 4) : i += 1

        c月間スケジュール77_複合型サービス.Code看護体制減算１日割 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code看護体制減算２日割 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code看護体制減算３日割 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code看護体制減算４日割 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code看護体制減算５日割 = Mid(tmpArray(i), 1, 4) : i += 1

        c月間スケジュール77_複合型サービス.Code医療訪問看護減算１日割 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code医療訪問看護減算２日割 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code医療訪問看護減算３日割 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code医療訪問看護減算４日割 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code医療訪問看護減算５日割 = Mid(tmpArray(i), 1, 4) : i += 1

        ' The 日割 block has no 訪問看護特別指示減算 codes, so the 市町村独自加算 daily codes follow directly after
        ' 医療訪問看護減算５日割.
        c月間スケジュール77_複合型サービス.Code市町村独自加算１日割 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算２日割 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算３日割 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算４日割 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算５日割 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算６日割 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算７日割 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算８日割 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算９日割 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算１０日割 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算１１日割 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算１２日割 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算１３日割 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算１４日割 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算１５日割 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算１６日割 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算１７日割 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算１８日割 = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール77_複合型サービス.Code市町村独自加算１９日割 = Mid(tmpArray(i), 1, 4) : i += 1
        ' The final increment leaves i one past the last entry used. Nothing reads it afterwards.
        c月間スケジュール77_複合型サービス.Code市町村独自加算２０日割 = Mid(tmpArray(i), 1, 4) : i += 1

    End Sub

    ''' <summary>
    ''' Same positional scheme as InitServiceCodeTable_77, but for kind "79" and with one block
    ''' only. That block holds 4 サービス提供体制, 5 処遇改善 and 2 特定処遇改善 entries, 11 in all, starting at the
    ''' first entry that contains 加算 or 減算.
    ''' </summary>
    Public Sub InitServiceCodeTable_79()    '20210220

        Dim tmpArray() As String

        Dim i As Integer

        ' Each call reloads the list and overwrites every field assigned below.
        tmpArray = Get介護保険マスタ(#12/31/2099#, "79")

        '共通ベース

        For i = 0 To tmpArray.Length - 1
            If InStr(tmpArray(i), "加算") > 0 OrElse InStr(tmpArray(i), "減算") > 0 Then Exit For
        Next

        ' The 79 table starts directly at the サービス提供体制 codes. It has no 中山間, 減算 or 市町村独自加算 entries
        ' before or after them.
        c月間スケジュール79_看護小規模多機能_短期利用.Codeサービス提供体制加算Ⅰイ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール79_看護小規模多機能_短期利用.Codeサービス提供体制加算Ⅰロ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール79_看護小規模多機能_短期利用.Codeサービス提供体制加算Ⅱ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール79_看護小規模多機能_短期利用.Codeサービス提供体制加算Ⅲ = Mid(tmpArray(i), 1, 4) : i += 1

        c月間スケジュール79_看護小規模多機能_短期利用.Code処遇改善加算Ⅰ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール79_看護小規模多機能_短期利用.Code処遇改善加算Ⅱ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール79_看護小規模多機能_短期利用.Code処遇改善加算Ⅲ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール79_看護小規模多機能_短期利用.Code処遇改善加算Ⅳ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール79_看護小規模多機能_短期利用.Code処遇改善加算Ⅴ = Mid(tmpArray(i), 1, 4) : i += 1

        c月間スケジュール79_看護小規模多機能_短期利用.Code処遇改善加算Ⅰ_H2903 = c月間スケジュール79_看護小規模多機能_短期利用.Code処遇改善加算Ⅱ
        c月間スケジュール79_看護小規模多機能_短期利用.Code処遇改善加算Ⅱ_H2903 = c月間スケジュール79_看護小規模多機能_短期利用.Code処遇改善加算Ⅲ
        c月間スケジュール79_看護小規模多機能_短期利用.Code処遇改善加算Ⅲ_H2903 = c月間スケジュール79_看護小規模多機能_短期利用.Code処遇改善加算Ⅳ
        c月間スケジュール79_看護小規模多機能_短期利用.Code処遇改善加算Ⅳ_H2903 = c月間スケジュール79_看護小規模多機能_短期利用.Code処遇改善加算Ⅴ

        ' These are the 10th and 11th entries after the first adjustment entry, because the _H2903
        ' copies consume no entries.
        c月間スケジュール79_看護小規模多機能_短期利用.Code特定処遇改善加算Ⅰ = Mid(tmpArray(i), 1, 4) : i += 1
        c月間スケジュール79_看護小規模多機能_短期利用.Code特定処遇改善加算Ⅱ = Mid(tmpArray(i), 1, 4) : i += 1

    End Sub


End Module
