''' <summary>
''' When _Show利用者リスト is True, loading the dialog calls m利用者リスト.Show利用者リスト(True), and closing it
''' calls the same method with False.
''' </summary>
Public Class Dlg印刷_利用者情報_注意事項

    ''' <summary>
    ''' Set this before Load, since both handlers read it and only matching values pair the two
    ''' calls.
    ''' </summary>
    Public Property _Show利用者リスト As Boolean = False

    Private Sub Dlg印刷_利用者情報_注意事項_Load(sender As Object, e As EventArgs) Handles Me.Load

        If Me._Show利用者リスト = True Then
            Call m利用者リスト.Show利用者リスト(True)
        End If
    End Sub

    Private Sub Dlg印刷_利用者情報_注意事項_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Me._Show利用者リスト = True Then
            Call m利用者リスト.Show利用者リスト(False)
        End If
    End Sub
End Class
