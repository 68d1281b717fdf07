<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class rpt訪問看護療養費明細書_訪問日
    Inherits GrapeCity.ActiveReports.SectionReport

    'ClassModifier や Access などを弊社で設定  '2021/08/16戻し

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then

        End If
        MyBase.Dispose(disposing)
    End Sub

    'ActiveReports のデザイン サーフェスで必要です。
    'この手順はフォーム コードの編集を使用して変更できます。  
    'コード エディタを使用してその変更を行わないでください。
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()


        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rpt訪問看護療養費明細書_訪問日))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblOriginal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtOrginal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.lblOriginal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOrginal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtOrginal, Me.lblOriginal})
        Me.Detail.Height = 0.9448819!
        Me.Detail.Name = "Detail"
        '
        'lblOriginal
        '
        Me.lblOriginal.Height = 0.1574803!
        Me.lblOriginal.HyperLink = Nothing
        Me.lblOriginal.Left = 0.0!
        Me.lblOriginal.Name = "lblOriginal"
        Me.lblOriginal.Style = "font-family: ＭＳ ゴシック; font-size: 5.25pt; text-align: center; vertical-align: midd" &
    "le; ddo-font-vertical: none"
        Me.lblOriginal.Text = "11"
        Me.lblOriginal.Top = 0.05118111!
        Me.lblOriginal.Visible = False
        Me.lblOriginal.Width = 0.3937008!
        '
        'txtOrginal
        '
        Me.txtOrginal.CanGrow = False
        Me.txtOrginal.Height = 0.1692913!
        Me.txtOrginal.Left = 0.0!
        Me.txtOrginal.Name = "txtOrginal"
        Me.txtOrginal.Style = "color: Gray; font-family: ＭＳ 明朝; font-size: 11.25pt; text-align: center; text-jus" &
    "tify: auto; vertical-align: middle; ddo-font-vertical: none"
        Me.txtOrginal.Text = "▲"
        Me.txtOrginal.Top = 0.01574803!
        Me.txtOrginal.Visible = False
        Me.txtOrginal.Width = 0.3937008!
        '
        'rpt訪問看護療養費明細書_訪問日
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 3.031496!
        Me.Sections.Add(Me.Detail)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Bl" &
            "ack; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblOriginal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOrginal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents lblOriginal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtOrginal As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
