Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_モニタリング_H30
    Inherits GrapeCity.ActiveReports.SectionReport

    'メモ: プロシージャを変更するには、プロシージャコード エディターのコード ウィンドウを使用します。
    'プロシージャコード エディターを使用するには次の手順を実行します
    '(Visual Studio から ActiveReports デザイナーでのみレポートを開きます)。
    ' 1 デザイナーでレポートを選択します。
    ' 2 [ソース] タブをクリックします。
    ' 3 %tag_code%内にコードを配置します。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        '
        'Txt品目6
        '
        Me.Txt品目6.Name = "Txt品目6"
        Me.Txt品目6.ShrinkToFit = True
        Me.Txt品目6.Style = "font-size: 8.1pt; font-weight: normal; text-align: left; vertical-align: middle; d" &
    "do-shrink-to-fit: true"
        Me.Txt品目6.Text = "１２３４５６７８９０１２"
        Me.Txt品目6.Top = 6.957874!
        Me.Txt品目6.Width = 2.086614!
        '
        'TextBox53
        '
        Me.TextBox53.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox53.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox53.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox53.CanGrow = False
        Me.TextBox53.DataField = "福祉用具_行6"
        Me.TextBox53.Height = 0.3543304!
        Me.TextBox53.Left = 1.430511E-06!
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox53.Text = "⑥"
        Me.TextBox53.Top = 6.957874!
        Me.TextBox53.Width = 0.2086614!
        '
        'Txt再検討の理由等5
        '
        Me.Txt再検討の理由等5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt再検討の理由等5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt再検討の理由等5.CanGrow = False
        Me.Txt再検討の理由等5.DataField = "再検討の理由等5"
        Me.Txt再検討の理由等5.Height = 0.3543303!
        Me.Txt再検討の理由等5.Left = 4.598425!
        Me.Txt再検討の理由等5.Name = "Txt再検討の理由等5"
        Me.Txt再検討の理由等5.Style = "font-size: 7.2pt; font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt再検討の理由等5.Text = Nothing
        Me.Txt再検討の理由等5.Top = 6.60118!
        Me.Txt再検討の理由等5.Width = 2.644882!
        '
        'TextBox145
        '
        Me.TextBox145.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox145.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox145.CanGrow = False
        Me.TextBox145.Height = 0.1771651!
        Me.TextBox145.Left = 4.244095!
        Me.TextBox145.Name = "TextBox145"
        Me.TextBox145.Style = "font-size: 7.1pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox145.Text = "再検討"
        Me.TextBox145.Top = 6.779133!
        Me.TextBox145.Width = 0.3543307!
        '
        '今後の方針_再検討5
        '
        Me.今後の方針_再検討5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.今後の方針_再検討5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.今後の方針_再検討5.CanGrow = False
        Me.今後の方針_再検討5.DataField = "今後の方針_再検討5"
        Me.今後の方針_再検討5.Height = 0.1771653!
        Me.今後の方針_再検討5.Left = 4.066929!
        Me.今後の方針_再検討5.Name = "今後の方針_再検討5"
        Me.今後の方針_再検討5.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.今後の方針_再検討5.Text = "□"
        Me.今後の方針_再検討5.Top = 6.779133!
        Me.今後の方針_再検討5.Width = 0.1771654!
        '
        'TextBox126
        '
        Me.TextBox126.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox126.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox126.CanGrow = False
        Me.TextBox126.Height = 0.1771651!
        Me.TextBox126.Left = 4.244095!
        Me.TextBox126.Name = "TextBox126"
        Me.TextBox126.Style = "font-size: 7.1pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox126.Text = "継続"
        Me.TextBox126.Top = 6.602756!
        Me.TextBox126.Width = 0.3543307!
        '
        '今後の方針_継続5
        '
        Me.今後の方針_継続5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.今後の方針_継続5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.今後の方針_継続5.CanGrow = False
        Me.今後の方針_継続5.DataField = "今後の方針_継続5"
        Me.今後の方針_継続5.Height = 0.1771653!
        Me.今後の方針_継続5.Left = 4.066929!
        Me.今後の方針_継続5.Name = "今後の方針_継続5"
        Me.今後の方針_継続5.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.今後の方針_継続5.Text = "□"
        Me.今後の方針_継続5.Top = 6.601968!
        Me.今後の方針_継続5.Width = 0.1771654!
        '
        'TextBox125
        '
        Me.TextBox125.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox125.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox125.CanGrow = False
        Me.TextBox125.Height = 0.1771651!
        Me.TextBox125.Left = 3.55512!
        Me.TextBox125.Name = "TextBox125"
        Me.TextBox125.Style = "font-size: 8pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox125.Text = "問題あり"
        Me.TextBox125.Top = 6.778345!
        Me.TextBox125.Width = 0.511811!
        '
        '点検結果_問題あり5
        '
        Me.点検結果_問題あり5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.点検結果_問題あり5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.点検結果_問題あり5.CanGrow = False
        Me.点検結果_問題あり5.DataField = "点検結果_問題あり5"
        Me.点検結果_問題あり5.Height = 0.1771653!
        Me.点検結果_問題あり5.Left = 3.377954!
        Me.点検結果_問題あり5.Name = "点検結果_問題あり5"
        Me.点検結果_問題あり5.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.点検結果_問題あり5.Text = "□"
        Me.点検結果_問題あり5.Top = 6.778345!
        Me.点検結果_問題あり5.Width = 0.1771654!
        '
        'TextBox114
        '
        Me.TextBox114.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox114.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox114.CanGrow = False
        Me.TextBox114.Height = 0.1771651!
        Me.TextBox114.Left = 3.55512!
        Me.TextBox114.Name = "TextBox114"
        Me.TextBox114.Style = "font-size: 8pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox114.Text = "問題なし"
        Me.TextBox114.Top = 6.601968!
        Me.TextBox114.Width = 0.511811!
        '
        '点検結果_問題なし5
        '
        Me.点検結果_問題なし5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.点検結果_問題なし5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.点検結果_問題なし5.CanGrow = False
        Me.点検結果_問題なし5.DataField = "点検結果_問題なし5"
        Me.点検結果_問題なし5.Height = 0.1771653!
        Me.点検結果_問題なし5.Left = 3.377954!
        Me.点検結果_問題なし5.Name = "点検結果_問題なし5"
        Me.点検結果_問題なし5.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.点検結果_問題なし5.Text = "□"
        Me.点検結果_問題なし5.Top = 6.60118!
        Me.点検結果_問題なし5.Width = 0.1771654!
        '
        'TextBox122
        '
        Me.TextBox122.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox122.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox122.CanGrow = False
        Me.TextBox122.Height = 0.1771656!
        Me.TextBox122.Left = 2.984252!
        Me.TextBox122.Name = "TextBox122"
        Me.TextBox122.Style = "font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox122.Text = "あり"
        Me.TextBox122.Top = 6.778345!
        Me.TextBox122.Width = 0.3937008!
        '
        '利用状況の問題_あり5
        '
        Me.利用状況の問題_あり5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.利用状況の問題_あり5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.利用状況の問題_あり5.CanGrow = False
        Me.利用状況の問題_あり5.DataField = "利用状況の問題_あり5"
        Me.利用状況の問題_あり5.Height = 0.1771653!
        Me.利用状況の問題_あり5.Left = 2.807087!
        Me.利用状況の問題_あり5.Name = "利用状況の問題_あり5"
        Me.利用状況の問題_あり5.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.利用状況の問題_あり5.Text = "□"
        Me.利用状況の問題_あり5.Top = 6.778345!
        Me.利用状況の問題_あり5.Width = 0.1771654!
        '
        'TextBox113
        '
        Me.TextBox113.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox113.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox113.CanGrow = False
        Me.TextBox113.Height = 0.1771656!
        Me.TextBox113.Left = 2.984252!
        Me.TextBox113.Name = "TextBox113"
        Me.TextBox113.Style = "font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox113.Text = "なし"
        Me.TextBox113.Top = 6.60118!
        Me.TextBox113.Width = 0.3937008!
        '
        '利用状況の問題_なし5
        '
        Me.利用状況の問題_なし5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.利用状況の問題_なし5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.利用状況の問題_なし5.CanGrow = False
        Me.利用状況の問題_なし5.DataField = "利用状況の問題_なし5"
        Me.利用状況の問題_なし5.Height = 0.1771653!
        Me.利用状況の問題_なし5.Left = 2.807087!
        Me.利用状況の問題_なし5.Name = "利用状況の問題_なし5"
        Me.利用状況の問題_なし5.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.利用状況の問題_なし5.Text = "□"
        Me.利用状況の問題_なし5.Top = 6.60118!
        Me.利用状況の問題_なし5.Width = 0.1771654!
        '
        'Txt利用開始日5
        '
        Me.Txt利用開始日5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt利用開始日5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt利用開始日5.CanGrow = False
        Me.Txt利用開始日5.DataField = "利用開始日5"
        Me.Txt利用開始日5.Height = 0.3543303!
        Me.Txt利用開始日5.Left = 2.295276!
        Me.Txt利用開始日5.Name = "Txt利用開始日5"
        Me.Txt利用開始日5.Style = "font-size: 7.2pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.Txt利用開始日5.Text = Nothing
        Me.Txt利用開始日5.Top = 6.60118!
        Me.Txt利用開始日5.Width = 0.511811!
        '
        'Txt機種_型式5
        '
        Me.Txt機種_型式5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式5.CanGrow = False
        Me.Txt機種_型式5.DataField = "機種_型式5"
        Me.Txt機種_型式5.Height = 0.1771654!
        Me.Txt機種_型式5.Left = 0.2086629!
        Me.Txt機種_型式5.Name = "Txt機種_型式5"
        Me.Txt機種_型式5.ShrinkToFit = True
        Me.Txt機種_型式5.Style = "font-size: 8.1pt; font-weight: normal; text-align: left; vertical-align: middle; d" &
    "do-shrink-to-fit: true"
        Me.Txt機種_型式5.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種_型式5.Top = 6.780708!
        Me.Txt機種_型式5.Width = 2.086614!
        '
        'Txt品目5
        '
        Me.Txt品目5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目5.CanGrow = False
        Me.Txt品目5.DataField = "品目5"
        Me.Txt品目5.Height = 0.1771654!
        Me.Txt品目5.Left = 0.2086629!
        Me.Txt品目5.Name = "Txt品目5"
        Me.Txt品目5.ShrinkToFit = True
        Me.Txt品目5.Style = "font-size: 8.1pt; font-weight: normal; text-align: left; vertical-align: middle; d" &
    "do-shrink-to-fit: true"
        Me.Txt品目5.Text = "１２３４５６７８９０１２"
        Me.Txt品目5.Top = 6.606692!
        Me.Txt品目5.Width = 2.086614!
        '
        'TextBox45
        '
        Me.TextBox45.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox45.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox45.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox45.CanGrow = False
        Me.TextBox45.DataField = "福祉用具_行5"
        Me.TextBox45.Height = 0.3543304!
        Me.TextBox45.Left = 1.430511E-06!
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox45.Text = "⑤"
        Me.TextBox45.Top = 6.603543!
        Me.TextBox45.Width = 0.2086614!
        '
        'Txt再検討の理由等4
        '
        Me.Txt再検討の理由等4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt再検討の理由等4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt再検討の理由等4.CanGrow = False
        Me.Txt再検討の理由等4.DataField = "再検討の理由等4"
        Me.Txt再検討の理由等4.Height = 0.3543303!
        Me.Txt再検討の理由等4.Left = 4.598425!
        Me.Txt再検討の理由等4.Name = "Txt再検討の理由等4"
        Me.Txt再検討の理由等4.Style = "font-size: 7.2pt; font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt再検討の理由等4.Text = Nothing
        Me.Txt再検討の理由等4.Top = 6.250786!
        Me.Txt再検討の理由等4.Width = 2.644882!
        '
        'TextBox111
        '
        Me.TextBox111.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox111.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox111.CanGrow = False
        Me.TextBox111.Height = 0.1771651!
        Me.TextBox111.Left = 4.244095!
        Me.TextBox111.Name = "TextBox111"
        Me.TextBox111.Style = "font-size: 7.1pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox111.Text = "再検討"
        Me.TextBox111.Top = 6.42874!
        Me.TextBox111.Width = 0.3543307!
        '
        '今後の方針_再検討4
        '
        Me.今後の方針_再検討4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.今後の方針_再検討4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.今後の方針_再検討4.CanGrow = False
        Me.今後の方針_再検討4.DataField = "今後の方針_再検討4"
        Me.今後の方針_再検討4.Height = 0.1771653!
        Me.今後の方針_再検討4.Left = 4.066928!
        Me.今後の方針_再検討4.Name = "今後の方針_再検討4"
        Me.今後の方針_再検討4.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.今後の方針_再検討4.Text = "□"
        Me.今後の方針_再検討4.Top = 6.42874!
        Me.今後の方針_再検討4.Width = 0.1771654!
        '
        'TextBox106
        '
        Me.TextBox106.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox106.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox106.CanGrow = False
        Me.TextBox106.Height = 0.1771651!
        Me.TextBox106.Left = 4.244095!
        Me.TextBox106.Name = "TextBox106"
        Me.TextBox106.Style = "font-size: 7.1pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox106.Text = "継続"
        Me.TextBox106.Top = 6.252362!
        Me.TextBox106.Width = 0.3543307!
        '
        '今後の方針_継続4
        '
        Me.今後の方針_継続4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.今後の方針_継続4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.今後の方針_継続4.CanGrow = False
        Me.今後の方針_継続4.DataField = "今後の方針_継続4"
        Me.今後の方針_継続4.Height = 0.1771653!
        Me.今後の方針_継続4.Left = 4.066928!
        Me.今後の方針_継続4.Name = "今後の方針_継続4"
        Me.今後の方針_継続4.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.今後の方針_継続4.Text = "□"
        Me.今後の方針_継続4.Top = 6.251575!
        Me.今後の方針_継続4.Width = 0.1771654!
        '
        'TextBox105
        '
        Me.TextBox105.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox105.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox105.CanGrow = False
        Me.TextBox105.Height = 0.1771651!
        Me.TextBox105.Left = 3.55512!
        Me.TextBox105.Name = "TextBox105"
        Me.TextBox105.Style = "font-size: 8pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox105.Text = "問題あり"
        Me.TextBox105.Top = 6.427952!
        Me.TextBox105.Width = 0.511811!
        '
        '点検結果_問題あり4
        '
        Me.点検結果_問題あり4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.点検結果_問題あり4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.点検結果_問題あり4.CanGrow = False
        Me.点検結果_問題あり4.DataField = "点検結果_問題あり4"
        Me.点検結果_問題あり4.Height = 0.1771653!
        Me.点検結果_問題あり4.Left = 3.377954!
        Me.点検結果_問題あり4.Name = "点検結果_問題あり4"
        Me.点検結果_問題あり4.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.点検結果_問題あり4.Text = "□"
        Me.点検結果_問題あり4.Top = 6.427952!
        Me.点検結果_問題あり4.Width = 0.1771654!
        '
        'TextBox96
        '
        Me.TextBox96.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox96.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox96.CanGrow = False
        Me.TextBox96.Height = 0.1771651!
        Me.TextBox96.Left = 3.55512!
        Me.TextBox96.Name = "TextBox96"
        Me.TextBox96.Style = "font-size: 8pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox96.Text = "問題なし"
        Me.TextBox96.Top = 6.251575!
        Me.TextBox96.Width = 0.511811!
        '
        '点検結果_問題なし4
        '
        Me.点検結果_問題なし4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.点検結果_問題なし4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.点検結果_問題なし4.CanGrow = False
        Me.点検結果_問題なし4.DataField = "点検結果_問題なし4"
        Me.点検結果_問題なし4.Height = 0.1771653!
        Me.点検結果_問題なし4.Left = 3.377954!
        Me.点検結果_問題なし4.Name = "点検結果_問題なし4"
        Me.点検結果_問題なし4.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.点検結果_問題なし4.Text = "□"
        Me.点検結果_問題なし4.Top = 6.250786!
        Me.点検結果_問題なし4.Width = 0.1771654!
        '
        'TextBox100
        '
        Me.TextBox100.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox100.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox100.CanGrow = False
        Me.TextBox100.Height = 0.1771656!
        Me.TextBox100.Left = 2.984252!
        Me.TextBox100.Name = "TextBox100"
        Me.TextBox100.Style = "font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox100.Text = "あり"
        Me.TextBox100.Top = 6.427952!
        Me.TextBox100.Width = 0.3937008!
        '
        '利用状況の問題_あり4
        '
        Me.利用状況の問題_あり4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.利用状況の問題_あり4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.利用状況の問題_あり4.CanGrow = False
        Me.利用状況の問題_あり4.DataField = "利用状況の問題_あり4"
        Me.利用状況の問題_あり4.Height = 0.1771653!
        Me.利用状況の問題_あり4.Left = 2.807087!
        Me.利用状況の問題_あり4.Name = "利用状況の問題_あり4"
        Me.利用状況の問題_あり4.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.利用状況の問題_あり4.Text = "□"
        Me.利用状況の問題_あり4.Top = 6.427952!
        Me.利用状況の問題_あり4.Width = 0.1771654!
        '
        'TextBox95
        '
        Me.TextBox95.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox95.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox95.CanGrow = False
        Me.TextBox95.Height = 0.1771656!
        Me.TextBox95.Left = 2.984252!
        Me.TextBox95.Name = "TextBox95"
        Me.TextBox95.Style = "font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox95.Text = "なし"
        Me.TextBox95.Top = 6.250786!
        Me.TextBox95.Width = 0.3937008!
        '
        '利用状況の問題_なし4
        '
        Me.利用状況の問題_なし4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.利用状況の問題_なし4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.利用状況の問題_なし4.CanGrow = False
        Me.利用状況の問題_なし4.DataField = "利用状況の問題_なし4"
        Me.利用状況の問題_なし4.Height = 0.1771653!
        Me.利用状況の問題_なし4.Left = 2.807087!
        Me.利用状況の問題_なし4.Name = "利用状況の問題_なし4"
        Me.利用状況の問題_なし4.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.利用状況の問題_なし4.Text = "□"
        Me.利用状況の問題_なし4.Top = 6.250786!
        Me.利用状況の問題_なし4.Width = 0.1771654!
        '
        'Txt利用開始日4
        '
        Me.Txt利用開始日4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt利用開始日4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt利用開始日4.CanGrow = False
        Me.Txt利用開始日4.DataField = "利用開始日4"
        Me.Txt利用開始日4.Height = 0.3543303!
        Me.Txt利用開始日4.Left = 2.295276!
        Me.Txt利用開始日4.Name = "Txt利用開始日4"
        Me.Txt利用開始日4.Style = "font-size: 7.2pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.Txt利用開始日4.Text = Nothing
        Me.Txt利用開始日4.Top = 6.250786!
        Me.Txt利用開始日4.Width = 0.511811!
        '
        'Txt機種_型式4
        '
        Me.Txt機種_型式4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式4.CanGrow = False
        Me.Txt機種_型式4.DataField = "機種_型式4"
        Me.Txt機種_型式4.Height = 0.1771654!
        Me.Txt機種_型式4.Left = 0.2086629!
        Me.Txt機種_型式4.Name = "Txt機種_型式4"
        Me.Txt機種_型式4.ShrinkToFit = True
        Me.Txt機種_型式4.Style = "font-size: 8.1pt; font-weight: normal; text-align: left; vertical-align: middle; d" &
    "do-shrink-to-fit: true"
        Me.Txt機種_型式4.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種_型式4.Top = 6.429527!
        Me.Txt機種_型式4.Width = 2.086614!
        '
        'Txt品目4
        '
        Me.Txt品目4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目4.CanGrow = False
        Me.Txt品目4.DataField = "品目4"
        Me.Txt品目4.Height = 0.1771654!
        Me.Txt品目4.Left = 0.2086629!
        Me.Txt品目4.Name = "Txt品目4"
        Me.Txt品目4.ShrinkToFit = True
        Me.Txt品目4.Style = "font-size: 8.1pt; font-weight: normal; text-align: left; vertical-align: middle; d" &
    "do-shrink-to-fit: true"
        Me.Txt品目4.Text = "１２３４５６７８９０１２"
        Me.Txt品目4.Top = 6.252361!
        Me.Txt品目4.Width = 2.086614!
        '
        'TextBox37
        '
        Me.TextBox37.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox37.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox37.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox37.CanGrow = False
        Me.TextBox37.DataField = "福祉用具_行4"
        Me.TextBox37.Height = 0.3543304!
        Me.TextBox37.Left = 1.430511E-06!
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox37.Text = "④"
        Me.TextBox37.Top = 6.252361!
        Me.TextBox37.Width = 0.2086614!
        '
        'Txt再検討の理由等3
        '
        Me.Txt再検討の理由等3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt再検討の理由等3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt再検討の理由等3.CanGrow = False
        Me.Txt再検討の理由等3.DataField = "再検討の理由等3"
        Me.Txt再検討の理由等3.Height = 0.3543303!
        Me.Txt再検討の理由等3.Left = 4.598425!
        Me.Txt再検討の理由等3.Name = "Txt再検討の理由等3"
        Me.Txt再検討の理由等3.Style = "font-size: 7.2pt; font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt再検討の理由等3.Text = Nothing
        Me.Txt再検討の理由等3.Top = 5.895667!
        Me.Txt再検討の理由等3.Width = 2.644882!
        '
        'TextBox87
        '
        Me.TextBox87.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox87.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox87.CanGrow = False
        Me.TextBox87.Height = 0.1771651!
        Me.TextBox87.Left = 4.244095!
        Me.TextBox87.Name = "TextBox87"
        Me.TextBox87.Style = "font-size: 7.1pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox87.Text = "再検討"
        Me.TextBox87.Top = 6.07362!
        Me.TextBox87.Width = 0.3543307!
        '
        '今後の方針_再検討3
        '
        Me.今後の方針_再検討3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.今後の方針_再検討3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.今後の方針_再検討3.CanGrow = False
        Me.今後の方針_再検討3.DataField = "今後の方針_再検討3"
        Me.今後の方針_再検討3.Height = 0.1771653!
        Me.今後の方針_再検討3.Left = 4.066929!
        Me.今後の方針_再検討3.Name = "今後の方針_再検討3"
        Me.今後の方針_再検討3.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.今後の方針_再検討3.Text = "□"
        Me.今後の方針_再検討3.Top = 6.07362!
        Me.今後の方針_再検討3.Width = 0.1771654!
        '
        'TextBox84
        '
        Me.TextBox84.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox84.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox84.CanGrow = False
        Me.TextBox84.Height = 0.1771651!
        Me.TextBox84.Left = 4.244095!
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.Style = "font-size: 7.1pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox84.Text = "継続"
        Me.TextBox84.Top = 5.897243!
        Me.TextBox84.Width = 0.3543307!
        '
        '今後の方針_継続3
        '
        Me.今後の方針_継続3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.今後の方針_継続3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.今後の方針_継続3.CanGrow = False
        Me.今後の方針_継続3.DataField = "今後の方針_継続3"
        Me.今後の方針_継続3.Height = 0.1771653!
        Me.今後の方針_継続3.Left = 4.066929!
        Me.今後の方針_継続3.Name = "今後の方針_継続3"
        Me.今後の方針_継続3.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.今後の方針_継続3.Text = "□"
        Me.今後の方針_継続3.Top = 5.896455!
        Me.今後の方針_継続3.Width = 0.1771654!
        '
        'TextBox60
        '
        Me.TextBox60.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox60.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox60.CanGrow = False
        Me.TextBox60.Height = 0.1771651!
        Me.TextBox60.Left = 3.55512!
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Style = "font-size: 8pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox60.Text = "問題あり"
        Me.TextBox60.Top = 6.072834!
        Me.TextBox60.Width = 0.511811!
        '
        '点検結果_問題あり3
        '
        Me.点検結果_問題あり3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.点検結果_問題あり3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.点検結果_問題あり3.CanGrow = False
        Me.点検結果_問題あり3.DataField = "点検結果_問題あり3"
        Me.点検結果_問題あり3.Height = 0.1771653!
        Me.点検結果_問題あり3.Left = 3.377954!
        Me.点検結果_問題あり3.Name = "点検結果_問題あり3"
        Me.点検結果_問題あり3.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.点検結果_問題あり3.Text = "□"
        Me.点検結果_問題あり3.Top = 6.072834!
        Me.点検結果_問題あり3.Width = 0.1771654!
        '
        'TextBox50
        '
        Me.TextBox50.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox50.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox50.CanGrow = False
        Me.TextBox50.Height = 0.1771651!
        Me.TextBox50.Left = 3.55512!
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Style = "font-size: 8pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox50.Text = "問題なし"
        Me.TextBox50.Top = 5.896455!
        Me.TextBox50.Width = 0.511811!
        '
        '点検結果_問題なし3
        '
        Me.点検結果_問題なし3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.点検結果_問題なし3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.点検結果_問題なし3.CanGrow = False
        Me.点検結果_問題なし3.DataField = "点検結果_問題なし3"
        Me.点検結果_問題なし3.Height = 0.1771653!
        Me.点検結果_問題なし3.Left = 3.377954!
        Me.点検結果_問題なし3.Name = "点検結果_問題なし3"
        Me.点検結果_問題なし3.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.点検結果_問題なし3.Text = "□"
        Me.点検結果_問題なし3.Top = 5.895667!
        Me.点検結果_問題なし3.Width = 0.1771654!
        '
        'TextBox57
        '
        Me.TextBox57.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox57.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox57.CanGrow = False
        Me.TextBox57.Height = 0.1771656!
        Me.TextBox57.Left = 2.984252!
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Style = "font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox57.Text = "あり"
        Me.TextBox57.Top = 6.072834!
        Me.TextBox57.Width = 0.3937008!
        '
        '利用状況の問題_あり3
        '
        Me.利用状況の問題_あり3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.利用状況の問題_あり3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.利用状況の問題_あり3.CanGrow = False
        Me.利用状況の問題_あり3.DataField = "利用状況の問題_あり3"
        Me.利用状況の問題_あり3.Height = 0.1771653!
        Me.利用状況の問題_あり3.Left = 2.807087!
        Me.利用状況の問題_あり3.Name = "利用状況の問題_あり3"
        Me.利用状況の問題_あり3.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.利用状況の問題_あり3.Text = "□"
        Me.利用状況の問題_あり3.Top = 6.072834!
        Me.利用状況の問題_あり3.Width = 0.1771654!
        '
        'TextBox49
        '
        Me.TextBox49.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox49.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox49.CanGrow = False
        Me.TextBox49.Height = 0.1771656!
        Me.TextBox49.Left = 2.984252!
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Style = "font-weight: normal; text-align: left; vertical-align: middle"
        Me.TextBox49.Text = "なし"
        Me.TextBox49.Top = 5.895667!
        Me.TextBox49.Width = 0.3937008!
        '
        '利用状況の問題_なし3
        '
        Me.利用状況の問題_なし3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.利用状況の問題_なし3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.利用状況の問題_なし3.CanGrow = False
        Me.利用状況の問題_なし3.DataField = "利用状況の問題_なし3"
        Me.利用状況の問題_なし3.Height = 0.1771653!
        Me.利用状況の問題_なし3.Left = 2.807087!
        Me.利用状況の問題_なし3.Name = "利用状況の問題_なし3"
        Me.利用状況の問題_なし3.Style = "font-size: 9.5pt; font-weight: normal; text-align: center; vertical-align: middle"
        Me.利用状況の問題_なし3.Text = "□"
        Me.利用状況の問題_なし3.Top = 5.895667!
        Me.利用状況の問題_なし3.Width = 0.1771654!
        '
        'Txt利用開始日3
        '
        Me.Txt利用開始日3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt利用開始日3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt利用開始日3.CanGrow = False
        Me.Txt利用開始日3.DataField = "利用開始日3"
        Me.Txt利用開始日3.Height = 0.3543303!
        Me.Txt利用開始日3.Left = 2.295276!
        Me.Txt利用開始日3.Name = "Txt利用開始日3"
        Me.Txt利用開始日3.Style = "font-size: 7.2pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.Txt利用開始日3.Text = Nothing
        Me.Txt利用開始日3.Top = 5.895667!
        Me.Txt利用開始日3.Width = 0.511811!
        '
        'Txt品目3
        '
        Me.Txt品目3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目3.CanGrow = False
        Me.Txt品目3.DataField = "品目3"
        Me.Txt品目3.Height = 0.1771654!
        Me.Txt品目3.Left = 0.2086629!
        Me.Txt品目3.Name = "Txt品目3"
        Me.Txt品目3.ShrinkToFit = True
        Me.Txt品目3.Style = "font-size: 8.1pt; font-weight: normal; text-align: left; vertical-align: middle; d" &
    "do-shrink-to-fit: true"
        Me.Txt品目3.Text = "１２３４５６７８９０１２"
        Me.Txt品目3.Top = 5.898426!
        Me.Txt品目3.Width = 2.086614!
        '
        'Txt機種_型式3
        '
        Me.Txt機種_型式3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式3.CanGrow = False
        Me.Txt機種_型式3.DataField = "機種_型式3"
        Me.Txt機種_型式3.Height = 0.1771654!
        Me.Txt機種_型式3.Left = 0.2086629!
        Me.Txt機種_型式3.Name = "Txt機種_型式3"
        Me.Txt機種_型式3.ShrinkToFit = True
        Me.Txt機種_型式3.Style = "font-size: 8.1pt; font-weight: normal; text-align: left; vertical-align: middle; d" &
    "do-shrink-to-fit: true"
        Me.Txt機種_型式3.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種_型式3.Top = 6.075197!
        Me.Txt機種_型式3.Width = 2.086614!
        '
        'TextBox29
        '
        Me.TextBox29.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox29.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox29.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox29.CanGrow = False
        Me.TextBox29.DataField = "福祉用具_行3"
        Me.TextBox29.Height = 0.3543304!
        Me.TextBox29.Left = 1.430511E-06!
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox29.Text = "③"
        Me.TextBox29.Top = 5.898423!
        Me.TextBox29.Width = 0.2086614!
        '
        'Txt再検討の理由等2
        '
        Me.Txt再検討の理由等2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt再検討の理由等2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt再検討の理由等2.CanGrow = False
        Me.Txt再検討の理由等2.DataField = "再検討の理由等2"
        Me.Txt再検討の理由等2.Height = 0.3543303!
        Me.Txt再検討の理由等2.Left = 4.598425!
        Me.Txt再検討の理由等2.Name = "Txt再検討の理由等2"
        Me.Txt再検討の理由等2.Style = "font-size: 7.2pt; font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt再検討の理由等2.Text = Nothing
        Me.Txt再検討の理由等2.Top = 5.544092!
    End Sub

End Class
