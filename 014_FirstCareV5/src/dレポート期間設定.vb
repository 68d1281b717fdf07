''' <summary>
''' A modal dialog for picking a report posting period from up to three configured day counts, or
''' for stopping an existing report. Each period button sets DialogResult to OK, stores the deadline
''' and the chosen index (0 to 2), and then closes the dialog. The caller reads 通知期限 and 通知_選択項目
''' after the dialog closes.
''' </summary>
Public Class dレポート期間設定

    '通知期限
    Private m通知期限 As Date
    '選択された通知項目
    Private m通知_選択項目 As Integer

    Public Sub New(ByVal _通知期限日 As Date)
        InitializeComponent()
        Dim periods() As Integer = {mCashManager.m初期値情報.レポート掲載期間1, mCashManager.m初期値情報.レポート掲載期間2, mCashManager.m初期値情報.レポート掲載期間3}
        Dim btns() As Button = {btnレポート1, btnレポート2, btnレポート3}

        For i As Integer = 0 To 2
            ' A period of zero or less labels the button 未使用 and disables it, so that button's
            ' click handler cannot run.
            If periods(i) > 0 Then
                btns(i).Text = String.Format("{0}日間", periods(i))
            Else
                btns(i).Text = "未使用"
                btns(i).Enabled = False
            End If
        Next

        ' A Date compared with Nothing tests for DateTime.MinValue, so the stop button appears
        ' only when the caller passes a real deadline.
        If _通知期限日 = Nothing Then
            Me.btnレポート_掲載なし.Enabled = False
            Me.btnレポート_掲載なし.Visible = False
        Else
            Me.btnレポート_掲載なし.Enabled = True
            Me.btnレポート_掲載なし.Visible = True
            Me.btnレポート_掲載なし.Text = "レポートをやめる"
        End If

    End Sub

    Public ReadOnly Property 通知期限 As Date
        Get
            Return m通知期限
        End Get
    End Property

    Public ReadOnly Property 通知_選択項目 As Integer
        Get
            Return m通知_選択項目
        End Get
    End Property

    Private Sub btn申し送り1_Click(sender As Object, e As EventArgs) Handles btnレポート1.Click
        DialogResult = Windows.Forms.DialogResult.OK
        ' Formatting with 00:00:00 drops the time of day: with a period of 7, the deadline is
        ' midnight seven days after today.
        m通知期限 = FCLib.DateJp.Parse(Now.AddDays(mCashManager.m初期値情報.レポート掲載期間1).ToString("yyyy/MM/dd 00:00:00"))
        m通知_選択項目 = 0
        Me.Close()
    End Sub

    Private Sub btn申し送り2_Click(sender As Object, e As EventArgs) Handles btnレポート2.Click
        DialogResult = Windows.Forms.DialogResult.OK
        m通知期限 = FCLib.DateJp.Parse(Now.AddDays(mCashManager.m初期値情報.レポート掲載期間2).ToString("yyyy/MM/dd 00:00:00"))
        m通知_選択項目 = 1
        Me.Close()
    End Sub

    Private Sub btn申し送り3_Click(sender As Object, e As EventArgs) Handles btnレポート3.Click
        DialogResult = Windows.Forms.DialogResult.OK
        m通知期限 = FCLib.DateJp.Parse(Now.AddDays(mCashManager.m初期値情報.レポート掲載期間3).ToString("yyyy/MM/dd 00:00:00"))
        m通知_選択項目 = 2
        Me.Close()
    End Sub

    Private Sub btn申し送り_掲載なし_Click(sender As Object, e As EventArgs) Handles btnレポート_掲載なし.Click
        DialogResult = Windows.Forms.DialogResult.OK
        m通知期限 = Nothing
        ' Integer.MinValue marks "stop reporting", which is distinct from the indexes 0 to 2.
        m通知_選択項目 = Integer.MinValue
        Me.Close()
    End Sub

    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click
        ' On cancel, the fields keep their defaults and index 0 matches the first option, so
        ' callers must check DialogResult first.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
