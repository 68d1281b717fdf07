' Written from its caller (the weekly schedule of c予定管理_スケジュール画面) and the weekly balloons beside it (c吹き出し_週間_73_小規模多機能): the monthly balloon shown for one weekday.

''' <summary>
''' The weekly form of c吹き出し_月間_64_予防訪問リハ: the same balloon without the days of the provision sheet; the schedule
''' keeps the weekday it is for (_週間データ用_曜日).
''' </summary>
Public Class c吹き出し_週間_64_予防訪問リハ
    Inherits c吹き出し_月間_64_予防訪問リハ

    Public Sub New(ByVal i曜日 As String,
                   ByRef iスケジュールデータ As c月間スケジュール64_予防訪問リハ,
                   ByRef riyosyaInf As c請求_利用者情報,
                   ByVal i中山間地域事業所リスト As List(Of String),
                   ByVal i中山間地域利用者リスト As List(Of String),
                   ByVal iスケジュール内全事業所リスト As List(Of String),
                   Optional ByVal i週間スケジュール_リスト As List(Of c週間DB_データ) = Nothing)
        MyBase.New(iスケジュールデータ, riyosyaInf, Nothing, i中山間地域事業所リスト, i中山間地域利用者リスト, iスケジュール内全事業所リスト, Nothing, i週間スケジュール_リスト)
        iスケジュールデータ._週間データ用_曜日 = i曜日
        データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間
    End Sub
End Class
