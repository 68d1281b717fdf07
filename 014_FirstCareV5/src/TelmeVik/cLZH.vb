' Runs an LHA archive command through the Unlha wrapper for one archive path and file name, and
' records failure in IsFailed. The constructor stores the window handle, archive path, file name
' and message buffer. do解凍 and do圧縮 both go through execute, which first copies UNLHA32.DLL next
' to the executable when a copy exists in a fixed folder, then runs the command and checks the
' outcome.
Imports FirstCareV5
Imports FCLib

Public Class cLZH
	Private _IsFailed As Boolean = False
	''' <summary>trueならば解凍失敗</summary>
	''' <value></value>Boolean
	''' <returns></returns>
	''' <remarks>Unlhaの戻り値とファイルの有無で判断する。</remarks>
	Public Property IsFailed() As Boolean
		Get
			Return _IsFailed
		End Get
		Set(Value As Boolean)
			Me._IsFailed = Value
		End Set
	End Property


	Private hwnd As Integer
	Private lzhPath As String
	Private fileName As String
	Private msg As String

	Public Sub New(hwnd As Integer, lzhPath As String, fileName As String, msg As String)
		Me.hwnd = hwnd
		Me.lzhPath = lzhPath
		Me.fileName = fileName
		Me.msg = msg
	End Sub

	Public Sub do解凍()
		execute("e", "ファイルの解凍が失敗しました。")
	End Sub

	Public Sub do圧縮()
		execute("a", "圧縮ファイルを作成できませんでした。")
	End Sub

	''' <summary>
	''' Unlha32.dllしか持っていない事例あり
	''' </summary>
	''' <remarks>UNLHAはレジストリからのパス取得が使え無いみたいです。多くの事例から共通してExeと同じフォルダに発見されています。
	'''          初期配置が事例から確認できないため、クイックフィックスの際には kaigo_L のユーザー操作にてUNLHA32.DLLのコピーを実行する。
	''' </remarks>
	Private Sub GetUNLHA32dllFromKaiog_L()
		Dim file = "UNLHA32.DLL"
		Dim target = "C:\kaigo\Kaigo_L\Application"
		If fc.fファイル関係.Isフォルダが存在(target) Then
			Dim s As String = target & "\" & file
			If fc.fファイル関係.Isファイルが存在(s) Then
				fc.fファイル関係.ファイルを複写(s, fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成(file))
			End If
		End If
	End Sub

	''' <summary>
	''' The command line is the command letter, the archive path and the file name joined by single
	''' spaces, and the message buffer size passed is 1024. This method only ever sets IsFailed to
	''' True, so a failure stays recorded across later calls.
	''' </summary>
	Private Sub execute(szCmdLine As String, messageAtFailed As String)
		GetUNLHA32dllFromKaiog_L()
		Try
			'--- 解凍LZHファイル
			Dim returnCode As Short = Win32API.Unlha(hwnd, szCmdLine & " " & lzhPath & " " & fileName, msg, 1024)
			' Success is judged by Unlha's return code and by lzhPath existing after the call.
			If returnCode <> 0 OrElse fc.fファイル関係.Isファイルが存在(Me.lzhPath) = False Then
				MsgBox(messageAtFailed & " - " & Me.lzhPath)
				Me.IsFailed = True
			End If
		Catch ex As Exception
			MsgBox("国保連 伝送ソフトがインストールされているか確認してください。-" & vbCr & "エラー詳細：Unlha32.dll 呼び出し失敗")
			Me.IsFailed = True
		End Try
	End Sub
End Class
