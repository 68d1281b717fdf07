Imports FirstCareV5
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlgサービス計画_提供サービス計画書_福祉用具品目選択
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbl自社名称 = New System.Windows.Forms.Label()
        Me.cmb種目 = New System.Windows.Forms.ComboBox()
        Me.hist提案品目 = New System.Windows.Forms.ComboBox()
        Me.cmbコード = New System.Windows.Forms.ComboBox()
        Me.txt貸与価格 = New System.Windows.Forms.TextBox()
        Me.txt全国平均貸与価格 = New System.Windows.Forms.TextBox()
        Me.pnl選定福祉用具用 = New System.Windows.Forms.Panel()
        Me.cmb貸与品の種類 = New System.Windows.Forms.ComboBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.hist機種 = New System.Windows.Forms.ComboBox()
        Me.txt単位数 = New System.Windows.Forms.TextBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt貸与価格の上限 = New System.Windows.Forms.TextBox()
        Me.txt基準年月 = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.pnl選定福祉用具用.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(328, 248)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(203, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(6, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(89, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(107, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(89, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "提供事業所名称"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(23, 21)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(143, 27)
        Me.Panel1.TabIndex = 8
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Location = New System.Drawing.Point(23, 54)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(143, 27)
        Me.Panel2.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "種目"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Location = New System.Drawing.Point(23, 87)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(143, 27)
        Me.Panel3.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 12)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "提案品目（商品名）"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Location = New System.Drawing.Point(23, 120)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(143, 27)
        Me.Panel4.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(129, 12)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "機種（型式）／TAISコード"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Location = New System.Drawing.Point(23, 153)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(143, 27)
        Me.Panel5.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 12)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "貸与価格（円）"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Location = New System.Drawing.Point(23, 186)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(143, 27)
        Me.Panel6.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(125, 12)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "全国平均貸与価格（円）"
        '
        'lbl自社名称
        '
        Me.lbl自社名称.AutoSize = True
        Me.lbl自社名称.ForeColor = System.Drawing.Color.Black
        Me.lbl自社名称.Location = New System.Drawing.Point(180, 28)
        Me.lbl自社名称.Name = "lbl自社名称"
        Me.lbl自社名称.Size = New System.Drawing.Size(140, 12)
        Me.lbl自社名称.TabIndex = 2
        Me.lbl自社名称.Text = "ここに自社名称が表示される"
        '
        'cmb種目
        '
        Me.cmb種目.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb種目.FormattingEnabled = True
        Me.cmb種目.Items.AddRange(New Object() {"1.車いす", "2.車いす付属品", "3.特殊寝台", "4.特殊寝台付属品", "5.床ずれ防止用具", "6.体位変換器", "7.手すり", "8.スロープ", "9.歩行器", "10.歩行補助つえ", "11.徘徊感知機器", "12.移動用リフト", "13.自動排泄処理装置"})
        Me.cmb種目.Location = New System.Drawing.Point(182, 58)
        Me.cmb種目.Name = "cmb種目"
        Me.cmb種目.Size = New System.Drawing.Size(152, 20)
        Me.cmb種目.TabIndex = 15
        Me.cmb種目.Tag = "貸与品の種類,varchar,50"
        '
        'hist提案品目
        '
        Me.hist提案品目.DropDownWidth = 400
        Me.hist提案品目.FormattingEnabled = True
        Me.hist提案品目.Location = New System.Drawing.Point(182, 91)
        Me.hist提案品目.Name = "hist提案品目"
        Me.hist提案品目.Size = New System.Drawing.Size(346, 20)
        Me.hist提案品目.TabIndex = 16
        '
        'cmbコード
        '
        Me.cmbコード.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbコード.Enabled = False
        Me.cmbコード.FormattingEnabled = True
        Me.cmbコード.Location = New System.Drawing.Point(182, 124)
        Me.cmbコード.Name = "cmbコード"
        Me.cmbコード.Size = New System.Drawing.Size(276, 20)
        Me.cmbコード.TabIndex = 17
        '
        'txt貸与価格
        '
        Me.txt貸与価格.Location = New System.Drawing.Point(182, 157)
        Me.txt貸与価格.Name = "txt貸与価格"
        Me.txt貸与価格.ReadOnly = True
        Me.txt貸与価格.Size = New System.Drawing.Size(119, 19)
        Me.txt貸与価格.TabIndex = 18
        '
        'txt全国平均貸与価格
        '
        Me.txt全国平均貸与価格.Location = New System.Drawing.Point(182, 190)
        Me.txt全国平均貸与価格.Name = "txt全国平均貸与価格"
        Me.txt全国平均貸与価格.ReadOnly = True
        Me.txt全国平均貸与価格.Size = New System.Drawing.Size(119, 19)
        Me.txt全国平均貸与価格.TabIndex = 19
        '
        'pnl選定福祉用具用
        '
        Me.pnl選定福祉用具用.Controls.Add(Me.cmb貸与品の種類)
        Me.pnl選定福祉用具用.Controls.Add(Me.Panel8)
        Me.pnl選定福祉用具用.Controls.Add(Me.Panel9)
        Me.pnl選定福祉用具用.Controls.Add(Me.hist機種)
        Me.pnl選定福祉用具用.Controls.Add(Me.txt単位数)
        Me.pnl選定福祉用具用.Controls.Add(Me.Panel10)
        Me.pnl選定福祉用具用.Location = New System.Drawing.Point(20, 51)
        Me.pnl選定福祉用具用.Name = "pnl選定福祉用具用"
        Me.pnl選定福祉用具用.Size = New System.Drawing.Size(515, 193)
        Me.pnl選定福祉用具用.TabIndex = 20
        '
        'cmb貸与品の種類
        '
        Me.cmb貸与品の種類.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb貸与品の種類.FormattingEnabled = True
        Me.cmb貸与品の種類.Items.AddRange(New Object() {"1.車いす", "2.車いす付属品", "3.特殊寝台", "4.特殊寝台付属品", "5.床ずれ防止用具", "6.体位変換器", "7.手すり", "8.スロープ", "9.歩行器", "10.歩行補助つえ", "11.徘徊感知機器", "12.移動用リフト", "13.自動排泄処理装置"})
        Me.cmb貸与品の種類.Location = New System.Drawing.Point(162, 7)
        Me.cmb貸与品の種類.Name = "cmb貸与品の種類"
        Me.cmb貸与品の種類.Size = New System.Drawing.Size(152, 20)
        Me.cmb貸与品の種類.TabIndex = 22
        Me.cmb貸与品の種類.Tag = "貸与品の種類,varchar,50"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Label8)
        Me.Panel8.Location = New System.Drawing.Point(3, 36)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(143, 27)
        Me.Panel8.TabIndex = 20
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 12)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "機種（型式）"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.Label7)
        Me.Panel9.Location = New System.Drawing.Point(3, 3)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(143, 27)
        Me.Panel9.TabIndex = 19
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 12)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "貸与品の種類"
        '
        'hist機種
        '
        Me.hist機種.DropDownWidth = 400
        Me.hist機種.FormattingEnabled = True
        Me.hist機種.Location = New System.Drawing.Point(162, 40)
        Me.hist機種.Name = "hist機種"
        Me.hist機種.Size = New System.Drawing.Size(346, 20)
        Me.hist機種.TabIndex = 23
        '
        'txt単位数
        '
        Me.txt単位数.Location = New System.Drawing.Point(162, 73)
        Me.txt単位数.Name = "txt単位数"
        Me.txt単位数.ReadOnly = True
        Me.txt単位数.Size = New System.Drawing.Size(119, 19)
        Me.txt単位数.TabIndex = 24
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Label9)
        Me.Panel10.Location = New System.Drawing.Point(3, 69)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(143, 27)
        Me.Panel10.TabIndex = 21
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 12)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "単位数"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Label10)
        Me.Panel7.Location = New System.Drawing.Point(23, 219)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(143, 27)
        Me.Panel7.TabIndex = 14
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(111, 12)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "貸与価格の上限（円）"
        '
        'txt貸与価格の上限
        '
        Me.txt貸与価格の上限.Location = New System.Drawing.Point(182, 223)
        Me.txt貸与価格の上限.Name = "txt貸与価格の上限"
        Me.txt貸与価格の上限.ReadOnly = True
        Me.txt貸与価格の上限.Size = New System.Drawing.Size(119, 19)
        Me.txt貸与価格の上限.TabIndex = 21
        '
        'txt基準年月
        '
        Me.txt基準年月.Location = New System.Drawing.Point(182, 252)
        Me.txt基準年月.Name = "txt基準年月"
        Me.txt基準年月.ReadOnly = True
        Me.txt基準年月.Size = New System.Drawing.Size(50, 19)
        Me.txt基準年月.TabIndex = 22
        Me.txt基準年月.TabStop = False
        Me.txt基準年月.Visible = False
        '
        'Dlgサービス計画_提供サービス計画書_福祉用具品目選択
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(543, 281)
        Me.Controls.Add(Me.txt基準年月)
        Me.Controls.Add(Me.pnl選定福祉用具用)
        Me.Controls.Add(Me.lbl自社名称)
        Me.Controls.Add(Me.txt全国平均貸与価格)
        Me.Controls.Add(Me.txt貸与価格)
        Me.Controls.Add(Me.cmbコード)
        Me.Controls.Add(Me.hist提案品目)
        Me.Controls.Add(Me.cmb種目)
        Me.Controls.Add(Me.txt貸与価格の上限)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dlgサービス計画_提供サービス計画書_福祉用具品目選択"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "福祉用具品目選択"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.pnl選定福祉用具用.ResumeLayout(False)
        Me.pnl選定福祉用具用.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl自社名称 As System.Windows.Forms.Label
    Friend WithEvents cmb種目 As System.Windows.Forms.ComboBox
    Friend WithEvents hist提案品目 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbコード As System.Windows.Forms.ComboBox
    Friend WithEvents txt貸与価格 As System.Windows.Forms.TextBox
    Friend WithEvents txt全国平均貸与価格 As System.Windows.Forms.TextBox
    Friend WithEvents pnl選定福祉用具用 As System.Windows.Forms.Panel
    Friend WithEvents cmb貸与品の種類 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents hist機種 As System.Windows.Forms.ComboBox
    Friend WithEvents txt単位数 As System.Windows.Forms.TextBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt貸与価格の上限 As System.Windows.Forms.TextBox
    Friend WithEvents txt基準年月 As System.Windows.Forms.TextBox

End Class
