''' <summary>
''' Fills a printed monitoring evaluation summary from a cデータ_モニタリング評価 object by marking ○ against
''' each "なし" or "有り" answer and joining the wrapped 考察 text, then matches the txtT考察 height to it
''' when the detail section prints.
''' </summary>
Public Class rpt_sモニタリング評価総括
    Public Sub New(ByVal cモニタリング評価 As cデータ_モニタリング評価)

        Me.InitializeComponent()
        With cモニタリング評価

            ' Any value other than "なし" or "有り" leaves both labels of a pair blank.
            Me.lblプラン変更の必要性_1.Text = IIf(.プラン変更の必要性 = "なし", "○", "")
            Me.lblプラン変更の必要性_2.Text = IIf(.プラン変更の必要性 = "有り", "○", "")

            Me.lbl再アセスメントの必要性_1.Text = IIf(.再アセスメントの必要性 = "なし", "○", "")
            Me.lbl再アセスメントの必要性_2.Text = IIf(.再アセスメントの必要性 = "有り", "○", "")


            Me.lbl連絡調整の必要性_1.Text = IIf(.vi = "なし", "○", "")
            Me.lbl連絡調整の必要性_2.Text = IIf(.vi = "有り", "○", "")

            ' Joins every element after the first with line breaks, leaving the first piece that
            ' MakeSentence returns off the page.
            Me.txt考察.Text = String.Join(vbCrLf, m印刷処理.MakeSentence(.評価_考察, 52, vbCrLf, False), 1, m印刷処理.MakeSentence(.評価_考察, 52, vbCrLf, False).Length - 1)
        End With
    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
        Me.txtT考察.Height = Me.txt考察.Height
    End Sub
End Class
