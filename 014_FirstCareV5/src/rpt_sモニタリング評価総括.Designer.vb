<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rpt_sモニタリング評価総括
    Inherits GrapeCity.ActiveReports.SectionReport

    'Component は ActiveReport デザイナで必要です。
    'ActiveReport デザイナを使用して変更します。  
    'コード エディタを使用して変更しないでください。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)

    End Sub
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    'メモ: 以下のプロシージャは ActiveReport デザイナで必要です。
    'ActiveReport デザイナを使用して変更することができます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rpt_sモニタリング評価総括))
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtT考察 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtプラン変更の必要性 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt新しいニーズ変化状況 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt考察 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblプラン変更の必要性_1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblプラン変更の必要性_2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl再アセスメントの必要性_1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl再アセスメントの必要性_2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl連絡調整の必要性_1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl連絡調整の必要性_2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        CType(Me.txtT考察, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtプラン変更の必要性, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt新しいニーズ変化状況, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt考察, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblプラン変更の必要性_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblプラン変更の必要性_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl再アセスメントの必要性_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl再アセスメントの必要性_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl連絡調整の必要性_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl連絡調整の必要性_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtT考察, Me.txtプラン変更の必要性, Me.TextBox2, Me.txt新しいニーズ変化状況, Me.TextBox3, Me.TextBox4, Me.TextBox5, Me.TextBox6, Me.txt考察, Me.lblプラン変更の必要性_1, Me.lblプラン変更の必要性_2, Me.lbl再アセスメントの必要性_1, Me.lbl再アセスメントの必要性_2, Me.lbl連絡調整の必要性_1, Me.lbl連絡調整の必要性_2})
        Me.Detail.Height = 0.8267716!
        Me.Detail.Name = "Detail"
        '
        'txtT考察
        '
        Me.txtT考察.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtT考察.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtT考察.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtT考察.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtT考察.CanGrow = False
        Me.txtT考察.Height = 0.472441!
        Me.txtT考察.Left = 0.01968503!
        Me.txtT考察.LineSpacing = 3.0!
        Me.txtT考察.Name = "txtT考察"
        Me.txtT考察.Style = "background-color: #D4D4D4; font-size: 9pt; text-align: center; vertical-align: mid" &
    "dle; ddo-char-set: 1; ddo-font-vertical: none"
        Me.txtT考察.Text = "考" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "察"
        Me.txtT考察.Top = 0.3346457!
        Me.txtT考察.Width = 0.3149606!
        '
        'txtプラン変更の必要性
        '
        Me.txtプラン変更の必要性.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtプラン変更の必要性.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtプラン変更の必要性.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtプラン変更の必要性.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtプラン変更の必要性.CanGrow = False
        Me.txtプラン変更の必要性.Height = 0.1574803!
        Me.txtプラン変更の必要性.Left = 0.01968503!
        Me.txtプラン変更の必要性.Name = "txtプラン変更の必要性"
        Me.txtプラン変更の必要性.Style = "font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.txtプラン変更の必要性.Text = "プラン変更の必要性"
        Me.txtプラン変更の必要性.Top = 0.1771654!
        Me.txtプラン変更の必要性.Width = 1.220472!
        '
        'TextBox2
        '
        Me.TextBox2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox2.CanGrow = False
        Me.TextBox2.Height = 0.1574803!
        Me.TextBox2.Left = 0.01968504!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Style = "background-color: #D4D4D4; font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.TextBox2.Text = "サービス実施状況と満足度"
        Me.TextBox2.Top = 0.01968504!
        Me.TextBox2.Width = 7.007875!
        '
        'txt新しいニーズ変化状況
        '
        Me.txt新しいニーズ変化状況.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt新しいニーズ変化状況.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt新しいニーズ変化状況.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt新しいニーズ変化状況.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt新しいニーズ変化状況.CanGrow = False
        Me.txt新しいニーズ変化状況.Height = 0.1574803!
        Me.txt新しいニーズ変化状況.Left = 1.240158!
        Me.txt新しいニーズ変化状況.Name = "txt新しいニーズ変化状況"
        Me.txt新しいニーズ変化状況.Style = "font-size: 7.5pt; text-align: left; vertical-align: middle; ddo-char-set: 1"
        Me.txt新しいニーズ変化状況.Text = "1.なし　2.有り"
        Me.txt新しいニーズ変化状況.Top = 0.1771654!
        Me.txt新しいニーズ変化状況.Width = 1.062992!
        '
        'TextBox3
        '
        Me.TextBox3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.CanGrow = False
        Me.TextBox3.Height = 0.1574803!
        Me.TextBox3.Left = 2.30315!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Style = "font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.TextBox3.Text = "再アセスメントの必要性"
        Me.TextBox3.Top = 0.1771654!
        Me.TextBox3.Width = 1.535433!
        '
        'TextBox4
        '
        Me.TextBox4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.CanGrow = False
        Me.TextBox4.Height = 0.1574803!
        Me.TextBox4.Left = 3.838583!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Style = "font-size: 7.5pt; text-align: left; vertical-align: middle; ddo-char-set: 1"
        Me.TextBox4.Text = "1.なし　2.有り"
        Me.TextBox4.Top = 0.1771654!
        Me.TextBox4.Width = 1.023622!
        '
        'TextBox5
        '
        Me.TextBox5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.CanGrow = False
        Me.TextBox5.Height = 0.1574803!
        Me.TextBox5.Left = 4.862205!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Style = "font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.TextBox5.Text = "連絡調整の必要性"
        Me.TextBox5.Top = 0.1771654!
        Me.TextBox5.Width = 1.141732!
        '
        'TextBox6
        '
        Me.TextBox6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.CanGrow = False
        Me.TextBox6.Height = 0.1574803!
        Me.TextBox6.Left = 6.003937!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Style = "font-size: 7.5pt; text-align: left; vertical-align: middle; ddo-char-set: 1"
        Me.TextBox6.Text = "1.なし　2.有り"
        Me.TextBox6.Top = 0.1771654!
        Me.TextBox6.Width = 1.023622!
        '
        'txt考察
        '
        Me.txt考察.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt考察.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt考察.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt考察.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt考察.Height = 0.472441!
        Me.txt考察.Left = 0.3346457!
        Me.txt考察.Name = "txt考察"
        Me.txt考察.Style = "font-size: 8.2pt; text-align: left; ddo-char-set: 1"
        Me.txt考察.Text = Nothing
        Me.txt考察.Top = 0.3346457!
        Me.txt考察.Width = 6.692914!
        '
        'lblプラン変更の必要性_1
        '
        Me.lblプラン変更の必要性_1.Height = 0.1574803!
        Me.lblプラン変更の必要性_1.HyperLink = Nothing
        Me.lblプラン変更の必要性_1.Left = 1.209449!
        Me.lblプラン変更の必要性_1.Name = "lblプラン変更の必要性_1"
        Me.lblプラン変更の必要性_1.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lblプラン変更の必要性_1.Text = "○"
        Me.lblプラン変更の必要性_1.Top = 0.1771654!
        Me.lblプラン変更の必要性_1.Width = 0.1574803!
        '
        'lblプラン変更の必要性_2
        '
        Me.lblプラン変更の必要性_2.Height = 0.1574803!
        Me.lblプラン変更の必要性_2.HyperLink = Nothing
        Me.lblプラン変更の必要性_2.Left = 1.636614!
        Me.lblプラン変更の必要性_2.Name = "lblプラン変更の必要性_2"
        Me.lblプラン変更の必要性_2.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lblプラン変更の必要性_2.Text = "○"
        Me.lblプラン変更の必要性_2.Top = 0.1771654!
        Me.lblプラン変更の必要性_2.Width = 0.1574803!
        '
        'lbl再アセスメントの必要性_1
        '
        Me.lbl再アセスメントの必要性_1.Height = 0.1574803!
        Me.lbl再アセスメントの必要性_1.HyperLink = Nothing
        Me.lbl再アセスメントの必要性_1.Left = 3.807874!
        Me.lbl再アセスメントの必要性_1.Name = "lbl再アセスメントの必要性_1"
        Me.lbl再アセスメントの必要性_1.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl再アセスメントの必要性_1.Text = "○"
        Me.lbl再アセスメントの必要性_1.Top = 0.1771654!
        Me.lbl再アセスメントの必要性_1.Width = 0.1574803!
        '
        'lbl再アセスメントの必要性_2
        '
        Me.lbl再アセスメントの必要性_2.Height = 0.1574803!
        Me.lbl再アセスメントの必要性_2.HyperLink = Nothing
        Me.lbl再アセスメントの必要性_2.Left = 4.234252!
        Me.lbl再アセスメントの必要性_2.Name = "lbl再アセスメントの必要性_2"
        Me.lbl再アセスメントの必要性_2.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl再アセスメントの必要性_2.Text = "○"
        Me.lbl再アセスメントの必要性_2.Top = 0.1771654!
        Me.lbl再アセスメントの必要性_2.Width = 0.1574803!
        '
        'lbl連絡調整の必要性_1
        '
        Me.lbl連絡調整の必要性_1.Height = 0.1574803!
        Me.lbl連絡調整の必要性_1.HyperLink = Nothing
        Me.lbl連絡調整の必要性_1.Left = 5.962993!
        Me.lbl連絡調整の必要性_1.Name = "lbl連絡調整の必要性_1"
        Me.lbl連絡調整の必要性_1.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl連絡調整の必要性_1.Text = "○"
        Me.lbl連絡調整の必要性_1.Top = 0.1771654!
        Me.lbl連絡調整の必要性_1.Width = 0.1574803!
        '
        'lbl連絡調整の必要性_2
        '
        Me.lbl連絡調整の必要性_2.Height = 0.1574803!
        Me.lbl連絡調整の必要性_2.HyperLink = Nothing
        Me.lbl連絡調整の必要性_2.Left = 6.379528!
        Me.lbl連絡調整の必要性_2.Name = "lbl連絡調整の必要性_2"
        Me.lbl連絡調整の必要性_2.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl連絡調整の必要性_2.Text = "○"
        Me.lbl連絡調整の必要性_2.Top = 0.1771654!
        Me.lbl連絡調整の必要性_2.Width = 0.1574803!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'rpt_sモニタリング評価総括
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.047245!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: B" &
            "lack; font-family: ""ＭＳ ゴシック""; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtT考察, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtプラン変更の必要性, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt新しいニーズ変化状況, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt考察, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblプラン変更の必要性_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblプラン変更の必要性_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl再アセスメントの必要性_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl再アセスメントの必要性_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl連絡調整の必要性_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl連絡調整の必要性_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents txtT考察 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtプラン変更の必要性 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt新しいニーズ変化状況 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt考察 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblプラン変更の必要性_1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblプラン変更の必要性_2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl再アセスメントの必要性_1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl再アセスメントの必要性_2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl連絡調整の必要性_1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl連絡調整の必要性_2 As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
