' Written from its one caller (the plan-to-actual copy in 実績管理): after the actual main takes the plan main's fields
' and gets its own key, state and 加算 back, it keeps the plan main's care-plan staff (who made the plan it comes from).
Partial Public Class c請求_月単位情報
    Public Sub Setプランメインから実績メインの情報引継ぎ(ByVal iプランメイン As c請求_月単位情報)
        If iプランメイン Is Nothing Then Exit Sub
        Me.ケアプラン_担当者コード = iプランメイン.ケアプラン_担当者コード
        Me.ケアプラン_担当者名 = iプランメイン.ケアプラン_担当者名
        Me.ケアプラン_専門員番号 = iプランメイン.ケアプラン_専門員番号
    End Sub
End Class
