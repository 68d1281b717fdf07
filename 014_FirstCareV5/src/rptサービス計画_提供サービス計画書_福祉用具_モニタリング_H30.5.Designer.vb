Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_モニタリング_H30
    Inherits GrapeCity.ActiveReports.SectionReport

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Me.Txt再検討の理由等2.Width = 2.644882F
        '
        'TextBox44
        '
        Me.TextBox44.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox44.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox44.CanGrow = False
        Me.TextBox44.Height = 0.1771651F
        Me.TextBox44.Left = 4.244095F
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Style = "font-size: 7.1pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox44.Text = "再検討"
        Me.TextBox44.Top = 5.722047F
        Me.TextBox44.Width = 0.3543305F
        '
        '今後の方針_再検討2
        '
        Me.今後の方針_再検討2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.今後の方針_再検討2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.今後の方針_再検討2.CanGrow = False
        Me.今後の方針_再検討2.DataField = "今後の方針_再検討2"
        Me.今後の方針_再検討2.Height = 0.1771653F
        Me.今後の方針_再検討2.Left = 4.066929F
        Me.今後の方針_再検討2.Name = "今後の方針_再検討2"
        Me.今後の方針_再検討2.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.今後の方針_再検討2.Text = "□"
        Me.今後の方針_再検討2.Top = 5.722047F
        Me.今後の方針_再検討2.Width = 0.1771655F
        '
        'TextBox41
        '
        Me.TextBox41.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox41.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox41.CanGrow = False
        Me.TextBox41.Height = 0.1771651F
        Me.TextBox41.Left = 4.244095F
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Style = "font-size: 7.1pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox41.Text = "継続"
        Me.TextBox41.Top = 5.545668F
        Me.TextBox41.Width = 0.3543305F
        '
        '今後の方針_継続2
        '
        Me.今後の方針_継続2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.今後の方針_継続2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.今後の方針_継続2.CanGrow = False
        Me.今後の方針_継続2.DataField = "今後の方針_継続2"
        Me.今後の方針_継続2.Height = 0.1771653F
        Me.今後の方針_継続2.Left = 4.066929F
        Me.今後の方針_継続2.Name = "今後の方針_継続2"
        Me.今後の方針_継続2.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.今後の方針_継続2.Text = "□"
        Me.今後の方針_継続2.Top = 5.544882F
        Me.今後の方針_継続2.Width = 0.1771655F
        '
        'TextBox40
        '
        Me.TextBox40.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox40.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox40.CanGrow = False
        Me.TextBox40.Height = 0.1771651F
        Me.TextBox40.Left = 3.55512F
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Style = "font-size: 8pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox40.Text = "問題あり"
        Me.TextBox40.Top = 5.721258F
        Me.TextBox40.Width = 0.5118108F
        '
        '点検結果_問題あり2
        '
        Me.点検結果_問題あり2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.点検結果_問題あり2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.点検結果_問題あり2.CanGrow = False
        Me.点検結果_問題あり2.DataField = "点検結果_問題あり2"
        Me.点検結果_問題あり2.Height = 0.1771653F
        Me.点検結果_問題あり2.Left = 3.377954F
        Me.点検結果_問題あり2.Name = "点検結果_問題あり2"
        Me.点検結果_問題あり2.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.点検結果_問題あり2.Text = "□"
        Me.点検結果_問題あり2.Top = 5.721258F
        Me.点検結果_問題あり2.Width = 0.1771655F
        '
        'TextBox27
        '
        Me.TextBox27.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox27.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox27.CanGrow = False
        Me.TextBox27.Height = 0.1771651F
        Me.TextBox27.Left = 3.55512F
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Style = "font-size: 8pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox27.Text = "問題なし"
        Me.TextBox27.Top = 5.544882F
        Me.TextBox27.Width = 0.511811F
        '
        '点検結果_問題なし2
        '
        Me.点検結果_問題なし2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.点検結果_問題なし2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.点検結果_問題なし2.CanGrow = False
        Me.点検結果_問題なし2.DataField = "点検結果_問題なし2"
        Me.点検結果_問題なし2.Height = 0.1771653F
        Me.点検結果_問題なし2.Left = 3.377954F
        Me.点検結果_問題なし2.Name = "点検結果_問題なし2"
        Me.点検結果_問題なし2.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.点検結果_問題なし2.Text = "□"
        Me.点検結果_問題なし2.Top = 5.544092F
        Me.点検結果_問題なし2.Width = 0.1771654F
        '
        'TextBox34
        '
        Me.TextBox34.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox34.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox34.CanGrow = False
        Me.TextBox34.Height = 0.1771656F
        Me.TextBox34.Left = 2.984252F
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Style = "font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox34.Text = "あり"
        Me.TextBox34.Top = 5.721258F
        Me.TextBox34.Width = 0.3937008F
        '
        '利用状況の問題_あり2
        '
        Me.利用状況の問題_あり2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.利用状況の問題_あり2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.利用状況の問題_あり2.CanGrow = False
        Me.利用状況の問題_あり2.DataField = "利用状況の問題_あり2"
        Me.利用状況の問題_あり2.Height = 0.1771653F
        Me.利用状況の問題_あり2.Left = 2.807087F
        Me.利用状況の問題_あり2.Name = "利用状況の問題_あり2"
        Me.利用状況の問題_あり2.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.利用状況の問題_あり2.Text = "□"
        Me.利用状況の問題_あり2.Top = 5.721258F
        Me.利用状況の問題_あり2.Width = 0.1771654F
        '
        'TextBox26
        '
        Me.TextBox26.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox26.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox26.CanGrow = False
        Me.TextBox26.Height = 0.1771656F
        Me.TextBox26.Left = 2.984252F
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Style = "font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox26.Text = "なし"
        Me.TextBox26.Top = 5.544092F
        Me.TextBox26.Width = 0.3937008F
        '
        '利用状況の問題_なし2
        '
        Me.利用状況の問題_なし2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.利用状況の問題_なし2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.利用状況の問題_なし2.CanGrow = False
        Me.利用状況の問題_なし2.DataField = "利用状況の問題_なし2"
        Me.利用状況の問題_なし2.Height = 0.1771653F
        Me.利用状況の問題_なし2.Left = 2.807087F
        Me.利用状況の問題_なし2.Name = "利用状況の問題_なし2"
        Me.利用状況の問題_なし2.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.利用状況の問題_なし2.Text = "□"
        Me.利用状況の問題_なし2.Top = 5.544092F
        Me.利用状況の問題_なし2.Width = 0.1771654F
        '
        'Txt利用開始日2
        '
        Me.Txt利用開始日2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt利用開始日2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt利用開始日2.CanGrow = False
        Me.Txt利用開始日2.DataField = "利用開始日2"
        Me.Txt利用開始日2.Height = 0.3543303F
        Me.Txt利用開始日2.Left = 2.295276F
        Me.Txt利用開始日2.Name = "Txt利用開始日2"
        Me.Txt利用開始日2.Style = "font-size: 7.2pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.Txt利用開始日2.Text = Nothing
        Me.Txt利用開始日2.Top = 5.544092F
        Me.Txt利用開始日2.Width = 0.511811F
        '
        'Txt機種_型式2
        '
        Me.Txt機種_型式2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式2.CanGrow = False
        Me.Txt機種_型式2.DataField = "機種_型式2"
        Me.Txt機種_型式2.Height = 0.1771654F
        Me.Txt機種_型式2.Left = 0.2086629F
        Me.Txt機種_型式2.Name = "Txt機種_型式2"
        Me.Txt機種_型式2.ShrinkToFit = True
        Me.Txt機種_型式2.Style = "font-size: 8.1pt; font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit: true"
        Me.Txt機種_型式2.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種_型式2.Top = 5.721258F
        Me.Txt機種_型式2.Width = 2.086614F
        '
        'Txt品目2
        '
        Me.Txt品目2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目2.CanGrow = False
        Me.Txt品目2.DataField = "品目2"
        Me.Txt品目2.Height = 0.1771654F
        Me.Txt品目2.Left = 0.2086629F
        Me.Txt品目2.Name = "Txt品目2"
        Me.Txt品目2.ShrinkToFit = True
        Me.Txt品目2.Style = "font-size: 8.1pt; font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit: true"
        Me.Txt品目2.Text = "１２３４５６７８９０１２"
        Me.Txt品目2.Top = 5.544092F
        Me.Txt品目2.Width = 2.086614F
        '
        'TextBox21
        '
        Me.TextBox21.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox21.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox21.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox21.CanGrow = False
        Me.TextBox21.DataField = "福祉用具_行2"
        Me.TextBox21.Height = 0.3543304F
        Me.TextBox21.Left = 1.430511E-06F
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox21.Text = "②"
        Me.TextBox21.Top = 5.544092F
        Me.TextBox21.Width = 0.2086614F
        '
        'Txt再検討の理由等1
        '
        Me.Txt再検討の理由等1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt再検討の理由等1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt再検討の理由等1.CanGrow = False
        Me.Txt再検討の理由等1.DataField = "再検討の理由等1"
        Me.Txt再検討の理由等1.Height = 0.3543304F
        Me.Txt再検討の理由等1.Left = 4.598425F
        Me.Txt再検討の理由等1.Name = "Txt再検討の理由等1"
        Me.Txt再検討の理由等1.Style = "font-size: 7.2pt; font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt再検討の理由等1.Text = Nothing
        Me.Txt再検討の理由等1.Top = 5.188976F
        Me.Txt再検討の理由等1.Width = 2.644882F
        '
        'TextBox118
        '
        Me.TextBox118.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox118.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox118.CanGrow = False
        Me.TextBox118.Height = 0.1771651F
        Me.TextBox118.Left = 4.244095F
        Me.TextBox118.Name = "TextBox118"
        Me.TextBox118.Style = "font-size: 7.1pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox118.Text = "再検討"
        Me.TextBox118.Top = 5.366927F
        Me.TextBox118.Width = 0.3543307F
        '
        '今後の方針_再検討1
        '
        Me.今後の方針_再検討1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.今後の方針_再検討1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.今後の方針_再検討1.CanGrow = False
        Me.今後の方針_再検討1.DataField = "今後の方針_再検討1"
        Me.今後の方針_再検討1.Height = 0.1771653F
        Me.今後の方針_再検討1.Left = 4.066929F
        Me.今後の方針_再検討1.Name = "今後の方針_再検討1"
        Me.今後の方針_再検討1.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.今後の方針_再検討1.Text = "□"
        Me.今後の方針_再検討1.Top = 5.366927F
        Me.今後の方針_再検討1.Width = 0.1771654F
        '
        'TextBox110
        '
        Me.TextBox110.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox110.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox110.CanGrow = False
        Me.TextBox110.Height = 0.1771651F
        Me.TextBox110.Left = 4.244095F
        Me.TextBox110.Name = "TextBox110"
        Me.TextBox110.Style = "font-size: 7.1pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox110.Text = "継続"
        Me.TextBox110.Top = 5.19055F
        Me.TextBox110.Width = 0.3543307F
        '
        '今後の方針_継続1
        '
        Me.今後の方針_継続1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.今後の方針_継続1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.今後の方針_継続1.CanGrow = False
        Me.今後の方針_継続1.DataField = "今後の方針_継続1"
        Me.今後の方針_継続1.Height = 0.1771653F
        Me.今後の方針_継続1.Left = 4.066929F
        Me.今後の方針_継続1.Name = "今後の方針_継続1"
        Me.今後の方針_継続1.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.今後の方針_継続1.Text = "□"
        Me.今後の方針_継続1.Top = 5.189762F
        Me.今後の方針_継続1.Width = 0.1771654F
        '
        'TextBox109
        '
        Me.TextBox109.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox109.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox109.CanGrow = False
        Me.TextBox109.Height = 0.1771651F
        Me.TextBox109.Left = 3.55512F
        Me.TextBox109.Name = "TextBox109"
        Me.TextBox109.Style = "font-size: 8pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox109.Text = "問題あり"
        Me.TextBox109.Top = 5.366141F
        Me.TextBox109.Width = 0.511811F
        '
        '点検結果_問題あり1
        '
        Me.点検結果_問題あり1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.点検結果_問題あり1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.点検結果_問題あり1.CanGrow = False
        Me.点検結果_問題あり1.DataField = "点検結果_問題あり1"
        Me.点検結果_問題あり1.Height = 0.1771653F
        Me.点検結果_問題あり1.Left = 3.377954F
        Me.点検結果_問題あり1.Name = "点検結果_問題あり1"
        Me.点検結果_問題あり1.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.点検結果_問題あり1.Text = "□"
        Me.点検結果_問題あり1.Top = 5.366141F
        Me.点検結果_問題あり1.Width = 0.1771654F
        '
        'TextBox19
        '
        Me.TextBox19.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox19.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox19.CanGrow = False
        Me.TextBox19.Height = 0.1771651F
        Me.TextBox19.Left = 3.55512F
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Style = "font-size: 8pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox19.Text = "問題なし"
        Me.TextBox19.Top = 5.189762F
        Me.TextBox19.Width = 0.511811F
        '
        '点検結果_問題なし1
        '
        Me.点検結果_問題なし1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.点検結果_問題なし1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.点検結果_問題なし1.CanGrow = False
        Me.点検結果_問題なし1.DataField = "点検結果_問題なし1"
        Me.点検結果_問題なし1.Height = 0.1771653F
        Me.点検結果_問題なし1.Left = 3.377954F
        Me.点検結果_問題なし1.Name = "点検結果_問題なし1"
        Me.点検結果_問題なし1.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.点検結果_問題なし1.Text = "□"
        Me.点検結果_問題なし1.Top = 5.188976F
        Me.点検結果_問題なし1.Width = 0.1771654F
        '
        'TextBox102
        '
        Me.TextBox102.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox102.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox102.CanGrow = False
        Me.TextBox102.Height = 0.1771656F
        Me.TextBox102.Left = 2.984252F
        Me.TextBox102.Name = "TextBox102"
        Me.TextBox102.Style = "font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox102.Text = "あり"
        Me.TextBox102.Top = 5.366141F
        Me.TextBox102.Width = 0.3937008F
        '
        '利用状況の問題_あり1
        '
        Me.利用状況の問題_あり1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.利用状況の問題_あり1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.利用状況の問題_あり1.CanGrow = False
        Me.利用状況の問題_あり1.DataField = "利用状況の問題_あり1"
        Me.利用状況の問題_あり1.Height = 0.1771653F
        Me.利用状況の問題_あり1.Left = 2.807087F
        Me.利用状況の問題_あり1.Name = "利用状況の問題_あり1"
        Me.利用状況の問題_あり1.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.利用状況の問題_あり1.Text = "□"
        Me.利用状況の問題_あり1.Top = 5.366141F
        Me.利用状況の問題_あり1.Width = 0.1771654F
        '
        'TextBox17
        '
        Me.TextBox17.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox17.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox17.CanGrow = False
        Me.TextBox17.Height = 0.1771656F
        Me.TextBox17.Left = 2.984252F
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Style = "font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox17.Text = "なし"
        Me.TextBox17.Top = 5.188976F
        Me.TextBox17.Width = 0.3937008F
        '
        '利用状況の問題_なし1
        '
        Me.利用状況の問題_なし1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.利用状況の問題_なし1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.利用状況の問題_なし1.CanGrow = False
        Me.利用状況の問題_なし1.DataField = "利用状況の問題_なし1"
        Me.利用状況の問題_なし1.Height = 0.1771654F
        Me.利用状況の問題_なし1.Left = 2.807087F
        Me.利用状況の問題_なし1.Name = "利用状況の問題_なし1"
        Me.利用状況の問題_なし1.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.利用状況の問題_なし1.Text = "□"
        Me.利用状況の問題_なし1.Top = 5.188976F
        Me.利用状況の問題_なし1.Width = 0.1771654F
        '
        'Txt利用開始日1
        '
        Me.Txt利用開始日1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt利用開始日1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt利用開始日1.CanGrow = False
        Me.Txt利用開始日1.DataField = "利用開始日1"
        Me.Txt利用開始日1.Height = 0.3543304F
        Me.Txt利用開始日1.Left = 2.295276F
        Me.Txt利用開始日1.Name = "Txt利用開始日1"
        Me.Txt利用開始日1.Style = "font-size: 7.2pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.Txt利用開始日1.Text = Nothing
        Me.Txt利用開始日1.Top = 5.188976F
        Me.Txt利用開始日1.Width = 0.511811F
        '
        'Txt機種_型式1
        '
        Me.Txt機種_型式1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式1.CanGrow = False
        Me.Txt機種_型式1.DataField = "機種_型式1"
        Me.Txt機種_型式1.Height = 0.1771654F
        Me.Txt機種_型式1.Left = 0.2086629F
        Me.Txt機種_型式1.Name = "Txt機種_型式1"
        Me.Txt機種_型式1.ShrinkToFit = True
        Me.Txt機種_型式1.Style = "font-size: 8.1pt; font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit: true"
        Me.Txt機種_型式1.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種_型式1.Top = 5.366141F
        Me.Txt機種_型式1.Width = 2.086614F
        '
        'Txt品目1
        '
        Me.Txt品目1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目1.CanGrow = False
        Me.Txt品目1.DataField = "品目1"
        Me.Txt品目1.Height = 0.1771654F
        Me.Txt品目1.Left = 0.2086629F
        Me.Txt品目1.Name = "Txt品目1"
        Me.Txt品目1.ShrinkToFit = True
        Me.Txt品目1.Style = "font-size: 8.1pt; font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit: true"
        Me.Txt品目1.Text = "１２３４５６７８９０１２"
        Me.Txt品目1.Top = 5.188976F
        Me.Txt品目1.Width = 2.086614F
        '
        'TextBox13
        '
        Me.TextBox13.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox13.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox13.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox13.CanGrow = False
        Me.TextBox13.DataField = "福祉用具_行1"
        Me.TextBox13.Height = 0.3543304F
        Me.TextBox13.Left = 1.430511E-06F
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox13.Text = "①"
        Me.TextBox13.Top = 5.188976F
        Me.TextBox13.Width = 0.2086614F
        '
        'TextBox119
        '
        Me.TextBox119.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox119.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox119.CanGrow = False
        Me.TextBox119.Height = 0.3149606F
        Me.TextBox119.Left = 4.066929F
        Me.TextBox119.Name = "TextBox119"
        Me.TextBox119.Style = "font-size: 8.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox119.Text = "今後の 方針"
        Me.TextBox119.Top = 4.872441F
        Me.TextBox119.Width = 0.531496F
        '
        'TextBox8
        '
        Me.TextBox8.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox8.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox8.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox8.Height = 0.3149606F
        Me.TextBox8.Left = 3.377559F
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Style = "background-color: LightGrey; font-size: 8.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox8.Text = "点検結果"
        Me.TextBox8.Top = 4.872441F
        Me.TextBox8.Width = 0.6893703F
        '
        'TextBox6
        '
        Me.TextBox6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.Height = 0.3149606F
        Me.TextBox6.Left = 2.807087F
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Style = "background-color: LightGrey; font-size: 8.5pt; font-weight: normal; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.TextBox6.Text = "利用状況の問題"
        Me.TextBox6.Top = 4.872441F
        Me.TextBox6.Width = 0.5708662F
        '
        'TextBox11
        '
        Me.TextBox11.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox11.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox11.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox11.Height = 0.3149606F
        Me.TextBox11.Left = 2.295276F
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Style = "background-color: LightGrey; font-size: 8.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox11.Text = "利用    開始日"
        Me.TextBox11.Top = 4.872441F
        Me.TextBox11.Width = 0.511811F
        '
        'TextBox10
        '
        Me.TextBox10.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox10.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox10.CanGrow = False
        Me.TextBox10.Height = 0.1574803F
        Me.TextBox10.Left = 0.2086629F
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Style = "background-color: LightGrey; font-size: 8.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox10.Text = "機種（型式）"
        Me.TextBox10.Top = 5.02992F
        Me.TextBox10.Width = 2.086614F
        '
        'TextBox9
        '
        Me.TextBox9.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox9.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox9.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox9.Height = 0.1574803F
        Me.TextBox9.Left = 0.2086629F
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Style = "background-color: LightGrey; font-size: 8.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox9.Text = "利用福祉用具(品目)"
        Me.TextBox9.Top = 4.872441F
        Me.TextBox9.Width = 2.086614F
        '
        'TextBox5
        '
        Me.TextBox5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.Height = 0.3149606F
        Me.TextBox5.Left = 1.430511E-06F
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox5.Text = Nothing
        Me.TextBox5.Top = 4.872441F
        Me.TextBox5.Width = 0.2086614F
        '
        'Txt介護環境2の変化
        '
        Me.Txt介護環境2の変化.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt介護環境2の変化.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt介護環境2の変化.CanGrow = False
        Me.Txt介護環境2の変化.Height = 0.4724408F
        Me.Txt介護環境2の変化.Left = 4.908662F
        Me.Txt介護環境2の変化.Name = "Txt介護環境2の変化"
        Me.Txt介護環境2の変化.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 1, 5, 0)
        Me.Txt介護環境2の変化.Style = "font-size: 7.2pt; font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt介護環境2の変化.Text = Nothing
        Me.Txt介護環境2の変化.Top = 8.72324F
        Me.Txt介護環境2の変化.Width = 2.334646F
        '
        'TextBox92
        '
        Me.TextBox92.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox92.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox92.CanGrow = False
        Me.TextBox92.Height = 0.2362205F
        Me.TextBox92.Left = 4.395278F
        Me.TextBox92.Name = "TextBox92"
        Me.TextBox92.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox92.Style = "font-size: 9.8pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox92.Text = "あり"
        Me.TextBox92.Top = 8.959455F
        Me.TextBox92.Width = 0.511811F
        '
        'Lbl介護環境2_あり
        '
        Me.Lbl介護環境2_あり.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl介護環境2_あり.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl介護環境2_あり.CanGrow = False
        Me.Lbl介護環境2_あり.Height = 0.2362205F
        Me.Lbl介護環境2_あり.Left = 4.218112F
        Me.Lbl介護環境2_あり.Name = "Lbl介護環境2_あり"
        Me.Lbl介護環境2_あり.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.Lbl介護環境2_あり.Style = "font-size: 9.8pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.Lbl介護環境2_あり.Tag = "あり"
        Me.Lbl介護環境2_あり.Text = "□"
        Me.Lbl介護環境2_あり.Top = 8.959455F
        Me.Lbl介護環境2_あり.Width = 0.1771653F
        '
        'TextBox91
        '
        Me.TextBox91.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox91.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox91.CanGrow = False
        Me.TextBox91.Height = 0.2362205F
        Me.TextBox91.Left = 4.395278F
        Me.TextBox91.Name = "TextBox91"
        Me.TextBox91.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox91.Style = "font-size: 9.8pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox91.Text = "なし"
        Me.TextBox91.Top = 8.72324F
        Me.TextBox91.Width = 0.511811F
        '
        'Lbl介護環境2_なし
        '
        Me.Lbl介護環境2_なし.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl介護環境2_なし.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl介護環境2_なし.CanGrow = False
        Me.Lbl介護環境2_なし.Height = 0.2362205F
        Me.Lbl介護環境2_なし.Left = 4.218112F
        Me.Lbl介護環境2_なし.Name = "Lbl介護環境2_なし"
        Me.Lbl介護環境2_なし.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.Lbl介護環境2_なし.Style = "font-size: 9.8pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.Lbl介護環境2_なし.Tag = "なし"
        Me.Lbl介護環境2_なし.Text = "□"
        Me.Lbl介護環境2_なし.Top = 8.72324F
        Me.Lbl介護環境2_なし.Width = 0.1771653F
        '
        'TextBox81
        '
        Me.TextBox81.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox81.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox81.CanGrow = False
        Me.TextBox81.Height = 0.472441F
        Me.TextBox81.Left = 3.509449F
        Me.TextBox81.Name = "TextBox81"
        Me.TextBox81.Style = "font-size: 6.8pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox81.Text = "介護環境②(サービス利用等)・住環境の  変化"
        Me.TextBox81.Top = 8.72324F
        Me.TextBox81.Width = 0.7086611F
        '
        'Txt意欲意向等の変化
        '
        Me.Txt意欲意向等の変化.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt意欲意向等の変化.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt意欲意向等の変化.CanGrow = False
        Me.Txt意欲意向等の変化.Height = 0.4724408F
        Me.Txt意欲意向等の変化.Left = 1.399212F
        Me.Txt意欲意向等の変化.Name = "Txt意欲意向等の変化"
        Me.Txt意欲意向等の変化.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.Txt意欲意向等の変化.Style = "font-size: 7.2pt; font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt意欲意向等の変化.Text = Nothing
        Me.Txt意欲意向等の変化.Top = 8.72324F
        Me.Txt意欲意向等の変化.Width = 2.110236F
        '
        'TextBox78
        '
        Me.TextBox78.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox78.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox78.CanGrow = False
        Me.TextBox78.Height = 0.2362205F
        Me.TextBox78.Left = 0.8858281F
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox78.Style = "font-size: 9.8pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox78.Text = "あり"
        Me.TextBox78.Top = 8.959455F
        Me.TextBox78.Width = 0.511811F
        '
        'Lbl意欲意向等の変化_あり
        '
        Me.Lbl意欲意向等の変化_あり.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl意欲意向等の変化_あり.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl意欲意向等の変化_あり.CanGrow = False
        Me.Lbl意欲意向等の変化_あり.Height = 0.2362205F
        Me.Lbl意欲意向等の変化_あり.Left = 0.7086627F
        Me.Lbl意欲意向等の変化_あり.Name = "Lbl意欲意向等の変化_あり"
        Me.Lbl意欲意向等の変化_あり.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.Lbl意欲意向等の変化_あり.Style = "font-size: 9.8pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.Lbl意欲意向等の変化_あり.Tag = "あり"
        Me.Lbl意欲意向等の変化_あり.Text = "□"
        Me.Lbl意欲意向等の変化_あり.Top = 8.959455F
        Me.Lbl意欲意向等の変化_あり.Width = 0.1771653F
        '
        'TextBox77
        '
        Me.TextBox77.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox77.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox77.CanGrow = False
        Me.TextBox77.Height = 0.2362205F
        Me.TextBox77.Left = 0.8858281F
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox77.Style = "font-size: 9.8pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox77.Text = "なし"
        Me.TextBox77.Top = 8.72324F
        Me.TextBox77.Width = 0.511811F
        '
        'Lbl意欲意向等の変化_なし
        '
        Me.Lbl意欲意向等の変化_なし.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl意欲意向等の変化_なし.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl意欲意向等の変化_なし.CanGrow = False
        Me.Lbl意欲意向等の変化_なし.Height = 0.2362205F
        Me.Lbl意欲意向等の変化_なし.Left = 0.7086627F
        Me.Lbl意欲意向等の変化_なし.Name = "Lbl意欲意向等の変化_なし"
        Me.Lbl意欲意向等の変化_なし.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.Lbl意欲意向等の変化_なし.Style = "font-size: 9.8pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.Lbl意欲意向等の変化_なし.Tag = "なし"
        Me.Lbl意欲意向等の変化_なし.Text = "□"
        Me.Lbl意欲意向等の変化_なし.Top = 8.72324F
        Me.Lbl意欲意向等の変化_なし.Width = 0.1771653F
        '
        'TextBox70
        '
        Me.TextBox70.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox70.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox70.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox70.CanGrow = False
        Me.TextBox70.Height = 0.472441F
        Me.TextBox70.Left = 9.536743E-07F
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Style = "font-size: 6.8pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox70.Text = "意欲・意向等の変化"
        Me.TextBox70.Top = 8.72324F
    End Sub
End Class
