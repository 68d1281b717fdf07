<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg文例
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnキャンセル = New System.Windows.Forms.Button()
        Me.btn上書 = New System.Windows.Forms.Button()
        Me.btn挿入 = New System.Windows.Forms.Button()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.List文例 = New FirstCareV5.MySelectList()
        Me.TextBox = New System.Windows.Forms.TextBox()
        Me.btn登録 = New System.Windows.Forms.Button()
        Me.btn更新 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.GroupBox.SuspendLayout()
        Me.SuspendLayout
        '
        'btnキャンセル
        '
        Me.btnキャンセル.Location = New System.Drawing.Point(506, 226)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(75, 23)
        Me.btnキャンセル.TabIndex = 174
        Me.btnキャンセル.Text = "キャンセル"
        Me.btnキャンセル.UseVisualStyleBackColor = true
        '
        'btn上書
        '
        Me.btn上書.Location = New System.Drawing.Point(344, 226)
        Me.btn上書.Name = "btn上書"
        Me.btn上書.Size = New System.Drawing.Size(75, 23)
        Me.btn上書.TabIndex = 173
        Me.btn上書.Text = "上書"
        Me.btn上書.UseVisualStyleBackColor = true
        '
        'btn挿入
        '
        Me.btn挿入.Location = New System.Drawing.Point(425, 226)
        Me.btn挿入.Name = "btn挿入"
        Me.btn挿入.Size = New System.Drawing.Size(75, 23)
        Me.btn挿入.TabIndex = 172
        Me.btn挿入.Text = "挿入"
        Me.btn挿入.UseVisualStyleBackColor = true
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.Label2)
        Me.GroupBox.Controls.Add(Me.Label3)
        Me.GroupBox.Controls.Add(Me.Label1)
        Me.GroupBox.Controls.Add(Me.List文例)
        Me.GroupBox.Controls.Add(Me.TextBox)
        Me.GroupBox.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.GroupBox.Location = New System.Drawing.Point(12, 35)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(583, 185)
        Me.GroupBox.TabIndex = 171
        Me.GroupBox.TabStop = false
        Me.GroupBox.Text = "GroupBox1"
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(138, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "【更新日】"
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Location = New System.Drawing.Point(277, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 12)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "【内容の先頭】"
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(15, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "【登録日】"
        '
        'List文例
        '
        Me.List文例._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(134,Byte),Integer), CType(CType(134,Byte),Integer), CType(CType(134,Byte),Integer))
        Me.List文例._Myフォーカス_左上枠色 = System.Drawing.Color.White
        Me.List文例._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.List文例._Myフォーカス_表面色 = System.Drawing.Color.FromArgb(CType(CType(220,Byte),Integer), CType(CType(220,Byte),Integer), CType(CType(220,Byte),Integer))
        Me.List文例._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(187,Byte),Integer), CType(CType(187,Byte),Integer), CType(CType(187,Byte),Integer))
        Me.List文例._My無効_左上枠色 = System.Drawing.Color.White
        Me.List文例._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.List文例._My無効_表面色 = System.Drawing.Color.White
        Me.List文例._My行の高さ = 17
        Me.List文例._My行間 = 0
        Me.List文例._My行頭Index = -1
        Me.List文例._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(187,Byte),Integer), CType(CType(187,Byte),Integer), CType(CType(187,Byte),Integer))
        Me.List文例._My通常_左上枠色 = System.Drawing.Color.White
        Me.List文例._My通常_文字色 = System.Drawing.Color.Black
        Me.List文例._My通常_表面色 = System.Drawing.Color.White
        Me.List文例._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(136,Byte),Integer), CType(CType(136,Byte),Integer), CType(CType(136,Byte),Integer))
        Me.List文例._My選択中_左上枠色 = System.Drawing.Color.Black
        Me.List文例._My選択中_文字色 = System.Drawing.Color.White
        Me.List文例._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(136,Byte),Integer), CType(CType(136,Byte),Integer), CType(CType(136,Byte),Integer))
        Me.List文例.ListIndex = -1
        Me.List文例.Location = New System.Drawing.Point(6, 40)
        Me.List文例.Name = "List文例"
        Me.List文例.Size = New System.Drawing.Size(571, 68)
        Me.List文例.TabIndex = 2
        '
        'TextBox
        '
        Me.TextBox.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.TextBox.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TextBox.Location = New System.Drawing.Point(6, 115)
        Me.TextBox.Multiline = true
        Me.TextBox.Name = "TextBox"
        Me.TextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox.Size = New System.Drawing.Size(571, 62)
        Me.TextBox.TabIndex = 1
        '
        'btn登録
        '
        Me.btn登録.Location = New System.Drawing.Point(360, 12)
        Me.btn登録.Name = "btn登録"
        Me.btn登録.Size = New System.Drawing.Size(75, 23)
        Me.btn登録.TabIndex = 9
        Me.btn登録.Text = "登録"
        Me.btn登録.UseVisualStyleBackColor = true
        '
        'btn更新
        '
        Me.btn更新.Location = New System.Drawing.Point(441, 12)
        Me.btn更新.Name = "btn更新"
        Me.btn更新.Size = New System.Drawing.Size(75, 23)
        Me.btn更新.TabIndex = 10
        Me.btn更新.Text = "更新"
        Me.btn更新.UseVisualStyleBackColor = true
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(521, 12)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(75, 23)
        Me.btn削除.TabIndex = 11
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = true
        '
        'Dlg文例
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235,Byte),Integer), CType(CType(235,Byte),Integer), CType(CType(235,Byte),Integer))
        Me.ClientSize = New System.Drawing.Size(606, 261)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btnキャンセル)
        Me.Controls.Add(Me.btn更新)
        Me.Controls.Add(Me.btn上書)
        Me.Controls.Add(Me.btn登録)
        Me.Controls.Add(Me.btn挿入)
        Me.Controls.Add(Me.GroupBox)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "Dlg文例"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "文例"
        Me.GroupBox.ResumeLayout(false)
        Me.GroupBox.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button
    Friend WithEvents btn上書 As System.Windows.Forms.Button
    Friend WithEvents btn挿入 As System.Windows.Forms.Button
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents List文例 As FirstCareV5.MySelectList
    Friend WithEvents TextBox As System.Windows.Forms.TextBox
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn更新 As System.Windows.Forms.Button
    Friend WithEvents btn登録 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
