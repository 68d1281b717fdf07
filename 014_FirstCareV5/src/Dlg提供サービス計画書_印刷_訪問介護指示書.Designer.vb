<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg提供サービス計画書_印刷_訪問介護指示書
    Inherits AbstractDlg印刷_計画書関連_基本

    'フォームはコンポーネント一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windowsフォームデザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windowsフォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chk通所介護計画書 = New System.Windows.Forms.CheckBox()
        Me.chk機能訓練計画書 = New System.Windows.Forms.CheckBox()
        Me.grp訪問介護指示書 = New System.Windows.Forms.GroupBox()
        Me.lbl訪問介護指示書 = New System.Windows.Forms.Label()
        Me.grp管理者_サービス提供責任者欄 = New System.Windows.Forms.GroupBox()
        Me.grpサービス提供責任者 = New System.Windows.Forms.GroupBox()
        Me.cmbサービス提供責任者 = New System.Windows.Forms.ComboBox()
        Me.grp管理者 = New System.Windows.Forms.GroupBox()
        Me.cmb管理者 = New System.Windows.Forms.ComboBox()
        Me.grp印刷オプション = New System.Windows.Forms.GroupBox()
        Me.chk基本項目のみ = New System.Windows.Forms.CheckBox()
        Me.chkまとめて印刷 = New System.Windows.Forms.CheckBox()
        Me.grp訪問介護指示書.SuspendLayout()
        Me.grp管理者_サービス提供責任者欄.SuspendLayout()
        Me.grpサービス提供責任者.SuspendLayout()
        Me.grp管理者.SuspendLayout()
        Me.grp印刷オプション.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb個人情報保護用印刷
        '
        Me.gb個人情報保護用印刷.Location = New System.Drawing.Point(12, 268)
        Me.gb個人情報保護用印刷.TabIndex = 4
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(401, 341)
        Me.btnCancel.TabIndex = 7
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(301, 341)
        Me.btnOK.TabIndex = 6
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(12, 327)
        Me.GroupBox6.TabIndex = 5
        '
        'chk通所介護計画書
        '
        Me.chk通所介護計画書.AutoSize = True
        Me.chk通所介護計画書.Location = New System.Drawing.Point(162, 21)
        Me.chk通所介護計画書.Name = "chk通所介護計画書"
        Me.chk通所介護計画書.Size = New System.Drawing.Size(108, 16)
        Me.chk通所介護計画書.TabIndex = 2
        Me.chk通所介護計画書.Text = "通所介護計画書"
        Me.chk通所介護計画書.UseVisualStyleBackColor = True
        '
        'chk機能訓練計画書
        '
        Me.chk機能訓練計画書.AutoSize = True
        Me.chk機能訓練計画書.Location = New System.Drawing.Point(326, 21)
        Me.chk機能訓練計画書.Name = "chk機能訓練計画書"
        Me.chk機能訓練計画書.Size = New System.Drawing.Size(108, 16)
        Me.chk機能訓練計画書.TabIndex = 3
        Me.chk機能訓練計画書.Text = "機能訓練計画書"
        Me.chk機能訓練計画書.UseVisualStyleBackColor = True
        '
        'grp訪問介護指示書
        '
        Me.grp訪問介護指示書.Controls.Add(Me.lbl訪問介護指示書)
        Me.grp訪問介護指示書.Location = New System.Drawing.Point(12, 85)
        Me.grp訪問介護指示書.Name = "grp訪問介護指示書"
        Me.grp訪問介護指示書.Size = New System.Drawing.Size(221, 40)
        Me.grp訪問介護指示書.TabIndex = 1
        Me.grp訪問介護指示書.TabStop = False
        Me.grp訪問介護指示書.Text = "印刷対象の訪問介護指示書"
        '
        'lbl訪問介護指示書
        '
        Me.lbl訪問介護指示書.AutoSize = True
        Me.lbl訪問介護指示書.Location = New System.Drawing.Point(14, 17)
        Me.lbl訪問介護指示書.Name = "lbl訪問介護指示書"
        Me.lbl訪問介護指示書.Size = New System.Drawing.Size(105, 12)
        Me.lbl訪問介護指示書.TabIndex = 0
        Me.lbl訪問介護指示書.Text = "00-01 令和02xxxxx"
        '
        'grp管理者_サービス提供責任者欄
        '
        Me.grp管理者_サービス提供責任者欄.Controls.Add(Me.grpサービス提供責任者)
        Me.grp管理者_サービス提供責任者欄.Controls.Add(Me.grp管理者)
        Me.grp管理者_サービス提供責任者欄.Location = New System.Drawing.Point(12, 189)
        Me.grp管理者_サービス提供責任者欄.Name = "grp管理者_サービス提供責任者欄"
        Me.grp管理者_サービス提供責任者欄.Size = New System.Drawing.Size(480, 68)
        Me.grp管理者_サービス提供責任者欄.TabIndex = 3
        Me.grp管理者_サービス提供責任者欄.TabStop = False
        Me.grp管理者_サービス提供責任者欄.Text = "管理者・サービス提供責任者設定"
        '
        'grpサービス提供責任者
        '
        Me.grpサービス提供責任者.Controls.Add(Me.cmbサービス提供責任者)
        Me.grpサービス提供責任者.Location = New System.Drawing.Point(247, 19)
        Me.grpサービス提供責任者.Name = "grpサービス提供責任者"
        Me.grpサービス提供責任者.Size = New System.Drawing.Size(216, 38)
        Me.grpサービス提供責任者.TabIndex = 1
        Me.grpサービス提供責任者.TabStop = False
        Me.grpサービス提供責任者.Text = "サービス提供責任者"
        '
        'cmbサービス提供責任者
        '
        Me.cmbサービス提供責任者.FormattingEnabled = True
        Me.cmbサービス提供責任者.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbサービス提供責任者.Location = New System.Drawing.Point(7, 13)
        Me.cmbサービス提供責任者.MaxLength = 25
        Me.cmbサービス提供責任者.Name = "cmbサービス提供責任者"
        Me.cmbサービス提供責任者.Size = New System.Drawing.Size(200, 20)
        Me.cmbサービス提供責任者.TabIndex = 0
        Me.cmbサービス提供責任者.Tag = ""
        '
        'grp管理者
        '
        Me.grp管理者.Controls.Add(Me.cmb管理者)
        Me.grp管理者.Location = New System.Drawing.Point(6, 19)
        Me.grp管理者.Name = "grp管理者"
        Me.grp管理者.Size = New System.Drawing.Size(216, 38)
        Me.grp管理者.TabIndex = 0
        Me.grp管理者.TabStop = False
        Me.grp管理者.Text = "管理者"
        '
        'cmb管理者
        '
        Me.cmb管理者.FormattingEnabled = True
        Me.cmb管理者.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb管理者.Location = New System.Drawing.Point(7, 13)
        Me.cmb管理者.MaxLength = 25
        Me.cmb管理者.Name = "cmb管理者"
        Me.cmb管理者.Size = New System.Drawing.Size(200, 20)
        Me.cmb管理者.TabIndex = 0
        Me.cmb管理者.Tag = ""
        '
        'grp印刷オプション
        '
        Me.grp印刷オプション.Controls.Add(Me.chkまとめて印刷)
        Me.grp印刷オプション.Controls.Add(Me.chk基本項目のみ)
        Me.grp印刷オプション.Location = New System.Drawing.Point(12, 137)
        Me.grp印刷オプション.Name = "grp印刷オプション"
        Me.grp印刷オプション.Size = New System.Drawing.Size(480, 40)
        Me.grp印刷オプション.TabIndex = 2
        Me.grp印刷オプション.TabStop = False
        Me.grp印刷オプション.Text = "印刷オプション"
        '
        'chk基本項目のみ
        '
        Me.chk基本項目のみ.AutoSize = True
        Me.chk基本項目のみ.Location = New System.Drawing.Point(11, 16)
        Me.chk基本項目のみ.Name = "chk基本項目のみ"
        Me.chk基本項目のみ.Size = New System.Drawing.Size(157, 16)
        Me.chk基本項目のみ.TabIndex = 0
        Me.chk基本項目のみ.Text = "利用者情報 基本項目のみ"
        Me.chk基本項目のみ.UseVisualStyleBackColor = True
        '
        'chkまとめて印刷
        '
        Me.chkまとめて印刷.AutoSize = True
        Me.chkまとめて印刷.Location = New System.Drawing.Point(254, 16)
        Me.chkまとめて印刷.Name = "chkまとめて印刷"
        Me.chkまとめて印刷.Size = New System.Drawing.Size(103, 16)
        Me.chkまとめて印刷.TabIndex = 1
        Me.chkまとめて印刷.Text = "全サービスまとめて印刷する"
        Me.chkまとめて印刷.UseVisualStyleBackColor = True
        '
        'Dlg提供サービス計画書_印刷_訪問介護指示書
        '
        Me.ClientSize = New System.Drawing.Size(512, 389)
        Me.Controls.Add(Me.grp印刷オプション)
        Me.Controls.Add(Me.grp管理者_サービス提供責任者欄)
        Me.Controls.Add(Me.grp訪問介護指示書)
        Me.Name = "Dlg提供サービス計画書_印刷_訪問介護指示書"
        Me.Controls.SetChildIndex(Me.grp訪問介護指示書, 0)
        Me.Controls.SetChildIndex(Me.grp管理者_サービス提供責任者欄, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.GroupBox6, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.gb個人情報保護用印刷, 0)
        Me.Controls.SetChildIndex(Me.grp印刷オプション, 0)
        Me.grp訪問介護指示書.ResumeLayout(False)
        Me.grp訪問介護指示書.PerformLayout()
        Me.grp管理者_サービス提供責任者欄.ResumeLayout(False)
        Me.grpサービス提供責任者.ResumeLayout(False)
        Me.grp管理者.ResumeLayout(False)
        Me.grp印刷オプション.ResumeLayout(False)
        Me.grp印刷オプション.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chk通所介護計画書 As CheckBox
    Friend WithEvents chk機能訓練計画書 As CheckBox
    Friend WithEvents grp訪問介護指示書 As GroupBox
    Friend WithEvents lbl訪問介護指示書 As Label
    Friend WithEvents grp管理者_サービス提供責任者欄 As GroupBox
    Friend WithEvents grpサービス提供責任者 As GroupBox
    Friend WithEvents cmbサービス提供責任者 As ComboBox
    Friend WithEvents grp管理者 As GroupBox
    Friend WithEvents cmb管理者 As ComboBox
    Friend WithEvents grp印刷オプション As GroupBox
    Friend WithEvents chk基本項目のみ As CheckBox
    Friend WithEvents chkまとめて印刷 As CheckBox
End Class
