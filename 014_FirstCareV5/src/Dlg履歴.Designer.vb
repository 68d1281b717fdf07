<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg履歴
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.List履歴 = New FirstCareV5.MySelectList()
        Me.TextBox = New System.Windows.Forms.TextBox()
        Me.btnキャンセル = New System.Windows.Forms.Button()
        Me.btn挿入 = New System.Windows.Forms.Button()
        Me.btn上書 = New System.Windows.Forms.Button()
        Me.GroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.Label3)
        Me.GroupBox.Controls.Add(Me.Label1)
        Me.GroupBox.Controls.Add(Me.List履歴)
        Me.GroupBox.Controls.Add(Me.TextBox)
        Me.GroupBox.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(583, 185)
        Me.GroupBox.TabIndex = 0
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "GroupBox1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(149, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 12)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "【内容の先頭】"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "【更新日】"
        '
        'List履歴
        '
        Me.List履歴._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.List履歴._Myフォーカス_左上枠色 = System.Drawing.Color.White
        Me.List履歴._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.List履歴._Myフォーカス_表面色 = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.List履歴._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.List履歴._My無効_左上枠色 = System.Drawing.Color.White
        Me.List履歴._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.List履歴._My無効_表面色 = System.Drawing.Color.White
        Me.List履歴._My行の高さ = 17
        Me.List履歴._My行間 = 0
        Me.List履歴._My行頭Index = -1
        Me.List履歴._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.List履歴._My通常_左上枠色 = System.Drawing.Color.White
        Me.List履歴._My通常_文字色 = System.Drawing.Color.Black
        Me.List履歴._My通常_表面色 = System.Drawing.Color.White
        Me.List履歴._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.List履歴._My選択中_左上枠色 = System.Drawing.Color.Black
        Me.List履歴._My選択中_文字色 = System.Drawing.Color.White
        Me.List履歴._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.List履歴.ListIndex = -1
        Me.List履歴.Location = New System.Drawing.Point(6, 38)
        Me.List履歴.Name = "List履歴"
        Me.List履歴.Size = New System.Drawing.Size(571, 69)
        Me.List履歴.TabIndex = 2
        '
        'TextBox
        '
        Me.TextBox.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox.Location = New System.Drawing.Point(6, 117)
        Me.TextBox.Multiline = True
        Me.TextBox.Name = "TextBox"
        Me.TextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox.Size = New System.Drawing.Size(571, 62)
        Me.TextBox.TabIndex = 1
        '
        'btnキャンセル
        '
        Me.btnキャンセル.Location = New System.Drawing.Point(506, 203)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(75, 23)
        Me.btnキャンセル.TabIndex = 170
        Me.btnキャンセル.Text = "キャンセル"
        Me.btnキャンセル.UseVisualStyleBackColor = True
        '
        'btn挿入
        '
        Me.btn挿入.Location = New System.Drawing.Point(425, 203)
        Me.btn挿入.Name = "btn挿入"
        Me.btn挿入.Size = New System.Drawing.Size(75, 23)
        Me.btn挿入.TabIndex = 169
        Me.btn挿入.Text = "挿入"
        Me.btn挿入.UseVisualStyleBackColor = True
        '
        'btn上書
        '
        Me.btn上書.Location = New System.Drawing.Point(344, 203)
        Me.btn上書.Name = "btn上書"
        Me.btn上書.Size = New System.Drawing.Size(75, 23)
        Me.btn上書.TabIndex = 169
        Me.btn上書.Text = "上書"
        Me.btn上書.UseVisualStyleBackColor = True
        '
        'Dlg履歴
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(606, 238)
        Me.Controls.Add(Me.btnキャンセル)
        Me.Controls.Add(Me.btn上書)
        Me.Controls.Add(Me.btn挿入)
        Me.Controls.Add(Me.GroupBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dlg履歴"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "履歴"
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox As GroupBox
    Friend WithEvents btnキャンセル As Button
    Friend WithEvents btn挿入 As Button
    Friend WithEvents TextBox As TextBox
    Friend WithEvents List履歴 As MySelectList
    Friend WithEvents btn上書 As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
End Class
