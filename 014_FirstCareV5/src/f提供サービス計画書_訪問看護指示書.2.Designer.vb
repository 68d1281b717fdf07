Partial Class f提供サービス計画書_訪問看護指示書
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        '
        'Label17
        '
        Me.Label17.Size = New System.Drawing.Size(23, 12)
        Me.Label17.TabIndex = 13
        Me.Label17.Text = "FAX"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(52, 92)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(17, 12)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "〒"
        '
        'hist指示医師_病院名
        '
        Me.hist指示医師_病院名._MyMax漢字文字数 = 25
        Me.hist指示医師_病院名._Myかな漢字モード = True
        Me.hist指示医師_病院名._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist指示医師_病院名._Myツールチップ = Nothing
        Me.hist指示医師_病院名._Myデータ取得または設定 = ""
        Me.hist指示医師_病院名._Myヒストリ項目名 = "主治医施設"
        Me.hist指示医師_病院名.BackColor = System.Drawing.Color.White
        Me.hist指示医師_病院名.Location = New System.Drawing.Point(71, 37)
        Me.hist指示医師_病院名.Name = "hist指示医師_病院名"
        Me.hist指示医師_病院名.Size = New System.Drawing.Size(230, 20)
        Me.hist指示医師_病院名.TabIndex = 2
        Me.hist指示医師_病院名.Tag = "主治医_病院名1,varchar,40"
        '
        'hist指示医師名
        '
        Me.hist指示医師名._MyMax漢字文字数 = 10
        Me.hist指示医師名._Myかな漢字モード = True
        Me.hist指示医師名._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist指示医師名._Myツールチップ = Nothing
        Me.hist指示医師名._Myデータ取得または設定 = ""
        Me.hist指示医師名._Myヒストリ項目名 = "主治医名"
        Me.hist指示医師名.BackColor = System.Drawing.Color.White
        Me.hist指示医師名.Location = New System.Drawing.Point(71, 63)
        Me.hist指示医師名.Name = "hist指示医師名"
        Me.hist指示医師名.Size = New System.Drawing.Size(170, 20)
        Me.hist指示医師名.TabIndex = 5
        Me.hist指示医師名.Tag = "主治医_医師名,varchar,24"
        '
        'tel指示医師
        '
        Me.tel指示医師._My電話番号 = ""
        Me.tel指示医師.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tel指示医師.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.tel指示医師.Location = New System.Drawing.Point(71, 141)
        Me.tel指示医師.Name = "tel指示医師"
        Me.tel指示医師.Size = New System.Drawing.Size(85, 22)
        Me.tel指示医師.TabIndex = 12
        Me.tel指示医師.Tag = "主治医_TEL,varchar,18"
        '
        'txt指示医師_病院名２
        '
        Me.txt指示医師_病院名２.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt指示医師_病院名２.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt指示医師_病院名２.Location = New System.Drawing.Point(307, 37)
        Me.txt指示医師_病院名２.Name = "txt指示医師_病院名２"
        Me.txt指示医師_病院名２.Size = New System.Drawing.Size(143, 20)
        Me.txt指示医師_病院名２.TabIndex = 3
        Me.txt指示医師_病院名２.Tag = "主治医_病院名2,varchar,25"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 41)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 12)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "医療機関名"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 68)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 12)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "医師　氏名"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(45, 147)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(23, 12)
        Me.Label16.TabIndex = 11
        Me.Label16.Text = "TEL"
        '
        'My医療主たる傷病_指示書
        '
        Me.My医療主たる傷病_指示書.Location = New System.Drawing.Point(5, 143)
        Me.My医療主たる傷病_指示書.Name = "My医療主たる傷病_指示書"
        Me.My医療主たる傷病_指示書.Size = New System.Drawing.Size(464, 126)
        Me.My医療主たる傷病_指示書.TabIndex = 1
        '
        'My訪問看護指示期間
        '
        Me.My訪問看護指示期間._IsInvokeData2Screen処理中 = False
        Me.My訪問看護指示期間.Location = New System.Drawing.Point(5, 3)
        Me.My訪問看護指示期間.Name = "My訪問看護指示期間"
        Me.My訪問看護指示期間.Size = New System.Drawing.Size(466, 134)
        Me.My訪問看護指示期間.TabIndex = 0
        '
        'grp9在宅患者点滴注射に関する指示
        '
        Me.grp9在宅患者点滴注射に関する指示.Controls.Add(Me.Ttxt9在宅患者点滴注射に関する指示)
        Me.grp9在宅患者点滴注射に関する指示.Location = New System.Drawing.Point(471, 369)
        Me.grp9在宅患者点滴注射に関する指示.Name = "grp9在宅患者点滴注射に関する指示"
        Me.grp9在宅患者点滴注射に関する指示.Size = New System.Drawing.Size(458, 58)
        Me.grp9在宅患者点滴注射に関する指示.TabIndex = 4
        Me.grp9在宅患者点滴注射に関する指示.TabStop = False
        Me.grp9在宅患者点滴注射に関する指示.Text = "１０．在宅患者訪問点滴注射に関する指示(投与薬剤・投与量・投与方法等)"
        '
        'Ttxt9在宅患者点滴注射に関する指示
        '
        Me.Ttxt9在宅患者点滴注射に関する指示._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt9在宅患者点滴注射に関する指示._hasMaxHeight = False
        Me.Ttxt9在宅患者点滴注射に関する指示._MyText = ""
        Me.Ttxt9在宅患者点滴注射に関する指示._ReadOnly = False
        Me.Ttxt9在宅患者点滴注射に関する指示.Location = New System.Drawing.Point(8, 14)
        Me.Ttxt9在宅患者点滴注射に関する指示.MaxLength = 1000
        Me.Ttxt9在宅患者点滴注射に関する指示.Name = "Ttxt9在宅患者点滴注射に関する指示"
        Me.Ttxt9在宅患者点滴注射に関する指示.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt9在宅患者点滴注射に関する指示.Size = New System.Drawing.Size(432, 36)
        Me.Ttxt9在宅患者点滴注射に関する指示.TabIndex = 0
        Me.Ttxt9在宅患者点滴注射に関する指示.Tag = "在宅患者点滴指示,varchar,2000"
        Me.Ttxt9在宅患者点滴注射に関する指示.入力行数 = 2
        Me.Ttxt9在宅患者点滴注射に関する指示.行数 = 2
        '
        'grp13他の訪問看護ステーションへの指示
        '
        Me.grp13他の訪問看護ステーションへの指示.Controls.Add(Me.grp13他のステーション名称)
        Me.grp13他の訪問看護ステーションへの指示.Controls.Add(Me.rdo有り_他のステーション)
        Me.grp13他の訪問看護ステーションへの指示.Controls.Add(Me.rdo無し_他のステーション)
        Me.grp13他の訪問看護ステーションへの指示.Location = New System.Drawing.Point(471, 627)
        Me.grp13他の訪問看護ステーションへの指示.Name = "grp13他の訪問看護ステーションへの指示"
        Me.grp13他の訪問看護ステーションへの指示.Size = New System.Drawing.Size(458, 95)
        Me.grp13他の訪問看護ステーションへの指示.TabIndex = 8
        Me.grp13他の訪問看護ステーションへの指示.TabStop = False
        Me.grp13他の訪問看護ステーションへの指示.Text = "１４．他の訪問看護ステーションへの指示"
        '
        'grp13他のステーション名称
        '
        Me.grp13他のステーション名称.Controls.Add(Me.Ttxt13他のステーション名)
        Me.grp13他のステーション名称.Location = New System.Drawing.Point(49, 36)
        Me.grp13他のステーション名称.Name = "grp13他のステーション名称"
        Me.grp13他のステーション名称.Size = New System.Drawing.Size(401, 47)
        Me.grp13他のステーション名称.TabIndex = 15
        Me.grp13他のステーション名称.TabStop = False
        Me.grp13他のステーション名称.Text = "指定訪問看護ステーション名"
        '
        'Ttxt13他のステーション名
        '
        Me.Ttxt13他のステーション名._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt13他のステーション名._hasMaxHeight = False
        Me.Ttxt13他のステーション名._MyText = ""
        Me.Ttxt13他のステーション名._ReadOnly = False
        Me.Ttxt13他のステーション名.Location = New System.Drawing.Point(11, 14)
        Me.Ttxt13他のステーション名.MaxLength = 100
        Me.Ttxt13他のステーション名.Name = "Ttxt13他のステーション名"
        Me.Ttxt13他のステーション名.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt13他のステーション名.Size = New System.Drawing.Size(380, 24)
        Me.Ttxt13他のステーション名.TabIndex = 0
        Me.Ttxt13他のステーション名.Tag = "他のステーションへの指示_ステーション名,varchar,200"
        Me.Ttxt13他のステーション名.入力行数 = 1
        Me.Ttxt13他のステーション名.行数 = 1
        '
        'rdo有り_他のステーション
        '
        Me.rdo有り_他のステーション.AutoSize = True
        Me.rdo有り_他のステーション.Location = New System.Drawing.Point(8, 40)
        Me.rdo有り_他のステーション.Name = "rdo有り_他のステーション"
        Me.rdo有り_他のステーション.Size = New System.Drawing.Size(35, 16)
        Me.rdo有り_他のステーション.TabIndex = 1
        Me.rdo有り_他のステーション.TabStop = True
        Me.rdo有り_他のステーション.Tag = "他のステーションへの指示,varchar,16,2.あり"
        Me.rdo有り_他のステーション.Text = "有"
        Me.rdo有り_他のステーション.UseVisualStyleBackColor = True
        '
        'rdo無し_他のステーション
        '
        Me.rdo無し_他のステーション.AutoSize = True
        Me.rdo無し_他のステーション.Location = New System.Drawing.Point(8, 18)
        Me.rdo無し_他のステーション.Name = "rdo無し_他のステーション"
        Me.rdo無し_他のステーション.Size = New System.Drawing.Size(35, 16)
        Me.rdo無し_他のステーション.TabIndex = 0
        Me.rdo無し_他のステーション.TabStop = True
        Me.rdo無し_他のステーション.Tag = "他のステーションへの指示,varchar,16,1.なし"
        Me.rdo無し_他のステーション.Text = "無"
        Me.rdo無し_他のステーション.UseVisualStyleBackColor = True
        '
        'grp12特記すべき留意事項
        '
        Me.grp12特記すべき留意事項.Controls.Add(Me.Ttxt12特記すべき留意事項_指示書)
        Me.grp12特記すべき留意事項.Location = New System.Drawing.Point(471, 563)
        Me.grp12特記すべき留意事項.Name = "grp12特記すべき留意事項"
        Me.grp12特記すべき留意事項.Size = New System.Drawing.Size(458, 58)
        Me.grp12特記すべき留意事項.TabIndex = 7
        Me.grp12特記すべき留意事項.TabStop = False
        Me.grp12特記すべき留意事項.Text = "１３．特記すべき留意事項"
        '
        'Ttxt12特記すべき留意事項_指示書
        '
        Me.Ttxt12特記すべき留意事項_指示書._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt12特記すべき留意事項_指示書._hasMaxHeight = False
        Me.Ttxt12特記すべき留意事項_指示書._MyText = ""
        Me.Ttxt12特記すべき留意事項_指示書._ReadOnly = False
        Me.Ttxt12特記すべき留意事項_指示書.Location = New System.Drawing.Point(8, 14)
        Me.Ttxt12特記すべき留意事項_指示書.MaxLength = 1500
        Me.Ttxt12特記すべき留意事項_指示書.Name = "Ttxt12特記すべき留意事項_指示書"
        Me.Ttxt12特記すべき留意事項_指示書.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt12特記すべき留意事項_指示書.Size = New System.Drawing.Size(432, 36)
        Me.Ttxt12特記すべき留意事項_指示書.TabIndex = 0
        Me.Ttxt12特記すべき留意事項_指示書.Tag = "特記すべき留意事項,varchar,3000"
        Me.Ttxt12特記すべき留意事項_指示書.入力行数 = 2
        Me.Ttxt12特記すべき留意事項_指示書.行数 = 2
        '
        'grp11不在時の対応法
        '
        Me.grp11不在時の対応法.Controls.Add(Me.Ttxt11不在時の対処法)
        Me.grp11不在時の対応法.Location = New System.Drawing.Point(471, 499)
        Me.grp11不在時の対応法.Name = "grp11不在時の対応法"
        Me.grp11不在時の対応法.Size = New System.Drawing.Size(458, 58)
        Me.grp11不在時の対応法.TabIndex = 6
        Me.grp11不在時の対応法.TabStop = False
        Me.grp11不在時の対応法.Text = "１２．不在時の対応法"
        '
        'Ttxt11不在時の対処法
        '
        Me.Ttxt11不在時の対処法._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt11不在時の対処法._hasMaxHeight = False
        Me.Ttxt11不在時の対処法._MyText = ""
        Me.Ttxt11不在時の対処法._ReadOnly = False
        Me.Ttxt11不在時の対処法.Location = New System.Drawing.Point(8, 14)
        Me.Ttxt11不在時の対処法.MaxLength = 1000
        Me.Ttxt11不在時の対処法.Name = "Ttxt11不在時の対処法"
        Me.Ttxt11不在時の対処法.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt11不在時の対処法.Size = New System.Drawing.Size(432, 36)
        Me.Ttxt11不在時の対処法.TabIndex = 0
        Me.Ttxt11不在時の対処法.Tag = "不在時の対応法,varchar,2000"
        Me.Ttxt11不在時の対処法.入力行数 = 2
        Me.Ttxt11不在時の対処法.行数 = 2
        '
        'grp10緊急時の連絡法
        '
        Me.grp10緊急時の連絡法.Controls.Add(Me.Ttxt10緊急時の連絡法)
        Me.grp10緊急時の連絡法.Location = New System.Drawing.Point(471, 435)
        Me.grp10緊急時の連絡法.Name = "grp10緊急時の連絡法"
        Me.grp10緊急時の連絡法.Size = New System.Drawing.Size(458, 58)
        Me.grp10緊急時の連絡法.TabIndex = 5
        Me.grp10緊急時の連絡法.TabStop = False
        Me.grp10緊急時の連絡法.Text = "１１．緊急時の連絡先"
        '
        'Ttxt10緊急時の連絡法
        '
        Me.Ttxt10緊急時の連絡法._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt10緊急時の連絡法._hasMaxHeight = False
        Me.Ttxt10緊急時の連絡法._MyText = ""
        Me.Ttxt10緊急時の連絡法._ReadOnly = False
        Me.Ttxt10緊急時の連絡法.Location = New System.Drawing.Point(8, 14)
        Me.Ttxt10緊急時の連絡法.MaxLength = 1000
        Me.Ttxt10緊急時の連絡法.Name = "Ttxt10緊急時の連絡法"
        Me.Ttxt10緊急時の連絡法.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt10緊急時の連絡法.Size = New System.Drawing.Size(432, 36)
        Me.Ttxt10緊急時の連絡法.TabIndex = 0
        Me.Ttxt10緊急時の連絡法.Tag = "緊急時の連絡先,varchar,2000"
        Me.Ttxt10緊急時の連絡法.入力行数 = 2
        Me.Ttxt10緊急時の連絡法.行数 = 2
        '
        'grp8留意事項及び指示事項
        '
        Me.grp8留意事項及び指示事項.Controls.Add(Me.grp8I療養生活指導上の留意事項)
        Me.grp8留意事項及び指示事項.Controls.Add(Me.grp8Ⅱ全体)
        Me.grp8留意事項及び指示事項.Location = New System.Drawing.Point(471, 3)
        Me.grp8留意事項及び指示事項.Name = "grp8留意事項及び指示事項"
        Me.grp8留意事項及び指示事項.Size = New System.Drawing.Size(458, 360)
        Me.grp8留意事項及び指示事項.TabIndex = 3
        Me.grp8留意事項及び指示事項.TabStop = False
        Me.grp8留意事項及び指示事項.Text = "９．留意事項及び指示事項"
        '
        'grp8I療養生活指導上の留意事項
        '
        Me.grp8I療養生活指導上の留意事項.Controls.Add(Me.Ttxt8留意事項_療養生活指導上)
        Me.grp8I療養生活指導上の留意事項.Location = New System.Drawing.Point(6, 15)
        Me.grp8I療養生活指導上の留意事項.Name = "grp8I療養生活指導上の留意事項"
        Me.grp8I療養生活指導上の留意事項.Size = New System.Drawing.Size(444, 58)
        Me.grp8I療養生活指導上の留意事項.TabIndex = 0
        Me.grp8I療養生活指導上の留意事項.TabStop = False
        Me.grp8I療養生活指導上の留意事項.Text = "Ⅰ　療養生活指導上の留意事項"
        '
        'Ttxt8留意事項_療養生活指導上
        '
        Me.Ttxt8留意事項_療養生活指導上._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt8留意事項_療養生活指導上._hasMaxHeight = False
        Me.Ttxt8留意事項_療養生活指導上._MyText = ""
        Me.Ttxt8留意事項_療養生活指導上._ReadOnly = False
        Me.Ttxt8留意事項_療養生活指導上.Location = New System.Drawing.Point(8, 14)
        Me.Ttxt8留意事項_療養生活指導上.MaxLength = 1500
        Me.Ttxt8留意事項_療養生活指導上.Name = "Ttxt8留意事項_療養生活指導上"
        Me.Ttxt8留意事項_療養生活指導上.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt8留意事項_療養生活指導上.Size = New System.Drawing.Size(422, 36)
        Me.Ttxt8留意事項_療養生活指導上.TabIndex = 0
        Me.Ttxt8留意事項_療養生活指導上.Tag = "療養生活指導上の留意事項,varchar,3000"
        Me.Ttxt8留意事項_療養生活指導上.入力行数 = 2
        Me.Ttxt8留意事項_療養生活指導上.行数 = 2
        '
        'grp8Ⅱ全体
        '
        Me.grp8Ⅱ全体.Controls.Add(Me.grp8II_1リハビリテーション)
        Me.grp8Ⅱ全体.Controls.Add(Me.grp8II_4その他)
        Me.grp8Ⅱ全体.Controls.Add(Me.grp8II_3装着使用医療機器等の操作援助管理)
        Me.grp8Ⅱ全体.Controls.Add(Me.grp8II_2褥瘡の処置等)
        Me.grp8Ⅱ全体.Location = New System.Drawing.Point(6, 78)
        Me.grp8Ⅱ全体.Name = "grp8Ⅱ全体"
        Me.grp8Ⅱ全体.Size = New System.Drawing.Size(444, 272)
        Me.grp8Ⅱ全体.TabIndex = 0
        Me.grp8Ⅱ全体.TabStop = False
        Me.grp8Ⅱ全体.Text = "Ⅱ"
        '
        'grp8II_1リハビリテーション
        '
        Me.grp8II_1リハビリテーション.Controls.Add(Me.Ttxt8留意事項_リハビリテーション)
        Me.grp8II_1リハビリテーション.Location = New System.Drawing.Point(6, 13)
        Me.grp8II_1リハビリテーション.Name = "grp8II_1リハビリテーション"
        Me.grp8II_1リハビリテーション.Size = New System.Drawing.Size(432, 58)
        Me.grp8II_1リハビリテーション.TabIndex = 1
        Me.grp8II_1リハビリテーション.TabStop = False
        Me.grp8II_1リハビリテーション.Text = "１．リハビリテーション"
        '
        'Ttxt8留意事項_リハビリテーション
        '
        Me.Ttxt8留意事項_リハビリテーション._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt8留意事項_リハビリテーション._hasMaxHeight = False
        Me.Ttxt8留意事項_リハビリテーション._MyText = ""
        Me.Ttxt8留意事項_リハビリテーション._ReadOnly = False
        Me.Ttxt8留意事項_リハビリテーション.Location = New System.Drawing.Point(6, 14)
        Me.Ttxt8留意事項_リハビリテーション.MaxLength = 1500
        Me.Ttxt8留意事項_リハビリテーション.Name = "Ttxt8留意事項_リハビリテーション"
        Me.Ttxt8留意事項_リハビリテーション.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt8留意事項_リハビリテーション.Size = New System.Drawing.Size(418, 36)
        Me.Ttxt8留意事項_リハビリテーション.TabIndex = 0
        Me.Ttxt8留意事項_リハビリテーション.Tag = "留意事項_リハビリ,varchar,3000"
        Me.Ttxt8留意事項_リハビリテーション.入力行数 = 2
        Me.Ttxt8留意事項_リハビリテーション.行数 = 2
        '
        'grp8II_4その他
        '
        Me.grp8II_4その他.Controls.Add(Me.Ttxt8留意事項_その他)
        Me.grp8II_4その他.Location = New System.Drawing.Point(6, 205)
        Me.grp8II_4その他.Name = "grp8II_4その他"
        Me.grp8II_4その他.Size = New System.Drawing.Size(432, 58)
        Me.grp8II_4その他.TabIndex = 4
        Me.grp8II_4その他.TabStop = False
        Me.grp8II_4その他.Text = "４．その他"
        '
        'Ttxt8留意事項_その他
        '
        Me.Ttxt8留意事項_その他._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt8留意事項_その他._hasMaxHeight = False
        Me.Ttxt8留意事項_その他._MyText = ""
        Me.Ttxt8留意事項_その他._ReadOnly = False
        Me.Ttxt8留意事項_その他.Location = New System.Drawing.Point(6, 14)
        Me.Ttxt8留意事項_その他.MaxLength = 1500
        Me.Ttxt8留意事項_その他.Name = "Ttxt8留意事項_その他"
        Me.Ttxt8留意事項_その他.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt8留意事項_その他.Size = New System.Drawing.Size(418, 36)
        Me.Ttxt8留意事項_その他.TabIndex = 0
        Me.Ttxt8留意事項_その他.Tag = "留意事項_その他,varchar,3000"
        Me.Ttxt8留意事項_その他.入力行数 = 2
        Me.Ttxt8留意事項_その他.行数 = 2
        '
        'grp8II_3装着使用医療機器等の操作援助管理
        '
        Me.grp8II_3装着使用医療機器等の操作援助管理.Controls.Add(Me.Ttxt8留意事項_医療機器等の操作援助など)
        Me.grp8II_3装着使用医療機器等の操作援助管理.Location = New System.Drawing.Point(6, 141)
        Me.grp8II_3装着使用医療機器等の操作援助管理.Name = "grp8II_3装着使用医療機器等の操作援助管理"
        Me.grp8II_3装着使用医療機器等の操作援助管理.Size = New System.Drawing.Size(432, 58)
        Me.grp8II_3装着使用医療機器等の操作援助管理.TabIndex = 3
        Me.grp8II_3装着使用医療機器等の操作援助管理.TabStop = False
        Me.grp8II_3装着使用医療機器等の操作援助管理.Text = "３．装着・使用医療機器等の操作援助・管理"
        '
        'Ttxt8留意事項_医療機器等の操作援助など
        '
        Me.Ttxt8留意事項_医療機器等の操作援助など._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt8留意事項_医療機器等の操作援助など._hasMaxHeight = False
        Me.Ttxt8留意事項_医療機器等の操作援助など._MyText = ""
        Me.Ttxt8留意事項_医療機器等の操作援助など._ReadOnly = False
        Me.Ttxt8留意事項_医療機器等の操作援助など.Location = New System.Drawing.Point(4, 16)
        Me.Ttxt8留意事項_医療機器等の操作援助など.MaxLength = 1500
        Me.Ttxt8留意事項_医療機器等の操作援助など.Name = "Ttxt8留意事項_医療機器等の操作援助など"
        Me.Ttxt8留意事項_医療機器等の操作援助など.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt8留意事項_医療機器等の操作援助など.Size = New System.Drawing.Size(420, 36)
        Me.Ttxt8留意事項_医療機器等の操作援助など.TabIndex = 0
        Me.Ttxt8留意事項_医療機器等の操作援助など.Tag = "留意事項_医療機器,varchar,3000"
        Me.Ttxt8留意事項_医療機器等の操作援助など.入力行数 = 2
        Me.Ttxt8留意事項_医療機器等の操作援助など.行数 = 2
        '
        'grp8II_2褥瘡の処置等
        '
        Me.grp8II_2褥瘡の処置等.Controls.Add(Me.Ttxt8留意事項_褥瘡の処置)
        Me.grp8II_2褥瘡の処置等.Location = New System.Drawing.Point(6, 77)
        Me.grp8II_2褥瘡の処置等.Name = "grp8II_2褥瘡の処置等"
        Me.grp8II_2褥瘡の処置等.Size = New System.Drawing.Size(432, 58)
        Me.grp8II_2褥瘡の処置等.TabIndex = 2
        Me.grp8II_2褥瘡の処置等.TabStop = False
        Me.grp8II_2褥瘡の処置等.Text = "２．褥瘡の処置等"
        '
        'Ttxt8留意事項_褥瘡の処置
        '
        Me.Ttxt8留意事項_褥瘡の処置._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt8留意事項_褥瘡の処置._hasMaxHeight = False
        Me.Ttxt8留意事項_褥瘡の処置._MyText = ""
        Me.Ttxt8留意事項_褥瘡の処置._ReadOnly = False
        Me.Ttxt8留意事項_褥瘡の処置.Location = New System.Drawing.Point(6, 14)
        Me.Ttxt8留意事項_褥瘡の処置.MaxLength = 1500
        Me.Ttxt8留意事項_褥瘡の処置.Name = "Ttxt8留意事項_褥瘡の処置"
        Me.Ttxt8留意事項_褥瘡の処置.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt8留意事項_褥瘡の処置.Size = New System.Drawing.Size(418, 36)
        Me.Ttxt8留意事項_褥瘡の処置.TabIndex = 0
        Me.Ttxt8留意事項_褥瘡の処置.Tag = "留意事項_褥瘡の処置,varchar,3000"
        Me.Ttxt8留意事項_褥瘡の処置.入力行数 = 2
        Me.Ttxt8留意事項_褥瘡の処置.行数 = 2
        '
        'grp通常_現在の状況
        '
        Me.grp通常_現在の状況.Controls.Add(Me.grp6to7褥瘡の深さ)
        Me.grp通常_現在の状況.Controls.Add(Me.grp4薬剤情報)
        Me.grp通常_現在の状況.Controls.Add(Me.grp7装着使用医療機器等)
        Me.grp通常_現在の状況.Controls.Add(Me.grp6認知障害の状況_指示書)
        Me.grp通常_現在の状況.Controls.Add(Me.grp3病状治療状態)
        Me.grp通常_現在の状況.Controls.Add(Me.grp5寝たきり度_指示書)
        Me.grp通常_現在の状況.Location = New System.Drawing.Point(5, 274)
        Me.grp通常_現在の状況.Name = "grp通常_現在の状況"
        Me.grp通常_現在の状況.Size = New System.Drawing.Size(459, 837)
        Me.grp通常_現在の状況.TabIndex = 2
        Me.grp通常_現在の状況.TabStop = False
        Me.grp通常_現在の状況.Text = "現在の状況"
        '
        'grp6to7褥瘡の深さ
        '
        Me.grp6to7褥瘡の深さ.Controls.Add(Me.Label6)
        Me.grp6to7褥瘡の深さ.Controls.Add(Me.Label5)
        Me.grp6to7褥瘡の深さ.Controls.Add(Me.RadioButton7)
        Me.grp6to7褥瘡の深さ.Controls.Add(Me.RadioButton8)
        Me.grp6to7褥瘡の深さ.Controls.Add(Me.RadioButton17)
        Me.grp6to7褥瘡の深さ.Controls.Add(Me.RadioButton18)
        Me.grp6to7褥瘡の深さ.Controls.Add(Me.RadioButton33)
        Me.grp6to7褥瘡の深さ.Controls.Add(Me.RadioButton34)
        Me.grp6to7褥瘡の深さ.Location = New System.Drawing.Point(8, 500)
        Me.grp6to7褥瘡の深さ.Name = "grp6to7褥瘡の深さ"
        Me.grp6to7褥瘡の深さ.Size = New System.Drawing.Size(441, 83)
        Me.grp6to7褥瘡の深さ.TabIndex = 4
        Me.grp6to7褥瘡の深さ.TabStop = False
        Me.grp6to7褥瘡の深さ.Text = "７．褥瘡の深さ"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 37)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 12)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "ＮＰＵＡＰ分類"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(101, 12)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "ＤＥＳＩＧＮ分類"
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(224, 59)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton7.TabIndex = 5
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Tag = "褥瘡の深さ,varchar,8,Ｄ５"
        Me.RadioButton7.Text = "Ｄ５"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(171, 59)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton8.TabIndex = 4
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Tag = "褥瘡の深さ,varchar,8,Ｄ４"
        Me.RadioButton8.Text = "Ｄ４"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.Location = New System.Drawing.Point(118, 59)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton17.TabIndex = 3
        Me.RadioButton17.TabStop = True
        Me.RadioButton17.Tag = "褥瘡の深さ,varchar,8,Ｄ３"
        Me.RadioButton17.Text = "Ｄ３"
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'RadioButton18
        '
        Me.RadioButton18.AutoSize = True
        Me.RadioButton18.Location = New System.Drawing.Point(171, 35)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton18.TabIndex = 2
        Me.RadioButton18.TabStop = True
        Me.RadioButton18.Tag = "褥瘡の深さ,varchar,8,Ⅳ"
        Me.RadioButton18.Text = "Ⅳ度"
        Me.RadioButton18.UseVisualStyleBackColor = True
        '
        'RadioButton33
        '
        Me.RadioButton33.AutoSize = True
        Me.RadioButton33.Location = New System.Drawing.Point(118, 35)
        Me.RadioButton33.Name = "RadioButton33"
        Me.RadioButton33.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton33.TabIndex = 1
        Me.RadioButton33.TabStop = True
        Me.RadioButton33.Tag = "褥瘡の深さ,varchar,8,Ⅲ"
        Me.RadioButton33.Text = "Ⅲ度"
        Me.RadioButton33.UseVisualStyleBackColor = True
        '
        'RadioButton34
        '
        Me.RadioButton34.AutoSize = True
        Me.RadioButton34.Location = New System.Drawing.Point(118, 13)
        Me.RadioButton34.Name = "RadioButton34"
        Me.RadioButton34.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton34.TabIndex = 0
        Me.RadioButton34.TabStop = True
        Me.RadioButton34.Tag = "褥瘡の深さ,varchar,8,非該当"
        Me.RadioButton34.Text = "非該当"
        Me.RadioButton34.UseVisualStyleBackColor = True
        '
        'grp4薬剤情報
        '
        Me.grp4薬剤情報.Controls.Add(Me.lbl薬剤_最大行数)
        Me.grp4薬剤情報.Controls.Add(Me.lbl薬剤_行数)
        Me.grp4薬剤情報.Controls.Add(Me.grp4_4備考)
        Me.grp4薬剤情報.Controls.Add(Me.grp4_2用法)
        Me.grp4薬剤情報.Controls.Add(Me.lbl4_0薬剤名)
        Me.grp4薬剤情報.Controls.Add(Me.txt4_0薬剤名)
        Me.grp4薬剤情報.Controls.Add(Me.Label4)
        Me.grp4薬剤情報.Controls.Add(Me.Label3)
        Me.grp4薬剤情報.Controls.Add(Me.btn編集_薬剤情報)
        Me.grp4薬剤情報.Controls.Add(Me.btn削除_薬剤情報)
        Me.grp4薬剤情報.Controls.Add(Me.lbl解決策)
        Me.grp4薬剤情報.Controls.Add(Me.grp4_3期間)
        Me.grp4薬剤情報.Controls.Add(Me.grp4_1用量)
        Me.grp4薬剤情報.Controls.Add(Me.btn登録_薬剤情報)
        Me.grp4薬剤情報.Controls.Add(Me.lbl問題点)
        Me.grp4薬剤情報.Controls.Add(Me.lbl年月日)
        Me.grp4薬剤情報.Controls.Add(Me.List登録済_薬剤情報)
        Me.grp4薬剤情報.Controls.Add(Me.lblNo)
        Me.grp4薬剤情報.Location = New System.Drawing.Point(8, 128)
        Me.grp4薬剤情報.Name = "grp4薬剤情報"
        Me.grp4薬剤情報.Size = New System.Drawing.Size(441, 240)
        Me.grp4薬剤情報.TabIndex = 1
        Me.grp4薬剤情報.TabStop = False
        Me.grp4薬剤情報.Text = "４．投与中の薬剤の用量・用法"
        '
        'lbl薬剤_最大行数
        '
        Me.lbl薬剤_最大行数.AutoSize = True
        Me.lbl薬剤_最大行数.Location = New System.Drawing.Point(44, 96)
        Me.lbl薬剤_最大行数.Name = "lbl薬剤_最大行数"
        Me.lbl薬剤_最大行数.Size = New System.Drawing.Size(149, 12)
        Me.lbl薬剤_最大行数.TabIndex = 22
        Me.lbl薬剤_最大行数.Text = "/ ページ当たりの最大行数"
        '
        'lbl薬剤_行数
        '
        Me.lbl薬剤_行数.AutoSize = True
        Me.lbl薬剤_行数.Location = New System.Drawing.Point(11, 96)
        Me.lbl薬剤_行数.Name = "lbl薬剤_行数"
        Me.lbl薬剤_行数.Size = New System.Drawing.Size(29, 12)
        Me.lbl薬剤_行数.TabIndex = 21
        Me.lbl薬剤_行数.Text = "行数"
        '
        'grp4_4備考
        '
        Me.grp4_4備考.Controls.Add(Me.lbl4_4備考)
        Me.grp4_4備考.Controls.Add(Me.Ttxt4_4備考)
        Me.grp4_4備考.Location = New System.Drawing.Point(323, 150)
        Me.grp4_4備考.Name = "grp4_4備考"
        Me.grp4_4備考.Size = New System.Drawing.Size(115, 75)
        Me.grp4_4備考.TabIndex = 2
        Me.grp4_4備考.TabStop = False
        Me.grp4_4備考.Text = "備考"
        '
        'lbl4_4備考
        '
        Me.lbl4_4備考.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl4_4備考.Location = New System.Drawing.Point(8, 20)
        Me.lbl4_4備考.Name = "lbl4_4備考"
        Me.lbl4_4備考.Size = New System.Drawing.Size(41, 12)
        Me.lbl4_4備考.TabIndex = 1
        Me.lbl4_4備考.Text = "Label4"
        Me.lbl4_4備考.Visible = False
        '
        'Ttxt4_4備考
        '
        Me.Ttxt4_4備考._BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Ttxt4_4備考._hasMaxHeight = False
        Me.Ttxt4_4備考._MyText = ""
        Me.Ttxt4_4備考._ReadOnly = False
        Me.Ttxt4_4備考.Enabled = False
        Me.Ttxt4_4備考.Location = New System.Drawing.Point(8, 18)
        Me.Ttxt4_4備考.MaxLength = 32767
        Me.Ttxt4_4備考.Name = "Ttxt4_4備考"
        Me.Ttxt4_4備考.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt4_4備考.Size = New System.Drawing.Size(100, 48)
        Me.Ttxt4_4備考.TabIndex = 0
        Me.Ttxt4_4備考.TabStop = False
        Me.Ttxt4_4備考.Tag = ""
        Me.Ttxt4_4備考.入力行数 = 2
        Me.Ttxt4_4備考.行数 = 3
        '
        'grp4_2用法
        '
        Me.grp4_2用法.Controls.Add(Me.lbl4_2用法)
        Me.grp4_2用法.Controls.Add(Me.Ttxt4_2用法)
        Me.grp4_2用法.Location = New System.Drawing.Point(112, 150)
        Me.grp4_2用法.Name = "grp4_2用法"
        Me.grp4_2用法.Size = New System.Drawing.Size(100, 75)
        Me.grp4_2用法.TabIndex = 2
        Me.grp4_2用法.TabStop = False
        Me.grp4_2用法.Text = "用法"
        '
        'lbl4_2用法
        '
        Me.lbl4_2用法.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl4_2用法.Location = New System.Drawing.Point(11, 21)
        Me.lbl4_2用法.Name = "lbl4_2用法"
        Me.lbl4_2用法.Size = New System.Drawing.Size(41, 12)
        Me.lbl4_2用法.TabIndex = 0
        Me.lbl4_2用法.Text = "Label2"
        Me.lbl4_2用法.Visible = False
        '
        'Ttxt4_2用法
        '
        Me.Ttxt4_2用法._BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Ttxt4_2用法._hasMaxHeight = False
        Me.Ttxt4_2用法._MyText = ""
        Me.Ttxt4_2用法._ReadOnly = False
        Me.Ttxt4_2用法.Enabled = False
        Me.Ttxt4_2用法.Location = New System.Drawing.Point(8, 18)
        Me.Ttxt4_2用法.MaxLength = 32767
        Me.Ttxt4_2用法.Name = "Ttxt4_2用法"
        Me.Ttxt4_2用法.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt4_2用法.Size = New System.Drawing.Size(85, 48)
        Me.Ttxt4_2用法.TabIndex = 0
        Me.Ttxt4_2用法.TabStop = False
        Me.Ttxt4_2用法.Tag = ""
        Me.Ttxt4_2用法.入力行数 = 2
        Me.Ttxt4_2用法.行数 = 3
        '
        'lbl4_0薬剤名
        '
        Me.lbl4_0薬剤名.AutoSize = True
        Me.lbl4_0薬剤名.Location = New System.Drawing.Point(15, 126)
        Me.lbl4_0薬剤名.Name = "lbl4_0薬剤名"
        Me.lbl4_0薬剤名.Size = New System.Drawing.Size(41, 12)
        Me.lbl4_0薬剤名.TabIndex = 20
        Me.lbl4_0薬剤名.Text = "薬剤名"
        '
        'txt4_0薬剤名
        '
        Me.txt4_0薬剤名.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.txt4_0薬剤名.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txt4_0薬剤名.Location = New System.Drawing.Point(61, 122)
        Me.txt4_0薬剤名.Name = "txt4_0薬剤名"
        Me.txt4_0薬剤名.ReadOnly = True
        Me.txt4_0薬剤名.Size = New System.Drawing.Size(135, 19)
        Me.txt4_0薬剤名.TabIndex = 4
        Me.txt4_0薬剤名.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(342, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "備考"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(216, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "用法"
        '
        'btn編集_薬剤情報
        '
        Me.btn編集_薬剤情報.Location = New System.Drawing.Point(280, 91)
        Me.btn編集_薬剤情報.Name = "btn編集_薬剤情報"
        Me.btn編集_薬剤情報.Size = New System.Drawing.Size(75, 23)
        Me.btn編集_薬剤情報.TabIndex = 2
        Me.btn編集_薬剤情報.Text = "内容編集"
        Me.btn編集_薬剤情報.UseVisualStyleBackColor = True
        '
        'btn削除_薬剤情報
        '
        Me.btn削除_薬剤情報.Location = New System.Drawing.Point(360, 91)
        Me.btn削除_薬剤情報.Name = "btn削除_薬剤情報"
        Me.btn削除_薬剤情報.Size = New System.Drawing.Size(75, 23)
        Me.btn削除_薬剤情報.TabIndex = 3
        Me.btn削除_薬剤情報.Text = "削除"
        Me.btn削除_薬剤情報.UseVisualStyleBackColor = True
        '
        'lbl解決策
        '
        Me.lbl解決策.AutoSize = True
        Me.lbl解決策.Location = New System.Drawing.Point(282, 18)
        Me.lbl解決策.Name = "lbl解決策"
        Me.lbl解決策.Size = New System.Drawing.Size(29, 12)
        Me.lbl解決策.TabIndex = 13
        Me.lbl解決策.Text = "期間"
        '
        'grp4_3期間
        '
        Me.grp4_3期間.Controls.Add(Me.lbl4_3期間)
        Me.grp4_3期間.Controls.Add(Me.Ttxt4_3期間)
        Me.grp4_3期間.Location = New System.Drawing.Point(218, 150)
        Me.grp4_3期間.Name = "grp4_3期間"
        Me.grp4_3期間.Size = New System.Drawing.Size(102, 75)
        Me.grp4_3期間.TabIndex = 0
        Me.grp4_3期間.TabStop = False
        Me.grp4_3期間.Text = "期間"
        '
        'lbl4_3期間
        '
        Me.lbl4_3期間.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl4_3期間.Location = New System.Drawing.Point(8, 20)
        Me.lbl4_3期間.Name = "lbl4_3期間"
        Me.lbl4_3期間.Size = New System.Drawing.Size(41, 12)
        Me.lbl4_3期間.TabIndex = 1
        Me.lbl4_3期間.Text = "Label3"
        Me.lbl4_3期間.Visible = False
        '
        'Ttxt4_3期間
        '
        Me.Ttxt4_3期間._BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Ttxt4_3期間._hasMaxHeight = False
        Me.Ttxt4_3期間._MyText = ""
        Me.Ttxt4_3期間._ReadOnly = False
        Me.Ttxt4_3期間.Enabled = False
        Me.Ttxt4_3期間.Location = New System.Drawing.Point(7, 18)
        Me.Ttxt4_3期間.MaxLength = 32767
        Me.Ttxt4_3期間.Name = "Ttxt4_3期間"
        Me.Ttxt4_3期間.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt4_3期間.Size = New System.Drawing.Size(90, 48)
        Me.Ttxt4_3期間.TabIndex = 0
        Me.Ttxt4_3期間.TabStop = False
        Me.Ttxt4_3期間.Tag = ""
        Me.Ttxt4_3期間.入力行数 = 2
        Me.Ttxt4_3期間.行数 = 3
        '
        'grp4_1用量
        '
        Me.grp4_1用量.Controls.Add(Me.lbl4_1容量)
        Me.grp4_1用量.Controls.Add(Me.Ttxt4_1用量)
        Me.grp4_1用量.Location = New System.Drawing.Point(6, 150)
        Me.grp4_1用量.Name = "grp4_1用量"
        Me.grp4_1用量.Size = New System.Drawing.Size(100, 75)
        Me.grp4_1用量.TabIndex = 1
        Me.grp4_1用量.TabStop = False
        Me.grp4_1用量.Text = "用量"
        '
        'lbl4_1容量
        '
        Me.lbl4_1容量.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl4_1容量.Location = New System.Drawing.Point(11, 21)
        Me.lbl4_1容量.Name = "lbl4_1容量"
        Me.lbl4_1容量.Size = New System.Drawing.Size(41, 12)
        Me.lbl4_1容量.TabIndex = 0
        Me.lbl4_1容量.Text = "Label1"
        Me.lbl4_1容量.Visible = False
        '
        'Ttxt4_1用量
        '
        Me.Ttxt4_1用量._BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Ttxt4_1用量._hasMaxHeight = False
        Me.Ttxt4_1用量._MyText = ""
        Me.Ttxt4_1用量._ReadOnly = False
        Me.Ttxt4_1用量.Enabled = False
        Me.Ttxt4_1用量.Location = New System.Drawing.Point(10, 18)
        Me.Ttxt4_1用量.MaxLength = 32767
        Me.Ttxt4_1用量.Name = "Ttxt4_1用量"
        Me.Ttxt4_1用量.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt4_1用量.Size = New System.Drawing.Size(80, 48)
        Me.Ttxt4_1用量.TabIndex = 0
        Me.Ttxt4_1用量.TabStop = False
        Me.Ttxt4_1用量.Tag = ""
        Me.Ttxt4_1用量.入力行数 = 2
        Me.Ttxt4_1用量.行数 = 3
        '
        'btn登録_薬剤情報
        '
        Me.btn登録_薬剤情報.Location = New System.Drawing.Point(199, 91)
        Me.btn登録_薬剤情報.Name = "btn登録_薬剤情報"
        Me.btn登録_薬剤情報.Size = New System.Drawing.Size(75, 23)
        Me.btn登録_薬剤情報.TabIndex = 1
        Me.btn登録_薬剤情報.Text = "新規登録"
        Me.btn登録_薬剤情報.UseVisualStyleBackColor = True
        '
        'lbl問題点
        '
        Me.lbl問題点.AutoSize = True
        Me.lbl問題点.Location = New System.Drawing.Point(164, 18)
        Me.lbl問題点.Name = "lbl問題点"
        Me.lbl問題点.Size = New System.Drawing.Size(29, 12)
        Me.lbl問題点.TabIndex = 12
        Me.lbl問題点.Text = "用量"
        '
        'lbl年月日
        '
        Me.lbl年月日.AutoSize = True
        Me.lbl年月日.Location = New System.Drawing.Point(34, 18)
        Me.lbl年月日.Name = "lbl年月日"
        Me.lbl年月日.Size = New System.Drawing.Size(41, 12)
        Me.lbl年月日.TabIndex = 11
        Me.lbl年月日.Text = "薬剤名"
        '
        'List登録済_薬剤情報
        '
        Me.List登録済_薬剤情報.FormattingEnabled = True
        Me.List登録済_薬剤情報.ItemHeight = 12
        Me.List登録済_薬剤情報.Location = New System.Drawing.Point(8, 33)
        Me.List登録済_薬剤情報.Name = "List登録済_薬剤情報"
        Me.List登録済_薬剤情報.Size = New System.Drawing.Size(428, 52)
        Me.List登録済_薬剤情報.TabIndex = 0
        Me.List登録済_薬剤情報.Tag = ""
        '
        'lblNo
        '
        Me.lblNo.AutoSize = True
        Me.lblNo.Location = New System.Drawing.Point(11, 18)
        Me.lblNo.Name = "lblNo"
        Me.lblNo.Size = New System.Drawing.Size(17, 12)
        Me.lblNo.TabIndex = 10
        Me.lblNo.Text = "No"
        '
        'grp7装着使用医療機器等
        '
        Me.grp7装着使用医療機器等.Controls.Add(Me.MyNum酸素療法_値_範囲終了)
        Me.grp7装着使用医療機器等.Controls.Add(Me.Label8)
        Me.grp7装着使用医療機器等.Controls.Add(Me.MyNum留置カテーテル_交換頻度)
        Me.grp7装着使用医療機器等.Controls.Add(Me.txt留置カテーテル_サイズ)
        Me.grp7装着使用医療機器等.Controls.Add(Me.Label7)
        Me.grp7装着使用医療機器等.Controls.Add(Me.MyNum経管栄養_値)
        Me.grp7装着使用医療機器等.Controls.Add(Me.MyNum酸素療法_値)
        Me.grp7装着使用医療機器等.Controls.Add(Me.Panel2)
        Me.grp7装着使用医療機器等.Controls.Add(Me.Panel1)
        Me.grp7装着使用医療機器等.Controls.Add(Me.txtその他_医療機器)
        Me.grp7装着使用医療機器等.Controls.Add(Me.txtドレーン_部位)
        Me.grp7装着使用医療機器等.Controls.Add(Me.txt器官カニューレ_サイズ)
        Me.grp7装着使用医療機器等.Controls.Add(Me.txt人工呼吸器_設定)
        Me.grp7装着使用医療機器等.Controls.Add(Me.txt経管栄養_サイズ)
        Me.grp7装着使用医療機器等.Controls.Add(Me.chkその他_医療機器)
        Me.grp7装着使用医療機器等.Controls.Add(Me.CheckBox13)
        Me.grp7装着使用医療機器等.Controls.Add(Me.CheckBox12)
        Me.grp7装着使用医療機器等.Controls.Add(Me.chk器官カニューレ)
        Me.grp7装着使用医療機器等.Controls.Add(Me.chk人工呼吸器)
        Me.grp7装着使用医療機器等.Controls.Add(Me.chk留置カテーテル)
        Me.grp7装着使用医療機器等.Controls.Add(Me.chk経管栄養)
        Me.grp7装着使用医療機器等.Controls.Add(Me.CheckBox6)
        Me.grp7装着使用医療機器等.Controls.Add(Me.CheckBox5)
        Me.grp7装着使用医療機器等.Controls.Add(Me.CheckBox4)
        Me.grp7装着使用医療機器等.Controls.Add(Me.Label2)
        Me.grp7装着使用医療機器等.Controls.Add(Me.chk酸素療法)
        Me.grp7装着使用医療機器等.Controls.Add(Me.CheckBox2)
        Me.grp7装着使用医療機器等.Controls.Add(Me.CheckBox1)
        Me.grp7装着使用医療機器等.Location = New System.Drawing.Point(8, 589)
        Me.grp7装着使用医療機器等.Name = "grp7装着使用医療機器等"
        Me.grp7装着使用医療機器等.Size = New System.Drawing.Size(441, 242)
        Me.grp7装着使用医療機器等.TabIndex = 5
        Me.grp7装着使用医療機器等.TabStop = False
        Me.grp7装着使用医療機器等.Text = "８．装着・使用医療機器等"
        '
        'MyNum酸素療法_値_範囲終了
        '
        Me.MyNum酸素療法_値_範囲終了._MyToolTip = ""
        Me.MyNum酸素療法_値_範囲終了.BackColor = System.Drawing.Color.White
        Me.MyNum酸素療法_値_範囲終了.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNum酸素療法_値_範囲終了.Isピリオドを許可する = True
        Me.MyNum酸素療法_値_範囲終了.Isマイナスを許可する = False
        Me.MyNum酸素療法_値_範囲終了.Location = New System.Drawing.Point(164, 37)
        Me.MyNum酸素療法_値_範囲終了.Name = "MyNum酸素療法_値_範囲終了"
        Me.MyNum酸素療法_値_範囲終了.Size = New System.Drawing.Size(40, 19)
        Me.MyNum酸素療法_値_範囲終了.TabIndex = 5
        Me.MyNum酸素療法_値_範囲終了.Tag = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(144, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 12)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "～"
        '
        'MyNum留置カテーテル_交換頻度
        '
        Me.MyNum留置カテーテル_交換頻度._MyToolTip = ""
        Me.MyNum留置カテーテル_交換頻度.BackColor = System.Drawing.Color.White
        Me.MyNum留置カテーテル_交換頻度.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNum留置カテーテル_交換頻度.Isピリオドを許可する = True
        Me.MyNum留置カテーテル_交換頻度.Isマイナスを許可する = False
        Me.MyNum留置カテーテル_交換頻度.Location = New System.Drawing.Point(261, 122)
        Me.MyNum留置カテーテル_交換頻度.Name = "MyNum留置カテーテル_交換頻度"
        Me.MyNum留置カテーテル_交換頻度.Size = New System.Drawing.Size(20, 19)
        Me.MyNum留置カテーテル_交換頻度.TabIndex = 17
        Me.MyNum留置カテーテル_交換頻度.Tag = "留置カテーテル_交換頻度,int"
        '
        'txt留置カテーテル_サイズ
        '
        Me.txt留置カテーテル_サイズ.Location = New System.Drawing.Point(174, 122)
        Me.txt留置カテーテル_サイズ.MaxLength = 15
        Me.txt留置カテーテル_サイズ.Name = "txt留置カテーテル_サイズ"
        Me.txt留置カテーテル_サイズ.Size = New System.Drawing.Size(74, 19)
        Me.txt留置カテーテル_サイズ.TabIndex = 16
        Me.txt留置カテーテル_サイズ.Tag = "留置カテーテル_サイズ,varchar,10"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(131, 125)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(233, 12)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "サイズ　　　　　　　、　 日に１回交換)"
        '
        'MyNum経管栄養_値
        '
        Me.MyNum経管栄養_値._MyToolTip = ""
        Me.MyNum経管栄養_値.BackColor = System.Drawing.Color.White
        Me.MyNum経管栄養_値.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNum経管栄養_値.Isピリオドを許可する = True
        Me.MyNum経管栄養_値.Isマイナスを許可する = False
        Me.MyNum経管栄養_値.Location = New System.Drawing.Point(327, 79)
        Me.MyNum経管栄養_値.Name = "MyNum経管栄養_値"
        Me.MyNum経管栄養_値.Size = New System.Drawing.Size(20, 19)
        Me.MyNum経管栄養_値.TabIndex = 13
        Me.MyNum経管栄養_値.Tag = "経管栄養_交換頻度,int"
        '
        'MyNum酸素療法_値
        '
        Me.MyNum酸素療法_値._MyToolTip = ""
        Me.MyNum酸素療法_値.BackColor = System.Drawing.Color.White
        Me.MyNum酸素療法_値.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNum酸素療法_値.Isピリオドを許可する = True
        Me.MyNum酸素療法_値.Isマイナスを許可する = False
        Me.MyNum酸素療法_値.Location = New System.Drawing.Point(102, 37)
        Me.MyNum酸素療法_値.Name = "MyNum酸素療法_値"
        Me.MyNum酸素療法_値.Size = New System.Drawing.Size(40, 19)
        Me.MyNum酸素療法_値.TabIndex = 3
        Me.MyNum酸素療法_値.Tag = ""
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rdo陽圧式_人工呼吸器)
        Me.Panel2.Controls.Add(Me.rdo陰圧式_人工呼吸器)
        Me.Panel2.Location = New System.Drawing.Point(110, 148)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(128, 21)
        Me.Panel2.TabIndex = 19
        '
        'rdo陽圧式_人工呼吸器
        '
        Me.rdo陽圧式_人工呼吸器.AutoSize = True
        Me.rdo陽圧式_人工呼吸器.Location = New System.Drawing.Point(4, 3)
        Me.rdo陽圧式_人工呼吸器.Name = "rdo陽圧式_人工呼吸器"
        Me.rdo陽圧式_人工呼吸器.Size = New System.Drawing.Size(59, 16)
        Me.rdo陽圧式_人工呼吸器.TabIndex = 0
        Me.rdo陽圧式_人工呼吸器.TabStop = True
        Me.rdo陽圧式_人工呼吸器.Tag = "人工呼吸器_種類,varchar,8,陽圧式"
        Me.rdo陽圧式_人工呼吸器.Text = "陽圧式"
        Me.rdo陽圧式_人工呼吸器.UseVisualStyleBackColor = True
        '
        'rdo陰圧式_人工呼吸器
        '
        Me.rdo陰圧式_人工呼吸器.AutoSize = True
        Me.rdo陰圧式_人工呼吸器.Location = New System.Drawing.Point(63, 3)
        Me.rdo陰圧式_人工呼吸器.Name = "rdo陰圧式_人工呼吸器"
        Me.rdo陰圧式_人工呼吸器.Size = New System.Drawing.Size(59, 16)
        Me.rdo陰圧式_人工呼吸器.TabIndex = 1
        Me.rdo陰圧式_人工呼吸器.TabStop = True
        Me.rdo陰圧式_人工呼吸器.Tag = "人工呼吸器_種類,varchar,8,陰圧式"
        Me.rdo陰圧式_人工呼吸器.Text = "陰圧式"
        Me.rdo陰圧式_人工呼吸器.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rdo胃瘻_経管栄養)
        Me.Panel1.Controls.Add(Me.rdo経鼻_経管栄養)
        Me.Panel1.Location = New System.Drawing.Point(97, 80)
        Me.Panel1.Name = "Panel1"
    End Sub

End Class
