' The creating part of f登録_職員画面, whose first-commit parts (f登録_職員画面.2/.3/.4.Designer.vb) only declare fields: its plainest form. Every declared control is made here; the controls c登録_職員画面 binds (the M_登録情報_職員 fields of cデータ_登録_職員, by Tag) are declared and placed here too. The declared controls with no known place are laid out in a plain grid on the tab pages after the first two.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f登録_職員画面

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
        Me.txt住所１_本人 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.MyNumeric1 = New FirstCareV5.MyNumeric()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.CheckBox33 = New System.Windows.Forms.CheckBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox35 = New System.Windows.Forms.CheckBox()
        Me.CheckBox38 = New System.Windows.Forms.CheckBox()
        Me.CheckBox40 = New System.Windows.Forms.CheckBox()
        Me.CheckBox39 = New System.Windows.Forms.CheckBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.CheckBox49 = New System.Windows.Forms.CheckBox()
        Me.chk訪問介護_資格_実務者研修修了者 = New System.Windows.Forms.CheckBox()
        Me.CheckBox52 = New System.Windows.Forms.CheckBox()
        Me.chk訪問介護_資格_介護職員初任者研修修了者 = New System.Windows.Forms.CheckBox()
        Me.CheckBox70 = New System.Windows.Forms.CheckBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.CheckBox41 = New System.Windows.Forms.CheckBox()
        Me.MyHistoryCombo2 = New CustomControls.MyHistoryCombo()
        Me.CheckBox42 = New System.Windows.Forms.CheckBox()
        Me.CheckBox43 = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CheckBox44 = New System.Windows.Forms.CheckBox()
        Me.CheckBox45 = New System.Windows.Forms.CheckBox()
        Me.CheckBox46 = New System.Windows.Forms.CheckBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.lblサービス14 = New System.Windows.Forms.Label()
        Me.lblサービス17 = New System.Windows.Forms.Label()
        Me.lblサービス13 = New System.Windows.Forms.Label()
        Me.lblサービス16 = New System.Windows.Forms.Label()
        Me.lblサービス12 = New System.Windows.Forms.Label()
        Me.lblサービス15 = New System.Windows.Forms.Label()
        Me.lblサービス11 = New System.Windows.Forms.Label()
        Me.lblサービス43 = New System.Windows.Forms.Label()
        Me.MyHistoryCombo3 = New CustomControls.MyHistoryCombo()
        Me.MyHistoryCombo4 = New CustomControls.MyHistoryCombo()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.RadioButton17 = New System.Windows.Forms.RadioButton()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.MyHistoryCombo5 = New CustomControls.MyHistoryCombo()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.MyHistoryCombo6 = New CustomControls.MyHistoryCombo()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.CheckBox47 = New System.Windows.Forms.CheckBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.RadioButton18 = New System.Windows.Forms.RadioButton()
        Me.CheckBox119 = New System.Windows.Forms.CheckBox()
        Me.CheckBox120 = New System.Windows.Forms.CheckBox()
        Me.CheckBox116 = New System.Windows.Forms.CheckBox()
        Me.CheckBox115 = New System.Windows.Forms.CheckBox()
        Me.CheckBox54 = New System.Windows.Forms.CheckBox()
        Me.CheckBox57 = New System.Windows.Forms.CheckBox()
        Me.CheckBox58 = New System.Windows.Forms.CheckBox()
        Me.CheckBox59 = New System.Windows.Forms.CheckBox()
        Me.CheckBox62 = New System.Windows.Forms.CheckBox()
        Me.CheckBox61 = New System.Windows.Forms.CheckBox()
        Me.CheckBox60 = New System.Windows.Forms.CheckBox()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.CheckBox63 = New System.Windows.Forms.CheckBox()
        Me.CheckBox65 = New System.Windows.Forms.CheckBox()
        Me.CheckBox66 = New System.Windows.Forms.CheckBox()
        Me.CheckBox71 = New System.Windows.Forms.CheckBox()
        Me.CheckBox72 = New System.Windows.Forms.CheckBox()
        Me.CheckBox73 = New System.Windows.Forms.CheckBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.CheckBox75 = New System.Windows.Forms.CheckBox()
        Me.CheckBox76 = New System.Windows.Forms.CheckBox()
        Me.CheckBox77 = New System.Windows.Forms.CheckBox()
        Me.CheckBox80 = New System.Windows.Forms.CheckBox()
        Me.CheckBox91 = New System.Windows.Forms.CheckBox()
        Me.CheckBox92 = New System.Windows.Forms.CheckBox()
        Me.CheckBox99 = New System.Windows.Forms.CheckBox()
        Me.CheckBox96 = New System.Windows.Forms.CheckBox()
        Me.CheckBox97 = New System.Windows.Forms.CheckBox()
        Me.CheckBox98 = New System.Windows.Forms.CheckBox()
        Me.CheckBox95 = New System.Windows.Forms.CheckBox()
        Me.CheckBox100 = New System.Windows.Forms.CheckBox()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me.RadioButton43 = New System.Windows.Forms.RadioButton()
        Me.RadioButton44 = New System.Windows.Forms.RadioButton()
        Me.RadioButton45 = New System.Windows.Forms.RadioButton()
        Me.RadioButton46 = New System.Windows.Forms.RadioButton()
        Me.RadioButton47 = New System.Windows.Forms.RadioButton()
        Me.GroupBox36 = New System.Windows.Forms.GroupBox()
        Me.RadioButton48 = New System.Windows.Forms.RadioButton()
        Me.RadioButton49 = New System.Windows.Forms.RadioButton()
        Me.RadioButton50 = New System.Windows.Forms.RadioButton()
        Me.RadioButton51 = New System.Windows.Forms.RadioButton()
        Me.RadioButton52 = New System.Windows.Forms.RadioButton()
        Me.GroupBox37 = New System.Windows.Forms.GroupBox()
        Me.RadioButton53 = New System.Windows.Forms.RadioButton()
        Me.RadioButton54 = New System.Windows.Forms.RadioButton()
        Me.RadioButton55 = New System.Windows.Forms.RadioButton()
        Me.RadioButton56 = New System.Windows.Forms.RadioButton()
        Me.RadioButton57 = New System.Windows.Forms.RadioButton()
        Me.MyImage1 = New FirstCareV5.MyImage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt写真Key名 = New System.Windows.Forms.TextBox()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton58 = New System.Windows.Forms.RadioButton()
        Me.RadioButton59 = New System.Windows.Forms.RadioButton()
        Me.RadioButton60 = New System.Windows.Forms.RadioButton()
        Me.RadioButton61 = New System.Windows.Forms.RadioButton()
        Me.RadioButton62 = New System.Windows.Forms.RadioButton()
        Me.lblサービス73 = New System.Windows.Forms.Label()
        Me.lblサービス71 = New System.Windows.Forms.Label()
        Me.lblサービス72 = New System.Windows.Forms.Label()
        Me.lblサービス31 = New System.Windows.Forms.Label()
        Me.CMy郵便番号1 = New FirstCareV5.cMy郵便番号()
        Me.chk委託先_介護支援専門員 = New System.Windows.Forms.CheckBox()
        Me.lblサービス76 = New System.Windows.Forms.Label()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.GroupBox38 = New System.Windows.Forms.GroupBox()
        Me.RadioButton63 = New System.Windows.Forms.RadioButton()
        Me.RadioButton64 = New System.Windows.Forms.RadioButton()
        Me.RadioButton65 = New System.Windows.Forms.RadioButton()
        Me.RadioButton66 = New System.Windows.Forms.RadioButton()
        Me.RadioButton67 = New System.Windows.Forms.RadioButton()
        Me.lblサービス77 = New System.Windows.Forms.Label()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.GroupBox39 = New System.Windows.Forms.GroupBox()
        Me.RadioButton68 = New System.Windows.Forms.RadioButton()
        Me.RadioButton69 = New System.Windows.Forms.RadioButton()
        Me.RadioButton70 = New System.Windows.Forms.RadioButton()
        Me.RadioButton71 = New System.Windows.Forms.RadioButton()
        Me.RadioButton72 = New System.Windows.Forms.RadioButton()
        Me.lblサービス78 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lbl姓_かな = New System.Windows.Forms.Label()
        Me.lbl名_かな = New System.Windows.Forms.Label()
        Me.lbl姓 = New System.Windows.Forms.Label()
        Me.lbl名 = New System.Windows.Forms.Label()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.lbl職員コード = New System.Windows.Forms.Label()
        Me.txt職員コード = New System.Windows.Forms.TextBox()
        Me.lbl職員名称 = New System.Windows.Forms.Label()
        Me.txt職員名称_姓 = New System.Windows.Forms.TextBox()
        Me.txt職員名称_名 = New System.Windows.Forms.TextBox()
        Me.lbl職員名称F = New System.Windows.Forms.Label()
        Me.txt職員名称_姓F = New System.Windows.Forms.TextBox()
        Me.txt職員名称_名F = New System.Windows.Forms.TextBox()
        Me.chk有効フラグ = New System.Windows.Forms.CheckBox()
        Me.chk種類43_サービス計画 = New System.Windows.Forms.CheckBox()
        Me.lbl職員区分43 = New System.Windows.Forms.Label()
        Me.cmb職員区分43 = New System.Windows.Forms.ComboBox()
        Me.chk担当業務43_介護支援専門員 = New System.Windows.Forms.CheckBox()
        Me.chk資格_介護支援専門員 = New System.Windows.Forms.CheckBox()
        Me.lbl介護支援専門員番号 = New System.Windows.Forms.Label()
        Me.txt介護支援専門員番号 = New System.Windows.Forms.TextBox()
        Me.lbl常勤換算時間 = New System.Windows.Forms.Label()
        Me.txt常勤換算時間 = New System.Windows.Forms.TextBox()
        Me.chk担当業務_訪福祉用具専門相談員 = New System.Windows.Forms.CheckBox()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl姓_かな
        '
        Me.lbl姓_かな.Name = "lbl姓_かな"
        Me.lbl姓_かな.Location = New System.Drawing.Point(20, 42)
        Me.lbl姓_かな.Size = New System.Drawing.Size(120, 14)
        Me.lbl姓_かな.TabIndex = 1
        Me.lbl姓_かな.Text = ""
        Me.Controls.Add(Me.lbl姓_かな)
        '
        'lbl名_かな
        '
        Me.lbl名_かな.Name = "lbl名_かな"
        Me.lbl名_かな.Location = New System.Drawing.Point(150, 42)
        Me.lbl名_かな.Size = New System.Drawing.Size(120, 14)
        Me.lbl名_かな.TabIndex = 2
        Me.lbl名_かな.Text = ""
        Me.Controls.Add(Me.lbl名_かな)
        '
        'lbl姓
        '
        Me.lbl姓.Name = "lbl姓"
        Me.lbl姓.Location = New System.Drawing.Point(20, 58)
        Me.lbl姓.Size = New System.Drawing.Size(120, 20)
        Me.lbl姓.TabIndex = 3
        Me.lbl姓.Text = ""
        Me.Controls.Add(Me.lbl姓)
        '
        'lbl名
        '
        Me.lbl名.Name = "lbl名"
        Me.lbl名.Location = New System.Drawing.Point(150, 58)
        Me.lbl名.Size = New System.Drawing.Size(120, 20)
        Me.lbl名.TabIndex = 4
        Me.lbl名.Text = ""
        Me.Controls.Add(Me.lbl名)
        '
        'btn新規
        '
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Location = New System.Drawing.Point(640, 45)
        Me.btn新規.Size = New System.Drawing.Size(74, 22)
        Me.btn新規.TabIndex = 5
        Me.btn新規.Text = "新規"
        Me.btn新規.Tag = "新規"
        Me.Controls.Add(Me.btn新規)
        '
        'btn保存
        '
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Location = New System.Drawing.Point(720, 45)
        Me.btn保存.Size = New System.Drawing.Size(74, 22)
        Me.btn保存.TabIndex = 6
        Me.btn保存.Text = "保存"
        Me.btn保存.Tag = "保存"
        Me.Controls.Add(Me.btn保存)
        '
        'btn削除
        '
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Location = New System.Drawing.Point(800, 45)
        Me.btn削除.Size = New System.Drawing.Size(74, 22)
        Me.btn削除.TabIndex = 7
        Me.btn削除.Text = "削除"
        Me.btn削除.Tag = "削除"
        Me.Controls.Add(Me.btn削除)
        '
        'TabControl1
        '
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Location = New System.Drawing.Point(12, 80)
        Me.TabControl1.Size = New System.Drawing.Size(990, 620)
        Me.TabControl1.TabIndex = 0
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "基本情報"
        Me.TabPage1.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "居宅介護支援"
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "その他3"
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = "その他4"
        Me.TabPage4.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Text = "その他5"
        Me.TabPage5.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Text = "その他6"
        Me.TabPage6.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Text = "その他7"
        Me.TabPage7.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Text = "その他8"
        Me.TabPage8.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Text = "その他9"
        Me.TabPage9.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Text = "その他10"
        Me.TabPage10.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Text = "その他11"
        Me.TabPage11.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Text = "その他12"
        Me.TabPage12.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Text = "その他13"
        Me.TabPage13.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage13)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Text = "その他14"
        Me.TabPage14.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage14)
        Me.Controls.Add(Me.TabControl1)
        '
        'lbl職員コード
        '
        Me.lbl職員コード.Name = "lbl職員コード"
        Me.lbl職員コード.Location = New System.Drawing.Point(20, 20)
        Me.lbl職員コード.Size = New System.Drawing.Size(100, 20)
        Me.lbl職員コード.TabIndex = 8
        Me.lbl職員コード.Text = "職員コード"
        Me.TabPage1.Controls.Add(Me.lbl職員コード)
        '
        'txt職員コード
        '
        Me.txt職員コード.Name = "txt職員コード"
        Me.txt職員コード.Location = New System.Drawing.Point(130, 18)
        Me.txt職員コード.Size = New System.Drawing.Size(120, 19)
        Me.txt職員コード.TabIndex = 9
        Me.txt職員コード.Tag = "職員コード,varchar,20"
        Me.TabPage1.Controls.Add(Me.txt職員コード)
        '
        'chk有効フラグ
        '
        Me.chk有効フラグ.Name = "chk有効フラグ"
        Me.chk有効フラグ.Location = New System.Drawing.Point(280, 18)
        Me.chk有効フラグ.Size = New System.Drawing.Size(120, 20)
        Me.chk有効フラグ.TabIndex = 10
        Me.chk有効フラグ.Text = "有効"
        Me.chk有効フラグ.Tag = "有効フラグ,varchar,1"
        Me.TabPage1.Controls.Add(Me.chk有効フラグ)
        '
        'lbl職員名称F
        '
        Me.lbl職員名称F.Name = "lbl職員名称F"
        Me.lbl職員名称F.Location = New System.Drawing.Point(20, 50)
        Me.lbl職員名称F.Size = New System.Drawing.Size(100, 20)
        Me.lbl職員名称F.TabIndex = 11
        Me.lbl職員名称F.Text = "ふりがな"
        Me.TabPage1.Controls.Add(Me.lbl職員名称F)
        '
        'txt職員名称_姓F
        '
        Me.txt職員名称_姓F.Name = "txt職員名称_姓F"
        Me.txt職員名称_姓F.Location = New System.Drawing.Point(130, 48)
        Me.txt職員名称_姓F.Size = New System.Drawing.Size(120, 19)
        Me.txt職員名称_姓F.TabIndex = 12
        Me.txt職員名称_姓F.Tag = "職員名称_姓F,varchar,50"
        Me.TabPage1.Controls.Add(Me.txt職員名称_姓F)
        '
        'txt職員名称_名F
        '
        Me.txt職員名称_名F.Name = "txt職員名称_名F"
        Me.txt職員名称_名F.Location = New System.Drawing.Point(260, 48)
        Me.txt職員名称_名F.Size = New System.Drawing.Size(120, 19)
        Me.txt職員名称_名F.TabIndex = 13
        Me.txt職員名称_名F.Tag = "職員名称_名F,varchar,50"
        Me.TabPage1.Controls.Add(Me.txt職員名称_名F)
        '
        'lbl職員名称
        '
        Me.lbl職員名称.Name = "lbl職員名称"
        Me.lbl職員名称.Location = New System.Drawing.Point(20, 76)
        Me.lbl職員名称.Size = New System.Drawing.Size(100, 20)
        Me.lbl職員名称.TabIndex = 14
        Me.lbl職員名称.Text = "氏名"
        Me.TabPage1.Controls.Add(Me.lbl職員名称)
        '
        'txt職員名称_姓
        '
        Me.txt職員名称_姓.Name = "txt職員名称_姓"
        Me.txt職員名称_姓.Location = New System.Drawing.Point(130, 74)
        Me.txt職員名称_姓.Size = New System.Drawing.Size(120, 19)
        Me.txt職員名称_姓.TabIndex = 15
        Me.txt職員名称_姓.Tag = "職員名称_姓,varchar,50"
        Me.TabPage1.Controls.Add(Me.txt職員名称_姓)
        '
        'txt職員名称_名
        '
        Me.txt職員名称_名.Name = "txt職員名称_名"
        Me.txt職員名称_名.Location = New System.Drawing.Point(260, 74)
        Me.txt職員名称_名.Size = New System.Drawing.Size(120, 19)
        Me.txt職員名称_名.TabIndex = 16
        Me.txt職員名称_名.Tag = "職員名称_名,varchar,50"
        Me.TabPage1.Controls.Add(Me.txt職員名称_名)
        '
        'lblサービス43
        '
        Me.lblサービス43.Name = "lblサービス43"
        Me.lblサービス43.Location = New System.Drawing.Point(20, 120)
        Me.lblサービス43.Size = New System.Drawing.Size(145, 18)
        Me.lblサービス43.TabIndex = 17
        Me.lblサービス43.Text = "居宅介護支援"
        Me.TabPage1.Controls.Add(Me.lblサービス43)
        '
        'lblサービス11
        '
        Me.lblサービス11.Name = "lblサービス11"
        Me.lblサービス11.Location = New System.Drawing.Point(170, 120)
        Me.lblサービス11.Size = New System.Drawing.Size(145, 18)
        Me.lblサービス11.TabIndex = 18
        Me.lblサービス11.Text = "訪問介護"
        Me.TabPage1.Controls.Add(Me.lblサービス11)
        '
        'lblサービス12
        '
        Me.lblサービス12.Name = "lblサービス12"
        Me.lblサービス12.Location = New System.Drawing.Point(320, 120)
        Me.lblサービス12.Size = New System.Drawing.Size(145, 18)
        Me.lblサービス12.TabIndex = 19
        Me.lblサービス12.Text = "訪問入浴"
        Me.TabPage1.Controls.Add(Me.lblサービス12)
        '
        'lblサービス13
        '
        Me.lblサービス13.Name = "lblサービス13"
        Me.lblサービス13.Location = New System.Drawing.Point(470, 120)
        Me.lblサービス13.Size = New System.Drawing.Size(145, 18)
        Me.lblサービス13.TabIndex = 20
        Me.lblサービス13.Text = "訪問看護"
        Me.TabPage1.Controls.Add(Me.lblサービス13)
        '
        'lblサービス14
        '
        Me.lblサービス14.Name = "lblサービス14"
        Me.lblサービス14.Location = New System.Drawing.Point(620, 120)
        Me.lblサービス14.Size = New System.Drawing.Size(145, 18)
        Me.lblサービス14.TabIndex = 21
        Me.lblサービス14.Text = "訪問リハ"
        Me.TabPage1.Controls.Add(Me.lblサービス14)
        '
        'lblサービス15
        '
        Me.lblサービス15.Name = "lblサービス15"
        Me.lblサービス15.Location = New System.Drawing.Point(20, 142)
        Me.lblサービス15.Size = New System.Drawing.Size(145, 18)
        Me.lblサービス15.TabIndex = 22
        Me.lblサービス15.Text = "通所介護"
        Me.TabPage1.Controls.Add(Me.lblサービス15)
        '
        'lblサービス78
        '
        Me.lblサービス78.Name = "lblサービス78"
        Me.lblサービス78.Location = New System.Drawing.Point(170, 142)
        Me.lblサービス78.Size = New System.Drawing.Size(145, 18)
        Me.lblサービス78.TabIndex = 23
        Me.lblサービス78.Text = "地域密着型通所"
        Me.TabPage1.Controls.Add(Me.lblサービス78)
        '
        'lblサービス16
        '
        Me.lblサービス16.Name = "lblサービス16"
        Me.lblサービス16.Location = New System.Drawing.Point(320, 142)
        Me.lblサービス16.Size = New System.Drawing.Size(145, 18)
        Me.lblサービス16.TabIndex = 24
        Me.lblサービス16.Text = "通所リハ"
        Me.TabPage1.Controls.Add(Me.lblサービス16)
        '
        'lblサービス17
        '
        Me.lblサービス17.Name = "lblサービス17"
        Me.lblサービス17.Location = New System.Drawing.Point(470, 142)
        Me.lblサービス17.Size = New System.Drawing.Size(145, 18)
        Me.lblサービス17.TabIndex = 25
        Me.lblサービス17.Text = "福祉用具貸与"
        Me.TabPage1.Controls.Add(Me.lblサービス17)
        '
        'lblサービス71
        '
        Me.lblサービス71.Name = "lblサービス71"
        Me.lblサービス71.Location = New System.Drawing.Point(620, 142)
        Me.lblサービス71.Size = New System.Drawing.Size(145, 18)
        Me.lblサービス71.TabIndex = 26
        Me.lblサービス71.Text = "夜間対応型訪問"
        Me.TabPage1.Controls.Add(Me.lblサービス71)
        '
        'lblサービス72
        '
        Me.lblサービス72.Name = "lblサービス72"
        Me.lblサービス72.Location = New System.Drawing.Point(20, 164)
        Me.lblサービス72.Size = New System.Drawing.Size(145, 18)
        Me.lblサービス72.TabIndex = 27
        Me.lblサービス72.Text = "認知症対応型通所"
        Me.TabPage1.Controls.Add(Me.lblサービス72)
        '
        'lblサービス73
        '
        Me.lblサービス73.Name = "lblサービス73"
        Me.lblサービス73.Location = New System.Drawing.Point(170, 164)
        Me.lblサービス73.Size = New System.Drawing.Size(145, 18)
        Me.lblサービス73.TabIndex = 28
        Me.lblサービス73.Text = "小規模多機能"
        Me.TabPage1.Controls.Add(Me.lblサービス73)
        '
        'lblサービス31
        '
        Me.lblサービス31.Name = "lblサービス31"
        Me.lblサービス31.Location = New System.Drawing.Point(320, 164)
        Me.lblサービス31.Size = New System.Drawing.Size(145, 18)
        Me.lblサービス31.TabIndex = 29
        Me.lblサービス31.Text = "居宅療養管理"
        Me.TabPage1.Controls.Add(Me.lblサービス31)
        '
        'lblサービス76
        '
        Me.lblサービス76.Name = "lblサービス76"
        Me.lblサービス76.Location = New System.Drawing.Point(470, 164)
        Me.lblサービス76.Size = New System.Drawing.Size(145, 18)
        Me.lblサービス76.TabIndex = 30
        Me.lblサービス76.Text = "定期巡回・随時対応"
        Me.TabPage1.Controls.Add(Me.lblサービス76)
        '
        'lblサービス77
        '
        Me.lblサービス77.Name = "lblサービス77"
        Me.lblサービス77.Location = New System.Drawing.Point(620, 164)
        Me.lblサービス77.Size = New System.Drawing.Size(145, 18)
        Me.lblサービス77.TabIndex = 31
        Me.lblサービス77.Text = "看護小規模多機能"
        Me.TabPage1.Controls.Add(Me.lblサービス77)
        '
        'chk種類43_サービス計画
        '
        Me.chk種類43_サービス計画.Name = "chk種類43_サービス計画"
        Me.chk種類43_サービス計画.Location = New System.Drawing.Point(20, 20)
        Me.chk種類43_サービス計画.Size = New System.Drawing.Size(200, 20)
        Me.chk種類43_サービス計画.TabIndex = 32
        Me.chk種類43_サービス計画.Text = "居宅介護支援を担当する"
        Me.chk種類43_サービス計画.Tag = "種類43_サービス計画,varchar,1"
        Me.TabPage2.Controls.Add(Me.chk種類43_サービス計画)
        '
        'lbl職員区分43
        '
        Me.lbl職員区分43.Name = "lbl職員区分43"
        Me.lbl職員区分43.Location = New System.Drawing.Point(20, 50)
        Me.lbl職員区分43.Size = New System.Drawing.Size(100, 20)
        Me.lbl職員区分43.TabIndex = 33
        Me.lbl職員区分43.Text = "職員区分"
        Me.TabPage2.Controls.Add(Me.lbl職員区分43)
        '
        'cmb職員区分43
        '
        Me.cmb職員区分43.Name = "cmb職員区分43"
        Me.cmb職員区分43.Location = New System.Drawing.Point(130, 48)
        Me.cmb職員区分43.Size = New System.Drawing.Size(160, 20)
        Me.cmb職員区分43.TabIndex = 34
        Me.cmb職員区分43.Tag = "職員区分43,varchar,20"
        Me.TabPage2.Controls.Add(Me.cmb職員区分43)
        '
        'chk担当業務43_介護支援専門員
        '
        Me.chk担当業務43_介護支援専門員.Name = "chk担当業務43_介護支援専門員"
        Me.chk担当業務43_介護支援専門員.Location = New System.Drawing.Point(20, 80)
        Me.chk担当業務43_介護支援専門員.Size = New System.Drawing.Size(200, 20)
        Me.chk担当業務43_介護支援専門員.TabIndex = 35
        Me.chk担当業務43_介護支援専門員.Text = "介護支援専門員"
        Me.chk担当業務43_介護支援専門員.Tag = "担当業務43_介護支援専門員,varchar,1"
        Me.TabPage2.Controls.Add(Me.chk担当業務43_介護支援専門員)
        '
        'chk資格_介護支援専門員
        '
        Me.chk資格_介護支援専門員.Name = "chk資格_介護支援専門員"
        Me.chk資格_介護支援専門員.Location = New System.Drawing.Point(230, 80)
        Me.chk資格_介護支援専門員.Size = New System.Drawing.Size(200, 20)
        Me.chk資格_介護支援専門員.TabIndex = 36
        Me.chk資格_介護支援専門員.Text = "資格：介護支援専門員"
        Me.chk資格_介護支援専門員.Tag = "資格_介護支援専門員,varchar,1"
        Me.TabPage2.Controls.Add(Me.chk資格_介護支援専門員)
        '
        'lbl介護支援専門員番号
        '
        Me.lbl介護支援専門員番号.Name = "lbl介護支援専門員番号"
        Me.lbl介護支援専門員番号.Location = New System.Drawing.Point(20, 110)
        Me.lbl介護支援専門員番号.Size = New System.Drawing.Size(120, 20)
        Me.lbl介護支援専門員番号.TabIndex = 37
        Me.lbl介護支援専門員番号.Text = "介護支援専門員番号"
        Me.TabPage2.Controls.Add(Me.lbl介護支援専門員番号)
        '
        'txt介護支援専門員番号
        '
        Me.txt介護支援専門員番号.Name = "txt介護支援専門員番号"
        Me.txt介護支援専門員番号.Location = New System.Drawing.Point(150, 108)
        Me.txt介護支援専門員番号.Size = New System.Drawing.Size(120, 19)
        Me.txt介護支援専門員番号.TabIndex = 38
        Me.txt介護支援専門員番号.Tag = "介護支援専門員番号,varchar,8"
        Me.TabPage2.Controls.Add(Me.txt介護支援専門員番号)
        '
        'lbl常勤換算時間
        '
        Me.lbl常勤換算時間.Name = "lbl常勤換算時間"
        Me.lbl常勤換算時間.Location = New System.Drawing.Point(20, 140)
        Me.lbl常勤換算時間.Size = New System.Drawing.Size(120, 20)
        Me.lbl常勤換算時間.TabIndex = 39
        Me.lbl常勤換算時間.Text = "常勤換算時間"
        Me.TabPage2.Controls.Add(Me.lbl常勤換算時間)
        '
        'txt常勤換算時間
        '
        Me.txt常勤換算時間.Name = "txt常勤換算時間"
        Me.txt常勤換算時間.Location = New System.Drawing.Point(150, 138)
        Me.txt常勤換算時間.Size = New System.Drawing.Size(80, 19)
        Me.txt常勤換算時間.TabIndex = 40
        Me.txt常勤換算時間.Tag = "常勤換算時間,varchar,10"
        Me.TabPage2.Controls.Add(Me.txt常勤換算時間)
        '
        'chk担当業務_訪福祉用具専門相談員
        '
        Me.chk担当業務_訪福祉用具専門相談員.Name = "chk担当業務_訪福祉用具専門相談員"
        Me.chk担当業務_訪福祉用具専門相談員.Location = New System.Drawing.Point(20, 170)
        Me.chk担当業務_訪福祉用具専門相談員.Size = New System.Drawing.Size(260, 20)
        Me.chk担当業務_訪福祉用具専門相談員.TabIndex = 41
        Me.chk担当業務_訪福祉用具専門相談員.Text = "福祉用具専門相談員"
        Me.chk担当業務_訪福祉用具専門相談員.Tag = "担当業務_訪福祉用具専門相談員,varchar,1"
        Me.TabPage2.Controls.Add(Me.chk担当業務_訪福祉用具専門相談員)
        '
        'txt住所１_本人
        '
        Me.txt住所１_本人.Name = "txt住所１_本人"
        Me.txt住所１_本人.Location = New System.Drawing.Point(20, 20)
        Me.txt住所１_本人.Size = New System.Drawing.Size(230, 26)
        Me.txt住所１_本人.TabIndex = 42
        Me.TabPage3.Controls.Add(Me.txt住所１_本人)
        '
        'Label3
        '
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(260, 20)
        Me.Label3.Size = New System.Drawing.Size(230, 26)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "Label3"
        Me.TabPage3.Controls.Add(Me.Label3)
        '
        'MyNumeric1
        '
        Me.MyNumeric1.Name = "MyNumeric1"
        Me.MyNumeric1.Location = New System.Drawing.Point(500, 20)
        Me.MyNumeric1.Size = New System.Drawing.Size(230, 26)
        Me.MyNumeric1.TabIndex = 44
        Me.TabPage3.Controls.Add(Me.MyNumeric1)
        '
        'GroupBox7
        '
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Location = New System.Drawing.Point(740, 20)
        Me.GroupBox7.Size = New System.Drawing.Size(230, 26)
        Me.GroupBox7.TabIndex = 45
        Me.GroupBox7.Text = "GroupBox7"
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        '
        'CheckBox33
        '
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Location = New System.Drawing.Point(20, 50)
        Me.CheckBox33.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox33.TabIndex = 46
        Me.CheckBox33.Text = "CheckBox33"
        Me.TabPage3.Controls.Add(Me.CheckBox33)
        '
        'Label23
        '
        Me.Label23.Name = "Label23"
        Me.Label23.Location = New System.Drawing.Point(260, 50)
        Me.Label23.Size = New System.Drawing.Size(230, 26)
        Me.Label23.TabIndex = 47
        Me.Label23.Text = "Label23"
        Me.TabPage3.Controls.Add(Me.Label23)
        '
        'CheckBox6
        '
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Location = New System.Drawing.Point(500, 50)
        Me.CheckBox6.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox6.TabIndex = 48
        Me.CheckBox6.Text = "CheckBox6"
        Me.TabPage3.Controls.Add(Me.CheckBox6)
        '
        'CheckBox35
        '
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Location = New System.Drawing.Point(740, 50)
        Me.CheckBox35.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox35.TabIndex = 49
        Me.CheckBox35.Text = "CheckBox35"
        Me.TabPage3.Controls.Add(Me.CheckBox35)
        '
        'CheckBox38
        '
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Location = New System.Drawing.Point(20, 80)
        Me.CheckBox38.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox38.TabIndex = 50
        Me.CheckBox38.Text = "CheckBox38"
        Me.TabPage3.Controls.Add(Me.CheckBox38)
        '
        'CheckBox40
        '
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.Location = New System.Drawing.Point(260, 80)
        Me.CheckBox40.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox40.TabIndex = 51
        Me.CheckBox40.Text = "CheckBox40"
        Me.TabPage3.Controls.Add(Me.CheckBox40)
        '
        'CheckBox39
        '
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.Location = New System.Drawing.Point(500, 80)
        Me.CheckBox39.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox39.TabIndex = 52
        Me.CheckBox39.Text = "CheckBox39"
        Me.TabPage3.Controls.Add(Me.CheckBox39)
        '
        'GroupBox11
        '
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Location = New System.Drawing.Point(740, 80)
        Me.GroupBox11.Size = New System.Drawing.Size(230, 26)
        Me.GroupBox11.TabIndex = 53
        Me.GroupBox11.Text = "GroupBox11"
        Me.TabPage3.Controls.Add(Me.GroupBox11)
        '
        'CheckBox49
        '
        Me.CheckBox49.Name = "CheckBox49"
        Me.CheckBox49.Location = New System.Drawing.Point(20, 110)
        Me.CheckBox49.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox49.TabIndex = 54
        Me.CheckBox49.Text = "CheckBox49"
        Me.TabPage3.Controls.Add(Me.CheckBox49)
        '
        'chk訪問介護_資格_実務者研修修了者
        '
        Me.chk訪問介護_資格_実務者研修修了者.Name = "chk訪問介護_資格_実務者研修修了者"
        Me.chk訪問介護_資格_実務者研修修了者.Location = New System.Drawing.Point(260, 110)
        Me.chk訪問介護_資格_実務者研修修了者.Size = New System.Drawing.Size(230, 26)
        Me.chk訪問介護_資格_実務者研修修了者.TabIndex = 55
        Me.chk訪問介護_資格_実務者研修修了者.Text = "chk訪問介護_資格_実務者研修修了者"
        Me.TabPage3.Controls.Add(Me.chk訪問介護_資格_実務者研修修了者)
        '
        'CheckBox52
        '
        Me.CheckBox52.Name = "CheckBox52"
        Me.CheckBox52.Location = New System.Drawing.Point(500, 110)
        Me.CheckBox52.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox52.TabIndex = 56
        Me.CheckBox52.Text = "CheckBox52"
        Me.TabPage3.Controls.Add(Me.CheckBox52)
        '
        'chk訪問介護_資格_介護職員初任者研修修了者
        '
        Me.chk訪問介護_資格_介護職員初任者研修修了者.Name = "chk訪問介護_資格_介護職員初任者研修修了者"
        Me.chk訪問介護_資格_介護職員初任者研修修了者.Location = New System.Drawing.Point(740, 110)
        Me.chk訪問介護_資格_介護職員初任者研修修了者.Size = New System.Drawing.Size(230, 26)
        Me.chk訪問介護_資格_介護職員初任者研修修了者.TabIndex = 57
        Me.chk訪問介護_資格_介護職員初任者研修修了者.Text = "chk訪問介護_資格_介護職員初任者研修修了者"
        Me.TabPage3.Controls.Add(Me.chk訪問介護_資格_介護職員初任者研修修了者)
        '
        'CheckBox70
        '
        Me.CheckBox70.Name = "CheckBox70"
        Me.CheckBox70.Location = New System.Drawing.Point(20, 140)
        Me.CheckBox70.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox70.TabIndex = 58
        Me.CheckBox70.Text = "CheckBox70"
        Me.TabPage3.Controls.Add(Me.CheckBox70)
        '
        'GroupBox12
        '
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Location = New System.Drawing.Point(260, 140)
        Me.GroupBox12.Size = New System.Drawing.Size(230, 26)
        Me.GroupBox12.TabIndex = 59
        Me.GroupBox12.Text = "GroupBox12"
        Me.TabPage3.Controls.Add(Me.GroupBox12)
        '
        'GroupBox4
        '
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Location = New System.Drawing.Point(500, 140)
        Me.GroupBox4.Size = New System.Drawing.Size(230, 26)
        Me.GroupBox4.TabIndex = 60
        Me.GroupBox4.Text = "GroupBox4"
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        '
        'RadioButton3
        '
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Location = New System.Drawing.Point(740, 140)
        Me.RadioButton3.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton3.TabIndex = 61
        Me.RadioButton3.Text = "RadioButton3"
        Me.TabPage3.Controls.Add(Me.RadioButton3)
        '
        'RadioButton4
        '
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Location = New System.Drawing.Point(20, 170)
        Me.RadioButton4.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton4.TabIndex = 62
        Me.RadioButton4.Text = "RadioButton4"
        Me.TabPage3.Controls.Add(Me.RadioButton4)
        '
        'RadioButton7
        '
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Location = New System.Drawing.Point(260, 170)
        Me.RadioButton7.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton7.TabIndex = 63
        Me.RadioButton7.Text = "RadioButton7"
        Me.TabPage3.Controls.Add(Me.RadioButton7)
        '
        'RadioButton8
        '
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Location = New System.Drawing.Point(500, 170)
        Me.RadioButton8.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton8.TabIndex = 64
        Me.RadioButton8.Text = "RadioButton8"
        Me.TabPage3.Controls.Add(Me.RadioButton8)
        '
        'GroupBox8
        '
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Location = New System.Drawing.Point(740, 170)
        Me.GroupBox8.Size = New System.Drawing.Size(230, 26)
        Me.GroupBox8.TabIndex = 65
        Me.GroupBox8.Text = "GroupBox8"
        Me.TabPage3.Controls.Add(Me.GroupBox8)
        '
        'GroupBox10
        '
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Location = New System.Drawing.Point(20, 200)
        Me.GroupBox10.Size = New System.Drawing.Size(230, 26)
        Me.GroupBox10.TabIndex = 66
        Me.GroupBox10.Text = "GroupBox10"
        Me.TabPage3.Controls.Add(Me.GroupBox10)
        '
        'CheckBox41
        '
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.Location = New System.Drawing.Point(260, 200)
        Me.CheckBox41.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox41.TabIndex = 67
        Me.CheckBox41.Text = "CheckBox41"
        Me.TabPage3.Controls.Add(Me.CheckBox41)
        '
        'MyHistoryCombo2
        '
        Me.MyHistoryCombo2.Name = "MyHistoryCombo2"
        Me.MyHistoryCombo2.Location = New System.Drawing.Point(500, 200)
        Me.MyHistoryCombo2.Size = New System.Drawing.Size(230, 26)
        Me.MyHistoryCombo2.TabIndex = 68
        Me.TabPage3.Controls.Add(Me.MyHistoryCombo2)
        '
        'CheckBox42
        '
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.Location = New System.Drawing.Point(740, 200)
        Me.CheckBox42.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox42.TabIndex = 69
        Me.CheckBox42.Text = "CheckBox42"
        Me.TabPage3.Controls.Add(Me.CheckBox42)
        '
        'CheckBox43
        '
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.Location = New System.Drawing.Point(20, 230)
        Me.CheckBox43.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox43.TabIndex = 70
        Me.CheckBox43.Text = "CheckBox43"
        Me.TabPage3.Controls.Add(Me.CheckBox43)
        '
        'Label20
        '
        Me.Label20.Name = "Label20"
        Me.Label20.Location = New System.Drawing.Point(260, 230)
        Me.Label20.Size = New System.Drawing.Size(230, 26)
        Me.Label20.TabIndex = 71
        Me.Label20.Text = "Label20"
        Me.TabPage3.Controls.Add(Me.Label20)
        '
        'CheckBox44
        '
        Me.CheckBox44.Name = "CheckBox44"
        Me.CheckBox44.Location = New System.Drawing.Point(500, 230)
        Me.CheckBox44.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox44.TabIndex = 72
        Me.CheckBox44.Text = "CheckBox44"
        Me.TabPage3.Controls.Add(Me.CheckBox44)
        '
        'CheckBox45
        '
        Me.CheckBox45.Name = "CheckBox45"
        Me.CheckBox45.Location = New System.Drawing.Point(740, 230)
        Me.CheckBox45.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox45.TabIndex = 73
        Me.CheckBox45.Text = "CheckBox45"
        Me.TabPage3.Controls.Add(Me.CheckBox45)
        '
        'CheckBox46
        '
        Me.CheckBox46.Name = "CheckBox46"
        Me.CheckBox46.Location = New System.Drawing.Point(20, 260)
        Me.CheckBox46.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox46.TabIndex = 74
        Me.CheckBox46.Text = "CheckBox46"
        Me.TabPage3.Controls.Add(Me.CheckBox46)
        '
        'MyHistoryCombo3
        '
        Me.MyHistoryCombo3.Name = "MyHistoryCombo3"
        Me.MyHistoryCombo3.Location = New System.Drawing.Point(260, 260)
        Me.MyHistoryCombo3.Size = New System.Drawing.Size(230, 26)
        Me.MyHistoryCombo3.TabIndex = 75
        Me.TabPage3.Controls.Add(Me.MyHistoryCombo3)
        '
        'MyHistoryCombo4
        '
        Me.MyHistoryCombo4.Name = "MyHistoryCombo4"
        Me.MyHistoryCombo4.Location = New System.Drawing.Point(500, 260)
        Me.MyHistoryCombo4.Size = New System.Drawing.Size(230, 26)
        Me.MyHistoryCombo4.TabIndex = 76
        Me.TabPage3.Controls.Add(Me.MyHistoryCombo4)
        '
        'RadioButton9
        '
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Location = New System.Drawing.Point(740, 260)
        Me.RadioButton9.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton9.TabIndex = 77
        Me.RadioButton9.Text = "RadioButton9"
        Me.TabPage3.Controls.Add(Me.RadioButton9)
        '
        'RadioButton10
        '
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Location = New System.Drawing.Point(20, 290)
        Me.RadioButton10.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton10.TabIndex = 78
        Me.RadioButton10.Text = "RadioButton10"
        Me.TabPage3.Controls.Add(Me.RadioButton10)
        '
        'Label18
        '
        Me.Label18.Name = "Label18"
        Me.Label18.Location = New System.Drawing.Point(260, 290)
        Me.Label18.Size = New System.Drawing.Size(230, 26)
        Me.Label18.TabIndex = 79
        Me.Label18.Text = "Label18"
        Me.TabPage3.Controls.Add(Me.Label18)
        '
        'Label21
        '
        Me.Label21.Name = "Label21"
        Me.Label21.Location = New System.Drawing.Point(500, 290)
        Me.Label21.Size = New System.Drawing.Size(230, 26)
        Me.Label21.TabIndex = 80
        Me.Label21.Text = "Label21"
        Me.TabPage3.Controls.Add(Me.Label21)
        '
        'Label7
        '
        Me.Label7.Name = "Label7"
        Me.Label7.Location = New System.Drawing.Point(740, 290)
        Me.Label7.Size = New System.Drawing.Size(230, 26)
        Me.Label7.TabIndex = 81
        Me.Label7.Text = "Label7"
        Me.TabPage3.Controls.Add(Me.Label7)
        '
        'TextBox4
        '
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Location = New System.Drawing.Point(20, 20)
        Me.TextBox4.Size = New System.Drawing.Size(230, 26)
        Me.TextBox4.TabIndex = 82
        Me.TabPage4.Controls.Add(Me.TextBox4)
        '
        'GroupBox6
        '
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Location = New System.Drawing.Point(260, 20)
        Me.GroupBox6.Size = New System.Drawing.Size(230, 26)
        Me.GroupBox6.TabIndex = 83
        Me.GroupBox6.Text = "GroupBox6"
        Me.TabPage4.Controls.Add(Me.GroupBox6)
        '
        'RadioButton11
        '
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Location = New System.Drawing.Point(500, 20)
        Me.RadioButton11.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton11.TabIndex = 84
        Me.RadioButton11.Text = "RadioButton11"
        Me.TabPage4.Controls.Add(Me.RadioButton11)
        '
        'RadioButton12
        '
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Location = New System.Drawing.Point(740, 20)
        Me.RadioButton12.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton12.TabIndex = 85
        Me.RadioButton12.Text = "RadioButton12"
        Me.TabPage4.Controls.Add(Me.RadioButton12)
        '
        'RadioButton13
        '
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Location = New System.Drawing.Point(20, 50)
        Me.RadioButton13.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton13.TabIndex = 86
        Me.RadioButton13.Text = "RadioButton13"
        Me.TabPage4.Controls.Add(Me.RadioButton13)
        '
        'RadioButton14
        '
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Location = New System.Drawing.Point(260, 50)
        Me.RadioButton14.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton14.TabIndex = 87
        Me.RadioButton14.Text = "RadioButton14"
        Me.TabPage4.Controls.Add(Me.RadioButton14)
        '
        'RadioButton17
        '
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Location = New System.Drawing.Point(500, 50)
        Me.RadioButton17.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton17.TabIndex = 88
        Me.RadioButton17.Text = "RadioButton17"
        Me.TabPage4.Controls.Add(Me.RadioButton17)
        '
        'GroupBox13
        '
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Location = New System.Drawing.Point(740, 50)
        Me.GroupBox13.Size = New System.Drawing.Size(230, 26)
        Me.GroupBox13.TabIndex = 89
        Me.GroupBox13.Text = "GroupBox13"
        Me.TabPage4.Controls.Add(Me.GroupBox13)
        '
        'GroupBox14
        '
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Location = New System.Drawing.Point(20, 80)
        Me.GroupBox14.Size = New System.Drawing.Size(230, 26)
        Me.GroupBox14.TabIndex = 90
        Me.GroupBox14.Text = "GroupBox14"
        Me.TabPage4.Controls.Add(Me.GroupBox14)
        '
        'CheckBox4
        '
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Location = New System.Drawing.Point(260, 80)
        Me.CheckBox4.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox4.TabIndex = 91
        Me.CheckBox4.Text = "CheckBox4"
        Me.TabPage4.Controls.Add(Me.CheckBox4)
        '
        'MyHistoryCombo5
        '
        Me.MyHistoryCombo5.Name = "MyHistoryCombo5"
        Me.MyHistoryCombo5.Location = New System.Drawing.Point(500, 80)
        Me.MyHistoryCombo5.Size = New System.Drawing.Size(230, 26)
        Me.MyHistoryCombo5.TabIndex = 92
        Me.TabPage4.Controls.Add(Me.MyHistoryCombo5)
        '
        'CheckBox5
        '
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Location = New System.Drawing.Point(740, 80)
        Me.CheckBox5.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox5.TabIndex = 93
        Me.CheckBox5.Text = "CheckBox5"
        Me.TabPage4.Controls.Add(Me.CheckBox5)
        '
        'CheckBox11
        '
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Location = New System.Drawing.Point(20, 110)
        Me.CheckBox11.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox11.TabIndex = 94
        Me.CheckBox11.Text = "CheckBox11"
        Me.TabPage4.Controls.Add(Me.CheckBox11)
        '
        'CheckBox12
        '
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Location = New System.Drawing.Point(260, 110)
        Me.CheckBox12.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox12.TabIndex = 95
        Me.CheckBox12.Text = "CheckBox12"
        Me.TabPage4.Controls.Add(Me.CheckBox12)
        '
        'GroupBox15
        '
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Location = New System.Drawing.Point(500, 110)
        Me.GroupBox15.Size = New System.Drawing.Size(230, 26)
        Me.GroupBox15.TabIndex = 96
        Me.GroupBox15.Text = "GroupBox15"
        Me.TabPage4.Controls.Add(Me.GroupBox15)
        '
        'MyHistoryCombo6
        '
        Me.MyHistoryCombo6.Name = "MyHistoryCombo6"
        Me.MyHistoryCombo6.Location = New System.Drawing.Point(740, 110)
        Me.MyHistoryCombo6.Size = New System.Drawing.Size(230, 26)
        Me.MyHistoryCombo6.TabIndex = 97
        Me.TabPage4.Controls.Add(Me.MyHistoryCombo6)
        '
        'CheckBox13
        '
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Location = New System.Drawing.Point(20, 140)
        Me.CheckBox13.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox13.TabIndex = 98
        Me.CheckBox13.Text = "CheckBox13"
        Me.TabPage4.Controls.Add(Me.CheckBox13)
        '
        'CheckBox14
        '
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Location = New System.Drawing.Point(260, 140)
        Me.CheckBox14.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox14.TabIndex = 99
        Me.CheckBox14.Text = "CheckBox14"
        Me.TabPage4.Controls.Add(Me.CheckBox14)
        '
        'CheckBox15
        '
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Location = New System.Drawing.Point(500, 140)
        Me.CheckBox15.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox15.TabIndex = 100
        Me.CheckBox15.Text = "CheckBox15"
        Me.TabPage4.Controls.Add(Me.CheckBox15)
        '
        'CheckBox16
        '
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Location = New System.Drawing.Point(740, 140)
        Me.CheckBox16.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox16.TabIndex = 101
        Me.CheckBox16.Text = "CheckBox16"
        Me.TabPage4.Controls.Add(Me.CheckBox16)
        '
        'CheckBox17
        '
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Location = New System.Drawing.Point(20, 170)
        Me.CheckBox17.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox17.TabIndex = 102
        Me.CheckBox17.Text = "CheckBox17"
        Me.TabPage4.Controls.Add(Me.CheckBox17)
        '
        'CheckBox47
        '
        Me.CheckBox47.Name = "CheckBox47"
        Me.CheckBox47.Location = New System.Drawing.Point(260, 170)
        Me.CheckBox47.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox47.TabIndex = 103
        Me.CheckBox47.Text = "CheckBox47"
        Me.TabPage4.Controls.Add(Me.CheckBox47)
        '
        'GroupBox16
        '
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Location = New System.Drawing.Point(500, 170)
        Me.GroupBox16.Size = New System.Drawing.Size(230, 26)
        Me.GroupBox16.TabIndex = 104
        Me.GroupBox16.Text = "GroupBox16"
        Me.TabPage4.Controls.Add(Me.GroupBox16)
        '
        'RadioButton18
        '
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Location = New System.Drawing.Point(740, 170)
        Me.RadioButton18.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton18.TabIndex = 105
        Me.RadioButton18.Text = "RadioButton18"
        Me.TabPage4.Controls.Add(Me.RadioButton18)
        '
        'CheckBox119
        '
        Me.CheckBox119.Name = "CheckBox119"
        Me.CheckBox119.Location = New System.Drawing.Point(20, 200)
        Me.CheckBox119.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox119.TabIndex = 106
        Me.CheckBox119.Text = "CheckBox119"
        Me.TabPage4.Controls.Add(Me.CheckBox119)
        '
        'CheckBox120
        '
        Me.CheckBox120.Name = "CheckBox120"
        Me.CheckBox120.Location = New System.Drawing.Point(260, 200)
        Me.CheckBox120.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox120.TabIndex = 107
        Me.CheckBox120.Text = "CheckBox120"
        Me.TabPage4.Controls.Add(Me.CheckBox120)
        '
        'CheckBox116
        '
        Me.CheckBox116.Name = "CheckBox116"
        Me.CheckBox116.Location = New System.Drawing.Point(500, 200)
        Me.CheckBox116.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox116.TabIndex = 108
        Me.CheckBox116.Text = "CheckBox116"
        Me.TabPage4.Controls.Add(Me.CheckBox116)
        '
        'CheckBox115
        '
        Me.CheckBox115.Name = "CheckBox115"
        Me.CheckBox115.Location = New System.Drawing.Point(740, 200)
        Me.CheckBox115.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox115.TabIndex = 109
        Me.CheckBox115.Text = "CheckBox115"
        Me.TabPage4.Controls.Add(Me.CheckBox115)
        '
        'CheckBox54
        '
        Me.CheckBox54.Name = "CheckBox54"
        Me.CheckBox54.Location = New System.Drawing.Point(20, 230)
        Me.CheckBox54.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox54.TabIndex = 110
        Me.CheckBox54.Text = "CheckBox54"
        Me.TabPage4.Controls.Add(Me.CheckBox54)
        '
        'CheckBox57
        '
        Me.CheckBox57.Name = "CheckBox57"
        Me.CheckBox57.Location = New System.Drawing.Point(260, 230)
        Me.CheckBox57.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox57.TabIndex = 111
        Me.CheckBox57.Text = "CheckBox57"
        Me.TabPage4.Controls.Add(Me.CheckBox57)
        '
        'CheckBox58
        '
        Me.CheckBox58.Name = "CheckBox58"
        Me.CheckBox58.Location = New System.Drawing.Point(500, 230)
        Me.CheckBox58.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox58.TabIndex = 112
        Me.CheckBox58.Text = "CheckBox58"
        Me.TabPage4.Controls.Add(Me.CheckBox58)
        '
        'CheckBox59
        '
        Me.CheckBox59.Name = "CheckBox59"
        Me.CheckBox59.Location = New System.Drawing.Point(740, 230)
        Me.CheckBox59.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox59.TabIndex = 113
        Me.CheckBox59.Text = "CheckBox59"
        Me.TabPage4.Controls.Add(Me.CheckBox59)
        '
        'CheckBox62
        '
        Me.CheckBox62.Name = "CheckBox62"
        Me.CheckBox62.Location = New System.Drawing.Point(20, 260)
        Me.CheckBox62.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox62.TabIndex = 114
        Me.CheckBox62.Text = "CheckBox62"
        Me.TabPage4.Controls.Add(Me.CheckBox62)
        '
        'CheckBox61
        '
        Me.CheckBox61.Name = "CheckBox61"
        Me.CheckBox61.Location = New System.Drawing.Point(260, 260)
        Me.CheckBox61.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox61.TabIndex = 115
        Me.CheckBox61.Text = "CheckBox61"
        Me.TabPage4.Controls.Add(Me.CheckBox61)
        '
        'CheckBox60
        '
        Me.CheckBox60.Name = "CheckBox60"
        Me.CheckBox60.Location = New System.Drawing.Point(500, 260)
        Me.CheckBox60.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox60.TabIndex = 116
        Me.CheckBox60.Text = "CheckBox60"
        Me.TabPage4.Controls.Add(Me.CheckBox60)
        '
        'GroupBox23
        '
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Location = New System.Drawing.Point(740, 260)
        Me.GroupBox23.Size = New System.Drawing.Size(230, 26)
        Me.GroupBox23.TabIndex = 117
        Me.GroupBox23.Text = "GroupBox23"
        Me.TabPage4.Controls.Add(Me.GroupBox23)
        '
        'CheckBox63
        '
        Me.CheckBox63.Name = "CheckBox63"
        Me.CheckBox63.Location = New System.Drawing.Point(20, 290)
        Me.CheckBox63.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox63.TabIndex = 118
        Me.CheckBox63.Text = "CheckBox63"
        Me.TabPage4.Controls.Add(Me.CheckBox63)
        '
        'CheckBox65
        '
        Me.CheckBox65.Name = "CheckBox65"
        Me.CheckBox65.Location = New System.Drawing.Point(260, 290)
        Me.CheckBox65.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox65.TabIndex = 119
        Me.CheckBox65.Text = "CheckBox65"
        Me.TabPage4.Controls.Add(Me.CheckBox65)
        '
        'CheckBox66
        '
        Me.CheckBox66.Name = "CheckBox66"
        Me.CheckBox66.Location = New System.Drawing.Point(500, 290)
        Me.CheckBox66.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox66.TabIndex = 120
        Me.CheckBox66.Text = "CheckBox66"
        Me.TabPage4.Controls.Add(Me.CheckBox66)
        '
        'CheckBox71
        '
        Me.CheckBox71.Name = "CheckBox71"
        Me.CheckBox71.Location = New System.Drawing.Point(740, 290)
        Me.CheckBox71.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox71.TabIndex = 121
        Me.CheckBox71.Text = "CheckBox71"
        Me.TabPage4.Controls.Add(Me.CheckBox71)
        '
        'CheckBox72
        '
        Me.CheckBox72.Name = "CheckBox72"
        Me.CheckBox72.Location = New System.Drawing.Point(20, 20)
        Me.CheckBox72.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox72.TabIndex = 122
        Me.CheckBox72.Text = "CheckBox72"
        Me.TabPage5.Controls.Add(Me.CheckBox72)
        '
        'CheckBox73
        '
        Me.CheckBox73.Name = "CheckBox73"
        Me.CheckBox73.Location = New System.Drawing.Point(260, 20)
        Me.CheckBox73.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox73.TabIndex = 123
        Me.CheckBox73.Text = "CheckBox73"
        Me.TabPage5.Controls.Add(Me.CheckBox73)
        '
        'GroupBox19
        '
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Location = New System.Drawing.Point(500, 20)
        Me.GroupBox19.Size = New System.Drawing.Size(230, 26)
        Me.GroupBox19.TabIndex = 124
        Me.GroupBox19.Text = "GroupBox19"
        Me.TabPage5.Controls.Add(Me.GroupBox19)
        '
        'CheckBox75
        '
        Me.CheckBox75.Name = "CheckBox75"
        Me.CheckBox75.Location = New System.Drawing.Point(740, 20)
        Me.CheckBox75.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox75.TabIndex = 125
        Me.CheckBox75.Text = "CheckBox75"
        Me.TabPage5.Controls.Add(Me.CheckBox75)
        '
        'CheckBox76
        '
        Me.CheckBox76.Name = "CheckBox76"
        Me.CheckBox76.Location = New System.Drawing.Point(20, 50)
        Me.CheckBox76.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox76.TabIndex = 126
        Me.CheckBox76.Text = "CheckBox76"
        Me.TabPage5.Controls.Add(Me.CheckBox76)
        '
        'CheckBox77
        '
        Me.CheckBox77.Name = "CheckBox77"
        Me.CheckBox77.Location = New System.Drawing.Point(260, 50)
        Me.CheckBox77.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox77.TabIndex = 127
        Me.CheckBox77.Text = "CheckBox77"
        Me.TabPage5.Controls.Add(Me.CheckBox77)
        '
        'CheckBox80
        '
        Me.CheckBox80.Name = "CheckBox80"
        Me.CheckBox80.Location = New System.Drawing.Point(500, 50)
        Me.CheckBox80.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox80.TabIndex = 128
        Me.CheckBox80.Text = "CheckBox80"
        Me.TabPage5.Controls.Add(Me.CheckBox80)
        '
        'CheckBox91
        '
        Me.CheckBox91.Name = "CheckBox91"
        Me.CheckBox91.Location = New System.Drawing.Point(740, 50)
        Me.CheckBox91.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox91.TabIndex = 129
        Me.CheckBox91.Text = "CheckBox91"
        Me.TabPage5.Controls.Add(Me.CheckBox91)
        '
        'CheckBox92
        '
        Me.CheckBox92.Name = "CheckBox92"
        Me.CheckBox92.Location = New System.Drawing.Point(20, 80)
        Me.CheckBox92.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox92.TabIndex = 130
        Me.CheckBox92.Text = "CheckBox92"
        Me.TabPage5.Controls.Add(Me.CheckBox92)
        '
        'CheckBox99
        '
        Me.CheckBox99.Name = "CheckBox99"
        Me.CheckBox99.Location = New System.Drawing.Point(260, 80)
        Me.CheckBox99.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox99.TabIndex = 131
        Me.CheckBox99.Text = "CheckBox99"
        Me.TabPage5.Controls.Add(Me.CheckBox99)
        '
        'CheckBox96
        '
        Me.CheckBox96.Name = "CheckBox96"
        Me.CheckBox96.Location = New System.Drawing.Point(500, 80)
        Me.CheckBox96.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox96.TabIndex = 132
        Me.CheckBox96.Text = "CheckBox96"
        Me.TabPage5.Controls.Add(Me.CheckBox96)
        '
        'CheckBox97
        '
        Me.CheckBox97.Name = "CheckBox97"
        Me.CheckBox97.Location = New System.Drawing.Point(740, 80)
        Me.CheckBox97.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox97.TabIndex = 133
        Me.CheckBox97.Text = "CheckBox97"
        Me.TabPage5.Controls.Add(Me.CheckBox97)
        '
        'CheckBox98
        '
        Me.CheckBox98.Name = "CheckBox98"
        Me.CheckBox98.Location = New System.Drawing.Point(20, 110)
        Me.CheckBox98.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox98.TabIndex = 134
        Me.CheckBox98.Text = "CheckBox98"
        Me.TabPage5.Controls.Add(Me.CheckBox98)
        '
        'CheckBox95
        '
        Me.CheckBox95.Name = "CheckBox95"
        Me.CheckBox95.Location = New System.Drawing.Point(260, 110)
        Me.CheckBox95.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox95.TabIndex = 135
        Me.CheckBox95.Text = "CheckBox95"
        Me.TabPage5.Controls.Add(Me.CheckBox95)
        '
        'CheckBox100
        '
        Me.CheckBox100.Name = "CheckBox100"
        Me.CheckBox100.Location = New System.Drawing.Point(500, 110)
        Me.CheckBox100.Size = New System.Drawing.Size(230, 26)
        Me.CheckBox100.TabIndex = 136
        Me.CheckBox100.Text = "CheckBox100"
        Me.TabPage5.Controls.Add(Me.CheckBox100)
        '
        'GroupBox31
        '
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Location = New System.Drawing.Point(740, 110)
        Me.GroupBox31.Size = New System.Drawing.Size(230, 26)
        Me.GroupBox31.TabIndex = 137
        Me.GroupBox31.Text = "GroupBox31"
        Me.TabPage5.Controls.Add(Me.GroupBox31)
        '
        'RadioButton43
        '
        Me.RadioButton43.Name = "RadioButton43"
        Me.RadioButton43.Location = New System.Drawing.Point(20, 140)
        Me.RadioButton43.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton43.TabIndex = 138
        Me.RadioButton43.Text = "RadioButton43"
        Me.TabPage5.Controls.Add(Me.RadioButton43)
        '
        'RadioButton44
        '
        Me.RadioButton44.Name = "RadioButton44"
        Me.RadioButton44.Location = New System.Drawing.Point(260, 140)
        Me.RadioButton44.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton44.TabIndex = 139
        Me.RadioButton44.Text = "RadioButton44"
        Me.TabPage5.Controls.Add(Me.RadioButton44)
        '
        'RadioButton45
        '
        Me.RadioButton45.Name = "RadioButton45"
        Me.RadioButton45.Location = New System.Drawing.Point(500, 140)
        Me.RadioButton45.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton45.TabIndex = 140
        Me.RadioButton45.Text = "RadioButton45"
        Me.TabPage5.Controls.Add(Me.RadioButton45)
        '
        'RadioButton46
        '
        Me.RadioButton46.Name = "RadioButton46"
        Me.RadioButton46.Location = New System.Drawing.Point(740, 140)
        Me.RadioButton46.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton46.TabIndex = 141
        Me.RadioButton46.Text = "RadioButton46"
        Me.TabPage5.Controls.Add(Me.RadioButton46)
        '
        'RadioButton47
        '
        Me.RadioButton47.Name = "RadioButton47"
        Me.RadioButton47.Location = New System.Drawing.Point(20, 170)
        Me.RadioButton47.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton47.TabIndex = 142
        Me.RadioButton47.Text = "RadioButton47"
        Me.TabPage5.Controls.Add(Me.RadioButton47)
        '
        'GroupBox36
        '
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Location = New System.Drawing.Point(260, 170)
        Me.GroupBox36.Size = New System.Drawing.Size(230, 26)
        Me.GroupBox36.TabIndex = 143
        Me.GroupBox36.Text = "GroupBox36"
        Me.TabPage5.Controls.Add(Me.GroupBox36)
        '
        'RadioButton48
        '
        Me.RadioButton48.Name = "RadioButton48"
        Me.RadioButton48.Location = New System.Drawing.Point(500, 170)
        Me.RadioButton48.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton48.TabIndex = 144
        Me.RadioButton48.Text = "RadioButton48"
        Me.TabPage5.Controls.Add(Me.RadioButton48)
        '
        'RadioButton49
        '
        Me.RadioButton49.Name = "RadioButton49"
        Me.RadioButton49.Location = New System.Drawing.Point(740, 170)
        Me.RadioButton49.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton49.TabIndex = 145
        Me.RadioButton49.Text = "RadioButton49"
        Me.TabPage5.Controls.Add(Me.RadioButton49)
        '
        'RadioButton50
        '
        Me.RadioButton50.Name = "RadioButton50"
        Me.RadioButton50.Location = New System.Drawing.Point(20, 200)
        Me.RadioButton50.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton50.TabIndex = 146
        Me.RadioButton50.Text = "RadioButton50"
        Me.TabPage5.Controls.Add(Me.RadioButton50)
        '
        'RadioButton51
        '
        Me.RadioButton51.Name = "RadioButton51"
        Me.RadioButton51.Location = New System.Drawing.Point(260, 200)
        Me.RadioButton51.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton51.TabIndex = 147
        Me.RadioButton51.Text = "RadioButton51"
        Me.TabPage5.Controls.Add(Me.RadioButton51)
        '
        'RadioButton52
        '
        Me.RadioButton52.Name = "RadioButton52"
        Me.RadioButton52.Location = New System.Drawing.Point(500, 200)
        Me.RadioButton52.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton52.TabIndex = 148
        Me.RadioButton52.Text = "RadioButton52"
        Me.TabPage5.Controls.Add(Me.RadioButton52)
        '
        'GroupBox37
        '
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Location = New System.Drawing.Point(740, 200)
        Me.GroupBox37.Size = New System.Drawing.Size(230, 26)
        Me.GroupBox37.TabIndex = 149
        Me.GroupBox37.Text = "GroupBox37"
        Me.TabPage5.Controls.Add(Me.GroupBox37)
        '
        'RadioButton53
        '
        Me.RadioButton53.Name = "RadioButton53"
        Me.RadioButton53.Location = New System.Drawing.Point(20, 230)
        Me.RadioButton53.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton53.TabIndex = 150
        Me.RadioButton53.Text = "RadioButton53"
        Me.TabPage5.Controls.Add(Me.RadioButton53)
        '
        'RadioButton54
        '
        Me.RadioButton54.Name = "RadioButton54"
        Me.RadioButton54.Location = New System.Drawing.Point(260, 230)
        Me.RadioButton54.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton54.TabIndex = 151
        Me.RadioButton54.Text = "RadioButton54"
        Me.TabPage5.Controls.Add(Me.RadioButton54)
        '
        'RadioButton55
        '
        Me.RadioButton55.Name = "RadioButton55"
        Me.RadioButton55.Location = New System.Drawing.Point(500, 230)
        Me.RadioButton55.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton55.TabIndex = 152
        Me.RadioButton55.Text = "RadioButton55"
        Me.TabPage5.Controls.Add(Me.RadioButton55)
        '
        'RadioButton56
        '
        Me.RadioButton56.Name = "RadioButton56"
        Me.RadioButton56.Location = New System.Drawing.Point(740, 230)
        Me.RadioButton56.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton56.TabIndex = 153
        Me.RadioButton56.Text = "RadioButton56"
        Me.TabPage5.Controls.Add(Me.RadioButton56)
        '
        'RadioButton57
        '
        Me.RadioButton57.Name = "RadioButton57"
        Me.RadioButton57.Location = New System.Drawing.Point(20, 260)
        Me.RadioButton57.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton57.TabIndex = 154
        Me.RadioButton57.Text = "RadioButton57"
        Me.TabPage5.Controls.Add(Me.RadioButton57)
        '
        'MyImage1
        '
        Me.MyImage1.Name = "MyImage1"
        Me.MyImage1.Location = New System.Drawing.Point(260, 260)
        Me.MyImage1.Size = New System.Drawing.Size(230, 26)
        Me.MyImage1.TabIndex = 155
        Me.TabPage5.Controls.Add(Me.MyImage1)
        '
        'Label9
        '
        Me.Label9.Name = "Label9"
        Me.Label9.Location = New System.Drawing.Point(500, 260)
        Me.Label9.Size = New System.Drawing.Size(230, 26)
        Me.Label9.TabIndex = 156
        Me.Label9.Text = "Label9"
        Me.TabPage5.Controls.Add(Me.Label9)
        '
        'txt写真Key名
        '
        Me.txt写真Key名.Name = "txt写真Key名"
        Me.txt写真Key名.Location = New System.Drawing.Point(740, 260)
        Me.txt写真Key名.Size = New System.Drawing.Size(230, 26)
        Me.txt写真Key名.TabIndex = 157
        Me.TabPage5.Controls.Add(Me.txt写真Key名)
        '
        'GroupBox2
        '
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Location = New System.Drawing.Point(20, 290)
        Me.GroupBox2.Size = New System.Drawing.Size(230, 26)
        Me.GroupBox2.TabIndex = 158
        Me.GroupBox2.Text = "GroupBox2"
        Me.TabPage5.Controls.Add(Me.GroupBox2)
        '
        'RadioButton58
        '
        Me.RadioButton58.Name = "RadioButton58"
        Me.RadioButton58.Location = New System.Drawing.Point(260, 290)
        Me.RadioButton58.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton58.TabIndex = 159
        Me.RadioButton58.Text = "RadioButton58"
        Me.TabPage5.Controls.Add(Me.RadioButton58)
        '
        'RadioButton59
        '
        Me.RadioButton59.Name = "RadioButton59"
        Me.RadioButton59.Location = New System.Drawing.Point(500, 290)
        Me.RadioButton59.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton59.TabIndex = 160
        Me.RadioButton59.Text = "RadioButton59"
        Me.TabPage5.Controls.Add(Me.RadioButton59)
        '
        'RadioButton60
        '
        Me.RadioButton60.Name = "RadioButton60"
        Me.RadioButton60.Location = New System.Drawing.Point(740, 290)
        Me.RadioButton60.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton60.TabIndex = 161
        Me.RadioButton60.Text = "RadioButton60"
        Me.TabPage5.Controls.Add(Me.RadioButton60)
        '
        'RadioButton61
        '
        Me.RadioButton61.Name = "RadioButton61"
        Me.RadioButton61.Location = New System.Drawing.Point(20, 20)
        Me.RadioButton61.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton61.TabIndex = 162
        Me.RadioButton61.Text = "RadioButton61"
        Me.TabPage6.Controls.Add(Me.RadioButton61)
        '
        'RadioButton62
        '
        Me.RadioButton62.Name = "RadioButton62"
        Me.RadioButton62.Location = New System.Drawing.Point(260, 20)
        Me.RadioButton62.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton62.TabIndex = 163
        Me.RadioButton62.Text = "RadioButton62"
        Me.TabPage6.Controls.Add(Me.RadioButton62)
        '
        'CMy郵便番号1
        '
        Me.CMy郵便番号1.Name = "CMy郵便番号1"
        Me.CMy郵便番号1.Location = New System.Drawing.Point(500, 20)
        Me.CMy郵便番号1.Size = New System.Drawing.Size(230, 26)
        Me.CMy郵便番号1.TabIndex = 164
        Me.TabPage6.Controls.Add(Me.CMy郵便番号1)
        '
        'chk委託先_介護支援専門員
        '
        Me.chk委託先_介護支援専門員.Name = "chk委託先_介護支援専門員"
        Me.chk委託先_介護支援専門員.Location = New System.Drawing.Point(740, 20)
        Me.chk委託先_介護支援専門員.Size = New System.Drawing.Size(230, 26)
        Me.chk委託先_介護支援専門員.TabIndex = 165
        Me.chk委託先_介護支援専門員.Text = "chk委託先_介護支援専門員"
        Me.TabPage6.Controls.Add(Me.chk委託先_介護支援専門員)
        '
        'GroupBox38
        '
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Location = New System.Drawing.Point(20, 50)
        Me.GroupBox38.Size = New System.Drawing.Size(230, 26)
        Me.GroupBox38.TabIndex = 166
        Me.GroupBox38.Text = "GroupBox38"
        Me.TabPage6.Controls.Add(Me.GroupBox38)
        '
        'RadioButton63
        '
        Me.RadioButton63.Name = "RadioButton63"
        Me.RadioButton63.Location = New System.Drawing.Point(260, 50)
        Me.RadioButton63.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton63.TabIndex = 167
        Me.RadioButton63.Text = "RadioButton63"
        Me.TabPage6.Controls.Add(Me.RadioButton63)
        '
        'RadioButton64
        '
        Me.RadioButton64.Name = "RadioButton64"
        Me.RadioButton64.Location = New System.Drawing.Point(500, 50)
        Me.RadioButton64.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton64.TabIndex = 168
        Me.RadioButton64.Text = "RadioButton64"
        Me.TabPage6.Controls.Add(Me.RadioButton64)
        '
        'RadioButton65
        '
        Me.RadioButton65.Name = "RadioButton65"
        Me.RadioButton65.Location = New System.Drawing.Point(740, 50)
        Me.RadioButton65.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton65.TabIndex = 169
        Me.RadioButton65.Text = "RadioButton65"
        Me.TabPage6.Controls.Add(Me.RadioButton65)
        '
        'RadioButton66
        '
        Me.RadioButton66.Name = "RadioButton66"
        Me.RadioButton66.Location = New System.Drawing.Point(20, 80)
        Me.RadioButton66.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton66.TabIndex = 170
        Me.RadioButton66.Text = "RadioButton66"
        Me.TabPage6.Controls.Add(Me.RadioButton66)
        '
        'RadioButton67
        '
        Me.RadioButton67.Name = "RadioButton67"
        Me.RadioButton67.Location = New System.Drawing.Point(260, 80)
        Me.RadioButton67.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton67.TabIndex = 171
        Me.RadioButton67.Text = "RadioButton67"
        Me.TabPage6.Controls.Add(Me.RadioButton67)
        '
        'GroupBox39
        '
        Me.GroupBox39.Name = "GroupBox39"
        Me.GroupBox39.Location = New System.Drawing.Point(500, 80)
        Me.GroupBox39.Size = New System.Drawing.Size(230, 26)
        Me.GroupBox39.TabIndex = 172
        Me.GroupBox39.Text = "GroupBox39"
        Me.TabPage6.Controls.Add(Me.GroupBox39)
        '
        'RadioButton68
        '
        Me.RadioButton68.Name = "RadioButton68"
        Me.RadioButton68.Location = New System.Drawing.Point(740, 80)
        Me.RadioButton68.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton68.TabIndex = 173
        Me.RadioButton68.Text = "RadioButton68"
        Me.TabPage6.Controls.Add(Me.RadioButton68)
        '
        'RadioButton69
        '
        Me.RadioButton69.Name = "RadioButton69"
        Me.RadioButton69.Location = New System.Drawing.Point(20, 110)
        Me.RadioButton69.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton69.TabIndex = 174
        Me.RadioButton69.Text = "RadioButton69"
        Me.TabPage6.Controls.Add(Me.RadioButton69)
        '
        'RadioButton70
        '
        Me.RadioButton70.Name = "RadioButton70"
        Me.RadioButton70.Location = New System.Drawing.Point(260, 110)
        Me.RadioButton70.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton70.TabIndex = 175
        Me.RadioButton70.Text = "RadioButton70"
        Me.TabPage6.Controls.Add(Me.RadioButton70)
        '
        'RadioButton71
        '
        Me.RadioButton71.Name = "RadioButton71"
        Me.RadioButton71.Location = New System.Drawing.Point(500, 110)
        Me.RadioButton71.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton71.TabIndex = 176
        Me.RadioButton71.Text = "RadioButton71"
        Me.TabPage6.Controls.Add(Me.RadioButton71)
        '
        'RadioButton72
        '
        Me.RadioButton72.Name = "RadioButton72"
        Me.RadioButton72.Location = New System.Drawing.Point(740, 110)
        Me.RadioButton72.Size = New System.Drawing.Size(230, 26)
        Me.RadioButton72.TabIndex = 177
        Me.RadioButton72.Text = "RadioButton72"
        Me.TabPage6.Controls.Add(Me.RadioButton72)
        '
        'Label1
        '
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(20, 140)
        Me.Label1.Size = New System.Drawing.Size(230, 26)
        Me.Label1.TabIndex = 178
        Me.Label1.Text = "Label1"
        Me.TabPage6.Controls.Add(Me.Label1)
        '
        'Label17
        '
        Me.Label17.Name = "Label17"
        Me.Label17.Location = New System.Drawing.Point(260, 140)
        Me.Label17.Size = New System.Drawing.Size(230, 26)
        Me.Label17.TabIndex = 179
        Me.Label17.Text = "Label17"
        Me.TabPage6.Controls.Add(Me.Label17)
        '
        'f登録_職員画面
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1020, 767)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f登録_職員画面"
        Me.Text = "f登録_職員画面"
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl姓_かな As System.Windows.Forms.Label
    Friend WithEvents lbl名_かな As System.Windows.Forms.Label
    Friend WithEvents lbl姓 As System.Windows.Forms.Label
    Friend WithEvents lbl名 As System.Windows.Forms.Label
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents lbl職員コード As System.Windows.Forms.Label
    Friend WithEvents txt職員コード As System.Windows.Forms.TextBox
    Friend WithEvents lbl職員名称 As System.Windows.Forms.Label
    Friend WithEvents txt職員名称_姓 As System.Windows.Forms.TextBox
    Friend WithEvents txt職員名称_名 As System.Windows.Forms.TextBox
    Friend WithEvents lbl職員名称F As System.Windows.Forms.Label
    Friend WithEvents txt職員名称_姓F As System.Windows.Forms.TextBox
    Friend WithEvents txt職員名称_名F As System.Windows.Forms.TextBox
    Friend WithEvents chk有効フラグ As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類43_サービス計画 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl職員区分43 As System.Windows.Forms.Label
    Friend WithEvents cmb職員区分43 As System.Windows.Forms.ComboBox
    Friend WithEvents chk担当業務43_介護支援専門員 As System.Windows.Forms.CheckBox
    Friend WithEvents chk資格_介護支援専門員 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl介護支援専門員番号 As System.Windows.Forms.Label
    Friend WithEvents txt介護支援専門員番号 As System.Windows.Forms.TextBox
    Friend WithEvents lbl常勤換算時間 As System.Windows.Forms.Label
    Friend WithEvents txt常勤換算時間 As System.Windows.Forms.TextBox
    Friend WithEvents chk担当業務_訪福祉用具専門相談員 As System.Windows.Forms.CheckBox
End Class
