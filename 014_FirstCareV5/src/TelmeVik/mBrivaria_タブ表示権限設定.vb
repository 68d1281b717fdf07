' Clears the ByRef visibility flag only for 日常業務_リスク改善管理; other sheet numbers keep the caller's
' value.
Option Explicit On
Imports FirstCareV5
Imports FCLib

Friend Module mBrivaria_タブ表示権限設定
    Public Sub Brivaria_タブ表示権限設定(ByVal minor As en.タブシート_番号, ByRef is表示権限あり As Boolean)

        Select Case minor
            Case en.タブシート_番号.日常業務_リスク改善管理
                is表示権限あり = False
        End Select
    End Sub
End Module
