<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg印刷_アセスメント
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmb利用者リスト = New System.Windows.Forms.ComboBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.gb計画書1作成日 = New System.Windows.Forms.GroupBox()
        Me.cmb計画書1作成日 = New System.Windows.Forms.ComboBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.gb計画書1作成日.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmb利用者リスト)
        Me.GroupBox1.Controls.Add(Me.lblName)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(230, 56)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "利用者氏名"
        '
        'cmb利用者リスト
        '
        Me.cmb利用者リスト.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb利用者リスト.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb利用者リスト.FormattingEnabled = True
        Me.cmb利用者リスト.Location = New System.Drawing.Point(11, 19)
        Me.cmb利用者リスト.Name = "cmb利用者リスト"
        Me.cmb利用者リスト.Size = New System.Drawing.Size(208, 27)
        Me.cmb利用者リスト.TabIndex = 1
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblName.Location = New System.Drawing.Point(15, 24)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(52, 16)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Label4"
        '
        'gb計画書1作成日
        '
        Me.gb計画書1作成日.Controls.Add(Me.cmb計画書1作成日)
        Me.gb計画書1作成日.Location = New System.Drawing.Point(12, 74)
        Me.gb計画書1作成日.Name = "gb計画書1作成日"
        Me.gb計画書1作成日.Size = New System.Drawing.Size(230, 46)
        Me.gb計画書1作成日.TabIndex = 1
        Me.gb計画書1作成日.TabStop = False
        Me.gb計画書1作成日.Text = "アセスメント作成日を選択"
        '
        'cmb計画書1作成日
        '
        Me.cmb計画書1作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb計画書1作成日.FormattingEnabled = True
        Me.cmb計画書1作成日.Location = New System.Drawing.Point(8, 17)
        Me.cmb計画書1作成日.Name = "cmb計画書1作成日"
        Me.cmb計画書1作成日.Size = New System.Drawing.Size(211, 20)
        Me.cmb計画書1作成日.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(122, 126)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "次へ（プレビュー）"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(222, 126)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(94, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Dlg印刷_アセスメント
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(328, 159)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.gb計画書1作成日)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dlg印刷_アセスメント"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "印刷設定　アセスメント"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gb計画書1作成日.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents gb計画書1作成日 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb計画書1作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents cmb利用者リスト As System.Windows.Forms.ComboBox
End Class
