' The FAX send dialog of the service slips and record reports, written from its callers in c提供票印刷送信: New(a filler of the target table, the send worker, the office numbers), the shared AddTableRow the fillers call per office row, ShowDialog and DialogResult (OK once the send finished without cancel). The chosen mode text is the worker's argument.
Public Class dlg利用提供票_FAX送信対象
    Inherits System.Windows.Forms.Form

    Friend WithEvents dgv送信対象 As System.Windows.Forms.DataGridView
    Friend WithEvents lblメッセージ As System.Windows.Forms.Label
    Friend WithEvents txtヘッダ文字 As System.Windows.Forms.TextBox
    Friend WithEvents lblヘッダ文字 As System.Windows.Forms.Label
    Friend WithEvents btn送信 As System.Windows.Forms.Button
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button
    Private WithEvents mWorker As System.ComponentModel.BackgroundWorker

    Private ReadOnly mTable As DataTable
    Private ReadOnly m事業所番号リスト As List(Of String)

    ''' <summary> The columns of the target table (one row per office and user, or the cover sheet). </summary>
    Private Shared Function CreateTable() As DataTable
        Dim t As New DataTable
        t.Columns.Add("送信対象", GetType(Boolean))
        t.Columns.Add("事業所番号", GetType(String))
        t.Columns.Add("事業所名", GetType(String))
        t.Columns.Add("利用者", GetType(String))
        t.Columns.Add("枚数", GetType(Integer))
        Return t
    End Function

    ''' <summary> Adds one row: whether the office takes faxes, the office, the user (or "（送信票）") and the page count. </summary>
    Public Shared Sub AddTableRow(ByVal table As DataTable, ByVal isFAX送信対象 As Boolean, ByVal 事業所番号 As String, ByVal 事業所名 As String,
                                  ByVal 利用者 As String, ByVal 枚数 As Integer)
        Dim r As DataRow = table.NewRow
        r("送信対象") = isFAX送信対象
        r("事業所番号") = 事業所番号
        r("事業所名") = 事業所名
        r("利用者") = 利用者
        r("枚数") = 枚数
        table.Rows.Add(r)
    End Sub

    Public Sub New(ByVal dataSourcePagesHolder As Action(Of DataTable), ByVal worker As System.ComponentModel.DoWorkEventHandler, ByVal 事業所番号リスト As List(Of String))
        InitializeComponent()
        m事業所番号リスト = 事業所番号リスト
        mTable = CreateTable()
        If dataSourcePagesHolder IsNot Nothing Then dataSourcePagesHolder(mTable)
        dgv送信対象.DataSource = mTable
        mWorker = New System.ComponentModel.BackgroundWorker With {.WorkerSupportsCancellation = False}
        If worker IsNot Nothing Then AddHandler mWorker.DoWork, worker
        Dim 対象事業所 As New HashSet(Of String)
        For Each r As DataRow In mTable.Rows
            If CBool(r("送信対象")) Then 対象事業所.Add(CStr(r("事業所番号")))
        Next
        Dim 送信対象 As Integer = 対象事業所.Count
        lblメッセージ.Text = String.Format("送信対象の事業所：{0}件（FAX送信対象でない事業所には送信しません）", 送信対象)
        btn送信.Enabled = 送信対象 > 0
    End Sub

    Private Sub InitializeComponent()
        dgv送信対象 = New System.Windows.Forms.DataGridView()
        lblメッセージ = New System.Windows.Forms.Label()
        lblヘッダ文字 = New System.Windows.Forms.Label()
        txtヘッダ文字 = New System.Windows.Forms.TextBox()
        btn送信 = New System.Windows.Forms.Button()
        btnキャンセル = New System.Windows.Forms.Button()
        CType(dgv送信対象, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        With dgv送信対象
            .Name = "dgv送信対象"
            .Location = New System.Drawing.Point(12, 12)
            .Size = New System.Drawing.Size(660, 300)
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
            .RowHeadersVisible = False
            .SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
            .AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        End With
        With lblメッセージ
            .Name = "lblメッセージ"
            .Location = New System.Drawing.Point(12, 320)
            .Size = New System.Drawing.Size(660, 20)
        End With
        With lblヘッダ文字
            .Name = "lblヘッダ文字"
            .Location = New System.Drawing.Point(12, 348)
            .Size = New System.Drawing.Size(120, 20)
            .Text = "FAXヘッダ文字"
        End With
        With txtヘッダ文字
            .Name = "txtヘッダ文字"
            .Location = New System.Drawing.Point(140, 345)
            .Size = New System.Drawing.Size(532, 20)
        End With
        With btn送信
            .Name = "btn送信"
            .Location = New System.Drawing.Point(484, 378)
            .Size = New System.Drawing.Size(90, 28)
            .Text = "送信"
            .UseVisualStyleBackColor = True
        End With
        With btnキャンセル
            .Name = "btnキャンセル"
            .Location = New System.Drawing.Point(582, 378)
            .Size = New System.Drawing.Size(90, 28)
            .Text = "キャンセル"
            .UseVisualStyleBackColor = True
        End With
        Me.ClientSize = New System.Drawing.Size(684, 418)
        Me.Controls.Add(dgv送信対象)
        Me.Controls.Add(lblメッセージ)
        Me.Controls.Add(lblヘッダ文字)
        Me.Controls.Add(txtヘッダ文字)
        Me.Controls.Add(btn送信)
        Me.Controls.Add(btnキャンセル)
        Me.CancelButton = btnキャンセル
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg利用提供票_FAX送信対象"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FAX送信"
        CType(dgv送信対象, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private Sub btn送信_Click(sender As Object, e As EventArgs) Handles btn送信.Click
        If MsgBox("FAXを送信します。よろしいですか？", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Return
        btn送信.Enabled = False
        btnキャンセル.Enabled = False
        lblメッセージ.Text = "送信しています..."
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        mWorker.RunWorkerAsync(txtヘッダ文字.Text)
    End Sub

    Private Sub mWorker_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles mWorker.RunWorkerCompleted
        Me.Cursor = System.Windows.Forms.Cursors.Default
        If e.Error IsNot Nothing Then
            MsgBox("FAX送信でエラーが発生しました。" & vbCrLf & e.Error.Message)
        End If
        If e.Error Is Nothing AndAlso Not e.Cancelled Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
        Me.Close()
    End Sub

    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
