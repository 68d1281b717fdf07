' Rebuilds the per-day user list grid from the full user list, keeping only the rows that pass
' f_Is表示データ_条件絞込みOK. It copies every public property of each c通所系日付別設定DataSet into the grid cell
' of the same name, and fills each cell's tooltip from a matching field. It then tallies
' per-column footer totals, restores the selected user and realigns the custom column header
' controls with the grid's horizontal scroll. A custom CellPainting handler draws gradient
' backgrounds, greys out cells that is欠席による非表示セル marks, and hands foreground drawing to each
' column header's own renderer or to the centered default. The grid's row indices must match
' positions in _p表示用_利用者データ_リスト, because painting looks up the record for a row by that index.
Option Strict Off
Option Explicit On

Imports FCLib.fc

Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Windows.Forms

Partial Public Class c日常業務_サービス提供_通所系日付別設定
	Inherits c一覧表示_基本クラス
	
	'選択行のセルのフォーカス中の色
	
	'選択行ではないセルのフォーカス中の色


	Private Sub s_show一覧全データ_再表示()
		'表示用リストを作成する
		_p表示用_利用者データ_リスト = New List(Of c通所系日付別設定DataSet)
		' The display list is rebuilt on every call, and its order becomes the grid row order.
		' Painting and selection later rely on grid row N being list item N.
		For Each d As c通所系日付別設定DataSet In _p全利用者データ_リスト
			If f_Is表示データ_条件絞込みOK(d) Then
				_p表示用_利用者データ_リスト.Add(d)
			End If
		Next

		'DataGridView 設定
		Dim dgvSystem1 As DataGridView = クライアントForm.view日付別利用者一覧
        
		'フッタ部用 合計記録算出
		Dim icnt付帯的自費合計() As Integer
		' Both total arrays have one slot per footer column. They are indexed by the footer
		' column's position in _pView列フッタ_リスト, not by the grid column index.
		ReDim icnt付帯的自費合計(cView列フッタ._pView列フッタ_リスト.Count - 1)
		Dim icost付帯的自費合計() As Integer
		' Amounts are kept apart from counts. Only 付帯 columns use this array, and their footers
		' show the amount followed by the count in brackets.
		ReDim icost付帯的自費合計(icnt付帯的自費合計.Length - 1)
		
		'***************************
		'行追加
		'***************************
		'行全クリア
		dgvSystem1.Rows.Clear()
		'行追加
		For Each d As c通所系日付別設定DataSet In _p表示用_利用者データ_リスト
			'データグリッド一覧行を作成する
			dgvSystem1.Rows.Add()

			'現在行の枠を取得
			Dim row As DataGridViewRow = dgvSystem1.Rows(dgvSystem1.Rows.Count - 1)
			' This fixed height leaves room for the up to three stacked text lines that
			' f_showセル_利用者名 draws.
			row.Height = 51
			
			'************************
			'データセット
			For Each MI_member As System.Reflection.MemberInfo In GetType(c通所系日付別設定DataSet).GetMembers(System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
				'変数にゼロを代入する
				Dim i列index As Integer = 0
				Dim str列Name As String = ""
				Dim str列value As String = Nothing
				Dim i選択開始位置 As Integer = 0
				' Only properties are copied. Each public instance property must have a grid
				' column with exactly the same name, because the DataGridView name indexer throws
				' ArgumentException for an unknown column.
				If (MI_member.MemberType = Reflection.MemberTypes.Property) Then
					'Propertie名を取得する
					str列Name = MI_member.Name
					'データセットのメンバーの値をDataGridViewCellに設定する
					str列value = DirectCast(CType(MI_member, System.Reflection.PropertyInfo).GetValue(d, Nothing), String)
                    row.Cells(str列Name).Value = str列value
                    ' The tooltip comes from a public field named "ツールチップ_" plus the property
                    ' name. The fields are searched linearly for each property, and a property
                    ' with no such field keeps its tooltip unchanged.
                    For Each fld As System.Reflection.FieldInfo In GetType(c通所系日付別設定DataSet).GetFields()
						If "ツールチップ_" & MI_member.Name = fld.Name Then
							row.Cells(str列Name).ToolTipText = Trim(CType(fld.GetValue(d), String))
							Exit For
						End If
					Next
					' Cells are shown read-only.
					row.Cells(str列Name).ReadOnly = True
				End If
			Next
			
		Next
		'************************
		'データセット
		'************************
		'フッタ合計
		For Each cd As c通所系日付別設定DataSet In _p表示用_利用者データ_リスト
			' Rows whose attendance is キャンセル, 欠席 or 中止 are left out of every footer total. StrConv
			' to Wide makes a half-width katakana キャンセル match as well.
			If StrConv(cd.出欠席, VbStrConv.Wide, 0) = "キャンセル" OrElse cd.出欠席 = "欠席" Then
				Continue For
			ElseIf cd.出欠席 = "中止" Then
				Continue For
			End If
			For Each MI_member As System.Reflection.MemberInfo In GetType(c通所系日付別設定DataSet).GetMembers(System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
				'---------------------------
                'フッター部 合計表示
                '---------------------------
                If (MI_member.MemberType = Reflection.MemberTypes.Property) Then
					' Each property is matched against the footer columns by exact name. If two
					' footer entries share a name, the value is counted once for each of them.
					Dim listColFt As New cFor(Of cView列フッタ)(cView列フッタ._pView列フッタ_リスト, cFor(Of cView列フッタ).en処理順.先頭から)
					Dim set_check As Boolean = False
					For Each colフッタ As cView列フッタ In listColFt
						If colフッタ.Name = MI_member.Name Then
							set_check = True
							Dim mValue As String = DirectCast(CType(MI_member, System.Reflection.PropertyInfo).GetValue(cd, Nothing), String)
							' The value holds several lines separated by vbCr. ReDim Preserve to
							' two elements makes index 1 safe when there is no vbCr; for example
							' "" becomes {"", ""}. It also drops any lines after the second.
							Dim strAry_計() As String = Split(mValue, vbCr)

							ReDim Preserve strAry_計(1)

							'自費サービス計
							If 0 < InStr(colフッタ.Name, "付帯") Then
								'単位数
								Dim int計_単位数 As Integer = 1
								' The unit count is the number after the last space on line one,
								' so "X 2" gives 2. A non-empty line with no space counts as 1,
								' and an empty line counts as 0. The amount comes from line two
								' with its first character removed and its commas stripped, so
								' "¥1,500" gives 1500.
								If 0 < InStrRev(strAry_計(0), " ") Then
									int計_単位数 = ToInt(Mid(strAry_計(0), InStrRev(strAry_計(0), " ") + 1), False)
								ElseIf "" = strAry_計(0) Then
									int計_単位数 = 0
								End If
                                '積算
                                icnt付帯的自費合計(listColFt._pInt処理中Index) += int計_単位数
								'金額
                                Dim cost_計 As Integer = ToInt(Replace(Mid(strAry_計(1), 2), ",", ""), False)

                                '積算
                                icost付帯的自費合計(listColFt._pInt処理中Index) += cost_計
                            ElseIf 0 < InStr(colフッタ.Name, "加減算_") Then
								'個数
								If "×" = mValue OrElse "-" = Mid(mValue, 1, 1) Then
								Else
                                    ' An add/subtract column counts a row unless its value is
                                    ' exactly "×" or starts with "-".
                                    icnt付帯的自費合計(listColFt._pInt処理中Index) += 1
                                End If
							ElseIf 0 < InStr(colフッタ.Name, "食事摂取記録_") Then
								'件数
								If 0 < InStr(colフッタ.Name, "水分") Then
								Else
									' A meal column counts a row whose first line is not empty.
									' Columns whose names contain 水分 are never counted and get no
									' footer text.
									If "" <> strAry_計(0) Then
                                        icnt付帯的自費合計(listColFt._pInt処理中Index) += 1
                                    End If
								End If
							ElseIf 0 < InStr(colフッタ.Name, "入浴記録") Then
								'件数
								If "" = strAry_計(1) OrElse 0 < InStr(strAry_計(1), "未実施") Then
								Else
                                    ' A bathing column counts a row only when its second line is
                                    ' not empty and does not contain 未実施.
                                    icnt付帯的自費合計(listColFt._pInt処理中Index) += 1
                                End If
							ElseIf 0 < InStr(colフッタ.Name, "機能訓練記録") Then
								'件数
								ReDim Preserve strAry_計(3)
								' The array has already been widened to four elements. The row
								' counts only when the number read after 実施 on line two is
								' positive.
								Dim int実施 As Integer = 0
								If 0 < InStr(strAry_計(1), "実施") Then
									' InStr is 1-based and 実施 is two characters long, so +3 also
									' skips one character after it. With "実施 3", 実施 is at position
									' 1, Mid starts at 4 and gives "3".
									int実施 = ToInt(Mid(strAry_計(1), InStr(strAry_計(1), "実施") + 3), False)
									If 0 < int実施 Then
                                        icnt付帯的自費合計(listColFt._pInt処理中Index) += 1
                                    End If
								Else
								End If
							Else
                                ' Any other footer column counts each remaining row once, whatever
                                ' its value.
                                icnt付帯的自費合計(listColFt._pInt処理中Index) += 1
                            End If
						End If
					Next
				End If
			Next
		Next
		
		' Every footer is first reset to a single space, so columns with no branch below, such as
		' 水分, show blank. {0:C} formats the amount in the current culture's currency.
		Dim listCol As New cFor(Of cView列フッタ)(cView列フッタ._pView列フッタ_リスト, cFor(Of cView列フッタ).en処理順.先頭から)
		For Each クライアントcol As cView列フッタ In listCol
			'フッタセット
			クライアントcol.FooterText = " "
			If 0 < InStr(クライアントcol.Name, "付帯") Then
				クライアントcol.FooterText = String.Format("{0:C}({1:D})", icost付帯的自費合計(listCol._pInt処理中Index), icnt付帯的自費合計(listCol._pInt処理中Index))
			ElseIf 0 < InStr(クライアントcol.Name, "加減算_") Then
				クライアントcol.FooterText = String.Format("{0:D} 件", icnt付帯的自費合計(listCol._pInt処理中Index))
			ElseIf 0 < InStr(クライアントcol.Name, "食事摂取記録_") Then
				'件数
				If 0 < InStr(クライアントcol.Name, "水分") Then
				Else
					クライアントcol.FooterText = String.Format("{0:D} 件", icnt付帯的自費合計(listCol._pInt処理中Index))
				End If
			ElseIf 0 < InStr(クライアントcol.Name, "入浴記録") Then
				'件数
				クライアントcol.FooterText = String.Format("{0:D} 件", icnt付帯的自費合計(listCol._pInt処理中Index))
			ElseIf 0 < InStr(クライアントcol.Name, "機能訓練記録") Then
				'件数
                クライアントcol.FooterText = String.Format("{0:D} 件", icnt付帯的自費合計(listCol._pInt処理中Index))
            End If
			クライアントcol.Refresh()
		Next
		
		' Because rows were added in list order, the list position is also the grid row index. An
		' empty Selected利用者Key leaves every row unselected, and a match is both selected and
		' scrolled to the top.
		Dim listCd As New cFor(Of c通所系日付別設定DataSet)(_p表示用_利用者データ_リスト, cFor(Of c通所系日付別設定DataSet).en処理順.先頭から)
        For Each cd As c通所系日付別設定DataSet In listCd
			'選択セットと選択色設定
			If "" <> mFirstCare_共通情報.Selected利用者Key AndAlso mFirstCare_共通情報.Selected利用者Key = cd.利用者キャッシュ.PK_Key Then
				'SQLで取得した最後に取得したい行を選択状態にする
				クライアントForm.view日付別利用者一覧.Rows(listCd._pInt処理中Index).Selected = True
				クライアントForm.view日付別利用者一覧.FirstDisplayedScrollingRowIndex = listCd._pInt処理中Index
			Else
				クライアントForm.view日付別利用者一覧.Rows(listCd._pInt処理中Index).Selected = False
			End If
			
		Next
		
		'表示件数表示
		クライアントForm.lbl表示件数.Text = String.Format("表示利用者数：{0,3} 名", dgvSystem1.Rows.Count)
		
		'DataGridView1にフォーカス移動
		dgvSystem1.Focus()
		
		' Repositions each custom header control over its visible column. Frozen column widths set
		' the starting left edge, and they are added up in column order. The scroll offset is
		' subtracted once, at the first non-frozen visible column. For example, frozen widths 100
		' and 80 with offset 50 put the first scrolling header at 130. The header list is indexed
		' by grid column index, so it must line up one-to-one with Columns.
		Dim iDGV_Base_HScrollOffset As Integer = クライアントForm.view日付別利用者一覧.HorizontalScrollingOffset
		Dim iDGV_All_Location_Left_MAX As Integer = 0
        For Each dgvCol As DataGridViewColumn In クライアントForm.view日付別利用者一覧.Columns
            If dgvCol.Visible = False Then Continue For
            If dgvCol.Frozen = True Then
                iDGV_All_Location_Left_MAX += dgvCol.Width
            Else
                If 0 <> iDGV_Base_HScrollOffset Then
                    iDGV_All_Location_Left_MAX -= iDGV_Base_HScrollOffset
                    iDGV_Base_HScrollOffset = 0
                End If
                cView列ヘッダ._pView列ヘッダ_リスト(dgvCol.Index).Left = iDGV_All_Location_Left_MAX
                cView列ヘッダ._pView列ヘッダ_リスト(dgvCol.Index).Refresh()
                iDGV_All_Location_Left_MAX += cView列ヘッダ._pView列ヘッダ_リスト(dgvCol.Index).Width
            End If
        Next dgvCol
        
    End Sub

    ''' <summary>
    ''' Returns True when a cell should be painted as a blank grey cell. Records whose f_Get記録区分 is
    ''' 未定義, 開始, 終了 or 〆 are never blanked. For other records, only columns whose names contain one
    ''' of the listed words keep their content. The row index must be valid for _p表示用_利用者データ_リスト.
    ''' </summary>
    Private Function is欠席による非表示セル(i行_Index As Integer, i列_Index As Integer) As Boolean
        '対象列名を取得する
        Dim s列Name As String = クライアントForm.view日付別利用者一覧.Columns(i列_Index).Name
        '以下の記録区分のときは非表示ではない
        If en.サービス開始終了記録.未定義 = _p表示用_利用者データ_リスト(i行_Index).f_Get記録区分(Nothing, Nothing, Nothing) _
            OrElse en.サービス開始終了記録.開始 = _p表示用_利用者データ_リスト(i行_Index).f_Get記録区分(Nothing, Nothing, Nothing) _
            OrElse en.サービス開始終了記録.終了 = _p表示用_利用者データ_リスト(i行_Index).f_Get記録区分(Nothing, Nothing, Nothing) _
            OrElse en.サービス開始終了記録.〆 = _p表示用_利用者データ_リスト(i行_Index).f_Get記録区分(Nothing, Nothing, Nothing) Then
            Return False '非表示ではない
        End If
        
        ' The match is on any substring of the name, so for example every column whose name
        ' includes 実績 stays visible.
        If 0 <> InStr(s列Name, "利用者") OrElse 0 <> InStr(s列Name, "週間") OrElse 0 <> InStr(s列Name, "予定") OrElse 0 <> InStr(s列Name, "実績") OrElse 0 <> InStr(s列Name, "欠席") OrElse 0 <> InStr(s列Name, "お便り") OrElse 0 <> InStr(s列Name, "〆") OrElse 0 <> InStr(s列Name, "バイタル") Then
            Return False '非表示ではない
        Else
            Return True '非表示である
        End If
    End Function
    
    ''' <summary>
    ''' Takes over painting of every data cell and sets Handled. Header cells, which have a negative
    ''' row or column index, return early and are left to the grid's default painting.
    ''' </summary>
    Private Sub クライアントForm_DataGridView1_CellPainting(sender As Object, e As System.Windows.Forms.DataGridViewCellPaintingEventArgs)
        Dim PaintParts_共通 As DataGridViewPaintParts
        Dim セル As DataGridViewCell
        Dim col列Header As DataGridViewColumn
        Dim isSelectCell As Boolean
        Dim is欠席 As Boolean

        '描画するセルの各パーツを取得する
        PaintParts_共通 = e.PaintParts

        '列或いは行番号がマイナスの為、関連なくなるとき処理中止
        If (e.ColumnIndex < 0 OrElse e.RowIndex < 0) Then
            Exit Sub
        End If

        'セル列情報を取得する
        col列Header = CType(sender, DataGridView).Columns(e.ColumnIndex)

        'セルの情報を取得する
        セル = CType(sender, DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex)
        '描画対象のセルは選択されているか
        isSelectCell = (e.PaintParts And DataGridViewPaintParts.SelectionBackground) = DataGridViewPaintParts.SelectionBackground AndAlso (e.State And DataGridViewElementStates.Selected) = DataGridViewElementStates.Selected

        ' Computed once here and used by both the background step and the foreground step.
        is欠席 = is欠席による非表示セル(e.RowIndex, e.ColumnIndex)

        ' Selected cells get a flat mid-grey. Unselected cells get a light vertical gradient. The
        ' focused cell, tracked by the mCellフォーカス中 fields, swaps in its own colour pair only while
        ' mCellフォーカス中_Name is not empty.
        If (e.PaintParts And DataGridViewPaintParts.Background) = DataGridViewPaintParts.Background Then
            Dim i_rowindex As Integer = e.RowIndex
            Dim i_colindex As Integer = e.ColumnIndex
            Dim col_name As String = クライアントForm.view日付別利用者一覧.Columns(i_colindex).Name

            Dim cellbackcolor As Color
            Dim cellbackcolor2 As Color

            If (e.PaintParts And DataGridViewPaintParts.SelectionBackground) = DataGridViewPaintParts.SelectionBackground AndAlso (e.State And DataGridViewElementStates.Selected) = DataGridViewElementStates.Selected Then
                cellbackcolor = Color.FromArgb(&H88, &H88, &H88)
                cellbackcolor2 = cellbackcolor
                If "" <> mCellフォーカス中_Name Then
                    If i_rowindex = mCellフォーカス中_行Index AndAlso i_colindex = mCellフォーカス中_列Index Then
                        cellbackcolor = mCell_選択行_フォーカス中_明るい背景色
                        cellbackcolor2 = mCell_選択行_フォーカス中_暗い背景色
                    End If
                End If
            Else
                cellbackcolor = Color.FromArgb(&HF9, &HFD, &HFF)
                cellbackcolor2 = Color.FromArgb(&HEA, &HEE, &HF2)
                If "" <> mCellフォーカス中_Name Then
                    If i_rowindex = mCellフォーカス中_行Index AndAlso i_colindex = mCellフォーカス中_列Index Then
                        cellbackcolor = mCell_通常行_フォーカス中_明るい背景色
                        cellbackcolor2 = mCell_通常行_フォーカス中_暗い背景色
                    End If
                End If

                ' The blanked-cell grey overrides even the focus colours, but it is applied only
                ' to unselected cells; a selected blanked cell keeps the selection colour.
                If is欠席 Then
                    cellbackcolor = Color.FromArgb(&HDC, &HDC, &HDC)
                    cellbackcolor2 = cellbackcolor
                End If

            End If

            ' When both colours are equal the gradient is a flat fill. Blanked 開始終了時間 cells also
            ' get a grey vertical line two pixels in from their right edge.
            Using b As New System.Drawing.Drawing2D.LinearGradientBrush(e.CellBounds, cellbackcolor, cellbackcolor2, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(b, e.CellBounds)
                If is欠席 Then
                    If 0 < InStr(col列Header.Name, "開始終了時間") Then
                        Using nikkeyusen As New System.Drawing.Pen(System.Drawing.Color.FromArgb(&H88, &H88, &H88))
                            e.Graphics.DrawLine(nikkeyusen, New Point(e.CellBounds.Left + e.CellBounds.Width - 2, e.CellBounds.Top), New Point(e.CellBounds.Left + e.CellBounds.Width - 2, e.CellBounds.Top + e.CellBounds.Height))
                        End Using
                    End If
                End If
            End Using
            ' Clearing the Background bit stops e.Paint from painting over the gradient, while
            ' still letting it draw the remaining parts such as the border.
            PaintParts_共通 = PaintParts_共通 And (Not DataGridViewPaintParts.Background)
        End If

        ' If no header control matches the column name, ContentForeground stays set and e.Paint
        ' draws the text normally. Otherwise the renderer draws the text and returns the parts
        ' with ContentForeground cleared.
        If (e.PaintParts And DataGridViewPaintParts.ContentForeground) = DataGridViewPaintParts.ContentForeground Then
            Dim colヘッダ As cView列ヘッダ = cView列ヘッダ.f_Find列(col列Header.Name)
            If colヘッダ Is Nothing Then
            Else
                If is欠席 Then
                    PaintParts_共通 = PaintParts_共通 And (Not DataGridViewPaintParts.ContentForeground)
                Else
                    If colヘッダ.f_showセル表示 Is Nothing Then
                        PaintParts_共通 = f_showセル_デフォルト_センタリング(e.Graphics, colヘッダ, セル, isSelectCell, e.CellBounds, PaintParts_共通)
                    Else
                        PaintParts_共通 = colヘッダ.f_showセル表示.Invoke(e.Graphics, colヘッダ, セル, isSelectCell, e.CellBounds, PaintParts_共通)
                    End If
                End If
            End If
        End If

        '描画する
        e.Paint(e.ClipBounds, PaintParts_共通)

        '描画が完了したことを知らせる
        e.Handled = True

    End Sub
    ''' <summary>
    ''' Draws the trimmed value centred in the cell in MS Gothic 9pt, white when selected and black
    ''' otherwise. With a cell 80 wide and text 30 wide, drawing starts 25 pixels in. A DBNull value
    ''' draws an empty string.
    ''' </summary>
    Private Function f_showセル_デフォルト_センタリング(g As System.Drawing.Graphics, col As cView列ヘッダ, cell As System.Windows.Forms.DataGridViewCell, isSelected As Boolean, clipBounds As System.Drawing.Rectangle, paintParts As System.Windows.Forms.DataGridViewPaintParts) As System.Windows.Forms.DataGridViewPaintParts
        Dim cellValue As String
        Dim 文字色 As Color = System.Drawing.Color.Black
        If isSelected Then
            文字色 = System.Drawing.Color.White
        End If

        cellValue = ""
        If False = IsDBNull(cell.Value) Then
            cellValue = Trim(CType(cell.Value, String))
        End If

        Using b As New System.Drawing.SolidBrush(文字色)
            Using fnt As New Font("ＭＳ ゴシック", 9)
                Dim 開始X As Integer = clipBounds.Left
                Dim 開始Y As Integer = 0
                Dim sizefnt As SizeF = g.MeasureString(cellValue, fnt)
                開始X = clipBounds.Left + CInt((clipBounds.Width - sizefnt.Width) / 2)
                開始Y = clipBounds.Top + CInt((clipBounds.Height - sizefnt.Height) / 2)
                g.DrawString(cellValue, fnt, b, 開始X, 開始Y)
            End Using
        End Using
        'DataGridViewPaintPartsの反転したものと積をとる
        paintParts = paintParts And (Not DataGridViewPaintParts.ContentForeground)
        Return paintParts
    End Function
    ''' <summary>
    ''' The value has up to three vbCr-separated lines. Lines one and two are drawn 4 pixels from
    ''' the left, and line three is used only for markers.
    ''' </summary>
    Private Function f_showセル_利用者名(g As System.Drawing.Graphics, col As cView列ヘッダ, cell As System.Windows.Forms.DataGridViewCell, isSelected As Boolean, clipBounds As System.Drawing.Rectangle, paintParts As System.Windows.Forms.DataGridViewPaintParts) As System.Windows.Forms.DataGridViewPaintParts
        Dim cellValue As String = ""
        If False = IsDBNull(cell.Value) Then
            cellValue = Trim(CType(cell.Value, String))
        End If

        Dim strAry_利用者 As String() = Split(cellValue, vbCr)
        ReDim Preserve strAry_利用者(2)
        Dim ft色 As System.Drawing.Color = System.Drawing.Color.Black
        If isSelected = True Then
            ft色 = System.Drawing.Color.White
        Else
            ' When line three contains 予 or 事業対象者, the unselected text colour comes from
            ' FCLib.PropIni; selection always turns the text white.
            If 0 < InStr(strAry_利用者(2), "予") OrElse 0 < InStr(strAry_利用者(2), "事業対象者") Then
                ft色 = FCLib.PropIni.Get介護予防_文字色()
            End If
        End If
        Using b As New System.Drawing.SolidBrush(ft色)
            Using fnt As New Font("ＭＳ ゴシック", 9)
                Dim 開始X As Integer
                Dim 開始Y As Integer
                Dim sizefnt As SizeF
                開始X = clipBounds.Left + 4
                開始Y = 0
                ' Height is measured from the whole cell value. The first line starts half that
                ' height above the centred position, so the two lines sit around the middle of the
                ' cell.
                sizefnt = g.MeasureString(cellValue, fnt)
                開始Y = clipBounds.Top + CInt((clipBounds.Height - sizefnt.Height) / 2)
                開始Y = 開始Y - CInt(sizefnt.Height / 2)

                g.DrawString(strAry_利用者(0), fnt, b, 開始X, 開始Y)
                開始Y = 開始Y + (CInt(sizefnt.Height) + 2)
                g.DrawString(strAry_利用者(1), fnt, b, 開始X, 開始Y)

                ' An asterisk anywhere in line three draws a single "*" on a third line below the
                ' first two.
                If 0 < InStr(strAry_利用者(2), "*") Then
                    開始Y = 開始Y + (CInt(sizefnt.Height) - 1)
                    g.DrawString("*", fnt, b, 開始X, 開始Y)
                End If
            End Using
        End Using

        'DataGridViewPaintPartsの反転したものと積をとる
        paintParts = paintParts And (Not DataGridViewPaintParts.ContentForeground)
        Return paintParts
    End Function
    ''' <summary>
    ''' Line one is a symbol drawn through f_showセル_週間予定実績_記号. A non-empty line two goes to
    ''' f_showセル_自費サービス with a rectangle three cell widths wide. The rectangle starts 0 widths to
    ''' the left here, 1 in 予定 and 2 in 実績, so all three describe the same area when those columns
    ''' sit side by side with equal widths.
    ''' </summary>
    Private Function f_showセル_週間(g As System.Drawing.Graphics, col As cView列ヘッダ, cell As System.Windows.Forms.DataGridViewCell, isSelected As Boolean, clipBounds As System.Drawing.Rectangle, paintParts As System.Windows.Forms.DataGridViewPaintParts) As System.Windows.Forms.DataGridViewPaintParts
        Dim cellValue As String = ""
        If False = IsDBNull(cell.Value) Then
            cellValue = Trim(CType(cell.Value, String))
        End If
        Dim strAry_週間 As String() = Split(cellValue, vbCr)
        ReDim Preserve strAry_週間(1)

        '記号を表示する
        f_showセル_週間予定実績_記号(g, strAry_週間(0), clipBounds.Left, clipBounds.Top, clipBounds.Width, clipBounds.Height, isSelected)
        If "" <> strAry_週間(1) Then
            f_showセル_自費サービス(g, strAry_週間(1), clipBounds.Left - (clipBounds.Width * 0), clipBounds.Top, clipBounds.Width * 3, clipBounds.Height, isSelected)
        End If

        'DataGridViewPaintPartsの反転したものと積をとる
        paintParts = paintParts And (Not DataGridViewPaintParts.ContentForeground)
        Return paintParts
    End Function
    ''' <summary>
    ''' Works like f_showセル_週間, but shifts the shared rectangle one cell width to the left, since
    ''' this column is the middle of the three.
    ''' </summary>
    Private Function f_showセル_予定(g As System.Drawing.Graphics, col As cView列ヘッダ, cell As System.Windows.Forms.DataGridViewCell, isSelected As Boolean, clipBounds As System.Drawing.Rectangle, paintParts As System.Windows.Forms.DataGridViewPaintParts) As System.Windows.Forms.DataGridViewPaintParts
        Dim cellValue As String = ""
        If False = IsDBNull(cell.Value) Then
            cellValue = Trim(CType(cell.Value, String))
        End If
        Dim strAry_予定 As String() = Split(cellValue, vbCr)
        ReDim Preserve strAry_予定(1)

        '記号を表示する
        f_showセル_週間予定実績_記号(g, strAry_予定(0), clipBounds.Left, clipBounds.Top, clipBounds.Width, clipBounds.Height, isSelected)
        If "" <> strAry_予定(1) Then
            f_showセル_自費サービス(g, strAry_予定(1), clipBounds.Left - (clipBounds.Width * 1), clipBounds.Top, clipBounds.Width * 3, clipBounds.Height, isSelected)
        End If

        'DataGridViewPaintPartsの反転したものと積をとる
        paintParts = paintParts And (Not DataGridViewPaintParts.ContentForeground)
        Return paintParts
    End Function
    ''' <summary>
    ''' Works like f_showセル_週間, but shifts the shared rectangle two cell widths to the left, since
    ''' this column is the last of the three.
    ''' </summary>
    Private Function f_showセル_実績(g As System.Drawing.Graphics, col As cView列ヘッダ, cell As System.Windows.Forms.DataGridViewCell, isSelected As Boolean, clipBounds As System.Drawing.Rectangle, paintParts As System.Windows.Forms.DataGridViewPaintParts) As System.Windows.Forms.DataGridViewPaintParts
        Dim cellValue As String = ""
        If False = IsDBNull(cell.Value) Then
            cellValue = Trim(CType(cell.Value, String))
        End If
        Dim strAry_実績 As String() = Split(cellValue, vbCr)
        ReDim Preserve strAry_実績(1)

        '記号を表示する
        f_showセル_週間予定実績_記号(g, strAry_実績(0), clipBounds.Left, clipBounds.Top, clipBounds.Width, clipBounds.Height, isSelected)
        If "" <> strAry_実績(1) Then
            f_showセル_自費サービス(g, strAry_実績(1), clipBounds.Left - (clipBounds.Width * 2), clipBounds.Top, clipBounds.Width * 3, clipBounds.Height, isSelected)
        End If

        'DataGridViewPaintPartsの反転したものと積をとる
        paintParts = paintParts And (Not DataGridViewPaintParts.ContentForeground)
        Return paintParts
    End Function
    ''' <summary>
    ''' Draws the given text 8 pixels from the left and centred vertically, in MS Gothic 9pt, white
    ''' when selected and black otherwise.
    ''' </summary>
    Private Function f_showセル_週間予定実績_記号(g As System.Drawing.Graphics, value As String, left As Integer, top As Integer, width As Integer, height As Integer, isSelected As Boolean) As Boolean
        Dim 文字色 As Color = System.Drawing.Color.Black
        If isSelected Then
            文字色 = System.Drawing.Color.White
        End If

        Using b As New System.Drawing.SolidBrush(文字色)
            Using fnt As New Font("ＭＳ ゴシック", 9)
                Dim 開始X As Integer
                Dim 開始Y As Integer
                Dim sizefnt As SizeF
                開始X = left + 8
                開始Y = 0
                sizefnt = g.MeasureString(value, fnt)
                開始Y = top + CInt((height - sizefnt.Height) / 2)
                g.DrawString(value, fnt, b, 開始X, 開始Y)
            End Using
        End Using

    End Function

End Class
