' Written from its caller (c維持管理_TOP's 認証番号再設定: btn体験版試用 hidden, ShowDialog, Cancel leaves, MireTraScheduled read, otherwise the program restarts) and the licence checks of m認証 (Check認証番号の妥当性 through FcLicense).

''' <summary>
''' Enters a new licence number (認証番号) for the office number the licence was issued for. OK stores
''' the number only when m認証.Check認証番号の妥当性 accepts it; a number it refuses is never stored and
''' the dialog stays open. Nothing here grants a licence or a trial by itself.
''' </summary>
Public Class d認証
    Inherits System.Windows.Forms.Form

    ''' <summary>True when a remote-support (MireTra) session was booked from this dialog; this dialog books none.</summary>
    Public ReadOnly Property MireTraScheduled As Boolean
        Get
            Return False
        End Get
    End Property

    Friend WithEvents lbl事業所番号 As System.Windows.Forms.Label
    Friend WithEvents txt事業所番号 As System.Windows.Forms.TextBox
    Friend WithEvents lbl認証番号 As System.Windows.Forms.Label
    Friend WithEvents txt認証番号 As System.Windows.Forms.TextBox
    Friend WithEvents btn体験版試用 As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl事業所番号 = New System.Windows.Forms.Label
        Me.txt事業所番号 = New System.Windows.Forms.TextBox
        Me.lbl認証番号 = New System.Windows.Forms.Label
        Me.txt認証番号 = New System.Windows.Forms.TextBox
        Me.btn体験版試用 = New System.Windows.Forms.Button
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lbl事業所番号.Text = "事業所番号" : Me.lbl事業所番号.AutoSize = True : Me.lbl事業所番号.Location = New System.Drawing.Point(12, 15)
        Me.txt事業所番号.ReadOnly = True
        Me.txt事業所番号.Location = New System.Drawing.Point(90, 12) : Me.txt事業所番号.Size = New System.Drawing.Size(120, 19)
        Me.lbl認証番号.Text = "認証番号" : Me.lbl認証番号.AutoSize = True : Me.lbl認証番号.Location = New System.Drawing.Point(12, 43)
        Me.txt認証番号.Location = New System.Drawing.Point(90, 40) : Me.txt認証番号.Size = New System.Drawing.Size(330, 19)
        Me.txt認証番号.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.btn体験版試用.Text = "体験版で試用" : Me.btn体験版試用.Location = New System.Drawing.Point(12, 76) : Me.btn体験版試用.Size = New System.Drawing.Size(100, 23)
        Me.OK_Button.Text = "OK" : Me.OK_Button.Location = New System.Drawing.Point(264, 76) : Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.Text = "キャンセル" : Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(345, 76) : Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(432, 110)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lbl事業所番号, Me.txt事業所番号, Me.lbl認証番号, Me.txt認証番号, Me.btn体験版試用, Me.OK_Button, Me.Cancel_Button})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False : Me.MinimizeBox = False : Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "d認証"
        Me.Text = "認証番号の設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private Sub d認証_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txt事業所番号.Text = PropDB.get_FC_認証時の事業所番号(False)
        txt認証番号.Text = ""
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Dim no As String = txt認証番号.Text.Trim
        If "" = no Then MsgBox("認証番号を入力してください。") : Return
        ' The licence check decides alone; a refused number is not stored.
        If Not m認証.Check認証番号の妥当性(txt事業所番号.Text.Trim, no) Then
            MsgBox("認証番号が正しくありません。", MsgBoxStyle.Exclamation)
            Return
        End If
        PropDB.FC_認証番号 = no
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>Closes as Cancel without storing anything: starting a trial is not this dialog's to grant.</summary>
    Private Sub btn体験版試用_Click(sender As Object, e As EventArgs) Handles btn体験版試用.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
