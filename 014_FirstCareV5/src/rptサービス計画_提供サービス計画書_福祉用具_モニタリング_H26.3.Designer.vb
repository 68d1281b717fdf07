Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_モニタリング_H26
    Inherits BelriTix.レポート_base

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        '
        'Lbl介護環境1の変化_あり
        '
        Me.Lbl介護環境1の変化_あり.Name = "Lbl介護環境1の変化_あり"
        Me.Lbl介護環境1の変化_あり.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.Lbl介護環境1の変化_あり.Style = "font-size: 9.8pt; font-weight: normal; text-align: left; vertical-align: middle" &
            ""
        Me.Lbl介護環境1の変化_あり.Tag = "あり"
        Me.Lbl介護環境1の変化_あり.Text = "□"
        Me.Lbl介護環境1の変化_あり.Top = 8.487015!
        Me.Lbl介護環境1の変化_あり.Width = 0.1771653!
        '
        'TextBox47
        '
        Me.TextBox47.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox47.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox47.CanGrow = False
        Me.TextBox47.Height = 0.2362205!
        Me.TextBox47.Left = 4.395278!
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox47.Style = "font-size: 9.8pt; font-weight: normal; text-align: left; vertical-align: middle" &
            ""
        Me.TextBox47.Text = "なし"
        Me.TextBox47.Top = 8.250792!
        Me.TextBox47.Width = 0.511811!
        '
        'Lbl介護環境1の変化_なし
        '
        Me.Lbl介護環境1の変化_なし.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl介護環境1の変化_なし.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl介護環境1の変化_なし.CanGrow = False
        Me.Lbl介護環境1の変化_なし.Height = 0.2362205!
        Me.Lbl介護環境1の変化_なし.Left = 4.218112!
        Me.Lbl介護環境1の変化_なし.Name = "Lbl介護環境1の変化_なし"
        Me.Lbl介護環境1の変化_なし.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.Lbl介護環境1の変化_なし.Style = "font-size: 9.8pt; font-weight: normal; text-align: left; vertical-align: middle" &
            ""
        Me.Lbl介護環境1の変化_なし.Tag = "なし"
        Me.Lbl介護環境1の変化_なし.Text = "□"
        Me.Lbl介護環境1の変化_なし.Top = 8.250792!
        Me.Lbl介護環境1の変化_なし.Width = 0.1771653!
        '
        'TextBox38
        '
        Me.TextBox38.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox38.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox38.CanGrow = False
        Me.TextBox38.Height = 0.472441!
        Me.TextBox38.Left = 3.509449!
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Style = "font-size: 6.8pt; font-weight: normal; text-align: center; vertical-align: middle" &
            ""
        Me.TextBox38.Text = "介護環境①  (家族の状況)の変化"
        Me.TextBox38.Top = 8.250792!
        Me.TextBox38.Width = 0.7086611!
        '
        'Txt身体状況ADLの変化
        '
        Me.Txt身体状況ADLの変化.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt身体状況ADLの変化.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt身体状況ADLの変化.CanGrow = False
        Me.Txt身体状況ADLの変化.Height = 0.4724408!
        Me.Txt身体状況ADLの変化.Left = 1.399213!
        Me.Txt身体状況ADLの変化.Name = "Txt身体状況ADLの変化"
        Me.Txt身体状況ADLの変化.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.Txt身体状況ADLの変化.Style = "font-size: 7.2pt; font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt身体状況ADLの変化.Text = Nothing
        Me.Txt身体状況ADLの変化.Top = 8.250792!
        Me.Txt身体状況ADLの変化.Width = 2.110236!
        '
        'TextBox31
        '
        Me.TextBox31.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox31.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox31.CanGrow = False
        Me.TextBox31.Height = 0.2362205!
        Me.TextBox31.Left = 0.8858278!
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox31.Style = "font-size: 9.8pt; font-weight: normal; text-align: left; vertical-align: middle" &
            ""
        Me.TextBox31.Text = "あり"
        Me.TextBox31.Top = 8.487019!
        Me.TextBox31.Width = 0.511811!
        '
        'Lbl身体状況ADLの変化_あり
        '
        Me.Lbl身体状況ADLの変化_あり.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl身体状況ADLの変化_あり.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl身体状況ADLの変化_あり.CanGrow = False
        Me.Lbl身体状況ADLの変化_あり.Height = 0.2362205!
        Me.Lbl身体状況ADLの変化_あり.Left = 0.7086625!
        Me.Lbl身体状況ADLの変化_あり.Name = "Lbl身体状況ADLの変化_あり"
        Me.Lbl身体状況ADLの変化_あり.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.Lbl身体状況ADLの変化_あり.Style = "font-size: 9.8pt; font-weight: normal; text-align: left; vertical-align: middle" &
            ""
        Me.Lbl身体状況ADLの変化_あり.Tag = "あり"
        Me.Lbl身体状況ADLの変化_あり.Text = "□"
        Me.Lbl身体状況ADLの変化_あり.Top = 8.487019!
        Me.Lbl身体状況ADLの変化_あり.Width = 0.1771653!
        '
        'TextBox30
        '
        Me.TextBox30.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox30.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox30.CanGrow = False
        Me.TextBox30.Height = 0.2362205!
        Me.TextBox30.Left = 0.8858278!
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox30.Style = "font-size: 9.8pt; font-weight: normal; text-align: left; vertical-align: middle" &
            ""
        Me.TextBox30.Text = "なし"
        Me.TextBox30.Top = 8.250792!
        Me.TextBox30.Width = 0.511811!
        '
        'Lbl身体状況ADLの変化_なし
        '
        Me.Lbl身体状況ADLの変化_なし.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl身体状況ADLの変化_なし.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl身体状況ADLの変化_なし.CanGrow = False
        Me.Lbl身体状況ADLの変化_なし.Height = 0.2362205!
        Me.Lbl身体状況ADLの変化_なし.Left = 0.7086626!
        Me.Lbl身体状況ADLの変化_なし.Name = "Lbl身体状況ADLの変化_なし"
        Me.Lbl身体状況ADLの変化_なし.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.Lbl身体状況ADLの変化_なし.Style = "font-size: 9.8pt; font-weight: normal; text-align: left; vertical-align: middle" &
            ""
        Me.Lbl身体状況ADLの変化_なし.Tag = "なし"
        Me.Lbl身体状況ADLの変化_なし.Text = "□"
        Me.Lbl身体状況ADLの変化_なし.Top = 8.250792!
        Me.Lbl身体状況ADLの変化_なし.Width = 0.1771654!
        '
        'TextBox15
        '
        Me.TextBox15.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox15.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox15.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox15.CanGrow = False
        Me.TextBox15.Height = 0.472441!
        Me.TextBox15.Left = 0.000000953674!
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Style = "font-size: 6.8pt; font-weight: normal; text-align: center; vertical-align: middle" &
            ""
        Me.TextBox15.Text = "身体状況・ADLの変化"
        Me.TextBox15.Top = 8.250792!
        Me.TextBox15.Width = 0.7086614!
        '
        'TextBox14
        '
        Me.TextBox14.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox14.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox14.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox14.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox14.CanGrow = False
        Me.TextBox14.Height = 0.1614173!
        Me.TextBox14.Left = 0.000000953674!
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" &
            "ign: middle"
        Me.TextBox14.Text = "利用者などの変化"
        Me.TextBox14.Top = 8.089369!
        Me.TextBox14.Width = 7.243307!
        '
        'TextBox24
        '
        Me.TextBox24.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox24.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox24.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox24.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox24.CanGrow = False
        Me.TextBox24.Height = 0.1574803!
        Me.TextBox24.Left = 4.598425!
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Style = "font-size: 8.5pt; font-weight: normal; text-align: center; vertical-align: middle" &
            ""
        Me.TextBox24.Text = "再検討の理由等"
        Me.TextBox24.Top = 5.02992!
        Me.TextBox24.Width = 2.644882!
        '
        'Txt認定期間
        '
        Me.Txt認定期間.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt認定期間.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt認定期間.CanGrow = False
        Me.Txt認定期間.Height = 0.3188977!
        Me.Txt認定期間.Left = 5.270079!
        Me.Txt認定期間.Name = "Txt認定期間"
        Me.Txt認定期間.Style = "font-size: 7.6pt; text-align: left; vertical-align: middle; ddo-char-set: 1"
        Me.Txt認定期間.Text = Nothing
        Me.Txt認定期間.Top = 2.155118!
        Me.Txt認定期間.Width = 1.973229!
        '
        'TextBox79
        '
        Me.TextBox79.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox79.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox79.CanGrow = False
        Me.TextBox79.Height = 0.3188977!
        Me.TextBox79.Left = 4.581103!
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Style = "background-color: LightGrey; text-align: center; vertical-align: middle"
        Me.TextBox79.Text = "認定期間"
        Me.TextBox79.Top = 2.155118!
        Me.TextBox79.Width = 0.6889764!
        '
        'Txt介護度
        '
        Me.Txt介護度.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt介護度.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt介護度.CanGrow = False
        Me.Txt介護度.Height = 0.3188977!
        Me.Txt介護度.Left = 3.668505!
        Me.Txt介護度.Name = "Txt介護度"
        Me.Txt介護度.Style = "text-align: center; vertical-align: middle"
        Me.Txt介護度.Text = Nothing
        Me.Txt介護度.Top = 2.155118!
        Me.Txt介護度.Width = 0.9125978!
        '
        'TextBox74
        '
        Me.TextBox74.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox74.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox74.CanGrow = False
        Me.TextBox74.Height = 0.3188977!
        Me.TextBox74.Left = 2.782678!
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Style = "background-color: LightGrey; text-align: center; vertical-align: middle"
        Me.TextBox74.Text = "要介護度"
        Me.TextBox74.Top = 2.155118!
        Me.TextBox74.Width = 0.8858269!
        '
        'Txt担当ケアマネジャー
        '
        Me.Txt担当ケアマネジャー.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt担当ケアマネジャー.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt担当ケアマネジャー.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt担当ケアマネジャー.CanGrow = False
        Me.Txt担当ケアマネジャー.Height = 0.3149607!
        Me.Txt担当ケアマネジャー.Left = 6.554331!
        Me.Txt担当ケアマネジャー.Name = "Txt担当ケアマネジャー"
        Me.Txt担当ケアマネジャー.Style = "font-size: 8pt; text-align: left; vertical-align: middle"
        Me.Txt担当ケアマネジャー.Text = "壹貳參肆伍陸漆捌玖〇"
        Me.Txt担当ケアマネジャー.Top = 1.840158!
        Me.Txt担当ケアマネジャー.Width = 0.6889764!
        '
        'TextBox76
        '
        Me.TextBox76.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox76.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox76.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox76.CanGrow = False
        Me.TextBox76.Height = 0.3149607!
        Me.TextBox76.Left = 5.801576!
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Style = "background-color: LightGrey; font-size: 6.8pt; text-align: center; vertical-align" &
            ": middle; ddo-char-set: 1"
        Me.TextBox76.Text = "担当" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ケアマネジャー"
        Me.TextBox76.Top = 1.840158!
        Me.TextBox76.Width = 0.7527553!
        '
        'Txt支援事業所
        '
        Me.Txt支援事業所.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt支援事業所.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt支援事業所.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt支援事業所.CanGrow = False
        Me.Txt支援事業所.Height = 0.3149607!
        Me.Txt支援事業所.Left = 3.668505!
        Me.Txt支援事業所.LineSpacing = 2.0!
        Me.Txt支援事業所.Name = "Txt支援事業所"
        Me.Txt支援事業所.Style = "font-size: 6pt; text-align: left; vertical-align: middle"
        Me.Txt支援事業所.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍"
        Me.Txt支援事業所.Top = 1.840157!
        Me.Txt支援事業所.Width = 2.13307!
        '
        'TextBox73
        '
        Me.TextBox73.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox73.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox73.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox73.CanGrow = False
        Me.TextBox73.Height = 0.3149606!
        Me.TextBox73.Left = 2.782677!
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Style = "background-color: LightGrey; font-size: 6.8pt; text-align: center; vertical-align" &
            ": middle"
        Me.TextBox73.Text = "居宅介護支援事業所"
        Me.TextBox73.Top = 1.840157!
        Me.TextBox73.Width = 0.8858268!
        '
        'Txt利用者氏名
        '
        Me.Txt利用者氏名.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt利用者氏名.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt利用者氏名.CanGrow = False
        Me.Txt利用者氏名.Height = 0.4724404!
        Me.Txt利用者氏名.Left = 0.9055129!
        Me.Txt利用者氏名.Name = "Txt利用者氏名"
        Me.Txt利用者氏名.Style = "font-size: 5pt; text-align: left; vertical-align: middle"
        Me.Txt利用者氏名.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆"
        Me.Txt利用者氏名.Top = 2.001575!
        Me.Txt利用者氏名.Width = 1.877166!
        '
        'TextBox72
        '
        Me.TextBox72.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox72.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox72.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox72.CanGrow = False
        Me.TextBox72.Height = 0.472441!
        Me.TextBox72.Left = 0.0000004768372!
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Style = "background-color: LightGrey; text-align: center; vertical-align: middle"
        Me.TextBox72.Text = "利用者氏名"
        Me.TextBox72.Top = 2.001575!
        Me.TextBox72.Width = 0.9055119!
        '
        'Txtフリガナ
        '
        Me.Txtフリガナ.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txtフリガナ.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txtフリガナ.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txtフリガナ.CanGrow = False
        Me.Txtフリガナ.Height = 0.1614173!
        Me.Txtフリガナ.Left = 0.9055129!
        Me.Txtフリガナ.Name = "Txtフリガナ"
        Me.Txtフリガナ.Style = "font-size: 9pt; text-align: left; vertical-align: middle"
        Me.Txtフリガナ.Text = "壹貳參肆伍陸漆捌玖〇壹貳參"
        Me.Txtフリガナ.Top = 1.840157!
        Me.Txtフリガナ.Width = 1.877166!
        '
        'TextBox69
        '
        Me.TextBox69.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox69.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox69.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox69.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox69.CanGrow = False
        Me.TextBox69.Height = 0.1614173!
        Me.TextBox69.Left = 0.0000004768372!
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Style = "background-color: LightGrey; text-align: center; vertical-align: top"
        Me.TextBox69.Text = "フリガナ"
        Me.TextBox69.Top = 1.840158!
        Me.TextBox69.Width = 0.9055119!
        '
        'lbl様
        '
        Me.lbl様.Height = 0.4724405!
        Me.lbl様.HyperLink = Nothing
        Me.lbl様.Left = 2.606299!
        Me.lbl様.Name = "lbl様"
        Me.lbl様.Style = "text-align: center; vertical-align: middle"
        Me.lbl様.Text = "様"
        Me.lbl様.Top = 2.001575!
        Me.lbl様.Width = 0.176378!
        '
        'TextBox63
        '
        Me.TextBox63.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox63.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox63.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox63.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox63.CanGrow = False
        Me.TextBox63.Height = 0.1377953!
        Me.TextBox63.Left = 3.78189!
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Style = "background-color: LightGrey; font-size: 7.4pt; text-align: center; vertical-align" &
            ": middle"
        Me.TextBox63.Text = "次回実施予定日"
        Me.TextBox63.Top = 1.229528!
        Me.TextBox63.Width = 0.8661417!
        '
        'Txt次回実施予定日
        '
        Me.Txt次回実施予定日.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt次回実施予定日.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt次回実施予定日.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt次回実施予定日.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt次回実施予定日.CanGrow = False
        Me.Txt次回実施予定日.Height = 0.1377953!
        Me.Txt次回実施予定日.Left = 4.648031!
        Me.Txt次回実施予定日.Name = "Txt次回実施予定日"
        Me.Txt次回実施予定日.Style = "font-size: 7.4pt; text-align: left; vertical-align: middle"
        Me.Txt次回実施予定日.Text = "　　　　　　　年　　　　　　　月　　　　　　　日"
        Me.Txt次回実施予定日.Top = 1.229528!
        Me.Txt次回実施予定日.Width = 2.598425!
        '
        'TextBox143
        '
        Me.TextBox143.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox143.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox143.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox143.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox143.CanGrow = False
        Me.TextBox143.Height = 0.1377953!
        Me.TextBox143.Left = 0.0!
        Me.TextBox143.Name = "TextBox143"
        Me.TextBox143.Style = "background-color: LightGrey; font-size: 7.5pt; font-weight: normal; text-align: " &
            "center; vertical-align: middle"
        Me.TextBox143.Text = "総合評価"
        Me.TextBox143.Top = 0.0!
        Me.TextBox143.Width = 7.243308!
        '
        'Txt見直しの必要性
        '
        Me.Txt見直しの必要性.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt見直しの必要性.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt見直しの必要性.CanGrow = False
        Me.Txt見直しの必要性.Height = 1.023622!
        Me.Txt見直しの必要性.Left = 1.417323!
        Me.Txt見直しの必要性.LineSpacing = 2.0!
        Me.Txt見直しの必要性.Name = "Txt見直しの必要性"
        Me.Txt見直しの必要性.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 2, 3, 0)
        Me.Txt見直しの必要性.Style = "font-size: 7.2pt; font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt見直しの必要性.Text = Nothing
        Me.Txt見直しの必要性.Top = 0.1377953!
        Me.Txt見直しの必要性.Width = 5.825984!
        '
        'TextBox147
        '
        Me.TextBox147.CanGrow = False
        Me.TextBox147.Height = 0.1271656!
        Me.TextBox147.Left = 4.863386!
        Me.TextBox147.Name = "TextBox147"
        Me.TextBox147.Style = "font-size: 7pt; text-align: left; ddo-char-set: 1"
        Me.TextBox147.Text = "一般社団法人　全国福祉用具専門相談員協会(26.0版)"
        Me.TextBox147.Top = 1.466536!
        Me.TextBox147.Width = 2.379921!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Height = 0.0!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox147, Me.Txt次回実施予定日, Me.TextBox63, Me.Txt見直しの必要性, Me.TextBox224, Me.Lbl見直しの必要性_あり, Me.TextBox223, Me.Lbl見直しの必要性_なし, Me.TextBox225, Me.TextBox143})
        Me.GroupFooter1.Height = 1.59375!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'TextBox224
        '
        Me.TextBox224.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox224.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox224.CanGrow = False
        Me.TextBox224.Height = 0.511811!
        Me.TextBox224.Left = 0.9055119!
        Me.TextBox224.Name = "TextBox224"
        Me.TextBox224.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox224.Style = "font-size: 9.8pt; font-weight: normal; text-align: left; vertical-align: middle" &
            ""
        Me.TextBox224.Text = "あり"
        Me.TextBox224.Top = 0.6496063!
        Me.TextBox224.Width = 0.511811!
        '
        'Lbl見直しの必要性_あり
        '
        Me.Lbl見直しの必要性_あり.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl見直しの必要性_あり.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl見直しの必要性_あり.CanGrow = False
        Me.Lbl見直しの必要性_あり.Height = 0.511811!
        Me.Lbl見直しの必要性_あり.Left = 0.7283466!
        Me.Lbl見直しの必要性_あり.Name = "Lbl見直しの必要性_あり"
        Me.Lbl見直しの必要性_あり.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.Lbl見直しの必要性_あり.Style = "font-size: 9.8pt; font-weight: normal; text-align: left; vertical-align: middle" &
            ""
        Me.Lbl見直しの必要性_あり.Tag = "あり"
        Me.Lbl見直しの必要性_あり.Text = "□"
        Me.Lbl見直しの必要性_あり.Top = 0.6496063!
        Me.Lbl見直しの必要性_あり.Width = 0.1771653!
        '
        'TextBox223
        '
        Me.TextBox223.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox223.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox223.CanGrow = False
        Me.TextBox223.Height = 0.511811!
        Me.TextBox223.Left = 0.9055119!
        Me.TextBox223.Name = "TextBox223"
        Me.TextBox223.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox223.Style = "font-size: 9.8pt; font-weight: normal; text-align: left; vertical-align: middle" &
            ""
        Me.TextBox223.Text = "なし"
        Me.TextBox223.Top = 0.1377953!
        Me.TextBox223.Width = 0.511811!
        '
        'Lbl見直しの必要性_なし
        '
        Me.Lbl見直しの必要性_なし.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl見直しの必要性_なし.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl見直しの必要性_なし.CanGrow = False
        Me.Lbl見直しの必要性_なし.Height = 0.5118111!
        Me.Lbl見直しの必要性_なし.Left = 0.7283466!
        Me.Lbl見直しの必要性_なし.Name = "Lbl見直しの必要性_なし"
        Me.Lbl見直しの必要性_なし.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.Lbl見直しの必要性_なし.Style = "font-size: 9.8pt; font-weight: normal; text-align: left; vertical-align: middle" &
            ""
        Me.Lbl見直しの必要性_なし.Tag = "なし"
        Me.Lbl見直しの必要性_なし.Text = "□"
        Me.Lbl見直しの必要性_なし.Top = 0.1377953!
        Me.Lbl見直しの必要性_なし.Width = 0.1771653!
        '
        'TextBox225
        '
        Me.TextBox225.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox225.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox225.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox225.CanGrow = False
        Me.TextBox225.Height = 1.023622!
        Me.TextBox225.Left = 0.0!
        Me.TextBox225.Name = "TextBox225"
        Me.TextBox225.Style = "background-color: LightGrey; font-size: 9pt; font-weight: normal; text-align: cen" &
            "ter; vertical-align: middle"
        Me.TextBox225.Text = "福祉用具サービス  計画の    見直しの  必要性"
        Me.TextBox225.Top = 0.1377953!
        Me.TextBox225.Width = 0.7283465!
        '
        'rptサービス計画_提供サービス計画書_福祉用具_モニタリング_H26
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
        Me.PrintWidth = 7.274364!
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; color: Black; font-family: ""ＭＳ ゴシッ" &
            "ク""; ddo-char-set: 128; font-size: 9pt", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt詳細4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox211, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.達成度_未達成4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox209, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.達成度_一部達成4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox90, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt管理番号タイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt管理番号, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox207, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LblTel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox219, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl住所, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox217, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl福祉用具専門相談員, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl法人名称, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox215, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt確認手段, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox213, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtお話を伺った人, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt前回実施日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.達成度_達成4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt利用目標4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox204, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt詳細3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox202, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.達成度_未達成3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox200, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.達成度_一部達成3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox198, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.達成度_達成3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt利用目標3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox195, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt詳細2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox193, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox191, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox189, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.達成度_未達成2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.達成度_一部達成2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.達成度_達成2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt利用目標2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox132, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt詳細1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox138, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.達成度_未達成1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox136, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.達成度_一部達成1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox134, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.達成度_達成1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt利用目標1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox131, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox130, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox129, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox128, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtモニタリング実施日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt再検討の理由等8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox188, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.今後の方針_再検討8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox185, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.今後の方針_継続8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox184, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.点検結果_問題あり8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox177, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.点検結果_問題なし8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox181, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.利用状況の問題_あり8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox176, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
