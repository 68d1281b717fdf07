Imports System.ComponentModel
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_基本情報
    Inherits BelriTix.レポート_base

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As ComponentResourceManager = New ComponentResourceManager(GetType(rptサービス計画_提供サービス計画書_福祉用具_基本情報))
        '
        'Shape13
        '
        Me.Shape13.Top = 7.959843!
        Me.Shape13.Width = 2.133859!
        '
        'Txt住環境_備考
        '
        Me.Txt住環境_備考.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt住環境_備考.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt住環境_備考.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt住環境_備考.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt住環境_備考.CanGrow = False
        Me.Txt住環境_備考.Height = 1.576772!
        Me.Txt住環境_備考.Left = 4.937402!
        Me.Txt住環境_備考.LineSpacing = 2.0!
        Me.Txt住環境_備考.Name = "Txt住環境_備考"
        Me.Txt住環境_備考.Style = "text-align: left; vertical-align: top"
        Me.Txt住環境_備考.Text = "１２３４５６７８９０１２３４５６１２３４５６７８９０１２３４５６１２３４５６７８９０１２３４５６１２３４５６７８９０１２３４５６１２３４５６７８９０１２３４５６１２３４５６７８９０１２３４５６１２３４５６７８９０１２３４５６１２３４５６７８９０１２３４５６１２３４５６７８９０１２３４５６１２３４５６７８９０１２３４５６"
        Me.Txt住環境_備考.Top = 8.901575!
        Me.Txt住環境_備考.Width = 2.137402!
        '
        'Lbl住環境_戸建
        '
        Me.Lbl住環境_戸建.Height = 0.2086609!
        Me.Lbl住環境_戸建.HyperLink = Nothing
        Me.Lbl住環境_戸建.Left = 4.98937!
        Me.Lbl住環境_戸建.Name = "Lbl住環境_戸建"
        Me.Lbl住環境_戸建.Style = "vertical-align: middle"
        Me.Lbl住環境_戸建.Tag = "戸建"
        Me.Lbl住環境_戸建.Text = "□"
        Me.Lbl住環境_戸建.Top = 8.000788!
        Me.Lbl住環境_戸建.Width = 0.1456694!
        '
        'Label71
        '
        Me.Label71.Height = 0.2086609!
        Me.Label71.HyperLink = Nothing
        Me.Label71.Left = 5.135039!
        Me.Label71.Name = "Label71"
        Me.Label71.Style = "font-size: 9pt; vertical-align: middle; ddo-char-set: 1"
        Me.Label71.Text = "戸建"
        Me.Label71.Top = 8.000788!
        Me.Label71.Width = 0.5937009!
        '
        'Label72
        '
        Me.Label72.Height = 0.2086609!
        Me.Label72.HyperLink = Nothing
        Me.Label72.Left = 5.135039!
        Me.Label72.Name = "Label72"
        Me.Label72.Style = "font-size: 9pt; vertical-align: middle; ddo-char-set: 1"
        Me.Label72.Text = "集合住宅"
        Me.Label72.Top = 8.20945!
        Me.Label72.Width = 0.5937009!
        '
        'Lbl住環境_集合住宅
        '
        Me.Lbl住環境_集合住宅.Height = 0.2086609!
        Me.Lbl住環境_集合住宅.HyperLink = Nothing
        Me.Lbl住環境_集合住宅.Left = 4.98937!
        Me.Lbl住環境_集合住宅.Name = "Lbl住環境_集合住宅"
        Me.Lbl住環境_集合住宅.Style = "vertical-align: middle"
        Me.Lbl住環境_集合住宅.Tag = "集合住宅"
        Me.Lbl住環境_集合住宅.Text = "□"
        Me.Lbl住環境_集合住宅.Top = 8.20945!
        Me.Lbl住環境_集合住宅.Width = 0.1456694!
        '
        'Label74
        '
        Me.Label74.Height = 0.2086609!
        Me.Label74.HyperLink = Nothing
        Me.Label74.Left = 4.98937!
        Me.Label74.Name = "Label74"
        Me.Label74.Style = "font-size: 9pt; vertical-align: middle; ddo-char-set: 1"
        Me.Label74.Text = "（エレベーター"
        Me.Label74.Top = 8.430709!
        Me.Label74.Width = 0.9055119!
        '
        'Label75
        '
        Me.Label75.Height = 0.2086609!
        Me.Label75.HyperLink = Nothing
        Me.Label75.Left = 5.831891!
        Me.Label75.Name = "Label75"
        Me.Label75.Style = "font-size: 9pt; vertical-align: middle; ddo-char-set: 1"
        Me.Label75.Text = "（"
        Me.Label75.Top = 8.20945!
        Me.Label75.Width = 0.2086616!
        '
        'Label76
        '
        Me.Label76.Height = 0.2086609!
        Me.Label76.HyperLink = Nothing
        Me.Label76.Left = 6.320079!
        Me.Label76.Name = "Label76"
        Me.Label76.Style = "font-size: 9pt; vertical-align: middle; ddo-char-set: 1"
        Me.Label76.Text = "階 ）"
        Me.Label76.Top = 8.20945!
        Me.Label76.Width = 0.3551178!
        '
        'Lbl住環境_階数
        '
        Me.Lbl住環境_階数.Height = 0.2086609!
        Me.Lbl住環境_階数.HyperLink = Nothing
        Me.Lbl住環境_階数.Left = 6.040553!
        Me.Lbl住環境_階数.Name = "Lbl住環境_階数"
        Me.Lbl住環境_階数.Style = "font-size: 9pt; text-align: right; vertical-align: middle; ddo-char-set: 1"
        Me.Lbl住環境_階数.Text = "９９"
        Me.Lbl住環境_階数.Top = 8.20945!
        Me.Lbl住環境_階数.Width = 0.2795275!
        '
        'TextBox87
        '
        Me.TextBox87.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox87.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox87.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox87.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox87.Height = 0.1866145!
        Me.TextBox87.Left = 4.940945!
        Me.TextBox87.Name = "TextBox87"
        Me.TextBox87.Style = "text-align: center; vertical-align: middle"
        Me.TextBox87.Text = "例:段差の有無など"
        Me.TextBox87.Top = 8.714962!
        Me.TextBox87.Width = 2.128347!
        '
        'TextBox88
        '
        Me.TextBox88.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox88.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox88.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox88.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox88.Height = 1.576772!
        Me.TextBox88.Left = 0!
        Me.TextBox88.LineSpacing = 2.0!
        Me.TextBox88.Name = "TextBox88"
        Me.TextBox88.Style = "text-align: center; vertical-align: middle"
        Me.TextBox88.Text = "総合的な" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "援助方針"
        Me.TextBox88.Top = 8.901575!
        Me.TextBox88.Width = 0.7637796!
        '
        'Txt総合的な援助方針
        '
        Me.Txt総合的な援助方針.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt総合的な援助方針.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt総合的な援助方針.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt総合的な援助方針.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt総合的な援助方針.CanGrow = False
        Me.Txt総合的な援助方針.Height = 1.576771!
        Me.Txt総合的な援助方針.Left = 0.7637796!
        Me.Txt総合的な援助方針.LineSpacing = 2.0!
        Me.Txt総合的な援助方針.Name = "Txt総合的な援助方針"
        Me.Txt総合的な援助方針.Style = "text-align: left; vertical-align: top"
        Me.Txt総合的な援助方針.Text = resources.GetString("Txt総合的な援助方針.Text")
        Me.Txt総合的な援助方針.Top = 8.901575!
        Me.Txt総合的な援助方針.Width = 4.177166!
        '
        'TextBox90
        '
        Me.TextBox90.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox90.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox90.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox90.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox90.Height = 0.3669291!
        Me.TextBox90.Left = 0!
        Me.TextBox90.Name = "TextBox90"
        Me.TextBox90.Style = "background-color: LightGrey; font-size: 14pt; text-align: center; vertical-align: " &
    "middle; ddo-char-set: 1"
        Me.TextBox90.Text = "ふくせん福祉用具個別援助計画書（基本情報）"
        Me.TextBox90.Top = 0.1582677!
        Me.TextBox90.Width = 4.228741!
        '
        'TextBox56
        '
        Me.TextBox56.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox56.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox56.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox56.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox56.Height = 0.3043298!
        Me.TextBox56.Left = 0!
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Style = "background-color: LightGrey; text-align: center; vertical-align: middle"
        Me.TextBox56.Text = "麻痺"
        Me.TextBox56.Top = 7.362205!
        Me.TextBox56.Width = 0.7295276!
        '
        'Label78
        '
        Me.Label78.Height = 0.2!
        Me.Label78.HyperLink = Nothing
        Me.Label78.Left = 1.779921!
        Me.Label78.Name = "Label78"
        Me.Label78.Style = "vertical-align: middle"
        Me.Label78.Text = "（"
        Me.Label78.Top = 3.50315!
        Me.Label78.Width = 0.2059054!
        '
        'Label80
        '
        Me.Label80.Height = 0.2!
        Me.Label80.HyperLink = Nothing
        Me.Label80.Left = 2.795276!
        Me.Label80.Name = "Label80"
        Me.Label80.Style = "vertical-align: middle"
        Me.Label80.Text = "）現在"
        Me.Label80.Top = 3.50315!
        Me.Label80.Width = 0.4468502!
        '
        'Label81
        '
        Me.Label81.Height = 0.3043308!
        Me.Label81.HyperLink = Nothing
        Me.Label81.Left = 2.116929!
        Me.Label81.Name = "Label81"
        Me.Label81.Style = "text-align: center; vertical-align: middle"
        Me.Label81.Text = "様"
        Me.Label81.Top = 0.8437008!
        Me.Label81.Width = 0.1574803!
        '
        'Lbl生年月日_和暦年号まる
        '
        Me.Lbl生年月日_和暦年号まる.Height = 0.3043308!
        Me.Lbl生年月日_和暦年号まる.HyperLink = Nothing
        Me.Lbl生年月日_和暦年号まる.Left = 2.635827!
        Me.Lbl生年月日_和暦年号まる.Name = "Lbl生年月日_和暦年号まる"
        Me.Lbl生年月日_和暦年号まる.Style = "font-size: 14pt; vertical-align: middle; ddo-char-set: 1"
        Me.Lbl生年月日_和暦年号まる.Text = "○"
        Me.Lbl生年月日_和暦年号まる.Top = 0.8437008!
        Me.Lbl生年月日_和暦年号まる.Width = 0.1988189!
        '
        'lblADL日付_年月
        '
        Me.lblADL日付_年月.Height = 0.2!
        Me.lblADL日付_年月.HyperLink = Nothing
        Me.lblADL日付_年月.Left = 1.976378!
        Me.lblADL日付_年月.Name = "lblADL日付_年月"
        Me.lblADL日付_年月.Style = "vertical-align: middle"
        Me.lblADL日付_年月.Text = ""
        Me.lblADL日付_年月.Top = 3.50315!
        Me.lblADL日付_年月.Width = 0.8188977!
        '
        'Label2
        '
        Me.Label2.Height = 0.2086609!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 6.78504!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9pt; vertical-align: middle; ddo-char-set: 1"
        Me.Label2.Text = " ）"
        Me.Label2.Top = 8.430709!
        Me.Label2.Width = 0.281889!
        '
        'Lbl住環境_エレベーター_あり
        '
        Me.Lbl住環境_エレベーター_あり.Height = 0.2086609!
        Me.Lbl住環境_エレベーター_あり.HyperLink = Nothing
        Me.Lbl住環境_エレベーター_あり.Left = 5.894884!
        Me.Lbl住環境_エレベーター_あり.Name = "Lbl住環境_エレベーター_あり"
        Me.Lbl住環境_エレベーター_あり.Style = "vertical-align: middle"
        Me.Lbl住環境_エレベーター_あり.Tag = "有"
        Me.Lbl住環境_エレベーター_あり.Text = "□"
        Me.Lbl住環境_エレベーター_あり.Top = 8.430709!
        Me.Lbl住環境_エレベーター_あり.Width = 0.1456694!
        '
        'Label6
        '
        Me.Label6.Height = 0.2086609!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 6.040553!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-size: 9pt; vertical-align: middle; ddo-char-set: 1"
        Me.Label6.Text = "有"
        Me.Label6.Top = 8.430709!
        Me.Label6.Width = 0.2956691!
        '
        'Lbl住環境_エレベーター_なし
        '
        Me.Lbl住環境_エレベーター_なし.Height = 0.2086609!
        Me.Lbl住環境_エレベーター_なし.HyperLink = Nothing
        Me.Lbl住環境_エレベーター_なし.Left = 6.336221!
        Me.Lbl住環境_エレベーター_なし.Name = "Lbl住環境_エレベーター_なし"
        Me.Lbl住環境_エレベーター_なし.Style = "vertical-align: middle"
        Me.Lbl住環境_エレベーター_なし.Tag = "無"
        Me.Lbl住環境_エレベーター_なし.Text = "□"
        Me.Lbl住環境_エレベーター_なし.Top = 8.430709!
        Me.Lbl住環境_エレベーター_なし.Width = 0.1456694!
        '
        'Label10
        '
        Me.Label10.Height = 0.2086609!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 6.48189!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-size: 9pt; vertical-align: middle; ddo-char-set: 1"
        Me.Label10.Text = "無"
        Me.Label10.Top = 8.430709!
        Me.Label10.Width = 0.3153539!
        '
        'Lbl生年月日_年
        '
        Me.Lbl生年月日_年.Height = 0.2!
        Me.Lbl生年月日_年.HyperLink = Nothing
        Me.Lbl生年月日_年.Left = 3.222048!
        Me.Lbl生年月日_年.Name = "Lbl生年月日_年"
        Me.Lbl生年月日_年.Style = "text-align: right; vertical-align: middle"
        Me.Lbl生年月日_年.Text = "00"
        Me.Lbl生年月日_年.Top = 0.894882!
        Me.Lbl生年月日_年.Width = 0.176378!
        '
        'Lbl生年月日_月
        '
        Me.Lbl生年月日_月.Height = 0.2!
        Me.Lbl生年月日_月.HyperLink = Nothing
        Me.Lbl生年月日_月.Left = 3.501969!
        Me.Lbl生年月日_月.Name = "Lbl生年月日_月"
        Me.Lbl生年月日_月.Style = "text-align: right; vertical-align: middle"
        Me.Lbl生年月日_月.Text = "00"
        Me.Lbl生年月日_月.Top = 0.894882!
        Me.Lbl生年月日_月.Width = 0.172441!
        '
        'Lbl生年月日_日
        '
        Me.Lbl生年月日_日.Height = 0.2!
        Me.Lbl生年月日_日.HyperLink = Nothing
        Me.Lbl生年月日_日.Left = 3.751969!
        Me.Lbl生年月日_日.Name = "Lbl生年月日_日"
        Me.Lbl生年月日_日.Style = "text-align: right; vertical-align: middle"
        Me.Lbl生年月日_日.Text = "00"
        Me.Lbl生年月日_日.Top = 0.894882!
        Me.Lbl生年月日_日.Width = 0.172441!
        '
        'Label5
        '
        Me.Label5.Height = 0.3354332!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 1.481102!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-size: 10pt; vertical-align: middle; ddo-char-set: 1"
        Me.Label5.Text = "cm"
        Me.Label5.Top = 3.70315!
        Me.Label5.Width = 0.2070866!
        '
        'Label8
        '
        Me.Label8.Height = 0.3354332!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 3.181103!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-size: 10pt; vertical-align: middle; ddo-char-set: 1"
        Me.Label8.Text = "kg"
        Me.Label8.Top = 3.70315!
        Me.Label8.Width = 0.2070866!
        '
        'Txt管理番号タイトル
        '
        Me.Txt管理番号タイトル.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号タイトル.CanGrow = False
        Me.Txt管理番号タイトル.Height = 0.1271654!
        Me.Txt管理番号タイトル.Left = 5.114961!
        Me.Txt管理番号タイトル.Name = "Txt管理番号タイトル"
        Me.Txt管理番号タイトル.Style = "font-size: 8pt; text-align: center; ddo-char-set: 1"
        Me.Txt管理番号タイトル.Text = "管理番号"
        Me.Txt管理番号タイトル.Top = 0!
        Me.Txt管理番号タイトル.Width = 0.6275591!
        '
        'TextBox92
        '
        Me.TextBox92.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox92.CanGrow = False
        Me.TextBox92.Height = 0.1582677!
        Me.TextBox92.Left = 5.114961!
        Me.TextBox92.Name = "TextBox92"
        Me.TextBox92.Style = "text-align: center"
        Me.TextBox92.Text = "作成日"
        Me.TextBox92.Top = 0.1685042!
        Me.TextBox92.Width = 0.6275591!
        '
        'TextBox93
        '
        Me.TextBox93.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox93.CanGrow = False
        Me.TextBox93.Height = 0.1582677!
        Me.TextBox93.Left = 5.114961!
        Me.TextBox93.Name = "TextBox93"
        Me.TextBox93.Style = "text-align: center"
        Me.TextBox93.Text = "作成者"
        Me.TextBox93.Top = 0.3771653!
        Me.TextBox93.Width = 0.6275591!
        '
        'Txt管理番号
        '
        Me.Txt管理番号.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号.CanGrow = False
        Me.Txt管理番号.Height = 0.1271654!
        Me.Txt管理番号.Left = 5.74252!
        Me.Txt管理番号.Name = "Txt管理番号"
        Me.Txt管理番号.Style = "font-size: 8pt; text-align: left; ddo-char-set: 1"
        Me.Txt管理番号.Text = Nothing
        Me.Txt管理番号.Top = 0!
        Me.Txt管理番号.Width = 1.329134!
        '
        'Txt作成日
        '
        Me.Txt作成日.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt作成日.CanGrow = False
        Me.Txt作成日.Height = 0.1582677!
        Me.Txt作成日.Left = 5.74252!
        Me.Txt作成日.Name = "Txt作成日"
        Me.Txt作成日.Style = "text-align: left"
        Me.Txt作成日.Text = Nothing
        Me.Txt作成日.Top = 0.1685042!
        Me.Txt作成日.Width = 1.329134!
        '
        'Txt作成者
        '
        Me.Txt作成者.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt作成者.CanGrow = False
        Me.Txt作成者.Height = 0.1582677!
        Me.Txt作成者.Left = 5.74252!
        Me.Txt作成者.Name = "Txt作成者"
        Me.Txt作成者.Style = "font-size: 7.8pt; text-align: left; vertical-align: middle"
        Me.Txt作成者.Text = Nothing
        Me.Txt作成者.Top = 0.3771653!
        Me.Txt作成者.Width = 1.329134!
        '
        'rptサービス計画_提供サービス計画書_福祉用具_基本情報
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
        Me.Sections.Add(Me.Detail)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; color: Black; font-family" &
            ": ""ＭＳ ゴシック""; ddo-char-set: 128; font-size: 9pt", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.TextBox79, ISupportInitialize).EndInit()
        CType(Me.TextBox1, ISupportInitialize).EndInit()
        CType(Me.TextBox2, ISupportInitialize).EndInit()
        CType(Me.TextBox3, ISupportInitialize).EndInit()
        CType(Me.Txtフリガナ, ISupportInitialize).EndInit()
        CType(Me.Txt氏名, ISupportInitialize).EndInit()
        CType(Me.TextBox6, ISupportInitialize).EndInit()
        CType(Me.Txt性別, ISupportInitialize).EndInit()
        CType(Me.TextBox8, ISupportInitialize).EndInit()
        CType(Me.Txt生年月日, ISupportInitialize).EndInit()
        CType(Me.TextBox10, ISupportInitialize).EndInit()
        CType(Me.Txt年齢, ISupportInitialize).EndInit()
        CType(Me.TextBox12, ISupportInitialize).EndInit()
        CType(Me.Txt介護度, ISupportInitialize).EndInit()
        CType(Me.TextBox14, ISupportInitialize).EndInit()
        CType(Me.Txt認定期間, ISupportInitialize).EndInit()
        CType(Me.Txt住所, ISupportInitialize).EndInit()
        CType(Me.TextBox17, ISupportInitialize).EndInit()
        CType(Me.TextBox18, ISupportInitialize).EndInit()
        CType(Me.TxtTel, ISupportInitialize).EndInit()
        CType(Me.TxtFax, ISupportInitialize).EndInit()
        CType(Me.TextBox22, ISupportInitialize).EndInit()
        CType(Me.Txt支援事業所, ISupportInitialize).EndInit()
        CType(Me.TextBox24, ISupportInitialize).EndInit()
        CType(Me.Txt担当ケアマネジャー, ISupportInitialize).EndInit()
        CType(Me.TextBox26, ISupportInitialize).EndInit()
        CType(Me.TextBox19, ISupportInitialize).EndInit()
        CType(Me.Txt相談者, ISupportInitialize).EndInit()
        CType(Me.TextBox28, ISupportInitialize).EndInit()
        CType(Me.Txtご本人との関係, ISupportInitialize).EndInit()
        CType(Me.TextBox31, ISupportInitialize).EndInit()
        CType(Me.Txt相談日, ISupportInitialize).EndInit()
        CType(Me.Txtご相談内容, ISupportInitialize).EndInit()
        CType(Me.TextBox33, ISupportInitialize).EndInit()
        CType(Me.Txtケアマネジャーとの相談記録, ISupportInitialize).EndInit()
        CType(Me.TextBox35, ISupportInitialize).EndInit()
        CType(Me.Txtケアマネジャーとの相談日, ISupportInitialize).EndInit()
        CType(Me.TextBox37, ISupportInitialize).EndInit()
        CType(Me.TextBox38, ISupportInitialize).EndInit()
        CType(Me.TextBox40, ISupportInitialize).EndInit()
        CType(Me.Txt体重, ISupportInitialize).EndInit()
        CType(Me.TextBox45, ISupportInitialize).EndInit()
        CType(Me.TextBox46, ISupportInitialize).EndInit()
        CType(Me.TextBox47, ISupportInitialize).EndInit()
        CType(Me.TextBox48, ISupportInitialize).EndInit()
        CType(Me.TextBox49, ISupportInitialize).EndInit()
        CType(Me.TextBox50, ISupportInitialize).EndInit()
        CType(Me.TextBox51, ISupportInitialize).EndInit()
        CType(Me.TextBox52, ISupportInitialize).EndInit()
        CType(Me.TextBox53, ISupportInitialize).EndInit()
        CType(Me.TextBox54, ISupportInitialize).EndInit()
        CType(Me.TextBox55, ISupportInitialize).EndInit()
        CType(Me.Txt身長, ISupportInitialize).EndInit()
        CType(Me.Lbl寝返り1, ISupportInitialize).EndInit()
        CType(Me.Label1, ISupportInitialize).EndInit()
        CType(Me.Lbl寝返り2, ISupportInitialize).EndInit()
        CType(Me.Label3, ISupportInitialize).EndInit()
        CType(Me.Label4, ISupportInitialize).EndInit()
        CType(Me.Lbl寝返り3, ISupportInitialize).EndInit()
        CType(Me.Lbl起き上がり1, ISupportInitialize).EndInit()
        CType(Me.Label7, ISupportInitialize).EndInit()
        CType(Me.Lbl起き上がり2, ISupportInitialize).EndInit()
        CType(Me.Label9, ISupportInitialize).EndInit()
        CType(Me.Lbl起き上がり3, ISupportInitialize).EndInit()
        CType(Me.Label11, ISupportInitialize).EndInit()
        CType(Me.Lbl立ち上がり1, ISupportInitialize).EndInit()
        CType(Me.Label13, ISupportInitialize).EndInit()
        CType(Me.Lbl立ち上がり2, ISupportInitialize).EndInit()
        CType(Me.Label15, ISupportInitialize).EndInit()
        CType(Me.Lbl立ち上がり3, ISupportInitialize).EndInit()
        CType(Me.Label17, ISupportInitialize).EndInit()
        CType(Me.Lbl歩行1, ISupportInitialize).EndInit()
        CType(Me.Label19, ISupportInitialize).EndInit()
        CType(Me.Lbl歩行2, ISupportInitialize).EndInit()
        CType(Me.Label21, ISupportInitialize).EndInit()
        CType(Me.Lbl歩行3, ISupportInitialize).EndInit()
        CType(Me.Label23, ISupportInitialize).EndInit()
        CType(Me.Lbl移乗1, ISupportInitialize).EndInit()
        CType(Me.Label25, ISupportInitialize).EndInit()
        CType(Me.Txtその他, ISupportInitialize).EndInit()
        CType(Me.Txt疾病, ISupportInitialize).EndInit()
        CType(Me.Txt麻痺, ISupportInitialize).EndInit()
        CType(Me.Lbl移乗2, ISupportInitialize).EndInit()
        CType(Me.Label27, ISupportInitialize).EndInit()
        CType(Me.Lbl移乗3, ISupportInitialize).EndInit()
        CType(Me.Label29, ISupportInitialize).EndInit()
        CType(Me.Lbl移乗4, ISupportInitialize).EndInit()
        CType(Me.Label31, ISupportInitialize).EndInit()
        CType(Me.Lbl座位1, ISupportInitialize).EndInit()
        CType(Me.Label33, ISupportInitialize).EndInit()
        CType(Me.Lbl座位2, ISupportInitialize).EndInit()
        CType(Me.Label35, ISupportInitialize).EndInit()
        CType(Me.Lbl座位3, ISupportInitialize).EndInit()
        CType(Me.Label37, ISupportInitialize).EndInit()
        CType(Me.Lbl座位4, ISupportInitialize).EndInit()
        CType(Me.Label39, ISupportInitialize).EndInit()
        CType(Me.Lbl移動1, ISupportInitialize).EndInit()
        CType(Me.Label41, ISupportInitialize).EndInit()
        CType(Me.Lbl移動2, ISupportInitialize).EndInit()
        CType(Me.Lbl移動3, ISupportInitialize).EndInit()
        CType(Me.Label44, ISupportInitialize).EndInit()
        CType(Me.Label45, ISupportInitialize).EndInit()
        CType(Me.Label47, ISupportInitialize).EndInit()
        CType(Me.Lbl排泄1, ISupportInitialize).EndInit()
        CType(Me.Label49, ISupportInitialize).EndInit()
        CType(Me.Lbl排泄2, ISupportInitialize).EndInit()
        CType(Me.Lbl排泄3, ISupportInitialize).EndInit()
        CType(Me.Label52, ISupportInitialize).EndInit()
        CType(Me.Label53, ISupportInitialize).EndInit()
        CType(Me.Label55, ISupportInitialize).EndInit()
        CType(Me.Lbl入浴1, ISupportInitialize).EndInit()
        CType(Me.Label57, ISupportInitialize).EndInit()
        CType(Me.Lbl入浴2, ISupportInitialize).EndInit()
        CType(Me.Lbl入浴3, ISupportInitialize).EndInit()
        CType(Me.Label60, ISupportInitialize).EndInit()
        CType(Me.Label61, ISupportInitialize).EndInit()
        CType(Me.Label63, ISupportInitialize).EndInit()
        CType(Me.Lbl移動4, ISupportInitialize).EndInit()
        CType(Me.Lbl排泄4, ISupportInitialize).EndInit()
        CType(Me.Lbl入浴4, ISupportInitialize).EndInit()
        CType(Me.TextBox61, ISupportInitialize).EndInit()
        CType(Me.TextBox62, ISupportInitialize).EndInit()
        CType(Me.Txtご本人の気持ち_内容, ISupportInitialize).EndInit()
        CType(Me.Lblご本人の気持ち_確認状態1, ISupportInitialize).EndInit()
        CType(Me.Label65, ISupportInitialize).EndInit()
        CType(Me.Lblご本人の気持ち_確認状態2, ISupportInitialize).EndInit()
        CType(Me.Label67, ISupportInitialize).EndInit()
        CType(Me.Lblご本人の気持ち_確認状態3, ISupportInitialize).EndInit()
        CType(Me.Label69, ISupportInitialize).EndInit()
        CType(Me.Txt他のサービス利用状況1, ISupportInitialize).EndInit()
        CType(Me.Txt他のサービス利用状況2, ISupportInitialize).EndInit()
        CType(Me.Txt他のサービス利用状況3, ISupportInitialize).EndInit()
        CType(Me.Txt他のサービス利用状況4, ISupportInitialize).EndInit()
        CType(Me.Txt他のサービス利用状況5, ISupportInitialize).EndInit()
        CType(Me.Txt他のサービス利用状況6, ISupportInitialize).EndInit()
        CType(Me.Txt他のサービス利用状況7, ISupportInitialize).EndInit()
        CType(Me.Txt他のサービス利用状況8, ISupportInitialize).EndInit()
        CType(Me.TextBox68, ISupportInitialize).EndInit()
        CType(Me.Txt家族構成_主介護者, ISupportInitialize).EndInit()
        CType(Me.TextBox70, ISupportInitialize).EndInit()
        CType(Me.Txt利用している福祉用具, ISupportInitialize).EndInit()
        CType(Me.TextBox72, ISupportInitialize).EndInit()
        CType(Me.Txt障害日常生活自立度, ISupportInitialize).EndInit()
        CType(Me.TextBox75, ISupportInitialize).EndInit()
        CType(Me.Txt認知度の日常生活自立度, ISupportInitialize).EndInit()
        CType(Me.TextBox77, ISupportInitialize).EndInit()
        CType(Me.Txt特記事項, ISupportInitialize).EndInit()
        CType(Me.TextBox73, ISupportInitialize).EndInit()
        CType(Me.TextBox80, ISupportInitialize).EndInit()
        CType(Me.TextBox81, ISupportInitialize).EndInit()
        CType(Me.TextBox82, ISupportInitialize).EndInit()
        CType(Me.Txt意向_ご本人, ISupportInitialize).EndInit()
        CType(Me.Txt意向_ご家族, ISupportInitialize).EndInit()
        CType(Me.TextBox85, ISupportInitialize).EndInit()
        CType(Me.Txt住環境_備考, ISupportInitialize).EndInit()
        CType(Me.Lbl住環境_戸建, ISupportInitialize).EndInit()
        CType(Me.Label71, ISupportInitialize).EndInit()
        CType(Me.Label72, ISupportInitialize).EndInit()
        CType(Me.Lbl住環境_集合住宅, ISupportInitialize).EndInit()
        CType(Me.Label74, ISupportInitialize).EndInit()
        CType(Me.Label75, ISupportInitialize).EndInit()
        CType(Me.Label76, ISupportInitialize).EndInit()
        CType(Me.Lbl住環境_階数, ISupportInitialize).EndInit()
        CType(Me.TextBox87, ISupportInitialize).EndInit()
        CType(Me.TextBox88, ISupportInitialize).EndInit()
        CType(Me.Txt総合的な援助方針, ISupportInitialize).EndInit()
        CType(Me.TextBox90, ISupportInitialize).EndInit()
        CType(Me.TextBox56, ISupportInitialize).EndInit()
        CType(Me.Label78, ISupportInitialize).EndInit()
        CType(Me.Label80, ISupportInitialize).EndInit()
        CType(Me.Label81, ISupportInitialize).EndInit()
        CType(Me.Lbl生年月日_和暦年号まる, ISupportInitialize).EndInit()
        CType(Me.lblADL日付_年月, ISupportInitialize).EndInit()
        CType(Me.Label2, ISupportInitialize).EndInit()
        CType(Me.Lbl住環境_エレベーター_あり, ISupportInitialize).EndInit()
        CType(Me.Label6, ISupportInitialize).EndInit()
        CType(Me.Lbl住環境_エレベーター_なし, ISupportInitialize).EndInit()
        CType(Me.Label10, ISupportInitialize).EndInit()
        CType(Me.Lbl生年月日_年, ISupportInitialize).EndInit()
        CType(Me.Lbl生年月日_月, ISupportInitialize).EndInit()
        CType(Me.Lbl生年月日_日, ISupportInitialize).EndInit()
        CType(Me.Label5, ISupportInitialize).EndInit()
        CType(Me.Label8, ISupportInitialize).EndInit()
        CType(Me.Txt管理番号タイトル, ISupportInitialize).EndInit()
        CType(Me.TextBox92, ISupportInitialize).EndInit()
        CType(Me.TextBox93, ISupportInitialize).EndInit()
        CType(Me.Txt管理番号, ISupportInitialize).EndInit()
        CType(Me.Txt作成日, ISupportInitialize).EndInit()
        CType(Me.Txt作成者, ISupportInitialize).EndInit()
        CType(Me, ISupportInitialize).EndInit()

    End Sub

End Class
