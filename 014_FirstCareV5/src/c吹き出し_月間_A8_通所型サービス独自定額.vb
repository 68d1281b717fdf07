''' <summary>
''' Reuses the fixed-rate day-service monthly balloon with identical constructor arguments, changing
''' only the service-type title to the fixed-amount label.
''' </summary>
Public Class c吹き出し_月間_A8_通所型サービス独自定額
    Inherits c吹き出し_月間_A7_通所型サービス独自定率

    Public Sub New(ByRef iスケジュールデータ As c月間スケジュールA3A4A7A8_総合事業独自定率定額, ByRef riyosyaInf As c請求_利用者情報, ByRef i提供票_日付リスト() As Boolean, i中山間地域利用者リスト As List(Of String), iスケジュール内全事業所リスト As List(Of String), is新規吹き出し As Boolean)
        MyBase.New(iスケジュールデータ, riyosyaInf, i提供票_日付リスト, i中山間地域利用者リスト, iスケジュール内全事業所リスト, is新規吹き出し)

        クライアントForm.lblサービス種類タイトル.Text = "通所型サービス(独自／定額)"
    End Sub
End Class
