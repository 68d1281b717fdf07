<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg提供サービス計画書_印刷_通所介護
    Inherits FirstCareV5.AbstractDlg印刷_サービス計画_提供サービス計画書

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chk通所介護計画書 = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txt交付欄の文章 = New System.Windows.Forms.TextBox()
        Me.chk機能訓練計画書 = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.MyComboBox自社事業所名称リスト = New FirstCareV5.MyComboBox自社事業所名称リスト()
        Me.gb帳票種類 = New System.Windows.Forms.GroupBox()
        Me.rb帳票種類_介護予防 = New System.Windows.Forms.RadioButton()
        Me.rb帳票種類_地域通所 = New System.Windows.Forms.RadioButton()
        Me.rb帳票種類_通所介護 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.gb利用者同意欄文章.SuspendLayout()
        Me.gb対象帳票作成日.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gb帳票種類.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chk機能訓練計画書)
        Me.GroupBox1.Controls.Add(Me.chk通所介護計画書)
        Me.GroupBox1.Controls.SetChildIndex(Me.chk通所介護計画書, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.chk機能訓練計画書, 0)
        '
        'gb利用者同意欄文章
        '
        Me.gb利用者同意欄文章.Size = New System.Drawing.Size(366, 40)
        '
        'txt同意欄文章
        '
        Me.txt同意欄文章.Location = New System.Drawing.Point(11, 15)
        Me.txt同意欄文章.MaxLength = 28
        Me.txt同意欄文章.Size = New System.Drawing.Size(343, 19)
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(401, 502)
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(301, 502)
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(9, 488)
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
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txt交付欄の文章)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 368)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(366, 40)
        Me.GroupBox3.TabIndex = 264
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "交付欄の文章"
        '
        'txt交付欄の文章
        '
        Me.txt交付欄の文章.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt交付欄の文章.Location = New System.Drawing.Point(11, 15)
        Me.txt交付欄の文章.MaxLength = 28
        Me.txt交付欄の文章.Name = "txt交付欄の文章"
        Me.txt交付欄の文章.Size = New System.Drawing.Size(343, 19)
        Me.txt交付欄の文章.TabIndex = 0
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
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.MyComboBox自社事業所名称リスト)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 425)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(360, 49)
        Me.GroupBox2.TabIndex = 265
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "印刷時の事業所名称"
        '
        'MyComboBox自社事業所名称リスト
        '
        Me.MyComboBox自社事業所名称リスト.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MyComboBox自社事業所名称リスト.FormattingEnabled = True
        Me.MyComboBox自社事業所名称リスト.Location = New System.Drawing.Point(9, 18)
        Me.MyComboBox自社事業所名称リスト.Name = "MyComboBox自社事業所名称リスト"
        Me.MyComboBox自社事業所名称リスト.Size = New System.Drawing.Size(343, 20)
        Me.MyComboBox自社事業所名称リスト.TabIndex = 0
        '
        'gb帳票種類
        '
        Me.gb帳票種類.Controls.Add(Me.rb帳票種類_介護予防)
        Me.gb帳票種類.Controls.Add(Me.rb帳票種類_地域通所)
        Me.gb帳票種類.Controls.Add(Me.rb帳票種類_通所介護)
        Me.gb帳票種類.Location = New System.Drawing.Point(281, 251)
        Me.gb帳票種類.Name = "gb帳票種類"
        Me.gb帳票種類.Size = New System.Drawing.Size(223, 48)
        Me.gb帳票種類.TabIndex = 267
        Me.gb帳票種類.TabStop = False
        Me.gb帳票種類.Text = "計画書タイトル"
        '
        'rb帳票種類_介護予防
        '
        Me.rb帳票種類_介護予防.AutoSize = True
        Me.rb帳票種類_介護予防.Location = New System.Drawing.Point(148, 18)
        Me.rb帳票種類_介護予防.Name = "rb帳票種類_介護予防"
        Me.rb帳票種類_介護予防.Size = New System.Drawing.Size(71, 16)
        Me.rb帳票種類_介護予防.TabIndex = 2
        Me.rb帳票種類_介護予防.TabStop = True
        Me.rb帳票種類_介護予防.Text = "介護予防"
        Me.rb帳票種類_介護予防.UseVisualStyleBackColor = True
        '
        'rb帳票種類_地域通所
        '
        Me.rb帳票種類_地域通所.AutoSize = True
        Me.rb帳票種類_地域通所.Location = New System.Drawing.Point(78, 18)
        Me.rb帳票種類_地域通所.Name = "rb帳票種類_地域通所"
        Me.rb帳票種類_地域通所.Size = New System.Drawing.Size(71, 16)
        Me.rb帳票種類_地域通所.TabIndex = 1
        Me.rb帳票種類_地域通所.TabStop = True
        Me.rb帳票種類_地域通所.Text = "地域通所"
        Me.rb帳票種類_地域通所.UseVisualStyleBackColor = True
        '
        'rb帳票種類_通所介護
        '
        Me.rb帳票種類_通所介護.AutoSize = True
        Me.rb帳票種類_通所介護.Location = New System.Drawing.Point(6, 18)
        Me.rb帳票種類_通所介護.Name = "rb帳票種類_通所介護"
        Me.rb帳票種類_通所介護.Size = New System.Drawing.Size(71, 16)
        Me.rb帳票種類_通所介護.TabIndex = 0
        Me.rb帳票種類_通所介護.TabStop = True
        Me.rb帳票種類_通所介護.Text = "通所介護"
        Me.rb帳票種類_通所介護.UseVisualStyleBackColor = True
        '
        'Dlg提供サービス計画書_印刷_通所介護
        '
        Me.ClientSize = New System.Drawing.Size(512, 541)
        Me.Controls.Add(Me.gb帳票種類)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Name = "Dlg提供サービス計画書_印刷_通所介護"
        Me.Controls.SetChildIndex(Me.GroupBox3, 0)
        Me.Controls.SetChildIndex(Me.GroupBox2, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.GroupBox6, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.gb利用者同意欄文章, 0)
        Me.Controls.SetChildIndex(Me.gb対象帳票作成日, 0)
        Me.Controls.SetChildIndex(Me.gb枠外作成年月日, 0)
        Me.Controls.SetChildIndex(Me.gb個人情報保護用印刷, 0)
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.gb帳票種類, 0)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gb利用者同意欄文章.ResumeLayout(False)
        Me.gb利用者同意欄文章.PerformLayout()
        Me.gb対象帳票作成日.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.gb帳票種類.ResumeLayout(False)
        Me.gb帳票種類.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chk通所介護計画書 As CheckBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents txt交付欄の文章 As TextBox
    Friend WithEvents chk機能訓練計画書 As CheckBox
    Protected WithEvents GroupBox2 As GroupBox
    Friend WithEvents MyComboBox自社事業所名称リスト As MyComboBox自社事業所名称リスト
    Friend WithEvents gb帳票種類 As GroupBox
    Friend WithEvents rb帳票種類_介護予防 As RadioButton
    Friend WithEvents rb帳票種類_地域通所 As RadioButton
    Friend WithEvents rb帳票種類_通所介護 As RadioButton
End Class
