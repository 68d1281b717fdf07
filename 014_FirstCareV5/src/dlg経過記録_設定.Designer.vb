<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg経過記録_設定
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btnキャンセル = New System.Windows.Forms.Button()
        Me.txtBunrei = New System.Windows.Forms.TextBox()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn編集 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn上 = New System.Windows.Forms.Button()
        Me.btn下 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnクリア = New System.Windows.Forms.Button()
        Me.lbBunrei = New System.Windows.Forms.DataGridView()
        Me.cmb場所 = New MySentakuCombo()
        Me.cmb分類 = New MySentakuCombo()
        Me.Panel1.SuspendLayout()
        CType(Me.lbBunrei, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(41, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "分類"
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(484, 472)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(75, 23)
        Me.btn保存.TabIndex = 1
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        '
        'btnキャンセル
        '
        Me.btnキャンセル.Location = New System.Drawing.Point(591, 472)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(75, 23)
        Me.btnキャンセル.TabIndex = 2
        Me.btnキャンセル.Text = "キャンセル"
        Me.btnキャンセル.UseVisualStyleBackColor = True
        '
        'txtBunrei
        '
        Me.txtBunrei.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBunrei.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtBunrei.Location = New System.Drawing.Point(27, 25)
        Me.txtBunrei.MaxLength = 200
        Me.txtBunrei.Multiline = True
        Me.txtBunrei.Name = "txtBunrei"
        Me.txtBunrei.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBunrei.Size = New System.Drawing.Size(340, 60)
        Me.txtBunrei.TabIndex = 2
        '
        'btn新規
        '
        Me.btn新規.Location = New System.Drawing.Point(578, 29)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Size = New System.Drawing.Size(75, 23)
        Me.btn新規.TabIndex = 3
        Me.btn新規.Text = "登録"
        Me.btn新規.UseVisualStyleBackColor = True
        '
        'btn編集
        '
        Me.btn編集.Location = New System.Drawing.Point(578, 58)
        Me.btn編集.Name = "btn編集"
        Me.btn編集.Size = New System.Drawing.Size(75, 23)
        Me.btn編集.TabIndex = 4
        Me.btn編集.Text = "上書"
        Me.btn編集.UseVisualStyleBackColor = True
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(578, 319)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(75, 23)
        Me.btn削除.TabIndex = 5
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        '
        'btn上
        '
        Me.btn上.Location = New System.Drawing.Point(578, 156)
        Me.btn上.Name = "btn上"
        Me.btn上.Size = New System.Drawing.Size(71, 23)
        Me.btn上.TabIndex = 7
        Me.btn上.Text = "上へ"
        Me.btn上.UseVisualStyleBackColor = True
        '
        'btn下
        '
        Me.btn下.Location = New System.Drawing.Point(578, 185)
        Me.btn下.Name = "btn下"
        Me.btn下.Size = New System.Drawing.Size(71, 23)
        Me.btn下.TabIndex = 8
        Me.btn下.Text = "下へ"
        Me.btn下.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(27, 106)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "場所"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnクリア)
        Me.Panel1.Controls.Add(Me.lbBunrei)
        Me.Panel1.Controls.Add(Me.cmb場所)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.btn下)
        Me.Panel1.Controls.Add(Me.btn上)
        Me.Panel1.Controls.Add(Me.btn削除)
        Me.Panel1.Controls.Add(Me.btn編集)
        Me.Panel1.Controls.Add(Me.btn新規)
        Me.Panel1.Controls.Add(Me.txtBunrei)
        Me.Panel1.Location = New System.Drawing.Point(12, 64)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(689, 389)
        Me.Panel1.TabIndex = 2
        '
        'btnクリア
        '
        Me.btnクリア.Location = New System.Drawing.Point(392, 29)
        Me.btnクリア.Name = "btnクリア"
        Me.btnクリア.Size = New System.Drawing.Size(54, 23)
        Me.btnクリア.TabIndex = 12
        Me.btnクリア.Text = "クリア"
        Me.btnクリア.UseVisualStyleBackColor = True
        '
        'lbBunrei
        '
        Me.lbBunrei.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.lbBunrei.Location = New System.Drawing.Point(27, 142)
        Me.lbBunrei.Name = "lbBunrei"
        Me.lbBunrei.RowTemplate.Height = 21
        Me.lbBunrei.Size = New System.Drawing.Size(519, 212)
        Me.lbBunrei.TabIndex = 11
        Me.lbBunrei.TabStop = False
        '
        'cmb場所
        '
        Me.cmb場所._is数値以外入力不許可 = False
        Me.cmb場所._MyMax漢字文字数 = 0
        Me.cmb場所._Myかな漢字モード = False
        Me.cmb場所._Myかな漢字モード_半角カタカナ固定 = False
        Me.cmb場所._Myツールチップ = Nothing
        Me.cmb場所._Myデータ取得または設定 = ""
        Me.cmb場所._Myヒストリ項目名 = Nothing
        Me.cmb場所.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.cmb場所.Location = New System.Drawing.Point(84, 103)
        Me.cmb場所.Name = "cmb場所"
        Me.cmb場所.Size = New System.Drawing.Size(169, 20)
        Me.cmb場所.TabIndex = 10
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
        Me.cmb分類.Location = New System.Drawing.Point(98, 22)
        Me.cmb分類.Name = "cmb分類"
        Me.cmb分類.Size = New System.Drawing.Size(169, 20)
        Me.cmb分類.TabIndex = 1
        '
        'dlg経過記録_設定
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(717, 507)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnキャンセル)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmb分類)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg経過記録_設定"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "経過記録 テンプレート設定"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.lbBunrei, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmb分類 As MySentakuCombo
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button
    Friend WithEvents txtBunrei As System.Windows.Forms.TextBox
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn編集 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn上 As System.Windows.Forms.Button
    Friend WithEvents btn下 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmb場所 As MySentakuCombo
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbBunrei As System.Windows.Forms.DataGridView
    Friend WithEvents btnクリア As System.Windows.Forms.Button
End Class
