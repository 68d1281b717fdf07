' Shows and changes the backup service's mail-notification setting, and opens the backup
' scheduler. On load, the registered address is fetched from the web service. That address sets
' the on/off radio buttons and the text boxes, and is kept as the original. Every radio or text
' change re-evaluates the send button. It is enabled only when the entered address differs from
' the original and both entry boxes match. Sending validates the address, asks for confirmation
' when stopping, posts the address (Nothing when off) to the service, then reports the outcome.
Imports System.Net.Mail
Imports System.Text
Imports FcBackup
Imports FCLib
Partial Friend Class AzuketeSettingForm

    ''' <summary>
    ''' Address returned by the service at load, Nothing when notification was off;
    ''' ProcessInputChanged compares the current input against it to decide whether anything needs
    ''' sending.
    ''' </summary>
    Private originalMailAddress_ As String

    Protected Overrides Sub OnLoad(e As System.EventArgs)
        MyBase.OnLoad(e)

        Try
            ' A failure here is logged and shown, but the form stays open with whatever fields
            ' were already filled.
            FillDefault()

        Catch exp As Exception
            LoggerHelper.Instance.WriteError("初期データ表示でエラーが発生しました。", exp)
            MessageBox.Show(exp.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Protected Sub FillDefault()
        Dim webClient As New FcWebClient
        Dim mailAddress = webClient.GetMailAddress(PropDB.FC_認証時の事業所番号, PropDB.FC_クラウドID)

        ' The service returning Nothing is the only sign that notification is off; an address
        ' means it is on.
        If mailAddress Is Nothing Then
            mailNotifyOffRadioButton.Checked = True
            mailNotifyLabel.Text = mailNotifyOffRadioButton.Text
        Else
            mailNotifyOnRadioButton.Checked = True
            mailNotifyLabel.Text = mailNotifyOnRadioButton.Text
        End If

        mailAddressLabel.Text = mailAddress
        mailAddressTextBox.Text = mailAddress
        mailAddressConfirmTextBox.Text = mailAddress
        originalMailAddress_ = mailAddress
    End Sub

    Protected Sub ShowSchedulerSettingForm()
        Dim migration As New AzuketeSettingMigration
        ' The ini migration runs on every click before the dialog opens, and only a True result is
        ' logged.
        If migration.MigrateFromFcToolIni = True Then
            Dim msg = "FCTool.ini のバックアップ設定を移行しました。"
            LoggerHelper.Instance.WriteInfo(msg)
        End If

        ' The running assembly's own path is handed to the scheduler form together with the Backup
        ' command-line parameter.
        Dim applicationPath = System.Reflection.Assembly.GetExecutingAssembly.Location

        Using scheduler = New SchedulerSettingForm("BackupToMireTra", _
                                                    applicationPath, _
                                                    CommandLineParameter.Backup)
            scheduler.WeeklyEnabled = False

            scheduler.ShowDialog()
        End Using

        ' Switching TopMost off and back on re-applies it after the modal dialog closes, bringing
        ' this form to the front again.
        If TopMost = True Then
            TopMost = False
            TopMost = True
        End If
    End Sub

    Protected Sub ProcessInputChanged()
        Dim isEnabled = mailNotifyOnRadioButton.Checked
        mailAddressTextBox.Enabled = isEnabled
        mailAddressConfirmTextBox.Enabled = isEnabled

        Dim inputMailAddress = RetrieveMailAddress(isEnabled)
        Dim isMailAddressChanged = Not String.Equals(inputMailAddress, originalMailAddress_)

        ' The raw box texts are compared even when the boxes are disabled, so the confirm box must
        ' still match when turning notification off.
        Dim isMailAddressEqual = String.Equals(mailAddressTextBox.Text, mailAddressConfirmTextBox.Text)

        sendMailInfoButton.Enabled = isMailAddressChanged AndAlso isMailAddressEqual
    End Sub

    ''' <summary>
    ''' Returns Nothing when notification is off, which is the value SaveMailInfo sends to the
    ''' service to mean stop.
    ''' </summary>
    Protected Function RetrieveMailAddress(isEnabled As Boolean) As String
        Dim mailAddress As String = Nothing
        If isEnabled Then mailAddress = mailAddressTextBox.Text

        Return mailAddress
    End Function

    Private Sub schedulerButton_Click(sender As System.Object, e As System.EventArgs) Handles schedulerButton.Click
        Try
            ShowSchedulerSettingForm()

        Catch exp As Exception
            LoggerHelper.Instance.WriteFatal("スケジュール設定でエラーが発生しました。", exp)
            MessageBox.Show(exp.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Protected Function ValidateMalInfo() As Boolean
        ' Only trailing whitespace is removed, and the trimmed text is written back into the box
        ' before checking.
        mailAddressTextBox.Text = mailAddressTextBox.Text.TrimEnd
        If String.IsNullOrEmpty(mailAddressTextBox.Text) = True Then
            MessageBox.Show("メールアドレスが入力されていません。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            mailAddressTextBox.Focus()

            Return False
        End If

        Try
            ' Constructing MailAddress throws FormatException for a malformed address; the object
            ' itself is discarded.
            Dim mail As New System.Net.Mail.MailAddress(mailAddressTextBox.Text)
        Catch FormatExp As System.FormatException
            MessageBox.Show("メールアドレスが正しくありません。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            mailAddressTextBox.Focus()

            Return False
        End Try

        Return True
    End Function

    Protected Sub SaveMailInfo()
        ' Stopping needs an explicit Yes; any other answer returns before the service is called.
        If mailNotifyOffRadioButton.Checked = True Then
            Dim sb As New System.Text.StringBuilder
            sb.AppendLine("あずけてねっとメール通知サービスを停止します。")
            sb.AppendLine("よろしいですか？")
            sb.AppendLine("メール通知を停止しても、バックアップファイルお預かりサービスはご利用いただけます。")

            Dim retCode As DialogResult = MessageBox.Show(sb.ToString, _
                                                          Me.Text, _
                                                          MessageBoxButtons.YesNo, _
                                                          MessageBoxIcon.Question, _
                                                          MessageBoxDefaultButton.Button1)
            If retCode <> DialogResult.Yes Then
                Exit Sub
            End If
        End If

        ' Nothing when Off is selected, so the service receives no address.
        Dim setMailAddress As String = RetrieveMailAddress(mailNotifyOnRadioButton.Checked)

        Dim cloud As New FcWebClient
        cloud.SendMailAddress(PropDB.FC_認証時の事業所番号, PropDB.FC_クラウドID, setMailAddress)

        If mailNotifyOnRadioButton.Checked = True Then
            Dim sb As New System.Text.StringBuilder
            sb.AppendLine("あずけてねっとメール通知サービスにご登録ありがとうございました。")
            sb.AppendLine("登録されたメールアドレスに確認用のメールを送信しました。")
            sb.AppendLine("受信メールを確認し、お手続きを完了させてください。")
            MessageBox.Show(sb.ToString, _
                            Me.Text, _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("あずけてねっとメール通知サービスを停止しました。", _
                            Me.Text, _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub mailNotifyRadioButton_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles mailNotifyOnRadioButton.CheckedChanged, mailNotifyOffRadioButton.CheckedChanged
        ProcessInputChanged()
    End Sub

    Private Sub mailAddressTextBox_TextChanged(sender As System.Object, e As System.EventArgs) Handles mailAddressTextBox.TextChanged, mailAddressConfirmTextBox.TextChanged
        ProcessInputChanged()
    End Sub

    Private Sub sendMailInfoButton_Click(sender As System.Object, e As System.EventArgs) Handles sendMailInfoButton.Click
        If Not ValidateMalInfo() Then Exit Sub

        ' The form is disabled during the synchronous service call, and Finally re-enables it even
        ' if the call throws.
        Me.Enabled = False

        Try
            SaveMailInfo()
        Catch exp As Exception
            LoggerHelper.Instance.WriteFatal("メール設定送信でエラーが発生しました。", exp)
            MessageBox.Show(exp.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Enabled = True
        End Try
    End Sub

    Private Sub closeButton_Click(sender As System.Object, e As System.EventArgs) Handles closeButton.Click
        Me.Close()
    End Sub
End Class
