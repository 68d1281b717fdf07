Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_モニタリング_H30
    Inherits GrapeCity.ActiveReports.SectionReport

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        '
        '達成度_一部達成4
        '
        Me.達成度_一部達成4.Left = 3.648819!
        Me.達成度_一部達成4.Name = "達成度_一部達成4"
        Me.達成度_一部達成4.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.達成度_一部達成4.Text = "□"
        Me.達成度_一部達成4.Top = 4.497244!
        Me.達成度_一部達成4.Width = 0.1771655!
        '
        'TextBox90
        '
        Me.TextBox90.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox90.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox90.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox90.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox90.CanGrow = False
        Me.TextBox90.Height = 1.735433!
        Me.TextBox90.Left = 0!
        Me.TextBox90.Name = "TextBox90"
        Me.TextBox90.Style = "background-color: LightGrey; font-size: 17pt; text-align: center; vertical-align:" &
    " middle; ddo-char-set: 1"
        Me.TextBox90.Text = "ふくせんモニタリングシート" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（訪問確認書）"
        Me.TextBox90.Top = 0.04133859!
        Me.TextBox90.Width = 3.326772!
        '
        'Txt管理番号タイトル
        '
        Me.Txt管理番号タイトル.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号タイトル.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号タイトル.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号タイトル.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号タイトル.CanGrow = False
        Me.Txt管理番号タイトル.Height = 0.1271654!
        Me.Txt管理番号タイトル.Left = 3.455512!
        Me.Txt管理番号タイトル.Name = "Txt管理番号タイトル"
        Me.Txt管理番号タイトル.Style = "background-color: LightGrey; font-size: 7pt; text-align: center; ddo-char-set: 1"
        Me.Txt管理番号タイトル.Tag = ""
        Me.Txt管理番号タイトル.Text = "管理番号"
        Me.Txt管理番号タイトル.Top = 0.04133858!
        Me.Txt管理番号タイトル.Width = 0.5314961!
        '
        'Txt管理番号
        '
        Me.Txt管理番号.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号.CanGrow = False
        Me.Txt管理番号.Height = 0.1271654!
        Me.Txt管理番号.Left = 3.987008!
        Me.Txt管理番号.Name = "Txt管理番号"
        Me.Txt管理番号.Style = "font-size: 7pt; text-align: left; ddo-char-set: 1"
        Me.Txt管理番号.Text = Nothing
        Me.Txt管理番号.Top = 0.04133858!
        Me.Txt管理番号.Width = 1.225199!
        '
        'TextBox207
        '
        Me.TextBox207.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox207.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox207.CanGrow = False
        Me.TextBox207.Height = 0.1574803!
        Me.TextBox207.Left = 3.825984!
        Me.TextBox207.Name = "TextBox207"
        Me.TextBox207.Style = "font-size: 8.4pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox207.Text = "達成"
        Me.TextBox207.Top = 4.339764!
        Me.TextBox207.Width = 0.511811!
        '
        'LblTel
        '
        Me.LblTel.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.LblTel.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.LblTel.CanGrow = False
        Me.LblTel.Height = 0.1968504!
        Me.LblTel.Left = 4.395276!
        Me.LblTel.Name = "LblTel"
        Me.LblTel.Style = "font-size: 7pt; text-align: left; vertical-align: middle"
        Me.LblTel.Text = Nothing
        Me.LblTel.Top = 1.579921!
        Me.LblTel.Width = 2.84803!
        '
        'TextBox219
        '
        Me.TextBox219.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox219.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox219.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox219.CanGrow = False
        Me.TextBox219.Height = 0.1968504!
        Me.TextBox219.Left = 3.455512!
        Me.TextBox219.Name = "TextBox219"
        Me.TextBox219.Style = "background-color: LightGrey; font-size: 7pt; text-align: center; vertical-align: " &
    "middle"
        Me.TextBox219.Text = "TEL"
        Me.TextBox219.Top = 1.579921!
        Me.TextBox219.Width = 0.9397627!
        '
        'Lbl住所
        '
        Me.Lbl住所.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl住所.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl住所.CanGrow = False
        Me.Lbl住所.Height = 0.1968504!
        Me.Lbl住所.Left = 4.395275!
        Me.Lbl住所.Name = "Lbl住所"
        Me.Lbl住所.ShrinkToFit = True
        Me.Lbl住所.Style = "font-size: 8pt; text-align: left; vertical-align: middle; ddo-shrink-to-fit: true"
        Me.Lbl住所.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍"
        Me.Lbl住所.Top = 1.383071!
        Me.Lbl住所.Width = 2.84803!
        '
        'TextBox217
        '
        Me.TextBox217.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox217.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox217.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox217.CanGrow = False
        Me.TextBox217.Height = 0.1968504!
        Me.TextBox217.Left = 3.455511!
        Me.TextBox217.Name = "TextBox217"
        Me.TextBox217.Style = "background-color: LightGrey; font-size: 7pt; text-align: center; vertical-align: " &
    "middle"
        Me.TextBox217.Text = "事業所住所"
        Me.TextBox217.Top = 1.383071!
        Me.TextBox217.Width = 0.9397627!
        '
        'Lbl福祉用具専門相談員
        '
        Me.Lbl福祉用具専門相談員.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl福祉用具専門相談員.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl福祉用具専門相談員.CanGrow = False
        Me.Lbl福祉用具専門相談員.Height = 0.1968504!
        Me.Lbl福祉用具専門相談員.Left = 4.395276!
        Me.Lbl福祉用具専門相談員.Name = "Lbl福祉用具専門相談員"
        Me.Lbl福祉用具専門相談員.ShrinkToFit = True
        Me.Lbl福祉用具専門相談員.Style = "font-size: 7.5pt; text-align: left; vertical-align: middle; ddo-shrink-to-fit: t" &
    "rue"
        Me.Lbl福祉用具専門相談員.Text = "壹貳參肆伍陸漆捌玖〇壹貳 壹貳參肆伍陸漆捌玖〇壹貳"
        Me.Lbl福祉用具専門相談員.Top = 1.186221!
        Me.Lbl福祉用具専門相談員.Width = 2.84803!
        '
        'Lbl法人名称
        '
        Me.Lbl法人名称.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl法人名称.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl法人名称.CanGrow = False
        Me.Lbl法人名称.Height = 0.1968504!
        Me.Lbl法人名称.Left = 4.395276!
        Me.Lbl法人名称.Name = "Lbl法人名称"
        Me.Lbl法人名称.ShrinkToFit = True
        Me.Lbl法人名称.Style = "font-size: 8pt; text-align: left; vertical-align: middle; ddo-shrink-to-fit: true"
        Me.Lbl法人名称.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍"
        Me.Lbl法人名称.Top = 0.9893701!
        Me.Lbl法人名称.Width = 2.84803!
        '
        'TextBox215
        '
        Me.TextBox215.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox215.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox215.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox215.CanGrow = False
        Me.TextBox215.Height = 0.1968504!
        Me.TextBox215.Left = 3.455512!
        Me.TextBox215.Name = "TextBox215"
        Me.TextBox215.Style = "background-color: LightGrey; font-size: 7pt; text-align: center; vertical-align: " &
    "middle"
        Me.TextBox215.Text = "福祉用具専門相談員"
        Me.TextBox215.Top = 1.186221!
        Me.TextBox215.Width = 0.9397627!
        '
        'Txt確認手段
        '
        Me.Txt確認手段.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt確認手段.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt確認手段.CanGrow = False
        Me.Txt確認手段.Height = 0.1968504!
        Me.Txt確認手段.Left = 4.395278!
        Me.Txt確認手段.Name = "Txt確認手段"
        Me.Txt確認手段.Style = "font-size: 7pt; text-align: left; vertical-align: middle"
        Me.Txt確認手段.Text = "□ 訪問　　　　　□ 電話"
        Me.Txt確認手段.Top = 0.7925197!
        Me.Txt確認手段.Width = 2.84803!
        '
        'TextBox62
        '
        Me.TextBox62.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox62.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox62.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox62.CanGrow = False
        Me.TextBox62.Height = 0.1968504!
        Me.TextBox62.Left = 3.455512!
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Style = "background-color: LightGrey; font-size: 7pt; text-align: center; vertical-align: " &
    "middle"
        Me.TextBox62.Text = "事業所名"
        Me.TextBox62.Top = 0.9893705!
        Me.TextBox62.Width = 0.9397627!
        '
        'TextBox213
        '
        Me.TextBox213.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox213.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox213.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox213.CanGrow = False
        Me.TextBox213.Height = 0.1968504!
        Me.TextBox213.Left = 3.455513!
        Me.TextBox213.Name = "TextBox213"
        Me.TextBox213.Style = "background-color: LightGrey; font-size: 7pt; text-align: center; vertical-align: " &
    "middle"
        Me.TextBox213.Text = "確認手段"
        Me.TextBox213.Top = 0.79252!
        Me.TextBox213.Width = 0.9397627!
        '
        'Txtお話を伺った人
        '
        Me.Txtお話を伺った人.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txtお話を伺った人.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txtお話を伺った人.CanGrow = False
        Me.Txtお話を伺った人.Height = 0.1968504!
        Me.Txtお話を伺った人.Left = 4.395276!
        Me.Txtお話を伺った人.Name = "Txtお話を伺った人"
        Me.Txtお話を伺った人.Style = "font-size: 7pt; text-align: left; vertical-align: middle"
        Me.Txtお話を伺った人.Text = "□ 利用者　　　　□ 家族　　　　□ 他(　　　　　　　)"
        Me.Txtお話を伺った人.Top = 0.5956693!
        Me.Txtお話を伺った人.Width = 2.84803!
        '
        'Txt前回実施日
        '
        Me.Txt前回実施日.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt前回実施日.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt前回実施日.CanGrow = False
        Me.Txt前回実施日.Height = 0.1968504!
        Me.Txt前回実施日.Left = 4.395276!
        Me.Txt前回実施日.Name = "Txt前回実施日"
        Me.Txt前回実施日.Style = "font-size: 7pt; text-align: left; vertical-align: middle"
        Me.Txt前回実施日.Text = "　　　　　　　　　　年　　　　　　　月　　　　　　　日"
        Me.Txt前回実施日.Top = 0.3988189!
        Me.Txt前回実施日.Width = 2.84803!
        '
        'TextBox3
        '
        Me.TextBox3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.CanGrow = False
        Me.TextBox3.Height = 0.1968504!
        Me.TextBox3.Left = 3.455509!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Style = "background-color: LightGrey; font-size: 7pt; text-align: center; vertical-align: " &
    "middle"
        Me.TextBox3.Text = "お話を伺った人"
        Me.TextBox3.Top = 0.5956697!
        Me.TextBox3.Width = 0.9397627!
        '
        '達成度_達成4
        '
        Me.達成度_達成4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.達成度_達成4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.達成度_達成4.CanGrow = False
        Me.達成度_達成4.DataField = "達成度_達成4"
        Me.達成度_達成4.Height = 0.1574803!
        Me.達成度_達成4.Left = 3.648819!
        Me.達成度_達成4.Name = "達成度_達成4"
        Me.達成度_達成4.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.達成度_達成4.Text = "□"
        Me.達成度_達成4.Top = 4.339764!
        Me.達成度_達成4.Width = 0.1771655!
        '
        'txt利用目標4
        '
        Me.txt利用目標4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt利用目標4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt利用目標4.CanGrow = False
        Me.txt利用目標4.DataField = "福祉用具利用目標4"
        Me.txt利用目標4.Height = 0.472441!
        Me.txt利用目標4.Left = 0.1889764!
        Me.txt利用目標4.LineSpacing = 2.5!
        Me.txt利用目標4.Name = "txt利用目標4"
        Me.txt利用目標4.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 2, 0, 0)
        Me.txt利用目標4.Style = "font-size: 7.2pt; font-weight: normal; text-align: left; vertical-align: top"
        Me.txt利用目標4.Text = Nothing
        Me.txt利用目標4.Top = 4.339764!
        Me.txt利用目標4.Width = 3.459843!
        '
        'TextBox204
        '
        Me.TextBox204.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox204.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox204.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox204.CanGrow = False
        Me.TextBox204.DataField = "目標_行4"
        Me.TextBox204.Height = 0.472441!
        Me.TextBox204.Left = 0!
        Me.TextBox204.Name = "TextBox204"
        Me.TextBox204.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox204.Text = "4"
        Me.TextBox204.Top = 4.339764!
        Me.TextBox204.Width = 0.1889764!
        '
        'Txt詳細3
        '
        Me.Txt詳細3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt詳細3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt詳細3.CanGrow = False
        Me.Txt詳細3.DataField = "達成状況詳細3"
        Me.Txt詳細3.Height = 0.472441!
        Me.Txt詳細3.Left = 4.338976!
        Me.Txt詳細3.LineSpacing = 2.5!
        Me.Txt詳細3.Name = "Txt詳細3"
        Me.Txt詳細3.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 2, 0, 0)
        Me.Txt詳細3.Style = "font-size: 7.2pt; font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt詳細3.Text = Nothing
        Me.Txt詳細3.Top = 3.867323!
        Me.Txt詳細3.Width = 2.904331!
        '
        'TextBox202
        '
        Me.TextBox202.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox202.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox202.CanGrow = False
        Me.TextBox202.Height = 0.1574803!
        Me.TextBox202.Left = 3.825984!
        Me.TextBox202.Name = "TextBox202"
        Me.TextBox202.Style = "font-size: 8.4pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox202.Text = "未達成"
        Me.TextBox202.Top = 4.182283!
        Me.TextBox202.Width = 0.5118113!
        '
        '達成度_未達成3
        '
        Me.達成度_未達成3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.達成度_未達成3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.達成度_未達成3.CanGrow = False
        Me.達成度_未達成3.DataField = "達成度_未達成3"
        Me.達成度_未達成3.Height = 0.1574803!
        Me.達成度_未達成3.Left = 3.648819!
        Me.達成度_未達成3.Name = "達成度_未達成3"
        Me.達成度_未達成3.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.達成度_未達成3.Text = "□"
        Me.達成度_未達成3.Top = 4.182283!
        Me.達成度_未達成3.Width = 0.1771655!
        '
        'TextBox200
        '
        Me.TextBox200.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox200.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox200.CanGrow = False
        Me.TextBox200.Height = 0.1574803!
        Me.TextBox200.Left = 3.825984!
        Me.TextBox200.Name = "TextBox200"
        Me.TextBox200.Style = "font-size: 8.4pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox200.Text = "一部達成"
        Me.TextBox200.Top = 4.024803!
        Me.TextBox200.Width = 0.511811!
        '
        '達成度_一部達成3
        '
        Me.達成度_一部達成3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.達成度_一部達成3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.達成度_一部達成3.CanGrow = False
        Me.達成度_一部達成3.DataField = "達成度_一部達成3"
        Me.達成度_一部達成3.Height = 0.1574803!
        Me.達成度_一部達成3.Left = 3.648819!
        Me.達成度_一部達成3.Name = "達成度_一部達成3"
        Me.達成度_一部達成3.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.達成度_一部達成3.Text = "□"
        Me.達成度_一部達成3.Top = 4.024803!
        Me.達成度_一部達成3.Width = 0.1771654!
        '
        'TextBox198
        '
        Me.TextBox198.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox198.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox198.CanGrow = False
        Me.TextBox198.Height = 0.1574803!
        Me.TextBox198.Left = 3.825984!
        Me.TextBox198.Name = "TextBox198"
        Me.TextBox198.Style = "font-size: 8.4pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox198.Text = "達成"
        Me.TextBox198.Top = 3.867323!
        Me.TextBox198.Width = 0.511811!
        '
        '達成度_達成3
        '
        Me.達成度_達成3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.達成度_達成3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.達成度_達成3.CanGrow = False
        Me.達成度_達成3.DataField = "達成度_達成3"
        Me.達成度_達成3.Height = 0.1574803!
        Me.達成度_達成3.Left = 3.648819!
        Me.達成度_達成3.Name = "達成度_達成3"
        Me.達成度_達成3.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.達成度_達成3.Text = "□"
        Me.達成度_達成3.Top = 3.867323!
        Me.達成度_達成3.Width = 0.1771654!
        '
        'txt利用目標3
        '
        Me.txt利用目標3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt利用目標3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt利用目標3.CanGrow = False
        Me.txt利用目標3.DataField = "福祉用具利用目標3"
        Me.txt利用目標3.Height = 0.472441!
        Me.txt利用目標3.Left = 0.1889764!
        Me.txt利用目標3.LineSpacing = 2.5!
        Me.txt利用目標3.Name = "txt利用目標3"
        Me.txt利用目標3.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 2, 0, 0)
        Me.txt利用目標3.Style = "font-size: 7.2pt; font-weight: normal; text-align: left; vertical-align: top"
        Me.txt利用目標3.Text = Nothing
        Me.txt利用目標3.Top = 3.867323!
        Me.txt利用目標3.Width = 3.459843!
        '
        'TextBox195
        '
        Me.TextBox195.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox195.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox195.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox195.CanGrow = False
        Me.TextBox195.DataField = "目標_行3"
        Me.TextBox195.Height = 0.472441!
        Me.TextBox195.Left = 0!
        Me.TextBox195.Name = "TextBox195"
        Me.TextBox195.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox195.Text = "3"
        Me.TextBox195.Top = 3.867323!
        Me.TextBox195.Width = 0.1889764!
        '
        'Txt詳細2
        '
        Me.Txt詳細2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt詳細2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt詳細2.CanGrow = False
        Me.Txt詳細2.DataField = "達成状況詳細2"
        Me.Txt詳細2.Height = 0.472441!
        Me.Txt詳細2.Left = 4.338976!
        Me.Txt詳細2.LineSpacing = 2.5!
        Me.Txt詳細2.Name = "Txt詳細2"
        Me.Txt詳細2.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 2, 0, 0)
        Me.Txt詳細2.Style = "font-size: 7.2pt; font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt詳細2.Text = Nothing
        Me.Txt詳細2.Top = 3.394882!
        Me.Txt詳細2.Width = 2.904331!
        '
        'TextBox193
        '
        Me.TextBox193.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox193.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox193.CanGrow = False
        Me.TextBox193.Height = 0.1574803!
        Me.TextBox193.Left = 3.825984!
        Me.TextBox193.Name = "TextBox193"
        Me.TextBox193.Style = "font-size: 8.4pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox193.Text = "未達成"
        Me.TextBox193.Top = 3.709843!
        Me.TextBox193.Width = 0.5118113!
        '
        'TextBox191
        '
        Me.TextBox191.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox191.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox191.CanGrow = False
        Me.TextBox191.Height = 0.1574803!
        Me.TextBox191.Left = 3.825984!
        Me.TextBox191.Name = "TextBox191"
        Me.TextBox191.Style = "font-size: 8.4pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox191.Text = "一部達成"
        Me.TextBox191.Top = 3.552362!
        Me.TextBox191.Width = 0.5118108!
        '
        'TextBox189
        '
        Me.TextBox189.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox189.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox189.CanGrow = False
        Me.TextBox189.Height = 0.1574803!
        Me.TextBox189.Left = 3.825984!
        Me.TextBox189.Name = "TextBox189"
        Me.TextBox189.Style = "font-size: 8.4pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox189.Text = "達成"
        Me.TextBox189.Top = 3.394882!
        Me.TextBox189.Width = 0.5118113!
        '
        'TextBox192
        '
        Me.TextBox192.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox192.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox192.CanGrow = False
        Me.TextBox192.DataField = "達成度_未達成2"
        Me.TextBox192.Height = 0.1574803!
        Me.TextBox192.Left = 3.648819!
        Me.TextBox192.Name = "TextBox192"
        Me.TextBox192.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox192.Text = "□"
        Me.TextBox192.Top = 3.709843!
        Me.TextBox192.Width = 0.1771655!
        '
        '達成度_一部達成2
        '
        Me.達成度_一部達成2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.達成度_一部達成2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.達成度_一部達成2.CanGrow = False
        Me.達成度_一部達成2.DataField = "達成度_一部達成2"
        Me.達成度_一部達成2.Height = 0.1574803!
        Me.達成度_一部達成2.Left = 3.648819!
        Me.達成度_一部達成2.Name = "達成度_一部達成2"
        Me.達成度_一部達成2.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.達成度_一部達成2.Text = "□"
        Me.達成度_一部達成2.Top = 3.552362!
        Me.達成度_一部達成2.Width = 0.1771655!
        '
        '達成度_達成2
        '
        Me.達成度_達成2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.達成度_達成2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.達成度_達成2.CanGrow = False
        Me.達成度_達成2.DataField = "達成度_達成2"
        Me.達成度_達成2.Height = 0.1574803!
        Me.達成度_達成2.Left = 3.648819!
        Me.達成度_達成2.Name = "達成度_達成2"
        Me.達成度_達成2.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.達成度_達成2.Text = "□"
        Me.達成度_達成2.Top = 3.394882!
        Me.達成度_達成2.Width = 0.1771655!
        '
        'txt利用目標2
        '
        Me.txt利用目標2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt利用目標2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt利用目標2.CanGrow = False
        Me.txt利用目標2.DataField = "福祉用具利用目標2"
        Me.txt利用目標2.Height = 0.472441!
        Me.txt利用目標2.Left = 0.1889764!
        Me.txt利用目標2.LineSpacing = 2.5!
        Me.txt利用目標2.Name = "txt利用目標2"
        Me.txt利用目標2.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 2, 0, 0)
        Me.txt利用目標2.Style = "font-size: 7.2pt; font-weight: normal; text-align: left; vertical-align: top"
        Me.txt利用目標2.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇"
        Me.txt利用目標2.Top = 3.394882!
        Me.txt利用目標2.Width = 3.459843!
        '
        'TextBox132
        '
        Me.TextBox132.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox132.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox132.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox132.CanGrow = False
        Me.TextBox132.DataField = "目標_行2"
        Me.TextBox132.Height = 0.472441!
        Me.TextBox132.Left = 0!
        Me.TextBox132.Name = "TextBox132"
        Me.TextBox132.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox132.Text = "2"
        Me.TextBox132.Top = 3.394883!
        Me.TextBox132.Width = 0.1889764!
        '
        'Txt詳細1
        '
        Me.Txt詳細1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt詳細1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt詳細1.CanGrow = False
        Me.Txt詳細1.DataField = "達成状況詳細1"
        Me.Txt詳細1.Height = 0.472441!
        Me.Txt詳細1.Left = 4.338976!
        Me.Txt詳細1.LineSpacing = 2.5!
        Me.Txt詳細1.Name = "Txt詳細1"
        Me.Txt詳細1.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 2, 0, 0)
        Me.Txt詳細1.Style = "font-size: 7.2pt; font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt詳細1.Text = Nothing
        Me.Txt詳細1.Top = 2.922441!
        Me.Txt詳細1.Width = 2.904331!
        '
        'TextBox138
        '
        Me.TextBox138.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox138.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox138.CanGrow = False
        Me.TextBox138.Height = 0.1574803!
        Me.TextBox138.Left = 3.825984!
        Me.TextBox138.Name = "TextBox138"
        Me.TextBox138.Style = "font-size: 8.4pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox138.Text = "未達成"
        Me.TextBox138.Top = 3.237401!
        Me.TextBox138.Width = 0.5118113!
        '
        'TextBox137
        '
        Me.TextBox137.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox137.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox137.CanGrow = False
        Me.TextBox137.DataField = "達成度_未達成1"
        Me.TextBox137.Height = 0.1574803!
        Me.TextBox137.Left = 3.648819!
        Me.TextBox137.Name = "TextBox137"
        Me.TextBox137.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox137.Text = "□"
        Me.TextBox137.Top = 3.237401!
        Me.TextBox137.Width = 0.1771655!
        '
        'TextBox136
        '
        Me.TextBox136.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox136.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox136.CanGrow = False
        Me.TextBox136.Height = 0.1574803!
        Me.TextBox136.Left = 3.825984!
        Me.TextBox136.Name = "TextBox136"
        Me.TextBox136.Style = "font-size: 8.4pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox136.Text = "一部達成"
        Me.TextBox136.Top = 3.079921!
        Me.TextBox136.Width = 0.5118108!
        '
        'Lbl達成度_一部達成1
        '
        Me.Lbl達成度_一部達成1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl達成度_一部達成1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl達成度_一部達成1.CanGrow = False
        Me.Lbl達成度_一部達成1.DataField = "達成度_一部達成1"
        Me.Lbl達成度_一部達成1.Height = 0.1574803!
        Me.Lbl達成度_一部達成1.Left = 3.648819!
        Me.Lbl達成度_一部達成1.Name = "Lbl達成度_一部達成1"
        Me.Lbl達成度_一部達成1.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.Lbl達成度_一部達成1.Tag = "一部達成"
        Me.Lbl達成度_一部達成1.Text = "□"
        Me.Lbl達成度_一部達成1.Top = 3.079921!
        Me.Lbl達成度_一部達成1.Width = 0.1771655!
        '
        'TextBox134
        '
        Me.TextBox134.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox134.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox134.CanGrow = False
        Me.TextBox134.Height = 0.1574803!
        Me.TextBox134.Left = 3.825984!
        Me.TextBox134.Name = "TextBox134"
        Me.TextBox134.Style = "font-size: 8.4pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox134.Text = "達成"
        Me.TextBox134.Top = 2.922441!
        Me.TextBox134.Width = 0.5118113!
        '
        '達成度_達成1
        '
        Me.達成度_達成1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.達成度_達成1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.達成度_達成1.CanGrow = False
        Me.達成度_達成1.DataField = "達成度_達成1"
        Me.達成度_達成1.Height = 0.1574803!
        Me.達成度_達成1.Left = 3.648819!
        Me.達成度_達成1.Name = "達成度_達成1"
        Me.達成度_達成1.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.達成度_達成1.Tag = "達成"
        Me.達成度_達成1.Text = "□"
        Me.達成度_達成1.Top = 2.922441!
        Me.達成度_達成1.Width = 0.1771654!
        '
        'txt利用目標1
        '
        Me.txt利用目標1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt利用目標1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt利用目標1.CanGrow = False
        Me.txt利用目標1.DataField = "福祉用具利用目標1"
        Me.txt利用目標1.Height = 0.472441!
        Me.txt利用目標1.Left = 0.1889764!
        Me.txt利用目標1.LineSpacing = 2.5!
        Me.txt利用目標1.Name = "txt利用目標1"
        Me.txt利用目標1.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 2, 0, 0)
        Me.txt利用目標1.Style = "font-size: 7.2pt; font-weight: normal; text-align: left; vertical-align: top"
        Me.txt利用目標1.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇" &
    ""
        Me.txt利用目標1.Top = 2.922441!
        Me.txt利用目標1.Width = 3.459843!
        '
        'TextBox131
        '
        Me.TextBox131.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox131.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox131.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox131.CanGrow = False
        Me.TextBox131.DataField = "目標_行1"
        Me.TextBox131.Height = 0.472441!
        Me.TextBox131.Left = 0!
        Me.TextBox131.Name = "TextBox131"
        Me.TextBox131.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox131.Text = "1"
        Me.TextBox131.Top = 2.922442!
        Me.TextBox131.Width = 0.1889764!
        '
        'TextBox130
        '
        Me.TextBox130.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox130.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox130.CanGrow = False
        Me.TextBox130.Height = 0.2362205!
        Me.TextBox130.Left = 4.338976!
        Me.TextBox130.Name = "TextBox130"
        Me.TextBox130.Style = "background-color: LightGrey; font-size: 8.7pt; font-weight: normal; text-align: c" &
    "enter; vertical-align: middle"
        Me.TextBox130.Text = "詳細"
        Me.TextBox130.Top = 2.68622!
        Me.TextBox130.Width = 2.904331!
        '
        'TextBox129
        '
        Me.TextBox129.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox129.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox129.CanGrow = False
        Me.TextBox129.Height = 0.2362205!
        Me.TextBox129.Left = 3.648819!
        Me.TextBox129.Name = "TextBox129"
        Me.TextBox129.Style = "background-color: LightGrey; font-size: 8.7pt; font-weight: normal; text-align: c" &
    "enter; vertical-align: middle"
        Me.TextBox129.Text = "達成度"
        Me.TextBox129.Top = 2.68622!
        Me.TextBox129.Width = 0.6889764!
        '
        'TextBox128
        '
        Me.TextBox128.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox128.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox128.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox128.CanGrow = False
        Me.TextBox128.Height = 0.1574803!
        Me.TextBox128.Left = 3.65!
        Me.TextBox128.Name = "TextBox128"
        Me.TextBox128.Style = "background-color: LightGrey; font-size: 8.7pt; font-weight: normal; text-align: c" &
    "enter; vertical-align: middle"
        Me.TextBox128.Text = "目標達成状況"
        Me.TextBox128.Top = 2.52874!
        Me.TextBox128.Width = 3.593307!
        '
        'TextBox4
        '
        Me.TextBox4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.CanGrow = False
    End Sub

End Class
