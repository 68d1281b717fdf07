''' <summary>
''' Two popup variants reuse the base popup's construction unchanged, then relabel its client form
''' with their own service title, recolor the title bar and disable and hide the time-unit panel.
''' </summary>
Public Class c吹き出し_月間_A3_訪問型サービス独自定率
    Inherits c吹き出し_月間_A7_通所型サービス独自定率

    Public Sub New(ByRef iスケジュールデータ As c月間スケジュールA3A4A7A8_総合事業独自定率定額, ByRef riyosyaInf As c請求_利用者情報, ByRef i提供票_日付リスト As Boolean(), ByVal i中山間地域利用者リスト As List(Of String), ByVal iスケジュール内全事業所リスト As List(Of String), ByVal is新規吹き出し As Boolean)
        ' The base constructor runs first, so the title, color and panel settings below override
        ' whatever it set.
        MyBase.New(iスケジュールデータ, riyosyaInf, i提供票_日付リスト, i中山間地域利用者リスト, iスケジュール内全事業所リスト, is新規吹き出し)

        Me.クライアントForm.lblサービス種類タイトル.Text = "訪問型サービス(独自／定率)"
        Me.クライアントForm.picタイトル.BackColor = Color.FromArgb(224, 230, 153)
        Me.クライアントForm.pnl時間単位.Enabled = False
        Me.クライアントForm.pnl時間単位.Visible = False
    End Sub
End Class


''' <summary>
''' Differs from the class above only in its title text.
''' </summary>
Public Class c吹き出し_月間_A4_訪問型サービス独自定額
    Inherits c吹き出し_月間_A7_通所型サービス独自定率

    Public Sub New(ByRef iスケジュールデータ As c月間スケジュールA3A4A7A8_総合事業独自定率定額, ByRef riyosyaInf As c請求_利用者情報, ByRef i提供票_日付リスト As Boolean(), ByVal i中山間地域利用者リスト As List(Of String), ByVal iスケジュール内全事業所リスト As List(Of String), ByVal is新規吹き出し As Boolean)
        MyBase.New(iスケジュールデータ, riyosyaInf, i提供票_日付リスト, i中山間地域利用者リスト, iスケジュール内全事業所リスト, is新規吹き出し)

        Me.クライアントForm.lblサービス種類タイトル.Text = "訪問型サービス(独自／定額)"
        Me.クライアントForm.picタイトル.BackColor = Color.FromArgb(224, 230, 153)
        Me.クライアントForm.pnl時間単位.Enabled = False
        Me.クライアントForm.pnl時間単位.Visible = False
    End Sub
End Class
