<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f提供サービス計画書_訪問介護評価書
    Inherits System.Windows.Forms.Form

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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cmb評価書作成日 = New System.Windows.Forms.ComboBox()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.My提供サービス計画書ページ切り替え_訪問介護1 = New FirstCareV5.My提供サービス計画書ページ切り替え_訪問介護()
        Me.Ttxt総合的な評価 = New FirstCareV5.TransTextbox()
        Me.Ttxt実施後の変化_サービス要望 = New FirstCareV5.TransTextbox()
        Me.Ttxt特記事項 = New FirstCareV5.TransTextbox()
        Me.tlpContent_1 = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpContent_2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.grp総合的な評価 = New System.Windows.Forms.GroupBox()
        Me.grp実施後の変化_サービス要望 = New System.Windows.Forms.GroupBox()
        Me.grp特記事項 = New System.Windows.Forms.GroupBox()
        Me.chk印刷対象_特記事項 = New System.Windows.Forms.CheckBox()
        Me.DateS評価書作成日 = New FirstCareV5.MyDate()
        Me.ttpGridCell = New System.Windows.Forms.ToolTip(Me.components)
        Me.tlpHeader_1 = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpHeader_2 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmb作成者 = New System.Windows.Forms.ComboBox()
        Me.tabPage評価 = New System.Windows.Forms.TabPage()
        Me.tabPage援助目標 = New System.Windows.Forms.TabPage()
        Me.tabPage援助内容 = New System.Windows.Forms.TabPage()
        Me.TabControl1.SuspendLayout()
        Me.grp総合的な評価.SuspendLayout()
        Me.grp実施後の変化_サービス要望.SuspendLayout()
        Me.grp特記事項.SuspendLayout()
        Me.tabPage評価.SuspendLayout()
        Me.tabPage援助目標.SuspendLayout()
        Me.tabPage援助内容.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmb評価書作成日
        '
        Me.cmb評価書作成日.Location = New System.Drawing.Point(12, 88)
        Me.cmb評価書作成日.Name = "cmb評価書作成日"
        Me.cmb評価書作成日.Size = New System.Drawing.Size(220, 24)
        '
        'btn新規
        '
        Me.btn新規.Location = New System.Drawing.Point(240, 88)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Size = New System.Drawing.Size(60, 24)
        Me.btn新規.Tag = "新規"
        Me.btn新規.Text = "新規"
        Me.btn新規.UseVisualStyleBackColor = True
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(306, 88)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(60, 24)
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(372, 88)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(60, 24)
        Me.btn削除.Tag = "削除"
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(438, 88)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(60, 24)
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.UseVisualStyleBackColor = True
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(900, 40)
        '
        'My提供サービス計画書ページ切り替え_訪問介護1
        '
        Me.My提供サービス計画書ページ切り替え_訪問介護1.Location = New System.Drawing.Point(12, 164)
        Me.My提供サービス計画書ページ切り替え_訪問介護1.Name = "My提供サービス計画書ページ切り替え_訪問介護1"
        Me.My提供サービス計画書ページ切り替え_訪問介護1.Size = New System.Drawing.Size(593, 24)
        '
        'Ttxt総合的な評価
        '
        Me.Ttxt総合的な評価.Location = New System.Drawing.Point(10, 20)
        Me.Ttxt総合的な評価.Name = "Ttxt総合的な評価"
        Me.Ttxt総合的な評価.Size = New System.Drawing.Size(560, 60)
        Me.Ttxt総合的な評価.行数 = 5
        Me.Ttxt総合的な評価.Tag = "総合的な評価,varchar"
        '
        'Ttxt実施後の変化_サービス要望
        '
        Me.Ttxt実施後の変化_サービス要望.Location = New System.Drawing.Point(10, 20)
        Me.Ttxt実施後の変化_サービス要望.Name = "Ttxt実施後の変化_サービス要望"
        Me.Ttxt実施後の変化_サービス要望.Size = New System.Drawing.Size(560, 60)
        Me.Ttxt実施後の変化_サービス要望.行数 = 5
        Me.Ttxt実施後の変化_サービス要望.Tag = "wx,varchar"
        '
        'Ttxt特記事項
        '
        Me.Ttxt特記事項.Location = New System.Drawing.Point(10, 20)
        Me.Ttxt特記事項.Name = "Ttxt特記事項"
        Me.Ttxt特記事項.Size = New System.Drawing.Size(560, 60)
        Me.Ttxt特記事項.行数 = 5
        Me.Ttxt特記事項.Tag = "特記事項,varchar"
        '
        'tlpContent_1
        '
        Me.tlpContent_1.Location = New System.Drawing.Point(4, 4)
        Me.tlpContent_1.Name = "tlpContent_1"
        Me.tlpContent_1.Size = New System.Drawing.Size(900, 200)
        Me.tlpContent_1.AutoScroll = True
        '
        'tlpContent_2
        '
        Me.tlpContent_2.Location = New System.Drawing.Point(4, 4)
        Me.tlpContent_2.Name = "tlpContent_2"
        Me.tlpContent_2.Size = New System.Drawing.Size(900, 200)
        Me.tlpContent_2.AutoScroll = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabPage評価)
        Me.TabControl1.Controls.Add(Me.tabPage援助目標)
        Me.TabControl1.Controls.Add(Me.tabPage援助内容)
        Me.TabControl1.Location = New System.Drawing.Point(12, 194)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(960, 454)
        '
        'grp総合的な評価
        '
        Me.grp総合的な評価.Controls.Add(Me.Ttxt総合的な評価)
        Me.grp総合的な評価.Location = New System.Drawing.Point(4, 4)
        Me.grp総合的な評価.Name = "grp総合的な評価"
        Me.grp総合的な評価.Size = New System.Drawing.Size(940, 94)
        Me.grp総合的な評価.Text = "総合的な評価"
        '
        'grp実施後の変化_サービス要望
        '
        Me.grp実施後の変化_サービス要望.Controls.Add(Me.Ttxt実施後の変化_サービス要望)
        Me.grp実施後の変化_サービス要望.Location = New System.Drawing.Point(4, 104)
        Me.grp実施後の変化_サービス要望.Name = "grp実施後の変化_サービス要望"
        Me.grp実施後の変化_サービス要望.Size = New System.Drawing.Size(940, 94)
        Me.grp実施後の変化_サービス要望.Text = "実施後の変化・サービス要望"
        '
        'grp特記事項
        '
        Me.grp特記事項.Controls.Add(Me.Ttxt特記事項)
        Me.grp特記事項.Controls.Add(Me.chk印刷対象_特記事項)
        Me.grp特記事項.Location = New System.Drawing.Point(4, 204)
        Me.grp特記事項.Name = "grp特記事項"
        Me.grp特記事項.Size = New System.Drawing.Size(940, 94)
        Me.grp特記事項.Text = "特記事項"
        '
        'chk印刷対象_特記事項
        '
        Me.chk印刷対象_特記事項.Location = New System.Drawing.Point(578, 20)
        Me.chk印刷対象_特記事項.Name = "chk印刷対象_特記事項"
        Me.chk印刷対象_特記事項.Size = New System.Drawing.Size(160, 22)
        Me.chk印刷対象_特記事項.Text = "特記事項を印刷する"
        Me.chk印刷対象_特記事項.UseVisualStyleBackColor = True
        Me.chk印刷対象_特記事項.Tag = "印刷対象_特記事項,bit"
        '
        'DateS評価書作成日
        '
        Me.DateS評価書作成日.Location = New System.Drawing.Point(12, 654)
        Me.DateS評価書作成日.Name = "DateS評価書作成日"
        Me.DateS評価書作成日.Size = New System.Drawing.Size(150, 24)
        Me.DateS評価書作成日.Tag = "作成日,datetime"
        '
        'ttpGridCell
        '
        '
        'tlpHeader_1
        '
        Me.tlpHeader_1.Location = New System.Drawing.Point(4, 210)
        Me.tlpHeader_1.Name = "tlpHeader_1"
        Me.tlpHeader_1.Size = New System.Drawing.Size(900, 200)
        '
        'tlpHeader_2
        '
        Me.tlpHeader_2.Location = New System.Drawing.Point(4, 210)
        Me.tlpHeader_2.Name = "tlpHeader_2"
        Me.tlpHeader_2.Size = New System.Drawing.Size(900, 200)
        '
        'cmb作成者
        '
        Me.cmb作成者.Location = New System.Drawing.Point(170, 654)
        Me.cmb作成者.Name = "cmb作成者"
        Me.cmb作成者.Size = New System.Drawing.Size(220, 24)
        Me.cmb作成者.Tag = "作成者,varchar,50"
        '
        'tabPage評価
        '
        Me.tabPage評価.Controls.Add(Me.grp総合的な評価)
        Me.tabPage評価.Controls.Add(Me.grp実施後の変化_サービス要望)
        Me.tabPage評価.Controls.Add(Me.grp特記事項)
        Me.tabPage評価.Location = New System.Drawing.Point(4, 22)
        Me.tabPage評価.Name = "tabPage評価"
        Me.tabPage評価.Size = New System.Drawing.Size(940, 416)
        Me.tabPage評価.Text = "総合評価"
        '
        'tabPage援助目標
        '
        Me.tabPage援助目標.Controls.Add(Me.tlpContent_1)
        Me.tabPage援助目標.Controls.Add(Me.tlpHeader_1)
        Me.tabPage援助目標.Location = New System.Drawing.Point(4, 22)
        Me.tabPage援助目標.Name = "tabPage援助目標"
        Me.tabPage援助目標.Size = New System.Drawing.Size(940, 416)
        Me.tabPage援助目標.Text = "援助目標"
        '
        'tabPage援助内容
        '
        Me.tabPage援助内容.Controls.Add(Me.tlpContent_2)
        Me.tabPage援助内容.Controls.Add(Me.tlpHeader_2)
        Me.tabPage援助内容.Location = New System.Drawing.Point(4, 22)
        Me.tabPage援助内容.Name = "tabPage援助内容"
        Me.tabPage援助内容.Size = New System.Drawing.Size(940, 416)
        Me.tabPage援助内容.Text = "援助内容"
        '
        'f提供サービス計画書_訪問介護評価書
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Controls.Add(Me.cmb評価書作成日)
        Me.Controls.Add(Me.btn新規)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.My提供サービス計画書ページ切り替え_訪問介護1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.DateS評価書作成日)
        Me.Controls.Add(Me.cmb作成者)
        Me.Name = "f提供サービス計画書_訪問介護評価書"
        Me.Text = "訪問介護評価書"
        Me.tabPage援助内容.ResumeLayout(False)
        Me.tabPage援助目標.ResumeLayout(False)
        Me.tabPage評価.ResumeLayout(False)
        Me.grp特記事項.ResumeLayout(False)
        Me.grp実施後の変化_サービス要望.ResumeLayout(False)
        Me.grp総合的な評価.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cmb評価書作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents My提供サービス計画書ページ切り替え_訪問介護1 As FirstCareV5.My提供サービス計画書ページ切り替え_訪問介護
    Friend WithEvents Ttxt総合的な評価 As FirstCareV5.TransTextbox
    Friend WithEvents Ttxt実施後の変化_サービス要望 As FirstCareV5.TransTextbox
    Friend WithEvents Ttxt特記事項 As FirstCareV5.TransTextbox
    Friend WithEvents tlpContent_1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpContent_2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents grp総合的な評価 As System.Windows.Forms.GroupBox
    Friend WithEvents grp実施後の変化_サービス要望 As System.Windows.Forms.GroupBox
    Friend WithEvents grp特記事項 As System.Windows.Forms.GroupBox
    Friend WithEvents chk印刷対象_特記事項 As System.Windows.Forms.CheckBox
    Friend WithEvents DateS評価書作成日 As FirstCareV5.MyDate
    Friend WithEvents ttpGridCell As System.Windows.Forms.ToolTip
    Friend WithEvents tlpHeader_1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpHeader_2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmb作成者 As System.Windows.Forms.ComboBox
    Friend WithEvents tabPage評価 As System.Windows.Forms.TabPage
    Friend WithEvents tabPage援助目標 As System.Windows.Forms.TabPage
    Friend WithEvents tabPage援助内容 As System.Windows.Forms.TabPage
End Class
