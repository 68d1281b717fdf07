<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class rpt同報FAX
    Inherits GrapeCity.ActiveReports.SectionReport

    'レポートはコンポーネント一覧に後処理を実行するために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'メモ: 以下のプロシージャは ActiveReports デザイナーで必要です。
    'ActiveReports デザイナーを使用して変更できます。
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rpt同報FAX))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtコメント = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.recordIndexHiddenTextBox = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.送信先GroupHeader = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.shp宛て先_送信元 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lbl送信元TEL = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt送信元住所 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lbl送付担当 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt送信元事業所名 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line15 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lbl送信先事業所TEL = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt送信日付 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.picロゴ = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.txt送信枚数 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt送信元郵便番号 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lbl送信元FAX = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt送信先事業所FAX = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt送信先事業所TEL = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt送信元FAX = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblレポートタイトル = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt送付担当 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt送信元TEL = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lbl送信先事業所FAX = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFaxLogo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt送信先事業所名 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lbl送信枚数 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl送信日付 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl送信元 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtGroupPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.送信先GroupFooter = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.txtフッタ左 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.reportInfo = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.txtコメント, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.recordIndexHiddenTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl送信元TEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt送信元住所, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl送付担当, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt送信元事業所名, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl送信先事業所TEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt送信日付, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picロゴ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt送信枚数, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt送信元郵便番号, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl送信元FAX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt送信先事業所FAX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt送信先事業所TEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt送信元FAX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblレポートタイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt送付担当, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt送信元TEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl送信先事業所FAX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFaxLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt送信先事業所名, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl送信枚数, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl送信日付, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl送信元, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGroupPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtフッタ左, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.reportInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtコメント, Me.recordIndexHiddenTextBox})
        Me.Detail.Height = 6.55353!
        Me.Detail.Name = "Detail"
        '
        'txtコメント
        '
        Me.txtコメント.CanShrink = True
        Me.txtコメント.Height = 6.102362!
        Me.txtコメント.Left = 0.2708662!
        Me.txtコメント.LineSpacing = 9.0!
        Me.txtコメント.Name = "txtコメント"
        Me.txtコメント.Style = "font-family: ＭＳ ゴシック; font-size: 11.25pt; white-space: nowrap"
        Me.txtコメント.Text = resources.GetString("txtコメント.Text")
        Me.txtコメント.Top = 0.4094489!
        Me.txtコメント.Width = 6.311024!
        '
        'recordIndexHiddenTextBox
        '
        Me.recordIndexHiddenTextBox.CanGrow = False
        Me.recordIndexHiddenTextBox.DataField = "RecordIndex" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.recordIndexHiddenTextBox.Height = 0.1877953!
        Me.recordIndexHiddenTextBox.Left = 0.0!
        Me.recordIndexHiddenTextBox.Name = "recordIndexHiddenTextBox"
        Me.recordIndexHiddenTextBox.Style = "background-color: Yellow"
        Me.recordIndexHiddenTextBox.Text = Nothing
        Me.recordIndexHiddenTextBox.Top = 0.4094489!
        Me.recordIndexHiddenTextBox.Visible = False
        Me.recordIndexHiddenTextBox.Width = 0.3019686!
        '
        '送信先GroupHeader
        '
        Me.送信先GroupHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.shp宛て先_送信元, Me.Line4, Me.lbl送信元TEL, Me.txt送信元住所, Me.Line1, Me.lbl送付担当, Me.Label1, Me.txt送信元事業所名, Me.Line15, Me.lbl送信先事業所TEL, Me.txt送信日付, Me.picロゴ, Me.txt送信枚数, Me.txt送信元郵便番号, Me.lbl送信元FAX, Me.txt送信先事業所FAX, Me.txt送信先事業所TEL, Me.txt送信元FAX, Me.lblレポートタイトル, Me.txt送付担当, Me.txt送信元TEL, Me.lbl送信先事業所FAX, Me.lblFaxLogo, Me.txt送信先事業所名, Me.lbl送信枚数, Me.lbl送信日付, Me.lbl送信元, Me.txtGroupPageCount})
        Me.送信先GroupHeader.DataField = "RecordIndex"
        Me.送信先GroupHeader.Height = 3.927083!
        Me.送信先GroupHeader.Name = "送信先GroupHeader"
        Me.送信先GroupHeader.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.Before
        '
        'shp宛て先_送信元
        '
        Me.shp宛て先_送信元.Height = 1.653543!
        Me.shp宛て先_送信元.Left = 1.783465!
        Me.shp宛て先_送信元.Name = "shp宛て先_送信元"
        Me.shp宛て先_送信元.RoundingRadius = 20.0!
        Me.shp宛て先_送信元.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.shp宛て先_送信元.Top = 1.334646!
        Me.shp宛て先_送信元.Width = 5.226772!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.09212549!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 3.583465!
        Me.Line4.Width = 6.837797!
        Me.Line4.X1 = 0.09212549!
        Me.Line4.X2 = 6.929922!
        Me.Line4.Y1 = 3.583465!
        Me.Line4.Y2 = 3.583465!
        '
        'lbl送信元TEL
        '
        Me.lbl送信元TEL.Height = 0.1948819!
        Me.lbl送信元TEL.HyperLink = Nothing
        Me.lbl送信元TEL.Left = 2.3874!
        Me.lbl送信元TEL.Name = "lbl送信元TEL"
        Me.lbl送信元TEL.Style = "font-family: ＭＳ ゴシック; font-size: 11.25pt; text-align: left; text-justify: auto"
        Me.lbl送信元TEL.Text = "ＴＥＬ："
        Me.lbl送信元TEL.Top = 2.441339!
        Me.lbl送信元TEL.Width = 0.7043307!
        '
        'txt送信元住所
        '
        Me.txt送信元住所.CanGrow = False
        Me.txt送信元住所.Height = 0.3346457!
        Me.txt送信元住所.Left = 3.04685!
        Me.txt送信元住所.LineSpacing = 1.0!
        Me.txt送信元住所.Name = "txt送信元住所"
        Me.txt送信元住所.Style = "font-family: ＭＳ ゴシック; font-size: 11.25pt; ddo-char-set: 128"
        Me.txt送信元住所.Text = "東京都見本市見本町1-2-3○○○○" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "見本ビル4F"
        Me.txt送信元住所.Top = 2.054725!
        Me.txt送信元住所.Width = 3.942914!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.09212549!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 3.268505!
        Me.Line1.Width = 6.837797!
        Me.Line1.X1 = 0.09212549!
        Me.Line1.X2 = 6.929922!
        Me.Line1.Y1 = 3.268505!
        Me.Line1.Y2 = 3.268505!
        '
        'lbl送付担当
        '
        Me.lbl送付担当.Height = 0.1947014!
        Me.lbl送付担当.HyperLink = Nothing
        Me.lbl送付担当.Left = 2.387401!
        Me.lbl送付担当.Name = "lbl送付担当"
        Me.lbl送付担当.Style = "font-family: ＭＳ ゴシック; font-size: 11.25pt; text-align: left; text-justify: auto"
        Me.lbl送付担当.Text = "担　当："
        Me.lbl送付担当.Top = 2.677166!
        Me.lbl送付担当.Width = 0.7043307!
        '
        'Label1
        '
        Me.Label1.Height = 0.1947014!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 2.3874!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-family: ＭＳ ゴシック; font-size: 11.25pt"
        Me.Label1.Text = "住　所："
        Me.Label1.Top = 1.859843!
        Me.Label1.Width = 0.7043307!
        '
        'txt送信元事業所名
        '
        Me.txt送信元事業所名.CanGrow = False
        Me.txt送信元事業所名.Height = 0.3346457!
        Me.txt送信元事業所名.Left = 3.04685!
        Me.txt送信元事業所名.Name = "txt送信元事業所名"
        Me.txt送信元事業所名.Style = "font-family: ＭＳ ゴシック; font-size: 11.25pt; white-space: nowrap; ddo-char-set: 128"
        Me.txt送信元事業所名.Text = "★株式会社サンプル　見本ジム見本台９０１２３４５2行目"
        Me.txt送信元事業所名.Top = 1.479532!
        Me.txt送信元事業所名.Width = 3.942914!
        '
        'Line15
        '
        Me.Line15.Height = 0.0!
        Me.Line15.Left = 0.0921259!
        Me.Line15.LineWeight = 1.0!
        Me.Line15.Name = "Line15"
        Me.Line15.Top = 3.898426!
        Me.Line15.Width = 6.837796!
        Me.Line15.X1 = 0.0921259!
        Me.Line15.X2 = 6.929922!
        Me.Line15.Y1 = 3.898426!
        Me.Line15.Y2 = 3.898426!
        '
        'lbl送信先事業所TEL
        '
        Me.lbl送信先事業所TEL.Height = 0.1947014!
        Me.lbl送信先事業所TEL.HyperLink = Nothing
        Me.lbl送信先事業所TEL.Left = 0.2708657!
        Me.lbl送信先事業所TEL.Name = "lbl送信先事業所TEL"
        Me.lbl送信先事業所TEL.Style = "font-family: ＭＳ ゴシック; font-size: 11.25pt"
        Me.lbl送信先事業所TEL.Text = "ＴＥＬ："
        Me.lbl送信先事業所TEL.Top = 3.345671!
        Me.lbl送信先事業所TEL.Width = 0.7503937!
        '
        'txt送信日付
        '
        Me.txt送信日付.CanGrow = False
        Me.txt送信日付.Height = 0.1979167!
        Me.txt送信日付.Left = 4.456298!
        Me.txt送信日付.Name = "txt送信日付"
        Me.txt送信日付.OutputFormat = resources.GetString("txt送信日付.OutputFormat")
        Me.txt送信日付.Style = "font-family: ＭＳ ゴシック; font-size: 11.25pt"
        Me.txt送信日付.Text = "★2013年10月10日"
        Me.txt送信日付.Top = 3.347639!
        Me.txt送信日付.Width = 2.072441!
        '
        'picロゴ
        '
        Me.picロゴ.Height = 0.472441!
        Me.picロゴ.HyperLink = Nothing
        Me.picロゴ.ImageData = Nothing
        Me.picロゴ.Left = 1.862599!
        Me.picロゴ.Name = "picロゴ"
        Me.picロゴ.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picロゴ.Top = 1.418111!
        Me.picロゴ.Width = 0.472441!
        '
        'txt送信枚数
        '
        Me.txt送信枚数.CanGrow = False
        Me.txt送信枚数.Height = 0.1979167!
        Me.txt送信枚数.Left = 4.456298!
        Me.txt送信枚数.Name = "txt送信枚数"
        Me.txt送信枚数.Style = "font-family: ＭＳ ゴシック; font-size: 11.25pt"
        Me.txt送信枚数.Text = "★２枚（本状含む）"
        Me.txt送信枚数.Top = 3.672836!
        Me.txt送信枚数.Width = 2.07126!
        '
        'txt送信元郵便番号
        '
        Me.txt送信元郵便番号.CanGrow = False
        Me.txt送信元郵便番号.Height = 0.1979167!
        Me.txt送信元郵便番号.Left = 3.04685!
        Me.txt送信元郵便番号.Name = "txt送信元郵便番号"
        Me.txt送信元郵便番号.Style = "font-family: ＭＳ ゴシック; font-size: 11.25pt; ddo-char-set: 128"
        Me.txt送信元郵便番号.Text = "★〒000-0000"
        Me.txt送信元郵便番号.Top = 1.856694!
        Me.txt送信元郵便番号.Width = 1.262597!
        '
        'lbl送信元FAX
        '
        Me.lbl送信元FAX.Height = 0.1947014!
        Me.lbl送信元FAX.HyperLink = Nothing
        Me.lbl送信元FAX.Left = 4.512205!
        Me.lbl送信元FAX.Name = "lbl送信元FAX"
        Me.lbl送信元FAX.Style = "font-family: ＭＳ ゴシック; font-size: 11.25pt; text-align: left; text-justify: auto"
        Me.lbl送信元FAX.Text = "ＦＡＸ："
        Me.lbl送信元FAX.Top = 2.441339!
        Me.lbl送信元FAX.Width = 0.7043307!
        '
        'txt送信先事業所FAX
        '
        Me.txt送信先事業所FAX.CanGrow = False
        Me.txt送信先事業所FAX.Height = 0.1979167!
        Me.txt送信先事業所FAX.Left = 1.02126!
        Me.txt送信先事業所FAX.Name = "txt送信先事業所FAX"
        Me.txt送信先事業所FAX.Style = "font-family: ＭＳ ゴシック; font-size: 11.25pt"
        Me.txt送信先事業所FAX.Text = "★000-000-0002"
        Me.txt送信先事業所FAX.Top = 3.670866!
        Me.txt送信先事業所FAX.Width = 2.07126!
        '
        'txt送信先事業所TEL
        '
        Me.txt送信先事業所TEL.CanGrow = False
        Me.txt送信先事業所TEL.Height = 0.1979167!
        Me.txt送信先事業所TEL.Left = 1.02126!
        Me.txt送信先事業所TEL.Name = "txt送信先事業所TEL"
        Me.txt送信先事業所TEL.Style = "font-family: ＭＳ ゴシック; font-size: 11.25pt"
        Me.txt送信先事業所TEL.Text = "★000-000-0001"
        Me.txt送信先事業所TEL.Top = 3.345671!
        Me.txt送信先事業所TEL.Width = 2.072441!
        '
        'txt送信元FAX
        '
        Me.txt送信元FAX.CanGrow = False
        Me.txt送信元FAX.Height = 0.1979167!
        Me.txt送信元FAX.Left = 5.187405!
        Me.txt送信元FAX.Name = "txt送信元FAX"
        Me.txt送信元FAX.Style = "font-family: ＭＳ ゴシック; font-size: 11.25pt; ddo-char-set: 128"
        Me.txt送信元FAX.Text = "★000-000-0002"
        Me.txt送信元FAX.Top = 2.441339!
        Me.txt送信元FAX.Width = 1.445272!
        '
        'lblレポートタイトル
        '
        Me.lblレポートタイトル.Height = 0.3476378!
        Me.lblレポートタイトル.HyperLink = Nothing
        Me.lblレポートタイトル.Left = 0.0!
        Me.lblレポートタイトル.Name = "lblレポートタイトル"
        Me.lblレポートタイトル.Style = "font-family: ＭＳ ゴシック; font-size: 20.25pt; font-weight: bold"
        Me.lblレポートタイトル.Text = "■到達確認依頼ああああああああ"
        Me.lblレポートタイトル.Top = 0.196063!
        Me.lblレポートタイトル.Width = 4.581103!
        '
        'txt送付担当
        '
        Me.txt送付担当.CanGrow = False
        Me.txt送付担当.Height = 0.1979167!
        Me.txt送付担当.Left = 3.04685!
        Me.txt送付担当.Name = "txt送付担当"
        Me.txt送付担当.Style = "font-family: ＭＳ ゴシック; font-size: 11.25pt; ddo-char-set: 128"
        Me.txt送付担当.Text = "★山田　太郎"
        Me.txt送付担当.Top = 2.683073!
        Me.txt送付担当.Width = 3.942914!
        '
        'txt送信元TEL
        '
        Me.txt送信元TEL.CanGrow = False
        Me.txt送信元TEL.Height = 0.1979167!
        Me.txt送信元TEL.Left = 3.04685!
        Me.txt送信元TEL.Name = "txt送信元TEL"
        Me.txt送信元TEL.Style = "font-family: ＭＳ ゴシック; font-size: 11.25pt; ddo-char-set: 128"
        Me.txt送信元TEL.Text = "★000-000-0001"
        Me.txt送信元TEL.Top = 2.441339!
        Me.txt送信元TEL.Width = 1.465355!
        '
        'lbl送信先事業所FAX
        '
        Me.lbl送信先事業所FAX.Height = 0.1947014!
        Me.lbl送信先事業所FAX.HyperLink = Nothing
        Me.lbl送信先事業所FAX.Left = 0.2708657!
        Me.lbl送信先事業所FAX.Name = "lbl送信先事業所FAX"
        Me.lbl送信先事業所FAX.Style = "font-family: ＭＳ ゴシック; font-size: 11.25pt"
        Me.lbl送信先事業所FAX.Text = "ＦＡＸ："
        Me.lbl送信先事業所FAX.Top = 3.670866!
        Me.lbl送信先事業所FAX.Width = 0.7503937!
        '
        'lblFaxLogo
        '
        Me.lblFaxLogo.CharacterSpacing = 1.0!
        Me.lblFaxLogo.Height = 1.275591!
        Me.lblFaxLogo.HyperLink = Nothing
        Me.lblFaxLogo.Left = 4.081103!
        Me.lblFaxLogo.Name = "lblFaxLogo"
        Me.lblFaxLogo.Style = "color: DarkGray; font-family: HGS創英角ｺﾞｼｯｸUB; font-size: 95.25pt; font-weight" &
    ": bold; text-align: right; ddo-char-set: 128"
        Me.lblFaxLogo.Text = "FAX"
        Me.lblFaxLogo.Top = 0.0!
        Me.lblFaxLogo.Width = 2.929133!
        '
        'txt送信先事業所名
        '
        Me.txt送信先事業所名.CanGrow = False
        Me.txt送信先事業所名.Height = 0.618504!
        Me.txt送信先事業所名.Left = 0.2708662!
        Me.txt送信先事業所名.Name = "txt送信先事業所名"
        Me.txt送信先事業所名.Style = "font-family: ＭＳ ゴシック; font-size: 12.75pt; white-space: nowrap"
        Me.txt送信先事業所名.Text = "★サンプル６７８９10１２３４５６７８９20１２３４５６７８９30１２３４５６７８９40１２３４５" &
    "６７８９50 御中"
        Me.txt送信先事業所名.Top = 0.6570867!
        Me.txt送信先事業所名.Width = 4.310237!
        '
        'lbl送信枚数
        '
        Me.lbl送信枚数.Height = 0.1947014!
        Me.lbl送信枚数.HyperLink = Nothing
        Me.lbl送信枚数.Left = 3.594095!
        Me.lbl送信枚数.Name = "lbl送信枚数"
        Me.lbl送信枚数.Style = "font-family: ＭＳ ゴシック; font-size: 11.25pt"
        Me.lbl送信枚数.Text = "送信枚数："
        Me.lbl送信枚数.Top = 3.672836!
        Me.lbl送信枚数.Width = 0.8622041!
        '
        'lbl送信日付
        '
        Me.lbl送信日付.Height = 0.1947014!
        Me.lbl送信日付.HyperLink = Nothing
        Me.lbl送信日付.Left = 3.594095!
        Me.lbl送信日付.Name = "lbl送信日付"
        Me.lbl送信日付.Style = "font-family: ＭＳ ゴシック; font-size: 11.25pt"
        Me.lbl送信日付.Text = "送信日付："
        Me.lbl送信日付.Top = 3.34764!
        Me.lbl送信日付.Width = 0.8622041!
        '
        'lbl送信元
        '
        Me.lbl送信元.Height = 0.1947014!
        Me.lbl送信元.HyperLink = Nothing
        Me.lbl送信元.Left = 2.394487!
        Me.lbl送信元.Name = "lbl送信元"
        Me.lbl送信元.Style = "font-family: ＭＳ ゴシック; font-size: 11.25pt"
        Me.lbl送信元.Text = "送信元："
        Me.lbl送信元.Top = 1.482678!
        Me.lbl送信元.Width = 0.7043313!
        '
        'txtGroupPageCount
        '
        Me.txtGroupPageCount.CanGrow = False
        Me.txtGroupPageCount.Height = 0.1877953!
        Me.txtGroupPageCount.Left = 0.0!
        Me.txtGroupPageCount.Name = "txtGroupPageCount"
        Me.txtGroupPageCount.Style = "background-color: Yellow"
        Me.txtGroupPageCount.SummaryGroup = "送信先GroupHeader"
        Me.txtGroupPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtGroupPageCount.Text = Nothing
        Me.txtGroupPageCount.Top = 0.0!
        Me.txtGroupPageCount.Visible = False
        Me.txtGroupPageCount.Width = 0.3019686!
        '
        '送信先GroupFooter
        '
        Me.送信先GroupFooter.Height = 0.0!
        Me.送信先GroupFooter.Name = "送信先GroupFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.CanGrow = False
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtフッタ左, Me.reportInfo, Me.Line2})
        Me.PageFooter.Height = 0.3346457!
        Me.PageFooter.Name = "PageFooter"
        '
        'txtフッタ左
        '
        Me.txtフッタ左.CanGrow = False
        Me.txtフッタ左.Height = 0.2952756!
        Me.txtフッタ左.Left = 0.0!
        Me.txtフッタ左.Name = "txtフッタ左"
        Me.txtフッタ左.Style = "font-family: ＭＳ ゴシック; font-size: 9pt; white-space: nowrap"
        Me.txtフッタ左.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０"
        Me.txtフッタ左.Top = 0.03070866!
        Me.txtフッタ左.Width = 3.166536!
        '
        'reportInfo
        '
        Me.reportInfo.FormatString = "{PageNumber} / {PageCount}"
        Me.reportInfo.Height = 0.2519685!
        Me.reportInfo.Left = 3.09252!
        Me.reportInfo.Name = "reportInfo"
        Me.reportInfo.Style = "text-align: center"
        Me.reportInfo.SummaryGroup = "送信先GroupHeader"
        Me.reportInfo.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.reportInfo.Top = 0.03070866!
        Me.reportInfo.Width = 0.9366143!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.0!
        Me.Line2.Width = 7.010237!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 7.010237!
        Me.Line2.Y1 = 0.0!
        Me.Line2.Y2 = 0.0!
        '
        'rpt同報FAX
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.3937007!
        Me.PageSettings.Margins.Left = 0.472441!
        Me.PageSettings.Margins.Right = 0.3937007!
        Me.PageSettings.Margins.Top = 0.7874016!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.PrintWidth = 7.086614!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.送信先GroupHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.送信先GroupFooter)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size" &
            ": 10pt; color: Black; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtコメント, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.recordIndexHiddenTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl送信元TEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt送信元住所, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl送付担当, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt送信元事業所名, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl送信先事業所TEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt送信日付, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picロゴ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt送信枚数, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt送信元郵便番号, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl送信元FAX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt送信先事業所FAX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt送信先事業所TEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt送信元FAX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblレポートタイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt送付担当, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt送信元TEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl送信先事業所FAX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFaxLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt送信先事業所名, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl送信枚数, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl送信日付, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl送信元, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGroupPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtフッタ左, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.reportInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents txtコメント As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents recordIndexHiddenTextBox As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents 送信先GroupHeader As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents 送信先GroupFooter As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents txtフッタ左 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents reportInfo As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents lbl送信元TEL As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt送信元住所 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents lbl送付担当 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt送信元事業所名 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line15 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents lbl送信先事業所TEL As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt送信日付 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents picロゴ As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents txt送信枚数 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt送信元郵便番号 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lbl送信元FAX As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents shp宛て先_送信元 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents txt送信先事業所FAX As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt送信先事業所TEL As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt送信元FAX As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblレポートタイトル As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt送付担当 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt送信元TEL As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lbl送信先事業所FAX As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblFaxLogo As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt送信先事業所名 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lbl送信枚数 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl送信日付 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl送信元 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtGroupPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
End Class
