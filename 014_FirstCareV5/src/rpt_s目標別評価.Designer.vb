<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rpt_s目標別評価
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rpt_s目標別評価))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txt生活全般の解決すべき課題 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt今後の対応 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt達成状況 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt達成状況評価 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt今後の対応評価 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt所見内容 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt長期短期目標 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt所見 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lbl達成状況_1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl達成状況_2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl達成状況_3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl達成状況_4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl達成状況_5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl今後の対応_1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl今後の対応_2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl今後の対応_3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl今後の対応_4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupHeader = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH生活全般の解決すべき課題 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH長期短期目標 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH備考 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupFooter = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        CType(Me.txt生活全般の解決すべき課題, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt今後の対応, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt達成状況, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt達成状況評価, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt今後の対応評価, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt所見内容, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt長期短期目標, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt所見, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl達成状況_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl達成状況_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl達成状況_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl達成状況_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl達成状況_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl今後の対応_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl今後の対応_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl今後の対応_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl今後の対応_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH生活全般の解決すべき課題, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH長期短期目標, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH備考, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txt生活全般の解決すべき課題, Me.txt今後の対応, Me.txt達成状況, Me.txt達成状況評価, Me.txt今後の対応評価, Me.txt所見内容, Me.txt長期短期目標, Me.txt所見, Me.lbl達成状況_1, Me.lbl達成状況_2, Me.lbl達成状況_3, Me.lbl達成状況_4, Me.lbl達成状況_5, Me.lbl今後の対応_1, Me.lbl今後の対応_2, Me.lbl今後の対応_3, Me.lbl今後の対応_4})
        Me.Detail.Height = 0.472441!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'txt生活全般の解決すべき課題
        '
        Me.txt生活全般の解決すべき課題.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt生活全般の解決すべき課題.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt生活全般の解決すべき課題.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt生活全般の解決すべき課題.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt生活全般の解決すべき課題.DataField = "p_課題"
        Me.txt生活全般の解決すべき課題.Height = 0.472441!
        Me.txt生活全般の解決すべき課題.Left = 0.01968504!
        Me.txt生活全般の解決すべき課題.Name = "txt生活全般の解決すべき課題"
        Me.txt生活全般の解決すべき課題.Style = "font-size: 8.2pt; text-align: left; ddo-char-set: 1"
        Me.txt生活全般の解決すべき課題.Text = Nothing
        Me.txt生活全般の解決すべき課題.Top = 0.0!
        Me.txt生活全般の解決すべき課題.Width = 1.653543!
        '
        'txt今後の対応
        '
        Me.txt今後の対応.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt今後の対応.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt今後の対応.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt今後の対応.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt今後の対応.CanGrow = False
        Me.txt今後の対応.Height = 0.1574803!
        Me.txt今後の対応.Left = 3.562992!
        Me.txt今後の対応.Name = "txt今後の対応"
        Me.txt今後の対応.Style = "background-color: #D4D4D4; font-size: 9pt; text-align: center; vertical-align: to" &
    "p; ddo-char-set: 1"
        Me.txt今後の対応.Text = "今後の対応"
        Me.txt今後の対応.Top = 0.1574804!
        Me.txt今後の対応.Width = 0.7874014!
        '
        'txt達成状況
        '
        Me.txt達成状況.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt達成状況.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt達成状況.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt達成状況.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt達成状況.CanGrow = False
        Me.txt達成状況.Height = 0.1574803!
        Me.txt達成状況.Left = 3.562992!
        Me.txt達成状況.Name = "txt達成状況"
        Me.txt達成状況.Style = "background-color: #D4D4D4; font-size: 9pt; text-align: center; vertical-align: to" &
    "p; ddo-char-set: 1"
        Me.txt達成状況.Text = "達成状況"
        Me.txt達成状況.Top = 0.0!
        Me.txt達成状況.Width = 0.7874016!
        '
        'txt達成状況評価
        '
        Me.txt達成状況評価.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt達成状況評価.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt達成状況評価.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt達成状況評価.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt達成状況評価.CanGrow = False
        Me.txt達成状況評価.Height = 0.1574803!
        Me.txt達成状況評価.Left = 4.350394!
        Me.txt達成状況評価.Name = "txt達成状況評価"
        Me.txt達成状況評価.Style = "font-size: 7.5pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txt達成状況評価.Text = "1.達成 2.達成に向け前進 3.現状維持 4.後退 5.その他"
        Me.txt達成状況評価.Top = 0.0!
        Me.txt達成状況評価.Width = 2.677166!
        '
        'txt今後の対応評価
        '
        Me.txt今後の対応評価.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt今後の対応評価.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt今後の対応評価.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt今後の対応評価.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt今後の対応評価.CanGrow = False
        Me.txt今後の対応評価.Height = 0.1574803!
        Me.txt今後の対応評価.Left = 4.350394!
        Me.txt今後の対応評価.Name = "txt今後の対応評価"
        Me.txt今後の対応評価.Style = "font-size: 7.5pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txt今後の対応評価.Text = "1.プラン維持　2.プラン変更　3.プラン終結　4.その他" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt今後の対応評価.Top = 0.1574803!
        Me.txt今後の対応評価.Width = 2.677166!
        '
        'txt所見内容
        '
        Me.txt所見内容.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt所見内容.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt所見内容.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt所見内容.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt所見内容.DataField = "p_所見"
        Me.txt所見内容.Height = 0.1574803!
        Me.txt所見内容.Left = 4.350394!
        Me.txt所見内容.Name = "txt所見内容"
        Me.txt所見内容.Style = "font-size: 8.2pt; text-align: left; ddo-char-set: 1"
        Me.txt所見内容.Text = Nothing
        Me.txt所見内容.Top = 0.3149607!
        Me.txt所見内容.Width = 2.677166!
        '
        'txt長期短期目標
        '
        Me.txt長期短期目標.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt長期短期目標.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt長期短期目標.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt長期短期目標.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt長期短期目標.DataField = "p_長期短期目標"
        Me.txt長期短期目標.Height = 0.472441!
        Me.txt長期短期目標.Left = 1.673229!
        Me.txt長期短期目標.Name = "txt長期短期目標"
        Me.txt長期短期目標.Style = "font-size: 8.2pt; text-align: left; ddo-char-set: 1"
        Me.txt長期短期目標.Text = Nothing
        Me.txt長期短期目標.Top = 0.0!
        Me.txt長期短期目標.Width = 1.889764!
        '
        'txt所見
        '
        Me.txt所見.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt所見.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt所見.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt所見.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt所見.CanGrow = False
        Me.txt所見.Height = 0.1574803!
        Me.txt所見.Left = 3.562992!
        Me.txt所見.Name = "txt所見"
        Me.txt所見.Style = "background-color: #D4D4D4; font-size: 9pt; text-align: center; vertical-align: mi" &
    "ddle; ddo-char-set: 1"
        Me.txt所見.Text = "所　　見"
        Me.txt所見.Top = 0.3149607!
        Me.txt所見.Width = 0.7874014!
        '
        'lbl達成状況_1
        '
        Me.lbl達成状況_1.DataField = "p_達成状況_1"
        Me.lbl達成状況_1.Height = 0.1574803!
        Me.lbl達成状況_1.HyperLink = Nothing
        Me.lbl達成状況_1.Left = 4.329922!
        Me.lbl達成状況_1.Name = "lbl達成状況_1"
        Me.lbl達成状況_1.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl達成状況_1.Text = "○"
        Me.lbl達成状況_1.Top = 0.0!
        Me.lbl達成状況_1.Width = 0.1574803!
        '
        'lbl達成状況_2
        '
        Me.lbl達成状況_2.DataField = "p_達成状況_2"
        Me.lbl達成状況_2.Height = 0.1574803!
        Me.lbl達成状況_2.HyperLink = Nothing
        Me.lbl達成状況_2.Left = 4.683858!
        Me.lbl達成状況_2.Name = "lbl達成状況_2"
        Me.lbl達成状況_2.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl達成状況_2.Text = "○"
        Me.lbl達成状況_2.Top = 0.0!
        Me.lbl達成状況_2.Width = 0.1574803!
        '
        'lbl達成状況_3
        '
        Me.lbl達成状況_3.DataField = "p_達成状況_3"
        Me.lbl達成状況_3.Height = 0.1574803!
        Me.lbl達成状況_3.HyperLink = Nothing
        Me.lbl達成状況_3.Left = 5.568898!
        Me.lbl達成状況_3.Name = "lbl達成状況_3"
        Me.lbl達成状況_3.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl達成状況_3.Text = "○"
        Me.lbl達成状況_3.Top = 0.0!
        Me.lbl達成状況_3.Width = 0.1574803!
        '
        'lbl達成状況_4
        '
        Me.lbl達成状況_4.DataField = "p_達成状況_4"
        Me.lbl達成状況_4.Height = 0.1574803!
        Me.lbl達成状況_4.HyperLink = Nothing
        Me.lbl達成状況_4.Left = 6.141733!
        Me.lbl達成状況_4.Name = "lbl達成状況_4"
        Me.lbl達成状況_4.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl達成状況_4.Text = "○"
        Me.lbl達成状況_4.Top = 0.0!
        Me.lbl達成状況_4.Width = 0.1574803!
        '
        'lbl達成状況_5
        '
        Me.lbl達成状況_5.DataField = "p_達成状況_5"
        Me.lbl達成状況_5.Height = 0.1574803!
        Me.lbl達成状況_5.HyperLink = Nothing
        Me.lbl達成状況_5.Left = 6.496063!
        Me.lbl達成状況_5.Name = "lbl達成状況_5"
        Me.lbl達成状況_5.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl達成状況_5.Text = "○"
        Me.lbl達成状況_5.Top = 0.0!
        Me.lbl達成状況_5.Width = 0.1574803!
        '
        'lbl今後の対応_1
        '
        Me.lbl今後の対応_1.DataField = "p_今後の対応_1"
        Me.lbl今後の対応_1.Height = 0.1574803!
        Me.lbl今後の対応_1.HyperLink = Nothing
        Me.lbl今後の対応_1.Left = 4.329922!
        Me.lbl今後の対応_1.Name = "lbl今後の対応_1"
        Me.lbl今後の対応_1.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl今後の対応_1.Text = "○"
        Me.lbl今後の対応_1.Top = 0.1574803!
        Me.lbl今後の対応_1.Width = 0.1574803!
        '
        'lbl今後の対応_2
        '
        Me.lbl今後の対応_2.DataField = "p_今後の対応_2"
        Me.lbl今後の対応_2.Height = 0.1574803!
        Me.lbl今後の対応_2.HyperLink = Nothing
        Me.lbl今後の対応_2.Left = 5.048032!
        Me.lbl今後の対応_2.Name = "lbl今後の対応_2"
        Me.lbl今後の対応_2.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl今後の対応_2.Text = "○"
        Me.lbl今後の対応_2.Top = 0.1574803!
        Me.lbl今後の対応_2.Width = 0.1574803!
        '
        'lbl今後の対応_3
        '
        Me.lbl今後の対応_3.DataField = "p_今後の対応_3"
        Me.lbl今後の対応_3.Height = 0.1574803!
        Me.lbl今後の対応_3.HyperLink = Nothing
        Me.lbl今後の対応_3.Left = 5.777166!
        Me.lbl今後の対応_3.Name = "lbl今後の対応_3"
        Me.lbl今後の対応_3.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl今後の対応_3.Text = "○"
        Me.lbl今後の対応_3.Top = 0.1574803!
        Me.lbl今後の対応_3.Width = 0.1574803!
        '
        'lbl今後の対応_4
        '
        Me.lbl今後の対応_4.DataField = "p_今後の対応_4"
        Me.lbl今後の対応_4.Height = 0.1574803!
        Me.lbl今後の対応_4.HyperLink = Nothing
        Me.lbl今後の対応_4.Left = 6.496063!
        Me.lbl今後の対応_4.Name = "lbl今後の対応_4"
        Me.lbl今後の対応_4.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl今後の対応_4.Text = "○"
        Me.lbl今後の対応_4.Top = 0.1574803!
        Me.lbl今後の対応_4.Width = 0.1574803!
        '
        'GroupHeader
        '
        Me.GroupHeader.ColumnLayout = False
        Me.GroupHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox1, Me.txtH生活全般の解決すべき課題, Me.txtH長期短期目標, Me.txtH備考})
        Me.GroupHeader.GroupKeepTogether = GrapeCity.ActiveReports.SectionReportModel.GroupKeepTogether.All
        Me.GroupHeader.Height = 0.3346457!
        Me.GroupHeader.Name = "GroupHeader"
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
        'txtH生活全般の解決すべき課題
        '
        Me.txtH生活全般の解決すべき課題.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH生活全般の解決すべき課題.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH生活全般の解決すべき課題.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH生活全般の解決すべき課題.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH生活全般の解決すべき課題.CanGrow = False
        Me.txtH生活全般の解決すべき課題.Height = 0.1574803!
        Me.txtH生活全般の解決すべき課題.Left = 0.01968527!
        Me.txtH生活全般の解決すべき課題.Name = "txtH生活全般の解決すべき課題"
        Me.txtH生活全般の解決すべき課題.Style = "background-color: #D4D4D4; font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.txtH生活全般の解決すべき課題.Text = "生活全般の解決すべき課題"
        Me.txtH生活全般の解決すべき課題.Top = 0.1771653!
        Me.txtH生活全般の解決すべき課題.Width = 1.653543!
        '
        'txtH長期短期目標
        '
        Me.txtH長期短期目標.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH長期短期目標.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH長期短期目標.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH長期短期目標.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH長期短期目標.CanGrow = False
        Me.txtH長期短期目標.Height = 0.1574803!
        Me.txtH長期短期目標.Left = 1.673229!
        Me.txtH長期短期目標.Name = "txtH長期短期目標"
        Me.txtH長期短期目標.Style = "background-color: #D4D4D4; font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.txtH長期短期目標.Text = "長期・短期目標／ｻｰﾋﾞｽ内容"
        Me.txtH長期短期目標.Top = 0.1771654!
        Me.txtH長期短期目標.Width = 1.889764!
        '
        'txtH備考
        '
        Me.txtH備考.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH備考.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH備考.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH備考.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH備考.CanGrow = False
        Me.txtH備考.Height = 0.1574803!
        Me.txtH備考.Left = 3.562992!
        Me.txtH備考.Name = "txtH備考"
        Me.txtH備考.Style = "background-color: #D4D4D4; font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.txtH備考.Text = "達成状況・内容"
        Me.txtH備考.Top = 0.1771654!
        Me.txtH備考.Width = 3.464568!
        '
        'GroupFooter
        '
        Me.GroupFooter.Height = 0.0!
        Me.GroupFooter.KeepTogether = True
        Me.GroupFooter.Name = "GroupFooter"
        '
        'rpt_s目標別評価
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.047248!
        Me.Sections.Add(Me.GroupHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black" &
            "; font-family: ""ＭＳ ゴシック""; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txt生活全般の解決すべき課題, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt今後の対応, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt達成状況, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt達成状況評価, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt今後の対応評価, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt所見内容, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt長期短期目標, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt所見, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl達成状況_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl達成状況_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl達成状況_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl達成状況_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl達成状況_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl今後の対応_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl今後の対応_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl今後の対応_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl今後の対応_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH生活全般の解決すべき課題, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH長期短期目標, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH備考, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents txt生活全般の解決すべき課題 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt今後の対応 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt達成状況 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt所見内容 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents GroupHeader As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH生活全般の解決すべき課題 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH長期短期目標 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH備考 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents GroupFooter As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents txt達成状況評価 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt今後の対応評価 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt長期短期目標 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt所見 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lbl達成状況_1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl達成状況_2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl達成状況_3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl達成状況_4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl達成状況_5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl今後の対応_1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl今後の対応_2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl今後の対応_3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl今後の対応_4 As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
