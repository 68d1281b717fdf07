''' <summary>
''' Puts a mark against each satisfaction choice whose phrase appears in the evaluation record,
''' fills the remarks box, and before printing sets the two neighbouring boxes to the remarks box's
''' height.
''' </summary>
Public Class rpt_sサービスの満足度

    Public Sub New(cモニタリング評価 As cデータ_モニタリング評価)

        ' この呼び出しは、ActiveReport のデザイナーで必要です。
        InitializeComponent()

        With cモニタリング評価

            ' InStr matches substrings, so more than one choice can be marked.
            lblサービスの満足度_1.Text = IIf(InStr(.サービスの満足度, "ほぼ満足") > 0, "○", "")
            lblサービスの満足度_2.Text = IIf(InStr(.サービスの満足度, "一部変更・改善希望") > 0, "○", "")
            lblサービスの満足度_3.Text = IIf(InStr(.サービスの満足度, "どちらでもない・無関心") > 0, "○", "")

            ' Joins every wrapped line except the first.
            txt考察.Text = String.Join(vbCrLf, m印刷処理.MakeSentence(.サービスの満足度_考察, 41, vbCrLf, False), 1, m印刷処理.MakeSentence(.サービスの満足度_考察, 41, vbCrLf, False).Length - 1)

        End With

    End Sub

    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail.BeforePrint
        Dim wkHeight As Single = txt考察.Height
        txtサービスの満足度.Height = wkHeight
        txtT考察.Height = wkHeight
    End Sub
End Class
