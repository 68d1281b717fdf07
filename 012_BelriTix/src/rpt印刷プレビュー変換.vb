' Collects drawing requests for text, rectangles, circles, lines and images, given in tenths of a
' millimetre. Each request becomes an ActiveReports control measured in inches and is stored per
' page in the nested c帳票_全ページ list, keyed by the current ページ value. When the report runs,
' ReportStart adds blank Page objects up to the highest page used. FetchData then yields one
' record per page, and PageStart paints that page's stored controls straight onto its Page object.
' All drawing has to happen before the report runs, because ReportStart disposes the objects that
' labelのSize調整 uses to measure text.
Imports GrapeCity.ActiveReports.SectionReportModel
Public Class rpt印刷プレビュー変換
    Inherits レポート_base

    ''' <summary>
    ''' Shared by every draw method, through add, and by the report events. ReportEnd clears it and
    ''' sets it to Nothing.
    ''' </summary>
    Public 帳票リスト As New c帳票_全ページ
    Public 用紙サイズ As Drawing.Printing.PaperKind
    Public Landscape As Boolean

    'ページ番号を制御
    Public Property ページ() As Integer
        Get
            ' Draw calls that give no page number go to whatever page this holds, so set it before
            ' drawing each page's content. It starts at 1.
            Return 帳票リスト.ページ
        End Get
        Set(ByVal value As Integer)
            帳票リスト.ページ = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to A4 landscape. The paper settings are fixed here, before any drawing, because
    ''' ReportStart later sizes the added pages from them.
    ''' </summary>
    Sub New(Optional 用紙サイズ As Drawing.Printing.PaperKind = Drawing.Printing.PaperKind.A4, Optional Landscape As Boolean = True)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.用紙サイズ = 用紙サイズ
        Me.Landscape = Landscape

        With Me.PageSettings
            .PaperKind = 用紙サイズ
            .Orientation = If(Landscape, GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape, GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait)
            If Landscape Then
                Call c印刷関連.CorrectPaperSize(Me) '横向きの場合は使用する用紙サイズを変換する
            End If
            c印刷関連.CorrectPrintWidth(Me) '印刷可能幅を変換する
            ' Makes the detail section span the paper height minus the top and bottom margins, so
            ' each fetched record (one per page) fills a whole page.
            Me.Detail.Height = .PaperHeight - (.Margins.Top + .Margins.Bottom)
        End With
        自動インジケータ = False


    End Sub


    Private Sub rpt印刷プレビュー変換_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        'Pageオブジェクト数に不足する場合はオブジェクトの生成を行う
        While Me.Document.Pages.Count < Me.帳票リスト.最大ページ
            Dim wPage As New GrapeCity.ActiveReports.Document.Section.Page
            wPage.Orientation = Me.PageSettings.Orientation
            ' Page width is the print width plus both side margins and the gutter, minus 0.01 cm.
            wPage.Width = Me.PrintWidth + (Me.PageSettings.Margins.Left + Me.PageSettings.Margins.Right + Me.PageSettings.Gutter) - CmToInch(0.01) '少し幅を狭める
            ' Because of the constructor, this equals the paper height: the detail height plus the
            ' same two margins.
            wPage.Height = Me.Detail.Height + (Me.PageSettings.Margins.Top + Me.PageSettings.Margins.Bottom)
            Me.Document.Pages.Add(wPage)
        End While
        ' After these objects are disposed, calc文字列_高さと幅 and every method that sizes a label
        ' through it can no longer measure.
        g.Dispose()
        pic.Dispose()
        page.Dispose()
    End Sub
    Private Sub rpt印刷プレビュー変換_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        帳票リスト.Clear()
        帳票リスト = Nothing
        page.Dispose()
        page = Nothing
    End Sub

    ''' <summary>
    ''' Keeps CR+LF pairs but drops lone CR, lone LF and tabs. The pairs are swapped for a
    ''' placeholder first so the single-character removals cannot split them. Example: "A" &amp;
    ''' vbCrLf &amp; "B" &amp; vbTab &amp; "C" &amp; vbLf becomes "A" &amp; vbCrLf &amp; "BC", which
    ''' is then trimmed unless trim is False.
    ''' </summary>
    Private Function 文字列チェック_AR(ByVal 文字列 As String, Optional trim As Boolean = True) As String
        文字列チェック_AR = ""
        Dim wrk As String = 文字列
        Dim CRLF_Replace As String = "[FC_VBCRLF]"
        文字列チェック_AR = wrk.Replace(vbCrLf, CRLF_Replace).Replace(vbCr, "").Replace(vbLf, "").Replace(vbTab, "").Replace(CRLF_Replace, vbCrLf)
        If trim Then 文字列チェック_AR = 文字列チェック_AR.Trim
    End Function

    ''' <summary>
    ''' Dictionary から DataTable を作成する
    ''' </summary>
    ''' <param name="dictionary">元を取得する</param>
    ''' <returns>作成した</returns>
    Private Function DictionaryToDataTable(dictionary As Dictionary(Of String, String)) As DataTable
        ' Builds one column per key and a single row holding the values. An empty dictionary gives
        ' a table with no columns and one empty row.
        Dim dt As New DataTable

        ' カラムを作成
        For Each key In dictionary.Keys
            dt.Columns.Add(key)
        Next

        ' 行を作成
        Dim newDtRow As DataRow = dt.NewRow()

        ' データを設定
        For Each pair In dictionary
            newDtRow(pair.Key) = pair.Value
        Next

        ' データテーブルに行を追加
        dt.Rows.Add(newDtRow)

        Return dt
    End Function

    ''' <summary>
    ''' Default style is 9 pt ＭＳ ゴシック without wrapping. The label is sized from the raw text, while
    ''' the stored text is cleaned and trimmed by 文字列チェック_AR.
    ''' </summary>
    Public Sub draw文字列(ByVal x As Integer, ByVal y As Integer, ByVal text As String)
        sw文字列.Start()
        Dim label As New GrapeCity.ActiveReports.SectionReportModel.Label
        label.Left = M2I(x)
        label.Top = M2I(y)
        label.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.NoWrap
        Dim defaultFont As New System.Drawing.Font("ＭＳ ゴシック", 9)
        label.Font = defaultFont
        Call labelのSize調整(label, text, defaultFont)
        label.Text = 文字列チェック_AR(text)
        defaultFont.Dispose()
        帳票リスト.add(label)
        sw文字列.Stop()
    End Sub

    ''' <summary>
    ''' Same as the basic overload, with the text colour applied.
    ''' </summary>
    Public Sub draw文字列(ByVal x As Integer, ByVal y As Integer, ByVal text As String, ByVal textColor As System.Drawing.Color)
        sw文字列.Start()
        Dim label As New GrapeCity.ActiveReports.SectionReportModel.Label
        label.Left = M2I(x)
        label.Top = M2I(y)
        label.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.NoWrap
        Dim defaultFont As New System.Drawing.Font("ＭＳ ゴシック", 9)
        label.Font = defaultFont
        label.ForeColor = textColor
        Call labelのSize調整(label, text, defaultFont)
        label.Text = 文字列チェック_AR(text)
        defaultFont.Dispose()
        帳票リスト.add(label)
        sw文字列.Stop()
    End Sub

    ''' <summary>
    ''' オーバーロード
    ''' </summary>
    ''' <param name="x"></param>
    ''' <param name="y"></param>
    ''' <param name="text"></param>
    ''' <param name="textColor"></param>
    ''' <param name="fontName"></param>
    ''' <param name="fontsize"></param>
    ''' <param name="bold"></param>
    Public Sub draw文字列(ByVal x As Integer, ByVal y As Integer, ByVal text As String,
                          ByVal textColor As System.Drawing.Color, ByVal fontName As String, ByVal fontsize As Integer, ByVal bold As Boolean)
        sw文字列.Start()
        Dim defaultFont As System.Drawing.Font = Nothing
        ' An empty fontName falls back to 9 pt regular ＭＳ ゴシック, and fontsize and bold are then
        ' ignored.
        If fontName = "" Then
            defaultFont = New System.Drawing.Font("ＭＳ ゴシック", 9, Drawing.FontStyle.Regular)
        Else
            Dim futoi As System.Drawing.FontStyle = System.Drawing.FontStyle.Regular
            If bold Then
                futoi = System.Drawing.FontStyle.Bold
            End If
            defaultFont = New System.Drawing.Font(fontName, fontsize, futoi)

        End If
        Dim label As New GrapeCity.ActiveReports.SectionReportModel.Label
        label.Left = M2I(x)
        label.Top = M2I(y)
        label.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.NoWrap
        label.Font = defaultFont
        label.ForeColor = textColor
        Call labelのSize調整(label, text, defaultFont)
        label.Text = 文字列チェック_AR(text)
        defaultFont.Dispose()
        帳票リスト.add(label)
        sw文字列.Stop()
    End Sub
    ''' <summary>
    ''' オーバーロード的な
    ''' </summary>
    ''' <param name="x"></param>
    ''' <param name="y"></param>
    ''' <param name="text"></param>
    ''' <param name="textColor"></param>
    ''' <param name="wfont"></param>
    Public Sub draw文字列(ByVal x As Integer, ByVal y As Integer, ByVal text As String, ByVal textColor As System.Drawing.Color, ByVal wfont As System.Drawing.Font)
        ' Uses the caller's font for both the label and its measurement. The font is not disposed
        ' here, so the caller keeps ownership of it.
        sw文字列.Start()
        Dim label As New GrapeCity.ActiveReports.SectionReportModel.Label
        label.Left = M2I(x)
        label.Top = M2I(y)
        label.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.NoWrap
        label.Font = wfont
        label.ForeColor = textColor
        Call labelのSize調整(label, text, wfont)
        label.Text = 文字列チェック_AR(text)
        帳票リスト.add(label)
        sw文字列.Stop()
    End Sub
    ''' <summary>
    ''' All four values are tenths of a millimetre. The picture is only drawn later, when PageStart
    ''' reaches its page.
    ''' </summary>
    Public Sub DrawImage(ByVal image As System.Drawing.Image, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer)
        sw図形.Start()
        Dim p = New Picture
        p.Image = image
        p.Left = M2I(x)
        p.Top = M2I(y)
        p.Width = M2I(width)
        p.Height = M2I(height)
        帳票リスト.add(p)
        sw図形.Stop()
    End Sub
    ''' <summary>
    ''' Width and height come from the corner difference: for example, (100,100)-(600,300) gives
    ''' 500/254 by 200/254 inches.
    ''' </summary>
    Public Sub draw四角形(ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal frameColor As System.Drawing.Color, Optional ByVal 線幅 As Integer = 1)
        sw図形.Start()
        Dim rect As Shape = New Shape
        rect.Left = M2I(x1)
        rect.Top = M2I(y1)
        rect.Width = M2I(x2 - x1)
        rect.Height = M2I(y2 - y1)
        ' A zero-size rectangle gets a transparent outline, which 四角形調整 then turns into a
        ' transparent line style.
        If x1 = x2 AndAlso y1 = y2 Then
            rect.LineColor = System.Drawing.Color.Transparent
        Else
            rect.LineColor = frameColor
        End If
        rect.LineWeight = 線幅調整(線幅)
        rect.BackColor = System.Drawing.Color.Transparent
        四角形調整(rect)
        帳票リスト.add(rect)
        sw図形.Stop()
    End Sub

    ''' <summary>
    ''' There is no zero-size check here, but 四角形調整 still applies when frameColor itself is
    ''' Transparent.
    ''' </summary>
    Public Sub draw四角形_塗りつぶし(ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal frameColor As System.Drawing.Color, ByVal backColor As System.Drawing.Color, Optional ByVal 線幅 As Integer = 1)
        sw図形.Start()
        Dim rect As Shape = New Shape
        rect.Left = M2I(x1)
        rect.Top = M2I(y1)
        rect.Width = M2I(x2 - x1)
        rect.Height = M2I(y2 - y1)
        rect.LineColor = frameColor
        rect.LineWeight = 線幅調整(線幅)
        rect.BackColor = backColor
        四角形調整(rect)
        帳票リスト.add(rect)
        sw図形.Stop()
    End Sub

    ''' <summary>
    ''' Each end point is converted separately, so lines may run in any direction.
    ''' </summary>
    Public Sub draw直線(ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal frameColor As System.Drawing.Color, Optional ByVal 線幅 As Integer = 1)
        sw図形.Start()
        Dim line As New Line()
        line.X1 = M2I(x1)
        line.X2 = M2I(x2)
        line.Y1 = M2I(y1)
        line.Y2 = M2I(y2)
        line.LineColor = frameColor
        line.LineWeight = 線幅調整(線幅)
        帳票リスト.add(line)
        sw図形.Stop()
    End Sub

    ''' <summary>
    ''' Only outlines whose colour is exactly Transparent are changed: their style becomes
    ''' transparent and the shape shrinks by 0.00348 inch on each axis.
    ''' </summary>
    Public Sub 四角形調整(shape As Shape)
        If shape.LineColor = System.Drawing.Color.Transparent Then
            shape.LineStyle = LineStyle.Transparent
            shape.Width += -0.00348F
            shape.Height += -0.00348F
        Else
        End If
    End Sub

    ''' <summary>
    ''' Maps caller widths to line weights. Examples: 0 gives 0, 1 gives 0.1, 2 to 4 give 1, 5 to 9
    ''' give 2, and 10 or more give the value divided by 10 (20 gives 2).
    ''' </summary>
    Public Function 線幅調整(ByVal 線幅 As Integer) As Single
        Dim 新線幅 As Single = 0.1
        If (1 < 線幅 AndAlso 線幅 <= 4) Then
            新線幅 = 1
        ElseIf (4 < 線幅 AndAlso 線幅 < 10) Then
            新線幅 = 2
        Else
            新線幅 = 線幅 / 10
        End If
        Return 新線幅
    End Function

    ''' <summary>
    ''' The bounding box is the centre minus the radius, with a side of twice the radius. For
    ''' example, centre (500,500) with radius 100 gives Left 400/254 ≈ 1.575 inches and Width
    ''' 200/254 ≈ 0.787 inches.
    ''' </summary>
    Public Sub draw円(ByVal 中心点x As Integer, ByVal 中心点y As Integer, ByVal 半径r As Integer, ByVal frameColor As System.Drawing.Color, Optional ByVal 線幅 As Integer = 1)
        sw図形.Start()
        Dim elli As Shape = New Shape
        elli.Left = M2I(中心点x - 半径r)
        elli.Top = M2I(中心点y - 半径r)
        elli.Width = M2I(半径r * 2)
        elli.Height = M2I(半径r * 2)
        elli.LineColor = frameColor
        elli.LineWeight = 線幅調整(線幅)
        elli.Style = ShapeType.Ellipse
        帳票リスト.add(elli)
        sw図形.Stop()
    End Sub

    ''' <summary>
    ''' The fill uses the outline colour, and the line weight is set to 1 directly rather than
    ''' through 線幅調整.
    ''' </summary>
    Public Sub draw円_塗りつぶし(ByVal 中心点x As Integer, ByVal 中心点y As Integer, ByVal 半径r As Integer, ByVal frameColor As System.Drawing.Color)
        sw図形.Start()
        Dim elli As Shape = New Shape
        elli.Left = M2I(中心点x - 半径r)
        elli.Top = M2I(中心点y - 半径r)
        elli.Width = M2I(半径r * 2)
        elli.Height = M2I(半径r * 2)
        elli.LineColor = frameColor
        elli.LineWeight = 1
        elli.Style = ShapeType.Ellipse
        elli.BackColor = frameColor
        帳票リスト.add(elli)
        sw図形.Stop()
    End Sub

    ''' <summary>
    ''' Vertical text takes its size from the caller's width and height, so labelのSize調整 is not used
    ''' and there is no leading-space shift.
    ''' </summary>
    Public Sub draw文字列_たて_印刷専用(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal text As String, ByVal c As System.Drawing.Color, ByVal fontObj As System.Drawing.Font)
        sw文字列.Start()
        Dim label As New GrapeCity.ActiveReports.SectionReportModel.Label
        label.Left = M2I(x)
        label.Top = M2I(y)
        Dim defaultFont As New System.Drawing.Font("ＭＳ ゴシック", 9)
        label.Font = fontObj
        label.ForeColor = c
        label.Width = M2I(width)
        label.Height = M2I(height)
        defaultFont.Dispose()
        label.VerticalText = True
        label.Text = 文字列チェック_AR(text)
        帳票リスト.add(label)
        sw文字列.Stop()
    End Sub

#Region "文字列の長さと高さを取得するための文字列サイズを取得する関数"

    ''' <summary>
    ''' Measuring helpers used by calc文字列_高さと幅. ReportStart disposes them, and ReportEnd disposes
    ''' page again.
    ''' </summary>
    Private pic As New System.Windows.Forms.PictureBox
    Private g As System.Drawing.Graphics = pic.CreateGraphics
    Private page As New GrapeCity.ActiveReports.Document.Section.Page
    ''' <summary> iw高さと幅の取得. </summary>
    Public Function calc文字列_高さと幅(ByVal i文字列 As String, ByVal wFont As System.Drawing.Font, Optional ByVal is印字 As Boolean = False, Optional isTrim As Boolean = True) As SizeF
        sw高さと幅の取得.Start()
        ' The screen mode measures with GDI+. The print mode (is印字 True) measures with the
        ' ActiveReports page, and labelのSize調整 always uses the print mode.
        If is印字 = False Then
            ' A "1" is appended and its own width subtracted afterwards, so trailing spaces that
            ' MeasureString would otherwise drop still count toward the width.
            Dim wSize2 As SizeF = g.MeasureString(文字列チェック_AR(i文字列, False) & "1", wFont)
            Dim wSize1 As SizeF = g.MeasureString("1", wFont)
            wSize2.Width = wSize2.Width - wSize1.Width
            'mm変換
            wSize2.Height = wSize2.Height / 100 * 25.4F * 10
            ' Height and width are scaled by the same factor, ÷100 × 25.4 × 10, so 100 becomes
            ' 254.
            wSize2.Width = wSize2.Width / 100 * 25.4F * 10
            calc文字列_高さと幅 = wSize2
        Else
            ' The page measures with its current Font, so the font is set first. The result is
            ' assigned directly to a label's size in inches.
            page.Font = wFont
            calc文字列_高さと幅 = page.MeasureText(文字列チェック_AR(i文字列, isTrim))
        End If
        sw高さと幅の取得.Stop()
    End Function
    ''' <summary>
    ''' Measures the cleaned text, then measures it again with trailing spaces removed and inner
    ''' spaces turned into "1". For "  AB", the first measure sees "AB" and the second sees "11AB",
    ''' so the label moves right by the width of "11". The text therefore lands where its leading
    ''' spaces would have put it.
    ''' </summary>
    Public Sub labelのSize調整(ByRef label As Label, ByVal i文字列 As String, ByVal wFont As Drawing.Font)
        Dim wSize As SizeF = calc文字列_高さと幅(i文字列, wFont, True)
        Dim wSize2 As SizeF = calc文字列_高さと幅(i文字列.TrimEnd.Replace(" ", "1"), wFont, True, False)
        label.Height = wSize.Height
        label.Width = wSize.Width
        If (wSize2.Width - wSize.Width > 0) Then
            label.Left += wSize2.Width - wSize.Width
        End If
        label.VerticalAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Top
        ' A fixed nudge of 0.00695 inch is added to every sized label, after any leading-space
        ' shift.
        label.Left += 0.00695F
    End Sub
#End Region
    ''' <summary>
    ''' mmをインチに変換する
    ''' </summary>
    ''' <param name="mili10">ミリの10倍数値</param>
    ''' <returns>インチ</returns>
    Private Function M2I(ByVal mili10 As Integer) As Single
        ' Divides by 254: 254 tenths of a millimetre gives 1.0 inch, and 100 gives about 0.394
        ' inch.
        Return (mili10 / 25.4F / 10 * 100) / 100.0
    End Function

    ''' <summary>
    ''' mmをインチに変換する
    ''' </summary>
    ''' <param name="mili10">ミリの10倍数値</param>
    ''' <returns>インチ</returns>
    Private Function M2I(ByVal mili10 As Double) As Single
        ' Same formula for fractional inputs.
        Return (mili10 / 25.4F / 10 * 100) / 100.0
    End Function

    Private Sub rpt印刷プレビュー変換_PageStart(sender As Object, e As EventArgs) Handles Me.PageStart
        ' Past the last stored page, or after cancellation, trailing Page objects are removed
        ' until only PageNumber - 1 remain. For example, with 最大ページ 3 and PageNumber 4, pages are
        ' dropped until the count is 3.
        If 帳票リスト.最大ページ < Me.PageNumber OrElse IsPrintCancel Then
            While True
                If Me.PageNumber - 1 >= Me.Document.Pages.Count Then Exit While
                Dim wPage = Me.Document.Pages(Me.Document.Pages.Count - 1)
                Me.Document.Pages.Remove(wPage)
            End While
        Else
            '現在のページリストを取得する
            Dim wPage As GrapeCity.ActiveReports.Document.Section.Page = Me.Document.Pages(Me.PageNumber - 1)
            ' Controls are painted in the order they were added. Every pen, font and colour
            ' setting is reset for each control, because the Page object keeps the previous
            ' values.
            For Each aControl As ARControl In 帳票リスト.Getコントロールリスト(Me.PageNumber)
                Dim wType As String = aControl.GetType.ToString
                ' Types are matched by their exact runtime type name, so a subclass of one of
                ' these controls falls through to the empty branch.
                If wType = GetType(Label).ToString Then
                    Dim objLabel As Label = DirectCast(aControl, Label)
                    wPage.PenStyle = GrapeCity.ActiveReports.Document.Section.PenStyles.Solid
                    wPage.PenWidth = 1
                    wPage.BackColor = Color.Transparent
                    wPage.Font = objLabel.Font
                    wPage.VerticalText = objLabel.VerticalText
                    wPage.TextAlignment = objLabel.Alignment
                    wPage.ForeColor = objLabel.ForeColor
                    wPage.TextJustify = objLabel.TextJustify

                    wPage.DrawText(objLabel.Text, objLabel.Bounds)

                ElseIf wType = GetType(Shape).ToString Then
                    Dim objShape As Shape = DirectCast(aControl, Shape)
                    If (objShape.LineStyle = LineStyle.Transparent) Then
                        wPage.PenStyle = GrapeCity.ActiveReports.Document.Section.PenStyles.Transparent
                    Else
                        wPage.PenStyle = GrapeCity.ActiveReports.Document.Section.PenStyles.Solid
                    End If
                    ' LineWeight is converted with CShort, so the 0.1 weight from 線幅調整 draws with
                    ' a pen width of 0.
                    wPage.PenWidth = CShort(objShape.LineWeight)
                    wPage.ForeColor = objShape.LineColor
                    wPage.BackColor = objShape.BackColor
                    ' Only Ellipse and Rectangle shapes are drawn, and any other Style is skipped.
                    Select Case objShape.Style
                        Case GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
                            wPage.DrawEllipse(objShape.Left, objShape.Top, objShape.Width, objShape.Height)
                        Case GrapeCity.ActiveReports.SectionReportModel.ShapeType.Rectangle
                            wPage.DrawRect(objShape.Left, objShape.Top, objShape.Width, objShape.Height)
                    End Select
                ElseIf wType = GetType(Picture).ToString Then
                    Dim wPicture As Picture = DirectCast(aControl, Picture)
                    ' The picture's Bounds already include the 0.5 cm offset that add applied.
                    wPage.DrawImage(wPicture.Image, wPicture.Bounds)
                ElseIf wType = GetType(Line).ToString Then
                    Dim wLine As Line = DirectCast(aControl, Line)
                    ' Line drawing leaves the font, alignment and text settings as the previous
                    ' control set them. Only the pen and colours are reset.
                    If (wLine.LineStyle = LineStyle.Transparent) Then
                        wPage.PenStyle = GrapeCity.ActiveReports.Document.Section.PenStyles.Transparent
                    Else
                        wPage.PenStyle = GrapeCity.ActiveReports.Document.Section.PenStyles.Solid
                    End If
                    wPage.BackColor = Color.Transparent
                    wPage.PenWidth = CShort(wLine.LineWeight)
                    wPage.ForeColor = wLine.LineColor
                    wPage.DrawLine(wLine.X1, wLine.Y1, wLine.X2, wLine.Y2)
                Else
                    '未実装のコントロール
                End If
            Next
        End If
    End Sub

    Private Sub rpt印刷プレビュー変換_PageEnd(sender As Object, e As EventArgs) Handles Me.PageEnd

    End Sub


    ''' <summary>
    ''' Supplies one record per page. With 最大ページ 3, calls 1 to 3 set EOF False and call 4 sets it
    ''' True, so the detail section runs three times. An empty list ends on the first call.
    ''' </summary>
    Private Sub rpt印刷プレビュー変換_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' A Static local keeps its count between calls on this instance and is not reset here.
        Static cnt As Integer
        cnt += 1
        If cnt > 帳票リスト.最大ページ OrElse IsPrintCancel Then
            eArgs.EOF = True
        Else
            eArgs.EOF = False
        End If
    End Sub

    ''' <summary>
    ''' Holds the drawn controls, grouped by page number, until PageStart paints them.
    ''' </summary>
    Public Class c帳票_全ページ
        ''' <summary>
        ''' Keys are page numbers and are kept sorted. Only pages that received at least one control
        ''' have an entry, so gaps are allowed.
        ''' </summary>
        Private コントロールリスト As New SortedDictionary(Of Integer, List(Of ARControl))
        Private mページ As Integer = 1
        ''' <summary>
        ''' 現在処理中のページ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ページ() As Integer
            Get
                Return mページ
            End Get
            Set(ByVal value As Integer)
                mページ = value
            End Set
        End Property
        ''' <summary>
        ''' 左端から0.5センチ空けます。
        ''' </summary>
        ''' <remarks></remarks>
        Private m余白_左 As Single = CmToInch(0.5)
        ''' <summary>
        ''' 上端から0.5センチ空けます。
        ''' </summary>
        ''' <remarks></remarks>
        Private m余白_上 As Single = CmToInch(0.5)
        ''' <summary>
        ''' Holds the largest key seen so far. It only grows, and Clear does not reset it.
        ''' </summary>
        Private m最大ページ As Integer = 0

#Region "キー値でアクセス可能なコレクションを取得"
        ''' <summary>
        ''' 最大ページ数の取得
        ''' </summary>
        ReadOnly Property 最大ページ As Integer
            Get
                Dim i As Integer
                ' Scans all keys each time the property is read. For keys {1, 4}, it returns 4
                ' even though page 2 has no controls.
                For Each i In コントロールリスト.Keys
                    If m最大ページ < i Then
                        m最大ページ = i
                    End If
                Next
                Return m最大ページ
            End Get
        End Property
        ''' <summary>
        ''' 帳票リストの数
        ''' </summary>
        ReadOnly Property Count As Integer
            Get
                ' Counts pages that have controls, not the controls themselves.
                Return コントロールリスト.Count
            End Get
        End Property
#End Region

        ''' <summary>
        ''' Constructor
        ''' </summary>
        ''' <remarks></remarks>
        Sub New()

        End Sub
        ''' <summary>
        ''' 帳票コントロールリストに追加する
        ''' </summary>
        ''' <param name="ctl">追加するコントロール</param>
        Sub add(ByVal ctl As ARControl)
            ' Files the control under the current page, which is the value of ページ.
            add(ctl, mページ)
        End Sub

        ''' <summary>
        ''' 帳票コントロールリストに追加する
        ''' </summary>
        ''' <param name="ctl">追加するコントロール</param>
        ''' <param name="page">ページ番号</param>
        Sub add(ByVal ctl As ARControl, ByVal page As Integer)
            ' Moves the control itself by the 0.5 cm left and top margins, so adding the same
            ' control twice shifts it twice.
            With ctl
                .Left = .Left + m余白_左
                .Top = .Top + m余白_上
            End With
            ' The first control on a page creates that page's list, and later controls are
            ' appended in call order.
            If コントロールリスト.ContainsKey(page) Then
                コントロールリスト(page).Add(ctl)
            Else
                Dim wList As New List(Of ARControl)
                wList.Add(ctl)
                コントロールリスト.Add(page, wList)
            End If
        End Sub

        ''' <summary>
        ''' 指定ページの帳票コントロールリストを取得する。
        ''' </summary>
        ''' <param name="page">指定ページ</param>
        Public Function Getコントロールリスト(ByVal page As Integer) As List(Of ARControl)
            ' For a page with controls, the stored list itself is returned. For a missing page, a
            ' new empty list is returned, so PageStart draws nothing there.
            If コントロールリスト.ContainsKey(page) Then
                Return コントロールリスト(page)
            Else
                Return New List(Of ARControl)
            End If
        End Function

        ''' <summary>
        ''' クリアする
        ''' </summary>
        Public Sub Clear()
            コントロールリスト.Clear()
            ' The current page becomes 0 here, unlike the initial value of 1.
            mページ = 0
        End Sub

    End Class
End Class
