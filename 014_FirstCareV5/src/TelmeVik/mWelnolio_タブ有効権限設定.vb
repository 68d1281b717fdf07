' Leaves the ByRef enable flag unchanged for every sheet number, because the Select has no cases.
Option Explicit On
Imports FirstCareV5
Imports FCLib

Friend Module mWelnolio_タブ有効権限設定
    Public Sub Welnolio_タブ有効権限設定(ByVal minor As en.タブシート_番号, ByRef is有効権限あり As Boolean)

        Select Case minor

        End Select
    End Sub
End Module
