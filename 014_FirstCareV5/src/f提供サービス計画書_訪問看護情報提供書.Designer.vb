<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f提供サービス計画書_訪問看護情報提供書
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

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmb情報提供書作成日 = New System.Windows.Forms.ComboBox()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DateS計画変更日 = New FirstCareV5.MyDate()
        Me.grp対象年月 = New System.Windows.Forms.GroupBox()
        Me.cmb対象年月Data = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmb対象年月 = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn医療機関宛 = New FirstCareV5.MyButton()
        Me.btn学校宛 = New FirstCareV5.MyButton()
        Me.btn保健所宛 = New FirstCareV5.MyButton()
        Me.btn市町村宛 = New FirstCareV5.MyButton()
        Me.lbl区分 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btn主治医情報取得 = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmb管理者 = New System.Windows.Forms.ComboBox()
        Me.lbl指示期間_表示用 = New System.Windows.Forms.Label()
        Me.lbl指示書種類_表示用 = New System.Windows.Forms.Label()
        Me.My提供サービス計画書ページ切り替え_訪問看護1 = New FirstCareV5.My提供サービス計画書ページ切り替え_訪問看護()
        Me.pnl保健所宛_情報提供書 = New FirstCareV5.MyPanel()
        Me.grp宛先_学校 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt宛先_学校担当者 = New System.Windows.Forms.TextBox()
        Me.txt宛先_学校 = New System.Windows.Forms.TextBox()
        Me.grp宛先_医療機関 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt宛先_共有先_敬称 = New System.Windows.Forms.TextBox()
        Me.lbl主治医_敬称 = New System.Windows.Forms.Label()
        Me.txt宛先_共有先２ = New System.Windows.Forms.TextBox()
        Me.txt宛先_共有先１ = New System.Windows.Forms.TextBox()
        Me.txt宛先_主治医 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txt宛先_医療機関 = New System.Windows.Forms.TextBox()
        Me.grp看護に関する情報 = New System.Windows.Forms.GroupBox()
        Me.grp看護情報_具体的ケア = New System.Windows.Forms.GroupBox()
        Me.Ttxt看護情報_具体的ケア = New FirstCareV5.TransTextbox()
        Me.grp看護情報_内容 = New System.Windows.Forms.GroupBox()
        Me.grp看護情報_問題 = New System.Windows.Forms.GroupBox()
        Me.Ttxt看護情報_問題 = New FirstCareV5.TransTextbox()
        Me.grp既往歴 = New System.Windows.Forms.GroupBox()
        Me.Ttxt既往歴 = New FirstCareV5.TransTextbox()
        Me.grp要介護認定等 = New System.Windows.Forms.GroupBox()
        Me.Ttxt要介護認定等 = New FirstCareV5.TransTextbox()
        Me.grp傷病の経過 = New System.Windows.Forms.GroupBox()
        Me.Ttxt傷病の経過 = New FirstCareV5.TransTextbox()
        Me.grp医療的ケア等の実施方法及び留意事項 = New System.Windows.Forms.GroupBox()
        Me.Ttxt医療的ケア等の実施方法及び留意事項 = New FirstCareV5.TransTextbox()
        Me.grp2日常生活 = New System.Windows.Forms.GroupBox()
        Me.grp2_3家族等 = New System.Windows.Forms.GroupBox()
        Me.Ttxt2_3家族等 = New FirstCareV5.TransTextbox()
        Me.grp2_3作業 = New System.Windows.Forms.GroupBox()
        Me.Ttxt2_3作業 = New FirstCareV5.TransTextbox()
        Me.grp2_2服薬 = New System.Windows.Forms.GroupBox()
        Me.Ttxt2_2服薬 = New FirstCareV5.TransTextbox()
        Me.grp2_1食生活他 = New System.Windows.Forms.GroupBox()
        Me.Ttxt2_1食生活他 = New FirstCareV5.TransTextbox()
        Me.pnl市町村宛_情報提供書 = New FirstCareV5.MyPanel()
        Me.grp家族等及び介護者の情報 = New System.Windows.Forms.GroupBox()
        Me.Ttxt家族等及び介護者の情報 = New FirstCareV5.TransTextbox()
        Me.My医療主たる傷病_情報提供書 = New FirstCareV5.My医療主たる傷病()
        Me.grp7その他 = New System.Windows.Forms.GroupBox()
        Me.Ttxt7その他 = New FirstCareV5.TransTextbox()
        Me.grp6必要なサービス = New System.Windows.Forms.GroupBox()
        Me.Ttxt6必要なサービス = New FirstCareV5.TransTextbox()
        Me.grp5看護の内容 = New System.Windows.Forms.GroupBox()
        Me.Ttxt5看護の内容 = New FirstCareV5.TransTextbox()
        Me.grp4訪問日数 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txt4_2訪問日数_回数 = New System.Windows.Forms.TextBox()
        Me.txt4_1訪問日数_日数 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grp2ADL = New System.Windows.Forms.GroupBox()
        Me.grp2_6整容 = New System.Windows.Forms.GroupBox()
        Me.rdoADL整容_全面 = New System.Windows.Forms.RadioButton()
        Me.rdoADL整容_一部 = New System.Windows.Forms.RadioButton()
        Me.rdoADL整容_自立 = New System.Windows.Forms.RadioButton()
        Me.grp2_5入浴 = New System.Windows.Forms.GroupBox()
        Me.rdoADL入浴_全面 = New System.Windows.Forms.RadioButton()
        Me.rdoADL入浴_一部 = New System.Windows.Forms.RadioButton()
        Me.rdoADL入浴_自立 = New System.Windows.Forms.RadioButton()
        Me.grp2_4食事 = New System.Windows.Forms.GroupBox()
        Me.rdoADL食事_全面 = New System.Windows.Forms.RadioButton()
        Me.rdoADL食事_一部 = New System.Windows.Forms.RadioButton()
        Me.rdoADL食事_自立 = New System.Windows.Forms.RadioButton()
        Me.grp2_3着替 = New System.Windows.Forms.GroupBox()
        Me.rdoADL着替_全面 = New System.Windows.Forms.RadioButton()
        Me.rdoADL着替_一部 = New System.Windows.Forms.RadioButton()
        Me.rdoADL着替_自立 = New System.Windows.Forms.RadioButton()
        Me.grp2_2排泄 = New System.Windows.Forms.GroupBox()
        Me.rdoADL排泄_全面 = New System.Windows.Forms.RadioButton()
        Me.rdoADL排泄_一部 = New System.Windows.Forms.RadioButton()
        Me.rdoADL排泄_自立 = New System.Windows.Forms.RadioButton()
        Me.grp2_1移動 = New System.Windows.Forms.GroupBox()
        Me.rdoADL移動_全面 = New System.Windows.Forms.RadioButton()
        Me.rdoADL移動_一部 = New System.Windows.Forms.RadioButton()
        Me.rdoADL移動_自立 = New System.Windows.Forms.RadioButton()
        Me.grp3病状 = New System.Windows.Forms.GroupBox()
        Me.Ttxt3病状 = New FirstCareV5.TransTextbox()
        Me.grp宛先 = New System.Windows.Forms.GroupBox()
        Me.txt宛先_敬称 = New System.Windows.Forms.TextBox()
        Me.lbl宛先_敬称_見出し = New System.Windows.Forms.Label()
        Me.hist宛先_情報提供 = New FirstCareV5.MyHistoryCombo()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.grp対象年月.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.pnl保健所宛_情報提供書.SuspendLayout()
        Me.grp宛先_学校.SuspendLayout()
        Me.grp宛先_医療機関.SuspendLayout()
        Me.grp看護に関する情報.SuspendLayout()
        Me.grp看護情報_具体的ケア.SuspendLayout()
        Me.grp看護情報_問題.SuspendLayout()
        Me.grp既往歴.SuspendLayout()
        Me.grp要介護認定等.SuspendLayout()
        Me.grp傷病の経過.SuspendLayout()
        Me.grp医療的ケア等の実施方法及び留意事項.SuspendLayout()
        Me.grp2日常生活.SuspendLayout()
        Me.grp2_3家族等.SuspendLayout()
        Me.grp2_3作業.SuspendLayout()
        Me.grp2_2服薬.SuspendLayout()
        Me.grp2_1食生活他.SuspendLayout()
        Me.pnl市町村宛_情報提供書.SuspendLayout()
        Me.grp家族等及び介護者の情報.SuspendLayout()
        Me.grp7その他.SuspendLayout()
        Me.grp6必要なサービス.SuspendLayout()
        Me.grp5看護の内容.SuspendLayout()
        Me.grp4訪問日数.SuspendLayout()
        Me.grp2ADL.SuspendLayout()
        Me.grp2_6整容.SuspendLayout()
        Me.grp2_5入浴.SuspendLayout()
        Me.grp2_4食事.SuspendLayout()
        Me.grp2_3着替.SuspendLayout()
        Me.grp2_2排泄.SuspendLayout()
        Me.grp2_1移動.SuspendLayout()
        Me.grp3病状.SuspendLayout()
        Me.grp宛先.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(689, 104)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(101, 12)
        Me.Label34.TabIndex = 9
        Me.Label34.Text = "情報提供対象年月"
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(799, 45)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(59, 22)
        Me.btn保存.TabIndex = 7
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        '
        'btn新規
        '
        Me.btn新規.Location = New System.Drawing.Point(736, 45)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Size = New System.Drawing.Size(59, 22)
        Me.btn新規.TabIndex = 6
        Me.btn新規.Tag = "新規"
        Me.btn新規.Text = "新規"
        Me.btn新規.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.背景_2_計画
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1940, 667)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'cmb情報提供書作成日
        '
        Me.cmb情報提供書作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb情報提供書作成日.FormattingEnabled = True
        Me.cmb情報提供書作成日.Location = New System.Drawing.Point(794, 99)
        Me.cmb情報提供書作成日.Name = "cmb情報提供書作成日"
        Me.cmb情報提供書作成日.Size = New System.Drawing.Size(188, 20)
        Me.cmb情報提供書作成日.TabIndex = 11
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(860, 45)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(59, 22)
        Me.btn印刷.TabIndex = 8
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.UseVisualStyleBackColor = True
        '
        'btn削除
        '
        Me.btn削除.ForeColor = System.Drawing.Color.Black
        Me.btn削除.Location = New System.Drawing.Point(925, 45)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(49, 22)
        Me.btn削除.TabIndex = 9
        Me.btn削除.Tag = "削除"
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DateS計画変更日)
        Me.GroupBox3.Location = New System.Drawing.Point(24, 166)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(156, 47)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "作成日"
        '
        'DateS計画変更日
        '
        Me.DateS計画変更日._MyIsReadOnly = False
        Me.DateS計画変更日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.DateS計画変更日._MyIsボタン表示 = True
        Me.DateS計画変更日._My日付 = New Date(CType(0, Long))
        Me.DateS計画変更日.BackColor = System.Drawing.Color.White
        Me.DateS計画変更日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.DateS計画変更日.Location = New System.Drawing.Point(13, 18)
        Me.DateS計画変更日.Name = "DateS計画変更日"
        Me.DateS計画変更日.NotChanging = False
        Me.DateS計画変更日.Size = New System.Drawing.Size(125, 19)
        Me.DateS計画変更日.TabIndex = 0
        Me.DateS計画変更日.Tag = "作成日,datetime"
        '
        'grp対象年月
        '
        Me.grp対象年月.Controls.Add(Me.cmb対象年月Data)
        Me.grp対象年月.Location = New System.Drawing.Point(510, 166)
        Me.grp対象年月.Name = "grp対象年月"
        Me.grp対象年月.Size = New System.Drawing.Size(156, 47)
        Me.grp対象年月.TabIndex = 3
        Me.grp対象年月.TabStop = False
        Me.grp対象年月.Text = "情報提供対象年月"
        '
        'cmb対象年月Data
        '
        Me.cmb対象年月Data.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb対象年月Data.FormattingEnabled = True
        Me.cmb対象年月Data.Location = New System.Drawing.Point(17, 17)
        Me.cmb対象年月Data.Name = "cmb対象年月Data"
        Me.cmb対象年月Data.Size = New System.Drawing.Size(121, 20)
        Me.cmb対象年月Data.TabIndex = 1
        Me.cmb対象年月Data.Tag = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(803, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "年月指定"
        '
        'cmb対象年月
        '
        Me.cmb対象年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb対象年月.FormattingEnabled = True
        Me.cmb対象年月.Location = New System.Drawing.Point(862, 73)
        Me.cmb対象年月.Name = "cmb対象年月"
        Me.cmb対象年月.Size = New System.Drawing.Size(120, 20)
        Me.cmb対象年月.TabIndex = 10
        Me.cmb対象年月.Tag = ""
        Me.ToolTip1.SetToolTip(Me.cmb対象年月, "情報提供対象年月" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "を対象に絞り込みます")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btn医療機関宛)
        Me.Panel1.Controls.Add(Me.btn学校宛)
        Me.Panel1.Controls.Add(Me.btn保健所宛)
        Me.Panel1.Controls.Add(Me.btn市町村宛)
        Me.Panel1.Location = New System.Drawing.Point(1030, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(355, 29)
        Me.Panel1.TabIndex = 20
        Me.Panel1.Visible = False
        '
        'btn医療機関宛
        '
        Me.btn医療機関宛._MyIs選択中ダブルクリック不可 = False
        Me.btn医療機関宛._MyIs選択状態 = False
        Me.btn医療機関宛._Myツールチップ = ""
        Me.btn医療機関宛._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn医療機関宛._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn医療機関宛._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn医療機関宛._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn医療機関宛._Myボタンタイプ = FCLib.en.ButtonType.ラジオボタン_形
        Me.btn医療機関宛._My文字列 = "医療機関宛"
        Me.btn医療機関宛._My文字列フォント = Nothing
        Me.btn医療機関宛._My文字表示位置 = FCLib.en.文字列表示位置.左_上
        Me.btn医療機関宛._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn医療機関宛._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn医療機関宛._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn医療機関宛._My無効_表面色 = System.Drawing.Color.White
        Me.btn医療機関宛._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn医療機関宛._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn医療機関宛._My通常_文字色 = System.Drawing.Color.Black
        Me.btn医療機関宛._My通常_表面色 = System.Drawing.Color.White
        Me.btn医療機関宛._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn医療機関宛._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn医療機関宛._My選択中_文字色 = System.Drawing.Color.White
        Me.btn医療機関宛._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn医療機関宛.Location = New System.Drawing.Point(262, 3)
        Me.btn医療機関宛.Name = "btn医療機関宛"
        Me.btn医療機関宛.Size = New System.Drawing.Size(80, 19)
        Me.btn医療機関宛.TabIndex = 17
        Me.btn医療機関宛.Visible = False
        '
        'btn学校宛
        '
        Me.btn学校宛._MyIs選択中ダブルクリック不可 = False
        Me.btn学校宛._MyIs選択状態 = False
        Me.btn学校宛._Myツールチップ = ""
        Me.btn学校宛._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn学校宛._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn学校宛._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn学校宛._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn学校宛._Myボタンタイプ = FCLib.en.ButtonType.ラジオボタン_形
        Me.btn学校宛._My文字列 = "学校宛"
        Me.btn学校宛._My文字列フォント = Nothing
        Me.btn学校宛._My文字表示位置 = FCLib.en.文字列表示位置.左_上
        Me.btn学校宛._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn学校宛._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn学校宛._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn学校宛._My無効_表面色 = System.Drawing.Color.White
        Me.btn学校宛._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn学校宛._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn学校宛._My通常_文字色 = System.Drawing.Color.Black
        Me.btn学校宛._My通常_表面色 = System.Drawing.Color.White
        Me.btn学校宛._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn学校宛._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn学校宛._My選択中_文字色 = System.Drawing.Color.White
        Me.btn学校宛._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn学校宛.Location = New System.Drawing.Point(176, 3)
        Me.btn学校宛.Name = "btn学校宛"
        Me.btn学校宛.Size = New System.Drawing.Size(80, 19)
        Me.btn学校宛.TabIndex = 16
        Me.btn学校宛.Visible = False
        '
        'btn保健所宛
        '
        Me.btn保健所宛._MyIs選択中ダブルクリック不可 = False
        Me.btn保健所宛._MyIs選択状態 = False
        Me.btn保健所宛._Myツールチップ = ""
        Me.btn保健所宛._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn保健所宛._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn保健所宛._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn保健所宛._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn保健所宛._Myボタンタイプ = FCLib.en.ButtonType.ラジオボタン_形
        Me.btn保健所宛._My文字列 = "保健所宛"
        Me.btn保健所宛._My文字列フォント = Nothing
        Me.btn保健所宛._My文字表示位置 = FCLib.en.文字列表示位置.左_上
        Me.btn保健所宛._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn保健所宛._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn保健所宛._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn保健所宛._My無効_表面色 = System.Drawing.Color.White
        Me.btn保健所宛._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn保健所宛._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn保健所宛._My通常_文字色 = System.Drawing.Color.Black
        Me.btn保健所宛._My通常_表面色 = System.Drawing.Color.White
        Me.btn保健所宛._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn保健所宛._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn保健所宛._My選択中_文字色 = System.Drawing.Color.White
        Me.btn保健所宛._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn保健所宛.Location = New System.Drawing.Point(90, 3)
        Me.btn保健所宛.Name = "btn保健所宛"
        Me.btn保健所宛.Size = New System.Drawing.Size(80, 19)
        Me.btn保健所宛.TabIndex = 15
        Me.btn保健所宛.Visible = False
        '
        'btn市町村宛
        '
        Me.btn市町村宛._MyIs選択中ダブルクリック不可 = False
        Me.btn市町村宛._MyIs選択状態 = False
        Me.btn市町村宛._Myツールチップ = ""
        Me.btn市町村宛._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn市町村宛._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn市町村宛._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn市町村宛._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn市町村宛._Myボタンタイプ = FCLib.en.ButtonType.ラジオボタン_形
        Me.btn市町村宛._My文字列 = "市町村宛"
        Me.btn市町村宛._My文字列フォント = Nothing
        Me.btn市町村宛._My文字表示位置 = FCLib.en.文字列表示位置.左_上
        Me.btn市町村宛._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn市町村宛._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn市町村宛._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn市町村宛._My無効_表面色 = System.Drawing.Color.White
        Me.btn市町村宛._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn市町村宛._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn市町村宛._My通常_文字色 = System.Drawing.Color.Black
        Me.btn市町村宛._My通常_表面色 = System.Drawing.Color.White
        Me.btn市町村宛._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn市町村宛._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn市町村宛._My選択中_文字色 = System.Drawing.Color.White
        Me.btn市町村宛._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn市町村宛.Location = New System.Drawing.Point(4, 3)
        Me.btn市町村宛.Name = "btn市町村宛"
        Me.btn市町村宛.Size = New System.Drawing.Size(80, 19)
        Me.btn市町村宛.TabIndex = 14
        Me.btn市町村宛.Visible = False
        '
        'lbl区分
        '
        Me.lbl区分.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl区分.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl区分.Location = New System.Drawing.Point(805, 186)
        Me.lbl区分.Name = "lbl区分"
        Me.lbl区分.Size = New System.Drawing.Size(172, 28)
        Me.lbl区分.TabIndex = 21
        Me.lbl区分.Text = "区分を表示"
        Me.lbl区分.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn主治医情報取得
        '
        Me.btn主治医情報取得.Location = New System.Drawing.Point(311, 12)
        Me.btn主治医情報取得.Name = "btn主治医情報取得"
        Me.btn主治医情報取得.Size = New System.Drawing.Size(126, 23)
        Me.btn主治医情報取得.TabIndex = 18
        Me.btn主治医情報取得.Text = "主治医情報を取得"
        Me.ToolTip1.SetToolTip(Me.btn主治医情報取得, "「指示書情報」から「主治医」の情報を取得します")
        Me.btn主治医情報取得.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(19, 18)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 20)
        Me.ComboBox1.TabIndex = 0
        Me.ComboBox1.Tag = "作成者,varchar,25"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(186, 166)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(156, 47)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "作成者"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmb管理者)
        Me.GroupBox2.Location = New System.Drawing.Point(348, 166)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(156, 47)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "管理者"
        '
        'cmb管理者
        '
        Me.cmb管理者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb管理者.FormattingEnabled = True
        Me.cmb管理者.Location = New System.Drawing.Point(19, 18)
        Me.cmb管理者.Name = "cmb管理者"
        Me.cmb管理者.Size = New System.Drawing.Size(121, 20)
        Me.cmb管理者.TabIndex = 0
        Me.cmb管理者.Tag = "管理者,varchar,25"
        '
        'lbl指示期間_表示用
        '
        Me.lbl指示期間_表示用.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl指示期間_表示用.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl指示期間_表示用.Location = New System.Drawing.Point(669, 162)
        Me.lbl指示期間_表示用.Name = "lbl指示期間_表示用"
        Me.lbl指示期間_表示用.Size = New System.Drawing.Size(313, 24)
        Me.lbl指示期間_表示用.TabIndex = 26
        Me.lbl指示期間_表示用.Text = "指示期間を表示"
        '
        'lbl指示書種類_表示用
        '
        Me.lbl指示書種類_表示用.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl指示書種類_表示用.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl指示書種類_表示用.Location = New System.Drawing.Point(669, 185)
        Me.lbl指示書種類_表示用.Name = "lbl指示書種類_表示用"
        Me.lbl指示書種類_表示用.Size = New System.Drawing.Size(139, 24)
        Me.lbl指示書種類_表示用.TabIndex = 27
        Me.lbl指示書種類_表示用.Text = "指示書種類を表示"
        '
        'My提供サービス計画書ページ切り替え_訪問看護1
        '
        Me.My提供サービス計画書ページ切り替え_訪問看護1.Location = New System.Drawing.Point(28, 121)
        Me.My提供サービス計画書ページ切り替え_訪問看護1.Name = "My提供サービス計画書ページ切り替え_訪問看護1"
        Me.My提供サービス計画書ページ切り替え_訪問看護1.Size = New System.Drawing.Size(946, 39)
        Me.My提供サービス計画書ページ切り替え_訪問看護1.TabIndex = 12
        Me.My提供サービス計画書ページ切り替え_訪問看護1.TabStop = False
        Me.My提供サービス計画書ページ切り替え_訪問看護1.タブシート_番号 = en.タブシート_番号.提供サービス計画書_訪問看護
        '
        'pnl保健所宛_情報提供書
        '
        Me.pnl保健所宛_情報提供書._IsマウスクリックによるAutoScroll不可 = True
        Me.pnl保健所宛_情報提供書.AutoScroll = True
        Me.pnl保健所宛_情報提供書.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnl保健所宛_情報提供書.Controls.Add(Me.grp宛先_学校)
        Me.pnl保健所宛_情報提供書.Controls.Add(Me.grp宛先_医療機関)
        Me.pnl保健所宛_情報提供書.Controls.Add(Me.grp看護に関する情報)
        Me.pnl保健所宛_情報提供書.Controls.Add(Me.grp既往歴)
        Me.pnl保健所宛_情報提供書.Controls.Add(Me.grp要介護認定等)
        Me.pnl保健所宛_情報提供書.Controls.Add(Me.grp傷病の経過)
        Me.pnl保健所宛_情報提供書.Controls.Add(Me.grp医療的ケア等の実施方法及び留意事項)
        Me.pnl保健所宛_情報提供書.Controls.Add(Me.grp2日常生活)
        Me.pnl保健所宛_情報提供書.Location = New System.Drawing.Point(1011, 202)
        Me.pnl保健所宛_情報提供書.Name = "pnl保健所宛_情報提供書"
        Me.pnl保健所宛_情報提供書.Size = New System.Drawing.Size(964, 421)
        Me.pnl保健所宛_情報提供書.TabIndex = 5
        '
        'grp宛先_学校
        '
        Me.grp宛先_学校.Controls.Add(Me.Label5)
        Me.grp宛先_学校.Controls.Add(Me.txt宛先_学校担当者)
        Me.grp宛先_学校.Controls.Add(Me.txt宛先_学校)
        Me.grp宛先_学校.Location = New System.Drawing.Point(478, 0)
        Me.grp宛先_学校.Name = "grp宛先_学校"
        Me.grp宛先_学校.Size = New System.Drawing.Size(458, 69)
        Me.grp宛先_学校.TabIndex = 28
        Me.grp宛先_学校.TabStop = False
        Me.grp宛先_学校.Text = "情報提供先"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Enabled = False
        Me.Label5.Location = New System.Drawing.Point(374, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 12)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "敬称："
        '
        'txt宛先_学校担当者
        '
        Me.txt宛先_学校担当者.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt宛先_学校担当者.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt宛先_学校担当者.Location = New System.Drawing.Point(6, 41)
        Me.txt宛先_学校担当者.Name = "txt宛先_学校担当者"
        Me.txt宛先_学校担当者.Size = New System.Drawing.Size(362, 20)
        Me.txt宛先_学校担当者.TabIndex = 15
        Me.txt宛先_学校担当者.Tag = "宛先_学校担当者,varchar,50"
        '
        'txt宛先_学校
        '
        Me.txt宛先_学校.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt宛先_学校.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt宛先_学校.Location = New System.Drawing.Point(6, 19)
        Me.txt宛先_学校.Name = "txt宛先_学校"
        Me.txt宛先_学校.Size = New System.Drawing.Size(362, 20)
        Me.txt宛先_学校.TabIndex = 11
        Me.txt宛先_学校.Tag = "宛先_学校,varchar,50"
        '
        'grp宛先_医療機関
        '
        Me.grp宛先_医療機関.Controls.Add(Me.Label4)
        Me.grp宛先_医療機関.Controls.Add(Me.txt宛先_共有先_敬称)
        Me.grp宛先_医療機関.Controls.Add(Me.lbl主治医_敬称)
        Me.grp宛先_医療機関.Controls.Add(Me.btn主治医情報取得)
        Me.grp宛先_医療機関.Controls.Add(Me.txt宛先_共有先２)
        Me.grp宛先_医療機関.Controls.Add(Me.txt宛先_共有先１)
        Me.grp宛先_医療機関.Controls.Add(Me.txt宛先_主治医)
        Me.grp宛先_医療機関.Controls.Add(Me.Label3)
        Me.grp宛先_医療機関.Controls.Add(Me.Label13)
        Me.grp宛先_医療機関.Controls.Add(Me.txt宛先_医療機関)
        Me.grp宛先_医療機関.Location = New System.Drawing.Point(478, 0)
        Me.grp宛先_医療機関.Name = "grp宛先_医療機関"
        Me.grp宛先_医療機関.Size = New System.Drawing.Size(458, 155)
        Me.grp宛先_医療機関.TabIndex = 16
        Me.grp宛先_医療機関.TabStop = False
        Me.grp宛先_医療機関.Text = "情報提供先"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Enabled = False
        Me.Label4.Location = New System.Drawing.Point(374, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "敬称："
        '
        'txt宛先_共有先_敬称
        '
        Me.txt宛先_共有先_敬称.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt宛先_共有先_敬称.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt宛先_共有先_敬称.Location = New System.Drawing.Point(373, 123)
        Me.txt宛先_共有先_敬称.MaxLength = 6
        Me.txt宛先_共有先_敬称.Name = "txt宛先_共有先_敬称"
        Me.txt宛先_共有先_敬称.Size = New System.Drawing.Size(79, 19)
        Me.txt宛先_共有先_敬称.TabIndex = 5
        Me.txt宛先_共有先_敬称.Tag = "宛先_共有先_敬称,varchar,12"
        '
        'lbl主治医_敬称
        '
        Me.lbl主治医_敬称.AutoSize = True
        Me.lbl主治医_敬称.Enabled = False
        Me.lbl主治医_敬称.Location = New System.Drawing.Point(374, 109)
        Me.lbl主治医_敬称.Name = "lbl主治医_敬称"
        Me.lbl主治医_敬称.Size = New System.Drawing.Size(41, 12)
        Me.lbl主治医_敬称.TabIndex = 19
        Me.lbl主治医_敬称.Text = "敬称："
        '
        'txt宛先_共有先２
        '
        Me.txt宛先_共有先２.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt宛先_共有先２.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt宛先_共有先２.Location = New System.Drawing.Point(6, 123)
        Me.txt宛先_共有先２.Name = "txt宛先_共有先２"
        Me.txt宛先_共有先２.Size = New System.Drawing.Size(362, 20)
        Me.txt宛先_共有先２.TabIndex = 4
        Me.txt宛先_共有先２.Tag = "宛先_共有先２,varchar,50"
        '
        'txt宛先_共有先１
        '
        Me.txt宛先_共有先１.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt宛先_共有先１.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt宛先_共有先１.Location = New System.Drawing.Point(6, 101)
        Me.txt宛先_共有先１.Name = "txt宛先_共有先１"
        Me.txt宛先_共有先１.Size = New System.Drawing.Size(362, 20)
        Me.txt宛先_共有先１.TabIndex = 3
        Me.txt宛先_共有先１.Tag = "宛先_共有先１,varchar,50"
        '
        'txt宛先_主治医
        '
        Me.txt宛先_主治医.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt宛先_主治医.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt宛先_主治医.Location = New System.Drawing.Point(6, 57)
        Me.txt宛先_主治医.Name = "txt宛先_主治医"
        Me.txt宛先_主治医.Size = New System.Drawing.Size(362, 20)
        Me.txt宛先_主治医.TabIndex = 1
        Me.txt宛先_主治医.Tag = "宛先_主治医,varchar,50"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(161, 12)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "入院または入所先医療機関等"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(107, 12)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "主治医 医療機関名"
        '
        'txt宛先_医療機関
        '
        Me.txt宛先_医療機関.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt宛先_医療機関.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt宛先_医療機関.Location = New System.Drawing.Point(6, 35)
        Me.txt宛先_医療機関.Name = "txt宛先_医療機関"
        Me.txt宛先_医療機関.Size = New System.Drawing.Size(362, 20)
        Me.txt宛先_医療機関.TabIndex = 0
        Me.txt宛先_医療機関.Tag = "宛先_医療機関,varchar,50"
        '
        'grp看護に関する情報
        '
        Me.grp看護に関する情報.Controls.Add(Me.grp看護情報_具体的ケア)
        Me.grp看護に関する情報.Controls.Add(Me.grp看護情報_内容)
        Me.grp看護に関する情報.Controls.Add(Me.grp看護情報_問題)
        Me.grp看護に関する情報.Location = New System.Drawing.Point(478, 38)
        Me.grp看護に関する情報.Name = "grp看護に関する情報"
        Me.grp看護に関する情報.Size = New System.Drawing.Size(458, 259)
        Me.grp看護に関する情報.TabIndex = 14
        Me.grp看護に関する情報.TabStop = False
        Me.grp看護に関する情報.Text = "５．看護に関する情報"
        '
        'grp看護情報_具体的ケア
        '
        Me.grp看護情報_具体的ケア.Controls.Add(Me.Ttxt看護情報_具体的ケア)
        Me.grp看護情報_具体的ケア.Location = New System.Drawing.Point(9, 177)
        Me.grp看護情報_具体的ケア.Name = "grp看護情報_具体的ケア"
        Me.grp看護情報_具体的ケア.Size = New System.Drawing.Size(442, 74)
        Me.grp看護情報_具体的ケア.TabIndex = 12
        Me.grp看護情報_具体的ケア.TabStop = False
        Me.grp看護情報_具体的ケア.Text = "３．具体的ケア方法における留意点、継続すべき看護等"
        '
        'Ttxt看護情報_具体的ケア
        '
        Me.Ttxt看護情報_具体的ケア._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt看護情報_具体的ケア._hasMaxHeight = False
        Me.Ttxt看護情報_具体的ケア._MyText = ""
        Me.Ttxt看護情報_具体的ケア._ReadOnly = False
        Me.Ttxt看護情報_具体的ケア.Location = New System.Drawing.Point(6, 17)
        Me.Ttxt看護情報_具体的ケア.MaxLength = 1500
        Me.Ttxt看護情報_具体的ケア.Name = "Ttxt看護情報_具体的ケア"
        Me.Ttxt看護情報_具体的ケア.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt看護情報_具体的ケア.Size = New System.Drawing.Size(426, 48)
        Me.Ttxt看護情報_具体的ケア.TabIndex = 0
        Me.Ttxt看護情報_具体的ケア.Tag = "看護情報_具体的ケア,varchar,3000"
        Me.Ttxt看護情報_具体的ケア.入力行数 = 2
        Me.Ttxt看護情報_具体的ケア.行数 = 3
        '
        'grp看護情報_内容
        '
        Me.grp看護情報_内容.Location = New System.Drawing.Point(9, 98)
        Me.grp看護情報_内容.Name = "grp看護情報_内容"
        Me.grp看護情報_内容.Size = New System.Drawing.Size(442, 74)
        Me.grp看護情報_内容.TabIndex = 7
        Me.grp看護情報_内容.TabStop = False
        Me.grp看護情報_内容.Text = "２．看護の内容"
        '
        'grp看護情報_問題
        '
        Me.grp看護情報_問題.Controls.Add(Me.Ttxt看護情報_問題)
        Me.grp看護情報_問題.Location = New System.Drawing.Point(9, 18)
        Me.grp看護情報_問題.Name = "grp看護情報_問題"
        Me.grp看護情報_問題.Size = New System.Drawing.Size(442, 74)
        Me.grp看護情報_問題.TabIndex = 6
        Me.grp看護情報_問題.TabStop = False
        Me.grp看護情報_問題.Text = "１．看護上の問題等"
        '
        'Ttxt看護情報_問題
        '
        Me.Ttxt看護情報_問題._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt看護情報_問題._hasMaxHeight = False
        Me.Ttxt看護情報_問題._MyText = ""
        Me.Ttxt看護情報_問題._ReadOnly = False
        Me.Ttxt看護情報_問題.Location = New System.Drawing.Point(6, 17)
        Me.Ttxt看護情報_問題.MaxLength = 1500
        Me.Ttxt看護情報_問題.Name = "Ttxt看護情報_問題"
        Me.Ttxt看護情報_問題.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt看護情報_問題.Size = New System.Drawing.Size(426, 48)
        Me.Ttxt看護情報_問題.TabIndex = 0
        Me.Ttxt看護情報_問題.Tag = "看護情報_問題,varchar,3000"
        Me.Ttxt看護情報_問題.入力行数 = 2
        Me.Ttxt看護情報_問題.行数 = 3
        '
        'grp既往歴
        '
        Me.grp既往歴.Controls.Add(Me.Ttxt既往歴)
        Me.grp既往歴.Location = New System.Drawing.Point(8, 3)
        Me.grp既往歴.Name = "grp既往歴"
        Me.grp既往歴.Size = New System.Drawing.Size(460, 69)
        Me.grp既往歴.TabIndex = 2
        Me.grp既往歴.TabStop = False
        Me.grp既往歴.Text = "２．既往歴"
        '
        'Ttxt既往歴
        '
        Me.Ttxt既往歴._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt既往歴._hasMaxHeight = False
        Me.Ttxt既往歴._MyText = ""
        Me.Ttxt既往歴._ReadOnly = False
        Me.Ttxt既往歴.Location = New System.Drawing.Point(9, 18)
        Me.Ttxt既往歴.MaxLength = 1500
        Me.Ttxt既往歴.Name = "Ttxt既往歴"
        Me.Ttxt既往歴.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt既往歴.Size = New System.Drawing.Size(442, 48)
        Me.Ttxt既往歴.TabIndex = 0
        Me.Ttxt既往歴.Tag = "既往歴,varchar,3000"
        Me.Ttxt既往歴.入力行数 = 2
        Me.Ttxt既往歴.行数 = 3
        '
        'grp要介護認定等
        '
        Me.grp要介護認定等.Controls.Add(Me.Ttxt要介護認定等)
        Me.grp要介護認定等.Location = New System.Drawing.Point(8, 76)
        Me.grp要介護認定等.Name = "grp要介護認定等"
        Me.grp要介護認定等.Size = New System.Drawing.Size(460, 71)
        Me.grp要介護認定等.TabIndex = 3
        Me.grp要介護認定等.TabStop = False
        Me.grp要介護認定等.Text = "３．要介護認定等（利用しているサービス等）"
        '
        'Ttxt要介護認定等
        '
        Me.Ttxt要介護認定等._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt要介護認定等._hasMaxHeight = False
        Me.Ttxt要介護認定等._MyText = ""
        Me.Ttxt要介護認定等._ReadOnly = False
        Me.Ttxt要介護認定等.Location = New System.Drawing.Point(9, 18)
        Me.Ttxt要介護認定等.MaxLength = 1500
        Me.Ttxt要介護認定等.Name = "Ttxt要介護認定等"
        Me.Ttxt要介護認定等.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt要介護認定等.Size = New System.Drawing.Size(442, 48)
        Me.Ttxt要介護認定等.TabIndex = 0
        Me.Ttxt要介護認定等.Tag = "要介護認定等_その他利用サービス等,varchar,3000"
        Me.Ttxt要介護認定等.入力行数 = 2
        Me.Ttxt要介護認定等.行数 = 3
        '
        'grp傷病の経過
        '
        Me.grp傷病の経過.Controls.Add(Me.Ttxt傷病の経過)
        Me.grp傷病の経過.Location = New System.Drawing.Point(8, 3)
        Me.grp傷病の経過.Name = "grp傷病の経過"
        Me.grp傷病の経過.Size = New System.Drawing.Size(458, 69)
        Me.grp傷病の経過.TabIndex = 15
        Me.grp傷病の経過.TabStop = False
        Me.grp傷病の経過.Text = "２．傷病の経過"
        '
        'Ttxt傷病の経過
        '
        Me.Ttxt傷病の経過._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt傷病の経過._hasMaxHeight = False
        Me.Ttxt傷病の経過._MyText = ""
        Me.Ttxt傷病の経過._ReadOnly = False
        Me.Ttxt傷病の経過.Location = New System.Drawing.Point(9, 18)
        Me.Ttxt傷病の経過.MaxLength = 1500
        Me.Ttxt傷病の経過.Name = "Ttxt傷病の経過"
        Me.Ttxt傷病の経過.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt傷病の経過.Size = New System.Drawing.Size(442, 48)
        Me.Ttxt傷病の経過.TabIndex = 0
        Me.Ttxt傷病の経過.Tag = "傷病の経過,varchar,3000"
        Me.Ttxt傷病の経過.入力行数 = 2
        Me.Ttxt傷病の経過.行数 = 3
        '
        'grp医療的ケア等の実施方法及び留意事項
        '
        Me.grp医療的ケア等の実施方法及び留意事項.Controls.Add(Me.Ttxt医療的ケア等の実施方法及び留意事項)
        Me.grp医療的ケア等の実施方法及び留意事項.Location = New System.Drawing.Point(478, 308)
        Me.grp医療的ケア等の実施方法及び留意事項.Name = "grp医療的ケア等の実施方法及び留意事項"
        Me.grp医療的ケア等の実施方法及び留意事項.Size = New System.Drawing.Size(460, 100)
        Me.grp医療的ケア等の実施方法及び留意事項.TabIndex = 11
        Me.grp医療的ケア等の実施方法及び留意事項.TabStop = False
        Me.grp医療的ケア等の実施方法及び留意事項.Text = "７．医療的ケア等の実施方法及び留意事項"
        '
        'Ttxt医療的ケア等の実施方法及び留意事項
        '
        Me.Ttxt医療的ケア等の実施方法及び留意事項._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt医療的ケア等の実施方法及び留意事項._hasMaxHeight = False
        Me.Ttxt医療的ケア等の実施方法及び留意事項._MyText = ""
        Me.Ttxt医療的ケア等の実施方法及び留意事項._ReadOnly = False
        Me.Ttxt医療的ケア等の実施方法及び留意事項.Location = New System.Drawing.Point(9, 18)
        Me.Ttxt医療的ケア等の実施方法及び留意事項.MaxLength = 1500
        Me.Ttxt医療的ケア等の実施方法及び留意事項.Name = "Ttxt医療的ケア等の実施方法及び留意事項"
        Me.Ttxt医療的ケア等の実施方法及び留意事項.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt医療的ケア等の実施方法及び留意事項.Size = New System.Drawing.Size(442, 72)
        Me.Ttxt医療的ケア等の実施方法及び留意事項.TabIndex = 0
        Me.Ttxt医療的ケア等の実施方法及び留意事項.Tag = "医療的ケア等の実施方法及び留意事項,varchar,3000"
        Me.Ttxt医療的ケア等の実施方法及び留意事項.入力行数 = 2
        Me.Ttxt医療的ケア等の実施方法及び留意事項.行数 = 5
        '
        'grp2日常生活
        '
        Me.grp2日常生活.Controls.Add(Me.grp2_3家族等)
        Me.grp2日常生活.Controls.Add(Me.grp2_3作業)
        Me.grp2日常生活.Controls.Add(Me.grp2_2服薬)
        Me.grp2日常生活.Controls.Add(Me.grp2_1食生活他)
        Me.grp2日常生活.Location = New System.Drawing.Point(8, 153)
        Me.grp2日常生活.Name = "grp2日常生活"
        Me.grp2日常生活.Size = New System.Drawing.Size(458, 259)
        Me.grp2日常生活.TabIndex = 4
        Me.grp2日常生活.TabStop = False
        Me.grp2日常生活.Text = "２．日常生活等の状況"
        '
        'grp2_3家族等
        '
        Me.grp2_3家族等.Controls.Add(Me.Ttxt2_3家族等)
        Me.grp2_3家族等.Location = New System.Drawing.Point(9, 177)
        Me.grp2_3家族等.Name = "grp2_3家族等"
        Me.grp2_3家族等.Size = New System.Drawing.Size(443, 74)
        Me.grp2_3家族等.TabIndex = 9
        Me.grp2_3家族等.TabStop = False
        Me.grp2_3家族等.Text = "３．家族等について"
        '
        'Ttxt2_3家族等
        '
        Me.Ttxt2_3家族等._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt2_3家族等._hasMaxHeight = False
        Me.Ttxt2_3家族等._MyText = ""
        Me.Ttxt2_3家族等._ReadOnly = False
        Me.Ttxt2_3家族等.Location = New System.Drawing.Point(6, 17)
        Me.Ttxt2_3家族等.MaxLength = 1500
        Me.Ttxt2_3家族等.Name = "Ttxt2_3家族等"
        Me.Ttxt2_3家族等.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt2_3家族等.Size = New System.Drawing.Size(426, 48)
        Me.Ttxt2_3家族等.TabIndex = 0
        Me.Ttxt2_3家族等.Tag = "家族等_日常生活,varchar,3000"
        Me.Ttxt2_3家族等.入力行数 = 2
        Me.Ttxt2_3家族等.行数 = 3
        '
        'grp2_3作業
        '
        Me.grp2_3作業.Controls.Add(Me.Ttxt2_3作業)
        Me.grp2_3作業.Location = New System.Drawing.Point(9, 177)
        Me.grp2_3作業.Name = "grp2_3作業"
        Me.grp2_3作業.Size = New System.Drawing.Size(443, 74)
        Me.grp2_3作業.TabIndex = 8
        Me.grp2_3作業.TabStop = False
        Me.grp2_3作業.Text = "３．作業（仕事）、対人関係等について"
        '
        'Ttxt2_3作業
        '
        Me.Ttxt2_3作業._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt2_3作業._hasMaxHeight = False
        Me.Ttxt2_3作業._MyText = ""
        Me.Ttxt2_3作業._ReadOnly = False
        Me.Ttxt2_3作業.Location = New System.Drawing.Point(6, 17)
        Me.Ttxt2_3作業.MaxLength = 1500
        Me.Ttxt2_3作業.Name = "Ttxt2_3作業"
        Me.Ttxt2_3作業.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt2_3作業.Size = New System.Drawing.Size(426, 48)
        Me.Ttxt2_3作業.TabIndex = 0
        Me.Ttxt2_3作業.Tag = "作業_日常生活,varchar,3000"
        Me.Ttxt2_3作業.入力行数 = 2
        Me.Ttxt2_3作業.行数 = 3
        '
        'grp2_2服薬
        '
        Me.grp2_2服薬.Controls.Add(Me.Ttxt2_2服薬)
        Me.grp2_2服薬.Location = New System.Drawing.Point(9, 98)
        Me.grp2_2服薬.Name = "grp2_2服薬"
        Me.grp2_2服薬.Size = New System.Drawing.Size(443, 74)
        Me.grp2_2服薬.TabIndex = 7
        Me.grp2_2服薬.TabStop = False
        Me.grp2_2服薬.Text = "２．服薬等の状況について"
        '
        'Ttxt2_2服薬
        '
        Me.Ttxt2_2服薬._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt2_2服薬._hasMaxHeight = False
        Me.Ttxt2_2服薬._MyText = ""
        Me.Ttxt2_2服薬._ReadOnly = False
        Me.Ttxt2_2服薬.Location = New System.Drawing.Point(6, 17)
        Me.Ttxt2_2服薬.MaxLength = 1500
        Me.Ttxt2_2服薬.Name = "Ttxt2_2服薬"
        Me.Ttxt2_2服薬.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt2_2服薬.Size = New System.Drawing.Size(426, 48)
        Me.Ttxt2_2服薬.TabIndex = 0
        Me.Ttxt2_2服薬.Tag = "服薬_日常生活,varchar,3000"
        Me.Ttxt2_2服薬.入力行数 = 2
        Me.Ttxt2_2服薬.行数 = 3
        '
        'grp2_1食生活他
        '
        Me.grp2_1食生活他.Controls.Add(Me.Ttxt2_1食生活他)
        Me.grp2_1食生活他.Location = New System.Drawing.Point(9, 18)
        Me.grp2_1食生活他.Name = "grp2_1食生活他"
        Me.grp2_1食生活他.Size = New System.Drawing.Size(443, 74)
        Me.grp2_1食生活他.TabIndex = 6
        Me.grp2_1食生活他.TabStop = False
        Me.grp2_1食生活他.Text = "１．食生活、清潔、排泄、睡眠、生活リズム等について"
        '
        'Ttxt2_1食生活他
        '
        Me.Ttxt2_1食生活他._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt2_1食生活他._hasMaxHeight = False
        Me.Ttxt2_1食生活他._MyText = ""
        Me.Ttxt2_1食生活他._ReadOnly = False
        Me.Ttxt2_1食生活他.Location = New System.Drawing.Point(6, 17)
        Me.Ttxt2_1食生活他.MaxLength = 1500
        Me.Ttxt2_1食生活他.Name = "Ttxt2_1食生活他"
        Me.Ttxt2_1食生活他.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt2_1食生活他.Size = New System.Drawing.Size(426, 48)
        Me.Ttxt2_1食生活他.TabIndex = 0
        Me.Ttxt2_1食生活他.Tag = "食生活_日常生活,varchar,3000"
        Me.Ttxt2_1食生活他.入力行数 = 2
        Me.Ttxt2_1食生活他.行数 = 3
        '
        'pnl市町村宛_情報提供書
        '
        Me.pnl市町村宛_情報提供書._IsマウスクリックによるAutoScroll不可 = True
        Me.pnl市町村宛_情報提供書.AutoScroll = True
        Me.pnl市町村宛_情報提供書.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnl市町村宛_情報提供書.Controls.Add(Me.grp家族等及び介護者の情報)
        Me.pnl市町村宛_情報提供書.Controls.Add(Me.My医療主たる傷病_情報提供書)
        Me.pnl市町村宛_情報提供書.Controls.Add(Me.grp7その他)
        Me.pnl市町村宛_情報提供書.Controls.Add(Me.grp6必要なサービス)
        Me.pnl市町村宛_情報提供書.Controls.Add(Me.grp5看護の内容)
        Me.pnl市町村宛_情報提供書.Controls.Add(Me.grp4訪問日数)
        Me.pnl市町村宛_情報提供書.Controls.Add(Me.grp2ADL)
        Me.pnl市町村宛_情報提供書.Controls.Add(Me.grp3病状)
        Me.pnl市町村宛_情報提供書.Controls.Add(Me.grp宛先)
        Me.pnl市町村宛_情報提供書.Location = New System.Drawing.Point(18, 219)
        Me.pnl市町村宛_情報提供書.Name = "pnl市町村宛_情報提供書"
        Me.pnl市町村宛_情報提供書.Size = New System.Drawing.Size(964, 421)
        Me.pnl市町村宛_情報提供書.TabIndex = 4
        '
        'grp家族等及び介護者の情報
        '
        Me.grp家族等及び介護者の情報.Controls.Add(Me.Ttxt家族等及び介護者の情報)
        Me.grp家族等及び介護者の情報.Location = New System.Drawing.Point(478, 99)
        Me.grp家族等及び介護者の情報.Name = "grp家族等及び介護者の情報"
        Me.grp家族等及び介護者の情報.Size = New System.Drawing.Size(460, 100)
        Me.grp家族等及び介護者の情報.TabIndex = 5
        Me.grp家族等及び介護者の情報.TabStop = False
        Me.grp家族等及び介護者の情報.Text = "５．家族等及び主な介護者に係る情報"
        '
        'Ttxt家族等及び介護者の情報
        '
        Me.Ttxt家族等及び介護者の情報._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt家族等及び介護者の情報._hasMaxHeight = False
        Me.Ttxt家族等及び介護者の情報._MyText = "01234567890123456789012345678901234567890123456789012345678901234567890123456789"
        Me.Ttxt家族等及び介護者の情報._ReadOnly = False
        Me.Ttxt家族等及び介護者の情報.Location = New System.Drawing.Point(9, 18)
        Me.Ttxt家族等及び介護者の情報.MaxLength = 1500
        Me.Ttxt家族等及び介護者の情報.Name = "Ttxt家族等及び介護者の情報"
        Me.Ttxt家族等及び介護者の情報.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt家族等及び介護者の情報.Size = New System.Drawing.Size(442, 72)
        Me.Ttxt家族等及び介護者の情報.TabIndex = 0
        Me.Ttxt家族等及び介護者の情報.Tag = "家族等及び介護者の情報,varchar,3000"
        Me.Ttxt家族等及び介護者の情報.入力行数 = 3
        Me.Ttxt家族等及び介護者の情報.行数 = 5
        '
        'My医療主たる傷病_情報提供書
        '
        Me.My医療主たる傷病_情報提供書.Location = New System.Drawing.Point(8, 8)
        Me.My医療主たる傷病_情報提供書.Name = "My医療主たる傷病_情報提供書"
        Me.My医療主たる傷病_情報提供書.Size = New System.Drawing.Size(464, 126)
        Me.My医療主たる傷病_情報提供書.TabIndex = 1
        '
        'grp7その他
        '
        Me.grp7その他.Controls.Add(Me.Ttxt7その他)
        Me.grp7その他.Location = New System.Drawing.Point(478, 425)
        Me.grp7その他.Name = "grp7その他"
        Me.grp7その他.Size = New System.Drawing.Size(458, 100)
        Me.grp7その他.TabIndex = 8
        Me.grp7その他.TabStop = False
        Me.grp7その他.Text = "８．その他特記すべき事項"
        '
        'Ttxt7その他
        '
        Me.Ttxt7その他._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt7その他._hasMaxHeight = False
        Me.Ttxt7その他._MyText = ""
        Me.Ttxt7その他._ReadOnly = False
        Me.Ttxt7その他.Location = New System.Drawing.Point(9, 18)
        Me.Ttxt7その他.MaxLength = 1500
        Me.Ttxt7その他.Name = "Ttxt7その他"
        Me.Ttxt7その他.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt7その他.Size = New System.Drawing.Size(442, 72)
        Me.Ttxt7その他.TabIndex = 0
        Me.Ttxt7その他.Tag = "その他特記事項,varchar,3000"
        Me.Ttxt7その他.入力行数 = 2
        Me.Ttxt7その他.行数 = 5
        '
        'grp6必要なサービス
        '
        Me.grp6必要なサービス.Controls.Add(Me.Ttxt6必要なサービス)
        Me.grp6必要なサービス.Location = New System.Drawing.Point(478, 315)
        Me.grp6必要なサービス.Name = "grp6必要なサービス"
        Me.grp6必要なサービス.Size = New System.Drawing.Size(458, 100)
        Me.grp6必要なサービス.TabIndex = 7
        Me.grp6必要なサービス.TabStop = False
        Me.grp6必要なサービス.Text = "７．必要と考えられる保健福祉サービス"
        '
        'Ttxt6必要なサービス
        '
        Me.Ttxt6必要なサービス._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt6必要なサービス._hasMaxHeight = False
        Me.Ttxt6必要なサービス._MyText = ""
        Me.Ttxt6必要なサービス._ReadOnly = False
        Me.Ttxt6必要なサービス.Location = New System.Drawing.Point(9, 18)
        Me.Ttxt6必要なサービス.MaxLength = 1500
        Me.Ttxt6必要なサービス.Name = "Ttxt6必要なサービス"
        Me.Ttxt6必要なサービス.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt6必要なサービス.Size = New System.Drawing.Size(442, 72)
        Me.Ttxt6必要なサービス.TabIndex = 0
        Me.Ttxt6必要なサービス.Tag = "必要な保健福祉サービス,varchar,3000"
        Me.Ttxt6必要なサービス.入力行数 = 2
        Me.Ttxt6必要なサービス.行数 = 5
        '
        'grp5看護の内容
        '
        Me.grp5看護の内容.Controls.Add(Me.Ttxt5看護の内容)
        Me.grp5看護の内容.Location = New System.Drawing.Point(478, 205)
        Me.grp5看護の内容.Name = "grp5看護の内容"
        Me.grp5看護の内容.Size = New System.Drawing.Size(458, 100)
        Me.grp5看護の内容.TabIndex = 6
        Me.grp5看護の内容.TabStop = False
        Me.grp5看護の内容.Text = "６．看護の内容"
        '
        'Ttxt5看護の内容
        '
        Me.Ttxt5看護の内容._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt5看護の内容._hasMaxHeight = False
        Me.Ttxt5看護の内容._MyText = ""
        Me.Ttxt5看護の内容._ReadOnly = False
        Me.Ttxt5看護の内容.Location = New System.Drawing.Point(9, 18)
        Me.Ttxt5看護の内容.MaxLength = 1500
        Me.Ttxt5看護の内容.Name = "Ttxt5看護の内容"
        Me.Ttxt5看護の内容.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt5看護の内容.Size = New System.Drawing.Size(442, 72)
        Me.Ttxt5看護の内容.TabIndex = 0
        Me.Ttxt5看護の内容.Tag = "看護の内容,varchar,3000"
        Me.Ttxt5看護の内容.入力行数 = 2
        Me.Ttxt5看護の内容.行数 = 5
        '
        'grp4訪問日数
        '
        Me.grp4訪問日数.Controls.Add(Me.Button1)
        Me.grp4訪問日数.Controls.Add(Me.txt4_2訪問日数_回数)
        Me.grp4訪問日数.Controls.Add(Me.txt4_1訪問日数_日数)
        Me.grp4訪問日数.Controls.Add(Me.Label1)
        Me.grp4訪問日数.Location = New System.Drawing.Point(478, 49)
        Me.grp4訪問日数.Name = "grp4訪問日数"
        Me.grp4訪問日数.Size = New System.Drawing.Size(458, 45)
        Me.grp4訪問日数.TabIndex = 4
        Me.grp4訪問日数.TabStop = False
        Me.grp4訪問日数.Text = "４"
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Location = New System.Drawing.Point(344, 13)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 23)
        Me.Button1.TabIndex = 3
        Me.Button1.TabStop = False
        Me.Button1.Text = "実績から取得"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'txt4_2訪問日数_回数
        '
        Me.txt4_2訪問日数_回数.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt4_2訪問日数_回数.Location = New System.Drawing.Point(211, 14)
        Me.txt4_2訪問日数_回数.Name = "txt4_2訪問日数_回数"
        Me.txt4_2訪問日数_回数.Size = New System.Drawing.Size(37, 19)
        Me.txt4_2訪問日数_回数.TabIndex = 2
        Me.txt4_2訪問日数_回数.Tag = "回数_一月の訪問日数,int"
        '
        'txt4_1訪問日数_日数
        '
        Me.txt4_1訪問日数_日数.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt4_1訪問日数_日数.Location = New System.Drawing.Point(145, 14)
        Me.txt4_1訪問日数_日数.Name = "txt4_1訪問日数_日数"
        Me.txt4_1訪問日数_日数.Size = New System.Drawing.Size(37, 19)
        Me.txt4_1訪問日数_日数.TabIndex = 1
        Me.txt4_1訪問日数_日数.Tag = "日数_一月の訪問日数,int"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(257, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "１月当たりの訪問日数" & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & "日(" & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & ChrW(&H3000) & "回)"
        '
        'grp2ADL
        '
        Me.grp2ADL.Controls.Add(Me.grp2_6整容)
        Me.grp2ADL.Controls.Add(Me.grp2_5入浴)
        Me.grp2ADL.Controls.Add(Me.grp2_4食事)
        Me.grp2ADL.Controls.Add(Me.grp2_3着替)
        Me.grp2ADL.Controls.Add(Me.grp2_2排泄)
        Me.grp2ADL.Controls.Add(Me.grp2_1移動)
        Me.grp2ADL.Location = New System.Drawing.Point(8, 140)
        Me.grp2ADL.Name = "grp2ADL"
        Me.grp2ADL.Size = New System.Drawing.Size(458, 169)
        Me.grp2ADL.TabIndex = 2
        Me.grp2ADL.TabStop = False
        Me.grp2ADL.Text = "２．日常生活活動（ＡＤＬ）の状況"
        '
        'grp2_6整容
        '
        Me.grp2_6整容.Controls.Add(Me.rdoADL整容_全面)
        Me.grp2_6整容.Controls.Add(Me.rdoADL整容_一部)
        Me.grp2_6整容.Controls.Add(Me.rdoADL整容_自立)
        Me.grp2_6整容.Location = New System.Drawing.Point(231, 116)
        Me.grp2_6整容.Name = "grp2_6整容"
        Me.grp2_6整容.Size = New System.Drawing.Size(218, 43)
        Me.grp2_6整容.TabIndex = 5
        Me.grp2_6整容.TabStop = False
        Me.grp2_6整容.Text = "整容"
        '
        'rdoADL整容_全面
        '
        Me.rdoADL整容_全面.AutoSize = True
        Me.rdoADL整容_全面.Location = New System.Drawing.Point(140, 18)
        Me.rdoADL整容_全面.Name = "rdoADL整容_全面"
        Me.rdoADL整容_全面.Size = New System.Drawing.Size(71, 16)
        Me.rdoADL整容_全面.TabIndex = 13
        Me.rdoADL整容_全面.TabStop = True
        Me.rdoADL整容_全面.Tag = "ADL_整容,varchar,16,全面介助"
        Me.rdoADL整容_全面.Text = "全面介助"
        Me.rdoADL整容_全面.UseVisualStyleBackColor = True
        '
        'rdoADL整容_一部
        '
        Me.rdoADL整容_一部.AutoSize = True
        Me.rdoADL整容_一部.Location = New System.Drawing.Point(63, 18)
        Me.rdoADL整容_一部.Name = "rdoADL整容_一部"
        Me.rdoADL整容_一部.Size = New System.Drawing.Size(71, 16)
        Me.rdoADL整容_一部.TabIndex = 12
        Me.rdoADL整容_一部.TabStop = True
        Me.rdoADL整容_一部.Tag = "ADL_整容,varchar,16,一部介助"
        Me.rdoADL整容_一部.Text = "一部介助"
        Me.rdoADL整容_一部.UseVisualStyleBackColor = True
        '
        'rdoADL整容_自立
        '
        Me.rdoADL整容_自立.AutoSize = True
        Me.rdoADL整容_自立.Location = New System.Drawing.Point(12, 18)
        Me.rdoADL整容_自立.Name = "rdoADL整容_自立"
        Me.rdoADL整容_自立.Size = New System.Drawing.Size(47, 16)
        Me.rdoADL整容_自立.TabIndex = 11
        Me.rdoADL整容_自立.TabStop = True
        Me.rdoADL整容_自立.Tag = "ADL_整容,varchar,16,自立"
        Me.rdoADL整容_自立.Text = "自立"
        Me.rdoADL整容_自立.UseVisualStyleBackColor = True
        '
        'grp2_5入浴
        '
        Me.grp2_5入浴.Controls.Add(Me.rdoADL入浴_全面)
        Me.grp2_5入浴.Controls.Add(Me.rdoADL入浴_一部)
        Me.grp2_5入浴.Controls.Add(Me.rdoADL入浴_自立)
        Me.grp2_5入浴.Location = New System.Drawing.Point(231, 67)
        Me.grp2_5入浴.Name = "grp2_5入浴"
        Me.grp2_5入浴.Size = New System.Drawing.Size(218, 43)
        Me.grp2_5入浴.TabIndex = 3
        Me.grp2_5入浴.TabStop = False
        Me.grp2_5入浴.Text = "入浴"
        '
        'rdoADL入浴_全面
        '
        Me.rdoADL入浴_全面.AutoSize = True
        Me.rdoADL入浴_全面.Location = New System.Drawing.Point(140, 18)
        Me.rdoADL入浴_全面.Name = "rdoADL入浴_全面"
        Me.rdoADL入浴_全面.Size = New System.Drawing.Size(71, 16)
        Me.rdoADL入浴_全面.TabIndex = 13
        Me.rdoADL入浴_全面.TabStop = True
        Me.rdoADL入浴_全面.Tag = "ADL_入浴,varchar,16,全面介助"
        Me.rdoADL入浴_全面.Text = "全面介助"
        Me.rdoADL入浴_全面.UseVisualStyleBackColor = True
        '
        'rdoADL入浴_一部
        '
        Me.rdoADL入浴_一部.AutoSize = True
        Me.rdoADL入浴_一部.Location = New System.Drawing.Point(63, 18)
        Me.rdoADL入浴_一部.Name = "rdoADL入浴_一部"
        Me.rdoADL入浴_一部.Size = New System.Drawing.Size(71, 16)
        Me.rdoADL入浴_一部.TabIndex = 12
        Me.rdoADL入浴_一部.TabStop = True
        Me.rdoADL入浴_一部.Tag = "ADL_入浴,varchar,16,一部介助"
        Me.rdoADL入浴_一部.Text = "一部介助"
        Me.rdoADL入浴_一部.UseVisualStyleBackColor = True
        '
        'rdoADL入浴_自立
        '
        Me.rdoADL入浴_自立.AutoSize = True
        Me.rdoADL入浴_自立.Location = New System.Drawing.Point(12, 18)
        Me.rdoADL入浴_自立.Name = "rdoADL入浴_自立"
        Me.rdoADL入浴_自立.Size = New System.Drawing.Size(47, 16)
        Me.rdoADL入浴_自立.TabIndex = 11
        Me.rdoADL入浴_自立.TabStop = True
        Me.rdoADL入浴_自立.Tag = "ADL_入浴,varchar,16,自立"
        Me.rdoADL入浴_自立.Text = "自立"
        Me.rdoADL入浴_自立.UseVisualStyleBackColor = True
        '
        'grp2_4食事
        '
        Me.grp2_4食事.Controls.Add(Me.rdoADL食事_全面)
        Me.grp2_4食事.Controls.Add(Me.rdoADL食事_一部)
        Me.grp2_4食事.Controls.Add(Me.rdoADL食事_自立)
        Me.grp2_4食事.Location = New System.Drawing.Point(231, 18)
        Me.grp2_4食事.Name = "grp2_4食事"
        Me.grp2_4食事.Size = New System.Drawing.Size(218, 43)
        Me.grp2_4食事.TabIndex = 1
        Me.grp2_4食事.TabStop = False
        Me.grp2_4食事.Text = "食事"
        '
        'rdoADL食事_全面
        '
        Me.rdoADL食事_全面.AutoSize = True
        Me.rdoADL食事_全面.Location = New System.Drawing.Point(140, 18)
        Me.rdoADL食事_全面.Name = "rdoADL食事_全面"
        Me.rdoADL食事_全面.Size = New System.Drawing.Size(71, 16)
        Me.rdoADL食事_全面.TabIndex = 13
        Me.rdoADL食事_全面.TabStop = True
        Me.rdoADL食事_全面.Tag = "ADL_食事,varchar,16,全面介助"
        Me.rdoADL食事_全面.Text = "全面介助"
        Me.rdoADL食事_全面.UseVisualStyleBackColor = True
        '
        'rdoADL食事_一部
        '
        Me.rdoADL食事_一部.AutoSize = True
        Me.rdoADL食事_一部.Location = New System.Drawing.Point(63, 18)
        Me.rdoADL食事_一部.Name = "rdoADL食事_一部"
        Me.rdoADL食事_一部.Size = New System.Drawing.Size(71, 16)
        Me.rdoADL食事_一部.TabIndex = 12
        Me.rdoADL食事_一部.TabStop = True
        Me.rdoADL食事_一部.Tag = "ADL_食事,varchar,16,一部介助"
        Me.rdoADL食事_一部.Text = "一部介助"
        Me.rdoADL食事_一部.UseVisualStyleBackColor = True
        '
        'rdoADL食事_自立
        '
        Me.rdoADL食事_自立.AutoSize = True
        Me.rdoADL食事_自立.Location = New System.Drawing.Point(12, 18)
        Me.rdoADL食事_自立.Name = "rdoADL食事_自立"
        Me.rdoADL食事_自立.Size = New System.Drawing.Size(47, 16)
        Me.rdoADL食事_自立.TabIndex = 11
        Me.rdoADL食事_自立.TabStop = True
        Me.rdoADL食事_自立.Tag = "ADL_食事,varchar,16,自立"
        Me.rdoADL食事_自立.Text = "自立"
        Me.rdoADL食事_自立.UseVisualStyleBackColor = True
        '
        'grp2_3着替
        '
        Me.grp2_3着替.Controls.Add(Me.rdoADL着替_全面)
        Me.grp2_3着替.Controls.Add(Me.rdoADL着替_一部)
        Me.grp2_3着替.Controls.Add(Me.rdoADL着替_自立)
        Me.grp2_3着替.Location = New System.Drawing.Point(9, 116)
        Me.grp2_3着替.Name = "grp2_3着替"
        Me.grp2_3着替.Size = New System.Drawing.Size(218, 43)
        Me.grp2_3着替.TabIndex = 4
        Me.grp2_3着替.TabStop = False
        Me.grp2_3着替.Text = "着替"
        '
        'rdoADL着替_全面
        '
        Me.rdoADL着替_全面.AutoSize = True
        Me.rdoADL着替_全面.Location = New System.Drawing.Point(140, 18)
        Me.rdoADL着替_全面.Name = "rdoADL着替_全面"
        Me.rdoADL着替_全面.Size = New System.Drawing.Size(71, 16)
        Me.rdoADL着替_全面.TabIndex = 13
        Me.rdoADL着替_全面.TabStop = True
        Me.rdoADL着替_全面.Tag = "ADL_着替,varchar,16,全面介助"
        Me.rdoADL着替_全面.Text = "全面介助"
        Me.rdoADL着替_全面.UseVisualStyleBackColor = True
        '
        'rdoADL着替_一部
        '
        Me.rdoADL着替_一部.AutoSize = True
        Me.rdoADL着替_一部.Location = New System.Drawing.Point(63, 18)
        Me.rdoADL着替_一部.Name = "rdoADL着替_一部"
        Me.rdoADL着替_一部.Size = New System.Drawing.Size(71, 16)
        Me.rdoADL着替_一部.TabIndex = 12
        Me.rdoADL着替_一部.TabStop = True
        Me.rdoADL着替_一部.Tag = "ADL_着替,varchar,16,一部介助"
        Me.rdoADL着替_一部.Text = "一部介助"
        Me.rdoADL着替_一部.UseVisualStyleBackColor = True
        '
        'rdoADL着替_自立
        '
        Me.rdoADL着替_自立.AutoSize = True
        Me.rdoADL着替_自立.Location = New System.Drawing.Point(12, 18)
        Me.rdoADL着替_自立.Name = "rdoADL着替_自立"
        Me.rdoADL着替_自立.Size = New System.Drawing.Size(47, 16)
        Me.rdoADL着替_自立.TabIndex = 11
        Me.rdoADL着替_自立.TabStop = True
        Me.rdoADL着替_自立.Tag = "ADL_着替,varchar,16,自立"
        Me.rdoADL着替_自立.Text = "自立"
        Me.rdoADL着替_自立.UseVisualStyleBackColor = True
        '
        'grp2_2排泄
        '
        Me.grp2_2排泄.Controls.Add(Me.rdoADL排泄_全面)
        Me.grp2_2排泄.Controls.Add(Me.rdoADL排泄_一部)
        Me.grp2_2排泄.Controls.Add(Me.rdoADL排泄_自立)
        Me.grp2_2排泄.Location = New System.Drawing.Point(9, 67)
        Me.grp2_2排泄.Name = "grp2_2排泄"
        Me.grp2_2排泄.Size = New System.Drawing.Size(218, 43)
        Me.grp2_2排泄.TabIndex = 2
        Me.grp2_2排泄.TabStop = False
        Me.grp2_2排泄.Text = "排泄"
        '
        'rdoADL排泄_全面
        '
        Me.rdoADL排泄_全面.AutoSize = True
        Me.rdoADL排泄_全面.Location = New System.Drawing.Point(140, 18)
        Me.rdoADL排泄_全面.Name = "rdoADL排泄_全面"
        Me.rdoADL排泄_全面.Size = New System.Drawing.Size(71, 16)
        Me.rdoADL排泄_全面.TabIndex = 13
        Me.rdoADL排泄_全面.TabStop = True
        Me.rdoADL排泄_全面.Tag = "ADL_排泄,varchar,16,全面介助"
        Me.rdoADL排泄_全面.Text = "全面介助"
        Me.rdoADL排泄_全面.UseVisualStyleBackColor = True
        '
        'rdoADL排泄_一部
        '
        Me.rdoADL排泄_一部.AutoSize = True
        Me.rdoADL排泄_一部.Location = New System.Drawing.Point(63, 18)
        Me.rdoADL排泄_一部.Name = "rdoADL排泄_一部"
        Me.rdoADL排泄_一部.Size = New System.Drawing.Size(71, 16)
        Me.rdoADL排泄_一部.TabIndex = 12
        Me.rdoADL排泄_一部.TabStop = True
        Me.rdoADL排泄_一部.Tag = "ADL_排泄,varchar,16,一部介助"
        Me.rdoADL排泄_一部.Text = "一部介助"
        Me.rdoADL排泄_一部.UseVisualStyleBackColor = True
        '
        'rdoADL排泄_自立
        '
        Me.rdoADL排泄_自立.AutoSize = True
        Me.rdoADL排泄_自立.Location = New System.Drawing.Point(12, 18)
        Me.rdoADL排泄_自立.Name = "rdoADL排泄_自立"
        Me.rdoADL排泄_自立.Size = New System.Drawing.Size(47, 16)
        Me.rdoADL排泄_自立.TabIndex = 11
        Me.rdoADL排泄_自立.TabStop = True
        Me.rdoADL排泄_自立.Tag = "ADL_排泄,varchar,16,自立"
        Me.rdoADL排泄_自立.Text = "自立"
        Me.rdoADL排泄_自立.UseVisualStyleBackColor = True
        '
        'grp2_1移動
        '
        Me.grp2_1移動.Controls.Add(Me.rdoADL移動_全面)
        Me.grp2_1移動.Controls.Add(Me.rdoADL移動_一部)
        Me.grp2_1移動.Controls.Add(Me.rdoADL移動_自立)
        Me.grp2_1移動.Location = New System.Drawing.Point(9, 18)
        Me.grp2_1移動.Name = "grp2_1移動"
        Me.grp2_1移動.Size = New System.Drawing.Size(218, 43)
        Me.grp2_1移動.TabIndex = 0
        Me.grp2_1移動.TabStop = False
        Me.grp2_1移動.Text = "移動"
        '
        'rdoADL移動_全面
        '
        Me.rdoADL移動_全面.AutoSize = True
        Me.rdoADL移動_全面.Location = New System.Drawing.Point(140, 18)
        Me.rdoADL移動_全面.Name = "rdoADL移動_全面"
        Me.rdoADL移動_全面.Size = New System.Drawing.Size(71, 16)
        Me.rdoADL移動_全面.TabIndex = 13
        Me.rdoADL移動_全面.TabStop = True
        Me.rdoADL移動_全面.Tag = "ADL_移動,varchar,16,全面介助"
        Me.rdoADL移動_全面.Text = "全面介助"
        Me.rdoADL移動_全面.UseVisualStyleBackColor = True
        '
        'rdoADL移動_一部
        '
        Me.rdoADL移動_一部.AutoSize = True
        Me.rdoADL移動_一部.Location = New System.Drawing.Point(63, 18)
        Me.rdoADL移動_一部.Name = "rdoADL移動_一部"
        Me.rdoADL移動_一部.Size = New System.Drawing.Size(71, 16)
        Me.rdoADL移動_一部.TabIndex = 12
        Me.rdoADL移動_一部.TabStop = True
        Me.rdoADL移動_一部.Tag = "ADL_移動,varchar,16,一部介助"
        Me.rdoADL移動_一部.Text = "一部介助"
        Me.rdoADL移動_一部.UseVisualStyleBackColor = True
        '
        'rdoADL移動_自立
        '
        Me.rdoADL移動_自立.AutoSize = True
        Me.rdoADL移動_自立.Location = New System.Drawing.Point(12, 18)
        Me.rdoADL移動_自立.Name = "rdoADL移動_自立"
        Me.rdoADL移動_自立.Size = New System.Drawing.Size(47, 16)
        Me.rdoADL移動_自立.TabIndex = 11
        Me.rdoADL移動_自立.TabStop = True
        Me.rdoADL移動_自立.Tag = "ADL_移動,varchar,16,自立"
        Me.rdoADL移動_自立.Text = "自立"
        Me.rdoADL移動_自立.UseVisualStyleBackColor = True
        '
        'grp3病状
        '
        Me.grp3病状.Controls.Add(Me.Ttxt3病状)
        Me.grp3病状.Location = New System.Drawing.Point(8, 315)
        Me.grp3病状.Name = "grp3病状"
        Me.grp3病状.Size = New System.Drawing.Size(458, 100)
        Me.grp3病状.TabIndex = 3
        Me.grp3病状.TabStop = False
        Me.grp3病状.Text = "３．病状・障害等の状態"
        '
        'Ttxt3病状
        '
        Me.Ttxt3病状._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt3病状._hasMaxHeight = False
        Me.Ttxt3病状._MyText = ""
        Me.Ttxt3病状._ReadOnly = False
        Me.Ttxt3病状.Location = New System.Drawing.Point(9, 18)
        Me.Ttxt3病状.MaxLength = 1500
        Me.Ttxt3病状.Name = "Ttxt3病状"
        Me.Ttxt3病状.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt3病状.Size = New System.Drawing.Size(442, 72)
        Me.Ttxt3病状.TabIndex = 0
        Me.Ttxt3病状.Tag = "病状,varchar,3000"
        Me.Ttxt3病状.入力行数 = 2
        Me.Ttxt3病状.行数 = 5
        '
        'grp宛先
        '
        Me.grp宛先.Controls.Add(Me.txt宛先_敬称)
        Me.grp宛先.Controls.Add(Me.lbl宛先_敬称_見出し)
        Me.grp宛先.Controls.Add(Me.hist宛先_情報提供)
        Me.grp宛先.Location = New System.Drawing.Point(478, 3)
        Me.grp宛先.Name = "grp宛先"
        Me.grp宛先.Size = New System.Drawing.Size(458, 47)
        Me.grp宛先.TabIndex = 0
        Me.grp宛先.TabStop = False
        Me.grp宛先.Text = "情報提供先"
        '
        'txt宛先_敬称
        '
        Me.txt宛先_敬称.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt宛先_敬称.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt宛先_敬称.Location = New System.Drawing.Point(323, 18)
        Me.txt宛先_敬称.MaxLength = 6
        Me.txt宛先_敬称.Name = "txt宛先_敬称"
        Me.txt宛先_敬称.Size = New System.Drawing.Size(79, 19)
        Me.txt宛先_敬称.TabIndex = 32
        Me.txt宛先_敬称.Tag = "宛先_敬称,varchar,12"
        '
        'lbl宛先_敬称_見出し
        '
        Me.lbl宛先_敬称_見出し.AutoSize = True
        Me.lbl宛先_敬称_見出し.Enabled = False
        Me.lbl宛先_敬称_見出し.Location = New System.Drawing.Point(282, 21)
        Me.lbl宛先_敬称_見出し.Name = "lbl宛先_敬称_見出し"
        Me.lbl宛先_敬称_見出し.Size = New System.Drawing.Size(41, 12)
        Me.lbl宛先_敬称_見出し.TabIndex = 33
        Me.lbl宛先_敬称_見出し.Text = "敬称："
        '
        'hist宛先_情報提供
        '
        Me.hist宛先_情報提供._MyMax漢字文字数 = 20
        Me.hist宛先_情報提供._Myかな漢字モード = True
        Me.hist宛先_情報提供._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist宛先_情報提供._Myツールチップ = Nothing
        Me.hist宛先_情報提供._Myデータ取得または設定 = ""
        Me.hist宛先_情報提供._Myヒストリ項目名 = "宛先_訪問看護情報提供書"
        Me.hist宛先_情報提供.BackColor = System.Drawing.Color.White
        Me.hist宛先_情報提供.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.hist宛先_情報提供.Location = New System.Drawing.Point(8, 18)
        Me.hist宛先_情報提供.Name = "hist宛先_情報提供"
        Me.hist宛先_情報提供.Size = New System.Drawing.Size(268, 20)
        Me.hist宛先_情報提供.TabIndex = 0
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1._MyIs他支援事業所 = False
        Me.My利用者パネル1._MyIs公費あり = False
        Me.My利用者パネル1._MyIs負担額減額あり = False
        Me.My利用者パネル1._MyMajorNo = en.タブボタン_番号.TOP画面
        Me.My利用者パネル1._Myケアマネージャ = ""
        Me.My利用者パネル1._My他支援事業所_担当者名 = Nothing
        Me.My利用者パネル1._My他支援事業所名 = Nothing
        Me.My利用者パネル1._My他支援事業所番号 = Nothing
        Me.My利用者パネル1._My利用者連絡先ツールチップ情報 = ""
        Me.My利用者パネル1._My包括支援センター名 = Nothing
        Me.My利用者パネル1._My性別 = ""
        Me.My利用者パネル1._My氏名_名 = ""
        Me.My利用者パネル1._My氏名_名_カナ = ""
        Me.My利用者パネル1._My氏名_姓 = ""
        Me.My利用者パネル1._My氏名_姓_カナ = ""
        Me.My利用者パネル1._My生年月日 = New Date(CType(0, Long))
        Me.My利用者パネル1._My申請区分 = ChrW(&H3000) & "----"
        Me.My利用者パネル1._My要介護度 = ""
        Me.My利用者パネル1._My認定有効期間_文字色 = System.Drawing.Color.Black
        Me.My利用者パネル1._My認定有効期間_終了日 = New Date(CType(0, Long))
        Me.My利用者パネル1._My認定有効期間_開始日 = New Date(CType(0, Long))
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(712, 56)
        Me.My利用者パネル1.TabIndex = 10
        Me.My利用者パネル1.TabStop = False
        '
        'f提供サービス計画書_訪問看護情報提供書
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1940, 667)
        Me.Controls.Add(Me.My提供サービス計画書ページ切り替え_訪問看護1)
        Me.Controls.Add(Me.lbl指示書種類_表示用)
        Me.Controls.Add(Me.lbl指示期間_表示用)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmb情報提供書作成日)
        Me.Controls.Add(Me.lbl区分)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmb対象年月)
        Me.Controls.Add(Me.grp対象年月)
        Me.Controls.Add(Me.pnl保健所宛_情報提供書)
        Me.Controls.Add(Me.pnl市町村宛_情報提供書)
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn新規)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f提供サービス計画書_訪問看護情報提供書"
        Me.ShowInTaskbar = False
        Me.Text = "f利用者_被保画面"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.grp対象年月.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.pnl保健所宛_情報提供書.ResumeLayout(False)
        Me.grp宛先_学校.ResumeLayout(False)
        Me.grp宛先_学校.PerformLayout()
        Me.grp宛先_医療機関.ResumeLayout(False)
        Me.grp宛先_医療機関.PerformLayout()
        Me.grp看護に関する情報.ResumeLayout(False)
        Me.grp看護情報_具体的ケア.ResumeLayout(False)
        Me.grp看護情報_問題.ResumeLayout(False)
        Me.grp既往歴.ResumeLayout(False)
        Me.grp要介護認定等.ResumeLayout(False)
        Me.grp傷病の経過.ResumeLayout(False)
        Me.grp医療的ケア等の実施方法及び留意事項.ResumeLayout(False)
        Me.grp2日常生活.ResumeLayout(False)
        Me.grp2_3家族等.ResumeLayout(False)
        Me.grp2_3作業.ResumeLayout(False)
        Me.grp2_2服薬.ResumeLayout(False)
        Me.grp2_1食生活他.ResumeLayout(False)
        Me.pnl市町村宛_情報提供書.ResumeLayout(False)
        Me.grp家族等及び介護者の情報.ResumeLayout(False)
        Me.grp7その他.ResumeLayout(False)
        Me.grp6必要なサービス.ResumeLayout(False)
        Me.grp5看護の内容.ResumeLayout(False)
        Me.grp4訪問日数.ResumeLayout(False)
        Me.grp4訪問日数.PerformLayout()
        Me.grp2ADL.ResumeLayout(False)
        Me.grp2_6整容.ResumeLayout(False)
        Me.grp2_6整容.PerformLayout()
        Me.grp2_5入浴.ResumeLayout(False)
        Me.grp2_5入浴.PerformLayout()
        Me.grp2_4食事.ResumeLayout(False)
        Me.grp2_4食事.PerformLayout()
        Me.grp2_3着替.ResumeLayout(False)
        Me.grp2_3着替.PerformLayout()
        Me.grp2_2排泄.ResumeLayout(False)
        Me.grp2_2排泄.PerformLayout()
        Me.grp2_1移動.ResumeLayout(False)
        Me.grp2_1移動.PerformLayout()
        Me.grp3病状.ResumeLayout(False)
        Me.grp宛先.ResumeLayout(False)
        Me.grp宛先.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents cmb情報提供書作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents DateS計画変更日 As FirstCareV5.MyDate
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents pnl市町村宛_情報提供書 As FirstCareV5.MyPanel
    Friend WithEvents grp3病状 As System.Windows.Forms.GroupBox
    Friend WithEvents Ttxt3病状 As FirstCareV5.TransTextbox
    Friend WithEvents btn保健所宛 As FirstCareV5.MyButton
    Friend WithEvents btn市町村宛 As FirstCareV5.MyButton
    Friend WithEvents grp2ADL As System.Windows.Forms.GroupBox
    Friend WithEvents grp2_6整容 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoADL整容_全面 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoADL整容_一部 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoADL整容_自立 As System.Windows.Forms.RadioButton
    Friend WithEvents grp2_5入浴 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoADL入浴_全面 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoADL入浴_一部 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoADL入浴_自立 As System.Windows.Forms.RadioButton
    Friend WithEvents grp2_4食事 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoADL食事_全面 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoADL食事_一部 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoADL食事_自立 As System.Windows.Forms.RadioButton
    Friend WithEvents grp2_3着替 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoADL着替_全面 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoADL着替_一部 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoADL着替_自立 As System.Windows.Forms.RadioButton
    Friend WithEvents grp2_2排泄 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoADL排泄_全面 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoADL排泄_一部 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoADL排泄_自立 As System.Windows.Forms.RadioButton
    Friend WithEvents grp2_1移動 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoADL移動_全面 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoADL移動_一部 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoADL移動_自立 As System.Windows.Forms.RadioButton
    Friend WithEvents grp4訪問日数 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txt4_2訪問日数_回数 As System.Windows.Forms.TextBox
    Friend WithEvents txt4_1訪問日数_日数 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grp7その他 As System.Windows.Forms.GroupBox
    Friend WithEvents Ttxt7その他 As FirstCareV5.TransTextbox
    Friend WithEvents grp6必要なサービス As System.Windows.Forms.GroupBox
    Friend WithEvents Ttxt6必要なサービス As FirstCareV5.TransTextbox
    Friend WithEvents grp5看護の内容 As System.Windows.Forms.GroupBox
    Friend WithEvents Ttxt5看護の内容 As FirstCareV5.TransTextbox
    Friend WithEvents pnl保健所宛_情報提供書 As FirstCareV5.MyPanel
    Friend WithEvents grp2日常生活 As System.Windows.Forms.GroupBox
    Friend WithEvents grp2_3作業 As System.Windows.Forms.GroupBox
    Friend WithEvents Ttxt2_3作業 As FirstCareV5.TransTextbox
    Friend WithEvents grp2_2服薬 As System.Windows.Forms.GroupBox
    Friend WithEvents Ttxt2_2服薬 As FirstCareV5.TransTextbox
    Friend WithEvents grp2_1食生活他 As System.Windows.Forms.GroupBox
    Friend WithEvents Ttxt2_1食生活他 As FirstCareV5.TransTextbox
    Friend WithEvents grp宛先 As System.Windows.Forms.GroupBox
    Friend WithEvents hist宛先_情報提供 As FirstCareV5.MyHistoryCombo
    Friend WithEvents My医療主たる傷病_情報提供書 As FirstCareV5.My医療主たる傷病
    Friend WithEvents grp対象年月 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb対象年月Data As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmb対象年月 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl区分 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb管理者 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl指示期間_表示用 As System.Windows.Forms.Label
    Friend WithEvents lbl指示書種類_表示用 As System.Windows.Forms.Label
    Friend WithEvents My提供サービス計画書ページ切り替え_訪問看護1 As FirstCareV5.My提供サービス計画書ページ切り替え_訪問看護
    Friend WithEvents grp家族等及び介護者の情報 As System.Windows.Forms.GroupBox
    Friend WithEvents Ttxt家族等及び介護者の情報 As FirstCareV5.TransTextbox
    Friend WithEvents btn医療機関宛 As FirstCareV5.MyButton
    Friend WithEvents btn学校宛 As FirstCareV5.MyButton
    Friend WithEvents grp医療的ケア等の実施方法及び留意事項 As System.Windows.Forms.GroupBox
    Friend WithEvents Ttxt医療的ケア等の実施方法及び留意事項 As FirstCareV5.TransTextbox
    Friend WithEvents grp2_3家族等 As System.Windows.Forms.GroupBox
    Friend WithEvents Ttxt2_3家族等 As FirstCareV5.TransTextbox
    Friend WithEvents grp要介護認定等 As System.Windows.Forms.GroupBox
    Friend WithEvents Ttxt要介護認定等 As FirstCareV5.TransTextbox
    Friend WithEvents grp既往歴 As System.Windows.Forms.GroupBox
    Friend WithEvents Ttxt既往歴 As FirstCareV5.TransTextbox
    Friend WithEvents grp看護に関する情報 As System.Windows.Forms.GroupBox
    Friend WithEvents grp看護情報_具体的ケア As System.Windows.Forms.GroupBox
    Friend WithEvents Ttxt看護情報_具体的ケア As FirstCareV5.TransTextbox
    Friend WithEvents grp看護情報_内容 As System.Windows.Forms.GroupBox
    Friend WithEvents grp看護情報_問題 As System.Windows.Forms.GroupBox
    Friend WithEvents Ttxt看護情報_問題 As FirstCareV5.TransTextbox
    Friend WithEvents grp傷病の経過 As System.Windows.Forms.GroupBox
    Friend WithEvents Ttxt傷病の経過 As FirstCareV5.TransTextbox
    Friend WithEvents grp宛先_医療機関 As System.Windows.Forms.GroupBox
    Friend WithEvents txt宛先_医療機関 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txt宛先_主治医 As System.Windows.Forms.TextBox
    Friend WithEvents txt宛先_共有先２ As System.Windows.Forms.TextBox
    Friend WithEvents txt宛先_共有先１ As System.Windows.Forms.TextBox
    Friend WithEvents btn主治医情報取得 As System.Windows.Forms.Button
    Friend WithEvents grp宛先_学校 As System.Windows.Forms.GroupBox
    Friend WithEvents txt宛先_学校担当者 As System.Windows.Forms.TextBox
    Friend WithEvents txt宛先_学校 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt宛先_共有先_敬称 As System.Windows.Forms.TextBox
    Friend WithEvents lbl主治医_敬称 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt宛先_敬称 As System.Windows.Forms.TextBox
    Friend WithEvents lbl宛先_敬称_見出し As System.Windows.Forms.Label
End Class
