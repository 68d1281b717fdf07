Imports FirstCareV5
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Myサービス計画_提供サービス計画書_福祉用具_提案福祉用具_行
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txt基準年月 = New System.Windows.Forms.TextBox()
        Me.txt上限価格 = New System.Windows.Forms.TextBox()
        Me.txt貸与価格M = New System.Windows.Forms.TextBox()
        Me.hist補記 = New FirstCareV5.MyHistoryCombo()
        Me.txt説明方法 = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btn品目選択 = New System.Windows.Forms.Button()
        Me.txt必要な理由No = New System.Windows.Forms.TextBox()
        Me.cmb採否 = New System.Windows.Forms.ComboBox()
        Me.txt提案する理由 = New System.Windows.Forms.TextBox()
        Me.txt平均価格 = New System.Windows.Forms.TextBox()
        Me.txt貸与価格 = New System.Windows.Forms.TextBox()
        Me.cmbコード = New System.Windows.Forms.ComboBox()
        Me.hist提案品目 = New System.Windows.Forms.ComboBox()
        Me.cmb種目 = New System.Windows.Forms.ComboBox()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.txt基準年月)
        Me.Panel1.Controls.Add(Me.txt上限価格)
        Me.Panel1.Controls.Add(Me.txt貸与価格M)
        Me.Panel1.Controls.Add(Me.hist補記)
        Me.Panel1.Controls.Add(Me.txt説明方法)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.txt必要な理由No)
        Me.Panel1.Controls.Add(Me.cmb採否)
        Me.Panel1.Controls.Add(Me.txt提案する理由)
        Me.Panel1.Controls.Add(Me.txt平均価格)
        Me.Panel1.Controls.Add(Me.txt貸与価格)
        Me.Panel1.Controls.Add(Me.cmbコード)
        Me.Panel1.Controls.Add(Me.hist提案品目)
        Me.Panel1.Controls.Add(Me.cmb種目)
        Me.Panel1.Location = New System.Drawing.Point(0, 1)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1041, 91)
        Me.Panel1.TabIndex = 6
        '
        'txt基準年月
        '
        Me.txt基準年月.Location = New System.Drawing.Point(957, 5)
        Me.txt基準年月.Name = "txt基準年月"
        Me.txt基準年月.ReadOnly = True
        Me.txt基準年月.Size = New System.Drawing.Size(50, 19)
        Me.txt基準年月.TabIndex = 13
        Me.txt基準年月.TabStop = False
        Me.txt基準年月.Visible = False
        '
        'txt上限価格
        '
        Me.txt上限価格.BackColor = System.Drawing.Color.LightGray
        Me.txt上限価格.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt上限価格.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt上限価格.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt上限価格.Location = New System.Drawing.Point(412, 66)
        Me.txt上限価格.Margin = New System.Windows.Forms.Padding(0)
        Me.txt上限価格.MaxLength = 10
        Me.txt上限価格.Multiline = True
        Me.txt上限価格.Name = "txt上限価格"
        Me.txt上限価格.ReadOnly = True
        Me.txt上限価格.Size = New System.Drawing.Size(133, 19)
        Me.txt上限価格.TabIndex = 12
        Me.txt上限価格.TabStop = False
        Me.txt上限価格.Tag = "貸与価格の上限（円）,varchar"
        Me.txt上限価格.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt貸与価格M
        '
        Me.txt貸与価格M.BackColor = System.Drawing.Color.LightGray
        Me.txt貸与価格M.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt貸与価格M.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt貸与価格M.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt貸与価格M.Location = New System.Drawing.Point(412, 26)
        Me.txt貸与価格M.Margin = New System.Windows.Forms.Padding(0)
        Me.txt貸与価格M.MaxLength = 10
        Me.txt貸与価格M.Multiline = True
        Me.txt貸与価格M.Name = "txt貸与価格M"
        Me.txt貸与価格M.ReadOnly = True
        Me.txt貸与価格M.Size = New System.Drawing.Size(133, 19)
        Me.txt貸与価格M.TabIndex = 11
        Me.txt貸与価格M.TabStop = False
        Me.txt貸与価格M.Tag = "元貸与価格（円）,varchar"
        Me.txt貸与価格M.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'hist補記
        '
        Me.hist補記._MyMax漢字文字数 = 0
        Me.hist補記._Myかな漢字モード = False
        Me.hist補記._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist補記._Myツールチップ = Nothing
        Me.hist補記._Myデータ取得または設定 = ""
        Me.hist補記._Myヒストリ項目名 = Nothing
        Me.hist補記.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.hist補記.Location = New System.Drawing.Point(262, 9)
        Me.hist補記.Name = "hist補記"
        Me.hist補記.Size = New System.Drawing.Size(147, 20)
        Me.hist補記.TabIndex = 3
        Me.hist補記.Tag = "補記,varchar"
        '
        'txt説明方法
        '
        Me.txt説明方法.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.txt説明方法.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt説明方法.Location = New System.Drawing.Point(865, 5)
        Me.txt説明方法.Margin = New System.Windows.Forms.Padding(0)
        Me.txt説明方法.MaxLength = 36
        Me.txt説明方法.Multiline = True
        Me.txt説明方法.Name = "txt説明方法"
        Me.txt説明方法.Size = New System.Drawing.Size(87, 81)
        Me.txt説明方法.TabIndex = 9
        Me.txt説明方法.Tag = "説明方法,varchar"
        Me.txt説明方法.Text = "１２３４５６７８９０１２" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７" &
    "８９０１２"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.btn品目選択)
        Me.Panel2.Location = New System.Drawing.Point(52, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(34, 81)
        Me.Panel2.TabIndex = 1
        '
        'btn品目選択
        '
        Me.btn品目選択.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn品目選択.BackColor = System.Drawing.Color.Transparent
        Me.btn品目選択.Font = New System.Drawing.Font("MS UI Gothic", 6.0!)
        Me.btn品目選択.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn品目選択.Location = New System.Drawing.Point(7, 31)
        Me.btn品目選択.Name = "btn品目選択"
        Me.btn品目選択.Size = New System.Drawing.Size(20, 20)
        Me.btn品目選択.TabIndex = 6
        Me.btn品目選択.Text = "▼"
        Me.btn品目選択.UseVisualStyleBackColor = False
        '
        'txt必要な理由No
        '
        Me.txt必要な理由No.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txt必要な理由No.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt必要な理由No.Location = New System.Drawing.Point(3, 5)
        Me.txt必要な理由No.Margin = New System.Windows.Forms.Padding(0)
        Me.txt必要な理由No.MaxLength = 12
        Me.txt必要な理由No.Multiline = True
        Me.txt必要な理由No.Name = "txt必要な理由No"
        Me.txt必要な理由No.ReadOnly = True
        Me.txt必要な理由No.Size = New System.Drawing.Size(46, 81)
        Me.txt必要な理由No.TabIndex = 0
        Me.txt必要な理由No.Tag = "福祉用具貸与計画書_必要な理由No,varchar"
        Me.txt必要な理由No.Text = "１２３４５６７８９０１２"
        '
        'cmb採否
        '
        Me.cmb採否.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb採否.FormattingEnabled = True
        Me.cmb採否.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb採否.Items.AddRange(New Object() {"○", "×", "✔"})
        Me.cmb採否.Location = New System.Drawing.Point(957, 36)
        Me.cmb採否.MaxLength = 5
        Me.cmb採否.Name = "cmb採否"
        Me.cmb採否.Size = New System.Drawing.Size(74, 20)
        Me.cmb採否.TabIndex = 10
        Me.cmb採否.Tag = "採否,varchar"
        '
        'txt提案する理由
        '
        Me.txt提案する理由.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt提案する理由.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt提案する理由.Location = New System.Drawing.Point(548, 5)
        Me.txt提案する理由.Margin = New System.Windows.Forms.Padding(0)
        Me.txt提案する理由.MaxLength = 125
        Me.txt提案する理由.Multiline = True
        Me.txt提案する理由.Name = "txt提案する理由"
        Me.txt提案する理由.Size = New System.Drawing.Size(314, 81)
        Me.txt提案する理由.TabIndex = 8
        Me.txt提案する理由.Tag = "提案する理由,varchar"
        Me.txt提案する理由.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５"
        '
        'txt平均価格
        '
        Me.txt平均価格.BackColor = System.Drawing.Color.LightGray
        Me.txt平均価格.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt平均価格.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt平均価格.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt平均価格.Location = New System.Drawing.Point(412, 46)
        Me.txt平均価格.Margin = New System.Windows.Forms.Padding(0)
        Me.txt平均価格.MaxLength = 10
        Me.txt平均価格.Multiline = True
        Me.txt平均価格.Name = "txt平均価格"
        Me.txt平均価格.ReadOnly = True
        Me.txt平均価格.Size = New System.Drawing.Size(133, 19)
        Me.txt平均価格.TabIndex = 7
        Me.txt平均価格.TabStop = False
        Me.txt平均価格.Tag = "全国平均貸与価格（円）,int"
        Me.txt平均価格.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt貸与価格
        '
        Me.txt貸与価格.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt貸与価格.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt貸与価格.Location = New System.Drawing.Point(412, 5)
        Me.txt貸与価格.Margin = New System.Windows.Forms.Padding(0)
        Me.txt貸与価格.MaxLength = 10
        Me.txt貸与価格.Multiline = True
        Me.txt貸与価格.Name = "txt貸与価格"
        Me.txt貸与価格.Size = New System.Drawing.Size(133, 20)
        Me.txt貸与価格.TabIndex = 6
        Me.txt貸与価格.Tag = "貸与価格（円）,varchar"
        Me.txt貸与価格.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbコード
        '
        Me.cmbコード.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbコード.Enabled = False
        Me.cmbコード.FormattingEnabled = True
        Me.cmbコード.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbコード.Location = New System.Drawing.Point(89, 62)
        Me.cmbコード.MaxLength = 10
        Me.cmbコード.Name = "cmbコード"
        Me.cmbコード.Size = New System.Drawing.Size(320, 20)
        Me.cmbコード.TabIndex = 5
        Me.cmbコード.Tag = "機種（型式）／TAISコード,varchar"
        '
        'hist提案品目
        '
        Me.hist提案品目.DropDownWidth = 600
        Me.hist提案品目.FormattingEnabled = True
        Me.hist提案品目.Location = New System.Drawing.Point(89, 36)
        Me.hist提案品目.MaxLength = 80
        Me.hist提案品目.Name = "hist提案品目"
        Me.hist提案品目.Size = New System.Drawing.Size(320, 20)
        Me.hist提案品目.TabIndex = 4
        Me.hist提案品目.Tag = "登録コード,varchar"
        '
        'cmb種目
        '
        Me.cmb種目.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb種目.FormattingEnabled = True
        Me.cmb種目.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb種目.Location = New System.Drawing.Point(89, 9)
        Me.cmb種目.MaxLength = 12
        Me.cmb種目.Name = "cmb種目"
        Me.cmb種目.Size = New System.Drawing.Size(171, 20)
        Me.cmb種目.TabIndex = 2
        Me.cmb種目.Tag = "種目,varchar"
        '
        'Myサービス計画_提供サービス計画書_福祉用具_提案福祉用具_行
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel1)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "Myサービス計画_提供サービス計画書_福祉用具_提案福祉用具_行"
        Me.Size = New System.Drawing.Size(1047, 93)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmb種目 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbコード As System.Windows.Forms.ComboBox
    Friend WithEvents hist提案品目 As System.Windows.Forms.ComboBox
    Friend WithEvents txt貸与価格 As System.Windows.Forms.TextBox
    Friend WithEvents txt平均価格 As System.Windows.Forms.TextBox
    Friend WithEvents btn品目選択 As System.Windows.Forms.Button
    Friend WithEvents txt提案する理由 As System.Windows.Forms.TextBox
    Friend WithEvents cmb採否 As System.Windows.Forms.ComboBox
    Friend WithEvents txt必要な理由No As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txt説明方法 As System.Windows.Forms.TextBox
    Friend WithEvents hist補記 As FirstCareV5.MyHistoryCombo
    Friend WithEvents txt貸与価格M As System.Windows.Forms.TextBox
    Friend WithEvents txt上限価格 As System.Windows.Forms.TextBox
    Friend WithEvents txt基準年月 As System.Windows.Forms.TextBox

End Class
