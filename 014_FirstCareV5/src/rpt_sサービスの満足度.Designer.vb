<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class rpt_sサービスの満足度
    Inherits GrapeCity.ActiveReports.SectionReport

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'ActiveReport のデザイナーで必要
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    'メモ: 以下のプロシージャは ActiveReport のデザイナーで必要です。
    'ActiveReport のデザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rpt_sサービスの満足度))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtサービスの満足度 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtT考察 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt考察 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblサービスの満足度_1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblサービスの満足度_2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblサービスの満足度_3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.txtサービスの満足度, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtT考察, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt考察, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblサービスの満足度_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblサービスの満足度_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblサービスの満足度_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtサービスの満足度, Me.txtT考察, Me.TextBox6, Me.txt考察, Me.TextBox1, Me.lblサービスの満足度_1, Me.lblサービスの満足度_2, Me.lblサービスの満足度_3})
        Me.Detail.Height = 0.6692914!
        Me.Detail.Name = "Detail"
        '
        'txtサービスの満足度
        '
        Me.txtサービスの満足度.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtサービスの満足度.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtサービスの満足度.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtサービスの満足度.CanGrow = False
        Me.txtサービスの満足度.Height = 0.472441!
        Me.txtサービスの満足度.Left = 0.01968504!
        Me.txtサービスの満足度.Name = "txtサービスの満足度"
        Me.txtサービスの満足度.Style = "background-color: #D4D4D4; font-size: 9pt; text-align: left; vertical-align: top; dd" &
    "o-char-set: 1"
        Me.txtサービスの満足度.Text = "　サービスの満足度" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　（種類・回数・内容）"
        Me.txtサービスの満足度.Top = 0.1771654!
        Me.txtサービスの満足度.Width = 1.968504!
        '
        'txtT考察
        '
        Me.txtT考察.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtT考察.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtT考察.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtT考察.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtT考察.CanGrow = False
        Me.txtT考察.Height = 0.472441!
        Me.txtT考察.Left = 1.988189!
        Me.txtT考察.LineSpacing = 3.0!
        Me.txtT考察.Name = "txtT考察"
        Me.txtT考察.Style = "background-color: #D4D4D4; font-size: 9pt; text-align: center; vertical-align: mid" &
    "dle; ddo-char-set: 1; ddo-font-vertical: none"
        Me.txtT考察.Text = "考" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "察"
        Me.txtT考察.Top = 0.1771654!
        Me.txtT考察.Width = 0.3149606!
        '
        'TextBox6
        '
        Me.TextBox6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.CanGrow = False
        Me.TextBox6.Height = 0.1574803!
        Me.TextBox6.Left = 1.988189!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Style = "font-size: 8pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.TextBox6.Text = "　1.ほぼ満足　　　　2.一部変更・改善希望　　　　3.どちらでもない・無関心" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.TextBox6.Top = 0.01968504!
        Me.TextBox6.Width = 5.03937!
        '
        'txt考察
        '
        Me.txt考察.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt考察.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt考察.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt考察.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt考察.Height = 0.472441!
        Me.txt考察.Left = 2.30315!
        Me.txt考察.Name = "txt考察"
        Me.txt考察.Style = "font-size: 8.2pt; text-align: left; ddo-char-set: 1"
        Me.txt考察.Text = Nothing
        Me.txt考察.Top = 0.1771654!
        Me.txt考察.Width = 4.72441!
        '
        'TextBox1
        '
        Me.TextBox1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.CanGrow = False
        Me.TextBox1.Height = 0.1574803!
        Me.TextBox1.Left = 0.01968503!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "background-color: #D4D4D4; font-size: 9pt; text-align: left; vertical-align: middl" &
    "e; ddo-char-set: 1"
        Me.TextBox1.Text = Nothing
        Me.TextBox1.Top = 0.01968504!
        Me.TextBox1.Width = 1.968504!
        '
        'lblサービスの満足度_1
        '
        Me.lblサービスの満足度_1.Height = 0.1574803!
        Me.lblサービスの満足度_1.HyperLink = Nothing
        Me.lblサービスの満足度_1.Left = 2.070866!
        Me.lblサービスの満足度_1.Name = "lblサービスの満足度_1"
        Me.lblサービスの満足度_1.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lblサービスの満足度_1.Text = "○"
        Me.lblサービスの満足度_1.Top = 0.01968504!
        Me.lblサービスの満足度_1.Width = 0.1574803!
        '
        'lblサービスの満足度_2
        '
        Me.lblサービスの満足度_2.Height = 0.1574803!
        Me.lblサービスの満足度_2.HyperLink = Nothing
        Me.lblサービスの満足度_2.Left = 3.060236!
        Me.lblサービスの満足度_2.Name = "lblサービスの満足度_2"
        Me.lblサービスの満足度_2.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lblサービスの満足度_2.Text = "○"
        Me.lblサービスの満足度_2.Top = 0.01968504!
        Me.lblサービスの満足度_2.Width = 0.1574803!
        '
        'lblサービスの満足度_3
        '
        Me.lblサービスの満足度_3.Height = 0.1574803!
        Me.lblサービスの満足度_3.HyperLink = Nothing
        Me.lblサービスの満足度_3.Left = 4.612205!
        Me.lblサービスの満足度_3.Name = "lblサービスの満足度_3"
        Me.lblサービスの満足度_3.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lblサービスの満足度_3.Text = "○"
        Me.lblサービスの満足度_3.Top = 0.01968504!
        Me.lblサービスの満足度_3.Width = 0.1574803!
        '
        'rpt_sサービスの満足度
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.047244!
        Me.Sections.Add(Me.Detail)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt" &
                    "; color: Black; font-family: ""ＭＳ ゴシック""; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtサービスの満足度, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtT考察, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt考察, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblサービスの満足度_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblサービスの満足度_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblサービスの満足度_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents txtサービスの満足度 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtT考察 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt考察 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblサービスの満足度_1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblサービスの満足度_2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblサービスの満足度_3 As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
