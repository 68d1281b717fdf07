<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f利用者請求
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GroupBox3 As System.Windows.Forms.GroupBox
        Dim GroupBox6 As System.Windows.Forms.GroupBox
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f利用者請求))
        Me.chk夜間訪問 = New System.Windows.Forms.CheckBox()
        Me.chk医療訪問看護 = New System.Windows.Forms.CheckBox()
        Me.chk定期巡回 = New System.Windows.Forms.CheckBox()
        Me.chk保険外 = New System.Windows.Forms.CheckBox()
        Me.chk認知通所 = New System.Windows.Forms.CheckBox()
        Me.chk療養指導 = New System.Windows.Forms.CheckBox()
        Me.chk用具貸与 = New System.Windows.Forms.CheckBox()
        Me.chk通所リハビリ = New System.Windows.Forms.CheckBox()
        Me.chk地域通所 = New System.Windows.Forms.CheckBox()
        Me.chk通所介護 = New System.Windows.Forms.CheckBox()
        Me.chk訪問リハビリ = New System.Windows.Forms.CheckBox()
        Me.chk訪問看護 = New System.Windows.Forms.CheckBox()
        Me.chk訪問入浴 = New System.Windows.Forms.CheckBox()
        Me.chk訪問介護 = New System.Windows.Forms.CheckBox()
        Me.pnl対象者個別Buttons = New System.Windows.Forms.Panel()
        Me.btn対象者支払方法 = New System.Windows.Forms.Button()
        Me.btn対象者全解除 = New System.Windows.Forms.Button()
        Me.btn対象者全選択 = New System.Windows.Forms.Button()
        Me.base1 = New System.Windows.Forms.Panel()
        Me.lbl中止理由01 = New System.Windows.Forms.Label()
        Me.lbl中止日付01 = New System.Windows.Forms.Label()
        Me.lbl被保番号01 = New System.Windows.Forms.Label()
        Me.lbl氏名01 = New System.Windows.Forms.Label()
        Me.scrl対象者リスト = New System.Windows.Forms.VScrollBar()
        Me.base対象者リスト = New System.Windows.Forms.PictureBox()
        Me.MySelectYomi1 = New FirstCareV5.MySelectYomi()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.radio個別 = New System.Windows.Forms.RadioButton()
        Me.radio一括 = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.grp請求対象指定 = New System.Windows.Forms.GroupBox()
        Me.lbl選択利用者数 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl表示利用者数 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cmb請求対象年月 = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.btn請求計算 = New System.Windows.Forms.Button()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.grp印刷出力 = New System.Windows.Forms.GroupBox()
        Me.lbl消費税 = New System.Windows.Forms.Label()
        Me.lbl消費税_見出し = New System.Windows.Forms.Label()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.pnlタイトル設定有無 = New System.Windows.Forms.Panel()
        Me.lbタイトル設定有無 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblタイトル設定 = New System.Windows.Forms.Label()
        Me.lbl請求書領収書印刷 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.chkご利用日を領収書にも印刷 = New System.Windows.Forms.CheckBox()
        Me.chk税区分を印刷しない = New System.Windows.Forms.CheckBox()
        Me.chk保険外のご利用日を印刷する = New System.Windows.Forms.CheckBox()
        Me.chkご利用日を印刷する = New System.Windows.Forms.CheckBox()
        Me.chk金額０円でも印刷する = New System.Windows.Forms.CheckBox()
        Me.txt領収書_備考 = New System.Windows.Forms.TextBox()
        Me.chk医療費控除の金額を印刷する = New System.Windows.Forms.CheckBox()
        Me.txt請求書_備考 = New System.Windows.Forms.TextBox()
        Me.chk医療系の介護保険サービスを併せて利用する場合のみ医療費控除の対象となります_文言 = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.radio領収書_備考 = New System.Windows.Forms.RadioButton()
        Me.radio請求書_備考 = New System.Windows.Forms.RadioButton()
        Me.住所 = New System.Windows.Forms.GroupBox()
        Me.my郵便番号 = New FirstCareV5.cMy郵便番号()
        Me.txt住所1 = New System.Windows.Forms.TextBox()
        Me.hist市区町村 = New FirstCareV5.MyHistoryCombo()
        Me.hist都道府県 = New FirstCareV5.MyHistoryCombo()
        Me.cmb事業所情報 = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.My電話番号 = New FirstCareV5.MyTel()
        Me.btn右の事業所情報を反映 = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txt住所2 = New System.Windows.Forms.TextBox()
        Me.txt名称 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.txt介護と医療と保険外サービス = New System.Windows.Forms.TextBox()
        Me.txt介護と医療 = New System.Windows.Forms.TextBox()
        Me.txt医療と保険外サービス = New System.Windows.Forms.TextBox()
        Me.txt医療のみ = New System.Windows.Forms.TextBox()
        Me.txt介護と保険外サービス = New System.Windows.Forms.TextBox()
        Me.txt保険外サービスのみ = New System.Windows.Forms.TextBox()
        Me.txt介護のみ = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btn売掛入金管理へ反映 = New System.Windows.Forms.Button()
        Me.btn請求一覧印刷 = New System.Windows.Forms.Button()
        Me.btn請求書_領収書印刷 = New System.Windows.Forms.Button()
        Me.btnCSV = New System.Windows.Forms.Button()
        Me.lbl合計 = New System.Windows.Forms.Label()
        Me.lbl合計_見出し = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.lbl用具貸与 = New System.Windows.Forms.Label()
        Me.lbl用具貸与_人数 = New System.Windows.Forms.Label()
        Me.lbl用具貸与_金額 = New System.Windows.Forms.Label()
        Me.PictureBox18 = New System.Windows.Forms.PictureBox()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.lbl地域通所_金額 = New System.Windows.Forms.Label()
        Me.lbl地域通所_人数 = New System.Windows.Forms.Label()
        Me.lbl地域通所 = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.lbl夜間訪問_金額 = New System.Windows.Forms.Label()
        Me.lbl夜間訪問_人数 = New System.Windows.Forms.Label()
        Me.lbl夜間訪問 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.chk医療保険請求額を出力 = New System.Windows.Forms.CheckBox()
        Me.lbl医療訪問看護 = New System.Windows.Forms.Label()
        Me.lbl医療訪問看護_金額 = New System.Windows.Forms.Label()
        Me.lbl医療訪問看護_人数 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.lbl保険外 = New System.Windows.Forms.Label()
        Me.lbl保険外_人数 = New System.Windows.Forms.Label()
        Me.lbl保険外_金額 = New System.Windows.Forms.Label()
        Me.PictureBox21 = New System.Windows.Forms.PictureBox()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.lbl認知通所 = New System.Windows.Forms.Label()
        Me.lbl認知通所_人数 = New System.Windows.Forms.Label()
        Me.lbl認知通所_金額 = New System.Windows.Forms.Label()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.lbl定期巡回 = New System.Windows.Forms.Label()
        Me.lbl定期巡回_人数 = New System.Windows.Forms.Label()
        Me.lbl定期巡回_金額 = New System.Windows.Forms.Label()
        Me.PictureBox23 = New System.Windows.Forms.PictureBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.lbl療養指導 = New System.Windows.Forms.Label()
        Me.lbl療養指導_人数 = New System.Windows.Forms.Label()
        Me.lbl療養指導_金額 = New System.Windows.Forms.Label()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.lbl通所リハビリ = New System.Windows.Forms.Label()
        Me.lbl通所リハビリ_人数 = New System.Windows.Forms.Label()
        Me.lbl通所リハビリ_金額 = New System.Windows.Forms.Label()
        Me.PictureBox19 = New System.Windows.Forms.PictureBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.lbl通所介護 = New System.Windows.Forms.Label()
        Me.lbl通所介護_人数 = New System.Windows.Forms.Label()
        Me.lbl通所介護_金額 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.lbl訪問リハビリ = New System.Windows.Forms.Label()
        Me.lbl訪問リハビリ_人数 = New System.Windows.Forms.Label()
        Me.lbl訪問リハビリ_金額 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.lbl訪問看護 = New System.Windows.Forms.Label()
        Me.lbl訪問看護_人数 = New System.Windows.Forms.Label()
        Me.lbl訪問看護_金額 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.lbl訪問入浴 = New System.Windows.Forms.Label()
        Me.lbl訪問入浴_人数 = New System.Windows.Forms.Label()
        Me.lbl訪問入浴_金額 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.lbl訪問介護 = New System.Windows.Forms.Label()
        Me.lbl訪問介護_人数 = New System.Windows.Forms.Label()
        Me.lbl訪問介護_金額 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chk窓付き封筒_利用者名を窓内に印字 = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.chk領収日空欄元号印字 = New System.Windows.Forms.CheckBox()
        Me.txt引き落とし日文言２ = New System.Windows.Forms.TextBox()
        Me.txt引き落とし日文言１ = New System.Windows.Forms.TextBox()
        Me.chk引き落とし日印字 = New System.Windows.Forms.CheckBox()
        Me.date引落日 = New FirstCareV5.MyDate()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.num医療費控除額 = New FirstCareV5.MyNumeric()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.date領収日 = New FirstCareV5.MyDate()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chk領収書_控 = New System.Windows.Forms.CheckBox()
        Me.chk領収書 = New System.Windows.Forms.CheckBox()
        Me.chk請求書_控 = New System.Windows.Forms.CheckBox()
        Me.chk請求書 = New System.Windows.Forms.CheckBox()
        Me.date請求日 = New FirstCareV5.MyDate()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.chk窓付き封筒対応 = New System.Windows.Forms.CheckBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btn初回加算の算定利用者をチェック = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.gb医療費控除再チェック = New System.Windows.Forms.GroupBox()
        Me.btn医療費控除利用者存在チェック = New System.Windows.Forms.Button()
        Me.btn帳票類の印刷 = New FirstCareV5.MyButton()
        Me.btn請求対象の計算 = New FirstCareV5.MyButton()
        GroupBox6 = New System.Windows.Forms.GroupBox()
        GroupBox3 = New System.Windows.Forms.GroupBox()
        GroupBox6.SuspendLayout()
        GroupBox3.SuspendLayout()
        Me.pnl対象者個別Buttons.SuspendLayout()
        Me.base1.SuspendLayout()
        CType(Me.base対象者リスト, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp請求対象指定.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp印刷出力.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.pnlタイトル設定有無.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.住所.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel13.SuspendLayout()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel19.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel18.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel17.SuspendLayout()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel16.SuspendLayout()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel15.SuspendLayout()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel14.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel12.SuspendLayout()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.gb医療費控除再チェック.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox6
        '
        GroupBox6.Controls.Add(Me.chk夜間訪問)
        GroupBox6.Controls.Add(Me.chk医療訪問看護)
        GroupBox6.Controls.Add(Me.chk定期巡回)
        GroupBox6.Controls.Add(Me.chk保険外)
        GroupBox6.Controls.Add(Me.chk認知通所)
        GroupBox6.Controls.Add(Me.chk療養指導)
        GroupBox6.Controls.Add(Me.chk用具貸与)
        GroupBox6.Controls.Add(Me.chk通所リハビリ)
        GroupBox6.Controls.Add(Me.chk地域通所)
        GroupBox6.Controls.Add(Me.chk通所介護)
        GroupBox6.Controls.Add(Me.chk訪問リハビリ)
        GroupBox6.Controls.Add(Me.chk訪問看護)
        GroupBox6.Controls.Add(Me.chk訪問入浴)
        GroupBox6.Controls.Add(Me.chk訪問介護)
        GroupBox6.ForeColor = System.Drawing.Color.Black
        GroupBox6.Location = New System.Drawing.Point(17, 67)
        GroupBox6.Name = "GroupBox6"
        GroupBox6.Size = New System.Drawing.Size(387, 105)
        GroupBox6.TabIndex = 325
        GroupBox6.TabStop = False
        GroupBox6.Text = "サービス種類の指定"
        '
        'chk夜間訪問
        '
        Me.chk夜間訪問.AutoSize = True
        Me.chk夜間訪問.ForeColor = System.Drawing.Color.Black
        Me.chk夜間訪問.Location = New System.Drawing.Point(222, 62)
        Me.chk夜間訪問.Name = "chk夜間訪問"
        Me.chk夜間訪問.Size = New System.Drawing.Size(132, 16)
        Me.chk夜間訪問.TabIndex = 17
        Me.chk夜間訪問.Text = "夜間対応型訪問介護"
        Me.chk夜間訪問.UseVisualStyleBackColor = True
        '
        'chk医療訪問看護
        '
        Me.chk医療訪問看護.AutoSize = True
        Me.chk医療訪問看護.ForeColor = System.Drawing.Color.Maroon
        Me.chk医療訪問看護.Location = New System.Drawing.Point(289, 18)
        Me.chk医療訪問看護.Name = "chk医療訪問看護"
        Me.chk医療訪問看護.Size = New System.Drawing.Size(96, 16)
        Me.chk医療訪問看護.TabIndex = 16
        Me.chk医療訪問看護.Text = "医療訪問看護"
        Me.chk医療訪問看護.UseVisualStyleBackColor = True
        '
        'chk定期巡回
        '
        Me.chk定期巡回.AutoSize = True
        Me.chk定期巡回.ForeColor = System.Drawing.Color.Black
        Me.chk定期巡回.Location = New System.Drawing.Point(8, 62)
        Me.chk定期巡回.Name = "chk定期巡回"
        Me.chk定期巡回.Size = New System.Drawing.Size(72, 16)
        Me.chk定期巡回.TabIndex = 14
        Me.chk定期巡回.Text = "定期巡回"
        Me.chk定期巡回.UseVisualStyleBackColor = True
        '
        'chk保険外
        '
        Me.chk保険外.AutoSize = True
        Me.chk保険外.ForeColor = System.Drawing.Color.Black
        Me.chk保険外.Location = New System.Drawing.Point(287, 83)
        Me.chk保険外.Name = "chk保険外"
        Me.chk保険外.Size = New System.Drawing.Size(97, 16)
        Me.chk保険外.TabIndex = 15
        Me.chk保険外.Text = "保険外サービス"
        Me.chk保険外.UseVisualStyleBackColor = True
        '
        'chk認知通所
        '
        Me.chk認知通所.AutoSize = True
        Me.chk認知通所.ForeColor = System.Drawing.Color.Black
        Me.chk認知通所.Location = New System.Drawing.Point(8, 83)
        Me.chk認知通所.Name = "chk認知通所"
        Me.chk認知通所.Size = New System.Drawing.Size(144, 16)
        Me.chk認知通所.TabIndex = 13
        Me.chk認知通所.Text = "認知症対応型通所介護"
        Me.chk認知通所.UseVisualStyleBackColor = True
        '
        'chk療養指導
        '
        Me.chk療養指導.AutoSize = True
        Me.chk療養指導.ForeColor = System.Drawing.Color.Black
        Me.chk療養指導.Location = New System.Drawing.Point(91, 63)
        Me.chk療養指導.Name = "chk療養指導"
        Me.chk療養指導.Size = New System.Drawing.Size(120, 16)
        Me.chk療養指導.TabIndex = 9
        Me.chk療養指導.Text = "居宅療養管理指導"
        Me.chk療養指導.UseVisualStyleBackColor = True
        '
        'chk用具貸与
        '
        Me.chk用具貸与.AutoSize = True
        Me.chk用具貸与.ForeColor = System.Drawing.Color.Black
        Me.chk用具貸与.Location = New System.Drawing.Point(289, 41)
        Me.chk用具貸与.Name = "chk用具貸与"
        Me.chk用具貸与.Size = New System.Drawing.Size(96, 16)
        Me.chk用具貸与.TabIndex = 7
        Me.chk用具貸与.Text = "福祉用具貸与"
        Me.chk用具貸与.UseVisualStyleBackColor = True
        '
        'chk通所リハビリ
        '
        Me.chk通所リハビリ.AutoSize = True
        Me.chk通所リハビリ.ForeColor = System.Drawing.Color.Black
        Me.chk通所リハビリ.Location = New System.Drawing.Point(197, 41)
        Me.chk通所リハビリ.Name = "chk通所リハビリ"
        Me.chk通所リハビリ.Size = New System.Drawing.Size(80, 16)
        Me.chk通所リハビリ.TabIndex = 6
        Me.chk通所リハビリ.Text = "通所リハビリ"
        Me.chk通所リハビリ.UseVisualStyleBackColor = True
        '
        'chk地域通所
        '
        Me.chk地域通所.AutoSize = True
        Me.chk地域通所.ForeColor = System.Drawing.Color.Black
        Me.chk地域通所.Location = New System.Drawing.Point(154, 83)
        Me.chk地域通所.Name = "chk地域通所"
        Me.chk地域通所.Size = New System.Drawing.Size(132, 16)
        Me.chk地域通所.TabIndex = 5
        Me.chk地域通所.Text = "地域密着型通所介護"
        Me.chk地域通所.UseVisualStyleBackColor = True
        '
        'chk通所介護
        '
        Me.chk通所介護.AutoSize = True
        Me.chk通所介護.ForeColor = System.Drawing.Color.Black
        Me.chk通所介護.Location = New System.Drawing.Point(91, 41)
        Me.chk通所介護.Name = "chk通所介護"
        Me.chk通所介護.Size = New System.Drawing.Size(72, 16)
        Me.chk通所介護.TabIndex = 5
        Me.chk通所介護.Text = "通所介護"
        Me.chk通所介護.UseVisualStyleBackColor = True
        '
        'chk訪問リハビリ
        '
        Me.chk訪問リハビリ.AutoSize = True
        Me.chk訪問リハビリ.ForeColor = System.Drawing.Color.Black
        Me.chk訪問リハビリ.Location = New System.Drawing.Point(8, 41)
        Me.chk訪問リハビリ.Name = "chk訪問リハビリ"
        Me.chk訪問リハビリ.Size = New System.Drawing.Size(80, 16)
        Me.chk訪問リハビリ.TabIndex = 4
        Me.chk訪問リハビリ.Text = "訪問リハビリ"
        Me.chk訪問リハビリ.UseVisualStyleBackColor = True
        '
        'chk訪問看護
        '
        Me.chk訪問看護.AutoSize = True
        Me.chk訪問看護.ForeColor = System.Drawing.Color.Black
        Me.chk訪問看護.Location = New System.Drawing.Point(197, 20)
        Me.chk訪問看護.Name = "chk訪問看護"
        Me.chk訪問看護.Size = New System.Drawing.Size(72, 16)
        Me.chk訪問看護.TabIndex = 3
        Me.chk訪問看護.Text = "訪問看護"
        Me.chk訪問看護.UseVisualStyleBackColor = True
        '
        'chk訪問入浴
        '
        Me.chk訪問入浴.AutoSize = True
        Me.chk訪問入浴.ForeColor = System.Drawing.Color.Black
        Me.chk訪問入浴.Location = New System.Drawing.Point(91, 20)
        Me.chk訪問入浴.Name = "chk訪問入浴"
        Me.chk訪問入浴.Size = New System.Drawing.Size(96, 16)
        Me.chk訪問入浴.TabIndex = 2
        Me.chk訪問入浴.Text = "訪問入浴介護"
        Me.chk訪問入浴.UseVisualStyleBackColor = True
        '
        'chk訪問介護
        '
        Me.chk訪問介護.AutoSize = True
        Me.chk訪問介護.ForeColor = System.Drawing.Color.Black
        Me.chk訪問介護.Location = New System.Drawing.Point(8, 20)
        Me.chk訪問介護.Name = "chk訪問介護"
        Me.chk訪問介護.Size = New System.Drawing.Size(72, 16)
        Me.chk訪問介護.TabIndex = 1
        Me.chk訪問介護.Text = "訪問介護"
        Me.chk訪問介護.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        GroupBox3.Controls.Add(Me.pnl対象者個別Buttons)
        GroupBox3.Controls.Add(Me.base1)
        GroupBox3.Controls.Add(Me.MySelectYomi1)
        GroupBox3.Controls.Add(Me.Panel3)
        GroupBox3.Controls.Add(Me.Label5)
        GroupBox3.Controls.Add(Me.PictureBox5)
        GroupBox3.ForeColor = System.Drawing.Color.Black
        GroupBox3.Location = New System.Drawing.Point(17, 181)
        GroupBox3.Name = "GroupBox3"
        GroupBox3.Size = New System.Drawing.Size(387, 327)
        GroupBox3.TabIndex = 318
        GroupBox3.TabStop = False
        GroupBox3.Text = "対象者の指定"
        '
        'pnl対象者個別Buttons
        '
        Me.pnl対象者個別Buttons.Controls.Add(Me.btn対象者支払方法)
        Me.pnl対象者個別Buttons.Controls.Add(Me.btn対象者全解除)
        Me.pnl対象者個別Buttons.Controls.Add(Me.btn対象者全選択)
        Me.pnl対象者個別Buttons.Location = New System.Drawing.Point(124, 14)
        Me.pnl対象者個別Buttons.Name = "pnl対象者個別Buttons"
        Me.pnl対象者個別Buttons.Size = New System.Drawing.Size(225, 24)
        Me.pnl対象者個別Buttons.TabIndex = 358
        '
        'btn対象者支払方法
        '
        Me.btn対象者支払方法.ForeColor = System.Drawing.Color.Black
        Me.btn対象者支払方法.Location = New System.Drawing.Point(110, 1)
        Me.btn対象者支払方法.Name = "btn対象者支払方法"
        Me.btn対象者支払方法.Size = New System.Drawing.Size(112, 23)
        Me.btn対象者支払方法.TabIndex = 359
        Me.btn対象者支払方法.Text = "支払い方法で選択"
        Me.btn対象者支払方法.UseVisualStyleBackColor = True
        '
        'btn対象者全解除
        '
        Me.btn対象者全解除.ForeColor = System.Drawing.Color.Black
        Me.btn対象者全解除.Location = New System.Drawing.Point(55, 1)
        Me.btn対象者全解除.Name = "btn対象者全解除"
        Me.btn対象者全解除.Size = New System.Drawing.Size(50, 23)
        Me.btn対象者全解除.TabIndex = 358
        Me.btn対象者全解除.Text = "全解除"
        Me.btn対象者全解除.UseVisualStyleBackColor = True
        '
        'btn対象者全選択
        '
        Me.btn対象者全選択.ForeColor = System.Drawing.Color.Black
        Me.btn対象者全選択.Location = New System.Drawing.Point(1, 1)
        Me.btn対象者全選択.Name = "btn対象者全選択"
        Me.btn対象者全選択.Size = New System.Drawing.Size(50, 23)
        Me.btn対象者全選択.TabIndex = 356
        Me.btn対象者全選択.Text = "全選択"
        Me.btn対象者全選択.UseVisualStyleBackColor = True
        '
        'base1
        '
        Me.base1.Controls.Add(Me.lbl中止理由01)
        Me.base1.Controls.Add(Me.lbl中止日付01)
        Me.base1.Controls.Add(Me.lbl被保番号01)
        Me.base1.Controls.Add(Me.lbl氏名01)
        Me.base1.Controls.Add(Me.scrl対象者リスト)
        Me.base1.Controls.Add(Me.base対象者リスト)
        Me.base1.Location = New System.Drawing.Point(11, 79)
        Me.base1.Name = "base1"
        Me.base1.Size = New System.Drawing.Size(374, 240)
        Me.base1.TabIndex = 344
        '
        'lbl中止理由01
        '
        Me.lbl中止理由01.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl中止理由01.ForeColor = System.Drawing.Color.Black
        Me.lbl中止理由01.Location = New System.Drawing.Point(295, 0)
        Me.lbl中止理由01.Name = "lbl中止理由01"
        Me.lbl中止理由01.Size = New System.Drawing.Size(71, 14)
        Me.lbl中止理由01.TabIndex = 347
        Me.lbl中止理由01.Text = "0123456789"
        '
        'lbl中止日付01
        '
        Me.lbl中止日付01.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl中止日付01.ForeColor = System.Drawing.Color.Black
        Me.lbl中止日付01.Location = New System.Drawing.Point(192, 0)
        Me.lbl中止日付01.Name = "lbl中止日付01"
        Me.lbl中止日付01.Size = New System.Drawing.Size(102, 14)
        Me.lbl中止日付01.TabIndex = 346
        Me.lbl中止日付01.Text = "平成20年10月12日"
        '
        'lbl被保番号01
        '
        Me.lbl被保番号01.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl被保番号01.ForeColor = System.Drawing.Color.Black
        Me.lbl被保番号01.Location = New System.Drawing.Point(98, 0)
        Me.lbl被保番号01.Name = "lbl被保番号01"
        Me.lbl被保番号01.Size = New System.Drawing.Size(110, 14)
        Me.lbl被保番号01.TabIndex = 345
        Me.lbl被保番号01.Text = "0123456789"
        '
        'lbl氏名01
        '
        Me.lbl氏名01.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl氏名01.ForeColor = System.Drawing.Color.Black
        Me.lbl氏名01.Location = New System.Drawing.Point(2, 0)
        Me.lbl氏名01.Name = "lbl氏名01"
        Me.lbl氏名01.Size = New System.Drawing.Size(98, 14)
        Me.lbl氏名01.TabIndex = 344
        Me.lbl氏名01.Text = "山田　花子"
        '
        'scrl対象者リスト
        '
        Me.scrl対象者リスト.Dock = System.Windows.Forms.DockStyle.Right
        Me.scrl対象者リスト.Location = New System.Drawing.Point(357, 0)
        Me.scrl対象者リスト.Name = "scrl対象者リスト"
        Me.scrl対象者リスト.Size = New System.Drawing.Size(17, 240)
        Me.scrl対象者リスト.TabIndex = 341
        '
        'base対象者リスト
        '
        Me.base対象者リスト.Dock = System.Windows.Forms.DockStyle.Fill
        Me.base対象者リスト.Location = New System.Drawing.Point(0, 0)
        Me.base対象者リスト.Name = "base対象者リスト"
        Me.base対象者リスト.Size = New System.Drawing.Size(374, 240)
        Me.base対象者リスト.TabIndex = 337
        Me.base対象者リスト.TabStop = False
        '
        'MySelectYomi1
        '
        Me.MySelectYomi1.Location = New System.Drawing.Point(155, 40)
        Me.MySelectYomi1.Name = "MySelectYomi1"
        Me.MySelectYomi1.Size = New System.Drawing.Size(223, 19)
        Me.MySelectYomi1.TabIndex = 330
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.radio個別)
        Me.Panel3.Controls.Add(Me.radio一括)
        Me.Panel3.Location = New System.Drawing.Point(15, 15)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(103, 23)
        Me.Panel3.TabIndex = 315
        '
        'radio個別
        '
        Me.radio個別.AutoSize = True
        Me.radio個別.ForeColor = System.Drawing.Color.Black
        Me.radio個別.Location = New System.Drawing.Point(54, 4)
        Me.radio個別.Name = "radio個別"
        Me.radio個別.Size = New System.Drawing.Size(47, 16)
        Me.radio個別.TabIndex = 1
        Me.radio個別.TabStop = True
        Me.radio個別.Text = "個別"
        Me.radio個別.UseVisualStyleBackColor = True
        '
        'radio一括
        '
        Me.radio一括.AutoSize = True
        Me.radio一括.ForeColor = System.Drawing.Color.Black
        Me.radio一括.Location = New System.Drawing.Point(3, 4)
        Me.radio一括.Name = "radio一括"
        Me.radio一括.Size = New System.Drawing.Size(47, 16)
        Me.radio一括.TabIndex = 0
        Me.radio一括.TabStop = True
        Me.radio一括.Text = "一括"
        Me.radio一括.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(22, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(342, 12)
        Me.Label5.TabIndex = 295
        Me.Label5.Text = "利用者氏名　　　 被保険者番号　　　　サービス中止日付／中止理由"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(13, 60)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(366, 21)
        Me.PictureBox5.TabIndex = 290
        Me.PictureBox5.TabStop = False
        '
        'grp請求対象指定
        '
        Me.grp請求対象指定.Controls.Add(Me.lbl選択利用者数)
        Me.grp請求対象指定.Controls.Add(Me.Label3)
        Me.grp請求対象指定.Controls.Add(Me.lbl表示利用者数)
        Me.grp請求対象指定.Controls.Add(Me.Label1)
        Me.grp請求対象指定.Controls.Add(Me.Label4)
        Me.grp請求対象指定.Controls.Add(GroupBox6)
        Me.grp請求対象指定.Controls.Add(Me.GroupBox5)
        Me.grp請求対象指定.Controls.Add(GroupBox3)
        Me.grp請求対象指定.Controls.Add(Me.btn請求計算)
        Me.grp請求対象指定.ForeColor = System.Drawing.Color.Blue
        Me.grp請求対象指定.Location = New System.Drawing.Point(18, 42)
        Me.grp請求対象指定.Name = "grp請求対象指定"
        Me.grp請求対象指定.Size = New System.Drawing.Size(408, 553)
        Me.grp請求対象指定.TabIndex = 318
        Me.grp請求対象指定.TabStop = False
        Me.grp請求対象指定.Text = "請求対象指定"
        '
        'lbl選択利用者数
        '
        Me.lbl選択利用者数.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl選択利用者数.ForeColor = System.Drawing.Color.Black
        Me.lbl選択利用者数.Location = New System.Drawing.Point(271, 530)
        Me.lbl選択利用者数.Name = "lbl選択利用者数"
        Me.lbl選択利用者数.Size = New System.Drawing.Size(45, 12)
        Me.lbl選択利用者数.TabIndex = 354
        Me.lbl選択利用者数.Text = "xxx 名"
        Me.lbl選択利用者数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(194, 530)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 12)
        Me.Label3.TabIndex = 353
        Me.Label3.Text = "選択利用者数："
        '
        'lbl表示利用者数
        '
        Me.lbl表示利用者数.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl表示利用者数.ForeColor = System.Drawing.Color.Black
        Me.lbl表示利用者数.Location = New System.Drawing.Point(88, 530)
        Me.lbl表示利用者数.Name = "lbl表示利用者数"
        Me.lbl表示利用者数.Size = New System.Drawing.Size(47, 12)
        Me.lbl表示利用者数.TabIndex = 352
        Me.lbl表示利用者数.Text = "xxx 名"
        Me.lbl表示利用者数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(11, 530)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 12)
        Me.Label1.TabIndex = 327
        Me.Label1.Text = "全体利用者数："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 511)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(393, 12)
        Me.Label4.TabIndex = 326
        Me.Label4.Text = "※全ての請求対象の指定が済みましたら「請求計算」のボタンをクリックしてください。"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cmb請求対象年月)
        Me.GroupBox5.Controls.Add(Me.Label34)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Black
        Me.GroupBox5.Location = New System.Drawing.Point(17, 18)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(387, 43)
        Me.GroupBox5.TabIndex = 323
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "請求対象年月の指定"
        '
        'cmb請求対象年月
        '
        Me.cmb請求対象年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb請求対象年月.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb請求対象年月.ForeColor = System.Drawing.Color.Black
        Me.cmb請求対象年月.FormattingEnabled = True
        Me.cmb請求対象年月.Location = New System.Drawing.Point(98, 14)
        Me.cmb請求対象年月.Name = "cmb請求対象年月"
        Me.cmb請求対象年月.Size = New System.Drawing.Size(121, 23)
        Me.cmb請求対象年月.TabIndex = 339
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(15, 21)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(77, 12)
        Me.Label34.TabIndex = 85
        Me.Label34.Text = "請求対象年月"
        '
        'btn請求計算
        '
        Me.btn請求計算.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.btn請求計算.ForeColor = System.Drawing.Color.Black
        Me.btn請求計算.Location = New System.Drawing.Point(319, 526)
        Me.btn請求計算.Name = "btn請求計算"
        Me.btn請求計算.Size = New System.Drawing.Size(75, 21)
        Me.btn請求計算.TabIndex = 293
        Me.btn請求計算.Text = "請求計算"
        Me.btn請求計算.UseVisualStyleBackColor = True
        '
        'PictureBox17
        '
        Me.PictureBox17.Image = CType(resources.GetObject("PictureBox17.Image"), System.Drawing.Image)
        Me.PictureBox17.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(305, 20)
        Me.PictureBox17.TabIndex = 306
        Me.PictureBox17.TabStop = False
        '
        'PictureBox12
        '
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(305, 20)
        Me.PictureBox12.TabIndex = 305
        Me.PictureBox12.TabStop = False
        '
        'PictureBox16
        '
        Me.PictureBox16.Image = CType(resources.GetObject("PictureBox16.Image"), System.Drawing.Image)
        Me.PictureBox16.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(305, 20)
        Me.PictureBox16.TabIndex = 304
        Me.PictureBox16.TabStop = False
        '
        'PictureBox15
        '
        Me.PictureBox15.Image = CType(resources.GetObject("PictureBox15.Image"), System.Drawing.Image)
        Me.PictureBox15.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(305, 20)
        Me.PictureBox15.TabIndex = 303
        Me.PictureBox15.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(305, 20)
        Me.PictureBox10.TabIndex = 291
        Me.PictureBox10.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.背景_7_請求
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1020, 667)
        Me.PictureBox1.TabIndex = 263
        Me.PictureBox1.TabStop = False
        '
        'grp印刷出力
        '
        Me.grp印刷出力.Controls.Add(Me.lbl消費税)
        Me.grp印刷出力.Controls.Add(Me.lbl消費税_見出し)
        Me.grp印刷出力.Controls.Add(Me.Panel20)
        Me.grp印刷出力.Controls.Add(Me.pnlタイトル設定有無)
        Me.grp印刷出力.Controls.Add(Me.TableLayoutPanel2)
        Me.grp印刷出力.Controls.Add(Me.TabControl1)
        Me.grp印刷出力.Controls.Add(Me.btn売掛入金管理へ反映)
        Me.grp印刷出力.Controls.Add(Me.btn請求一覧印刷)
        Me.grp印刷出力.Controls.Add(Me.btn請求書_領収書印刷)
        Me.grp印刷出力.Controls.Add(Me.btnCSV)
        Me.grp印刷出力.Controls.Add(Me.lbl合計)
        Me.grp印刷出力.Controls.Add(Me.lbl合計_見出し)
        Me.grp印刷出力.Controls.Add(Me.Label20)
        Me.grp印刷出力.Controls.Add(Me.Panel1)
        Me.grp印刷出力.Controls.Add(Me.GroupBox9)
        Me.grp印刷出力.ForeColor = System.Drawing.Color.Blue
        Me.grp印刷出力.Location = New System.Drawing.Point(432, 65)
        Me.grp印刷出力.Name = "grp印刷出力"
        Me.grp印刷出力.Size = New System.Drawing.Size(552, 582)
        Me.grp印刷出力.TabIndex = 322
        Me.grp印刷出力.TabStop = False
        Me.grp印刷出力.Text = "印刷出力"
        '
        'lbl消費税
        '
        Me.lbl消費税.Location = New System.Drawing.Point(289, 296)
        Me.lbl消費税.Name = "lbl消費税"
        Me.lbl消費税.Size = New System.Drawing.Size(81, 12)
        Me.lbl消費税.TabIndex = 364
        Me.lbl消費税.Text = "\x,xxx,xxx"
        Me.lbl消費税.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl消費税_見出し
        '
        Me.lbl消費税_見出し.AutoSize = True
        Me.lbl消費税_見出し.Location = New System.Drawing.Point(242, 296)
        Me.lbl消費税_見出し.Name = "lbl消費税_見出し"
        Me.lbl消費税_見出し.Size = New System.Drawing.Size(41, 12)
        Me.lbl消費税_見出し.TabIndex = 363
        Me.lbl消費税_見出し.Text = "消費税"
        Me.lbl消費税_見出し.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel20
        '
        Me.Panel20.Controls.Add(Me.LinkLabel1)
        Me.Panel20.Location = New System.Drawing.Point(387, 310)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(159, 19)
        Me.Panel20.TabIndex = 362
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(7, 4)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(151, 12)
        Me.LinkLabel1.TabIndex = 469
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "タイトルの設定方法はこちらから"
        '
        'pnlタイトル設定有無
        '
        Me.pnlタイトル設定有無.Controls.Add(Me.lbタイトル設定有無)
        Me.pnlタイトル設定有無.Location = New System.Drawing.Point(239, 310)
        Me.pnlタイトル設定有無.Name = "pnlタイトル設定有無"
        Me.pnlタイトル設定有無.Size = New System.Drawing.Size(95, 19)
        Me.pnlタイトル設定有無.TabIndex = 357
        '
        'lbタイトル設定有無
        '
        Me.lbタイトル設定有無.ForeColor = System.Drawing.Color.Red
        Me.lbタイトル設定有無.Location = New System.Drawing.Point(3, 3)
        Me.lbタイトル設定有無.Margin = New System.Windows.Forms.Padding(3)
        Me.lbタイトル設定有無.Name = "lbタイトル設定有無"
        Me.lbタイトル設定有無.Size = New System.Drawing.Size(84, 15)
        Me.lbタイトル設定有無.TabIndex = 67
        Me.lbタイトル設定有無.Text = "タイトル設定有り"
        Me.lbタイトル設定有無.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 56.44444!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 43.55556!))
        Me.TableLayoutPanel2.Controls.Add(Me.lblタイトル設定, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lbl請求書領収書印刷, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(6, 310)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(227, 22)
        Me.TableLayoutPanel2.TabIndex = 356
        Me.TableLayoutPanel2.TabStop = True
        '
        'lblタイトル設定
        '
        Me.lblタイトル設定.BackColor = System.Drawing.Color.Transparent
        Me.lblタイトル設定.ForeColor = System.Drawing.Color.Black
        Me.lblタイトル設定.Location = New System.Drawing.Point(128, 2)
        Me.lblタイトル設定.Margin = New System.Windows.Forms.Padding(0)
        Me.lblタイトル設定.Name = "lblタイトル設定"
        Me.lblタイトル設定.Size = New System.Drawing.Size(97, 18)
        Me.lblタイトル設定.TabIndex = 2
        Me.lblタイトル設定.Text = "タイトル設定"
        Me.lblタイトル設定.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl請求書領収書印刷
        '
        Me.lbl請求書領収書印刷.BackColor = System.Drawing.Color.Transparent
        Me.lbl請求書領収書印刷.ForeColor = System.Drawing.Color.Black
        Me.lbl請求書領収書印刷.Location = New System.Drawing.Point(2, 2)
        Me.lbl請求書領収書印刷.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl請求書領収書印刷.Name = "lbl請求書領収書印刷"
        Me.lbl請求書領収書印刷.Size = New System.Drawing.Size(124, 18)
        Me.lbl請求書領収書印刷.TabIndex = 0
        Me.lbl請求書領収書印刷.Text = "請求書・領収書印刷"
        Me.lbl請求書領収書印刷.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.ItemSize = New System.Drawing.Size(62, 17)
        Me.TabControl1.Location = New System.Drawing.Point(6, 311)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(545, 243)
        Me.TabControl1.TabIndex = 355
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.chkご利用日を領収書にも印刷)
        Me.TabPage1.Controls.Add(Me.chk税区分を印刷しない)
        Me.TabPage1.Controls.Add(Me.chk保険外のご利用日を印刷する)
        Me.TabPage1.Controls.Add(Me.chkご利用日を印刷する)
        Me.TabPage1.Controls.Add(Me.chk金額０円でも印刷する)
        Me.TabPage1.Controls.Add(Me.txt領収書_備考)
        Me.TabPage1.Controls.Add(Me.chk医療費控除の金額を印刷する)
        Me.TabPage1.Controls.Add(Me.txt請求書_備考)
        Me.TabPage1.Controls.Add(Me.chk医療系の介護保険サービスを併せて利用する場合のみ医療費控除の対象となります_文言)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.radio領収書_備考)
        Me.TabPage1.Controls.Add(Me.radio請求書_備考)
        Me.TabPage1.Controls.Add(Me.住所)
        Me.TabPage1.ForeColor = System.Drawing.Color.Black
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.TabPage1.Size = New System.Drawing.Size(537, 218)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "請求書・領収書印刷"
        '
        'chkご利用日を領収書にも印刷
        '
        Me.chkご利用日を領収書にも印刷.AutoSize = True
        Me.chkご利用日を領収書にも印刷.Location = New System.Drawing.Point(119, 19)
        Me.chkご利用日を領収書にも印刷.Name = "chkご利用日を領収書にも印刷"
        Me.chkご利用日を領収書にも印刷.Size = New System.Drawing.Size(60, 16)
        Me.chkご利用日を領収書にも印刷.TabIndex = 363
        Me.chkご利用日を領収書にも印刷.Text = "領収書"
        Me.chkご利用日を領収書にも印刷.UseVisualStyleBackColor = True
        '
        'chk税区分を印刷しない
        '
        Me.chk税区分を印刷しない.AutoSize = True
        Me.chk税区分を印刷しない.Location = New System.Drawing.Point(9, 57)
        Me.chk税区分を印刷しない.Name = "chk税区分を印刷しない"
        Me.chk税区分を印刷しない.Size = New System.Drawing.Size(122, 16)
        Me.chk税区分を印刷しない.TabIndex = 362
        Me.chk税区分を印刷しない.Text = "税区分を印刷しない"
        Me.chk税区分を印刷しない.UseVisualStyleBackColor = True
        '
        'chk保険外のご利用日を印刷する
        '
        Me.chk保険外のご利用日を印刷する.AutoSize = True
        Me.chk保険外のご利用日を印刷する.Location = New System.Drawing.Point(24, 19)
        Me.chk保険外のご利用日を印刷する.Name = "chk保険外のご利用日を印刷する"
        Me.chk保険外のご利用日を印刷する.Size = New System.Drawing.Size(96, 16)
        Me.chk保険外のご利用日を印刷する.TabIndex = 361
        Me.chk保険外のご利用日を印刷する.Text = "保険外利用日"
        Me.chk保険外のご利用日を印刷する.UseVisualStyleBackColor = True
        '
        'chkご利用日を印刷する
        '
        Me.chkご利用日を印刷する.AutoSize = True
        Me.chkご利用日を印刷する.Location = New System.Drawing.Point(9, 3)
        Me.chkご利用日を印刷する.Name = "chkご利用日を印刷する"
        Me.chkご利用日を印刷する.Size = New System.Drawing.Size(121, 16)
        Me.chkご利用日を印刷する.TabIndex = 360
        Me.chkご利用日を印刷する.Text = "ご利用日を印刷する"
        Me.chkご利用日を印刷する.UseVisualStyleBackColor = True
        '
        'chk金額０円でも印刷する
        '
        Me.chk金額０円でも印刷する.AutoSize = True
        Me.chk金額０円でも印刷する.Location = New System.Drawing.Point(9, 39)
        Me.chk金額０円でも印刷する.Name = "chk金額０円でも印刷する"
        Me.chk金額０円でも印刷する.Size = New System.Drawing.Size(130, 16)
        Me.chk金額０円でも印刷する.TabIndex = 359
        Me.chk金額０円でも印刷する.Text = "金額０円でも印刷する"
        Me.chk金額０円でも印刷する.UseVisualStyleBackColor = True
        '
        'txt領収書_備考
        '
        Me.txt領収書_備考.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt領収書_備考.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt領収書_備考.Location = New System.Drawing.Point(228, 3)
        Me.txt領収書_備考.MaxLength = 200
        Me.txt領収書_備考.Multiline = True
        Me.txt領収書_備考.Name = "txt領収書_備考"
        Me.txt領収書_備考.Size = New System.Drawing.Size(300, 61)
        Me.txt領収書_備考.TabIndex = 358
        '
        'chk医療費控除の金額を印刷する
        '
        Me.chk医療費控除の金額を印刷する.AutoSize = True
        Me.chk医療費控除の金額を印刷する.Location = New System.Drawing.Point(9, 75)
        Me.chk医療費控除の金額を印刷する.Name = "chk医療費控除の金額を印刷する"
        Me.chk医療費控除の金額を印刷する.Size = New System.Drawing.Size(151, 16)
        Me.chk医療費控除の金額を印刷する.TabIndex = 357
        Me.chk医療費控除の金額を印刷する.Text = "医療費控除の金額を印刷"
        Me.chk医療費控除の金額を印刷する.UseVisualStyleBackColor = True
        '
        'txt請求書_備考
        '
        Me.txt請求書_備考.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt請求書_備考.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt請求書_備考.Location = New System.Drawing.Point(227, 2)
        Me.txt請求書_備考.MaxLength = 200
        Me.txt請求書_備考.Multiline = True
        Me.txt請求書_備考.Name = "txt請求書_備考"
        Me.txt請求書_備考.Size = New System.Drawing.Size(300, 62)
        Me.txt請求書_備考.TabIndex = 351
        '
        'chk医療系の介護保険サービスを併せて利用する場合のみ医療費控除の対象となります_文言
        '
        Me.chk医療系の介護保険サービスを併せて利用する場合のみ医療費控除の対象となります_文言.Location = New System.Drawing.Point(162, 69)
        Me.chk医療系の介護保険サービスを併せて利用する場合のみ医療費控除の対象となります_文言.Name = "chk医療系の介護保険サービスを併せて利用する場合のみ医療費控除の対象となります_文言"
        Me.chk医療系の介護保険サービスを併せて利用する場合のみ医療費控除の対象となります_文言.Size = New System.Drawing.Size(365, 30)
        Me.chk医療系の介護保険サービスを併せて利用する場合のみ医療費控除の対象となります_文言.TabIndex = 356
        Me.chk医療系の介護保険サービスを併せて利用する場合のみ医療費控除の対象となります_文言.Text = "「医療系の介護保険サービスを併せて利用する場合のみ医療費控除の対象となります。」の文言を加える"
        Me.chk医療系の介護保険サービスを併せて利用する場合のみ医療費控除の対象となります_文言.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(185, 5)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(35, 12)
        Me.Label21.TabIndex = 355
        Me.Label21.Text = "備考："
        '
        'radio領収書_備考
        '
        Me.radio領収書_備考.AutoSize = True
        Me.radio領収書_備考.ForeColor = System.Drawing.Color.Black
        Me.radio領収書_備考.Location = New System.Drawing.Point(162, 51)
        Me.radio領収書_備考.Name = "radio領収書_備考"
        Me.radio領収書_備考.Size = New System.Drawing.Size(59, 16)
        Me.radio領収書_備考.TabIndex = 354
        Me.radio領収書_備考.TabStop = True
        Me.radio領収書_備考.Text = "領収書"
        Me.radio領収書_備考.UseVisualStyleBackColor = True
        '
        'radio請求書_備考
        '
        Me.radio請求書_備考.AutoSize = True
        Me.radio請求書_備考.ForeColor = System.Drawing.Color.Black
        Me.radio請求書_備考.Location = New System.Drawing.Point(162, 34)
        Me.radio請求書_備考.Name = "radio請求書_備考"
        Me.radio請求書_備考.Size = New System.Drawing.Size(59, 16)
        Me.radio請求書_備考.TabIndex = 353
        Me.radio請求書_備考.TabStop = True
        Me.radio請求書_備考.Text = "請求書"
        Me.radio請求書_備考.UseVisualStyleBackColor = True
        '
        '住所
        '
        Me.住所.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.住所.Controls.Add(Me.my郵便番号)
        Me.住所.Controls.Add(Me.cmb事業所情報)
        Me.住所.Controls.Add(Me.Label22)
        Me.住所.Controls.Add(Me.My電話番号)
        Me.住所.Controls.Add(Me.btn右の事業所情報を反映)
        Me.住所.Controls.Add(Me.Label24)
        Me.住所.Controls.Add(Me.hist都道府県)
        Me.住所.Controls.Add(Me.hist市区町村)
        Me.住所.Controls.Add(Me.txt住所2)
        Me.住所.Controls.Add(Me.txt名称)
        Me.住所.Controls.Add(Me.txt住所1)
        Me.住所.Controls.Add(Me.Label23)
        Me.住所.Location = New System.Drawing.Point(9, 93)
        Me.住所.Name = "住所"
        Me.住所.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.住所.Size = New System.Drawing.Size(518, 122)
        Me.住所.TabIndex = 352
        Me.住所.TabStop = False
        Me.住所.Text = "自社名称・住所"
        '
        'my郵便番号
        '
        Me.my郵便番号._My郵便番号 = ""
        Me.my郵便番号._p入力_住所 = Me.txt住所1
        Me.my郵便番号._p入力_市区町村 = Me.hist市区町村
        Me.my郵便番号._p入力_都道府県 = Me.hist都道府県
        Me.my郵便番号.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.my郵便番号.is郵便番号住所取得可能 = False
        Me.my郵便番号.Location = New System.Drawing.Point(40, 58)
        Me.my郵便番号.Name = "my郵便番号"
        Me.my郵便番号.Size = New System.Drawing.Size(63, 20)
        Me.my郵便番号.TabIndex = 341
        '
        'txt住所1
        '
        Me.txt住所1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt住所1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt住所1.Location = New System.Drawing.Point(109, 78)
        Me.txt住所1.Name = "txt住所1"
        Me.txt住所1.Size = New System.Drawing.Size(314, 20)
        Me.txt住所1.TabIndex = 26
        '
        'hist市区町村
        '
        Me.hist市区町村._MyMax漢字文字数 = 0
        Me.hist市区町村._Myかな漢字モード = True
        Me.hist市区町村._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist市区町村._Myツールチップ = Nothing
        Me.hist市区町村._Myデータ取得または設定 = ""
        Me.hist市区町村._Myヒストリ項目名 = "市区町村"
        Me.hist市区町村.BackColor = System.Drawing.Color.White
        Me.hist市区町村.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.hist市区町村.Location = New System.Drawing.Point(198, 57)
        Me.hist市区町村.Name = "hist市区町村"
        Me.hist市区町村.Size = New System.Drawing.Size(137, 20)
        Me.hist市区町村.TabIndex = 40
        '
        'hist都道府県
        '
        Me.hist都道府県._MyMax漢字文字数 = 0
        Me.hist都道府県._Myかな漢字モード = True
        Me.hist都道府県._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist都道府県._Myツールチップ = Nothing
        Me.hist都道府県._Myデータ取得または設定 = ""
        Me.hist都道府県._Myヒストリ項目名 = "都道府県"
        Me.hist都道府県.BackColor = System.Drawing.Color.White
        Me.hist都道府県.Location = New System.Drawing.Point(109, 57)
        Me.hist都道府県.Name = "hist都道府県"
        Me.hist都道府県.Size = New System.Drawing.Size(86, 20)
        Me.hist都道府県.TabIndex = 41
        '
        'cmb事業所情報
        '
        Me.cmb事業所情報.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所情報.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所情報.ForeColor = System.Drawing.Color.Black
        Me.cmb事業所情報.FormattingEnabled = True
        Me.cmb事業所情報.Items.AddRange(New Object() {"(反映させる事業所自社の事業所を選択してください)"})
        Me.cmb事業所情報.Location = New System.Drawing.Point(164, 12)
        Me.cmb事業所情報.Name = "cmb事業所情報"
        Me.cmb事業所情報.Size = New System.Drawing.Size(342, 20)
        Me.cmb事業所情報.TabIndex = 340
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(74, 36)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(29, 12)
        Me.Label22.TabIndex = 335
        Me.Label22.Text = "名称"
        '
        'My電話番号
        '
        Me.My電話番号._My電話番号 = ""
        Me.My電話番号.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.My電話番号.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.My電話番号.Location = New System.Drawing.Point(376, 58)
        Me.My電話番号.Name = "My電話番号"
        Me.My電話番号.Size = New System.Drawing.Size(85, 20)
        Me.My電話番号.TabIndex = 138
        '
        'btn右の事業所情報を反映
        '
        Me.btn右の事業所情報を反映.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.btn右の事業所情報を反映.ForeColor = System.Drawing.Color.Black
        Me.btn右の事業所情報を反映.Location = New System.Drawing.Point(11, 14)
        Me.btn右の事業所情報を反映.Name = "btn右の事業所情報を反映"
        Me.btn右の事業所情報を反映.Size = New System.Drawing.Size(137, 19)
        Me.btn右の事業所情報を反映.TabIndex = 329
        Me.btn右の事業所情報を反映.Text = "右の事業所情報を反映"
        Me.btn右の事業所情報を反映.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(349, 60)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(23, 12)
        Me.Label24.TabIndex = 137
        Me.Label24.Text = "TEL"
        '
        'txt住所2
        '
        Me.txt住所2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt住所2.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt住所2.Location = New System.Drawing.Point(109, 99)
        Me.txt住所2.Name = "txt住所2"
        Me.txt住所2.Size = New System.Drawing.Size(314, 20)
        Me.txt住所2.TabIndex = 27
        '
        'txt名称
        '
        Me.txt名称.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt名称.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt名称.Location = New System.Drawing.Point(109, 35)
        Me.txt名称.Name = "txt名称"
        Me.txt名称.Size = New System.Drawing.Size(397, 20)
        Me.txt名称.TabIndex = 328
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(22, 65)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(17, 12)
        Me.Label23.TabIndex = 22
        Me.Label23.Text = "〒"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(537, 218)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "タイトル"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 55.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.txt介護と医療と保険外サービス, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.txt介護と医療, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txt医療と保険外サービス, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txt医療のみ, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txt介護と保険外サービス, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txt保険外サービスのみ, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txt介護のみ, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(20, 11)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(491, 178)
        Me.TableLayoutPanel1.TabIndex = 344
        '
        'txt介護と医療と保険外サービス
        '
        Me.txt介護と医療と保険外サービス.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt介護と医療と保険外サービス.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt介護と医療と保険外サービス.Location = New System.Drawing.Point(223, 153)
        Me.txt介護と医療と保険外サービス.MaxLength = 13
        Me.txt介護と医療と保険外サービス.Name = "txt介護と医療と保険外サービス"
        Me.txt介護と医療と保険外サービス.Size = New System.Drawing.Size(265, 20)
        Me.txt介護と医療と保険外サービス.TabIndex = 351
        '
        'txt介護と医療
        '
        Me.txt介護と医療.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt介護と医療.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt介護と医療.Location = New System.Drawing.Point(223, 103)
        Me.txt介護と医療.MaxLength = 13
        Me.txt介護と医療.Name = "txt介護と医療"
        Me.txt介護と医療.Size = New System.Drawing.Size(265, 20)
        Me.txt介護と医療.TabIndex = 349
        '
        'txt医療と保険外サービス
        '
        Me.txt医療と保険外サービス.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt医療と保険外サービス.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt医療と保険外サービス.Location = New System.Drawing.Point(223, 128)
        Me.txt医療と保険外サービス.MaxLength = 13
        Me.txt医療と保険外サービス.Name = "txt医療と保険外サービス"
        Me.txt医療と保険外サービス.Size = New System.Drawing.Size(265, 20)
        Me.txt医療と保険外サービス.TabIndex = 350
        '
        'txt医療のみ
        '
        Me.txt医療のみ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt医療のみ.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt医療のみ.Location = New System.Drawing.Point(223, 78)
        Me.txt医療のみ.MaxLength = 13
        Me.txt医療のみ.Name = "txt医療のみ"
        Me.txt医療のみ.Size = New System.Drawing.Size(265, 20)
        Me.txt医療のみ.TabIndex = 348
        '
        'txt介護と保険外サービス
        '
        Me.txt介護と保険外サービス.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt介護と保険外サービス.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt介護と保険外サービス.Location = New System.Drawing.Point(223, 53)
        Me.txt介護と保険外サービス.MaxLength = 13
        Me.txt介護と保険外サービス.Name = "txt介護と保険外サービス"
        Me.txt介護と保険外サービス.Size = New System.Drawing.Size(265, 20)
        Me.txt介護と保険外サービス.TabIndex = 347
        '
        'txt保険外サービスのみ
        '
        Me.txt保険外サービスのみ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt保険外サービスのみ.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt保険外サービスのみ.Location = New System.Drawing.Point(223, 28)
        Me.txt保険外サービスのみ.MaxLength = 13
        Me.txt保険外サービスのみ.Name = "txt保険外サービスのみ"
        Me.txt保険外サービスのみ.Size = New System.Drawing.Size(265, 20)
        Me.txt保険外サービスのみ.TabIndex = 346
        '
        'txt介護のみ
        '
        Me.txt介護のみ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt介護のみ.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt介護のみ.Location = New System.Drawing.Point(223, 3)
        Me.txt介護のみ.MaxLength = 13
        Me.txt介護のみ.Name = "txt介護のみ"
        Me.txt介護のみ.Size = New System.Drawing.Size(265, 20)
        Me.txt介護のみ.TabIndex = 345
        Me.txt介護のみ.Text = "０１２３４５６７８９１２３"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(10, 157)
        Me.Label13.Margin = New System.Windows.Forms.Padding(10, 7, 3, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(198, 12)
        Me.Label13.TabIndex = 343
        Me.Label13.Text = "介護保険＋医療保険＋保険外サービス"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(10, 32)
        Me.Label8.Margin = New System.Windows.Forms.Padding(10, 7, 3, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(99, 12)
        Me.Label8.TabIndex = 338
        Me.Label8.Text = "保険外サービスのみ"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(10, 107)
        Me.Label12.Margin = New System.Windows.Forms.Padding(10, 7, 3, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(113, 12)
        Me.Label12.TabIndex = 342
        Me.Label12.Text = "介護保険＋医療保険"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(10, 57)
        Me.Label9.Margin = New System.Windows.Forms.Padding(10, 7, 3, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(138, 12)
        Me.Label9.TabIndex = 339
        Me.Label9.Text = "介護保険＋保険外サービス"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(10, 132)
        Me.Label11.Margin = New System.Windows.Forms.Padding(10, 7, 3, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(138, 12)
        Me.Label11.TabIndex = 341
        Me.Label11.Text = "医療保険＋保険外サービス"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(10, 82)
        Me.Label10.Margin = New System.Windows.Forms.Padding(10, 7, 3, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 12)
        Me.Label10.TabIndex = 340
        Me.Label10.Text = "医療保険のみ"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(10, 7)
        Me.Label7.Margin = New System.Windows.Forms.Padding(10, 7, 3, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 12)
        Me.Label7.TabIndex = 344
        Me.Label7.Text = "介護保険のみ"
        '
        'btn売掛入金管理へ反映
        '
        Me.btn売掛入金管理へ反映.ForeColor = System.Drawing.Color.Black
        Me.btn売掛入金管理へ反映.Location = New System.Drawing.Point(410, 556)
        Me.btn売掛入金管理へ反映.Name = "btn売掛入金管理へ反映"
        Me.btn売掛入金管理へ反映.Size = New System.Drawing.Size(134, 21)
        Me.btn売掛入金管理へ反映.TabIndex = 354
        Me.btn売掛入金管理へ反映.Text = "売掛入金管理へ反映"
        Me.btn売掛入金管理へ反映.UseVisualStyleBackColor = True
        '
        'btn請求一覧印刷
        '
        Me.btn請求一覧印刷.ForeColor = System.Drawing.Color.Black
        Me.btn請求一覧印刷.Location = New System.Drawing.Point(270, 556)
        Me.btn請求一覧印刷.Name = "btn請求一覧印刷"
        Me.btn請求一覧印刷.Size = New System.Drawing.Size(134, 21)
        Me.btn請求一覧印刷.TabIndex = 353
        Me.btn請求一覧印刷.Text = "請求一覧印刷"
        Me.btn請求一覧印刷.UseVisualStyleBackColor = True
        '
        'btn請求書_領収書印刷
        '
        Me.btn請求書_領収書印刷.ForeColor = System.Drawing.Color.Black
        Me.btn請求書_領収書印刷.Location = New System.Drawing.Point(129, 556)
        Me.btn請求書_領収書印刷.Name = "btn請求書_領収書印刷"
        Me.btn請求書_領収書印刷.Size = New System.Drawing.Size(134, 21)
        Me.btn請求書_領収書印刷.TabIndex = 352
        Me.btn請求書_領収書印刷.Text = "請求書・領収書印刷"
        Me.btn請求書_領収書印刷.UseVisualStyleBackColor = True
        '
        'btnCSV
        '
        Me.btnCSV.ForeColor = System.Drawing.Color.Black
        Me.btnCSV.Location = New System.Drawing.Point(5, 556)
        Me.btnCSV.Name = "btnCSV"
        Me.btnCSV.Size = New System.Drawing.Size(115, 21)
        Me.btnCSV.TabIndex = 349
        Me.btnCSV.Text = "CSV出力"
        Me.btnCSV.UseVisualStyleBackColor = True
        '
        'lbl合計
        '
        Me.lbl合計.Location = New System.Drawing.Point(412, 296)
        Me.lbl合計.Name = "lbl合計"
        Me.lbl合計.Size = New System.Drawing.Size(129, 12)
        Me.lbl合計.TabIndex = 348
        Me.lbl合計.Text = "\x,xxx,xxx"
        Me.lbl合計.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl合計_見出し
        '
        Me.lbl合計_見出し.Location = New System.Drawing.Point(381, 296)
        Me.lbl合計_見出し.Name = "lbl合計_見出し"
        Me.lbl合計_見出し.Size = New System.Drawing.Size(32, 12)
        Me.lbl合計_見出し.TabIndex = 328
        Me.lbl合計_見出し.Text = "合計"
        Me.lbl合計_見出し.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(420, 11)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(125, 12)
        Me.Label20.TabIndex = 324
        Me.Label20.Text = "【利用者請求計算結果】"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel13)
        Me.Panel1.Controls.Add(Me.Panel19)
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Controls.Add(Me.Panel18)
        Me.Panel1.Controls.Add(Me.Panel17)
        Me.Panel1.Controls.Add(Me.Panel16)
        Me.Panel1.Controls.Add(Me.Panel15)
        Me.Panel1.Controls.Add(Me.Panel14)
        Me.Panel1.Controls.Add(Me.Panel12)
        Me.Panel1.Controls.Add(Me.Panel11)
        Me.Panel1.Controls.Add(Me.Panel10)
        Me.Panel1.Controls.Add(Me.Panel9)
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Location = New System.Drawing.Point(239, 27)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(307, 265)
        Me.Panel1.TabIndex = 323
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.lbl用具貸与)
        Me.Panel13.Controls.Add(Me.lbl用具貸与_人数)
        Me.Panel13.Controls.Add(Me.lbl用具貸与_金額)
        Me.Panel13.Controls.Add(Me.PictureBox18)
        Me.Panel13.Location = New System.Drawing.Point(1, 126)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(305, 20)
        Me.Panel13.TabIndex = 357
        '
        'lbl用具貸与
        '
        Me.lbl用具貸与.AutoSize = True
        Me.lbl用具貸与.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl用具貸与.ForeColor = System.Drawing.Color.Black
        Me.lbl用具貸与.Location = New System.Drawing.Point(6, 4)
        Me.lbl用具貸与.Name = "lbl用具貸与"
        Me.lbl用具貸与.Size = New System.Drawing.Size(77, 12)
        Me.lbl用具貸与.TabIndex = 338
        Me.lbl用具貸与.Text = "福祉用具貸与"
        '
        'lbl用具貸与_人数
        '
        Me.lbl用具貸与_人数.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl用具貸与_人数.ForeColor = System.Drawing.Color.Black
        Me.lbl用具貸与_人数.Location = New System.Drawing.Point(176, 4)
        Me.lbl用具貸与_人数.Name = "lbl用具貸与_人数"
        Me.lbl用具貸与_人数.Size = New System.Drawing.Size(52, 12)
        Me.lbl用具貸与_人数.TabIndex = 339
        Me.lbl用具貸与_人数.Text = "xxx 名"
        Me.lbl用具貸与_人数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl用具貸与_金額
        '
        Me.lbl用具貸与_金額.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl用具貸与_金額.ForeColor = System.Drawing.Color.Black
        Me.lbl用具貸与_金額.Location = New System.Drawing.Point(233, 4)
        Me.lbl用具貸与_金額.Name = "lbl用具貸与_金額"
        Me.lbl用具貸与_金額.Size = New System.Drawing.Size(67, 12)
        Me.lbl用具貸与_金額.TabIndex = 340
        Me.lbl用具貸与_金額.Text = "\xxx,xxx"
        Me.lbl用具貸与_金額.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox18
        '
        Me.PictureBox18.Image = CType(resources.GetObject("PictureBox18.Image"), System.Drawing.Image)
        Me.PictureBox18.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.Size = New System.Drawing.Size(305, 20)
        Me.PictureBox18.TabIndex = 309
        Me.PictureBox18.TabStop = False
        '
        'Panel19
        '
        Me.Panel19.Controls.Add(Me.lbl地域通所_金額)
        Me.Panel19.Controls.Add(Me.lbl地域通所_人数)
        Me.Panel19.Controls.Add(Me.lbl地域通所)
        Me.Panel19.Controls.Add(Me.PictureBox6)
        Me.Panel19.Location = New System.Drawing.Point(1, 200)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(305, 20)
        Me.Panel19.TabIndex = 356
        '
        'lbl地域通所_金額
        '
        Me.lbl地域通所_金額.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl地域通所_金額.ForeColor = System.Drawing.Color.Black
        Me.lbl地域通所_金額.Location = New System.Drawing.Point(233, 4)
        Me.lbl地域通所_金額.Name = "lbl地域通所_金額"
        Me.lbl地域通所_金額.Size = New System.Drawing.Size(67, 12)
        Me.lbl地域通所_金額.TabIndex = 350
        Me.lbl地域通所_金額.Text = "\xxx,xxx"
        Me.lbl地域通所_金額.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl地域通所_人数
        '
        Me.lbl地域通所_人数.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl地域通所_人数.ForeColor = System.Drawing.Color.Black
        Me.lbl地域通所_人数.Location = New System.Drawing.Point(176, 4)
        Me.lbl地域通所_人数.Name = "lbl地域通所_人数"
        Me.lbl地域通所_人数.Size = New System.Drawing.Size(52, 12)
        Me.lbl地域通所_人数.TabIndex = 349
        Me.lbl地域通所_人数.Text = "xxx 名"
        Me.lbl地域通所_人数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl地域通所
        '
        Me.lbl地域通所.AutoSize = True
        Me.lbl地域通所.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl地域通所.ForeColor = System.Drawing.Color.Black
        Me.lbl地域通所.Location = New System.Drawing.Point(6, 4)
        Me.lbl地域通所.Name = "lbl地域通所"
        Me.lbl地域通所.Size = New System.Drawing.Size(113, 12)
        Me.lbl地域通所.TabIndex = 348
        Me.lbl地域通所.Text = "地域密着型通所介護"
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(305, 20)
        Me.PictureBox6.TabIndex = 306
        Me.PictureBox6.TabStop = False
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.lbl夜間訪問_金額)
        Me.Panel7.Controls.Add(Me.lbl夜間訪問_人数)
        Me.Panel7.Controls.Add(Me.lbl夜間訪問)
        Me.Panel7.Controls.Add(Me.PictureBox3)
        Me.Panel7.Location = New System.Drawing.Point(1, 264)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(305, 20)
        Me.Panel7.TabIndex = 356
        '
        'lbl夜間訪問_金額
        '
        Me.lbl夜間訪問_金額.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl夜間訪問_金額.ForeColor = System.Drawing.Color.Black
        Me.lbl夜間訪問_金額.Location = New System.Drawing.Point(233, 4)
        Me.lbl夜間訪問_金額.Name = "lbl夜間訪問_金額"
        Me.lbl夜間訪問_金額.Size = New System.Drawing.Size(67, 12)
        Me.lbl夜間訪問_金額.TabIndex = 350
        Me.lbl夜間訪問_金額.Text = "\xxx,xxx"
        Me.lbl夜間訪問_金額.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl夜間訪問_人数
        '
        Me.lbl夜間訪問_人数.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl夜間訪問_人数.ForeColor = System.Drawing.Color.Black
        Me.lbl夜間訪問_人数.Location = New System.Drawing.Point(176, 4)
        Me.lbl夜間訪問_人数.Name = "lbl夜間訪問_人数"
        Me.lbl夜間訪問_人数.Size = New System.Drawing.Size(52, 12)
        Me.lbl夜間訪問_人数.TabIndex = 349
        Me.lbl夜間訪問_人数.Text = "xxx 名"
        Me.lbl夜間訪問_人数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl夜間訪問
        '
        Me.lbl夜間訪問.AutoSize = True
        Me.lbl夜間訪問.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl夜間訪問.ForeColor = System.Drawing.Color.Black
        Me.lbl夜間訪問.Location = New System.Drawing.Point(6, 4)
        Me.lbl夜間訪問.Name = "lbl夜間訪問"
        Me.lbl夜間訪問.Size = New System.Drawing.Size(113, 12)
        Me.lbl夜間訪問.TabIndex = 348
        Me.lbl夜間訪問.Text = "夜間対応型訪問介護"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(305, 20)
        Me.PictureBox3.TabIndex = 347
        Me.PictureBox3.TabStop = False
        '
        'Panel18
        '
        Me.Panel18.Controls.Add(Me.chk医療保険請求額を出力)
        Me.Panel18.Controls.Add(Me.lbl医療訪問看護)
        Me.Panel18.Controls.Add(Me.lbl医療訪問看護_金額)
        Me.Panel18.Controls.Add(Me.lbl医療訪問看護_人数)
        Me.Panel18.Controls.Add(Me.PictureBox2)
        Me.Panel18.Location = New System.Drawing.Point(1, 243)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(305, 20)
        Me.Panel18.TabIndex = 357
        '
        'chk医療保険請求額を出力
        '
        Me.chk医療保険請求額を出力.AutoSize = True
        Me.chk医療保険請求額を出力.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk医療保険請求額を出力.ForeColor = System.Drawing.Color.Black
        Me.chk医療保険請求額を出力.Location = New System.Drawing.Point(59, 3)
        Me.chk医療保険請求額を出力.Name = "chk医療保険請求額を出力"
        Me.chk医療保険請求額を出力.Size = New System.Drawing.Size(131, 15)
        Me.chk医療保険請求額を出力.TabIndex = 355
        Me.chk医療保険請求額を出力.Text = "医療保険請求額を出力"
        Me.chk医療保険請求額を出力.UseVisualStyleBackColor = True
        '
        'lbl医療訪問看護
        '
        Me.lbl医療訪問看護.AutoSize = True
        Me.lbl医療訪問看護.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl医療訪問看護.ForeColor = System.Drawing.Color.Maroon
        Me.lbl医療訪問看護.Location = New System.Drawing.Point(6, 4)
        Me.lbl医療訪問看護.Name = "lbl医療訪問看護"
        Me.lbl医療訪問看護.Size = New System.Drawing.Size(53, 12)
        Me.lbl医療訪問看護.TabIndex = 357
        Me.lbl医療訪問看護.Text = "医療看護"
        '
        'lbl医療訪問看護_金額
        '
        Me.lbl医療訪問看護_金額.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl医療訪問看護_金額.ForeColor = System.Drawing.Color.Black
        Me.lbl医療訪問看護_金額.Location = New System.Drawing.Point(233, 4)
        Me.lbl医療訪問看護_金額.Name = "lbl医療訪問看護_金額"
        Me.lbl医療訪問看護_金額.Size = New System.Drawing.Size(67, 12)
        Me.lbl医療訪問看護_金額.TabIndex = 359
        Me.lbl医療訪問看護_金額.Text = "\xxx,xxx"
        Me.lbl医療訪問看護_金額.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl医療訪問看護_人数
        '
        Me.lbl医療訪問看護_人数.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl医療訪問看護_人数.ForeColor = System.Drawing.Color.Black
        Me.lbl医療訪問看護_人数.Location = New System.Drawing.Point(176, 4)
        Me.lbl医療訪問看護_人数.Name = "lbl医療訪問看護_人数"
        Me.lbl医療訪問看護_人数.Size = New System.Drawing.Size(52, 12)
        Me.lbl医療訪問看護_人数.TabIndex = 358
        Me.lbl医療訪問看護_人数.Text = "xxx 名"
        Me.lbl医療訪問看護_人数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(303, 22)
        Me.PictureBox2.TabIndex = 356
        Me.PictureBox2.TabStop = False
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.lbl保険外)
        Me.Panel17.Controls.Add(Me.lbl保険外_人数)
        Me.Panel17.Controls.Add(Me.lbl保険外_金額)
        Me.Panel17.Controls.Add(Me.PictureBox21)
        Me.Panel17.Location = New System.Drawing.Point(1, 221)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(305, 20)
        Me.Panel17.TabIndex = 357
        '
        'lbl保険外
        '
        Me.lbl保険外.AutoSize = True
        Me.lbl保険外.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl保険外.ForeColor = System.Drawing.Color.Black
        Me.lbl保険外.Location = New System.Drawing.Point(6, 3)
        Me.lbl保険外.Name = "lbl保険外"
        Me.lbl保険外.Size = New System.Drawing.Size(147, 12)
        Me.lbl保険外.TabIndex = 350
        Me.lbl保険外.Text = "保険外サービス(単独サービス)"
        '
        'lbl保険外_人数
        '
        Me.lbl保険外_人数.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl保険外_人数.ForeColor = System.Drawing.Color.Black
        Me.lbl保険外_人数.Location = New System.Drawing.Point(176, 3)
        Me.lbl保険外_人数.Name = "lbl保険外_人数"
        Me.lbl保険外_人数.Size = New System.Drawing.Size(52, 12)
        Me.lbl保険外_人数.TabIndex = 351
        Me.lbl保険外_人数.Text = "xxx 名"
        Me.lbl保険外_人数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl保険外_金額
        '
        Me.lbl保険外_金額.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl保険外_金額.ForeColor = System.Drawing.Color.Black
        Me.lbl保険外_金額.Location = New System.Drawing.Point(233, 3)
        Me.lbl保険外_金額.Name = "lbl保険外_金額"
        Me.lbl保険外_金額.Size = New System.Drawing.Size(67, 12)
        Me.lbl保険外_金額.TabIndex = 352
        Me.lbl保険外_金額.Text = "\xxx,xxx"
        Me.lbl保険外_金額.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox21
        '
        Me.PictureBox21.Image = CType(resources.GetObject("PictureBox21.Image"), System.Drawing.Image)
        Me.PictureBox21.Location = New System.Drawing.Point(0, -1)
        Me.PictureBox21.Name = "PictureBox21"
        Me.PictureBox21.Size = New System.Drawing.Size(305, 20)
        Me.PictureBox21.TabIndex = 319
        Me.PictureBox21.TabStop = False
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.lbl認知通所)
        Me.Panel16.Controls.Add(Me.lbl認知通所_人数)
        Me.Panel16.Controls.Add(Me.lbl認知通所_金額)
        Me.Panel16.Controls.Add(Me.PictureBox22)
        Me.Panel16.Location = New System.Drawing.Point(1, 181)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(305, 20)
        Me.Panel16.TabIndex = 357
        '
        'lbl認知通所
        '
        Me.lbl認知通所.AutoSize = True
        Me.lbl認知通所.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl認知通所.ForeColor = System.Drawing.Color.Black
        Me.lbl認知通所.Location = New System.Drawing.Point(6, 3)
        Me.lbl認知通所.Name = "lbl認知通所"
        Me.lbl認知通所.Size = New System.Drawing.Size(113, 12)
        Me.lbl認知通所.TabIndex = 347
        Me.lbl認知通所.Text = "認知対応型通所介護"
        '
        'lbl認知通所_人数
        '
        Me.lbl認知通所_人数.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl認知通所_人数.ForeColor = System.Drawing.Color.Black
        Me.lbl認知通所_人数.Location = New System.Drawing.Point(176, 3)
        Me.lbl認知通所_人数.Name = "lbl認知通所_人数"
        Me.lbl認知通所_人数.Size = New System.Drawing.Size(52, 12)
        Me.lbl認知通所_人数.TabIndex = 348
        Me.lbl認知通所_人数.Text = "xxx 名"
        Me.lbl認知通所_人数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl認知通所_金額
        '
        Me.lbl認知通所_金額.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl認知通所_金額.ForeColor = System.Drawing.Color.Black
        Me.lbl認知通所_金額.Location = New System.Drawing.Point(233, 3)
        Me.lbl認知通所_金額.Name = "lbl認知通所_金額"
        Me.lbl認知通所_金額.Size = New System.Drawing.Size(67, 12)
        Me.lbl認知通所_金額.TabIndex = 349
        Me.lbl認知通所_金額.Text = "\xxx,xxx"
        Me.lbl認知通所_金額.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox22
        '
        Me.PictureBox22.Image = CType(resources.GetObject("PictureBox22.Image"), System.Drawing.Image)
        Me.PictureBox22.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(305, 20)
        Me.PictureBox22.TabIndex = 318
        Me.PictureBox22.TabStop = False
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.lbl定期巡回)
        Me.Panel15.Controls.Add(Me.lbl定期巡回_人数)
        Me.Panel15.Controls.Add(Me.lbl定期巡回_金額)
        Me.Panel15.Controls.Add(Me.PictureBox23)
        Me.Panel15.Location = New System.Drawing.Point(1, 162)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(305, 20)
        Me.Panel15.TabIndex = 358
        '
        'lbl定期巡回
        '
        Me.lbl定期巡回.AutoSize = True
        Me.lbl定期巡回.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl定期巡回.ForeColor = System.Drawing.Color.Black
        Me.lbl定期巡回.Location = New System.Drawing.Point(6, 4)
        Me.lbl定期巡回.Name = "lbl定期巡回"
        Me.lbl定期巡回.Size = New System.Drawing.Size(53, 12)
        Me.lbl定期巡回.TabIndex = 344
        Me.lbl定期巡回.Text = "定期巡回"
        '
        'lbl定期巡回_人数
        '
        Me.lbl定期巡回_人数.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl定期巡回_人数.ForeColor = System.Drawing.Color.Black
        Me.lbl定期巡回_人数.Location = New System.Drawing.Point(176, 4)
        Me.lbl定期巡回_人数.Name = "lbl定期巡回_人数"
        Me.lbl定期巡回_人数.Size = New System.Drawing.Size(52, 12)
        Me.lbl定期巡回_人数.TabIndex = 345
        Me.lbl定期巡回_人数.Text = "xxx 名"
        Me.lbl定期巡回_人数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl定期巡回_金額
        '
        Me.lbl定期巡回_金額.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl定期巡回_金額.ForeColor = System.Drawing.Color.Black
        Me.lbl定期巡回_金額.Location = New System.Drawing.Point(233, 4)
        Me.lbl定期巡回_金額.Name = "lbl定期巡回_金額"
        Me.lbl定期巡回_金額.Size = New System.Drawing.Size(67, 12)
        Me.lbl定期巡回_金額.TabIndex = 346
        Me.lbl定期巡回_金額.Text = "\xxx,xxx"
        Me.lbl定期巡回_金額.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox23
        '
        Me.PictureBox23.Image = CType(resources.GetObject("PictureBox23.Image"), System.Drawing.Image)
        Me.PictureBox23.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox23.Name = "PictureBox23"
        Me.PictureBox23.Size = New System.Drawing.Size(305, 20)
        Me.PictureBox23.TabIndex = 317
        Me.PictureBox23.TabStop = False
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.lbl療養指導)
        Me.Panel14.Controls.Add(Me.lbl療養指導_人数)
        Me.Panel14.Controls.Add(Me.lbl療養指導_金額)
        Me.Panel14.Controls.Add(Me.PictureBox7)
        Me.Panel14.Location = New System.Drawing.Point(1, 143)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(305, 20)
        Me.Panel14.TabIndex = 357
        '
        'lbl療養指導
        '
        Me.lbl療養指導.AutoSize = True
        Me.lbl療養指導.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl療養指導.ForeColor = System.Drawing.Color.Black
        Me.lbl療養指導.Location = New System.Drawing.Point(6, 5)
        Me.lbl療養指導.Name = "lbl療養指導"
        Me.lbl療養指導.Size = New System.Drawing.Size(101, 12)
        Me.lbl療養指導.TabIndex = 341
        Me.lbl療養指導.Text = "居宅療養管理指導"
        '
        'lbl療養指導_人数
        '
        Me.lbl療養指導_人数.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl療養指導_人数.ForeColor = System.Drawing.Color.Black
        Me.lbl療養指導_人数.Location = New System.Drawing.Point(176, 5)
        Me.lbl療養指導_人数.Name = "lbl療養指導_人数"
        Me.lbl療養指導_人数.Size = New System.Drawing.Size(52, 12)
        Me.lbl療養指導_人数.TabIndex = 342
        Me.lbl療養指導_人数.Text = "xxx 名"
        Me.lbl療養指導_人数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl療養指導_金額
        '
        Me.lbl療養指導_金額.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl療養指導_金額.ForeColor = System.Drawing.Color.Black
        Me.lbl療養指導_金額.Location = New System.Drawing.Point(233, 5)
        Me.lbl療養指導_金額.Name = "lbl療養指導_金額"
        Me.lbl療養指導_金額.Size = New System.Drawing.Size(67, 12)
        Me.lbl療養指導_金額.TabIndex = 343
        Me.lbl療養指導_金額.Text = "\xxx,xxx"
        Me.lbl療養指導_金額.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(305, 20)
        Me.PictureBox7.TabIndex = 310
        Me.PictureBox7.TabStop = False
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.lbl通所リハビリ)
        Me.Panel12.Controls.Add(Me.lbl通所リハビリ_人数)
        Me.Panel12.Controls.Add(Me.lbl通所リハビリ_金額)
        Me.Panel12.Controls.Add(Me.PictureBox19)
        Me.Panel12.Location = New System.Drawing.Point(1, 106)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(305, 20)
        Me.Panel12.TabIndex = 357
        '
        'lbl通所リハビリ
        '
        Me.lbl通所リハビリ.AutoSize = True
        Me.lbl通所リハビリ.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl通所リハビリ.ForeColor = System.Drawing.Color.Black
        Me.lbl通所リハビリ.Location = New System.Drawing.Point(6, 3)
        Me.lbl通所リハビリ.Name = "lbl通所リハビリ"
        Me.lbl通所リハビリ.Size = New System.Drawing.Size(61, 12)
        Me.lbl通所リハビリ.TabIndex = 335
        Me.lbl通所リハビリ.Text = "通所リハビリ"
        '
        'lbl通所リハビリ_人数
        '
        Me.lbl通所リハビリ_人数.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl通所リハビリ_人数.ForeColor = System.Drawing.Color.Black
        Me.lbl通所リハビリ_人数.Location = New System.Drawing.Point(176, 3)
        Me.lbl通所リハビリ_人数.Name = "lbl通所リハビリ_人数"
        Me.lbl通所リハビリ_人数.Size = New System.Drawing.Size(52, 12)
        Me.lbl通所リハビリ_人数.TabIndex = 336
        Me.lbl通所リハビリ_人数.Text = "xxx 名"
        Me.lbl通所リハビリ_人数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl通所リハビリ_金額
        '
        Me.lbl通所リハビリ_金額.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl通所リハビリ_金額.ForeColor = System.Drawing.Color.Black
        Me.lbl通所リハビリ_金額.Location = New System.Drawing.Point(233, 3)
        Me.lbl通所リハビリ_金額.Name = "lbl通所リハビリ_金額"
        Me.lbl通所リハビリ_金額.Size = New System.Drawing.Size(67, 12)
        Me.lbl通所リハビリ_金額.TabIndex = 337
        Me.lbl通所リハビリ_金額.Text = "\xxx,xxx"
        Me.lbl通所リハビリ_金額.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox19
        '
        Me.PictureBox19.Image = CType(resources.GetObject("PictureBox19.Image"), System.Drawing.Image)
        Me.PictureBox19.Location = New System.Drawing.Point(0, -1)
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Size = New System.Drawing.Size(305, 20)
        Me.PictureBox19.TabIndex = 308
        Me.PictureBox19.TabStop = False
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.lbl通所介護)
        Me.Panel11.Controls.Add(Me.lbl通所介護_人数)
        Me.Panel11.Controls.Add(Me.lbl通所介護_金額)
        Me.Panel11.Controls.Add(Me.PictureBox17)
        Me.Panel11.Location = New System.Drawing.Point(1, 84)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(305, 20)
        Me.Panel11.TabIndex = 357
        '
        'lbl通所介護
        '
        Me.lbl通所介護.AutoSize = True
        Me.lbl通所介護.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl通所介護.ForeColor = System.Drawing.Color.Black
        Me.lbl通所介護.Location = New System.Drawing.Point(6, 5)
        Me.lbl通所介護.Name = "lbl通所介護"
        Me.lbl通所介護.Size = New System.Drawing.Size(53, 12)
        Me.lbl通所介護.TabIndex = 332
        Me.lbl通所介護.Text = "通所介護"
        '
        'lbl通所介護_人数
        '
        Me.lbl通所介護_人数.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl通所介護_人数.ForeColor = System.Drawing.Color.Black
        Me.lbl通所介護_人数.Location = New System.Drawing.Point(176, 5)
        Me.lbl通所介護_人数.Name = "lbl通所介護_人数"
        Me.lbl通所介護_人数.Size = New System.Drawing.Size(52, 12)
        Me.lbl通所介護_人数.TabIndex = 333
        Me.lbl通所介護_人数.Text = "xxx 名"
        Me.lbl通所介護_人数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl通所介護_金額
        '
        Me.lbl通所介護_金額.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl通所介護_金額.ForeColor = System.Drawing.Color.Black
        Me.lbl通所介護_金額.Location = New System.Drawing.Point(233, 5)
        Me.lbl通所介護_金額.Name = "lbl通所介護_金額"
        Me.lbl通所介護_金額.Size = New System.Drawing.Size(67, 12)
        Me.lbl通所介護_金額.TabIndex = 334
        Me.lbl通所介護_金額.Text = "\xxx,xxx"
        Me.lbl通所介護_金額.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.lbl訪問リハビリ)
        Me.Panel10.Controls.Add(Me.lbl訪問リハビリ_人数)
        Me.Panel10.Controls.Add(Me.lbl訪問リハビリ_金額)
        Me.Panel10.Controls.Add(Me.PictureBox12)
        Me.Panel10.Location = New System.Drawing.Point(1, 63)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(305, 20)
        Me.Panel10.TabIndex = 357
        '
        'lbl訪問リハビリ
        '
        Me.lbl訪問リハビリ.AutoSize = True
        Me.lbl訪問リハビリ.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl訪問リハビリ.ForeColor = System.Drawing.Color.Black
        Me.lbl訪問リハビリ.Location = New System.Drawing.Point(6, 4)
        Me.lbl訪問リハビリ.Name = "lbl訪問リハビリ"
        Me.lbl訪問リハビリ.Size = New System.Drawing.Size(61, 12)
        Me.lbl訪問リハビリ.TabIndex = 329
        Me.lbl訪問リハビリ.Text = "訪問リハビリ"
        '
        'lbl訪問リハビリ_人数
        '
        Me.lbl訪問リハビリ_人数.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl訪問リハビリ_人数.ForeColor = System.Drawing.Color.Black
        Me.lbl訪問リハビリ_人数.Location = New System.Drawing.Point(176, 4)
        Me.lbl訪問リハビリ_人数.Name = "lbl訪問リハビリ_人数"
        Me.lbl訪問リハビリ_人数.Size = New System.Drawing.Size(52, 12)
        Me.lbl訪問リハビリ_人数.TabIndex = 330
        Me.lbl訪問リハビリ_人数.Text = "xxx 名"
        Me.lbl訪問リハビリ_人数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl訪問リハビリ_金額
        '
        Me.lbl訪問リハビリ_金額.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl訪問リハビリ_金額.ForeColor = System.Drawing.Color.Black
        Me.lbl訪問リハビリ_金額.Location = New System.Drawing.Point(233, 4)
        Me.lbl訪問リハビリ_金額.Name = "lbl訪問リハビリ_金額"
        Me.lbl訪問リハビリ_金額.Size = New System.Drawing.Size(67, 12)
        Me.lbl訪問リハビリ_金額.TabIndex = 331
        Me.lbl訪問リハビリ_金額.Text = "\xxx,xxx"
        Me.lbl訪問リハビリ_金額.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.lbl訪問看護)
        Me.Panel9.Controls.Add(Me.lbl訪問看護_人数)
        Me.Panel9.Controls.Add(Me.lbl訪問看護_金額)
        Me.Panel9.Controls.Add(Me.PictureBox16)
        Me.Panel9.Location = New System.Drawing.Point(1, 42)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(305, 20)
        Me.Panel9.TabIndex = 357
        '
        'lbl訪問看護
        '
        Me.lbl訪問看護.AutoSize = True
        Me.lbl訪問看護.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl訪問看護.ForeColor = System.Drawing.Color.Black
        Me.lbl訪問看護.Location = New System.Drawing.Point(6, 4)
        Me.lbl訪問看護.Name = "lbl訪問看護"
        Me.lbl訪問看護.Size = New System.Drawing.Size(53, 12)
        Me.lbl訪問看護.TabIndex = 326
        Me.lbl訪問看護.Text = "訪問看護"
        '
        'lbl訪問看護_人数
        '
        Me.lbl訪問看護_人数.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl訪問看護_人数.ForeColor = System.Drawing.Color.Black
        Me.lbl訪問看護_人数.Location = New System.Drawing.Point(176, 4)
        Me.lbl訪問看護_人数.Name = "lbl訪問看護_人数"
        Me.lbl訪問看護_人数.Size = New System.Drawing.Size(52, 12)
        Me.lbl訪問看護_人数.TabIndex = 327
        Me.lbl訪問看護_人数.Text = "xxx 名"
        Me.lbl訪問看護_人数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl訪問看護_金額
        '
        Me.lbl訪問看護_金額.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl訪問看護_金額.ForeColor = System.Drawing.Color.Black
        Me.lbl訪問看護_金額.Location = New System.Drawing.Point(233, 4)
        Me.lbl訪問看護_金額.Name = "lbl訪問看護_金額"
        Me.lbl訪問看護_金額.Size = New System.Drawing.Size(67, 12)
        Me.lbl訪問看護_金額.TabIndex = 328
        Me.lbl訪問看護_金額.Text = "\xxx,xxx"
        Me.lbl訪問看護_金額.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.lbl訪問入浴)
        Me.Panel8.Controls.Add(Me.lbl訪問入浴_人数)
        Me.Panel8.Controls.Add(Me.lbl訪問入浴_金額)
        Me.Panel8.Controls.Add(Me.PictureBox15)
        Me.Panel8.Location = New System.Drawing.Point(1, 21)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(305, 20)
        Me.Panel8.TabIndex = 357
        '
        'lbl訪問入浴
        '
        Me.lbl訪問入浴.AutoSize = True
        Me.lbl訪問入浴.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl訪問入浴.ForeColor = System.Drawing.Color.Black
        Me.lbl訪問入浴.Location = New System.Drawing.Point(6, 5)
        Me.lbl訪問入浴.Name = "lbl訪問入浴"
        Me.lbl訪問入浴.Size = New System.Drawing.Size(77, 12)
        Me.lbl訪問入浴.TabIndex = 307
        Me.lbl訪問入浴.Text = "訪問入浴介護"
        '
        'lbl訪問入浴_人数
        '
        Me.lbl訪問入浴_人数.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl訪問入浴_人数.ForeColor = System.Drawing.Color.Black
        Me.lbl訪問入浴_人数.Location = New System.Drawing.Point(176, 5)
        Me.lbl訪問入浴_人数.Name = "lbl訪問入浴_人数"
        Me.lbl訪問入浴_人数.Size = New System.Drawing.Size(52, 12)
        Me.lbl訪問入浴_人数.TabIndex = 324
        Me.lbl訪問入浴_人数.Text = "xxx 名"
        Me.lbl訪問入浴_人数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl訪問入浴_金額
        '
        Me.lbl訪問入浴_金額.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl訪問入浴_金額.ForeColor = System.Drawing.Color.Black
        Me.lbl訪問入浴_金額.Location = New System.Drawing.Point(233, 5)
        Me.lbl訪問入浴_金額.Name = "lbl訪問入浴_金額"
        Me.lbl訪問入浴_金額.Size = New System.Drawing.Size(67, 12)
        Me.lbl訪問入浴_金額.TabIndex = 325
        Me.lbl訪問入浴_金額.Text = "\xxx,xxx"
        Me.lbl訪問入浴_金額.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.lbl訪問介護)
        Me.Panel6.Controls.Add(Me.lbl訪問介護_人数)
        Me.Panel6.Controls.Add(Me.lbl訪問介護_金額)
        Me.Panel6.Controls.Add(Me.PictureBox10)
        Me.Panel6.Location = New System.Drawing.Point(1, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(305, 20)
        Me.Panel6.TabIndex = 355
        '
        'lbl訪問介護
        '
        Me.lbl訪問介護.AutoSize = True
        Me.lbl訪問介護.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl訪問介護.ForeColor = System.Drawing.Color.Black
        Me.lbl訪問介護.Location = New System.Drawing.Point(7, 4)
        Me.lbl訪問介護.Name = "lbl訪問介護"
        Me.lbl訪問介護.Size = New System.Drawing.Size(53, 12)
        Me.lbl訪問介護.TabIndex = 353
        Me.lbl訪問介護.Text = "訪問介護"
        '
        'lbl訪問介護_人数
        '
        Me.lbl訪問介護_人数.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl訪問介護_人数.ForeColor = System.Drawing.Color.Black
        Me.lbl訪問介護_人数.Location = New System.Drawing.Point(176, 5)
        Me.lbl訪問介護_人数.Name = "lbl訪問介護_人数"
        Me.lbl訪問介護_人数.Size = New System.Drawing.Size(52, 12)
        Me.lbl訪問介護_人数.TabIndex = 354
        Me.lbl訪問介護_人数.Text = "xxx 名"
        Me.lbl訪問介護_人数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl訪問介護_金額
        '
        Me.lbl訪問介護_金額.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lbl訪問介護_金額.ForeColor = System.Drawing.Color.Black
        Me.lbl訪問介護_金額.Location = New System.Drawing.Point(233, 5)
        Me.lbl訪問介護_金額.Name = "lbl訪問介護_金額"
        Me.lbl訪問介護_金額.Size = New System.Drawing.Size(67, 12)
        Me.lbl訪問介護_金額.TabIndex = 355
        Me.lbl訪問介護_金額.Text = "\xxx,xxx"
        Me.lbl訪問介護_金額.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Panel2)
        Me.GroupBox9.ForeColor = System.Drawing.Color.Black
        Me.GroupBox9.Location = New System.Drawing.Point(6, 17)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(227, 288)
        Me.GroupBox9.TabIndex = 92
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "出力種類の指定"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.chk窓付き封筒_利用者名を窓内に印字)
        Me.Panel2.Controls.Add(Me.GroupBox7)
        Me.Panel2.Controls.Add(Me.chk窓付き封筒対応)
        Me.Panel2.Location = New System.Drawing.Point(6, 16)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(218, 272)
        Me.Panel2.TabIndex = 328
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(194, 257)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(11, 12)
        Me.Label15.TabIndex = 332
        Me.Label15.Text = "）"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(27, 257)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(11, 12)
        Me.Label14.TabIndex = 331
        Me.Label14.Text = "（"
        '
        'chk窓付き封筒_利用者名を窓内に印字
        '
        Me.chk窓付き封筒_利用者名を窓内に印字.AutoSize = True
        Me.chk窓付き封筒_利用者名を窓内に印字.ForeColor = System.Drawing.Color.Black
        Me.chk窓付き封筒_利用者名を窓内に印字.Location = New System.Drawing.Point(41, 255)
        Me.chk窓付き封筒_利用者名を窓内に印字.Name = "chk窓付き封筒_利用者名を窓内に印字"
        Me.chk窓付き封筒_利用者名を窓内に印字.Size = New System.Drawing.Size(157, 16)
        Me.chk窓付き封筒_利用者名を窓内に印字.TabIndex = 330
        Me.chk窓付き封筒_利用者名を窓内に印字.Text = "利用者名を窓内に印字する"
        Me.chk窓付き封筒_利用者名を窓内に印字.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.chk領収日空欄元号印字)
        Me.GroupBox7.Controls.Add(Me.txt引き落とし日文言２)
        Me.GroupBox7.Controls.Add(Me.txt引き落とし日文言１)
        Me.GroupBox7.Controls.Add(Me.chk引き落とし日印字)
        Me.GroupBox7.Controls.Add(Me.date引落日)
        Me.GroupBox7.Controls.Add(Me.GroupBox2)
        Me.GroupBox7.Controls.Add(Me.date領収日)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.chk領収書_控)
        Me.GroupBox7.Controls.Add(Me.chk領収書)
        Me.GroupBox7.Controls.Add(Me.chk請求書_控)
        Me.GroupBox7.Controls.Add(Me.chk請求書)
        Me.GroupBox7.Controls.Add(Me.date請求日)
        Me.GroupBox7.Controls.Add(Me.Label19)
        Me.GroupBox7.Location = New System.Drawing.Point(18, 1)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(191, 240)
        Me.GroupBox7.TabIndex = 329
        Me.GroupBox7.TabStop = False
        '
        'chk領収日空欄元号印字
        '
        Me.chk領収日空欄元号印字.AutoSize = True
        Me.chk領収日空欄元号印字.Location = New System.Drawing.Point(39, 177)
        Me.chk領収日空欄元号印字.Name = "chk領収日空欄元号印字"
        Me.chk領収日空欄元号印字.Size = New System.Drawing.Size(145, 16)
        Me.chk領収日空欄元号印字.TabIndex = 100
        Me.chk領収日空欄元号印字.Text = "領収日に元号を印字する"
        Me.chk領収日空欄元号印字.UseVisualStyleBackColor = True
        '
        'txt引き落とし日文言２
        '
        Me.txt引き落とし日文言２.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt引き落とし日文言２.Location = New System.Drawing.Point(6, 113)
        Me.txt引き落とし日文言２.MaxLength = 15
        Me.txt引き落とし日文言２.Name = "txt引き落とし日文言２"
        Me.txt引き落とし日文言２.Size = New System.Drawing.Size(178, 19)
        Me.txt引き落とし日文言２.TabIndex = 99
        '
        'txt引き落とし日文言１
        '
        Me.txt引き落とし日文言１.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt引き落とし日文言１.Location = New System.Drawing.Point(6, 70)
        Me.txt引き落とし日文言１.MaxLength = 7
        Me.txt引き落とし日文言１.Name = "txt引き落とし日文言１"
        Me.txt引き落とし日文言１.Size = New System.Drawing.Size(88, 19)
        Me.txt引き落とし日文言１.TabIndex = 98
        '
        'chk引き落とし日印字
        '
        Me.chk引き落とし日印字.AutoSize = True
        Me.chk引き落とし日印字.ForeColor = System.Drawing.Color.Black
        Me.chk引き落とし日印字.Location = New System.Drawing.Point(6, 53)
        Me.chk引き落とし日印字.Name = "chk引き落とし日印字"
        Me.chk引き落とし日印字.Size = New System.Drawing.Size(190, 16)
        Me.chk引き落とし日印字.TabIndex = 96
        Me.chk引き落とし日印字.Text = "口座振替日を以下の通り印字する"
        Me.chk引き落とし日印字.UseVisualStyleBackColor = True
        '
        'date引落日
        '
        Me.date引落日._MyIsReadOnly = False
        Me.date引落日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date引落日._MyIsボタン表示 = True
        Me.date引落日._My日付 = New Date(CType(0, Long))
        Me.date引落日.BackColor = System.Drawing.SystemColors.Window
        Me.date引落日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date引落日.Location = New System.Drawing.Point(63, 92)
        Me.date引落日.Name = "date引落日"
        Me.date引落日.NotChanging = False
        Me.date引落日.Size = New System.Drawing.Size(122, 19)
        Me.date引落日.TabIndex = 97
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.num医療費控除額)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 196)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(171, 38)
        Me.GroupBox2.TabIndex = 95
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "個別入力医療費控除額"
        '
        'num医療費控除額
        '
        Me.num医療費控除額._MyToolTip = ""
        Me.num医療費控除額.BackColor = System.Drawing.Color.White
        Me.num医療費控除額.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.num医療費控除額.Isピリオドを許可する = True
        Me.num医療費控除額.Isマイナスを許可する = True
        Me.num医療費控除額.Location = New System.Drawing.Point(66, 14)
        Me.num医療費控除額.Name = "num医療費控除額"
        Me.num医療費控除額.Size = New System.Drawing.Size(72, 19)
        Me.num医療費控除額.TabIndex = 96
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(144, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(17, 12)
        Me.Label6.TabIndex = 95
        Me.Label6.Text = "円"
        '
        'date領収日
        '
        Me.date領収日._MyIsReadOnly = False
        Me.date領収日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date領収日._MyIsボタン表示 = True
        Me.date領収日._My日付 = New Date(CType(0, Long))
        Me.date領収日.BackColor = System.Drawing.SystemColors.Window
        Me.date領収日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date領収日.Location = New System.Drawing.Point(62, 155)
        Me.date領収日.Name = "date領収日"
        Me.date領収日.NotChanging = False
        Me.date領収日.Size = New System.Drawing.Size(122, 19)
        Me.date領収日.TabIndex = 93
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(20, 158)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 12)
        Me.Label2.TabIndex = 92
        Me.Label2.Text = "領収日："
        '
        'chk領収書_控
        '
        Me.chk領収書_控.AutoSize = True
        Me.chk領収書_控.ForeColor = System.Drawing.Color.Black
        Me.chk領収書_控.Location = New System.Drawing.Point(82, 135)
        Me.chk領収書_控.Name = "chk領収書_控"
        Me.chk領収書_控.Size = New System.Drawing.Size(84, 16)
        Me.chk領収書_控.TabIndex = 91
        Me.chk領収書_控.Text = "領収書（控）"
        Me.chk領収書_控.UseVisualStyleBackColor = True
        '
        'chk領収書
        '
        Me.chk領収書.AutoSize = True
        Me.chk領収書.ForeColor = System.Drawing.Color.Black
        Me.chk領収書.Location = New System.Drawing.Point(6, 135)
        Me.chk領収書.Name = "chk領収書"
        Me.chk領収書.Size = New System.Drawing.Size(60, 16)
        Me.chk領収書.TabIndex = 90
        Me.chk領収書.Text = "領収書"
        Me.chk領収書.UseVisualStyleBackColor = True
        '
        'chk請求書_控
        '
        Me.chk請求書_控.AutoSize = True
        Me.chk請求書_控.ForeColor = System.Drawing.Color.Black
        Me.chk請求書_控.Location = New System.Drawing.Point(82, 12)
        Me.chk請求書_控.Name = "chk請求書_控"
        Me.chk請求書_控.Size = New System.Drawing.Size(84, 16)
        Me.chk請求書_控.TabIndex = 89
        Me.chk請求書_控.Text = "請求書（控）"
        Me.chk請求書_控.UseVisualStyleBackColor = True
        '
        'chk請求書
        '
        Me.chk請求書.AutoSize = True
        Me.chk請求書.ForeColor = System.Drawing.Color.Black
        Me.chk請求書.Location = New System.Drawing.Point(6, 12)
        Me.chk請求書.Name = "chk請求書"
        Me.chk請求書.Size = New System.Drawing.Size(60, 16)
        Me.chk請求書.TabIndex = 88
        Me.chk請求書.Text = "請求書"
        Me.chk請求書.UseVisualStyleBackColor = True
        '
        'date請求日
        '
        Me.date請求日._MyIsReadOnly = False
        Me.date請求日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date請求日._MyIsボタン表示 = True
        Me.date請求日._My日付 = New Date(CType(0, Long))
        Me.date請求日.BackColor = System.Drawing.SystemColors.Window
        Me.date請求日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date請求日.Location = New System.Drawing.Point(62, 30)
        Me.date請求日.Name = "date請求日"
        Me.date請求日.NotChanging = False
        Me.date請求日.Size = New System.Drawing.Size(122, 19)
        Me.date請求日.TabIndex = 87
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(20, 34)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(47, 12)
        Me.Label19.TabIndex = 86
        Me.Label19.Text = "請求日："
        '
        'chk窓付き封筒対応
        '
        Me.chk窓付き封筒対応.AutoSize = True
        Me.chk窓付き封筒対応.ForeColor = System.Drawing.Color.Black
        Me.chk窓付き封筒対応.Location = New System.Drawing.Point(23, 242)
        Me.chk窓付き封筒対応.Name = "chk窓付き封筒対応"
        Me.chk窓付き封筒対応.Size = New System.Drawing.Size(105, 16)
        Me.chk窓付き封筒対応.TabIndex = 325
        Me.chk窓付き封筒対応.Text = "窓付き封筒対応"
        Me.chk窓付き封筒対応.UseVisualStyleBackColor = True
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(0, 23)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(305, 20)
        Me.PictureBox8.TabIndex = 347
        Me.PictureBox8.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.請求_矢印
        Me.PictureBox4.Location = New System.Drawing.Point(690, 40)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(27, 24)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 343
        Me.PictureBox4.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.GroupBox4)
        Me.Panel5.Location = New System.Drawing.Point(20, 605)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(200, 44)
        Me.Panel5.TabIndex = 345
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btn初回加算の算定利用者をチェック)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(200, 44)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "訪問介護 初回加算 チェック"
        '
        'btn初回加算の算定利用者をチェック
        '
        Me.btn初回加算の算定利用者をチェック.Location = New System.Drawing.Point(17, 15)
        Me.btn初回加算の算定利用者をチェック.Name = "btn初回加算の算定利用者をチェック"
        Me.btn初回加算の算定利用者をチェック.Size = New System.Drawing.Size(173, 23)
        Me.btn初回加算の算定利用者をチェック.TabIndex = 0
        Me.btn初回加算の算定利用者をチェック.Text = "初回加算の算定利用者をチェック"
        Me.btn初回加算の算定利用者をチェック.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.gb医療費控除再チェック)
        Me.Panel4.Location = New System.Drawing.Point(226, 605)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(200, 44)
        Me.Panel4.TabIndex = 344
        '
        'gb医療費控除再チェック
        '
        Me.gb医療費控除再チェック.Controls.Add(Me.btn医療費控除利用者存在チェック)
        Me.gb医療費控除再チェック.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gb医療費控除再チェック.Location = New System.Drawing.Point(0, 0)
        Me.gb医療費控除再チェック.Name = "gb医療費控除再チェック"
        Me.gb医療費控除再チェック.Size = New System.Drawing.Size(200, 44)
        Me.gb医療費控除再チェック.TabIndex = 0
        Me.gb医療費控除再チェック.TabStop = False
        Me.gb医療費控除再チェック.Text = "医療費控除額　再チェック"
        Me.gb医療費控除再チェック.Visible = False
        '
        'btn医療費控除利用者存在チェック
        '
        Me.btn医療費控除利用者存在チェック.Location = New System.Drawing.Point(17, 15)
        Me.btn医療費控除利用者存在チェック.Name = "btn医療費控除利用者存在チェック"
        Me.btn医療費控除利用者存在チェック.Size = New System.Drawing.Size(172, 23)
        Me.btn医療費控除利用者存在チェック.TabIndex = 0
        Me.btn医療費控除利用者存在チェック.Text = "医療費控除額を再計算する"
        Me.btn医療費控除利用者存在チェック.UseVisualStyleBackColor = True
        Me.btn医療費控除利用者存在チェック.Visible = False
        '
        'btn帳票類の印刷
        '
        Me.btn帳票類の印刷._MyIs選択中ダブルクリック不可 = False
        Me.btn帳票類の印刷._MyIs選択状態 = False
        Me.btn帳票類の印刷._Myツールチップ = ""
        Me.btn帳票類の印刷._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn帳票類の印刷._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn帳票類の印刷._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn帳票類の印刷._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn帳票類の印刷._Myボタンタイプ = FCLib.en.ButtonType.フォーカス版
        Me.btn帳票類の印刷._My文字列 = "帳票類の印刷"
        Me.btn帳票類の印刷._My文字列フォント = Nothing
        Me.btn帳票類の印刷._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn帳票類の印刷._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn帳票類の印刷._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn帳票類の印刷._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn帳票類の印刷._My無効_表面色 = System.Drawing.Color.White
        Me.btn帳票類の印刷._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn帳票類の印刷._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn帳票類の印刷._My通常_文字色 = System.Drawing.Color.Black
        Me.btn帳票類の印刷._My通常_表面色 = System.Drawing.Color.White
        Me.btn帳票類の印刷._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn帳票類の印刷._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn帳票類の印刷._My選択中_文字色 = System.Drawing.Color.White
        Me.btn帳票類の印刷._My選択中_表面色 = System.Drawing.Color.Gray
        Me.btn帳票類の印刷.Location = New System.Drawing.Point(725, 42)
        Me.btn帳票類の印刷.Name = "btn帳票類の印刷"
        Me.btn帳票類の印刷.Size = New System.Drawing.Size(200, 19)
        Me.btn帳票類の印刷.TabIndex = 342
        '
        'btn請求対象の計算
        '
        Me.btn請求対象の計算._MyIs選択中ダブルクリック不可 = False
        Me.btn請求対象の計算._MyIs選択状態 = False
        Me.btn請求対象の計算._Myツールチップ = ""
        Me.btn請求対象の計算._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn請求対象の計算._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn請求対象の計算._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn請求対象の計算._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn請求対象の計算._Myボタンタイプ = FCLib.en.ButtonType.フォーカス版
        Me.btn請求対象の計算._My文字列 = "請求対象の計算"
        Me.btn請求対象の計算._My文字列フォント = Nothing
        Me.btn請求対象の計算._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn請求対象の計算._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn請求対象の計算._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn請求対象の計算._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn請求対象の計算._My無効_表面色 = System.Drawing.Color.White
        Me.btn請求対象の計算._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn請求対象の計算._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn請求対象の計算._My通常_文字色 = System.Drawing.Color.Black
        Me.btn請求対象の計算._My通常_表面色 = System.Drawing.Color.White
        Me.btn請求対象の計算._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn請求対象の計算._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn請求対象の計算._My選択中_文字色 = System.Drawing.Color.White
        Me.btn請求対象の計算._My選択中_表面色 = System.Drawing.Color.Gray
        Me.btn請求対象の計算.Location = New System.Drawing.Point(481, 42)
        Me.btn請求対象の計算.Name = "btn請求対象の計算"
        Me.btn請求対象の計算.Size = New System.Drawing.Size(200, 19)
        Me.btn請求対象の計算.TabIndex = 341
        '
        'f利用者請求
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.btn帳票類の印刷)
        Me.Controls.Add(Me.btn請求対象の計算)
        Me.Controls.Add(Me.grp印刷出力)
        Me.Controls.Add(Me.grp請求対象指定)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f利用者請求"
        Me.ShowInTaskbar = False
        Me.Text = "f利用者請求画面"
        GroupBox6.ResumeLayout(False)
        GroupBox6.PerformLayout()
        GroupBox3.ResumeLayout(False)
        GroupBox3.PerformLayout()
        Me.pnl対象者個別Buttons.ResumeLayout(False)
        Me.base1.ResumeLayout(False)
        CType(Me.base対象者リスト, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp請求対象指定.ResumeLayout(False)
        Me.grp請求対象指定.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp印刷出力.ResumeLayout(False)
        Me.grp印刷出力.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.pnlタイトル設定有無.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.住所.ResumeLayout(False)
        Me.住所.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.gb医療費控除再チェック.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
