<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fガイドラインN0603_認知精神
    Inherits System.Windows.Forms.Form

    ' Plain form of cガイドラインN0603_認知精神: the user panel, the assessment and survey lists, the command buttons, the page bar and one input per field of cデータ_ガイドラインN0603_認知精神.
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
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.lblアセスメント作成日 = New System.Windows.Forms.Label()
        Me.cmbアセスメント作成日 = New System.Windows.Forms.ComboBox()
        Me.lbl認定調査実施日 = New System.Windows.Forms.Label()
        Me.cmb認定調査実施日 = New System.Windows.Forms.ComboBox()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.Myガイドラインボタン1 = New FirstCareV5.Myガイドラインボタン()
        Me.pnl項目 = New System.Windows.Forms.Panel()
        Me.txt家族からの情報と観察 = New System.Windows.Forms.TextBox()
        Me.lbltxt家族からの情報と観察 = New System.Windows.Forms.Label()
        Me.txt援助の現状_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxt援助の現状_家族 = New System.Windows.Forms.Label()
        Me.txt援助の現状_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxt援助の現状_サービス = New System.Windows.Forms.Label()
        Me.txt援助の希望_本人 = New System.Windows.Forms.TextBox()
        Me.lbltxt援助の希望_本人 = New System.Windows.Forms.Label()
        Me.txt援助の希望_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxt援助の希望_家族 = New System.Windows.Forms.Label()
        Me.txt援助の計画 = New System.Windows.Forms.TextBox()
        Me.lbltxt援助の計画 = New System.Windows.Forms.Label()
        Me.txt特記_認知精神行動 = New System.Windows.Forms.TextBox()
        Me.lbltxt特記_認知精神行動 = New System.Windows.Forms.Label()
        Me.txtN3_10_発言対応 = New System.Windows.Forms.TextBox()
        Me.lbltxtN3_10_発言対応 = New System.Windows.Forms.Label()
        Me.txtN4_16_幻視幻聴 = New System.Windows.Forms.TextBox()
        Me.lbltxtN4_16_幻視幻聴 = New System.Windows.Forms.Label()
        Me.txtN4_17_暴言暴行 = New System.Windows.Forms.TextBox()
        Me.lbltxtN4_17_暴言暴行 = New System.Windows.Forms.Label()
        Me.txtN4_18_徘徊 = New System.Windows.Forms.TextBox()
        Me.lbltxtN4_18_徘徊 = New System.Windows.Forms.Label()
        Me.txtN4_19_火の始末 = New System.Windows.Forms.TextBox()
        Me.lbltxtN4_19_火の始末 = New System.Windows.Forms.Label()
        Me.txtN4_20_不潔行為 = New System.Windows.Forms.TextBox()
        Me.lbltxtN4_20_不潔行為 = New System.Windows.Forms.Label()
        Me.txtN4_21_異食行動 = New System.Windows.Forms.TextBox()
        Me.lbltxtN4_21_異食行動 = New System.Windows.Forms.Label()
        Me.pnl項目.SuspendLayout()
        Me.SuspendLayout()
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Size = New System.Drawing.Size(500, 60)
        '
        'lblアセスメント作成日
        '
        Me.lblアセスメント作成日.Name = "lblアセスメント作成日"
        Me.lblアセスメント作成日.AutoSize = True
        Me.lblアセスメント作成日.Location = New System.Drawing.Point(520, 43)
        Me.lblアセスメント作成日.Text = "作成日"
        '
        'cmbアセスメント作成日
        '
        Me.cmbアセスメント作成日.Name = "cmbアセスメント作成日"
        Me.cmbアセスメント作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbアセスメント作成日.Location = New System.Drawing.Point(625, 40)
        Me.cmbアセスメント作成日.Size = New System.Drawing.Size(180, 20)
        Me.cmbアセスメント作成日.Tag = ""
        '
        'lbl認定調査実施日
        '
        Me.lbl認定調査実施日.Name = "lbl認定調査実施日"
        Me.lbl認定調査実施日.AutoSize = True
        Me.lbl認定調査実施日.Location = New System.Drawing.Point(520, 68)
        Me.lbl認定調査実施日.Text = "認定調査"
        '
        'cmb認定調査実施日
        '
        Me.cmb認定調査実施日.Name = "cmb認定調査実施日"
        Me.cmb認定調査実施日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb認定調査実施日.Location = New System.Drawing.Point(625, 65)
        Me.cmb認定調査実施日.Size = New System.Drawing.Size(180, 20)
        Me.cmb認定調査実施日.Tag = ""
        '
        'btn新規
        '
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Location = New System.Drawing.Point(815, 38)
        Me.btn新規.Size = New System.Drawing.Size(60, 24)
        Me.btn新規.Text = "新規"
        Me.btn新規.Tag = "新規"
        '
        'btn保存
        '
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Location = New System.Drawing.Point(880, 38)
        Me.btn保存.Size = New System.Drawing.Size(60, 24)
        Me.btn保存.Text = "保存"
        Me.btn保存.Tag = "保存"
        '
        'btn削除
        '
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Location = New System.Drawing.Point(815, 65)
        Me.btn削除.Size = New System.Drawing.Size(60, 24)
        Me.btn削除.Text = "削除"
        Me.btn削除.Tag = "削除"
        '
        'btn印刷
        '
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Location = New System.Drawing.Point(880, 65)
        Me.btn印刷.Size = New System.Drawing.Size(60, 24)
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.Tag = "印刷"
        '
        'Myガイドラインボタン1
        '
        Me.Myガイドラインボタン1.Name = "Myガイドラインボタン1"
        Me.Myガイドラインボタン1.Location = New System.Drawing.Point(10, 108)
        Me.Myガイドラインボタン1.Size = New System.Drawing.Size(940, 25)
        '
        'pnl項目
        '
        Me.pnl項目.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl項目.AutoScroll = True
        Me.pnl項目.Location = New System.Drawing.Point(0, 138)
        Me.pnl項目.Name = "pnl項目"
        Me.pnl項目.Size = New System.Drawing.Size(1000, 522)
        '
        'lbltxt家族からの情報と観察
        '
        Me.lbltxt家族からの情報と観察.AutoSize = True
        Me.lbltxt家族からの情報と観察.Location = New System.Drawing.Point(10, 13)
        Me.lbltxt家族からの情報と観察.Name = "lbltxt家族からの情報と観察"
        Me.lbltxt家族からの情報と観察.Text = "家族からの情報と観察"
        '
        'txt家族からの情報と観察
        '
        Me.txt家族からの情報と観察.Name = "txt家族からの情報と観察"
        Me.txt家族からの情報と観察.Location = New System.Drawing.Point(180, 10)
        Me.txt家族からの情報と観察.Size = New System.Drawing.Size(290, 19)
        Me.txt家族からの情報と観察.Tag = "家族からの情報と観察,varchar"
        '
        'lbltxt援助の現状_家族
        '
        Me.lbltxt援助の現状_家族.AutoSize = True
        Me.lbltxt援助の現状_家族.Location = New System.Drawing.Point(490, 13)
        Me.lbltxt援助の現状_家族.Name = "lbltxt援助の現状_家族"
        Me.lbltxt援助の現状_家族.Text = "援助の現状_家族"
        '
        'txt援助の現状_家族
        '
        Me.txt援助の現状_家族.Name = "txt援助の現状_家族"
        Me.txt援助の現状_家族.Location = New System.Drawing.Point(660, 10)
        Me.txt援助の現状_家族.Size = New System.Drawing.Size(290, 19)
        Me.txt援助の現状_家族.Tag = "援助の現状_家族,varchar"
        '
        'lbltxt援助の現状_サービス
        '
        Me.lbltxt援助の現状_サービス.AutoSize = True
        Me.lbltxt援助の現状_サービス.Location = New System.Drawing.Point(10, 39)
        Me.lbltxt援助の現状_サービス.Name = "lbltxt援助の現状_サービス"
        Me.lbltxt援助の現状_サービス.Text = "援助の現状_サービス"
        '
        'txt援助の現状_サービス
        '
        Me.txt援助の現状_サービス.Name = "txt援助の現状_サービス"
        Me.txt援助の現状_サービス.Location = New System.Drawing.Point(180, 36)
        Me.txt援助の現状_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txt援助の現状_サービス.Tag = "援助の現状_サービス,varchar"
        '
        'lbltxt援助の希望_本人
        '
        Me.lbltxt援助の希望_本人.AutoSize = True
        Me.lbltxt援助の希望_本人.Location = New System.Drawing.Point(490, 39)
        Me.lbltxt援助の希望_本人.Name = "lbltxt援助の希望_本人"
        Me.lbltxt援助の希望_本人.Text = "援助の希望_本人"
        '
        'txt援助の希望_本人
        '
        Me.txt援助の希望_本人.Name = "txt援助の希望_本人"
        Me.txt援助の希望_本人.Location = New System.Drawing.Point(660, 36)
        Me.txt援助の希望_本人.Size = New System.Drawing.Size(290, 19)
        Me.txt援助の希望_本人.Tag = "援助の希望_本人,varchar"
        '
        'lbltxt援助の希望_家族
        '
        Me.lbltxt援助の希望_家族.AutoSize = True
        Me.lbltxt援助の希望_家族.Location = New System.Drawing.Point(10, 65)
        Me.lbltxt援助の希望_家族.Name = "lbltxt援助の希望_家族"
        Me.lbltxt援助の希望_家族.Text = "援助の希望_家族"
        '
        'txt援助の希望_家族
        '
        Me.txt援助の希望_家族.Name = "txt援助の希望_家族"
        Me.txt援助の希望_家族.Location = New System.Drawing.Point(180, 62)
        Me.txt援助の希望_家族.Size = New System.Drawing.Size(290, 19)
        Me.txt援助の希望_家族.Tag = "援助の希望_家族,varchar"
        '
        'lbltxt援助の計画
        '
        Me.lbltxt援助の計画.AutoSize = True
        Me.lbltxt援助の計画.Location = New System.Drawing.Point(490, 65)
        Me.lbltxt援助の計画.Name = "lbltxt援助の計画"
        Me.lbltxt援助の計画.Text = "援助の計画"
        '
        'txt援助の計画
        '
        Me.txt援助の計画.Name = "txt援助の計画"
        Me.txt援助の計画.Location = New System.Drawing.Point(660, 62)
        Me.txt援助の計画.Size = New System.Drawing.Size(290, 19)
        Me.txt援助の計画.Tag = "援助の計画,varchar"
        '
        'lbltxt特記_認知精神行動
        '
        Me.lbltxt特記_認知精神行動.AutoSize = True
        Me.lbltxt特記_認知精神行動.Location = New System.Drawing.Point(10, 91)
        Me.lbltxt特記_認知精神行動.Name = "lbltxt特記_認知精神行動"
        Me.lbltxt特記_認知精神行動.Text = "特記_認知精神行動"
        '
        'txt特記_認知精神行動
        '
        Me.txt特記_認知精神行動.Name = "txt特記_認知精神行動"
        Me.txt特記_認知精神行動.Location = New System.Drawing.Point(180, 88)
        Me.txt特記_認知精神行動.Size = New System.Drawing.Size(290, 19)
        Me.txt特記_認知精神行動.Tag = "特記_認知精神行動,varchar"
        '
        'lbltxtN3_10_発言対応
        '
        Me.lbltxtN3_10_発言対応.AutoSize = True
        Me.lbltxtN3_10_発言対応.Location = New System.Drawing.Point(490, 91)
        Me.lbltxtN3_10_発言対応.Name = "lbltxtN3_10_発言対応"
        Me.lbltxtN3_10_発言対応.Text = "N3_10_発言対応"
        '
        'txtN3_10_発言対応
        '
        Me.txtN3_10_発言対応.Name = "txtN3_10_発言対応"
        Me.txtN3_10_発言対応.Location = New System.Drawing.Point(660, 88)
        Me.txtN3_10_発言対応.Size = New System.Drawing.Size(290, 19)
        Me.txtN3_10_発言対応.Tag = "N3_10_発言対応,varchar"
        '
        'lbltxtN4_16_幻視幻聴
        '
        Me.lbltxtN4_16_幻視幻聴.AutoSize = True
        Me.lbltxtN4_16_幻視幻聴.Location = New System.Drawing.Point(10, 117)
        Me.lbltxtN4_16_幻視幻聴.Name = "lbltxtN4_16_幻視幻聴"
        Me.lbltxtN4_16_幻視幻聴.Text = "N4_16_幻視幻聴"
        '
        'txtN4_16_幻視幻聴
        '
        Me.txtN4_16_幻視幻聴.Name = "txtN4_16_幻視幻聴"
        Me.txtN4_16_幻視幻聴.Location = New System.Drawing.Point(180, 114)
        Me.txtN4_16_幻視幻聴.Size = New System.Drawing.Size(290, 19)
        Me.txtN4_16_幻視幻聴.Tag = "N4_16_幻視幻聴,varchar"
        '
        'lbltxtN4_17_暴言暴行
        '
        Me.lbltxtN4_17_暴言暴行.AutoSize = True
        Me.lbltxtN4_17_暴言暴行.Location = New System.Drawing.Point(490, 117)
        Me.lbltxtN4_17_暴言暴行.Name = "lbltxtN4_17_暴言暴行"
        Me.lbltxtN4_17_暴言暴行.Text = "N4_17_暴言暴行"
        '
        'txtN4_17_暴言暴行
        '
        Me.txtN4_17_暴言暴行.Name = "txtN4_17_暴言暴行"
        Me.txtN4_17_暴言暴行.Location = New System.Drawing.Point(660, 114)
        Me.txtN4_17_暴言暴行.Size = New System.Drawing.Size(290, 19)
        Me.txtN4_17_暴言暴行.Tag = "N4_17_暴言暴行,varchar"
        '
        'lbltxtN4_18_徘徊
        '
        Me.lbltxtN4_18_徘徊.AutoSize = True
        Me.lbltxtN4_18_徘徊.Location = New System.Drawing.Point(10, 143)
        Me.lbltxtN4_18_徘徊.Name = "lbltxtN4_18_徘徊"
        Me.lbltxtN4_18_徘徊.Text = "N4_18_徘徊"
        '
        'txtN4_18_徘徊
        '
        Me.txtN4_18_徘徊.Name = "txtN4_18_徘徊"
        Me.txtN4_18_徘徊.Location = New System.Drawing.Point(180, 140)
        Me.txtN4_18_徘徊.Size = New System.Drawing.Size(290, 19)
        Me.txtN4_18_徘徊.Tag = "N4_18_徘徊,varchar"
        '
        'lbltxtN4_19_火の始末
        '
        Me.lbltxtN4_19_火の始末.AutoSize = True
        Me.lbltxtN4_19_火の始末.Location = New System.Drawing.Point(490, 143)
        Me.lbltxtN4_19_火の始末.Name = "lbltxtN4_19_火の始末"
        Me.lbltxtN4_19_火の始末.Text = "N4_19_火の始末"
        '
        'txtN4_19_火の始末
        '
        Me.txtN4_19_火の始末.Name = "txtN4_19_火の始末"
        Me.txtN4_19_火の始末.Location = New System.Drawing.Point(660, 140)
        Me.txtN4_19_火の始末.Size = New System.Drawing.Size(290, 19)
        Me.txtN4_19_火の始末.Tag = "N4_19_火の始末,varchar"
        '
        'lbltxtN4_20_不潔行為
        '
        Me.lbltxtN4_20_不潔行為.AutoSize = True
        Me.lbltxtN4_20_不潔行為.Location = New System.Drawing.Point(10, 169)
        Me.lbltxtN4_20_不潔行為.Name = "lbltxtN4_20_不潔行為"
        Me.lbltxtN4_20_不潔行為.Text = "N4_20_不潔行為"
        '
        'txtN4_20_不潔行為
        '
        Me.txtN4_20_不潔行為.Name = "txtN4_20_不潔行為"
        Me.txtN4_20_不潔行為.Location = New System.Drawing.Point(180, 166)
        Me.txtN4_20_不潔行為.Size = New System.Drawing.Size(290, 19)
        Me.txtN4_20_不潔行為.Tag = "N4_20_不潔行為,varchar"
        '
        'lbltxtN4_21_異食行動
        '
        Me.lbltxtN4_21_異食行動.AutoSize = True
        Me.lbltxtN4_21_異食行動.Location = New System.Drawing.Point(490, 169)
        Me.lbltxtN4_21_異食行動.Name = "lbltxtN4_21_異食行動"
        Me.lbltxtN4_21_異食行動.Text = "N4_21_異食行動"
        '
        'txtN4_21_異食行動
        '
        Me.txtN4_21_異食行動.Name = "txtN4_21_異食行動"
        Me.txtN4_21_異食行動.Location = New System.Drawing.Point(660, 166)
        Me.txtN4_21_異食行動.Size = New System.Drawing.Size(290, 19)
        Me.txtN4_21_異食行動.Tag = "N4_21_異食行動,varchar"
        '
        'fガイドラインN0603_認知精神
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.lblアセスメント作成日)
        Me.Controls.Add(Me.cmbアセスメント作成日)
        Me.Controls.Add(Me.lbl認定調査実施日)
        Me.Controls.Add(Me.cmb認定調査実施日)
        Me.Controls.Add(Me.btn新規)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.Myガイドラインボタン1)
        Me.Controls.Add(Me.pnl項目)
        Me.pnl項目.Controls.Add(Me.lbltxt家族からの情報と観察)
        Me.pnl項目.Controls.Add(Me.txt家族からの情報と観察)
        Me.pnl項目.Controls.Add(Me.lbltxt援助の現状_家族)
        Me.pnl項目.Controls.Add(Me.txt援助の現状_家族)
        Me.pnl項目.Controls.Add(Me.lbltxt援助の現状_サービス)
        Me.pnl項目.Controls.Add(Me.txt援助の現状_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxt援助の希望_本人)
        Me.pnl項目.Controls.Add(Me.txt援助の希望_本人)
        Me.pnl項目.Controls.Add(Me.lbltxt援助の希望_家族)
        Me.pnl項目.Controls.Add(Me.txt援助の希望_家族)
        Me.pnl項目.Controls.Add(Me.lbltxt援助の計画)
        Me.pnl項目.Controls.Add(Me.txt援助の計画)
        Me.pnl項目.Controls.Add(Me.lbltxt特記_認知精神行動)
        Me.pnl項目.Controls.Add(Me.txt特記_認知精神行動)
        Me.pnl項目.Controls.Add(Me.lbltxtN3_10_発言対応)
        Me.pnl項目.Controls.Add(Me.txtN3_10_発言対応)
        Me.pnl項目.Controls.Add(Me.lbltxtN4_16_幻視幻聴)
        Me.pnl項目.Controls.Add(Me.txtN4_16_幻視幻聴)
        Me.pnl項目.Controls.Add(Me.lbltxtN4_17_暴言暴行)
        Me.pnl項目.Controls.Add(Me.txtN4_17_暴言暴行)
        Me.pnl項目.Controls.Add(Me.lbltxtN4_18_徘徊)
        Me.pnl項目.Controls.Add(Me.txtN4_18_徘徊)
        Me.pnl項目.Controls.Add(Me.lbltxtN4_19_火の始末)
        Me.pnl項目.Controls.Add(Me.txtN4_19_火の始末)
        Me.pnl項目.Controls.Add(Me.lbltxtN4_20_不潔行為)
        Me.pnl項目.Controls.Add(Me.txtN4_20_不潔行為)
        Me.pnl項目.Controls.Add(Me.lbltxtN4_21_異食行動)
        Me.pnl項目.Controls.Add(Me.txtN4_21_異食行動)
        Me.Name = "fガイドラインN0603_認知精神"
        Me.Text = "認知精神"
        Me.pnl項目.ResumeLayout(False)
        Me.pnl項目.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents lblアセスメント作成日 As System.Windows.Forms.Label
    Friend WithEvents cmbアセスメント作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl認定調査実施日 As System.Windows.Forms.Label
    Friend WithEvents cmb認定調査実施日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents Myガイドラインボタン1 As FirstCareV5.Myガイドラインボタン
    Friend WithEvents pnl項目 As System.Windows.Forms.Panel
    Friend WithEvents txt家族からの情報と観察 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt家族からの情報と観察 As System.Windows.Forms.Label
    Friend WithEvents txt援助の現状_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt援助の現状_家族 As System.Windows.Forms.Label
    Friend WithEvents txt援助の現状_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt援助の現状_サービス As System.Windows.Forms.Label
    Friend WithEvents txt援助の希望_本人 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt援助の希望_本人 As System.Windows.Forms.Label
    Friend WithEvents txt援助の希望_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt援助の希望_家族 As System.Windows.Forms.Label
    Friend WithEvents txt援助の計画 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt援助の計画 As System.Windows.Forms.Label
    Friend WithEvents txt特記_認知精神行動 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt特記_認知精神行動 As System.Windows.Forms.Label
    Friend WithEvents txtN3_10_発言対応 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtN3_10_発言対応 As System.Windows.Forms.Label
    Friend WithEvents txtN4_16_幻視幻聴 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtN4_16_幻視幻聴 As System.Windows.Forms.Label
    Friend WithEvents txtN4_17_暴言暴行 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtN4_17_暴言暴行 As System.Windows.Forms.Label
    Friend WithEvents txtN4_18_徘徊 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtN4_18_徘徊 As System.Windows.Forms.Label
    Friend WithEvents txtN4_19_火の始末 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtN4_19_火の始末 As System.Windows.Forms.Label
    Friend WithEvents txtN4_20_不潔行為 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtN4_20_不潔行為 As System.Windows.Forms.Label
    Friend WithEvents txtN4_21_異食行動 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtN4_21_異食行動 As System.Windows.Forms.Label
End Class
