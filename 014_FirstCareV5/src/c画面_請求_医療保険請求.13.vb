' Lays out the cells of the 様式第三 visiting-nursing claim form (訪問看護療養費請求書) by appending c印刷_Cell
' objects to pdList, split into header, detail and footer routines. Each cell is usually made by
' copying the previous one to the right, below or at the same position and then overriding its
' size, font and text. Variables such as p2, pBase and pBase2 hold anchor cells so that layout can
' return to an earlier row or column. The routines share class state: the A4 margin fields,
' m請求先_様式三 for the addressee wording, and 公費種類数, which the detail routine sets to the clamped
' count of public-expense rows.
Imports FCLib
Imports FCLib.fc.d日付関係
Imports FCLib.fc.s文字関係

Partial Public Class c画面_請求_医療保険請求
	Inherits c画面_基本

	''' <summary>
	''' Draws the page frame, billing month, title, vertical form label, addressee line, station
	''' address and name block, operator name, and today's date.
	''' </summary>
	Private Sub Print様式第三_Header(iData As cデータ_医療_保険請求, ByRef pdList As List(Of c印刷_Cell))
		Dim p As New c印刷_Cell
		Dim p2 As c印刷_Cell

		' The outer frame runs from the top margin to the page height, with the heaviest border
		' weight used on the form.
		p = New c印刷_Cell(pdList)
		With p
			.top = mA4_上端_top
			.left = mA4_左端_left
			.width = mA4_たて_width
			.height = mA4_たて_height - mA4_上端_top
			.NoFrame = False
			.FrameBold = 8
		End With

		' Copying to the same position and then setting top and left places this cell absolutely
		' rather than relative to the frame.
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
		With p
			.top = mA4_上端_top + 20
			.left = mA4_左端_left
			.width = 80
			.height = 40
			.NoFrame = True
			.FontSet(10, "ＭＳ ゴシック", False, False)
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			' 出力対象年月 is turned into the first day of that month and printed as an era year-month
			' followed by 分.
			.Text1 = 和暦YM(西暦YM_Int2Date月初(iData.出力対象年月), False) & "分"
		End With

		' p2 keeps the billing-month cell so that the insurer rows start below it, not below the
		' title or the vertical label.
		p2 = p

		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.width = 800
			.FontSet(10, "ＭＳ ゴシック", False, False)
			.TextAlignH = en.印刷セル_テキスト印刷位置.右
			.Text1 = "訪問看護療養費請求書"
		End With

		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.top = mA4_上端_top
			.left = mA4_たて_width
			.width = 60
			.height = 180
			.NoFrame = True
			.FontSet(11, "ＭＳ ゴシック", False, False)
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			' A line break after each character stacks the label vertically in a tall, narrow
			' cell.
			.Text1 = "様" & vbCrLf & "式" & vbCrLf & "第" & vbCrLf & "三"
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
		End With

		' 保険者
		p = p2.CellCopy(pdList, en.印刷セル_コピー方向.下)
		' This 20-high copy with blank text acts only as a spacer between the month line and the
		' insurer caption.
		With p
			.height = 20
			.Text1 = ""
		End With
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With p
			.width = 180
			.height = 40
			.FontSet(9, "ＭＳ ゴシック", False, False)
			.NoFrame = True
			.Text1 = "保  険  者"
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
		End With
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
		With p
			.left = mA4_左端_left + 1000
			.width = 240
			.FontSet(8, "ＭＳ ゴシック", False, False)
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.Text1 = "ステーションコード"
		End With
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With p
			.width = 500
			.height = 30
			.TextAlignH = en.印刷セル_テキスト印刷位置.右
			.FontSet(10, "ＭＳ ゴシック", False, False)
			.Text1 = iData.都道府県番号 & " - " & iData.訪問看護ステーションコード
			.WithUnderLine = 4
		End With

		p = p.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With p
			.left = mA4_左端_left
			.width = 600
			.height = 40
			.FontSet(9, "ＭＳ ゴシック", False, False)
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.TextAlignV = en.印刷セル_テキスト印刷位置.上
			Dim 広域連合番号 As String = ""
			Dim 広域連合名 As String = ""
			広域連合番号 = c医療_請求_利用者情報.c医療_広域連合.f_Find広域連合番号(CInt(Mid(iData.保険者番号, 3, 2)))
			広域連合名 = c医療_請求_利用者情報.c医療_広域連合.f_Find都道府県(CInt(Mid(iData.保険者番号, 3, 2))) & "後期高齢者医療広域連合"

			.Text1 = " "
			' The setting picks number, name or both; any other value prints only the leading
			' blank and 殿.
			If m請求先_様式三 = "両方" Then
				.Text1 &= " " & 広域連合番号 & " " & 広域連合名
			ElseIf m請求先_様式三 = "保険者番号" Then
				.Text1 &= " " & 広域連合番号
			ElseIf m請求先_様式三 = "保険者名" Then
				.Text1 &= " " & 広域連合名
			End If
			.Text1 &= "  殿"
		End With
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With p
			.left = 350
			.width = 350
			.Text1 = "下記のとおり請求する。"
		End With
		' ステーション
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.left = mA4_左端_left + 750
			.width = 270
			.height = 90
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.TextAlignV = en.印刷セル_テキスト印刷位置.下
			.FontSet(7, "ＭＳ ゴシック", False, False)
			.Text1 = "訪問看護ステーション  "
			.Text2 = "の所在地および名称    "

		End With

		' Two address lines are the default; only the short single-line case below drops this to
		' 1.
		Dim ADDRESS行数 As Integer = 2
		Dim ADDRESS配列(1) As String

		Dim ステーションadd As String = iData.訪問看護ステーションの住所地_都道府県 & iData.訪問看護ステーションの住所地_市区町村 & iData.訪問看護ステーションの住所地
		If iData.訪問看護ステーションの住所地2 <> "" Then
			ADDRESS配列(0) = Mid(ステーションadd, 1, 一行あたりの文字数_ステーション住所)
			ADDRESS配列(1) = Mid(iData.訪問看護ステーションの住所地2, 1, 一行あたりの文字数_ステーション住所)
		Else
			' LenB counts bytes, so full-width characters count as two and the threshold is twice
			' the character limit. For example, a limit of 20 splits the address once it exceeds
			' 40 bytes. Elements 1 and 2 of the MakeSentence result become the two lines.
			If LenB(ステーションadd) > 一行あたりの文字数_ステーション住所 * 2 Then
				ADDRESS配列(0) = MakeSentence(ステーションadd, 一行あたりの文字数_ステーション住所, vbCrLf, False)(1)
				ADDRESS配列(1) = MakeSentence(ステーションadd, 一行あたりの文字数_ステーション住所, vbCrLf, False)(2)
			Else
				ADDRESS行数 = 1
				ADDRESS配列(0) = ステーションadd
			End If
		End If

		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		For i As Integer = 0 To ADDRESS行数 - 1
			With p
				.FontSet(6, "ＭＳ ゴシック", False, False)
				.Text1 = ADDRESS配列(i)
				.TextAlignV = en.印刷セル_テキスト印刷位置.下
				.TextAlignH = en.印刷セル_テキスト印刷位置.左
				.width = 700
				.height = 30
				.BackColor = Drawing.Color.White
				.NoFrame = True
			End With
			' Each pass moves one row down, so after the loop p sits just below the last address
			' line, where the company, station and phone block goes.
			p = p.CellCopy(p, pdList, en.印刷セル_コピー方向.下, 1)
		Next
		With p
			.width = 800
			.height = 60
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.FontSet(6, "ＭＳ ゴシック", False, False)
			' Company and station names are cut to 50 bytes to fit the 6-point line.
			.Text1 = PropLog.midByte(iData.法人名, 50)
			.Text2 = PropLog.midByte(iData.訪問看護ステーションの名称, 50)
			If iData.訪問看護ステーションのTEL <> "" Then
				.Text3 = "TEL " & iData.訪問看護ステーションのTEL
			Else
				.Text3 = ""
			End If
		End With
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With p
			.left = mA4_左端_left + 750
			.FontSet(7, "ＭＳ ゴシック", False, False)
			.width = 700
			.height = 50
			.TextAlignV = en.印刷セル_テキスト印刷位置.上
			.Text1 = PropLog.midByte("指定訪問看護事業者氏名  " & iData.事業者氏名, 58)
		End With

		' 訪問看護療養費
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.width = 220
			.Text1 = ""
			.FontSet(10, "ＭＳ ゴシック", False, False)
			.TextAlignH = en.印刷セル_テキスト印刷位置.右
		End With
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
		With p
			.left = mA4_左端_left
			.width = 340
			.Text1 = 和暦YMD(fc.d日付関係.当日(False), False)
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			' The Tag marks this cell as the print-date cell among the cells in pdList.
			.Tag = "当日"
		End With
	End Sub

	''' <summary>
	''' Prints the 後期高齢 table from jData, with 9割 in index 0 and 7割 in index 1, then the 公費 table
	''' from the entries of kData that have cases.
	''' </summary>
	Private Sub Print様式第三_Detail(i医療請求データリスト As cデータ_医療_保険請求, ByRef pdList As List(Of c印刷_Cell), jData() As 医療請求様式データ, kData() As 医療請求様式データ)
		Dim p As c印刷_Cell = New c印刷_Cell(pdList)
		Dim pBase As c印刷_Cell
		Dim p2 As c印刷_Cell

		'後期高齢9割
		With p
			.top = 500
			.left = mA4_左端_left + 40
			.width = 250
			.height = 40
			.NoFrame = True
			.FontSet(9, "ＭＳ ゴシック", False, False)
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.Text1 = "後期高齢者医療"
		End With

		p = p.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With p
			.left = mA4_左端_left + 30
			.NoFrame = False
			.FrameBold = 4
			.width = 400
			' Being two rows high lets the row-label cells copied down from pBase span both the 請求
			' and ※決定 rows.
			.height = 45 * 2
			.Text1 = ""
		End With
		pBase = p
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.width = 220
			.FontSet(10, "ＭＳ ゴシック", False, False)
			.TextAlignH = en.印刷セル_テキスト印刷位置.中央
			.Text1 = "件　数"
		End With
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.Text1 = "日　数"
		End With
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.width = 260
			.Text1 = "金額"
		End With
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.width = 300
			.Text1 = "負担金額"
		End With
		p = pBase.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With p
			.width = 280
			.FontSet(10, "ＭＳ ゴシック", False, False)
			.TextAlignH = en.印刷セル_テキスト印刷位置.中央
			.TextAlignV = en.印刷セル_テキスト印刷位置.中央
			.Text1 = "後期高齢9割"

		End With
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.width = 120
			.height = 45
			.FontSet(9, "ＭＳ ゴシック", False, False)
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.Text1 = "　請求"
		End With

		' p2 anchors the 請求 row so that the ※決定 row and the bold row outline can be placed from
		' it.
		p2 = p

		'件数'
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.width = 220
			.TextAlignH = en.印刷セル_テキスト印刷位置.右
			' With the "#" format a zero prints as an empty string. The trailing space keeps
			' digits off the right border.
			.Text1 = Format(jData(0).件数, "#,###,###") & " "
		End With

		'日数'
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.Text1 = Format(jData(0).日数, "#,###,###") & " "
		End With

		'金額'
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.width = 260
			.Text1 = Format(jData(0).金額, "#,###,###") & " "
		End With

		'負担金額'
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.width = 300
			.Text1 = Format(jData(0).負担金額, "#,###,###") & " 　 "
		End With
		' A second cell at the same spot prints the yen unit right-aligned over the amount, which
		' is why the amount text ends in extra spaces.
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
		With p
			.TextAlignH = en.印刷セル_テキスト印刷位置.右
			.Text1 = txt円
		End With
		p = p2.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With p
			.FontSet(9, "ＭＳ ゴシック", False, False)
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.Text1 = "※決定"
		End With
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.width = 220
			.Text1 = ""
		End With
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.width = 260
		End With
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.width = 300
		End With
		' 1120 = 120 + 220 + 220 + 260 + 300, the width of the 請求 label plus the four value
		' columns, so the heavier frame outlines the whole 請求 row.
		p = p2.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
		With p
			.width = 1120
			.FrameBold = 8
		End With

		'後期高齢7割
		p = pBase.CellCopy(pdList, en.印刷セル_コピー方向.下)
		' The first copy down from pBase lands on the 9割 label; the second lands below it,
		' starting the 7割 block.
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With p
			.width = 280
			.FontSet(10, "ＭＳ ゴシック", False, False)
			.TextAlignH = en.印刷セル_テキスト印刷位置.中央
			.TextAlignV = en.印刷セル_テキスト印刷位置.中央
			.Text1 = "後期高齢7割"

		End With
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.width = 120
			.height = 45
			.FontSet(9, "ＭＳ ゴシック", False, False)
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.Text1 = "　請求"
		End With

		' pBase2 plays the same anchor role for the 7割 rows that p2 played for the 9割 rows.
		Dim pBase2 As c印刷_Cell = p

		'件数'
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.width = 220
			.TextAlignH = en.印刷セル_テキスト印刷位置.右
			.Text1 = Format(jData(1).件数, "#,###,###") & " "
		End With

		'日数'
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.Text1 = Format(jData(1).日数, "#,###,###") & " "
		End With

		'金額'
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.width = 260
			.Text1 = Format(jData(1).金額, "#,###,###") & " "
		End With

		'負担金額'
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.width = 300
			.Text1 = Format(jData(1).負担金額, "#,###,###") & " "
		End With

		p = pBase2.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With p
			.FontSet(9, "ＭＳ ゴシック", False, False)
			.Text1 = "※決定"
		End With
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.width = 220
			.Text1 = ""
		End With
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.width = 260
		End With
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.width = 300
		End With
		p = pBase2.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
		With p
			.width = 1120
			.FrameBold = 8
		End With
		' The 公費 section uses an absolute top of 900, independent of where the insurance table
		' ended.
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
		With p
			.top = 900
			.left = mA4_左端_left + 40
			.width = 250
			.height = 40
			.NoFrame = True
			.FontSet(9, "ＭＳ ゴシック", False, False)
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.Text1 = "公費負担医療"
		End With
		' Holds the kData indices with at least one case, in array order, so that empty
		' public-expense kinds get no row.
		Dim 公費ArrayList = New List(Of Integer)
		For i As Integer = 0 To UBound(kData)
			If kData(i).件数 > 0 Then
				公費ArrayList.Add(i)
			End If
		Next
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With p
			.left = mA4_左端_left + 30
			.NoFrame = False
			.FrameBold = 4
			.width = 400
			.height = 45 * 2
			.Text1 = ""
		End With
		pBase = p
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)

		With p
			.width = 220
			.FontSet(10, "ＭＳ ゴシック", False, False)
			.TextAlignH = en.印刷セル_テキスト印刷位置.中央
			.TextAlignV = en.印刷セル_テキスト印刷位置.中央
			.Text1 = "件　数"
		End With
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.Text1 = "日　数"
		End With
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.width = 260
			.Text1 = "金額"
		End With
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.width = 300
			.Text1 = "負担金額"
		End With

		Dim 保険金額 As Integer = 0
		' Row 0 is placed directly under the header row. Later rows use the fixed top below.
		Print様式第二_三_DetailExtracted_公費(pBase.top + pBase.height, pdList, 公費ArrayList, 0, kData, 保険金額)
		公費種類数 = 公費ArrayList.Count

		' The row count is clamped to 3–10. With no kinds the loop still requests rows 1 and 2;
		' with 12 kinds only rows 0–9 are requested.
		If 公費種類数 > 10 Then
			公費種類数 = 10
		ElseIf 公費種類数 < 3 Then
			公費種類数 = 3
		End If

		' top is passed both as the row position and as the last argument, which in the first call
		' received 保険金額.
		Dim top = 1120
		For i As Integer = 1 To 公費種類数 - 1

			Print様式第二_三_DetailExtracted_公費(top, pdList, 公費ArrayList, i, kData, top)
		Next
	End Sub

	''' <summary>
	''' Draws the ※高額療養費 box with empty 件数 and 金額 fields, then the paper-size note at the bottom
	''' edge.
	''' </summary>
	Private Sub Print様式第三_Footer(i医療請求データリスト As cデータ_医療_保険請求, ByRef pdList As List(Of c印刷_Cell))
		Dim p As c印刷_Cell = New c印刷_Cell(pdList)
		Dim p2 As c印刷_Cell
		'高額療養費
		With p
			' These are absolute page coordinates, placing the box below the 公費 rows on the right
			' side.
			.top = 2380
			.left = mA4_左端_left + 1140
			.width = 190
			.height = 45 * 2
			.FontSet(8, "ＭＳ ゴシック", False, False)
			.FrameBold = 8
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.TextAlignV = en.印刷セル_テキスト印刷位置.中央
			.Text1 = "※高額療養費"

		End With

		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)

		With p
			.width = 120
			.height = 45
			.FontSet(9, "ＭＳ ゴシック", False, False)
			.TextAlignH = en.印刷セル_テキスト印刷位置.中央
			.Text1 = "件数"
		End With


		' p2 anchors the 件数 label so the 金額 label can be placed directly beneath it.
		p2 = p
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.width = 250
			.Text1 = ""
		End With

		p = p2.CellCopy(pdList, en.印刷セル_コピー方向.下)
		With p
			.FontSet(9, "ＭＳ ゴシック", False, False)
			.Text1 = "金額"
		End With
		p = p.CellCopy(pdList, en.印刷セル_コピー方向.右)
		With p
			.width = 250
			.Text1 = ""
		End With


		p = p.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
		With p
			' The note's top is the page height itself, putting it along the bottom of the outer
			' frame drawn by the header.
			.top = Me.mA4_たて_height
			.left = mA4_左端_left + 80
			.width = 800
			.NoFrame = True
			.FontSet(9, "ＭＳ ゴシック", False, False)
			.TextAlignH = en.印刷セル_テキスト印刷位置.左
			.Text1 = "備考　この用紙は、日本工業規格A列4番とすること。"
		End With

	End Sub

End Class
