Imports FCLib

''' <summary>
''' The program's message box: the message, an optional link (text and address, opened in the browser)
''' and the buttons of the style (OkOnly: one button captioned okText; YesNo: はい/いいえ).
''' is警告 shows the warning icon, else the information icon.
''' </summary>
Public Class MsgBox_FC
    Inherits Form

    Private ReadOnly mUrl As String

    Public Sub New(message As String, style As MsgBoxStyle, title As String, linkText As String, linkUrl As String, okText As String, is警告 As Boolean)
        mUrl = linkUrl
        Text = title
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        AutoSize = True
        AutoSizeMode = AutoSizeMode.GrowAndShrink
        Padding = New Padding(12)

        Dim icon As New PictureBox With {.Image = If(is警告, SystemIcons.Warning, SystemIcons.Information).ToBitmap(), .Size = New Size(32, 32), .Location = New Point(12, 12)}
        Dim lbl As New Label With {.Text = message, .AutoSize = True, .MaximumSize = New Size(560, 0), .Location = New Point(56, 12)}
        Controls.Add(icon)
        Controls.Add(lbl)
        Dim top As Integer = Math.Max(44, lbl.Top + lbl.PreferredHeight) + 12

        If "" <> linkText Then
            Dim link As New LinkLabel With {.Text = linkText, .AutoSize = True, .Location = New Point(56, top)}
            AddHandler link.LinkClicked, Sub() fc.aシステム関係.URLまたはMailで開く(mUrl)
            Controls.Add(link)
            top += 28
        End If

        Dim buttons As New FlowLayoutPanel With {.FlowDirection = FlowDirection.RightToLeft, .AutoSize = True, .Location = New Point(56, top)}
        If (style And MsgBoxStyle.YesNo) = MsgBoxStyle.YesNo Then
            Dim no As New Button With {.Text = "いいえ", .DialogResult = DialogResult.No}
            Dim yes As New Button With {.Text = "はい", .DialogResult = DialogResult.Yes}
            buttons.Controls.Add(no)
            buttons.Controls.Add(yes)
            AcceptButton = yes
            CancelButton = no
        Else
            Dim ok As New Button With {.Text = If("" = okText, "OK", okText), .DialogResult = DialogResult.OK}
            buttons.Controls.Add(ok)
            AcceptButton = ok
            CancelButton = ok
        End If
        Controls.Add(buttons)
    End Sub

End Class
