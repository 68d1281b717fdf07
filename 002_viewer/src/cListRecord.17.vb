' Builds the print cells for the billing-summary block of form 2. The block has a tall bold frame
' holding a vertical caption, a label column for items ① to ⑬, four service columns filled from
' yd(0) to yd(3), and a right-hand totals column filled from ydKihon. Every cell after the first
' comes from CellCopy, which places a copy of an anchor cell at the same spot, below it or to its
' right, so each position follows from the size of the cell before it. cellList2 and cellBox名称
' carry those anchors from step to step. Digit rows split each value with 数値_枠_変換, one character
' per box, and the block starts 10 below the incoming endOfTop and writes its own bottom edge back
' to endOfTop.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class cListRecord
	
	
	''' <summary>
	''' yd must have indices 0 to 3, because every column reads yd(j) with no bounds check.
	''' ydKihon.公費識別フラグ decides which public-fund fields reach the page. columnList is not read
	''' here.
	''' </summary>
	Private Sub Print様式2_請求額集計欄(ByRef pDataList As List(Of c印刷_Cell), ByRef columnList() As Short, ByVal yd() As cRecord, ByVal ydKihon As cRecord, ByRef endOfTop As Integer)
		
		Dim c As Long = VB.RGB(212, 212, 212) 'GryWhite
		
		Dim leftMargin As Integer = 10
		
		'めーん
		Dim top As Integer = endOfTop + 10
		
		Dim i As Integer
		
		'最上段
		Dim cellList As New c印刷_Cell
		' The first cell is appended explicitly and is also kept as cellItem, so its height can be
		' stretched after each service column.
		pDataList.Add(cellList)
		With cellList
			.FontName = "ＭＳ ゴシック"
			.Fontsize = 9
			.FrameBold = 5
			
			.left = leftMargin + 0
			.top = top
			
			.width = 50
			' 755 is only a starting height; it is overwritten at the end of every column
			' iteration.
			.height = 755
		End With
		
		'左の請求額集計欄
		Dim cellItem As c印刷_Cell = cellList
		' cellList2 holds the cell that the next column is placed to the right of; it starts as
		' the frame, so the label column lands beside it.
		Dim cellList2 As c印刷_Cell = cellList
		
		Dim cellBox名称 As c印刷_Cell
		
		Dim strTmp As String
		
		Dim height1 As Short = 55
		Dim height2 As Short = 50
		Dim height3 As Short = 60
		Dim width As Short = 50
		Dim totalWidth As Integer
		
		' The six caption characters are stacked 40 apart, starting 250 below the frame top,
		' without frames, so they sit inside the tall frame.
		cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.同位置, 1)
		With cellList
			.TextAlignH = en.印刷セル_テキスト印刷位置.センター
			.NoFrame = True
			.top = .top + 250
			.height = 40
			.Text1 = "請"
		End With
		
		cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.下, 1)
		cellList.Text1 = "求"
		
		cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.下, 1)
		cellList.Text1 = "額"
		
		cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.下, 1)
		cellList.Text1 = "集"
		
		cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.下, 1)
		cellList.Text1 = "計"
		
		cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.下, 1)
		cellList.Text1 = "欄"
		
		' The label column is 220 wide with row heights 55, 50, 50, 60, 60, 60, then 50 for ⑧ to
		' ⑬. The service and totals columns reuse the same heights so that their rows line up with
		' these labels.
		cellList = cellList.CellCopy(cellList2, pDataList, en.印刷セル_コピー方向.右, 1)
		With cellList
			.FrameBold = 5
			.FontName = "ＭＳ ゴシック"
			.Fontsize = 6
			.TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
			.height = height1
			.width = 220
			.Text1 = "①サービス種類"
			.Text2 = "　コード／②名称"
		End With
		' The ① label becomes the anchor, so column j=0 starts to its right with the 55 height.
		cellList2 = cellList
		
		cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.下, 1)
		With cellList
			.height = height2
			.Text1 = "③サービス実日数"
		End With
		
		cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.下, 1)
		cellList.Text1 = "④計画単位数"
		
		cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.下, 1)
		With cellList
			.height = height3
			.Text1 = "⑤限度額管理"
			.Text2 = "　対象単位数"
		End With
		
		cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.下, 1)
		With cellList
			.height = height3
			.Text1 = "⑥限度額管理"
			.Text2 = "　対象外単位数"
		End With
		
		cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.下, 1)
		With cellList
			.height = height3
			.Text1 = "⑦給付単位数(④⑤の"
			.Text2 = "うち少ない数)＋⑥"
		End With
		
		cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.下, 1)
		With cellList
			.height = height2
			.Text1 = "⑧公費分単位数"
		End With
		
		cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.下, 1)
		cellList.Text1 = "⑨単位数単価"
		
		cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.下, 1)
		
		' Form 二の三 labels ⑩ as a project-cost claim; the same test further down switches the rate
		' label between "事業" and "保険".
		If 交換情報識別番号 = num識別番号.様式二の三 Then
			cellList.Text1 = "⑩事業費請求額"
		Else
			cellList.Text1 = "⑩保険請求額"
		End If
		
		cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.下, 1)
		cellList.Text1 = "⑪利用者負担額"
		
		cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.下, 1)
		cellList.Text1 = "⑫公費請求額"
		
		cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.下, 1)
		cellList.Text1 = "⑬公費分本人負担"
		
		'各サービス(3)
		Dim j As Integer
		' Four columns, j=0 to 3, each 300 wide: two 50-wide code digits under a 100-wide bold
		' box, followed by a 200-wide name cell.
		For j = 0 To 3
			cellList = cellList.CellCopy(cellList2, pDataList, en.印刷セル_コピー方向.右, 1)
			With cellList
				.FrameBold = 0
				.FontName = "ＭＳ ゴシック"
				.Fontsize = 10
				.TextAlignH = en.印刷セル_テキスト印刷位置.センター
				.width = width
				' The two-character type code is split one character per box, so a code "15"
				' prints as "1" and "5".
				.Text1 = VB.Mid(yd(j).サービス種類コード, 1, 1)
			End With
			cellList2 = cellList
			
			' This box starts at the first digit's position, is widened to cover both digits, and
			' is appended explicitly once its width and frame are set.
			cellBox名称 = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.同位置, 1)
			cellBox名称.FrameBold = 5
			cellBox名称.width = width * 2
			
			cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.右, 1)
			With cellList
				.Text1 = VB.Mid(yd(j).サービス種類コード, 2, 1)
			End With
			
			pDataList.Add(cellBox名称)
			
			cellList = cellList.CellCopy(cellBox名称, pDataList, en.印刷セル_コピー方向.右, 1)
			With cellList
				.FrameBold = 5
				.FontName = "ＭＳ ゴシック"
				.Fontsize = 6
				.TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
				' Names longer than 16 characters drop to size 4 and print as two lines of 11
				' characters; for a 20-character name that is characters 1–11, then 12–20. Shorter
				' names print as two lines of 8 at size 6. Characters past the 22nd or 16th never
				' print.
				If Not yd(j).サービス名称 Is Nothing AndAlso yd(j).サービス名称.Length > 16 Then
					.Fontsize = 4
					.Text1 = VB.Mid(yd(j).サービス名称, 1, 11)
					.Text2 = VB.Mid(yd(j).サービス名称, 12, 11)
				Else
					.Text1 = VB.Mid(yd(j).サービス名称, 1, 8)
					.Text2 = VB.Mid(yd(j).サービス名称, 9, 8)
				End If
				.width = width * 4
			End With
			
			' The name cell becomes the anchor, so the next column starts to its right.
			cellList2 = cellList
			
			' Days are right-aligned to two characters: 5 becomes " 5", leaving the first box
			' blank and putting "5" in the second, and 12 gives "1" and "2". Zero days leave both
			' boxes empty.
			strTmp = Space(2 - Len(CStr(yd(j).サービス実日数))) & yd(j).サービス実日数
			cellList = cellList.CellCopy(cellBox名称, pDataList, en.印刷セル_コピー方向.下, 1)
			With cellList
				.FrameBold = 0
				.FontName = "ＭＳ ゴシック"
				.Fontsize = 10
				.TextAlignH = en.印刷セル_テキスト印刷位置.センター
				.height = height2
				.width = width
				If 0 <> yd(j).サービス実日数 Then
					.Text1 = VB.Mid(strTmp, 1, 1)
				End If
			End With
			
			cellBox名称 = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.同位置, 1)
			cellList = cellList.CellCopy(cellBox名称, pDataList, en.印刷セル_コピー方向.右, 1)
			With cellList
				If 0 <> yd(j).サービス実日数 Then
					.Text1 = VB.Mid(strTmp, 2, 1)
				End If
			End With
			
			cellBox名称.width = width * 2
			cellBox名称.FrameBold = 5
			
			pDataList.Add(cellBox名称)
			
			cellList = cellList.CellCopy(cellBox名称, pDataList, en.印刷セル_コピー方向.右, 1)
			With cellList
				.FrameBold = 5
				.FontName = "ＭＳ ゴシック"
				.Fontsize = 6
				.TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
				.Text1 = "日"
				.width = width * 4
			End With
			
			'単位と　計画単位数　入っている部分
			For i = 0 To 5
				If i = 0 Then
					cellList = cellList.CellCopy(cellBox名称, pDataList, en.印刷セル_コピー方向.下, 1)
					cellBox名称 = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.同位置, 1)
				Else
					cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.右, 1)
				End If
				With cellList
					.FrameBold = 0
					.TextAlignH = en.印刷セル_テキスト印刷位置.センター
					.width = width
					' VB string comparison treats Nothing as an empty string, so a missing or
					' empty code leaves the row blank.
					If yd(j).サービス種類コード <> Nothing Then .Text1 = 数値_枠_変換(6, yd(j).計画単位数_OR_外部利用型給付上限単位数, True)(i)
				End With
			Next 
			
			cellBox名称.width = width * 6
			cellBox名称.FrameBold = 5
			
			pDataList.Add(cellBox名称)
			
			For i = 0 To 5
				If i = 0 Then
					cellList = cellList.CellCopy(cellBox名称, pDataList, en.印刷セル_コピー方向.下, 1)
					cellBox名称 = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.同位置, 1)
				Else
					cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.右, 1)
				End If
				With cellList
					.FrameBold = 0
					.TextAlignH = en.印刷セル_テキスト印刷位置.センター
					.width = width
					' ⑤ switches to height3 (60), and the box gets the same height below. ⑥ and ⑦
					' inherit 60 from the copied cell, and ⑧ resets to height2.
					.height = height3
					If yd(j).サービス種類コード <> Nothing Then .Text1 = 数値_枠_変換(6, yd(j).限度額管理対象単位数_OR_外部利用型上限管理対象単位数, True)(i)
				End With
			Next 
			
			With cellBox名称
				.height = height3
				.width = width * 6
				.FrameBold = 5
			End With
			
			pDataList.Add(cellBox名称)
			
			For i = 0 To 5
				If i = 0 Then
					cellList = cellList.CellCopy(cellBox名称, pDataList, en.印刷セル_コピー方向.下, 1)
					cellBox名称 = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.同位置, 1)
				Else
					cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.右, 1)
				End If
				With cellList
					.FrameBold = 0
					.TextAlignH = en.印刷セル_テキスト印刷位置.センター
					.width = width
					If yd(j).サービス種類コード <> Nothing Then .Text1 = 数値_枠_変換(6, yd(j).限度額管理対象外単位数_OR_外部利用型外単位数, True)(i)
				End With
			Next 
			
			cellBox名称.width = width * 6
			cellBox名称.FrameBold = 5
			
			pDataList.Add(cellBox名称)
			
			For i = 0 To 5
				If i = 0 Then
					cellList = cellList.CellCopy(cellBox名称, pDataList, en.印刷セル_コピー方向.下, 1)
					cellBox名称 = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.同位置, 1)
				Else
					cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.右, 1)
				End If
				With cellList
					.FrameBold = 0
					.TextAlignH = en.印刷セル_テキスト印刷位置.センター
					.width = width
					If yd(j).サービス種類コード <> Nothing Then .Text1 = 数値_枠_変換(6, yd(j).給付単位, True)(i)
				End With
			Next 
			
			cellBox名称.width = width * 6
			cellBox名称.FrameBold = 5
			
			pDataList.Add(cellBox名称)
			
			For i = 0 To 5
				If i = 0 Then
					cellList = cellList.CellCopy(cellBox名称, pDataList, en.印刷セル_コピー方向.下, 1)
					cellList.height = height2
					cellBox名称 = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.同位置, 1)
				Else
					cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.右, 1)
				End If
				With cellList
					.FrameBold = 0
					.TextAlignH = en.印刷セル_テキスト印刷位置.センター
					.width = width
					' Flags 1, 2 and 3 pick the matching fund's unit total; any other flag value
					' leaves ⑧ blank, and a zero total stays blank.
					Select Case ydKihon.公費識別フラグ
						Case 1
							If 0 <> yd(j).公費1_単位数合計 Then '合計欄に"0"継続してしまうから
								.Text1 = 数値_枠_変換(6, yd(j).公費1_単位数合計, True)(i)
							End If
						Case 2
							If 0 <> yd(j).公費2_単位数合計 Then '合計欄に"0"継続してしまうから
								.Text1 = 数値_枠_変換(6, yd(j).公費2_単位数合計, True)(i)
							End If
						Case 3
							If 0 <> yd(j).公費3_単位数合計 Then '合計欄に"0"継続してしまうから
								.Text1 = 数値_枠_変換(6, yd(j).公費3_単位数合計, True)(i)
							End If
					End Select
				End With
			Next 
			
			cellBox名称.width = width * 6
			cellBox名称.FrameBold = 5
			
			pDataList.Add(cellBox名称)
			
			' ⑨ has only four digit boxes, giving a 200-wide box; the 100-wide "円／単位" cell to its
			' right completes the 300.
			For i = 0 To 3
				If i = 0 Then
					cellList = cellList.CellCopy(cellBox名称, pDataList, en.印刷セル_コピー方向.下, 1)
					cellList.height = height2
					cellBox名称 = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.同位置, 1)
				Else
					cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.右, 1)
				End If
				With cellList
					.FrameBold = 0
					.TextAlignH = en.印刷セル_テキスト印刷位置.センター
					.width = width
					If 0 <> yd(j).保険_単位数単価 Then '合計欄に"0"継続してしまうから
						.Text1 = 数値_枠_変換(4, yd(j).保険_単位数単価, True)(i)
					End If
				End With
			Next 
			
			With cellBox名称
				.width = width * 4
				.FrameBold = 5
			End With
			
			pDataList.Add(cellBox名称)
			
			cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.右, 1)
			With cellList
				.FrameBold = 5
				.width = width * 2
				.FontName = "ＭＳ ゴシック"
				.Fontsize = 6
				.Text1 = "円／単位"
			End With
			
			' The ▲ cell has zero width and is moved 102 left of the "円／単位" cell. That puts it 98
			' into the 200-wide digit area, just short of the boundary between the second and
			' third boxes at 100; it is also lowered 6 and bottom-aligned.
			cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.同位置, 1)
			With cellList
				.NoFrame = True
				.left = .left - .width - 2
				.width = 0
				.top = .top + 6
				.FontName = "ＭＳ ゴシック"
				.Fontsize = 6
				.TextAlignH = en.印刷セル_テキスト印刷位置.センター
				.TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
				.Text1 = "▲"
			End With
			
			For i = 0 To 5
				If i = 0 Then
					' cellList is now the ▲ cell, so the ⑩ row must copy down from cellBox名称, the
					' ⑨ box.
					cellList = cellList.CellCopy(cellBox名称, pDataList, en.印刷セル_コピー方向.下, 1)
					cellBox名称 = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.同位置, 1)
				Else
					cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.右, 1)
				End If
				With cellList
					.FrameBold = 0
					.TextAlignH = en.印刷セル_テキスト印刷位置.センター
					.width = width
					' ⑩ and ⑪ show insurance amounts only when the flag is 0 or 1 and the service
					' code is present.
					If ydKihon.公費識別フラグ <= 1 Then
						If Not String.IsNullOrEmpty(yd(j).サービス種類コード) Then .Text1 = 数値_枠_変換(6, yd(j).保険_請求額, True)(i)
					End If
				End With
			Next 
			
			cellBox名称.width = width * 6
			cellBox名称.FrameBold = 5
			
			pDataList.Add(cellBox名称)
			
			For i = 0 To 5
				If i = 0 Then
					cellList = cellList.CellCopy(cellBox名称, pDataList, en.印刷セル_コピー方向.下, 1)
					
					cellBox名称 = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.同位置, 1)
				Else
					cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.右, 1)
				End If
				With cellList
					.FrameBold = 0
					.TextAlignH = en.印刷セル_テキスト印刷位置.センター
					.width = width
					If ydKihon.公費識別フラグ <= 1 Then
						If Not String.IsNullOrEmpty(yd(j).サービス種類コード) Then .Text1 = 数値_枠_変換(6, yd(j).保険_利用者負担額, True)(i)
					End If
				End With
			Next 
			
			cellBox名称.width = width * 6
			cellBox名称.FrameBold = 5
			
			pDataList.Add(cellBox名称)
			
			For i = 0 To 5
				If i = 0 Then
					cellList = cellList.CellCopy(cellBox名称, pDataList, en.印刷セル_コピー方向.下, 1)
					
					cellBox名称 = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.同位置, 1)
				Else
					cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.右, 1)
				End If
				With cellList
					.FrameBold = 0
					.TextAlignH = en.印刷セル_テキスト印刷位置.センター
					.width = width
					' For ⑫ and ⑬, flags 1 to 3 pick a fund. Any other flag value, for example 0,
					' prints "     0": five blanks and a lone 0 in the sixth box, as long as the
					' code is present.
					If Not String.IsNullOrEmpty(yd(j).サービス種類コード) Then
						Select Case ydKihon.公費識別フラグ
							Case 1
								.Text1 = 数値_枠_変換(6, yd(j).公費1_請求額, True)(i)
							Case 2
								.Text1 = 数値_枠_変換(6, yd(j).公費2_請求額, True)(i)
							Case 3
								.Text1 = 数値_枠_変換(6, yd(j).公費3_請求額, True)(i)
							Case Else
								.Text1 = Mid(Space(5) & "0", i + 1, 1)
						End Select
					End If
				End With
			Next 
			
			cellBox名称.width = width * 6
			cellBox名称.FrameBold = 5
			
			pDataList.Add(cellBox名称)
			
			For i = 0 To 5
				If i = 0 Then
					cellList = cellList.CellCopy(cellBox名称, pDataList, en.印刷セル_コピー方向.下, 1)
					
					cellBox名称 = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.同位置, 1)
				Else
					cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.右, 1)
				End If
				With cellList
					.FrameBold = 0
					.TextAlignH = en.印刷セル_テキスト印刷位置.センター
					.width = width
					If Not String.IsNullOrEmpty(yd(j).サービス種類コード) Then
						Select Case ydKihon.公費識別フラグ
							Case 1
								.Text1 = 数値_枠_変換(6, yd(j).公費1_本人負担額, True)(i)
							Case 2
								.Text1 = 数値_枠_変換(6, yd(j).公費2_本人負担額, True)(i)
							Case 3
								.Text1 = 数値_枠_変換(6, yd(j).公費3_本人負担額, True)(i)
							Case Else
								.Text1 = Mid(Space(5) & "0", i + 1, 1)
						End Select
					End If
				End With
			Next 
			
			cellBox名称.width = width * 6
			cellBox名称.FrameBold = 5
			
			' After the ⑬ box, the first cell's height is reset to span from its own top to this
			' box's bottom.
			pDataList.Add(cellBox名称)
			
			'green to next
			cellItem.height = cellBox名称.top + cellBox名称.height - cellItem.top
			
		Next 
		
		'各サービス B0=合計
		
		j = 0
		' The totals column starts right of the last column's name cell and stretches to
		' printWidth. Its five rows are 55, 50, 50, 60 and 60 high, matching ①, ③, ④, ⑤ and ⑥, and
		' the fifth carries the rate caption.
		For i = 1 To 5
			If i = 1 Then
				cellList = cellList.CellCopy(cellList2, pDataList, en.印刷セル_コピー方向.右, 1)
			Else
				cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.下, 1)
			End If
			With cellList
				.FrameBold = 5
				.width = printWidth - (.left)
				If i = 2 Then
					.height = height2
				ElseIf i = 4 Then 
					.height = height3
				ElseIf i = 5 Then 
					.TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
					.FontName = "ＭＳ ゴシック"
					.Fontsize = 8
					.Text1 = "給付率（／１００）"
				End If
			End With
		Next
		
		' The ⑦-level row is narrowed by 150, leaving room for a bold 150-wide box with three rate
		' digits to its right.
		cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.下, 1)
		With cellList
			.width = .width - (width * 3)
			If 交換情報識別番号 = num識別番号.様式二の三 Then
				.Text1 = "事業"
			Else
				.Text1 = "保険"
			End If
			.TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
		End With
		
		cellBox名称 = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.右, 1)
		With cellBox名称
			.FrameBold = 5
			.width = width * 3
		End With
		
		' cellList2 keeps the label cell, so the 公費 row is placed below the label and not below
		' the digits.
		cellList2 = cellList
		
		For i = 0 To 2
			cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.右, 1)
			With cellList
				.FrameBold = 0
				.TextAlignH = en.印刷セル_テキスト印刷位置.センター
				.width = width
				If 1 >= ydKihon.公費識別フラグ Then
					' The insurance rate prints only when the flag is at most 1, the rate is
					' non-zero and IsOnlyA3A4A7A8 is false.
					If Not 0 = ydKihon.保険給付率 And Not ydKihon.IsOnlyA3A4A7A8 Then .Text1 = 数値_枠_変換(3, ydKihon.保険給付率, True)(i)
				End If
			End With
		Next 
		
		pDataList.Add(cellBox名称)
		
		cellList = cellList.CellCopy(cellList2, pDataList, en.印刷セル_コピー方向.下, 1)
		With cellList
			.Text1 = "公費"
			.TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
			.height = height2
		End With
		
		cellBox名称 = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.右, 1)
		
		With cellBox名称
			.FrameBold = 5
			.width = width * 3
		End With
		
		cellList2 = cellList
		
		For i = 0 To 2
			cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.右, 1)
			With cellList
				.FrameBold = 0
				.TextAlignH = en.印刷セル_テキスト印刷位置.センター
				.width = width
				' Here flags 0 and 1 both show the fund-1 rate, unlike ⑧ and the per-column ⑫ and
				' ⑬, where 0 shows no fund data.
				Select Case ydKihon.公費識別フラグ
					Case 0, 1
						If Not 0 = ydKihon.公費1給付率 Then .Text1 = 数値_枠_変換(3, ydKihon.公費1給付率, True)(i)
					Case 2
						If Not 0 = ydKihon.公費2給付率 Then .Text1 = 数値_枠_変換(3, ydKihon.公費2給付率, True)(i)
					Case 3
						If Not 0 = ydKihon.公費3給付率 Then .Text1 = 数値_枠_変換(3, ydKihon.公費3給付率, True)(i)
				End Select
			End With
		Next 
		
		pDataList.Add(cellBox名称)
		
		' The 合計 row spans the full width. totalWidth is saved so the four rows below can split
		' into six boxes of totalWidth / 6 - 1 each; a width of 600, for example, gives 99.
		cellList = cellList.CellCopy(cellList2, pDataList, en.印刷セル_コピー方向.下, 1)
		With cellList
			.width = printWidth - (.left)
			totalWidth = .width
			.Text1 = "合計"
			.TextAlignH = en.印刷セル_テキスト印刷位置.センター
		End With
		
		For i = 0 To 5
			If i = 0 Then
				cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.下, 1)
				' The box is copied before the digit cells are narrowed, so it keeps the full
				' totalWidth and the bold frame of the row above and needs no resizing.
				cellBox名称 = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.同位置, 1)
			Else
				cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.右, 1)
			End If
			With cellList
				.FrameBold = 0
				.FontName = "ＭＳ ゴシック"
				.Fontsize = 10
				.TextAlignH = en.印刷セル_テキスト印刷位置.センター
				.width = totalWidth / 6 - 1
				If ydKihon.公費識別フラグ <= 1 Then
					' Val turns the stored total into a number; text that does not start with a
					' number gives 0.
					.Text1 = 数値_枠_変換(6, Val(ydKihon.合計情報_保険請求額), True)(i)
				End If
			End With
		Next 
		
		pDataList.Add(cellBox名称)
		
		For i = 0 To 5
			If i = 0 Then
				cellList = cellList.CellCopy(cellBox名称, pDataList, en.印刷セル_コピー方向.下, 1)
				cellBox名称 = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.同位置, 1)
			Else
				cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.右, 1)
			End If
			With cellList
				.FrameBold = 0
				.FontName = "ＭＳ ゴシック"
				.Fontsize = 10
				.TextAlignH = en.印刷セル_テキスト印刷位置.センター
				.width = totalWidth / 6 - 1
				If ydKihon.公費識別フラグ <= 1 Then
					.Text1 = 数値_枠_変換(6, Val(ydKihon.合計情報_保険利用者負担額), True)(i)
				End If
			End With
		Next i
		
		pDataList.Add(cellBox名称)
		
		For i = 0 To 5
			If i = 0 Then
				cellList = cellList.CellCopy(cellBox名称, pDataList, en.印刷セル_コピー方向.下, 1)
				cellBox名称 = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.同位置, 1)
			Else
				cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.右, 1)
			End If
			
			With cellList
				.FrameBold = 0
				.FontName = "ＭＳ ゴシック"
				.Fontsize = 10
				.TextAlignH = en.印刷セル_テキスト印刷位置.センター
				.width = totalWidth / 6 - 1
				' Flag 0 or 1 selects the fund-1 total, 2 and 3 select their own funds, and any
				' other value leaves the row blank.
				Select Case ydKihon.公費識別フラグ
					Case 0 , 1
						.Text1 = 数値_枠_変換(6, Val(ydKihon.合計情報_公費1請求額), True)(i)
					Case 2
						.Text1 = 数値_枠_変換(6, Val(ydKihon.合計情報_公費2請求額), True)(i)
					Case 3
						.Text1 = 数値_枠_変換(6, Val(ydKihon.合計情報_公費3請求額), True)(i)
				End Select
			End With
		Next 
		
		pDataList.Add(cellBox名称)
		
		For i = 0 To 5
			If i = 0 Then
				cellList = cellList.CellCopy(cellBox名称, pDataList, en.印刷セル_コピー方向.下, 1)
				cellBox名称 = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.同位置, 1)
			Else
				cellList = cellList.CellCopy(cellList, pDataList, en.印刷セル_コピー方向.右, 1)
			End If
			
			With cellList
				.FrameBold = 0
				.FontName = "ＭＳ ゴシック"
				.Fontsize = 10
				.TextAlignH = en.印刷セル_テキスト印刷位置.センター
				.width = totalWidth / 6 - 1
				Select Case ydKihon.公費識別フラグ
					Case 0 , 1
						.Text1 = 数値_枠_変換(6, Val(ydKihon.合計情報_公費1本人負担額), True)(i)
					Case 2
						.Text1 = 数値_枠_変換(6, Val(ydKihon.合計情報_公費2本人負担額), True)(i)
					Case 3
						.Text1 = 数値_枠_変換(6, Val(ydKihon.合計情報_公費3本人負担額), True)(i)
				End Select
			End With
		Next 
		
		pDataList.Add(cellBox名称)
		
		' The bottom of the last totals box goes back to the caller through endOfTop.
		endOfTop = cellBox名称.top + cellBox名称.height
		
	End Sub
End Class
