' Shared helpers for a desktop client: SQL fragment builders for common bracketed column names,
' HTTP file transfer with Basic authentication, and a self-update path that moves the program
' archive through the database. The uploading client marks K_管理情報 as in progress and refills an
' upload table, either with one binary row or with many hex-text rows ordered by Seq番号. It then
' stamps completion using the server's clock and a version number. A client with an older version
' rebuilds the archive from that table, extracts it into a download folder with yz2.exe, and hands
' control to fcUpdater.exe. The module-level fields carry file names and paths between these
' steps.
Option Strict Off
Option Explicit On

Imports System.Windows
Imports System.Drawing.Printing
Imports FCLib

''' <summary>
''' Constants hold bracketed column names so they can be pasted directly into SQL text.
''' </summary>
Module mTBL
	Public Const 更新キー As String = "[更新キー]"
	Public Const FK_利用者 As String = "[FK_利用者]"
	Public Const PK_利用者 As String = "[PK_利用者]"
	
	''' <summary>
	''' The constant's name differs from the column it names, which is [FK_サービス事業所].
	''' </summary>
	Public Const FK_事業所 As String = "[FK_サービス事業所]"
	Public Const 対象年月 As String = "[対象年月]"
	Public Const サービス種類 As String = "[対象_サービス種類]"

	''' <summary>
	''' Both bounds are quoted as strings. For example, (10, 20) gives "([対象年月] Between '10' And
	''' '20')".
	''' </summary>
	Public Function 対象年月Between(fromYM_int As Integer, toYM_int As Integer) As String
		Return String.Format("({0} Between '{1}' And '{2}')", 対象年月, fromYM_int, toYM_int)
	End Function

	Public Function サービス開始日時Between(fromYMD_date As DateTime, toYMD_date As DateTime) As String
		Dim toYMD As DateTime = toYMD_date
		' A null end date is replaced by the value 月末_最終時間 derives from the start date, so callers
		' may pass a null date for an open range.
		If True = mAdo.isNullDate(toYMD) Then toYMD = fc.d日付関係.月末_最終時間(fromYMD_date)

		' The start is formatted without a time and the end with hours and minutes, so the range
		' covers the whole start day up to the end minute.
		Return String.Format("([サービス開始日時] Between '{0}' And '{1}')",
			 fc.d日付関係.西暦YMD(fromYMD_date), fc.d日付関係.西暦YMDHM(toYMD))
	End Function

	Public Function サービス種類SubString(iサービス種類 As Integer, Optional isEqual As Boolean = True) As String
		Dim s As String = "Substring([対象_サービス種類], 1, 2)"
		' With 0 the bare expression is returned, for callers to use in their own comparisons.
		If (0 = iサービス種類) Then
			Return s
		Else
			' IIf returns Object, hence CStr. For example, (11, False) gives
			' "Substring([対象_サービス種類], 1, 2) <> '11'".
			Return s & CStr(IIf(isEqual, " = ", " <> ")) & "'" & iサービス種類 & "'"
		End If
	End Function


End Module

Module mダウンロード_アップロード
	''' <summary>
	''' The URL and file name are concatenated without a separator, so iUrl must end with one. The
	''' result is False after a message box on any failure.
	''' </summary>
	Public Function DownloadFile(iUrl As String, _
								ByVal iWeb上の入力ファイル名 As String, _
								ByVal iBasic認証用のログインID As String, _
								ByVal iBasic認証用のパスワード As String, _
								ByVal iディスク上の出力ファイル名 As String) As Boolean
		Dim b As Boolean = False
		Try
			' The arguments show the progress UI, set a 120000 ms (two minute) timeout, allow
			' overwriting the output file, and make a user cancel throw.
			My.Computer.Network.DownloadFile(iUrl + iWeb上の入力ファイル名, iディスク上の出力ファイル名,
											iBasic認証用のログインID, iBasic認証用のパスワード,
											True, 120000, True, FileIO.UICancelOption.ThrowException)

			b = True
		Catch ex As System.OperationCanceledException
			MsgBox("ユーザによってキャンセルされました")
			Return False
		Catch ex As Exception
			MsgBox("ダウンロードに失敗しました - " + ex.Message)
			Return False
		End Try
		Return b
	End Function

	Public Function UploadFile(iUrl As String, _
				ByVal iWeb上の出力ファイル名 As String, _
				ByVal iBasic認証用のログインID As String, _
				ByVal iBasic認証用のパスワード As String, _
				ByVal iディスク上の入力ファイル名 As String) As Boolean
		Dim ret As Boolean = False
		Try
			' Same timeout and cancel behaviour as DownloadFile. The source is the local file and
			' the target is the joined URL.
			My.Computer.Network.UploadFile(iディスク上の入力ファイル名, iUrl + iWeb上の出力ファイル名,
				iBasic認証用のログインID, iBasic認証用のパスワード, True, 120000, FileIO.UICancelOption.ThrowException)

			ret = True
		Catch ex As System.OperationCanceledException
			MsgBox("ユーザによってキャンセルされました")
			Return False
		Catch ex As Exception
			MsgBox("アップロードに失敗しました - " + ex.Message)
			Return False
		End Try
		Return ret
	End Function

End Module


Module mローカルのEXE自動アップデート
	Public 最新のFC圧縮EXE_パス As String
	Public UploadProgramFileName As String
	Private Const CompressExt As String = ".yz2a6"

    ''' <summary>
    ''' Searches the running exe's folder for *.ex_ files. It throws only when more than two are
    ''' found; otherwise it returns the last non-empty path, or an empty string if there is none.
    ''' </summary>
    Public Function f_EX_ファイル名の取得() As String
        Dim ret As String = String.Empty
        Dim dir As String = fc.aシステム関係.実行時のEXEパス()
        Dim list As String() = fc.fファイル関係.ファイル名の全取得(dir, "*.ex_")

        If 2 < list.Length Then
            Throw New Exception("ex_ファイルが複数存在します。ex_ファイルがフォルダの中に1つだけ存在するときに、更新プログラムを適用できます。")
        End If

        For Each filePath As String In list
            ' Empty entries are skipped so they cannot overwrite a found path.
            If "" = filePath Then Continue For
            ret = filePath
        Next
        Return ret
    End Function

	''' <summary>
	''' Decides from the flag in K_管理情報 whether this client should upload. 最新のEXEをサーバーにアップロード sets
	''' the flag to 更新中 and then to 完.
	''' </summary>
	Public Function Is最新のEXEをサーバーにアップロード必要() As Boolean
		If True = fc_.Isスタンダードタイプ Then Return False
		Dim cAdo As cAdo
		Dim サーバーに保存されているアップロード日付 As DateTime = Nothing

		cAdo = fc.AdoObj_Seq
		cAdo.GetRs(String.Format("Select * From [{0}]", "K_管理情報", "プログラムアップロード日付"))
		If False = cAdo.EOF Then サーバーに保存されているアップロード日付 = cAdo.GetDate("プログラムアップロード日付")

		' An empty flag means no upload has ever been recorded. A note is written to firstCare.ini
		' and an upload is requested.
		If ("" = cAdo.GetString("プログラム更新中フラグ")) Then
            PropIni.SetString("Program", "アップロード確認", "最初の更新 " & fc.d日付関係.当日(False), "firstCare.ini")
            Return True
        End If
		' Any value other than 完, such as the 更新中 set during an upload, means an upload is
		' underway, so this client skips.
		If ("完" <> cAdo.GetString("プログラム更新中フラグ")) Then
            PropIni.SetString("Program", "アップロード確認", "更新中のためスキップ (" & cAdo.GetString("プログラム更新中フラグ") & ") " & fc.d日付関係.当日(False), "firstCare.ini")
            Return False
        End If
		cAdo = Nothing
		Return True
	End Function

	'ローカルサーバーに新しいEXEをアップロードする
	Public Function 最新のEXEをサーバーにアップロード(formx As System.Windows.Forms.Form,
												lblMsg As System.Windows.Forms.Label,
												pBar As System.Windows.Forms.ProgressBar) As Boolean
        formx.Text = "ローカルサーバー(" & PropRes.SQL_ServerName & ")に最新プログラムをアップロード中..."
        Dim cAdo As cAdo
		' UploadProgramFileName must already hold the file name. It is joined to the exe folder.
		Dim UploadProgramFilePath As String = fc.aシステム関係.実行時のEXEパス() & "\" & UploadProgramFileName

		If False = fc.fファイル関係.Isファイルが存在(UploadProgramFilePath) Then
			MsgBox("ファイルが存在しません。- " & UploadProgramFilePath)
			Return False
		End If

		Dim bIsMigratedToFilestream As Boolean = mAdo.DatabaseIsMigratedToFilestream()
		Dim bRet As Boolean = False

		' The lock taken here is always released in Finally: UnLockDB on success, CancelLockDB on
		' failure.
		cAdo = LockDB()
		Try
			Dim サーバーの日付 As DateTime
			' The flag is set before the upload table is cleared, so other clients see an upload
			' in progress and skip.
			cAdo.GetRs_Update("K_管理情報", "[更新キー] Is Not Null")
			cAdo.SetString("プログラム更新中フラグ", "更新中")
			cAdo.Update()

			Dim aBytes() As Byte

			If (bIsMigratedToFilestream) Then
				' Truncating leaves exactly one row after the Append below, which is the row the
				' download side reads.
				cAdo.ExecCmd(String.Format("TRUNCATE TABLE [{0}]", "K_アップロード_FS"), False)

				With pBar
					.Maximum = 100
					' This path has no chunk-level progress, so the bar jumps through fixed steps
					' of 30, 60 and 100 out of 100.
					.Value = CInt(.Maximum * 0.3)
					.Refresh()
				End With
				lblMsg.Text = "ファイルを読み込んでいます..."
				lblMsg.Refresh()
				fc._DoEvents()


				aBytes = System.IO.File.ReadAllBytes(UploadProgramFilePath)

				With pBar
					.Value = CInt(.Maximum * 0.6)
					.Refresh()
				End With
				lblMsg.Text = "アップロードしています..."
				lblMsg.Refresh()
				fc._DoEvents()

				With cAdo
					.GetRs_Update("K_アップロード_FS", "[更新キー] Is Not Null")
					.Append()
					.SetString("更新キー", System.Guid.NewGuid.ToString)
					.SetBytes("データ情報", aBytes)
					.Update()
				End With

				With pBar
					.Value = .Maximum
					.Refresh()
				End With
				lblMsg.Text = "全体の " & Format(Fix(pBar.Maximum / 1024), "#,###,##0") & "K バイト中、" & Format(Fix(pBar.Value / 1024), "#,###,##0") & "K バイトが完了しました"
				lblMsg.Refresh()
				fc._DoEvents()
            Else
                ' Old chunks are removed so that Seq番号 restarts at 0 and the download's row count
                ' matches this file only.
                cAdo.ExecCmd(String.Format("TRUNCATE TABLE [{0}]", "K_アップロード"), False)
                cAdo.GetRs_Update("K_アップロード", "[更新キー] Is Not Null")

                Const cUnit As Integer = 2 * 1024 'たぶん2K以下でないとエラー

                Dim li_s As Integer = 0
                Dim li_len_max As Integer = CInt(fc.fファイル関係.ファイルのサイズを取得(UploadProgramFilePath))

                With pBar
                    .Maximum = li_len_max
                    .Value = 0
                    .Refresh()
                End With

                Using sw As System.IO.BinaryReader = New System.IO.BinaryReader(System.IO.File.Open(UploadProgramFilePath, System.IO.FileMode.Open, System.IO.FileAccess.Read), System.Text.Encoding.ASCII)
                    ' Each pass of the outer loop reads one chunk of up to cUnit bytes and stores
                    ' it as one or more rows.
                    Do While (sw.PeekChar() <> -1)

                        aBytes = New Byte(cUnit - 1) {}
                        ' li_len is the index of the last byte filled; -1 means nothing was read.
                        Dim li_len As Integer = -1

                        Do While (sw.PeekChar() <> -1)
                            li_len += 1
                            aBytes(li_len) = sw.ReadByte
                            If li_len = (aBytes.Length - 1) Then
                                Exit Do
                            End If
                        Loop

                        If li_len >= 0 Then
                            ' The last chunk is trimmed to its real length. For example, a
                            ' 5000-byte file gives chunks of 2048, 2048 and 904 bytes with Seq番号
                            ' 0, 1 and 2.
                            ReDim Preserve aBytes(li_len)
                            ' A chunk of at most 2048 bytes becomes at most 4096 hex characters,
                            ' so it yields a single string.
                            Dim a_cData As List(Of String) = ConvertByte2String(aBytes)

                            For Each cData As String In a_cData
                                cAdo.Append()
                                cAdo.SetString("更新キー", System.Guid.NewGuid.ToString)
                                ' Seq番号 runs across all chunks, and the download orders rows by it
                                ' to rebuild the file.
                                cAdo.SetInt("Seq番号", li_s)
                                li_s += 1
                                cAdo.SetString("データ情報", cData)
                                cAdo.Update()
                            Next
                        End If

                        With pBar
                            .Value += aBytes.Length
                            .Refresh()
                        End With

                        lblMsg.Text = "全体の " & Format(Math.Truncate(pBar.Maximum / 1024), "#,###,##0") & "K バイト中、" & Format(Math.Truncate(pBar.Value / 1024), "#,###,##0") & "K バイトが完了しました"
                        lblMsg.Refresh()
                        fc._DoEvents()
                    Loop
                End Using

            End If

			With cAdo
				' The server's clock is used so that every client compares against the same time
				' source.
				.GetRs("Select GetDate() as SysDate")
				サーバーの日付 = .GetDate("SysDate")

				.GetRs_Update("K_管理情報", "[更新キー] Is Not Null")
				.SetString("プログラム更新中フラグ", "完")
				.SetDate("プログラムアップロード日付", サーバーの日付)
				' Separate date and version columns are kept for the two program kinds, and
				' downloads read the column for their own kind.
				If (fc.Is施設系) Then
					.SetDate("施設系_最新プログラムアップロード日付", サーバーの日付)
					.SetString("施設系_最新バージョン番号", fc.aシステム関係.downloadフォルダ内のexe_バージョン番号())
				Else
					.SetDate("居宅版_最新プログラムアップロード日付", サーバーの日付)
					.SetString("居宅版_最新バージョン番号", fc.aシステム関係.downloadフォルダ内のexe_バージョン番号())
				End If
				.Update()

			End With

			bRet = True
		Catch ex As Exception
			PropLog.ErrCatchMsg = "プログラムアップロード中にエラーが発生しました。- " & ex.Message & vbCr & ex.StackTrace
			If True = fc._IsDebug() Then Stop
		Finally
			If True = bRet Then
				UnLockDB(cAdo, "", DateTime.MinValue)
			Else
				CancelLockDB(cAdo)
				PropLog.ExceptionLog("最新のEXEをサーバーにアップロード()：")
			End If
		End Try
		Return bRet
	End Function

	''' <summary>
	''' Converts bytes to lowercase two-digit hex. The text is split into strings of 4096
	''' characters, which is 2048 bytes each.
	''' </summary>
	Private Function ConvertByte2String(byteData() As Byte) As List(Of String)
		Dim lstData As New List(Of String)
		Dim SB As New System.Text.StringBuilder()
		For i As Integer = 0 To byteData.Length - 1
			Dim localstr As String = Convert.ToString(byteData(i), 16)
			' Convert.ToString drops the leading zero, so byte 10 gives "a", which is padded to
			' "0a"; 255 gives "ff".
			If (Len(localstr) = 1) Then
				SB.Append("0")
			End If
			SB.Append(localstr)

			If SB.Length = 4096 Then
				lstData.Add(SB.ToString)
				SB = New System.Text.StringBuilder()
			End If
		Next
		' The remaining partial string is kept, so 3000 bytes give two strings of 4096 and 1904
		' characters.
		If SB.Length > 0 Then lstData.Add(SB.ToString)

		Return lstData
	End Function

	''' <summary>
	''' Ensures the folder exists and is empty. Files in each direct subfolder are deleted before
	''' that subfolder is removed, then files at the top level are deleted.
	''' </summary>
	Public Sub 空のDownloadフォルダを作成(downloadPath As String)
		Dim lstFile As String() = Nothing
		If (fc.fファイル関係.Isフォルダが存在(downloadPath)) Then
			Dim lst As String() = fc.fファイル関係.フォルダ名の全取得(downloadPath, "*.*")
			For Each dir As String In lst
				If "" = dir Then Continue For

				lstFile = fc.fファイル関係.ファイル名の全取得(dir, "*.*")
				For Each file As String In lstFile
					If "" = file Then Continue For
					fc.fファイル関係.ファイルを削除(file)
				Next
				fc.fファイル関係.フォルダを削除(dir)
			Next

			lstFile = fc.fファイル関係.ファイル名の全取得(downloadPath, "*.*")
			For Each file As String In lstFile
				If "" = file Then Continue For
				fc.fファイル関係.ファイルを削除(file)
			Next
		Else
			' A missing folder is simply created, since there is nothing to clear.
			fc.fファイル関係.フォルダを作成(downloadPath)
		End If
	End Sub

	''' <summary>
	''' Returns True when the update is skipped or completes, and False only on failure. On success
	''' it ends by handing over to fcUpdater.exe.
	''' </summary>
	Public Function 最新のEXEをサーバーからダウンロード(formx As System.Windows.Forms.Form,
													lblMsg As System.Windows.Forms.Label,
													pBar As System.Windows.Forms.ProgressBar,
													pTextbox As System.Windows.Forms.TextBox) As Boolean
        If True = fc_.Isスタンダードタイプ Then Return True
        If True = PropRes.IsLogin_開発モード Then
            If MsgBoxResult.No = MsgBox("【ファーストケア ヘルプデスクによるログイン】" & vbCr & "最新プログラムをローカルサーバーからダウンロードしますか？", MsgBoxStyle.YesNo) Then
                Return True
            End If
        End If

        ' Holding Shift lets the user decline the update.
        If True = My.Computer.Keyboard.ShiftKeyDown Then
            If MsgBoxResult.No = MsgBox("【確認】" & vbCr & "最新プログラムをローカルサーバーからダウンロードしますか？", MsgBoxStyle.YesNo) Then
                Return True
            End If
        End If
        formx.Text = "最新のプログラムをローカルサーバー(" & PropRes.SQL_ServerName & ")からダウンロード中..."

		Dim bRet As Boolean = False
		Dim cAdo As cAdo = fc.AdoObj_Seq
		Try
			Dim 最新バージョン番号 As String
			cAdo.GetRs_SelectAll("K_管理情報", "", "")
			最新バージョン番号 = cAdo.GetString(If(fc.Is施設系, "施設系_最新バージョン番号", "居宅版_最新バージョン番号"))
			最新のFC圧縮EXE_パス = IO.Path.Combine(fc.aシステム関係.実行時のEXEパス(), PropRes.DOWNLOAD_FC_PROJECT_PREFIX) & String.Format("{0:###}", 最新バージョン番号) & ".ex_"
			Dim iバージョンが古い As Boolean
			' The download proceeds only when the server's version is numerically greater than the
			' local one.
			iバージョンが古い = (fc.aシステム関係.GetIntegerVersionNumber(最新バージョン番号) > fc.aシステム関係.GetIntegerVersionNumber(fc.aシステム関係.バージョン番号_簡易()))
			If False = iバージョンが古い Then
				Return True
			End If
            ' The change history is shown only when bit 8 of this setting is clear.
            If 0 = (PropIni_.IsMSEE_クルーさまVPN関連調査 And 8) Then
                pTextbox.Text = fc.s文字関係.DecodeChar(cAdo.GetString("バージョンアップ更新履歴"), True)
                pTextbox.Refresh()
            End If

            Dim bIsMigratedToFilestream As Boolean = mAdo.DatabaseIsMigratedToFilestream()

			'データ取得
			If (bIsMigratedToFilestream) Then
				With pBar
					.Maximum = 100
					.Value = CInt(.Maximum * 0.3)
					.Refresh()
				End With
				lblMsg.Text = "ダウンロードしています..."
				lblMsg.Refresh()
				fc._DoEvents()

				Dim aBytes() As Byte
				cAdo.GetRs_SelectAll("K_アップロード_FS", "", "")
				' No stored row means nothing to download, which counts as success.
				If cAdo.EOF Then
					Return True
				End If
				aBytes = cAdo.GetBytes("データ情報")

				With pBar
					.Value = CInt(.Maximum * 0.6)
					.Refresh()
				End With
				lblMsg.Text = "ファイルに書き込んでいます..."
				lblMsg.Refresh()
				fc._DoEvents()

				System.IO.File.WriteAllBytes(最新のFC圧縮EXE_パス, aBytes)

				With pBar
					.Value = .Maximum
					.Refresh()
				End With
                lblMsg.Text = "全体の " & Format(Fix(pBar.Maximum / 1024), "#,###,##0") & "K バイト中、" & Format(Fix(pBar.Value / 1024), "#,###,##0") & "K バイトが完了しました"
                lblMsg.Refresh()
				fc._DoEvents()
			Else
				cAdo.GetRs(String.Format("Select count(*) As Cnt From [{0}] {1}", "K_アップロード", mAdo.AdoMakeSqlWhere("", True)))
                ' The size is estimated at 2048 bytes per row, so a shorter last chunk leaves the
                ' bar slightly below its maximum.
                Dim allFileSize As Integer = cAdo.GetInt("cnt") * 2048
				If 0 = allFileSize Then
					Return True
				End If
				With pBar
					.Maximum = allFileSize
					.Value = 0
					.Refresh()
				End With

				' Rows are read in Seq番号 order so the chunks are written back in the order they
				' were uploaded.
				cAdo.GetRs_SelectAll("K_アップロード", "", "[seq番号]")
				Dim li_s As Integer = 0
				Using aWriteStream As System.IO.BinaryWriter = New System.IO.BinaryWriter(System.IO.File.Open(最新のFC圧縮EXE_パス, System.IO.FileMode.Create, System.IO.FileAccess.Write), System.Text.Encoding.ASCII)
					Do Until cAdo.EOF
						Dim aBytes() As Byte = New Byte(2048 - 1) {}
						Dim li_len As Integer = -1
						Dim strData As String = cAdo.GetString("データ情報")
						' Two hex characters make one byte, so a 4096-character row becomes 2048
						' bytes.
						ReDim aBytes(CInt(Math.Truncate((strData.Length / 2))) - 1)
						For i2 As Integer = 0 To strData.Length - 1 Step 2
							li_len += 1
							' Mid is 1-based, hence i2 + 1.
							aBytes(li_len) = Convert.ToByte(Mid(strData, i2 + 1, 2), 16)
						Next

						aWriteStream.Write(aBytes)

						With pBar
							.Value += aBytes.Length
							.Refresh()
						End With

						lblMsg.Text = "全体の " & Format(Math.Truncate(pBar.Maximum / 1024), "#,###,##0") & "K バイト中、" & Format(Math.Truncate(pBar.Value / 1024), "#,###,##0") & "K バイトが完了しました"
						lblMsg.Refresh()
						fc._DoEvents()

						cAdo.MoveNext()
					Loop
				End Using



			End If

			cAdo = Nothing
			bRet = True
		Catch ex As Exception
			MsgBox("プログラムダウンロード中にエラーが発生しました。- " & ex.Message & vbCr & ex.StackTrace)
			If True = fc._IsDebug() Then Stop
		End Try
		If False = bRet Then
			Return bRet
		End If


		' The folder is cleared first so that only the newly extracted files reach the updater.
		Dim downloadPath As String = String.Format("{0}\{1}", fc.aシステム関係.実行時のEXEパス(), "download")
		空のDownloadフォルダを作成(downloadPath)

		'フォルダの準備
		Dim archivePath As String = String.Format("{0}\{1}.yz2a6", fc.aシステム関係.実行時のEXEパス(), "download")
		' Any old archive is removed so the rename below can take the name.
		If fc.fファイル関係.Isファイルが存在(archivePath) Then fc.fファイル関係.ファイルを削除(archivePath)

		'ダウンロードしたファイルをdownloadフォルダに移動
		fc.fファイル関係.ファイルの変名(最新のFC圧縮EXE_パス, archivePath)

		'展開
		Dim excuted As String = String.Format("""{0}\yz2.exe"" -d ""{0}\{1}""", fc.aシステム関係.実行時のEXEパス(), "download")
		Dim iRet As Boolean = fc.aシステム関係.プログラムの起動(excuted, True, AppWinStyle.Hide)
		If False = iRet Then
			MsgBox("プログラムの起動に失敗しました。")
			If fc._IsDebug() Then Stop
			Return False
		End If

        'Zipファイル削除
		If fc.fファイル関係.Isファイルが存在(archivePath) Then fc.fファイル関係.ファイルを削除(archivePath)

        DownloadフォルダからEXEのバージョンアップ()
		Return bRet
    End Function
    ''' <summary>
    ''' Passes the server's current time to startUpFcUpdater, which records it as the latest update
    ''' date.
    ''' </summary>
    Public Sub DownloadフォルダからEXEのバージョンアップ()
        Dim cAdo As cAdo = fc.AdoObj_Seq
        cAdo.GetRs("Select GetDate() As SysDate")
        startUpFcUpdater(cAdo.GetDate("SysDate"))
    End Sub

    Public Sub startUpFcUpdater(serverDate As DateTime)
		Dim fcUpdaterFilePath As String = String.Format("{0}\{1}\{2}", fc.aシステム関係.実行時のEXEパス(), "download", "fcUpdater.exe")
		Dim download_FilePaths As String() = fc.fファイル関係.ファイル名の全取得(String.Format("{0}\{1}", fc.aシステム関係.実行時のEXEパス(), "download"), "*.*")
		' Both a zero-length list and a single empty entry are treated as an empty download
		' folder; only the date is recorded.
		If (0 = download_FilePaths.Length) OrElse (1 = download_FilePaths.Length AndAlso "" = download_FilePaths(0)) Then
			PropIni.サーバーからのEXE最新更新日 = serverDate
			Return
		End If

		' The updater is copied next to the exe before it is started, so it does not run from the
		' folder whose contents it applies.
		If (fc.fファイル関係.Isファイルが存在(fcUpdaterFilePath)) Then
            fc.fファイル関係.ファイルを複写(fcUpdaterFilePath, fc.aシステム関係.実行時のEXEパス() & "\" & "fcUpdater.exe")
			PropIni.サーバーからのEXE最新更新日 = serverDate

            Dim combindArg As String = """" & fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成(fc.aシステム関係.実行時のEXE名() & ".EXE") & """"
            Dim strCommadLine As String = ""
            If fc.コマンドライン.Length < 1 Then
                strCommadLine = "-0"
            Else
                strCommadLine = fc.コマンドライン(0)
            End If
            ' For example, with no command-line arguments this gives "<exe path>" -0
            ' -u<LoginUserId> -fc4649.
            combindArg = combindArg & " " & strCommadLine & " " & "-u" + PropRes.LoginUserId + " " & "-fc4649"
            Dim combindArg_path As String = """" & fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成("fcUpdater.exe") & """ " & combindArg
            fc.aシステム関係.プログラムの起動(combindArg_path, False, AppWinStyle.NormalFocus)
            ' The running program ends right after starting the updater.
            fc.aシステム関係.強制終了()
        End If
    End Sub

End Module
