' The year of the medicine-information download in its plainest form, written from its caller c利用者_お薬手帳 (選択された年: the chosen year's 1 January, Date.MinValue when none; OK and Cancel). The years offered (this year and the four before it) are chosen here; no file fixes them.
Public Class dダウンロード対象年設定
    Inherits System.Windows.Forms.Form

    Private Const 選択できる年数 As Integer = 5

    Public Sub New()
        InitializeComponent()
        Dim thisYear As Integer = Date.Today.Year
        For y As Integer = thisYear To thisYear - 選択できる年数 + 1 Step -1
            cmb対象年.Items.Add(New FCLib.cComboData(FCLib.fc.d日付関係.和暦Y(New Date(y, 1, 1)) & "（" & y & "年）", y))
        Next
        cmb対象年.SelectedIndex = 0
    End Sub

    ''' <summary>1 January of the chosen year; Date.MinValue when none is chosen.</summary>
    Public ReadOnly Property 選択された年 As Date
        Get
            Dim item As FCLib.cComboData = TryCast(cmb対象年.SelectedItem, FCLib.cComboData)
            If item Is Nothing Then Return Date.MinValue
            Return New Date(CInt(item.キー値), 1, 1)
        End Get
    End Property

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmb対象年 = New System.Windows.Forms.ComboBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 20)
        Me.Label1.Text = "ダウンロード対象年"
        Me.cmb対象年.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb対象年.Location = New System.Drawing.Point(138, 12)
        Me.cmb対象年.Name = "cmb対象年"
        Me.cmb対象年.Size = New System.Drawing.Size(170, 20)
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Location = New System.Drawing.Point(120, 50)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(92, 28)
        Me.OK_Button.Text = "OK"
        Me.OK_Button.UseVisualStyleBackColor = True
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(216, 50)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(92, 28)
        Me.Cancel_Button.Text = "キャンセル"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(320, 90)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmb対象年)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dダウンロード対象年設定"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "お薬情報ダウンロード対象年"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb対象年 As System.Windows.Forms.ComboBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

End Class
