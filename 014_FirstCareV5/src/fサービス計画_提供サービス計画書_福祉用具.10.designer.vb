Partial Class fサービス計画_提供サービス計画書_福祉用具
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fサービス計画_提供サービス計画書_福祉用具))
        '
        'txt身体状況ADL_疾病
        '
        Me.txt身体状況ADL_疾病.Name = "txt身体状況ADL_疾病"
        Me.txt身体状況ADL_疾病.Size = New System.Drawing.Size(250, 32)
        Me.txt身体状況ADL_疾病.TabIndex = 33
        Me.txt身体状況ADL_疾病.Tag = "身体状況ADL_疾病,varchar,80,L2"
        Me.txt身体状況ADL_疾病.Text = "１２３４５６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９０"
        '
        'lbl起き上がり
        '
        Me.lbl起き上がり.AutoSize = True
        Me.lbl起き上がり.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl起き上がり.Location = New System.Drawing.Point(17, 99)
        Me.lbl起き上がり.Name = "lbl起き上がり"
        Me.lbl起き上がり.Size = New System.Drawing.Size(56, 12)
        Me.lbl起き上がり.TabIndex = 2
        Me.lbl起き上がり.Text = "起き上がり"
        '
        'lbl疾病
        '
        Me.lbl疾病.AutoSize = True
        Me.lbl疾病.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl疾病.Location = New System.Drawing.Point(17, 497)
        Me.lbl疾病.Name = "lbl疾病"
        Me.lbl疾病.Size = New System.Drawing.Size(29, 12)
        Me.lbl疾病.TabIndex = 30
        Me.lbl疾病.Text = "疾病"
        '
        'lbl移動
        '
        Me.lbl移動.AutoSize = True
        Me.lbl移動.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl移動.Location = New System.Drawing.Point(17, 224)
        Me.lbl移動.Name = "lbl移動"
        Me.lbl移動.Size = New System.Drawing.Size(29, 12)
        Me.lbl移動.TabIndex = 22
        Me.lbl移動.Text = "移動"
        '
        'p_寝返り
        '
        Me.p_寝返り.Controls.Add(Me.rb_寝返り_一部介助)
        Me.p_寝返り.Controls.Add(Me.RadioButton3)
        Me.p_寝返り.Controls.Add(Me.RadioButton33)
        Me.p_寝返り.Controls.Add(Me.RadioButton36)
        Me.p_寝返り.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.p_寝返り.Location = New System.Drawing.Point(92, 69)
        Me.p_寝返り.Name = "p_寝返り"
        Me.p_寝返り.Size = New System.Drawing.Size(673, 22)
        Me.p_寝返り.TabIndex = 10
        '
        'rb_寝返り_一部介助
        '
        Me.rb_寝返り_一部介助.AutoSize = True
        Me.rb_寝返り_一部介助.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_寝返り_一部介助.Location = New System.Drawing.Point(383, 3)
        Me.rb_寝返り_一部介助.Name = "rb_寝返り_一部介助"
        Me.rb_寝返り_一部介助.Size = New System.Drawing.Size(71, 16)
        Me.rb_寝返り_一部介助.TabIndex = 2
        Me.rb_寝返り_一部介助.TabStop = True
        Me.rb_寝返り_一部介助.Tag = "身体状況ADL_寝返り,varchar,50"
        Me.rb_寝返り_一部介助.Text = "一部介助"
        Me.rb_寝返り_一部介助.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(520, 3)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(62, 16)
        Me.RadioButton3.TabIndex = 3
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Tag = "身体状況ADL_寝返り,varchar,50"
        Me.RadioButton3.Text = "できない"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton33
        '
        Me.RadioButton33.AutoSize = True
        Me.RadioButton33.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton33.Location = New System.Drawing.Point(186, 3)
        Me.RadioButton33.Name = "RadioButton33"
        Me.RadioButton33.Size = New System.Drawing.Size(131, 16)
        Me.RadioButton33.TabIndex = 1
        Me.RadioButton33.TabStop = True
        Me.RadioButton33.Tag = "身体状況ADL_寝返り,varchar,50"
        Me.RadioButton33.Text = "何かにつかまればできる"
        Me.RadioButton33.UseVisualStyleBackColor = True
        '
        'RadioButton36
        '
        Me.RadioButton36.AutoSize = True
        Me.RadioButton36.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton36.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton36.Name = "RadioButton36"
        Me.RadioButton36.Size = New System.Drawing.Size(117, 16)
        Me.RadioButton36.TabIndex = 0
        Me.RadioButton36.TabStop = True
        Me.RadioButton36.Tag = "身体状況ADL_寝返り,varchar,50"
        Me.RadioButton36.Text = "つかまらないでできる"
        Me.RadioButton36.UseVisualStyleBackColor = True
        '
        'txt身体状況ADL_その他
        '
        Me.txt身体状況ADL_その他.Location = New System.Drawing.Point(94, 454)
        Me.txt身体状況ADL_その他.Multiline = True
        Me.txt身体状況ADL_その他.Name = "txt身体状況ADL_その他"
        Me.txt身体状況ADL_その他.Size = New System.Drawing.Size(250, 32)
        Me.txt身体状況ADL_その他.TabIndex = 32
        Me.txt身体状況ADL_その他.Tag = "身体状況ADL_その他,varchar,80,L2"
        Me.txt身体状況ADL_その他.Text = "１２３４５６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９０"
        '
        'lbl排泄
        '
        Me.lbl排泄.AutoSize = True
        Me.lbl排泄.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl排泄.Location = New System.Drawing.Point(17, 249)
        Me.lbl排泄.Name = "lbl排泄"
        Me.lbl排泄.Size = New System.Drawing.Size(29, 12)
        Me.lbl排泄.TabIndex = 24
        Me.lbl排泄.Text = "排泄"
        '
        'lbl寝返り
        '
        Me.lbl寝返り.AutoSize = True
        Me.lbl寝返り.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl寝返り.Location = New System.Drawing.Point(17, 74)
        Me.lbl寝返り.Name = "lbl寝返り"
        Me.lbl寝返り.Size = New System.Drawing.Size(37, 12)
        Me.lbl寝返り.TabIndex = 9
        Me.lbl寝返り.Text = "寝返り"
        '
        'lblその他
        '
        Me.lblその他.AutoSize = True
        Me.lblその他.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblその他.Location = New System.Drawing.Point(17, 457)
        Me.lblその他.Name = "lblその他"
        Me.lblその他.Size = New System.Drawing.Size(36, 12)
        Me.lblその他.TabIndex = 28
        Me.lblその他.Text = "その他"
        '
        'lbl入浴
        '
        Me.lbl入浴.AutoSize = True
        Me.lbl入浴.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl入浴.Location = New System.Drawing.Point(17, 274)
        Me.lbl入浴.Name = "lbl入浴"
        Me.lbl入浴.Size = New System.Drawing.Size(29, 12)
        Me.lbl入浴.TabIndex = 26
        Me.lbl入浴.Text = "入浴"
        '
        'p_入浴
        '
        Me.p_入浴.Controls.Add(Me.RadioButton29)
        Me.p_入浴.Controls.Add(Me.RadioButton30)
        Me.p_入浴.Controls.Add(Me.RadioButton31)
        Me.p_入浴.Controls.Add(Me.RadioButton32)
        Me.p_入浴.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.p_入浴.Location = New System.Drawing.Point(92, 269)
        Me.p_入浴.Name = "p_入浴"
        Me.p_入浴.Size = New System.Drawing.Size(673, 22)
        Me.p_入浴.TabIndex = 27
        '
        'RadioButton29
        '
        Me.RadioButton29.AutoSize = True
        Me.RadioButton29.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton29.Location = New System.Drawing.Point(383, 3)
        Me.RadioButton29.Name = "RadioButton29"
        Me.RadioButton29.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton29.TabIndex = 2
        Me.RadioButton29.TabStop = True
        Me.RadioButton29.Tag = "身体状況ADL_入浴,varchar,50"
        Me.RadioButton29.Text = "一部介助"
        Me.RadioButton29.UseVisualStyleBackColor = True
        '
        'RadioButton30
        '
        Me.RadioButton30.AutoSize = True
        Me.RadioButton30.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton30.Location = New System.Drawing.Point(520, 3)
        Me.RadioButton30.Name = "RadioButton30"
        Me.RadioButton30.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton30.TabIndex = 3
        Me.RadioButton30.TabStop = True
        Me.RadioButton30.Tag = "身体状況ADL_入浴,varchar,50"
        Me.RadioButton30.Text = "全介助"
        Me.RadioButton30.UseVisualStyleBackColor = True
        '
        'RadioButton31
        '
        Me.RadioButton31.AutoSize = True
        Me.RadioButton31.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton31.Location = New System.Drawing.Point(186, 3)
        Me.RadioButton31.Name = "RadioButton31"
        Me.RadioButton31.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton31.TabIndex = 1
        Me.RadioButton31.TabStop = True
        Me.RadioButton31.Tag = "身体状況ADL_入浴,varchar,50"
        Me.RadioButton31.Text = "見守り等"
        Me.RadioButton31.UseVisualStyleBackColor = True
        '
        'RadioButton32
        '
        Me.RadioButton32.AutoSize = True
        Me.RadioButton32.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton32.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton32.Name = "RadioButton32"
        Me.RadioButton32.Size = New System.Drawing.Size(102, 16)
        Me.RadioButton32.TabIndex = 0
        Me.RadioButton32.TabStop = True
        Me.RadioButton32.Tag = "身体状況ADL_入浴,varchar,50"
        Me.RadioButton32.Text = "自立（介助なし）"
        Me.RadioButton32.UseVisualStyleBackColor = True
        '
        'p_座位
        '
        Me.p_座位.Controls.Add(Me.RadioButton16)
        Me.p_座位.Controls.Add(Me.RadioButton17)
        Me.p_座位.Controls.Add(Me.RadioButton18)
        Me.p_座位.Controls.Add(Me.RadioButton19)
        Me.p_座位.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.p_座位.Location = New System.Drawing.Point(92, 194)
        Me.p_座位.Name = "p_座位"
        Me.p_座位.Size = New System.Drawing.Size(673, 22)
        Me.p_座位.TabIndex = 21
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton16.Location = New System.Drawing.Point(383, 3)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(128, 16)
        Me.RadioButton16.TabIndex = 2
        Me.RadioButton16.TabStop = True
        Me.RadioButton16.Tag = "身体状況ADL_座位,varchar,50"
        Me.RadioButton16.Text = "支えてもらえればできる"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton17.Location = New System.Drawing.Point(520, 3)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(62, 16)
        Me.RadioButton17.TabIndex = 3
        Me.RadioButton17.TabStop = True
        Me.RadioButton17.Tag = "身体状況ADL_座位,varchar,50"
        Me.RadioButton17.Text = "できない"
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'RadioButton18
        '
        Me.RadioButton18.AutoSize = True
        Me.RadioButton18.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton18.Location = New System.Drawing.Point(186, 3)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(149, 16)
        Me.RadioButton18.TabIndex = 1
        Me.RadioButton18.TabStop = True
        Me.RadioButton18.Tag = "身体状況ADL_座位,varchar,50"
        Me.RadioButton18.Text = "自分の手で支えればできる"
        Me.RadioButton18.UseVisualStyleBackColor = True
        '
        'RadioButton19
        '
        Me.RadioButton19.AutoSize = True
        Me.RadioButton19.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton19.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(51, 16)
        Me.RadioButton19.TabIndex = 0
        Me.RadioButton19.TabStop = True
        Me.RadioButton19.Tag = "身体状況ADL_座位,varchar,50"
        Me.RadioButton19.Text = "できる"
        Me.RadioButton19.UseVisualStyleBackColor = True
        '
        'p_排泄
        '
        Me.p_排泄.Controls.Add(Me.RadioButton24)
        Me.p_排泄.Controls.Add(Me.RadioButton25)
        Me.p_排泄.Controls.Add(Me.RadioButton26)
        Me.p_排泄.Controls.Add(Me.RadioButton27)
        Me.p_排泄.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.p_排泄.Location = New System.Drawing.Point(92, 244)
        Me.p_排泄.Name = "p_排泄"
        Me.p_排泄.Size = New System.Drawing.Size(673, 22)
        Me.p_排泄.TabIndex = 25
        '
        'RadioButton24
        '
        Me.RadioButton24.AutoSize = True
        Me.RadioButton24.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton24.Location = New System.Drawing.Point(383, 3)
        Me.RadioButton24.Name = "RadioButton24"
        Me.RadioButton24.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton24.TabIndex = 2
        Me.RadioButton24.TabStop = True
        Me.RadioButton24.Tag = "身体状況ADL_排泄,varchar,50"
        Me.RadioButton24.Text = "一部介助"
        Me.RadioButton24.UseVisualStyleBackColor = True
        '
        'RadioButton25
        '
        Me.RadioButton25.AutoSize = True
        Me.RadioButton25.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton25.Location = New System.Drawing.Point(520, 3)
        Me.RadioButton25.Name = "RadioButton25"
        Me.RadioButton25.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton25.TabIndex = 3
        Me.RadioButton25.TabStop = True
        Me.RadioButton25.Tag = "身体状況ADL_排泄,varchar,50"
        Me.RadioButton25.Text = "全介助"
        Me.RadioButton25.UseVisualStyleBackColor = True
        '
        'RadioButton26
        '
        Me.RadioButton26.AutoSize = True
        Me.RadioButton26.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton26.Location = New System.Drawing.Point(186, 3)
        Me.RadioButton26.Name = "RadioButton26"
        Me.RadioButton26.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton26.TabIndex = 1
        Me.RadioButton26.TabStop = True
        Me.RadioButton26.Tag = "身体状況ADL_排泄,varchar,50"
        Me.RadioButton26.Text = "見守り等"
        Me.RadioButton26.UseVisualStyleBackColor = True
        '
        'RadioButton27
        '
        Me.RadioButton27.AutoSize = True
        Me.RadioButton27.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton27.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton27.Name = "RadioButton27"
        Me.RadioButton27.Size = New System.Drawing.Size(102, 16)
        Me.RadioButton27.TabIndex = 0
        Me.RadioButton27.TabStop = True
        Me.RadioButton27.Tag = "身体状況ADL_排泄,varchar,50"
        Me.RadioButton27.Text = "自立（介助なし）"
        Me.RadioButton27.UseVisualStyleBackColor = True
        '
        'p_移動
        '
        Me.p_移動.Controls.Add(Me.RadioButton20)
        Me.p_移動.Controls.Add(Me.RadioButton21)
        Me.p_移動.Controls.Add(Me.RadioButton22)
        Me.p_移動.Controls.Add(Me.RadioButton23)
        Me.p_移動.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.p_移動.Location = New System.Drawing.Point(92, 219)
        Me.p_移動.Name = "p_移動"
        Me.p_移動.Size = New System.Drawing.Size(673, 22)
        Me.p_移動.TabIndex = 24
        '
        'RadioButton20
        '
        Me.RadioButton20.AutoSize = True
        Me.RadioButton20.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton20.Location = New System.Drawing.Point(383, 3)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton20.TabIndex = 2
        Me.RadioButton20.TabStop = True
        Me.RadioButton20.Tag = "身体状況ADL_移動,varchar,50"
        Me.RadioButton20.Text = "一部介助"
        Me.RadioButton20.UseVisualStyleBackColor = True
        '
        'RadioButton21
        '
        Me.RadioButton21.AutoSize = True
        Me.RadioButton21.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton21.Location = New System.Drawing.Point(520, 3)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton21.TabIndex = 3
        Me.RadioButton21.TabStop = True
        Me.RadioButton21.Tag = "身体状況ADL_移動,varchar,50"
        Me.RadioButton21.Text = "全介助"
        Me.RadioButton21.UseVisualStyleBackColor = True
        '
        'RadioButton22
        '
        Me.RadioButton22.AutoSize = True
        Me.RadioButton22.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton22.Location = New System.Drawing.Point(186, 3)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton22.TabIndex = 1
        Me.RadioButton22.TabStop = True
        Me.RadioButton22.Tag = "身体状況ADL_移動,varchar,50"
        Me.RadioButton22.Text = "見守り等"
        Me.RadioButton22.UseVisualStyleBackColor = True
        '
        'RadioButton23
        '
        Me.RadioButton23.AutoSize = True
        Me.RadioButton23.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton23.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.Size = New System.Drawing.Size(102, 16)
        Me.RadioButton23.TabIndex = 0
        Me.RadioButton23.TabStop = True
        Me.RadioButton23.Tag = "身体状況ADL_移動,varchar,50"
        Me.RadioButton23.Text = "自立（介助なし）"
        Me.RadioButton23.UseVisualStyleBackColor = True
        '
        'Tab介護環境
        '
        Me.Tab介護環境.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Tab介護環境.Controls.Add(Me.gb_本人の気持ち)
        Me.Tab介護環境.Controls.Add(Me.gb_特記事項)
        Me.Tab介護環境.Controls.Add(Me.grp他のサービス利用状況)
        Me.Tab介護環境.Controls.Add(Me.gb_利用福祉用具)
        Me.Tab介護環境.Controls.Add(Me.gb_自立度)
        Me.Tab介護環境.Controls.Add(Me.gb_家族主介護者)
        Me.Tab介護環境.Location = New System.Drawing.Point(4, 22)
        Me.Tab介護環境.Name = "Tab介護環境"
        Me.Tab介護環境.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab介護環境.Size = New System.Drawing.Size(946, 438)
        Me.Tab介護環境.TabIndex = 5
        Me.Tab介護環境.Text = "介護環境"
        '
        'gb_本人の気持ち
        '
        Me.gb_本人の気持ち.Controls.Add(Me.p_本人の気持ち)
        Me.gb_本人の気持ち.Controls.Add(Me.txtご本人の気持ち_内容)
        Me.gb_本人の気持ち.Location = New System.Drawing.Point(408, 205)
        Me.gb_本人の気持ち.Name = "gb_本人の気持ち"
        Me.gb_本人の気持ち.Size = New System.Drawing.Size(389, 165)
        Me.gb_本人の気持ち.TabIndex = 5
        Me.gb_本人の気持ち.TabStop = False
        Me.gb_本人の気持ち.Text = "ご本人の気持ち、今困っていること"
        '
        'p_本人の気持ち
        '
        Me.p_本人の気持ち.Controls.Add(Me.RadioButton37)
        Me.p_本人の気持ち.Controls.Add(Me.RadioButton38)
        Me.p_本人の気持ち.Controls.Add(Me.RadioButton39)
        Me.p_本人の気持ち.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.p_本人の気持ち.Location = New System.Drawing.Point(82, 18)
        Me.p_本人の気持ち.Name = "p_本人の気持ち"
        Me.p_本人の気持ち.Size = New System.Drawing.Size(219, 22)
        Me.p_本人の気持ち.TabIndex = 0
        '
        'RadioButton37
        '
        Me.RadioButton37.AutoSize = True
        Me.RadioButton37.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton37.Location = New System.Drawing.Point(161, 3)
        Me.RadioButton37.Name = "RadioButton37"
        Me.RadioButton37.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton37.TabIndex = 2
        Me.RadioButton37.TabStop = True
        Me.RadioButton37.Tag = "ご本人の気持ち_確認状態,varchar,50"
        Me.RadioButton37.Text = "不明"
        Me.RadioButton37.UseVisualStyleBackColor = True
        '
        'RadioButton38
        '
        Me.RadioButton38.AutoSize = True
        Me.RadioButton38.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton38.Location = New System.Drawing.Point(68, 3)
        Me.RadioButton38.Name = "RadioButton38"
        Me.RadioButton38.Size = New System.Drawing.Size(86, 16)
        Me.RadioButton38.TabIndex = 1
        Me.RadioButton38.TabStop = True
        Me.RadioButton38.Tag = "ご本人の気持ち_確認状態,varchar,50"
        Me.RadioButton38.Text = "確認できない"
        Me.RadioButton38.UseVisualStyleBackColor = True
        '
        'RadioButton39
        '
        Me.RadioButton39.AutoSize = True
        Me.RadioButton39.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton39.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton39.Name = "RadioButton39"
        Me.RadioButton39.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton39.TabIndex = 0
        Me.RadioButton39.TabStop = True
        Me.RadioButton39.Tag = "ご本人の気持ち_確認状態,varchar,50"
        Me.RadioButton39.Text = "確認"
        Me.RadioButton39.UseVisualStyleBackColor = True
        '
        'txtご本人の気持ち_内容
        '
        Me.txtご本人の気持ち_内容.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtご本人の気持ち_内容.Location = New System.Drawing.Point(82, 46)
        Me.txtご本人の気持ち_内容.Multiline = True
        Me.txtご本人の気持ち_内容.Name = "txtご本人の気持ち_内容"
        Me.txtご本人の気持ち_内容.Size = New System.Drawing.Size(262, 106)
        Me.txtご本人の気持ち_内容.TabIndex = 1
        Me.txtご本人の気持ち_内容.Tag = "ご本人の気持ち_内容,varchar,384,L8"
        Me.txtご本人の気持ち_内容.Text = "１２３４５６７８９０１２３４５６７８９０１" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９０１" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７" &
    "８９０１２３４５６７８９０１" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９０１" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５" &
    "６７８９０１" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９０１" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３" &
    "４５６７８９０１" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９０１"
        '
        'gb_特記事項
        '
        Me.gb_特記事項.Controls.Add(Me.lbl特記事項_注意)
        Me.gb_特記事項.Controls.Add(Me.txt特記事項)
        Me.gb_特記事項.Location = New System.Drawing.Point(408, 105)
        Me.gb_特記事項.Name = "gb_特記事項"
        Me.gb_特記事項.Size = New System.Drawing.Size(389, 94)
        Me.gb_特記事項.TabIndex = 4
        Me.gb_特記事項.TabStop = False
        Me.gb_特記事項.Text = "特記事項"
        '
        'lbl特記事項_注意
        '
        Me.lbl特記事項_注意.AutoSize = True
        Me.lbl特記事項_注意.Location = New System.Drawing.Point(3, 75)
        Me.lbl特記事項_注意.Name = "lbl特記事項_注意"
        Me.lbl特記事項_注意.Size = New System.Drawing.Size(383, 12)
        Me.lbl特記事項_注意.TabIndex = 1
        Me.lbl特記事項_注意.Text = "※3行以上または43文字以上の場合は帳票出力時に文字が縮小されます"
        '
        'txt特記事項
        '
        Me.txt特記事項.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt特記事項.Location = New System.Drawing.Point(82, 18)
        Me.txt特記事項.Multiline = True
        Me.txt特記事項.Name = "txt特記事項"
        Me.txt特記事項.Size = New System.Drawing.Size(262, 54)
        Me.txt特記事項.TabIndex = 0
        Me.txt特記事項.Tag = "特記事項,varchar,168,L4"
        Me.txt特記事項.Text = "１２３４５６７８９０１２３４５６７８９０１" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９０１" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７" &
    "８９０１２３４５６７８９０１" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９０１"
        '
        'grp他のサービス利用状況
        '
        Me.grp他のサービス利用状況.Controls.Add(Me.cmb他のサービス利用状況8)
        Me.grp他のサービス利用状況.Controls.Add(Me.cmb他のサービス利用状況4)
        Me.grp他のサービス利用状況.Controls.Add(Me.cmb他のサービス利用状況7)
        Me.grp他のサービス利用状況.Controls.Add(Me.cmb他のサービス利用状況3)
        Me.grp他のサービス利用状況.Controls.Add(Me.cmb他のサービス利用状況6)
        Me.grp他のサービス利用状況.Controls.Add(Me.cmb他のサービス利用状況2)
        Me.grp他のサービス利用状況.Controls.Add(Me.cmb他のサービス利用状況5)
        Me.grp他のサービス利用状況.Controls.Add(Me.cmb他のサービス利用状況1)
        Me.grp他のサービス利用状況.Controls.Add(Me.Label35)
        Me.grp他のサービス利用状況.Controls.Add(Me.Label36)
        Me.grp他のサービス利用状況.Controls.Add(Me.Label37)
        Me.grp他のサービス利用状況.Controls.Add(Me.Label40)
        Me.grp他のサービス利用状況.Controls.Add(Me.Label41)
        Me.grp他のサービス利用状況.Controls.Add(Me.Label42)
        Me.grp他のサービス利用状況.Controls.Add(Me.Label43)
        Me.grp他のサービス利用状況.Controls.Add(Me.Label44)
        Me.grp他のサービス利用状況.Location = New System.Drawing.Point(15, 21)
        Me.grp他のサービス利用状況.Name = "grp他のサービス利用状況"
        Me.grp他のサービス利用状況.Size = New System.Drawing.Size(782, 78)
        Me.grp他のサービス利用状況.TabIndex = 0
        Me.grp他のサービス利用状況.TabStop = False
        Me.grp他のサービス利用状況.Text = "他のサービス利用状況"
        '
        'cmb他のサービス利用状況8
        '
        Me.cmb他のサービス利用状況8._MyMax漢字文字数 = 10
        Me.cmb他のサービス利用状況8._Myかな漢字モード = True
        Me.cmb他のサービス利用状況8._Myかな漢字モード_半角カタカナ固定 = False
        Me.cmb他のサービス利用状況8._Myツールチップ = Nothing
        Me.cmb他のサービス利用状況8._Myデータ取得または設定 = "１２３４５６７８９０"
        Me.cmb他のサービス利用状況8._Myヒストリ項目名 = "福祉用具計画_他のサービス"
        Me.cmb他のサービス利用状況8.BackColor = System.Drawing.Color.White
        Me.cmb他のサービス利用状況8.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb他のサービス利用状況8.Location = New System.Drawing.Point(612, 47)
        Me.cmb他のサービス利用状況8.Name = "cmb他のサービス利用状況8"
        Me.cmb他のサービス利用状況8.Size = New System.Drawing.Size(150, 20)
        Me.cmb他のサービス利用状況8.TabIndex = 7
        Me.cmb他のサービス利用状況8.Tag = "他のサービス利用状況8,varchar"
        '
        'cmb他のサービス利用状況4
        '
        Me.cmb他のサービス利用状況4._MyMax漢字文字数 = 10
        Me.cmb他のサービス利用状況4._Myかな漢字モード = True
        Me.cmb他のサービス利用状況4._Myかな漢字モード_半角カタカナ固定 = False
        Me.cmb他のサービス利用状況4._Myツールチップ = Nothing
        Me.cmb他のサービス利用状況4._Myデータ取得または設定 = "１２３４５６７８９０"
        Me.cmb他のサービス利用状況4._Myヒストリ項目名 = "福祉用具計画_他のサービス"
        Me.cmb他のサービス利用状況4.BackColor = System.Drawing.Color.White
        Me.cmb他のサービス利用状況4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb他のサービス利用状況4.Location = New System.Drawing.Point(612, 21)
        Me.cmb他のサービス利用状況4.Name = "cmb他のサービス利用状況4"
        Me.cmb他のサービス利用状況4.Size = New System.Drawing.Size(150, 20)
        Me.cmb他のサービス利用状況4.TabIndex = 3
        Me.cmb他のサービス利用状況4.Tag = "他のサービス利用状況4,varchar"
        '
        'cmb他のサービス利用状況7
        '
        Me.cmb他のサービス利用状況7._MyMax漢字文字数 = 10
        Me.cmb他のサービス利用状況7._Myかな漢字モード = True
        Me.cmb他のサービス利用状況7._Myかな漢字モード_半角カタカナ固定 = False
        Me.cmb他のサービス利用状況7._Myツールチップ = Nothing
        Me.cmb他のサービス利用状況7._Myデータ取得または設定 = "１２３４５６７８９０"
        Me.cmb他のサービス利用状況7._Myヒストリ項目名 = "福祉用具計画_他のサービス"
        Me.cmb他のサービス利用状況7.BackColor = System.Drawing.Color.White
        Me.cmb他のサービス利用状況7.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb他のサービス利用状況7.Location = New System.Drawing.Point(423, 47)
        Me.cmb他のサービス利用状況7.Name = "cmb他のサービス利用状況7"
        Me.cmb他のサービス利用状況7.Size = New System.Drawing.Size(150, 20)
        Me.cmb他のサービス利用状況7.TabIndex = 6
        Me.cmb他のサービス利用状況7.Tag = "他のサービス利用状況7,varchar"
        '
        'cmb他のサービス利用状況3
        '
        Me.cmb他のサービス利用状況3._MyMax漢字文字数 = 10
        Me.cmb他のサービス利用状況3._Myかな漢字モード = True
        Me.cmb他のサービス利用状況3._Myかな漢字モード_半角カタカナ固定 = False
        Me.cmb他のサービス利用状況3._Myツールチップ = Nothing
        Me.cmb他のサービス利用状況3._Myデータ取得または設定 = "１２３４５６７８９０"
        Me.cmb他のサービス利用状況3._Myヒストリ項目名 = "福祉用具計画_他のサービス"
        Me.cmb他のサービス利用状況3.BackColor = System.Drawing.Color.White
        Me.cmb他のサービス利用状況3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb他のサービス利用状況3.Location = New System.Drawing.Point(423, 21)
        Me.cmb他のサービス利用状況3.Name = "cmb他のサービス利用状況3"
        Me.cmb他のサービス利用状況3.Size = New System.Drawing.Size(150, 20)
        Me.cmb他のサービス利用状況3.TabIndex = 2
        Me.cmb他のサービス利用状況3.Tag = "他のサービス利用状況3,varchar"
        '
        'cmb他のサービス利用状況6
        '
        Me.cmb他のサービス利用状況6._MyMax漢字文字数 = 10
        Me.cmb他のサービス利用状況6._Myかな漢字モード = True
        Me.cmb他のサービス利用状況6._Myかな漢字モード_半角カタカナ固定 = False
        Me.cmb他のサービス利用状況6._Myツールチップ = Nothing
        Me.cmb他のサービス利用状況6._Myデータ取得または設定 = "１２３４５６７８９０"
        Me.cmb他のサービス利用状況6._Myヒストリ項目名 = "福祉用具計画_他のサービス"
        Me.cmb他のサービス利用状況6.BackColor = System.Drawing.Color.White
        Me.cmb他のサービス利用状況6.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb他のサービス利用状況6.Location = New System.Drawing.Point(230, 47)
        Me.cmb他のサービス利用状況6.Name = "cmb他のサービス利用状況6"
        Me.cmb他のサービス利用状況6.Size = New System.Drawing.Size(150, 20)
        Me.cmb他のサービス利用状況6.TabIndex = 5
        Me.cmb他のサービス利用状況6.Tag = "他のサービス利用状況6,varchar"
        '
        'cmb他のサービス利用状況2
        '
        Me.cmb他のサービス利用状況2._MyMax漢字文字数 = 10
        Me.cmb他のサービス利用状況2._Myかな漢字モード = True
        Me.cmb他のサービス利用状況2._Myかな漢字モード_半角カタカナ固定 = False
        Me.cmb他のサービス利用状況2._Myツールチップ = Nothing
        Me.cmb他のサービス利用状況2._Myデータ取得または設定 = "１２３４５６７８９０"
        Me.cmb他のサービス利用状況2._Myヒストリ項目名 = "福祉用具計画_他のサービス"
        Me.cmb他のサービス利用状況2.BackColor = System.Drawing.Color.White
        Me.cmb他のサービス利用状況2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb他のサービス利用状況2.Location = New System.Drawing.Point(230, 21)
        Me.cmb他のサービス利用状況2.Name = "cmb他のサービス利用状況2"
        Me.cmb他のサービス利用状況2.Size = New System.Drawing.Size(150, 20)
        Me.cmb他のサービス利用状況2.TabIndex = 1
        Me.cmb他のサービス利用状況2.Tag = "他のサービス利用状況2,varchar"
        '
        'cmb他のサービス利用状況5
        '
        Me.cmb他のサービス利用状況5._MyMax漢字文字数 = 10
        Me.cmb他のサービス利用状況5._Myかな漢字モード = True
        Me.cmb他のサービス利用状況5._Myかな漢字モード_半角カタカナ固定 = False
        Me.cmb他のサービス利用状況5._Myツールチップ = Nothing
        Me.cmb他のサービス利用状況5._Myデータ取得または設定 = "１２３４５６７８９０"
        Me.cmb他のサービス利用状況5._Myヒストリ項目名 = "福祉用具計画_他のサービス"
        Me.cmb他のサービス利用状況5.BackColor = System.Drawing.Color.White
        Me.cmb他のサービス利用状況5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb他のサービス利用状況5.Location = New System.Drawing.Point(39, 47)
        Me.cmb他のサービス利用状況5.Name = "cmb他のサービス利用状況5"
        Me.cmb他のサービス利用状況5.Size = New System.Drawing.Size(150, 20)
        Me.cmb他のサービス利用状況5.TabIndex = 4
        Me.cmb他のサービス利用状況5.Tag = "他のサービス利用状況5,varchar"
        '
        'cmb他のサービス利用状況1
        '
        Me.cmb他のサービス利用状況1._MyMax漢字文字数 = 10
        Me.cmb他のサービス利用状況1._Myかな漢字モード = True
        Me.cmb他のサービス利用状況1._Myかな漢字モード_半角カタカナ固定 = False
        Me.cmb他のサービス利用状況1._Myツールチップ = Nothing
        Me.cmb他のサービス利用状況1._Myデータ取得または設定 = "１２３４５６７８９０"
        Me.cmb他のサービス利用状況1._Myヒストリ項目名 = "福祉用具計画_他のサービス"
        Me.cmb他のサービス利用状況1.BackColor = System.Drawing.Color.White
        Me.cmb他のサービス利用状況1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb他のサービス利用状況1.Location = New System.Drawing.Point(39, 21)
        Me.cmb他のサービス利用状況1.Name = "cmb他のサービス利用状況1"
        Me.cmb他のサービス利用状況1.Size = New System.Drawing.Size(150, 20)
        Me.cmb他のサービス利用状況1.TabIndex = 0
        Me.cmb他のサービス利用状況1.Tag = "他のサービス利用状況1,varchar"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.Location = New System.Drawing.Point(588, 50)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(29, 12)
        Me.Label35.TabIndex = 54
        Me.Label35.Text = "８："
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.Location = New System.Drawing.Point(397, 50)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(29, 12)
        Me.Label36.TabIndex = 52
        Me.Label36.Text = "７："
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.Location = New System.Drawing.Point(202, 50)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(29, 12)
        Me.Label37.TabIndex = 50
        Me.Label37.Text = "６："
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.Location = New System.Drawing.Point(14, 50)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(29, 12)
        Me.Label40.TabIndex = 48
        Me.Label40.Text = "５："
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.Location = New System.Drawing.Point(588, 24)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(29, 12)
        Me.Label41.TabIndex = 46
        Me.Label41.Text = "４："
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label42.Location = New System.Drawing.Point(397, 24)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(29, 12)
        Me.Label42.TabIndex = 44
        Me.Label42.Text = "３："
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.Location = New System.Drawing.Point(202, 24)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(29, 12)
        Me.Label43.TabIndex = 42
        Me.Label43.Text = "２："
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.Location = New System.Drawing.Point(14, 24)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(29, 12)
        Me.Label44.TabIndex = 40
        Me.Label44.Text = "１："
        '
        'gb_利用福祉用具
        '
        Me.gb_利用福祉用具.Controls.Add(Me.txt利用している福祉用具)
        Me.gb_利用福祉用具.Location = New System.Drawing.Point(15, 171)
        Me.gb_利用福祉用具.Name = "gb_利用福祉用具"
        Me.gb_利用福祉用具.Size = New System.Drawing.Size(366, 77)
        Me.gb_利用福祉用具.TabIndex = 2
        Me.gb_利用福祉用具.TabStop = False
        Me.gb_利用福祉用具.Text = "利用している福祉用具"
        '
        'txt利用している福祉用具
        '
        Me.txt利用している福祉用具.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt利用している福祉用具.Location = New System.Drawing.Point(82, 18)
        Me.txt利用している福祉用具.Multiline = True
        Me.txt利用している福祉用具.Name = "txt利用している福祉用具"
        Me.txt利用している福祉用具.Size = New System.Drawing.Size(262, 42)
        Me.txt利用している福祉用具.TabIndex = 0
        Me.txt利用している福祉用具.Tag = "利用している福祉用具,varchar,126,L3"
        Me.txt利用している福祉用具.Text = "１２３４５６７８９０１２３４５６７８９０１" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９０１" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７" &
    "８９０１２３４５６７８９０１"
        '
        'gb_自立度
        '
        Me.gb_自立度.Controls.Add(Me.cmb日常生活自立度_認知症)
        Me.gb_自立度.Controls.Add(Me.cmb日常生活自立度_障害)
        Me.gb_自立度.Controls.Add(Me.Label38)
        Me.gb_自立度.Controls.Add(Me.Label39)
        Me.gb_自立度.Location = New System.Drawing.Point(15, 254)
        Me.gb_自立度.Name = "gb_自立度"
        Me.gb_自立度.Size = New System.Drawing.Size(366, 86)
        Me.gb_自立度.TabIndex = 3
        Me.gb_自立度.TabStop = False
        Me.gb_自立度.Text = "日常生活自立度判定基準"
        '
        'cmb日常生活自立度_認知症
        '
        Me.cmb日常生活自立度_認知症.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb日常生活自立度_認知症.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb日常生活自立度_認知症.FormattingEnabled = True
        Me.cmb日常生活自立度_認知症.Location = New System.Drawing.Point(236, 51)
        Me.cmb日常生活自立度_認知症.Name = "cmb日常生活自立度_認知症"
        Me.cmb日常生活自立度_認知症.Size = New System.Drawing.Size(73, 20)
        Me.cmb日常生活自立度_認知症.TabIndex = 5
        Me.cmb日常生活自立度_認知症.Tag = "日常生活自立度_認知症,varchar,50"
        '
        'cmb日常生活自立度_障害
        '
        Me.cmb日常生活自立度_障害.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb日常生活自立度_障害.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb日常生活自立度_障害.FormattingEnabled = True
        Me.cmb日常生活自立度_障害.Location = New System.Drawing.Point(236, 23)
        Me.cmb日常生活自立度_障害.Name = "cmb日常生活自立度_障害"
        Me.cmb日常生活自立度_障害.Size = New System.Drawing.Size(73, 20)
        Me.cmb日常生活自立度_障害.TabIndex = 4
        Me.cmb日常生活自立度_障害.Tag = "日常生活自立度_障害,varchar,50"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(89, 54)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(137, 12)
        Me.Label38.TabIndex = 3
        Me.Label38.Text = "認知症の日常生活自立度"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(89, 26)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(113, 12)
        Me.Label39.TabIndex = 1
        Me.Label39.Text = "障害日常生活自立度"
        '
        'gb_家族主介護者
        '
        Me.gb_家族主介護者.Controls.Add(Me.txt家族構成_主介護者)
        Me.gb_家族主介護者.Location = New System.Drawing.Point(15, 105)
        Me.gb_家族主介護者.Name = "gb_家族主介護者"
        Me.gb_家族主介護者.Size = New System.Drawing.Size(366, 60)
        Me.gb_家族主介護者.TabIndex = 1
        Me.gb_家族主介護者.TabStop = False
        Me.gb_家族主介護者.Text = "家族構成/主介護者"
        '
        'txt家族構成_主介護者
        '
        Me.txt家族構成_主介護者.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt家族構成_主介護者.Location = New System.Drawing.Point(82, 18)
        Me.txt家族構成_主介護者.Multiline = True
        Me.txt家族構成_主介護者.Name = "txt家族構成_主介護者"
        Me.txt家族構成_主介護者.Size = New System.Drawing.Size(262, 32)
        Me.txt家族構成_主介護者.TabIndex = 0
        Me.txt家族構成_主介護者.Tag = "家族構成_主介護者,varchar,84,L2"
        Me.txt家族構成_主介護者.Text = "１２３４５６７８９０１２３４５６７８９０１" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５" &
    "６７８９０１"
        '
        'Tab意欲意向
        '
        Me.Tab意欲意向.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Tab意欲意向.Controls.Add(Me.gb_利用者の意欲意向)
        Me.Tab意欲意向.Location = New System.Drawing.Point(4, 22)
        Me.Tab意欲意向.Name = "Tab意欲意向"
        Me.Tab意欲意向.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab意欲意向.Size = New System.Drawing.Size(946, 438)
        Me.Tab意欲意向.TabIndex = 9
        Me.Tab意欲意向.Text = "意欲・意向"
        '
        'gb_利用者の意欲意向
        '
        Me.gb_利用者の意欲意向.Controls.Add(Me.p_本人の気持ち_new)
        Me.gb_利用者の意欲意向.Controls.Add(Me.txt_意欲意向_ご本人の気持ち_内容)
        Me.gb_利用者の意欲意向.Location = New System.Drawing.Point(15, 15)
        Me.gb_利用者の意欲意向.Name = "gb_利用者の意欲意向"
        Me.gb_利用者の意欲意向.Size = New System.Drawing.Size(426, 165)
        Me.gb_利用者の意欲意向.TabIndex = 6
        Me.gb_利用者の意欲意向.TabStop = False
        Me.gb_利用者の意欲意向.Text = "利用者の意欲・意向、今困っていること（福祉用具で期待すること）"
        '
        'p_本人の気持ち_new
        '
        Me.p_本人の気持ち_new.Controls.Add(Me.MyRadioButton25)
        Me.p_本人の気持ち_new.Controls.Add(Me.MyRadioButton27)
        Me.p_本人の気持ち_new.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.p_本人の気持ち_new.Location = New System.Drawing.Point(88, 18)
        Me.p_本人の気持ち_new.Name = "p_本人の気持ち_new"
        Me.p_本人の気持ち_new.Size = New System.Drawing.Size(332, 22)
        Me.p_本人の気持ち_new.TabIndex = 0
        '
        'MyRadioButton25
        '
        Me.MyRadioButton25.AutoSize = True
        Me.MyRadioButton25.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton25.Location = New System.Drawing.Point(161, 3)
        Me.MyRadioButton25.Name = "MyRadioButton25"
        Me.MyRadioButton25.Size = New System.Drawing.Size(157, 16)
        Me.MyRadioButton25.TabIndex = 1
        Me.MyRadioButton25.TabStop = True
        Me.MyRadioButton25.Tag = "ご本人の気持ち_確認状態,varchar,50"
        Me.MyRadioButton25.Text = "利用者から確認できなかった"
        Me.MyRadioButton25.UseVisualStyleBackColor = True
        '
        'MyRadioButton27
        '
        Me.MyRadioButton27.AutoSize = True
        Me.MyRadioButton27.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton27.Location = New System.Drawing.Point(3, 3)
        Me.MyRadioButton27.Name = "MyRadioButton27"
        Me.MyRadioButton27.Size = New System.Drawing.Size(129, 16)
        Me.MyRadioButton27.TabIndex = 0
        Me.MyRadioButton27.TabStop = True
        Me.MyRadioButton27.Tag = "ご本人の気持ち_確認状態,varchar,50"
        Me.MyRadioButton27.Text = "利用者から確認できた"
        Me.MyRadioButton27.UseVisualStyleBackColor = True
        '
        'txt_意欲意向_ご本人の気持ち_内容
        '
        Me.txt_意欲意向_ご本人の気持ち_内容.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_意欲意向_ご本人の気持ち_内容.Location = New System.Drawing.Point(91, 46)
        Me.txt_意欲意向_ご本人の気持ち_内容.Multiline = True
        Me.txt_意欲意向_ご本人の気持ち_内容.Name = "txt_意欲意向_ご本人の気持ち_内容"
        Me.txt_意欲意向_ご本人の気持ち_内容.Size = New System.Drawing.Size(298, 106)
        Me.txt_意欲意向_ご本人の気持ち_内容.TabIndex = 1
        Me.txt_意欲意向_ご本人の気持ち_内容.Tag = "ご本人の気持ち_内容,varchar,384,L8"
        Me.txt_意欲意向_ご本人の気持ち_内容.Text = resources.GetString("txt_意欲意向_ご本人の気持ち_内容.Text")
        '
        'Tab居宅サービス計画
        '
        Me.Tab居宅サービス計画.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Tab居宅サービス計画.Controls.Add(Me.gb_生活全般の解決すべき課題)
        Me.Tab居宅サービス計画.Controls.Add(Me.GroupBox6)
        Me.Tab居宅サービス計画.Controls.Add(Me.gp_居住サービス計画_本人家族生活意向)
        Me.Tab居宅サービス計画.Location = New System.Drawing.Point(4, 22)
        Me.Tab居宅サービス計画.Name = "Tab居宅サービス計画"
        Me.Tab居宅サービス計画.Size = New System.Drawing.Size(946, 438)
        Me.Tab居宅サービス計画.TabIndex = 6
        Me.Tab居宅サービス計画.Text = "居宅サービス計画"
        '
        'gb_生活全般の解決すべき課題
        '
        Me.gb_生活全般の解決すべき課題.Controls.Add(Me.txt生活全般の解決すべき課題)
        Me.gb_生活全般の解決すべき課題.Location = New System.Drawing.Point(471, 22)
        Me.gb_生活全般の解決すべき課題.Name = "gb_生活全般の解決すべき課題"
        Me.gb_生活全般の解決すべき課題.Size = New System.Drawing.Size(436, 167)
        Me.gb_生活全般の解決すべき課題.TabIndex = 1
        Me.gb_生活全般の解決すべき課題.TabStop = False
        Me.gb_生活全般の解決すべき課題.Text = "生活全般の解決すべき課題（ニーズ）"
        '
        'txt生活全般の解決すべき課題
        '
        Me.txt生活全般の解決すべき課題.Location = New System.Drawing.Point(31, 27)
        Me.txt生活全般の解決すべき課題.Multiline = True
        Me.txt生活全般の解決すべき課題.Name = "txt生活全般の解決すべき課題"
        Me.txt生活全般の解決すべき課題.Size = New System.Drawing.Size(300, 129)
        Me.txt生活全般の解決すべき課題.TabIndex = 0
        Me.txt生活全般の解決すべき課題.Tag = "生活全般の解決すべき課題,varchar,480,L10"
        Me.txt生活全般の解決すべき課題.Text = resources.GetString("txt生活全般の解決すべき課題.Text")
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txt総合的な援助方針)
        Me.GroupBox6.Location = New System.Drawing.Point(15, 195)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(450, 167)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "総合的な援助方針"
        '
        'txt総合的な援助方針
        '
        Me.txt総合的な援助方針.Location = New System.Drawing.Point(31, 27)
        Me.txt総合的な援助方針.Multiline = True
        Me.txt総合的な援助方針.Name = "txt総合的な援助方針"
        Me.txt総合的な援助方針.Size = New System.Drawing.Size(407, 128)
        Me.txt総合的な援助方針.TabIndex = 0
        Me.txt総合的な援助方針.Tag = "総合的な援助方針,varchar,660,L10"
        Me.txt総合的な援助方針.Text = resources.GetString("txt総合的な援助方針.Text")
        '
        'gp_居住サービス計画_本人家族生活意向
        '
        Me.gp_居住サービス計画_本人家族生活意向.Controls.Add(Me.txt生活に対する意向_ご家族)
        Me.gp_居住サービス計画_本人家族生活意向.Controls.Add(Me.lbl居住サービス計画_家族)
        Me.gp_居住サービス計画_本人家族生活意向.Controls.Add(Me.txt生活に対する意向_ご本人)
        Me.gp_居住サービス計画_本人家族生活意向.Controls.Add(Me.lbl居住サービス計画_本人)
        Me.gp_居住サービス計画_本人家族生活意向.Location = New System.Drawing.Point(15, 22)
        Me.gp_居住サービス計画_本人家族生活意向.Name = "gp_居住サービス計画_本人家族生活意向"
    End Sub

End Class
