' Custom-paints the cells of the by-date day-service user grid and handles clicks, scrolling and
' the bulk-setting buttons around it. Each f_showセル_ function draws the cell text itself: it
' usually splits the value on carriage returns into a fixed number of slots and places each slot
' using clipBounds or the column header's size. It then returns paintParts with ContentForeground
' removed, so painting with that mask does not draw the raw value over the custom text. Button and
' click handlers open modal dialogs seeded with _p対象年月日 and the displayed user list, and rebuild
' the day's data through s_create対象年月日_データ for the dialog results they accept. Cell clicks record
' the clicked row's user key in mFirstCare_共通情報 before dispatching to a record editor, so grid row
' order must match _p表示用_利用者データ_リスト.
Option Strict Off
Option Explicit On

Imports FCLib

Partial Public Class c日常業務_サービス提供_通所系日付別設定
	Inherits c一覧表示_基本クラス





#Region "セル表示制御"

    ''' <summary>
    ''' Draws the self-pay service name in a 14-pixel strip at the bottom of the given rectangle:
    ''' first a background from PropIni_.SS_FaceColor, then the text in the dedicated
    ''' out-of-insurance text colour. The rectangle is inset by horizonOffset on both sides, so a
    ''' width of 80 becomes a 76-pixel strip starting 2 pixels right of left.
    ''' </summary>
    Private Function f_showセル_自費サービス(ByVal g As Graphics, ByVal i自費サービス名称 As String,
                                       ByVal left As Integer, ByVal top As Integer,
                                       ByVal width As Integer, ByVal height As Integer, ByVal isSelected As Boolean) As Boolean
        Dim f表示済 As Boolean

        f表示済 = False

        ' Serves as both the strip height and the assumed text line height.
        Dim fontHeightConst As Integer = 14
        Const verticalOffset_bottom As Integer = 3

        Dim horizonOffset As Integer = 2

        '幅を調整
        width = width - horizonOffset * 2

        Dim kariLeft As Integer = left + horizonOffset
        ' The strip sits 3 pixels above the bottom edge; for top = 100 and height = 40 it starts
        ' at 100 + 40 - 14 - 3 = 123.
        Dim kariTop As Integer = top + height - fontHeightConst - verticalOffset_bottom

        ' The background colour comes from fixed arguments, and the empty isSelected branch below
        ' changes nothing, so selection does not alter this strip.
        Dim fill背景Color As Color = PropIni_.SS_FaceColor("99", 255, True)
        Dim fill文字Color As Color = PropIni_.SS_文字色_通所日付別専用の保険外単独サービス_通所日付別画面()

        If isSelected Then
        End If

        ' The rectangle uses the already narrowed width, so the fill never reaches the outer 2
        ' pixels on either side.
        Dim rect1 As System.Drawing.Rectangle = New System.Drawing.Rectangle(kariLeft, kariTop, width, fontHeightConst)

        Using b背景ブラシ As SolidBrush = New SolidBrush(fill背景Color)
            g.FillRectangle(b背景ブラシ, rect1)
        End Using

        Using b文字_ブラシ As SolidBrush = New SolidBrush(fill文字Color)
            Dim defaultFontSize As Integer = 9

            ' By default the name is limited to 6 full-width characters (12 half-width units) at 9
            ' point.
            Dim 文字数 As Integer = 6
            ' Longer names switch to a smaller font with more room. For example, a 7 full-width
            ' character name counts 14 bytes, which is more than 12, so it is drawn at 7 point
            ' with a limit of 16 units.
            If (文字数 * 2) < fc.s文字関係.ByteLengthFromString(i自費サービス名称) Then
                defaultFontSize = 7
                文字数 = 8
            End If
            Using 見出し_font As Font = New Font("ＭＳ ゴシック", defaultFontSize)
                ' The text is offset 5 pixels right and 2 down inside the strip, and the name is
                ' cut through Mid_半角文字数指定 at 文字数 * 2 units (12 or 16).
                g.DrawString(fc.s文字関係.Mid_半角文字数指定(i自費サービス名称, 文字数 * 2, True), 見出し_font, b文字_ブラシ, kariLeft + 5, kariTop + 2)
            End Using
        End Using
        Return f表示済
    End Function


    ''' <summary>
    ''' Paints the attendance cell as one or two lines. With a single line, the text is centred both
    ''' ways in clipBounds. With a second line, the first moves to 12 pixels below the top and the
    ''' second is placed near the header-height bottom, using the first line's x.
    ''' </summary>
    Private Function f_showセル_出欠席(ByVal g As Graphics, ByVal col As cView列ヘッダ, ByVal cell As DataGridViewCell,
                                  ByVal isSelected As Boolean, ByVal clipBounds As Rectangle, ByVal paintParts As DataGridViewPaintParts) As DataGridViewPaintParts
        Dim drawFontColor As Color = Color.Black
        If isSelected Then
            drawFontColor = Color.White
        End If

        ' Option Strict Off lets the Object cell value be converted implicitly to String before
        ' trimming.
        Dim cell_string As String = Trim(cell.Value)
        Using b文字_ブラシ As SolidBrush = New SolidBrush(drawFontColor)
            Using b文字_font As Font = New Font("ＭＳ ゴシック", 9, System.Drawing.FontStyle.Regular)
                ' Splitting on vbCr and resizing to three slots guarantees that indexes 1 and 2
                ' exist. For "A" + vbCr + "B" the slots are "A", "B", Nothing, and any lines
                ' beyond the third are dropped.
                Dim pats() As String = Split(cell_string, vbCr)
                ReDim Preserve pats(2)
                Dim x As Integer = clipBounds.Left, y As Integer = 0, size As SizeF
                size = g.MeasureString(pats(0), b文字_font)
                ' Horizontal centring example: a width of 80 and a text width of 30 give x = Left
                ' + 25.
                x = clipBounds.Left + CInt((clipBounds.Width - size.Width) / 2)
                y = clipBounds.Top + CInt((clipBounds.Height - size.Height) / 2)
                ' A padded slot is Nothing, and VB string comparison treats Nothing as equal to
                ' "", so a one-line value keeps the vertically centred y.
                If ("" <> pats(1)) Then y = clipBounds.Top + 12
                g.DrawString(pats(0), b文字_font, b文字_ブラシ, x, y)
                If ("" <> pats(1)) Then
                    size = g.MeasureString(pats(1), b文字_font)
                    ' The second line's bottom edge sits 2 pixels above the header-derived height,
                    ' not the clip height.
                    y = clipBounds.Top + CInt(col.Height - size.Height - 2)
                    g.DrawString(pats(1), b文字_font, b文字_ブラシ, x, y)
                End If
            End Using


        End Using
        ' Clearing ContentForeground keeps the background and borders but stops the default text
        ' from being painted over what was just drawn.
        paintParts = paintParts And Not (DataGridViewPaintParts.ContentForeground)
        Return paintParts
    End Function
 
    ''' <summary>
    ''' Draws the start/end time text centred both ways, then a grey vertical divider two pixels
    ''' wide on the right edge of the clip area.
    ''' </summary>
    Private Function f_showセル_開始終了時間(ByVal g As Graphics, ByVal col As cView列ヘッダ, ByVal cell As DataGridViewCell,
                                  ByVal isSelected As Boolean, ByVal clipBounds As Rectangle, ByVal paintParts As DataGridViewPaintParts) As DataGridViewPaintParts
        Dim drawFontColor As Color = Color.Black
        If isSelected Then
            drawFontColor = Color.White
        End If

        Dim cell_string As String = Trim(cell.Value)
        Using b文字_ブラシ As SolidBrush = New SolidBrush(drawFontColor)
            Using b文字_font As Font = New Font("ＭＳ ゴシック", 9)
                Dim x As Integer = clipBounds.Left, y As Integer = 0, size As SizeF
                size = g.MeasureString(cell_string, b文字_font)
                x = clipBounds.Left + CInt((clipBounds.Width - size.Width) / 2)
                y = clipBounds.Top + CInt((clipBounds.Height - size.Height) / 2)
                g.DrawString(cell_string, b文字_font, b文字_ブラシ, x, y)

                Using rightBoder_pn As Pen = New Pen(Color.FromArgb(160, 160, 160))
                    ' The two lines at Right - 1 and Right - 2 fill the last two pixel columns
                    ' inside clipBounds.
                    x = clipBounds.Left + clipBounds.Width - 1
                    g.DrawLine(rightBoder_pn, New Point(x, clipBounds.Top), New Point(x, clipBounds.Top + clipBounds.Height))
                    g.DrawLine(rightBoder_pn, New Point(x - 1, clipBounds.Top), New Point(x - 1, clipBounds.Top + clipBounds.Height))
                End Using

            End Using


        End Using

        paintParts = paintParts And Not (DataGridViewPaintParts.ContentForeground)
        Return paintParts

    End Function

    ''' <summary>
    ''' Blood pressure cell: the first line goes near the top-left (2 pixels in, 10 pixels down),
    ''' and the second is right- and bottom-aligned to the header's width and height with a 2-pixel
    ''' margin.
    ''' </summary>
    Private Function f_showセル_バイタル記録_血圧(ByVal g As Graphics, ByVal col As cView列ヘッダ, ByVal cell As DataGridViewCell,
                                  ByVal isSelected As Boolean, ByVal clipBounds As Rectangle, ByVal paintParts As DataGridViewPaintParts) As DataGridViewPaintParts
        Dim drawFontColor As Color = Color.Black
        If isSelected Then
            drawFontColor = Color.White
        End If

        Dim cell_string As String = Trim(cell.Value)
        Using b文字_ブラシ As SolidBrush = New SolidBrush(drawFontColor)
            Using b文字_font As Font = New Font("ＭＳ ゴシック", 9, System.Drawing.FontStyle.Regular)
                Dim pats() As String = Split(cell_string, vbCr)
                ReDim Preserve pats(2)
                Dim x As Integer = clipBounds.Left, y As Integer = 0, size As SizeF
                size = g.MeasureString(pats(0), b文字_font)
                x = clipBounds.Left + 2
                y = clipBounds.Top + 10
                g.DrawString(pats(0), b文字_font, b文字_ブラシ, x, y)


                size = g.MeasureString(pats(1), b文字_font)
                ' For a column width of 60 and a text width of 20, the second line starts at Left
                ' + 38.
                x = clipBounds.Left + CInt(col.Width - size.Width - 2)
                y = clipBounds.Top + CInt(col.Height - size.Height - 2)
                g.DrawString(pats(1), b文字_font, b文字_ブラシ, x, y)


            End Using


        End Using

        paintParts = paintParts And Not (DataGridViewPaintParts.ContentForeground)
        Return paintParts

    End Function

    ''' <summary>
    ''' Bath cell with three slots: slot 0 is at the top-right and slot 2 at the bottom-right, both
    ''' in 8-point regular. Slot 1 is centred in bold 9-point and is drawn last, on top of the other
    ''' two.
    ''' </summary>
    Private Function f_showセル_入浴記録(ByVal g As Graphics, ByVal col As cView列ヘッダ, ByVal cell As DataGridViewCell,
                                  ByVal isSelected As Boolean, ByVal clipBounds As Rectangle, ByVal paintParts As DataGridViewPaintParts) As DataGridViewPaintParts
        Dim drawFontColor As Color = Color.Black
        If isSelected Then
            drawFontColor = Color.White
        End If

        Dim cell_string As String = Trim(cell.Value)
        Using b文字_ブラシ As SolidBrush = New SolidBrush(drawFontColor)
            Using b文字_font As Font = New Font("ＭＳ ゴシック", 9, System.Drawing.FontStyle.Bold)
                Dim pats() As String = Split(cell_string, vbCr)
                ReDim Preserve pats(2)
                Dim x As Integer = clipBounds.Left, y As Integer = 0, size As SizeF

                Using b文字_font_s As Font = New Font("ＭＳ ゴシック", 8)
                    size = g.MeasureString(pats(0), b文字_font_s)
                    ' Slot 0 is right-aligned with a 2-pixel margin, 4 pixels below the top.
                    x = clipBounds.Left + col.Width - CInt(size.Width) - 2
                    y = clipBounds.Top + 4
                    g.DrawString(pats(0), b文字_font_s, b文字_ブラシ, x, y)

                    size = g.MeasureString(pats(2), b文字_font_s)
                    ' Slot 2 is right-aligned with no margin. Its y adds col.Height - height + 3
                    ' to the slot 0 y, so its baseline area lands just past the header-height
                    ' bottom.
                    x = clipBounds.Left + col.Width - size.Width
                    g.DrawString(pats(2), b文字_font_s, b文字_ブラシ, x, y + col.Height - size.Height + 3)
                End Using

                size = g.MeasureString(pats(1), b文字_font)
                x = clipBounds.Left + CInt((clipBounds.Width - size.Width) / 2)
                y = clipBounds.Top + CInt((clipBounds.Height - size.Height) / 2)
                g.DrawString(pats(1), b文字_font, b文字_ブラシ, x, y)


            End Using


        End Using

        paintParts = paintParts And Not (DataGridViewPaintParts.ContentForeground)
        Return paintParts

    End Function

    ''' <summary>
    ''' Training record cell. It pads the value to seven slots, but only slots 0 to 2 are drawn, and
    ''' it chooses one of three layouts from the first line and whether slots 1 and 2 are empty.
    ''' </summary>
    Private Function f_showセル_機能訓練記録(ByVal g As Graphics, ByVal col As cView列ヘッダ, ByVal cell As DataGridViewCell,
                                  ByVal isSelected As Boolean, ByVal clipBounds As Rectangle, ByVal paintParts As DataGridViewPaintParts) As DataGridViewPaintParts
        Dim drawFontColor As Color = Color.Black
        If isSelected Then
            drawFontColor = Color.White
        End If

        Dim cell_string As String = Trim(cell.Value)
        Dim pats() As String = Split(cell_string, vbCr)
        ReDim Preserve pats(6)
        ' A bare "no training plan" entry is replaced by "---" and drawn in black, even when the
        ' row is selected.
        If (0 < InStr(pats(0), "訓練計画なし")) AndAlso ("" = pats(1)) AndAlso ("" = pats(2)) Then
            drawFontColor = System.Drawing.Color.Black
            Using b文字_ブラシ As SolidBrush = New SolidBrush(drawFontColor)
                Using b文字_font As Font = New Font("ＭＳ ゴシック", 9, System.Drawing.FontStyle.Regular)
                    Dim x As Integer = clipBounds.Left, y As Integer = 0, size As SizeF
                    pats(0) = "---"
                    size = g.MeasureString(pats(0), b文字_font)
                    x = clipBounds.Left + CInt((clipBounds.Width - size.Width) / 2)
                    y = clipBounds.Top + CInt((clipBounds.Height - size.Height) / 2)
                    g.DrawString(pats(0), b文字_font, b文字_ブラシ, x, y)

                End Using
            End Using
        ElseIf (0 < InStr(pats(0), "---")) AndAlso ("" = pats(1)) AndAlso ("" = pats(2)) Then
            ' A value that already reads "---" with nothing else is centred in the normal
            ' selection-dependent colour.
            Using b文字_ブラシ As SolidBrush = New SolidBrush(drawFontColor)
                Using b文字_font As Font = New Font("ＭＳ ゴシック", 9, System.Drawing.FontStyle.Regular)
                    Dim x As Integer = clipBounds.Left, y As Integer = 0, size As SizeF
                    size = g.MeasureString(pats(0), b文字_font)
                    x = clipBounds.Left + CInt((clipBounds.Width - size.Width) / 2)
                    y = clipBounds.Top + CInt((clipBounds.Height - size.Height) / 2)
                    g.DrawString(pats(0), b文字_font, b文字_ブラシ, x, y)

                End Using
            End Using
        Else
            ' Otherwise the first line is coloured by its content: dark red for no plan, green for
            ' no results, with lighter variants for a selected row. Any other text keeps black or
            ' white.
            If (0 < InStr(pats(0), "訓練計画なし")) Then
                drawFontColor = System.Drawing.Color.FromArgb(192, 0, 0)
                If (isSelected) Then
                    drawFontColor = Color.Pink
                End If
            ElseIf (0 < InStr(pats(0), "実績なし")) Then
                drawFontColor = Color.Green
                If (isSelected) Then
                    drawFontColor = Color.FromArgb(232, 255, 232)
                End If

            End If

            Using b文字_ブラシ As SolidBrush = New SolidBrush(drawFontColor)
                Using b文字_font As Font = New Font("ＭＳ ゴシック", 9, System.Drawing.FontStyle.Regular)
                    Dim x As Integer = clipBounds.Left, y As Integer = 0, size As SizeF
                    size = g.MeasureString(pats(0), b文字_font)
                    x = clipBounds.Left + CInt((clipBounds.Width - size.Width) / 2)
                    y = clipBounds.Top + 3 '1行だけなので
                    g.DrawString(pats(0), b文字_font, b文字_ブラシ, x, y)
                End Using

                ' The remaining slots revert to the plain black or white text colour, whatever
                ' colour the first line used.
                drawFontColor = Color.Black
                If (isSelected) Then
                    drawFontColor = Color.White
                End If

                Using b文字_ブラシ2 As SolidBrush = New SolidBrush(drawFontColor)
                    Using b文字_font As Font = New Font("ＭＳ ゴシック", 8)
                        Dim x As Integer = clipBounds.Left, y As Integer = clipBounds.Top, size As SizeF

                        size = g.MeasureString(pats(1), b文字_font)
                        ' Slot 1 is centred across the header width and placed near the bottom, 3
                        ' pixels past the header height minus the text height.
                        x = clipBounds.Left + CInt((col.Width - size.Width) / 2)
                        g.DrawString(pats(1), b文字_font, b文字_ブラシ2, x, y + col.Height - size.Height + 3)

                        size = g.MeasureString(pats(2), b文字_font)
                        ' Slot 2 is centred in the clip area both ways, so it sits between the top
                        ' line and the bottom line.
                        x = clipBounds.Left + CInt((clipBounds.Width - size.Width) / 2)
                        y = clipBounds.Top + CInt((clipBounds.Height - size.Height) / 2)
                        g.DrawString(pats(2), b文字_font, b文字_ブラシ2, x, y)
                    End Using
                End Using
            End Using
        End If


        paintParts = paintParts And Not (DataGridViewPaintParts.ContentForeground)
        Return paintParts

    End Function

    ''' <summary>
    ''' Meal intake (staple etc.) cell: four lines in 8 point, left-aligned 4 pixels in, one quarter
    ''' of the header height apart.
    ''' </summary>
    Private Function f_showセル_食事摂取記録_主食など(ByVal g As Graphics, ByVal col As cView列ヘッダ, ByVal cell As DataGridViewCell,
                                  ByVal isSelected As Boolean, ByVal clipBounds As Rectangle, ByVal paintParts As DataGridViewPaintParts) As DataGridViewPaintParts
        Dim drawFontColor As Color = Color.Black
        If isSelected Then
            drawFontColor = Color.White
        End If

        Dim cell_string As String = Trim(cell.Value)
        Using b文字_ブラシ As SolidBrush = New SolidBrush(drawFontColor)
            Using b文字_font As Font = New Font("ＭＳ ゴシック", 8, System.Drawing.FontStyle.Regular)
                Dim pats() As String = Split(cell_string, vbCr)
                ' Padding to four slots lets a value with fewer lines still draw the remaining
                ' rows as blank.
                ReDim Preserve pats(3)
                Dim x As Integer = clipBounds.Left, y As Integer = 0, size As SizeF
                size = g.MeasureString(pats(1), b文字_font)
                ' CInt rounds half to even. A header height of 48 gives tabHeight 12 and rows at
                ' Top + 3, 16, 29 and 42, while 50 / 4 = 12.5 also gives 12.
                Dim tabHeight As Integer = CInt(col.Height / 4)
                x = clipBounds.Left + 4
                y = clipBounds.Top + 3
                g.DrawString(pats(0), b文字_font, b文字_ブラシ, x, y)
                y = y + (tabHeight + 1)
                g.DrawString(pats(1), b文字_font, b文字_ブラシ, x, y)
                y = y + (tabHeight + 1)
                g.DrawString(pats(2), b文字_font, b文字_ブラシ, x, y)
                y = y + (tabHeight + 1)
                g.DrawString(pats(3), b文字_font, b文字_ブラシ, x, y)

            End Using
        End Using
        paintParts = paintParts And Not (DataGridViewPaintParts.ContentForeground)
        Return paintParts

    End Function

    ''' <summary>
    ''' Fluids-only meal cell: two lines, each centred horizontally. The first is 10 pixels below
    ''' the top, and the second sits 5 pixels lower than the usual header-bottom position.
    ''' </summary>
    Private Function f_showセル_食事摂取記録_水分のみ(ByVal g As Graphics, ByVal col As cView列ヘッダ, ByVal cell As DataGridViewCell,
                                  ByVal isSelected As Boolean, ByVal clipBounds As Rectangle, ByVal paintParts As DataGridViewPaintParts) As DataGridViewPaintParts
        Dim drawFontColor As Color = Color.Black
        If isSelected Then
            drawFontColor = Color.White
        End If

        Dim cell_string As String = Trim(cell.Value)
        Using b文字_ブラシ As SolidBrush = New SolidBrush(drawFontColor)
            Using b文字_font As Font = New Font("ＭＳ ゴシック", 9, System.Drawing.FontStyle.Regular)
                Dim pats() As String = Split(cell_string, vbCr)
                ReDim Preserve pats(2)
                Dim x As Integer = clipBounds.Left, y As Integer = 0, size As SizeF
                size = g.MeasureString(pats(0), b文字_font)
                x = clipBounds.Left + CInt((clipBounds.Width - size.Width) / 2)
                y = clipBounds.Top + 10
                g.DrawString(pats(0), b文字_font, b文字_ブラシ, x, y)
                size = g.MeasureString(pats(1), b文字_font)
                x = clipBounds.Left + CInt((clipBounds.Width - size.Width) / 2)
                y = clipBounds.Top + CInt(col.Height - size.Height - 2) + 5
                g.DrawString(pats(1), b文字_font, b文字_ブラシ, x, y)

            End Using


        End Using

        paintParts = paintParts And Not (DataGridViewPaintParts.ContentForeground)
        Return paintParts

    End Function
    ''' <summary>
    ''' Ancillary service cell: two lines centred as a block. The block height is taken as twice the
    ''' first line's height, and the second line starts 4 pixels below the first.
    ''' </summary>
    Private Function f_showセル_付帯サービス(ByVal g As Graphics, ByVal col As cView列ヘッダ, ByVal cell As DataGridViewCell,
                                   ByVal isSelected As Boolean, ByVal clipBounds As Rectangle, ByVal paintParts As DataGridViewPaintParts) As DataGridViewPaintParts
        Dim drawFontColor As Color = Color.Black
        If isSelected Then
            drawFontColor = Color.White
        End If

        Dim cell_string As String = Trim(cell.Value)
        Using b文字_ブラシ As SolidBrush = New SolidBrush(drawFontColor)
            Using b文字_font As Font = New Font("ＭＳ ゴシック", 9)
                Dim pats() As String = Split(cell_string, vbCr)
                ReDim Preserve pats(1)
                Dim x As Integer = clipBounds.Left, y As Integer = 0, size As SizeF
                size = g.MeasureString(pats(0), b文字_font)
                x = clipBounds.Left + CInt((clipBounds.Width - CInt(size.Width)) / 2)
                ' Example: a clip height of 40 and a line height of 12 give y = Top + 8. The
                ' second line then goes to Top + 8 + 12 + 4 = Top + 24.
                y = clipBounds.Top + CInt((clipBounds.Height - CInt(size.Height * 2)) / 2)
                g.DrawString(pats(0), b文字_font, b文字_ブラシ, x, y)
                size = g.MeasureString(pats(1), b文字_font)
                x = clipBounds.Left + CInt((clipBounds.Width - CInt(size.Width)) / 2)
                y += CInt(size.Height) + 4
                g.DrawString(pats(1), b文字_font, b文字_ブラシ, x, y)
            End Using

        End Using
        paintParts = paintParts And Not (DataGridViewPaintParts.ContentForeground)
        Return paintParts
    End Function

#End Region


    ''' <summary>
    ''' Keeps the separate header and footer controls of scrollable columns in step with horizontal
    ''' grid scrolling; vertical scrolling is ignored.
    ''' </summary>
    Private Sub DataGridView1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs)
        If e.ScrollOrientation = ScrollOrientation.VerticalScroll Then
            Return
        End If
        Dim newValue As Integer = e.NewValue
        Dim col As DataGridViewColumn
        Dim nCol As Integer, nCol2 As Integer
        ' Only the first frozen column found starts the shift, and Exit For stops the outer loop
        ' after it. A grid with no frozen column moves nothing.
        For nCol = 0 To クライアントForm.view日付別利用者一覧.Columns.Count - 1
            col = クライアントForm.view日付別利用者一覧.Columns(nCol)
            If (col.Frozen) Then
                For nCol2 = nCol + 1 To クライアントForm.view日付別利用者一覧.Columns.Count - 1
                    If (クライアントForm.view日付別利用者一覧.Columns(nCol2).Frozen) Then
                        Continue For
                    End If

                    ' The header and footer lists are indexed with the grid column index, so their
                    ' order must match the grid columns.
                    Dim cell1 As cView列ヘッダ = cView列ヘッダ._pView列ヘッダ_リスト(nCol2)
                    ' Scrolling from 0 to 30 moves each non-frozen header 30 pixels left; the
                    ' footer then copies the header's new Left.
                    cell1.Left = cell1.Left + (e.OldValue - e.NewValue)
                    cView列ヘッダ._pView列ヘッダ_リスト(nCol2).Refresh()
                    cView列フッタ._pView列フッタ_リスト(nCol2).Left = cView列ヘッダ._pView列ヘッダ_リスト(nCol2).Left
                    cView列フッタ._pView列フッタ_リスト(nCol2).Refresh()
                Next
                Exit For
            End If
        Next
    End Sub

    Private Sub evBtn本日の始まり_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' With no argument, the optional parameter is True, which selects the start-of-day mode.
        s_do本日の始まり_または_終わり()
    End Sub

    Private Sub evBtn本日の終わり_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        s_do本日の始まり_または_終わり(False)
    End Sub

    ''' <summary>
    ''' Opens the bulk attendance dialog in start-of-day or end-of-day mode, seeded with the target
    ''' date and the displayed user list.
    ''' </summary>
    Private Sub s_do本日の始まり_または_終わり(Optional ByVal is本日の始まり As Boolean = True)

        Dim dlg As New dlgサービス開始終了設定
        With dlg

            .Is本日の始まり = is本日の始まり
            If (.Is本日の始まり) Then
                .Text = "【本日の始まり】 出欠席 一括設定"
            Else
                .Text = "【本日の終わり】 出欠席 一括設定"
            End If

            .対象年月日 = _p対象年月日
            .表示利用者_リスト = _p表示用_利用者データ_リスト
            Dim dlgResult As DialogResult = .ShowDialog(クライアントForm)
            ' OK and Retry both rebuild the day's data; any other result leaves the grid as it is.
            If dlgResult = Windows.Forms.DialogResult.OK Then
                s_create対象年月日_データ()
            ElseIf dlgResult = Windows.Forms.DialogResult.Retry Then
                s_create対象年月日_データ()
            End If

        End With
    End Sub
    Private Sub evBtn本日のおたより入力Click(ByVal sender As Object, ByVal e As System.EventArgs)
        s_do本日のおたより入力()
    End Sub

    ''' <summary>
    ''' Opens the daily newsletter dialog with every service key from cmbサービス種類選択 and the currently
    ''' selected one. It expects a service to be selected, since the key is read from the selected
    ''' item.
    ''' </summary>
    Private Sub s_do本日のおたより入力()

        Dim dlg As New dlg本日のおたより
        With dlg
            .対象年月日 = _p対象年月日
            Dim i有効なサービス As Object
            ' Each combo item is cast to cComboData, so items of any other type would fail the
            ' cast.
            For Each i有効なサービス In クライアントForm.cmbサービス種類選択.Items
                .list有効なサービス.Add(CType(i有効なサービス, cComboData).内部キー)
            Next
            .selectedServiceAt通所日付別 = CType(クライアントForm.cmbサービス種類選択.SelectedItem, cComboData).内部キー

            ' Only OK triggers a rebuild here.
            If .ShowDialog(クライアントForm) = Windows.Forms.DialogResult.OK Then
                '再検索をする。
                s_refreshView_行選択をキープしたまま()
            End If

        End With
    End Sub

    ''' <summary>
    ''' A single click clears the selection in m利用者リスト and records the clicked row's user primary
    ''' key as the shared selected user.
    ''' </summary>
    Private Sub クライアントForm_DataGridView1_行SingleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
        m利用者リスト.UnSelectRiyosyaList()
        mFirstCare_共通情報.Selected利用者Key = _p表示用_利用者データ_リスト(e.RowIndex).利用者キャッシュ.PK_Key

    End Sub
    ''' <summary>
    ''' A double click opens the individual settings for the row, using the row index directly as
    ''' the list index.
    ''' </summary>
    Private Sub クライアントForm_DataGridView1_行DoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
        Dim n日付行index As Integer = e.RowIndex
        Dim i通所系日付別設定データセット As c通所系日付別設定DataSet = _p表示用_利用者データ_リスト(n日付行index)
        s_do利用者個別設定(i通所系日付別設定データセット)
    End Sub


    ''' <summary>
    ''' Opens the individual day-service settings dialog for one user. OK rebuilds the grid and then
    ''' shows billing records for the attendance category, while Retry only rebuilds.
    ''' </summary>
    Private Sub s_do利用者個別設定(ByVal i選択_利用者データ As c通所系日付別設定DataSet)

        Dim dlg As New dlg個別_通所系設定
        With dlg
            .対象年月日 = _p対象年月日
            .利用者データ = i選択_利用者データ
            Dim dlgResult As DialogResult = .ShowDialog(クライアントForm)
            If dlgResult = Windows.Forms.DialogResult.OK Then
                s_refreshView_行選択をキープしたまま()
                ' The category string is built as "6" followed by ".出欠席記録" before 課金記録表示 is
                ' called.
                dケア記録_課金記録.課金画面用ケア記録分類 = CStr(6) & ".出欠席記録"
                課金記録表示()
            ElseIf dlgResult = Windows.Forms.DialogResult.Retry Then
                s_create対象年月日_データ()
            End If

        End With
    End Sub


    ''' <summary>
    ''' Delegates entirely to s_create対象年月日_データ.
    ''' </summary>
    Private Sub s_refreshView_行選択をキープしたまま()
        Dim n日付行index As Integer = -1
        s_create対象年月日_データ()
    End Sub

    Private Sub evBtn本日の〆Click(ByVal sender As Object, ByVal e As System.EventArgs)
        s_do本日の〆設定()
    End Sub
    ''' <summary>
    ''' Opens the end-of-day bulk closing dialog. OK goes through the refresh helper and Retry calls
    ''' the rebuild directly, which amounts to the same rebuild.
    ''' </summary>
    Private Sub s_do本日の〆設定()


        Dim dlg As New dlg本日の〆処理
        With dlg
            .Text = "【本日の〆】 一括設定"
            .対象年月日 = _p対象年月日
            .表示利用者_リスト = _p表示用_利用者データ_リスト
            Dim dlgResult As DialogResult = .ShowDialog(クライアントForm)
            If dlgResult = Windows.Forms.DialogResult.OK Then
                s_refreshView_行選択をキープしたまま()
            ElseIf dlgResult = Windows.Forms.DialogResult.Retry Then
                s_create対象年月日_データ()
            End If

        End With
    End Sub

    Private Sub クライアントForm_LinkClicked_出欠席の見方使い方(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens a fixed help page through fc.aシステム関係.URLまたはMailで開く.
        Dim URL As String = "http://www.carehelp.example/support/1039.html"
        fc.aシステム関係.URLまたはMailで開く(URL)
    End Sub

    Private Sub ev連携システム_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Opens a fixed external page through the same helper.
        Dim URL As String = "https://www.vendor.example/link_system/"
        fc.aシステム関係.URLまたはMailで開く(URL)
    End Sub

    ''' <summary>
    ''' Dispatches a cell click to a record editor by column name. The tests are substring matches
    ''' tried in order, so the first matching keyword wins.
    ''' </summary>
    Private Sub クライアントForm_DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim nRowIndex As Integer = e.RowIndex
        Dim nColIndex As Integer = e.ColumnIndex
        Dim 項目名 As String = クライアントForm.view日付別利用者一覧.Columns(e.ColumnIndex).Name
        ' Cells hidden because of absence ignore clicks before the user selection is changed.
        If (Me.is欠席による非表示セル(nRowIndex, nColIndex)) Then
            Return
        End If

        m利用者リスト.UnSelectRiyosyaList()
        mFirstCare_共通情報.Selected利用者Key = _p表示用_利用者データ_リスト(nRowIndex).利用者キャッシュ.PK_Key
        Dim i通所系日付別設定DataSet As c通所系日付別設定DataSet = _p表示用_利用者データ_リスト(e.RowIndex)
        If (0 < InStr(項目名, "機能訓練")) Then
            s_do個別機能訓練記録(i通所系日付別設定DataSet)
        ElseIf (0 < InStr(項目名, "食事摂取記録_")) Then
            ' The meal record kind is the text after the last underscore in the column name; for
            ' example, "食事摂取記録_主食" passes "主食".
            s_do食事摂取記録(i通所系日付別設定DataSet, Mid(項目名, InStrRev(項目名, "_") + 1))
        ElseIf (0 < InStr(項目名, "バイタル記録_")) Then
            s_doバイタル記録(i通所系日付別設定DataSet)
        ElseIf (0 < InStr(項目名, "排泄記録_")) Then
            s_do排泄記録(i通所系日付別設定DataSet)
        ElseIf (0 < InStr(項目名, "出欠席")) Then
            s_do利用者個別設定(i通所系日付別設定DataSet)
        ElseIf (0 < InStr(項目名, "お便り")) Then
            s_do利用者個別設定(i通所系日付別設定DataSet)
        ElseIf (0 < InStr(項目名, "入浴")) Then
            s_do入浴介助記録(i通所系日付別設定DataSet)
        End If
        ' Any remembered focused-cell name is cleared and the grid is repainted, whichever branch
        ' ran, including when no keyword matched.
        If ("" <> mCellフォーカス中_Name) Then
            mCellフォーカス中_Name = ""
            クライアントForm.view日付別利用者一覧.Refresh()
        End If
    End Sub
End Class
