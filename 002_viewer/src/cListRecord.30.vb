' Builds the print cells for the billing-amount summary block (請求額集計欄) of several claim forms and
' appends them to pDataList. The method first picks row labels and four parallel value arrays from
' ydKihon._交換情報識別番号. Insurance values come from the aggregate record, and public-fund values come
' from the fund selected by 公費識別フラグ. It then lays out an outer frame with a vertical title, a
' header row, and, for each label row, a label cell followed by digit boxes for the insurance
' column, the public-fund column and, for some form codes, two extra 出来高医療費 columns. Each cell is
' placed by CellCopy relative to an earlier cell, so the order of calls fixes the geometry.
' endOfTop is read as the bottom of the preceding block and rewritten to this block's bottom plus
' 10.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic


Partial Public Class cListRecord
    ''' <summary>
    ''' Rows run from 1 to maxLebelArraryIndex; index 0 of sLabel and of every data array is never
    ''' filled. pDataList only grows. endOfTop is both an input (the top reference) and an output
    ''' (the new bottom).
    ''' </summary>
    Private Sub Print様式3_4_5_6_8_9_請求額集計欄(ByRef pDataList As System.Collections.Generic.List(Of c印刷_Cell), ByRef columnList() As Short, ByVal ydKihon As cRecord, ByVal ydSyukei As cRecord,
                                                  ByVal ydTokutei() As cRecord, ByRef endOfTop As Integer)
        Dim i As Integer, k As Integer, targetCell As c印刷_Cell
        Dim lColor As Long
        Dim sLabel(0) As String, maxLebelArraryIndex As Integer
        lColor = VB.RGB(212, 212, 212)
        Dim iColumn As Short
        Dim iTopY As Integer
        Dim pTmpCell As c印刷_Cell
        Dim pTopCell As c印刷_Cell
        Dim pLeftTopCell As c印刷_Cell
        Dim pLeftCell As c印刷_Cell

        ' iData is the insurance column and iData_公費 the public-fund column, both indexed like
        ' sLabel. The two 出来高医療費 arrays feed the extra columns drawn for some form codes.
        Dim iData() As Integer
        Dim iData_公費() As Integer
        Dim iData_保険分出来高医療費() As Integer
        Dim iData_公費_保険分出来高医療費() As Integer
        Dim sBodyFormat As String
        Dim N2 As Integer

        Dim iTopN As Integer
        Dim iTopHeightR As Short
        Dim iLeftWidthR As Short
        Dim iBodyR As Short
        Dim sBuff As String
        Dim sBuffArray() As String
        Dim iTmpIndex As Integer
        ' When True, the digits of the main public-fund column are left blank. It also clears
        ' sLabel_給付率Exists2 for the extra public column.
        Dim sLabel_給付率Exists As Boolean
        Dim sLabel_給付率Exists1 As Boolean
        Dim sLabel_給付率Exists2 As Boolean
        ' Holds the value converted into digit boxes for the extra 出来高医療費 columns; on continuation
        ' pages it is forced to 0 only in the rate row.
        Dim iKoufuColLimit As Integer
        ' These defaults keep every array allocated when the code matches no case. An unmatched
        ' code then leaves one row whose label is Nothing and whose values are all zero.
        ReDim sLabel(1)
        ReDim iData(1)
        ReDim iData_公費(1)
        ReDim iData_保険分出来高医療費(1)
        ReDim iData_公費_保険分出来高医療費(1)
        maxLebelArraryIndex = 1

        ' Each case sets the labels, the insurance values, the public-fund values and
        ' maxLebelArraryIndex together. A row index k must mean the same item in all of them.
        Select Case ydKihon._交換情報識別番号
            Case "7171", "7172"
                ReDim sLabel(5)
                sLabel(1) = "①単位数合計"
                sLabel(2) = "②単位数単価"
                sLabel(3) = "③給付率"
                sLabel(4) = "④請求額（円）"
                sLabel(5) = "⑤利用者負担額（円）"
                ReDim iData(5)
                iData(1) = ydSyukei.保険_単位数合計
                iData(2) = ydSyukei.保険_単位数単価
                iData(3) = ydKihon.保険給付率
                iData(4) = ydSyukei.保険_請求額
                iData(5) = ydSyukei.保険_利用者負担額

                ' Only 公費識別フラグ 1, 2 or 3 fills the public column; any other flag leaves it all
                ' zero. The unit-price slot (2) is never filled, so it stays 0.
                ReDim iData_公費(5)
                Select Case ydKihon.公費識別フラグ
                    Case 1
                        iData_公費(1) = ydSyukei.公費1_単位数合計
                        iData_公費(3) = ydKihon.公費1給付率
                        iData_公費(4) = ydSyukei.公費1_請求額
                        iData_公費(5) = ydSyukei.公費1_本人負担額
                    Case 2
                        iData_公費(1) = ydSyukei.公費2_単位数合計
                        iData_公費(3) = ydKihon.公費2給付率
                        iData_公費(4) = ydSyukei.公費2_請求額
                        iData_公費(5) = ydSyukei.公費2_本人負担額
                    Case 3
                        iData_公費(1) = ydSyukei.公費3_単位数合計
                        iData_公費(3) = ydKihon.公費3給付率
                        iData_公費(4) = ydSyukei.公費3_請求額
                        iData_公費(5) = ydSyukei.公費3_本人負担額
                End Select

                maxLebelArraryIndex = 5
            Case "7173", "7174"
                ' Is平成24年以降 adds the row ③外部利用型外単位数, giving 8 rows instead of 7. Every later item
                ' shifts down one index, e.g. 給付率 moves from 5 to 6.
                If Is平成24年以降(ydKihon._サービス提供年月) Then
                    ReDim sLabel(8)
                    sLabel(1) = "①外部利用型給付上限単位数"
                    sLabel(2) = "②外部利用型上限管理対象単位数"
                    sLabel(3) = "③外部利用型外単位数"
                    sLabel(4) = "④単位数合計"
                    sLabel(5) = "⑤単位数単価"
                    sLabel(6) = "⑥給付率"
                    sLabel(7) = "⑦請求額（円）"
                    sLabel(8) = "⑧利用者負担額（円）"
                    ReDim iData(8)
                    iData(1) = ydSyukei.計画単位数_OR_外部利用型給付上限単位数
                    iData(2) = ydSyukei.限度額管理対象単位数_OR_外部利用型上限管理対象単位数
                    iData(3) = ydSyukei.限度額管理対象外単位数_OR_外部利用型外単位数
                    iData(4) = ydSyukei.保険_単位数合計
                    iData(5) = ydSyukei.保険_単位数単価
                    iData(6) = ydKihon.保険給付率
                    iData(7) = ydSyukei.保険_請求額
                    iData(8) = ydSyukei.保険_利用者負担額

                    ReDim iData_公費(8)
                    Select Case ydKihon.公費識別フラグ
                        Case 1
                            iData_公費(4) = ydSyukei.公費1_単位数合計
                            iData_公費(6) = ydKihon.公費1給付率
                            iData_公費(7) = ydSyukei.公費1_請求額
                            iData_公費(8) = ydSyukei.公費1_本人負担額
                        Case 2
                            iData_公費(4) = ydSyukei.公費2_単位数合計
                            iData_公費(6) = ydKihon.公費2給付率
                            iData_公費(7) = ydSyukei.公費2_請求額
                            iData_公費(8) = ydSyukei.公費2_本人負担額
                        Case 3
                            iData_公費(4) = ydSyukei.公費3_単位数合計
                            iData_公費(6) = ydKihon.公費3給付率
                            iData_公費(7) = ydSyukei.公費3_請求額
                            iData_公費(8) = ydSyukei.公費3_本人負担額
                    End Select

                    maxLebelArraryIndex = 8
                Else
                    ReDim sLabel(7)
                    sLabel(1) = "①外部利用型給付上限単位数"
                    sLabel(2) = "②外部利用型上限管理対象単位数"
                    sLabel(3) = "③単位数合計"
                    sLabel(4) = "④単位数単価"
                    sLabel(5) = "⑤給付率"
                    sLabel(6) = "⑥請求額（円）"
                    sLabel(7) = "⑦利用者負担額（円）"
                    ReDim iData(7)
                    iData(1) = ydSyukei.計画単位数_OR_外部利用型給付上限単位数
                    iData(2) = ydSyukei.限度額管理対象単位数_OR_外部利用型上限管理対象単位数
                    iData(3) = ydSyukei.保険_単位数合計
                    iData(4) = ydSyukei.保険_単位数単価
                    iData(5) = ydKihon.保険給付率
                    iData(6) = ydSyukei.保険_請求額
                    iData(7) = ydSyukei.保険_利用者負担額

                    ReDim iData_公費(7)
                    Select Case ydKihon.公費識別フラグ
                        Case 1
                            iData_公費(3) = ydSyukei.公費1_単位数合計
                            iData_公費(5) = ydKihon.公費1給付率
                            iData_公費(6) = ydSyukei.公費1_請求額
                            iData_公費(7) = ydSyukei.公費1_本人負担額
                        Case 2
                            iData_公費(3) = ydSyukei.公費2_単位数合計
                            iData_公費(5) = ydKihon.公費2給付率
                            iData_公費(6) = ydSyukei.公費2_請求額
                            iData_公費(7) = ydSyukei.公費2_本人負担額
                        Case 3
                            iData_公費(3) = ydSyukei.公費3_単位数合計
                            iData_公費(5) = ydKihon.公費3給付率
                            iData_公費(6) = ydSyukei.公費3_請求額
                            iData_公費(7) = ydSyukei.公費3_本人負担額
                    End Select

                    maxLebelArraryIndex = 7

                End If
            ' All codes in this group share one data mapping; their labels differ only in rows ④
            ' and ⑤ (単位数 versus 点数・単位数 wording).
            Case "7143", "7144", "7155", "7156", "7157", "7158", "7175", "7176", "7177"
                ReDim sLabel(8)
                Select Case ydKihon._交換情報識別番号
                    Case "7143", "7144", "7175", "7176", "7177"
                        sLabel(1) = "①計画単位数"
                        sLabel(2) = "②限度額管理対象単位数"
                        sLabel(3) = "③限度額管理対象外単位数"
                        sLabel(4) = "④給付単位数"

                        sLabel(5) = "⑤単位数単価"

                        sLabel(6) = "⑥給付率"
                        sLabel(7) = "⑦請求額（円）"
                        sLabel(8) = "⑧利用者負担額（円）"

                    Case "7155", "7156", "7157", "7158"
                        sLabel(1) = "①計画単位数"
                        sLabel(2) = "②限度額管理対象単位数"
                        sLabel(3) = "③限度額管理対象外単位数"
                        sLabel(4) = "④給付点数・単位数"

                        sLabel(5) = "⑤点数・単位数単価"

                        sLabel(6) = "⑥給付率"
                        sLabel(7) = "⑦請求額（円）"
                        sLabel(8) = "⑧利用者負担額（円）"

                End Select

                ReDim iData(8)

                iData(1) = ydSyukei.計画単位数_OR_外部利用型給付上限単位数
                iData(2) = ydSyukei.限度額管理対象単位数_OR_外部利用型上限管理対象単位数
                iData(3) = ydSyukei.限度額管理対象外単位数_OR_外部利用型外単位数

                ' Row ④ here takes 給付単位, not 保険_単位数合計 as the other groups do.
                iData(4) = ydSyukei.給付単位

                iData(5) = ydSyukei.保険_単位数単価

                iData(6) = ydKihon.保険給付率
                iData(7) = ydSyukei.保険_請求額
                iData(8) = ydSyukei.保険_利用者負担額

                ' This array is sized to UBound(iData) (8), so indexing it by k in the
                ' extra-column loop stays in range. Its unit-price slot (5) is fixed at 0 and rows
                ' 1–3 stay 0.
                ReDim iData_保険分出来高医療費(UBound(iData))
                iData_保険分出来高医療費(4) = ydSyukei.保険分出来高医療費単位数合計
                iData_保険分出来高医療費(5) = 0
                iData_保険分出来高医療費(6) = ydKihon.保険給付率
                iData_保険分出来高医療費(7) = ydSyukei.保険分出来高医療費請求額
                iData_保険分出来高医療費(8) = ydSyukei.保険分出来高医療費利用者負担額

                ' This array stays all zero unless 公費識別フラグ is 1–3; its size matches iData for the
                ' same range reason.
                ReDim iData_公費_保険分出来高医療費(UBound(iData))
                ReDim iData_公費(8)
                Select Case ydKihon.公費識別フラグ
                    Case 1
                        iData_公費(4) = ydSyukei.公費1_単位数合計

                        iData_公費(6) = ydKihon.公費1給付率
                        ' In this group the public billed and borne amounts come from string
                        ' fields of ydKihon through Val and CInt. Text with no leading number
                        ' yields 0.
                        iData_公費(7) = CInt(VB.Val(ydKihon.合計情報_公費1請求額))
                        iData_公費(8) = CInt(VB.Val(ydKihon.合計情報_公費1本人負担額))

                        iData_公費_保険分出来高医療費(4) = ydSyukei.公費1_保険分出来高医療費単位数合計
                        iData_公費_保険分出来高医療費(5) = 0
                        iData_公費_保険分出来高医療費(6) = ydKihon.公費1給付率
                        iData_公費_保険分出来高医療費(7) = ydSyukei.公費1_保険分出来高医療費請求額
                        iData_公費_保険分出来高医療費(8) = ydSyukei.公費1_保険分出来高医療費利用者負担額
                    Case 2
                        iData_公費(4) = ydSyukei.公費2_単位数合計
                        iData_公費(6) = ydKihon.公費2給付率
                        iData_公費(7) = CInt(VB.Val(ydKihon.合計情報_公費2請求額))
                        iData_公費(8) = CInt(VB.Val(ydKihon.合計情報_公費2本人負担額))

                        iData_公費_保険分出来高医療費(4) = ydSyukei.公費2_保険分出来高医療費単位数合計
                        iData_公費_保険分出来高医療費(5) = 0
                        iData_公費_保険分出来高医療費(6) = ydKihon.公費2給付率
                        iData_公費_保険分出来高医療費(7) = ydSyukei.公費2_保険分出来高医療費請求額
                        iData_公費_保険分出来高医療費(8) = ydSyukei.公費2_保険分出来高医療費利用者負担額
                    Case 3
                        iData_公費(4) = ydSyukei.公費3_単位数合計
                        iData_公費(6) = ydKihon.公費3給付率
                        iData_公費(7) = CInt(VB.Val(ydKihon.合計情報_公費3請求額))
                        iData_公費(8) = CInt(VB.Val(ydKihon.合計情報_公費3本人負担額))

                        iData_公費_保険分出来高医療費(4) = ydSyukei.公費3_保険分出来高医療費単位数合計
                        iData_公費_保険分出来高医療費(5) = 0
                        iData_公費_保険分出来高医療費(6) = ydKihon.公費3給付率
                        iData_公費_保険分出来高医療費(7) = ydSyukei.公費3_保険分出来高医療費請求額
                        iData_公費_保険分出来高医療費(8) = ydSyukei.公費3_保険分出来高医療費利用者負担額
                End Select

                maxLebelArraryIndex = 8


            ' This is the second group whose codes reach the extra-column block, so its 出来高医療費
            ' arrays are also sized to iData (5 rows).
            Case "7183", "7194", "7195", "7196"
                ReDim sLabel(5)
                ' The num識別番号 members tested here select the 点数・単位数 wording for rows ① and ②.
                ' Other codes in this group get 単位数 wording.
                If ydKihon._交換情報識別番号 = num識別番号.様式九 Or ydKihon._交換情報識別番号 = num識別番号.様式九_平成24年以降 Or ydKihon._交換情報識別番号 = num識別番号.様式九の二 Then
                    sLabel(1) = "①点数・単位数合計"
                    sLabel(2) = "②点数・単位数単価"
                Else
                    sLabel(1) = "①単位数合計"
                    sLabel(2) = "②単位数単価"
                End If
                sLabel(3) = "③給付率"
                sLabel(4) = "④請求額（円）"
                sLabel(5) = "⑤利用者負担額（円）"
                maxLebelArraryIndex = 5

                ReDim iData(5)
                iData(1) = ydSyukei.保険_単位数合計
                iData(2) = ydSyukei.保険_単位数単価
                iData(3) = ydKihon.保険給付率
                iData(4) = ydSyukei.保険_請求額
                iData(5) = ydSyukei.保険_利用者負担額

                ' In this group the unit total sits at index 1, which is why iTmpIndex below is 1
                ' for 7194–7196.
                ReDim iData_保険分出来高医療費(UBound(iData))
                iData_保険分出来高医療費(1) = ydSyukei.保険分出来高医療費単位数合計
                iData_保険分出来高医療費(2) = 0
                iData_保険分出来高医療費(3) = ydKihon.保険給付率
                iData_保険分出来高医療費(4) = ydSyukei.保険分出来高医療費請求額
                iData_保険分出来高医療費(5) = ydSyukei.保険分出来高医療費利用者負担額

                ReDim iData_公費_保険分出来高医療費(UBound(iData))

                ReDim iData_公費(5)
                Select Case ydKihon.公費識別フラグ
                    Case 1
                        iData_公費(1) = ydSyukei.公費1_単位数合計
                        iData_公費(2) = 0
                        iData_公費(3) = ydKihon.公費1給付率
                        iData_公費(4) = ydSyukei.公費1_請求額
                        iData_公費(5) = ydSyukei.公費1_本人負担額

                        iData_公費_保険分出来高医療費(1) = ydSyukei.公費1_保険分出来高医療費単位数合計
                        iData_公費_保険分出来高医療費(2) = 0
                        iData_公費_保険分出来高医療費(3) = ydKihon.公費1給付率
                        iData_公費_保険分出来高医療費(4) = ydSyukei.公費1_保険分出来高医療費請求額
                        iData_公費_保険分出来高医療費(5) = ydSyukei.公費1_保険分出来高医療費利用者負担額


                    Case 2
                        iData_公費(1) = ydSyukei.公費2_単位数合計
                        iData_公費(2) = 0
                        iData_公費(3) = ydKihon.公費2給付率
                        iData_公費(4) = ydSyukei.公費2_請求額
                        iData_公費(5) = ydSyukei.公費2_本人負担額

                        iData_公費_保険分出来高医療費(1) = ydSyukei.公費2_保険分出来高医療費単位数合計
                        iData_公費_保険分出来高医療費(2) = 0
                        iData_公費_保険分出来高医療費(3) = ydKihon.公費2給付率
                        iData_公費_保険分出来高医療費(4) = ydSyukei.公費2_保険分出来高医療費請求額
                        iData_公費_保険分出来高医療費(5) = ydSyukei.公費2_保険分出来高医療費利用者負担額

                    Case 3
                        iData_公費(1) = ydSyukei.公費3_単位数合計
                        iData_公費(2) = 0
                        iData_公費(3) = ydKihon.公費3給付率
                        iData_公費(4) = ydSyukei.公費3_請求額
                        iData_公費(5) = ydSyukei.公費3_本人負担額

                        iData_公費_保険分出来高医療費(1) = ydSyukei.公費3_保険分出来高医療費単位数合計
                        iData_公費_保険分出来高医療費(2) = 0
                        iData_公費_保険分出来高医療費(3) = ydKihon.公費3給付率
                        iData_公費_保険分出来高医療費(4) = ydSyukei.公費3_保険分出来高医療費請求額
                        iData_公費_保険分出来高医療費(5) = ydSyukei.公費3_保険分出来高医療費利用者負担額

                End Select

        End Select

        ' On continuation pages only the insurance values are zeroed here. The public and 出来高医療費
        ' arrays keep their values, and their blanking is handled by the flags below.
        If ydKihon.Is2ページ目以降 = True Then
            For i = 0 To iData.Length - 1
                iData(i) = 0
            Next
        End If

        sLabel_給付率Exists = False

        ' The And here is not short-circuit, so all three terms are evaluated. If this is a
        ' continuation page and funds 2 and 3 both total zero, the public digits are blanked.
        ' Otherwise they are blanked only when fund 1's unit total, including 出来高医療費, is zero. For
        ' example, on page 1 with 公費1 totals of 0, the flag is True and the public column prints
        ' no digits.
        If ydKihon.Is2ページ目以降 And ydSyukei.公費2_単位数合計 + ydSyukei.公費2_保険分出来高医療費単位数合計 = 0 And ydSyukei.公費3_単位数合計 + ydSyukei.公費3_保険分出来高医療費単位数合計 = 0 Then
            sLabel_給付率Exists = True
        Else
            If ydSyukei.公費1_単位数合計 + ydSyukei.公費1_保険分出来高医療費単位数合計 = 0 Then
                sLabel_給付率Exists = True
            End If

        End If

        iTopN = 0

        ' These are the layout constants in print units: a left margin of 10, a header row 60 high
        ' and each body row 50 high.
        iLeftWidthR = 10

        ' The block starts 10 below the previous block's bottom.
        iTopY = endOfTop + 10

        iTopHeightR = 60
        iBodyR = 50

        pTmpCell = New c印刷_Cell
        pDataList.Add(pTmpCell)
        With pTmpCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FrameBold = 5
            .left = iLeftWidthR + 0
            .top = iTopY

            .width = 50
            ' The outer frame spans the header plus every row; for 8 rows its height is 50*8+60 =
            ' 460.
            .height = iBodyR * maxLebelArraryIndex + iTopHeightR
        End With
        pLeftTopCell = pTmpCell
        pLeftCell = pTmpCell
        ' This is updated before the rest of the layout: with endOfTop = 100 the frame top is 110
        ' and endOfTop becomes 110+460+10 = 580.
        endOfTop = pTmpCell.top + pTmpCell.height + 10

        ' The title is a frameless copy of the outer frame moved 75 down with height 30. Each
        ' following character is copied downward from the previous one, stacking 請求額集計欄 vertically
        ' inside the 50-wide frame.
        pTmpCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With pTmpCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .NoFrame = True
            .top = .top + 75
            .height = 30
            .Text1 = "請"
        End With
        pTmpCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.下, 1)
        pTmpCell.Text1 = "求"
        pTmpCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.下, 1)
        pTmpCell.Text1 = "額"
        pTmpCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.下, 1)
        pTmpCell.Text1 = "集"
        pTmpCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.下, 1)
        pTmpCell.Text1 = "計"
        pTmpCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.下, 1)
        pTmpCell.Text1 = "欄"

        ' This is the width of one digit box. Every amount column is six boxes wide, giving 330
        ' (55*6) normally or 420 (70*6) for 様式八.
        If ydKihon._交換情報識別番号 = num識別番号.様式八 Then
            iColumn = 70
        Else
            iColumn = 55
        End If

        ' The header row starts to the right of the outer frame. Both width branches give 400, so
        ' the label column is 400 wide for every form.
        pTmpCell = pTmpCell.CellCopy(pLeftCell, pDataList, en.印刷セル_コピー方向.右, 1)
        With pTmpCell
            .FrameBold = 5
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .height = iTopHeightR
            If ydKihon._交換情報識別番号 = num識別番号.様式八 Then
                .width = 400
            Else
                .width = 400
            End If
            .Text1 = "区分"
        End With
        pLeftCell = pTmpCell
        ' 保険分 is six boxes wide. The 公費分 header is copied from it and keeps that width and font.
        pTmpCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.右, 1)
        With pTmpCell
            .width = iColumn * 6
            .Text1 = "保険分"
        End With
        pTmpCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.右, 1)
        With pTmpCell
            .Text1 = "公費分"
        End With
        ' These codes are the same set that gets the two extra data columns below. Their headers
        ' use a font 2 points smaller (7) to fit the longer text.
        Select Case ydKihon._交換情報識別番号
            Case "7155", "7156", "7194", "7195"
                pTmpCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With pTmpCell
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = .Fontsize - 2
                    .Text1 = "保険分特定治療・特別療養費"
                End With
                pTmpCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With pTmpCell
                    .Text1 = "公費分特定治療・特別療養費"
                End With
            Case "7157", "7158", "7196"
                pTmpCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With pTmpCell
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = .Fontsize - 2
                    .Text1 = "保険分特定治療・特別診療費"
                End With
                pTmpCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With pTmpCell
                    .Text1 = "公費分特定治療・特別診療費"
                End With
        End Select

        For k = 1 To sLabel.Length - 1  'Ｃ列のループ。上から下への繰り返し
            ' Each label cell is copied downward from the previous row's label cell, so row k sits
            ' iBodyR*(k-1) below the first row. The first row is copied from the 区分 header.
            pTmpCell = pTmpCell.CellCopy(pLeftCell, pDataList, en.印刷セル_コピー方向.下, 1)
            With pTmpCell
                .height = iBodyR
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .Text1 = sLabel(k)
                Select Case ydKihon._交換情報識別番号
                    Case "7173", "7174"
                        ' Only codes 7173/7174 use a font of 7 here, to fit the longer 外部利用型
                        ' labels.
                        .Fontsize = 7
                End Select
            End With
            pLeftCell = pTmpCell

            sBodyFormat = "#####0"


            pLeftCell = pTmpCell

            ' This fresh cell is replaced in every branch by a copy of the first digit box. That
            ' copy becomes the thick outline laid over the whole column.
            targetCell = New c印刷_Cell

            ' The branch is chosen by label text. The unit-price row gets 4 digit boxes plus a
            ' 2-box caption, the rate row 3 boxes plus "/100", and any other row 6 boxes. All
            ' three shapes span six box widths.
            If VB.InStr(sLabel(k), "単位数単価") > 0 Then
                i = 1
                ' One box is drawn per element returned by 数値_枠_変換. Only the first box gets a
                ' same-position copy into targetCell; later boxes chain rightward from the
                ' previous one.
                For Each sBuff In m共通情報.数値_枠_変換(4, iData(k), True)
                    If i = 1 Then
                        pTmpCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.右, 1)
                        targetCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.同位置, 1)
                    Else
                        pTmpCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.右, 1)
                    End If

                    With pTmpCell
                        .FontName = "ＭＳ ゴシック"
                        .Fontsize = 9
                        .FrameBold = 1
                        .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                        .width = iColumn
                        If ydKihon.Is2ページ目以降 = False Then .Text1 = sBuff  '1ページ目ならば文字セット、2ページ目以降ならば空白
                    End With

                    i = i + 1
                Next

                ' At this point the outline covers just the four digit boxes.
                With targetCell
                    .width = iColumn * 4
                    .FrameBold = 5
                End With
                pDataList.Add(targetCell)

                ' The unit caption fills the remaining two box widths, so 4+2 = 6 boxes line up
                ' with the other rows.
                pTmpCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With pTmpCell
                    .FrameBold = 5
                    .width = iColumn * 2
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 6
                    .Text1 = "円／単位"
                End With
                ' The ▲ marker is a frameless copy of the caption moved left by the caption's
                ' width (iColumn*2). It has zero width, sits 4 lower and is bottom-aligned, so it
                ' marks the caption's left edge.
                pTmpCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.同位置, 1)
                With pTmpCell
                    .NoFrame = True
                    .left = .left - .width
                    .width = 0
                    .top = .top + 4
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 6
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
                    .Text1 = "▲"
                End With
                ' Before the outline is added again, it is widened to the full six-box column with
                ' the heavy frame.
                targetCell.width = iColumn * 6
                targetCell.FrameBold = 5
                pDataList.Add(targetCell)
            ElseIf VB.InStr(sLabel(k), "給付率") > 0 Then
                i = 1
                For Each sBuff In m共通情報.数値_枠_変換(3, iData(k), True)
                    If i = 1 Then
                        pTmpCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.右, 1)
                        pTmpCell.width = iColumn

                        targetCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.同位置, 1)

                    Else
                        pTmpCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.右, 1)
                    End If

                    With pTmpCell
                        .FontName = "ＭＳ ゴシック"
                        .Fontsize = 9
                        .FrameBold = 1
                        .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                        .width = iColumn
                        ' Insurance rate digits print only on page 1 with 公費識別フラグ below 2. The
                        ' unit-price row above checks only the page.
                        If ydKihon.Is2ページ目以降 = False And ydKihon.公費識別フラグ < 2 Then .Text1 = sBuff
                    End With

                    i = i + 1
                Next

                ' targetCell is still one box wide here, so the copy to its right starts one
                ' iColumn past the first box. The iColumn*2 shift then puts "/100" right after the
                ' third box: with iColumn 55 it starts 165 from the column's left edge.
                pTmpCell = pTmpCell.CellCopy(targetCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With pTmpCell
                    .NoFrame = True
                    .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                    .Text1 = "/100"
                    .left = .left + iColumn * 2
                End With
                targetCell.width = iColumn * 6
                targetCell.FrameBold = 5
                pDataList.Add(targetCell)
            Else
                i = 1
                For Each sBuff In m共通情報.数値_枠_変換(6, iData(k), True)
                    If i = 1 Then
                        ' The first box starts from pLeftCell, which is this row's label cell.
                        pTmpCell = pTmpCell.CellCopy(pLeftCell, pDataList, en.印刷セル_コピー方向.右, 1)
                        pTmpCell.width = iColumn

                        targetCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.同位置, 1)

                    Else
                        pTmpCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.右, 1)
                    End If

                    With pTmpCell
                        .FontName = "ＭＳ ゴシック"
                        .Fontsize = 9
                        .FrameBold = 1
                        .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                        .width = iColumn
                        ' This uses the same page-and-flag rule as the rate row, so for flag 2 or
                        ' 3 the insurance amounts print only as empty boxes.
                        If ydKihon.Is2ページ目以降 = False And ydKihon.公費識別フラグ < 2 Then .Text1 = sBuff
                    End With

                    i = i + 1
                Next

                targetCell.width = iColumn * 6
                targetCell.FrameBold = 5
                pDataList.Add(targetCell)
            End If
            ' These form and row combinations get no public-fund digits. For example, 様式3, 様式4 and
            ' 様式6の3–7 take rows 1–3 and 5, while 様式6の1と2 and 様式8/9 take only row 2. The Is様式
            ' checks are evaluated per row.
            If (Is様式3(ydKihon) = True And (k <= 3 Or k = 5)) _
                OrElse (Is様式4(ydKihon) = True And (k <= 3 Or k = 5)) _
                OrElse (Is様式6の1と2(ydKihon) = True And k = 2) _
                OrElse (Is様式6の3と4と5と6と7(ydKihon) = True And (k <= 3 Or k = 5)) _
                OrElse (Is様式8または9(ydKihon) = True And k = 2) Then


                ' In place of digits, a cell goes right of the insurance outline, with a
                ' same-position copy set to AttrLine, FrameBold 2 and negated height. targetCell
                ' then points at that cell so the next column is placed to its right.
                pTmpCell = pTmpCell.CellCopy(targetCell, pDataList, en.印刷セル_コピー方向.右, 1)
                pTopCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.同位置, 1)
                With pTopCell

                    .FrameBold = 2
                    .AttrLine = True
                    .height = -.height
                End With

                targetCell = pTmpCell
            Else
                ' Public digits use the same 3-box and 6-box shapes as the insurance column. Their
                ' text is suppressed only by sLabel_給付率Exists, not by page or fund flag.
                If VB.InStr(sLabel(k), "給付率") > 0 Then
                    i = 1
                    For Each sBuff In m共通情報.数値_枠_変換(3, iData_公費(k), True)
                        If i = 1 Then
                            pTmpCell = pTmpCell.CellCopy(targetCell, pDataList, en.印刷セル_コピー方向.右, 1)
                            pTmpCell.width = iColumn

                            targetCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.同位置, 1)

                        Else
                            pTmpCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.右, 1)
                        End If

                        With pTmpCell
                            .FontName = "ＭＳ ゴシック"
                            .Fontsize = 9
                            .FrameBold = 1
                            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                            .width = iColumn
                            If sLabel_給付率Exists = False Then .Text1 = sBuff
                        End With

                        i = i + 1
                    Next
                    pTmpCell = pTmpCell.CellCopy(targetCell, pDataList, en.印刷セル_コピー方向.右, 1)
                    With pTmpCell
                        .NoFrame = True
                        .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                        .Text1 = "/100"
                        .left = .left + iColumn * 2
                    End With
                    targetCell.width = iColumn * 6
                    targetCell.FrameBold = 5
                    pDataList.Add(targetCell)
                Else
                    i = 1
                    For Each sBuff In m共通情報.数値_枠_変換(6, iData_公費(k), True)
                        If i = 1 Then
                            pTmpCell = pTmpCell.CellCopy(targetCell, pDataList, en.印刷セル_コピー方向.右, 1)
                            pTmpCell.width = iColumn

                            targetCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.同位置, 1)

                        Else
                            pTmpCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.右, 1)
                        End If

                        With pTmpCell
                            .FontName = "ＭＳ ゴシック"
                            .Fontsize = 9
                            .FrameBold = 1
                            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                            .width = iColumn
                            If sLabel_給付率Exists = False Then .Text1 = sBuff
                        End With

                        i = i + 1
                    Next

                    targetCell.width = iColumn * 6
                    targetCell.FrameBold = 5
                    pDataList.Add(targetCell)
                End If
            End If
            ' Only these codes get the two extra 出来高医療費 columns. Their arrays were sized to iData
            ' in the matching groups above, so k is always a valid index.
            Select Case ydKihon._交換情報識別番号
                Case "7155", "7156", "7157", "7158", "7194", "7195", "7196"
                    ' iTmpIndex is the row holding the 出来高医療費 unit total: 4 for 7155–7158 (8 rows)
                    ' and 1 for 7194–7196 (5 rows).
                    iTmpIndex = 1
                    If "7155" = ydKihon._交換情報識別番号 OrElse "7156" = ydKihon._交換情報識別番号 OrElse "7157" = ydKihon._交換情報識別番号 OrElse "7158" = ydKihon._交換情報識別番号 Then
                        iTmpIndex = 4
                    End If

                    ' Exists1 is True on page 1 when the insurance 出来高医療費 unit total is above 0.
                    ' Exists2 also needs the main public digits not to be blanked. Both are passed
                    ' to 数値_枠_変換 as バー有り.
                    sLabel_給付率Exists1 = Not ydKihon.Is2ページ目以降 AndAlso 0 < iData_保険分出来高医療費(iTmpIndex)
                    sLabel_給付率Exists2 = Not ydKihon.Is2ページ目以降 AndAlso Not sLabel_給付率Exists AndAlso 0 < iData_公費_保険分出来高医療費(iTmpIndex)

                    ' N2 = 1 draws the insurance 出来高医療費 column, and N2 = 2 draws the public one to
                    ' its right.
                    For N2 = 1 To 2

                        ' For the 様式四 codes, rows 1–3 get the AttrLine cell in both extra columns
                        ' instead of digits.
                        If (ydKihon._交換情報識別番号 = num識別番号.様式四 Or ydKihon._交換情報識別番号 = num識別番号.様式四の二 Or ydKihon._交換情報識別番号 = num識別番号.様式四の三 Or ydKihon._交換情報識別番号 = num識別番号.様式四の四) _
                        And k <= 3 Then

                            pTmpCell = pTmpCell.CellCopy(targetCell, pDataList, en.印刷セル_コピー方向.右, 1)
                            pTopCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.同位置, 1)
                            With pTopCell

                                .FrameBold = 2
                                .AttrLine = True
                                .height = -.height
                            End With

                            targetCell = pTmpCell


                        ElseIf VB.InStr(sLabel(k), "単位数単価") > 0 Then

                            ' The unit-price row draws one caption cell, copied right of the last
                            ' placed cell rather than from targetCell, and no digit boxes.
                            pTmpCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.右, 1)
                            With pTmpCell
                                .Fontsize = 6
                                .Text1 = "10 円／点・単位"
                                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                                .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
                            End With

                        ElseIf VB.InStr(sLabel(k), "給付率") > 0 Then
                            ' N2 picks the source array, and continuation pages force 0. Text is
                            ' then assigned unconditionally, so what prints depends only on this
                            ' value and バー有り.
                            iKoufuColLimit = iData_保険分出来高医療費(k)
                            If 2 = N2 Then
                                iKoufuColLimit = iData_公費_保険分出来高医療費(k)
                            End If
                            If ydKihon.Is2ページ目以降 = True Then
                                iKoufuColLimit = 0
                            End If
                            Dim バー有り As Boolean
                            バー有り = False
                            If 1 = N2 AndAlso sLabel_給付率Exists1 <> False Then
                                バー有り = True
                            ElseIf 2 = N2 Then
                                If True = sLabel_給付率Exists2 Then
                                    バー有り = True

                                End If
                            End If


                            i = 1
                            ' The result is kept in sBuffArray, but the boxes are built exactly as
                            ' in the other 3-box loops.
                            sBuffArray = m共通情報.数値_枠_変換(3, iKoufuColLimit, バー有り)
                            For Each sBuff In sBuffArray
                                If i = 1 Then
                                    pTmpCell = pTmpCell.CellCopy(targetCell, pDataList, en.印刷セル_コピー方向.右, 1)
                                    pTmpCell.width = iColumn

                                    targetCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.同位置, 1)

                                Else
                                    pTmpCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.右, 1)
                                End If

                                With pTmpCell
                                    .FrameBold = 1
                                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                                    .width = iColumn
                                    .Text1 = sBuff
                                End With

                                i = i + 1
                            Next
                            ' This uses the same "/100" placement as the main rate columns: one
                            ' box past the first box, shifted two more boxes.
                            pTmpCell = pTmpCell.CellCopy(targetCell, pDataList, en.印刷セル_コピー方向.右, 1)
                            With pTmpCell
                                .NoFrame = True
                                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                                .Text1 = "/100"
                                .left = .left + iColumn * 2
                            End With
                            targetCell.width = iColumn * 6
                            targetCell.FrameBold = 5
                            pDataList.Add(targetCell)

                        Else
                            ' Unlike the rate row, this path applies no continuation-page zeroing,
                            ' so stored 出来高医療費 amounts reach the digit conversion on every page.
                            iKoufuColLimit = iData_保険分出来高医療費(k)
                            If 2 = N2 Then
                                iKoufuColLimit = iData_公費_保険分出来高医療費(k)
                            End If

                            Dim バー有り As Boolean
                            バー有り = False
                            If 1 = N2 AndAlso sLabel_給付率Exists1 <> False Then
                                バー有り = True
                            ElseIf 2 = N2 Then
                                If True = sLabel_給付率Exists2 Then
                                    バー有り = True
                                End If
                            End If

                            i = 1
                            ' Each returned element becomes one box, and the first box again seeds
                            ' the six-box outline added at the end of the row.
                            For Each sBuff In m共通情報.数値_枠_変換(6, iKoufuColLimit, バー有り)
                                If i = 1 Then
                                    pTmpCell = pTmpCell.CellCopy(targetCell, pDataList, en.印刷セル_コピー方向.右, 1)
                                    pTmpCell.width = iColumn

                                    targetCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.同位置, 1)

                                Else
                                    pTmpCell = pTmpCell.CellCopy(pTmpCell, pDataList, en.印刷セル_コピー方向.右, 1)
                                End If

                                With pTmpCell
                                    .FrameBold = 1
                                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                                    .width = iColumn
                                    .Text1 = sBuff
                                End With

                                i = i + 1
                            Next

                            targetCell.width = iColumn * 6
                            targetCell.FrameBold = 5
                            pDataList.Add(targetCell)
                        End If
                    Next

            End Select

        Next

    End Sub

End Class
