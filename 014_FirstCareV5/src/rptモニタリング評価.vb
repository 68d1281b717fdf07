''' <summary>
''' モニタリング＆評価 as one report: the header from the plan (作成年月日, 被保険者番号, office in the footer) and the
''' monitoring record (利用者, 実施日), the service rows and goal rows as subreports, and the 満足度, 変化 and 総括
''' answers circled (○) on the chosen option, as rpt_sサービスの満足度 and rpt_sモニタリング評価総括 do.
''' </summary>
Partial Public Class rptモニタリング評価

    Public Sub New(ByVal c計画書1 As cデータ_計画書_計画書1, ByVal cモニタリング評価 As cデータ_モニタリング評価)
        MyBase.New()
        InitializeComponent()

        With c計画書1
            Dim dateTarget As Date = FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日
            If FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日_未入力でも印刷 = True OrElse FCLib.mAdo.isNullDate(dateTarget) = False Then
                If FCLib.mAdo.isNullDate(dateTarget) Then
                    txtH_作成年月日.Text = "作成年月日　　　年　　月　　日"
                Else
                    txtH_作成年月日.Text = "作成年月日　" & FCLib.fc.d日付関係.和暦YMD(dateTarget, False)
                End If
            Else
                txtH_作成年月日.Visible = False
            End If
            txt被保険者番号.Text = ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, .被保険者番号, 0)
            If FCLib.PropIni.計画書_居宅_モニタリング記録者 Then
                Txtフッタ左.Text = Get事業所名称_サービス種別(.支援事業所_番号, 43) & "  記録者　" & mCashManager.Get職員情報(.計画作成者コード).Sei & " " & mCashManager.Get職員情報(.計画作成者コード).Mei
            Else
                Txtフッタ左.Text = Get事業所名称_サービス種別(.支援事業所_番号, 43)
            End If
        End With

        With cモニタリング評価
            txt利用者.Text = ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(.FK_利用者).simei, 0)
            ' An unset date prints no 実施日.
            txt実施日.Text = If(FCLib.mAdo.isNullDate(.作成年月日), "", "実施日:" & FCLib.fc.d日付関係.和暦YMD(.作成年月日, False))

            sr_サービスの実施状況.Report = New rpt_sサービス実施状況(.詳細_サービス評価行データ)
            sr_目標別評価.Report = New rpt_s目標別評価(.詳細_目標別評価行データ)

            lblサービスの満足度_1.Text = IIf(InStr(.サービスの満足度, "ほぼ満足") > 0, "○", "")
            lblサービスの満足度_2.Text = IIf(InStr(.サービスの満足度, "一部変更・改善希望") > 0, "○", "")
            lblサービスの満足度_3.Text = IIf(InStr(.サービスの満足度, "どちらでもない・無関心") > 0, "○", "")
            txt考察.Text = String.Join(vbCrLf, m印刷処理.MakeSentence(.サービスの満足度_考察, 41, vbCrLf, False), 1, m印刷処理.MakeSentence(.サービスの満足度_考察, 41, vbCrLf, False).Length - 1)

            変化を印(lbl身体状況の変化_1, lbl身体状況の変化_2, lbl身体状況の変化_2_1, lbl身体状況の変化_2_2, .本人_身体状況の変化)
            変化を印(lbl精神状況の変化_1, lbl精神状況の変化_2, lbl精神状況の変化_2_1, lbl精神状況の変化_2_2, .本人_精神状況の変化)
            変化を印(lbl介護環境の変化_1, lbl介護環境の変化_2, lbl介護環境の変化_2_1, lbl介護環境の変化_2_2, .家族_介護環境の変化)
            変化を印(lbl介護負担の変化_1, lbl介護負担の変化_2, lbl介護負担の変化_2_1, lbl介護負担の変化_2_2, .家族_介護負担の変化)
            変化を印(lbl生活環境の変化_1, lbl生活環境の変化_2, lbl生活環境の変化_2_1, lbl生活環境の変化_2_2, .生活環境の変化)
            lbl新しいニーズ_1.Text = IIf(.新しいニーズ = "なし", "○", "")
            lbl新しいニーズ_2.Text = IIf(.新しいニーズ = "有り", "○", "")
            txt本人変化内容.Text = .本人_変化内容
            txt家族変化内容.Text = .家族_変化内容
            txt生活環境の変化内容.Text = .生活環境の変化_内容
            txt新しいニーズ変化内容.Text = .新しいニーズ_内容

            ' Any value other than exactly "なし" or "有り" leaves both circles blank.
            lblプラン変更の必要性_1.Text = IIf(.プラン変更の必要性 = "なし", "○", "")
            lblプラン変更の必要性_2.Text = IIf(.プラン変更の必要性 = "有り", "○", "")
            lbl再アセスメントの必要性_1.Text = IIf(.再アセスメントの必要性 = "なし", "○", "")
            lbl再アセスメントの必要性_2.Text = IIf(.再アセスメントの必要性 = "有り", "○", "")
            lbl連絡調整の必要性_1.Text = IIf(.vi = "なし", "○", "")
            lbl連絡調整の必要性_2.Text = IIf(.vi = "有り", "○", "")
            txt考察2.Text = String.Join(vbCrLf, m印刷処理.MakeSentence(.評価_考察, 52, vbCrLf, False), 1, m印刷処理.MakeSentence(.評価_考察, 52, vbCrLf, False).Length - 1)
        End With
    End Sub

    ''' <summary>"なし" circles 1, "良い"/"悪い" circle 2 and then 良 or 悪.</summary>
    Private Shared Sub 変化を印(なし As GrapeCity.ActiveReports.SectionReportModel.Label, 有り As GrapeCity.ActiveReports.SectionReportModel.Label,
                            良 As GrapeCity.ActiveReports.SectionReportModel.Label, 悪 As GrapeCity.ActiveReports.SectionReportModel.Label, 変化 As String)
        なし.Text = IIf(InStr(変化, "なし") > 0, "○", "")
        有り.Text = IIf(変化 = "良い" OrElse 変化 = "悪い", "○", "")
        良.Text = IIf(変化 = "良い", "○", "")
        悪.Text = IIf(変化 = "悪い", "○", "")
    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
        ' Keeps the grey heading cells as tall as the observation boxes when those grow.
        Me.txtT考察.Height = Me.txt考察.Height
        Me.txtT考察2.Height = Me.txt考察2.Height
    End Sub
End Class
