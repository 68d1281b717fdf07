<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg提供サービス計画書_印刷_H27機能訓練
    Inherits AbstractDlg印刷_計画書関連_作成リストあり_サービス計画書系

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grp機能訓練計画書 = New System.Windows.Forms.GroupBox()
        Me.lbl機能訓練計画書 = New System.Windows.Forms.Label()
        Me.gb帳票種類 = New System.Windows.Forms.GroupBox()
        Me.rb帳票種類_個別機能訓練 = New System.Windows.Forms.RadioButton()
        Me.rb帳票種類_その他 = New System.Windows.Forms.RadioButton()
        Me.txtその他タイトル = New System.Windows.Forms.TextBox()
        Me.gb同意欄_交付欄 = New System.Windows.Forms.GroupBox()
        Me.chk同意欄 = New System.Windows.Forms.CheckBox()
        Me.chk交付欄 = New System.Windows.Forms.CheckBox()
        Me.gb交付欄の文章 = New System.Windows.Forms.GroupBox()
        Me.txt交付欄の文章 = New System.Windows.Forms.TextBox()
        Me.gb交付欄 = New System.Windows.Forms.GroupBox()
        Me.lbl交付日 = New System.Windows.Forms.Label()
        Me.SMyDate交付日 = New FirstCareV5.MyDate()
        Me.lbl管理者 = New System.Windows.Forms.Label()
        Me.cmb管理者 = New System.Windows.Forms.ComboBox()
        Me.lbl説明者 = New System.Windows.Forms.Label()
        Me.cmb説明者 = New System.Windows.Forms.ComboBox()
        Me.gb事業所名称 = New System.Windows.Forms.GroupBox()
        Me.MyComboBox自社事業所名称リスト = New FirstCareV5.MyComboBox自社事業所名称リスト()
        Me.SuspendLayout()
        '
        'grp機能訓練計画書
        '
        Me.Controls.Add(Me.grp機能訓練計画書)
        Me.grp機能訓練計画書.Location = New System.Drawing.Point(475, 12)
        Me.grp機能訓練計画書.Name = "grp機能訓練計画書"
        Me.grp機能訓練計画書.Size = New System.Drawing.Size(420, 45)
        Me.grp機能訓練計画書.Text = "機能訓練計画書"
        '
        'lbl機能訓練計画書
        '
        Me.grp機能訓練計画書.Controls.Add(Me.lbl機能訓練計画書)
        Me.lbl機能訓練計画書.Location = New System.Drawing.Point(10, 20)
        Me.lbl機能訓練計画書.Name = "lbl機能訓練計画書"
        Me.lbl機能訓練計画書.Size = New System.Drawing.Size(400, 16)
        Me.lbl機能訓練計画書.Text = ""
        '
        'gb帳票種類
        '
        Me.Controls.Add(Me.gb帳票種類)
        Me.gb帳票種類.Location = New System.Drawing.Point(475, 62)
        Me.gb帳票種類.Name = "gb帳票種類"
        Me.gb帳票種類.Size = New System.Drawing.Size(420, 112)
        Me.gb帳票種類.Text = "帳票種類"
        '
        'rb帳票種類_個別機能訓練
        '
        Me.gb帳票種類.Controls.Add(Me.rb帳票種類_個別機能訓練)
        Me.rb帳票種類_個別機能訓練.Location = New System.Drawing.Point(10, 20)
        Me.rb帳票種類_個別機能訓練.Name = "rb帳票種類_個別機能訓練"
        Me.rb帳票種類_個別機能訓練.Size = New System.Drawing.Size(400, 20)
        Me.rb帳票種類_個別機能訓練.Text = "個別機能訓練計画書"
        '
        'rb帳票種類_その他
        '
        Me.gb帳票種類.Controls.Add(Me.rb帳票種類_その他)
        Me.rb帳票種類_その他.Location = New System.Drawing.Point(10, 46)
        Me.rb帳票種類_その他.Name = "rb帳票種類_その他"
        Me.rb帳票種類_その他.Size = New System.Drawing.Size(400, 20)
        Me.rb帳票種類_その他.Text = "その他"
        '
        'txtその他タイトル
        '
        Me.gb帳票種類.Controls.Add(Me.txtその他タイトル)
        Me.txtその他タイトル.Location = New System.Drawing.Point(30, 72)
        Me.txtその他タイトル.Name = "txtその他タイトル"
        Me.txtその他タイトル.Size = New System.Drawing.Size(370, 20)
        '
        'gb同意欄_交付欄
        '
        Me.Controls.Add(Me.gb同意欄_交付欄)
        Me.gb同意欄_交付欄.Location = New System.Drawing.Point(475, 182)
        Me.gb同意欄_交付欄.Name = "gb同意欄_交付欄"
        Me.gb同意欄_交付欄.Size = New System.Drawing.Size(420, 45)
        Me.gb同意欄_交付欄.Text = "印刷する欄"
        '
        'chk同意欄
        '
        Me.gb同意欄_交付欄.Controls.Add(Me.chk同意欄)
        Me.chk同意欄.Location = New System.Drawing.Point(10, 20)
        Me.chk同意欄.Name = "chk同意欄"
        Me.chk同意欄.Size = New System.Drawing.Size(180, 18)
        Me.chk同意欄.Text = "利用者同意欄"
        '
        'chk交付欄
        '
        Me.gb同意欄_交付欄.Controls.Add(Me.chk交付欄)
        Me.chk交付欄.Location = New System.Drawing.Point(200, 20)
        Me.chk交付欄.Name = "chk交付欄"
        Me.chk交付欄.Size = New System.Drawing.Size(180, 18)
        Me.chk交付欄.Text = "交付欄"
        '
        'gb交付欄の文章
        '
        Me.Controls.Add(Me.gb交付欄の文章)
        Me.gb交付欄の文章.Location = New System.Drawing.Point(475, 235)
        Me.gb交付欄の文章.Name = "gb交付欄の文章"
        Me.gb交付欄の文章.Size = New System.Drawing.Size(420, 80)
        Me.gb交付欄の文章.Text = "交付欄の文章"
        '
        'txt交付欄の文章
        '
        Me.gb交付欄の文章.Controls.Add(Me.txt交付欄の文章)
        Me.txt交付欄の文章.Location = New System.Drawing.Point(8, 17)
        Me.txt交付欄の文章.Name = "txt交付欄の文章"
        Me.txt交付欄の文章.Size = New System.Drawing.Size(400, 55)
        Me.txt交付欄の文章.Multiline = True
        '
        'gb交付欄
        '
        Me.Controls.Add(Me.gb交付欄)
        Me.gb交付欄.Location = New System.Drawing.Point(475, 323)
        Me.gb交付欄.Name = "gb交付欄"
        Me.gb交付欄.Size = New System.Drawing.Size(420, 105)
        Me.gb交付欄.Text = "交付欄"
        '
        'lbl交付日
        '
        Me.gb交付欄.Controls.Add(Me.lbl交付日)
        Me.lbl交付日.Location = New System.Drawing.Point(10, 22)
        Me.lbl交付日.Name = "lbl交付日"
        Me.lbl交付日.Size = New System.Drawing.Size(60, 16)
        Me.lbl交付日.Text = "交付日"
        '
        'SMyDate交付日
        '
        Me.gb交付欄.Controls.Add(Me.SMyDate交付日)
        Me.SMyDate交付日.Location = New System.Drawing.Point(80, 17)
        Me.SMyDate交付日.Name = "SMyDate交付日"
        Me.SMyDate交付日.Size = New System.Drawing.Size(126, 22)
        '
        'lbl管理者
        '
        Me.gb交付欄.Controls.Add(Me.lbl管理者)
        Me.lbl管理者.Location = New System.Drawing.Point(10, 50)
        Me.lbl管理者.Name = "lbl管理者"
        Me.lbl管理者.Size = New System.Drawing.Size(60, 16)
        Me.lbl管理者.Text = "管理者"
        '
        'cmb管理者
        '
        Me.gb交付欄.Controls.Add(Me.cmb管理者)
        Me.cmb管理者.Location = New System.Drawing.Point(80, 47)
        Me.cmb管理者.Name = "cmb管理者"
        Me.cmb管理者.Size = New System.Drawing.Size(200, 20)
        '
        'lbl説明者
        '
        Me.gb交付欄.Controls.Add(Me.lbl説明者)
        Me.lbl説明者.Location = New System.Drawing.Point(10, 78)
        Me.lbl説明者.Name = "lbl説明者"
        Me.lbl説明者.Size = New System.Drawing.Size(60, 16)
        Me.lbl説明者.Text = "説明者"
        '
        'cmb説明者
        '
        Me.gb交付欄.Controls.Add(Me.cmb説明者)
        Me.cmb説明者.Location = New System.Drawing.Point(80, 75)
        Me.cmb説明者.Name = "cmb説明者"
        Me.cmb説明者.Size = New System.Drawing.Size(200, 20)
        '
        'gb事業所名称
        '
        Me.Controls.Add(Me.gb事業所名称)
        Me.gb事業所名称.Location = New System.Drawing.Point(475, 436)
        Me.gb事業所名称.Name = "gb事業所名称"
        Me.gb事業所名称.Size = New System.Drawing.Size(420, 48)
        Me.gb事業所名称.Text = "印刷時の事業所名称"
        '
        'MyComboBox自社事業所名称リスト
        '
        Me.gb事業所名称.Controls.Add(Me.MyComboBox自社事業所名称リスト)
        Me.MyComboBox自社事業所名称リスト.Location = New System.Drawing.Point(8, 17)
        Me.MyComboBox自社事業所名称リスト.Name = "MyComboBox自社事業所名称リスト"
        Me.MyComboBox自社事業所名称リスト.Size = New System.Drawing.Size(400, 20)
        Me.ClientSize = New System.Drawing.Size(910, 496)
        Me.Name = "Dlg提供サービス計画書_印刷_H27機能訓練"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grp機能訓練計画書 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl機能訓練計画書 As System.Windows.Forms.Label
    Friend WithEvents gb帳票種類 As System.Windows.Forms.GroupBox
    Friend WithEvents rb帳票種類_個別機能訓練 As System.Windows.Forms.RadioButton
    Friend WithEvents rb帳票種類_その他 As System.Windows.Forms.RadioButton
    Friend WithEvents txtその他タイトル As System.Windows.Forms.TextBox
    Friend WithEvents gb同意欄_交付欄 As System.Windows.Forms.GroupBox
    Friend WithEvents chk同意欄 As System.Windows.Forms.CheckBox
    Friend WithEvents chk交付欄 As System.Windows.Forms.CheckBox
    Friend WithEvents gb交付欄の文章 As System.Windows.Forms.GroupBox
    Friend WithEvents txt交付欄の文章 As System.Windows.Forms.TextBox
    Friend WithEvents gb交付欄 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl交付日 As System.Windows.Forms.Label
    Friend WithEvents SMyDate交付日 As FirstCareV5.MyDate
    Friend WithEvents lbl管理者 As System.Windows.Forms.Label
    Friend WithEvents cmb管理者 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl説明者 As System.Windows.Forms.Label
    Friend WithEvents cmb説明者 As System.Windows.Forms.ComboBox
    Friend WithEvents gb事業所名称 As System.Windows.Forms.GroupBox
    Friend WithEvents MyComboBox自社事業所名称リスト As FirstCareV5.MyComboBox自社事業所名称リスト
End Class
