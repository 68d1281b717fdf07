' Extends the inherited page-switch button list with one more button, btn通所リハビリ計画書.
Imports System.Windows.Forms

Public Class My提供サービス計画書ページ切り替えボタン_通所リハビリ
    Inherits Abstract提供サービス計画書ページ切り替えボタン

    Protected Overrides Sub AddButtonList()
        MyBase.AddButtonList()
        ' Added after the base call, so it comes after the inherited buttons.
        MyBase.ButtonList.Add(btn通所リハビリ計画書)
    End Sub
End Class
