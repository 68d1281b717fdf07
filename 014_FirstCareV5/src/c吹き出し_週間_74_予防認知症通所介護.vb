' Written from its caller (the weekly schedule of c予定管理_スケジュール画面) and the weekly balloons beside it (c吹き出し_週間_73_小規模多機能): the monthly balloon shown for one weekday.

''' <summary>
''' The weekly form of c吹き出し_月間_74_予防認知症通所介護: the same balloon without the days of the provision sheet; the schedule
''' keeps the weekday it is for (_週間データ用_曜日).
''' </summary>
Public Class c吹き出し_週間_74_予防認知症通所介護
    Inherits c吹き出し_月間_74_予防認知症通所介護

    Public Sub New(ByVal i曜日 As String,
                   ByRef iスケジュールデータ As c月間スケジュール74_予防認知症通所介護,
                   ByRef riyosyaInf As c請求_利用者情報,
                   ByVal is新規スケジュール As Boolean)
        MyBase.New(iスケジュールデータ, riyosyaInf, Nothing, is新規スケジュール)
        iスケジュールデータ._週間データ用_曜日 = i曜日
        データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間
    End Sub
End Class
