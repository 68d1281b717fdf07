' Builds the print-cell layouts for two medical-insurance claim forms, 様式第二 and 様式第三, by appending
' positioned c印刷_Cell objects to page lists. For 様式第二, the Detail routine draws a fixed seven-row
' insurance block and a public-expense block of three to ten rows, each drawn by a shared row
' helper. Detail stores the row count in the 公費種類数 field, and the Footer reads it to place itself,
' so Detail must run first. For 様式第三, Print様式第三 splits the records into runs with the same 出力対象年月.
' m_集計2Print様式第三 sorts each run by insurer number, totals it, and adds one finished page list to
' pdListOfList for each change in digits 3–4 of the insurer number.
Option Strict Off
Option Explicit On

Imports FirstCareV5
Imports FCLib

Partial Public Class c画面_請求_医療保険請求
	Inherits c画面_基本


	''' <summary>
	''' Lays out the 様式第二 body. Seven fixed insurance rows take their figures from jData by
	''' position, so jData needs at least seven entries in the label order. Public-expense rows take
	''' their figures from kData, indexed by two-digit code.
	''' </summary>
	Private Sub Print様式第二_Detail(ByVal iData As cデータ_医療_保険請求, ByRef pdList As List(Of c印刷_Cell), ByVal jData() As 医療請求様式データ, ByVal kData() As 医療請求様式データ)

		Dim pd1 As New c印刷_Cell(pdList) 'ヘッダー
        Dim pdBase As c印刷_Cell
        Dim pd4 As c印刷_Cell
        Dim pd行枠 As c印刷_Cell
        Dim 学校選択 As Integer

		'--- Cell List ---

		'//1段目ブロック（国保　一般）
        With pd1
            .top = 500
            .left = mA4_左端_left + 40
            .width = 250
            .height = 40
            .NoFrame = True
            .FontSet(9, "ＭＳ ゴシック")
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .Text1 = "国民健康保険"
        End With

        ' The framed cell below the caption is the label area of the header row. Its width of 400
        ' equals the 290-wide row label plus the 110-wide 請求 column.
        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.下方向)
        With pd1
            .left = mA4_左端_left + 30
            .NoFrame = False
            .FrameBold = 4
            .width = 400
            .height = 90
            .Text1 = ""
        End With

        ' pdBase is kept so that every data row can copy its 400×90 label frame from it later.
        pdBase = pd1

        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
        With pd1
            .width = 220
            .FontSet(10, "ＭＳ ゴシック")
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "件" & "　" & "数"
        End With

        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
        With pd1
            .Text1 = "日" & "　" & "数"
        End With

        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
        With pd1
            .width = 260
            .Text1 = "金額"
        End With

        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
        With pd1
            .width = 300
            .Text1 = "負担金額"
        End With

        ' Only serves as a template for the loop, which resets left and top on each pass.
        pd1 = pdBase.CellCopy(pdList, en.印刷セル_コピー方向.下方向)

        Dim pdY As Integer '前回のＹ座標を持っておく
		' The three arrays run in parallel and give the first, second and third label lines for
		' each row. An empty string means that line is absent.
		Dim セル項目配列1() As String = {"一般被保険者", "一般被保険者", "一般被保険者", "一般被保険者", "退職者", "退職者", "退職者"}
		Dim セル項目配列2() As String = {"(70歳以上一般・低所", "(70歳以上7割)", "", "(6歳)", "(本人)", "(被扶養者)", "(6歳)"}
		Dim セル項目配列3() As String = {"得)", "", "", "", "", "", ""}
        Dim seFloor As Integer
		' Top of the first data row. Each pass moves pdY down to the row below.
		pdY = 630
		学校選択 = 0
        Dim cnt As Integer
        For cnt = 0 To セル項目配列1.Length - 1
            ' The number of label lines picks how the 90-high row is split: one line gives one
            ' 90-high cell, two give two 45-high cells, and three give three unframed 30-high
            ' cells. For example, index 0 has all three lines, so its label is printed as three
            ' 30-high cells and pd行枠 supplies its border.
            If セル項目配列3(cnt) = "" Then
                If セル項目配列2(cnt) = "" Then
                    With pd1
                        .left = mA4_左端_left + 30
                        .top = pdY
                        .width = 290
                        .height = 90
                        .NoFrame = False
                        .FontSet(8, "ＭＳ ゴシック")
                        .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                        .Text1 = セル項目配列1(cnt)
                    End With
                Else
                    With pd1
                        .left = mA4_左端_left + 30
                        .top = pdY
                        .width = 290
                        .height = 45
                        .FontSet(8, "ＭＳ ゴシック")
                        .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                        .Text1 = セル項目配列1(cnt)
                    End With

                    pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下方向, 1)
                    With pd1
                        .Text1 = セル項目配列2(cnt)
                    End With
                End If
            Else
                With pd1
                    .left = mA4_左端_left + 30
                    .top = pdY
                    .width = 290
                    .height = 30
                    .FontSet(8, "ＭＳ ゴシック")
                    .NoFrame = True
                    .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                    .Text1 = セル項目配列1(cnt)
                End With

                pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下方向, 1)
                With pd1
                    .Text1 = セル項目配列2(cnt)
                End With

                pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下方向, 1)
                With pd1
                    .Text1 = セル項目配列3(cnt)
                End With
            End If

            ' Top is reset to pdY because the label copies moved pd1 down within the row.
            pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.右方向, 1)
            With pd1
                .top = pdY
                .width = 110
                .height = 45
                .NoFrame = False
                .TextAlignH = en.印刷セル_テキスト印刷位置.左
                .Text1 = "  請求"
                .Text2 = ""
                .Text3 = ""
            End With

            学校選択 = pd1.left

            ' The "#,###,###" format produces an empty string for zero, so a zero count, day total
            ' or amount prints as a blank cell.
            pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.右方向, 1)
            With pd1
                .width = 220
                .TextAlignH = en.印刷セル_テキスト印刷位置.右
                .Text1 = Format(jData(cnt).件数, "#,###,###") & " "
            End With

            pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.右方向, 1)
            With pd1
                .Text1 = Format(jData(cnt).日数, "#,###,###") & " "
            End With

            pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.右方向, 1)
            With pd1
                .width = 260
                .Text1 = Format(jData(cnt).金額, "#,###,###") & " "
            End With

            pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.右方向, 1)
            With pd1
                .width = 300
                .Text1 = Format(jData(cnt).負担金額, "#,###,###") & " "
            End With

            ' An overlay spans the 請求 cell and the four value columns (110+220+220+260+300 = 1110)
            ' and draws their outline with the heavier frame weight 8.
            pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.なし)
            With pd1
                .left = 学校選択
                .top = pdY
                .width = 1110
                .FrameBold = 8
            End With

            ' The ※決定 line under 請求 gets empty value cells to be filled in by hand.
            pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下方向, 1)
            With pd1
                .left = 学校選択
                .width = 110
                .TextAlignH = en.印刷セル_テキスト印刷位置.左
                .Text1 = "※決定"
                .FrameBold = 4
            End With

            pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.右方向, 1)
            With pd1
                .width = 220
                .Text1 = ""
            End With

            ' The first copy keeps width 220 for the 日数 column, and the second becomes the
            ' 260-wide 金額 column.
            pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.右方向, 1)
            pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.右方向, 1)
            With pd1
                .width = 260
            End With

            pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.右方向, 1)
            With pd1
                .width = 300
            End With

            ' This unframed cell under the 決定 line prints nothing. Only its top is used, as the
            ' next row's pdY.
            pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下方向, 1)
            With pd1
                .NoFrame = True
            End With

            ' Draws the row's frame around the label column from pdBase. The three-line label
            ' cells are unframed and depend on it.
            pd行枠 = pdBase.CellCopy(pdList, en.印刷セル_コピー方向.なし)
            With pd行枠
                .top = pdY
                .NoFrame = False
            End With
            pdY = pd1.top
        Next

		' The public-expense section starts at a fixed top, independent of where the insurance
		' rows ended.
		pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.なし)
        With pd1
            .top = 1320
            .left = mA4_左端_left + 40
            .width = 250
            .height = 40
            .NoFrame = True
            .FontSet(9, "ＭＳ ゴシック")
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .Text1 = "公費負担医療"
        End With

        Dim 公費buff As New List(Of Integer) 'ここに記録していく
        Dim 公費saisyo As Integer

        ' Collects the kData indices that have claims, in ascending order. Each index is the
        ' public-expense code that is printed as the row label.
        For 公費saisyo = 0 To UBound(kData)
            If kData(公費saisyo).件数 > 0 Then
                公費buff.Add(公費saisyo)
            End If
        Next

        ' Under this setting, codes 81–83 come first and all other codes follow, each group
        ' keeping its ascending order. For example, [12, 54, 81] becomes [81, 12, 54].
        If mCashManager.m初期値情報.医療看護_公費_山梨ルール_様式二 = True Then
            Dim is一般 As New List(Of Integer)
            Dim 後期 As New List(Of Integer)
            For Each add As Integer In 公費buff
                If 81 <= add AndAlso add <= 83 Then
                    is一般.Add(add)
                Else
                    後期.Add(add)
                End If
            Next

            '一般
            公費buff = New List(Of Integer)
            For Each add As Integer In is一般
                公費buff.Add(add)
            Next
            '後期
            For Each add As Integer In 後期
                公費buff.Add(add)
            Next

        End If

        ' pd4 holds this header row so that the first public-expense row can start at its bottom
        ' edge.
        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.下方向)
        With pd1
            .left = mA4_左端_left + 30
            .NoFrame = False
            .FrameBold = 4
            .width = 400
            .height = 90
            .Text1 = ""
        End With

        pd4 = pd1

        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
        With pd1
            .width = 220
            .FontSet(10, "ＭＳ ゴシック")
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "件" & "　" & "数"
        End With

        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
        With pd1
            .Text1 = "日" & "　" & "数"
        End With

        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
        With pd1
            .width = 260
            .Text1 = "金額"
        End With

        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
        With pd1
            .width = 300
            .Text1 = "負担金額"
        End With

        pdY = 0
        ' Draws row 0. pdY comes back as the top for the next row, and seFloor carries it forward.
        Print様式第二_三_DetailExtracted_公費(pd4.top + pd4.height, pdList, 公費buff, 0, kData, pdY)
        seFloor = pdY

        公費種類数 = 公費buff.Count

        ' 公費種類数 is a class field and is also read by Print様式第二_Footer. Clamping it keeps the
        ' section between three and ten rows.
        Select Case 公費種類数
            Case Is > 10
                公費種類数 = 10

            Case Is < 3
                公費種類数 = 3
        End Select

        ' Together with row 0 this draws 公費種類数 rows. Two codes give three rows with the last one
        ' blank. Twelve codes give ten rows, and the codes after the tenth are not printed.
        For 学校 As Integer = 1 To 公費種類数 - 1
            Print様式第二_三_DetailExtracted_公費(seFloor, pdList, 公費buff, 学校, kData, pdY)
            seFloor = pdY
        Next

    End Sub

	''' <summary>
	''' Appends one framed public-expense row at top t for entry i of 公費buff, then returns in nowTop
	''' the top where the next row should start. An i past the end of the list gives a blank row of
	''' the same size.
	''' </summary>
	Private Sub Print様式第二_三_DetailExtracted_公費(ByVal t As Integer, ByVal pdList As List(Of c印刷_Cell), ByVal 公費buff As List(Of Integer), ByVal i As Integer, ByVal kData() As 医療請求様式データ, ByRef nowTop As Integer)
		Dim pd1 As New c印刷_Cell()
		pdList.Add(pd1)

        With pd1
            .left = mA4_左端_left + 30
            .top = t
            .width = 280
            .height = 90
            .FontSet(10, "ＭＳ ゴシック")
            .NoFrame = False
            .FrameBold = 4
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央

            If 公費buff.Count > i Then
                .Text1 = 公費buff(i).ToString
            Else
                .Text1 = ""
            End If
        End With

		pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
		With pd1
			.width = 120
			.height = 45
			.FontSet(9, "ＭＳ ゴシック")
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.Text1 = "　請求"
		End With

		' Records the 請求 column's left edge so the outline overlay and the 決定 line line up with
		' it.
		Dim 学校 As Integer = pd1.left

		pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
		With pd1
			.width = 220
			.TextAlignH = en.印刷セル_テキスト印刷位置.右

			If 公費buff.Count > i Then
				.Text1 = Format(kData(公費buff(i)).件数, "#,###,###") & " "
			Else
				.Text1 = ""
			End If
		End With

		pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
		With pd1
			.width = 220
			.TextAlignH = en.印刷セル_テキスト印刷位置.右

			If 公費buff.Count > i Then
				.Text1 = Format(kData(公費buff(i)).日数, "#,###,###") & " "
			Else
				.Text1 = ""
			End If
		End With

		pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
		With pd1
			.width = 260

			If 公費buff.Count > i Then
				.Text1 = Format(kData(公費buff(i)).金額, "#,###,###") & " "
			Else
				.Text1 = ""
			End If
		End With

		pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
		With pd1
			' The 負担金額 column is filled only when the INI option is on and the row holds a code.
			If FCLib.PropIni.PrintOption医療保険請求_様式四_Is公費の負担金額を記載 And 公費buff.Count > i Then
				' A zero amount is handled separately because the number format would print it as
				' blank. The second option chooses "0 " or blank.
				If kData(公費buff(i)).公費自己負担額 = 0 Then
					.Text1 = IIf(FCLib.PropIni.PrintOption医療保険請求_様式四_Is公費の負担金額を記載_0円でも記載, "0 ", "")
				Else
					.Text1 = Format(kData(公費buff(i)).公費自己負担額, "#,###,###") & " "
				End If
			Else
				.Text1 = ""
			End If

			.width = 300
		End With

		' The outline covers 120+220+220+260+300 = 1120, so it is wider than in the insurance rows
		' because this row's 請求 cell is 120 wide.
		pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.なし)
		With pd1
			.left = 学校
			.top = t
			.width = 1120
			.FrameBold = 8
		End With

		pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.下方向)
		With pd1
			.left = 学校
			.width = 120
			.FontSet(9, "ＭＳ ゴシック")
			.FrameBold = 4
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.Text1 = "※決定"
		End With

		pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
		With pd1
			.width = 220
			.Text1 = ""
		End With

		pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
		pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
		With pd1
			.width = 260
		End With

		pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
		With pd1
			.width = 300
		End With

		pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.下方向)
		With pd1
			.NoFrame = True
		End With

        ' The unframed cell below the 決定 line marks the next row's top for the caller's chain of
        ' rows.
        nowTop = pd1.top
	End Sub

	''' <summary>
	''' Draws the ※高額療養費 block (count and amount boxes for 一般被保険者 and 退職者) and the paper-size remark
	''' at the page bottom.
	''' </summary>
	Private Sub Print様式第二_Footer(ByVal i医療請求データリスト As cデータ_医療_保険請求, ByRef pdList As List(Of c印刷_Cell))
        Dim pd1 As New c印刷_Cell(pdList)
        Dim pdBase As c印刷_Cell

        With pd1
			' Shifts the block down 90 for each public-expense row beyond three. For example,
			' 公費種類数 = 5 gives 1790 + 2×90 = 1970.
			If 公費種類数 > 3 Then
				.top = 1790 + ((公費種類数 - 3) * 90)
			Else
				.top = 1790
			End If
			.left = mA4_左端_left + 430
			.width = 220
            .height = 90
            .FontSet(9, "ＭＳ ゴシック")
			.FrameBold = 4
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.TextAlignV = en.印刷セル_テキスト印刷位置.中央
			.Text1 = "※高額療養費"
		End With

        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
        With pd1
			.Text1 = "一般被保険者"
		End With

		pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
        With pd1
            .width = 80
            .height = 45
            .Text1 = "件数"
        End With

		' pdBase keeps the 件数 label so the 金額 label can be copied below it and the 退職者 block can
		' be positioned from it.
		pdBase = pd1
		pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
        With pd1
            .width = 180
            .Text1 = ""
        End With

		pd1 = pdBase.CellCopy(pdList, en.印刷セル_コピー方向.下方向)
        With pd1
            .Text1 = "金額"
        End With

		pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
        With pd1
            .width = 180
            .Text1 = ""
        End With

		' The copy to the right of the 件数 label lands on the 180-wide blank value cell, so it is
		' moved another 180 to the right.
		pd1 = pdBase.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
		With pd1
			.left = .left + 180
			.width = 210
            .height = 90
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
			.Text1 = "退職者"
		End With

		pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
        With pd1
            .width = 90
            .height = 45
            .Text1 = "件数"
        End With

		pdBase = pd1
		pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
        With pd1
            .width = 260
            .Text1 = ""
        End With

        pd1 = pdBase.CellCopy(pdList, en.印刷セル_コピー方向.下方向)
        With pd1
            .Text1 = "金額"
        End With

		pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
		With pd1
			.width = 260
			.Text1 = ""
		End With

        ' The remark is placed at the A4 height value, below all earlier cells.
        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.なし)
		With pd1
			.top = mA4_たて_height
			.left = mA4_左端_left + 80
			.width = 800
			.NoFrame = True
			.FontSet(9, "ＭＳ ゴシック")
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.Text1 = "備考　この用紙は、日本工業規格A列4番とすること。"
        End With

    End Sub

    ''' <summary>
    ''' Splits the records into runs of consecutive entries with the same 出力対象年月 and hands each run
    ''' to m_集計2Print様式第三. Entries with the same month that are not adjacent form separate runs, so
    ''' the caller's order decides the grouping. An empty list prints nothing.
    ''' </summary>
    Public Sub Print様式第三(ByVal i医療請求データリスト As List(Of cデータ_医療_保険請求), ByRef pdList As List(Of c印刷_Cell), ByRef pdListOfList As List(Of List(Of c印刷_Cell)))
        Dim 出力対象年月 As New List(Of cデータ_医療_保険請求)
        Dim 出力対象年月保持 As Integer

        Dim 件数 As Integer
        出力対象年月保持 = 0
        件数 = 0

        '出力対象年月の区切り単位でPrintOutしていく
        For Each i対象 As cデータ_医療_保険請求 In i医療請求データリスト

            ' A change of month flushes the run collected so far before the current record starts
            ' a new one. The first record never triggers this because 件数 is still 0.
            If 0 < 件数 AndAlso 出力対象年月保持 <> i対象.出力対象年月 Then
                m_集計2Print様式第三(出力対象年月, pdList, pdListOfList)
                出力対象年月.Clear()
            End If

            出力対象年月.Add(i対象)
            出力対象年月保持 = i対象.出力対象年月
            件数 += 1

            ' The last record flushes the run it has just joined, so no trailing group is left
            ' unprinted.
            If 件数 = i医療請求データリスト.Count Then
                m_集計2Print様式第三(出力対象年月, pdList, pdListOfList)
                出力対象年月.Clear()
            End If

        Next
    End Sub

    '************************************************************************************************
    '機能      : 保険者ごとに集計して様式第三を印刷
    '返り値    : なし
    '機能説明  : なし
    '引数      : なし
    '備考      :
    '************************************************************************************************
    Private Sub m_集計2Print様式第三(ByVal iListData As List(Of cデータ_医療_保険請求), ByRef pdList As List(Of c印刷_Cell), ByRef pdListOfList As List(Of List(Of c印刷_Cell)))
        ' After sorting, records with the same insurer-number digits are adjacent, which lets one
        ' pass total each group.
        Dim 保険者でならんだリスト As List(Of cデータ_医療_保険請求) = 医療請求_集計.保険者番号でソート(iListData)

        Dim i As Integer
        ' kouki(2) allocates three slots, and only indexes 0 and 1 are created and totalled.
        Dim kouki(2) As 医療請求様式データ
        kouki(0) = New 医療請求様式データ
        kouki(1) = New 医療請求様式データ
        ' Slots 0–100 are indexed by the first two digits of a public-expense payer number, so any
        ' two-digit code fits.
        Dim 公費 As 医療請求様式データ() = New 医療請求様式データ(100) {}
        For i = 0 To UBound(公費)
            公費(i) = New 医療請求様式データ
        Next

        Dim 件数 As Integer = 0
        Dim j As Integer, mae As cデータ_医療_保険請求 = New cデータ_医療_保険請求
        Dim 前保険者番号 As Integer
        Dim 現保険者番号 As Integer
        Dim チェンジフラグ As Boolean

        前保険者番号 = 0 : 現保険者番号 = 0
        チェンジフラグ = False
        ' The caller's pdList is replaced, and each finished page gets its own new list.
        pdList = New List(Of c印刷_Cell)

        For Each CashPack As cデータ_医療_保険請求 In 保険者でならんだリスト

            ' Groups are keyed on characters 3–4 of the insurer number, not on the whole number.
            If 件数 <> 0 Then
                前保険者番号 = FCLib.fc.ToInt(Mid(mae.保険者番号, 3, 2), False)
                現保険者番号 = FCLib.fc.ToInt(Mid(CashPack.保険者番号, 3, 2), False)
                If 現保険者番号 <> 前保険者番号 Then チェンジフラグ = True
            Else
                チェンジフラグ = False
            End If

            ' The previous group is printed with mae as its representative record before the
            ' current record is added, so the current record starts the new group's totals.
            If チェンジフラグ Then
                '印刷はここから

                Print様式第三_Header(mae, pdList)
                Print様式第三_Detail(mae, pdList, kouki, 公費)
                Print様式第三_Footer(mae, pdList)
                pdListOfList.Add(pdList)

                pageカウント += 1
                kouki(0).clear()
                kouki(1).clear()

                For j = 0 To UBound(公費)
                    公費(j).clear()
                Next
                pdList = New List(Of c印刷_Cell)

                チェンジフラグ = False
            End If

            ' The first two digits of each payer number choose the 公費 slot. When both payer
            ' numbers share a code, their days and amounts are added into one slot. Otherwise each
            ' is added to its own slot.
            If CashPack.公費負担者番号(0) <> "" Then
                Dim junbi As Integer = fc.ToInt(Mid(CashPack.公費負担者番号(0), 1, 2), False)

                If "" = CashPack.公費負担者番号(1) Then
                    公費(junbi).add公費(CashPack.実日数_公費１, CashPack.請求金額_公費１, CashPack.負担金額_公費１)
                Else
                    Dim tenchi As Integer = fc.ToInt(Mid(CashPack.公費負担者番号(1), 1, 2), False)
                    If junbi = tenchi Then
                        '合算の必要あり
                        公費(junbi).add公費(CashPack.実日数_公費１ + CashPack.実日数_公費２, CashPack.請求金額_公費１ + CashPack.請求金額_公費２, CashPack.負担金額_公費１ + CashPack.負担金額_公費２)
                    Else
                        '順番に並べてみる
                        公費(junbi).add公費(CashPack.実日数_公費１, CashPack.請求金額_公費１, CashPack.負担金額_公費１)
                        公費(tenchi).add公費(CashPack.実日数_公費２, CashPack.請求金額_公費２, CashPack.負担金額_公費２)
                    End If
                End If
            End If

            ' Only 高齢 records go to kouki(0). 高齢７ and every other value go to kouki(1).
            If CashPack.本人_家族 = "高齢" Then
                kouki(0).[add](CashPack.実日数_保険, CashPack.請求金額_保険, CashPack.様式記載用_負担額)
            ElseIf CashPack.本人_家族 = "高齢７" Then
                kouki(1).[add](CashPack.実日数_保険, CashPack.請求金額_保険, CashPack.様式記載用_負担額)
            Else
                kouki(1).[add](CashPack.実日数_保険, CashPack.請求金額_保険, CashPack.様式記載用_負担額)
            End If
            件数 += 1

            '終わり
            If 件数 = 保険者でならんだリスト.Count Then

                ' The final group is printed with the current record, because mae is not advanced
                ' on the last pass.
                Print様式第三_Header(CashPack, pdList)
                Print様式第三_Detail(CashPack, pdList, kouki, 公費)
                Print様式第三_Footer(CashPack, pdList)

                pdListOfList.Add(pdList)
                pageカウント += 1

                kouki(0).clear()
                kouki(1).clear()

                For j = 0 To UBound(公費)
                    公費(j).clear()
                Next
                pdList = New List(Of c印刷_Cell)

                チェンジフラグ = False
            Else
                ' mae trails one record behind so that the next change of group can print with the
                ' previous group's record.
                mae = CashPack
            End If
        Next

	End Sub

End Class
