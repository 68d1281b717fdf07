' Sets visibility for the 医療保険 user-info and billing sheets from the IsDebug_訪問看護_医療保険 setting.
' Every other sheet number keeps the caller's value.
Option Explicit On
Imports FirstCareV5
Imports FCLib

Friend Module mWelnolio_タブ表示権限設定
    Public Sub Welnolio_タブ表示権限設定(ByVal minor As en.タブシート_番号, ByRef is表示権限あり As Boolean)

        Select Case minor

            ' Both sheets share the same setting, so they are shown or hidden together.
            Case en.タブシート_番号.利用者情報_医療保険
                is表示権限あり = mWelnolio_PropIni.IsDebug_訪問看護_医療保険

            Case en.タブシート_番号.請求_医療保険請求
                is表示権限あり = mWelnolio_PropIni.IsDebug_訪問看護_医療保険

        End Select
    End Sub
End Module
