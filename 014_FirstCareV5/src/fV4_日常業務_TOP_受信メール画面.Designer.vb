<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fV4_日常業務_TOP_受信メール画面
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btn表示内容_機能説明 = New FirstCareV5.MyButton()
        Me.btn表示内容_連絡メール = New FirstCareV5.MyButton()
        Me.zBase背景_サービス提供 = New System.Windows.Forms.PictureBox()
        Me.zBase連絡メール = New System.Windows.Forms.Panel()
        Me.btn色変更 = New System.Windows.Forms.Button()
        Me.btn連絡メール_受信 = New FirstCareV5.MyButton()
        Me.btn連絡メール_送信 = New FirstCareV5.MyButton()
        Me.chk受信_30日以前のメールを非表示 = New System.Windows.Forms.CheckBox()
        Me.lblタイトル = New System.Windows.Forms.Label()
        Me.lbl受信ボックス_表示件数 = New System.Windows.Forms.Label()
        Me.lbl受信日時 = New System.Windows.Forms.Label()
        Me.lbl職員グループ名 = New System.Windows.Forms.Label()
        Me.lbl送信者名 = New System.Windows.Forms.Label()
        Me.lst受信ボックス = New FirstCareV5.MySelectList()
        Me.pnl色 = New System.Windows.Forms.Panel()
        Me.txt内容 = New System.Windows.Forms.TextBox()
        Me.radio緑色 = New System.Windows.Forms.RadioButton()
        Me.radio赤色 = New System.Windows.Forms.RadioButton()
        Me.radio青色 = New System.Windows.Forms.RadioButton()
        Me.radio黒色 = New System.Windows.Forms.RadioButton()
        Me.zBase連絡メール.SuspendLayout()
        Me.pnl色.SuspendLayout()
        CType(Me.zBase背景_サービス提供, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn表示内容_機能説明
        '
        Me.btn表示内容_機能説明.Location = New System.Drawing.Point(8, 46)
        Me.btn表示内容_機能説明.Name = "btn表示内容_機能説明"
        Me.btn表示内容_機能説明.Size = New System.Drawing.Size(150, 28)
        Me.btn表示内容_機能説明.Text = "表示内容_機能説明"
        Me.btn表示内容_機能説明._My文字列 = "機能説明"
        '
        'btn表示内容_連絡メール
        '
        Me.btn表示内容_連絡メール.Location = New System.Drawing.Point(166, 46)
        Me.btn表示内容_連絡メール.Name = "btn表示内容_連絡メール"
        Me.btn表示内容_連絡メール.Size = New System.Drawing.Size(150, 28)
        Me.btn表示内容_連絡メール.Text = "表示内容_連絡メール"
        Me.btn表示内容_連絡メール._My文字列 = "連絡メール"
        '
        'zBase背景_サービス提供
        '
        Me.zBase背景_サービス提供.Name = "zBase背景_サービス提供"
        Me.zBase背景_サービス提供.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'zBase連絡メール
        '
        Me.zBase連絡メール.Controls.Add(Me.btn色変更)
        Me.zBase連絡メール.Controls.Add(Me.btn連絡メール_受信)
        Me.zBase連絡メール.Controls.Add(Me.btn連絡メール_送信)
        Me.zBase連絡メール.Controls.Add(Me.chk受信_30日以前のメールを非表示)
        Me.zBase連絡メール.Controls.Add(Me.lblタイトル)
        Me.zBase連絡メール.Controls.Add(Me.lbl受信ボックス_表示件数)
        Me.zBase連絡メール.Controls.Add(Me.lbl受信日時)
        Me.zBase連絡メール.Controls.Add(Me.lbl職員グループ名)
        Me.zBase連絡メール.Controls.Add(Me.lbl送信者名)
        Me.zBase連絡メール.Controls.Add(Me.lst受信ボックス)
        Me.zBase連絡メール.Controls.Add(Me.pnl色)
        Me.zBase連絡メール.Controls.Add(Me.txt内容)
        Me.zBase連絡メール.Location = New System.Drawing.Point(324, 8)
        Me.zBase連絡メール.Name = "zBase連絡メール"
        Me.zBase連絡メール.Size = New System.Drawing.Size(616, 576)
        '
        'btn色変更
        '
        Me.btn色変更.Location = New System.Drawing.Point(8, 80)
        Me.btn色変更.Name = "btn色変更"
        Me.btn色変更.Size = New System.Drawing.Size(150, 28)
        Me.btn色変更.Text = "色変更"
        '
        'btn連絡メール_受信
        '
        Me.btn連絡メール_受信.Location = New System.Drawing.Point(166, 80)
        Me.btn連絡メール_受信.Name = "btn連絡メール_受信"
        Me.btn連絡メール_受信.Size = New System.Drawing.Size(150, 28)
        Me.btn連絡メール_受信.Text = "連絡メール_受信"
        Me.btn連絡メール_受信._My文字列 = "受信"
        '
        'btn連絡メール_送信
        '
        Me.btn連絡メール_送信.Location = New System.Drawing.Point(324, 80)
        Me.btn連絡メール_送信.Name = "btn連絡メール_送信"
        Me.btn連絡メール_送信.Size = New System.Drawing.Size(150, 28)
        Me.btn連絡メール_送信.Text = "連絡メール_送信"
        Me.btn連絡メール_送信._My文字列 = "送信"
        '
        'chk受信_30日以前のメールを非表示
        '
        Me.chk受信_30日以前のメールを非表示.Location = New System.Drawing.Point(8, 114)
        Me.chk受信_30日以前のメールを非表示.Name = "chk受信_30日以前のメールを非表示"
        Me.chk受信_30日以前のメールを非表示.Size = New System.Drawing.Size(200, 22)
        Me.chk受信_30日以前のメールを非表示.Text = "受信_30日以前のメールを非表示"
        '
        'lblタイトル
        '
        Me.lblタイトル.Location = New System.Drawing.Point(216, 114)
        Me.lblタイトル.Name = "lblタイトル"
        Me.lblタイトル.Size = New System.Drawing.Size(150, 20)
        Me.lblタイトル.Text = "タイトル"
        '
        'lbl受信ボックス_表示件数
        '
        Me.lbl受信ボックス_表示件数.Location = New System.Drawing.Point(374, 114)
        Me.lbl受信ボックス_表示件数.Name = "lbl受信ボックス_表示件数"
        Me.lbl受信ボックス_表示件数.Size = New System.Drawing.Size(150, 20)
        Me.lbl受信ボックス_表示件数.Text = "受信ボックス_表示件数"
        '
        'lbl受信日時
        '
        Me.lbl受信日時.Location = New System.Drawing.Point(8, 142)
        Me.lbl受信日時.Name = "lbl受信日時"
        Me.lbl受信日時.Size = New System.Drawing.Size(150, 20)
        Me.lbl受信日時.Text = "受信日時"
        '
        'lbl職員グループ名
        '
        Me.lbl職員グループ名.Location = New System.Drawing.Point(166, 142)
        Me.lbl職員グループ名.Name = "lbl職員グループ名"
        Me.lbl職員グループ名.Size = New System.Drawing.Size(150, 20)
        Me.lbl職員グループ名.Text = "職員グループ名"
        '
        'lbl送信者名
        '
        Me.lbl送信者名.Location = New System.Drawing.Point(324, 142)
        Me.lbl送信者名.Name = "lbl送信者名"
        Me.lbl送信者名.Size = New System.Drawing.Size(150, 20)
        Me.lbl送信者名.Text = "送信者名"
        '
        'lst受信ボックス
        '
        Me.lst受信ボックス.Location = New System.Drawing.Point(8, 168)
        Me.lst受信ボックス.Name = "lst受信ボックス"
        Me.lst受信ボックス.Size = New System.Drawing.Size(600, 250)
        '
        'pnl色
        '
        Me.pnl色.Controls.Add(Me.radio緑色)
        Me.pnl色.Controls.Add(Me.radio赤色)
        Me.pnl色.Controls.Add(Me.radio青色)
        Me.pnl色.Controls.Add(Me.radio黒色)
        Me.pnl色.Location = New System.Drawing.Point(8, 424)
        Me.pnl色.Name = "pnl色"
        Me.pnl色.Size = New System.Drawing.Size(424, 78)
        '
        'txt内容
        '
        Me.txt内容.Location = New System.Drawing.Point(8, 508)
        Me.txt内容.Name = "txt内容"
        Me.txt内容.Size = New System.Drawing.Size(600, 120)
        '
        'radio緑色
        '
        Me.radio緑色.Location = New System.Drawing.Point(8, 20)
        Me.radio緑色.Name = "radio緑色"
        Me.radio緑色.Size = New System.Drawing.Size(200, 22)
        Me.radio緑色.Text = "緑色"
        '
        'radio赤色
        '
        Me.radio赤色.Location = New System.Drawing.Point(216, 20)
        Me.radio赤色.Name = "radio赤色"
        Me.radio赤色.Size = New System.Drawing.Size(200, 22)
        Me.radio赤色.Text = "赤色"
        '
        'radio青色
        '
        Me.radio青色.Location = New System.Drawing.Point(8, 48)
        Me.radio青色.Name = "radio青色"
        Me.radio青色.Size = New System.Drawing.Size(200, 22)
        Me.radio青色.Text = "青色"
        '
        'radio黒色
        '
        Me.radio黒色.Location = New System.Drawing.Point(216, 48)
        Me.radio黒色.Name = "radio黒色"
        Me.radio黒色.Size = New System.Drawing.Size(200, 22)
        Me.radio黒色.Text = "黒色"
        '
        'fV4_日常業務_TOP_受信メール画面
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.btn表示内容_機能説明)
        Me.Controls.Add(Me.btn表示内容_連絡メール)
        Me.Controls.Add(Me.zBase連絡メール)
        Me.Controls.Add(Me.zBase背景_サービス提供)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fV4_日常業務_TOP_受信メール画面"
        Me.ShowInTaskbar = False
        Me.Text = "fV4_日常業務_TOP_受信メール画面"
        CType(Me.zBase背景_サービス提供, System.ComponentModel.ISupportInitialize).EndInit()
        Me.zBase連絡メール.ResumeLayout(False)
        Me.pnl色.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn表示内容_機能説明 As FirstCareV5.MyButton
    Friend WithEvents btn表示内容_連絡メール As FirstCareV5.MyButton
    Friend WithEvents zBase背景_サービス提供 As System.Windows.Forms.PictureBox
    Friend WithEvents zBase連絡メール As System.Windows.Forms.Panel
    Friend WithEvents btn色変更 As System.Windows.Forms.Button
    Friend WithEvents btn連絡メール_受信 As FirstCareV5.MyButton
    Friend WithEvents btn連絡メール_送信 As FirstCareV5.MyButton
    Friend WithEvents chk受信_30日以前のメールを非表示 As System.Windows.Forms.CheckBox
    Friend WithEvents lblタイトル As System.Windows.Forms.Label
    Friend WithEvents lbl受信ボックス_表示件数 As System.Windows.Forms.Label
    Friend WithEvents lbl受信日時 As System.Windows.Forms.Label
    Friend WithEvents lbl職員グループ名 As System.Windows.Forms.Label
    Friend WithEvents lbl送信者名 As System.Windows.Forms.Label
    Friend WithEvents lst受信ボックス As FirstCareV5.MySelectList
    Friend WithEvents pnl色 As System.Windows.Forms.Panel
    Friend WithEvents txt内容 As System.Windows.Forms.TextBox
    Friend WithEvents radio緑色 As System.Windows.Forms.RadioButton
    Friend WithEvents radio赤色 As System.Windows.Forms.RadioButton
    Friend WithEvents radio青色 As System.Windows.Forms.RadioButton
    Friend WithEvents radio黒色 As System.Windows.Forms.RadioButton
End Class
