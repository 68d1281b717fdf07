Partial Class fサービス計画_提供サービス計画書_福祉用具
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fサービス計画_提供サービス計画書_福祉用具))
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(914, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(63, 40)
        Me.Label20.TabIndex = 38
        Me.Label20.Text = "利用状況の問題"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(325, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Padding = New System.Windows.Forms.Padding(181, 13, 181, 12)
        Me.Label23.Size = New System.Drawing.Size(448, 40)
        Me.Label23.TabIndex = 36
        Me.Label23.Text = "選　定　理　由"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(772, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Padding = New System.Windows.Forms.Padding(30, 13, 0, 12)
        Me.Label21.Size = New System.Drawing.Size(143, 40)
        Me.Label21.TabIndex = 37
        Me.Label21.Text = "利 用 開 始 日"
        '
        'btn下移動
        '
        Me.btn下移動.Location = New System.Drawing.Point(777, 21)
        Me.btn下移動.Name = "btn下移動"
        Me.btn下移動.Size = New System.Drawing.Size(74, 22)
        Me.btn下移動.TabIndex = 5
        Me.btn下移動.Text = "下へ移動"
        Me.btn下移動.UseVisualStyleBackColor = True
        '
        'btn行削除
        '
        Me.btn行削除.Location = New System.Drawing.Point(857, 21)
        Me.btn行削除.Name = "btn行削除"
        Me.btn行削除.Size = New System.Drawing.Size(74, 22)
        Me.btn行削除.TabIndex = 6
        Me.btn行削除.Text = "行削除"
        Me.btn行削除.UseVisualStyleBackColor = True
        '
        'btn上移動
        '
        Me.btn上移動.Location = New System.Drawing.Point(697, 21)
        Me.btn上移動.Name = "btn上移動"
        Me.btn上移動.Size = New System.Drawing.Size(74, 22)
        Me.btn上移動.TabIndex = 4
        Me.btn上移動.Text = "上へ移動"
        Me.btn上移動.UseVisualStyleBackColor = True
        '
        'btn行追加
        '
        Me.btn行追加.Location = New System.Drawing.Point(617, 21)
        Me.btn行追加.Name = "btn行追加"
        Me.btn行追加.Size = New System.Drawing.Size(74, 22)
        Me.btn行追加.TabIndex = 3
        Me.btn行追加.Text = "行追加"
        Me.btn行追加.UseVisualStyleBackColor = True
        '
        'Pnl選定福祉用具一覧
        '
        Me.Pnl選定福祉用具一覧.AutoScroll = True
        Me.Pnl選定福祉用具一覧.Controls.Add(Me.Tbl選定福祉用具一覧)
        Me.Pnl選定福祉用具一覧.Location = New System.Drawing.Point(0, 107)
        Me.Pnl選定福祉用具一覧.Name = "Pnl選定福祉用具一覧"
        Me.Pnl選定福祉用具一覧.Size = New System.Drawing.Size(946, 300)
        Me.Pnl選定福祉用具一覧.TabIndex = 23
        '
        'Tbl選定福祉用具一覧
        '
        Me.Tbl選定福祉用具一覧.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.Tbl選定福祉用具一覧.ColumnCount = 1
        Me.Tbl選定福祉用具一覧.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 1597.0!))
        Me.Tbl選定福祉用具一覧.Location = New System.Drawing.Point(0, -1)
        Me.Tbl選定福祉用具一覧.Margin = New System.Windows.Forms.Padding(0)
        Me.Tbl選定福祉用具一覧.Name = "Tbl選定福祉用具一覧"
        Me.Tbl選定福祉用具一覧.RowCount = 1
        Me.Tbl選定福祉用具一覧.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tbl選定福祉用具一覧.Size = New System.Drawing.Size(1452, 45)
        Me.Tbl選定福祉用具一覧.TabIndex = 0
        '
        'grp納入予定日
        '
        Me.grp納入予定日.Controls.Add(Me.date納入予定日)
        Me.grp納入予定日.Location = New System.Drawing.Point(30, 11)
        Me.grp納入予定日.Name = "grp納入予定日"
        Me.grp納入予定日.Size = New System.Drawing.Size(156, 47)
        Me.grp納入予定日.TabIndex = 0
        Me.grp納入予定日.TabStop = False
        Me.grp納入予定日.Text = "納入予定日"
        '
        'date納入予定日
        '
        Me.date納入予定日._MyIsReadOnly = False
        Me.date納入予定日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date納入予定日._MyIsボタン表示 = True
        Me.date納入予定日._My日付 = New Date(CType(0, Long))
        Me.date納入予定日.BackColor = System.Drawing.Color.White
        Me.date納入予定日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date納入予定日.Location = New System.Drawing.Point(19, 19)
        Me.date納入予定日.Name = "date納入予定日"
        Me.date納入予定日.NotChanging = False
        Me.date納入予定日.Size = New System.Drawing.Size(125, 19)
        Me.date納入予定日.TabIndex = 14
        Me.date納入予定日.Tag = "納入予定日,datetime"
        '
        'Btn最新の予定からの複写
        '
        Me.Btn最新の予定からの複写.Location = New System.Drawing.Point(424, 21)
        Me.Btn最新の予定からの複写.Name = "Btn最新の予定からの複写"
        Me.Btn最新の予定からの複写.Size = New System.Drawing.Size(160, 22)
        Me.Btn最新の予定からの複写.TabIndex = 2
        Me.Btn最新の予定からの複写.Text = "最新の予定から複写"
        Me.Btn最新の予定からの複写.UseVisualStyleBackColor = True
        '
        'Tab福祉用具利用目標
        '
        Me.Tab福祉用具利用目標.AutoScroll = True
        Me.Tab福祉用具利用目標.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Tab福祉用具利用目標.Controls.Add(Me.Label3)
        Me.Tab福祉用具利用目標.Controls.Add(Me.txt福祉用具利用目標)
        Me.Tab福祉用具利用目標.Location = New System.Drawing.Point(4, 22)
        Me.Tab福祉用具利用目標.Name = "Tab福祉用具利用目標"
        Me.Tab福祉用具利用目標.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab福祉用具利用目標.Size = New System.Drawing.Size(946, 438)
        Me.Tab福祉用具利用目標.TabIndex = 0
        Me.Tab福祉用具利用目標.Text = "福祉用具利用目標"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 12)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "福祉用具利用目標"
        '
        'txt福祉用具利用目標
        '
        Me.txt福祉用具利用目標.Location = New System.Drawing.Point(15, 44)
        Me.txt福祉用具利用目標.Multiline = True
        Me.txt福祉用具利用目標.Name = "txt福祉用具利用目標"
        Me.txt福祉用具利用目標.Size = New System.Drawing.Size(394, 128)
        Me.txt福祉用具利用目標.TabIndex = 0
        Me.txt福祉用具利用目標.Tag = "福祉用具利用目標,varchar,640,L10"
        Me.txt福祉用具利用目標.Text = resources.GetString("txt福祉用具利用目標.Text")
        '
        'Tab留意点
        '
        Me.Tab留意点.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Tab留意点.Controls.Add(Me.Label1)
        Me.Tab留意点.Controls.Add(Me.txt留意点)
        Me.Tab留意点.Controls.Add(Me.txt留意事項_New)
        Me.Tab留意点.Location = New System.Drawing.Point(4, 22)
        Me.Tab留意点.Name = "Tab留意点"
        Me.Tab留意点.Size = New System.Drawing.Size(946, 438)
        Me.Tab留意点.TabIndex = 2
        Me.Tab留意点.Text = "留意事項"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "留意事項"
        '
        'txt留意点
        '
        Me.txt留意点.Location = New System.Drawing.Point(15, 44)
        Me.txt留意点.Multiline = True
        Me.txt留意点.Name = "txt留意点"
        Me.txt留意点.Size = New System.Drawing.Size(658, 116)
        Me.txt留意点.TabIndex = 0
        Me.txt留意点.Tag = "留意点,varchar,1296,L9"
        Me.txt留意点.Text = resources.GetString("txt留意点.Text")
        '
        'txt留意事項_New
        '
        Me.txt留意事項_New.Location = New System.Drawing.Point(15, 44)
        Me.txt留意事項_New.Multiline = True
        Me.txt留意事項_New.Name = "txt留意事項_New"
        Me.txt留意事項_New.Size = New System.Drawing.Size(658, 156)
        Me.txt留意事項_New.TabIndex = 1
        Me.txt留意事項_New.Tag = "留意点,varchar,1296,L12"
        Me.txt留意事項_New.Text = resources.GetString("txt留意事項_New.Text")
        '
        'Tabモニタリング
        '
        Me.Tabモニタリング.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Tabモニタリング.Controls.Add(Me.dateモニタリング実施日)
        Me.Tabモニタリング.Controls.Add(Me.date次回実施予定日)
        Me.Tabモニタリング.Controls.Add(Me.date前回実施日)
        Me.Tabモニタリング.Controls.Add(Me.p_見直しの必要性)
        Me.Tabモニタリング.Controls.Add(Me.Label55)
        Me.Tabモニタリング.Controls.Add(Me.Label54)
        Me.Tabモニタリング.Controls.Add(Me.txt介護環境2の変化)
        Me.Tabモニタリング.Controls.Add(Me.p_介護環境2の変化)
        Me.Tabモニタリング.Controls.Add(Me.p_介護環境1の変化)
        Me.Tabモニタリング.Controls.Add(Me.Label50)
        Me.Tabモニタリング.Controls.Add(Me.Label33)
        Me.Tabモニタリング.Controls.Add(Me.txt意欲意向等の変化)
        Me.Tabモニタリング.Controls.Add(Me.p_意欲意向等の変化)
        Me.Tabモニタリング.Controls.Add(Me.Label32)
        Me.Tabモニタリング.Controls.Add(Me.p_身体状況ADLの変化)
        Me.Tabモニタリング.Controls.Add(Me.txt介護環境1の変化)
        Me.Tabモニタリング.Controls.Add(Me.txt身体状況ADLの変化)
        Me.Tabモニタリング.Controls.Add(Me.txt見直しの必要性)
        Me.Tabモニタリング.Controls.Add(Me.p_確認手段)
        Me.Tabモニタリング.Controls.Add(Me.p_お話を伺った人)
        Me.Tabモニタリング.Controls.Add(Me.Label29)
        Me.Tabモニタリング.Controls.Add(Me.Label28)
        Me.Tabモニタリング.Controls.Add(Me.Label27)
        Me.Tabモニタリング.Controls.Add(Me.Label26)
        Me.Tabモニタリング.Controls.Add(Me.Label15)
        Me.Tabモニタリング.Controls.Add(Me.Label12)
        Me.Tabモニタリング.Location = New System.Drawing.Point(4, 22)
        Me.Tabモニタリング.Name = "Tabモニタリング"
        Me.Tabモニタリング.Size = New System.Drawing.Size(946, 438)
        Me.Tabモニタリング.TabIndex = 11
        Me.Tabモニタリング.Text = "モニタリング"
        '
        'dateモニタリング実施日
        '
        Me.dateモニタリング実施日._MyIsReadOnly = False
        Me.dateモニタリング実施日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.dateモニタリング実施日._MyIsボタン表示 = True
        Me.dateモニタリング実施日._My日付 = New Date(CType(0, Long))
        Me.dateモニタリング実施日.BackColor = System.Drawing.Color.White
        Me.dateモニタリング実施日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dateモニタリング実施日.Location = New System.Drawing.Point(136, 17)
        Me.dateモニタリング実施日.Name = "dateモニタリング実施日"
        Me.dateモニタリング実施日.NotChanging = False
        Me.dateモニタリング実施日.Size = New System.Drawing.Size(125, 19)
        Me.dateモニタリング実施日.TabIndex = 1
        Me.dateモニタリング実施日.Tag = "モニタリング実施日,datetime"
        '
        'date次回実施予定日
        '
        Me.date次回実施予定日._MyIsReadOnly = False
        Me.date次回実施予定日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date次回実施予定日._MyIsボタン表示 = True
        Me.date次回実施予定日._My日付 = New Date(CType(0, Long))
        Me.date次回実施予定日.BackColor = System.Drawing.Color.White
        Me.date次回実施予定日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date次回実施予定日.Location = New System.Drawing.Point(136, 402)
        Me.date次回実施予定日.Name = "date次回実施予定日"
        Me.date次回実施予定日.NotChanging = False
        Me.date次回実施予定日.Size = New System.Drawing.Size(125, 19)
        Me.date次回実施予定日.TabIndex = 15
        Me.date次回実施予定日.Tag = "次回実施予定日,datetime"
        '
        'date前回実施日
        '
        Me.date前回実施日._MyIsReadOnly = False
        Me.date前回実施日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date前回実施日._MyIsボタン表示 = True
        Me.date前回実施日._My日付 = New Date(CType(0, Long))
        Me.date前回実施日.BackColor = System.Drawing.Color.White
        Me.date前回実施日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date前回実施日.Location = New System.Drawing.Point(136, 48)
        Me.date前回実施日.Name = "date前回実施日"
        Me.date前回実施日.NotChanging = False
        Me.date前回実施日.Size = New System.Drawing.Size(125, 19)
        Me.date前回実施日.TabIndex = 2
        Me.date前回実施日.Tag = "前回実施日,datetime"
        '
        'p_見直しの必要性
        '
        Me.p_見直しの必要性.Controls.Add(Me.MyRadioButton36)
        Me.p_見直しの必要性.Controls.Add(Me.MyRadioButton37)
        Me.p_見直しの必要性.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.p_見直しの必要性.Location = New System.Drawing.Point(136, 295)
        Me.p_見直しの必要性.Name = "p_見直しの必要性"
        Me.p_見直しの必要性.Size = New System.Drawing.Size(50, 45)
        Me.p_見直しの必要性.TabIndex = 13
        '
        'MyRadioButton36
        '
        Me.MyRadioButton36.AutoSize = True
        Me.MyRadioButton36.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton36.Location = New System.Drawing.Point(3, 25)
        Me.MyRadioButton36.Name = "MyRadioButton36"
        Me.MyRadioButton36.Size = New System.Drawing.Size(41, 16)
        Me.MyRadioButton36.TabIndex = 1
        Me.MyRadioButton36.TabStop = True
        Me.MyRadioButton36.Tag = "見直しの必要性_有無,varchar,50"
        Me.MyRadioButton36.Text = "あり"
        Me.MyRadioButton36.UseVisualStyleBackColor = True
        '
        'MyRadioButton37
        '
        Me.MyRadioButton37.AutoSize = True
        Me.MyRadioButton37.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton37.Location = New System.Drawing.Point(3, 3)
        Me.MyRadioButton37.Name = "MyRadioButton37"
        Me.MyRadioButton37.Size = New System.Drawing.Size(42, 16)
        Me.MyRadioButton37.TabIndex = 0
        Me.MyRadioButton37.TabStop = True
        Me.MyRadioButton37.Tag = "見直しの必要性_有無,varchar,50"
        Me.MyRadioButton37.Text = "なし"
        Me.MyRadioButton37.UseVisualStyleBackColor = True
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(8, 406)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(89, 12)
        Me.Label55.TabIndex = 27
        Me.Label55.Text = "次回実施予定日"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(8, 296)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(125, 24)
        Me.Label54.TabIndex = 26
        Me.Label54.Text = "福祉用具サービス計画" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "の見直しの必要性"
        '
        'txt介護環境2の変化
        '
        Me.txt介護環境2の変化.Location = New System.Drawing.Point(663, 225)
        Me.txt介護環境2の変化.MaxLength = 88
        Me.txt介護環境2の変化.Multiline = True
        Me.txt介護環境2の変化.Name = "txt介護環境2の変化"
        Me.txt介護環境2の変化.Size = New System.Drawing.Size(276, 56)
        Me.txt介護環境2の変化.TabIndex = 12
        Me.txt介護環境2の変化.Tag = "介護環境2の変化_内容,varchar,176,L4"
        Me.txt介護環境2の変化.Text = "１２３４５６７８９０１２３４５６７８９０１２" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５" &
    "６７８９０１２３４５６７８９０１２" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９０１２" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３" &
    "４５６７８９０１２"
        '
        'p_介護環境2の変化
        '
        Me.p_介護環境2の変化.Controls.Add(Me.MyRadioButton34)
        Me.p_介護環境2の変化.Controls.Add(Me.MyRadioButton35)
        Me.p_介護環境2の変化.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.p_介護環境2の変化.Location = New System.Drawing.Point(610, 225)
        Me.p_介護環境2の変化.Name = "p_介護環境2の変化"
        Me.p_介護環境2の変化.Size = New System.Drawing.Size(50, 45)
        Me.p_介護環境2の変化.TabIndex = 11
        '
        'MyRadioButton34
        '
        Me.MyRadioButton34.AutoSize = True
        Me.MyRadioButton34.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton34.Location = New System.Drawing.Point(3, 25)
        Me.MyRadioButton34.Name = "MyRadioButton34"
        Me.MyRadioButton34.Size = New System.Drawing.Size(41, 16)
        Me.MyRadioButton34.TabIndex = 1
        Me.MyRadioButton34.TabStop = True
        Me.MyRadioButton34.Tag = "介護環境2の変化_有無,varchar,50"
        Me.MyRadioButton34.Text = "あり"
        Me.MyRadioButton34.UseVisualStyleBackColor = True
        '
        'MyRadioButton35
        '
        Me.MyRadioButton35.AutoSize = True
        Me.MyRadioButton35.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton35.Location = New System.Drawing.Point(3, 3)
        Me.MyRadioButton35.Name = "MyRadioButton35"
        Me.MyRadioButton35.Size = New System.Drawing.Size(42, 16)
        Me.MyRadioButton35.TabIndex = 0
        Me.MyRadioButton35.TabStop = True
        Me.MyRadioButton35.Tag = "介護環境2の変化_有無,varchar,50"
        Me.MyRadioButton35.Text = "なし"
        Me.MyRadioButton35.UseVisualStyleBackColor = True
        '
        'p_介護環境1の変化
        '
        Me.p_介護環境1の変化.Controls.Add(Me.MyRadioButton32)
        Me.p_介護環境1の変化.Controls.Add(Me.MyRadioButton33)
        Me.p_介護環境1の変化.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.p_介護環境1の変化.Location = New System.Drawing.Point(610, 158)
        Me.p_介護環境1の変化.Name = "p_介護環境1の変化"
        Me.p_介護環境1の変化.Size = New System.Drawing.Size(50, 45)
        Me.p_介護環境1の変化.TabIndex = 7
        '
        'MyRadioButton32
        '
        Me.MyRadioButton32.AutoSize = True
        Me.MyRadioButton32.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton32.Location = New System.Drawing.Point(3, 25)
        Me.MyRadioButton32.Name = "MyRadioButton32"
        Me.MyRadioButton32.Size = New System.Drawing.Size(41, 16)
        Me.MyRadioButton32.TabIndex = 1
        Me.MyRadioButton32.TabStop = True
        Me.MyRadioButton32.Tag = "介護環境1の変化_有無,varchar,50"
        Me.MyRadioButton32.Text = "あり"
        Me.MyRadioButton32.UseVisualStyleBackColor = True
        '
        'MyRadioButton33
        '
        Me.MyRadioButton33.AutoSize = True
        Me.MyRadioButton33.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton33.Location = New System.Drawing.Point(3, 3)
        Me.MyRadioButton33.Name = "MyRadioButton33"
        Me.MyRadioButton33.Size = New System.Drawing.Size(42, 16)
        Me.MyRadioButton33.TabIndex = 0
        Me.MyRadioButton33.TabStop = True
        Me.MyRadioButton33.Tag = "介護環境1の変化_有無,varchar,50"
        Me.MyRadioButton33.Text = "なし"
        Me.MyRadioButton33.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(449, 227)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(161, 24)
        Me.Label50.TabIndex = 22
        Me.Label50.Text = "介護環境②(サービス利用等)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "・住環境の変化"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(448, 160)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(149, 24)
        Me.Label33.TabIndex = 21
        Me.Label33.Text = "介護環境①(家族の状況)の" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "変化"
        '
        'txt意欲意向等の変化
        '
        Me.txt意欲意向等の変化.Location = New System.Drawing.Point(188, 222)
        Me.txt意欲意向等の変化.MaxLength = 80
        Me.txt意欲意向等の変化.Multiline = True
        Me.txt意欲意向等の変化.Name = "txt意欲意向等の変化"
        Me.txt意欲意向等の変化.Size = New System.Drawing.Size(257, 56)
        Me.txt意欲意向等の変化.TabIndex = 10
        Me.txt意欲意向等の変化.Tag = "意欲・意向等の変化_内容,varchar,160,L4"
        Me.txt意欲意向等の変化.Text = "１２３４５６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５" &
    "６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３" &
    "４５６７８９０"
        '
        'p_意欲意向等の変化
        '
        Me.p_意欲意向等の変化.Controls.Add(Me.MyRadioButton30)
        Me.p_意欲意向等の変化.Controls.Add(Me.MyRadioButton31)
        Me.p_意欲意向等の変化.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.p_意欲意向等の変化.Location = New System.Drawing.Point(136, 222)
        Me.p_意欲意向等の変化.Name = "p_意欲意向等の変化"
        Me.p_意欲意向等の変化.Size = New System.Drawing.Size(50, 45)
        Me.p_意欲意向等の変化.TabIndex = 9
        '
        'MyRadioButton30
        '
        Me.MyRadioButton30.AutoSize = True
        Me.MyRadioButton30.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton30.Location = New System.Drawing.Point(3, 25)
        Me.MyRadioButton30.Name = "MyRadioButton30"
        Me.MyRadioButton30.Size = New System.Drawing.Size(41, 16)
        Me.MyRadioButton30.TabIndex = 1
        Me.MyRadioButton30.TabStop = True
        Me.MyRadioButton30.Tag = "意欲・意向等の変化_有無,varchar,50"
        Me.MyRadioButton30.Text = "あり"
        Me.MyRadioButton30.UseVisualStyleBackColor = True
        '
        'MyRadioButton31
        '
        Me.MyRadioButton31.AutoSize = True
        Me.MyRadioButton31.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton31.Location = New System.Drawing.Point(3, 3)
        Me.MyRadioButton31.Name = "MyRadioButton31"
        Me.MyRadioButton31.Size = New System.Drawing.Size(42, 16)
        Me.MyRadioButton31.TabIndex = 0
        Me.MyRadioButton31.TabStop = True
        Me.MyRadioButton31.Tag = "意欲・意向等の変化_有無,varchar,50"
        Me.MyRadioButton31.Text = "なし"
        Me.MyRadioButton31.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(8, 222)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(113, 12)
        Me.Label32.TabIndex = 18
        Me.Label32.Text = "意欲・意向等の変化"
        '
        'p_身体状況ADLの変化
        '
        Me.p_身体状況ADLの変化.Controls.Add(Me.MyRadioButton22)
        Me.p_身体状況ADLの変化.Controls.Add(Me.MyRadioButton29)
        Me.p_身体状況ADLの変化.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.p_身体状況ADLの変化.Location = New System.Drawing.Point(136, 156)
        Me.p_身体状況ADLの変化.Name = "p_身体状況ADLの変化"
        Me.p_身体状況ADLの変化.Size = New System.Drawing.Size(50, 45)
        Me.p_身体状況ADLの変化.TabIndex = 5
        '
        'MyRadioButton22
        '
        Me.MyRadioButton22.AutoSize = True
        Me.MyRadioButton22.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton22.Location = New System.Drawing.Point(3, 25)
        Me.MyRadioButton22.Name = "MyRadioButton22"
        Me.MyRadioButton22.Size = New System.Drawing.Size(41, 16)
        Me.MyRadioButton22.TabIndex = 1
        Me.MyRadioButton22.TabStop = True
        Me.MyRadioButton22.Tag = "身体状況ADLの変化_有無,varchar,50"
        Me.MyRadioButton22.Text = "あり"
        Me.MyRadioButton22.UseVisualStyleBackColor = True
        '
        'MyRadioButton29
        '
        Me.MyRadioButton29.AutoSize = True
        Me.MyRadioButton29.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton29.Location = New System.Drawing.Point(3, 3)
        Me.MyRadioButton29.Name = "MyRadioButton29"
        Me.MyRadioButton29.Size = New System.Drawing.Size(42, 16)
        Me.MyRadioButton29.TabIndex = 0
        Me.MyRadioButton29.TabStop = True
        Me.MyRadioButton29.Tag = "身体状況ADLの変化_有無,varchar,50"
        Me.MyRadioButton29.Text = "なし"
        Me.MyRadioButton29.UseVisualStyleBackColor = True
        '
        'txt介護環境1の変化
        '
        Me.txt介護環境1の変化.Location = New System.Drawing.Point(663, 156)
        Me.txt介護環境1の変化.MaxLength = 88
        Me.txt介護環境1の変化.Multiline = True
        Me.txt介護環境1の変化.Name = "txt介護環境1の変化"
        Me.txt介護環境1の変化.Size = New System.Drawing.Size(276, 56)
        Me.txt介護環境1の変化.TabIndex = 8
        Me.txt介護環境1の変化.Tag = "介護環境1の変化_内容,varchar,176,L4"
        Me.txt介護環境1の変化.Text = "１２３４５６７８９０１２３４５６７８９０１２" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５" &
    "６７８９０１２３４５６７８９０１２" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９０１２" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３" &
    "４５６７８９０１２"
        '
        'txt身体状況ADLの変化
        '
        Me.txt身体状況ADLの変化.Location = New System.Drawing.Point(188, 155)
        Me.txt身体状況ADLの変化.MaxLength = 80
        Me.txt身体状況ADLの変化.Multiline = True
        Me.txt身体状況ADLの変化.Name = "txt身体状況ADLの変化"
        Me.txt身体状況ADLの変化.Size = New System.Drawing.Size(257, 56)
        Me.txt身体状況ADLの変化.TabIndex = 6
        Me.txt身体状況ADLの変化.Tag = "身体状況ADLの変化_内容,varchar,160,L4"
        Me.txt身体状況ADLの変化.Text = "１２３４５６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５" &
    "６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３" &
    "４５６７８９０"
        '
        'txt見直しの必要性
        '
        Me.txt見直しの必要性.Location = New System.Drawing.Point(189, 295)
        Me.txt見直しの必要性.MaxLength = 399
        Me.txt見直しの必要性.Multiline = True
        Me.txt見直しの必要性.Name = "txt見直しの必要性"
        Me.txt見直しの必要性.Size = New System.Drawing.Size(695, 92)
        Me.txt見直しの必要性.TabIndex = 14
        Me.txt見直しの必要性.Tag = "見直しの必要性_内容,varchar,798,L7"
        Me.txt見直しの必要性.Text = resources.GetString("txt見直しの必要性.Text")
        '
        'p_確認手段
        '
        Me.p_確認手段.Controls.Add(Me.MyRadioButton26)
        Me.p_確認手段.Controls.Add(Me.MyRadioButton28)
        Me.p_確認手段.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.p_確認手段.Location = New System.Drawing.Point(136, 115)
        Me.p_確認手段.Name = "p_確認手段"
        Me.p_確認手段.Size = New System.Drawing.Size(141, 22)
        Me.p_確認手段.TabIndex = 4
        '
        'MyRadioButton26
        '
        Me.MyRadioButton26.AutoSize = True
        Me.MyRadioButton26.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton26.Location = New System.Drawing.Point(91, 3)
        Me.MyRadioButton26.Name = "MyRadioButton26"
        Me.MyRadioButton26.Size = New System.Drawing.Size(47, 16)
        Me.MyRadioButton26.TabIndex = 1
        Me.MyRadioButton26.TabStop = True
        Me.MyRadioButton26.Tag = "確認手段,varchar,50"
        Me.MyRadioButton26.Text = "電話"
        Me.MyRadioButton26.UseVisualStyleBackColor = True
        '
        'MyRadioButton28
        '
        Me.MyRadioButton28.AutoSize = True
        Me.MyRadioButton28.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton28.Location = New System.Drawing.Point(3, 3)
        Me.MyRadioButton28.Name = "MyRadioButton28"
        Me.MyRadioButton28.Size = New System.Drawing.Size(47, 16)
        Me.MyRadioButton28.TabIndex = 0
        Me.MyRadioButton28.TabStop = True
        Me.MyRadioButton28.Tag = "確認手段,varchar,50"
        Me.MyRadioButton28.Text = "訪問"
        Me.MyRadioButton28.UseVisualStyleBackColor = True
        '
        'p_お話を伺った人
        '
        Me.p_お話を伺った人.Controls.Add(Me.Label31)
        Me.p_お話を伺った人.Controls.Add(Me.Label30)
        Me.p_お話を伺った人.Controls.Add(Me.Rdo他)
        Me.p_お話を伺った人.Controls.Add(Me.MyRadioButton23)
        Me.p_お話を伺った人.Controls.Add(Me.MyRadioButton24)
        Me.p_お話を伺った人.Controls.Add(Me.txtお話を伺った人他)
        Me.p_お話を伺った人.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.p_お話を伺った人.Location = New System.Drawing.Point(136, 79)
        Me.p_お話を伺った人.Name = "p_お話を伺った人"
        Me.p_お話を伺った人.Size = New System.Drawing.Size(366, 22)
        Me.p_お話を伺った人.TabIndex = 3
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(340, 5)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(11, 12)
        Me.Label31.TabIndex = 12
        Me.Label31.Text = "）"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(216, 5)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(11, 12)
        Me.Label30.TabIndex = 12
        Me.Label30.Text = "（"
        '
        'Rdo他
        '
        Me.Rdo他.AutoSize = True
        Me.Rdo他.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Rdo他.Location = New System.Drawing.Point(175, 3)
        Me.Rdo他.Name = "Rdo他"
        Me.Rdo他.Size = New System.Drawing.Size(35, 16)
        Me.Rdo他.TabIndex = 2
        Me.Rdo他.TabStop = True
        Me.Rdo他.Tag = "お話を伺った人,varchar,50"
        Me.Rdo他.Text = "他"
        Me.Rdo他.UseVisualStyleBackColor = True
        '
        'MyRadioButton23
        '
        Me.MyRadioButton23.AutoSize = True
        Me.MyRadioButton23.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton23.Location = New System.Drawing.Point(91, 3)
        Me.MyRadioButton23.Name = "MyRadioButton23"
        Me.MyRadioButton23.Size = New System.Drawing.Size(47, 16)
        Me.MyRadioButton23.TabIndex = 1
        Me.MyRadioButton23.TabStop = True
        Me.MyRadioButton23.Tag = "お話を伺った人,varchar,50"
        Me.MyRadioButton23.Text = "家族"
        Me.MyRadioButton23.UseVisualStyleBackColor = True
        '
        'MyRadioButton24
        '
        Me.MyRadioButton24.AutoSize = True
        Me.MyRadioButton24.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyRadioButton24.Location = New System.Drawing.Point(3, 3)
        Me.MyRadioButton24.Name = "MyRadioButton24"
        Me.MyRadioButton24.Size = New System.Drawing.Size(59, 16)
        Me.MyRadioButton24.TabIndex = 0
        Me.MyRadioButton24.TabStop = True
        Me.MyRadioButton24.Tag = "お話を伺った人,varchar,50"
        Me.MyRadioButton24.Text = "利用者"
        Me.MyRadioButton24.UseVisualStyleBackColor = True
        '
        'txtお話を伺った人他
        '
        Me.txtお話を伺った人他.Enabled = False
        Me.txtお話を伺った人他.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.txtお話を伺った人他.Location = New System.Drawing.Point(235, 1)
        Me.txtお話を伺った人他.MaxLength = 6
        Me.txtお話を伺った人他.Multiline = True
        Me.txtお話を伺った人他.Name = "txtお話を伺った人他"
        Me.txtお話を伺った人他.Size = New System.Drawing.Size(93, 19)
        Me.txtお話を伺った人他.TabIndex = 3
        Me.txtお話を伺った人他.Tag = "お話を伺った人他"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(417, 213)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(0, 12)
        Me.Label29.TabIndex = 8
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(8, 165)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(119, 12)
        Me.Label28.TabIndex = 7
        Me.Label28.Text = "身体状況・ADLの変化"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(8, 120)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(53, 12)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "確認手段"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(8, 87)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(89, 12)
        Me.Label26.TabIndex = 5
        Me.Label26.Text = "お話を伺った人"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(8, 53)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 12)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "前回実施日"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(8, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(113, 12)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "モニタリング実施日"
        '
        'grp説明日
        '
        Me.grp説明日.Controls.Add(Me.Date説明日)
        Me.grp説明日.Location = New System.Drawing.Point(440, 119)
        Me.grp説明日.Name = "grp説明日"
        Me.grp説明日.Size = New System.Drawing.Size(140, 46)
        Me.grp説明日.TabIndex = 8
        Me.grp説明日.TabStop = False
        Me.grp説明日.Text = "説明日"
        '
        'Date説明日
        '
        Me.Date説明日._MyIsReadOnly = False
        Me.Date説明日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.Date説明日._MyIsボタン表示 = True
        Me.Date説明日._My日付 = New Date(CType(0, Long))
        Me.Date説明日.BackColor = System.Drawing.Color.White
        Me.Date説明日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Date説明日.Location = New System.Drawing.Point(6, 17)
    End Sub

End Class
