' Written from its callers (Create(Of FAX種別提供票別表 / FAX種別実績報告 / FAX種別同報) then ShowDialog), the subjects the senders give their faxes ("提 …", "実 …", "msgId|同|…") and the fax service's send list (faximoAPIFS getSendList).

''' <summary>
''' Send history of one kind of fax: the fax service's send list for a period, keeping the faxes whose
''' subject carries the kind's mark (提供票別表 "提", 実績報告 "実", 同報 "同").
''' </summary>
Public Class dlgFAX送信履歴
    Inherits System.Windows.Forms.Form

    ''' <summary>A kind of fax as the history sees it: its title and how its subjects are marked.</summary>
    Public MustInherit Class FAX種別
        Public MustOverride ReadOnly Property 名称 As String
        Public MustOverride Function Is対象(ByVal subject As String) As Boolean
    End Class

    ''' <summary>Service offer slips (別表 included) sent to the providers: subject "提 番号 名称…".</summary>
    Public Class FAX種別提供票別表
        Inherits FAX種別
        Public Overrides ReadOnly Property 名称 As String
            Get
                Return "提供票・別表"
            End Get
        End Property
        Public Overrides Function Is対象(ByVal subject As String) As Boolean
            Return subject.StartsWith("提 ")
        End Function
    End Class

    ''' <summary>Results reports sent to the care-plan offices: subject "実 番号 名称…".</summary>
    Public Class FAX種別実績報告
        Inherits FAX種別
        Public Overrides ReadOnly Property 名称 As String
            Get
                Return "実績報告"
            End Get
        End Property
        Public Overrides Function Is対象(ByVal subject As String) As Boolean
            Return subject.StartsWith("実 ")
        End Function
    End Class

    ''' <summary>Broadcast faxes: subject "msgId|同|PK_サービス事業者".</summary>
    Public Class FAX種別同報
        Inherits FAX種別
        Public Overrides ReadOnly Property 名称 As String
            Get
                Return "同報FAX"
            End Get
        End Property
        Public Overrides Function Is対象(ByVal subject As String) As Boolean
            Dim parts() As String = subject.Split("|"c)
            Return parts.Length >= 2 AndAlso parts(1) = "同"
        End Function
    End Class

    Public Shared Function Create(Of T As {FAX種別, New})() As dlgFAX送信履歴
        Return New dlgFAX送信履歴(New T)
    End Function

    Private ReadOnly m種別 As FAX種別

    Friend WithEvents lbl期間 As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents btn検索 As System.Windows.Forms.Button
    Friend WithEvents dgv履歴 As System.Windows.Forms.DataGridView
    Friend WithEvents btn閉じる As System.Windows.Forms.Button

    Private Sub New(ByVal i種別 As FAX種別)
        m種別 = i種別
        InitializeComponent()
        Me.Text = "FAX送信履歴（" & m種別.名称 & "）"
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl期間 = New System.Windows.Forms.Label
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.btn検索 = New System.Windows.Forms.Button
        Me.dgv履歴 = New System.Windows.Forms.DataGridView
        Me.btn閉じる = New System.Windows.Forms.Button
        CType(Me.dgv履歴, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.lbl期間.Text = "送信日" : Me.lbl期間.AutoSize = True : Me.lbl期間.Location = New System.Drawing.Point(12, 15)
        Me.dtpFrom.Location = New System.Drawing.Point(70, 12) : Me.dtpFrom.Size = New System.Drawing.Size(130, 19)
        Me.dtpTo.Location = New System.Drawing.Point(210, 12) : Me.dtpTo.Size = New System.Drawing.Size(130, 19)
        Me.btn検索.Text = "検索" : Me.btn検索.Location = New System.Drawing.Point(350, 10) : Me.btn検索.Size = New System.Drawing.Size(75, 23)
        Me.dgv履歴.AllowUserToAddRows = False : Me.dgv履歴.AllowUserToDeleteRows = False : Me.dgv履歴.ReadOnly = True
        Me.dgv履歴.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv履歴.Location = New System.Drawing.Point(12, 42) : Me.dgv履歴.Size = New System.Drawing.Size(760, 380)
        Me.dgv履歴.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.dgv履歴.Columns.Add("送信日時", "送信日時")
        Me.dgv履歴.Columns.Add("送信先", "送信先")
        Me.dgv履歴.Columns.Add("件名", "件名")
        Me.dgv履歴.Columns.Add("枚数", "枚数")
        Me.dgv履歴.Columns.Add("状態", "状態")
        Me.dgv履歴.Columns("件名").AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.btn閉じる.Text = "閉じる" : Me.btn閉じる.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn閉じる.Location = New System.Drawing.Point(697, 430) : Me.btn閉じる.Size = New System.Drawing.Size(75, 23)
        Me.btn閉じる.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.CancelButton = Me.btn閉じる
        Me.ClientSize = New System.Drawing.Size(784, 462)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lbl期間, Me.dtpFrom, Me.dtpTo, Me.btn検索, Me.dgv履歴, Me.btn閉じる})
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "dlgFAX送信履歴"
        CType(Me.dgv履歴, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private Sub dlgFAX送信履歴_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The period first shown is the last month up to today (no setting names one).
        dtpTo.Value = Today
        dtpFrom.Value = Today.AddMonths(-1)
        Load履歴()
    End Sub

    Private Sub btn検索_Click(sender As Object, e As EventArgs) Handles btn検索.Click
        Load履歴()
    End Sub

    Private Sub Load履歴()
        dgv履歴.Rows.Clear()
        If String.IsNullOrEmpty(My.Settings.FcFaxProvider_faximoAPIFS_UserId) Then
            MsgBox("FAX送信の設定がされていません。")
            Return
        End If
        Dim cond As New FcFaxProvider.faximoAPIFS.SendListSearchCondition
        cond.from = dtpFrom.Value.Date : cond.fromSpecified = True
        cond.to = dtpTo.Value.Date.AddDays(1).AddSeconds(-1) : cond.toSpecified = True
        Dim request As New FcFaxProvider.faximoAPIFS.FAXSendListRequest
        request.SendListSearchCondition = cond
        Try
            Me.Cursor = Cursors.WaitCursor
            Using service As New FcFaxProvider.faximoAPIFS.faximoAPIService
                service.AttestationValue = New FcFaxProvider.faximoAPIFS.Attestation With {
                    .userid = My.Settings.FcFaxProvider_faximoAPIFS_UserId,
                    .password = My.Settings.FcFaxProvider_faximoAPIFS_Password}
                Dim response = service.getSendList(request)
                If response Is Nothing OrElse response.SendResultList Is Nothing Then Return
                For Each r As FcFaxProvider.faximoAPIFS.SendResultList In response.SendResultList.OrderByDescending(Function(x) x.senddate)
                    Dim subject As String = If(r.subject, "")
                    If Not m種別.Is対象(subject) Then Continue For
                    dgv履歴.Rows.Add(r.senddate.ToString("yyyy/MM/dd HH:mm"), r.sendto, subject, r.pagenum, r.statusdetail)
                Next
            End Using
        Catch ex As Exception
            MsgBox("FAX送信履歴を取得できませんでした。" & vbCrLf & ex.Message)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
