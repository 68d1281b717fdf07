' Written from its caller (the weekly schedule of c予定管理_スケジュール画面) and the weekly balloons beside it (c吹き出し_週間_73_小規模多機能): the monthly balloon shown for one weekday.

''' <summary>
''' The weekly form of c吹き出し_月間_34_予防療養指導: the same balloon without the days of the provision sheet; the schedule
''' keeps the weekday it is for (_週間データ用_曜日).
''' </summary>
Public Class c吹き出し_週間_34_予防療養指導
    Inherits c吹き出し_月間_34_予防療養指導

    Public Sub New(ByVal i曜日 As String,
                   ByRef iスケジュールデータ As c月間スケジュール34_予防療養指導,
                   ByRef riyosyaInf As c請求_利用者情報,
                   ByVal i中山間地域事業所リスト As List(Of String),
                   ByVal i中山間地域利用者リスト As List(Of String))
        MyBase.New(iスケジュールデータ, riyosyaInf, Nothing, i中山間地域事業所リスト, i中山間地域利用者リスト)
        iスケジュールデータ._週間データ用_曜日 = i曜日
        データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間
    End Sub
End Class
