<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg印刷_サービス計画_予防サービス計画
    Inherits FirstCareV5.AbstractDlg印刷_計画書関連_作成リストあり_サービス計画書系

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gb支援計画印刷形式 = New System.Windows.Forms.GroupBox()
        Me.gb文字サイズ = New System.Windows.Forms.GroupBox()
        Me.rb支援計画表_フォント大 = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.rb支援計画表_フォント小 = New System.Windows.Forms.RadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.rb支援計画表印刷_A4二枚 = New System.Windows.Forms.RadioButton()
        Me.rb支援計画表印刷_A4三枚 = New System.Windows.Forms.RadioButton()
        Me.rb支援計画表印刷_A4三枚と二枚両方 = New System.Windows.Forms.RadioButton()
        Me.rb支援計画表印刷_A3 = New System.Windows.Forms.RadioButton()
        Me.gb_A3 = New System.Windows.Forms.GroupBox()
        Me.chk支援計画表_行整列 = New System.Windows.Forms.CheckBox()
        Me.gb印刷対象 = New System.Windows.Forms.GroupBox()
        Me.chk基本チェックリスト = New System.Windows.Forms.CheckBox()
        Me.chk基本情報2 = New System.Windows.Forms.CheckBox()
        Me.chkサービス評価表 = New System.Windows.Forms.CheckBox()
        Me.chk週間計画表 = New System.Windows.Forms.CheckBox()
        Me.chk支援計画表 = New System.Windows.Forms.CheckBox()
        Me.chk基本情報1 = New System.Windows.Forms.CheckBox()
        Me.chk支援計画表_包括確認印に名称なし = New System.Windows.Forms.CheckBox()
        Me.chk週間計画表_利用者同意署名有 = New System.Windows.Forms.CheckBox()
        Me.chk原案として印刷 = New System.Windows.Forms.CheckBox()
        Me.chk原案作成日を印刷 = New System.Windows.Forms.CheckBox()
        Me.gb利用者同意欄文章.SuspendLayout()
        Me.gb枠外作成年月日.SuspendLayout()
        Me.gb対象帳票作成日.SuspendLayout()
        Me.gb支援計画印刷形式.SuspendLayout()
        Me.gb文字サイズ.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.gb_A3.SuspendLayout()
        Me.gb印刷対象.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb利用者同意欄文章
        '
        Me.gb利用者同意欄文章.Location = New System.Drawing.Point(12, 453)
        Me.gb利用者同意欄文章.Size = New System.Drawing.Size(329, 48)
        '
        'txt同意欄文章
        '
        Me.txt同意欄文章.MaxLength = 25
        Me.txt同意欄文章.Size = New System.Drawing.Size(307, 19)
        Me.txt同意欄文章.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０"
        '
        'gb枠外作成年月日
        '
        Me.gb枠外作成年月日.Controls.Add(Me.chk原案作成日を印刷)
        Me.gb枠外作成年月日.Location = New System.Drawing.Point(12, 132)
        Me.gb枠外作成年月日.Size = New System.Drawing.Size(555, 44)
        Me.gb枠外作成年月日.Controls.SetChildIndex(Me.chk原案作成日を印刷, 0)
        '
        'gb個人情報保護用印刷
        '
        Me.gb個人情報保護用印刷.Location = New System.Drawing.Point(12, 507)
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(463, 575)
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(363, 575)
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(12, 561)
        '
        'gb支援計画印刷形式
        '
        Me.gb支援計画印刷形式.Controls.Add(Me.gb文字サイズ)
        Me.gb支援計画印刷形式.Controls.Add(Me.Panel3)
        Me.gb支援計画印刷形式.Controls.Add(Me.gb_A3)
        Me.gb支援計画印刷形式.Location = New System.Drawing.Point(12, 264)
        Me.gb支援計画印刷形式.Name = "gb支援計画印刷形式"
        Me.gb支援計画印刷形式.Size = New System.Drawing.Size(555, 96)
        Me.gb支援計画印刷形式.TabIndex = 263
        Me.gb支援計画印刷形式.TabStop = False
        Me.gb支援計画印刷形式.Text = "支援計画書の印刷形式"
        '
        'gb文字サイズ
        '
        Me.gb文字サイズ.Controls.Add(Me.rb支援計画表_フォント大)
        Me.gb文字サイズ.Controls.Add(Me.Label5)
        Me.gb文字サイズ.Controls.Add(Me.rb支援計画表_フォント小)
        Me.gb文字サイズ.Location = New System.Drawing.Point(11, 50)
        Me.gb文字サイズ.Name = "gb文字サイズ"
        Me.gb文字サイズ.Size = New System.Drawing.Size(188, 36)
        Me.gb文字サイズ.TabIndex = 14
        Me.gb文字サイズ.TabStop = False
        '
        'rb支援計画表_フォント大
        '
        Me.rb支援計画表_フォント大.AutoSize = True
        Me.rb支援計画表_フォント大.Location = New System.Drawing.Point(122, 13)
        Me.rb支援計画表_フォント大.Name = "rb支援計画表_フォント大"
        Me.rb支援計画表_フォント大.Size = New System.Drawing.Size(35, 16)
        Me.rb支援計画表_フォント大.TabIndex = 2
        Me.rb支援計画表_フォント大.TabStop = True
        Me.rb支援計画表_フォント大.Text = "大"
        Me.rb支援計画表_フォント大.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 12)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "文字の大きさ："
        '
        'rb支援計画表_フォント小
        '
        Me.rb支援計画表_フォント小.AutoSize = True
        Me.rb支援計画表_フォント小.Location = New System.Drawing.Point(86, 13)
        Me.rb支援計画表_フォント小.Name = "rb支援計画表_フォント小"
        Me.rb支援計画表_フォント小.Size = New System.Drawing.Size(35, 16)
        Me.rb支援計画表_フォント小.TabIndex = 3
        Me.rb支援計画表_フォント小.TabStop = True
        Me.rb支援計画表_フォント小.Text = "小"
        Me.rb支援計画表_フォント小.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.rb支援計画表印刷_A4二枚)
        Me.Panel3.Controls.Add(Me.rb支援計画表印刷_A4三枚)
        Me.Panel3.Controls.Add(Me.rb支援計画表印刷_A4三枚と二枚両方)
        Me.Panel3.Controls.Add(Me.rb支援計画表印刷_A3)
        Me.Panel3.Location = New System.Drawing.Point(11, 18)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(390, 26)
        Me.Panel3.TabIndex = 13
        '
        'rb支援計画表印刷_A4二枚
        '
        Me.rb支援計画表印刷_A4二枚.AutoSize = True
        Me.rb支援計画表印刷_A4二枚.Location = New System.Drawing.Point(179, 5)
        Me.rb支援計画表印刷_A4二枚.Name = "rb支援計画表印刷_A4二枚"
        Me.rb支援計画表印刷_A4二枚.Size = New System.Drawing.Size(64, 16)
        Me.rb支援計画表印刷_A4二枚.TabIndex = 1
        Me.rb支援計画表印刷_A4二枚.TabStop = True
        Me.rb支援計画表印刷_A4二枚.Text = "Ａ４二枚"
        Me.rb支援計画表印刷_A4二枚.UseVisualStyleBackColor = True
        '
        'rb支援計画表印刷_A4三枚
        '
        Me.rb支援計画表印刷_A4三枚.AutoSize = True
        Me.rb支援計画表印刷_A4三枚.Location = New System.Drawing.Point(93, 5)
        Me.rb支援計画表印刷_A4三枚.Name = "rb支援計画表印刷_A4三枚"
        Me.rb支援計画表印刷_A4三枚.Size = New System.Drawing.Size(64, 16)
        Me.rb支援計画表印刷_A4三枚.TabIndex = 0
        Me.rb支援計画表印刷_A4三枚.TabStop = True
        Me.rb支援計画表印刷_A4三枚.Text = "Ａ４三枚"
        Me.rb支援計画表印刷_A4三枚.UseVisualStyleBackColor = True
        '
        'rb支援計画表印刷_A4三枚と二枚両方
        '
        Me.rb支援計画表印刷_A4三枚と二枚両方.AutoSize = True
        Me.rb支援計画表印刷_A4三枚と二枚両方.Location = New System.Drawing.Point(259, 5)
        Me.rb支援計画表印刷_A4三枚と二枚両方.Name = "rb支援計画表印刷_A4三枚と二枚両方"
        Me.rb支援計画表印刷_A4三枚と二枚両方.Size = New System.Drawing.Size(120, 16)
        Me.rb支援計画表印刷_A4三枚と二枚両方.TabIndex = 2
        Me.rb支援計画表印刷_A4三枚と二枚両方.TabStop = True
        Me.rb支援計画表印刷_A4三枚と二枚両方.Text = "Ａ４三枚と二枚両方"
        Me.rb支援計画表印刷_A4三枚と二枚両方.UseVisualStyleBackColor = True
        '
        'rb支援計画表印刷_A3
        '
        Me.rb支援計画表印刷_A3.AutoSize = True
        Me.rb支援計画表印刷_A3.Location = New System.Drawing.Point(19, 5)
        Me.rb支援計画表印刷_A3.Name = "rb支援計画表印刷_A3"
        Me.rb支援計画表印刷_A3.Size = New System.Drawing.Size(40, 16)
        Me.rb支援計画表印刷_A3.TabIndex = 12
        Me.rb支援計画表印刷_A3.TabStop = True
        Me.rb支援計画表印刷_A3.Text = "Ａ３"
        Me.rb支援計画表印刷_A3.UseVisualStyleBackColor = True
        '
        'gb_A3
        '
        Me.gb_A3.Controls.Add(Me.chk支援計画表_行整列)
        Me.gb_A3.Location = New System.Drawing.Point(212, 49)
        Me.gb_A3.Name = "gb_A3"
        Me.gb_A3.Size = New System.Drawing.Size(131, 37)
        Me.gb_A3.TabIndex = 10
        Me.gb_A3.TabStop = False
        '
        'chk支援計画表_行整列
        '
        Me.chk支援計画表_行整列.AutoSize = True
        Me.chk支援計画表_行整列.Location = New System.Drawing.Point(6, 13)
        Me.chk支援計画表_行整列.Name = "chk支援計画表_行整列"
        Me.chk支援計画表_行整列.Size = New System.Drawing.Size(111, 16)
        Me.chk支援計画表_行整列.TabIndex = 2
        Me.chk支援計画表_行整列.Text = "各行を揃えて印刷"
        Me.chk支援計画表_行整列.UseVisualStyleBackColor = True
        '
        'gb印刷対象
        '
        Me.gb印刷対象.Controls.Add(Me.chk基本チェックリスト)
        Me.gb印刷対象.Controls.Add(Me.chk基本情報2)
        Me.gb印刷対象.Controls.Add(Me.chkサービス評価表)
        Me.gb印刷対象.Controls.Add(Me.chk週間計画表)
        Me.gb印刷対象.Controls.Add(Me.chk支援計画表)
        Me.gb印刷対象.Controls.Add(Me.chk基本情報1)
        Me.gb印刷対象.Location = New System.Drawing.Point(12, 182)
        Me.gb印刷対象.Name = "gb印刷対象"
        Me.gb印刷対象.Size = New System.Drawing.Size(555, 77)
        Me.gb印刷対象.TabIndex = 264
        Me.gb印刷対象.TabStop = False
        Me.gb印刷対象.Text = "印刷対象"
        '
        'chk基本チェックリスト
        '
        Me.chk基本チェックリスト.AutoSize = True
        Me.chk基本チェックリスト.Location = New System.Drawing.Point(258, 18)
        Me.chk基本チェックリスト.Name = "chk基本チェックリスト"
        Me.chk基本チェックリスト.Size = New System.Drawing.Size(103, 16)
        Me.chk基本チェックリスト.TabIndex = 1
        Me.chk基本チェックリスト.Text = "基本チェックリスト"
        Me.chk基本チェックリスト.UseVisualStyleBackColor = True
        '
        'chk基本情報2
        '
        Me.chk基本情報2.AutoSize = True
        Me.chk基本情報2.Location = New System.Drawing.Point(135, 19)
        Me.chk基本情報2.Name = "chk基本情報2"
        Me.chk基本情報2.Size = New System.Drawing.Size(92, 16)
        Me.chk基本情報2.TabIndex = 3
        Me.chk基本情報2.Text = "基本情報（２）"
        Me.chk基本情報2.UseVisualStyleBackColor = True
        '
        'chkサービス評価表
        '
        Me.chkサービス評価表.AutoSize = True
        Me.chkサービス評価表.Location = New System.Drawing.Point(258, 51)
        Me.chkサービス評価表.Name = "chkサービス評価表"
        Me.chkサービス評価表.Size = New System.Drawing.Size(97, 16)
        Me.chkサービス評価表.TabIndex = 5
        Me.chkサービス評価表.Text = "サービス評価表"
        Me.chkサービス評価表.UseVisualStyleBackColor = True
        '
        'chk週間計画表
        '
        Me.chk週間計画表.AutoSize = True
        Me.chk週間計画表.Location = New System.Drawing.Point(135, 51)
        Me.chk週間計画表.Name = "chk週間計画表"
        Me.chk週間計画表.Size = New System.Drawing.Size(84, 16)
        Me.chk週間計画表.TabIndex = 2
        Me.chk週間計画表.Text = "週間計画表"
        Me.chk週間計画表.UseVisualStyleBackColor = True
        '
        'chk支援計画表
        '
        Me.chk支援計画表.AutoSize = True
        Me.chk支援計画表.Location = New System.Drawing.Point(18, 51)
        Me.chk支援計画表.Name = "chk支援計画表"
        Me.chk支援計画表.Size = New System.Drawing.Size(84, 16)
        Me.chk支援計画表.TabIndex = 4
        Me.chk支援計画表.Text = "支援計画書"
        Me.chk支援計画表.UseVisualStyleBackColor = True
        '
        'chk基本情報1
        '
        Me.chk基本情報1.AutoSize = True
        Me.chk基本情報1.Location = New System.Drawing.Point(18, 19)
        Me.chk基本情報1.Name = "chk基本情報1"
        Me.chk基本情報1.Size = New System.Drawing.Size(92, 16)
        Me.chk基本情報1.TabIndex = 0
        Me.chk基本情報1.Text = "基本情報（１）"
        Me.chk基本情報1.UseVisualStyleBackColor = True
        '
        'chk支援計画表_包括確認印に名称なし
        '
        Me.chk支援計画表_包括確認印に名称なし.AutoSize = True
        Me.chk支援計画表_包括確認印に名称なし.Location = New System.Drawing.Point(31, 391)
        Me.chk支援計画表_包括確認印に名称なし.Name = "chk支援計画表_包括確認印に名称なし"
        Me.chk支援計画表_包括確認印に名称なし.Size = New System.Drawing.Size(269, 16)
        Me.chk支援計画表_包括確認印に名称なし.TabIndex = 266
        Me.chk支援計画表_包括確認印に名称なし.Text = "支援計画書、包括の確認印欄に名称を印刷しない"
        Me.chk支援計画表_包括確認印に名称なし.UseVisualStyleBackColor = True
        '
        'chk週間計画表_利用者同意署名有
        '
        Me.chk週間計画表_利用者同意署名有.AutoSize = True
        Me.chk週間計画表_利用者同意署名有.Location = New System.Drawing.Point(31, 366)
        Me.chk週間計画表_利用者同意署名有.Name = "chk週間計画表_利用者同意署名有"
        Me.chk週間計画表_利用者同意署名有.Size = New System.Drawing.Size(282, 16)
        Me.chk週間計画表_利用者同意署名有.TabIndex = 265
        Me.chk週間計画表_利用者同意署名有.Text = "週間計画表、利用者の同意日、署名捺印欄を設ける"
        Me.chk週間計画表_利用者同意署名有.UseVisualStyleBackColor = True
        '
        'chk原案として印刷
        '
        Me.chk原案として印刷.AutoSize = True
        Me.chk原案として印刷.Location = New System.Drawing.Point(31, 417)
        Me.chk原案として印刷.Name = "chk原案として印刷"
        Me.chk原案として印刷.Size = New System.Drawing.Size(110, 16)
        Me.chk原案として印刷.TabIndex = 267
        Me.chk原案として印刷.Text = "「原案」として印刷"
        Me.chk原案として印刷.UseVisualStyleBackColor = True
        '
        'chk原案作成日を印刷
        '
        Me.chk原案作成日を印刷.AutoSize = True
        Me.chk原案作成日を印刷.Location = New System.Drawing.Point(250, 18)
        Me.chk原案作成日を印刷.Name = "chk原案作成日を印刷"
        Me.chk原案作成日を印刷.Size = New System.Drawing.Size(275, 16)
        Me.chk原案作成日を印刷.TabIndex = 6
        Me.chk原案作成日を印刷.Text = "支援計画書、週間計画表は「(原案)作成日」を印刷"
        Me.chk原案作成日を印刷.UseVisualStyleBackColor = True
        '
        'Dlg印刷_サービス計画_予防サービス計画
        '
        Me.ClientSize = New System.Drawing.Size(579, 618)
        Me.Controls.Add(Me.chk原案として印刷)
        Me.Controls.Add(Me.gb支援計画印刷形式)
        Me.Controls.Add(Me.chk支援計画表_包括確認印に名称なし)
        Me.Controls.Add(Me.chk週間計画表_利用者同意署名有)
        Me.Controls.Add(Me.gb印刷対象)
        Me.Name = "Dlg印刷_サービス計画_予防サービス計画"
        Me.Controls.SetChildIndex(Me.gb利用者同意欄文章, 0)
        Me.Controls.SetChildIndex(Me.gb個人情報保護用印刷, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.GroupBox6, 0)
        Me.Controls.SetChildIndex(Me.gb対象帳票作成日, 0)
        Me.Controls.SetChildIndex(Me.gb枠外作成年月日, 0)
        Me.Controls.SetChildIndex(Me.gb印刷対象, 0)
        Me.Controls.SetChildIndex(Me.chk週間計画表_利用者同意署名有, 0)
        Me.Controls.SetChildIndex(Me.chk支援計画表_包括確認印に名称なし, 0)
        Me.Controls.SetChildIndex(Me.gb支援計画印刷形式, 0)
        Me.Controls.SetChildIndex(Me.chk原案として印刷, 0)
        Me.gb利用者同意欄文章.ResumeLayout(False)
        Me.gb利用者同意欄文章.PerformLayout()
        Me.gb枠外作成年月日.ResumeLayout(False)
        Me.gb枠外作成年月日.PerformLayout()
        Me.gb対象帳票作成日.ResumeLayout(False)
        Me.gb支援計画印刷形式.ResumeLayout(False)
        Me.gb文字サイズ.ResumeLayout(False)
        Me.gb文字サイズ.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.gb_A3.ResumeLayout(False)
        Me.gb_A3.PerformLayout()
        Me.gb印刷対象.ResumeLayout(False)
        Me.gb印刷対象.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gb支援計画印刷形式 As System.Windows.Forms.GroupBox
    Friend WithEvents rb支援計画表印刷_A3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb支援計画表印刷_A4三枚と二枚両方 As System.Windows.Forms.RadioButton
    Friend WithEvents rb支援計画表印刷_A4二枚 As System.Windows.Forms.RadioButton
    Friend WithEvents rb支援計画表印刷_A4三枚 As System.Windows.Forms.RadioButton
    Friend WithEvents gb_A3 As System.Windows.Forms.GroupBox
    Friend WithEvents chk支援計画表_行整列 As System.Windows.Forms.CheckBox
    Friend WithEvents rb支援計画表_フォント大 As System.Windows.Forms.RadioButton
    Friend WithEvents rb支援計画表_フォント小 As System.Windows.Forms.RadioButton
    Friend WithEvents gb印刷対象 As System.Windows.Forms.GroupBox
    Friend WithEvents chk基本チェックリスト As System.Windows.Forms.CheckBox
    Friend WithEvents chk基本情報2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkサービス評価表 As System.Windows.Forms.CheckBox
    Friend WithEvents chk週間計画表 As System.Windows.Forms.CheckBox
    Friend WithEvents chk支援計画表 As System.Windows.Forms.CheckBox
    Friend WithEvents chk基本情報1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk支援計画表_包括確認印に名称なし As System.Windows.Forms.CheckBox
    Friend WithEvents chk週間計画表_利用者同意署名有 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents gb文字サイズ As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chk原案として印刷 As System.Windows.Forms.CheckBox
    Friend WithEvents chk原案作成日を印刷 As System.Windows.Forms.CheckBox
End Class
