<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rpt_s居宅サービス計画書_同意欄_同意のみ
    Inherits GrapeCity.ActiveReports.SectionReport

    'レポート オーバーライドは、コンポーネント一覧をクリーンアップするために dispose メソッドを破棄します。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'GrapeCity.ActiveReports デザイナで必要です。
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    'メモ: 以下のプロシージャは、GrapeCity.ActiveReports デザイナで必要です。
    'GrapeCity.ActiveReports デザイナを使用して変更できます。
    'コード エディタを使用して変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rpt_s居宅サービス計画書_同意欄_同意のみ))
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.txt同意文書 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox19 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape7 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        CType(Me.txt同意文書, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape2, Me.txt同意文書, Me.TextBox17, Me.TextBox18, Me.TextBox19, Me.TextBox14, Me.TextBox15, Me.TextBox16, Me.TextBox2, Me.Shape1, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape7, Me.Shape8})
        Me.Detail.Height = 0.7106299!
        Me.Detail.Name = "Detail"
        '
        'Shape2
        '
        Me.Shape2.Height = 0.6889764!
        Me.Shape2.Left = 0.007873982!
        Me.Shape2.LineWeight = 0.0!
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape2.Top = 0.007873565!
        Me.Shape2.Width = 9.960629!
        '
        'txt同意文書
        '
        Me.txt同意文書.CanGrow = False
        Me.txt同意文書.Height = 0.5905511!
        Me.txt同意文書.Left = 0.0472441!
        Me.txt同意文書.Name = "txt同意文書"
        Me.txt同意文書.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.txt同意文書.Style = "vertical-align: middle"
        Me.txt同意文書.Text = "上記の内容について交付および説明を受け" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "同意いたします。"
        Me.txt同意文書.Top = 0.0472441!
        Me.txt同意文書.Width = 6.259843!
        '
        'TextBox17
        '
        Me.TextBox17.CanGrow = False
        Me.TextBox17.Height = 0.1968504!
        Me.TextBox17.Left = 6.346459!
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.TextBox17.Text = "説明・同意日"
        Me.TextBox17.Top = 0.04724362!
        Me.TextBox17.Width = 1.259842!
        '
        'TextBox18
        '
        Me.TextBox18.CanGrow = False
        Me.TextBox18.Height = 0.1968504!
        Me.TextBox18.Left = 6.346459!
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.TextBox18.Text = "利用者署名・捺印"
        Me.TextBox18.Top = 0.2440944!
        Me.TextBox18.Width = 1.259842!
        '
        'TextBox19
        '
        Me.TextBox19.CanGrow = False
        Me.TextBox19.Height = 0.1968504!
        Me.TextBox19.Left = 6.346457!
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.TextBox19.Text = "代筆者名・続柄"
        Me.TextBox19.Top = 0.4429134!
        Me.TextBox19.Width = 1.259842!
        '
        'TextBox14
        '
        Me.TextBox14.CanGrow = False
        Me.TextBox14.Height = 0.1968504!
        Me.TextBox14.Left = 7.606299!
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.TextBox14.Style = "text-align: left"
        Me.TextBox14.Text = " 　　　　　　　年　　月　　日"
        Me.TextBox14.Top = 0.0472441!
        Me.TextBox14.Width = 2.322834!
        '
        'TextBox15
        '
        Me.TextBox15.CanGrow = False
        Me.TextBox15.Height = 0.1968504!
        Me.TextBox15.Left = 7.606299!
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.TextBox15.Style = "text-align: right"
        Me.TextBox15.Text = "印"
        Me.TextBox15.Top = 0.2440973!
        Me.TextBox15.Width = 2.322834!
        '
        'TextBox16
        '
        Me.TextBox16.CanGrow = False
        Me.TextBox16.Height = 0.1968504!
        Me.TextBox16.Left = 7.606299!
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.TextBox16.Style = "text-align: right; vertical-align: top"
        Me.TextBox16.Text = "（　　　）"
        Me.TextBox16.Top = 0.4429134!
        Me.TextBox16.Width = 2.322834!
        '
        'TextBox2
        '
        Me.TextBox2.CanGrow = False
        Me.TextBox2.Height = 0.5905516!
        Me.TextBox2.Left = 6.307091!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.TextBox2.Text = Nothing
        Me.TextBox2.Top = 0.0472441!
        Me.TextBox2.Width = 0.03936982!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.6102362!
        Me.Shape1.Left = 0.04724407!
        Me.Shape1.LineWeight = 0.0!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Top = 0.0472441!
        Me.Shape1.Width = 6.259842!
        '
        'Shape3
        '
        Me.Shape3.Height = 0.6102362!
        Me.Shape3.Left = 6.307087!
        Me.Shape3.LineWeight = 0.0!
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape3.Top = 0.0472441!
        Me.Shape3.Width = 0.03937008!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.1968504!
        Me.Shape4.Left = 6.346457!
        Me.Shape4.LineWeight = 0.0!
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape4.Top = 0.0472441!
        Me.Shape4.Width = 1.259843!
        '
        'Shape5
        '
        Me.Shape5.Height = 0.4133858!
        Me.Shape5.Left = 6.346457!
        Me.Shape5.LineWeight = 0.0!
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape5.Top = 0.2440945!
        Me.Shape5.Width = 1.259843!
        '
        'Shape7
        '
        Me.Shape7.Height = 0.1968504!
        Me.Shape7.Left = 7.6063!
        Me.Shape7.LineWeight = 0.0!
        Me.Shape7.Name = "Shape7"
        Me.Shape7.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape7.Top = 0.0472441!
        Me.Shape7.Width = 2.322834!
        '
        'Shape8
        '
        Me.Shape8.Height = 0.4133858!
        Me.Shape8.Left = 7.6063!
        Me.Shape8.LineWeight = 0.0!
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape8.Top = 0.2440945!
        Me.Shape8.Width = 2.322835!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'rpt_s居宅サービス計画書_同意欄_同意のみ
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 9.979168!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color" &
                    ": Black; font-family: ""ＭＳ ゴシック""; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txt同意文書, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents txt同意文書 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape7 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
End Class
