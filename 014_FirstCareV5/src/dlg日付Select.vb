' Written from its caller (c提供サービス計画書_訪問看護計画書's conversion of the older plans): it shows a date that does not parse and its text, and asks for the date.
''' <summary>
''' Asks for the date of one problem/solution entry of an older visiting-nursing plan whose date text
''' could not be read. The entry's date text and content are shown; OK hands back the date chosen in
''' myDNew_日付 (Cancel leaves it to the caller to ask again).
''' </summary>
Public Class dlg日付Select

    ''' <summary>Shows the date text that could not be read and the entry's content.</summary>
    Public Sub m_Set日付等(ByVal i日付文字列 As String, ByVal i内容 As String)
        txt元の日付.Text = i日付文字列
        txt内容.Text = i内容
        myDNew_日付._My日付 = Date.Today
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If FCLib.mAdo.isNullDate(myDNew_日付._My日付) Then
            MsgBox("日付を入力してください。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
