<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rptサービス計画作成状況一覧
    Inherits BelriTix.AbstractRptFc標準フォーマット_横

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptサービス計画作成状況一覧))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line14 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line15 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblseparate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblseparate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox2, Me.TextBox1, Me.Line1, Me.Line2, Me.TextBox3, Me.TextBox4, Me.TextBox5, Me.TextBox6, Me.TextBox7, Me.TextBox8, Me.TextBox9, Me.TextBox10, Me.TextBox11, Me.TextBox12, Me.Line3, Me.Line4, Me.Line5, Me.Line6, Me.Line7, Me.Line8, Me.Line9, Me.Line10, Me.Line11, Me.Line12, Me.Line13, Me.Line14, Me.Line15})
        Me.Detail.Height = 0.2086615!
        Me.Detail.Name = "Detail"
        Me.Detail.RepeatToFill = True
        '
        'TextBox2
        '
        Me.TextBox2.DataField = "利用者名"
        Me.TextBox2.Height = 0.2086614!
        Me.TextBox2.Left = 0.2586614!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Style = "font-size: 9.75pt; text-align: left; vertical-align: middle; ddo-char-set: 128"
        Me.TextBox2.Text = "神無月　とおこ"
        Me.TextBox2.Top = 0.0!
        Me.TextBox2.Width = 1.140945!
        '
        'TextBox1
        '
        Me.TextBox1.DataField = "表示用_行番号"
        Me.TextBox1.Height = 0.2086614!
        Me.TextBox1.Left = 0.02047247!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "font-size: 9.75pt; text-align: center; vertical-align: middle; ddo-char-set: 128"& _ 
    ""
        Me.TextBox1.Text = "010"
        Me.TextBox1.Top = 0.0!
        Me.TextBox1.Width = 0.2362205!
        '
        'Line1
        '
        Me.Line1.Height = 0.2086122!
        Me.Line1.Left = 0.02047244!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 4.926324E-05!
        Me.Line1.Width = 0.0007709339!
        Me.Line1.X1 = 0.02047244!
        Me.Line1.X2 = 0.02124338!
        Me.Line1.Y1 = 0.2086614!
        Me.Line1.Y2 = 4.926324E-05!
        '
        'Line2
        '
        Me.Line2.Height = 0.2086121!
        Me.Line2.Left = 0.2566929!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 4.929304E-05!
        Me.Line2.Width = 0.0007709265!
        Me.Line2.X1 = 0.2566929!
        Me.Line2.X2 = 0.2574639!
        Me.Line2.Y1 = 0.2086614!
        Me.Line2.Y2 = 4.929304E-05!
        '
        'TextBox3
        '
        Me.TextBox3.DataField = "被保険者番号"
        Me.TextBox3.Height = 0.2086614!
        Me.TextBox3.Left = 1.399212!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Style = "font-size: 9.75pt; text-align: center; vertical-align: middle; ddo-char-set: 128"& _ 
    ""
        Me.TextBox3.Text = "1234567890"
        Me.TextBox3.Top = 0.0!
        Me.TextBox3.Width = 0.8440945!
        '
        'TextBox4
        '
        Me.TextBox4.DataField = "申請区分"
        Me.TextBox4.Height = 0.2086614!
        Me.TextBox4.Left = 2.244095!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Style = "font-size: 9.75pt; text-align: center; vertical-align: middle; ddo-char-set: 128"& _ 
    ""
        Me.TextBox4.Text = Nothing
        Me.TextBox4.Top = 0.0!
        Me.TextBox4.Width = 0.6299208!
        '
        'TextBox5
        '
        Me.TextBox5.DataField = "要介護度"
        Me.TextBox5.Height = 0.2086614!
        Me.TextBox5.Left = 2.871654!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Style = "font-size: 9.75pt; text-align: center; vertical-align: middle; ddo-char-set: 128"& _ 
    ""
        Me.TextBox5.Text = Nothing
        Me.TextBox5.Top = 0.0!
        Me.TextBox5.Width = 0.6299207!
        '
        'TextBox6
        '
        Me.TextBox6.DataField = "被保険者証有効期限"
        Me.TextBox6.Height = 0.2086614!
        Me.TextBox6.Left = 3.491338!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Style = "font-size: 9.75pt; text-align: center; vertical-align: middle; ddo-char-set: 128"& _ 
    ""
        Me.TextBox6.Text = Nothing
        Me.TextBox6.Top = 0.0!
        Me.TextBox6.Width = 1.338583!
        '
        'TextBox7
        '
        Me.TextBox7.DataField = "担当者"
        Me.TextBox7.Height = 0.2086614!
        Me.TextBox7.Left = 4.860631!
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Style = "font-size: 9.75pt; text-align: left; vertical-align: middle; ddo-char-set: 128"
        Me.TextBox7.Text = "あいうえ"
        Me.TextBox7.Top = 0.0!
        Me.TextBox7.Width = 0.5763781!
        '
        'TextBox8
        '
        Me.TextBox8.DataField = "作成日1_居宅サービス計画"
        Me.TextBox8.Height = 0.2086614!
        Me.TextBox8.Left = 5.612993!
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Style = "font-size: 9.75pt; text-align: left; vertical-align: middle; ddo-char-set: 128"
        Me.TextBox8.Text = "H21.04.04 !"
        Me.TextBox8.Top = 0.0!
        Me.TextBox8.Width = 0.7874016!
        '
        'TextBox9
        '
        Me.TextBox9.DataField = "作成日2_担当者会議"
        Me.TextBox9.Height = 0.2086614!
        Me.TextBox9.Left = 6.666142!
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Style = "font-size: 9.75pt; text-align: left; vertical-align: middle; ddo-char-set: 128"
        Me.TextBox9.Text = Nothing
        Me.TextBox9.Top = 0.0!
        Me.TextBox9.Width = 0.7874016!
        '
        'TextBox10
        '
        Me.TextBox10.DataField = "作成日3_予防サービス計画"
        Me.TextBox10.Height = 0.2086614!
        Me.TextBox10.Left = 7.724803!
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Style = "font-size: 9.75pt; text-align: left; vertical-align: middle; ddo-char-set: 128"
        Me.TextBox10.Text = Nothing
        Me.TextBox10.Top = 0.0!
        Me.TextBox10.Width = 0.7874016!
        '
        'TextBox11
        '
        Me.TextBox11.DataField = "作成日4_モニタリングOr評価表"
        Me.TextBox11.Height = 0.2086614!
        Me.TextBox11.Left = 8.757874!
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Style = "font-size: 9.75pt; text-align: left; vertical-align: middle; ddo-char-set: 128"
        Me.TextBox11.Text = Nothing
        Me.TextBox11.Top = 0.0!
        Me.TextBox11.Width = 0.7874016!
        '
        'TextBox12
        '
        Me.TextBox12.DataField = "作成日5_経過記録"
        Me.TextBox12.Height = 0.2086614!
        Me.TextBox12.Left = 9.780708!
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Style = "font-size: 9.75pt; text-align: left; vertical-align: middle; ddo-char-set: 128"
        Me.TextBox12.Text = Nothing
        Me.TextBox12.Top = 0.0!
        Me.TextBox12.Width = 0.7874016!
        '
        'Line3
        '
        Me.Line3.Height = 0.2086122!
        Me.Line3.Left = 1.398426!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 4.923344E-05!
        Me.Line3.Width = 0.0!
        Me.Line3.X1 = 1.398426!
        Me.Line3.X2 = 1.398426!
        Me.Line3.Y1 = 0.2086614!
        Me.Line3.Y2 = 4.923344E-05!
        '
        'Line4
        '
        Me.Line4.Height = 0.2086122!
        Me.Line4.Left = 2.243308!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 4.923344E-05!
        Me.Line4.Width = 0.0007710457!
        Me.Line4.X1 = 2.243308!
        Me.Line4.X2 = 2.244079!
        Me.Line4.Y1 = 0.2086614!
        Me.Line4.Y2 = 4.923344E-05!
        '
        'Line5
        '
        Me.Line5.Height = 0.2086122!
        Me.Line5.Left = 2.862993!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 4.920363E-05!
        Me.Line5.Width = 0.0!
        Me.Line5.X1 = 2.862993!
        Me.Line5.X2 = 2.862993!
        Me.Line5.Y1 = 0.2086614!
        Me.Line5.Y2 = 4.920363E-05!
        '
        'Line6
        '
        Me.Line6.Height = 0.2086123!
        Me.Line6.Left = 3.499213!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 4.914403E-05!
        Me.Line6.Width = 0.0007710457!
        Me.Line6.X1 = 3.499213!
        Me.Line6.X2 = 3.499984!
        Me.Line6.Y1 = 0.2086614!
        Me.Line6.Y2 = 4.914403E-05!
        '
        'Line7
        '
        Me.Line7.Height = 0.2086122!
        Me.Line7.Left = 4.829134!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 4.917383E-05!
        Me.Line7.Width = 9.536743E-07!
        Me.Line7.X1 = 4.829134!
        Me.Line7.X2 = 4.829135!
        Me.Line7.Y1 = 0.2086614!
        Me.Line7.Y2 = 4.917383E-05!
        '
        'Line8
        '
        Me.Line8.Height = 0.2086123!
        Me.Line8.Left = 5.459055!
        Me.Line8.LineWeight = 1.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 4.914403E-05!
        Me.Line8.Width = 0.0007691383!
        Me.Line8.X1 = 5.459055!
        Me.Line8.X2 = 5.459825!
        Me.Line8.Y1 = 0.2086614!
        Me.Line8.Y2 = 4.914403E-05!
        '
        'Line9
        '
        Me.Line9.Height = 0.2086614!
        Me.Line9.Left = 5.498425!
        Me.Line9.LineWeight = 1.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 2.980232E-08!
        Me.Line9.Width = 0.0!
        Me.Line9.X1 = 5.498425!
        Me.Line9.X2 = 5.498425!
        Me.Line9.Y1 = 0.2086614!
        Me.Line9.Y2 = 2.980232E-08!
        '
        'Line10
        '
        Me.Line10.Height = 0.2086123!
        Me.Line10.Left = 6.540157!
        Me.Line10.LineWeight = 1.0!
        Me.Line10.Name = "Line10"
        Me.Line10.Top = 4.911422E-05!
        Me.Line10.Width = 0.0!
        Me.Line10.X1 = 6.540157!
        Me.Line10.X2 = 6.540157!
        Me.Line10.Y1 = 0.2086614!
        Me.Line10.Y2 = 4.911422E-05!
        '
        'Line11
        '
        Me.Line11.Height = 0.2086122!
        Me.Line11.Left = 7.580709!
        Me.Line11.LineWeight = 1.0!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 4.917383E-05!
        Me.Line11.Width = 0.000770092!
        Me.Line11.X1 = 7.580709!
        Me.Line11.X2 = 7.58148!
        Me.Line11.Y1 = 0.2086614!
        Me.Line11.Y2 = 4.917383E-05!
        '
        'Line12
        '
        Me.Line12.Height = 0.2086123!
        Me.Line12.Left = 8.624016!
        Me.Line12.LineWeight = 1.0!
        Me.Line12.Name = "Line12"
        Me.Line12.Top = 4.914403E-05!
        Me.Line12.Width = 0.0007705688!
        Me.Line12.X1 = 8.624016!
        Me.Line12.X2 = 8.624786!
        Me.Line12.Y1 = 0.2086614!
        Me.Line12.Y2 = 4.914403E-05!
        '
        'Line13
        '
        Me.Line13.Height = 0.2086124!
        Me.Line13.Left = 9.667323!
        Me.Line13.LineWeight = 1.0!
        Me.Line13.Name = "Line13"
        Me.Line13.Top = 4.905463E-05!
        Me.Line13.Width = 0.0007705688!
        Me.Line13.X1 = 9.667323!
        Me.Line13.X2 = 9.668094!
        Me.Line13.Y1 = 0.2086614!
        Me.Line13.Y2 = 4.905463E-05!
        '
        'Line14
        '
        Me.Line14.Height = 0.2086123!
        Me.Line14.Left = 11.28149!
        Me.Line14.LineWeight = 1.0!
        Me.Line14.Name = "Line14"
        Me.Line14.Top = 4.908442E-05!
        Me.Line14.Width = 0.0007696152!
        Me.Line14.X1 = 11.28149!
        Me.Line14.X2 = 11.28226!
        Me.Line14.Y1 = 0.2086614!
        Me.Line14.Y2 = 4.908442E-05!
        '
        'Line15
        '
        Me.Line15.Height = 0.2086124!
        Me.Line15.Left = 10.7114!
        Me.Line15.LineWeight = 1.0!
        Me.Line15.Name = "Line15"
        Me.Line15.Top = 4.902482E-05!
        Me.Line15.Width = 2.002716E-05!
        Me.Line15.X1 = 10.71142!
        Me.Line15.X2 = 10.7114!
        Me.Line15.Y1 = 0.2086614!
        Me.Line15.Y2 = 4.902482E-05!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.CanGrow = False
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.lblseparate, Me.Label10, Me.Label11, Me.Label12, Me.Label13, Me.Label9})
        Me.GroupHeader1.DataField = "ページ番号"
        Me.GroupHeader1.Height = 0.3937009!
        Me.GroupHeader1.Name = "GroupHeader1"
        Me.GroupHeader1.RepeatStyle = GrapeCity.ActiveReports.SectionReportModel.RepeatStyle.OnPageIncludeNoDetail
        '
        'Label1
        '
        Me.Label1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Height = 0.2362205!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.02047244!
        Me.Label1.LineSpacing = 1.0!
        Me.Label1.MultiLine = False
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "background-color: Gainsboro; font-size: 9pt; text-align: center; vertical-align: m"& _ 
    "iddle; ddo-char-set: 128"
        Me.Label1.Text = ""
        Me.Label1.Top = 0.1574803!
        Me.Label1.Width = 0.2362205!
        '
        'Label2
        '
        Me.Label2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Height = 0.2362205!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.257874!
        Me.Label2.LineSpacing = 1.0!
        Me.Label2.MultiLine = False
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "background-color: Gainsboro; font-size: 9pt; text-align: center; vertical-align: m"& _ 
    "iddle; ddo-char-set: 128"
        Me.Label2.Text = "利用者名"
        Me.Label2.Top = 0.1574803!
        Me.Label2.Width = 1.141732!
        '
        'Label3
        '
        Me.Label3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Height = 0.2362205!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 1.396852!
        Me.Label3.LineSpacing = 1.0!
        Me.Label3.MultiLine = False
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "background-color: Gainsboro; font-size: 9pt; text-align: center; vertical-align: m"& _ 
    "iddle; ddo-char-set: 128"
        Me.Label3.Text = "被保険者番号"
        Me.Label3.Top = 0.1574804!
        Me.Label3.Width = 0.8464568!
        '
        'Label4
        '
        Me.Label4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Height = 0.2362205!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 2.239371!
        Me.Label4.LineSpacing = 1.0!
        Me.Label4.MultiLine = False
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "background-color: Gainsboro; font-size: 9pt; text-align: center; vertical-align: m"& _ 
    "iddle; ddo-char-set: 128"
        Me.Label4.Text = "申請区分"
        Me.Label4.Top = 0.1574803!
        Me.Label4.Width = 0.6299213!
        '
        'Label5
        '
        Me.Label5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Height = 0.2362205!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 2.869292!
        Me.Label5.LineSpacing = 1.0!
        Me.Label5.MultiLine = False
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "background-color: Gainsboro; font-size: 9pt; text-align: center; vertical-align: m"& _ 
    "iddle; ddo-char-set: 128"
        Me.Label5.Text = "要介護度"
        Me.Label5.Top = 0.1574804!
        Me.Label5.Width = 0.6299213!
        '
        'Label6
        '
        Me.Label6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label6.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label6.Height = 0.2362205!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 3.499214!
        Me.Label6.LineSpacing = 1.0!
        Me.Label6.MultiLine = False
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "background-color: Gainsboro; font-size: 9pt; text-align: center; vertical-align: m"& _ 
    "iddle; ddo-char-set: 128"
        Me.Label6.Text = "被保険者証有効期限"
        Me.Label6.Top = 0.1574803!
        Me.Label6.Width = 1.338583!
        '
        'Label7
        '
        Me.Label7.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label7.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label7.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label7.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label7.Height = 0.2362205!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 4.829134!
        Me.Label7.LineSpacing = 1.0!
        Me.Label7.MultiLine = False
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "background-color: Gainsboro; font-size: 9pt; text-align: center; vertical-align: m"& _ 
    "iddle; ddo-char-set: 128"
        Me.Label7.Text = "担当者"
        Me.Label7.Top = 0.1574803!
        Me.Label7.Width = 0.6299213!
        '
        'lblseparate
        '
        Me.lblseparate.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblseparate.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblseparate.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblseparate.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblseparate.Height = 0.2362205!
        Me.lblseparate.HyperLink = Nothing
        Me.lblseparate.Left = 5.459055!
        Me.lblseparate.LineSpacing = 1.0!
        Me.lblseparate.MultiLine = False
        Me.lblseparate.Name = "lblseparate"
        Me.lblseparate.Style = "background-color: Gainsboro; font-size: 9pt; text-align: center; vertical-align: m"& _ 
    "iddle; ddo-char-set: 128"
        Me.lblseparate.Text = ""
        Me.lblseparate.Top = 0.1574803!
        Me.lblseparate.Width = 0.03937008!
        '
        'Label10
        '
        Me.Label10.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label10.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label10.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label10.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label10.Height = 0.2362205!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 6.538189!
        Me.Label10.LineSpacing = 1.0!
        Me.Label10.MultiLine = False
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "background-color: Gainsboro; font-size: 9pt; text-align: center; vertical-align: m"& _ 
    "iddle; ddo-char-set: 128"
        Me.Label10.Text = "担当者会議"
        Me.Label10.Top = 0.1574803!
        Me.Label10.Width = 1.043307!
        '
        'Label11
        '
        Me.Label11.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label11.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label11.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label11.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label11.Height = 0.2362205!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 8.626377!
        Me.Label11.LineSpacing = 1.0!
        Me.Label11.MultiLine = False
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "background-color: Gainsboro; font-size: 9pt; text-align: center; vertical-align: m"& _ 
    "iddle; ddo-char-set: 128"
        Me.Label11.Text = "ﾓﾆﾀﾘﾝｸﾞ/評価表"
        Me.Label11.Top = 0.1574803!
        Me.Label11.Width = 1.043307!
        '
        'Label12
        '
        Me.Label12.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label12.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label12.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label12.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label12.Height = 0.2362205!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 7.582283!
        Me.Label12.LineSpacing = 1.0!
        Me.Label12.MultiLine = False
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "background-color: Gainsboro; font-size: 9pt; text-align: center; vertical-align: m"& _ 
    "iddle; ddo-char-set: 128"
        Me.Label12.Text = "予防サービス計画"
        Me.Label12.Top = 0.1574803!
        Me.Label12.Width = 1.043307!
        '
        'Label13
        '
        Me.Label13.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label13.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label13.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label13.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label13.Height = 0.2362205!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 9.670472!
        Me.Label13.LineSpacing = 1.0!
        Me.Label13.MultiLine = False
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "background-color: Gainsboro; font-size: 9pt; text-align: center; vertical-align: m"& _ 
    "iddle; ddo-char-set: 128"
        Me.Label13.Text = "経過記録"
        Me.Label13.Top = 0.1574803!
        Me.Label13.Width = 1.043307!
        '
        'Label9
        '
        Me.Label9.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label9.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label9.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label9.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label9.Height = 0.2362205!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 5.498819!
        Me.Label9.LineSpacing = 1.0!
        Me.Label9.MultiLine = False
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "background-color: Gainsboro; font-size: 9pt; text-align: center; vertical-align: m"& _ 
    "iddle; ddo-char-set: 128"
        Me.Label9.Text = "居宅サービス計画"
        Me.Label9.Top = 0.1574803!
        Me.Label9.Width = 1.043307!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label14, Me.Label15, Me.Label16, Me.Label17, Me.Label18, Me.Label19, Me.Label20, Me.Label23, Me.TextBox13, Me.TextBox14, Me.TextBox15, Me.Label8, Me.Label25})
        Me.GroupFooter1.Height = 0.2755905!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'Label14
        '
        Me.Label14.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label14.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label14.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label14.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label14.Height = 0.2362205!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 0.02047244!
        Me.Label14.LineSpacing = 1.0!
        Me.Label14.MultiLine = False
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "background-color: Gainsboro; font-size: 9pt; text-align: left; vertical-align: mid"& _ 
    "dle; ddo-char-set: 128"
        Me.Label14.Text = "印刷件数："
        Me.Label14.Top = 0.0!
        Me.Label14.Width = 5.439371!
        '
        'Label15
        '
        Me.Label15.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label15.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label15.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label15.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label15.Height = 0.2362205!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 5.461812!
        Me.Label15.LineSpacing = 1.0!
        Me.Label15.MultiLine = False
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "background-color: Gainsboro; font-size: 9pt; text-align: center; vertical-align: m"& _ 
    "iddle; ddo-char-set: 128"
        Me.Label15.Text = ""
        Me.Label15.Top = 0.0!
        Me.Label15.Width = 0.03740181!
        '
        'Label16
        '
        Me.Label16.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label16.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label16.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label16.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label16.Height = 0.2362205!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 6.538189!
        Me.Label16.LineSpacing = 1.0!
        Me.Label16.MultiLine = False
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "background-color: Gainsboro; font-size: 8.25pt; text-align: center; vertical-align"& _ 
    ": middle; ddo-char-set: 128"
        Me.Label16.Text = "!:3ヶ月以上未作成"
        Me.Label16.Top = 0.0!
        Me.Label16.Width = 1.043307!
        '
        'Label17
        '
        Me.Label17.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label17.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label17.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label17.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label17.Height = 0.2362205!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 5.498818!
        Me.Label17.LineSpacing = 1.0!
        Me.Label17.MultiLine = False
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "background-color: Gainsboro; font-size: 8.25pt; text-align: center; vertical-align"& _ 
    ": middle; ddo-char-set: 128"
        Me.Label17.Text = "!:3ヶ月以上未作成"
        Me.Label17.Top = 0.0!
        Me.Label17.Width = 1.043307!
        '
        'Label18
        '
        Me.Label18.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label18.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label18.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label18.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label18.Height = 0.2362205!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 8.626377!
        Me.Label18.LineSpacing = 1.0!
        Me.Label18.MultiLine = False
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "background-color: Gainsboro; font-size: 8.25pt; text-align: center; vertical-align"& _ 
    ": middle; ddo-char-set: 128"
        Me.Label18.Text = "!:当月作成なし"
        Me.Label18.Top = 0.0!
        Me.Label18.Width = 1.043307!
        '
        'Label19
        '
        Me.Label19.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label19.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label19.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label19.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label19.Height = 0.2362205!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 7.582283!
        Me.Label19.LineSpacing = 1.0!
        Me.Label19.MultiLine = False
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "background-color: Gainsboro; font-size: 8.25pt; text-align: center; vertical-align"& _ 
    ": middle; ddo-char-set: 128"
        Me.Label19.Text = "!:1ヶ月以上未作成"
        Me.Label19.Top = 0.0!
        Me.Label19.Width = 1.043307!
        '
        'Label20
        '
        Me.Label20.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label20.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label20.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label20.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label20.Height = 0.2362205!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 9.670472!
        Me.Label20.LineSpacing = 1.0!
        Me.Label20.MultiLine = False
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "background-color: Gainsboro; font-size: 8.25pt; text-align: center; vertical-align"& _ 
    ": middle; ddo-char-set: 128"
        Me.Label20.Text = "!:当月作成なし"
        Me.Label20.Top = 0.0!
        Me.Label20.Width = 1.043307!
        '
        'Label23
        '
        Me.Label23.Height = 0.2!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 1.259055!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "text-align: center; vertical-align: middle"
        Me.Label23.Text = "/"
        Me.Label23.Top = 0.03070866!
        Me.Label23.Width = 0.1456694!
        '
        'TextBox13
        '
        Me.TextBox13.DataField = "行番号"
        Me.TextBox13.Height = 0.1748032!
        Me.TextBox13.Left = 0.6700787!
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.OutputFormat = resources.GetString("TextBox13.OutputFormat")
        Me.TextBox13.Style = "text-align: center; vertical-align: middle"
        Me.TextBox13.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Min
        Me.TextBox13.SummaryGroup = "GroupHeader1"
        Me.TextBox13.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.TextBox13.Text = "111"
        Me.TextBox13.Top = 0.04094489!
        Me.TextBox13.Width = 0.2362205!
        '
        'TextBox14
        '
        Me.TextBox14.DataField = "行番号"
        Me.TextBox14.Height = 0.1748032!
        Me.TextBox14.Left = 1.051969!
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.OutputFormat = resources.GetString("TextBox14.OutputFormat")
        Me.TextBox14.Style = "text-align: center; vertical-align: middle"
        Me.TextBox14.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Max
        Me.TextBox14.SummaryGroup = "GroupHeader1"
        Me.TextBox14.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.TextBox14.Text = "111"
        Me.TextBox14.Top = 0.03779528!
        Me.TextBox14.Width = 0.2362205!
        '
        'TextBox15
        '
        Me.TextBox15.DataField = "行番号"
        Me.TextBox15.Height = 0.1968504!
        Me.TextBox15.Left = 1.353544!
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.OutputFormat = resources.GetString("TextBox15.OutputFormat")
        Me.TextBox15.Style = "text-align: right; vertical-align: middle"
        Me.TextBox15.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Count
        Me.TextBox15.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.TextBox15.Text = "111"
        Me.TextBox15.Top = 0.02913386!
        Me.TextBox15.Width = 0.2377952!
        '
        'Label8
        '
        Me.Label8.Height = 0.1385827!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.9165354!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "text-align: center; vertical-align: middle"
        Me.Label8.Text = "～"
        Me.Label8.Top = 0.07716536!
        Me.Label8.Width = 0.1456694!
        '
        'Label25
        '
        Me.Label25.Height = 0.1649606!
        Me.Label25.HyperLink = Nothing
        Me.Label25.Left = 1.601575!
        Me.Label25.Name = "Label25"
        Me.Label25.Style = "text-align: left; vertical-align: middle"
        Me.Label25.Text = "件"
        Me.Label25.Top = 0.04645669!
        Me.Label25.Width = 0.23937!
        '
        'rptサービス計画作成状況一覧
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.5905512!
        Me.PageSettings.Margins.Left = 0.3937008!
        Me.PageSettings.Margins.Right = 0.3937008!
        Me.PageSettings.Margins.Top = 0.5905512!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoratio"& _ 
            "n: none; font-weight: normal; font-size: 10pt; color: Black; font-family: ""ＭＳ "& _ 
            "ゴシック""; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblseparate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblseparate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line10 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line13 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line14 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line15 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label25 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
