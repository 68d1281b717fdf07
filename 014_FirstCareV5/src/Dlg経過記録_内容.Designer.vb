<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg経過記録_内容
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
        Me.btnキャンセル = New System.Windows.Forms.Button()
        Me.btn上書 = New System.Windows.Forms.Button()
        Me.btn挿入 = New System.Windows.Forms.Button()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.lbl場所 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl分類 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmb分類 = New MySentakuCombo()
        Me.List文例 = New MySelectList()
        Me.GroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnキャンセル
        '
        Me.btnキャンセル.Location = New System.Drawing.Point(506, 269)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(75, 23)
        Me.btnキャンセル.TabIndex = 174
        Me.btnキャンセル.Text = "キャンセル"
        Me.btnキャンセル.UseVisualStyleBackColor = True
        '
        'btn上書
        '
        Me.btn上書.Location = New System.Drawing.Point(344, 269)
        Me.btn上書.Name = "btn上書"
        Me.btn上書.Size = New System.Drawing.Size(75, 23)
        Me.btn上書.TabIndex = 173
        Me.btn上書.Text = "上書"
        Me.btn上書.UseVisualStyleBackColor = True
        '
        'btn挿入
        '
        Me.btn挿入.Location = New System.Drawing.Point(425, 269)
        Me.btn挿入.Name = "btn挿入"
        Me.btn挿入.Size = New System.Drawing.Size(75, 23)
        Me.btn挿入.TabIndex = 172
        Me.btn挿入.Text = "挿入"
        Me.btn挿入.UseVisualStyleBackColor = True
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.lbl分類)
        Me.GroupBox.Controls.Add(Me.Label7)
        Me.GroupBox.Controls.Add(Me.lbl場所)
        Me.GroupBox.Controls.Add(Me.Label5)
        Me.GroupBox.Controls.Add(Me.cmb分類)
        Me.GroupBox.Controls.Add(Me.Label4)
        Me.GroupBox.Controls.Add(Me.TextBox)
        Me.GroupBox.Controls.Add(Me.Label2)
        Me.GroupBox.Controls.Add(Me.Label3)
        Me.GroupBox.Controls.Add(Me.Label1)
        Me.GroupBox.Controls.Add(Me.List文例)
        Me.GroupBox.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox.Location = New System.Drawing.Point(12, 3)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(583, 260)
        Me.GroupBox.TabIndex = 171
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "GroupBox1"
        '
        'lbl場所
        '
        Me.lbl場所.AutoSize = True
        Me.lbl場所.Location = New System.Drawing.Point(70, 242)
        Me.lbl場所.Name = "lbl場所"
        Me.lbl場所.Size = New System.Drawing.Size(29, 12)
        Me.lbl場所.TabIndex = 178
        Me.lbl場所.Text = "場所"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(25, 242)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 177
        Me.Label5.Text = "場所"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(25, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 176
        Me.Label4.Text = "分類"
        '
        'TextBox
        '
        Me.TextBox.Location = New System.Drawing.Point(6, 146)
        Me.TextBox.Multiline = True
        Me.TextBox.Name = "TextBox"
        Me.TextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox.Size = New System.Drawing.Size(571, 63)
        Me.TextBox.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(138, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "【更新日】"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(277, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 12)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "【内容の先頭】"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "【登録日】"
        '
        'lbl分類
        '
        Me.lbl分類.AutoSize = True
        Me.lbl分類.Location = New System.Drawing.Point(70, 220)
        Me.lbl分類.Name = "lbl分類"
        Me.lbl分類.Size = New System.Drawing.Size(29, 12)
        Me.lbl分類.TabIndex = 180
        Me.lbl分類.Text = "分類"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(25, 220)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 179
        Me.Label7.Text = "分類"
        '
        'cmb分類
        '
        Me.cmb分類._is数値以外入力不許可 = False
        Me.cmb分類._MyMax漢字文字数 = 0
        Me.cmb分類._Myかな漢字モード = False
        Me.cmb分類._Myかな漢字モード_半角カタカナ固定 = False
        Me.cmb分類._Myツールチップ = Nothing
        Me.cmb分類._Myデータ取得または設定 = ""
        Me.cmb分類._Myヒストリ項目名 = Nothing
        Me.cmb分類.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.cmb分類.Location = New System.Drawing.Point(72, 25)
        Me.cmb分類.Name = "cmb分類"
        Me.cmb分類.Size = New System.Drawing.Size(150, 20)
        Me.cmb分類.TabIndex = 175
        '
        'List文例
        '
        Me.List文例._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.List文例._Myフォーカス_左上枠色 = System.Drawing.Color.White
        Me.List文例._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.List文例._Myフォーカス_表面色 = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.List文例._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.List文例._My無効_左上枠色 = System.Drawing.Color.White
        Me.List文例._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.List文例._My無効_表面色 = System.Drawing.Color.White
        Me.List文例._My行の高さ = 17
        Me.List文例._My行間 = 0
        Me.List文例._My行頭Index = -1
        Me.List文例._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.List文例._My通常_左上枠色 = System.Drawing.Color.White
        Me.List文例._My通常_文字色 = System.Drawing.Color.Black
        Me.List文例._My通常_表面色 = System.Drawing.Color.White
        Me.List文例._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.List文例._My選択中_左上枠色 = System.Drawing.Color.Black
        Me.List文例._My選択中_文字色 = System.Drawing.Color.White
        Me.List文例._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.List文例.ListIndex = -1
        Me.List文例.Location = New System.Drawing.Point(6, 70)
        Me.List文例.Name = "List文例"
        Me.List文例.Size = New System.Drawing.Size(571, 68)
        Me.List文例.TabIndex = 2
        '
        'Dlg経過記録_内容
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(606, 301)
        Me.Controls.Add(Me.btnキャンセル)
        Me.Controls.Add(Me.btn上書)
        Me.Controls.Add(Me.btn挿入)
        Me.Controls.Add(Me.GroupBox)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dlg経過記録_内容"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "文例"
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button
    Friend WithEvents btn上書 As System.Windows.Forms.Button
    Friend WithEvents btn挿入 As System.Windows.Forms.Button
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents List文例 As MySelectList
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmb分類 As MySentakuCombo
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbl場所 As System.Windows.Forms.Label
    Friend WithEvents lbl分類 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
