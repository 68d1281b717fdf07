' Registers, runs and deletes Windows scheduled tasks in one task folder through the TaskScheduler
' library. Each task name is a base name plus the name of the executing assembly's directory, so
' installs in different directories keep separate tasks. TaskService is created lazily through
' CreateTaskService and disposed by Dispose. Saving first ensures the folder exists, then builds a
' definition and registers it with S4U logon when no password is given, or password logon when one
' is.
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Security.Principal
Imports System.Threading
Imports Microsoft.Win32.TaskScheduler

Public Class BackupScheduler
    Implements IDisposable

    ''' <summary>
    ''' Used both to open the folder and to build full task paths, so the two always agree.
    ''' </summary>
    Private Shared ReadOnly taskFolderName_ As String = "FirstCareBackup"

    ''' <summary>
    ''' These are Shared and not ReadOnly, so a change applies to every task saved afterwards.
    ''' </summary>
    Private Shared restartInterval_ As TimeSpan = TimeSpan.FromMinutes(15)
    Private Shared restartCount_ As Integer = 2

    ''' <summary>
    ''' The service is built only on the first TaskService access, through the overridable factory.
    ''' </summary>
    Private ReadOnly taskServiceLazy_ As New Lazy(Of TaskService)(AddressOf CreateTaskService)
    Protected Overridable ReadOnly Property TaskService As TaskService
        Get
            Return taskServiceLazy_.Value
        End Get
    End Property

    ''' <summary>
    ''' The returned task is disposed at once, and a Nothing result means the task is absent.
    ''' </summary>
    Public Overridable Function TaskExists(baseName As String) As Boolean
        Using task = GetTask(baseName)
            Return task IsNot Nothing
        End Using
    End Function

    ''' <summary>
    ''' Callers own the returned task and must dispose it; the callers here treat Nothing as not
    ''' found.
    ''' </summary>
    Public Overridable Function GetTask(baseName As String) As Task
        Dim fullPath = GetTaskFullPath(GetTaskName(baseName))
        Return TaskService.GetTask(fullPath)
    End Function

    ''' <summary>
    ''' The credential starts as the current Windows user with no password. When storePassword is
    ''' set, an empty password after the dialog (for example after a cancel) returns False and saves
    ''' nothing. Otherwise the Nothing password leads to S4U logon.
    ''' </summary>
    Public Overridable Function SaveTask(baseName As String, action As ExecAction, trigger As Trigger, storePassword As Boolean) As Boolean
        Dim networkCredential = New NetworkCredential(WindowsIdentity.GetCurrent().Name, DirectCast(Nothing, String))

        If storePassword Then
            InputCredential(networkCredential)
            If String.IsNullOrEmpty(networkCredential.Password) Then
                Return False
            End If
        End If

        SaveTask(baseName, action, trigger, networkCredential)
        Return True
    End Function

    Public Overridable Sub SaveTask(baseName As String, action As ExecAction, trigger As Trigger, credential As NetworkCredential)
        Dim taskName = GetTaskName(baseName)

        ' タスクを格納するフォルダが存在しない場合は作成する
        CreateFolderIfNotExists()

        Dim logonType As TaskLogonType
        Dim password As String

        ' パスワードが入力されていない場合は、パスワードを保存しない
        If String.IsNullOrEmpty(credential.Password) Then
            ' S4U runs the task as the user without storing a password.
            logonType = TaskLogonType.S4U
            password = Nothing
        Else
            logonType = TaskLogonType.Password
            password = credential.Password
        End If

        ' Create a new task definition and assign properties
        Using td As TaskDefinition = TaskService.NewTask()

            td.Actions.Add(action)
            td.Triggers.Add(trigger)

            '   最高の特権
            td.Principal.RunLevel = TaskRunLevel.Highest

            ' A run longer than one day is stopped by the scheduler.
            td.Settings.ExecutionTimeLimit = TimeSpan.FromDays(1)

            ' 指定時刻にスタートアップが間に合わなかった場合にスタートアップできるよう設定
            td.Settings.StartWhenAvailable = True

            ' Recommended for battery - Disable
            td.Settings.DisallowStartIfOnBatteries = False

            ' If the task fail, try again after 15 minutes, up to two times
            td.Settings.RestartCount = restartCount_
            td.Settings.RestartInterval = restartInterval_

            ' Save the task
            Using ftk As TaskFolder = TaskService.GetFolder(taskFolderName_)
                ' CreateOrUpdate replaces a task of the same name, so saving again overwrites the
                ' schedule.
                ftk.RegisterTaskDefinition(taskName, td, TaskCreation.CreateOrUpdate, credential.UserName, password, logonType, Nothing)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' DailyTrigger(1) fires every day at the time of startBoundary. storePassword is False, so the
    ''' task is always registered with S4U and no dialog appears.
    ''' </summary>
    Public Overridable Sub SaveDailyTask(baseName As String, exePath As String, args As String, startBoundary As DateTime)
        Using action = New ExecAction(exePath, args)
            Using trigger = New DailyTrigger(1)
                trigger.StartBoundary = startBoundary

                SaveTask(baseName, action, trigger, storePassword:=False)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Returns False when the folder is missing or the task is not found, which shows up as a
    ''' FileNotFoundException. It returns True only after a delete that did not throw.
    ''' </summary>
    Public Overridable Function DeleteTask(baseName As String) As Boolean
        Dim taskName = GetTaskName(baseName)

        Using tTaskFolder = TaskService.GetFolder(taskFolderName_)
            If tTaskFolder Is Nothing Then Return False
            Try
                tTaskFolder.DeleteTask(taskName)
            Catch ex As FileNotFoundException
                Return False
            End Try
        End Using
        Return True
    End Function

    ''' <summary>
    ''' Returns False if no task has this name. Otherwise it starts the task and returns without
    ''' waiting for it to finish.
    ''' </summary>
    Public Overridable Function RunTask(baseName As String) As Boolean
        Using task = GetTask(baseName)
            If task Is Nothing Then
                Return False
            End If

            task.Run()
        End Using
        Return True
    End Function

    ''' <summary>
    ''' Shows the dialog with the user name filled in. Cancel with an empty password shows a message
    ''' and loops back to the dialog. Cancel with a typed password leaves the credential unchanged.
    ''' OK copies the user name and password. The Return means the loop repeats only through
    ''' Continue Do.
    ''' </summary>
    Public Overridable Sub InputCredential(credential As NetworkCredential)
        Do
            Dim message As String = "ユーザーとパスワードを入力してください。" + vbCrLf +
                "（前回入力したパスワードは復元されていません。）"

            Using creDlg = New System.Windows.Forms.CredentialsDialog(
                "タスクの実行ユーザー", message, credential.UserName)

                creDlg.ValidatePassword = True
                creDlg.SaveChecked = False

                '   ユーザー名が未入力の時のテキストボックスフォーカスのバグ対策
                System.Threading.Tasks.Task.Factory.StartNew(Sub()
                                                                 '小停止
                                                                 Thread.Sleep(500)
                                                                 ' Runs on a pool thread while ShowDialog blocks, so
                                                                 ' the key reaches the dialog after it opens.
                                                                 SendKeys.SendWait("{BACKSPACE}")
                                                             End Sub)

                Dim dresult = creDlg.ShowDialog()
                If dresult = Windows.Forms.DialogResult.Cancel Then
                    If String.Equals(creDlg.Password, "") Then
                        MessageBox.Show("パスワードを入力してください。", creDlg.Caption)
                        Continue Do
                    End If
                    Exit Do
                Else
                    credential.UserName = creDlg.UserName
                    credential.Password = creDlg.Password
                    If creDlg.SaveChecked Then
                        creDlg.ConfirmCredentials(True)
                    End If
                End If
            End Using
            Return
        Loop
    End Sub


#Region "proxies"

    Public Sub Dispose() Implements IDisposable.Dispose
        If TaskService IsNot Nothing Then
            TaskService.Dispose()
        End If
    End Sub

    Friend Overridable Sub CreateFolderIfNotExists()

        Using acsFolder As TaskFolder = TaskService.GetFolder(taskFolderName_)
            ' GetFolder returning Nothing is the signal that the folder must be created under the
            ' root.
            If acsFolder IsNot Nothing Then Exit Sub

            Dim root As TaskFolder = TaskService.RootFolder
            root.CreateFolder(taskFolderName_)
        End Using
    End Sub

#End Region

    ''' <summary>
    ''' For example, task name "Daily_App" becomes "FirstCareBackup\Daily_App".
    ''' </summary>
    Friend Shared Function GetTaskFullPath(taskName As String) As String
        Return Path.Combine(taskFolderName_, taskName)
    End Function

    ''' <summary>
    ''' If the assembly sits in ...\FcApp\, base name "Daily" gives "Daily_FcApp".
    ''' </summary>
    Friend Shared Function GetTaskName(baseName As String) As String
        Dim exePath = Assembly.GetExecutingAssembly().Location
        Dim dirInfo = New FileInfo(exePath).Directory
        Dim dirName As String = dirInfo.Name
        Return $"{baseName}_{dirName}"
    End Function

    Protected Overridable Function CreateTaskService() As TaskService
        Return New TaskService()
    End Function

End Class
