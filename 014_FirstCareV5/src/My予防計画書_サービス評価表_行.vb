''' <summary>
''' One row of the preventive service evaluation table (cデータ_予防サービス評価表_行), its boxes in the
''' order of the printed sheet: 目標, 評価期間, 達成状況, 達成, 本人家族の意見, 計画作成者の評価, 今後の方針.
''' </summary>
Public Class My予防計画書_サービス評価表_行
    Inherits My予防計画書_行_基本

    Friend txt1_目標 As TransTextbox = NewTextbox()
    Friend txt2_評価期間 As TransTextbox = NewTextbox()
    Friend txt3_達成状況 As TransTextbox = NewTextbox()
    Friend txt4_達成 As TransTextbox = NewTextbox()
    Friend txt5_本人家族の意見 As TransTextbox = NewTextbox()
    Friend txt6_計画作成者の評価 As TransTextbox = NewTextbox()
    Friend txt7_今後の方針 As TransTextbox = NewTextbox()

    Public Sub New()
        ' The widths follow the printed sheet's wrap widths (10, 6, 16, 3, 13, 13, 22).
        列追加(txt1_目標, 12) : 列追加(txt2_評価期間, 8) : 列追加(txt3_達成状況, 18) : 列追加(txt4_達成, 6)
        列追加(txt5_本人家族の意見, 15) : 列追加(txt6_計画作成者の評価, 15) : 列追加(txt7_今後の方針, 26)
    End Sub

    Protected Overrides Function Createデータ() As cデータ_基本
        Return New cデータ_予防サービス評価表_行
    End Function

    Public Overrides Sub Data2Screen()
        With CType(GetDataClass, cデータ_予防サービス評価表_行)
            txt1_目標._MyText = .目標
            txt2_評価期間._MyText = .評価期間
            txt3_達成状況._MyText = .達成状況
            txt4_達成._MyText = .達成
            txt5_本人家族の意見._MyText = .本人家族の意見
            txt6_計画作成者の評価._MyText = .計画作成者の評価
            txt7_今後の方針._MyText = .今後の方針
        End With
    End Sub

    Public Overrides Sub Screen2Data()
        With CType(GetDataClass, cデータ_予防サービス評価表_行)
            .目標 = txt1_目標._MyText
            .評価期間 = txt2_評価期間._MyText
            .達成状況 = txt3_達成状況._MyText
            .達成 = txt4_達成._MyText
            .本人家族の意見 = txt5_本人家族の意見._MyText
            .計画作成者の評価 = txt6_計画作成者の評価._MyText
            .今後の方針 = txt7_今後の方針._MyText
        End With
    End Sub
End Class
