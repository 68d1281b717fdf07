Option Strict Off
Option Explicit On

Imports FCLib
Imports FCLib.fc

Imports System.Net.Http

Partial Public Class c維持管理_TOP画面
	Inherits c画面_基本

	Public Sub New(ByVal frm As Form)
		MyBase.New(frm)
	End Sub

	''' <summary>
	''' 初期化
	''' </summary>
	Public Overrides Sub Init()
		MyBase.Init()


#If LANG <> "JP" Then
		'日本版以外はデータ移行関連機能は隠す
		クライアントForm.btnSQLServerバージョンアップ.Visible = False
#End If
		クライアントForm.btnSQLServer_FilestreamSETUP.Visible = True

#If LANG = "EN" Then
		'データダウンロードも隠す
		クライアントForm.btn顧客データファイルの出力.Visible = False
#End If

		'管理者しか操作できないボタン一覧
		Me.CheckManagers.Add(クライアントForm.btn全データ出力)
		Me.CheckManagers.Add(クライアントForm.btnSQLServerバージョンアップ)
		Me.CheckManagers.Add(クライアントForm.btnセットアップ)
		Me.CheckManagers.Add(クライアントForm.btn初期化)

		Me.CheckManagers.Add(クライアントForm.btnSQLServer_FilestreamSETUP)

	End Sub

	''' <summary>
	''' SQLSERVER管理-->SQLserverの移行モジュールを起動
	''' </summary>
	Public Async Sub InitConnect()

		'ローカル（親機）のみ
		If PropIni.MSEE_ServerIsLocal = False Then
			MsgBox("この端末での操作は不要です。サーバー機（親機）で実行してください。")
			Exit Sub
		End If

		'Firstcare V6 からのバージョンアップは、Windows8.1/10の64bit環境のみサポート
		If System.Environment.OSVersion.Version < New Version(6, 2) OrElse Not System.Environment.Is64BitOperatingSystem Then
			Dim sb As New Text.StringBuilder
			sb.AppendLine("WindowsOSが移行に適していません。")
			sb.AppendLine("64ビットのWindows10またはWindows8.1をご用意ください。")
			sb.AppendLine("稼働環境の詳細はユーザーサポートページでも公開しております。")
			MsgBox(sb.ToString)
			Exit Sub
		End If


		'DB更新
		Dim sb_ As New System.Text.StringBuilder
		sb_.AppendLine("データベース（SQLServer）を更新してよろしいですか？")
		sb_.AppendLine()
		sb_.AppendLine("「はい」でセットアップファイルのダウンロードを開始します。")
		Dim ans As MsgBoxResult = MsgBox(sb_.ToString(), MsgBoxStyle.YesNo)
		If ans <> MsgBoxResult.Yes Then Exit Sub

		'ダウンロード
		Application.UseWaitCursor = True
		クライアントForm.Enabled = False
		Dim localpath As String = IO.Path.Combine(IO.Path.GetTempPath(), "setup.exe")
		Try
			IO.File.Delete(localpath)
			Await DownloadFilestreamSetupAsync(localpath).ConfigureAwait(True)
		Catch ex As Exception
			MsgBox(String.Format("ダウンロードに失敗しました（{0}）", ex.Message))
			Exit Sub
		Finally
			クライアントForm.Enabled = True
			Application.UseWaitCursor = False
		End Try
		If Not IO.File.Exists(localpath) Then Exit Sub

		'起動
		Dim sb2 As New System.Text.StringBuilder
		sb2.AppendLine("セットアップファイルをダウンロードしました。")
		sb2.AppendLine("セットアップを実行します。")
		sb2.AppendLine()
		sb2.AppendLine("完了画面で「プログラムの起動」をONにしたまま「完了」ボタンをクリックしてください。")
		MsgBox(sb2.ToString())
		Process.Start(localpath)
	End Sub

	Private Async Function DownloadFilestreamSetupAsync(ByVal savePath As String) As Task

		Using req As New HttpRequestMessage(HttpMethod.Get, New Uri(My.MySettings.Default.FilestreamMigrationUrl))

			Using response As HttpResponseMessage = Await mNet.HttpClient.SendAsync(req, HttpCompletionOption.ResponseHeadersRead).ConfigureAwait(False)
				If Not response.StatusCode = Net.HttpStatusCode.OK Then
					MsgBox(String.Format("ダウンロードに失敗しました（{0}）", response.StatusCode))
					Exit Function
				End If


				Using content As HttpContent = response.Content

					Using rs As IO.Stream = Await content.ReadAsStreamAsync().ConfigureAwait(False)
						Using fs As New IO.FileStream(savePath, IO.FileMode.Create, IO.FileAccess.Write, IO.FileShare.None)
							Await rs.CopyToAsync(fs).ConfigureAwait(False)
						End Using
					End Using
				End Using

			End Using
		End Using

	End Function

End Class
