Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_モニタリング
    Inherits BelriTix.レポート_base

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.Lbl作成者.Height = 0.1614173!
        Me.Lbl作成者.HyperLink = Nothing
        Me.Lbl作成者.Left = 4.599213!
        Me.Lbl作成者.Name = "Lbl作成者"
        Me.Lbl作成者.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.Lbl作成者.Style = "font-size: 7pt; vertical-align: top"
        Me.Lbl作成者.Text = "壹貳參肆伍陸漆捌玖〇壹貳"
        Me.Lbl作成者.Top = 0.8318898!
        Me.Lbl作成者.Width = 2.464567!
        '
        'Lbl住所
        '
        Me.Lbl住所.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl住所.Height = 0.2271653!
        Me.Lbl住所.HyperLink = Nothing
        Me.Lbl住所.Left = 4.599213!
        Me.Lbl住所.Name = "Lbl住所"
        Me.Lbl住所.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.Lbl住所.Style = "font-size: 6.5pt; vertical-align: bottom"
        Me.Lbl住所.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇"
        Me.Lbl住所.Top = 0.9933072!
        Me.Lbl住所.Width = 2.464567!
        '
        'LblTel
        '
        Me.LblTel.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.LblTel.Height = 0.1614173!
        Me.LblTel.HyperLink = Nothing
        Me.LblTel.Left = 4.599213!
        Me.LblTel.Name = "LblTel"
        Me.LblTel.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.LblTel.Style = "vertical-align: top"
        Me.LblTel.Text = ""
        Me.LblTel.Top = 1.271652!
        Me.LblTel.Width = 2.464567!
        '
        'Txt管理番号タイトル2
        '
        Me.Txt管理番号タイトル2.Height = 0.1271654!
        Me.Txt管理番号タイトル2.Left = 5.114961!
        Me.Txt管理番号タイトル2.Name = "Txt管理番号タイトル2"
        Me.Txt管理番号タイトル2.Style = "font-size: 8pt; text-align: center; ddo-char-set: 1"
        Me.Txt管理番号タイトル2.Text = "管理番号"
        Me.Txt管理番号タイトル2.Top = 0!
        Me.Txt管理番号タイトル2.Width = 0.6275591!
        '
        'Txt管理番号2
        '
        Me.Txt管理番号2.Height = 0.1271654!
        Me.Txt管理番号2.Left = 5.74252!
        Me.Txt管理番号2.Name = "Txt管理番号2"
        Me.Txt管理番号2.Style = "font-size: 8pt; text-align: left; ddo-char-set: 1"
        Me.Txt管理番号2.Text = Nothing
        Me.Txt管理番号2.Top = 0!
        Me.Txt管理番号2.Width = 1.329134!
        '
        'TextBox147
        '
        Me.TextBox147.CanGrow = False
        Me.TextBox147.Height = 0.1271656!
        Me.TextBox147.Left = 4.683858!
        Me.TextBox147.Name = "TextBox147"
        Me.TextBox147.Style = "font-size: 7pt; text-align: left; ddo-char-set: 1"
        Me.TextBox147.Text = "一般社団法人　全国福祉用具専門相談員協会(23.0版)"
        Me.TextBox147.Top = 1.453543!
        Me.TextBox147.Width = 2.379921!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Height = 0.0!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox144, Me.Label3, Me.Lbl法人名称, Me.TextBox143, Me.Label1, Me.Lbl作成者, Me.Lbl住所, Me.LblTel, Me.Txt管理番号タイトル2, Me.Txt管理番号2, Me.TextBox147, Me.Label2, Me.Label4, Me.Label5, Me.Label6})
        Me.GroupFooter1.Height = 1.59375!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'Label2
        '
        Me.Label2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Height = 0.1614173!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 4.051969!
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.Label2.Style = "font-size: 9pt; vertical-align: top"
        Me.Label2.Text = "住　所："
        Me.Label2.Top = 1.059055!
        Me.Label2.Width = 0.5472445!
        '
        'Label4
        '
        Me.Label4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Height = 0.1614173!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 4.051969!
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.Label4.Style = "font-size: 9pt; vertical-align: top"
        Me.Label4.Text = "事業所："
        Me.Label4.Top = 0.6086615!
        Me.Label4.Width = 0.5472444!
        '
        'Label5
        '
        Me.Label5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Height = 0.1614173!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 4.051969!
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.Label5.Style = "font-size: 9pt; vertical-align: top"
        Me.Label5.Text = "作成者："
        Me.Label5.Top = 0.8318898!
        Me.Label5.Width = 0.5472444!
        '
        'Label6
        '
        Me.Label6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label6.Height = 0.1614173!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 4.051969!
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.Label6.Style = "font-size: 9pt; vertical-align: top"
        Me.Label6.Text = "連絡先："
        Me.Label6.Top = 1.271654!
        Me.Label6.Width = 0.5472444!
        '
        'rptサービス計画_提供サービス計画書_福祉用具_モニタリング
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.5905512!
        Me.PageSettings.Margins.Left = 0.5905512!
        Me.PageSettings.Margins.Right = 0.5905512!
        Me.PageSettings.Margins.Top = 0.5905512!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.PrintWidth = 7.086614!
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; color: Black; font" &
                        "-family: ""ＭＳ ゴシック""; ddo-char-set: 128; font-size: 9pt", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.TextBox90, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox66, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox67, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox68, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox69, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtフリガナ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt利用者氏名, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox72, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox73, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox74, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt支援事業所, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox76, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt担当ケアマネジャー, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt介護度, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox79, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt認定期間, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt利用目標, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品目1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種_型式1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox116, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox117, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox118, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox119, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox120, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox121, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox122, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox123, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox124, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox125, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox126, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox127, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox128, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox129, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox130, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox131, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox132, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox133, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox134, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox135, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox136, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox137, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox138, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox139, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox140, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox141, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt今後の方針, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品目2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種_型式2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品目3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種_型式3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品目4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種_型式4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品目5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種_型式5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品目6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種_型式6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品目7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種_型式7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox84, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox85, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox86, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox87, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox88, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox89, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品目8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種_型式8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox95, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox96, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox97, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox98, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox99, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox100, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品目9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種_型式9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox103, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox104, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox105, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox106, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox107, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox108, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品目10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種_型式10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox111, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox112, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox113, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox114, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox115, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt管理番号タイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt管理番号, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label81, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl法人名称, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox143, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox144, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl作成者, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl住所, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LblTel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt管理番号タイトル2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt管理番号2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox147, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
End Class
