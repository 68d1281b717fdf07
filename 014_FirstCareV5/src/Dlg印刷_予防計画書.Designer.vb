<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg印刷_予防計画書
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
        Me.gb計画書1作成日 = New System.Windows.Forms.GroupBox()
        Me.cmb計画書1作成日 = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtWakugaiInsatuBi = New FirstCareV5.MyDate()
        Me.gb印刷対象 = New System.Windows.Forms.GroupBox()
        Me.gb支援計画印刷形式 = New System.Windows.Forms.GroupBox()
        Me.rbTwin = New System.Windows.Forms.RadioButton()
        Me.rbA4Double = New System.Windows.Forms.RadioButton()
        Me.rbA4Triple = New System.Windows.Forms.RadioButton()
        Me.gbFontSize = New System.Windows.Forms.GroupBox()
        Me.rbフォント大 = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.rbフォント小 = New System.Windows.Forms.RadioButton()
        Me.chkKeikaku3 = New System.Windows.Forms.CheckBox()
        Me.chkKeikaku2 = New System.Windows.Forms.CheckBox()
        Me.chkKeikaku6 = New System.Windows.Forms.CheckBox()
        Me.chkKeikaku5 = New System.Windows.Forms.CheckBox()
        Me.chkKeikaku4 = New System.Windows.Forms.CheckBox()
        Me.chkKeikaku1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.cmbBusu = New System.Windows.Forms.ComboBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.radioSyomei1 = New System.Windows.Forms.RadioButton()
        Me.radioSyomei2 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.chk署名_利用者 = New System.Windows.Forms.CheckBox()
        Me.chk確認印 = New System.Windows.Forms.CheckBox()
        Me.gb_A3 = New System.Windows.Forms.GroupBox()
        Me.chk行整列 = New System.Windows.Forms.CheckBox()
        Me.rbA3 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.gb計画書1作成日.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.gb印刷対象.SuspendLayout()
        Me.gb支援計画印刷形式.SuspendLayout()
        Me.gbFontSize.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.gb_A3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmb利用者リスト)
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
        Me.cmb利用者リスト.Location = New System.Drawing.Point(10, 18)
        Me.cmb利用者リスト.Name = "cmb利用者リスト"
        Me.cmb利用者リスト.Size = New System.Drawing.Size(208, 27)
        Me.cmb利用者リスト.TabIndex = 0
        '
        'gb計画書1作成日
        '
        Me.gb計画書1作成日.Controls.Add(Me.cmb計画書1作成日)
        Me.gb計画書1作成日.Location = New System.Drawing.Point(12, 74)
        Me.gb計画書1作成日.Name = "gb計画書1作成日"
        Me.gb計画書1作成日.Size = New System.Drawing.Size(244, 46)
        Me.gb計画書1作成日.TabIndex = 1
        Me.gb計画書1作成日.TabStop = False
        Me.gb計画書1作成日.Text = "サービス計画書(1)の計画作成（変更）日"
        '
        'cmb計画書1作成日
        '
        Me.cmb計画書1作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb計画書1作成日.FormattingEnabled = True
        Me.cmb計画書1作成日.Location = New System.Drawing.Point(8, 17)
        Me.cmb計画書1作成日.Name = "cmb計画書1作成日"
        Me.cmb計画書1作成日.Size = New System.Drawing.Size(228, 20)
        Me.cmb計画書1作成日.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.txtWakugaiInsatuBi)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 130)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(492, 44)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(246, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(201, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "（指定無しの場合は欄のみ印刷されます）"
        Me.Label3.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "枠外作成年月日："
        '
        'txtWakugaiInsatuBi
        '
        Me.txtWakugaiInsatuBi._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.txtWakugaiInsatuBi._MyIsボタン表示 = True
        Me.txtWakugaiInsatuBi._My日付 = New Date(CType(0, Long))
        Me.txtWakugaiInsatuBi.BackColor = System.Drawing.Color.White
        Me.txtWakugaiInsatuBi.Location = New System.Drawing.Point(106, 16)
        Me.txtWakugaiInsatuBi.Name = "txtWakugaiInsatuBi"
        Me.txtWakugaiInsatuBi.Size = New System.Drawing.Size(124, 19)
        Me.txtWakugaiInsatuBi.TabIndex = 1
        '
        'gb印刷対象
        '
        Me.gb印刷対象.Controls.Add(Me.chkKeikaku3)
        Me.gb印刷対象.Controls.Add(Me.chkKeikaku2)
        Me.gb印刷対象.Controls.Add(Me.chkKeikaku6)
        Me.gb印刷対象.Controls.Add(Me.chkKeikaku5)
        Me.gb印刷対象.Controls.Add(Me.chkKeikaku4)
        Me.gb印刷対象.Controls.Add(Me.chkKeikaku1)
        Me.gb印刷対象.Location = New System.Drawing.Point(9, 188)
        Me.gb印刷対象.Name = "gb印刷対象"
        Me.gb印刷対象.Size = New System.Drawing.Size(290, 93)
        Me.gb印刷対象.TabIndex = 4
        Me.gb印刷対象.TabStop = False
        Me.gb印刷対象.Text = "印刷対象"
        '
        'gb支援計画印刷形式
        '
        Me.gb支援計画印刷形式.Controls.Add(Me.rbA3)
        Me.gb支援計画印刷形式.Controls.Add(Me.rbTwin)
        Me.gb支援計画印刷形式.Controls.Add(Me.rbA4Double)
        Me.gb支援計画印刷形式.Controls.Add(Me.rbA4Triple)
        Me.gb支援計画印刷形式.Controls.Add(Me.gb_A3)
        Me.gb支援計画印刷形式.Controls.Add(Me.gbFontSize)
        Me.gb支援計画印刷形式.Location = New System.Drawing.Point(305, 188)
        Me.gb支援計画印刷形式.Name = "gb支援計画印刷形式"
        Me.gb支援計画印刷形式.Size = New System.Drawing.Size(257, 133)
        Me.gb支援計画印刷形式.TabIndex = 1
        Me.gb支援計画印刷形式.TabStop = False
        Me.gb支援計画印刷形式.Text = "支援計画書の印刷形式"
        '
        'rbTwin
        '
        Me.rbTwin.AutoSize = True
        Me.rbTwin.Location = New System.Drawing.Point(196, 22)
        Me.rbTwin.Name = "rbTwin"
        Me.rbTwin.Size = New System.Drawing.Size(47, 16)
        Me.rbTwin.TabIndex = 2
        Me.rbTwin.TabStop = True
        Me.rbTwin.Text = "両方"
        Me.rbTwin.UseVisualStyleBackColor = True
        '
        'rbA4Double
        '
        Me.rbA4Double.AutoSize = True
        Me.rbA4Double.Location = New System.Drawing.Point(97, 22)
        Me.rbA4Double.Name = "rbA4Double"
        Me.rbA4Double.Size = New System.Drawing.Size(64, 16)
        Me.rbA4Double.TabIndex = 1
        Me.rbA4Double.TabStop = True
        Me.rbA4Double.Text = "Ａ４二枚"
        Me.rbA4Double.UseVisualStyleBackColor = True
        '
        'rbA4Triple
        '
        Me.rbA4Triple.AutoSize = True
        Me.rbA4Triple.Location = New System.Drawing.Point(10, 22)
        Me.rbA4Triple.Name = "rbA4Triple"
        Me.rbA4Triple.Size = New System.Drawing.Size(64, 16)
        Me.rbA4Triple.TabIndex = 0
        Me.rbA4Triple.TabStop = True
        Me.rbA4Triple.Text = "Ａ４三枚"
        Me.rbA4Triple.UseVisualStyleBackColor = True
        '
        'gbFontSize
        '
        Me.gbFontSize.Controls.Add(Me.rbフォント大)
        Me.gbFontSize.Controls.Add(Me.Label4)
        Me.gbFontSize.Controls.Add(Me.rbフォント小)
        Me.gbFontSize.Location = New System.Drawing.Point(91, 40)
        Me.gbFontSize.Name = "gbFontSize"
        Me.gbFontSize.Size = New System.Drawing.Size(118, 37)
        Me.gbFontSize.TabIndex = 11
        Me.gbFontSize.TabStop = False
        '
        'rbフォント大
        '
        Me.rbフォント大.AutoSize = True
        Me.rbフォント大.Location = New System.Drawing.Point(77, 15)
        Me.rbフォント大.Name = "rbフォント大"
        Me.rbフォント大.Size = New System.Drawing.Size(35, 16)
        Me.rbフォント大.TabIndex = 2
        Me.rbフォント大.TabStop = True
        Me.rbフォント大.Text = "大"
        Me.rbフォント大.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 12)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "文字："
        '
        'rbフォント小
        '
        Me.rbフォント小.AutoSize = True
        Me.rbフォント小.Location = New System.Drawing.Point(41, 15)
        Me.rbフォント小.Name = "rbフォント小"
        Me.rbフォント小.Size = New System.Drawing.Size(35, 16)
        Me.rbフォント小.TabIndex = 3
        Me.rbフォント小.TabStop = True
        Me.rbフォント小.Text = "小"
        Me.rbフォント小.UseVisualStyleBackColor = True
        '
        'chkKeikaku3
        '
        Me.chkKeikaku3.AutoSize = True
        Me.chkKeikaku3.Location = New System.Drawing.Point(8, 43)
        Me.chkKeikaku3.Name = "chkKeikaku3"
        Me.chkKeikaku3.Size = New System.Drawing.Size(103, 16)
        Me.chkKeikaku3.TabIndex = 1
        Me.chkKeikaku3.Text = "基本チェックリスト"
        Me.chkKeikaku3.UseVisualStyleBackColor = True
        '
        'chkKeikaku2
        '
        Me.chkKeikaku2.AutoSize = True
        Me.chkKeikaku2.Location = New System.Drawing.Point(136, 19)
        Me.chkKeikaku2.Name = "chkKeikaku2"
        Me.chkKeikaku2.Size = New System.Drawing.Size(92, 16)
        Me.chkKeikaku2.TabIndex = 3
        Me.chkKeikaku2.Text = "基本情報（２）"
        Me.chkKeikaku2.UseVisualStyleBackColor = True
        '
        'chkKeikaku6
        '
        Me.chkKeikaku6.AutoSize = True
        Me.chkKeikaku6.Location = New System.Drawing.Point(136, 70)
        Me.chkKeikaku6.Name = "chkKeikaku6"
        Me.chkKeikaku6.Size = New System.Drawing.Size(97, 16)
        Me.chkKeikaku6.TabIndex = 5
        Me.chkKeikaku6.Text = "サービス評価表"
        Me.chkKeikaku6.UseVisualStyleBackColor = True
        '
        'chkKeikaku5
        '
        Me.chkKeikaku5.AutoSize = True
        Me.chkKeikaku5.Location = New System.Drawing.Point(8, 70)
        Me.chkKeikaku5.Name = "chkKeikaku5"
        Me.chkKeikaku5.Size = New System.Drawing.Size(84, 16)
        Me.chkKeikaku5.TabIndex = 2
        Me.chkKeikaku5.Text = "週間計画表"
        Me.chkKeikaku5.UseVisualStyleBackColor = True
        '
        'chkKeikaku4
        '
        Me.chkKeikaku4.AutoSize = True
        Me.chkKeikaku4.Location = New System.Drawing.Point(136, 43)
        Me.chkKeikaku4.Name = "chkKeikaku4"
        Me.chkKeikaku4.Size = New System.Drawing.Size(84, 16)
        Me.chkKeikaku4.TabIndex = 4
        Me.chkKeikaku4.Text = "支援計画書"
        Me.chkKeikaku4.UseVisualStyleBackColor = True
        '
        'chkKeikaku1
        '
        Me.chkKeikaku1.AutoSize = True
        Me.chkKeikaku1.Location = New System.Drawing.Point(8, 19)
        Me.chkKeikaku1.Name = "chkKeikaku1"
        Me.chkKeikaku1.Size = New System.Drawing.Size(92, 16)
        Me.chkKeikaku1.TabIndex = 0
        Me.chkKeikaku1.Text = "基本情報（１）"
        Me.chkKeikaku1.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.cmbBusu)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 363)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(97, 48)
        Me.GroupBox6.TabIndex = 5
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "印刷時の部数"
        '
        'cmbBusu
        '
        Me.cmbBusu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBusu.FormattingEnabled = True
        Me.cmbBusu.Location = New System.Drawing.Point(8, 18)
        Me.cmbBusu.Name = "cmbBusu"
        Me.cmbBusu.Size = New System.Drawing.Size(83, 20)
        Me.cmbBusu.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(368, 378)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "次へ（プレビュー）"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(468, 378)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(94, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'radioSyomei1
        '
        Me.radioSyomei1.AutoSize = True
        Me.radioSyomei1.Location = New System.Drawing.Point(87, 13)
        Me.radioSyomei1.Name = "radioSyomei1"
        Me.radioSyomei1.Size = New System.Drawing.Size(113, 16)
        Me.radioSyomei1.TabIndex = 1
        Me.radioSyomei1.TabStop = True
        Me.radioSyomei1.Text = "送付票のみに用意"
        Me.radioSyomei1.UseVisualStyleBackColor = True
        '
        'radioSyomei2
        '
        Me.radioSyomei2.AutoSize = True
        Me.radioSyomei2.Location = New System.Drawing.Point(206, 13)
        Me.radioSyomei2.Name = "radioSyomei2"
        Me.radioSyomei2.Size = New System.Drawing.Size(98, 16)
        Me.radioSyomei2.TabIndex = 2
        Me.radioSyomei2.TabStop = True
        Me.radioSyomei2.Text = "各ページに用意"
        Me.radioSyomei2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 12)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "署名捺印欄："
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.radioSyomei2)
        Me.GroupBox5.Controls.Add(Me.radioSyomei1)
        Me.GroupBox5.Location = New System.Drawing.Point(290, 91)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(308, 33)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Visible = False
        '
        'chk署名_利用者
        '
        Me.chk署名_利用者.AutoSize = True
        Me.chk署名_利用者.Location = New System.Drawing.Point(17, 305)
        Me.chk署名_利用者.Name = "chk署名_利用者"
        Me.chk署名_利用者.Size = New System.Drawing.Size(282, 16)
        Me.chk署名_利用者.TabIndex = 8
        Me.chk署名_利用者.Text = "週間計画表、利用者の同意日、署名捺印欄を設ける"
        Me.chk署名_利用者.UseVisualStyleBackColor = True
        '
        'chk確認印
        '
        Me.chk確認印.AutoSize = True
        Me.chk確認印.Location = New System.Drawing.Point(17, 330)
        Me.chk確認印.Name = "chk確認印"
        Me.chk確認印.Size = New System.Drawing.Size(269, 16)
        Me.chk確認印.TabIndex = 9
        Me.chk確認印.Text = "支援計画書、包括の確認印欄に名称を印刷しない"
        Me.chk確認印.UseVisualStyleBackColor = True
        '
        'gb_A3
        '
        Me.gb_A3.Controls.Add(Me.chk行整列)
        Me.gb_A3.Location = New System.Drawing.Point(91, 79)
        Me.gb_A3.Name = "gb_A3"
        Me.gb_A3.Size = New System.Drawing.Size(151, 42)
        Me.gb_A3.TabIndex = 10
        Me.gb_A3.TabStop = False
        '
        'chk行整列
        '
        Me.chk行整列.AutoSize = True
        Me.chk行整列.Location = New System.Drawing.Point(10, 17)
        Me.chk行整列.Name = "chk行整列"
        Me.chk行整列.Size = New System.Drawing.Size(111, 16)
        Me.chk行整列.TabIndex = 2
        Me.chk行整列.Text = "各行を揃えて印刷"
        Me.chk行整列.UseVisualStyleBackColor = True
        '
        'rbA3
        '
        Me.rbA3.AutoSize = True
        Me.rbA3.Location = New System.Drawing.Point(10, 50)
        Me.rbA3.Name = "rbA3"
        Me.rbA3.Size = New System.Drawing.Size(40, 16)
        Me.rbA3.TabIndex = 12
        Me.rbA3.TabStop = True
        Me.rbA3.Text = "Ａ３"
        Me.rbA3.UseVisualStyleBackColor = True
        '
        'Dlg印刷_予防計画書
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(575, 421)
        Me.Controls.Add(Me.gb支援計画印刷形式)
        Me.Controls.Add(Me.chk確認印)
        Me.Controls.Add(Me.chk署名_利用者)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.gb印刷対象)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.gb計画書1作成日)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dlg印刷_予防計画書"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "印刷設定　予防サービス計画書"
        Me.GroupBox1.ResumeLayout(False)
        Me.gb計画書1作成日.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.gb印刷対象.ResumeLayout(False)
        Me.gb印刷対象.PerformLayout()
        Me.gb支援計画印刷形式.ResumeLayout(False)
        Me.gb支援計画印刷形式.PerformLayout()
        Me.gbFontSize.ResumeLayout(False)
        Me.gbFontSize.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.gb_A3.ResumeLayout(False)
        Me.gb_A3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents gb計画書1作成日 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb計画書1作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtWakugaiInsatuBi As FirstCareV5.MyDate
    Friend WithEvents gb印刷対象 As System.Windows.Forms.GroupBox
    Friend WithEvents chkKeikaku1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkKeikaku3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkKeikaku2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkKeikaku4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkKeikaku6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkKeikaku5 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbBusu As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cmb利用者リスト As System.Windows.Forms.ComboBox
    Friend WithEvents radioSyomei1 As System.Windows.Forms.RadioButton
    Friend WithEvents radioSyomei2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents gb支援計画印刷形式 As System.Windows.Forms.GroupBox
    Friend WithEvents rbTwin As System.Windows.Forms.RadioButton
    Friend WithEvents rbA4Double As System.Windows.Forms.RadioButton
    Friend WithEvents rbA4Triple As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chk署名_利用者 As System.Windows.Forms.CheckBox
    Friend WithEvents chk確認印 As System.Windows.Forms.CheckBox
    Friend WithEvents gb_A3 As System.Windows.Forms.GroupBox
    Friend WithEvents gbFontSize As System.Windows.Forms.GroupBox
    Friend WithEvents rbフォント大 As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rbフォント小 As System.Windows.Forms.RadioButton
    Friend WithEvents chk行整列 As System.Windows.Forms.CheckBox
    Friend WithEvents rbA3 As System.Windows.Forms.RadioButton
End Class
