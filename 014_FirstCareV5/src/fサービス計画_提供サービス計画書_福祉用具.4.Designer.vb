Partial Class fサービス計画_提供サービス計画書_福祉用具
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Me.gp_居住サービス計画_本人家族生活意向.Size = New System.Drawing.Size(450, 167)
        Me.gp_居住サービス計画_本人家族生活意向.TabIndex = 0
        Me.gp_居住サービス計画_本人家族生活意向.TabStop = False
        Me.gp_居住サービス計画_本人家族生活意向.Text = "ご本人及びご家族の生活に対する意向"
        '
        'txt生活に対する意向_ご家族
        '
        Me.txt生活に対する意向_ご家族.Location = New System.Drawing.Point(63, 84)
        Me.txt生活に対する意向_ご家族.Multiline = True
        Me.txt生活に対する意向_ご家族.Name = "txt生活に対する意向_ご家族"
        Me.txt生活に対する意向_ご家族.Size = New System.Drawing.Size(382, 43)
        Me.txt生活に対する意向_ご家族.TabIndex = 1
        Me.txt生活に対する意向_ご家族.Tag = "生活に対する意向_ご家族,varchar,186,L3"
        Me.txt生活に対する意向_ご家族.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９０１２３" & 
    "４５６７８９０１" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lbl居住サービス計画_家族
        '
        Me.lbl居住サービス計画_家族.AutoSize = True
        Me.lbl居住サービス計画_家族.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl居住サービス計画_家族.Location = New System.Drawing.Point(15, 87)
        Me.lbl居住サービス計画_家族.Name = "lbl居住サービス計画_家族"
        Me.lbl居住サービス計画_家族.Size = New System.Drawing.Size(38, 12)
        Me.lbl居住サービス計画_家族.TabIndex = 8
        Me.lbl居住サービス計画_家族.Text = "ご家族"
        '
        'txt生活に対する意向_ご本人
        '
        Me.txt生活に対する意向_ご本人.Location = New System.Drawing.Point(63, 27)
        Me.txt生活に対する意向_ご本人.Multiline = True
        Me.txt生活に対する意向_ご本人.Name = "txt生活に対する意向_ご本人"
        Me.txt生活に対する意向_ご本人.Size = New System.Drawing.Size(382, 43)
        Me.txt生活に対する意向_ご本人.TabIndex = 0
        Me.txt生活に対する意向_ご本人.Tag = "生活に対する意向_ご本人,varchar,186,L3"
        Me.txt生活に対する意向_ご本人.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９０１２３" & 
    "４５６７８９０１" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lbl居住サービス計画_本人
        '
        Me.lbl居住サービス計画_本人.AutoSize = True
        Me.lbl居住サービス計画_本人.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl居住サービス計画_本人.Location = New System.Drawing.Point(16, 30)
        Me.lbl居住サービス計画_本人.Name = "lbl居住サービス計画_本人"
        Me.lbl居住サービス計画_本人.Size = New System.Drawing.Size(38, 12)
        Me.lbl居住サービス計画_本人.TabIndex = 6
        Me.lbl居住サービス計画_本人.Text = "ご本人"
        '
        'Tab住環境
        '
        Me.Tab住環境.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Tab住環境.Controls.Add(Me.p_エレベーター有無)
        Me.Tab住環境.Controls.Add(Me.p_住居)
        Me.Tab住環境.Controls.Add(Me.txt住環境_備考)
        Me.Tab住環境.Controls.Add(Me.Label49)
        Me.Tab住環境.Location = New System.Drawing.Point(4, 22)
        Me.Tab住環境.Name = "Tab住環境"
        Me.Tab住環境.Size = New System.Drawing.Size(946, 438)
        Me.Tab住環境.TabIndex = 7
        Me.Tab住環境.Text = "住環境"
        '
        'p_エレベーター有無
        '
        Me.p_エレベーター有無.Controls.Add(Me.Label45)
        Me.p_エレベーター有無.Controls.Add(Me.rdoエレベーター無)
        Me.p_エレベーター有無.Controls.Add(Me.rdoエレベーター有)
        Me.p_エレベーター有無.Controls.Add(Me.Label46)
        Me.p_エレベーター有無.Enabled = False
        Me.p_エレベーター有無.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.p_エレベーター有無.Location = New System.Drawing.Point(15, 75)
        Me.p_エレベーター有無.Name = "p_エレベーター有無"
        Me.p_エレベーター有無.Size = New System.Drawing.Size(188, 42)
        Me.p_エレベーター有無.TabIndex = 1
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label45.Location = New System.Drawing.Point(175, 4)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(0, 12)
        Me.Label45.TabIndex = 36
        '
        'rdoエレベーター無
        '
        Me.rdoエレベーター無.AutoSize = True
        Me.rdoエレベーター無.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoエレベーター無.Location = New System.Drawing.Point(139, 2)
        Me.rdoエレベーター無.Name = "rdoエレベーター無"
        Me.rdoエレベーター無.Size = New System.Drawing.Size(35, 16)
        Me.rdoエレベーター無.TabIndex = 1
        Me.rdoエレベーター無.TabStop = True
        Me.rdoエレベーター無.Tag = "住環境_エレベーター_有無,varchar,10"
        Me.rdoエレベーター無.Text = "無"
        Me.rdoエレベーター無.UseVisualStyleBackColor = True
        '
        'rdoエレベーター有
        '
        Me.rdoエレベーター有.AutoSize = True
        Me.rdoエレベーター有.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoエレベーター有.Location = New System.Drawing.Point(102, 2)
        Me.rdoエレベーター有.Name = "rdoエレベーター有"
        Me.rdoエレベーター有.Size = New System.Drawing.Size(35, 16)
        Me.rdoエレベーター有.TabIndex = 0
        Me.rdoエレベーター有.TabStop = True
        Me.rdoエレベーター有.Tag = "住環境_エレベーター_有無,varchar,10"
        Me.rdoエレベーター有.Text = "有"
        Me.rdoエレベーター有.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.Location = New System.Drawing.Point(9, 4)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(77, 12)
        Me.Label46.TabIndex = 34
        Me.Label46.Text = "エレベーター"
        '
        'p_住居
        '
        Me.p_住居.Controls.Add(Me.Label47)
        Me.p_住居.Controls.Add(Me.Txt階数)
        Me.p_住居.Controls.Add(Me.Label48)
        Me.p_住居.Controls.Add(Me.Rdo集合住宅)
        Me.p_住居.Controls.Add(Me.Rdo戸館)
        Me.p_住居.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.p_住居.Location = New System.Drawing.Point(15, 31)
        Me.p_住居.Name = "p_住居"
        Me.p_住居.Size = New System.Drawing.Size(188, 42)
        Me.p_住居.TabIndex = 0
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label47.Location = New System.Drawing.Point(147, 26)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(23, 12)
        Me.Label47.TabIndex = 36
        Me.Label47.Text = "階）"
        '
        'Txt階数
        '
        Me.Txt階数.Enabled = False
        Me.Txt階数.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt階数.Location = New System.Drawing.Point(118, 22)
        Me.Txt階数.Name = "Txt階数"
        Me.Txt階数.Size = New System.Drawing.Size(23, 19)
        Me.Txt階数.TabIndex = 35
        Me.Txt階数.Tag = "住環境_階数,varchar,4"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label48.Location = New System.Drawing.Point(101, 26)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(11, 12)
        Me.Label48.TabIndex = 34
        Me.Label48.Text = "（"
        '
        'Rdo集合住宅
        '
        Me.Rdo集合住宅.AutoSize = True
        Me.Rdo集合住宅.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Rdo集合住宅.Location = New System.Drawing.Point(3, 24)
        Me.Rdo集合住宅.Name = "Rdo集合住宅"
        Me.Rdo集合住宅.Size = New System.Drawing.Size(71, 16)
        Me.Rdo集合住宅.TabIndex = 1
        Me.Rdo集合住宅.TabStop = True
        Me.Rdo集合住宅.Tag = "住環境_住居,varchar,50,集合住宅"
        Me.Rdo集合住宅.Text = "集合住宅"
        Me.Rdo集合住宅.UseVisualStyleBackColor = True
        '
        'Rdo戸館
        '
        Me.Rdo戸館.AutoSize = True
        Me.Rdo戸館.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Rdo戸館.Location = New System.Drawing.Point(3, 3)
        Me.Rdo戸館.Name = "Rdo戸館"
        Me.Rdo戸館.Size = New System.Drawing.Size(47, 16)
        Me.Rdo戸館.TabIndex = 0
        Me.Rdo戸館.TabStop = True
        Me.Rdo戸館.Tag = "住環境_住居,varchar,50,戸建"
        Me.Rdo戸館.Text = "戸建"
        Me.Rdo戸館.UseVisualStyleBackColor = True
        '
        'txt住環境_備考
        '
        Me.txt住環境_備考.Location = New System.Drawing.Point(222, 42)
        Me.txt住環境_備考.Multiline = True
        Me.txt住環境_備考.Name = "txt住環境_備考"
        Me.txt住環境_備考.Size = New System.Drawing.Size(202, 129)
        Me.txt住環境_備考.TabIndex = 3
        Me.txt住環境_備考.Tag = "住環境_備考,varchar,320,L10"
        Me.txt住環境_備考.Text = "１２３４５６７８９０１２３４５６" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & 
    "１２３４５６７８９０１２３４５６" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & 
    "１２３４５６７８９０１２３４５６" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & 
    "１２３４５６７８９０１２３４５６" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label49.Location = New System.Drawing.Point(225, 27)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(100, 12)
        Me.Label49.TabIndex = 2
        Me.Label49.Text = "例：段差の有無など"
        '
        'Tab必要な理由
        '
        Me.Tab必要な理由.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Tab必要な理由.Controls.Add(Me.pnl必要な理由)
        Me.Tab必要な理由.Location = New System.Drawing.Point(4, 22)
        Me.Tab必要な理由.Name = "Tab必要な理由"
        Me.Tab必要な理由.Size = New System.Drawing.Size(946, 438)
        Me.Tab必要な理由.TabIndex = 12
        Me.Tab必要な理由.Text = "必要な理由"
        '
        'pnl必要な理由
        '
        Me.pnl必要な理由.Controls.Add(Me.btn必要な理由_下へ移動)
        Me.pnl必要な理由.Controls.Add(Me.tlp福祉用具が必要な理由Header)
        Me.pnl必要な理由.Controls.Add(Me.btn必要な理由_行削除)
        Me.pnl必要な理由.Controls.Add(Me.Pnl福祉用具が必要な理由一覧)
        Me.pnl必要な理由.Controls.Add(Me.btn必要な理由_上へ移動)
        Me.pnl必要な理由.Controls.Add(Me.btn必要な理由_行追加)
        Me.pnl必要な理由.Location = New System.Drawing.Point(0, 0)
        Me.pnl必要な理由.Name = "pnl必要な理由"
        Me.pnl必要な理由.Size = New System.Drawing.Size(946, 438)
        Me.pnl必要な理由.TabIndex = 39
        '
        'btn必要な理由_下へ移動
        '
        Me.btn必要な理由_下へ移動.Location = New System.Drawing.Point(777, 22)
        Me.btn必要な理由_下へ移動.Name = "btn必要な理由_下へ移動"
        Me.btn必要な理由_下へ移動.Size = New System.Drawing.Size(74, 22)
        Me.btn必要な理由_下へ移動.TabIndex = 25
        Me.btn必要な理由_下へ移動.Text = "下へ移動"
        Me.btn必要な理由_下へ移動.UseVisualStyleBackColor = True
        '
        'tlp福祉用具が必要な理由Header
        '
        Me.tlp福祉用具が必要な理由Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tlp福祉用具が必要な理由Header.Controls.Add(Me.pnl必要な理由_必要な理由)
        Me.tlp福祉用具が必要な理由Header.Controls.Add(Me.Label56)
        Me.tlp福祉用具が必要な理由Header.Location = New System.Drawing.Point(0, 61)
        Me.tlp福祉用具が必要な理由Header.Name = "tlp福祉用具が必要な理由Header"
        Me.tlp福祉用具が必要な理由Header.Size = New System.Drawing.Size(740, 40)
        Me.tlp福祉用具が必要な理由Header.TabIndex = 38
        '
        'pnl必要な理由_必要な理由
        '
        Me.pnl必要な理由_必要な理由.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnl必要な理由_必要な理由.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl必要な理由_必要な理由.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnl必要な理由_必要な理由.Location = New System.Drawing.Point(51, 0)
        Me.pnl必要な理由_必要な理由.Name = "pnl必要な理由_必要な理由"
        Me.pnl必要な理由_必要な理由.Size = New System.Drawing.Size(689, 40)
        Me.pnl必要な理由_必要な理由.TabIndex = 31
        Me.pnl必要な理由_必要な理由.Text = "福祉用具が必要な理由（※）"
        Me.pnl必要な理由_必要な理由.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label56.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label56.Location = New System.Drawing.Point(0, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(52, 40)
        Me.Label56.TabIndex = 37
        Me.Label56.Text = "※"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn必要な理由_行削除
        '
        Me.btn必要な理由_行削除.Location = New System.Drawing.Point(857, 22)
        Me.btn必要な理由_行削除.Name = "btn必要な理由_行削除"
        Me.btn必要な理由_行削除.Size = New System.Drawing.Size(74, 22)
        Me.btn必要な理由_行削除.TabIndex = 26
        Me.btn必要な理由_行削除.Text = "行削除"
        Me.btn必要な理由_行削除.UseVisualStyleBackColor = True
        '
        'Pnl福祉用具が必要な理由一覧
        '
        Me.Pnl福祉用具が必要な理由一覧.AutoScroll = True
        Me.Pnl福祉用具が必要な理由一覧.Controls.Add(Me.Tbl福祉用具が必要な理由一覧)
        Me.Pnl福祉用具が必要な理由一覧.Location = New System.Drawing.Point(0, 100)
        Me.Pnl福祉用具が必要な理由一覧.Name = "Pnl福祉用具が必要な理由一覧"
        Me.Pnl福祉用具が必要な理由一覧.Size = New System.Drawing.Size(739, 303)
        Me.Pnl福祉用具が必要な理由一覧.TabIndex = 37
        '
        'Tbl福祉用具が必要な理由一覧
        '
        Me.Tbl福祉用具が必要な理由一覧.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.Tbl福祉用具が必要な理由一覧.ColumnCount = 1
        Me.Tbl福祉用具が必要な理由一覧.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 1600.0!))
        Me.Tbl福祉用具が必要な理由一覧.Location = New System.Drawing.Point(0, -1)
        Me.Tbl福祉用具が必要な理由一覧.Margin = New System.Windows.Forms.Padding(0)
        Me.Tbl福祉用具が必要な理由一覧.Name = "Tbl福祉用具が必要な理由一覧"
        Me.Tbl福祉用具が必要な理由一覧.RowCount = 1
        Me.Tbl福祉用具が必要な理由一覧.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tbl福祉用具が必要な理由一覧.Size = New System.Drawing.Size(739, 45)
        Me.Tbl福祉用具が必要な理由一覧.TabIndex = 0
        '
        'btn必要な理由_上へ移動
        '
        Me.btn必要な理由_上へ移動.Location = New System.Drawing.Point(697, 22)
        Me.btn必要な理由_上へ移動.Name = "btn必要な理由_上へ移動"
        Me.btn必要な理由_上へ移動.Size = New System.Drawing.Size(74, 22)
        Me.btn必要な理由_上へ移動.TabIndex = 24
        Me.btn必要な理由_上へ移動.Text = "上へ移動"
        Me.btn必要な理由_上へ移動.UseVisualStyleBackColor = True
        '
        'btn必要な理由_行追加
        '
        Me.btn必要な理由_行追加.Location = New System.Drawing.Point(617, 22)
        Me.btn必要な理由_行追加.Name = "btn必要な理由_行追加"
        Me.btn必要な理由_行追加.Size = New System.Drawing.Size(74, 22)
        Me.btn必要な理由_行追加.TabIndex = 23
        Me.btn必要な理由_行追加.Text = "行追加"
        Me.btn必要な理由_行追加.UseVisualStyleBackColor = True
        '
        'Tab提案福祉用具
        '
        Me.Tab提案福祉用具.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Tab提案福祉用具.Controls.Add(Me.pnl提案福祉用具)
        Me.Tab提案福祉用具.Location = New System.Drawing.Point(4, 22)
        Me.Tab提案福祉用具.Name = "Tab提案福祉用具"
        Me.Tab提案福祉用具.Size = New System.Drawing.Size(946, 438)
        Me.Tab提案福祉用具.TabIndex = 13
        Me.Tab提案福祉用具.Text = "提案福祉用具"
        '
        'pnl提案福祉用具
        '
        Me.pnl提案福祉用具.Controls.Add(Me.lbl提案福祉用具の注意点)
        Me.pnl提案福祉用具.Controls.Add(Me.tlp提案福祉用具Header)
        Me.pnl提案福祉用具.Controls.Add(Me.Pnl提案福祉用具一覧)
        Me.pnl提案福祉用具.Controls.Add(Me.btn提案福祉用具_行追加)
        Me.pnl提案福祉用具.Controls.Add(Me.btn提案福祉用具_上へ移動)
        Me.pnl提案福祉用具.Controls.Add(Me.btn提案福祉用具_下へ移動)
        Me.pnl提案福祉用具.Controls.Add(Me.btn提案福祉用具_行削除)
        Me.pnl提案福祉用具.Location = New System.Drawing.Point(0, 0)
        Me.pnl提案福祉用具.Name = "pnl提案福祉用具"
        Me.pnl提案福祉用具.Size = New System.Drawing.Size(946, 438)
        Me.pnl提案福祉用具.TabIndex = 34
        '
        'lbl提案福祉用具の注意点
        '
        Me.lbl提案福祉用具の注意点.AutoSize = True
        Me.lbl提案福祉用具の注意点.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl提案福祉用具の注意点.ForeColor = System.Drawing.Color.Blue
        Me.lbl提案福祉用具の注意点.Location = New System.Drawing.Point(10, 414)
        Me.lbl提案福祉用具の注意点.Name = "lbl提案福祉用具の注意点"
        Me.lbl提案福祉用具の注意点.Size = New System.Drawing.Size(833, 12)
        Me.lbl提案福祉用具の注意点.TabIndex = 40
        Me.lbl提案福祉用具の注意点.Text = "福祉用具貸与品情報から選択する場合は、品目選択列の▼をクリックしてください。※「提案貸与価格」と「貸与価格」が異なる場合赤字で表示します。"
        '
        'tlp提案福祉用具Header
        '
        Me.tlp提案福祉用具Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tlp提案福祉用具Header.Controls.Add(Me.Label59)
        Me.tlp提案福祉用具Header.Controls.Add(Me.Label58)
        Me.tlp提案福祉用具Header.Controls.Add(Me.pnl提案福祉用具_補記)
        Me.tlp提案福祉用具Header.Controls.Add(Me.pnl提案福祉用具_品目選択)
        Me.tlp提案福祉用具Header.Controls.Add(Me.pnl提案福祉用具_採否)
        Me.tlp提案福祉用具Header.Controls.Add(Me.pnl提案福祉用具_説明方法)
        Me.tlp提案福祉用具Header.Controls.Add(Me.pnl提案福祉用具_全国平均貸与価格)
        Me.tlp提案福祉用具Header.Controls.Add(Me.pnl提案福祉用具_コード)
        Me.tlp提案福祉用具Header.Controls.Add(Me.pnl提案福祉用具_種目)
        Me.tlp提案福祉用具Header.Controls.Add(Me.Label57)
        Me.tlp提案福祉用具Header.Controls.Add(Me.pnl提案福祉用具_貸与価格)
        Me.tlp提案福祉用具Header.Controls.Add(Me.pnl提案福祉用具_提案する理由)
        Me.tlp提案福祉用具Header.Controls.Add(Me.pnl提案福祉用具_提案品目)
        Me.tlp提案福祉用具Header.Location = New System.Drawing.Point(0, 61)
        Me.tlp提案福祉用具Header.Name = "tlp提案福祉用具Header"
        Me.tlp提案福祉用具Header.Size = New System.Drawing.Size(1038, 81)
        Me.tlp提案福祉用具Header.TabIndex = 36
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label59.Location = New System.Drawing.Point(410, 60)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(137, 21)
        Me.Label59.TabIndex = 44
        Me.Label59.Text = "貸与価格の上限（円）"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label58.Location = New System.Drawing.Point(410, 20)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(137, 21)
        Me.Label58.TabIndex = 43
        Me.Label58.Text = "貸与価格（円）"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl提案福祉用具_補記
        '
        Me.pnl提案福祉用具_補記.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnl提案福祉用具_補記.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl提案福祉用具_補記.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnl提案福祉用具_補記.Location = New System.Drawing.Point(259, 0)
        Me.pnl提案福祉用具_補記.Name = "pnl提案福祉用具_補記"
        Me.pnl提案福祉用具_補記.Size = New System.Drawing.Size(152, 27)
        Me.pnl提案福祉用具_補記.TabIndex = 42
        Me.pnl提案福祉用具_補記.Text = "使用場所"
        Me.pnl提案福祉用具_補記.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl提案福祉用具_品目選択
        '
        Me.pnl提案福祉用具_品目選択.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnl提案福祉用具_品目選択.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl提案福祉用具_品目選択.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnl提案福祉用具_品目選択.Location = New System.Drawing.Point(51, 0)
        Me.pnl提案福祉用具_品目選択.Name = "pnl提案福祉用具_品目選択"
        Me.pnl提案福祉用具_品目選択.Size = New System.Drawing.Size(37, 81)
        Me.pnl提案福祉用具_品目選択.TabIndex = 33
        Me.pnl提案福祉用具_品目選択.Text = "品目選択"
        Me.pnl提案福祉用具_品目選択.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl提案福祉用具_採否
        '
        Me.pnl提案福祉用具_採否.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnl提案福祉用具_採否.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl提案福祉用具_採否.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnl提案福祉用具_採否.Location = New System.Drawing.Point(955, 0)
        Me.pnl提案福祉用具_採否.Name = "pnl提案福祉用具_採否"
        Me.pnl提案福祉用具_採否.Size = New System.Drawing.Size(83, 81)
        Me.pnl提案福祉用具_採否.TabIndex = 41
        Me.pnl提案福祉用具_採否.Text = "採否"
        Me.pnl提案福祉用具_採否.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl提案福祉用具_説明方法
        '
        Me.pnl提案福祉用具_説明方法.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnl提案福祉用具_説明方法.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl提案福祉用具_説明方法.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnl提案福祉用具_説明方法.Location = New System.Drawing.Point(863, 0)
        Me.pnl提案福祉用具_説明方法.Name = "pnl提案福祉用具_説明方法"
        Me.pnl提案福祉用具_説明方法.Size = New System.Drawing.Size(93, 81)
        Me.pnl提案福祉用具_説明方法.TabIndex = 40
        Me.pnl提案福祉用具_説明方法.Text = "【説明方法】" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "カタログ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Webページ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "TAISページ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "実物" & Global.Microsoft.VisualBasic.ChrW(12288) & "等"
        Me.pnl提案福祉用具_説明方法.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl提案福祉用具_全国平均貸与価格
        '
        Me.pnl提案福祉用具_全国平均貸与価格.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnl提案福祉用具_全国平均貸与価格.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl提案福祉用具_全国平均貸与価格.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnl提案福祉用具_全国平均貸与価格.Location = New System.Drawing.Point(410, 40)
        Me.pnl提案福祉用具_全国平均貸与価格.Name = "pnl提案福祉用具_全国平均貸与価格"
        Me.pnl提案福祉用具_全国平均貸与価格.Size = New System.Drawing.Size(137, 21)
        Me.pnl提案福祉用具_全国平均貸与価格.TabIndex = 39
        Me.pnl提案福祉用具_全国平均貸与価格.Text = "全国平均貸与価格（円）"
        Me.pnl提案福祉用具_全国平均貸与価格.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl提案福祉用具_コード
        '
        Me.pnl提案福祉用具_コード.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnl提案福祉用具_コード.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl提案福祉用具_コード.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnl提案福祉用具_コード.Location = New System.Drawing.Point(87, 53)
        Me.pnl提案福祉用具_コード.Name = "pnl提案福祉用具_コード"
        Me.pnl提案福祉用具_コード.Size = New System.Drawing.Size(324, 28)
        Me.pnl提案福祉用具_コード.TabIndex = 38
        Me.pnl提案福祉用具_コード.Text = "機種（型式）／TAISコード"
        Me.pnl提案福祉用具_コード.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl提案福祉用具_種目
        '
        Me.pnl提案福祉用具_種目.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnl提案福祉用具_種目.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl提案福祉用具_種目.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnl提案福祉用具_種目.Location = New System.Drawing.Point(87, 0)
        Me.pnl提案福祉用具_種目.Name = "pnl提案福祉用具_種目"
        Me.pnl提案福祉用具_種目.Size = New System.Drawing.Size(173, 27)
        Me.pnl提案福祉用具_種目.TabIndex = 31
        Me.pnl提案福祉用具_種目.Text = "種目"
        Me.pnl提案福祉用具_種目.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label57.Location = New System.Drawing.Point(0, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(52, 81)
        Me.Label57.TabIndex = 37
        Me.Label57.Text = "（※）との対応"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl提案福祉用具_貸与価格
        '
        Me.pnl提案福祉用具_貸与価格.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnl提案福祉用具_貸与価格.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl提案福祉用具_貸与価格.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnl提案福祉用具_貸与価格.Location = New System.Drawing.Point(410, 0)
        Me.pnl提案福祉用具_貸与価格.Name = "pnl提案福祉用具_貸与価格"
        Me.pnl提案福祉用具_貸与価格.Size = New System.Drawing.Size(137, 21)
        Me.pnl提案福祉用具_貸与価格.TabIndex = 32
        Me.pnl提案福祉用具_貸与価格.Text = "提案貸与価格（円）"
        Me.pnl提案福祉用具_貸与価格.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl提案福祉用具_提案する理由
        '
        Me.pnl提案福祉用具_提案する理由.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnl提案福祉用具_提案する理由.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl提案福祉用具_提案する理由.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnl提案福祉用具_提案する理由.Location = New System.Drawing.Point(546, 0)
        Me.pnl提案福祉用具_提案する理由.Name = "pnl提案福祉用具_提案する理由"
        Me.pnl提案福祉用具_提案する理由.Size = New System.Drawing.Size(318, 81)
        Me.pnl提案福祉用具_提案する理由.TabIndex = 35
        Me.pnl提案福祉用具_提案する理由.Text = "提案する理由"
        Me.pnl提案福祉用具_提案する理由.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl提案福祉用具_提案品目
        '
        Me.pnl提案福祉用具_提案品目.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnl提案福祉用具_提案品目.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl提案福祉用具_提案品目.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnl提案福祉用具_提案品目.Location = New System.Drawing.Point(87, 26)
        Me.pnl提案福祉用具_提案品目.Name = "pnl提案福祉用具_提案品目"
        Me.pnl提案福祉用具_提案品目.Size = New System.Drawing.Size(324, 28)
        Me.pnl提案福祉用具_提案品目.TabIndex = 34
        Me.pnl提案福祉用具_提案品目.Text = "提案品目（商品名）"
        Me.pnl提案福祉用具_提案品目.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Pnl提案福祉用具一覧
        '
        Me.Pnl提案福祉用具一覧.AutoScroll = True
        Me.Pnl提案福祉用具一覧.Controls.Add(Me.Tbl提案福祉用具一覧)
        Me.Pnl提案福祉用具一覧.Location = New System.Drawing.Point(0, 141)
        Me.Pnl提案福祉用具一覧.Name = "Pnl提案福祉用具一覧"
        Me.Pnl提案福祉用具一覧.Size = New System.Drawing.Size(946, 262)
        Me.Pnl提案福祉用具一覧.TabIndex = 27
        '
        'Tbl提案福祉用具一覧
        '
        Me.Tbl提案福祉用具一覧.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.Tbl提案福祉用具一覧.ColumnCount = 1
        Me.Tbl提案福祉用具一覧.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 1405.0!))
        Me.Tbl提案福祉用具一覧.Location = New System.Drawing.Point(0, -1)
        Me.Tbl提案福祉用具一覧.Margin = New System.Windows.Forms.Padding(0)
        Me.Tbl提案福祉用具一覧.Name = "Tbl提案福祉用具一覧"
        Me.Tbl提案福祉用具一覧.RowCount = 1
        Me.Tbl提案福祉用具一覧.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tbl提案福祉用具一覧.Size = New System.Drawing.Size(1038, 81)
        Me.Tbl提案福祉用具一覧.TabIndex = 0
        '
        'btn提案福祉用具_行追加
        '
        Me.btn提案福祉用具_行追加.Location = New System.Drawing.Point(617, 22)
        Me.btn提案福祉用具_行追加.Name = "btn提案福祉用具_行追加"
        Me.btn提案福祉用具_行追加.Size = New System.Drawing.Size(74, 22)
        Me.btn提案福祉用具_行追加.TabIndex = 23
        Me.btn提案福祉用具_行追加.Text = "行追加"
        Me.btn提案福祉用具_行追加.UseVisualStyleBackColor = True
        '
        'btn提案福祉用具_上へ移動
        '
        Me.btn提案福祉用具_上へ移動.Location = New System.Drawing.Point(697, 22)
        Me.btn提案福祉用具_上へ移動.Name = "btn提案福祉用具_上へ移動"
        Me.btn提案福祉用具_上へ移動.Size = New System.Drawing.Size(74, 22)
        Me.btn提案福祉用具_上へ移動.TabIndex = 24
        Me.btn提案福祉用具_上へ移動.Text = "上へ移動"
        Me.btn提案福祉用具_上へ移動.UseVisualStyleBackColor = True
        '
        'btn提案福祉用具_下へ移動
        '
        Me.btn提案福祉用具_下へ移動.Location = New System.Drawing.Point(777, 22)
        Me.btn提案福祉用具_下へ移動.Name = "btn提案福祉用具_下へ移動"
        Me.btn提案福祉用具_下へ移動.Size = New System.Drawing.Size(74, 22)
        Me.btn提案福祉用具_下へ移動.TabIndex = 25
        Me.btn提案福祉用具_下へ移動.Text = "下へ移動"
        Me.btn提案福祉用具_下へ移動.UseVisualStyleBackColor = True
        '
        'btn提案福祉用具_行削除
        '
        Me.btn提案福祉用具_行削除.Location = New System.Drawing.Point(857, 22)
        Me.btn提案福祉用具_行削除.Name = "btn提案福祉用具_行削除"
        Me.btn提案福祉用具_行削除.Size = New System.Drawing.Size(74, 22)
        Me.btn提案福祉用具_行削除.TabIndex = 26
        Me.btn提案福祉用具_行削除.Text = "行削除"
        Me.btn提案福祉用具_行削除.UseVisualStyleBackColor = True
        '
        'Tab課題目標
        '
        Me.Tab課題目標.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Tab課題目標.Controls.Add(Me.pnl課題目標)
        Me.Tab課題目標.Location = New System.Drawing.Point(4, 22)
        Me.Tab課題目標.Name = "Tab課題目標"
        Me.Tab課題目標.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab課題目標.Size = New System.Drawing.Size(946, 438)
        Me.Tab課題目標.TabIndex = 10
        Me.Tab課題目標.Text = "課題・目標"
        '
        'pnl課題目標
        '
        Me.pnl課題目標.Controls.Add(Me.tlp課題目標Header)
        Me.pnl課題目標.Controls.Add(Me.Pnl課題と目標一覧)
        Me.pnl課題目標.Controls.Add(Me.btn課題目標_行追加)
        Me.pnl課題目標.Controls.Add(Me.btn課題目標_上へ移動)
        Me.pnl課題目標.Controls.Add(Me.btn課題目標_下へ移動)
        Me.pnl課題目標.Controls.Add(Me.btn課題目標_行削除)
        Me.pnl課題目標.Location = New System.Drawing.Point(0, 0)
        Me.pnl課題目標.Name = "pnl課題目標"
        Me.pnl課題目標.Size = New System.Drawing.Size(946, 438)
        Me.pnl課題目標.TabIndex = 33
        '
        'tlp課題目標Header
        '
        Me.tlp課題目標Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tlp課題目標Header.Controls.Add(Me.pnl課題目標_課題)
        Me.tlp課題目標Header.Controls.Add(Me.Label2)
        Me.tlp課題目標Header.Controls.Add(Me.pnl課題目標_福祉用具利用目標)
        Me.tlp課題目標Header.Controls.Add(Me.pnl課題目標_達成状況詳細)
        Me.tlp課題目標Header.Controls.Add(Me.pnl課題目標_達成度)
        Me.tlp課題目標Header.Controls.Add(Me.pnl課題目標_目標達成状況)
        Me.tlp課題目標Header.Location = New System.Drawing.Point(0, 61)
        Me.tlp課題目標Header.Name = "tlp課題目標Header"
        Me.tlp課題目標Header.Size = New System.Drawing.Size(1197, 40)
        Me.tlp課題目標Header.TabIndex = 36
        '
        'pnl課題目標_課題
        '
        Me.pnl課題目標_課題.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnl課題目標_課題.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl課題目標_課題.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnl課題目標_課題.Location = New System.Drawing.Point(32, 0)
        Me.pnl課題目標_課題.Name = "pnl課題目標_課題"
        Me.pnl課題目標_課題.Size = New System.Drawing.Size(302, 40)
        Me.pnl課題目標_課題.TabIndex = 31
        Me.pnl課題目標_課題.Text = "生活全般の解決すべき課題・ニーズ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(福祉用具が必要な理由)"
        Me.pnl課題目標_課題.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 40)
        Me.Label2.TabIndex = 37
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl課題目標_福祉用具利用目標
        '
        Me.pnl課題目標_福祉用具利用目標.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnl課題目標_福祉用具利用目標.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl課題目標_福祉用具利用目標.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnl課題目標_福祉用具利用目標.Location = New System.Drawing.Point(333, 0)
        Me.pnl課題目標_福祉用具利用目標.Name = "pnl課題目標_福祉用具利用目標"
        Me.pnl課題目標_福祉用具利用目標.Size = New System.Drawing.Size(426, 40)
        Me.pnl課題目標_福祉用具利用目標.TabIndex = 32
        Me.pnl課題目標_福祉用具利用目標.Text = "福祉用具利用目標"
        Me.pnl課題目標_福祉用具利用目標.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl課題目標_達成状況詳細
        '
        Me.pnl課題目標_達成状況詳細.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnl課題目標_達成状況詳細.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl課題目標_達成状況詳細.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnl課題目標_達成状況詳細.Location = New System.Drawing.Point(840, 19)
        Me.pnl課題目標_達成状況詳細.Name = "pnl課題目標_達成状況詳細"
        Me.pnl課題目標_達成状況詳細.Size = New System.Drawing.Size(357, 21)
        Me.pnl課題目標_達成状況詳細.TabIndex = 35
        Me.pnl課題目標_達成状況詳細.Text = "詳細"
        Me.pnl課題目標_達成状況詳細.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl課題目標_達成度
        '
        Me.pnl課題目標_達成度.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnl課題目標_達成度.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl課題目標_達成度.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnl課題目標_達成度.Location = New System.Drawing.Point(758, 19)
        Me.pnl課題目標_達成度.Name = "pnl課題目標_達成度"
        Me.pnl課題目標_達成度.Size = New System.Drawing.Size(85, 21)
        Me.pnl課題目標_達成度.TabIndex = 34
        Me.pnl課題目標_達成度.Text = "達成度"
        Me.pnl課題目標_達成度.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl課題目標_目標達成状況
        '
        Me.pnl課題目標_目標達成状況.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnl課題目標_目標達成状況.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl課題目標_目標達成状況.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnl課題目標_目標達成状況.Location = New System.Drawing.Point(758, 0)
        Me.pnl課題目標_目標達成状況.Name = "pnl課題目標_目標達成状況"
        Me.pnl課題目標_目標達成状況.Size = New System.Drawing.Size(439, 20)
        Me.pnl課題目標_目標達成状況.TabIndex = 33
        Me.pnl課題目標_目標達成状況.Text = "目標達成状況"
        Me.pnl課題目標_目標達成状況.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Pnl課題と目標一覧
        '
        Me.Pnl課題と目標一覧.AutoScroll = True
        Me.Pnl課題と目標一覧.Controls.Add(Me.Tbl課題と目標一覧)
        Me.Pnl課題と目標一覧.Location = New System.Drawing.Point(0, 100)
        Me.Pnl課題と目標一覧.Name = "Pnl課題と目標一覧"
        Me.Pnl課題と目標一覧.Size = New System.Drawing.Size(946, 303)
        Me.Pnl課題と目標一覧.TabIndex = 27
        '
        'Tbl課題と目標一覧
        '
        Me.Tbl課題と目標一覧.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.Tbl課題と目標一覧.ColumnCount = 1
        Me.Tbl課題と目標一覧.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 1404.0!))
        Me.Tbl課題と目標一覧.Location = New System.Drawing.Point(0, 0)
        Me.Tbl課題と目標一覧.Margin = New System.Windows.Forms.Padding(0)
        Me.Tbl課題と目標一覧.Name = "Tbl課題と目標一覧"
        Me.Tbl課題と目標一覧.RowCount = 1
        Me.Tbl課題と目標一覧.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tbl課題と目標一覧.Size = New System.Drawing.Size(1197, 45)
        Me.Tbl課題と目標一覧.TabIndex = 0
        '
        'btn課題目標_行追加
        '
        Me.btn課題目標_行追加.Location = New System.Drawing.Point(617, 22)
        Me.btn課題目標_行追加.Name = "btn課題目標_行追加"
        Me.btn課題目標_行追加.Size = New System.Drawing.Size(74, 22)
        Me.btn課題目標_行追加.TabIndex = 23
        Me.btn課題目標_行追加.Text = "行追加"
        Me.btn課題目標_行追加.UseVisualStyleBackColor = True
        '
        'btn課題目標_上へ移動
        '
        Me.btn課題目標_上へ移動.Location = New System.Drawing.Point(697, 22)
        Me.btn課題目標_上へ移動.Name = "btn課題目標_上へ移動"
        Me.btn課題目標_上へ移動.Size = New System.Drawing.Size(74, 22)
        Me.btn課題目標_上へ移動.TabIndex = 24
        Me.btn課題目標_上へ移動.Text = "上へ移動"
        Me.btn課題目標_上へ移動.UseVisualStyleBackColor = True
        '
        'btn課題目標_下へ移動
        '
        Me.btn課題目標_下へ移動.Location = New System.Drawing.Point(777, 22)
        Me.btn課題目標_下へ移動.Name = "btn課題目標_下へ移動"
        Me.btn課題目標_下へ移動.Size = New System.Drawing.Size(74, 22)
        Me.btn課題目標_下へ移動.TabIndex = 25
        Me.btn課題目標_下へ移動.Text = "下へ移動"
        Me.btn課題目標_下へ移動.UseVisualStyleBackColor = True
        '
        'btn課題目標_行削除
        '
        Me.btn課題目標_行削除.Location = New System.Drawing.Point(857, 22)
        Me.btn課題目標_行削除.Name = "btn課題目標_行削除"
        Me.btn課題目標_行削除.Size = New System.Drawing.Size(74, 22)
        Me.btn課題目標_行削除.TabIndex = 26
        Me.btn課題目標_行削除.Text = "行削除"
        Me.btn課題目標_行削除.UseVisualStyleBackColor = True
        '
        'Tab選定福祉用具
        '
        Me.Tab選定福祉用具.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Tab選定福祉用具.Controls.Add(Me.lbl選定福祉用具の注意点)
        Me.Tab選定福祉用具.Controls.Add(Me.Btn提案福祉用具取り込み)
        Me.Tab選定福祉用具.Controls.Add(Me.tlp選定福祉用具Header)
        Me.Tab選定福祉用具.Controls.Add(Me.btn下移動)
        Me.Tab選定福祉用具.Controls.Add(Me.btn行削除)
        Me.Tab選定福祉用具.Controls.Add(Me.btn上移動)
        Me.Tab選定福祉用具.Controls.Add(Me.btn行追加)
        Me.Tab選定福祉用具.Controls.Add(Me.Pnl選定福祉用具一覧)
        Me.Tab選定福祉用具.Controls.Add(Me.grp納入予定日)
        Me.Tab選定福祉用具.Controls.Add(Me.Btn最新の予定からの複写)
        Me.Tab選定福祉用具.Location = New System.Drawing.Point(4, 22)
        Me.Tab選定福祉用具.Name = "Tab選定福祉用具"
        Me.Tab選定福祉用具.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab選定福祉用具.Size = New System.Drawing.Size(946, 438)
        Me.Tab選定福祉用具.TabIndex = 1
        Me.Tab選定福祉用具.Text = "選定福祉用具"
        '
        'lbl選定福祉用具の注意点
        '
        Me.lbl選定福祉用具の注意点.AutoSize = True
        Me.lbl選定福祉用具の注意点.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl選定福祉用具の注意点.ForeColor = System.Drawing.Color.Blue
        Me.lbl選定福祉用具の注意点.Location = New System.Drawing.Point(10, 414)
        Me.lbl選定福祉用具の注意点.Name = "lbl選定福祉用具の注意点"
        Me.lbl選定福祉用具の注意点.Size = New System.Drawing.Size(389, 12)
        Me.lbl選定福祉用具の注意点.TabIndex = 26
        Me.lbl選定福祉用具の注意点.Text = "・提案福祉用具から取り込みを行う場合は、先に保存をしてください。"
        '
        'Btn提案福祉用具取り込み
        '
        Me.Btn提案福祉用具取り込み.Location = New System.Drawing.Point(258, 21)
        Me.Btn提案福祉用具取り込み.Name = "Btn提案福祉用具取り込み"
        Me.Btn提案福祉用具取り込み.Size = New System.Drawing.Size(160, 22)
        Me.Btn提案福祉用具取り込み.TabIndex = 1
        Me.Btn提案福祉用具取り込み.Text = "提案福祉用具取り込み"
        Me.Btn提案福祉用具取り込み.UseVisualStyleBackColor = True
        '
        'tlp選定福祉用具Header
        '
        Me.tlp選定福祉用具Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tlp選定福祉用具Header.Controls.Add(Me.Label7)
        Me.tlp選定福祉用具Header.Controls.Add(Me.Label19)
        Me.tlp選定福祉用具Header.Controls.Add(Me.Label4)
        Me.tlp選定福祉用具Header.Controls.Add(Me.Label22)
        Me.tlp選定福祉用具Header.Controls.Add(Me.Label25)
        Me.tlp選定福祉用具Header.Controls.Add(Me.Label18)
        Me.tlp選定福祉用具Header.Controls.Add(Me.Label24)
        Me.tlp選定福祉用具Header.Controls.Add(Me.Label14)
        Me.tlp選定福祉用具Header.Controls.Add(Me.Label20)
        Me.tlp選定福祉用具Header.Controls.Add(Me.Label23)
        Me.tlp選定福祉用具Header.Controls.Add(Me.Label21)
        Me.tlp選定福祉用具Header.Location = New System.Drawing.Point(0, 67)
        Me.tlp選定福祉用具Header.Name = "tlp選定福祉用具Header"
        Me.tlp選定福祉用具Header.Size = New System.Drawing.Size(1452, 40)
        Me.tlp選定福祉用具Header.TabIndex = 25
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(31, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label7.Size = New System.Drawing.Size(31, 40)
        Me.Label7.TabIndex = 39
        Me.Label7.Text = "品目選択"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(1124, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(328, 40)
        Me.Label19.TabIndex = 35
        Me.Label19.Text = "再 検 討 の 理 由 等"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 40)
        Me.Label4.TabIndex = 37
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.Location = New System.Drawing.Point(61, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Padding = New System.Windows.Forms.Padding(28, 4, 0, 2)
        Me.Label22.Size = New System.Drawing.Size(176, 21)
        Me.Label22.TabIndex = 33
        Me.Label22.Text = "　　　　品　　　目　　　　"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(61, 20)
        Me.Label25.Name = "Label25"
        Me.Label25.Padding = New System.Windows.Forms.Padding(82, 3, 0, 2)
        Me.Label25.Size = New System.Drawing.Size(265, 20)
        Me.Label25.TabIndex = 35
        Me.Label25.Text = "機種（型式）"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(1056, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label18.Size = New System.Drawing.Size(69, 40)
        Me.Label18.TabIndex = 34
        Me.Label18.Text = "今後の" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "方針"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.Location = New System.Drawing.Point(236, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Padding = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.Label24.Size = New System.Drawing.Size(90, 21)
        Me.Label24.TabIndex = 34
        Me.Label24.Text = "単位数"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(976, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 40)
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "点検結果"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    End Sub
End Class
