' Written from its caller (c利用者_一覧's 宛名ラベル印刷: New rpt宛名ラベル(options), DataSource = d宛名ラベル印刷.GetResult's table with FK_利用者, 郵便番号, 住所, 宛名, ご利用者名; shown landscape without margins) and the options it passes (都道府県省略, 明朝体, 印刷開始位置).

''' <summary>
''' Address labels: one label per row of the data table (〒 郵便番号, 住所, 宛名, and the user's name). The
''' sheet is the plainest one, A4 landscape with 3 x 4 labels (no sheet size is named anywhere); each detail
''' line holds one row of labels. 印刷開始位置 leaves that many minus one labels of the first sheet blank.
''' </summary>
Public Class rpt宛名ラベル
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Const 列数 As Integer = 3
    Private Const 行数 As Integer = 4
    Private Const 用紙幅 As Single = 11.69291!
    Private Const 用紙高さ As Single = 8.267716!

    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail

    Private Shared ReadOnly 項目() As String = {"郵便番号", "住所", "宛名", "ご利用者名"}

    Private ReadOnly m都道府県省略 As Boolean
    Private ReadOnly m明朝体 As Boolean
    Private ReadOnly m印刷開始位置 As Integer

    Public Sub New(ByVal ht印刷info As Hashtable)
        m都道府県省略 = ht印刷info IsNot Nothing AndAlso ht印刷info.ContainsKey("都道府県省略") AndAlso CBool(ht印刷info("都道府県省略"))
        m明朝体 = ht印刷info IsNot Nothing AndAlso ht印刷info.ContainsKey("明朝体") AndAlso CBool(ht印刷info("明朝体"))
        m印刷開始位置 = If(ht印刷info IsNot Nothing AndAlso ht印刷info.ContainsKey("印刷開始位置"), Math.Max(1, CInt(ht印刷info("印刷開始位置"))), 1)
        InitializeComponent()
    End Sub

    ''' <summary>One detail line is one row of labels: 列数 labels side by side, their fields named 項目_1 .. 項目_列数.</summary>
    Private Sub InitializeComponent()
        Dim w As Single = 用紙幅 / 列数
        Dim h As Single = 用紙高さ / 行数
        Dim font As String = If(m明朝体, "ＭＳ 明朝", "ＭＳ ゴシック")
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Dim tops() As Single = {0.2!, 0.5!, 1.15!, 1.55!}
        Dim heights() As Single = {0.25!, 0.6!, 0.35!, 0.25!}
        Dim sizes() As String = {"10pt", "10pt", "13pt", "9pt"}
        For col As Integer = 1 To 列数
            For i As Integer = 0 To 項目.Length - 1
                Dim tb As New GrapeCity.ActiveReports.SectionReportModel.TextBox()
                tb.Name = "txt" & 項目(i) & "_" & col
                tb.DataField = 項目(i) & "_" & col
                tb.Left = (col - 1) * w + 0.25!
                tb.Top = tops(i)
                tb.Width = w - 0.5!
                tb.Height = heights(i)
                tb.Style = "font-family: """ & font & """; font-size: " & sizes(i)
                Me.Detail.Controls.Add(tb)
            Next
        Next
        Me.Detail.Name = "Detail"
        Me.Detail.Height = h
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

    ''' <summary>
    ''' Turns the label table (one label per row) into label rows of 列数, after 印刷開始位置 - 1 blank labels,
    ''' putting 〒 before the postcode and dropping the prefecture when asked.
    ''' </summary>
    Private Sub rpt宛名ラベル_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        Dim src As DataTable = TryCast(Me.DataSource, DataTable)
        If src Is Nothing Then Return
        Dim labels As New List(Of String())
        For i As Integer = 1 To m印刷開始位置 - 1
            labels.Add(New String() {"", "", "", ""})
        Next
        For Each r As DataRow In src.Rows
            Dim v(項目.Length - 1) As String
            For i As Integer = 0 To 項目.Length - 1
                v(i) = If(src.Columns.Contains(項目(i)) AndAlso Not IsDBNull(r(項目(i))), CStr(r(項目(i))), "")
            Next
            If "" <> v(0) Then v(0) = "〒" & v(0)
            If m都道府県省略 Then v(1) = 都道府県を除く(v(1))
            labels.Add(v)
        Next
        Dim t As New DataTable
        For col As Integer = 1 To 列数
            For Each name As String In 項目
                t.Columns.Add(name & "_" & col, GetType(String))
            Next
        Next
        For start As Integer = 0 To labels.Count - 1 Step 列数
            Dim row As DataRow = t.NewRow()
            For col As Integer = 0 To 列数 - 1
                If start + col >= labels.Count Then Exit For
                For i As Integer = 0 To 項目.Length - 1
                    row(項目(i) & "_" & (col + 1)) = labels(start + col)(i)
                Next
            Next
            t.Rows.Add(row)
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
