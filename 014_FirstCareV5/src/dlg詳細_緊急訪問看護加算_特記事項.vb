''' <summary>
''' A modal dialog that edits the two public fields: the caller sets them before showing it, Load
''' copies them into the controls, and OK validates both inputs, writes them back and returns OK,
''' while Cancel returns without assigning them.
''' </summary>
Public Class dlg詳細_緊急訪問看護加算_特記事項
    Public d特記事項８_同一緊急_直近の訪問日 As Date
    Public d特記事項８_同一緊急_所在地及び名称 As String

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        ' Both checks run before any field is written, so a failed check keeps the caller's values
        ' and the dialog open.
        If FCLib.mAdo.isNullDate(date直近の訪問日._My日付) Then
            MsgBox("「基本療養費を算定した年月日」を" & vbCrLf & "入力してください。")
            Exit Sub
        End If
        If String.IsNullOrEmpty(txt所在地及び名称.Text) Then
            MsgBox("「所在地及び名称」を入力してください。")
            Exit Sub
        End If
        Me.d特記事項８_同一緊急_直近の訪問日 = date直近の訪問日._My日付
        Me.d特記事項８_同一緊急_所在地及び名称 = txt所在地及び名称.Text
        'フォームを閉じる
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlg詳細_緊急時訪問加算_特記事項_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The fields must be assigned before the form loads, or the controls start from their
        ' defaults.
        date直近の訪問日._My日付 = Me.d特記事項８_同一緊急_直近の訪問日
        txt所在地及び名称.Text = Me.d特記事項８_同一緊急_所在地及び名称
    End Sub
End Class
