' Community-based variant that only passes a c月間スケジュール28 schedule to the inherited constructor,
' which then takes the non-27 paths.
Option Explicit On

Imports FirstCareV5
Public Class c吹き出し_月間_28_地域密着型特定施設短期
    Inherits c吹き出し_月間_27_特定施設短期
    Public Sub New(ByRef iスケジュールデータ As c月間スケジュール28_地域密着特定施設短期, _
                       ByRef riyosyaInf As c請求_利用者情報, _
                       ByRef i提供票_日付リスト() As Boolean)
        MyBase.New(iスケジュールデータ, riyosyaInf, i提供票_日付リスト)
    End Sub
End Class
