''' <summary>
''' Prints a table of service evaluation items, one Detail row per element of the array given to the
''' constructor, under a group header that starts on a new page and repeats on each page. Each row
''' shows the item, two implementation choices, person and family satisfaction choices in stacked
''' halves, and remarks, with circle labels bound to p_ fields drawn over the choice text.
''' Detail_Format counts rows, and Detail_BeforePrint then stretches every box to the remarks box
''' height so the row's borders stay aligned.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class rpt_sサービス実施状況
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Row counter, starting at 0 and raised by one in Detail_Format for each detail row formatted.
    ''' </summary>
    Private 現在行 As Integer = 0

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If (disposing) Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the ActiveReports Designer
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rpt_sサービス実施状況))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtサービス評価項目 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt実施状況 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt本人 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt家族 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt本人満足度 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt家族満足度 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt備考 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupHeader = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHサービス評価項目 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH実施状況 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH満足度 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH備考 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupFooter = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.lbl実施状況_1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl実施状況_2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl本人満足度_1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl本人満足度_2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl本人満足度_3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl家族満足度_1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl家族満足度_2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl家族満足度_3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.txtサービス評価項目, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt実施状況, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt本人, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt家族, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt本人満足度, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt家族満足度, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt備考, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHサービス評価項目, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH実施状況, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH満足度, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH備考, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl実施状況_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl実施状況_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl本人満足度_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl本人満足度_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl本人満足度_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl家族満足度_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl家族満足度_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl家族満足度_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtサービス評価項目, Me.txt実施状況, Me.txt本人, Me.txt家族, Me.txt本人満足度, Me.txt家族満足度, Me.txt備考, Me.lbl実施状況_1, Me.lbl実施状況_2, Me.lbl本人満足度_3, Me.lbl本人満足度_2, Me.lbl本人満足度_1, Me.lbl家族満足度_2, Me.lbl家族満足度_1, Me.lbl家族満足度_3})
        Me.Detail.Height = 0.3149606!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'txtサービス評価項目
        '
        Me.txtサービス評価項目.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtサービス評価項目.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtサービス評価項目.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtサービス評価項目.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtサービス評価項目.CanGrow = False
        Me.txtサービス評価項目.DataField = "p_サービス評価項目"
        Me.txtサービス評価項目.Height = 0.3149606!
        Me.txtサービス評価項目.Left = 0.01968504!
        Me.txtサービス評価項目.Name = "txtサービス評価項目"
        Me.txtサービス評価項目.Style = "font-size: 8.2pt; text-align: left; ddo-char-set: 1"
        Me.txtサービス評価項目.Text = Nothing
        Me.txtサービス評価項目.Top = 0.0!
        Me.txtサービス評価項目.Width = 1.181102!
        '
        'txt実施状況
        '
        Me.txt実施状況.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt実施状況.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt実施状況.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt実施状況.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt実施状況.CanGrow = False
        Me.txt実施状況.Height = 0.3149606!
        Me.txt実施状況.Left = 1.200788!
        Me.txt実施状況.LineSpacing = 2.0!
        Me.txt実施状況.Name = "txt実施状況"
        Me.txt実施状況.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.txt実施状況.Style = "font-size: 7.5pt; text-align: left; ddo-char-set: 1"
        Me.txt実施状況.Text = "1.計画通り" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2.計画通りではない"
        Me.txt実施状況.Top = 0.0!
        Me.txt実施状況.Width = 1.181102!
        '
        'txt本人
        '
        Me.txt本人.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt本人.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt本人.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt本人.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt本人.CanGrow = False
        Me.txt本人.Height = 0.1574803!
        Me.txt本人.Left = 2.38189!
        Me.txt本人.Name = "txt本人"
        Me.txt本人.Style = "background-color: #D4D4D4; font-size: 9pt; text-align: center; vertical-align: t" &
    "op; ddo-char-set: 1"
        Me.txt本人.Text = "本人"
        Me.txt本人.Top = 0.0!
        Me.txt本人.Width = 0.472441!
        '
        'txt家族
        '
        Me.txt家族.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt家族.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt家族.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt家族.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt家族.CanGrow = False
        Me.txt家族.Height = 0.1574803!
        Me.txt家族.Left = 2.38189!
        Me.txt家族.Name = "txt家族"
        Me.txt家族.Style = "background-color: #D4D4D4; font-size: 9pt; text-align: center; vertical-align: t" &
    "op; ddo-char-set: 1"
        Me.txt家族.Text = "家族"
        Me.txt家族.Top = 0.1574803!
        Me.txt家族.Width = 0.472441!
        '
        'txt本人満足度
        '
        Me.txt本人満足度.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt本人満足度.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt本人満足度.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt本人満足度.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt本人満足度.CanGrow = False
        Me.txt本人満足度.Height = 0.1574803!
        Me.txt本人満足度.Left = 2.854331!
        Me.txt本人満足度.Name = "txt本人満足度"
        Me.txt本人満足度.Style = "font-size: 7.5pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txt本人満足度.Text = "　1.満足　2.やや不満　3.不満"
        Me.txt本人満足度.Top = 0.0!
        Me.txt本人満足度.Width = 1.653543!
        '
        'txt家族満足度
        '
        Me.txt家族満足度.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt家族満足度.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt家族満足度.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt家族満足度.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt家族満足度.CanGrow = False
        Me.txt家族満足度.Height = 0.1574803!
        Me.txt家族満足度.Left = 2.854331!
        Me.txt家族満足度.Name = "txt家族満足度"
        Me.txt家族満足度.Style = "font-size: 7.5pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txt家族満足度.Text = "　1.満足　2.やや不満　3.不満"
        Me.txt家族満足度.Top = 0.1574803!
        Me.txt家族満足度.Width = 1.653543!
        '
        'txt備考
        '
        Me.txt備考.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt備考.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt備考.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt備考.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt備考.DataField = "p_備考"
        Me.txt備考.Height = 0.3149606!
        Me.txt備考.Left = 4.507874!
        Me.txt備考.Name = "txt備考"
        Me.txt備考.Style = "font-size: 8.2pt; text-align: left; ddo-char-set: 1"
        Me.txt備考.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０"
        Me.txt備考.Top = 0.0!
        Me.txt備考.Width = 2.519686!
        '
        'GroupHeader
        '
        Me.GroupHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox1, Me.txtHサービス評価項目, Me.txtH実施状況, Me.txtH満足度, Me.txtH備考})
        Me.GroupHeader.GroupKeepTogether = GrapeCity.ActiveReports.SectionReportModel.GroupKeepTogether.FirstDetail
        Me.GroupHeader.Height = 0.3346457!
        Me.GroupHeader.Name = "GroupHeader"
        Me.GroupHeader.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.Before
        Me.GroupHeader.RepeatStyle = GrapeCity.ActiveReports.SectionReportModel.RepeatStyle.OnPage
        '
        'TextBox1
        '
        Me.TextBox1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.CanGrow = False
        Me.TextBox1.Height = 0.1574803!
        Me.TextBox1.Left = 0.01968504!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "background-color: #D4D4D4; font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.TextBox1.Text = "サービス実施状況と満足度"
        Me.TextBox1.Top = 0.01968504!
        Me.TextBox1.Width = 7.007875!
        '
        'txtHサービス評価項目
        '
        Me.txtHサービス評価項目.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtHサービス評価項目.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtHサービス評価項目.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtHサービス評価項目.CanGrow = False
        Me.txtHサービス評価項目.Height = 0.1574803!
        Me.txtHサービス評価項目.Left = 0.01968527!
        Me.txtHサービス評価項目.Name = "txtHサービス評価項目"
        Me.txtHサービス評価項目.Style = "background-color: #D4D4D4; font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.txtHサービス評価項目.Text = "サービス評価項目"
        Me.txtHサービス評価項目.Top = 0.1771653!
        Me.txtHサービス評価項目.Width = 1.181102!
        '
        'txtH実施状況
        '
        Me.txtH実施状況.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH実施状況.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH実施状況.CanGrow = False
        Me.txtH実施状況.Height = 0.1574803!
        Me.txtH実施状況.Left = 1.200788!
        Me.txtH実施状況.Name = "txtH実施状況"
        Me.txtH実施状況.Style = "background-color: #D4D4D4; font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.txtH実施状況.Text = "実施状況"
        Me.txtH実施状況.Top = 0.1771654!
        Me.txtH実施状況.Width = 1.181102!
        '
        'txtH満足度
        '
        Me.txtH満足度.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH満足度.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH満足度.CanGrow = False
        Me.txtH満足度.Height = 0.1574803!
        Me.txtH満足度.Left = 2.38189!
        Me.txtH満足度.Name = "txtH満足度"
        Me.txtH満足度.Style = "background-color: #D4D4D4; font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.txtH満足度.Text = "満足度"
        Me.txtH満足度.Top = 0.1771654!
        Me.txtH満足度.Width = 2.125984!
        '
        'txtH備考
        '
        Me.txtH備考.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH備考.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH備考.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH備考.CanGrow = False
        Me.txtH備考.Height = 0.1574803!
        Me.txtH備考.Left = 4.507874!
        Me.txtH備考.Name = "txtH備考"
        Me.txtH備考.Style = "background-color: #D4D4D4; font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.txtH備考.Text = "備考（改善要望など）"
        Me.txtH備考.Top = 0.1771654!
        Me.txtH備考.Width = 2.519686!
        '
        'GroupFooter
        '
        Me.GroupFooter.Height = 0.0!
        Me.GroupFooter.Name = "GroupFooter"
        '
        'lbl実施状況_1
        '
        Me.lbl実施状況_1.DataField = "p_実施状況_1"
        Me.lbl実施状況_1.Height = 0.1574803!
        Me.lbl実施状況_1.HyperLink = Nothing
        Me.lbl実施状況_1.Left = 1.190551!
        Me.lbl実施状況_1.Name = "lbl実施状況_1"
        Me.lbl実施状況_1.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl実施状況_1.Text = "○"
        Me.lbl実施状況_1.Top = -9.313226E-10!
        Me.lbl実施状況_1.Width = 0.1574803!
        '
        'lbl実施状況_2
        '
        Me.lbl実施状況_2.DataField = "p_実施状況_2"
        Me.lbl実施状況_2.Height = 0.1574803!
        Me.lbl実施状況_2.HyperLink = Nothing
        Me.lbl実施状況_2.Left = 1.190551!
        Me.lbl実施状況_2.Name = "lbl実施状況_2"
        Me.lbl実施状況_2.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl実施状況_2.Text = "○"
        Me.lbl実施状況_2.Top = 0.1574803!
        Me.lbl実施状況_2.Width = 0.1574803!
        '
        'lbl本人満足度_1
        '
        Me.lbl本人満足度_1.DataField = "p_本人満足度_1"
        Me.lbl本人満足度_1.Height = 0.1574803!
        Me.lbl本人満足度_1.HyperLink = Nothing
        Me.lbl本人満足度_1.Left = 2.937008!
        Me.lbl本人満足度_1.Name = "lbl本人満足度_1"
        Me.lbl本人満足度_1.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl本人満足度_1.Text = "○"
        Me.lbl本人満足度_1.Top = 0.0!
        Me.lbl本人満足度_1.Width = 0.1574803!
        '
        'lbl本人満足度_2
        '
        Me.lbl本人満足度_2.DataField = "p_本人満足度_2"
        Me.lbl本人満足度_2.Height = 0.1574803!
        Me.lbl本人満足度_2.HyperLink = Nothing
        Me.lbl本人満足度_2.Left = 3.354331!
        Me.lbl本人満足度_2.Name = "lbl本人満足度_2"
        Me.lbl本人満足度_2.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl本人満足度_2.Text = "○"
        Me.lbl本人満足度_2.Top = 0.0!
        Me.lbl本人満足度_2.Width = 0.1574803!
        '
        'lbl本人満足度_3
        '
        Me.lbl本人満足度_3.DataField = "p_本人満足度_3"
        Me.lbl本人満足度_3.Height = 0.1574803!
        Me.lbl本人満足度_3.HyperLink = Nothing
        Me.lbl本人満足度_3.Left = 3.972048!
        Me.lbl本人満足度_3.Name = "lbl本人満足度_3"
        Me.lbl本人満足度_3.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl本人満足度_3.Text = "○"
        Me.lbl本人満足度_3.Top = 0.0!
        Me.lbl本人満足度_3.Width = 0.1574803!
        '
        'lbl家族満足度_1
        '
        Me.lbl家族満足度_1.DataField = "p_家族満足度_1"
        Me.lbl家族満足度_1.Height = 0.1574803!
        Me.lbl家族満足度_1.HyperLink = Nothing
        Me.lbl家族満足度_1.Left = 2.937008!
        Me.lbl家族満足度_1.Name = "lbl家族満足度_1"
        Me.lbl家族満足度_1.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl家族満足度_1.Text = "○"
        Me.lbl家族満足度_1.Top = 0.1574803!
        Me.lbl家族満足度_1.Width = 0.1574803!
        '
        'lbl家族満足度_2
        '
        Me.lbl家族満足度_2.DataField = "p_家族満足度_2"
        Me.lbl家族満足度_2.Height = 0.1574803!
        Me.lbl家族満足度_2.HyperLink = Nothing
        Me.lbl家族満足度_2.Left = 3.354331!
        Me.lbl家族満足度_2.Name = "lbl家族満足度_2"
        Me.lbl家族満足度_2.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl家族満足度_2.Text = "○"
        Me.lbl家族満足度_2.Top = 0.1574803!
        Me.lbl家族満足度_2.Width = 0.1574803!
        '
        'lbl家族満足度_3
        '
        Me.lbl家族満足度_3.DataField = "p_家族満足度_3"
        Me.lbl家族満足度_3.Height = 0.1574803!
        Me.lbl家族満足度_3.HyperLink = Nothing
        Me.lbl家族満足度_3.Left = 3.972047!
        Me.lbl家族満足度_3.Name = "lbl家族満足度_3"
        Me.lbl家族満足度_3.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl家族満足度_3.Text = "○"
        Me.lbl家族満足度_3.Top = 0.1574803!
        Me.lbl家族満足度_3.Width = 0.1574803!
        '
        'rpt_sサービス実施状況
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.047244!
        Me.Sections.Add(Me.GroupHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color:" &
            " Black; font-family: ""ＭＳ ゴシック""; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtサービス評価項目, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt実施状況, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt本人, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt家族, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt本人満足度, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt家族満足度, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt備考, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHサービス評価項目, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH実施状況, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH満足度, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH備考, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl実施状況_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl実施状況_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl本人満足度_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl本人満足度_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl本人満足度_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl家族満足度_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl家族満足度_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl家族満足度_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents txtサービス評価項目 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt実施状況 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt本人 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt家族 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt本人満足度 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt家族満足度 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt備考 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents GroupHeader As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtHサービス評価項目 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH実施状況 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH満足度 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH備考 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents GroupFooter As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    ''' <summary>
    ''' These labels sit over the numbered choices: status circles at Left 1.190551, one per line at
    ''' Top 0 and 0.1574803, and satisfaction circles at Left 2.937008, 3.354331 and about 3.97205
    ''' in both halves.
    ''' </summary>
    Private WithEvents lbl実施状況_1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl実施状況_2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl本人満足度_3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl本人満足度_2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl本人満足度_1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl家族満足度_2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl家族満足度_1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl家族満足度_3 As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' The layout is built before DataSource is set, and the array is copied into a new list, so
    ''' later changes to the array's length do not reach the report.
    ''' </summary>
    Public Sub New(詳細_サービス評価行データ() As cデータ_モニタリング_サービス評価行)
        Me.InitializeComponent()

        ' Each array element prints as one Detail row. A null array throws here.
        Me.DataSource = New List(Of cデータ_モニタリング_サービス評価行)(詳細_サービス評価行データ)
    End Sub
    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail.BeforePrint
        ' txt備考 is the one detail box without CanGrow = False, so it alone grows to fit long
        ' remarks; every other box is resized to its final height here so the row borders line up.
        Dim h As Single = Me.txt備考.Height

        '項目見出しなど
        Me.txtサービス評価項目.Height = h
        ' The status box holds two lines of choice text at line spacing 2, so it stretches with
        ' the row as well.
        Me.txt実施状況.Height = h

        '本人家族
        Me.txt本人.Height = h / 2
        ' Example: if the remarks grow to 0.5, each half of the satisfaction column is 0.25 high.
        Me.txt本人満足度.Height = h / 2
        ' The family box starts right where the person box ends, keeping the two stacked halves
        ' touching.
        Me.txt家族.Top = Me.txt本人.Height
        ' The family half takes the remainder rather than h / 2, so both halves always add up to h
        ' exactly. At the design height of 0.3149606 each half is 0.1574803.
        Me.txt家族.Height = h - Me.txt本人.Height
        Me.txt家族満足度.Top = Me.txt本人満足度.Height
        Me.txt家族満足度.Height = h - Me.txt本人満足度.Height

        '家族ラジオボタン
        Me.lbl家族満足度_1.Top = Me.txt本人.Height
        ' The family circles move down with the family half. The person circles stay at Top 0.
        Me.lbl家族満足度_2.Top = Me.txt本人.Height
        Me.lbl家族満足度_3.Top = Me.txt本人.Height


    End Sub
    ''' <summary>
    ''' Runs once per detail row, before BeforePrint, and this is the only place the counter
    ''' changes.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        現在行 += 1

    End Sub
End Class
