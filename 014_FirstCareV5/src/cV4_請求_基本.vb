''' <summary>
''' The Ver4 screens' schedule record that a service-type balloon hands back
''' (c画面_基本.サービス種類吹き出し_Closed_V4). Run passes Nothing when the balloon closed without a
''' schedule; the V4 screens (予約, 入居) read the balloon's result from Run's fields
''' (吹き出し_予約_スケジュール, サービス種類吹き出し_戻り値).
''' </summary>
Public Class cV4_請求_基本
End Class
