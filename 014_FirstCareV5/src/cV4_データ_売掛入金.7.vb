' Adds the footer of one page of a printed list: a framed closing row under the detail rows, an
' optional subtotal row, an optional total row, a grey band and a centred page number. Header and
' detail cells passed in by the caller serve as templates. Each is copied downward with CellCopy
' and then resized and framed. The detail templates are replaced by their own copies after the
' subtotal row, so a total row is built from the new cells. The public entry point clears the
' shared page list before starting the yearly report.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports FCLib
Imports FCLib.fc
Imports FCLib.en帳票フォームオーバーレイ処理種類
Imports FCLib.m印刷処理
Partial Public Class cV4_データ_売掛入金
    Inherits cデータ_基本
    ''' <summary>
    ''' Either amount array may be Nothing, and that row is then skipped. A non-Nothing array needs
    ''' at least eight items, read as indexes 0 to 7. The caller's detail list is changed in place
    ''' when a subtotal is printed.
    ''' </summary>
    Private Shared Sub print一覧印刷_Footer(ByRef pdList As List(Of c印刷_Cell), pageCnt As Integer, 対象年月YYYYMM_Int As Integer, 支払い方法 As String,
                                        見出し_項目リスト As List(Of c印刷_Cell),
                                        明細行_項目リスト As List(Of c印刷_Cell),
                                        小計金額List As Integer(),
                                        合計金額List As Integer())
        ' p always holds the most recent copy, so each With block below adjusts the cell that was
        ' just created.
        Dim p As New c印刷_Cell
        ' The light grey fill for the band across the page foot, drawn near the end of this
        ' method.
        Dim 小計明細行の色 As Color = Color.FromArgb(212, 212, 212)
        '小計レイアウト
        Dim 左余白 As Integer = 30
        Const c売上合計幅 As Integer = 2690
        Dim y = 1710
        ' These are column indexes into both the header list and the detail list. Both lists must
        ' hold at least 13 cells in this order.
        Const c見出列_売上年月日 = 0
        Const c見出列_合計 = 1
        Const c見出列_商品名 = 2
        Const c見出列_数量 = 3
        Const c見出列_単価 = 4
        Const c見出列_源泉徴収_客負担 = 5
        Const c見出列_小計 = 6
        Const c見出列_摘要 = 7
        Const c見出列_振込入金日 = 8
        Const c見出列_保険者請求日 = 9
        Const c見出列_立替日 = 10
        Const c見出列_保険者請求金額 = 11
        Const c見出列_摘要2 = 12

        ' The row height is the bottom of the first detail cell minus the bottom of the first
        ' header cell. For example, a header at top 100 with height 40 and a detail at top 140
        ' with height 30 give 170 - 140 = 30.
        Dim 明細行の高さ As Integer =
            明細行_項目リスト(0).top + 明細行_項目リスト(0).height _
            - (見出し_項目リスト(0).top + 見出し_項目リスト(0).height)
        Dim 明細行の高さ_MaxIndex As Integer = pdList.Count - 1
        ' The closing row copies the header cells, so its columns line up with the header. Its
        ' height is set to the detail row height, not the header height.
        p = 見出し_項目リスト(c見出列_売上年月日).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With p
            .height = 明細行の高さ
            .NoFrame = False
            .FrameBold = 8
        End With

        p = 見出し_項目リスト(c見出列_合計).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With p
            .height = 明細行の高さ
            .NoFrame = False
            .FrameBold = 8
        End With

        ' This cell is widened to span the quantity, unit price, withholding and subtotal columns,
        ' so the four cells after it become a single framed box.
        p = 見出し_項目リスト(c見出列_商品名).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With p
            .height = 明細行の高さ
            .width += 見出し_項目リスト(c見出列_数量).width + 見出し_項目リスト(c見出列_単価).width + 見出し_項目リスト(c見出列_源泉徴収_客負担).width + 見出し_項目リスト(c見出列_小計).width

            .NoFrame = False
            .FrameBold = 8
        End With

        ' The spanned columns are set to width 0 with thin frames (1). Their space now belongs to
        ' the widened cell, which keeps the heavier frame (8).
        p = 見出し_項目リスト(c見出列_数量).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With p
            .width = 0
            .height = 明細行の高さ
            .NoFrame = False
            .FrameBold = 1
        End With

        p = 見出し_項目リスト(c見出列_単価).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With p
            .width = 0
            .height = 明細行の高さ
            .NoFrame = False
            .FrameBold = 1
        End With

        p = 見出し_項目リスト(c見出列_源泉徴収_客負担).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With p
            .width = 0
            .height = 明細行の高さ
            .NoFrame = False
            .FrameBold = 1
        End With

        p = 見出し_項目リスト(c見出列_小計).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With p
            .width = 0
            .height = 明細行の高さ
            .NoFrame = False
            .FrameBold = 1
        End With

        p = 見出し_項目リスト(c見出列_摘要).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With p
            .height = 明細行の高さ
            .NoFrame = False
            .FrameBold = 8
        End With

        ' The transfer-date cell takes in the widths of the insurer billing date, advance date and
        ' insurer billing amount columns, the same way as the product name cell above.
        p = 見出し_項目リスト(c見出列_振込入金日).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With p
            .height = 明細行の高さ
            .width += 見出し_項目リスト(c見出列_保険者請求日).width + 見出し_項目リスト(c見出列_立替日).width + 見出し_項目リスト(c見出列_保険者請求金額).width

            .NoFrame = False
            .FrameBold = 8
        End With

        p = 見出し_項目リスト(c見出列_保険者請求日).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With p
            .width = 0
            .height = 明細行の高さ
            .NoFrame = False
            .FrameBold = 1
        End With

        p = 見出し_項目リスト(c見出列_立替日).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With p
            .width = 0
            .height = 明細行の高さ
            .NoFrame = False
            .FrameBold = 1
        End With

        p = 見出し_項目リスト(c見出列_保険者請求金額).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With p
            .width = 0
            .height = 明細行の高さ
            .NoFrame = False
            .FrameBold = 1
        End With

        p = 見出し_項目リスト(c見出列_摘要2).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With p
            .height = 明細行の高さ
            .NoFrame = False
            .FrameBold = 8
        End With

        ' Subtotal row: an optional shaded band, a label, eight amounts, then frames laid over the
        ' same detail templates.
        If (小計金額List IsNot Nothing) Then
            ' With continuous list printing on, the row is shaded grey, 230. The band runs from
            ' the left of the date column to the right edge of the last remarks column: that
            ' column's left plus its width, minus this cell's left.
            If PropIni.PrintOption売掛入金管理印刷_一覧表を連続印刷 Then
                p = 明細行_項目リスト(c見出列_売上年月日).CellCopy(pdList, en.印刷セル_コピー方向.下)
                With p
                    .width = 明細行_項目リスト(c見出列_摘要2).left + 明細行_項目リスト(c見出列_摘要2).width - p.left
                    .BackColor = Color.FromArgb(230, 230, 230)
                    .NoFrame = True
                End With
            End If
            p = 明細行_項目リスト(c見出列_合計).CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p
                .FontSet(7, "ＭＳ ゴシック", False, False)
                ' The label goes in the total column, right-aligned, and names the payment method
                ' passed in.
                .Text1 = "小 計 (" & 支払い方法 & ") "
                .NoFrame = True
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            End With

            ' Amount i goes to detail column i + 2, so index 0 lands in the product name column
            ' (2) and index 7 in the insurer billing date column (9).
            For idx = 0 To 7
                p = 明細行_項目リスト(idx + 2).CellCopy(pdList, en.印刷セル_コピー方向.下)
                With p
                    ' Each amount is formatted by edit数値 with the "#,##0" pattern and a width of
                    ' 12.
                    .Text1 = edit数値(小計金額List(idx), 12, "#,##0", "\", " ")
                    .NoFrame = True
                End With
            Next

            ' The framing cells are copied from the same detail templates as the text cells. The
            ' date cell is widened over the total column, so the label area is framed as one box.
            p = 明細行_項目リスト(c見出列_売上年月日).CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p
                .width += 明細行_項目リスト(c見出列_合計).width
                .NoFrame = False
                .FrameBold = 8
            End With

            p = 明細行_項目リスト(c見出列_商品名).CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p
                .width += 見出し_項目リスト(c見出列_数量).width + 見出し_項目リスト(c見出列_単価).width + 見出し_項目リスト(c見出列_源泉徴収_客負担).width + 見出し_項目リスト(c見出列_小計).width

                .NoFrame = False
                .FrameBold = 8
            End With

            p = 明細行_項目リスト(c見出列_数量).CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p
                .width = 0
                .NoFrame = False
                .FrameBold = 1
            End With

            p = 明細行_項目リスト(c見出列_単価).CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p
                .width = 0
                .NoFrame = False
                .FrameBold = 1
            End With

            p = 明細行_項目リスト(c見出列_源泉徴収_客負担).CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p
                .width = 0
                .NoFrame = False
                .FrameBold = 1
            End With

            p = 明細行_項目リスト(c見出列_小計).CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p
                .width = 0
                .NoFrame = False
                .FrameBold = 1
            End With

            p = 明細行_項目リスト(c見出列_摘要).CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p
                .NoFrame = False
                .FrameBold = 8
            End With

            p = 明細行_項目リスト(c見出列_振込入金日).CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p
                .width += 見出し_項目リスト(c見出列_保険者請求日).width + 見出し_項目リスト(c見出列_立替日).width + 見出し_項目リスト(c見出列_保険者請求金額).width

                .NoFrame = False
                .FrameBold = 8
            End With

            p = 明細行_項目リスト(c見出列_保険者請求日).CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p
                .width = 0
                .NoFrame = False
                .FrameBold = 1
            End With

            p = 明細行_項目リスト(c見出列_立替日).CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p
                .width = 0
                .NoFrame = False
                .FrameBold = 1
            End With

            p = 明細行_項目リスト(c見出列_保険者請求金額).CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p
                .width = 0
                .NoFrame = False
                .FrameBold = 1
            End With

            p = 明細行_項目リスト(c見出列_摘要2).CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p
                .NoFrame = False
                .FrameBold = 8
            End With

            ' Each detail template is replaced by its own downward copy. The total block below
            ' then copies from these new cells instead of the templates used for the subtotal row.
            ' Without this step both rows would be built from the same cells.
            For idx = 0 To 明細行_項目リスト.Count - 1
                明細行_項目リスト(idx) = 明細行_項目リスト(idx).CellCopy(pdList, en.印刷セル_コピー方向.下)
            Next
        End If
        ' The total row has the same layout as the subtotal row. Its label shows the target month
        ' instead of the payment method, and it does not advance the detail templates afterwards.
        If (合計金額List IsNot Nothing) Then
            If PropIni.PrintOption売掛入金管理印刷_一覧表を連続印刷 Then
                p = 明細行_項目リスト(c見出列_売上年月日).CellCopy(pdList, en.印刷セル_コピー方向.下)
                With p
                    .width = 明細行_項目リスト(c見出列_摘要2).left + 明細行_項目リスト(c見出列_摘要2).width - p.left
                    .BackColor = Color.FromArgb(230, 230, 230)
                    .NoFrame = True
                End With
            End If
            p = 明細行_項目リスト(c見出列_合計).CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p
                .FontSet(7, "ＭＳ ゴシック", False, False)
                ' The target month, an integer in YYYYMM form, is turned into the first day of
                ' that month. That date is then formatted as a Japanese era year-month for the
                ' label.
                .Text1 = "合 計(" & FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.西暦YM_Int2Date月初(対象年月YYYYMM_Int), False) & "分) "
                .NoFrame = True
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            End With

            For idx = 0 To 7
                p = 明細行_項目リスト(idx + 2).CellCopy(pdList, en.印刷セル_コピー方向.下)
                With p
                    ' The eight grand-total amounts fill columns 2 to 9 in the same order and
                    ' format as the subtotals.
                    .Text1 = edit数値(合計金額List(idx), 12, "#,##0", "\", " ")
                    .NoFrame = True
                End With
            Next

            p = 明細行_項目リスト(c見出列_売上年月日).CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p
                .width += 明細行_項目リスト(c見出列_合計).width
                .NoFrame = False
                .FrameBold = 8
            End With

            p = 明細行_項目リスト(c見出列_商品名).CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p
                .width += 見出し_項目リスト(c見出列_数量).width + 見出し_項目リスト(c見出列_単価).width + 見出し_項目リスト(c見出列_源泉徴収_客負担).width + 見出し_項目リスト(c見出列_小計).width

                .NoFrame = False
                .FrameBold = 8
            End With

            p = 明細行_項目リスト(c見出列_数量).CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p
                .width = 0
                .NoFrame = False
                .FrameBold = 1
            End With

            p = 明細行_項目リスト(c見出列_単価).CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p
                .width = 0
                .NoFrame = False
                .FrameBold = 1
            End With

            p = 明細行_項目リスト(c見出列_源泉徴収_客負担).CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p
                .width = 0
                .NoFrame = False
                .FrameBold = 1
            End With

            p = 明細行_項目リスト(c見出列_小計).CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p
                .width = 0
                .NoFrame = False
                .FrameBold = 1
            End With

            p = 明細行_項目リスト(c見出列_摘要).CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p
                .NoFrame = False
                .FrameBold = 8
            End With

            p = 明細行_項目リスト(c見出列_振込入金日).CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p
                .width += 見出し_項目リスト(c見出列_保険者請求日).width + 見出し_項目リスト(c見出列_立替日).width + 見出し_項目リスト(c見出列_保険者請求金額).width

                .NoFrame = False
                .FrameBold = 8
            End With

            p = 明細行_項目リスト(c見出列_保険者請求日).CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p
                .width = 0
                .NoFrame = False
                .FrameBold = 1
            End With

            p = 明細行_項目リスト(c見出列_立替日).CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p
                .width = 0
                .NoFrame = False
                .FrameBold = 1
            End With

            p = 明細行_項目リスト(c見出列_保険者請求金額).CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p
                .width = 0
                .NoFrame = False
                .FrameBold = 1
            End With

            p = 明細行_項目リスト(c見出列_摘要2).CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p
                .NoFrame = False
                .FrameBold = 8
            End With

        End If

        ' This band is always added, even when both amount arrays are Nothing. It sits at fixed y
        ' 1710 with left 30, width 2690 and height 20, and has no frame.
        p = New c印刷_Cell(pdList)
        With p
            .NoFrame = True
            .BackColor = 小計明細行の色
            .left = 左余白
            .top = y
            .height = 20
            .width = c売上合計幅
        End With
        ' The page number sits 30 below the band, at y 1740, is centred across the same width, and
        ' is padded with dashes. A pageCnt of 3 prints " - 3 - ".
        p = New c印刷_Cell(pdList)
        With p
            .top = y + 30
            .left = 左余白
            .width = c売上合計幅
            .height = 40
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.中寄せ
            .Text1 = " - " & pageCnt & " - "
        End With

    End Sub
    ''' <summary>
    ''' Runs the yearly receivables report. All arguments pass unchanged to print年額レポート.
    ''' </summary>
    Public Shared Sub PrintMain売掛入金管理年額レポート(
    ByVal i年次レポート_印刷タイプ As cV4_データ_売掛入金.en年額レポート_印刷タイプ,
    ByVal iリスト As List(Of cV4_データ_売掛入金),
    ByVal i全利用者_一覧リスト As List(Of c一覧表示_データクラス),
    ByVal i開始年月_YYYYMMDD As Date,
    ByVal iFK_利用者 As String)

        ' A new empty list is assigned to the shared page collection before printing starts. Pages
        ' held from an earlier run are no longer reachable through this field.
        PrintDataListOfList = New List(Of List(Of c印刷_Cell))

        print年額レポート(i年次レポート_印刷タイプ, iリスト, i全利用者_一覧リスト, i開始年月_YYYYMMDD, iFK_利用者)
    End Sub
End Class
