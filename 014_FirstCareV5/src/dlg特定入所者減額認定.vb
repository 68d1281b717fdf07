' Written from its caller (c利用者_負担 screen: 食費 in, 第n段階 and the five daily limits out) and the stage test of the user list (食費 300 / 390 / 650 = 第1 / 2 / 3段階).
' The limits are the public scheme's 特定入所者介護サービス費 負担限度額 (daily, yen) in force from 2016-08-01 to 2021-07-31
' (the period whose 食費 the stage test above uses); from 2021-08 stage 3 is split and these amounts no longer hold.

''' <summary>
''' Picks the 負担限度額認定 stage of a user and returns that stage's daily limits: 食費, 従来型個室 (個室),
''' 多床室, ユニット型個室, ユニット型準個室. 第n段階 is 0 when 該当なし is chosen (the caller then changes nothing).
''' </summary>
Public Class dlg特定入所者減額認定
    Inherits System.Windows.Forms.Form

    Public 第n段階 As Integer
    Public 食費 As Integer
    Public 個室 As Integer
    Public 多床室 As Integer
    Public ユニット型個室 As Integer
    Public ユニット型準個室 As Integer

    Friend WithEvents rdo第1段階 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo第2段階 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo第3段階 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo該当なし As System.Windows.Forms.RadioButton
    Friend WithEvents chk特養従来型個室 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl限度額 As System.Windows.Forms.Label
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.rdo第1段階 = New System.Windows.Forms.RadioButton
        Me.rdo第2段階 = New System.Windows.Forms.RadioButton
        Me.rdo第3段階 = New System.Windows.Forms.RadioButton
        Me.rdo該当なし = New System.Windows.Forms.RadioButton
        Me.chk特養従来型個室 = New System.Windows.Forms.CheckBox
        Me.lbl限度額 = New System.Windows.Forms.Label
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.rdo第1段階.Text = "第1段階" : Me.rdo第1段階.AutoSize = True : Me.rdo第1段階.Location = New System.Drawing.Point(16, 14)
        Me.rdo第2段階.Text = "第2段階" : Me.rdo第2段階.AutoSize = True : Me.rdo第2段階.Location = New System.Drawing.Point(96, 14)
        Me.rdo第3段階.Text = "第3段階" : Me.rdo第3段階.AutoSize = True : Me.rdo第3段階.Location = New System.Drawing.Point(176, 14)
        Me.rdo該当なし.Text = "該当なし" : Me.rdo該当なし.AutoSize = True : Me.rdo該当なし.Location = New System.Drawing.Point(256, 14)
        Me.chk特養従来型個室.Text = "介護老人福祉施設・短期入所生活介護の従来型個室" : Me.chk特養従来型個室.AutoSize = True
        Me.chk特養従来型個室.Location = New System.Drawing.Point(16, 42)
        Me.lbl限度額.Location = New System.Drawing.Point(16, 70) : Me.lbl限度額.Size = New System.Drawing.Size(320, 80)
        Me.OK_Button.Text = "OK" : Me.OK_Button.Location = New System.Drawing.Point(180, 160) : Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.Text = "キャンセル" : Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(261, 160) : Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(350, 196)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.rdo第1段階, Me.rdo第2段階, Me.rdo第3段階, Me.rdo該当なし, Me.chk特養従来型個室, Me.lbl限度額, Me.OK_Button, Me.Cancel_Button})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False : Me.MinimizeBox = False : Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "dlg特定入所者減額認定"
        Me.Text = "負担限度額認定"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private Sub dlg特定入所者減額認定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The stage shown first is the one the given 食費 stands for.
        Select Case 食費
            Case 1 To 300 : rdo第1段階.Checked = True
            Case 390 : rdo第2段階.Checked = True
            Case 650 : rdo第3段階.Checked = True
            Case Else : rdo該当なし.Checked = True
        End Select
        Set限度額()
    End Sub

    Private Sub 選択_Changed(sender As Object, e As EventArgs) Handles rdo第1段階.CheckedChanged, rdo第2段階.CheckedChanged, rdo第3段階.CheckedChanged, rdo該当なし.CheckedChanged, chk特養従来型個室.CheckedChanged
        Set限度額()
    End Sub

    ''' <summary>The daily limits of the chosen stage (2016-08 to 2021-07).</summary>
    Private Sub Set限度額()
        Dim 特養 As Boolean = chk特養従来型個室.Checked
        If rdo第1段階.Checked Then
            第n段階 = 1 : 食費 = 300 : ユニット型個室 = 820 : ユニット型準個室 = 490 : 個室 = If(特養, 320, 490) : 多床室 = 0
        ElseIf rdo第2段階.Checked Then
            第n段階 = 2 : 食費 = 390 : ユニット型個室 = 820 : ユニット型準個室 = 490 : 個室 = If(特養, 420, 490) : 多床室 = 370
        ElseIf rdo第3段階.Checked Then
            第n段階 = 3 : 食費 = 650 : ユニット型個室 = 1310 : ユニット型準個室 = 1310 : 個室 = If(特養, 820, 1310) : 多床室 = 370
        Else
            第n段階 = 0
        End If
        If 第n段階 = 0 Then
            lbl限度額.Text = "負担限度額の適用はありません。"
        Else
            lbl限度額.Text = String.Format("食費 {0}円　ユニット型個室 {1}円　ユニット型準個室 {2}円" & vbCrLf & "従来型個室 {3}円　多床室 {4}円（日額）", 食費, ユニット型個室, ユニット型準個室, 個室, 多床室)
        End If
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Set限度額()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
