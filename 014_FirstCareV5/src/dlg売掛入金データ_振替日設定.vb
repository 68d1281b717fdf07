' Written from cV4_請求_売掛入金管理 (the debit-request export), which sets 選択済み_振替日, shows the dialog and reads the date back.
Option Strict Off
Option Explicit On

''' <summary>Asks the debit date written into the request file; Cancel stops the export.</summary>
Public Class dlg売掛入金データ_振替日設定
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl説明 As System.Windows.Forms.Label
    Friend WithEvents date振替日 As System.Windows.Forms.DateTimePicker
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>The debit date; set before showing, read after OK.</summary>
    Public Property 選択済み_振替日 As Date
        Get
            Return date振替日.Value.Date
        End Get
        Set(value As Date)
            If value < date振替日.MinDate OrElse value > date振替日.MaxDate Then value = Today
            date振替日.Value = value
        End Set
    End Property

    Private Sub InitializeComponent()
        Me.lbl説明 = New System.Windows.Forms.Label()
        Me.date振替日 = New System.Windows.Forms.DateTimePicker()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lbl説明.Location = New System.Drawing.Point(12, 12)
        Me.lbl説明.Size = New System.Drawing.Size(300, 18)
        Me.lbl説明.Text = "口座振替（引落し）日を指定してください。"
        Me.date振替日.Format = System.Windows.Forms.DateTimePickerFormat.Long
        Me.date振替日.Location = New System.Drawing.Point(12, 38)
        Me.date振替日.Size = New System.Drawing.Size(180, 20)
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Location = New System.Drawing.Point(150, 74)
        Me.OK_Button.Size = New System.Drawing.Size(75, 25)
        Me.OK_Button.Text = "OK"
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(231, 74)
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 25)
        Me.Cancel_Button.Text = "キャンセル"
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(320, 110)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lbl説明, Me.date振替日, Me.OK_Button, Me.Cancel_Button})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "振替日の設定"
        Me.ResumeLayout(False)
    End Sub
End Class
