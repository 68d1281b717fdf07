' Dialog that creates, replaces or deletes one scheduled task, daily or weekly at a chosen time,
' that runs exePath_ with arguments_ and is looked up by taskBaseName_. On load, PrepareControls
' fills the weekday combo, then FillDefault reads any existing task through BackupScheduler to
' preset the cycle, weekday and time. Saving runs ValidateToSave, builds a DailyTrigger or
' WeeklyTrigger and passes it to BackupScheduler.SaveTask. Deleting removes the task and calls
' FillDefault again to reset the controls. WeeklyEnabled can hide the weekly option so only daily
' tasks are made.
Imports System.Globalization
Imports Microsoft.Win32.TaskScheduler

Partial Public Class SchedulerSettingForm

    ''' <summary>
    ''' Setting False hides the weekly radio and forces daily, so only a daily trigger can be saved;
    ''' setting True just shows the radio again without changing the selection.
    ''' </summary>
    Public Property WeeklyEnabled As Boolean
        Get
            Return Me.weeklyEnabled_
        End Get
        Set(value As Boolean)
            Me.weeklyEnabled_ = value
            Me.weeklyRadioButton.Visible = value
            If Not value Then
                Me.dailyRadioButton.Checked = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' Defaults to True, so the weekly option is offered unless a caller turns it off.
    ''' </summary>
    Private weeklyEnabled_ As Boolean = True

    Private ReadOnly taskBaseName_ As String

    Private ReadOnly exePath_ As String
    Private ReadOnly arguments_ As String
    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="taskBaseName">タスク名の[実行環境ラベル]以外の部分</param>
    Public Sub New(taskBaseName As String, exePath As String, arguments As String)
        InitializeComponent()

        Me.taskBaseName_ = taskBaseName
        Me.exePath_ = exePath
        Me.arguments_ = arguments
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        PrepareControls()
        FillDefault()
    End Sub

    ''' <summary>
    ''' Toggling TopMost brings the dialog to the front once without keeping it above other windows.
    ''' </summary>
    Protected Overrides Sub OnShown(e As EventArgs)
        Me.TopMost = True
        Me.TopMost = False
    End Sub

    Protected Sub PrepareControls()
        ' Each item is built from a weekday's integer (Sunday = 0 to Saturday = 6) and its name in
        ' the current culture; the combo binds members named Value and Text.
        Dim dayOfWeeks = [Enum].GetValues(GetType(System.DayOfWeek)).Cast(Of System.DayOfWeek).Select(
                         Function(w) (New cn(Of Integer, String)(CInt(w), CultureInfo.CurrentCulture.DateTimeFormat.GetDayName(w)))).ToArray()
        Me.weekComboBox.DataSource = dayOfWeeks
        Me.weekComboBox.ValueMember = "Value"
        Me.weekComboBox.DisplayMember = "Text"
    End Sub

    ''' <summary>
    ''' Runs on load and after a delete; the nested Using blocks dispose the scheduler, task and
    ''' trigger.
    ''' </summary>
    Protected Sub FillDefault()
        Using sche As New BackupScheduler
            Using task As Task = sche.GetTask(Me.taskBaseName_)
                ' With no task, both cycle radios and the weekday are cleared, 12:30 today is
                ' preset, and Delete is disabled.
                If task Is Nothing Then
                    ' When weekly is hidden, daily is left checked because it is the only cycle
                    ' that can be saved.
                    If Me.WeeklyEnabled Then
                        Me.dailyRadioButton.Checked = False
                    End If
                    Me.weeklyRadioButton.Checked = False
                    Me.weekComboBox.SelectedIndex = -1
                    Me.timePicker.Value = Date.Today.AddHours(12).AddMinutes(30)
                    Me.deleteButton.Enabled = False
                    Return
                End If

                ' Only the first trigger is read, and First throws if the task has none.
                Using trigger As Trigger = task.Definition.Triggers.First
                    If trigger.TriggerType = TaskTriggerType.Daily Then
                        Me.dailyRadioButton.Checked = True
                    ElseIf trigger.TriggerType = TaskTriggerType.Weekly Then
                        Me.weeklyRadioButton.Checked = True
                        Dim weeklyTrigger As WeeklyTrigger = trigger
                        ' Checks each DaysOfTheWeek flag and selects the weekday with the same
                        ' name; if several are set the last wins, e.g. Monday|Friday leaves Friday
                        ' selected.
                        For Each BinaryVal As [Enum] In [Enum].GetValues(weeklyTrigger.DaysOfWeek.[GetType]())
                            If DirectCast(weeklyTrigger.DaysOfWeek, [Enum]).HasFlag(BinaryVal) Then
                                Me.weekComboBox.SelectedValue = CInt([Enum].Parse(GetType(DayOfWeek), BinaryVal.ToString()))
                            Else
                                ' 単一の曜日しか扱わないので無視
                            End If
                        Next
                    End If
                    ' Only the time part matters, because Save rebuilds the start from today's
                    ' date plus TimeOfDay.
                    Me.timePicker.Value = trigger.StartBoundary

                    Me.deleteButton.Enabled = True
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Returns False after showing a message when no cycle, or for weekly no weekday, is chosen, so
    ''' the save click stops.
    ''' </summary>
    Protected Function ValidateToSave() As Boolean

        If Not Me.dailyRadioButton.Checked AndAlso Not Me.weeklyRadioButton.Checked Then
            MessageBox.Show("サイクルが選択されていません。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        If Me.weeklyRadioButton.Checked Then
            If Me.weekComboBox.SelectedValue Is Nothing Then
                MessageBox.Show("曜日が選択されていません。")
                Me.weekComboBox.Focus()
                Return False
            End If
        End If

        Return True
    End Function

    Protected Function Save() As Boolean
        Dim tri As Trigger

        If Me.weeklyRadioButton.Checked Then
            Dim days As DaysOfTheWeek
            ' Converts by name because the values differ: DayOfWeek.Monday is 1 but
            ' DaysOfTheWeek.Monday is flag 2, and a direct cast would give Sunday.
            [Enum].TryParse(CType(Me.weekComboBox.SelectedValue, DayOfWeek).ToString(), days)
            tri = New WeeklyTrigger(days, 1)
        Else
            tri = New DailyTrigger(1)
        End If

        Dim succeeded As Boolean
        Using sch As New BackupScheduler
            Using tri
                ' Picking 12:30 yields today at 12:30, and the trigger repeats every day or week
                ' from there.
                tri.StartBoundary = Date.Today.Add(Me.timePicker.Value.TimeOfDay)
                Using act As New ExecAction(Me.exePath_, Me.arguments_)
                    succeeded = sch.SaveTask(Me.taskBaseName_, act, tri, False)
                End Using
            End Using
        End Using

        ' A failed save returns False with no message here, which keeps the dialog open.
        If succeeded Then
            MessageBox.Show("登録しました。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Both radios share this handler, so the weekday combo shows exactly while weekly is checked.
    ''' </summary>
    Private Sub cycleRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles dailyRadioButton.CheckedChanged, weeklyRadioButton.CheckedChanged
        Me.weekComboBox.Visible = Me.weeklyRadioButton.Checked
    End Sub

    Private Sub saveButton_Click(sender As Object, e As EventArgs) Handles saveButton.Click
        If Not ValidateToSave() Then
            Return
        End If
        If Save() Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Checks the task exists, then asks with No as the default button; afterwards FillDefault
    ''' resets the controls to the no-task state.
    ''' </summary>
    Private Sub deleteButton_Click(sender As Object, e As EventArgs) Handles deleteButton.Click
        Using sche As New BackupScheduler()
            Dim existing As Task = sche.GetTask(Me.taskBaseName_)
            If existing Is Nothing Then
                MessageBox.Show("登録されていません。", Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If
            ' The task is only needed to test existence, so it is disposed before the prompt.
            existing.Dispose()
            If MessageBox.Show("削除してよろしいですか？", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then
                Return
            End If
            sche.DeleteTask(Me.taskBaseName_)
        End Using
        MessageBox.Show("削除しました。", Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        FillDefault()
    End Sub

    Private Sub closeButton_Click(sender As Object, e As EventArgs) Handles closeButton.Click
        Me.Close()
    End Sub

End Class
