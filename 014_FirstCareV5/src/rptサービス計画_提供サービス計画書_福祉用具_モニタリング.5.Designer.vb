Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_モニタリング
    Inherits BelriTix.レポート_base

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。    
    'Windows フォーム デザイナを使用して変更できます。    
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.TextBox58.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox58.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox58.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox58.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox58.CanGrow = False
        Me.TextBox58.Height = 0.3267717!
        Me.TextBox58.Left = 3.740158!
        Me.TextBox58.LineSpacing = 2.0!
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox58.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox58.Text = "□ 済" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ 未"
        Me.TextBox58.Top = 4.104331!
        Me.TextBox58.Width = 0.4051181!
        '
        'TextBox59
        '
        Me.TextBox59.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox59.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox59.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox59.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox59.CanGrow = False
        Me.TextBox59.Height = 0.3267717!
        Me.TextBox59.Left = 4.145277!
        Me.TextBox59.LineSpacing = 2.0!
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox59.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox59.Text = "□ 問題なし" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ 問題あり"
        Me.TextBox59.Top = 4.104331!
        Me.TextBox59.Width = 0.7677166!
        '
        'TextBox60
        '
        Me.TextBox60.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox60.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox60.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox60.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox60.CanGrow = False
        Me.TextBox60.Height = 0.3267717!
        Me.TextBox60.Left = 4.912992!
        Me.TextBox60.LineSpacing = 2.0!
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox60.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox60.Text = Nothing
        Me.TextBox60.Top = 4.104331!
        Me.TextBox60.Width = 2.161024!
        '
        'TextBox61
        '
        Me.TextBox61.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox61.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox61.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox61.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox61.CanGrow = False
        Me.TextBox61.Height = 0.3267717!
        Me.TextBox61.Left = 0.0!
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox61.Text = "⑦"
        Me.TextBox61.Top = 4.431102!
        Me.TextBox61.Width = 0.2086614!
        '
        'Txt品目7
        '
        Me.Txt品目7.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目7.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目7.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目7.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目7.CanGrow = False
        Me.Txt品目7.DataField = "品目7"
        Me.Txt品目7.Height = 0.1633858!
        Me.Txt品目7.Left = 0.2086614!
        Me.Txt品目7.Name = "Txt品目7"
        Me.Txt品目7.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 0, 0, 0)
        Me.Txt品目7.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt品目7.Text = "１２３４５６７８９０１２"
        Me.Txt品目7.Top = 4.431102!
        Me.Txt品目7.Width = 2.325591!
        '
        'Txt機種_型式7
        '
        Me.Txt機種_型式7.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式7.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式7.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式7.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式7.CanGrow = False
        Me.Txt機種_型式7.DataField = "機種_型式7"
        Me.Txt機種_型式7.Height = 0.1633858!
        Me.Txt機種_型式7.Left = 0.2086615!
        Me.Txt機種_型式7.Name = "Txt機種_型式7"
        Me.Txt機種_型式7.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 0, 0, 0)
        Me.Txt機種_型式7.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt機種_型式7.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種_型式7.Top = 4.594489!
        Me.Txt機種_型式7.Width = 2.325591!
        '
        'TextBox84
        '
        Me.TextBox84.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox84.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox84.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox84.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox84.CanGrow = False
        Me.TextBox84.Height = 0.3267717!
        Me.TextBox84.Left = 2.534252!
        Me.TextBox84.LineSpacing = 2.0!
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox84.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox84.Text = Nothing
        Me.TextBox84.Top = 4.431102!
        Me.TextBox84.Width = 0.6980312!
        '
        'TextBox85
        '
        Me.TextBox85.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox85.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox85.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox85.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox85.CanGrow = False
        Me.TextBox85.Height = 0.3267717!
        Me.TextBox85.Left = 3.232284!
        Me.TextBox85.LineSpacing = 2.0!
        Me.TextBox85.Name = "TextBox85"
        Me.TextBox85.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox85.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox85.Text = "□ なし" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ あり"
        Me.TextBox85.Top = 4.431102!
        Me.TextBox85.Width = 0.5078741!
        '
        'TextBox86
        '
        Me.TextBox86.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox86.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox86.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox86.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox86.CanGrow = False
        Me.TextBox86.Height = 0.3267717!
        Me.TextBox86.Left = 3.740158!
        Me.TextBox86.LineSpacing = 2.0!
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox86.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox86.Text = "□ 済" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ 未"
        Me.TextBox86.Top = 4.431102!
        Me.TextBox86.Width = 0.4051181!
        '
        'TextBox87
        '
        Me.TextBox87.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox87.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox87.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox87.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox87.CanGrow = False
        Me.TextBox87.Height = 0.3267717!
        Me.TextBox87.Left = 4.145277!
        Me.TextBox87.LineSpacing = 2.0!
        Me.TextBox87.Name = "TextBox87"
        Me.TextBox87.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox87.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox87.Text = "□ 問題なし" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ 問題あり"
        Me.TextBox87.Top = 4.431102!
        Me.TextBox87.Width = 0.7677166!
        '
        'TextBox88
        '
        Me.TextBox88.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox88.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox88.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox88.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox88.CanGrow = False
        Me.TextBox88.Height = 0.3267717!
        Me.TextBox88.Left = 4.912992!
        Me.TextBox88.LineSpacing = 2.0!
        Me.TextBox88.Name = "TextBox88"
        Me.TextBox88.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox88.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox88.Text = Nothing
        Me.TextBox88.Top = 4.431102!
        Me.TextBox88.Width = 2.161024!
        '
        'TextBox89
        '
        Me.TextBox89.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox89.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox89.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox89.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox89.CanGrow = False
        Me.TextBox89.Height = 0.3267717!
        Me.TextBox89.Left = 0.0!
        Me.TextBox89.Name = "TextBox89"
        Me.TextBox89.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox89.Text = "⑧"
        Me.TextBox89.Top = 4.757874!
        Me.TextBox89.Width = 0.2086614!
        '
        'Txt品目8
        '
        Me.Txt品目8.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目8.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目8.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目8.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目8.CanGrow = False
        Me.Txt品目8.DataField = "品目8"
        Me.Txt品目8.Height = 0.1633858!
        Me.Txt品目8.Left = 0.2086614!
        Me.Txt品目8.Name = "Txt品目8"
        Me.Txt品目8.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 0, 0, 0)
        Me.Txt品目8.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt品目8.Text = "１２３４５６７８９０１２"
        Me.Txt品目8.Top = 4.757874!
        Me.Txt品目8.Width = 2.325591!
        '
        'Txt機種_型式8
        '
        Me.Txt機種_型式8.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式8.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式8.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式8.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式8.CanGrow = False
        Me.Txt機種_型式8.DataField = "機種_型式8"
        Me.Txt機種_型式8.Height = 0.1633858!
        Me.Txt機種_型式8.Left = 0.2086615!
        Me.Txt機種_型式8.Name = "Txt機種_型式8"
        Me.Txt機種_型式8.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 0, 0, 0)
        Me.Txt機種_型式8.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt機種_型式8.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種_型式8.Top = 4.921261!
        Me.Txt機種_型式8.Width = 2.325591!
        '
        'TextBox95
        '
        Me.TextBox95.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox95.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox95.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox95.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox95.CanGrow = False
        Me.TextBox95.Height = 0.3267717!
        Me.TextBox95.Left = 2.534252!
        Me.TextBox95.LineSpacing = 2.0!
        Me.TextBox95.Name = "TextBox95"
        Me.TextBox95.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox95.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox95.Text = Nothing
        Me.TextBox95.Top = 4.757874!
        Me.TextBox95.Width = 0.6980312!
        '
        'TextBox96
        '
        Me.TextBox96.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox96.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox96.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox96.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox96.CanGrow = False
        Me.TextBox96.Height = 0.3267717!
        Me.TextBox96.Left = 3.232284!
        Me.TextBox96.LineSpacing = 2.0!
        Me.TextBox96.Name = "TextBox96"
        Me.TextBox96.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox96.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox96.Text = "□ なし" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ あり"
        Me.TextBox96.Top = 4.757874!
        Me.TextBox96.Width = 0.5078741!
        '
        'TextBox97
        '
        Me.TextBox97.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox97.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox97.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox97.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox97.CanGrow = False
        Me.TextBox97.Height = 0.3267717!
        Me.TextBox97.Left = 3.740158!
        Me.TextBox97.LineSpacing = 2.0!
        Me.TextBox97.Name = "TextBox97"
        Me.TextBox97.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox97.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox97.Text = "□ 済" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ 未"
        Me.TextBox97.Top = 4.757874!
        Me.TextBox97.Width = 0.4051181!
        '
        'TextBox98
        '
        Me.TextBox98.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox98.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox98.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox98.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox98.CanGrow = False
        Me.TextBox98.Height = 0.3267717!
        Me.TextBox98.Left = 4.145277!
        Me.TextBox98.LineSpacing = 2.0!
        Me.TextBox98.Name = "TextBox98"
        Me.TextBox98.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox98.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox98.Text = "□ 問題なし" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ 問題あり"
        Me.TextBox98.Top = 4.757874!
        Me.TextBox98.Width = 0.7677166!
        '
        'TextBox99
        '
        Me.TextBox99.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox99.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox99.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox99.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox99.CanGrow = False
        Me.TextBox99.Height = 0.3267717!
        Me.TextBox99.Left = 4.912992!
        Me.TextBox99.LineSpacing = 2.0!
        Me.TextBox99.Name = "TextBox99"
        Me.TextBox99.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox99.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox99.Text = Nothing
        Me.TextBox99.Top = 4.757874!
        Me.TextBox99.Width = 2.161024!
        '
        'TextBox100
        '
        Me.TextBox100.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox100.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox100.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox100.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox100.CanGrow = False
        Me.TextBox100.Height = 0.3267717!
        Me.TextBox100.Left = 0.0!
        Me.TextBox100.Name = "TextBox100"
        Me.TextBox100.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox100.Text = "⑨"
        Me.TextBox100.Top = 5.084646!
        Me.TextBox100.Width = 0.2086614!
        '
        'Txt品目9
        '
        Me.Txt品目9.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目9.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目9.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目9.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目9.CanGrow = False
        Me.Txt品目9.DataField = "品目9"
        Me.Txt品目9.Height = 0.1633858!
        Me.Txt品目9.Left = 0.2086614!
        Me.Txt品目9.Name = "Txt品目9"
        Me.Txt品目9.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 0, 0, 0)
        Me.Txt品目9.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt品目9.Text = "１２３４５６７８９０１２"
        Me.Txt品目9.Top = 5.084646!
        Me.Txt品目9.Width = 2.325591!
        '
        'Txt機種_型式9
        '
        Me.Txt機種_型式9.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式9.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式9.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式9.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式9.CanGrow = False
        Me.Txt機種_型式9.DataField = "機種_型式9"
        Me.Txt機種_型式9.Height = 0.1633858!
        Me.Txt機種_型式9.Left = 0.2086615!
        Me.Txt機種_型式9.Name = "Txt機種_型式9"
        Me.Txt機種_型式9.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 0, 0, 0)
        Me.Txt機種_型式9.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt機種_型式9.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種_型式9.Top = 5.248032!
        Me.Txt機種_型式9.Width = 2.325591!
        '
        'TextBox103
        '
        Me.TextBox103.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox103.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox103.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox103.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox103.CanGrow = False
        Me.TextBox103.Height = 0.3267717!
        Me.TextBox103.Left = 2.534252!
        Me.TextBox103.LineSpacing = 2.0!
        Me.TextBox103.Name = "TextBox103"
        Me.TextBox103.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox103.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox103.Text = Nothing
        Me.TextBox103.Top = 5.084646!
        Me.TextBox103.Width = 0.6980312!
        '
        'TextBox104
        '
        Me.TextBox104.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox104.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox104.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox104.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox104.CanGrow = False
        Me.TextBox104.Height = 0.3267717!
        Me.TextBox104.Left = 3.232284!
        Me.TextBox104.LineSpacing = 2.0!
        Me.TextBox104.Name = "TextBox104"
        Me.TextBox104.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox104.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox104.Text = "□ なし" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ あり"
        Me.TextBox104.Top = 5.084646!
        Me.TextBox104.Width = 0.5078741!
        '
        'TextBox105
        '
        Me.TextBox105.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox105.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox105.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox105.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox105.CanGrow = False
        Me.TextBox105.Height = 0.3267717!
        Me.TextBox105.Left = 3.740158!
        Me.TextBox105.LineSpacing = 2.0!
        Me.TextBox105.Name = "TextBox105"
        Me.TextBox105.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox105.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox105.Text = "□ 済" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ 未"
        Me.TextBox105.Top = 5.084646!
        Me.TextBox105.Width = 0.4051181!
        '
        'TextBox106
        '
        Me.TextBox106.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox106.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox106.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox106.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox106.CanGrow = False
        Me.TextBox106.Height = 0.3267717!
        Me.TextBox106.Left = 4.145277!
        Me.TextBox106.LineSpacing = 2.0!
        Me.TextBox106.Name = "TextBox106"
        Me.TextBox106.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox106.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox106.Text = "□ 問題なし" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ 問題あり"
        Me.TextBox106.Top = 5.084646!
        Me.TextBox106.Width = 0.7677166!
        '
        'TextBox107
        '
        Me.TextBox107.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox107.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox107.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox107.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox107.CanGrow = False
        Me.TextBox107.Height = 0.3267717!
        Me.TextBox107.Left = 4.912992!
        Me.TextBox107.LineSpacing = 2.0!
        Me.TextBox107.Name = "TextBox107"
        Me.TextBox107.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox107.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox107.Text = Nothing
        Me.TextBox107.Top = 5.084646!
        Me.TextBox107.Width = 2.161024!
        '
        'TextBox108
        '
        Me.TextBox108.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox108.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox108.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox108.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox108.CanGrow = False
        Me.TextBox108.Height = 0.3267717!
        Me.TextBox108.Left = 0.0!
        Me.TextBox108.Name = "TextBox108"
        Me.TextBox108.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox108.Text = "⑩"
        Me.TextBox108.Top = 5.411418!
        Me.TextBox108.Width = 0.2086614!
        '
        'Txt品目10
        '
        Me.Txt品目10.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目10.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目10.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目10.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品目10.CanGrow = False
        Me.Txt品目10.DataField = "品目10"
        Me.Txt品目10.Height = 0.1633858!
        Me.Txt品目10.Left = 0.2086614!
        Me.Txt品目10.Name = "Txt品目10"
        Me.Txt品目10.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 0, 0, 0)
        Me.Txt品目10.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt品目10.Text = "１２３４５６７８９０１２"
        Me.Txt品目10.Top = 5.411418!
        Me.Txt品目10.Width = 2.325591!
        '
        'Txt機種_型式10
        '
        Me.Txt機種_型式10.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式10.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式10.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式10.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種_型式10.CanGrow = False
        Me.Txt機種_型式10.DataField = "機種_型式10"
        Me.Txt機種_型式10.Height = 0.1633858!
        Me.Txt機種_型式10.Left = 0.2086615!
        Me.Txt機種_型式10.Name = "Txt機種_型式10"
        Me.Txt機種_型式10.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 0, 0, 0)
        Me.Txt機種_型式10.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.Txt機種_型式10.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種_型式10.Top = 5.574803!
        Me.Txt機種_型式10.Width = 2.325591!
        '
        'TextBox111
        '
        Me.TextBox111.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox111.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox111.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox111.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox111.CanGrow = False
        Me.TextBox111.Height = 0.3267717!
        Me.TextBox111.Left = 2.534252!
        Me.TextBox111.LineSpacing = 2.0!
        Me.TextBox111.Name = "TextBox111"
        Me.TextBox111.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox111.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox111.Text = Nothing
        Me.TextBox111.Top = 5.411418!
        Me.TextBox111.Width = 0.6980312!
        '
        'TextBox112
        '
        Me.TextBox112.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox112.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox112.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox112.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox112.CanGrow = False
        Me.TextBox112.Height = 0.3267717!
        Me.TextBox112.Left = 3.232284!
        Me.TextBox112.LineSpacing = 2.0!
        Me.TextBox112.Name = "TextBox112"
        Me.TextBox112.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox112.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox112.Text = "□ なし" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ あり"
        Me.TextBox112.Top = 5.411418!
        Me.TextBox112.Width = 0.5078741!
        '
        'TextBox113
        '
        Me.TextBox113.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox113.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox113.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox113.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox113.CanGrow = False
        Me.TextBox113.Height = 0.3267717!
        Me.TextBox113.Left = 3.740158!
        Me.TextBox113.LineSpacing = 2.0!
        Me.TextBox113.Name = "TextBox113"
        Me.TextBox113.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox113.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox113.Text = "□ 済" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ 未"
        Me.TextBox113.Top = 5.411418!
        Me.TextBox113.Width = 0.4051181!
        '
        'TextBox114
        '
        Me.TextBox114.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox114.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox114.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox114.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox114.CanGrow = False
        Me.TextBox114.Height = 0.3267717!
        Me.TextBox114.Left = 4.145277!
        Me.TextBox114.LineSpacing = 2.0!
        Me.TextBox114.Name = "TextBox114"
        Me.TextBox114.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox114.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox114.Text = "□ 問題なし" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "□ 問題あり"
        Me.TextBox114.Top = 5.411418!
        Me.TextBox114.Width = 0.7677166!
        '
        'TextBox115
        '
        Me.TextBox115.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox115.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox115.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox115.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox115.CanGrow = False
        Me.TextBox115.Height = 0.3267717!
        Me.TextBox115.Left = 4.912992!
        Me.TextBox115.LineSpacing = 2.0!
        Me.TextBox115.Name = "TextBox115"
        Me.TextBox115.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox115.Style = "font-weight: normal; text-align: center; vertical-align: top"
        Me.TextBox115.Text = Nothing
        Me.TextBox115.Top = 5.411418!
        Me.TextBox115.Width = 2.161024!
        '
        'Txt管理番号タイトル
        '
        Me.Txt管理番号タイトル.CanGrow = False
        Me.Txt管理番号タイトル.Height = 0.1271654!
        Me.Txt管理番号タイトル.Left = 5.114961!
        Me.Txt管理番号タイトル.Name = "Txt管理番号タイトル"
        Me.Txt管理番号タイトル.Style = "font-size: 8pt; text-align: center; ddo-char-set: 1"
        Me.Txt管理番号タイトル.Tag = ""
        Me.Txt管理番号タイトル.Text = "管理番号"
        Me.Txt管理番号タイトル.Top = 0.0003937008!
        Me.Txt管理番号タイトル.Width = 0.6275591!
        '
        'Txt管理番号
        '
        Me.Txt管理番号.CanGrow = False
        Me.Txt管理番号.Height = 0.1271654!
        Me.Txt管理番号.Left = 5.74252!
        Me.Txt管理番号.Name = "Txt管理番号"
        Me.Txt管理番号.Style = "font-size: 8pt; text-align: left; ddo-char-set: 1"
        Me.Txt管理番号.Text = Nothing
        Me.Txt管理番号.Top = 0.0003937008!
        Me.Txt管理番号.Width = 1.329134!
        '
        'Label81
        '
        Me.Label81.Height = 0.3043308!
        Me.Label81.HyperLink = Nothing
        Me.Label81.Left = 2.524016!
        Me.Label81.Name = "Label81"
        Me.Label81.Style = "text-align: center; vertical-align: middle"
        Me.Label81.Text = "様"
        Me.Label81.Top = 1.125197!
        Me.Label81.Width = 0.176378!
        '
        'Label1
        '
        Me.Label1.Height = 0.1688978!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 4.051969!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 8pt; ddo-char-set: 1"
        Me.Label1.Text = "以上、利用後の □ 訪問確認 □ 電話確認 をいたしました"
        Me.Label1.Top = 0.2125998!
        Me.Label1.Width = 3.011811!
        '
        'Label3
        '
        Me.Label3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Height = 0.1614173!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 5.594882!
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.Label3.Style = "vertical-align: top"
        Me.Label3.Text = "　　　　年　　月　　日"
        Me.Label3.Top = 0.3814974!
        Me.Label3.Width = 1.468898!
        '
        'Lbl法人名称
        '
        Me.Lbl法人名称.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl法人名称.Height = 0.2271653!
        Me.Lbl法人名称.HyperLink = Nothing
        Me.Lbl法人名称.Left = 4.599213!
        Me.Lbl法人名称.Name = "Lbl法人名称"
        Me.Lbl法人名称.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.Lbl法人名称.Style = "font-size: 6.9pt; vertical-align: bottom"
        Me.Lbl法人名称.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍"
        Me.Lbl法人名称.Top = 0.5429134!
        Me.Lbl法人名称.Width = 2.464567!
        '
        'TextBox143
        '
        Me.TextBox143.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox143.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox143.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox143.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox143.CanGrow = False
        Me.TextBox143.Height = 0.1614173!
        Me.TextBox143.Left = 0.0!
        Me.TextBox143.Name = "TextBox143"
        Me.TextBox143.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.TextBox143.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" &
    "ign: top"
        Me.TextBox143.Text = "専門相談員による総合確認の結果(自由記載)"
        Me.TextBox143.Top = 0.0!
        Me.TextBox143.Width = 4.020473!
        '
        'TextBox144
        '
        Me.TextBox144.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox144.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox144.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox144.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox144.CanGrow = False
        Me.TextBox144.Height = 1.419291!
        Me.TextBox144.Left = 0.0!
        Me.TextBox144.LineSpacing = 2.0!
        Me.TextBox144.Name = "TextBox144"
        Me.TextBox144.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox144.Text = Nothing
        Me.TextBox144.Top = 0.161418!
        Me.TextBox144.Width = 4.020473!
        '
        'Lbl作成者
        '
        Me.Lbl作成者.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    End Sub

End Class
