<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fOrg_V4_日常業務_予定表_事業所と自己行動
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
        Me.components = New System.ComponentModel.Container()
        Me.My日付表示パネル1 = New FirstCareV5.My日付表示パネル()
        Me.cmb表示対象月 = New System.Windows.Forms.ComboBox()
        Me.btn色変更 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txt内容入力行 = New System.Windows.Forms.TextBox()
        Me.pnl色 = New System.Windows.Forms.Panel()
        Me.radio黒色 = New System.Windows.Forms.RadioButton()
        Me.radio青色 = New System.Windows.Forms.RadioButton()
        Me.radio緑色 = New System.Windows.Forms.RadioButton()
        Me.radio赤色 = New System.Windows.Forms.RadioButton()
        Me.pnl公開 = New System.Windows.Forms.Panel()
        Me.radio公開する = New System.Windows.Forms.RadioButton()
        Me.radio指定グループ限定 = New System.Windows.Forms.RadioButton()
        Me.radio非公開 = New System.Windows.Forms.RadioButton()
        Me.grp月間予定表 = New System.Windows.Forms.GroupBox()
        Me.txtお知らせ1 = New System.Windows.Forms.TextBox()
        Me.txtお知らせ2 = New System.Windows.Forms.TextBox()
        Me.txtお知らせ3 = New System.Windows.Forms.TextBox()
        Me.txtお知らせ4 = New System.Windows.Forms.TextBox()
        Me.txtお知らせ5 = New System.Windows.Forms.TextBox()
        Me.lbl予定内容1 = New System.Windows.Forms.Label()
        Me.lst日付_15日まで = New FirstCareV5.MyGradSelectList()
        Me.lbl予定内容2 = New System.Windows.Forms.Label()
        Me.lst日付_16日以降 = New FirstCareV5.MyGradSelectList()
        Me.SuspendLayout()
        '
        'My日付表示パネル1
        '
        Me.My日付表示パネル1.Location = New System.Drawing.Point(8, 8)
        Me.My日付表示パネル1.Name = "My日付表示パネル1"
        Me.My日付表示パネル1.Size = New System.Drawing.Size(150, 20)
        Me.My日付表示パネル1.TabIndex = 0
        '
        'cmb表示対象月
        '
        Me.cmb表示対象月.Location = New System.Drawing.Point(166, 8)
        Me.cmb表示対象月.Name = "cmb表示対象月"
        Me.cmb表示対象月.Size = New System.Drawing.Size(150, 20)
        Me.cmb表示対象月.TabIndex = 1
        Me.cmb表示対象月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'btn色変更
        '
        Me.btn色変更.Location = New System.Drawing.Point(324, 8)
        Me.btn色変更.Name = "btn色変更"
        Me.btn色変更.Size = New System.Drawing.Size(150, 20)
        Me.btn色変更.TabIndex = 2
        Me.btn色変更.Text = "色変更"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(8, 34)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.TabIndex = 3
        '
        'txt内容入力行
        '
        Me.txt内容入力行.Location = New System.Drawing.Point(482, 8)
        Me.txt内容入力行.Name = "txt内容入力行"
        Me.txt内容入力行.Size = New System.Drawing.Size(150, 20)
        Me.txt内容入力行.TabIndex = 4
        Me.txt内容入力行.ImeMode = System.Windows.Forms.ImeMode.On
        '
        'pnl色
        '
        Me.pnl色.Controls.Add(Me.radio黒色)
        Me.pnl色.Controls.Add(Me.radio青色)
        Me.pnl色.Controls.Add(Me.radio緑色)
        Me.pnl色.Controls.Add(Me.radio赤色)
        Me.pnl色.Location = New System.Drawing.Point(8, 60)
        Me.pnl色.Name = "pnl色"
        Me.pnl色.Size = New System.Drawing.Size(640, 44)
        Me.pnl色.TabIndex = 5
        '
        'radio黒色
        '
        Me.radio黒色.Location = New System.Drawing.Point(8, 16)
        Me.radio黒色.Name = "radio黒色"
        Me.radio黒色.Size = New System.Drawing.Size(150, 20)
        Me.radio黒色.TabIndex = 6
        Me.radio黒色.Text = "黒"
        Me.radio黒色.Checked = True
        '
        'radio青色
        '
        Me.radio青色.Location = New System.Drawing.Point(166, 16)
        Me.radio青色.Name = "radio青色"
        Me.radio青色.Size = New System.Drawing.Size(150, 20)
        Me.radio青色.TabIndex = 7
        Me.radio青色.Text = "青"
        '
        'radio緑色
        '
        Me.radio緑色.Location = New System.Drawing.Point(324, 16)
        Me.radio緑色.Name = "radio緑色"
        Me.radio緑色.Size = New System.Drawing.Size(150, 20)
        Me.radio緑色.TabIndex = 8
        Me.radio緑色.Text = "緑"
        '
        'radio赤色
        '
        Me.radio赤色.Location = New System.Drawing.Point(482, 16)
        Me.radio赤色.Name = "radio赤色"
        Me.radio赤色.Size = New System.Drawing.Size(150, 20)
        Me.radio赤色.TabIndex = 9
        Me.radio赤色.Text = "赤"
        '
        'pnl公開
        '
        Me.pnl公開.Controls.Add(Me.radio公開する)
        Me.pnl公開.Controls.Add(Me.radio指定グループ限定)
        Me.pnl公開.Controls.Add(Me.radio非公開)
        Me.pnl公開.Location = New System.Drawing.Point(8, 110)
        Me.pnl公開.Name = "pnl公開"
        Me.pnl公開.Size = New System.Drawing.Size(640, 44)
        Me.pnl公開.TabIndex = 10
        '
        'radio公開する
        '
        Me.radio公開する.Location = New System.Drawing.Point(8, 16)
        Me.radio公開する.Name = "radio公開する"
        Me.radio公開する.Size = New System.Drawing.Size(150, 20)
        Me.radio公開する.TabIndex = 11
        Me.radio公開する.Text = "公開する"
        Me.radio公開する.Checked = True
        '
        'radio指定グループ限定
        '
        Me.radio指定グループ限定.Location = New System.Drawing.Point(166, 16)
        Me.radio指定グループ限定.Name = "radio指定グループ限定"
        Me.radio指定グループ限定.Size = New System.Drawing.Size(150, 20)
        Me.radio指定グループ限定.TabIndex = 12
        Me.radio指定グループ限定.Text = "指定グループ限定"
        '
        'radio非公開
        '
        Me.radio非公開.Location = New System.Drawing.Point(324, 16)
        Me.radio非公開.Name = "radio非公開"
        Me.radio非公開.Size = New System.Drawing.Size(150, 20)
        Me.radio非公開.TabIndex = 13
        Me.radio非公開.Text = "非公開"
        '
        'grp月間予定表
        '
        Me.grp月間予定表.Controls.Add(Me.txtお知らせ1)
        Me.grp月間予定表.Controls.Add(Me.txtお知らせ2)
        Me.grp月間予定表.Controls.Add(Me.txtお知らせ3)
        Me.grp月間予定表.Controls.Add(Me.txtお知らせ4)
        Me.grp月間予定表.Controls.Add(Me.txtお知らせ5)
        Me.grp月間予定表.Location = New System.Drawing.Point(8, 160)
        Me.grp月間予定表.Name = "grp月間予定表"
        Me.grp月間予定表.Size = New System.Drawing.Size(940, 130)
        Me.grp月間予定表.TabIndex = 14
        Me.grp月間予定表.Text = "月間予定表"
        '
        'txtお知らせ1
        '
        Me.txtお知らせ1.Location = New System.Drawing.Point(8, 16)
        Me.txtお知らせ1.Name = "txtお知らせ1"
        Me.txtお知らせ1.Size = New System.Drawing.Size(150, 20)
        Me.txtお知らせ1.TabIndex = 15
        Me.txtお知らせ1.Multiline = True
        Me.txtお知らせ1.ImeMode = System.Windows.Forms.ImeMode.On
        '
        'txtお知らせ2
        '
        Me.txtお知らせ2.Location = New System.Drawing.Point(166, 16)
        Me.txtお知らせ2.Name = "txtお知らせ2"
        Me.txtお知らせ2.Size = New System.Drawing.Size(150, 20)
        Me.txtお知らせ2.TabIndex = 16
        Me.txtお知らせ2.Multiline = True
        Me.txtお知らせ2.ImeMode = System.Windows.Forms.ImeMode.On
        '
        'txtお知らせ3
        '
        Me.txtお知らせ3.Location = New System.Drawing.Point(324, 16)
        Me.txtお知らせ3.Name = "txtお知らせ3"
        Me.txtお知らせ3.Size = New System.Drawing.Size(150, 20)
        Me.txtお知らせ3.TabIndex = 17
        Me.txtお知らせ3.Multiline = True
        Me.txtお知らせ3.ImeMode = System.Windows.Forms.ImeMode.On
        '
        'txtお知らせ4
        '
        Me.txtお知らせ4.Location = New System.Drawing.Point(482, 16)
        Me.txtお知らせ4.Name = "txtお知らせ4"
        Me.txtお知らせ4.Size = New System.Drawing.Size(150, 20)
        Me.txtお知らせ4.TabIndex = 18
        Me.txtお知らせ4.Multiline = True
        Me.txtお知らせ4.ImeMode = System.Windows.Forms.ImeMode.On
        '
        'txtお知らせ5
        '
        Me.txtお知らせ5.Location = New System.Drawing.Point(8, 42)
        Me.txtお知らせ5.Name = "txtお知らせ5"
        Me.txtお知らせ5.Size = New System.Drawing.Size(150, 20)
        Me.txtお知らせ5.TabIndex = 19
        Me.txtお知らせ5.Multiline = True
        Me.txtお知らせ5.ImeMode = System.Windows.Forms.ImeMode.On
        '
        'lbl予定内容1
        '
        Me.lbl予定内容1.Location = New System.Drawing.Point(8, 296)
        Me.lbl予定内容1.Name = "lbl予定内容1"
        Me.lbl予定内容1.Size = New System.Drawing.Size(460, 20)
        Me.lbl予定内容1.TabIndex = 20
        Me.lbl予定内容1.Text = "予定内容"
        '
        'lst日付_15日まで
        '
        Me.lst日付_15日まで.Location = New System.Drawing.Point(8, 322)
        Me.lst日付_15日まで.Name = "lst日付_15日まで"
        Me.lst日付_15日まで.Size = New System.Drawing.Size(460, 360)
        Me.lst日付_15日まで.TabIndex = 21
        '
        'lbl予定内容2
        '
        Me.lbl予定内容2.Location = New System.Drawing.Point(8, 688)
        Me.lbl予定内容2.Name = "lbl予定内容2"
        Me.lbl予定内容2.Size = New System.Drawing.Size(460, 20)
        Me.lbl予定内容2.TabIndex = 22
        Me.lbl予定内容2.Text = "予定内容"
        '
        'lst日付_16日以降
        '
        Me.lst日付_16日以降.Location = New System.Drawing.Point(8, 714)
        Me.lst日付_16日以降.Name = "lst日付_16日以降"
        Me.lst日付_16日以降.Size = New System.Drawing.Size(460, 360)
        Me.lst日付_16日以降.TabIndex = 23
        '
        'fOrg_V4_日常業務_予定表_事業所と自己行動
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(960, 700)
        Me.Controls.Add(Me.My日付表示パネル1)
        Me.Controls.Add(Me.cmb表示対象月)
        Me.Controls.Add(Me.btn色変更)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.txt内容入力行)
        Me.Controls.Add(Me.pnl色)
        Me.Controls.Add(Me.pnl公開)
        Me.Controls.Add(Me.grp月間予定表)
        Me.Controls.Add(Me.lbl予定内容1)
        Me.Controls.Add(Me.lst日付_15日まで)
        Me.Controls.Add(Me.lbl予定内容2)
        Me.Controls.Add(Me.lst日付_16日以降)
        Me.Name = "fOrg_V4_日常業務_予定表_事業所と自己行動"
        Me.Text = "予定表"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My日付表示パネル1 As FirstCareV5.My日付表示パネル
    Friend WithEvents cmb表示対象月 As System.Windows.Forms.ComboBox
    Friend WithEvents btn色変更 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txt内容入力行 As System.Windows.Forms.TextBox
    Friend WithEvents pnl色 As System.Windows.Forms.Panel
    Friend WithEvents radio黒色 As System.Windows.Forms.RadioButton
    Friend WithEvents radio青色 As System.Windows.Forms.RadioButton
    Friend WithEvents radio緑色 As System.Windows.Forms.RadioButton
    Friend WithEvents radio赤色 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl公開 As System.Windows.Forms.Panel
    Friend WithEvents radio公開する As System.Windows.Forms.RadioButton
    Friend WithEvents radio指定グループ限定 As System.Windows.Forms.RadioButton
    Friend WithEvents radio非公開 As System.Windows.Forms.RadioButton
    Friend WithEvents grp月間予定表 As System.Windows.Forms.GroupBox
    Friend WithEvents txtお知らせ1 As System.Windows.Forms.TextBox
    Friend WithEvents txtお知らせ2 As System.Windows.Forms.TextBox
    Friend WithEvents txtお知らせ3 As System.Windows.Forms.TextBox
    Friend WithEvents txtお知らせ4 As System.Windows.Forms.TextBox
    Friend WithEvents txtお知らせ5 As System.Windows.Forms.TextBox
    Friend WithEvents lbl予定内容1 As System.Windows.Forms.Label
    Friend WithEvents lst日付_15日まで As FirstCareV5.MyGradSelectList
    Friend WithEvents lbl予定内容2 As System.Windows.Forms.Label
    Friend WithEvents lst日付_16日以降 As FirstCareV5.MyGradSelectList
End Class
