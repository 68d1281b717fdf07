Partial Class fサービス計画_提供サービス計画書_福祉用具
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.pnl身体状況ADL.Controls.Add(Me.pnl食事)
        Me.pnl身体状況ADL.Controls.Add(Me.lbl屋外歩行)
        Me.pnl身体状況ADL.Controls.Add(Me.pnl屋外歩行)
        Me.pnl身体状況ADL.Controls.Add(Me.lbl屋内歩行)
        Me.pnl身体状況ADL.Controls.Add(Me.p_屋内歩行)
        Me.pnl身体状況ADL.Controls.Add(Me.lbl歩行)
        Me.pnl身体状況ADL.Controls.Add(Me.p_歩行)
        Me.pnl身体状況ADL.Controls.Add(Me.p_立ち上がり)
        Me.pnl身体状況ADL.Controls.Add(Me.lbl移乗)
        Me.pnl身体状況ADL.Controls.Add(Me.lbl立ち上がり)
        Me.pnl身体状況ADL.Controls.Add(Me.txt身体状況ADL_麻痺)
        Me.pnl身体状況ADL.Controls.Add(Me.p_移乗)
        Me.pnl身体状況ADL.Controls.Add(Me.lbl麻痺)
        Me.pnl身体状況ADL.Controls.Add(Me.p_起き上がり)
        Me.pnl身体状況ADL.Controls.Add(Me.lbl座位)
        Me.pnl身体状況ADL.Controls.Add(Me.txt身体状況ADL_疾病)
        Me.pnl身体状況ADL.Controls.Add(Me.lbl起き上がり)
        Me.pnl身体状況ADL.Controls.Add(Me.lbl疾病)
        Me.pnl身体状況ADL.Controls.Add(Me.lbl移動)
        Me.pnl身体状況ADL.Controls.Add(Me.p_寝返り)
        Me.pnl身体状況ADL.Controls.Add(Me.txt身体状況ADL_その他)
        Me.pnl身体状況ADL.Controls.Add(Me.lbl排泄)
        Me.pnl身体状況ADL.Controls.Add(Me.lbl寝返り)
        Me.pnl身体状況ADL.Controls.Add(Me.lblその他)
        Me.pnl身体状況ADL.Controls.Add(Me.lbl入浴)
        Me.pnl身体状況ADL.Controls.Add(Me.p_入浴)
        Me.pnl身体状況ADL.Controls.Add(Me.p_座位)
        Me.pnl身体状況ADL.Controls.Add(Me.p_排泄)
        Me.pnl身体状況ADL.Controls.Add(Me.p_移動)
        Me.pnl身体状況ADL.Location = New System.Drawing.Point(0, 0)
        Me.pnl身体状況ADL.Name = "pnl身体状況ADL"
        Me.pnl身体状況ADL.Size = New System.Drawing.Size(946, 435)
        Me.pnl身体状況ADL.TabIndex = 385
        '
        'pnl身体状況_ADL_固定
        '
        Me.pnl身体状況_ADL_固定.Controls.Add(Me.cmb身長_小数点第一位)
        Me.pnl身体状況_ADL_固定.Controls.Add(Me.cmb体重_小数点第一位)
        Me.pnl身体状況_ADL_固定.Controls.Add(Me.lbl日付)
        Me.pnl身体状況_ADL_固定.Controls.Add(Me.lbl体重)
        Me.pnl身体状況_ADL_固定.Controls.Add(Me.lblCM)
        Me.pnl身体状況_ADL_固定.Controls.Add(Me.lblKg)
        Me.pnl身体状況_ADL_固定.Controls.Add(Me.lbl身長)
        Me.pnl身体状況_ADL_固定.Controls.Add(Me.lbl現在)
        Me.pnl身体状況_ADL_固定.Controls.Add(Me.cmb体重)
        Me.pnl身体状況_ADL_固定.Controls.Add(Me.lblDot2)
        Me.pnl身体状況_ADL_固定.Controls.Add(Me.cmb身長)
        Me.pnl身体状況_ADL_固定.Controls.Add(Me.lblDot)
        Me.pnl身体状況_ADL_固定.Controls.Add(Me.date身体状況ADL_現在日付_年月日)
        Me.pnl身体状況_ADL_固定.Location = New System.Drawing.Point(3, 0)
        Me.pnl身体状況_ADL_固定.Name = "pnl身体状況_ADL_固定"
        Me.pnl身体状況_ADL_固定.Size = New System.Drawing.Size(466, 62)
        Me.pnl身体状況_ADL_固定.TabIndex = 1
        '
        'cmb身長_小数点第一位
        '
        Me.cmb身長_小数点第一位.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb身長_小数点第一位.FormattingEnabled = True
        Me.cmb身長_小数点第一位.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb身長_小数点第一位.Location = New System.Drawing.Point(160, 35)
        Me.cmb身長_小数点第一位.MaxLength = 2
        Me.cmb身長_小数点第一位.Name = "cmb身長_小数点第一位"
        Me.cmb身長_小数点第一位.Size = New System.Drawing.Size(38, 23)
        Me.cmb身長_小数点第一位.TabIndex = 3
        Me.cmb身長_小数点第一位.Tag = ""
        '
        'cmb体重_小数点第一位
        '
        Me.cmb体重_小数点第一位.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb体重_小数点第一位.FormattingEnabled = True
        Me.cmb体重_小数点第一位.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb体重_小数点第一位.Location = New System.Drawing.Point(373, 35)
        Me.cmb体重_小数点第一位.MaxLength = 2
        Me.cmb体重_小数点第一位.Name = "cmb体重_小数点第一位"
        Me.cmb体重_小数点第一位.Size = New System.Drawing.Size(38, 23)
        Me.cmb体重_小数点第一位.TabIndex = 5
        Me.cmb体重_小数点第一位.Tag = ""
        '
        'lbl日付
        '
        Me.lbl日付.AutoSize = True
        Me.lbl日付.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl日付.Location = New System.Drawing.Point(14, 16)
        Me.lbl日付.Name = "lbl日付"
        Me.lbl日付.Size = New System.Drawing.Size(29, 12)
        Me.lbl日付.TabIndex = 4
        Me.lbl日付.Text = "日付"
        '
        'lbl体重
        '
        Me.lbl体重.AutoSize = True
        Me.lbl体重.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl体重.Location = New System.Drawing.Point(238, 46)
        Me.lbl体重.Name = "lbl体重"
        Me.lbl体重.Size = New System.Drawing.Size(29, 12)
        Me.lbl体重.TabIndex = 6
        Me.lbl体重.Text = "体重"
        '
        'lblCM
        '
        Me.lblCM.AutoSize = True
        Me.lblCM.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCM.Location = New System.Drawing.Point(204, 46)
        Me.lblCM.Name = "lblCM"
        Me.lblCM.Size = New System.Drawing.Size(23, 12)
        Me.lblCM.TabIndex = 5
        Me.lblCM.Text = "ｃｍ"
        '
        'lblKg
        '
        Me.lblKg.AutoSize = True
        Me.lblKg.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKg.Location = New System.Drawing.Point(417, 46)
        Me.lblKg.Name = "lblKg"
        Me.lblKg.Size = New System.Drawing.Size(19, 12)
        Me.lblKg.TabIndex = 8
        Me.lblKg.Text = "ｋｇ"
        '
        'lbl身長
        '
        Me.lbl身長.AutoSize = True
        Me.lbl身長.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl身長.Location = New System.Drawing.Point(14, 46)
        Me.lbl身長.Name = "lbl身長"
        Me.lbl身長.Size = New System.Drawing.Size(29, 12)
        Me.lbl身長.TabIndex = 3
        Me.lbl身長.Text = "身長"
        '
        'lbl現在
        '
        Me.lbl現在.AutoSize = True
        Me.lbl現在.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl現在.Location = New System.Drawing.Point(223, 16)
        Me.lbl現在.Name = "lbl現在"
        Me.lbl現在.Size = New System.Drawing.Size(29, 12)
        Me.lbl現在.TabIndex = 2
        Me.lbl現在.Text = "現在"
        '
        'cmb体重
        '
        Me.cmb体重.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb体重.FormattingEnabled = True
        Me.cmb体重.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb体重.Location = New System.Drawing.Point(308, 35)
        Me.cmb体重.MaxLength = 3
        Me.cmb体重.Name = "cmb体重"
        Me.cmb体重.Size = New System.Drawing.Size(53, 23)
        Me.cmb体重.TabIndex = 4
        Me.cmb体重.Tag = ""
        '
        'lblDot2
        '
        Me.lblDot2.AutoSize = True
        Me.lblDot2.Location = New System.Drawing.Point(363, 46)
        Me.lblDot2.Name = "lblDot2"
        Me.lblDot2.Size = New System.Drawing.Size(17, 12)
        Me.lblDot2.TabIndex = 380
        Me.lblDot2.Text = "．"
        '
        'cmb身長
        '
        Me.cmb身長.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb身長.FormattingEnabled = True
        Me.cmb身長.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb身長.Location = New System.Drawing.Point(93, 35)
        Me.cmb身長.MaxLength = 3
        Me.cmb身長.Name = "cmb身長"
        Me.cmb身長.Size = New System.Drawing.Size(53, 23)
        Me.cmb身長.TabIndex = 2
        Me.cmb身長.Tag = ""
        '
        'lblDot
        '
        Me.lblDot.AutoSize = True
        Me.lblDot.Location = New System.Drawing.Point(148, 46)
        Me.lblDot.Name = "lblDot"
        Me.lblDot.Size = New System.Drawing.Size(17, 12)
        Me.lblDot.TabIndex = 383
        Me.lblDot.Text = "．"
        '
        'date身体状況ADL_現在日付_年月日
        '
        Me.date身体状況ADL_現在日付_年月日._MyIsReadOnly = False
        Me.date身体状況ADL_現在日付_年月日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date身体状況ADL_現在日付_年月日._MyIsボタン表示 = True
        Me.date身体状況ADL_現在日付_年月日._My日付 = New Date(0)
        Me.date身体状況ADL_現在日付_年月日.BackColor = System.Drawing.Color.White
        Me.date身体状況ADL_現在日付_年月日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date身体状況ADL_現在日付_年月日.Location = New System.Drawing.Point(93, 11)
        Me.date身体状況ADL_現在日付_年月日.Name = "date身体状況ADL_現在日付_年月日"
        Me.date身体状況ADL_現在日付_年月日.NotChanging = False
        Me.date身体状況ADL_現在日付_年月日.Size = New System.Drawing.Size(126, 19)
        Me.date身体状況ADL_現在日付_年月日.TabIndex = 1
        Me.date身体状況ADL_現在日付_年月日.Tag = "身体状況ADL_現在日付_年月日,datetime"
        '
        'grp日常生活自立度判定基準
        '
        Me.grp日常生活自立度判定基準.Controls.Add(Me.cmb日常生活自立度_認知症_New)
        Me.grp日常生活自立度判定基準.Controls.Add(Me.Label17)
        Me.grp日常生活自立度判定基準.Controls.Add(Me.cmb日常生活自立度_障害_New)
        Me.grp日常生活自立度判定基準.Controls.Add(Me.Label16)
        Me.grp日常生活自立度判定基準.Location = New System.Drawing.Point(17, 654)
        Me.grp日常生活自立度判定基準.Name = "grp日常生活自立度判定基準"
        Me.grp日常生活自立度判定基準.Size = New System.Drawing.Size(400, 100)
        Me.grp日常生活自立度判定基準.TabIndex = 35
        Me.grp日常生活自立度判定基準.TabStop = False
        Me.grp日常生活自立度判定基準.Text = "日常生活自立度判定基準"
        '
        'cmb日常生活自立度_認知症_New
        '
        Me.cmb日常生活自立度_認知症_New.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb日常生活自立度_認知症_New.FormattingEnabled = True
        Me.cmb日常生活自立度_認知症_New.Location = New System.Drawing.Point(237, 65)
        Me.cmb日常生活自立度_認知症_New.Name = "cmb日常生活自立度_認知症_New"
        Me.cmb日常生活自立度_認知症_New.Size = New System.Drawing.Size(73, 20)
        Me.cmb日常生活自立度_認知症_New.TabIndex = 3
        Me.cmb日常生活自立度_認知症_New.Tag = "日常生活自立度_認知症,varchar,50"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(76, 68)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(137, 12)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "認知症の日常生活自立度"
        '
        'cmb日常生活自立度_障害_New
        '
        Me.cmb日常生活自立度_障害_New.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb日常生活自立度_障害_New.FormattingEnabled = True
        Me.cmb日常生活自立度_障害_New.Location = New System.Drawing.Point(237, 27)
        Me.cmb日常生活自立度_障害_New.Name = "cmb日常生活自立度_障害_New"
        Me.cmb日常生活自立度_障害_New.Size = New System.Drawing.Size(73, 20)
        Me.cmb日常生活自立度_障害_New.TabIndex = 1
        Me.cmb日常生活自立度_障害_New.Tag = "日常生活自立度_障害,varchar,50"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(76, 30)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(113, 12)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "障害日常生活自立度"
        '
        'txt身体状況ADL_特記事項
        '
        Me.txt身体状況ADL_特記事項.Location = New System.Drawing.Point(95, 611)
        Me.txt身体状況ADL_特記事項.Multiline = True
        Me.txt身体状況ADL_特記事項.Name = "txt身体状況ADL_特記事項"
        Me.txt身体状況ADL_特記事項.Size = New System.Drawing.Size(250, 45)
        Me.txt身体状況ADL_特記事項.TabIndex = 36
        Me.txt身体状況ADL_特記事項.Tag = "身体状況ADL_特記事項,varchar,120,L3"
        Me.txt身体状況ADL_特記事項.Text = "１２３４５６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５" & _
    "６７８９０１２３４５６７８９０１２３４５６７８９０"
        '
        'lbl特記事項
        '
        Me.lbl特記事項.AutoSize = True
        Me.lbl特記事項.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl特記事項.Location = New System.Drawing.Point(17, 614)
        Me.lbl特記事項.Name = "lbl特記事項"
        Me.lbl特記事項.Size = New System.Drawing.Size(53, 12)
        Me.lbl特記事項.TabIndex = 397
        Me.lbl特記事項.Text = "特記事項"
        '
        'txt身体状況ADL_視覚聴覚
        '
        Me.txt身体状況ADL_視覚聴覚.Location = New System.Drawing.Point(95, 581)
        Me.txt身体状況ADL_視覚聴覚.Multiline = True
        Me.txt身体状況ADL_視覚聴覚.Name = "txt身体状況ADL_視覚聴覚"
        Me.txt身体状況ADL_視覚聴覚.Size = New System.Drawing.Size(262, 32)
        Me.txt身体状況ADL_視覚聴覚.TabIndex = 31
        Me.txt身体状況ADL_視覚聴覚.Tag = "身体状況ADL_視覚聴覚,varchar,84,L2"
        Me.txt身体状況ADL_視覚聴覚.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２"
        '
        'lbl視覚聴覚
        '
        Me.lbl視覚聴覚.AutoSize = True
        Me.lbl視覚聴覚.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl視覚聴覚.Location = New System.Drawing.Point(17, 574)
        Me.lbl視覚聴覚.Name = "lbl視覚聴覚"
        Me.lbl視覚聴覚.Size = New System.Drawing.Size(53, 12)
        Me.lbl視覚聴覚.TabIndex = 395
        Me.lbl視覚聴覚.Text = "視覚聴覚"
        '
        'lbl意思の伝達
        '
        Me.lbl意思の伝達.AutoSize = True
        Me.lbl意思の伝達.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl意思の伝達.Location = New System.Drawing.Point(17, 418)
        Me.lbl意思の伝達.Name = "lbl意思の伝達"
        Me.lbl意思の伝達.Size = New System.Drawing.Size(63, 12)
        Me.lbl意思の伝達.TabIndex = 393
        Me.lbl意思の伝達.Text = "意思の伝達"
        '
        'pnl意思の伝達
        '
        Me.pnl意思の伝達.Controls.Add(Me.MyRadioButton19)
        Me.pnl意思の伝達.Controls.Add(Me.MyRadioButton17)
        Me.pnl意思の伝達.Controls.Add(Me.MyRadioButton18)
        Me.pnl意思の伝達.Controls.Add(Me.MyRadioButton20)
        Me.pnl意思の伝達.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnl意思の伝達.Location = New System.Drawing.Point(94, 413)
        Me.pnl意思の伝達.Name = "pnl意思の伝達"
        Me.pnl意思の伝達.Size = New System.Drawing.Size(673, 22)
        Me.pnl意思の伝達.TabIndex = 30
        '
        'MyRadioButton19
        '
        Me.MyRadioButton19.AutoSize = True
        Me.MyRadioButton19.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton19.Location = New System.Drawing.Point(383, 3)
        Me.MyRadioButton19.Name = "MyRadioButton19"
        Me.MyRadioButton19.Size = New System.Drawing.Size(123, 16)
        Me.MyRadioButton19.TabIndex = 2
        Me.MyRadioButton19.TabStop = True
        Me.MyRadioButton19.Tag = "身体状況ADL_意思の伝達,varchar,50"
        Me.MyRadioButton19.Text = "ほとんど伝達できない"
        Me.MyRadioButton19.UseVisualStyleBackColor = True
        '
        'MyRadioButton17
        '
        Me.MyRadioButton17.AutoSize = True
        Me.MyRadioButton17.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton17.Location = New System.Drawing.Point(520, 3)
        Me.MyRadioButton17.Name = "MyRadioButton17"
        Me.MyRadioButton17.Size = New System.Drawing.Size(86, 16)
        Me.MyRadioButton17.TabIndex = 3
        Me.MyRadioButton17.TabStop = True
        Me.MyRadioButton17.Tag = "身体状況ADL_意思の伝達,varchar,50"
        Me.MyRadioButton17.Text = "伝達できない"
        Me.MyRadioButton17.UseVisualStyleBackColor = True
        '
        'MyRadioButton18
        '
        Me.MyRadioButton18.AutoSize = True
        Me.MyRadioButton18.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton18.Location = New System.Drawing.Point(186, 3)
        Me.MyRadioButton18.Name = "MyRadioButton18"
        Me.MyRadioButton18.Size = New System.Drawing.Size(110, 16)
        Me.MyRadioButton18.TabIndex = 1
        Me.MyRadioButton18.TabStop = True
        Me.MyRadioButton18.Tag = "身体状況ADL_意思の伝達,varchar,50"
        Me.MyRadioButton18.Text = "ときどき伝達できる"
        Me.MyRadioButton18.UseVisualStyleBackColor = True
        '
        'MyRadioButton20
        '
        Me.MyRadioButton20.AutoSize = True
        Me.MyRadioButton20.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton20.Location = New System.Drawing.Point(3, 3)
        Me.MyRadioButton20.Name = "MyRadioButton20"
        Me.MyRadioButton20.Size = New System.Drawing.Size(141, 16)
        Me.MyRadioButton20.TabIndex = 0
        Me.MyRadioButton20.TabStop = True
        Me.MyRadioButton20.Tag = "身体状況ADL_意思の伝達,varchar,50"
        Me.MyRadioButton20.Text = "意思を他者に伝達できる"
        Me.MyRadioButton20.UseVisualStyleBackColor = True
        '
        'lbl更衣
        '
        Me.lbl更衣.AutoSize = True
        Me.lbl更衣.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl更衣.Location = New System.Drawing.Point(17, 390)
        Me.lbl更衣.Name = "lbl更衣"
        Me.lbl更衣.Size = New System.Drawing.Size(29, 12)
        Me.lbl更衣.TabIndex = 391
        Me.lbl更衣.Text = "更衣"
        '
        'pnl更衣
        '
        Me.pnl更衣.Controls.Add(Me.MyRadioButton15)
        Me.pnl更衣.Controls.Add(Me.MyRadioButton13)
        Me.pnl更衣.Controls.Add(Me.MyRadioButton14)
        Me.pnl更衣.Controls.Add(Me.MyRadioButton16)
        Me.pnl更衣.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnl更衣.Location = New System.Drawing.Point(93, 385)
        Me.pnl更衣.Name = "pnl更衣"
        Me.pnl更衣.Size = New System.Drawing.Size(673, 22)
        Me.pnl更衣.TabIndex = 29
        '
        'MyRadioButton15
        '
        Me.MyRadioButton15.AutoSize = True
        Me.MyRadioButton15.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton15.Location = New System.Drawing.Point(383, 3)
        Me.MyRadioButton15.Name = "MyRadioButton15"
        Me.MyRadioButton15.Size = New System.Drawing.Size(71, 16)
        Me.MyRadioButton15.TabIndex = 2
        Me.MyRadioButton15.TabStop = True
        Me.MyRadioButton15.Tag = "身体状況ADL_更衣,varchar,50"
        Me.MyRadioButton15.Text = "一部介助"
        Me.MyRadioButton15.UseVisualStyleBackColor = True
        '
        'MyRadioButton13
        '
        Me.MyRadioButton13.AutoSize = True
        Me.MyRadioButton13.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton13.Location = New System.Drawing.Point(520, 3)
        Me.MyRadioButton13.Name = "MyRadioButton13"
        Me.MyRadioButton13.Size = New System.Drawing.Size(59, 16)
        Me.MyRadioButton13.TabIndex = 3
        Me.MyRadioButton13.TabStop = True
        Me.MyRadioButton13.Tag = "身体状況ADL_更衣,varchar,50"
        Me.MyRadioButton13.Text = "全介助"
        Me.MyRadioButton13.UseVisualStyleBackColor = True
        '
        'MyRadioButton14
        '
        Me.MyRadioButton14.AutoSize = True
        Me.MyRadioButton14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton14.Location = New System.Drawing.Point(186, 3)
        Me.MyRadioButton14.Name = "MyRadioButton14"
        Me.MyRadioButton14.Size = New System.Drawing.Size(67, 16)
        Me.MyRadioButton14.TabIndex = 1
        Me.MyRadioButton14.TabStop = True
        Me.MyRadioButton14.Tag = "身体状況ADL_更衣,varchar,50"
        Me.MyRadioButton14.Text = "見守り等"
        Me.MyRadioButton14.UseVisualStyleBackColor = True
        '
        'MyRadioButton16
        '
        Me.MyRadioButton16.AutoSize = True
        Me.MyRadioButton16.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton16.Location = New System.Drawing.Point(3, 3)
        Me.MyRadioButton16.Name = "MyRadioButton16"
        Me.MyRadioButton16.Size = New System.Drawing.Size(102, 16)
        Me.MyRadioButton16.TabIndex = 0
        Me.MyRadioButton16.TabStop = True
        Me.MyRadioButton16.Tag = "身体状況ADL_更衣,varchar,50"
        Me.MyRadioButton16.Text = "自立（介助なし）"
        Me.MyRadioButton16.UseVisualStyleBackColor = True
        '
        'lbl食事
        '
        Me.lbl食事.AutoSize = True
        Me.lbl食事.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl食事.Location = New System.Drawing.Point(17, 358)
        Me.lbl食事.Name = "lbl食事"
        Me.lbl食事.Size = New System.Drawing.Size(29, 12)
        Me.lbl食事.TabIndex = 389
        Me.lbl食事.Text = "食事"
        '
        'pnl食事
        '
        Me.pnl食事.Controls.Add(Me.MyRadioButton11)
        Me.pnl食事.Controls.Add(Me.MyRadioButton9)
        Me.pnl食事.Controls.Add(Me.MyRadioButton10)
        Me.pnl食事.Controls.Add(Me.MyRadioButton12)
        Me.pnl食事.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnl食事.Location = New System.Drawing.Point(92, 353)
        Me.pnl食事.Name = "pnl食事"
        Me.pnl食事.Size = New System.Drawing.Size(673, 22)
        Me.pnl食事.TabIndex = 28
        '
        'MyRadioButton11
        '
        Me.MyRadioButton11.AutoSize = True
        Me.MyRadioButton11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton11.Location = New System.Drawing.Point(383, 3)
        Me.MyRadioButton11.Name = "MyRadioButton11"
        Me.MyRadioButton11.Size = New System.Drawing.Size(71, 16)
        Me.MyRadioButton11.TabIndex = 2
        Me.MyRadioButton11.TabStop = True
        Me.MyRadioButton11.Tag = "身体状況ADL_食事,varchar,50"
        Me.MyRadioButton11.Text = "一部介助"
        Me.MyRadioButton11.UseVisualStyleBackColor = True
        '
        'MyRadioButton9
        '
        Me.MyRadioButton9.AutoSize = True
        Me.MyRadioButton9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton9.Location = New System.Drawing.Point(520, 3)
        Me.MyRadioButton9.Name = "MyRadioButton9"
        Me.MyRadioButton9.Size = New System.Drawing.Size(59, 16)
        Me.MyRadioButton9.TabIndex = 3
        Me.MyRadioButton9.TabStop = True
        Me.MyRadioButton9.Tag = "身体状況ADL_食事,varchar,50"
        Me.MyRadioButton9.Text = "全介助"
        Me.MyRadioButton9.UseVisualStyleBackColor = True
        '
        'MyRadioButton10
        '
        Me.MyRadioButton10.AutoSize = True
        Me.MyRadioButton10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton10.Location = New System.Drawing.Point(186, 3)
        Me.MyRadioButton10.Name = "MyRadioButton10"
        Me.MyRadioButton10.Size = New System.Drawing.Size(67, 16)
        Me.MyRadioButton10.TabIndex = 1
        Me.MyRadioButton10.TabStop = True
        Me.MyRadioButton10.Tag = "身体状況ADL_食事,varchar,50"
        Me.MyRadioButton10.Text = "見守り等"
        Me.MyRadioButton10.UseVisualStyleBackColor = True
        '
        'MyRadioButton12
        '
        Me.MyRadioButton12.AutoSize = True
        Me.MyRadioButton12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton12.Location = New System.Drawing.Point(3, 3)
        Me.MyRadioButton12.Name = "MyRadioButton12"
        Me.MyRadioButton12.Size = New System.Drawing.Size(102, 16)
        Me.MyRadioButton12.TabIndex = 0
        Me.MyRadioButton12.TabStop = True
        Me.MyRadioButton12.Tag = "身体状況ADL_食事,varchar,50"
        Me.MyRadioButton12.Text = "自立（介助なし）"
        Me.MyRadioButton12.UseVisualStyleBackColor = True
        '
        'lbl屋外歩行
        '
        Me.lbl屋外歩行.AutoSize = True
        Me.lbl屋外歩行.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl屋外歩行.Location = New System.Drawing.Point(17, 330)
        Me.lbl屋外歩行.Name = "lbl屋外歩行"
        Me.lbl屋外歩行.Size = New System.Drawing.Size(53, 12)
        Me.lbl屋外歩行.TabIndex = 387
        Me.lbl屋外歩行.Text = "屋外歩行"
        '
        'pnl屋外歩行
        '
        Me.pnl屋外歩行.Controls.Add(Me.MyRadioButton7)
        Me.pnl屋外歩行.Controls.Add(Me.MyRadioButton5)
        Me.pnl屋外歩行.Controls.Add(Me.MyRadioButton6)
        Me.pnl屋外歩行.Controls.Add(Me.MyRadioButton8)
        Me.pnl屋外歩行.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnl屋外歩行.Location = New System.Drawing.Point(93, 325)
        Me.pnl屋外歩行.Name = "pnl屋外歩行"
        Me.pnl屋外歩行.Size = New System.Drawing.Size(673, 22)
        Me.pnl屋外歩行.TabIndex = 23
        '
        'MyRadioButton7
        '
        Me.MyRadioButton7.AutoSize = True
        Me.MyRadioButton7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton7.Location = New System.Drawing.Point(383, 3)
        Me.MyRadioButton7.Name = "MyRadioButton7"
        Me.MyRadioButton7.Size = New System.Drawing.Size(71, 16)
        Me.MyRadioButton7.TabIndex = 2
        Me.MyRadioButton7.TabStop = True
        Me.MyRadioButton7.Tag = "身体状況ADL_屋外歩行,varchar,50"
        Me.MyRadioButton7.Text = "一部介助"
        Me.MyRadioButton7.UseVisualStyleBackColor = True
        '
        'MyRadioButton5
        '
        Me.MyRadioButton5.AutoSize = True
        Me.MyRadioButton5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton5.Location = New System.Drawing.Point(520, 3)
        Me.MyRadioButton5.Name = "MyRadioButton5"
        Me.MyRadioButton5.Size = New System.Drawing.Size(62, 16)
        Me.MyRadioButton5.TabIndex = 3
        Me.MyRadioButton5.TabStop = True
        Me.MyRadioButton5.Tag = "身体状況ADL_屋外歩行,varchar,50"
        Me.MyRadioButton5.Text = "できない"
        Me.MyRadioButton5.UseVisualStyleBackColor = True
        '
        'MyRadioButton6
        '
        Me.MyRadioButton6.AutoSize = True
        Me.MyRadioButton6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton6.Location = New System.Drawing.Point(186, 3)
        Me.MyRadioButton6.Name = "MyRadioButton6"
        Me.MyRadioButton6.Size = New System.Drawing.Size(131, 16)
        Me.MyRadioButton6.TabIndex = 1
        Me.MyRadioButton6.TabStop = True
        Me.MyRadioButton6.Tag = "身体状況ADL_屋外歩行,varchar,50"
        Me.MyRadioButton6.Text = "何かにつかまればできる"
        Me.MyRadioButton6.UseVisualStyleBackColor = True
        '
        'MyRadioButton8
        '
        Me.MyRadioButton8.AutoSize = True
        Me.MyRadioButton8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton8.Location = New System.Drawing.Point(3, 3)
        Me.MyRadioButton8.Name = "MyRadioButton8"
        Me.MyRadioButton8.Size = New System.Drawing.Size(117, 16)
        Me.MyRadioButton8.TabIndex = 0
        Me.MyRadioButton8.TabStop = True
        Me.MyRadioButton8.Tag = "身体状況ADL_屋外歩行,varchar,50"
        Me.MyRadioButton8.Text = "つかまらないでできる"
        Me.MyRadioButton8.UseVisualStyleBackColor = True
        '
        'lbl屋内歩行
        '
        Me.lbl屋内歩行.AutoSize = True
        Me.lbl屋内歩行.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl屋内歩行.Location = New System.Drawing.Point(17, 302)
        Me.lbl屋内歩行.Name = "lbl屋内歩行"
        Me.lbl屋内歩行.Size = New System.Drawing.Size(53, 12)
        Me.lbl屋内歩行.TabIndex = 385
        Me.lbl屋内歩行.Text = "屋内歩行"
        '
        'p_屋内歩行
        '
        Me.p_屋内歩行.Controls.Add(Me.MyRadioButton3)
        Me.p_屋内歩行.Controls.Add(Me.MyRadioButton1)
        Me.p_屋内歩行.Controls.Add(Me.MyRadioButton2)
        Me.p_屋内歩行.Controls.Add(Me.MyRadioButton4)
        Me.p_屋内歩行.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.p_屋内歩行.Location = New System.Drawing.Point(92, 297)
        Me.p_屋内歩行.Name = "p_屋内歩行"
        Me.p_屋内歩行.Size = New System.Drawing.Size(673, 22)
        Me.p_屋内歩行.TabIndex = 22
        '
        'MyRadioButton3
        '
        Me.MyRadioButton3.AutoSize = True
        Me.MyRadioButton3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton3.Location = New System.Drawing.Point(383, 3)
        Me.MyRadioButton3.Name = "MyRadioButton3"
        Me.MyRadioButton3.Size = New System.Drawing.Size(71, 16)
        Me.MyRadioButton3.TabIndex = 2
        Me.MyRadioButton3.TabStop = True
        Me.MyRadioButton3.Tag = "身体状況ADL_屋内歩行,varchar,50"
        Me.MyRadioButton3.Text = "一部介助"
        Me.MyRadioButton3.UseVisualStyleBackColor = True
        '
        'MyRadioButton1
        '
        Me.MyRadioButton1.AutoSize = True
        Me.MyRadioButton1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton1.Location = New System.Drawing.Point(520, 3)
        Me.MyRadioButton1.Name = "MyRadioButton1"
        Me.MyRadioButton1.Size = New System.Drawing.Size(62, 16)
        Me.MyRadioButton1.TabIndex = 3
        Me.MyRadioButton1.TabStop = True
        Me.MyRadioButton1.Tag = "身体状況ADL_屋内歩行,varchar,50"
        Me.MyRadioButton1.Text = "できない"
        Me.MyRadioButton1.UseVisualStyleBackColor = True
        '
        'MyRadioButton2
        '
        Me.MyRadioButton2.AutoSize = True
        Me.MyRadioButton2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton2.Location = New System.Drawing.Point(186, 3)
        Me.MyRadioButton2.Name = "MyRadioButton2"
        Me.MyRadioButton2.Size = New System.Drawing.Size(131, 16)
        Me.MyRadioButton2.TabIndex = 1
        Me.MyRadioButton2.TabStop = True
        Me.MyRadioButton2.Tag = "身体状況ADL_屋内歩行,varchar,50"
        Me.MyRadioButton2.Text = "何かにつかまればできる"
        Me.MyRadioButton2.UseVisualStyleBackColor = True
        '
        'MyRadioButton4
        '
        Me.MyRadioButton4.AutoSize = True
        Me.MyRadioButton4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton4.Location = New System.Drawing.Point(3, 3)
        Me.MyRadioButton4.Name = "MyRadioButton4"
        Me.MyRadioButton4.Size = New System.Drawing.Size(117, 16)
        Me.MyRadioButton4.TabIndex = 0
        Me.MyRadioButton4.TabStop = True
        Me.MyRadioButton4.Tag = "身体状況ADL_屋内歩行,varchar,50"
        Me.MyRadioButton4.Text = "つかまらないでできる"
        Me.MyRadioButton4.UseVisualStyleBackColor = True
        '
        'lbl歩行
        '
        Me.lbl歩行.AutoSize = True
        Me.lbl歩行.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl歩行.Location = New System.Drawing.Point(17, 149)
        Me.lbl歩行.Name = "lbl歩行"
        Me.lbl歩行.Size = New System.Drawing.Size(29, 12)
        Me.lbl歩行.TabIndex = 16
        Me.lbl歩行.Text = "歩行"
        '
        'p_歩行
        '
        Me.p_歩行.Controls.Add(Me.rb_歩行_一部介助)
        Me.p_歩行.Controls.Add(Me.RadioButton10)
        Me.p_歩行.Controls.Add(Me.RadioButton11)
        Me.p_歩行.Controls.Add(Me.RadioButton12)
        Me.p_歩行.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.p_歩行.Location = New System.Drawing.Point(92, 144)
        Me.p_歩行.Name = "p_歩行"
        Me.p_歩行.Size = New System.Drawing.Size(673, 22)
        Me.p_歩行.TabIndex = 17
        '
        'rb_歩行_一部介助
        '
        Me.rb_歩行_一部介助.AutoSize = True
        Me.rb_歩行_一部介助.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_歩行_一部介助.Location = New System.Drawing.Point(383, 3)
        Me.rb_歩行_一部介助.Name = "rb_歩行_一部介助"
        Me.rb_歩行_一部介助.Size = New System.Drawing.Size(71, 16)
        Me.rb_歩行_一部介助.TabIndex = 2
        Me.rb_歩行_一部介助.TabStop = True
        Me.rb_歩行_一部介助.Tag = "身体状況ADL_歩行,varchar,50"
        Me.rb_歩行_一部介助.Text = "一部介助"
        Me.rb_歩行_一部介助.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton10.Location = New System.Drawing.Point(520, 3)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(62, 16)
        Me.RadioButton10.TabIndex = 3
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Tag = "身体状況ADL_歩行,varchar,50"
        Me.RadioButton10.Text = "できない"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton11.Location = New System.Drawing.Point(186, 3)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(131, 16)
        Me.RadioButton11.TabIndex = 1
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Tag = "身体状況ADL_歩行,varchar,50"
        Me.RadioButton11.Text = "何かにつかまればできる"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton12.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(117, 16)
        Me.RadioButton12.TabIndex = 0
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Tag = "身体状況ADL_歩行,varchar,50"
        Me.RadioButton12.Text = "つかまらないでできる"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'p_立ち上がり
        '
        Me.p_立ち上がり.Controls.Add(Me.rb_立ち上がり_一部介助)
        Me.p_立ち上がり.Controls.Add(Me.RadioButton7)
        Me.p_立ち上がり.Controls.Add(Me.RadioButton8)
        Me.p_立ち上がり.Controls.Add(Me.RadioButton9)
        Me.p_立ち上がり.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.p_立ち上がり.Location = New System.Drawing.Point(92, 119)
        Me.p_立ち上がり.Name = "p_立ち上がり"
        Me.p_立ち上がり.Size = New System.Drawing.Size(673, 22)
        Me.p_立ち上がり.TabIndex = 15
        '
        'rb_立ち上がり_一部介助
        '
        Me.rb_立ち上がり_一部介助.AutoSize = True
        Me.rb_立ち上がり_一部介助.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_立ち上がり_一部介助.Location = New System.Drawing.Point(383, 3)
        Me.rb_立ち上がり_一部介助.Name = "rb_立ち上がり_一部介助"
        Me.rb_立ち上がり_一部介助.Size = New System.Drawing.Size(71, 16)
        Me.rb_立ち上がり_一部介助.TabIndex = 2
        Me.rb_立ち上がり_一部介助.TabStop = True
        Me.rb_立ち上がり_一部介助.Tag = "身体状況ADL_立ち上がり,varchar,50"
        Me.rb_立ち上がり_一部介助.Text = "一部介助"
        Me.rb_立ち上がり_一部介助.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton7.Location = New System.Drawing.Point(520, 3)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(62, 16)
        Me.RadioButton7.TabIndex = 3
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Tag = "身体状況ADL_立ち上がり,varchar,50"
        Me.RadioButton7.Text = "できない"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton8.Location = New System.Drawing.Point(186, 3)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(131, 16)
        Me.RadioButton8.TabIndex = 1
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Tag = "身体状況ADL_立ち上がり,varchar,50"
        Me.RadioButton8.Text = "何かにつかまればできる"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton9.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(117, 16)
        Me.RadioButton9.TabIndex = 0
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Tag = "身体状況ADL_立ち上がり,varchar,50"
        Me.RadioButton9.Text = "つかまらないでできる"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'lbl移乗
        '
        Me.lbl移乗.AutoSize = True
        Me.lbl移乗.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl移乗.Location = New System.Drawing.Point(17, 174)
        Me.lbl移乗.Name = "lbl移乗"
        Me.lbl移乗.Size = New System.Drawing.Size(29, 12)
        Me.lbl移乗.TabIndex = 18
        Me.lbl移乗.Text = "移乗"
        '
        'lbl立ち上がり
        '
        Me.lbl立ち上がり.AutoSize = True
        Me.lbl立ち上がり.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl立ち上がり.Location = New System.Drawing.Point(17, 124)
        Me.lbl立ち上がり.Name = "lbl立ち上がり"
        Me.lbl立ち上がり.Size = New System.Drawing.Size(56, 12)
        Me.lbl立ち上がり.TabIndex = 14
        Me.lbl立ち上がり.Text = "立ち上がり"
        '
        'txt身体状況ADL_麻痺
        '
        Me.txt身体状況ADL_麻痺.Location = New System.Drawing.Point(94, 532)
        Me.txt身体状況ADL_麻痺.Multiline = True
        Me.txt身体状況ADL_麻痺.Name = "txt身体状況ADL_麻痺"
        Me.txt身体状況ADL_麻痺.Size = New System.Drawing.Size(250, 32)
        Me.txt身体状況ADL_麻痺.TabIndex = 34
        Me.txt身体状況ADL_麻痺.Tag = "身体状況ADL_麻痺,varchar,80,L2"
        Me.txt身体状況ADL_麻痺.Text = "１２３４５６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５" & _
    "６７８９０"
        '
        'p_移乗
        '
        Me.p_移乗.Controls.Add(Me.RadioButton28)
        Me.p_移乗.Controls.Add(Me.RadioButton13)
        Me.p_移乗.Controls.Add(Me.RadioButton14)
        Me.p_移乗.Controls.Add(Me.RadioButton15)
        Me.p_移乗.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.p_移乗.Location = New System.Drawing.Point(92, 169)
        Me.p_移乗.Name = "p_移乗"
        Me.p_移乗.Size = New System.Drawing.Size(673, 22)
        Me.p_移乗.TabIndex = 19
        '
        'RadioButton28
        '
        Me.RadioButton28.AutoSize = True
        Me.RadioButton28.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton28.Location = New System.Drawing.Point(383, 3)
        Me.RadioButton28.Name = "RadioButton28"
        Me.RadioButton28.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton28.TabIndex = 2
        Me.RadioButton28.TabStop = True
        Me.RadioButton28.Tag = "身体状況ADL_移乗,varchar,50"
        Me.RadioButton28.Text = "一部介助"
        Me.RadioButton28.UseVisualStyleBackColor = True
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton13.Location = New System.Drawing.Point(520, 3)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton13.TabIndex = 3
        Me.RadioButton13.TabStop = True
        Me.RadioButton13.Tag = "身体状況ADL_移乗,varchar,50"
        Me.RadioButton13.Text = "全介助"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton14.Location = New System.Drawing.Point(186, 3)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton14.TabIndex = 1
        Me.RadioButton14.TabStop = True
        Me.RadioButton14.Tag = "身体状況ADL_移乗,varchar,50"
        Me.RadioButton14.Text = "見守り等"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton15.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(102, 16)
        Me.RadioButton15.TabIndex = 0
        Me.RadioButton15.TabStop = True
        Me.RadioButton15.Tag = "身体状況ADL_移乗,varchar,50"
        Me.RadioButton15.Text = "自立（介助なし）"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'lbl麻痺
        '
        Me.lbl麻痺.AutoSize = True
        Me.lbl麻痺.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl麻痺.Location = New System.Drawing.Point(17, 535)
        Me.lbl麻痺.Name = "lbl麻痺"
        Me.lbl麻痺.Size = New System.Drawing.Size(29, 12)
        Me.lbl麻痺.TabIndex = 32
        Me.lbl麻痺.Text = "麻痺"
        '
        'p_起き上がり
        '
        Me.p_起き上がり.Controls.Add(Me.rb_起き上がり_一部介助)
        Me.p_起き上がり.Controls.Add(Me.RadioButton4)
        Me.p_起き上がり.Controls.Add(Me.RadioButton5)
        Me.p_起き上がり.Controls.Add(Me.RadioButton6)
        Me.p_起き上がり.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.p_起き上がり.Location = New System.Drawing.Point(92, 94)
        Me.p_起き上がり.Name = "p_起き上がり"
        Me.p_起き上がり.Size = New System.Drawing.Size(673, 22)
        Me.p_起き上がり.TabIndex = 11
        '
        'rb_起き上がり_一部介助
        '
        Me.rb_起き上がり_一部介助.AutoSize = True
        Me.rb_起き上がり_一部介助.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_起き上がり_一部介助.Location = New System.Drawing.Point(383, 3)
        Me.rb_起き上がり_一部介助.Name = "rb_起き上がり_一部介助"
        Me.rb_起き上がり_一部介助.Size = New System.Drawing.Size(71, 16)
        Me.rb_起き上がり_一部介助.TabIndex = 2
        Me.rb_起き上がり_一部介助.TabStop = True
        Me.rb_起き上がり_一部介助.Tag = "身体状況ADL_起き上がり,varchar,50"
        Me.rb_起き上がり_一部介助.Text = "一部介助"
        Me.rb_起き上がり_一部介助.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton4.Location = New System.Drawing.Point(520, 3)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(62, 16)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Tag = "身体状況ADL_起き上がり,varchar,50"
        Me.RadioButton4.Text = "できない"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton5.Location = New System.Drawing.Point(186, 3)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(131, 16)
        Me.RadioButton5.TabIndex = 1
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Tag = "身体状況ADL_起き上がり,varchar,50"
        Me.RadioButton5.Text = "何かにつかまればできる"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton6.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(117, 16)
        Me.RadioButton6.TabIndex = 0
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Tag = "身体状況ADL_起き上がり,varchar,50,つかまらないでできる"
        Me.RadioButton6.Text = "つかまらないでできる"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'lbl座位
        '
        Me.lbl座位.AutoSize = True
        Me.lbl座位.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl座位.Location = New System.Drawing.Point(17, 199)
        Me.lbl座位.Name = "lbl座位"
        Me.lbl座位.Size = New System.Drawing.Size(29, 12)
        Me.lbl座位.TabIndex = 20
        Me.lbl座位.Text = "座位"
        '
        'txt身体状況ADL_疾病
        '
        Me.txt身体状況ADL_疾病.Location = New System.Drawing.Point(94, 494)
        Me.txt身体状況ADL_疾病.Multiline = True
    End Sub

End Class
