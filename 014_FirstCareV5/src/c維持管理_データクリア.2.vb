Option Strict Off
Option Explicit On

Imports FCLib
Imports FCLib.fc

Partial Public Class c維持管理_データクリア

	Private Async Function データクリア() As Task

		'パスワードOKか？
		If Not Me.Isログイン可能(LoginUserId, クライアントForm.PasswordTextBox.Text) Then Exit Function

		If MsgBox("データの初期化を実行します。この操作は元に戻せません。", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Function

		クライアントForm.PanelUser.Enabled = False
		クライアントForm.btnキャンセル.Enabled = False
		クライアントForm.btn初期化.Enabled = False

		'このままバックアップ処理に入る
		Dim backupsuccess As Boolean = Await BackUpDataAsync().ConfigureAwait(True)
		If Not backupsuccess Then
			クライアントForm.PanelUser.Enabled = True
			クライアントForm.btnキャンセル.Enabled = True
			クライアントForm.btn初期化.Enabled = True
			Exit Function
		End If
		MsgBox("バックアップが完了しました。")

		クライアントForm.lblMsg.Text = "削除中"
		If Not Await DeleteDataAsync().ConfigureAwait(True) Then
			Exit Function
		End If

		'FUSREID ログインID再設定
		'fc.PATIDはログインIDを入っていないので、System.Windows.Forms.Application.StartupPathは入ってる
		Dim sWork As String = fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成(fc.aシステム関係.実行時のEXE名())
		If (0 < InStr(sWork, " ")) Then sWork = """" & sWork & """"
		sWork = sWork & " -u" & LoginUserId

		fc.aシステム関係.プログラムの起動(sWork, False, AppWinStyle.NormalFocus)

		fc.aシステム関係.強制終了()

	End Function

	''' <summary>
	''' データをすべてバックアップする
	''' </summary>
	''' <returns></returns>
	Private Async Function BackUpDataAsync() As Task(Of Boolean)
		With Me.クライアントForm
			Dim バックアップ成功 As Boolean = False

			.Text = "バックアップ中です..."
			.lblMsg.Text = "バックアップ中です..."
			.lblMsg.Refresh()
			Call _DoEvents()

			'Filestreamに移行済みの場合は、新システムのバックアップを実行
			If mAdo.DatabaseIsMigratedToFilestream Then
				Try
					Dim backupClient = BackupHelper.CreateBackupClient()
					If Not Await BackupHelper.RequestBackupAsync(backupClient, "クリア前", False).ConfigureAwait(True) Then
						.lblMsg.Text = ""
						Return False
					End If
				Catch ex As Exception
					PropLog.WriteTextLog("バックアップ処理でエラーが発生しました。" & vbCrLf & ex.ToString)
					MsgBox("バックアップに失敗しました。" & vbCrLf & vbCrLf & ex.Message)
					.lblMsg.Text = ""
					Return False
				End Try
			Else
				'旧バックアップ処理 バックアップ失敗時にダイアログ表示あり
				Dim backupFacade = New FcBackup.BackupRestoreFacade()
				If Not backupFacade.ExecuteLegacyBackupForced() Then
					.lblMsg.Text = ""
					Return False
				End If
			End If

			バックアップ成功 = True
			Return True

		End With
	End Function

End Class
