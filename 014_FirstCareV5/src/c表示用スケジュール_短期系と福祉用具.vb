''' <summary>
''' The view manager of the monthly strip of period blocks (short stays, welfare equipment, night
''' visits): its blocks rest in 普通_背景ﾎﾞﾀﾝ and are selected as 選択された_新しい_ボタンを前へ, the
''' states that view draws in its passes.
''' </summary>
Public Class c表示用スケジュール_短期系と福祉用具
    Inherits c表示用スケジュール_共通

    Public Overrides Sub LoadData(ByRef iリスト As List(Of c表示用スケジュール_共通))
        MyBase.LoadData(iリスト)
        If iリスト Is Nothing Then Exit Sub
        For Each s As c表示用スケジュール_共通 In iリスト
            If s IsNot Nothing AndAlso s.Isボタン_状態 = FCLib.en.ボタン_状態.ボタン_未チェック Then
                s.Isボタン_状態 = FCLib.en.ボタン_状態.普通_背景ﾎﾞﾀﾝ
            End If
        Next
    End Sub

End Class
