''' <summary>
''' The print preview window c印刷プレビュー drives: the preview of PrintDocument1, the page
''' spinner, the zoom list and the two print buttons (this page / all pages) with their print dialog.
''' </summary>
Public Class d印刷プレビュー
    Inherits System.Windows.Forms.Form

    Public ReadOnly PrintDocument1 As New cプレビュー用PrintDocument
    Public ReadOnly PrintPreviewControl1 As New cページプレビュー With {.Dock = DockStyle.Fill, .UseAntiAlias = True}
    Public ReadOnly PrintDialog1 As New PrintDialog With {.UseEXDialog = True}
    Public ReadOnly ToolTip1 As New ToolTip
    Public ReadOnly numページ As New NumericUpDown With {.Width = 70, .Minimum = 1, .Maximum = 1}
    Public ReadOnly cmb倍率 As New ComboBox With {.Width = 80, .DropDownStyle = ComboBoxStyle.DropDownList}
    Public ReadOnly btn当ページのみ印刷 As New Button With {.Text = "このページを印刷", .AutoSize = True}
    Public ReadOnly btn全ページ印刷 As New Button With {.Text = "全ページ印刷", .AutoSize = True}

    Public Sub New()
        Me.Text = "印刷プレビュー"
        Me.StartPosition = FormStartPosition.CenterScreen
        PrintPreviewControl1.Document = PrintDocument1
        PrintDialog1.Document = PrintDocument1
        Dim bar As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 34, .Padding = New Padding(4)}
        bar.Controls.Add(New Label With {.Text = "ページ", .AutoSize = True, .Margin = New Padding(3, 8, 3, 3)})
        bar.Controls.Add(numページ)
        bar.Controls.Add(New Label With {.Text = "倍率", .AutoSize = True, .Margin = New Padding(12, 8, 3, 3)})
        bar.Controls.Add(cmb倍率)
        bar.Controls.Add(btn当ページのみ印刷)
        bar.Controls.Add(btn全ページ印刷)
        Me.Controls.Add(PrintPreviewControl1)
        Me.Controls.Add(bar)
    End Sub

End Class

''' <summary>
''' The preview's document: lets the page view raise QueryPageSettings and PrintPage for a page it draws.
''' </summary>
Public Class cプレビュー用PrintDocument
    Inherits System.Drawing.Printing.PrintDocument

    Friend Sub ページ描画(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        OnQueryPageSettings(New System.Drawing.Printing.QueryPageSettingsEventArgs(e.PageSettings))
        OnPrintPage(e)
    End Sub
End Class

''' <summary>
''' The page view of the preview (the members c印刷プレビュー uses of a PrintPreviewControl): the document's
''' pages drawn once onto images of its paper, shown one at a time from StartPage (0-based) at Zoom (1 = actual
''' size). A preview needs no printer: Mono's PrintPreviewControl makes its pages through PrintDocument.Print,
''' which reads the printer's page settings and, with no printer installed, shows "No printers are installed."
''' and no page; this view raises PrintPage itself, under a preview controller (PrintController.IsPreview),
''' on A4 unless a printer names the paper. The document keeps its own controller for printing.
''' </summary>
Public Class cページプレビュー
    Inherits Panel

    Private ReadOnly mページ As New List(Of Image)
    Private mDocument As cプレビュー用PrintDocument
    Private mZoom As Double = 1
    Private mStartPage As Integer

    Public Property UseAntiAlias As Boolean

    Public Sub New()
        Me.AutoScroll = True
        Me.DoubleBuffered = True
        Me.BackColor = SystemColors.AppWorkspace
    End Sub

    Public Property Document As cプレビュー用PrintDocument
        Get
            Return mDocument
        End Get
        Set(value As cプレビュー用PrintDocument)
            mDocument = value
            mページ.Clear()
            Invalidate()
        End Set
    End Property

    Public Property Zoom As Double
        Get
            Return mZoom
        End Get
        Set(value As Double)
            mZoom = value
            Invalidate()
        End Set
    End Property

    Public Property StartPage As Integer
        Get
            Return mStartPage
        End Get
        Set(value As Integer)
            mStartPage = Math.Max(0, value)
            Invalidate()
        End Set
    End Property

    ''' <summary>Draws every page of the document, as PrintDocument.Print goes through them, onto page images (1/100 inch a pixel).</summary>
    Private Sub ページ作成()
        Dim ps As System.Drawing.Printing.PageSettings = mDocument.DefaultPageSettings
        Dim 余白内 As Rectangle = ps.Bounds
        Dim 用紙 As New Size(827, 1169)
        If mDocument.PrinterSettings.IsValid Then 用紙 = New Size(ps.PaperSize.Width, ps.PaperSize.Height)
        If 余白内.Width > 余白内.Height Then 用紙 = New Size(用紙.Height, 用紙.Width)
        Dim 印刷用 As System.Drawing.Printing.PrintController = mDocument.PrintController
        mDocument.PrintController = New System.Drawing.Printing.PreviewPrintController
        Try
            Dim e As System.Drawing.Printing.PrintPageEventArgs
            Do
                Dim bmp As New Bitmap(用紙.Width, 用紙.Height)
                bmp.SetResolution(100, 100)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    e = New System.Drawing.Printing.PrintPageEventArgs(g, 余白内, New Rectangle(Point.Empty, 用紙), ps)
                    mDocument.ページ描画(e)
                End Using
                mページ.Add(bmp)
            Loop While e.HasMorePages AndAlso Not e.Cancel
        Finally
            mDocument.PrintController = 印刷用
        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        If mDocument Is Nothing Then Return
        If mページ.Count = 0 Then ページ作成()
        Dim page As Image = mページ(Math.Min(mStartPage, mページ.Count - 1))
        Dim w As Integer = CInt(page.Width / 100 * e.Graphics.DpiX * mZoom)
        Dim h As Integer = CInt(page.Height / 100 * e.Graphics.DpiY * mZoom)
        Me.AutoScrollMinSize = New Size(w + 20, h + 20)
        Dim r As New Rectangle(Math.Max(10, (ClientSize.Width - w) \ 2) + AutoScrollPosition.X, 10 + AutoScrollPosition.Y, w, h)
        If UseAntiAlias Then e.Graphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        e.Graphics.DrawImage(page, r)
        e.Graphics.DrawRectangle(Pens.Black, r)
    End Sub
End Class
