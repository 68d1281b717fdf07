Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class AbstractRptFc標準フォーマット_横
    Inherits GrapeCity.ActiveReports.SectionReport

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.

    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(AbstractRptFc標準フォーマット_横))
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Lineヘッダ = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtヘッダ左下 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtヘッダ中央 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtヘッダ右下 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtヘッダ右上 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtヘッダ左上 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtフッタ左 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtフッタ右 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt最大ページ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtスラッシュ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt現在ページ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.txtヘッダ左下, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtヘッダ中央, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtヘッダ右下, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtヘッダ右上, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtヘッダ左上, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtフッタ左, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtフッタ右, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt最大ページ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtスラッシュ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt現在ページ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.CanGrow = False
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Lineヘッダ, Me.txtヘッダ左下, Me.txtヘッダ中央, Me.txtヘッダ右下, Me.txtヘッダ右上, Me.txtヘッダ左上})
        Me.PageHeader.Height = 0.7874016!
        Me.PageHeader.Name = "PageHeader"
        '
        'Lineヘッダ
        '
        Me.Lineヘッダ.Height = 0.0!
        Me.Lineヘッダ.Left = 0.0!
        Me.Lineヘッダ.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Lineヘッダ.LineWeight = 9.0!
        Me.Lineヘッダ.Name = "Lineヘッダ"
        Me.Lineヘッダ.Top = 0.7874016!
        Me.Lineヘッダ.Width = 10.74803!
        Me.Lineヘッダ.X1 = 0.0!
        Me.Lineヘッダ.X2 = 10.74803!
        Me.Lineヘッダ.Y1 = 0.7874016!
        Me.Lineヘッダ.Y2 = 0.7874016!
        '
        'txtヘッダ左下
        '
        Me.txtヘッダ左下.Height = 0.1968504!
        Me.txtヘッダ左下.Left = 0.0!
        Me.txtヘッダ左下.Name = "txtヘッダ左下"
        Me.txtヘッダ左下.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; vertical-align: bottom"
        Me.txtヘッダ左下.Text = "Txtヘッダ左下"
        Me.txtヘッダ左下.Top = 0.5086614!
        Me.txtヘッダ左下.Width = 2.362205!
        '
        'txtヘッダ中央
        '
        Me.txtヘッダ中央.Height = 0.3937008!
        Me.txtヘッダ中央.Left = 2.367717!
        Me.txtヘッダ中央.Name = "txtヘッダ中央"
        Me.txtヘッダ中央.Style = "font-family: ＭＳ ゴシック; font-size: 15.75pt; text-align: center; vertical-align" & _
    ": middle; ddo-char-set: 128"
        Me.txtヘッダ中央.Text = "Txtヘッダ中央"
        Me.txtヘッダ中央.Top = 0.3157481!
        Me.txtヘッダ中央.Width = 6.01811!
        '
        'txtヘッダ右下
        '
        Me.txtヘッダ右下.Height = 0.1968504!
        Me.txtヘッダ右下.Left = 8.385827!
        Me.txtヘッダ右下.Name = "txtヘッダ右下"
        Me.txtヘッダ右下.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: left; vertical-align: bo" & _
    "ttom"
        Me.txtヘッダ右下.Text = "Txtヘッダ右下"
        Me.txtヘッダ右下.Top = 0.5086614!
        Me.txtヘッダ右下.Width = 2.362205!
        '
        'txtヘッダ右上
        '
        Me.txtヘッダ右上.Height = 0.1968504!
        Me.txtヘッダ右上.Left = 8.385827!
        Me.txtヘッダ右上.Name = "txtヘッダ右上"
        Me.txtヘッダ右上.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: left"
        Me.txtヘッダ右上.Text = "Txtヘッダ右上"
        Me.txtヘッダ右上.Top = 0.3157481!
        Me.txtヘッダ右上.Width = 2.362205!
        '
        'txtヘッダ左上
        '
        Me.txtヘッダ左上.Height = 0.1968504!
        Me.txtヘッダ左上.Left = 0.0!
        Me.txtヘッダ左上.Name = "txtヘッダ左上"
        Me.txtヘッダ左上.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt"
        Me.txtヘッダ左上.Text = "Txtヘッダ左上"
        Me.txtヘッダ左上.Top = 0.3118111!
        Me.txtヘッダ左上.Width = 2.362205!
        '
        'Detail
        '
        Me.Detail.CanGrow = False
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Height = 5.905512!
        Me.Detail.Name = "Detail"
        '
        'PageFooter
        '
        Me.PageFooter.CanGrow = False
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line1, Me.txtフッタ左, Me.txtフッタ右, Me.Txt最大ページ, Me.Txtスラッシュ, Me.Txt現在ページ})
        Me.PageFooter.Height = 0.3937008!
        Me.PageFooter.Name = "PageFooter"
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0!
        Me.Line1.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Line1.LineWeight = 9.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.04094489!
        Me.Line1.Width = 10.74803!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 10.74803!
        Me.Line1.Y1 = 0.04094489!
        Me.Line1.Y2 = 0.04094489!
        '
        'txtフッタ左
        '
        Me.txtフッタ左.Height = 0.2!
        Me.txtフッタ左.Left = 0.0!
        Me.txtフッタ左.Name = "txtフッタ左"
        Me.txtフッタ左.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt"
        Me.txtフッタ左.Text = "Txtフッタ左"
        Me.txtフッタ左.Top = 0.1125984!
        Me.txtフッタ左.Width = 5.061024!
        '
        'txtフッタ右
        '
        Me.txtフッタ右.Height = 0.2!
        Me.txtフッタ右.Left = 5.687008!
        Me.txtフッタ右.Name = "txtフッタ右"
        Me.txtフッタ右.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: right"
        Me.txtフッタ右.Text = "Txtフッタ右"
        Me.txtフッタ右.Top = 0.1110236!
        Me.txtフッタ右.Width = 5.070472!
        '
        'Txt最大ページ
        '
        Me.Txt最大ページ.Height = 0.1897638!
        Me.Txt最大ページ.Left = 5.478347!
        Me.Txt最大ページ.Name = "Txt最大ページ"
        Me.Txt最大ページ.Style = "vertical-align: middle"
        Me.Txt最大ページ.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Count
        Me.Txt最大ページ.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.Txt最大ページ.Text = Nothing
        Me.Txt最大ページ.Top = 0.111811!
        Me.Txt最大ページ.Width = 0.2086615!
        '
        'Txtスラッシュ
        '
        Me.Txtスラッシュ.Height = 0.1897638!
        Me.Txtスラッシュ.Left = 5.274802!
        Me.Txtスラッシュ.Name = "Txtスラッシュ"
        Me.Txtスラッシュ.Style = "text-align: center; vertical-align: middle"
        Me.Txtスラッシュ.Text = "/"
        Me.Txtスラッシュ.Top = 0.111811!
        Me.Txtスラッシュ.Width = 0.2086615!
        '
        'Txt現在ページ
        '
        Me.Txt現在ページ.Height = 0.1897638!
        Me.Txt現在ページ.Left = 5.061024!
        Me.Txt現在ページ.Name = "Txt現在ページ"
        Me.Txt現在ページ.Style = "text-align: right; vertical-align: middle"
        Me.Txt現在ページ.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Count
        Me.Txt現在ページ.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.Txt現在ページ.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.Txt現在ページ.Text = Nothing
        Me.Txt現在ページ.Top = 0.111811!
        Me.Txt現在ページ.Width = 0.2086614!
        '
        'AbstractRptFc標準フォーマット_横
        '
        Me.MasterReport = True
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.5905512!
        Me.PageSettings.Margins.Left = 0.1968504!
        Me.PageSettings.Margins.Right = 0.5905512!
        Me.PageSettings.Margins.Top = 0.1968504!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.PrintWidth = 10.74803!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; colo" & _
            "r: Black; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtヘッダ左下, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtヘッダ中央, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtヘッダ右下, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtヘッダ右上, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtヘッダ左上, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtフッタ左, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtフッタ右, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt最大ページ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtスラッシュ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt現在ページ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents Lineヘッダ As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents txtヘッダ左下 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtヘッダ右下 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtヘッダ右上 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtヘッダ左上 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents txtフッタ左 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtフッタ右 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt最大ページ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txtスラッシュ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt現在ページ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents txtヘッダ中央 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Public Property textHeaderCenter() As GrapeCity.ActiveReports.SectionReportModel.TextBox
        Get
            Return Me.txtヘッダ中央
        End Get
        Set(ByVal value As GrapeCity.ActiveReports.SectionReportModel.TextBox)
            Me.txtヘッダ中央 = value
        End Set
    End Property
    Public Property textHeaderUpperLeft() As GrapeCity.ActiveReports.SectionReportModel.TextBox
        Get
            Return Me.txtヘッダ左上
        End Get
        Set(ByVal value As GrapeCity.ActiveReports.SectionReportModel.TextBox)
            Me.txtヘッダ左上 = value
        End Set
    End Property
    Public Property textHeaderUnderLeft() As GrapeCity.ActiveReports.SectionReportModel.TextBox
        Get
            Return Me.txtヘッダ左下
        End Get
        Set(ByVal value As GrapeCity.ActiveReports.SectionReportModel.TextBox)
            Me.txtヘッダ左下 = value
        End Set
    End Property
    Public Property textHeaderUpperRight() As GrapeCity.ActiveReports.SectionReportModel.TextBox
        Get
            Return Me.txtヘッダ右上
        End Get
        Set(ByVal value As GrapeCity.ActiveReports.SectionReportModel.TextBox)
            Me.txtヘッダ右上 = value
        End Set
    End Property
    Public Property textHeaderUnderRight() As GrapeCity.ActiveReports.SectionReportModel.TextBox
        Get
            Return Me.txtヘッダ右下
        End Get
        Set(ByVal value As GrapeCity.ActiveReports.SectionReportModel.TextBox)
            Me.txtヘッダ右下 = value
        End Set
    End Property
    Public Property textFooterLeft() As GrapeCity.ActiveReports.SectionReportModel.TextBox
        Get
            Return Me.txtフッタ左
        End Get
        Set(ByVal value As GrapeCity.ActiveReports.SectionReportModel.TextBox)
            Me.txtフッタ左 = value
        End Set
    End Property
    Public Property textFooterRight() As GrapeCity.ActiveReports.SectionReportModel.TextBox
        Get
            Return Me.txtフッタ右
        End Get
        Set(ByVal value As GrapeCity.ActiveReports.SectionReportModel.TextBox)
            Me.txtフッタ右 = value
        End Set
    End Property
End Class
