' The options of the rented-equipment CSV output in its plainest form, written from its caller c登録_TOP画面 (ckbInvalid: only valid items; the order radios rbtSortItemCd / rbtSortItemKana / rbtSortItemType; OK and Cancel).
Public Class dlg福祉用具貸与品CSV出力オプション
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ckbInvalid = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbtSortItemCd = New System.Windows.Forms.RadioButton()
        Me.rbtSortItemKana = New System.Windows.Forms.RadioButton()
        Me.rbtSortItemType = New System.Windows.Forms.RadioButton()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.ckbInvalid.Location = New System.Drawing.Point(12, 12)
        Me.ckbInvalid.Name = "ckbInvalid"
        Me.ckbInvalid.Size = New System.Drawing.Size(396, 22)
        Me.ckbInvalid.Text = "無効な貸与品は出力しない"
        Me.GroupBox1.Location = New System.Drawing.Point(12, 42)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(396, 102)
        Me.GroupBox1.Text = "出力順"
        Me.rbtSortItemCd.Checked = True
        Me.rbtSortItemCd.Location = New System.Drawing.Point(12, 20)
        Me.rbtSortItemCd.Name = "rbtSortItemCd"
        Me.rbtSortItemCd.Size = New System.Drawing.Size(360, 22)
        Me.rbtSortItemCd.Text = "商品コード順"
        Me.GroupBox1.Controls.Add(Me.rbtSortItemCd)
        Me.rbtSortItemKana.Location = New System.Drawing.Point(12, 46)
        Me.rbtSortItemKana.Name = "rbtSortItemKana"
        Me.rbtSortItemKana.Size = New System.Drawing.Size(360, 22)
        Me.rbtSortItemKana.Text = "商品名カナ順"
        Me.GroupBox1.Controls.Add(Me.rbtSortItemKana)
        Me.rbtSortItemType.Location = New System.Drawing.Point(12, 72)
        Me.rbtSortItemType.Name = "rbtSortItemType"
        Me.rbtSortItemType.Size = New System.Drawing.Size(360, 22)
        Me.rbtSortItemType.Text = "貸与品の種類順"
        Me.GroupBox1.Controls.Add(Me.rbtSortItemType)
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Location = New System.Drawing.Point(220, 156)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(92, 28)
        Me.OK_Button.Text = "OK"
        Me.OK_Button.UseVisualStyleBackColor = True
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(316, 156)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(92, 28)
        Me.Cancel_Button.Text = "キャンセル"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(420, 196)
        Me.Controls.Add(Me.ckbInvalid)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg福祉用具貸与品CSV出力オプション"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "福祉用具貸与品情報CSV出力"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents ckbInvalid As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtSortItemCd As System.Windows.Forms.RadioButton
    Friend WithEvents rbtSortItemKana As System.Windows.Forms.RadioButton
    Friend WithEvents rbtSortItemType As System.Windows.Forms.RadioButton
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

End Class
