''' <summary>
''' One goal row of the support plan table (cデータ_予防支援計画_目標行): the general issue, the concrete
''' proposal, the client's wishes on it and the goal.
''' </summary>
Public Class My予防支援計画_目標行
    Inherits My予防計画書_行_基本

    Friend txt課題 As TransTextbox = NewTextbox()
    Friend txt具体策 As TransTextbox = NewTextbox()
    Friend txt意向 As TransTextbox = NewTextbox()
    Friend txt目標 As TransTextbox = NewTextbox()

    Public Sub New()
        列追加(txt課題, 25) : 列追加(txt具体策, 25) : 列追加(txt意向, 25) : 列追加(txt目標, 25)
    End Sub

    Protected Overrides Function Createデータ() As cデータ_基本
        Return New cデータ_予防支援計画_目標行
    End Function

    Public Overrides Sub Data2Screen()
        With CType(GetDataClass, cデータ_予防支援計画_目標行)
            txt課題._MyText = .課題
            txt具体策._MyText = .具体策
            txt意向._MyText = .意向
            txt目標._MyText = .目標
        End With
    End Sub

    Public Overrides Sub Screen2Data()
        With CType(GetDataClass, cデータ_予防支援計画_目標行)
            .課題 = txt課題._MyText
            .具体策 = txt具体策._MyText
            .意向 = txt意向._MyText
            .目標 = txt目標._MyText
        End With
    End Sub
End Class
