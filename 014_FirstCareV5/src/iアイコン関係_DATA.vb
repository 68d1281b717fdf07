' Picks the small application icon for the current mode, checking 居住 first, then サービス提供, and
' otherwise the support edition.
Option Strict Off
Option Explicit On

Imports FCLib

Public Structure iアイコン関係_DATA

    Public mI As Integer

    Public Function Getアイコン() As Icon

        If (fc.Is居住モード) Then
            Return My.Resources.小icon_高齢者住宅版
        Else
            If (fc.Isサービス提供モード) Then
                Return My.Resources.小icon_提供版
            Else
                Return My.Resources.小icon_支援版
            End If
        End If

    End Function
End Structure
