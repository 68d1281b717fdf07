<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f提供サービス計画書_利用者状況記録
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.cmb計画作成日 = New System.Windows.Forms.ComboBox()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.My提供_計画書PageButton1 = New FirstCareV5.My提供_計画書PageButton()
        Me.btnヘルパーアサイン = New System.Windows.Forms.Button()
        Me.tb1 = New FirstCareV5.TransTextbox()
        Me.tb2 = New FirstCareV5.TransTextbox()
        Me.tb3 = New FirstCareV5.TransTextbox()
        Me.tb5 = New FirstCareV5.TransTextbox()
        Me.tb6_1 = New FirstCareV5.TransTextbox()
        Me.tb6_2 = New FirstCareV5.TransTextbox()
        Me.tb7 = New FirstCareV5.TransTextbox()
        Me.tb4_1 = New FirstCareV5.TransTextbox()
        Me.tb4_2 = New FirstCareV5.TransTextbox()
        Me.tb4_3 = New FirstCareV5.TransTextbox()
        Me.tb4_4 = New FirstCareV5.TransTextbox()
        Me.tb4_5 = New FirstCareV5.TransTextbox()
        Me.tb4_6 = New FirstCareV5.TransTextbox()
        Me.tb4_7 = New FirstCareV5.TransTextbox()
        Me.rb援助_無_歩行 = New System.Windows.Forms.RadioButton()
        Me.rb援助_無_排泄 = New System.Windows.Forms.RadioButton()
        Me.rb援助_無_入浴 = New System.Windows.Forms.RadioButton()
        Me.rb援助_無_整容 = New System.Windows.Forms.RadioButton()
        Me.rb援助_無_食事 = New System.Windows.Forms.RadioButton()
        Me.rb援助_無_意思疎通 = New System.Windows.Forms.RadioButton()
        Me.rb援助_無_その他 = New System.Windows.Forms.RadioButton()
        Me.gb1 = New System.Windows.Forms.GroupBox()
        Me.gb2 = New System.Windows.Forms.GroupBox()
        Me.gb3 = New System.Windows.Forms.GroupBox()
        Me.gb4 = New System.Windows.Forms.GroupBox()
        Me.gb4_1 = New System.Windows.Forms.GroupBox()
        Me.gb4_2 = New System.Windows.Forms.GroupBox()
        Me.gb4_3 = New System.Windows.Forms.GroupBox()
        Me.gb4_4 = New System.Windows.Forms.GroupBox()
        Me.gb4_5 = New System.Windows.Forms.GroupBox()
        Me.gb4_6 = New System.Windows.Forms.GroupBox()
        Me.gb4_7 = New System.Windows.Forms.GroupBox()
        Me.gb5 = New System.Windows.Forms.GroupBox()
        Me.gb6 = New System.Windows.Forms.GroupBox()
        Me.gb6_1 = New System.Windows.Forms.GroupBox()
        Me.gb6_2 = New System.Windows.Forms.GroupBox()
        Me.gb7 = New System.Windows.Forms.GroupBox()
        Me.rb歩行1 = New System.Windows.Forms.RadioButton()
        Me.rb歩行2 = New System.Windows.Forms.RadioButton()
        Me.rb歩行3 = New System.Windows.Forms.RadioButton()
        Me.rb排泄1 = New System.Windows.Forms.RadioButton()
        Me.rb排泄2 = New System.Windows.Forms.RadioButton()
        Me.rb排泄3 = New System.Windows.Forms.RadioButton()
        Me.rb入浴1 = New System.Windows.Forms.RadioButton()
        Me.rb入浴2 = New System.Windows.Forms.RadioButton()
        Me.rb入浴3 = New System.Windows.Forms.RadioButton()
        Me.rb整容1 = New System.Windows.Forms.RadioButton()
        Me.rb整容2 = New System.Windows.Forms.RadioButton()
        Me.rb整容3 = New System.Windows.Forms.RadioButton()
        Me.rb食事1 = New System.Windows.Forms.RadioButton()
        Me.rb食事2 = New System.Windows.Forms.RadioButton()
        Me.rb食事3 = New System.Windows.Forms.RadioButton()
        Me.rb意思疎通1 = New System.Windows.Forms.RadioButton()
        Me.rb意思疎通2 = New System.Windows.Forms.RadioButton()
        Me.rb意思疎通3 = New System.Windows.Forms.RadioButton()
        Me.rbその他1 = New System.Windows.Forms.RadioButton()
        Me.rbその他2 = New System.Windows.Forms.RadioButton()
        Me.rbその他3 = New System.Windows.Forms.RadioButton()
        Me.grp計画作成日 = New System.Windows.Forms.GroupBox()
        Me.lbl選択リスト = New System.Windows.Forms.Label()
        Me.Date作成日 = New FirstCareV5.MyDate()
        Me.cmb作成者 = New System.Windows.Forms.ComboBox()
        Me.txt歩行_必要性 = New System.Windows.Forms.TextBox()
        Me.txt食事_必要性 = New System.Windows.Forms.TextBox()
        Me.txt排泄_必要性 = New System.Windows.Forms.TextBox()
        Me.txt入浴_必要性 = New System.Windows.Forms.TextBox()
        Me.txt整容_必要性 = New System.Windows.Forms.TextBox()
        Me.txt意思疎通_必要性 = New System.Windows.Forms.TextBox()
        Me.txtその他_必要性 = New System.Windows.Forms.TextBox()
        Me.pnlRadio_歩行 = New System.Windows.Forms.Panel()
        Me.pnlRadio_排泄 = New System.Windows.Forms.Panel()
        Me.pnlRadio_入浴 = New System.Windows.Forms.Panel()
        Me.pnlRadio_整容 = New System.Windows.Forms.Panel()
        Me.pnlRadio_食事 = New System.Windows.Forms.Panel()
        Me.pnlRadio_意思疎通 = New System.Windows.Forms.Panel()
        Me.pnlRadio_その他 = New System.Windows.Forms.Panel()
        Me.gb1.SuspendLayout()
        Me.gb2.SuspendLayout()
        Me.gb3.SuspendLayout()
        Me.gb4.SuspendLayout()
        Me.gb4_1.SuspendLayout()
        Me.gb4_2.SuspendLayout()
        Me.gb4_3.SuspendLayout()
        Me.gb4_4.SuspendLayout()
        Me.gb4_5.SuspendLayout()
        Me.gb4_6.SuspendLayout()
        Me.gb4_7.SuspendLayout()
        Me.gb5.SuspendLayout()
        Me.gb6.SuspendLayout()
        Me.gb6_1.SuspendLayout()
        Me.gb6_2.SuspendLayout()
        Me.gb7.SuspendLayout()
        Me.grp計画作成日.SuspendLayout()
        Me.pnlRadio_歩行.SuspendLayout()
        Me.pnlRadio_排泄.SuspendLayout()
        Me.pnlRadio_入浴.SuspendLayout()
        Me.pnlRadio_整容.SuspendLayout()
        Me.pnlRadio_食事.SuspendLayout()
        Me.pnlRadio_意思疎通.SuspendLayout()
        Me.pnlRadio_その他.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmb計画作成日
        '
        Me.cmb計画作成日.Location = New System.Drawing.Point(10, 20)
        Me.cmb計画作成日.Name = "cmb計画作成日"
        Me.cmb計画作成日.Size = New System.Drawing.Size(220, 24)
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(900, 40)
        '
        'My提供_計画書PageButton1
        '
        Me.My提供_計画書PageButton1.Location = New System.Drawing.Point(12, 88)
        Me.My提供_計画書PageButton1.Name = "My提供_計画書PageButton1"
        Me.My提供_計画書PageButton1.Size = New System.Drawing.Size(200, 24)
        '
        'btnヘルパーアサイン
        '
        Me.btnヘルパーアサイン.Location = New System.Drawing.Point(220, 88)
        Me.btnヘルパーアサイン.Name = "btnヘルパーアサイン"
        Me.btnヘルパーアサイン.Size = New System.Drawing.Size(120, 28)
        Me.btnヘルパーアサイン.Text = "ヘルパーアサイン"
        Me.btnヘルパーアサイン.UseVisualStyleBackColor = True
        '
        'tb1
        '
        Me.tb1.Location = New System.Drawing.Point(10, 20)
        Me.tb1.Name = "tb1"
        Me.tb1.Size = New System.Drawing.Size(560, 60)
        Me.tb1.行数 = 5
        '
        'tb2
        '
        Me.tb2.Location = New System.Drawing.Point(10, 20)
        Me.tb2.Name = "tb2"
        Me.tb2.Size = New System.Drawing.Size(560, 60)
        Me.tb2.行数 = 5
        '
        'tb3
        '
        Me.tb3.Location = New System.Drawing.Point(10, 20)
        Me.tb3.Name = "tb3"
        Me.tb3.Size = New System.Drawing.Size(560, 60)
        Me.tb3.行数 = 5
        '
        'tb5
        '
        Me.tb5.Location = New System.Drawing.Point(10, 20)
        Me.tb5.Name = "tb5"
        Me.tb5.Size = New System.Drawing.Size(560, 60)
        Me.tb5.行数 = 5
        '
        'tb6_1
        '
        Me.tb6_1.Location = New System.Drawing.Point(10, 20)
        Me.tb6_1.Name = "tb6_1"
        Me.tb6_1.Size = New System.Drawing.Size(560, 60)
        Me.tb6_1.行数 = 5
        '
        'tb6_2
        '
        Me.tb6_2.Location = New System.Drawing.Point(10, 20)
        Me.tb6_2.Name = "tb6_2"
        Me.tb6_2.Size = New System.Drawing.Size(560, 60)
        Me.tb6_2.行数 = 5
        '
        'tb7
        '
        Me.tb7.Location = New System.Drawing.Point(10, 20)
        Me.tb7.Name = "tb7"
        Me.tb7.Size = New System.Drawing.Size(560, 60)
        Me.tb7.行数 = 5
        '
        'tb4_1
        '
        Me.tb4_1.Location = New System.Drawing.Point(10, 20)
        Me.tb4_1.Name = "tb4_1"
        Me.tb4_1.Size = New System.Drawing.Size(560, 60)
        Me.tb4_1.行数 = 5
        Me.tb4_1.Tag = "生活状態_歩行,varchar"
        '
        'tb4_2
        '
        Me.tb4_2.Location = New System.Drawing.Point(10, 20)
        Me.tb4_2.Name = "tb4_2"
        Me.tb4_2.Size = New System.Drawing.Size(560, 60)
        Me.tb4_2.行数 = 5
        Me.tb4_2.Tag = "生活状態_食事,varchar"
        '
        'tb4_3
        '
        Me.tb4_3.Location = New System.Drawing.Point(10, 20)
        Me.tb4_3.Name = "tb4_3"
        Me.tb4_3.Size = New System.Drawing.Size(560, 60)
        Me.tb4_3.行数 = 5
        Me.tb4_3.Tag = "生活状態_排泄,varchar"
        '
        'tb4_4
        '
        Me.tb4_4.Location = New System.Drawing.Point(10, 20)
        Me.tb4_4.Name = "tb4_4"
        Me.tb4_4.Size = New System.Drawing.Size(560, 60)
        Me.tb4_4.行数 = 5
        Me.tb4_4.Tag = "生活状態_入浴,varchar"
        '
        'tb4_5
        '
        Me.tb4_5.Location = New System.Drawing.Point(10, 20)
        Me.tb4_5.Name = "tb4_5"
        Me.tb4_5.Size = New System.Drawing.Size(560, 60)
        Me.tb4_5.行数 = 5
        Me.tb4_5.Tag = "生活状態_整容,varchar"
        '
        'tb4_6
        '
        Me.tb4_6.Location = New System.Drawing.Point(10, 20)
        Me.tb4_6.Name = "tb4_6"
        Me.tb4_6.Size = New System.Drawing.Size(560, 60)
        Me.tb4_6.行数 = 5
        Me.tb4_6.Tag = "生活状態_意思疎通,varchar"
        '
        'tb4_7
        '
        Me.tb4_7.Location = New System.Drawing.Point(10, 20)
        Me.tb4_7.Name = "tb4_7"
        Me.tb4_7.Size = New System.Drawing.Size(560, 60)
        Me.tb4_7.行数 = 5
        Me.tb4_7.Tag = "生活状態_その他,varchar"
        '
        'rb援助_無_歩行
        '
        Me.rb援助_無_歩行.Location = New System.Drawing.Point(4, 2)
        Me.rb援助_無_歩行.Name = "rb援助_無_歩行"
        Me.rb援助_無_歩行.Size = New System.Drawing.Size(110, 22)
        Me.rb援助_無_歩行.Text = "無"
        Me.rb援助_無_歩行.UseVisualStyleBackColor = True
        '
        'rb援助_無_排泄
        '
        Me.rb援助_無_排泄.Location = New System.Drawing.Point(4, 2)
        Me.rb援助_無_排泄.Name = "rb援助_無_排泄"
        Me.rb援助_無_排泄.Size = New System.Drawing.Size(110, 22)
        Me.rb援助_無_排泄.Text = "無"
        Me.rb援助_無_排泄.UseVisualStyleBackColor = True
        '
        'rb援助_無_入浴
        '
        Me.rb援助_無_入浴.Location = New System.Drawing.Point(4, 2)
        Me.rb援助_無_入浴.Name = "rb援助_無_入浴"
        Me.rb援助_無_入浴.Size = New System.Drawing.Size(110, 22)
        Me.rb援助_無_入浴.Text = "無"
        Me.rb援助_無_入浴.UseVisualStyleBackColor = True
        '
        'rb援助_無_整容
        '
        Me.rb援助_無_整容.Location = New System.Drawing.Point(4, 2)
        Me.rb援助_無_整容.Name = "rb援助_無_整容"
        Me.rb援助_無_整容.Size = New System.Drawing.Size(110, 22)
        Me.rb援助_無_整容.Text = "無"
        Me.rb援助_無_整容.UseVisualStyleBackColor = True
        '
        'rb援助_無_食事
        '
        Me.rb援助_無_食事.Location = New System.Drawing.Point(4, 2)
        Me.rb援助_無_食事.Name = "rb援助_無_食事"
        Me.rb援助_無_食事.Size = New System.Drawing.Size(110, 22)
        Me.rb援助_無_食事.Text = "無"
        Me.rb援助_無_食事.UseVisualStyleBackColor = True
        '
        'rb援助_無_意思疎通
        '
        Me.rb援助_無_意思疎通.Location = New System.Drawing.Point(4, 2)
        Me.rb援助_無_意思疎通.Name = "rb援助_無_意思疎通"
        Me.rb援助_無_意思疎通.Size = New System.Drawing.Size(110, 22)
        Me.rb援助_無_意思疎通.Text = "無"
        Me.rb援助_無_意思疎通.UseVisualStyleBackColor = True
        '
        'rb援助_無_その他
        '
        Me.rb援助_無_その他.Location = New System.Drawing.Point(4, 2)
        Me.rb援助_無_その他.Name = "rb援助_無_その他"
        Me.rb援助_無_その他.Size = New System.Drawing.Size(110, 22)
        Me.rb援助_無_その他.Text = "無"
        Me.rb援助_無_その他.UseVisualStyleBackColor = True
        '
        'gb1
        '
        Me.gb1.Controls.Add(Me.tb1)
        Me.gb1.Location = New System.Drawing.Point(12, 122)
        Me.gb1.Name = "gb1"
        Me.gb1.Size = New System.Drawing.Size(960, 94)
        Me.gb1.Text = "1"
        '
        'gb2
        '
        Me.gb2.Controls.Add(Me.tb2)
        Me.gb2.Location = New System.Drawing.Point(12, 222)
        Me.gb2.Name = "gb2"
        Me.gb2.Size = New System.Drawing.Size(960, 94)
        Me.gb2.Text = "2"
        '
        'gb3
        '
        Me.gb3.Controls.Add(Me.tb3)
        Me.gb3.Location = New System.Drawing.Point(12, 322)
        Me.gb3.Name = "gb3"
        Me.gb3.Size = New System.Drawing.Size(960, 94)
        Me.gb3.Text = "3"
        '
        'gb4
        '
        Me.gb4.Controls.Add(Me.gb4_1)
        Me.gb4.Controls.Add(Me.gb4_2)
        Me.gb4.Controls.Add(Me.gb4_3)
        Me.gb4.Controls.Add(Me.gb4_4)
        Me.gb4.Controls.Add(Me.gb4_5)
        Me.gb4.Controls.Add(Me.gb4_6)
        Me.gb4.Controls.Add(Me.gb4_7)
        Me.gb4.Location = New System.Drawing.Point(12, 422)
        Me.gb4.Name = "gb4"
        Me.gb4.Size = New System.Drawing.Size(960, 938)
        Me.gb4.Text = "生活状態"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txt歩行_必要性)
        Me.GroupBox6.Location = New System.Drawing.Point(578, 8)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(470, 40)
        Me.GroupBox6.Text = "必要性"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.pnlRadio_歩行)
        Me.GroupBox7.Location = New System.Drawing.Point(578, 50)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(470, 34)
        Me.GroupBox7.Text = "介助状態"
        '
        'gb4_1
        '
        Me.gb4_1.Controls.Add(Me.tb4_1)
        Me.gb4_1.Controls.Add(Me.GroupBox6)
        Me.gb4_1.Controls.Add(Me.GroupBox7)
        Me.gb4_1.Location = New System.Drawing.Point(10, 20)
        Me.gb4_1.Name = "gb4_1"
        Me.gb4_1.Size = New System.Drawing.Size(940, 124)
        Me.gb4_1.Text = "歩行"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.txt食事_必要性)
        Me.GroupBox11.Location = New System.Drawing.Point(578, 8)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(470, 40)
        Me.GroupBox11.Text = "必要性"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.pnlRadio_食事)
        Me.GroupBox10.Location = New System.Drawing.Point(578, 50)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(470, 34)
        Me.GroupBox10.Text = "介助状態"
        '
        'gb4_2
        '
        Me.gb4_2.Controls.Add(Me.tb4_2)
        Me.gb4_2.Controls.Add(Me.GroupBox11)
        Me.gb4_2.Controls.Add(Me.GroupBox10)
        Me.gb4_2.Location = New System.Drawing.Point(10, 150)
        Me.gb4_2.Name = "gb4_2"
        Me.gb4_2.Size = New System.Drawing.Size(940, 124)
        Me.gb4_2.Text = "食事"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.txt排泄_必要性)
        Me.GroupBox14.Location = New System.Drawing.Point(578, 8)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(470, 40)
        Me.GroupBox14.Text = "必要性"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.pnlRadio_排泄)
        Me.GroupBox13.Location = New System.Drawing.Point(578, 50)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(470, 34)
        Me.GroupBox13.Text = "介助状態"
        '
        'gb4_3
        '
        Me.gb4_3.Controls.Add(Me.tb4_3)
        Me.gb4_3.Controls.Add(Me.GroupBox14)
        Me.gb4_3.Controls.Add(Me.GroupBox13)
        Me.gb4_3.Location = New System.Drawing.Point(10, 280)
        Me.gb4_3.Name = "gb4_3"
        Me.gb4_3.Size = New System.Drawing.Size(940, 124)
        Me.gb4_3.Text = "排泄"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.txt入浴_必要性)
        Me.GroupBox17.Location = New System.Drawing.Point(578, 8)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(470, 40)
        Me.GroupBox17.Text = "必要性"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.pnlRadio_入浴)
        Me.GroupBox16.Location = New System.Drawing.Point(578, 50)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(470, 34)
        Me.GroupBox16.Text = "介助状態"
        '
        'gb4_4
        '
        Me.gb4_4.Controls.Add(Me.tb4_4)
        Me.gb4_4.Controls.Add(Me.GroupBox17)
        Me.gb4_4.Controls.Add(Me.GroupBox16)
        Me.gb4_4.Location = New System.Drawing.Point(10, 410)
        Me.gb4_4.Name = "gb4_4"
        Me.gb4_4.Size = New System.Drawing.Size(940, 124)
        Me.gb4_4.Text = "入浴"
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.txt整容_必要性)
        Me.GroupBox20.Location = New System.Drawing.Point(578, 8)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(470, 40)
        Me.GroupBox20.Text = "必要性"
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.pnlRadio_整容)
        Me.GroupBox19.Location = New System.Drawing.Point(578, 50)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(470, 34)
        Me.GroupBox19.Text = "介助状態"
        '
        'gb4_5
        '
        Me.gb4_5.Controls.Add(Me.tb4_5)
        Me.gb4_5.Controls.Add(Me.GroupBox20)
        Me.gb4_5.Controls.Add(Me.GroupBox19)
        Me.gb4_5.Location = New System.Drawing.Point(10, 540)
        Me.gb4_5.Name = "gb4_5"
        Me.gb4_5.Size = New System.Drawing.Size(940, 124)
        Me.gb4_5.Text = "整容"
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.txt意思疎通_必要性)
        Me.GroupBox23.Location = New System.Drawing.Point(578, 8)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(470, 40)
        Me.GroupBox23.Text = "必要性"
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.pnlRadio_意思疎通)
        Me.GroupBox22.Location = New System.Drawing.Point(578, 50)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(470, 34)
        Me.GroupBox22.Text = "介助状態"
        '
        'gb4_6
        '
        Me.gb4_6.Controls.Add(Me.tb4_6)
        Me.gb4_6.Controls.Add(Me.GroupBox23)
        Me.gb4_6.Controls.Add(Me.GroupBox22)
        Me.gb4_6.Location = New System.Drawing.Point(10, 670)
        Me.gb4_6.Name = "gb4_6"
        Me.gb4_6.Size = New System.Drawing.Size(940, 124)
        Me.gb4_6.Text = "意思疎通"
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.txtその他_必要性)
        Me.GroupBox26.Location = New System.Drawing.Point(578, 8)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(470, 40)
        Me.GroupBox26.Text = "必要性"
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.pnlRadio_その他)
        Me.GroupBox25.Location = New System.Drawing.Point(578, 50)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(470, 34)
        Me.GroupBox25.Text = "介助状態"
        '
        'gb4_7
        '
        Me.gb4_7.Controls.Add(Me.tb4_7)
        Me.gb4_7.Controls.Add(Me.GroupBox26)
        Me.gb4_7.Controls.Add(Me.GroupBox25)
        Me.gb4_7.Location = New System.Drawing.Point(10, 800)
        Me.gb4_7.Name = "gb4_7"
        Me.gb4_7.Size = New System.Drawing.Size(940, 124)
        Me.gb4_7.Text = "その他"
        '
        'gb5
        '
        Me.gb5.Controls.Add(Me.tb5)
        Me.gb5.Location = New System.Drawing.Point(12, 1366)
        Me.gb5.Name = "gb5"
        Me.gb5.Size = New System.Drawing.Size(960, 94)
        Me.gb5.Text = "5"
        '
        'gb6
        '
        Me.gb6.Controls.Add(Me.gb6_1)
        Me.gb6.Controls.Add(Me.gb6_2)
        Me.gb6.Location = New System.Drawing.Point(12, 1466)
        Me.gb6.Name = "gb6"
        Me.gb6.Size = New System.Drawing.Size(960, 228)
        Me.gb6.Text = "6"
        '
        'gb6_1
        '
        Me.gb6_1.Controls.Add(Me.tb6_1)
        Me.gb6_1.Location = New System.Drawing.Point(10, 20)
        Me.gb6_1.Name = "gb6_1"
        Me.gb6_1.Size = New System.Drawing.Size(940, 94)
        Me.gb6_1.Text = "6 1"
        '
        'gb6_2
        '
        Me.gb6_2.Controls.Add(Me.tb6_2)
        Me.gb6_2.Location = New System.Drawing.Point(10, 120)
        Me.gb6_2.Name = "gb6_2"
        Me.gb6_2.Size = New System.Drawing.Size(940, 94)
        Me.gb6_2.Text = "6 2"
        '
        'gb7
        '
        Me.gb7.Controls.Add(Me.tb7)
        Me.gb7.Location = New System.Drawing.Point(12, 1700)
        Me.gb7.Name = "gb7"
        Me.gb7.Size = New System.Drawing.Size(960, 94)
        Me.gb7.Text = "7"
        '
        'rb歩行1
        '
        Me.rb歩行1.Location = New System.Drawing.Point(118, 2)
        Me.rb歩行1.Name = "rb歩行1"
        Me.rb歩行1.Size = New System.Drawing.Size(110, 22)
        Me.rb歩行1.Text = "自立"
        Me.rb歩行1.UseVisualStyleBackColor = True
        Me.rb歩行1.Tag = "生活状態_歩行_介助,varchar,10,自立"
        '
        'rb歩行2
        '
        Me.rb歩行2.Location = New System.Drawing.Point(232, 2)
        Me.rb歩行2.Name = "rb歩行2"
        Me.rb歩行2.Size = New System.Drawing.Size(110, 22)
        Me.rb歩行2.Text = "一部介助"
        Me.rb歩行2.UseVisualStyleBackColor = True
        Me.rb歩行2.Tag = "生活状態_歩行_介助,varchar,10,一部介助"
        '
        'rb歩行3
        '
        Me.rb歩行3.Location = New System.Drawing.Point(346, 2)
        Me.rb歩行3.Name = "rb歩行3"
        Me.rb歩行3.Size = New System.Drawing.Size(110, 22)
        Me.rb歩行3.Text = "全介助"
        Me.rb歩行3.UseVisualStyleBackColor = True
        Me.rb歩行3.Tag = "生活状態_歩行_介助,varchar,10,全介助"
        '
        'rb排泄1
        '
        Me.rb排泄1.Location = New System.Drawing.Point(118, 2)
        Me.rb排泄1.Name = "rb排泄1"
        Me.rb排泄1.Size = New System.Drawing.Size(110, 22)
        Me.rb排泄1.Text = "自立"
        Me.rb排泄1.UseVisualStyleBackColor = True
        Me.rb排泄1.Tag = "生活状態_排泄_介助,varchar,10,自立"
        '
        'rb排泄2
        '
        Me.rb排泄2.Location = New System.Drawing.Point(232, 2)
        Me.rb排泄2.Name = "rb排泄2"
        Me.rb排泄2.Size = New System.Drawing.Size(110, 22)
        Me.rb排泄2.Text = "一部介助"
        Me.rb排泄2.UseVisualStyleBackColor = True
        Me.rb排泄2.Tag = "生活状態_排泄_介助,varchar,10,一部介助"
        '
        'rb排泄3
        '
        Me.rb排泄3.Location = New System.Drawing.Point(346, 2)
        Me.rb排泄3.Name = "rb排泄3"
        Me.rb排泄3.Size = New System.Drawing.Size(110, 22)
        Me.rb排泄3.Text = "全介助"
        Me.rb排泄3.UseVisualStyleBackColor = True
        Me.rb排泄3.Tag = "生活状態_排泄_介助,varchar,10,全介助"
        '
        'rb入浴1
        '
        Me.rb入浴1.Location = New System.Drawing.Point(118, 2)
        Me.rb入浴1.Name = "rb入浴1"
        Me.rb入浴1.Size = New System.Drawing.Size(110, 22)
        Me.rb入浴1.Text = "自立"
        Me.rb入浴1.UseVisualStyleBackColor = True
        Me.rb入浴1.Tag = "生活状態_入浴_介助,varchar,10,自立"
        '
        'rb入浴2
        '
        Me.rb入浴2.Location = New System.Drawing.Point(232, 2)
        Me.rb入浴2.Name = "rb入浴2"
        Me.rb入浴2.Size = New System.Drawing.Size(110, 22)
        Me.rb入浴2.Text = "一部介助"
        Me.rb入浴2.UseVisualStyleBackColor = True
        Me.rb入浴2.Tag = "生活状態_入浴_介助,varchar,10,一部介助"
        '
        'rb入浴3
        '
        Me.rb入浴3.Location = New System.Drawing.Point(346, 2)
        Me.rb入浴3.Name = "rb入浴3"
        Me.rb入浴3.Size = New System.Drawing.Size(110, 22)
        Me.rb入浴3.Text = "全介助"
        Me.rb入浴3.UseVisualStyleBackColor = True
        Me.rb入浴3.Tag = "生活状態_入浴_介助,varchar,10,全介助"
        '
        'rb整容1
        '
        Me.rb整容1.Location = New System.Drawing.Point(118, 2)
        Me.rb整容1.Name = "rb整容1"
        Me.rb整容1.Size = New System.Drawing.Size(110, 22)
        Me.rb整容1.Text = "自立"
        Me.rb整容1.UseVisualStyleBackColor = True
        Me.rb整容1.Tag = "生活状態_整容_介助,varchar,10,自立"
        '
        'rb整容2
        '
        Me.rb整容2.Location = New System.Drawing.Point(232, 2)
        Me.rb整容2.Name = "rb整容2"
        Me.rb整容2.Size = New System.Drawing.Size(110, 22)
        Me.rb整容2.Text = "一部介助"
        Me.rb整容2.UseVisualStyleBackColor = True
        Me.rb整容2.Tag = "生活状態_整容_介助,varchar,10,一部介助"
        '
        'rb整容3
        '
        Me.rb整容3.Location = New System.Drawing.Point(346, 2)
        Me.rb整容3.Name = "rb整容3"
        Me.rb整容3.Size = New System.Drawing.Size(110, 22)
        Me.rb整容3.Text = "全介助"
        Me.rb整容3.UseVisualStyleBackColor = True
        Me.rb整容3.Tag = "生活状態_整容_介助,varchar,10,全介助"
        '
        'rb食事1
        '
        Me.rb食事1.Location = New System.Drawing.Point(118, 2)
        Me.rb食事1.Name = "rb食事1"
        Me.rb食事1.Size = New System.Drawing.Size(110, 22)
        Me.rb食事1.Text = "自立"
        Me.rb食事1.UseVisualStyleBackColor = True
        Me.rb食事1.Tag = "生活状態_食事_介助,varchar,10,自立"
        '
        'rb食事2
        '
        Me.rb食事2.Location = New System.Drawing.Point(232, 2)
        Me.rb食事2.Name = "rb食事2"
        Me.rb食事2.Size = New System.Drawing.Size(110, 22)
        Me.rb食事2.Text = "一部介助"
        Me.rb食事2.UseVisualStyleBackColor = True
        Me.rb食事2.Tag = "生活状態_食事_介助,varchar,10,一部介助"
        '
        'rb食事3
        '
        Me.rb食事3.Location = New System.Drawing.Point(346, 2)
        Me.rb食事3.Name = "rb食事3"
        Me.rb食事3.Size = New System.Drawing.Size(110, 22)
        Me.rb食事3.Text = "全介助"
        Me.rb食事3.UseVisualStyleBackColor = True
        Me.rb食事3.Tag = "生活状態_食事_介助,varchar,10,全介助"
        '
        'rb意思疎通1
        '
        Me.rb意思疎通1.Location = New System.Drawing.Point(118, 2)
        Me.rb意思疎通1.Name = "rb意思疎通1"
        Me.rb意思疎通1.Size = New System.Drawing.Size(110, 22)
        Me.rb意思疎通1.Text = "自立"
        Me.rb意思疎通1.UseVisualStyleBackColor = True
        Me.rb意思疎通1.Tag = "生活状態_意思疎通_介助,varchar,10,自立"
        '
        'rb意思疎通2
        '
        Me.rb意思疎通2.Location = New System.Drawing.Point(232, 2)
        Me.rb意思疎通2.Name = "rb意思疎通2"
        Me.rb意思疎通2.Size = New System.Drawing.Size(110, 22)
        Me.rb意思疎通2.Text = "一部介助"
        Me.rb意思疎通2.UseVisualStyleBackColor = True
        Me.rb意思疎通2.Tag = "生活状態_意思疎通_介助,varchar,10,一部介助"
        '
        'rb意思疎通3
        '
        Me.rb意思疎通3.Location = New System.Drawing.Point(346, 2)
        Me.rb意思疎通3.Name = "rb意思疎通3"
        Me.rb意思疎通3.Size = New System.Drawing.Size(110, 22)
        Me.rb意思疎通3.Text = "全介助"
        Me.rb意思疎通3.UseVisualStyleBackColor = True
        Me.rb意思疎通3.Tag = "生活状態_意思疎通_介助,varchar,10,全介助"
        '
        'rbその他1
        '
        Me.rbその他1.Location = New System.Drawing.Point(118, 2)
        Me.rbその他1.Name = "rbその他1"
        Me.rbその他1.Size = New System.Drawing.Size(110, 22)
        Me.rbその他1.Text = "自立"
        Me.rbその他1.UseVisualStyleBackColor = True
        Me.rbその他1.Tag = "生活状態_その他_介助,varchar,10,自立"
        '
        'rbその他2
        '
        Me.rbその他2.Location = New System.Drawing.Point(232, 2)
        Me.rbその他2.Name = "rbその他2"
        Me.rbその他2.Size = New System.Drawing.Size(110, 22)
        Me.rbその他2.Text = "一部介助"
        Me.rbその他2.UseVisualStyleBackColor = True
        Me.rbその他2.Tag = "生活状態_その他_介助,varchar,10,一部介助"
        '
        'rbその他3
        '
        Me.rbその他3.Location = New System.Drawing.Point(346, 2)
        Me.rbその他3.Name = "rbその他3"
        Me.rbその他3.Size = New System.Drawing.Size(110, 22)
        Me.rbその他3.Text = "全介助"
        Me.rbその他3.UseVisualStyleBackColor = True
        Me.rbその他3.Tag = "生活状態_その他_介助,varchar,10,全介助"
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(12, 1894)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(380, 50)
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(400, 1894)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(380, 50)
        '
        'btn新規
        '
        Me.btn新規.Location = New System.Drawing.Point(420, 18)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Size = New System.Drawing.Size(59, 22)
        Me.btn新規.Tag = "新規"
        Me.btn新規.Text = "新規"
        Me.btn新規.UseVisualStyleBackColor = True
        '
        'grp計画作成日
        '
        Me.grp計画作成日.Controls.Add(Me.cmb計画作成日)
        Me.grp計画作成日.Controls.Add(Me.lbl選択リスト)
        Me.grp計画作成日.Controls.Add(Me.btn新規)
        Me.grp計画作成日.Location = New System.Drawing.Point(12, 1800)
        Me.grp計画作成日.Name = "grp計画作成日"
        Me.grp計画作成日.Size = New System.Drawing.Size(960, 58)
        Me.grp計画作成日.Text = "計画作成日"
        '
        'lbl選択リスト
        '
        Me.lbl選択リスト.Location = New System.Drawing.Point(238, 20)
        Me.lbl選択リスト.Name = "lbl選択リスト"
        Me.lbl選択リスト.Size = New System.Drawing.Size(160, 20)
        Me.lbl選択リスト.Text = "選択リスト"
        '
        'Date作成日
        '
        Me.Date作成日.Location = New System.Drawing.Point(12, 1864)
        Me.Date作成日.Name = "Date作成日"
        Me.Date作成日.Size = New System.Drawing.Size(150, 24)
        Me.Date作成日.Tag = "作成日,datetime"
        '
        'cmb作成者
        '
        Me.cmb作成者.Location = New System.Drawing.Point(170, 1864)
        Me.cmb作成者.Name = "cmb作成者"
        Me.cmb作成者.Size = New System.Drawing.Size(220, 24)
        Me.cmb作成者.Tag = "作成者,varchar,50"
        '
        'txt歩行_必要性
        '
        Me.txt歩行_必要性.Location = New System.Drawing.Point(6, 14)
        Me.txt歩行_必要性.Name = "txt歩行_必要性"
        Me.txt歩行_必要性.Size = New System.Drawing.Size(260, 24)
        Me.txt歩行_必要性.Tag = "生活状態_歩行_必要性,varchar"
        '
        'txt食事_必要性
        '
        Me.txt食事_必要性.Location = New System.Drawing.Point(6, 14)
        Me.txt食事_必要性.Name = "txt食事_必要性"
        Me.txt食事_必要性.Size = New System.Drawing.Size(260, 24)
        Me.txt食事_必要性.Tag = "生活状態_食事_必要性,varchar"
        '
        'txt排泄_必要性
        '
        Me.txt排泄_必要性.Location = New System.Drawing.Point(6, 14)
        Me.txt排泄_必要性.Name = "txt排泄_必要性"
        Me.txt排泄_必要性.Size = New System.Drawing.Size(260, 24)
        Me.txt排泄_必要性.Tag = "生活状態_排泄_必要性,varchar"
        '
        'txt入浴_必要性
        '
        Me.txt入浴_必要性.Location = New System.Drawing.Point(6, 14)
        Me.txt入浴_必要性.Name = "txt入浴_必要性"
        Me.txt入浴_必要性.Size = New System.Drawing.Size(260, 24)
        Me.txt入浴_必要性.Tag = "生活状態_入浴_必要性,varchar"
        '
        'txt整容_必要性
        '
        Me.txt整容_必要性.Location = New System.Drawing.Point(6, 14)
        Me.txt整容_必要性.Name = "txt整容_必要性"
        Me.txt整容_必要性.Size = New System.Drawing.Size(260, 24)
        Me.txt整容_必要性.Tag = "生活状態_整容_必要性,varchar"
        '
        'txt意思疎通_必要性
        '
        Me.txt意思疎通_必要性.Location = New System.Drawing.Point(6, 14)
        Me.txt意思疎通_必要性.Name = "txt意思疎通_必要性"
        Me.txt意思疎通_必要性.Size = New System.Drawing.Size(260, 24)
        Me.txt意思疎通_必要性.Tag = "生活状態_意思疎通_必要性,varchar"
        '
        'txtその他_必要性
        '
        Me.txtその他_必要性.Location = New System.Drawing.Point(6, 14)
        Me.txtその他_必要性.Name = "txtその他_必要性"
        Me.txtその他_必要性.Size = New System.Drawing.Size(260, 24)
        Me.txtその他_必要性.Tag = "生活状態_その他_必要性,varchar"
        '
        'pnlRadio_歩行
        '
        Me.pnlRadio_歩行.Controls.Add(Me.rb援助_無_歩行)
        Me.pnlRadio_歩行.Controls.Add(Me.rb歩行1)
        Me.pnlRadio_歩行.Controls.Add(Me.rb歩行2)
        Me.pnlRadio_歩行.Controls.Add(Me.rb歩行3)
        Me.pnlRadio_歩行.Location = New System.Drawing.Point(4, 6)
        Me.pnlRadio_歩行.Name = "pnlRadio_歩行"
        Me.pnlRadio_歩行.Size = New System.Drawing.Size(460, 26)
        '
        'pnlRadio_排泄
        '
        Me.pnlRadio_排泄.Controls.Add(Me.rb援助_無_排泄)
        Me.pnlRadio_排泄.Controls.Add(Me.rb排泄1)
        Me.pnlRadio_排泄.Controls.Add(Me.rb排泄2)
        Me.pnlRadio_排泄.Controls.Add(Me.rb排泄3)
        Me.pnlRadio_排泄.Location = New System.Drawing.Point(4, 6)
        Me.pnlRadio_排泄.Name = "pnlRadio_排泄"
        Me.pnlRadio_排泄.Size = New System.Drawing.Size(460, 26)
        '
        'pnlRadio_入浴
        '
        Me.pnlRadio_入浴.Controls.Add(Me.rb援助_無_入浴)
        Me.pnlRadio_入浴.Controls.Add(Me.rb入浴1)
        Me.pnlRadio_入浴.Controls.Add(Me.rb入浴2)
        Me.pnlRadio_入浴.Controls.Add(Me.rb入浴3)
        Me.pnlRadio_入浴.Location = New System.Drawing.Point(4, 6)
        Me.pnlRadio_入浴.Name = "pnlRadio_入浴"
        Me.pnlRadio_入浴.Size = New System.Drawing.Size(460, 26)
        '
        'pnlRadio_整容
        '
        Me.pnlRadio_整容.Controls.Add(Me.rb援助_無_整容)
        Me.pnlRadio_整容.Controls.Add(Me.rb整容1)
        Me.pnlRadio_整容.Controls.Add(Me.rb整容2)
        Me.pnlRadio_整容.Controls.Add(Me.rb整容3)
        Me.pnlRadio_整容.Location = New System.Drawing.Point(4, 6)
        Me.pnlRadio_整容.Name = "pnlRadio_整容"
        Me.pnlRadio_整容.Size = New System.Drawing.Size(460, 26)
        '
        'pnlRadio_食事
        '
        Me.pnlRadio_食事.Controls.Add(Me.rb援助_無_食事)
        Me.pnlRadio_食事.Controls.Add(Me.rb食事1)
        Me.pnlRadio_食事.Controls.Add(Me.rb食事2)
        Me.pnlRadio_食事.Controls.Add(Me.rb食事3)
        Me.pnlRadio_食事.Location = New System.Drawing.Point(4, 6)
        Me.pnlRadio_食事.Name = "pnlRadio_食事"
        Me.pnlRadio_食事.Size = New System.Drawing.Size(460, 26)
        '
        'pnlRadio_意思疎通
        '
        Me.pnlRadio_意思疎通.Controls.Add(Me.rb援助_無_意思疎通)
        Me.pnlRadio_意思疎通.Controls.Add(Me.rb意思疎通1)
        Me.pnlRadio_意思疎通.Controls.Add(Me.rb意思疎通2)
        Me.pnlRadio_意思疎通.Controls.Add(Me.rb意思疎通3)
        Me.pnlRadio_意思疎通.Location = New System.Drawing.Point(4, 6)
        Me.pnlRadio_意思疎通.Name = "pnlRadio_意思疎通"
        Me.pnlRadio_意思疎通.Size = New System.Drawing.Size(460, 26)
        '
        'pnlRadio_その他
        '
        Me.pnlRadio_その他.Controls.Add(Me.rb援助_無_その他)
        Me.pnlRadio_その他.Controls.Add(Me.rbその他1)
        Me.pnlRadio_その他.Controls.Add(Me.rbその他2)
        Me.pnlRadio_その他.Controls.Add(Me.rbその他3)
        Me.pnlRadio_その他.Location = New System.Drawing.Point(4, 6)
        Me.pnlRadio_その他.Name = "pnlRadio_その他"
        Me.pnlRadio_その他.Size = New System.Drawing.Size(460, 26)
        '
        'f提供サービス計画書_利用者状況記録
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.My提供_計画書PageButton1)
        Me.Controls.Add(Me.btnヘルパーアサイン)
        Me.Controls.Add(Me.gb1)
        Me.Controls.Add(Me.gb2)
        Me.Controls.Add(Me.gb3)
        Me.Controls.Add(Me.gb4)
        Me.Controls.Add(Me.gb5)
        Me.Controls.Add(Me.gb6)
        Me.Controls.Add(Me.gb7)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grp計画作成日)
        Me.Controls.Add(Me.Date作成日)
        Me.Controls.Add(Me.cmb作成者)
        Me.Name = "f提供サービス計画書_利用者状況記録"
        Me.Text = "利用者状況記録"
        Me.pnlRadio_その他.ResumeLayout(False)
        Me.pnlRadio_意思疎通.ResumeLayout(False)
        Me.pnlRadio_食事.ResumeLayout(False)
        Me.pnlRadio_整容.ResumeLayout(False)
        Me.pnlRadio_入浴.ResumeLayout(False)
        Me.pnlRadio_排泄.ResumeLayout(False)
        Me.pnlRadio_歩行.ResumeLayout(False)
        Me.grp計画作成日.ResumeLayout(False)
        Me.gb7.ResumeLayout(False)
        Me.gb6_2.ResumeLayout(False)
        Me.gb6_1.ResumeLayout(False)
        Me.gb6.ResumeLayout(False)
        Me.gb5.ResumeLayout(False)
        Me.gb4_7.ResumeLayout(False)
        Me.gb4_6.ResumeLayout(False)
        Me.gb4_5.ResumeLayout(False)
        Me.gb4_4.ResumeLayout(False)
        Me.gb4_3.ResumeLayout(False)
        Me.gb4_2.ResumeLayout(False)
        Me.gb4_1.ResumeLayout(False)
        Me.gb4.ResumeLayout(False)
        Me.gb3.ResumeLayout(False)
        Me.gb2.ResumeLayout(False)
        Me.gb1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cmb計画作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents My提供_計画書PageButton1 As FirstCareV5.My提供_計画書PageButton
    Friend WithEvents btnヘルパーアサイン As System.Windows.Forms.Button
    Friend WithEvents tb1 As FirstCareV5.TransTextbox
    Friend WithEvents tb2 As FirstCareV5.TransTextbox
    Friend WithEvents tb3 As FirstCareV5.TransTextbox
    Friend WithEvents tb5 As FirstCareV5.TransTextbox
    Friend WithEvents tb6_1 As FirstCareV5.TransTextbox
    Friend WithEvents tb6_2 As FirstCareV5.TransTextbox
    Friend WithEvents tb7 As FirstCareV5.TransTextbox
    Friend WithEvents tb4_1 As FirstCareV5.TransTextbox
    Friend WithEvents tb4_2 As FirstCareV5.TransTextbox
    Friend WithEvents tb4_3 As FirstCareV5.TransTextbox
    Friend WithEvents tb4_4 As FirstCareV5.TransTextbox
    Friend WithEvents tb4_5 As FirstCareV5.TransTextbox
    Friend WithEvents tb4_6 As FirstCareV5.TransTextbox
    Friend WithEvents tb4_7 As FirstCareV5.TransTextbox
    Friend WithEvents rb援助_無_歩行 As System.Windows.Forms.RadioButton
    Friend WithEvents rb援助_無_排泄 As System.Windows.Forms.RadioButton
    Friend WithEvents rb援助_無_入浴 As System.Windows.Forms.RadioButton
    Friend WithEvents rb援助_無_整容 As System.Windows.Forms.RadioButton
    Friend WithEvents rb援助_無_食事 As System.Windows.Forms.RadioButton
    Friend WithEvents rb援助_無_意思疎通 As System.Windows.Forms.RadioButton
    Friend WithEvents rb援助_無_その他 As System.Windows.Forms.RadioButton
    Friend WithEvents gb1 As System.Windows.Forms.GroupBox
    Friend WithEvents gb2 As System.Windows.Forms.GroupBox
    Friend WithEvents gb3 As System.Windows.Forms.GroupBox
    Friend WithEvents gb4 As System.Windows.Forms.GroupBox
    Friend WithEvents gb4_1 As System.Windows.Forms.GroupBox
    Friend WithEvents gb4_2 As System.Windows.Forms.GroupBox
    Friend WithEvents gb4_3 As System.Windows.Forms.GroupBox
    Friend WithEvents gb4_4 As System.Windows.Forms.GroupBox
    Friend WithEvents gb4_5 As System.Windows.Forms.GroupBox
    Friend WithEvents gb4_6 As System.Windows.Forms.GroupBox
    Friend WithEvents gb4_7 As System.Windows.Forms.GroupBox
    Friend WithEvents gb5 As System.Windows.Forms.GroupBox
    Friend WithEvents gb6 As System.Windows.Forms.GroupBox
    Friend WithEvents gb6_1 As System.Windows.Forms.GroupBox
    Friend WithEvents gb6_2 As System.Windows.Forms.GroupBox
    Friend WithEvents gb7 As System.Windows.Forms.GroupBox
    Friend WithEvents rb歩行1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb歩行2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb歩行3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb排泄1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb排泄2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb排泄3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb入浴1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb入浴2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb入浴3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb整容1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb整容2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb整容3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb食事1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb食事2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb食事3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb意思疎通1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb意思疎通2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb意思疎通3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbその他1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbその他2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbその他3 As System.Windows.Forms.RadioButton
    Friend WithEvents grp計画作成日 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl選択リスト As System.Windows.Forms.Label
    Friend WithEvents Date作成日 As FirstCareV5.MyDate
    Friend WithEvents cmb作成者 As System.Windows.Forms.ComboBox
    Friend WithEvents txt歩行_必要性 As System.Windows.Forms.TextBox
    Friend WithEvents txt食事_必要性 As System.Windows.Forms.TextBox
    Friend WithEvents txt排泄_必要性 As System.Windows.Forms.TextBox
    Friend WithEvents txt入浴_必要性 As System.Windows.Forms.TextBox
    Friend WithEvents txt整容_必要性 As System.Windows.Forms.TextBox
    Friend WithEvents txt意思疎通_必要性 As System.Windows.Forms.TextBox
    Friend WithEvents txtその他_必要性 As System.Windows.Forms.TextBox
    Friend WithEvents pnlRadio_歩行 As System.Windows.Forms.Panel
    Friend WithEvents pnlRadio_排泄 As System.Windows.Forms.Panel
    Friend WithEvents pnlRadio_入浴 As System.Windows.Forms.Panel
    Friend WithEvents pnlRadio_整容 As System.Windows.Forms.Panel
    Friend WithEvents pnlRadio_食事 As System.Windows.Forms.Panel
    Friend WithEvents pnlRadio_意思疎通 As System.Windows.Forms.Panel
    Friend WithEvents pnlRadio_その他 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
    Friend WithEvents btn新規 As System.Windows.Forms.Button
End Class
