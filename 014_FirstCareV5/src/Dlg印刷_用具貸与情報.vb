' The print dialog of the rented-equipment list in its plainest form, written from its controller c印刷ダイアログ_用具貸与情報 (order radios rb商品名順 / rb商品コード順 / rb種類順, chk事業所ごと, OK and Cancel).
Public Class Dlg印刷_用具貸与情報
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rb商品名順 = New System.Windows.Forms.RadioButton()
        Me.rb商品コード順 = New System.Windows.Forms.RadioButton()
        Me.rb種類順 = New System.Windows.Forms.RadioButton()
        Me.chk事業所ごと = New System.Windows.Forms.CheckBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(396, 102)
        Me.GroupBox1.Text = "印刷順"
        Me.rb商品名順.Location = New System.Drawing.Point(12, 20)
        Me.rb商品名順.Name = "rb商品名順"
        Me.rb商品名順.Size = New System.Drawing.Size(360, 22)
        Me.rb商品名順.Text = "商品名順"
        Me.GroupBox1.Controls.Add(Me.rb商品名順)
        Me.rb商品コード順.Location = New System.Drawing.Point(12, 46)
        Me.rb商品コード順.Name = "rb商品コード順"
        Me.rb商品コード順.Size = New System.Drawing.Size(360, 22)
        Me.rb商品コード順.Text = "商品コード順"
        Me.GroupBox1.Controls.Add(Me.rb商品コード順)
        Me.rb種類順.Location = New System.Drawing.Point(12, 72)
        Me.rb種類順.Name = "rb種類順"
        Me.rb種類順.Size = New System.Drawing.Size(360, 22)
        Me.rb種類順.Text = "種類順"
        Me.GroupBox1.Controls.Add(Me.rb種類順)
        Me.chk事業所ごと.Location = New System.Drawing.Point(12, 122)
        Me.chk事業所ごと.Name = "chk事業所ごと"
        Me.chk事業所ごと.Size = New System.Drawing.Size(396, 22)
        Me.chk事業所ごと.Text = "提供事業所ごとに印刷する"
        Me.OK_Button.Location = New System.Drawing.Point(220, 156)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(92, 28)
        Me.OK_Button.Text = "OK"
        Me.OK_Button.UseVisualStyleBackColor = True
        Me.Cancel_Button.Location = New System.Drawing.Point(316, 156)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(92, 28)
        Me.Cancel_Button.Text = "キャンセル"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        Me.ClientSize = New System.Drawing.Size(420, 196)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chk事業所ごと)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dlg印刷_用具貸与情報"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "用具貸与情報印刷"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rb商品名順 As System.Windows.Forms.RadioButton
    Friend WithEvents rb商品コード順 As System.Windows.Forms.RadioButton
    Friend WithEvents rb種類順 As System.Windows.Forms.RadioButton
    Friend WithEvents chk事業所ごと As System.Windows.Forms.CheckBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

End Class
