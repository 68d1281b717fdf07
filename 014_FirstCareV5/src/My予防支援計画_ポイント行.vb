''' <summary>
''' One support point row of the support plan table (cデータ_予防支援計画_ポイント行): the point to watch,
''' the informal and the care-insurance support, the service type, the office and the period.
''' </summary>
Public Class My予防支援計画_ポイント行
    Inherits My予防計画書_行_基本

    Friend txt支援ポイント As TransTextbox = NewTextbox()
    Friend txtインフォーマル As TransTextbox = NewTextbox()
    Friend txt介護保険 As TransTextbox = NewTextbox()
    Friend txtサービス種別 As TransTextbox = NewTextbox()
    Friend txt事業所 As TransTextbox = NewTextbox()
    Friend txt期間 As TransTextbox = NewTextbox()

    Public Sub New()
        列追加(txt支援ポイント, 22) : 列追加(txtインフォーマル, 18) : 列追加(txt介護保険, 18)
        列追加(txtサービス種別, 14) : 列追加(txt事業所, 16) : 列追加(txt期間, 12)
    End Sub

    Protected Overrides Function Createデータ() As cデータ_基本
        Return New cデータ_予防支援計画_ポイント行
    End Function

    Public Overrides Sub Data2Screen()
        With CType(GetDataClass, cデータ_予防支援計画_ポイント行)
            txt支援ポイント._MyText = .支援ポイント
            txtインフォーマル._MyText = .インフォーマル
            txt介護保険._MyText = .介護保険
            txtサービス種別._MyText = .サービス種別
            txt事業所._MyText = .事業所
            txt期間._MyText = .期間
        End With
    End Sub

    Public Overrides Sub Screen2Data()
        With CType(GetDataClass, cデータ_予防支援計画_ポイント行)
            .支援ポイント = txt支援ポイント._MyText
            .インフォーマル = txtインフォーマル._MyText
            .介護保険 = txt介護保険._MyText
            .サービス種別 = txtサービス種別._MyText
            .事業所 = txt事業所._MyText
            .期間 = txt期間._MyText
        End With
    End Sub
End Class
