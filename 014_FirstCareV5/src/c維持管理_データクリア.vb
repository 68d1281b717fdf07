' The controller part of c維持管理_データクリア (the trial-data clearing the maintenance TOP screen opens) around its form f維持管理_データクリア, written from the other part (c維持管理_データクリア.2.vb: データクリア, BackUpDataAsync) and its caller c維持管理_TOP画面: the password is checked as the login checks it (mログイン.Checkログイン), and the tables are cleared as the switch to the free edition clears them (FcBackup's BackupClient.TruncateTablesWithProgressDialog), keeping the licence fields of K_管理情報.

Partial Public Class c維持管理_データクリア

    Private WithEvents クライアントForm As f維持管理_データクリア

    Public Sub New()
        クライアントForm = New f維持管理_データクリア
        クライアントForm.lblMsg.Text = ""
        AddHandler クライアントForm.btn初期化.Click, AddressOf クライアントForm_btn初期化Click
        AddHandler クライアントForm.btnキャンセル.Click, AddressOf クライアントForm_btnキャンセルClick
        AddHandler クライアントForm.chkパスワード表示.CheckedChanged, AddressOf クライアントForm_chkパスワード表示CheckedChanged
    End Sub

    ''' <summary>Shows the form as a dialog over the owner; it is disposed when closed.</summary>
    Public Sub Show(ByVal owner As IWin32Window)
        Try
            クライアントForm.ShowDialog(owner)
        Finally
            クライアントForm.Dispose()
        End Try
    End Sub

    Private Async Sub クライアントForm_btn初期化Click(ByVal sender As Object, ByVal e As EventArgs)
        Await データクリア()
    End Sub

    Private Sub クライアントForm_btnキャンセルClick(ByVal sender As Object, ByVal e As EventArgs)
        クライアントForm.Close()
    End Sub

    Private Sub クライアントForm_chkパスワード表示CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        With クライアントForm
            .PasswordTextBox.PasswordChar = If(.chkパスワード表示.Checked, ControlChars.NullChar, "*"c)
        End With
    End Sub

    ''' <summary>True when the user may log in with the password, as the login checks it; otherwise the reason is shown.</summary>
    Private Function Isログイン可能(ByVal i職員コード As String, ByVal iパスワード As String) As Boolean
        Dim user As cデータ_ログイン = Nothing
        Dim msg As String = mログイン.Checkログイン(i職員コード, iパスワード, user)
        If "" = msg Then Return True
        MsgBox(msg, MsgBoxStyle.Exclamation)
        Return False
    End Function

    ''' <summary>
    ''' Clears every table of the database with FcBackup's progress dialog, keeping the licence
    ''' fields of K_管理情報 (so the trial period is not started again); False when it failed (the
    ''' reason is logged and shown).
    ''' </summary>
    Private Function DeleteDataAsync() As Task(Of Boolean)
        Try
            Dim backupClient As FcBackup.BackupClient = BackupHelper.CreateBackupClient()
            If backupClient.TruncateTablesWithProgressDialog(PropIni.MSEE_DbName, True) Then Return Task.FromResult(True)
            MsgBox("データのクリアに失敗しました。")
        Catch ex As Exception
            PropLog.WriteTextLog("データクリア処理でエラーが発生しました。" & vbCrLf & ex.ToString)
            MsgBox("データのクリアに失敗しました。" & vbCrLf & vbCrLf & ex.Message)
        End Try
        クライアントForm.lblMsg.Text = ""
        Return Task.FromResult(False)
    End Function

End Class
