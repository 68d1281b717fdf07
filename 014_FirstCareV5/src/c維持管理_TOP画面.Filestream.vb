' The download of the database (Filestream) migration setup that c維持管理_TOP画面's migrate button runs, kept from c維持管理_TOP画面.2.vb when that file (an older copy of the screen: its constructor, Init and InitConnect name a form with buttons this form no longer has) was left out of the build.
Imports System.Net.Http

Partial Public Class c維持管理_TOP画面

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
