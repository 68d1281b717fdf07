Imports System.ServiceProcess
Imports FCLib

''' <summary>
''' The login dialog's check that this computer's SQL Server services run (dログイン: the instance's
''' service and SQLBrowser), starting a stopped one. Messages are shown over parentForm.
''' </summary>
Module mSQLServerサービス開始確認

    Public parentForm As Form

    ''' <summary>True when the service runs, or was started within a few seconds.</summary>
    Public Function IsSQL_Serverサービス中(ByVal serviceName As String, Optional ByVal is開始メッセージ抑止 As Boolean = False) As Boolean
        ' Only SQL Server runs as a Windows service; another provider the .config names (the SQL Server stand-in here)
        ' has none to start.
        If cAdo.ProviderName() <> "System.Data.SqlClient" Then Return True
        Try
            Using sc As New ServiceController(serviceName)
                If sc.Status = ServiceControllerStatus.Running Then Return True
                If Not is開始メッセージ抑止 Then
                    MessageBox.Show(parentForm, "サービス[ " & serviceName & " ]を開始します" & vbCr & "　※ ファーストケアでは、このサービスが開始されている必要があります")
                End If
                If sc.Status = ServiceControllerStatus.Paused Then
                    sc.Continue()
                ElseIf sc.Status = ServiceControllerStatus.Stopped Then
                    sc.Start()
                End If
                sc.WaitForStatus(ServiceControllerStatus.Running, TimeSpan.FromSeconds(5))
                Return True
            End Using
        Catch ex As Exception
            MessageBox.Show(parentForm, "サービス<<" & serviceName & ">>を開始できませんでした。 - " & vbCr & ex.Message)
            PropLog.WriteTextLog("サービス<<" & serviceName & ">>を開始できませんでした。 - " & ex.ToString())
            Return False
        End Try
    End Function

End Module
