' Written from cV4_請求_売掛入金管理 (setダイアログ売掛入金管理金額設定), which hands over the record and its neighbours, shows the dialog and recalculates the carries after OK; the fields set are the ones the debit clearing sets for each payment method.
Option Strict Off
Option Explicit On

''' <summary>
''' Edits what was collected on one user's receivable of one month: the amount, whether it is
''' still unpaid, and the collection date, on the payment method of the record. The previous and
''' next months are shown for their carries.
''' </summary>
Public Class dlg利用者請求_売掛入金管理金額設定
    Inherits System.Windows.Forms.Form

    Public 売掛入金データ As cV4_データ_売掛入金
    Public 前月分_売掛入金データ As cV4_データ_売掛入金
    Public 翌月分_売掛入金データ As cV4_データ_売掛入金

    Friend WithEvents lbl対象 As System.Windows.Forms.Label
    Friend WithEvents lbl請求金額 As System.Windows.Forms.Label
    Friend WithEvents lbl繰越 As System.Windows.Forms.Label
    Friend WithEvents lbl回収済み金額 As System.Windows.Forms.Label
    Friend WithEvents num回収済み金額 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chk未回収 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl回収日 As System.Windows.Forms.Label
    Friend WithEvents date回収日 As System.Windows.Forms.DateTimePicker
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Function get回収済み金額() As Integer
        With 売掛入金データ
            Select Case ._p支払い方法
                Case cV4_データ_売掛入金.en支払い方法.現金集金 : Return .現金集金_回収済み金額
                Case cV4_データ_売掛入金.en支払い方法.指定口座振込 : Return .口座振込み_回収済み金額
                Case cV4_データ_売掛入金.en支払い方法.口座自動引落 : Return ._p自動引落し_回収済み金額
                Case Else : Return .その他_回収済み金額
            End Select
        End With
    End Function

    Private Sub dlg_Load(sender As Object, e As EventArgs) Handles Me.Load
        If 売掛入金データ Is Nothing Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
            Return
        End If
        With 売掛入金データ
            lbl対象.Text = .氏名 & "  " & FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.西暦YM_Int2Date月初(.対象年月), False) & "分  (" & ._p支払い方法.ToString & ")"
            lbl請求金額.Text = "当月請求金額  " & Format(._p当月_請求金額, "#,##0") & " 円"
            lbl繰越.Text = "前月からの繰越し " & Format(.合計_前月繰越し分, "#,##0") & " 円" &
                           If(前月分_売掛入金データ Is Nothing, "", "（前月請求 " & Format(前月分_売掛入金データ.合計_当月請求金額, "#,##0") & " 円）") &
                           If(翌月分_売掛入金データ Is Nothing, "", "  翌月分あり")
            num回収済み金額.Value = Math.Max(num回収済み金額.Minimum, Math.Min(num回収済み金額.Maximum, get回収済み金額()))
            Dim is引落 As Boolean = (._p支払い方法 = cV4_データ_売掛入金.en支払い方法.口座自動引落)
            chk未回収.Enabled = Not is引落
            Select Case ._p支払い方法
                Case cV4_データ_売掛入金.en支払い方法.現金集金 : chk未回収.Checked = .現金集金_未回収フラグ
                Case cV4_データ_売掛入金.en支払い方法.指定口座振込 : chk未回収.Checked = .口座振込み_未回収フラグ
                Case cV4_データ_売掛入金.en支払い方法.口座自動引落 : chk未回収.Checked = False
                Case Else : chk未回収.Checked = .その他_未回収フラグ
            End Select
        End With
        date回収日.Value = Today
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Dim i金額 As Integer = CInt(num回収済み金額.Value)
        With 売掛入金データ
            Select Case ._p支払い方法
                Case cV4_データ_売掛入金.en支払い方法.現金集金
                    .現金集金_回収済み金額 = i金額 : .現金集金_未回収フラグ = chk未回収.Checked
                Case cV4_データ_売掛入金.en支払い方法.指定口座振込
                    .口座振込み_回収済み金額 = i金額 : .口座振込み_未回収フラグ = chk未回収.Checked
                Case cV4_データ_売掛入金.en支払い方法.口座自動引落
                    ._p自動引落し_回収済み金額 = i金額
                Case Else
                    .その他_回収済み金額 = i金額 : .その他_未回収フラグ = chk未回収.Checked
            End Select
            .Set合計_回収済み金額()
            If 0 <> i金額 Then .Set支払い方法_回収日(date回収日.Value.Date)
            .ログ設定("売掛入金管理画面で金額を設定")
        End With
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub InitializeComponent()
        Me.lbl対象 = New System.Windows.Forms.Label()
        Me.lbl請求金額 = New System.Windows.Forms.Label()
        Me.lbl繰越 = New System.Windows.Forms.Label()
        Me.lbl回収済み金額 = New System.Windows.Forms.Label()
        Me.num回収済み金額 = New System.Windows.Forms.NumericUpDown()
        Me.chk未回収 = New System.Windows.Forms.CheckBox()
        Me.lbl回収日 = New System.Windows.Forms.Label()
        Me.date回収日 = New System.Windows.Forms.DateTimePicker()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        CType(Me.num回収済み金額, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.lbl対象.Location = New System.Drawing.Point(12, 9)
        Me.lbl対象.Size = New System.Drawing.Size(380, 18)
        Me.lbl請求金額.Location = New System.Drawing.Point(12, 32)
        Me.lbl請求金額.Size = New System.Drawing.Size(380, 18)
        Me.lbl繰越.Location = New System.Drawing.Point(12, 55)
        Me.lbl繰越.Size = New System.Drawing.Size(380, 18)
        Me.lbl回収済み金額.Location = New System.Drawing.Point(12, 88)
        Me.lbl回収済み金額.Size = New System.Drawing.Size(100, 18)
        Me.lbl回収済み金額.Text = "回収済み金額"
        Me.num回収済み金額.Location = New System.Drawing.Point(116, 86)
        Me.num回収済み金額.Maximum = New Decimal(99999999)
        Me.num回収済み金額.Minimum = New Decimal(-99999999)
        Me.num回収済み金額.ThousandsSeparator = True
        Me.num回収済み金額.Size = New System.Drawing.Size(120, 20)
        Me.chk未回収.Location = New System.Drawing.Point(250, 87)
        Me.chk未回収.Size = New System.Drawing.Size(120, 20)
        Me.chk未回収.Text = "未回収"
        Me.lbl回収日.Location = New System.Drawing.Point(12, 120)
        Me.lbl回収日.Size = New System.Drawing.Size(100, 18)
        Me.lbl回収日.Text = "回収日"
        Me.date回収日.Location = New System.Drawing.Point(116, 117)
        Me.date回収日.Size = New System.Drawing.Size(160, 20)
        Me.OK_Button.Location = New System.Drawing.Point(236, 156)
        Me.OK_Button.Size = New System.Drawing.Size(75, 25)
        Me.OK_Button.Text = "OK"
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(317, 156)
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 25)
        Me.Cancel_Button.Text = "キャンセル"
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(404, 192)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lbl対象, Me.lbl請求金額, Me.lbl繰越, Me.lbl回収済み金額, Me.num回収済み金額,
                                                                 Me.chk未回収, Me.lbl回収日, Me.date回収日, Me.OK_Button, Me.Cancel_Button})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "売掛入金管理 金額設定"
        CType(Me.num回収済み金額, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub
End Class
