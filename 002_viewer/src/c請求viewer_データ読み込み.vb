''' <summary>Choosing the billing CSV files to load: files added one by one or every CSV under a folder.</summary>
Public Class c請求viewer_データ読み込み

    Private ReadOnly クライアントForm As New Form
    Private ReadOnly lstファイル As New ListBox With {.Location = New Point(12, 12), .Size = New Size(460, 220), .HorizontalScrollbar = True}
    Private ReadOnly btnファイル追加 As New Button With {.Text = "ファイル追加", .Location = New Point(12, 240), .Size = New Size(100, 28)}
    Private ReadOnly btnフォルダ追加 As New Button With {.Text = "フォルダ追加", .Location = New Point(118, 240), .Size = New Size(100, 28)}
    Private ReadOnly btnOK As New Button With {.Text = "読み込み", .Location = New Point(286, 240), .Size = New Size(90, 28)}
    Private ReadOnly btnキャンセル As New Button With {.Text = "キャンセル", .Location = New Point(382, 240), .Size = New Size(90, 28), .DialogResult = DialogResult.Cancel}

    Public IsOk As Boolean = False
    Public ReadOnly List_CSVファイルリスト As New List(Of String)

    Public Sub New()
        With クライアントForm
            .Text = "データ読み込み"
            .ClientSize = New Size(484, 280)
            .FormBorderStyle = FormBorderStyle.FixedDialog
            .StartPosition = FormStartPosition.CenterParent
            .Controls.AddRange(New Control() {lstファイル, btnファイル追加, btnフォルダ追加, btnOK, btnキャンセル})
            .CancelButton = btnキャンセル
        End With
        AddHandler btnファイル追加.Click, AddressOf btnファイル追加_Click
        AddHandler btnフォルダ追加.Click, AddressOf btnフォルダ追加_Click
        AddHandler btnOK.Click, AddressOf btnOK_Click
    End Sub

    Public Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    Private Sub btnファイル追加_Click(sender As Object, e As EventArgs)
        Using dlg As New OpenFileDialog With {.Filter = "CSVファイル (*.csv)|*.csv", .Multiselect = True}
            If dlg.ShowDialog(クライアントForm) = DialogResult.OK Then Addファイル(dlg.FileNames)
        End Using
    End Sub

    Private Sub btnフォルダ追加_Click(sender As Object, e As EventArgs)
        Using dlg As New FolderBrowserDialog
            If dlg.ShowDialog(クライアントForm) = DialogResult.OK Then
                Addファイル(IO.Directory.GetFiles(dlg.SelectedPath, "*.csv", IO.SearchOption.AllDirectories))
            End If
        End Using
    End Sub

    Private Sub Addファイル(ByVal files As IEnumerable(Of String))
        For Each f In files
            If Not List_CSVファイルリスト.Contains(f) Then
                List_CSVファイルリスト.Add(f)
                lstファイル.Items.Add(f)
            End If
        Next
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs)
        If List_CSVファイルリスト.Count = 0 Then
            MsgBox("読み込むcsvファイルを選んでください。")
            Exit Sub
        End If
        IsOk = True
        クライアントForm.Close()
    End Sub

End Class
