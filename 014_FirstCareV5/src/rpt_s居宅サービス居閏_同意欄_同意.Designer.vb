<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class rpt_s居宅サービス居閏_同意欄_同意
    Inherits GrapeCity.ActiveReports.SectionReport

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'メモ: 以下のプロシージャは GrapeCity ActiveReports デザイナで必要です。
    'GrapeCity ActiveReports デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rpt_s居宅サービス居閏_同意欄_同意))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.s_同意文書_S1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.txt同意文書_T1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt同意文書_T2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt同意文書_T3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt同意文書_T4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt同意文書_T5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape7 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        CType(Me.txt同意文書_T1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt同意文書_T2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt同意文書_T3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt同意文書_T4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt同意文書_T5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanGrow = False
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.s_同意文書_S1, Me.txt同意文書_T1, Me.txt同意文書_T2, Me.txt同意文書_T3, Me.txt同意文書_T4, Me.txt同意文書_T5, Me.Shape1, Me.Shape7, Me.Shape2, Me.Shape3, Me.Shape4})
        Me.Detail.Height = 0.3937008!
        Me.Detail.Name = "Detail"
        '
        's_同意文書_S1
        '
        Me.s_同意文書_S1.Height = 0.3740157!
        Me.s_同意文書_S1.Left = 0.01023865!
        Me.s_同意文書_S1.LineWeight = 0!
        Me.s_同意文書_S1.Name = "s_同意文書_S1"
        Me.s_同意文書_S1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.s_同意文書_S1.Top = 0.0102363!
        Me.s_同意文書_S1.Width = 9.960631!
        '
        'txt同意文書_T1
        '
        Me.txt同意文書_T1.CanGrow = False
        Me.txt同意文書_T1.Height = 0.2952756!
        Me.txt同意文書_T1.Left = 0.04960877!
        Me.txt同意文書_T1.Name = "txt同意文書_T1"
        Me.txt同意文書_T1.Style = "font-size: 9.75pt; ddo-char-set: 1"
        Me.txt同意文書_T1.Text = "上記の内容について交付及び説明を受け同意" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "いたします。"
        Me.txt同意文書_T1.Top = 0.04960672!
        Me.txt同意文書_T1.Width = 3.228346!
        '
        'txt同意文書_T2
        '
        Me.txt同意文書_T2.CanGrow = False
        Me.txt同意文書_T2.Height = 0.2952757!
        Me.txt同意文書_T2.Left = 3.277957!
        Me.txt同意文書_T2.Name = "txt同意文書_T2"
        Me.txt同意文書_T2.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.txt同意文書_T2.Style = "text-align: center; vertical-align: middle"
        Me.txt同意文書_T2.Text = "説明・同意日"
        Me.txt同意文書_T2.Top = 0.0496063!
        Me.txt同意文書_T2.Width = 0.9842521!
        '
        'txt同意文書_T3
        '
        Me.txt同意文書_T3.CanGrow = False
        Me.txt同意文書_T3.Height = 0.2952757!
        Me.txt同意文書_T3.Left = 4.262209!
        Me.txt同意文書_T3.Name = "txt同意文書_T3"
        Me.txt同意文書_T3.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.txt同意文書_T3.Style = "text-align: right; vertical-align: middle"
        Me.txt同意文書_T3.Text = "　　　　　年　　月　　日"
        Me.txt同意文書_T3.Top = 0.0496063!
        Me.txt同意文書_T3.Width = 1.771654!
        '
        'txt同意文書_T4
        '
        Me.txt同意文書_T4.CanGrow = False
        Me.txt同意文書_T4.Height = 0.2952757!
        Me.txt同意文書_T4.Left = 6.03386!
        Me.txt同意文書_T4.Name = "txt同意文書_T4"
        Me.txt同意文書_T4.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.txt同意文書_T4.Style = "text-align: center; vertical-align: middle"
        Me.txt同意文書_T4.Text = "利用者署名・捺印"
        Me.txt同意文書_T4.Top = 0.0496063!
        Me.txt同意文書_T4.Width = 1.259843!
        '
        'txt同意文書_T5
        '
        Me.txt同意文書_T5.CanGrow = False
        Me.txt同意文書_T5.Height = 0.2952757!
        Me.txt同意文書_T5.Left = 7.293701!
        Me.txt同意文書_T5.Name = "txt同意文書_T5"
        Me.txt同意文書_T5.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.txt同意文書_T5.Style = "text-align: right; vertical-align: middle"
        Me.txt同意文書_T5.Text = "印"
        Me.txt同意文書_T5.Top = 0.0496063!
        Me.txt同意文書_T5.Width = 2.637795!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.2952756!
        Me.Shape1.Left = 0.04960632!
        Me.Shape1.LineWeight = 0!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Top = 0.0496063!
        Me.Shape1.Width = 3.228347!
        '
        'Shape7
        '
        Me.Shape7.Height = 0.2952756!
        Me.Shape7.Left = 3.277953!
        Me.Shape7.LineWeight = 0!
        Me.Shape7.Name = "Shape7"
        Me.Shape7.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape7.Top = 0.0496063!
        Me.Shape7.Width = 0.984252!
        '
        'Shape2
        '
        Me.Shape2.Height = 0.2952756!
        Me.Shape2.Left = 4.262205!
        Me.Shape2.LineWeight = 0!
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape2.Top = 0.0496063!
        Me.Shape2.Width = 1.771654!
        '
        'Shape3
        '
        Me.Shape3.Height = 0.2952756!
        Me.Shape3.Left = 6.033859!
        Me.Shape3.LineWeight = 0!
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape3.Top = 0.0496063!
        Me.Shape3.Width = 1.259842!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.2952756!
        Me.Shape4.Left = 7.293701!
        Me.Shape4.LineWeight = 0!
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape4.Top = 0.0496063!
        Me.Shape4.Width = 2.637795!
        '
        'rpt_s居宅サービス居閏_同意欄_同意
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0!
        Me.PageSettings.Margins.Left = 0!
        Me.PageSettings.Margins.Right = 0!
        Me.PageSettings.Margins.Top = 0!
        Me.PageSettings.PaperHeight = 11!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 9.979134!
        Me.Sections.Add(Me.Detail)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 1" &
            "0pt; color: Black; font-family: ""ＭＳ ゴシック""; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txt同意文書_T1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt同意文書_T2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt同意文書_T3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt同意文書_T4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt同意文書_T5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents s_同意文書_S1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents txt同意文書_T1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt同意文書_T2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt同意文書_T3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt同意文書_T4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt同意文書_T5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape7 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
End Class
