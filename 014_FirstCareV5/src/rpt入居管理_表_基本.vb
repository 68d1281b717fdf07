' Written for the two reports of c入居管理_在所者集計表 (rpt入居管理_入居者集計表, rpt入居管理_入居者退所者一覧表), which share a landscape A4 page: a title with 基準日, 印刷日付 and the office, column heads, and one detail line per row of a table.

''' <summary>
''' A landscape A4 list: the page header shows the title, the office (name and number), 基準日 and
''' 印刷日付, then the column heads; the detail prints one table row per line. Subclasses give the title,
''' the columns (name, width in inches) and the rows.
''' </summary>
Public MustInherit Class rpt入居管理_表_基本
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    Protected Sub Build(ByVal タイトル As String, ByVal 基準日 As Date, ByVal 印刷日付 As Date, ByVal 事業所名 As String, ByVal 事業所番号 As String,
                        ByVal columns As IList(Of KeyValuePair(Of String, Single)), ByVal table As DataTable)
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Const 行高 As Single = 0.22!
        Dim title As New GrapeCity.ActiveReports.SectionReportModel.Label With {.Text = タイトル, .Left = 0, .Top = 0, .Width = 6.0!, .Height = 0.35!, .Style = "font-size: 14pt; font-weight: bold"}
        Dim info As New GrapeCity.ActiveReports.SectionReportModel.Label With {
            .Text = String.Format("{0}（{1}）　基準日：{2}　印刷日：{3}", 事業所名, 事業所番号, FCLib.fc.d日付関係.和暦YMD(基準日, False), If(FCLib.mAdo.isNullDate(印刷日付), "", FCLib.fc.d日付関係.和暦YMD(印刷日付, False))),
            .Left = 0, .Top = 0.4!, .Width = 10.5!, .Height = 0.25!, .Style = "font-size: 9pt"}
        Me.PageHeader.Controls.Add(title)
        Me.PageHeader.Controls.Add(info)
        Dim x As Single = 0
        For Each c In columns
            Dim head As New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.Text = c.Key, .Left = x, .Top = 0.7!, .Width = c.Value, .Height = 行高, .Style = "font-size: 8pt; text-align: center; background-color: LightGrey"}
            head.Border.Style = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.PageHeader.Controls.Add(head)
            Dim cell As New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.DataField = c.Key, .Left = x, .Top = 0, .Width = c.Value, .Height = 行高, .Style = "font-size: 8pt"}
            cell.Border.Style = GrapeCity.ActiveReports.BorderLineStyle.Solid
            Me.Detail.Controls.Add(cell)
            x += c.Value
        Next
        Me.PageHeader.Height = 0.7! + 行高
        Me.Detail.Height = 行高
        Me.PageFooter.Height = 0.1!
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.4!
        Me.PageSettings.Margins.Left = 0.4!
        Me.PageSettings.Margins.Right = 0.4!
        Me.PageSettings.Margins.Top = 0.4!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintWidth = Math.Max(x, 10.5!)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.DataSource = table
    End Sub

    Protected Shared Function 日付(ByVal d As Date) As String
        If FCLib.mAdo.isNullDate(d) Then Return ""
        Return FCLib.fc.d日付関係.和暦YMD(d, False)
    End Function
End Class
