' Reads the service-code master rows for kind "23" and copies the four-character code at the start
' of selected rows into fields of c月間スケジュール23_短期医療. One string array is walked with a single
' shared index i. A scan moves i to the next row whose text contains 加算 or 減算, then a fixed run of
' consecutive rows is read, each assignment advancing i. This repeats for three groups, named by
' the field prefixes 病院療養, 診療所 and 認知症. Which field receives which code depends only on the row
' order the master returns, so that order must match the assignment sequence exactly.
Option Strict Off
Option Explicit On

Partial Module Ver4対応_サービスコード

    Public Sub InitServiceCodeTable_23()

        Dim TmpArray() As String


        ' Each element is expected to begin with a four-character code followed by text that may
        ' contain 加算 or 減算; the date and kind arguments are fixed here.
        TmpArray = Get介護保険マスタ(#2099/12/31#, "23")

        '短期入所療養介護
        Dim i As Integer

        ' Leaves i on the first row containing 加算 or 減算, skipping every row before it; the reads
        ' below rely on such a row existing.
        For i = 0 To TmpArray.Length - 1
            If 0 < InStr(TmpArray(i), "加算", ) OrElse
                0 < InStr(TmpArray(i), "減算", ) Then

                Exit For
            End If
        Next

        ' Mid(..., 1, 4) keeps only the first four characters, and the trailing i += 1 on every
        ' statement makes these 25 lines consume 25 consecutive rows starting at the matched one.
        c月間スケジュール23_短期医療.Code病院療養_療養環境減算 = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code病院療養_医師配置減算 = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code病院療養_夜間勤務等看護加算Ⅰ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code病院療養_夜間勤務等看護加算Ⅱ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code病院療養_夜間勤務等看護加算Ⅲ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code病院療養_夜間勤務等看護加算Ⅳ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code病院療養_認知症緊急対応加算 = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code病院療養_緊急短期入所受入加算 = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code病院療養_若年性認知症受入加算１ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code病院療養_若年性認知症受入加算２ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code病院療養_送迎加算 = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code病院療養_療養食加算 = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code病院療養_認知症専門ケア加算Ⅰ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code病院療養_認知症専門ケア加算Ⅱ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code病院療養_サービス提供体制加算Ⅰイ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code病院療養_サービス提供体制加算Ⅰロ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code病院療養_サービス提供体制加算Ⅱ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code病院療養_サービス提供体制加算Ⅲ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code病院療養_処遇改善加算Ⅰ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code病院療養_処遇改善加算Ⅱ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code病院療養_処遇改善加算Ⅲ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code病院療養_処遇改善加算Ⅳ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code病院療養_処遇改善加算Ⅴ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code病院療養_特定処遇改善加算Ⅰ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code病院療養_特定処遇改善加算Ⅱ = Mid(TmpArray(i), 1, 4) : i += 1
        ' "For i = i" resumes at the row just after the last one read; if that row already
        ' contains 加算 or 減算 the loop exits at once, otherwise rows without either word are
        ' skipped. For example, if rows 30 to 32 lack both words and row 33 contains 減算, the 診療所
        ' group starts at row 33.
        For i = i To TmpArray.Length - 1
            If 0 < InStr(TmpArray(i), "加算", ) OrElse
                0 < InStr(TmpArray(i), "減算", ) Then

                Exit For
            End If
        Next

        ' These 21 statements read the 診療所 group from consecutive rows, in the same way as the
        ' first group.
        c月間スケジュール23_短期医療.Code診療所_設備基準減算 = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code診療所_食事体制減算 = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code診療所_認知症緊急対応加算 = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code診療所_緊急短期入所受入加算 = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code診療所_若年性認知症受入加算１ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code診療所_若年性認知症受入加算２ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code診療所_送迎加算 = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code診療所_療養食加算 = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code診療所_認知症専門ケア加算Ⅰ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code診療所_認知症専門ケア加算Ⅱ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code診療所_サービス提供体制加算Ⅰイ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code診療所_サービス提供体制加算Ⅰロ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code診療所_サービス提供体制加算Ⅱ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code診療所_サービス提供体制加算Ⅲ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code診療所_処遇改善加算Ⅰ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code診療所_処遇改善加算Ⅱ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code診療所_処遇改善加算Ⅲ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code診療所_処遇改善加算Ⅳ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code診療所_処遇改善加算Ⅴ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code診療所_特定処遇改善加算Ⅰ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code診療所_特定処遇改善加算Ⅱ = Mid(TmpArray(i), 1, 4) : i += 1
        ' Same scan again, positioning i at the first adjustment row of the last group.
        For i = i To TmpArray.Length - 1
            If 0 < InStr(TmpArray(i), "加算", ) OrElse
                0 < InStr(TmpArray(i), "減算", ) Then

                Exit For
            End If
        Next
        ' The final 14 rows are read for the 認知症 group; i is left one past the last row read and
        ' is not used afterwards.
        c月間スケジュール23_短期医療.Code認知症_緊急短期入所受入加算 = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code認知症_送迎加算 = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code認知症_療養食加算 = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code認知症_サービス提供体制加算Ⅰイ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code認知症_サービス提供体制加算Ⅰロ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code認知症_サービス提供体制加算Ⅱ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code認知症_サービス提供体制加算Ⅲ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code認知症_処遇改善加算Ⅰ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code認知症_処遇改善加算Ⅱ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code認知症_処遇改善加算Ⅲ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code認知症_処遇改善加算Ⅳ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code認知症_処遇改善加算Ⅴ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code認知症_特定処遇改善加算Ⅰ = Mid(TmpArray(i), 1, 4) : i += 1
        c月間スケジュール23_短期医療.Code認知症_特定処遇改善加算Ⅱ = Mid(TmpArray(i), 1, 4) : i += 1


    End Sub


End Module
