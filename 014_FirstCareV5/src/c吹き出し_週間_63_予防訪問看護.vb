' Written from its caller (the weekly schedule of c予定管理_スケジュール画面) and its sibling c吹き出し_週間_13_訪問看護: the monthly balloon shown for one weekday.

''' <summary>
''' The weekly form of c吹き出し_月間_63_予防訪問看護: the same balloon without the days of the provision sheet; the schedule
''' keeps the weekday it is for (_週間データ用_曜日).
''' </summary>
Public Class c吹き出し_週間_63_予防訪問看護
    Inherits c吹き出し_月間_63_予防訪問看護

    Public Sub New(ByVal i曜日 As String,
                   ByRef iスケジュールデータ As c月間スケジュール63_予防訪問看護,
                   ByRef riyosyaInf As c請求_利用者情報,
                   ByVal i中山間地域事業所リスト As List(Of String),
                   ByVal i中山間地域利用者リスト As List(Of String),
                   ByVal i初回加算事業所リスト As List(Of String),
                   ByVal iスケジュール内全事業所リスト As List(Of String),
                   Optional ByVal i医療_請求_利用者情報 As c医療_請求_利用者情報 = Nothing,
                   Optional ByVal i月間スケジュール_リスト As List(Of c月間DB_データ) = Nothing)
        MyBase.New(iスケジュールデータ, riyosyaInf, Nothing, i中山間地域事業所リスト, i中山間地域利用者リスト, i初回加算事業所リスト, iスケジュール内全事業所リスト, i医療_請求_利用者情報, Nothing, i月間スケジュール_リスト)
        iスケジュールデータ._週間データ用_曜日 = i曜日
        データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間
    End Sub
End Class
