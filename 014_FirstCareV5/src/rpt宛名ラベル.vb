' Written from its caller (c利用者_一覧's 宛名ラベル印刷: New rpt宛名ラベル(options), DataSource = d宛名ラベル印刷.GetResult's table with FK_利用者, 郵便番号, 住所, 宛名, ご利用者名; shown landscape without margins) and the options it passes (都道府県省略, 明朝体, 印刷開始位置).
Imports System.Data

''' <summary>
''' Address labels: one label per row of the data table (〒 郵便番号, 住所, 宛名 様, and the user's name when
''' the label is addressed to someone else). The sheet is the plainest one, A4 landscape with 3 x 4 labels
''' (no sheet size is named anywhere); 印刷開始位置 leaves that many minus one labels of the first sheet blank.
''' </summary>
Public Class rpt宛名ラベル
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Const 列数 As Integer = 3
    Private Const 行数 As Integer = 4
    Private Const 用紙幅 As Single = 11.69291!
    Private Const 用紙高さ As Single = 8.267716!

    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private txt郵便番号 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txt住所 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txt宛名 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtご利用者名 As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Private ReadOnly m都道府県省略 As Boolean
    Private ReadOnly m明朝体 As Boolean
    Private ReadOnly m印刷開始位置 As Integer

    Public Sub New(ByVal ht印刷info As Hashtable)
        m都道府県省略 = ht印刷info IsNot Nothing AndAlso ht印刷info.ContainsKey("都道府県省略") AndAlso CBool(ht印刷info("都道府県省略"))
        m明朝体 = ht印刷info IsNot Nothing AndAlso ht印刷info.ContainsKey("明朝体") AndAlso CBool(ht印刷info("明朝体"))
        m印刷開始位置 = If(ht印刷info IsNot Nothing AndAlso ht印刷info.ContainsKey("印刷開始位置"), Math.Max(1, CInt(ht印刷info("印刷開始位置"))), 1)
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim w As Single = 用紙幅 / 列数
        Dim h As Single = 用紙高さ / 行数
        Dim font As String = If(m明朝体, "ＭＳ 明朝", "ＭＳ ゴシック")
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txt郵便番号 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt住所 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt宛名 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtご利用者名 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt郵便番号.Name = "txt郵便番号" : Me.txt郵便番号.DataField = "郵便番号"
        Me.txt郵便番号.Left = 0.25! : Me.txt郵便番号.Top = 0.2! : Me.txt郵便番号.Width = w - 0.5! : Me.txt郵便番号.Height = 0.25!
        Me.txt郵便番号.Style = "font-family: """ & font & """; font-size: 10pt"
        Me.txt住所.Name = "txt住所" : Me.txt住所.DataField = "住所"
        Me.txt住所.Left = 0.25! : Me.txt住所.Top = 0.5! : Me.txt住所.Width = w - 0.5! : Me.txt住所.Height = 0.6!
        Me.txt住所.Style = "font-family: """ & font & """; font-size: 10pt"
        Me.txt宛名.Name = "txt宛名" : Me.txt宛名.DataField = "宛名"
        Me.txt宛名.Left = 0.25! : Me.txt宛名.Top = 1.15! : Me.txt宛名.Width = w - 0.5! : Me.txt宛名.Height = 0.35!
        Me.txt宛名.Style = "font-family: """ & font & """; font-size: 13pt"
        Me.txtご利用者名.Name = "txtご利用者名" : Me.txtご利用者名.DataField = "ご利用者名"
        Me.txtご利用者名.Left = 0.25! : Me.txtご利用者名.Top = 1.55! : Me.txtご利用者名.Width = w - 0.5! : Me.txtご利用者名.Height = 0.25!
        Me.txtご利用者名.Style = "font-family: """ & font & """; font-size: 9pt"
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txt郵便番号, Me.txt住所, Me.txt宛名, Me.txtご利用者名})
        Me.Detail.Name = "Detail"
        Me.Detail.Height = h
        Me.Detail.ColumnCount = 列数
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.ColumnDirection = GrapeCity.ActiveReports.SectionReportModel.ColumnDirection.AcrossDown
        Me.Detail.CanGrow = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.0!
        Me.PageSettings.Margins.Left = 0.0!
        Me.PageSettings.Margins.Right = 0.0!
        Me.PageSettings.Margins.Top = 0.0!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PrintWidth = 用紙幅
        Me.Sections.Add(Me.Detail)
    End Sub

    ''' <summary>Pads the label table with blank labels for the start position and drops the prefecture when asked.</summary>
    Private Sub rpt宛名ラベル_DataInitialize(sender As Object, e As EventArgs) Handles MyBase.DataInitialize
        Dim src As DataTable = TryCast(Me.DataSource, DataTable)
        If src Is Nothing Then Return
        Dim t As DataTable = src.Clone()
        For i As Integer = 1 To m印刷開始位置 - 1
            t.Rows.Add(t.NewRow())
        Next
        For Each r As DataRow In src.Rows
            Dim n As DataRow = t.NewRow()
            n.ItemArray = r.ItemArray
            If m都道府県省略 AndAlso t.Columns.Contains("住所") Then n("住所") = 都道府県を除く(If(TryCast(r("住所"), String), ""))
            If t.Columns.Contains("郵便番号") AndAlso "" <> If(TryCast(r("郵便番号"), String), "") Then n("郵便番号") = "〒" & CStr(r("郵便番号"))
            t.Rows.Add(n)
        Next
        Me.DataSource = t
    End Sub

    ''' <summary>Drops a leading prefecture name (…都, 北海道, …府, …県).</summary>
    Private Shared Function 都道府県を除く(ByVal s As String) As String
        Dim m = System.Text.RegularExpressions.Regex.Match(s, "^(東京都|北海道|京都府|大阪府|.{2,3}県)")
        If m.Success Then Return s.Substring(m.Length).TrimStart()
        Return s
    End Function
End Class
