<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rpt提供票別表_送信票
    Inherits GrapeCity.ActiveReports.SectionReport

    'Dispose をオーバーライドして、コンポーネントの一覧をクリーンアップします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'メモ: 以下のプロシージャは Report Designer で必要です。
    'Report Designer を使用して変更できます。
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rpt提供票別表_送信票))
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txt申請区分 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt単位数_予定分 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt単位数_国保請求 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt担当CM = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt氏名 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt該当月 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.recordIndexHiddenTextBox = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line17 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line19 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line21 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txt単位数_超過分 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line23 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.txt現在ページ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtスラッシュ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt最大ページ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.GroupHeaderWhole = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.shp合計 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.shp宛て先_送信元 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblレポートタイトル = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl提供事業所名 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt提供事業所名 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lbl提供事業所住所 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt提供事業所住所 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lbl提供事業所TEL = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt提供事業所TEL = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt提供事業所FAX = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lbl提供事業所FAX = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtコメント = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lbl送信元 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt送信元事業所名 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt送信元住所 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt送信元TEL = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lbl送信元FAX = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt送信元FAX = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lbl合計 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt合計利用者数 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt合計枚数 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lbl送付担当 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt送付担当 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line15 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblダミーforコメント下間隔 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.picロゴ = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lbl送信元TEL = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupFooterWhole = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.GroupHeader = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl単位数_超過分 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl単位数_予定分 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl単位数_国保請求 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl氏名 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lbl該当月 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl担当CM = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line14 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line16 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line18 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line20 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line22 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.GroupFooter = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        CType(Me.txt申請区分, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt単位数_予定分, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt単位数_国保請求, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt担当CM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt氏名, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt該当月, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.recordIndexHiddenTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt単位数_超過分, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt現在ページ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtスラッシュ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt最大ページ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblレポートタイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl提供事業所名, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt提供事業所名, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl提供事業所住所, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt提供事業所住所, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl提供事業所TEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt提供事業所TEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt提供事業所FAX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl提供事業所FAX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtコメント, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl送信元, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt送信元事業所名, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt送信元住所, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt送信元TEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl送信元FAX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt送信元FAX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl合計, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt合計利用者数, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt合計枚数, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl送付担当, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt送付担当, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblダミーforコメント下間隔, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picロゴ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl送信元TEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl単位数_超過分, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl単位数_予定分, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl単位数_国保請求, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl氏名, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl該当月, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl担当CM, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txt申請区分, Me.txt単位数_予定分, Me.txtNo, Me.txt単位数_国保請求, Me.txt担当CM, Me.txt氏名, Me.txt該当月, Me.Line5, Me.Line6, Me.Line7, Me.Line11, Me.Line13, Me.recordIndexHiddenTextBox, Me.Line17, Me.Line19, Me.Line21, Me.Line3, Me.txt単位数_超過分, Me.Line23})
        Me.Detail.Height = 0.2802877!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'txt申請区分
        '
        Me.txt申請区分.DataField = ""
        Me.txt申請区分.DistinctField = ""
        Me.txt申請区分.Height = 0.2187992!
        Me.txt申請区分.Left = 7.436615!
        Me.txt申請区分.Name = "txt申請区分"
        Me.txt申請区分.ShrinkToFit = True
        Me.txt申請区分.Style = "color: Black; font-family: ＭＳ ゴシック; font-size: 12pt; text-align: center; vert" &
            "ical-align: middle; white-space: nowrap; ddo-shrink-to-fit: true"
        Me.txt申請区分.SummaryGroup = ""
        Me.txt申請区分.Text = "!認定継続（請求対象外）"
        Me.txt申請区分.Top = 0.03582677!
        Me.txt申請区分.Width = 2.417323!
        '
        'txt単位数_予定分
        '
        Me.txt単位数_予定分.Height = 0.2187992!
        Me.txt単位数_予定分.Left = 4.779922!
        Me.txt単位数_予定分.Name = "txt単位数_予定分"
        Me.txt単位数_予定分.Style = "font-family: ＭＳ ゴシック; font-size: 12pt; text-align: right; vertical-align: middle; w" &
            "hite-space: nowrap"
        Me.txt単位数_予定分.Text = "!12,345"
        Me.txt単位数_予定分.Top = 0.02047244!
        Me.txt単位数_予定分.Width = 0.8267716!
        '
        'txtNo
        '
        Me.txtNo.CountNullValues = True
        Me.txtNo.Height = 0.2187992!
        Me.txtNo.Left = 0.0!
        Me.txtNo.Name = "txtNo"
        Me.txtNo.Style = "font-family: ＭＳ ゴシック; font-size: 12pt; text-align: right; vertical-align: middle; w" &
            "hite-space: nowrap"
        Me.txtNo.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Count
        Me.txtNo.SummaryGroup = "GroupHeader"
        Me.txtNo.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtNo.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtNo.Text = "!1"
        Me.txtNo.Top = 0.02047244!
        Me.txtNo.Width = 0.4330709!
        '
        'txt単位数_国保請求
        '
        Me.txt単位数_国保請求.Height = 0.2187992!
        Me.txt単位数_国保請求.Left = 5.657086!
        Me.txt単位数_国保請求.Name = "txt単位数_国保請求"
        Me.txt単位数_国保請求.Style = "font-family: ＭＳ ゴシック; font-size: 12pt; text-align: right; vertical-align: middle; w" &
            "hite-space: nowrap"
        Me.txt単位数_国保請求.Text = Nothing
        Me.txt単位数_国保請求.Top = 0.02047244!
        Me.txt単位数_国保請求.Width = 0.8267716!
        '
        'txt担当CM
        '
        Me.txt担当CM.Height = 0.2187992!
        Me.txt担当CM.Left = 3.063779!
        Me.txt担当CM.Name = "txt担当CM"
        Me.txt担当CM.Style = "font-family: ＭＳ ゴシック; font-size: 12pt; text-align: left; vertical-align: middle; w" &
            "hite-space: inherit"
        Me.txt担当CM.Text = "!岡田　恵子"
        Me.txt担当CM.Top = 0.02047244!
        Me.txt担当CM.Width = 1.69567!
        '
        'txt氏名
        '
        Me.txt氏名.Height = 0.2187992!
        Me.txt氏名.Left = 1.232677!
        Me.txt氏名.Name = "txt氏名"
        Me.txt氏名.Style = "font-family: ＭＳ ゴシック; font-size: 12pt; text-align: left; vertical-align: middle; w" &
            "hite-space: inherit"
        Me.txt氏名.Text = "!山田　太郎"
        Me.txt氏名.Top = 0.02047244!
        Me.txt氏名.Width = 1.772441!
        '
        'txt該当月
        '
        Me.txt該当月.Height = 0.2187992!
        Me.txt該当月.Left = 0.4826772!
        Me.txt該当月.Name = "txt該当月"
        Me.txt該当月.Style = "font-family: ＭＳ ゴシック; font-size: 12pt; text-align: center; vertical-align: middle; w" &
            "hite-space: nowrap"
        Me.txt該当月.Text = "!H25.01"
        Me.txt該当月.Top = 0.02047244!
        Me.txt該当月.Width = 0.6979167!
        '
        'Line5
        '
        Me.Line5.AnchorBottom = True
        Me.Line5.Height = 0.26063!
        Me.Line5.Left = 7.424016!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 1.862645E-09!
        Me.Line5.Width = 0.0!
        Me.Line5.X1 = 7.424016!
        Me.Line5.X2 = 7.424016!
        Me.Line5.Y1 = 1.862645E-09!
        Me.Line5.Y2 = 0.26063!
        '
        'Line6
        '
        Me.Line6.AnchorBottom = True
        Me.Line6.Height = 0.2606299!
        Me.Line6.Left = 0.0!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0.0!
        Me.Line6.Width = 0.0!
        Me.Line6.X1 = 0.0!
        Me.Line6.X2 = 0.0!
        Me.Line6.Y1 = 0.0!
        Me.Line6.Y2 = 0.2606299!
        '
        'Line7
        '
        Me.Line7.AnchorBottom = True
        Me.Line7.Height = 0.2606299!
        Me.Line7.Left = 0.4688977!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 0.0!
        Me.Line7.Width = 0.0!
        Me.Line7.X1 = 0.4688977!
        Me.Line7.X2 = 0.4688977!
        Me.Line7.Y1 = 0.0!
        Me.Line7.Y2 = 0.2606299!
        '
        'Line11
        '
        Me.Line11.AnchorBottom = True
        Me.Line11.Height = 0.2606299!
        Me.Line11.Left = 3.005117!
        Me.Line11.LineWeight = 1.0!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 1.862645E-09!
        Me.Line11.Width = 0.0!
        Me.Line11.X1 = 3.005117!
        Me.Line11.X2 = 3.005117!
        Me.Line11.Y1 = 1.862645E-09!
        Me.Line11.Y2 = 0.2606299!
        '
        'Line13
        '
        Me.Line13.AnchorBottom = True
        Me.Line13.Height = 0.2606299!
        Me.Line13.Left = 5.643702!
        Me.Line13.LineWeight = 1.0!
        Me.Line13.Name = "Line13"
        Me.Line13.Top = 1.862645E-09!
        Me.Line13.Width = 0.0!
        Me.Line13.X1 = 5.643702!
        Me.Line13.X2 = 5.643702!
        Me.Line13.Y1 = 1.862645E-09!
        Me.Line13.Y2 = 0.2606299!
        '
        'recordIndexHiddenTextBox
        '
        Me.recordIndexHiddenTextBox.DataField = "$RecordIndex" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.recordIndexHiddenTextBox.Height = 0.1877953!
        Me.recordIndexHiddenTextBox.Left = 10.32205!
        Me.recordIndexHiddenTextBox.Name = "recordIndexHiddenTextBox"
        Me.recordIndexHiddenTextBox.Style = "background-color: Yellow"
        Me.recordIndexHiddenTextBox.Text = Nothing
        Me.recordIndexHiddenTextBox.Top = 0.02047244!
        Me.recordIndexHiddenTextBox.Visible = False
        Me.recordIndexHiddenTextBox.Width = 0.3019686!
        '
        'Line17
        '
        Me.Line17.AnchorBottom = True
        Me.Line17.Height = 0.2606298!
        Me.Line17.Left = 1.180709!
        Me.Line17.LineWeight = 1.0!
        Me.Line17.Name = "Line17"
        Me.Line17.Top = 0.0!
        Me.Line17.Width = 0.0!
        Me.Line17.X1 = 1.180709!
        Me.Line17.X2 = 1.180709!
        Me.Line17.Y1 = 0.0!
        Me.Line17.Y2 = 0.2606298!
        '
        'Line19
        '
        Me.Line19.AnchorBottom = True
        Me.Line19.Height = 0.2606298!
        Me.Line19.Left = 4.779922!
        Me.Line19.LineWeight = 1.0!
        Me.Line19.Name = "Line19"
        Me.Line19.Top = 1.862645E-09!
        Me.Line19.Width = 0.0!
        Me.Line19.X1 = 4.779922!
        Me.Line19.X2 = 4.779922!
        Me.Line19.Y1 = 1.862645E-09!
        Me.Line19.Y2 = 0.2606298!
        '
        'Line21
        '
        Me.Line21.AnchorBottom = True
        Me.Line21.Height = 0.2606298!
        Me.Line21.Left = 6.521654!
        Me.Line21.LineWeight = 1.0!
        Me.Line21.Name = "Line21"
        Me.Line21.Top = 1.862645E-09!
        Me.Line21.Width = 0.0!
        Me.Line21.X1 = 6.521654!
        Me.Line21.X2 = 6.521654!
        Me.Line21.Y1 = 1.862645E-09!
        Me.Line21.Y2 = 0.2606298!
        '
        'Line3
        '
        Me.Line3.AnchorBottom = True
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.26063!
        Me.Line3.Width = 9.853937!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 9.853937!
        Me.Line3.Y1 = 0.26063!
        Me.Line3.Y2 = 0.26063!
        '
        'txt単位数_超過分
        '
        Me.txt単位数_超過分.Height = 0.2187992!
        Me.txt単位数_超過分.Left = 6.553937!
        Me.txt単位数_超過分.Name = "txt単位数_超過分"
        Me.txt単位数_超過分.Style = "font-family: ＭＳ ゴシック; font-size: 12pt; text-align: right; vertical-align: middle; w" &
            "hite-space: nowrap"
        Me.txt単位数_超過分.Text = Nothing
        Me.txt単位数_超過分.Top = 0.02047244!
        Me.txt単位数_超過分.Width = 0.8267716!
        '
        'Line23
        '
        Me.Line23.AnchorBottom = True
        Me.Line23.Height = 0.26063!
        Me.Line23.Left = 9.853938!
        Me.Line23.LineWeight = 1.0!
        Me.Line23.Name = "Line23"
        Me.Line23.Top = 0.0!
        Me.Line23.Width = 0.0!
        Me.Line23.X1 = 9.853938!
        Me.Line23.X2 = 9.853938!
        Me.Line23.Y1 = 0.0!
        Me.Line23.Y2 = 0.26063!
        '
        'PageFooter
        '
        Me.PageFooter.CanShrink = True
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txt現在ページ, Me.txtスラッシュ, Me.txt最大ページ})
        Me.PageFooter.Name = "PageFooter"
        '
        'txt現在ページ
        '
        Me.txt現在ページ.CanGrow = False
        Me.txt現在ページ.Height = 0.2165354!
        Me.txt現在ページ.Left = 4.811024!
        Me.txt現在ページ.Name = "txt現在ページ"
        Me.txt現在ページ.Style = "text-align: right; vertical-align: bottom"
        Me.txt現在ページ.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Count
        Me.txt現在ページ.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txt現在ページ.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txt現在ページ.Text = Nothing
        Me.txt現在ページ.Top = 0.0!
        Me.txt現在ページ.Width = 0.2086614!
        '
        'txtスラッシュ
        '
        Me.txtスラッシュ.Height = 0.2165354!
        Me.txtスラッシュ.Left = 5.019687!
        Me.txtスラッシュ.Name = "txtスラッシュ"
        Me.txtスラッシュ.Style = "text-align: center; vertical-align: bottom"
        Me.txtスラッシュ.Text = "/"
        Me.txtスラッシュ.Top = 0.0!
        Me.txtスラッシュ.Width = 0.2086614!
        '
        'txt最大ページ
        '
        Me.txt最大ページ.Height = 0.2165354!
        Me.txt最大ページ.Left = 5.228351!
        Me.txt最大ページ.Name = "txt最大ページ"
        Me.txt最大ページ.Style = "vertical-align: bottom"
        Me.txt最大ページ.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Count
        Me.txt最大ページ.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txt最大ページ.Text = Nothing
        Me.txt最大ページ.Top = 0.0!
        Me.txt最大ページ.Width = 0.2086614!
        '
        'ReportHeader
        '
        Me.ReportHeader.Height = 0.0!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.0!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.PrintAtBottom = True
        '
        'GroupHeaderWhole
        '
        Me.GroupHeaderWhole.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.shp合計, Me.shp宛て先_送信元, Me.lblレポートタイトル, Me.lbl提供事業所名, Me.txt提供事業所名, Me.lbl提供事業所住所, Me.txt提供事業所住所, Me.lbl提供事業所TEL, Me.txt提供事業所TEL, Me.txt提供事業所FAX, Me.lbl提供事業所FAX, Me.txtコメント, Me.lbl送信元, Me.txt送信元事業所名, Me.txt送信元住所, Me.txt送信元TEL, Me.lbl送信元FAX, Me.txt送信元FAX, Me.lbl合計, Me.txt合計利用者数, Me.txt合計枚数, Me.lbl送付担当, Me.txt送付担当, Me.Line4, Me.Line15, Me.lblダミーforコメント下間隔, Me.Label1, Me.picロゴ, Me.txtPageCount, Me.lbl送信元TEL})
        Me.GroupHeaderWhole.Height = 2.362205!
        Me.GroupHeaderWhole.Name = "GroupHeaderWhole"
        '
        'shp合計
        '
        Me.shp合計.Height = 0.5307082!
        Me.shp合計.Left = 7.717323!
        Me.shp合計.Name = "shp合計"
        Me.shp合計.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(20.0!, Nothing, Nothing, Nothing, Nothing)
        Me.shp合計.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.shp合計.Top = 1.654724!
        Me.shp合計.Width = 2.918111!
        '
        'shp宛て先_送信元
        '
        Me.shp宛て先_送信元.Height = 1.0!
        Me.shp宛て先_送信元.Left = 4.768372E-07!
        Me.shp宛て先_送信元.Name = "shp宛て先_送信元"
        Me.shp宛て先_送信元.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(20.0!, Nothing, Nothing, Nothing, Nothing)
        Me.shp宛て先_送信元.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.shp宛て先_送信元.Top = 0.5000001!
        Me.shp宛て先_送信元.Width = 10.63543!
        '
        'lblレポートタイトル
        '
        Me.lblレポートタイトル.Height = 0.396063!
        Me.lblレポートタイトル.HyperLink = Nothing
        Me.lblレポートタイトル.Left = 0.0!
        Me.lblレポートタイトル.Name = "lblレポートタイトル"
        Me.lblレポートタイトル.Style = "font-family: ＭＳ ゴシック; font-size: 21.75pt; font-weight: bold"
        Me.lblレポートタイトル.Text = "■提供票/別表一覧表（送信票）"
        Me.lblレポートタイトル.Top = 0.0!
        Me.lblレポートタイトル.Width = 4.759056!
        '
        'lbl提供事業所名
        '
        Me.lbl提供事業所名.Height = 0.1947014!
        Me.lbl提供事業所名.HyperLink = Nothing
        Me.lbl提供事業所名.Left = 0.1251969!
        Me.lbl提供事業所名.Name = "lbl提供事業所名"
        Me.lbl提供事業所名.Style = "font-family: ＭＳ ゴシック; font-size: 12pt"
        Me.lbl提供事業所名.Text = "サービス提供事業所："
        Me.lbl提供事業所名.Top = 0.5862202!
        Me.lbl提供事業所名.Width = 1.698032!
        '
        'txt提供事業所名
        '
        Me.txt提供事業所名.Height = 0.1979167!
        Me.txt提供事業所名.Left = 1.823228!
        Me.txt提供事業所名.Name = "txt提供事業所名"
        Me.txt提供事業所名.Style = "font-family: ＭＳ ゴシック; font-size: 12pt"
        Me.txt提供事業所名.Text = "★株式会社サンプル介護　デイサービス東町"
        Me.txt提供事業所名.Top = 0.5862202!
        Me.txt提供事業所名.Width = 4.083858!
        '
        'lbl提供事業所住所
        '
        Me.lbl提供事業所住所.Height = 0.1947014!
        Me.lbl提供事業所住所.HyperLink = Nothing
        Me.lbl提供事業所住所.Left = 0.2708662!
        Me.lbl提供事業所住所.Name = "lbl提供事業所住所"
        Me.lbl提供事業所住所.Style = "font-family: ＭＳ ゴシック; font-size: 12pt"
        Me.lbl提供事業所住所.Text = "住所："
        Me.lbl提供事業所住所.Top = 0.8933074!
        Me.lbl提供事業所住所.Width = 0.5625979!
        '
        'txt提供事業所住所
        '
        Me.txt提供事業所住所.Height = 0.1979167!
        Me.txt提供事業所住所.Left = 0.76063!
        Me.txt提供事業所住所.Name = "txt提供事業所住所"
        Me.txt提供事業所住所.Style = "font-family: ＭＳ ゴシック; font-size: 12pt"
        Me.txt提供事業所住所.Text = "★○○県○○市東町＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊"
        Me.txt提供事業所住所.Top = 0.8933074!
        Me.txt提供事業所住所.Width = 5.146457!
        '
        'lbl提供事業所TEL
        '
        Me.lbl提供事業所TEL.Height = 0.1947014!
        Me.lbl提供事業所TEL.HyperLink = Nothing
        Me.lbl提供事業所TEL.Left = 0.2708662!
        Me.lbl提供事業所TEL.Name = "lbl提供事業所TEL"
        Me.lbl提供事業所TEL.Style = "font-family: ＭＳ ゴシック; font-size: 12pt"
        Me.lbl提供事業所TEL.Text = "電話："
        Me.lbl提供事業所TEL.Top = 1.197244!
        Me.lbl提供事業所TEL.Width = 0.5625978!
        '
        'txt提供事業所TEL
        '
        Me.txt提供事業所TEL.Height = 0.1979167!
        Me.txt提供事業所TEL.Left = 0.7606298!
        Me.txt提供事業所TEL.Name = "txt提供事業所TEL"
        Me.txt提供事業所TEL.Style = "font-family: ＭＳ ゴシック; font-size: 12pt"
        Me.txt提供事業所TEL.Text = "★045-1234-5678"
        Me.txt提供事業所TEL.Top = 1.197244!
        Me.txt提供事業所TEL.Width = 2.604331!
        '
        'txt提供事業所FAX
        '
        Me.txt提供事業所FAX.Height = 0.1979167!
        Me.txt提供事業所FAX.Left = 3.937007!
        Me.txt提供事業所FAX.Name = "txt提供事業所FAX"
        Me.txt提供事業所FAX.Style = "font-family: ＭＳ ゴシック; font-size: 12pt"
        Me.txt提供事業所FAX.Text = "★045-1234-5678"
        Me.txt提供事業所FAX.Top = 1.200394!
        Me.txt提供事業所FAX.Width = 2.604331!
        '
        'lbl提供事業所FAX
        '
        Me.lbl提供事業所FAX.Height = 0.1947014!
        Me.lbl提供事業所FAX.HyperLink = Nothing
        Me.lbl提供事業所FAX.Left = 3.467716!
        Me.lbl提供事業所FAX.Name = "lbl提供事業所FAX"
        Me.lbl提供事業所FAX.Style = "font-family: ＭＳ ゴシック; font-size: 12pt"
        Me.lbl提供事業所FAX.Text = "FAX："
        Me.lbl提供事業所FAX.Top = 1.200394!
        Me.lbl提供事業所FAX.Width = 0.4897637!
        '
        'txtコメント
        '
        Me.txtコメント.Height = 0.1979167!
        Me.txtコメント.Left = 4.768372E-07!
        Me.txtコメント.Name = "txtコメント"
        Me.txtコメント.Style = "font-family: ＭＳ ゴシック; font-size: 12pt; white-space: nowrap"
        Me.txtコメント.Text = "★平成２５年０１月分のサービス○○○○を送付いたします。１２３４５６７８９０１２３４５６７8" &
            "９０"
        Me.txtコメント.Top = 1.726771!
        Me.txtコメント.Width = 7.58268!
        '
        'lbl送信元
        '
        Me.lbl送信元.Height = 0.1947014!
        Me.lbl送信元.HyperLink = Nothing
        Me.lbl送信元.Left = 6.008267!
        Me.lbl送信元.Name = "lbl送信元"
        Me.lbl送信元.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt"
        Me.lbl送信元.Text = "■送信元"
        Me.lbl送信元.Top = 0.5535433!
        Me.lbl送信元.Width = 0.603937!
        '
        'txt送信元事業所名
        '
        Me.txt送信元事業所名.Height = 0.3003937!
        Me.txt送信元事業所名.Left = 6.706299!
        Me.txt送信元事業所名.Name = "txt送信元事業所名"
        Me.txt送信元事業所名.Style = "font-family: ＭＳ ゴシック; font-size: 10pt; white-space: nowrap; ddo-char-set: 1"
        Me.txt送信元事業所名.Text = "★両国ケアマネオフィス"
        Me.txt送信元事業所名.Top = 0.5503981!
        Me.txt送信元事業所名.Width = 3.917716!
        '
        'txt送信元住所
        '
        Me.txt送信元住所.Height = 0.3003937!
        Me.txt送信元住所.Left = 6.277559!
        Me.txt送信元住所.Name = "txt送信元住所"
        Me.txt送信元住所.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; white-space: inherit; ddo-char-set: 128"
        Me.txt送信元住所.Text = "★東京都墨田区両国横網１－１－１"
        Me.txt送信元住所.Top = 0.8492126!
        Me.txt送信元住所.Width = 4.346457!
        '
        'txt送信元TEL
        '
        Me.txt送信元TEL.Height = 0.1979167!
        Me.txt送信元TEL.Left = 6.7063!
        Me.txt送信元TEL.Name = "txt送信元TEL"
        Me.txt送信元TEL.Style = "font-family: ＭＳ ゴシック; font-size: 10pt; ddo-char-set: 1"
        Me.txt送信元TEL.Text = "★03-1234-1235"
        Me.txt送信元TEL.Top = 1.12756!
        Me.txt送信元TEL.Width = 1.730709!
        '
        'lbl送信元FAX
        '
        Me.lbl送信元FAX.Height = 0.1947014!
        Me.lbl送信元FAX.HyperLink = Nothing
        Me.lbl送信元FAX.Left = 8.518898!
        Me.lbl送信元FAX.Name = "lbl送信元FAX"
        Me.lbl送信元FAX.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: left; text-justify: auto"
        Me.lbl送信元FAX.Text = "FAX："
        Me.lbl送信元FAX.Top = 1.12756!
        Me.lbl送信元FAX.Width = 0.3744093!
        '
        'txt送信元FAX
        '
        Me.txt送信元FAX.Height = 0.1979167!
        Me.txt送信元FAX.Left = 8.893309!
        Me.txt送信元FAX.Name = "txt送信元FAX"
        Me.txt送信元FAX.Style = "font-family: ＭＳ ゴシック; font-size: 10pt; ddo-char-set: 1"
        Me.txt送信元FAX.Text = "★03-1234-1234"
        Me.txt送信元FAX.Top = 1.12756!
        Me.txt送信元FAX.Width = 1.730708!
        '
        'lbl合計
        '
        Me.lbl合計.Height = 0.2602362!
        Me.lbl合計.HyperLink = Nothing
        Me.lbl合計.Left = 7.852359!
        Me.lbl合計.Name = "lbl合計"
        Me.lbl合計.Style = "font-family: ＭＳ ゴシック; font-size: 14.25pt"
        Me.lbl合計.Text = "合計"
        Me.lbl合計.Top = 1.798819!
        Me.lbl合計.Width = 0.4480317!
        '
        'txt合計利用者数
        '
        Me.txt合計利用者数.CanGrow = False
        Me.txt合計利用者数.Height = 0.2602362!
        Me.txt合計利用者数.Left = 9.131491!
        Me.txt合計利用者数.Name = "txt合計利用者数"
        Me.txt合計利用者数.Style = "font-family: ＭＳ ゴシック; font-size: 14.25pt; text-align: left"
        Me.txt合計利用者数.Text = "（★３０名分）"
        Me.txt合計利用者数.Top = 1.798819!
        Me.txt合計利用者数.Width = 1.47008!
        '
        'txt合計枚数
        '
        Me.txt合計枚数.CanGrow = False
        Me.txt合計枚数.Height = 0.2602362!
        Me.txt合計枚数.Left = 8.300394!
        Me.txt合計枚数.Name = "txt合計枚数"
        Me.txt合計枚数.Style = "font-family: ＭＳ ゴシック; font-size: 14.25pt; text-align: right"
        Me.txt合計枚数.Text = "★４０枚"
        Me.txt合計枚数.Top = 1.798819!
        Me.txt合計枚数.Width = 0.8311034!
        '
        'lbl送付担当
        '
        Me.lbl送付担当.Height = 0.1947014!
        Me.lbl送付担当.HyperLink = Nothing
        Me.lbl送付担当.Left = 8.17441!
        Me.lbl送付担当.Name = "lbl送付担当"
        Me.lbl送付担当.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: left; text-justify: auto"
        Me.lbl送付担当.Text = "送付担当："
        Me.lbl送付担当.Top = 1.305512!
        Me.lbl送付担当.Width = 0.7598419!
        '
        'txt送付担当
        '
        Me.txt送付担当.Height = 0.1889768!
        Me.txt送付担当.Left = 8.893308!
        Me.txt送付担当.Name = "txt送付担当"
        Me.txt送付担当.Style = "font-family: ＭＳ ゴシック; font-size: 10pt; ddo-char-set: 1"
        Me.txt送付担当.Text = "★両国　太郎"
        Me.txt送付担当.Top = 1.311417!
        Me.txt送付担当.Width = 1.730706!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.09212599!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.8047245!
        Me.Line4.Width = 5.81496!
        Me.Line4.X1 = 0.09212599!
        Me.Line4.X2 = 5.907086!
        Me.Line4.Y1 = 0.8047245!
        Me.Line4.Y2 = 0.8047245!
        '
        'Line15
        '
        Me.Line15.Height = 0.0!
        Me.Line15.Left = 0.09212599!
        Me.Line15.LineWeight = 1.0!
        Me.Line15.Name = "Line15"
        Me.Line15.Top = 1.111811!
        Me.Line15.Width = 5.81496!
        Me.Line15.X1 = 0.09212599!
        Me.Line15.X2 = 5.907086!
        Me.Line15.Y1 = 1.111811!
        Me.Line15.Y2 = 1.111811!
        '
        'lblダミーforコメント下間隔
        '
        Me.lblダミーforコメント下間隔.Height = 0.1464569!
        Me.lblダミーforコメント下間隔.HyperLink = Nothing
        Me.lblダミーforコメント下間隔.Left = 0.0!
        Me.lblダミーforコメント下間隔.Name = "lblダミーforコメント下間隔"
        Me.lblダミーforコメント下間隔.Style = ""
        Me.lblダミーforコメント下間隔.Text = ""
        Me.lblダミーforコメント下間隔.Top = 2.205906!
        Me.lblダミーforコメント下間隔.Width = 0.2708662!
        '
        'Label1
        '
        Me.Label1.Height = 0.1464569!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.2811024!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "background-color: Yellow"
        Me.Label1.Text = "←消さないでください。（コメントが下に伸びたとき、明細との間隔を保持するために必要です)" &
            ""
        Me.Label1.Top = 2.205906!
        Me.Label1.Visible = False
        Me.Label1.Width = 5.040946!
        '
        'picロゴ
        '
        Me.picロゴ.Height = 0.472441!
        Me.picロゴ.HyperLink = Nothing
        Me.picロゴ.ImageData = Nothing
        Me.picロゴ.Left = 4.859843!
        Me.picロゴ.Name = "picロゴ"
        Me.picロゴ.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
        Me.picロゴ.Top = 0.0!
        Me.picロゴ.Width = 0.472441!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2165354!
        Me.txtPageCount.Left = 7.374016!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "background-color: Yellow; vertical-align: bottom"
        Me.txtPageCount.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Count
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Text = Nothing
        Me.txtPageCount.Top = 1.948425!
        Me.txtPageCount.Visible = False
        Me.txtPageCount.Width = 0.2086614!
        '
        'lbl送信元TEL
        '
        Me.lbl送信元TEL.Height = 0.1948819!
        Me.lbl送信元TEL.HyperLink = Nothing
        Me.lbl送信元TEL.Left = 6.277559!
        Me.lbl送信元TEL.Name = "lbl送信元TEL"
        Me.lbl送信元TEL.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: left; text-justify: auto"
        Me.lbl送信元TEL.Text = "電話："
        Me.lbl送信元TEL.Top = 1.12756!
        Me.lbl送信元TEL.Width = 0.4877954!
        '
        'GroupFooterWhole
        '
        Me.GroupFooterWhole.CanShrink = True
        Me.GroupFooterWhole.Height = 0.0!
        Me.GroupFooterWhole.Name = "GroupFooterWhole"
        '
        'GroupHeader
        '
        Me.GroupHeader.CanShrink = True
        Me.GroupHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label2, Me.lbl単位数_超過分, Me.lbl単位数_予定分, Me.lblNo, Me.lbl単位数_国保請求, Me.lbl氏名, Me.Line1, Me.lbl該当月, Me.lbl担当CM, Me.Line9, Me.Line10, Me.Line12, Me.Line14, Me.Line16, Me.Line18, Me.Line20, Me.Line2, Me.Line8, Me.Line22})
        Me.GroupHeader.Height = 0.2675743!
        Me.GroupHeader.Name = "GroupHeader"
        Me.GroupHeader.RepeatStyle = GrapeCity.ActiveReports.SectionReportModel.RepeatStyle.OnPage
        '
        'Label2
        '
        Me.Label2.Height = 0.1947014!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 7.436615!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-family: ＭＳ ゴシック; font-size: 12pt; text-align: center"
        Me.Label2.Text = "申請区分"
        Me.Label2.Top = 0.03070866!
        Me.Label2.Width = 2.417323!
        '
        'lbl単位数_超過分
        '
        Me.lbl単位数_超過分.Height = 0.1947014!
        Me.lbl単位数_超過分.HyperLink = Nothing
        Me.lbl単位数_超過分.Left = 6.5437!
        Me.lbl単位数_超過分.Name = "lbl単位数_超過分"
        Me.lbl単位数_超過分.Style = "font-family: ＭＳ ゴシック; font-size: 12pt; text-align: center"
        Me.lbl単位数_超過分.Text = "超過分"
        Me.lbl単位数_超過分.Top = 0.03070866!
        Me.lbl単位数_超過分.Width = 0.8803162!
        '
        'lbl単位数_予定分
        '
        Me.lbl単位数_予定分.Height = 0.1947014!
        Me.lbl単位数_予定分.HyperLink = Nothing
        Me.lbl単位数_予定分.Left = 4.779922!
        Me.lbl単位数_予定分.Name = "lbl単位数_予定分"
        Me.lbl単位数_予定分.Style = "font-family: ＭＳ ゴシック; font-size: 12pt; text-align: center"
        Me.lbl単位数_予定分.Text = "予定分"
        Me.lbl単位数_予定分.Top = 0.03070866!
        Me.lbl単位数_予定分.Width = 0.8637792!
        '
        'lblNo
        '
        Me.lblNo.Height = 0.1947014!
        Me.lblNo.HyperLink = Nothing
        Me.lblNo.Left = 0.0!
        Me.lblNo.Name = "lblNo"
        Me.lblNo.Style = "font-family: ＭＳ ゴシック; font-size: 12pt; text-align: center"
        Me.lblNo.Text = "No."
        Me.lblNo.Top = 0.03070866!
        Me.lblNo.Width = 0.4688977!
        '
        'lbl単位数_国保請求
        '
        Me.lbl単位数_国保請求.Height = 0.1947014!
        Me.lbl単位数_国保請求.HyperLink = Nothing
        Me.lbl単位数_国保請求.Left = 5.646851!
        Me.lbl単位数_国保請求.Name = "lbl単位数_国保請求"
        Me.lbl単位数_国保請求.Style = "font-family: ＭＳ ゴシック; font-size: 12pt; text-align: center"
        Me.lbl単位数_国保請求.Text = "国保請求"
        Me.lbl単位数_国保請求.Top = 0.03070866!
        Me.lbl単位数_国保請求.Width = 0.8637792!
        '
        'lbl氏名
        '
        Me.lbl氏名.Height = 0.1947014!
        Me.lbl氏名.HyperLink = Nothing
        Me.lbl氏名.Left = 1.180709!
        Me.lbl氏名.Name = "lbl氏名"
        Me.lbl氏名.Style = "font-family: ＭＳ ゴシック; font-size: 12pt; text-align: center"
        Me.lbl氏名.Text = "利用者名"
        Me.lbl氏名.Top = 0.03070866!
        Me.lbl氏名.Width = 1.824409!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0!
        Me.Line1.Width = 9.853937!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 9.853937!
        Me.Line1.Y1 = 0.0!
        Me.Line1.Y2 = 0.0!
        '
        'lbl該当月
        '
        Me.lbl該当月.Height = 0.1947014!
        Me.lbl該当月.HyperLink = Nothing
        Me.lbl該当月.Left = 0.4826772!
        Me.lbl該当月.Name = "lbl該当月"
        Me.lbl該当月.Style = "font-family: ＭＳ ゴシック; font-size: 12pt; text-align: center"
        Me.lbl該当月.Text = "該当月"
        Me.lbl該当月.Top = 0.03070866!
        Me.lbl該当月.Width = 0.6980312!
        '
        'lbl担当CM
        '
        Me.lbl担当CM.Height = 0.1947014!
        Me.lbl担当CM.HyperLink = Nothing
        Me.lbl担当CM.Left = 3.022834!
        Me.lbl担当CM.Name = "lbl担当CM"
        Me.lbl担当CM.Style = "font-family: ＭＳ ゴシック; font-size: 12pt; text-align: center"
        Me.lbl担当CM.Text = "ケアマネジャー"
        Me.lbl担当CM.Top = 0.03070866!
        Me.lbl担当CM.Width = 1.736614!
        '
        'Line9
        '
        Me.Line9.Height = 0.2606299!
        Me.Line9.Left = 0.4688977!
        Me.Line9.LineWeight = 1.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 0.0!
        Me.Line9.Width = 0.0!
        Me.Line9.X1 = 0.4688977!
        Me.Line9.X2 = 0.4688977!
        Me.Line9.Y1 = 0.0!
        Me.Line9.Y2 = 0.2606299!
        '
        'Line10
        '
        Me.Line10.Height = 0.26063!
        Me.Line10.Left = 3.005117!
        Me.Line10.LineWeight = 1.0!
        Me.Line10.Name = "Line10"
        Me.Line10.Top = 0.0!
        Me.Line10.Width = 0.0!
        Me.Line10.X1 = 3.005117!
        Me.Line10.X2 = 3.005117!
        Me.Line10.Y1 = 0.0!
        Me.Line10.Y2 = 0.26063!
        '
        'Line12
        '
        Me.Line12.Height = 0.2606299!
        Me.Line12.Left = 5.643703!
        Me.Line12.LineWeight = 1.0!
        Me.Line12.Name = "Line12"
        Me.Line12.Top = 0.0!
        Me.Line12.Width = 0.0!
        Me.Line12.X1 = 5.643703!
        Me.Line12.X2 = 5.643703!
        Me.Line12.Y1 = 0.0!
        Me.Line12.Y2 = 0.2606299!
        '
        'Line14
        '
        Me.Line14.Height = 0.2606299!
        Me.Line14.Left = 7.424016!
        Me.Line14.LineWeight = 1.0!
        Me.Line14.Name = "Line14"
        Me.Line14.Top = 0.0!
        Me.Line14.Width = 0.0!
        Me.Line14.X1 = 7.424016!
        Me.Line14.X2 = 7.424016!
        Me.Line14.Y1 = 0.0!
        Me.Line14.Y2 = 0.2606299!
        '
        'Line16
        '
        Me.Line16.Height = 0.2606299!
        Me.Line16.Left = 1.180709!
        Me.Line16.LineWeight = 1.0!
        Me.Line16.Name = "Line16"
        Me.Line16.Top = 0.0!
        Me.Line16.Width = 0.0!
        Me.Line16.X1 = 1.180709!
        Me.Line16.X2 = 1.180709!
        Me.Line16.Y1 = 0.0!
        Me.Line16.Y2 = 0.2606299!
        '
        'Line18
        '
        Me.Line18.Height = 0.2606298!
        Me.Line18.Left = 4.779922!
        Me.Line18.LineWeight = 1.0!
        Me.Line18.Name = "Line18"
        Me.Line18.Top = 0.0!
        Me.Line18.Width = 0.0!
        Me.Line18.X1 = 4.779922!
        Me.Line18.X2 = 4.779922!
        Me.Line18.Y1 = 0.0!
        Me.Line18.Y2 = 0.2606298!
        '
        'Line20
        '
        Me.Line20.Height = 0.2606298!
        Me.Line20.Left = 6.521654!
        Me.Line20.LineWeight = 1.0!
        Me.Line20.Name = "Line20"
        Me.Line20.Top = 0.0!
        Me.Line20.Width = 0.0!
        Me.Line20.X1 = 6.521654!
        Me.Line20.X2 = 6.521654!
        Me.Line20.Y1 = 0.0!
        Me.Line20.Y2 = 0.2606298!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.2606299!
        Me.Line2.Width = 9.853937!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 9.853937!
        Me.Line2.Y1 = 0.2606299!
        Me.Line2.Y2 = 0.2606299!
        '
        'Line8
        '
        Me.Line8.Height = 0.2606299!
        Me.Line8.Left = 0.0!
        Me.Line8.LineWeight = 1.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 0.0!
        Me.Line8.Width = 0.0!
        Me.Line8.X1 = 0.0!
        Me.Line8.X2 = 0.0!
        Me.Line8.Y1 = 0.0!
        Me.Line8.Y2 = 0.2606299!
        '
        'Line22
        '
        Me.Line22.Height = 0.2606299!
        Me.Line22.Left = 9.853938!
        Me.Line22.LineWeight = 1.0!
        Me.Line22.Name = "Line22"
        Me.Line22.Top = 0.0!
        Me.Line22.Width = 0.0!
        Me.Line22.X1 = 9.853938!
        Me.Line22.X2 = 9.853938!
        Me.Line22.Y1 = 0.0!
        Me.Line22.Y2 = 0.2606299!
        '
        'GroupFooter
        '
        Me.GroupFooter.Height = 0.0!
        Me.GroupFooter.Name = "GroupFooter"
        '
        'rpt提供票別表_送信票
        '
        Me.PageSettings.DefaultPaperSize = False
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.3858268!
        Me.PageSettings.Margins.Left = 0.472441!
        Me.PageSettings.Margins.Right = 0.3937007!
        Me.PageSettings.Margins.Top = 0.3937007!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.PrintWidth = 10.74803!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeaderWhole)
        Me.Sections.Add(Me.GroupHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter)
        Me.Sections.Add(Me.GroupFooterWhole)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txt申請区分, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt単位数_予定分, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt単位数_国保請求, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt担当CM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt氏名, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt該当月, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.recordIndexHiddenTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt単位数_超過分, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt現在ページ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtスラッシュ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt最大ページ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblレポートタイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl提供事業所名, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt提供事業所名, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl提供事業所住所, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt提供事業所住所, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl提供事業所TEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt提供事業所TEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt提供事業所FAX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl提供事業所FAX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtコメント, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl送信元, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt送信元事業所名, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt送信元住所, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt送信元TEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl送信元FAX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt送信元FAX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl合計, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt合計利用者数, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt合計枚数, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl送付担当, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt送付担当, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblダミーforコメント下間隔, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picロゴ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl送信元TEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl単位数_超過分, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl単位数_予定分, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl単位数_国保請求, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl氏名, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl該当月, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl担当CM, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents txt現在ページ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtスラッシュ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt最大ページ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents GroupHeaderWhole As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooterWhole As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents txt該当月 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt氏名 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt単位数_国保請求 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt担当CM As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line13 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents recordIndexHiddenTextBox As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtNo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line17 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line19 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents txt単位数_予定分 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line21 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents GroupHeader As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooter As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents lbl単位数_予定分 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblNo As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl単位数_国保請求 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl氏名 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents lbl該当月 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl担当CM As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line10 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line14 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line16 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line18 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line20 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents shp合計 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents shp宛て先_送信元 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents lblレポートタイトル As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl提供事業所名 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt提供事業所名 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lbl提供事業所住所 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt提供事業所住所 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lbl提供事業所TEL As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt提供事業所TEL As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt提供事業所FAX As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lbl提供事業所FAX As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtコメント As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lbl送信元 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt送信元事業所名 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt送信元住所 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt送信元TEL As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lbl送信元FAX As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt送信元FAX As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lbl合計 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt合計利用者数 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt合計枚数 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lbl送付担当 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt送付担当 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line15 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents lblダミーforコメント下間隔 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents picロゴ As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lbl送信元TEL As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt単位数_超過分 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lbl単位数_超過分 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line22 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line23 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents txt申請区分 As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
