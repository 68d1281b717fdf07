' Prints a four-column record table (記録日時, 分類, 内容, 報告者) from a DataTable that is both stored in
' mデータ and bound as the report's DataSource, with a column header repeated on each page and an
' optional picture in the 内容 cell. Callers build the report with the DataTable constructor and may
' append rows through _AddRowデータ before running it. For each row, Detail_Format sets the picture,
' the page break and the emphasised or plain look, and then Detail_BeforePrint evens out the
' heights and sets the border heights. Both handlers read rows by their own counters, which are
' only ever incremented.
Imports System.ComponentModel
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports DDCssLib

Public Class rpt_sケア記録表
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Read directly by index in both Detail handlers as well as bound as the data source; Nothing
    ''' until the DataTable constructor runs.
    ''' </summary>
    Protected mデータ As DataTable
    ''' <summary>
    ''' Row index for BeforePrint and Format; each handler advances its own counter once per Detail,
    ''' so both assume one call per data row in table order.
    ''' </summary>
    Protected mDetailCount As Integer = 0
    ''' <summary>
    ''' Kept separate from mDetailCount because each row fires both Format and BeforePrint, so a
    ''' shared counter would advance twice per row.
    ''' </summary>
    Protected mDetail_FormatCount As Integer = 0


    ''' <summary>
    ''' The disposing branch is empty, so only the base report's cleanup runs.
    ''' </summary>
    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' PageHeader and PageFooter have zero height, so the column titles come from GroupHeader1,
    ''' which repeats on each page and is kept together with its first detail row.
    ''' </summary>
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    ''' <summary>
    ''' Each of the four detail text boxes is overlaid by a Shape with the same Left, Width and Top
    ''' that acts as its cell border, and the picture sits inside the 内容 cell.
    ''' </summary>
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    <System.Diagnostics.DebuggerStepThrough()> _
     Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rpt_sケア記録表))
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.picV内容 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.txtV記録日時 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtV分類 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtV内容 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtV報告者 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.txtH記録日時 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH分類 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH内容 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH報告者 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        CType(Me.picV内容, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtV記録日時, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtV分類, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtV内容, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtV報告者, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH記録日時, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH分類, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH内容, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH報告者, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.picV内容, Me.txtV記録日時, Me.txtV分類, Me.txtV内容, Me.txtV報告者, Me.Shape1, Me.Shape2, Me.Shape3, Me.Shape4})
        Me.Detail.Height = 0.1574803!
        Me.Detail.Name = "Detail"
        '
        'picV内容
        '
        Me.picV内容.DataField = "内容_img"
        Me.picV内容.Height = 0.07874016!
        Me.picV内容.ImageData = Nothing
        Me.picV内容.Left = 2.738189!
        Me.picV内容.Name = "picV内容"
        Me.picV内容.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picV内容.Top = 0.03937008!
        Me.picV内容.Width = 3.267717!
        '
        'txtV記録日時
        '
        Me.txtV記録日時.DataField = "記録日時"
        Me.txtV記録日時.Height = 0.1771654!
        Me.txtV記録日時.Left = 0.001968504!
        Me.txtV記録日時.LineSpacing = 3.0!
        Me.txtV記録日時.Name = "txtV記録日時"
        Me.txtV記録日時.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.txtV記録日時.Style = "font-family: ＭＳ ゴシック; font-size: 8.25pt; text-align: left; vertical-align: top; " &
    "white-space: nowrap"
        Me.txtV記録日時.Text = Nothing
        Me.txtV記録日時.Top = 0.0!
        Me.txtV記録日時.Width = 1.574803!
        '
        'txtV分類
        '
        Me.txtV分類.DataField = "分類"
        Me.txtV分類.Height = 0.1771654!
        Me.txtV分類.Left = 1.576771!
        Me.txtV分類.LineSpacing = 3.0!
        Me.txtV分類.Name = "txtV分類"
        Me.txtV分類.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.txtV分類.Style = "font-family: ＭＳ ゴシック; font-size: 8.25pt; text-align: left; vertical-align: top; " &
    "white-space: nowrap"
        Me.txtV分類.Text = Nothing
        Me.txtV分類.Top = 0.0!
        Me.txtV分類.Width = 1.062992!
        '
        'txtV内容
        '
        Me.txtV内容.DataField = "内容"
        Me.txtV内容.Height = 0.1771654!
        Me.txtV内容.Left = 2.639763!
        Me.txtV内容.LineSpacing = 3.0!
        Me.txtV内容.Name = "txtV内容"
        Me.txtV内容.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.txtV内容.Style = "font-family: ＭＳ ゴシック; font-size: 8.25pt; text-align: left; vertical-align: top; " &
    "white-space: nowrap"
        Me.txtV内容.Text = Nothing
        Me.txtV内容.Top = 0.0!
        Me.txtV内容.Width = 3.464567!
        '
        'txtV報告者
        '
        Me.txtV報告者.DataField = "報告者"
        Me.txtV報告者.Height = 0.1771654!
        Me.txtV報告者.Left = 6.104331!
        Me.txtV報告者.LineSpacing = 3.0!
        Me.txtV報告者.Name = "txtV報告者"
        Me.txtV報告者.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.txtV報告者.Style = "font-family: ＭＳ ゴシック; font-size: 8.25pt; text-align: left; vertical-align: top; " &
    "white-space: nowrap"
        Me.txtV報告者.Text = Nothing
        Me.txtV報告者.Top = 0.0!
        Me.txtV報告者.Width = 0.972441!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.1771654!
        Me.Shape1.Left = 0.001968504!
        Me.Shape1.LineWeight = 0.0!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape1.Top = 0.0!
        Me.Shape1.Width = 1.574803!
        '
        'Shape2
        '
        Me.Shape2.Height = 0.1771654!
        Me.Shape2.Left = 1.576772!
        Me.Shape2.LineWeight = 0.0!
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape2.Top = 0.0!
        Me.Shape2.Width = 1.062992!
        '
        'Shape3
        '
        Me.Shape3.Height = 0.1771654!
        Me.Shape3.Left = 2.639764!
        Me.Shape3.LineWeight = 0.0!
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape3.Top = 0.0!
        Me.Shape3.Width = 3.464567!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.1771654!
        Me.Shape4.Left = 6.104331!
        Me.Shape4.LineWeight = 0.0!
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape4.Top = 0.0!
        Me.Shape4.Width = 0.972441!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtH記録日時, Me.txtH分類, Me.txtH内容, Me.txtH報告者, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape14})
        Me.GroupHeader1.GroupKeepTogether = GrapeCity.ActiveReports.SectionReportModel.GroupKeepTogether.FirstDetail
        Me.GroupHeader1.Height = 0.4330709!
        Me.GroupHeader1.Name = "GroupHeader1"
        Me.GroupHeader1.RepeatStyle = GrapeCity.ActiveReports.SectionReportModel.RepeatStyle.OnPageIncludeNoDetail
        '
        'txtH記録日時
        '
        Me.txtH記録日時.Height = 0.2362205!
        Me.txtH記録日時.Left = 0.001968504!
        Me.txtH記録日時.Name = "txtH記録日時"
        Me.txtH記録日時.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.txtH記録日時.Style = "background-color: Gainsboro; text-align: center; vertical-align: middle; white-spa" &
    "ce: nowrap"
        Me.txtH記録日時.Text = "記録日時"
        Me.txtH記録日時.Top = 0.1968504!
        Me.txtH記録日時.Width = 1.574803!
        '
        'txtH分類
        '
        Me.txtH分類.Height = 0.2362205!
        Me.txtH分類.Left = 1.576772!
        Me.txtH分類.Name = "txtH分類"
        Me.txtH分類.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.txtH分類.Style = "background-color: Gainsboro; text-align: center; vertical-align: middle; white-spa" &
    "ce: nowrap"
        Me.txtH分類.Text = "分　類"
        Me.txtH分類.Top = 0.1968504!
        Me.txtH分類.Width = 1.062992!
        '
        'txtH内容
        '
        Me.txtH内容.Height = 0.2362205!
        Me.txtH内容.Left = 2.639763!
        Me.txtH内容.Name = "txtH内容"
        Me.txtH内容.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.txtH内容.Style = "background-color: Gainsboro; text-align: center; vertical-align: middle; white-spa" &
    "ce: nowrap"
        Me.txtH内容.Text = "内　容"
        Me.txtH内容.Top = 0.1968504!
        Me.txtH内容.Width = 3.464567!
        '
        'txtH報告者
        '
        Me.txtH報告者.Height = 0.2362205!
        Me.txtH報告者.Left = 6.104331!
        Me.txtH報告者.Name = "txtH報告者"
        Me.txtH報告者.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.txtH報告者.Style = "background-color: Gainsboro; text-align: center; vertical-align: middle; white-spa" &
    "ce: nowrap"
        Me.txtH報告者.Text = "報告者"
        Me.txtH報告者.Top = 0.1968504!
        Me.txtH報告者.Width = 0.972441!
        '
        'Shape11
        '
        Me.Shape11.Height = 0.2362205!
        Me.Shape11.Left = 0.001968504!
        Me.Shape11.LineWeight = 0.0!
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape11.Top = 0.1968504!
        Me.Shape11.Width = 1.574803!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.2362205!
        Me.Shape12.Left = 1.576772!
        Me.Shape12.LineWeight = 0.0!
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape12.Top = 0.1968504!
        Me.Shape12.Width = 1.062992!
        '
        'Shape13
        '
        Me.Shape13.Height = 0.2362205!
        Me.Shape13.Left = 2.639763!
        Me.Shape13.LineWeight = 0.0!
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape13.Top = 0.1968504!
        Me.Shape13.Width = 3.464568!
        '
        'Shape14
        '
        Me.Shape14.Height = 0.2362205!
        Me.Shape14.Left = 6.104331!
        Me.Shape14.LineWeight = 0.0!
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape14.Top = 0.1968504!
        Me.Shape14.Width = 0.972441!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.03937008!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'rpt_sケア記録表
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.080709!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: B" &
            "lack; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.picV内容, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtV記録日時, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtV分類, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtV内容, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtV報告者, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH記録日時, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH分類, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH内容, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH報告者, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' Bound to 内容_img, but Detail_Format sets its Image and Height for every row.
    ''' </summary>
    Private WithEvents picV内容 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents txtV記録日時 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtV分類 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtV内容 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtV報告者 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Shape1 to Shape4 are the borders of 記録日時, 分類, 内容 and 報告者 in that order; the handlers match
    ''' them by this pairing.
    ''' </summary>
    Private WithEvents Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents txtH記録日時 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH分類 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH内容 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH報告者 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Header cell borders, laid out at the same Left and Width as Shape1 to Shape4 so the columns
    ''' line up.
    ''' </summary>
    Private WithEvents Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    ''' <summary>
    ''' Returns the stored table itself, so rows added through _AddRowデータ are visible here.
    ''' </summary>
    Public ReadOnly Property データ As DataTable
        Get
            Return mデータ
        End Get
    End Property

    ' コンストラクター（デフォルト）
    Public Sub New()
        ' InitializeComponentのコール
        InitializeComponent()
    End Sub


    ' コンストラクター
    Public Sub New(ByVal データ As DataTable, ByVal 記録日時タイトル As String)
        ' InitializeComponentのコール
        InitializeComponent()
        ' The stored and the bound table are the same object, so rows appended later reach the
        ' report as long as they are added before it runs.
        mデータ = データ
        Me.DataSource = mデータ
        ' The caller's title replaces the fixed header text.
        txtH記録日時.Text = 記録日時タイトル

    End Sub

    '=========================================================
    'データーの追加
    '=========================================================
    Public Sub _AddRowデータ(ByVal 文字列_配列() As String)
        ' Requires the DataTable constructor; with the default one mデータ is Nothing.
        Dim dt6 As DataRow = mデータ.NewRow
        Dim i As Integer

        ' Values fill columns by position; more values than columns throws, and fewer leave the
        ' remaining columns at their defaults.
        For i = 0 To 文字列_配列.Length - 1
            ' The DataRow converts each string to its column's type, so a value that cannot be
            ' converted throws here.
            dt6.Item(i) = 文字列_配列(i)
        Next

        ' The row is added only after every value is set, so a failure above leaves the table
        ' unchanged.
        mデータ.Rows.Add(dt6)
    End Sub

    ''' <summary>
    ''' ActiveReports raises this after Detail_Format for the same row, so fonts and shape positions
    ''' are already set for that row.
    ''' </summary>
    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail.BeforePrint
        ' Heights are evened out first, so the emphasised border heights below are based on the
        ' already stretched text height.
        BeforePrint_高さの調整処理()

        ' Emphasis looks up its row by mDetailCount, which must already match the row being
        ' printed; a DBNull or missing value reads as "" and counts as not emphasised.
        If mデータ.Columns.Contains("強調表示") Then
            ' Example with flags TRUE, TRUE, FALSE, TRUE: row 0 is followed by TRUE and gets
            ' +0.012; row 1 is followed by FALSE and gets no extra; the last row gets +0.012
            ' because no next row exists.
            If UCase(mデータ.Rows(mDetailCount)("強調表示").ToString) = "TRUE" Then
                With txtV記録日時.Font
                    ' OrElse keeps the look-ahead to the next row from indexing past the last row.
                    If ((mデータ.Rows.Count - 1 <= mDetailCount) OrElse (UCase(mデータ.Rows(mDetailCount + 1)("強調表示").ToString) = "TRUE")) Then
                        Shape1.Height = txtV記録日時.Height + 0.012
                        Shape2.Height = txtV記録日時.Height + 0.012
                        Shape3.Height = txtV記録日時.Height + 0.012
                        Shape4.Height = txtV記録日時.Height + 0.012
                    Else
                        Shape1.Height = txtV記録日時.Height
                        Shape2.Height = txtV記録日時.Height
                        Shape3.Height = txtV記録日時.Height
                        Shape4.Height = txtV記録日時.Height
                    End If
                End With
            Else
                With txtV記録日時.Font
                    Shape1.Height = txtV記録日時.Height
                    Shape2.Height = txtV記録日時.Height
                    Shape3.Height = txtV記録日時.Height
                    Shape4.Height = txtV記録日時.Height
                End With
            End If
        End If


        ' Incremented even when the table has no 強調表示 column, so it stays in step with
        ' mDetail_FormatCount.
        mDetailCount += 1
    End Sub
    '=========================================================
    '高さの調整処理（長い方に合わせる）
    '=========================================================
    Public Overridable Sub BeforePrint_高さの調整処理()
        ' With no rows there is nothing to adjust.
        If mデータ.Rows.Count = 0 Then Exit Sub

        ' 変数の定義
        Dim tTextBox As TextBox
        Dim tARControl As ARControl
        Dim tMaxHeight As Single = 0

        ' 最大値の確認
        For Each tARControl In Detail.Controls
            ' Only TextBox heights set the maximum; the picture is ignored.
            Select Case tARControl.GetType.ToString
                ' Matched by exact type name, so only the SectionReportModel TextBox counts, not
                ' any type derived from it.
                Case GetType(TextBox).ToString
                    tTextBox = tARControl
                    If tMaxHeight < tTextBox.Height Then
                        tMaxHeight = tTextBox.Height
                    End If
                Case Else

            End Select
        Next

        ' 確認した最大値を適応する
        For Each tARControl In Detail.Controls
            Select Case tARControl.GetType.ToString
                Case GetType(TextBox).ToString
                    tTextBox = tARControl
                    ' Controls only ever grow, e.g. if 内容 wraps to 0.5 the other text boxes and
                    ' the four borders all become 0.5.
                    If tTextBox.Height < tMaxHeight Then
                        tTextBox.Height = tMaxHeight
                    End If
                ' Borders are stretched to the same maximum, so the cell lines reach the bottom of
                ' the tallest text.
                Case GetType(GrapeCity.ActiveReports.SectionReportModel.Shape).ToString
                    Dim tShape As GrapeCity.ActiveReports.SectionReportModel.Shape = tARControl
                    If tShape.Height < tMaxHeight Then
                        tShape.Height = tMaxHeight
                    End If
                Case Else

            End Select
        Next
    End Sub
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim My内容 As MyImage
        ' Unlike the other flags, 内容_img is read without a column check, so the table must contain
        ' it.
        If mデータ.Rows(mDetail_FormatCount).Item("内容_img").ToString <> "" Then
            ' A new image object is created per row from the string stored in 内容_img.
            My内容 = New MyImage
            My内容._LoadData(mデータ.Rows(mDetail_FormatCount).Item("内容_img").ToString)
            picV内容.Image = My内容._MyOrgImage
            ' A fixed height shows the image, and Zoom sizing fits it into that box.
            picV内容.Height = 2.4409453
        Else
            picV内容.Image = Nothing
            ' Height is set back explicitly because the control is reused for each row, and a
            ' previous row's taller picture would otherwise carry over.
            picV内容.Height = 0.07874016!
        End If

        ' Without a PageBreak column the NewPage setting is left unchanged.
        If mデータ.Columns.Contains("PageBreak") Then
            If UCase(mデータ.Rows(mDetail_FormatCount)("PageBreak").ToString) = "TRUE" Then
                ' The Detail section is shared by every row, so NewPage is set on each row;
                ' without the None branch, one break would repeat after every later row.
                Me.Detail.NewPage = NewPage.After
            Else
                Me.Detail.NewPage = NewPage.None
            End If
        End If

        If mデータ.Columns.Contains("強調表示") Then
            If UCase(mデータ.Rows(mDetail_FormatCount)("強調表示").ToString) = "TRUE" Then
                With txtV記録日時.Font
                    ' Keeps the current family and size and changes only the style.
                    Dim a As New Font(.FontFamily, .Size, FontStyle.Bold)
                    txtV記録日時.Font = a
                    txtV分類.Font = a
                    txtV内容.Font = a
                    txtV報告者.Font = a
                    Shape1.LineWeight = 2
                    Shape2.LineWeight = 2
                    Shape3.LineWeight = 2
                    Shape4.LineWeight = 2
                    ' Borders widen by 0.006 on each inner side, e.g. Shape2 runs from 1.570771 to
                    ' 2.645763 instead of 1.576771 to 2.639763.
                    Shape1.Left = txtV記録日時.Left
                    Shape2.Left = txtV分類.Left - 0.006
                    Shape3.Left = txtV内容.Left - 0.006
                    Shape4.Left = txtV報告者.Left - 0.006
                    ' The first column's Left stays at the edge, so its border grows by only
                    ' 0.006, while the others grow by 0.012 to cover both inner sides.
                    Shape1.Width = txtV記録日時.Width + 0.006
                    Shape2.Width = txtV分類.Width + 0.012
                    Shape3.Width = txtV内容.Width + 0.012
                    Shape4.Width = txtV報告者.Width + 0.012
                End With
            Else
                ' Fonts, weights and positions persist across rows, so plain rows must restore
                ' them explicitly.
                With txtV記録日時.Font
                    Dim a As New Font(.FontFamily, .Size, FontStyle.Regular)
                    txtV記録日時.Font = a
                    txtV分類.Font = a
                    txtV内容.Font = a
                    txtV報告者.Font = a
                    Shape1.LineWeight = 0
                    Shape2.LineWeight = 0
                    Shape3.LineWeight = 0
                    Shape4.LineWeight = 0
                    Shape1.Left = txtV記録日時.Left
                    Shape2.Left = txtV分類.Left
                    Shape3.Left = txtV内容.Left
                    Shape4.Left = txtV報告者.Left
                    Shape1.Width = txtV記録日時.Width
                    Shape2.Width = txtV分類.Width
                    Shape3.Width = txtV内容.Width
                    Shape4.Width = txtV報告者.Width
                End With
            End If
        End If

        ' Advanced for every row, whatever the flags, so the next Format call reads the next table
        ' row.
        mDetail_FormatCount = mDetail_FormatCount + 1
    End Sub

End Class
