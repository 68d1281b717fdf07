Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_モニタリング
    Inherits BelriTix.レポート_base

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        '
        'TextBox139
        '
        Me.TextBox139.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox139.CanGrow = False
        Me.TextBox139.Height = 0.1614202!
        Me.TextBox139.Left = 1.239764!
        Me.TextBox139.LineSpacing = 2.0!
        Me.TextBox139.Name = "TextBox139"
        Me.TextBox139.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox139.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.TextBox139.Text = "□ 再説明　□ 再アセスメント　□ 調整　□ 修理交換　□ 変更提案"
        Me.TextBox139.Top = 8.390549!
        Me.TextBox139.Width = 4.280709!
        '
        'TextBox140
        '
        Me.TextBox140.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox140.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox140.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox140.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox140.CanGrow = False
        Me.TextBox140.Height = 0.4736248!
        Me.TextBox140.Left = 5.520473!
        Me.TextBox140.LineSpacing = 2.0!
        Me.TextBox140.Name = "TextBox140"
        Me.TextBox140.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox140.Text = "見直しの" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "必要性"
        Me.TextBox140.Top = 8.390549!
        Me.TextBox140.Width = 0.7767715!
        '
        'TextBox141
        '
        Me.TextBox141.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox141.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox141.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox141.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox141.CanGrow = False
        Me.TextBox141.Height = 0.4736248!
        Me.TextBox141.Left = 6.297245!
        Me.TextBox141.LineSpacing = 2.0!
        Me.TextBox141.Name = "TextBox141"
        Me.TextBox141.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox141.Text = "□ なし" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ あり"
        Me.TextBox141.Top = 8.390549!
        Me.TextBox141.Width = 0.7767715!
        '
        'Txt今後の方針
        '
        Me.Txt今後の方針.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt今後の方針.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt今後の方針.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt今後の方針.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt今後の方針.CanGrow = False
        Me.Txt今後の方針.Height = 0.312204!
        Me.Txt今後の方針.Left = 1.239764!
        Me.Txt今後の方針.LineSpacing = 2.0!
        Me.Txt今後の方針.Name = "Txt今後の方針"
        Me.Txt今後の方針.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.Txt今後の方針.Text = Nothing
        Me.Txt今後の方針.Top = 8.55197!
        Me.Txt今後の方針.Width = 4.280709!
        '
        'TextBox21
        '
        Me.TextBox21.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox21.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox21.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox21.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox21.CanGrow = False
        Me.TextBox21.Height = 0.3267717!
        Me.TextBox21.Left = 0!
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox21.Text = "②"
        Me.TextBox21.Top = 2.797244!
        Me.TextBox21.Width = 0.2086614!
        '
        'Txt品目2
        '
        Me.Txt品目2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目2.CanGrow = False
        Me.Txt品目2.DataField = "品目2"
        Me.Txt品目2.Height = 0.1633858!
        Me.Txt品目2.Left = 0.2086614!
        Me.Txt品目2.Name = "Txt品目2"
        Me.Txt品目2.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 0, 0, 0)
        Me.Txt品目2.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt品目2.Text = "１２３４５６７８９０１２"
        Me.Txt品目2.Top = 2.797244!
        Me.Txt品目2.Width = 2.325591!
        '
        'Txt機種_型式2
        '
        Me.Txt機種_型式2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式2.CanGrow = False
        Me.Txt機種_型式2.DataField = "機種_型式2"
        Me.Txt機種_型式2.Height = 0.1633858!
        Me.Txt機種_型式2.Left = 0.2086615!
        Me.Txt機種_型式2.Name = "Txt機種_型式2"
        Me.Txt機種_型式2.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 0, 0, 0)
        Me.Txt機種_型式2.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt機種_型式2.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種_型式2.Top = 2.960631!
        Me.Txt機種_型式2.Width = 2.325591!
        '
        'TextBox24
        '
        Me.TextBox24.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox24.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox24.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox24.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox24.CanGrow = False
        Me.TextBox24.Height = 0.3267717!
        Me.TextBox24.Left = 2.534252!
        Me.TextBox24.LineSpacing = 2.0!
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox24.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox24.Text = Nothing
        Me.TextBox24.Top = 2.797244!
        Me.TextBox24.Width = 0.6980312!
        '
        'TextBox25
        '
        Me.TextBox25.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox25.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox25.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox25.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox25.CanGrow = False
        Me.TextBox25.Height = 0.3267717!
        Me.TextBox25.Left = 3.232284!
        Me.TextBox25.LineSpacing = 2.0!
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox25.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox25.Text = "□ なし" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ あり"
        Me.TextBox25.Top = 2.797244!
        Me.TextBox25.Width = 0.5078741!
        '
        'TextBox26
        '
        Me.TextBox26.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox26.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox26.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox26.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox26.CanGrow = False
        Me.TextBox26.Height = 0.3267717!
        Me.TextBox26.Left = 3.740158!
        Me.TextBox26.LineSpacing = 2.0!
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox26.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox26.Text = "□ 済" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ 未"
        Me.TextBox26.Top = 2.797244!
        Me.TextBox26.Width = 0.4051181!
        '
        'TextBox27
        '
        Me.TextBox27.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox27.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox27.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox27.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox27.CanGrow = False
        Me.TextBox27.Height = 0.3267717!
        Me.TextBox27.Left = 4.145277!
        Me.TextBox27.LineSpacing = 2.0!
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox27.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox27.Text = "□ 問題なし" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ 問題あり"
        Me.TextBox27.Top = 2.797244!
        Me.TextBox27.Width = 0.7677166!
        '
        'TextBox28
        '
        Me.TextBox28.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox28.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox28.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox28.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox28.CanGrow = False
        Me.TextBox28.Height = 0.3267717!
        Me.TextBox28.Left = 4.912992!
        Me.TextBox28.LineSpacing = 2.0!
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox28.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox28.Text = Nothing
        Me.TextBox28.Top = 2.797244!
        Me.TextBox28.Width = 2.161024!
        '
        'TextBox29
        '
        Me.TextBox29.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox29.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox29.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox29.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox29.CanGrow = False
        Me.TextBox29.Height = 0.3267717!
        Me.TextBox29.Left = 0!
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox29.Text = "③"
        Me.TextBox29.Top = 3.124016!
        Me.TextBox29.Width = 0.2086614!
        '
        'Txt品目3
        '
        Me.Txt品目3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目3.CanGrow = False
        Me.Txt品目3.DataField = "品目3"
        Me.Txt品目3.Height = 0.1633858!
        Me.Txt品目3.Left = 0.2086614!
        Me.Txt品目3.Name = "Txt品目3"
        Me.Txt品目3.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 0, 0, 0)
        Me.Txt品目3.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt品目3.Text = "１２３４５６７８９０１２"
        Me.Txt品目3.Top = 3.124016!
        Me.Txt品目3.Width = 2.325591!
        '
        'Txt機種_型式3
        '
        Me.Txt機種_型式3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式3.CanGrow = False
        Me.Txt機種_型式3.DataField = "機種_型式3"
        Me.Txt機種_型式3.Height = 0.1633858!
        Me.Txt機種_型式3.Left = 0.2086615!
        Me.Txt機種_型式3.Name = "Txt機種_型式3"
        Me.Txt機種_型式3.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 0, 0, 0)
        Me.Txt機種_型式3.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt機種_型式3.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種_型式3.Top = 3.287402!
        Me.Txt機種_型式3.Width = 2.325591!
        '
        'TextBox32
        '
        Me.TextBox32.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox32.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox32.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox32.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox32.CanGrow = False
        Me.TextBox32.Height = 0.3267717!
        Me.TextBox32.Left = 2.534252!
        Me.TextBox32.LineSpacing = 2.0!
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox32.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox32.Text = Nothing
        Me.TextBox32.Top = 3.124016!
        Me.TextBox32.Width = 0.6980312!
        '
        'TextBox33
        '
        Me.TextBox33.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox33.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox33.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox33.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox33.CanGrow = False
        Me.TextBox33.Height = 0.3267717!
        Me.TextBox33.Left = 3.232284!
        Me.TextBox33.LineSpacing = 2.0!
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox33.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox33.Text = "□ なし" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ あり"
        Me.TextBox33.Top = 3.124016!
        Me.TextBox33.Width = 0.5078741!
        '
        'TextBox34
        '
        Me.TextBox34.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox34.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox34.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox34.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox34.CanGrow = False
        Me.TextBox34.Height = 0.3267717!
        Me.TextBox34.Left = 3.740158!
        Me.TextBox34.LineSpacing = 2.0!
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox34.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox34.Text = "□ 済" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ 未"
        Me.TextBox34.Top = 3.124016!
        Me.TextBox34.Width = 0.4051181!
        '
        'TextBox35
        '
        Me.TextBox35.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox35.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox35.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox35.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox35.CanGrow = False
        Me.TextBox35.Height = 0.3267717!
        Me.TextBox35.Left = 4.145277!
        Me.TextBox35.LineSpacing = 2.0!
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox35.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox35.Text = "□ 問題なし" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ 問題あり"
        Me.TextBox35.Top = 3.124016!
        Me.TextBox35.Width = 0.7677166!
        '
        'TextBox36
        '
        Me.TextBox36.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox36.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox36.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox36.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox36.CanGrow = False
        Me.TextBox36.Height = 0.3267717!
        Me.TextBox36.Left = 4.912992!
        Me.TextBox36.LineSpacing = 2.0!
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox36.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox36.Text = Nothing
        Me.TextBox36.Top = 3.124016!
        Me.TextBox36.Width = 2.161024!
        '
        'TextBox37
        '
        Me.TextBox37.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox37.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox37.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox37.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox37.CanGrow = False
        Me.TextBox37.Height = 0.3267717!
        Me.TextBox37.Left = 0!
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox37.Text = "④"
        Me.TextBox37.Top = 3.450788!
        Me.TextBox37.Width = 0.2086614!
        '
        'Txt品目4
        '
        Me.Txt品目4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目4.CanGrow = False
        Me.Txt品目4.DataField = "品目4"
        Me.Txt品目4.Height = 0.1633858!
        Me.Txt品目4.Left = 0.2086614!
        Me.Txt品目4.Name = "Txt品目4"
        Me.Txt品目4.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 0, 0, 0)
        Me.Txt品目4.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt品目4.Text = "１２３４５６７８９０１２"
        Me.Txt品目4.Top = 3.450788!
        Me.Txt品目4.Width = 2.325591!
        '
        'Txt機種_型式4
        '
        Me.Txt機種_型式4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式4.CanGrow = False
        Me.Txt機種_型式4.DataField = "機種_型式4"
        Me.Txt機種_型式4.Height = 0.1633858!
        Me.Txt機種_型式4.Left = 0.2086615!
        Me.Txt機種_型式4.Name = "Txt機種_型式4"
        Me.Txt機種_型式4.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 0, 0, 0)
        Me.Txt機種_型式4.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt機種_型式4.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種_型式4.Top = 3.614174!
        Me.Txt機種_型式4.Width = 2.325591!
        '
        'TextBox40
        '
        Me.TextBox40.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox40.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox40.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox40.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox40.CanGrow = False
        Me.TextBox40.Height = 0.3267717!
        Me.TextBox40.Left = 2.534252!
        Me.TextBox40.LineSpacing = 2.0!
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox40.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox40.Text = Nothing
        Me.TextBox40.Top = 3.450788!
        Me.TextBox40.Width = 0.6980312!
        '
        'TextBox41
        '
        Me.TextBox41.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox41.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox41.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox41.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox41.CanGrow = False
        Me.TextBox41.Height = 0.3267717!
        Me.TextBox41.Left = 3.232284!
        Me.TextBox41.LineSpacing = 2.0!
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox41.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox41.Text = "□ なし" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ あり"
        Me.TextBox41.Top = 3.450788!
        Me.TextBox41.Width = 0.5078741!
        '
        'TextBox42
        '
        Me.TextBox42.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox42.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox42.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox42.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox42.CanGrow = False
        Me.TextBox42.Height = 0.3267717!
        Me.TextBox42.Left = 3.740158!
        Me.TextBox42.LineSpacing = 2.0!
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox42.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox42.Text = "□ 済" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ 未"
        Me.TextBox42.Top = 3.450788!
        Me.TextBox42.Width = 0.4051181!
        '
        'TextBox43
        '
        Me.TextBox43.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox43.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox43.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox43.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox43.CanGrow = False
        Me.TextBox43.Height = 0.3267717!
        Me.TextBox43.Left = 4.145277!
        Me.TextBox43.LineSpacing = 2.0!
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox43.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox43.Text = "□ 問題なし" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ 問題あり"
        Me.TextBox43.Top = 3.450788!
        Me.TextBox43.Width = 0.7677166!
        '
        'TextBox44
        '
        Me.TextBox44.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox44.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox44.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox44.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox44.CanGrow = False
        Me.TextBox44.Height = 0.3267717!
        Me.TextBox44.Left = 4.912992!
        Me.TextBox44.LineSpacing = 2.0!
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox44.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox44.Text = Nothing
        Me.TextBox44.Top = 3.450788!
        Me.TextBox44.Width = 2.161024!
        '
        'TextBox45
        '
        Me.TextBox45.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox45.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox45.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox45.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox45.CanGrow = False
        Me.TextBox45.Height = 0.3267717!
        Me.TextBox45.Left = 0!
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox45.Text = "⑤"
        Me.TextBox45.Top = 3.777559!
        Me.TextBox45.Width = 0.2086614!
        '
        'Txt品目5
        '
        Me.Txt品目5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目5.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目5.CanGrow = False
        Me.Txt品目5.DataField = "品目5"
        Me.Txt品目5.Height = 0.1633858!
        Me.Txt品目5.Left = 0.2086614!
        Me.Txt品目5.Name = "Txt品目5"
        Me.Txt品目5.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 0, 0, 0)
        Me.Txt品目5.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt品目5.Text = "１２３４５６７８９０１２"
        Me.Txt品目5.Top = 3.777559!
        Me.Txt品目5.Width = 2.325591!
        '
        'Txt機種_型式5
        '
        Me.Txt機種_型式5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式5.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式5.CanGrow = False
        Me.Txt機種_型式5.DataField = "機種_型式5"
        Me.Txt機種_型式5.Height = 0.1633858!
        Me.Txt機種_型式5.Left = 0.2086615!
        Me.Txt機種_型式5.Name = "Txt機種_型式5"
        Me.Txt機種_型式5.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 0, 0, 0)
        Me.Txt機種_型式5.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt機種_型式5.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種_型式5.Top = 3.940946!
        Me.Txt機種_型式5.Width = 2.325591!
        '
        'TextBox48
        '
        Me.TextBox48.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox48.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox48.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox48.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox48.CanGrow = False
        Me.TextBox48.Height = 0.3267717!
        Me.TextBox48.Left = 2.534252!
        Me.TextBox48.LineSpacing = 2.0!
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox48.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox48.Text = Nothing
        Me.TextBox48.Top = 3.777559!
        Me.TextBox48.Width = 0.6980312!
        '
        'TextBox49
        '
        Me.TextBox49.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox49.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox49.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox49.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox49.CanGrow = False
        Me.TextBox49.Height = 0.3267717!
        Me.TextBox49.Left = 3.232284!
        Me.TextBox49.LineSpacing = 2.0!
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox49.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox49.Text = "□ なし" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ あり"
        Me.TextBox49.Top = 3.777559!
        Me.TextBox49.Width = 0.5078741!
        '
        'TextBox50
        '
        Me.TextBox50.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox50.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox50.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox50.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox50.CanGrow = False
        Me.TextBox50.Height = 0.3267717!
        Me.TextBox50.Left = 3.740158!
        Me.TextBox50.LineSpacing = 2.0!
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox50.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox50.Text = "□ 済" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ 未"
        Me.TextBox50.Top = 3.777559!
        Me.TextBox50.Width = 0.4051181!
        '
        'TextBox51
        '
        Me.TextBox51.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox51.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox51.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox51.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox51.CanGrow = False
        Me.TextBox51.Height = 0.3267717!
        Me.TextBox51.Left = 4.145277!
        Me.TextBox51.LineSpacing = 2.0!
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox51.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox51.Text = "□ 問題なし" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ 問題あり"
        Me.TextBox51.Top = 3.777559!
        Me.TextBox51.Width = 0.7677166!
        '
        'TextBox52
        '
        Me.TextBox52.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox52.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox52.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox52.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox52.CanGrow = False
        Me.TextBox52.Height = 0.3267717!
        Me.TextBox52.Left = 4.912992!
        Me.TextBox52.LineSpacing = 2.0!
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox52.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox52.Text = Nothing
        Me.TextBox52.Top = 3.777559!
        Me.TextBox52.Width = 2.161024!
        '
        'TextBox53
        '
        Me.TextBox53.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox53.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox53.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox53.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox53.CanGrow = False
        Me.TextBox53.Height = 0.3267717!
        Me.TextBox53.Left = 0!
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox53.Text = "⑥"
        Me.TextBox53.Top = 4.104331!
        Me.TextBox53.Width = 0.2086614!
        '
        'Txt品目6
        '
        Me.Txt品目6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目6.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目6.CanGrow = False
        Me.Txt品目6.DataField = "品目6"
        Me.Txt品目6.Height = 0.1633858!
        Me.Txt品目6.Left = 0.2086614!
        Me.Txt品目6.Name = "Txt品目6"
        Me.Txt品目6.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 0, 0, 0)
        Me.Txt品目6.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt品目6.Text = "１２３４５６７８９０１２"
        Me.Txt品目6.Top = 4.104331!
        Me.Txt品目6.Width = 2.325591!
        '
        'Txt機種_型式6
        '
        Me.Txt機種_型式6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式6.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式6.CanGrow = False
        Me.Txt機種_型式6.DataField = "機種_型式6"
        Me.Txt機種_型式6.Height = 0.1633858!
        Me.Txt機種_型式6.Left = 0.2086615!
        Me.Txt機種_型式6.Name = "Txt機種_型式6"
        Me.Txt機種_型式6.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 0, 0, 0)
        Me.Txt機種_型式6.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt機種_型式6.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種_型式6.Top = 4.267716!
        Me.Txt機種_型式6.Width = 2.325591!
        '
        'TextBox56
        '
        Me.TextBox56.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox56.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox56.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox56.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox56.CanGrow = False
        Me.TextBox56.Height = 0.3267717!
        Me.TextBox56.Left = 2.534252!
        Me.TextBox56.LineSpacing = 2.0!
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox56.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox56.Text = Nothing
        Me.TextBox56.Top = 4.104331!
        Me.TextBox56.Width = 0.6980312!
        '
        'TextBox57
        '
        Me.TextBox57.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox57.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox57.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox57.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox57.CanGrow = False
        Me.TextBox57.Height = 0.3267717!
        Me.TextBox57.Left = 3.232284!
        Me.TextBox57.LineSpacing = 2.0!
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox57.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox57.Text = "□ なし" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ あり"
        Me.TextBox57.Top = 4.104331!
        Me.TextBox57.Width = 0.5078741!

    End Sub

End Class
