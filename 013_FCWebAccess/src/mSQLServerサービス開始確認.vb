Imports System.ServiceProcess
Imports System.Threading
Imports FCLib

Module mSQLServerサービス開始確認

	''' <summary>
	''' sql serverサービスが起動しているか確認
	''' </summary>
	''' <param name="serviceName"></param>
	''' <returns></returns>
	Public Function IsSQL_Serverサービス中(ByVal serviceName As String, Optional ByVal is開始メッセージ抑止 As Boolean = False) As Boolean
		If isInService(serviceName, is開始メッセージ抑止) = False Then
			Return False
		End If
		Return True
	End Function

	''' <summary>
	''' The first pass starts or resumes the service. Each later pass polls five times, one second
	''' apart. The loop exits when the service is Running, has stopped again after its start, or an
	''' exception occurs.
	''' </summary>
	Private Function isInService(ByVal serviceName As String, ByVal is開始メッセージ抑止 As Boolean) As Boolean
		Dim sMsg As String = _
		  "サービスが開始できない理由として、以下のケースが考えられます。" & vbCr & vbCr & _
		  "　①ネットワークタイプの場合、このPC[" & fc.nネットワーク関係.コンピュータ名 & "]は、サーバー機" & vbCr & _
		  "　　ではなく、クライアント機のケース" & vbCr & vbCr & _
		  "　②スタンダートタイプ、または、ネットワークタイプのサーバー機" & vbCr & _
		  "　　の場合、セキュリティソフトが、SQL Server をブロックしているケース" & vbCr & vbCr & _
		 "【ネットワークタイプ】とは、コンピューターが2台以上のご契約です" & vbCr & _
		 "【スタンダートタイプ】とは、コンピューターが1台のみのご契約です" & vbCr & vbCr & _
		   "①の場合、「サーバー名」右横の<再取得>ボタンを押して別のサーバー機を" & vbCr & _
		   "　を選択してください。" & vbCr & vbCr & _
		   "②の場合、セキュリティソフトのファイアウォールの設定で" & vbCr & _
		   "　[SQL Server Windows NT]に対し、「アクセスを許可」を" & vbCr & _
		   "　設定してください。" & vbCr & _
		   "------------------------------------------------------------------------------------" & vbCr & vbCr & _
		   " もし、サービスが開始できない時は、サービスを手動で開始してみて下さい。" & vbCr & _
		   "　【手動でのサービスの開始手順】" & vbCr & _
		   "　　コントロールパネル → 管理ツール → サービス → " & vbCr & _
		   "　　　①「SQL Server (FirstCareV6)」と" & vbCr & _
		   "　　　②「SQL Server Browser」の２つのサービス"

		Dim firstFlg As Boolean = True

		Dim startSts As String = ""

		Try
			Do
				Dim sc As ServiceController = New ServiceController(serviceName)

				If firstFlg = False Then
					For i As Integer = 1 To 5

						Thread.Sleep(1000)
						' A fresh controller is created each time because Status is a cached
						' snapshot taken when it is first read.
						sc.Dispose()
						sc = New ServiceController(serviceName)
						If sc.Status = ServiceProcess.ServiceControllerStatus.Running Then
							sc.Dispose()
							logger.WriteTraceLog("サービス[ " & serviceName & " ]を、" & startSts & "しました", Nothing, "", False)
							Return True
						End If
					Next
					' The troubleshooting text is logged only for this one instance name.
					If serviceName = "MSSQL$FIRSTCAREV6" Then
						logger.WriteTraceLog(sMsg, Nothing, "", False)
					End If
					' A service that has stopped again after its start is not started once more.
					If startSts = "開始" AndAlso sc.Status = ServiceProcess.ServiceControllerStatus.Stopped Then
						sc.Dispose()
						Return False
					End If

				End If
				firstFlg = False

				If sc.Status <> ServiceProcess.ServiceControllerStatus.Running Then

					' This flag suppresses only the start notice. Failure messages are always
					' logged.
					If is開始メッセージ抑止 = False Then
						logger.WriteTraceLog("サービス[ " & serviceName & " ]を開始します" & vbCr & "　※ ファーストケアでは、このサービスが開始されている必要があります" _
										   , Nothing, "", False)
					End If

					' Stopped gets Start. Paused gets Continue. Pending states are left to finish.
					If sc.Status = ServiceProcess.ServiceControllerStatus.Stopped Then
						sc.Start()
						startSts = "開始"
					ElseIf sc.Status = ServiceProcess.ServiceControllerStatus.Paused Then
						sc.Continue()
						startSts = "再開"
					End If

				Else
					sc.Dispose()
					Return True
				End If
				sc.Dispose()

			Loop

		Catch ex As Exception

			' Any exception, e.g. an unknown service name or missing rights, ends with False after
			' logging.
			logger.WriteTraceLog("サービス<<" & serviceName & ">>を開始できませんでした。 - " & vbCr & sMsg, Nothing, "", False)

			logger.WriteTraceLog("エラー詳細：" & ex.Message, Nothing, "", False)

			Return False
		End Try

	End Function

End Module
