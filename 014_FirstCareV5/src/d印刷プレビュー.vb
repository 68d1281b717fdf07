''' <summary>
''' The print preview window c印刷プレビュー drives: the preview of PrintDocument1, the page
''' spinner, the zoom list and the two print buttons (this page / all pages) with their print dialog.
''' </summary>
Public Class d印刷プレビュー
    Inherits System.Windows.Forms.Form

    Public ReadOnly PrintDocument1 As New System.Drawing.Printing.PrintDocument
    Public ReadOnly PrintPreviewControl1 As New PrintPreviewControl With {.Dock = DockStyle.Fill, .UseAntiAlias = True}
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
