' Shared helpers for printed output. Most drawing wrappers take coordinates in tenths of a
' millimetre when Is単位_ミリ is True and pass every position through M2I, which turns them into
' hundredths of an inch before calling Graphics. Each call creates and disposes its own pen or
' brush, and pen widths go through SetBold. A second group works on ActiveReports section reports:
' PDF export to a chosen, given or temporary file, swapping landscape paper dimensions,
' recomputing PrintWidth and applying margin settings from c印刷関連_定義. InsertCrLf wraps text by
' Shift-JIS byte count, and the nested layout classes measure their title row with 表示高さ取得.
Option Strict On
Imports System.Drawing.Text


Public Class c印刷関連


    ''' <summary>
    ''' Shared switch read on every call by M2I and calc文字列_高さと幅, so changing it changes the units
    ''' for all later drawing and measuring. When True, inputs are tenths of a millimetre converted
    ''' to hundredths of an inch; when False, values pass through unchanged.
    ''' </summary>
    Public Shared Is単位_ミリ As Boolean = True

    Public Shared 印刷グレー As Color = Color.FromArgb(212, 212, 212)

    Private Shared geta文字幅 As Single = 0


    '/////////////////////////////////////////////////////////////////////////////////////////////
    Public Sub Init()
        If geta文字幅 <> 0 Then
            Return
        End If
    End Sub
    '/////////////////////////////////////////////////////////////////////////////////////////////

    '/////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Sub draw四角形_塗りつぶし(g As Graphics, x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer, frameColor As Color, backColor As Color, Optional 線幅 As Integer = 1)
        ' Fills first, then outlines only when the frame colour differs from the fill, so equal
        ' colours give a borderless box. Width and height are x2 - x1 and y2 - y1, each converted
        ' by M2I on its own, so every value is truncated separately.
        Dim brush As Brush = New SolidBrush(backColor)
        g.FillRectangle(brush, M2I(x1), M2I(y1), M2I(x2 - x1 + 0), M2I(y2 - y1 + 0))
        brush.Dispose()
        If frameColor.Equals(backColor) = False Then
            ' The pen width comes from SetBold and is not converted by M2I, so it stays in the
            ' Graphics object's own units.
            Dim pen = New Pen(frameColor, SetBold(線幅))
            g.DrawRectangle(pen, M2I(x1), M2I(y1), M2I(x2 - x1 + 0), M2I(y2 - y1 + 0))
            pen.Dispose()
        End If
    End Sub
    '/////////////////////////////////////////////////////////////////////////////////////////////

    '/////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Sub draw四角形(g As Graphics, x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer, frameColor As Color, Optional 線幅 As Integer = 1)
        Dim pen = New Pen(frameColor, SetBold(線幅))
        g.DrawRectangle(pen, M2I(x1), M2I(y1), M2I(x2 - x1 + 0), M2I(y2 - y1 + 0))
        pen.Dispose()
    End Sub
    '/////////////////////////////////////////////////////////////////////////////////////////////

    '/////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Sub draw直線(g As Graphics, x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer, frameColor As Color, Optional 線幅 As Integer = 1)
        Dim pen = New Pen(frameColor, SetBold(線幅))
        g.DrawLine(pen, M2I(x1), M2I(y1), M2I(x2), M2I(y2))
        pen.Dispose()
    End Sub
    '/////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Sub draw点(g As Graphics, x1 As Integer, y1 As Integer, frameColor As Color)
        Dim brush As Brush = New SolidBrush(frameColor)
        g.FillRectangle(brush, M2I(x1), M2I(y1), M2I(1), M2I(1))
        brush.Dispose()
    End Sub

    '/////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Sub draw円(g As Graphics, 中心点x As Integer, 中心点y As Integer, 半径r As Integer, frameColor As Color, Optional 線幅 As Integer = 1)
        Dim pen = New Pen(frameColor, SetBold(線幅))
        ' The circle's bounding box starts at the centre minus the radius and has a side of twice
        ' the radius. For example, centre (100, 100) and radius 20 give a 40-unit box at (80, 80)
        ' before conversion.
        g.DrawEllipse(pen, M2I(中心点x - 半径r), M2I(中心点y - 半径r), M2I(半径r * 2), M2I(半径r * 2))
        pen.Dispose()
    End Sub
    Public Shared Sub draw円_塗りつぶし(g As Graphics, 中心点x As Integer, 中心点y As Integer, 半径r As Integer, frameColor As Color)
        Dim brush As Brush = New SolidBrush(frameColor)
        g.FillEllipse(brush, M2I(中心点x - 半径r), M2I(中心点y - 半径r), M2I(半径r * 2), M2I(半径r * 2))
        brush.Dispose()
    End Sub
    Public Shared Sub draw楕円(g As Graphics, 中心点x As Integer, 中心点y As Integer, たて半径r As Integer, よこ半径r As Integer, frameColor As Color, Optional 線幅 As Integer = 1)
        Dim pen = New Pen(frameColor, SetBold(線幅))
        ' よこ半径r sets the horizontal half-width and たて半径r the vertical one. Each is doubled to give
        ' the box size.
        g.DrawEllipse(pen, M2I(中心点x - よこ半径r), M2I(中心点y - たて半径r), M2I(よこ半径r * 2), M2I(たて半径r * 2))
        pen.Dispose()
    End Sub
    Public Shared Sub draw楕円_塗りつぶし(g As Graphics, 中心点x As Integer, 中心点y As Integer, たて半径r As Integer, よこ半径r As Integer, frameColor As Color)
        Dim brush As Brush = New SolidBrush(frameColor)
        g.FillEllipse(brush, M2I(中心点x - よこ半径r), M2I(中心点y - たて半径r), M2I(よこ半径r * 2), M2I(たて半径r * 2))
        brush.Dispose()
    End Sub
    Public Shared Sub draw多角形(g As Graphics, xy座標リスト() As Point, 線色 As Color, Optional 線幅 As Integer = 1)
        Dim pen = New Pen(線色, SetBold(線幅))
        ' The converted points go into a new array, so the caller's list keeps its original units.
        Dim points(xy座標リスト.Length - 1) As Point
        Dim nn As Integer
        For nn = 0 To xy座標リスト.Length - 1
            points(nn).X = M2I(xy座標リスト(nn).X)
            points(nn).Y = M2I(xy座標リスト(nn).Y)
        Next
        g.DrawPolygon(pen, points)
        pen.Dispose()
    End Sub
    '/////////////////////////////////////////////////////////////////////////////////////////////
    '   <param name="bold">1以上</param>
    Private Shared Function SetBold(bold As Integer) As Single
        ' Maps the requested thickness to a pen width: 2 to 4 give 1, and 5 to 9 give 1.5.
        ' Anything else is divided by 10, so 1 gives 0.1, 10 gives 1.0 and 20 gives 2.0.
        Dim Bold1 As Single = 0.5
        If 1 < bold AndAlso bold <= 4 Then
            Bold1 = 1
        ElseIf 4 < bold AndAlso bold < 10 Then
            Bold1 = 1.5
        Else
            Bold1 = CSng(bold / 10)
        End If
        Return Bold1
    End Function

    '/////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Sub draw多角形_塗りつぶし(g As Graphics, xy座標リスト() As Point, 塗りつぶし色 As Color)
        Dim brush As Brush = New SolidBrush(塗りつぶし色)
        Dim points(xy座標リスト.Length - 1) As Point
        Dim nn As Integer
        For nn = 0 To xy座標リスト.Length - 1
            points(nn).X = M2I(xy座標リスト(nn).X)
            points(nn).Y = M2I(xy座標リスト(nn).Y)
        Next
        g.FillPolygon(brush, points)
        brush.Dispose()
    End Sub
    '/////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Function drawフォント作成(fontName As String, fontsize As Single, style As FontStyle) As Font
        Dim wFont As Font = Nothing
        ' In VB, comparing Nothing with "" is True, so a missing name also falls back to the fixed
        ' 9-point regular font, ignoring fontsize and style. The caller owns the returned Font and
        ' must dispose it.
        If fontName = "" Then
            wFont = New Font("ＭＳ ゴシック", 9, FontStyle.Regular)
        Else
            wFont = New Font(fontName, fontsize, style)
        End If
        Return wFont
    End Function

    '/////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Function drawフォント作成(fontName As String, fontsize As Single, bold As Boolean) As Font
        Dim wFont As Font = Nothing
        If fontName = "" Then
            wFont = New Font("ＭＳ ゴシック", 9, FontStyle.Regular)
        Else
            Dim style As FontStyle = FontStyle.Regular
            If bold = True Then
                style = FontStyle.Bold
            End If
            wFont = New Font(fontName, fontsize, style)
        End If
        Return wFont
    End Function

    '/////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Sub draw文字列(g As Graphics, x As Integer, y As Integer, text As String)
        ' The two short overloads only supply defaults and chain into the font-name overload,
        ' which builds the font and hands it to the Font overload.
        draw文字列(g, x, y, text, Color.Black, "ＭＳ ゴシック", 9, False)
    End Sub

    '/////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Sub draw文字列(g As Graphics, x As Integer, y As Integer, text As String, textColor As Color)
        draw文字列(g, x, y, text, textColor, "ＭＳ ゴシック", 9, False)
    End Sub
    '/////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Sub draw文字列(g As Graphics, x As Integer, y As Integer, text As String, textColor As Color, fontName As String, fontsize As Integer, bold As Boolean)
        Dim wFont As Font = Nothing
        If fontName = "" Then
            wFont = New Font("ＭＳ ゴシック", 9, FontStyle.Regular)
        Else
            Dim style As FontStyle = FontStyle.Regular
            If bold = True Then
                style = FontStyle.Bold
            End If
            wFont = New Font(fontName, fontsize, style)
        End If
        ' This overload created the font itself, so it disposes it after drawing. The Font
        ' overload below never disposes the font it is given.
        draw文字列(g, x, y, text, textColor, wFont)
        wFont.Dispose()
    End Sub
    '/////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Sub draw文字列(g As Graphics, x As Integer, y As Integer, text As String, textColor As Color, font As Font)
        Dim brush As Brush = New SolidBrush(textColor)
        ' Only the top-left point is converted by M2I. The text size comes from the font and is
        ' not scaled.
        g.DrawString(text, font, brush, CSng(M2I(x)), CSng(M2I(y)))
        brush.Dispose()
    End Sub
    '/////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Sub draw文字列_センタリング(g As Graphics, x As Integer, y As Integer, width As Integer, height As Integer, text As String, c As Color, fontObj As Font)
        ' MeasureString leaves out trailing spaces, so "1" is appended and its own measured width
        ' subtracted. This keeps trailing spaces in the width used for centring.
        Dim oneL As SizeF = g.MeasureString("1", fontObj)
        Dim sz As SizeF = g.MeasureString(text & "1", fontObj)
        sz.Width -= oneL.Width
        Dim brush As Brush = New SolidBrush(c)
        ' Unlike most draw methods, x, y, width and height are used as given, without M2I. For
        ' example, width 100 and a measured width of 40 start the text at x + 30.
        g.DrawString(text, fontObj, brush, x + ((width - sz.Width) / 2), y + ((height - sz.Height) / 2))
        brush.Dispose()
    End Sub
    '/////////////////////////////////////////////////////////////////////////////////////////////
    '    draw文字列_たて_サイドボタン専用
    '  g,        描画するページオブジェクト
    '  x,        描画開始位置x
    '  y,        描画開始位置y
    '  width,    セルの幅
    '  height,   セルの高さ
    '  text,     描画したい文字列
    '/////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Sub draw文字列_たて_サイドボタン専用(g As Graphics, x As Integer, y As Integer, width As Integer, height As Integer, text As String, c As Color, fontObj As Font)
        ' The vertical step per character is the height of a full-width character minus 1. The
        ' same step spaces every character, whatever its own height.
        Dim oneL As Single = g.MeasureString("あ", fontObj).Height - 1
        Dim sz As SizeF
        ' Centres the whole column vertically. For example, y = 0, height 200, a step of 19 and 5
        ' characters give CInt(52.5), which VB rounds to even, so 52.
        Dim yy As Integer = CInt(y + ((height - (oneL * Len(text))) / 2)) ' 描画開始位置
        Dim xx As Integer

        ' The hint is set back to SystemDefault at the end, not to whatever value the caller had
        ' before.
        g.TextRenderingHint = TextRenderingHint.AntiAlias

        Dim angle As Single = 0     ' 描画する文字の角度

        Dim brush As Brush = New SolidBrush(c)

        Dim nn As Integer
        g.TranslateTransform(0, 0)

        ' 文字列の文字数分処理をする
        For nn = 1 To Len(text)
            sz = g.MeasureString(Mid(text, nn, 1), fontObj)  '1文字分の範囲を算出
            xx = CInt(x + ((width - sz.Width) / 2))     ' 描画開始位置
            ' チェックする文字列を取得
            Select Case Mid(text, nn, 1)
                Case "ー", "(", "（", ")", "）"     ' 90°回転が必要な文字列
                    ' RotateTransform multiplies onto the current transform, so the rotation stays
                    ' in effect until the next upright character, or the end of the text, reverses
                    ' it. angle records that state, and a character after another rotated one is
                    ' not turned again.
                    If angle = 0 Then
                        angle = 90          ' 90°回転
                        g.RotateTransform(angle)            ' 回転
                    End If
                    ' With an otherwise identity transform, the 90° rotation maps the point (yy -
                    ' 1, -16) to page x = 16, y = yy - 1. Rotated characters therefore use a fixed
                    ' x rather than xx.
                    g.DrawString(Mid(text, nn, 1), fontObj, brush, CSng(yy - 1), -16)
                Case Else                                    ' ０°の文字列
                    ' 回転している場合は回転を戻す
                    If 0 < angle Then
                        angle = -angle
                    End If
                    g.RotateTransform(angle)            ' 回転
                    angle = 0                   ' 回転角度にセット
                    g.DrawString(Mid(text, nn, 1), fontObj, brush, CSng(xx), CSng(yy))
            End Select
            yy = yy + CInt(oneL)
        Next nn
        ' When the last character was rotated, angle is still 90 and this undoes it. When angle is
        ' already 0, the call changes nothing.
        g.RotateTransform(-angle)            ' 回転している場合は回転を戻す
        brush.Dispose()
        g.TextRenderingHint = TextRenderingHint.SystemDefault
    End Sub

    '/////////////////////////////////////////////////////////////////////////////////////////////
    '    draw文字列_たて_印刷専用
    '  g,        描画するページオブジェクト
    '  x,        描画開始位置x
    '  y,        描画開始位置y
    '  width,    セルの幅
    '  height,   セルの高さ
    '  text,     描画したい文字列
    '/////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Sub draw文字列_たて_印刷専用(g As Graphics, x As Integer, y As Integer, width As Integer, height As Integer, text As String, c As Color, fontObj As Font)
        Dim oneL As Single
        Dim sz As SizeF
        sz = g.MeasureString("あ", fontObj)
        oneL = sz.Height - 1
        Dim yy As Integer = CInt(y + ((height - (oneL * Len(text))) / 2)) ' 描画開始位置
        Dim xx As Integer

        g.TextRenderingHint = TextRenderingHint.AntiAlias

        Dim angle As Single = 0     ' 描画する文字の角度

        Dim brush As Brush = New SolidBrush(c)

        Dim nn As Integer
        Dim mojiretu1 As String
        ' ResetTransform here and at the end discards any transform the caller had set on g.
        g.ResetTransform()

        Dim moji1 As Integer
        Dim moji2 As Integer

        ' 文字列の文字数分処理をする
        For nn = 1 To Len(text)
            mojiretu1 = Mid(text, nn, 1)
            moji1 = 0
            moji2 = 0
            ' InStr returns a 1-based position, or 0 when not found, so any character in this list
            ' is drawn rotated 90°.
            If 0 < InStr("-ｰー()（）<>＜＞=＝[]［］{}｛｝_＿", mojiretu1) Then
                ' Rows are spaced by CInt(sz.Height + 1) * 2 in source units, where sz is the size
                ' of one full-width character measured once. For example, a height of 15.2 gives
                ' 32 per row, so the third character sits at y + 64 before M2I.
                moji1 = M2I(y + (nn - 1) * CInt(sz.Height + 1) * 2)
                ' After the 90° turn, a point (a, b) lands on the page at (-b, a). Because Fix is
                ' symmetric, this puts the character at M2I(x + CInt(width * 2)) on its own row.
                moji2 = M2I(0 - x - CInt(sz.Width * 2))
                angle = 90               ' どっちかに倒す
                g.RotateTransform(angle)           ' 回転
            Else
                moji1 = M2I(x)
                moji2 = M2I(y + (nn - 1) * CInt(sz.Height + 1) * 2)
            End If
            g.DrawString(mojiretu1, fontObj, brush, CSng(moji1), CSng(moji2))
            ' Each rotation is undone right after its character is drawn, so every character
            ' starts from the unrotated transform.
            g.RotateTransform(-angle)            ' 回転
            angle = 0                   ' 回転角度にセット
        Next nn
        g.ResetTransform()
        brush.Dispose()
        g.TextRenderingHint = TextRenderingHint.SystemDefault
    End Sub
    '/////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Function calc文字列_高さと幅(g As Graphics, i文字列 As String, wFont As Font) As SizeF
        ' Uses the same trailing-space measuring trick as draw文字列_センタリング.
        Dim oneL As SizeF = g.MeasureString("1", wFont)
        Dim sz1 As SizeF = g.MeasureString(i文字列 & "1", wFont)
        sz1.Width -= oneL.Width
        If Is単位_ミリ = True Then
            ' Converts hundredths of an inch back to tenths of a millimetre, the reverse of M2I.
            ' For example, 39 becomes 99.06.
            sz1.Height = sz1.Height / 100.0F * 25.4F * 10
            sz1.Width = sz1.Width / 100.0F * 25.4F * 10
        End If
        Return sz1
    End Function
    '--------------------------------------------------------------------------------------------------------------------
    Shared Function M2I(mili10 As Integer) As Integer
        If Is単位_ミリ Then
            ' Tenths of a millimetre to hundredths of an inch, truncated toward zero. For example,
            ' 254 (25.4 mm) gives 100, and 100 gives Fix(39.37) = 39.
            Return CInt(Fix(mili10 / 25.399999618530273 / 10 * 100))
        Else
            Return CInt(Fix(CDbl(mili10)))    'アクティブレポートは0-180
        End If
    End Function
    '--------------------------------------------------------------------------------------------------------------------
    Shared Function Inch2Mili(inch As Integer) As Integer
        ' Reverse of M2I, truncated toward zero. For example, 100 hundredths of an inch gives 254
        ' tenths of a millimetre.
        Return CInt(Fix(inch / 100 * 25.399999618530273 * 10))
    End Function
    ' 指定の幅で表示可能な文字列の行数を計算して、Headerの行数をDAYS分計算する Ver1.9.0.2 20190421
    Public Shared Function 表示高さ取得(page As GrapeCity.ActiveReports.Document.Section.Page, 文字列 As String, 表示幅 As Single) As Single

        Dim moji1 As String = 文字列
        Dim m行数 As Integer = 0
        Dim moji_sz As SizeF
        Dim factor As Integer
        Dim text As String()
        Dim nn As Integer
        Dim i As Integer

        ' CChar keeps only the first character of vbCrLf, so the text is split at each carriage
        ' return.
        text = moji1.Split(CChar(vbCrLf))
        moji_sz = page.MeasureText("あ")
        表示高さ取得 = moji_sz.Height
        For nn = 0 To text.Length - 1
            moji_sz = page.MeasureText(text(nn))
            ' Equals the floor of width / 表示幅 plus 1 for positive values. For example, width 5.0
            ' in 表示幅 2.0 gives Fix(3.5) = 3 lines, and an empty segment gives 1. A 表示幅 of 0 makes
            ' the quotient non-finite, and CInt then throws OverflowException.
            factor = CInt(Fix((moji_sz.Width + 表示幅) / 表示幅))
            m行数 += factor
        Next
        表示高さ取得 = 表示高さ取得 * m行数
    End Function

    '--------------------------------------------------------------------------------------------------------------------
    '   印刷ドキュメント名 : PDFのファイル名にしたい文字列
    '   保存先フォルダ    :    PDFを保存するフォルダ　保存先フォルダ = "" の場合丸かかえで、ダイアログ有無 = Falseにすると画面に前回選択したフォルダが表示される
    '   ダイアログ有無    : 出力ダイアログを表示するならTrue
    Public Shared Function PDF出力_呼び出し(rpt As GrapeCity.ActiveReports.SectionReport, ByRef 印刷ドキュメント名 As String, Optional ByRef 保存先フォルダ As String = "", Optional ダイアログ有無 As Boolean = True) As Boolean
        ' VB takes the first matching Catch, so the IO and access handlers must stay before the
        ' general one. Every failure, including those from rpt.Run, shows a message and returns
        ' False instead of throwing.
        Try
            ' Strips a trailing ".pdf", because the extension is added again for the dialog and
            ' the export. For example, "report.pdf" becomes "report".
            If 印刷ドキュメント名 Like "*.pdf" Then
                印刷ドキュメント名 = 印刷ドキュメント名.Substring(0, 印刷ドキュメント名.Length - 4)
            End If
            If ダイアログ有無 Then
                Dim sfd As SaveFileDialog = New SaveFileDialog()
                If 保存先フォルダ <> "" Then
                    sfd.InitialDirectory = 保存先フォルダ
                End If
                sfd.Filter = "PDFファイル(*.pdf)|*.pdf"
                sfd.FileName = 印刷ドキュメント名 + ".pdf"
                ' Cancelling returns False before the report is run. Otherwise the ByRef name and
                ' folder are overwritten with the chosen path, so the caller sees them.
                If DialogResult.Cancel = sfd.ShowDialog() Then
                    Return False
                End If
                '名前と保存先を取得
                印刷ドキュメント名 = System.IO.Path.GetFileNameWithoutExtension(sfd.FileName)
                保存先フォルダ = System.IO.Path.GetDirectoryName(sfd.FileName)
            Else
                '指定された名前と保存先を使う
            End If
            ' The report must be run to fill rpt.Document before it is exported.
            rpt.Run()
            ' Catches a name that still ends in .pdf after the dialog. For example, choosing
            ' "a.pdf.pdf" gives "a.pdf" from GetFileNameWithoutExtension and then "a" here.
            If 印刷ドキュメント名 Like "*.pdf" Then
                印刷ドキュメント名 = 印刷ドキュメント名.Substring(0, 印刷ドキュメント名.Length - 4)
            End If
            Using pdfExport As New GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport()
                ' When no dialog is shown and the folder is "", Path.Combine returns just the file
                ' name. That relative path resolves against the current directory.
                pdfExport.Export(rpt.Document, System.IO.Path.Combine(保存先フォルダ, 印刷ドキュメント名 + ".pdf"))
            End Using
            Return True
        Catch e As System.IO.IOException
            MsgBox("PDFファイルの出力に失敗しました。" & vbCrLf &
                    "同じ名前のファイルが開かれている可能性があります。")
            Return False
        Catch e As System.UnauthorizedAccessException
            MsgBox("PDFファイルの出力に失敗しました。" & vbCrLf &
                    "出力先が読み取り専用になっている可能性があります。")
            Return False
        Catch e As Exception
            MsgBox("PDFファイルの出力に失敗しました。" & vbCrLf & vbCrLf &
                    e.Message)
            Return False
        End Try
    End Function

    '--------------------------------------------------------------------------------------------------------------------
    '   Borderを設定  複数使う場合 Borderを設定してから切り替える
    Public Shared Sub SetBorder(ByRef 対象Border As GrapeCity.ActiveReports.Border, ByVal 設定Border As GrapeCity.ActiveReports.Border)
        対象Border.TopStyle = 設定Border.TopStyle
        対象Border.RightStyle = 設定Border.RightStyle
        対象Border.LeftStyle = 設定Border.LeftStyle
        対象Border.BottomStyle = 設定Border.BottomStyle
        対象Border.TopColor = 設定Border.TopColor
        対象Border.RightColor = 設定Border.RightColor
        対象Border.LeftColor = 設定Border.LeftColor
        対象Border.BottomColor = 設定Border.BottomColor
        対象Border.Shadow = 設定Border.Shadow
        Dim frameColor As Color
    End Sub

    '/////////////////////////////////////////////////////////////////////////////////////////////
    '	PDFデータをバイナリ化してメモリ上にもつバージョン
    '  データ量が多いとOutOfMemoryExceptionが発生する可能性がある
    '/////////////////////////////////////////////////////////////////////////////////////////////
    <System.Obsolete("変数に保持するデータ量が多いと OutOfMemoryException が発生する可能性があるので使用しない。")>
    Public Shared Function ExportPagesToPdfBytes(doc As GrapeCity.ActiveReports.Document.SectionDocument, pageIndexes As Integer()) As Byte()
        ' Turns 0-based page indexes into the 1-based, comma-separated range string the exporter
        ' takes. For example, {0, 2, 3} becomes "1,3,4".
        Dim pages As New List(Of String)

        For Each pi In pageIndexes
            pages.Add((pi + 1).ToString())
        Next

        Using pdf As New GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport()
            Using ms As New System.IO.MemoryStream
                ' The whole PDF is held in a MemoryStream and then copied again by ToArray, which
                ' is why the method is marked Obsolete.
                pdf.Export(doc, ms, String.Join(",", pages.ToArray()))
                Return ms.ToArray
            End Using
        End Using
    End Function

    '/////////////////////////////////////////////////////////////////////////////////////////////
    '	PDFファイルをさしあたりでなく指定の場所に作成するバージョン
    '  おそらく： 指定ページを１つのPDFに一括で出力するには、こう書くしかない
    '/////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Sub ExportPagesToPdfFile(doc As GrapeCity.ActiveReports.Document.SectionDocument, pageIndexes As Integer(), filePath As String)
        Dim pages As New List(Of String)

        For Each pi In pageIndexes
            pages.Add((pi + 1).ToString())
        Next

        Using pdf As New GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport()
            ' Uses the same 1-based page list as the byte version, but writes straight to
            ' filePath.
            pdf.Export(doc, filePath, String.Join(",", pages.ToArray()))
        End Using
    End Sub

    '/////////////////////////////////////////////////////////////////////////////////////////////
    '	指定したページをPDFのテンポラリファイルに出力する
    '   PDFをプレビュー表示する機能に対して、PDFのファイルパスを渡す必要がある場合に使う
    '/////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Function ExportPagesToTempPdfFile(doc As GrapeCity.ActiveReports.Document.SectionDocument, pageIndexes As Integer()) As String
        ' A GUID makes each name unique in the user's temp folder. This method does not delete the
        ' file, so the caller is left to clean it up.
        Dim tempFilePath As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), $"BelriTix_{Guid.NewGuid()}.pdf")
        ExportPagesToPdfFile(doc, pageIndexes, tempFilePath)
        Return tempFilePath
    End Function

    '/////////////////////////////////////////////////////////////////////////////////////////////
    '	■インチ単位とミリ単位の換算誤差補正　横長を縦長にしてます！
    ' delphiでは101䛾比率でそのまま出力されていたので、変換するとく取り返しのつかない誤差が生じる
    ' Szは正規の紙サイズが0.3ミリ多くなっていた
    ' 20210527
    Public Shared Sub CorrectPaperSize(ByVal rpt As GrapeCity.ActiveReports.SectionReport)
        Dim PageSettings As GrapeCity.ActiveReports.PageSettings = rpt.PageSettings
        ' Acts only on a landscape report whose stored width is still smaller than its height.
        ' After the swap, width exceeds height, so a second call changes nothing.
        If PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape AndAlso   '横向きの場合
                PageSettings.PaperWidth < PageSettings.PaperHeight Then     '横が縦長の場合

            'まず横幅の取り出し
            Dim wHeight As Single = PageSettings.PaperHeight - GrapeCity.ActiveReports.SectionReport.CmToInch(0.1F)
            ' The old height, reduced by 0.1 cm, becomes the width. For example, 8.27 × 11.69
            ' inches becomes about 11.65 wide by 8.27 high.
            PageSettings.PaperHeight = PageSettings.PaperWidth '横に入れる
            PageSettings.PaperWidth = wHeight   '縦に入れる
        End If
    End Sub

    ''' <summary>
    ''' PrintWidthを、PaperWidthからマージン幅、印刷可能幅などを計算して設定します。
    ''' </summary>
    ''' <param name="rpt">設定する対象のナントカレポート</param>
    Public Shared Sub CorrectPrintWidth(ByVal rpt As GrapeCity.ActiveReports.SectionReport)
        Dim ps As GrapeCity.ActiveReports.PageSettings = rpt.PageSettings
        ' Reads the current paper width, margins and gutter. It must run after any of these
        ' change, such as after CorrectPaperSize or AdjustMargins, for PrintWidth to match.
        rpt.PrintWidth = ps.PaperWidth - (ps.Margins.Left + ps.Margins.Right + ps.Gutter)
    End Sub

    ''' <summary>
    ''' 文字列を指定したシフトJISバイト数で改行します。
    '''  ※全角記号で、空白を入れて幅取り可能です
    ''' また、長さを超える場合は先頭に改行して出力します。
    ''' </summary>
    ''' <param name="text">改行する文字列</param>
    ''' <param name="sjisByteCount">折り返すまでのシフトJISバイト数</param>
    ''' <returns>改行を挿入した文字列</returns>
    Public Shared Function InsertCrLf(text As String, ByVal sjisByteCount As Integer) As String
        ' Null or empty input returns Nothing, not an empty string.
        If String.IsNullOrEmpty(text) Then
            Return Nothing
        End If

        Dim jEncode As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift-jis")
        Dim newText As New System.Collections.Generic.List(Of String)

        '文字列を\rから\nに置換してパース
        '※文字列を\rから\nに置換しないと、\r\nが2つ改行として認識される
        For Each src In text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(vbLf.ToCharArray)

            ' Each source line is wrapped on its own, with the byte count starting again at 0.
            Dim sb As New System.Text.StringBuilder
            Dim byteCount As Integer = 0
            Dim c As Char, cByteCount As Integer

            For i As Integer = 0 To src.Length - 1
                c = src(i)
                cByteCount = jEncode.GetByteCount(c.ToString())

                ' A break goes after a character that exactly fills the line, unless it is the
                ' last one, so no trailing break is added. For example, a limit of 4 and "abあいc"
                ' give "abあ", a break, then "いc".
                If byteCount + cByteCount = sjisByteCount AndAlso i < src.Length - 1 Then
                    'シフトJISバイト数＝指定したバイト数かつ、最後の文字ではない場合
                    sb.Append(c)
                    sb.Append(Environment.NewLine)
                    byteCount = 0
                ElseIf byteCount + cByteCount > sjisByteCount Then
                    'シフトJISバイト数＞指定したバイト数の場合
                    sb.Append(Environment.NewLine)
                    ' A character that would overflow starts the next line. For example, a limit
                    ' of 3 and "abあ" give "ab", a break, then "あ". If the very first character is
                    ' too wide, the result begins with a break.
                    sb.Append(c)
                    byteCount = cByteCount
                Else
                    'シフトJISバイト数＜指定したバイト数の場合
                    sb.Append(c)
                    byteCount += cByteCount
                End If
            Next

            newText.Add(sb.ToString)
        Next

        ' Original line breaks are rebuilt as Environment.NewLine between the wrapped lines.
        Return String.Join(Environment.NewLine, newText.ToArray)

    End Function

    '/////////////////////////////////////////////////////////////////////////////////////////////
    '	余白設定を反映してマージンを設定する
    '/////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Sub AdjustMargins(帳票 As GrapeCity.ActiveReports.SectionReport, 印刷関連_定義 As c印刷関連_定義)
        ' Each setting counts in tenths of an inch and shifts the page. For example, a landscape
        ' top setting of 2 gives Top 0.65 and Bottom max(0, 0.7 - 0.2) = 0.5. Only Bottom and
        ' Right are clamped at 0.
        If 帳票.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape Then
            帳票.PageSettings.Margins.Top = 0.45F + 余白設定toインチ(印刷関連_定義.印刷_A4よこ_上位置)
            帳票.PageSettings.Margins.Left = 0.36F + 余白設定toインチ(印刷関連_定義.印刷_A4よこ_左位置)
            帳票.PageSettings.Margins.Bottom = マイナスto0(0.70000005F - 余白設定toインチ(印刷関連_定義.印刷_A4よこ_上位置))
            帳票.PageSettings.Margins.Right = マイナスto0(0.47F - 余白設定toインチ(印刷関連_定義.印刷_A4よこ_左位置))
        Else
            帳票.PageSettings.Margins.Top = 0.17F + 余白設定toインチ(印刷関連_定義.印刷_A4たて_上位置)
            帳票.PageSettings.Margins.Left = 0.76F + 余白設定toインチ(印刷関連_定義.印刷_A4たて_左位置)
            帳票.PageSettings.Margins.Bottom = マイナスto0(0.2F - 余白設定toインチ(印刷関連_定義.印刷_A4たて_上位置))
            帳票.PageSettings.Margins.Right = マイナスto0(0.4F - 余白設定toインチ(印刷関連_定義.印刷_A4たて_左位置))
        End If
    End Sub

    '/////////////////////////////////////////////////////////////////////////////////////////////
    '	現在のマージンに余白設定を加算する
    '/////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Sub AdjustMarginsDisableDefaultValue(帳票 As GrapeCity.ActiveReports.SectionReport, 印刷関連_定義 As c印刷関連_定義)
        ' Adds to whatever margins are already set. Top and Left take the setting as is, while
        ' Bottom and Right take it clamped at 0. A setting of 2 therefore raises both Top and
        ' Bottom by 0.2, and a negative one lowers only Top or Left.
        If 帳票.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape Then
            帳票.PageSettings.Margins.Top += 余白設定toインチ(印刷関連_定義.印刷_A4よこ_上位置)
            帳票.PageSettings.Margins.Left += 余白設定toインチ(印刷関連_定義.印刷_A4よこ_左位置)
            帳票.PageSettings.Margins.Bottom += マイナスto0(余白設定toインチ(印刷関連_定義.印刷_A4よこ_上位置))
            帳票.PageSettings.Margins.Right += マイナスto0(余白設定toインチ(印刷関連_定義.印刷_A4よこ_左位置))
        Else
            帳票.PageSettings.Margins.Top += 余白設定toインチ(印刷関連_定義.印刷_A4たて_上位置)
            帳票.PageSettings.Margins.Left += 余白設定toインチ(印刷関連_定義.印刷_A4たて_左位置)
            帳票.PageSettings.Margins.Bottom += マイナスto0(余白設定toインチ(印刷関連_定義.印刷_A4たて_上位置))
            帳票.PageSettings.Margins.Right += マイナスto0(余白設定toインチ(印刷関連_定義.印刷_A4たて_左位置))
        End If
    End Sub

    Private Shared Function マイナスto0(設定値 As Single) As Single
        ' Any value that is not positive, including NaN (for which the comparison is False),
        ' returns 0.
        If 0 < 設定値 Then
            Return 設定値
        Else
            Return 0
        End If
    End Function

    Private Shared Function 余白設定toインチ(設定値 As Integer) As Single
        ' For example, 5 becomes 0.5 inch.
        Return CSng(設定値 / 10)
    End Function

    Class テーブル_レイアウト
        ''' <summary>
        ''' Gives 表示高さ取得 a Page to measure text on when the title row height is worked out.
        ''' </summary>
        Public Page As New GrapeCity.ActiveReports.Document.Section.Page

        Private mタイトル As 列情報

        '行の高さ 0ならデフォルト sheet初期化時に自動で高さ設定
        Public 行高さ_タイトル As Single = 0
        Public 行高さ_Head As Single = 0.3
        Public 行高さ_Detail As Single = 0.3

        Public Property タイトル As 列情報
            Get
                ' Created on first read as an empty column, so the getter never returns Nothing.
                If Me.mタイトル Is Nothing Then
                    Me.mタイトル = New 列情報("")
                End If
                Return Me.mタイトル
            End Get
            Set(value As 列情報)
                Me.mタイトル = value
                ' タイトル行のサイズは適当でよいので、よくよくみればフォント変わるけど無視する
                If 行高さ_タイトル = 0 Then
                    ' The title height is computed only while 行高さ_タイトル is still 0. Later
                    ' assignments keep the first height unless the field is set back to 0.
                    ' Page.Font is set first because the measuring is done through this Page.
                    Page.Font = mタイトル.フォント
                    行高さ_タイトル = 表示高さ取得(Page, mタイトル.値, mタイトル.幅)
                End If
            End Set
        End Property

        Public 列情報_Head As New List(Of 列情報)
        Public 列情報_Detail As New List(Of 列情報)

        Public 行高さ_Auto As Boolean = True

        ''' <summary>
        ''' Settings for one table column. Missing arguments fall back to the shared defaults or to
        ''' a solid border.
        ''' </summary>
        Public Class 列情報

            Private Shared デフォルトのフォント As Font
            Private Shared デフォルトの余白 As GrapeCity.ActiveReports.PaddingEx

            Public 幅 As Single
            Public 値 As String
            Public 位置 As GrapeCity.ActiveReports.Document.Section.TextAlignment
            Public 縦位置 As GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment

            Public フォント As Font

            Public 行間 As Single = 0
            Public 文字間 As Single = 0

            Public Border As New GrapeCity.ActiveReports.Border
            Public Padding As New GrapeCity.ActiveReports.PaddingEx

            '--------------------------------------------------------------------------------------------------------------------
            '　テーブルのカラムに値を設定する
            Public Sub New(
                             Optional ByVal 値 As String = "",
                             Optional ByVal 幅 As Single = 2.0,
                             Optional ByVal 位置 As GrapeCity.ActiveReports.Document.Section.TextAlignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Left,
                             Optional ByVal 縦位置 As GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Top,
                             Optional ByVal フォント As Font = Nothing,
                             Optional ByVal 行間 As Single = 0.0,
                             Optional ByVal 文字間 As Single = 0.0,
                             Optional ByVal Border As GrapeCity.ActiveReports.Border = Nothing,
                             Optional ByVal Padding As GrapeCity.ActiveReports.PaddingEx = Nothing
                             )

                Me.値 = 値
                Me.幅 = 幅
                Me.位置 = 位置
                Me.縦位置 = 縦位置
                ' A missing font takes the shared default font, which is the same instance for
                ' every column that uses it.
                If フォント Is Nothing Then
                    Me.フォント = デフォルトのフォント
                Else
                    Me.フォント = フォント
                End If
                Me.行間 = 行間
                Me.文字間 = 文字間
                If Border Is Nothing Then
                    ' A missing border keeps the new Border created with the field and sets its
                    ' style to solid.
                    Me.Border.Style = GrapeCity.ActiveReports.BorderLineStyle.Solid

                Else
                    Me.Border = Border
                End If
                ' Padding is tested with = rather than Is. When it equals Nothing, the shared
                ' default padding is used.
                If Padding = Nothing Then
                    Me.Padding = デフォルトの余白
                Else
                    Me.Padding = Padding
                End If

            End Sub
        End Class

    End Class

End Class
