<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Dlg計画書_ヒストリー挿入
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.cmbHist = New FirstCareV5.MyHistoryCombo()
        Me.btnキャンセル = New System.Windows.Forms.Button()
        Me.btn挿入 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn削除)
        Me.GroupBox1.Controls.Add(Me.cmbHist)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(285, 54)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(184, 17)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(84, 23)
        Me.btn削除.TabIndex = 2
        Me.btn削除.Text = "リストから削除"
        Me.btn削除.UseVisualStyleBackColor = True
        Me.btn削除.Visible = False
        '
        'cmbHist
        '
        Me.cmbHist._MyMax漢字文字数 = 0
        Me.cmbHist._Myかな漢字モード = False
        Me.cmbHist._Myデータ取得または設定 = ""
        Me.cmbHist._Myヒストリ項目名 = Nothing
        Me.cmbHist.BackColor = System.Drawing.Color.White
        Me.cmbHist.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbHist.Location = New System.Drawing.Point(12, 18)
        Me.cmbHist.Name = "cmbHist"
        Me.cmbHist.Size = New System.Drawing.Size(161, 20)
        Me.cmbHist.TabIndex = 1
        '
        'btnキャンセル
        '
        Me.btnキャンセル.Location = New System.Drawing.Point(207, 72)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(75, 23)
        Me.btnキャンセル.TabIndex = 168
        Me.btnキャンセル.Text = "キャンセル"
        Me.btnキャンセル.UseVisualStyleBackColor = True
        '
        'btn挿入
        '
        Me.btn挿入.Location = New System.Drawing.Point(126, 72)
        Me.btn挿入.Name = "btn挿入"
        Me.btn挿入.Size = New System.Drawing.Size(75, 23)
        Me.btn挿入.TabIndex = 167
        Me.btn挿入.Text = "挿入"
        Me.btn挿入.UseVisualStyleBackColor = True
        '
        'Dlg計画書_ヒストリー挿入
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(309, 102)
        Me.Controls.Add(Me.btnキャンセル)
        Me.Controls.Add(Me.btn挿入)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dlg計画書_ヒストリー挿入"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "履歴挿入"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbHist As FirstCareV5.MyHistoryCombo
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button
    Friend WithEvents btn挿入 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As Button
End Class
