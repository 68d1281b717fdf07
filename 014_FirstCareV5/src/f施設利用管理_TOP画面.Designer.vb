<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f施設利用管理_TOP画面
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
        Me.btn表示内容_統計情報 = New FirstCareV5.MyButton()
        Me.zBase機能説明 = New System.Windows.Forms.Panel()
        Me.zBase統計情報 = New System.Windows.Forms.Panel()
        Me.lbl見出し1 = New System.Windows.Forms.Label()
        Me.lbl見出し2 = New System.Windows.Forms.Label()
        Me.lbl見出し3 = New System.Windows.Forms.Label()
        Me.lbl見出し4 = New System.Windows.Forms.Label()
        Me.lbl見出し5 = New System.Windows.Forms.Label()
        Me.lbl見出し6 = New System.Windows.Forms.Label()
        Me.lbl見出し7 = New System.Windows.Forms.Label()
        Me.lbl見出し8 = New System.Windows.Forms.Label()
        Me.lbl見出し9 = New System.Windows.Forms.Label()
        Me.lbl見出し10 = New System.Windows.Forms.Label()
        Me.lbl見出し11 = New System.Windows.Forms.Label()
        Me.lbl見出し12 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.My円グラフ_施設_問合せ_対応結果 = New FirstCareV5.My円グラフ()
        Me.My円グラフ_施設_問合せ_方法 = New FirstCareV5.My円グラフ()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl総合計 = New System.Windows.Forms.Label()
        Me.zBase機能説明.SuspendLayout()
        Me.zBase統計情報.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'btn表示内容_統計情報
        '
        Me.btn表示内容_統計情報.Location = New System.Drawing.Point(166, 46)
        Me.btn表示内容_統計情報.Name = "btn表示内容_統計情報"
        Me.btn表示内容_統計情報.Size = New System.Drawing.Size(150, 28)
        Me.btn表示内容_統計情報.Text = "表示内容_統計情報"
        Me.btn表示内容_統計情報._My文字列 = "統計情報"
        '
        'zBase機能説明
        '
        Me.zBase機能説明.Controls.Add(Me.PictureBox1)
        Me.zBase機能説明.Location = New System.Drawing.Point(324, 8)
        Me.zBase機能説明.Name = "zBase機能説明"
        Me.zBase機能説明.Size = New System.Drawing.Size(60, 28)
        '
        'zBase統計情報
        '
        Me.zBase統計情報.Controls.Add(Me.Label101)
        Me.zBase統計情報.Controls.Add(Me.Label54)
        Me.zBase統計情報.Controls.Add(Me.Label56)
        Me.zBase統計情報.Controls.Add(Me.Label58)
        Me.zBase統計情報.Controls.Add(Me.Label62)
        Me.zBase統計情報.Controls.Add(Me.Label64)
        Me.zBase統計情報.Controls.Add(Me.Label66)
        Me.zBase統計情報.Controls.Add(Me.Label93)
        Me.zBase統計情報.Controls.Add(Me.Label95)
        Me.zBase統計情報.Controls.Add(Me.Label97)
        Me.zBase統計情報.Controls.Add(Me.My円グラフ_施設_問合せ_対応結果)
        Me.zBase統計情報.Controls.Add(Me.My円グラフ_施設_問合せ_方法)
        Me.zBase統計情報.Controls.Add(Me.Panel20)
        Me.zBase統計情報.Controls.Add(Me.Panel21)
        Me.zBase統計情報.Controls.Add(Me.Panel5)
        Me.zBase統計情報.Controls.Add(Me.Panel6)
        Me.zBase統計情報.Controls.Add(Me.Panel7)
        Me.zBase統計情報.Controls.Add(Me.lbl総合計)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し1)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し2)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し3)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し4)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し5)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し6)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し7)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し8)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し9)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し10)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し11)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し12)
        Me.zBase統計情報.Location = New System.Drawing.Point(392, 8)
        Me.zBase統計情報.Name = "zBase統計情報"
        Me.zBase統計情報.Size = New System.Drawing.Size(582, 332)
        Me.zBase統計情報.AutoScroll = True
        '
        'lbl見出し1
        '
        Me.lbl見出し1.Location = New System.Drawing.Point(8, 84)
        Me.lbl見出し1.Name = "lbl見出し1"
        Me.lbl見出し1.Size = New System.Drawing.Size(300, 20)
        Me.lbl見出し1.Text = "問合せ方法"
        Me.lbl見出し1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し2
        '
        Me.lbl見出し2.Location = New System.Drawing.Point(320, 108)
        Me.lbl見出し2.Name = "lbl見出し2"
        Me.lbl見出し2.Size = New System.Drawing.Size(60, 20)
        Me.lbl見出し2.Text = "件数"
        Me.lbl見出し2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl見出し3
        '
        Me.lbl見出し3.Location = New System.Drawing.Point(384, 108)
        Me.lbl見出し3.Name = "lbl見出し3"
        Me.lbl見出し3.Size = New System.Drawing.Size(56, 20)
        Me.lbl見出し3.Text = "割合"
        Me.lbl見出し3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl見出し4
        '
        Me.lbl見出し4.Location = New System.Drawing.Point(220, 132)
        Me.lbl見出し4.Name = "lbl見出し4"
        Me.lbl見出し4.Size = New System.Drawing.Size(96, 20)
        Me.lbl見出し4.Text = "電話"
        Me.lbl見出し4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し5
        '
        Me.lbl見出し5.Location = New System.Drawing.Point(220, 156)
        Me.lbl見出し5.Name = "lbl見出し5"
        Me.lbl見出し5.Size = New System.Drawing.Size(96, 20)
        Me.lbl見出し5.Text = "来所"
        Me.lbl見出し5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し6
        '
        Me.lbl見出し6.Location = New System.Drawing.Point(220, 180)
        Me.lbl見出し6.Name = "lbl見出し6"
        Me.lbl見出し6.Size = New System.Drawing.Size(96, 20)
        Me.lbl見出し6.Text = "その他"
        Me.lbl見出し6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し7
        '
        Me.lbl見出し7.Location = New System.Drawing.Point(220, 204)
        Me.lbl見出し7.Name = "lbl見出し7"
        Me.lbl見出し7.Size = New System.Drawing.Size(96, 20)
        Me.lbl見出し7.Text = "合計"
        Me.lbl見出し7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し8
        '
        Me.lbl見出し8.Location = New System.Drawing.Point(480, 84)
        Me.lbl見出し8.Name = "lbl見出し8"
        Me.lbl見出し8.Size = New System.Drawing.Size(300, 20)
        Me.lbl見出し8.Text = "対応結果"
        Me.lbl見出し8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し9
        '
        Me.lbl見出し9.Location = New System.Drawing.Point(792, 108)
        Me.lbl見出し9.Name = "lbl見出し9"
        Me.lbl見出し9.Size = New System.Drawing.Size(60, 20)
        Me.lbl見出し9.Text = "件数"
        Me.lbl見出し9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl見出し10
        '
        Me.lbl見出し10.Location = New System.Drawing.Point(856, 108)
        Me.lbl見出し10.Name = "lbl見出し10"
        Me.lbl見出し10.Size = New System.Drawing.Size(56, 20)
        Me.lbl見出し10.Text = "割合"
        Me.lbl見出し10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl見出し11
        '
        Me.lbl見出し11.Location = New System.Drawing.Point(692, 132)
        Me.lbl見出し11.Name = "lbl見出し11"
        Me.lbl見出し11.Size = New System.Drawing.Size(96, 20)
        Me.lbl見出し11.Text = "処理済"
        Me.lbl見出し11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し12
        '
        Me.lbl見出し12.Location = New System.Drawing.Point(692, 156)
        Me.lbl見出し12.Name = "lbl見出し12"
        Me.lbl見出し12.Size = New System.Drawing.Size(96, 20)
        Me.lbl見出し12.Text = "要回答"
        Me.lbl見出し12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label101
        '
        Me.Label101.Location = New System.Drawing.Point(856, 156)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(56, 20)
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label101.Text = "Label101"
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(320, 180)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(60, 20)
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label54.Text = "Label54"
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(320, 156)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(60, 20)
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label56.Text = "Label56"
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(320, 132)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(60, 20)
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label58.Text = "Label58"
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(384, 180)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(56, 20)
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label62.Text = "Label62"
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(384, 156)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(56, 20)
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label64.Text = "Label64"
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(384, 132)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(56, 20)
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label66.Text = "Label66"
        '
        'Label93
        '
        Me.Label93.Location = New System.Drawing.Point(792, 156)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(60, 20)
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label93.Text = "Label93"
        '
        'Label95
        '
        Me.Label95.Location = New System.Drawing.Point(792, 132)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(60, 20)
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label95.Text = "Label95"
        '
        'Label97
        '
        Me.Label97.Location = New System.Drawing.Point(856, 132)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(56, 20)
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label97.Text = "Label97"
        '
        'My円グラフ_施設_問合せ_対応結果
        '
        Me.My円グラフ_施設_問合せ_対応結果.Location = New System.Drawing.Point(480, 108)
        Me.My円グラフ_施設_問合せ_対応結果.Name = "My円グラフ_施設_問合せ_対応結果"
        Me.My円グラフ_施設_問合せ_対応結果.Size = New System.Drawing.Size(180, 180)
        '
        'My円グラフ_施設_問合せ_方法
        '
        Me.My円グラフ_施設_問合せ_方法.Location = New System.Drawing.Point(8, 108)
        Me.My円グラフ_施設_問合せ_方法.Name = "My円グラフ_施設_問合せ_方法"
        Me.My円グラフ_施設_問合せ_方法.Size = New System.Drawing.Size(180, 180)
        '
        'Panel20
        '
        Me.Panel20.Location = New System.Drawing.Point(672, 134)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(16, 16)
        Me.Panel20.BackColor = Color.FromArgb(79, 129, 189)
        '
        'Panel21
        '
        Me.Panel21.Location = New System.Drawing.Point(672, 158)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(16, 16)
        Me.Panel21.BackColor = Color.FromArgb(192, 80, 77)
        '
        'Panel5
        '
        Me.Panel5.Location = New System.Drawing.Point(200, 134)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(16, 16)
        Me.Panel5.BackColor = Color.FromArgb(155, 187, 89)
        '
        'Panel6
        '
        Me.Panel6.Location = New System.Drawing.Point(200, 158)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(16, 16)
        Me.Panel6.BackColor = Color.FromArgb(128, 100, 162)
        '
        'Panel7
        '
        Me.Panel7.Location = New System.Drawing.Point(200, 182)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(16, 16)
        Me.Panel7.BackColor = Color.FromArgb(75, 172, 198)
        '
        'PictureBox1
        '
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'lbl総合計
        '
        Me.lbl総合計.Location = New System.Drawing.Point(320, 204)
        Me.lbl総合計.Name = "lbl総合計"
        Me.lbl総合計.Size = New System.Drawing.Size(60, 20)
        Me.lbl総合計.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl総合計.Text = "総合計"
        '
        'f施設利用管理_TOP画面
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.btn表示内容_機能説明)
        Me.Controls.Add(Me.btn表示内容_統計情報)
        Me.Controls.Add(Me.zBase機能説明)
        Me.Controls.Add(Me.zBase統計情報)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f施設利用管理_TOP画面"
        Me.ShowInTaskbar = False
        Me.Text = "f施設利用管理_TOP画面"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.zBase機能説明.ResumeLayout(False)
        Me.zBase統計情報.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn表示内容_機能説明 As FirstCareV5.MyButton
    Friend WithEvents btn表示内容_統計情報 As FirstCareV5.MyButton
    Friend WithEvents zBase機能説明 As System.Windows.Forms.Panel
    Friend WithEvents zBase統計情報 As System.Windows.Forms.Panel
    Friend WithEvents lbl見出し1 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し2 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し3 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し4 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し5 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し6 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し7 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し8 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し9 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し10 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し11 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し12 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents My円グラフ_施設_問合せ_対応結果 As FirstCareV5.My円グラフ
    Friend WithEvents My円グラフ_施設_問合せ_方法 As FirstCareV5.My円グラフ
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl総合計 As System.Windows.Forms.Label
End Class
