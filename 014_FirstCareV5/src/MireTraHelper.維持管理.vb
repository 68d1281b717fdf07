' The あずけてねっと steps of the maintenance TOP screen (c維持管理_TOP画面: setting and immediate backup buttons), written from that screen's calls, FcMireTra's licence checks and its command line (FcMireTra_Server.exe Setting / Backup ShowProgress [SkipUpload], run on the server machine).

Partial Module MireTraHelper

    ''' <summary>Marks a button whose step runs as administrator with the shield icon (or removes it).</summary>
    Public Sub SetShieldIcon(ByVal btn As Button, ByVal isShow As Boolean)
        If Not isShow Then
            btn.Image = Nothing
            Exit Sub
        End If
        btn.Image = New Bitmap(SystemIcons.Shield.ToBitmap(), New Size(16, 16))
        btn.ImageAlign = ContentAlignment.MiddleLeft
        btn.TextImageRelation = TextImageRelation.ImageBeforeText
    End Sub

    ''' <summary>
    ''' The checks FcMireTra makes before it runs (service contracted, not the trial, a cloud ID),
    ''' each failure told to the user; True when all pass.
    ''' </summary>
    Public Function ValidateAzuketeLicenseWithErrorMessage() As Boolean
        If PropDB.自動WEBバックアップサービスフラグ <> "1" Then
            MsgBox("「あずけてねっと」サービスが契約されていません。", MsgBoxStyle.Exclamation)
            Return False
        End If
        If fc.Is体験版ボタン押下による体験版モード Then
            MsgBox("体験版では使用できません。", MsgBoxStyle.Exclamation)
            Return False
        End If
        If String.IsNullOrEmpty(PropDB.FC_クラウドID) Then
            MsgBox("クラウドIDが登録されていません。", MsgBoxStyle.Exclamation)
            Return False
        End If
        Return True
    End Function

    ''' <summary>FcMireTra runs only on the server machine; on a client the user is told so and False is returned.</summary>
    Public Function ValidateIsLocalWithErrorMessage() As Boolean
        If PropIni.MSEE_ServerIsLocal Then Return True
        MsgBox("この端末での操作は不要です。サーバー機（親機）で実行してください。", MsgBoxStyle.Exclamation)
        Return False
    End Function

    ''' <summary>
    ''' Opens FcMireTra's setting form (as administrator) and waits for it; True when it ended
    ''' normally. isSkipLicense passes SkipLicenseValidation.
    ''' </summary>
    Public Function ShowAzuketeSettingDialog(ByVal owner As Form, ByVal isSkipLicense As Boolean) As Boolean
        Dim args As String = "Setting" & If(isSkipLicense, " SkipLicenseValidation", "")
        Dim p As Process = StartMireTra(args)
        If p Is Nothing Then Return False
        owner.Enabled = False
        Try
            Do Until p.WaitForExit(200)
                Application.DoEvents()
            Loop
            Return 0 = p.ExitCode
        Finally
            owner.Enabled = True
            p.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Starts a backup to あずけてねっと on this (server) machine with FcMireTra's progress form and
    ''' returns at once (skipUpload keeps the file local).
    ''' </summary>
    Public Sub StartAzuketeBackup(ByVal owner As Form, ByVal skipUpload As Boolean)
        Dim p As Process = StartMireTra("Backup ShowProgress" & If(skipUpload, " SkipUpload", ""))
        If p IsNot Nothing Then p.Dispose()
    End Sub

    ''' <summary>FcMireTra_Server.exe (beside the server's backup program) started as administrator; Nothing when it is not found or not started.</summary>
    Private Function StartMireTra(ByVal args As String) As Process
        Dim exePath As String = GetServerAzuketeExePathAsync().GetAwaiter().GetResult()
        If String.IsNullOrEmpty(exePath) OrElse Not IO.File.Exists(exePath) Then
            MsgBox("あずけてねっとのプログラムが見つかりません。", MsgBoxStyle.Exclamation)
            Return Nothing
        End If
        Dim psi As New ProcessStartInfo(exePath, args) With {.UseShellExecute = True, .Verb = "runas"}
        Try
            Return Process.Start(psi)
        Catch ex As System.ComponentModel.Win32Exception
            ' the user declined the elevation
            Return Nothing
        End Try
    End Function

End Module
