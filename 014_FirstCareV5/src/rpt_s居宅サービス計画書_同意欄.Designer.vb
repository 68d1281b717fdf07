<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rpt_s居宅サービス計画書_同意欄
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'メモ: 以下のプロシージャは ActiveReports デザイナで必要です。
    'デザイナを使用して変更できます。  
    ' コード エディタを使って変更しないでください。
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rpt_s居宅サービス計画書_同意欄))
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.txt同意文書 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        Me.Shape6 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape7 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape9 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape10 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        CType(Me.txt同意文書, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape2, Me.txt同意文書, Me.TextBox8, Me.TextBox9, Me.TextBox10, Me.TextBox11, Me.TextBox12, Me.TextBox13, Me.TextBox17, Me.TextBox18, Me.TextBox19, Me.TextBox14, Me.TextBox15, Me.TextBox16, Me.TextBox2, Me.Shape1, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape6, Me.Shape7, Me.Shape8, Me.Shape9, Me.Shape10, Me.Shape11})
        Me.Detail.Height = 0.7106299!
        Me.Detail.Name = "Detail"
        '
        'Shape2
        '
        Me.Shape2.Height = 0.6889764!
        Me.Shape2.Left = 0.007873982!
        Me.Shape2.LineWeight = 0!
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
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
        Me.txt同意文書.Width = 2.952756!
        '
        'TextBox8
        '
        Me.TextBox8.CanGrow = False
        Me.TextBox8.Height = 0.1968504!
        Me.TextBox8.Left = 3.0!
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.TextBox8.Text = "交付日"
        Me.TextBox8.Top = 0.0472441!
        Me.TextBox8.Width = 1.259843!
        '
        'TextBox9
        '
        Me.TextBox9.CanGrow = False
        Me.TextBox9.Height = 0.1968504!
        Me.TextBox9.Left = 3.0!
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.TextBox9.Text = "交付者署名・捺印"
        Me.TextBox9.Top = 0.2440944!
        Me.TextBox9.Width = 1.259842!
        '
        'TextBox10
        '
        Me.TextBox10.CanGrow = False
        Me.TextBox10.Height = 0.1968504!
        Me.TextBox10.Left = 3.0!
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.TextBox10.Text = Nothing
        Me.TextBox10.Top = 0.4409457!
        Me.TextBox10.Width = 1.259842!
        '
        'TextBox11
        '
        Me.TextBox11.CanGrow = False
        Me.TextBox11.Height = 0.1968504!
        Me.TextBox11.Left = 4.259843!
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.TextBox11.Style = "text-align: right"
        Me.TextBox11.Text = "　　　　　　年　　月　　日"
        Me.TextBox11.Top = 0.0472441!
        Me.TextBox11.Width = 2.047244!
        '
        'TextBox12
        '
        Me.TextBox12.CanGrow = False
        Me.TextBox12.Height = 0.1968504!
        Me.TextBox12.Left = 4.259843!
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.TextBox12.Style = "text-align: right"
        Me.TextBox12.Top = 0.2440973!
        Me.TextBox12.Width = 2.047244!
        '
        'TextBox13
        '
        Me.TextBox13.CanGrow = False
        Me.TextBox13.Height = 0.1968504!
        Me.TextBox13.Left = 4.259842!
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.TextBox13.Style = "text-align: right"
        Me.TextBox13.Text = "印"
        Me.TextBox13.Top = 0.4429134!
        Me.TextBox13.Width = 2.047244!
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
        Me.TextBox16.Style = "text-align: right"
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
        Me.Shape1.LineWeight = 0!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape1.Top = 0.0472441!
        Me.Shape1.Width = 2.952756!
        '
        'Shape3
        '
        Me.Shape3.Height = 0.1968504!
        Me.Shape3.Left = 3.0!
        Me.Shape3.LineWeight = 0!
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape3.Top = 0.0472441!
        Me.Shape3.Width = 1.259843!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.1968504!
        Me.Shape4.Left = 4.259843!
        Me.Shape4.LineWeight = 0!
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape4.Top = 0.0472441!
        Me.Shape4.Width = 2.047244!
        '
        'Shape5
        '
        Me.Shape5.Height = 0.1968504!
        Me.Shape5.Left = 6.346457!
        Me.Shape5.LineWeight = 0!
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape5.Top = 0.0472441!
        Me.Shape5.Width = 1.259843!
        '
        'Shape6
        '
        Me.Shape6.Height = 0.6102362!
        Me.Shape6.Left = 6.307087!
        Me.Shape6.LineWeight = 0!
        Me.Shape6.Name = "Shape6"
        Me.Shape6.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape6.Top = 0.0472441!
        Me.Shape6.Width = 0.03937008!
        '
        'Shape7
        '
        Me.Shape7.Height = 0.1968504!
        Me.Shape7.Left = 7.6063!
        Me.Shape7.LineWeight = 0!
        Me.Shape7.Name = "Shape7"
        Me.Shape7.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape7.Top = 0.0472441!
        Me.Shape7.Width = 2.322834!
        '
        'Shape8
        '
        Me.Shape8.Height = 0.4133858!
        Me.Shape8.Left = 3.0!
        Me.Shape8.LineWeight = 0!
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape8.Top = 0.2440945!
        Me.Shape8.Width = 1.259843!
        '
        'Shape9
        '
        Me.Shape9.Height = 0.4133858!
        Me.Shape9.Left = 4.259843!
        Me.Shape9.LineWeight = 0!
        Me.Shape9.Name = "Shape9"
        Me.Shape9.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape9.Top = 0.2440945!
        Me.Shape9.Width = 2.047244!
        '
        'Shape10
        '
        Me.Shape10.Height = 0.4133858!
        Me.Shape10.Left = 6.346457!
        Me.Shape10.LineWeight = 0!
        Me.Shape10.Name = "Shape10"
        Me.Shape10.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape10.Top = 0.2440945!
        Me.Shape10.Width = 1.259843!
        '
        'Shape11
        '
        Me.Shape11.Height = 0.4133858!
        Me.Shape11.Left = 7.6063!
        Me.Shape11.LineWeight = 0!
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape11.Top = 0.2440945!
        Me.Shape11.Width = 2.322835!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'rpt_s居宅サービス計画書_同意欄
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0!
        Me.PageSettings.Margins.Left = 0!
        Me.PageSettings.Margins.Right = 0!
        Me.PageSettings.Margins.Top = 0!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 9.979168!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; c" &
            "olor: Black; font-family: ""ＭＳ ゴシック""; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txt同意文書, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).EndInit()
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
    Private WithEvents TextBox8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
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
    Private WithEvents Shape6 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape7 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape9 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape10 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape
End Class
