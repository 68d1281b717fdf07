Imports FirstCareV5
Partial Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    '注: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart29()
        Me.btn通所介護_施設区分履歴_追加.Size = New System.Drawing.Size(124, 21)
        Me.btn通所介護_施設区分履歴_追加.TabIndex = 381
        Me.btn通所介護_施設区分履歴_追加.TabStop = False
        Me.btn通所介護_施設区分履歴_追加.Text = "適用開始日の追加"
        Me.btn通所介護_施設区分履歴_追加.UseVisualStyleBackColor = True
        '
        'btn通所介護_施設区分
        '
        Me.btn通所介護_施設区分.Location = New System.Drawing.Point(205, 143)
        Me.btn通所介護_施設区分.Name = "btn通所介護_施設区分"
        Me.btn通所介護_施設区分.Size = New System.Drawing.Size(143, 21)
        Me.btn通所介護_施設区分.TabIndex = 380
        Me.btn通所介護_施設区分.TabStop = False
        Me.btn通所介護_施設区分.Text = "年度別の管理に変更する"
        Me.btn通所介護_施設区分.UseVisualStyleBackColor = True
        '
        'My通所介護_施設区分履歴情報GridView1
        '
        Me.My通所介護_施設区分履歴情報GridView1.Location = New System.Drawing.Point(19, 47)
        Me.My通所介護_施設区分履歴情報GridView1.Name = "My通所介護_施設区分履歴情報GridView1"
        Me.My通所介護_施設区分履歴情報GridView1.Size = New System.Drawing.Size(323, 120)
        Me.My通所介護_施設区分履歴情報GridView1.TabIndex = 379
        '
        'GroupBox48
        '
        Me.GroupBox48.Controls.Add(Me.Panel59)
        Me.GroupBox48.Location = New System.Drawing.Point(176, 12)
        Me.GroupBox48.Name = "GroupBox48"
        Me.GroupBox48.Size = New System.Drawing.Size(167, 92)
        Me.GroupBox48.TabIndex = 140
        Me.GroupBox48.TabStop = False
        Me.GroupBox48.Text = "提供時間"
        '
        'Panel59
        '
        Me.Panel59.Controls.Add(Me.Label292)
        Me.Panel59.Controls.Add(Me.MyTime19)
        Me.Panel59.Controls.Add(Me.MyTime20)
        Me.Panel59.Controls.Add(Me.Label293)
        Me.Panel59.Controls.Add(Me.Label294)
        Me.Panel59.Controls.Add(Me.MyTime21)
        Me.Panel59.Controls.Add(Me.MyTime22)
        Me.Panel59.Controls.Add(Me.Label295)
        Me.Panel59.Controls.Add(Me.Label296)
        Me.Panel59.Controls.Add(Me.MyTime23)
        Me.Panel59.Controls.Add(Me.MyTime24)
        Me.Panel59.Controls.Add(Me.Label297)
        Me.Panel59.Location = New System.Drawing.Point(3, 14)
        Me.Panel59.Name = "Panel59"
        Me.Panel59.Size = New System.Drawing.Size(160, 72)
        Me.Panel59.TabIndex = 137
        '
        'Label292
        '
        Me.Label292.AutoSize = True
        Me.Label292.Location = New System.Drawing.Point(8, 6)
        Me.Label292.Name = "Label292"
        Me.Label292.Size = New System.Drawing.Size(35, 12)
        Me.Label292.TabIndex = 123
        Me.Label292.Text = "単位1"
        '
        'MyTime19
        '
        Me.MyTime19.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime19.Location = New System.Drawing.Point(111, 48)
        Me.MyTime19.Name = "MyTime19"
        Me.MyTime19.Size = New System.Drawing.Size(38, 19)
        Me.MyTime19.TabIndex = 134
        Me.MyTime19.Tag = "詳細_通所介護_単位3_終了時間,datetime"
        '
        'MyTime20
        '
        Me.MyTime20.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime20.Location = New System.Drawing.Point(48, 3)
        Me.MyTime20.Name = "MyTime20"
        Me.MyTime20.Size = New System.Drawing.Size(38, 19)
        Me.MyTime20.TabIndex = 124
        Me.MyTime20.Tag = "詳細_通所介護_単位1_開始時間,datetime"
        '
        'Label293
        '
        Me.Label293.AutoSize = True
        Me.Label293.Location = New System.Drawing.Point(90, 52)
        Me.Label293.Name = "Label293"
        Me.Label293.Size = New System.Drawing.Size(17, 12)
        Me.Label293.TabIndex = 133
        Me.Label293.Text = "～"
        '
        'Label294
        '
        Me.Label294.AutoSize = True
        Me.Label294.Location = New System.Drawing.Point(90, 7)
        Me.Label294.Name = "Label294"
        Me.Label294.Size = New System.Drawing.Size(17, 12)
        Me.Label294.TabIndex = 125
        Me.Label294.Text = "～"
        '
        'MyTime21
        '
        Me.MyTime21.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime21.Location = New System.Drawing.Point(48, 48)
        Me.MyTime21.Name = "MyTime21"
        Me.MyTime21.Size = New System.Drawing.Size(38, 19)
        Me.MyTime21.TabIndex = 132
        Me.MyTime21.Tag = "詳細_通所介護_単位3_開始時間,datetime"
        '
        'MyTime22
        '
        Me.MyTime22.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime22.Location = New System.Drawing.Point(111, 3)
        Me.MyTime22.Name = "MyTime22"
        Me.MyTime22.Size = New System.Drawing.Size(38, 19)
        Me.MyTime22.TabIndex = 126
        Me.MyTime22.Tag = "詳細_通所介護_単位1_終了時間,datetime"
        '
        'Label295
        '
        Me.Label295.AutoSize = True
        Me.Label295.Location = New System.Drawing.Point(8, 51)
        Me.Label295.Name = "Label295"
        Me.Label295.Size = New System.Drawing.Size(35, 12)
        Me.Label295.TabIndex = 131
        Me.Label295.Text = "単位3"
        '
        'Label296
        '
        Me.Label296.AutoSize = True
        Me.Label296.Location = New System.Drawing.Point(8, 29)
        Me.Label296.Name = "Label296"
        Me.Label296.Size = New System.Drawing.Size(35, 12)
        Me.Label296.TabIndex = 127
        Me.Label296.Text = "単位2"
        '
        'MyTime23
        '
        Me.MyTime23.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime23.Location = New System.Drawing.Point(111, 26)
        Me.MyTime23.Name = "MyTime23"
        Me.MyTime23.Size = New System.Drawing.Size(38, 19)
        Me.MyTime23.TabIndex = 130
        Me.MyTime23.Tag = "詳細_通所介護_単位2_終了時間,datetime"
        '
        'MyTime24
        '
        Me.MyTime24.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime24.Location = New System.Drawing.Point(48, 26)
        Me.MyTime24.Name = "MyTime24"
        Me.MyTime24.Size = New System.Drawing.Size(38, 19)
        Me.MyTime24.TabIndex = 128
        Me.MyTime24.Tag = "詳細_通所介護_単位2_開始時間,datetime"
        '
        'Label297
        '
        Me.Label297.AutoSize = True
        Me.Label297.Location = New System.Drawing.Point(90, 30)
        Me.Label297.Name = "Label297"
        Me.Label297.Size = New System.Drawing.Size(17, 12)
        Me.Label297.TabIndex = 129
        Me.Label297.Text = "～"
        '
        'Label621
        '
        Me.Label621.AutoSize = True
        Me.Label621.Location = New System.Drawing.Point(13, 443)
        Me.Label621.Name = "Label621"
        Me.Label621.Size = New System.Drawing.Size(101, 12)
        Me.Label621.TabIndex = 80
        Me.Label621.Text = "個別機能訓練体制"
        Me.Label621.Visible = False
        '
        'chk詳細_通所介護_施設区分_5療養通所介護
        '
        Me.chk詳細_通所介護_施設区分_5療養通所介護.AutoSize = True
        Me.chk詳細_通所介護_施設区分_5療養通所介護.Location = New System.Drawing.Point(13, 333)
        Me.chk詳細_通所介護_施設区分_5療養通所介護.Name = "chk詳細_通所介護_施設区分_5療養通所介護"
        Me.chk詳細_通所介護_施設区分_5療養通所介護.Size = New System.Drawing.Size(132, 16)
        Me.chk詳細_通所介護_施設区分_5療養通所介護.TabIndex = 66
        Me.chk詳細_通所介護_施設区分_5療養通所介護.Tag = "詳細_通所介護_施設区分_優先_療養型通所介護,varchar,1"
        Me.chk詳細_通所介護_施設区分_5療養通所介護.Text = "療養通所介護事業所"
        Me.chk詳細_通所介護_施設区分_5療養通所介護.UseVisualStyleBackColor = True
        Me.chk詳細_通所介護_施設区分_5療養通所介護.Visible = False
        '
        'MyTime2
        '
        Me.MyTime2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime2.Location = New System.Drawing.Point(106, 15)
        Me.MyTime2.Name = "MyTime2"
        Me.MyTime2.Size = New System.Drawing.Size(38, 19)
        Me.MyTime2.TabIndex = 12
        Me.MyTime2.Tag = "詳細_通所介護_終了時間,datetime"
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.Location = New System.Drawing.Point(85, 19)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(17, 12)
        Me.Label192.TabIndex = 11
        Me.Label192.Text = "～"
        '
        'MyTime1
        '
        Me.MyTime1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime1.Location = New System.Drawing.Point(43, 15)
        Me.MyTime1.Name = "MyTime1"
        Me.MyTime1.Size = New System.Drawing.Size(38, 19)
        Me.MyTime1.TabIndex = 10
        Me.MyTime1.Tag = "詳細_通所介護_開始時間,datetime"
        '
        'Label191
        '
        Me.Label191.AutoSize = True
        Me.Label191.Location = New System.Drawing.Point(12, 19)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(29, 12)
        Me.Label191.TabIndex = 9
        Me.Label191.Text = "営業"
        '
        'base通所介護_割引
        '
        Me.base通所介護_割引.Controls.Add(Me.Label155)
        Me.base通所介護_割引.Controls.Add(Me.Label156)
        Me.base通所介護_割引.Controls.Add(Me.TextBox19)
        Me.base通所介護_割引.Controls.Add(Me.Label157)
        Me.base通所介護_割引.Controls.Add(Me.ComboBox2)
        Me.base通所介護_割引.Controls.Add(Me.Label158)
        Me.base通所介護_割引.Location = New System.Drawing.Point(12, 355)
        Me.base通所介護_割引.Name = "base通所介護_割引"
        Me.base通所介護_割引.Size = New System.Drawing.Size(253, 73)
        Me.base通所介護_割引.TabIndex = 2
        Me.base通所介護_割引.TabStop = False
        Me.base通所介護_割引.Text = "割引率・適用条件"
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.Location = New System.Drawing.Point(20, 55)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(50, 12)
        Me.Label155.TabIndex = 17
        Me.Label155.Text = "（コメント）"
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Location = New System.Drawing.Point(111, 20)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(11, 12)
        Me.Label156.TabIndex = 16
        Me.Label156.Text = "%"
        '
        'TextBox19
        '
        Me.TextBox19.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox19.Location = New System.Drawing.Point(75, 15)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(33, 19)
        Me.TextBox19.TabIndex = 15
        Me.TextBox19.Tag = "種類15_割引_通所介護,varchar,10"
        Me.TextBox19.Text = "12.34"
        Me.TextBox19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.Location = New System.Drawing.Point(16, 20)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(41, 12)
        Me.Label157.TabIndex = 13
        Me.Label157.Text = "割引率"
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ComboBox2.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox2.TabIndex = 12
        Me.ComboBox2.Tag = "種類15_コメント_通所介護,varchar,100"
        Me.ComboBox2.Text = "1.なし"
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Location = New System.Drawing.Point(16, 40)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(53, 12)
        Me.Label158.TabIndex = 11
        Me.Label158.Text = "適用条件"
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.Panel423)
        Me.GroupBox33.Controls.Add(Me.Label675)
        Me.GroupBox33.Controls.Add(Me.Panel368)
        Me.GroupBox33.Controls.Add(Me.Label624)
        Me.GroupBox33.Controls.Add(Me.Panel367)
        Me.GroupBox33.Controls.Add(Me.Label623)
        Me.GroupBox33.Controls.Add(Me.Panel366)
        Me.GroupBox33.Controls.Add(Me.Label622)
        Me.GroupBox33.Controls.Add(Me.Panel365)
        Me.GroupBox33.Controls.Add(Me.Panel363)
        Me.GroupBox33.Controls.Add(Me.Label619)
        Me.GroupBox33.Controls.Add(Me.Panel364)
        Me.GroupBox33.Controls.Add(Me.Label620)
        Me.GroupBox33.Controls.Add(Me.Panel361)
        Me.GroupBox33.Controls.Add(Me.Panel362)
        Me.GroupBox33.Controls.Add(Me.Label617)
        Me.GroupBox33.Controls.Add(Me.Label618)
        Me.GroupBox33.Controls.Add(Me.Panel359)
        Me.GroupBox33.Controls.Add(Me.Panel360)
        Me.GroupBox33.Controls.Add(Me.Label615)
        Me.GroupBox33.Controls.Add(Me.Label616)
        Me.GroupBox33.Controls.Add(Me.Panel256)
        Me.GroupBox33.Controls.Add(Me.Label405)
        Me.GroupBox33.Controls.Add(Me.Panel255)
        Me.GroupBox33.Controls.Add(Me.Panel203)
        Me.GroupBox33.Controls.Add(Me.Label333)
        Me.GroupBox33.Controls.Add(Me.Label404)
        Me.GroupBox33.Controls.Add(Me.Panel146)
        Me.GroupBox33.Controls.Add(Me.Label242)
        Me.GroupBox33.Controls.Add(Me.Label159)
        Me.GroupBox33.Controls.Add(Me.Panel67)
        Me.GroupBox33.Controls.Add(Me.Label160)
        Me.GroupBox33.Controls.Add(Me.Panel69)
        Me.GroupBox33.Controls.Add(Me.Panel70)
        Me.GroupBox33.Controls.Add(Me.Panel71)
        Me.GroupBox33.Controls.Add(Me.Panel72)
        Me.GroupBox33.Controls.Add(Me.Panel73)
        Me.GroupBox33.Controls.Add(Me.Label162)
        Me.GroupBox33.Controls.Add(Me.Label163)
        Me.GroupBox33.Controls.Add(Me.Label164)
        Me.GroupBox33.Controls.Add(Me.Label165)
        Me.GroupBox33.Controls.Add(Me.Label166)
        Me.GroupBox33.Location = New System.Drawing.Point(375, 20)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(540, 497)
        Me.GroupBox33.TabIndex = 1
        Me.GroupBox33.TabStop = False
        Me.GroupBox33.Text = "その他該当する体制等"
        '
        'Panel423
        '
        Me.Panel423.Controls.Add(Me.RadioButton965)
        Me.Panel423.Controls.Add(Me.RadioButton966)
        Me.Panel423.Controls.Add(Me.RadioButton967)
        Me.Panel423.Location = New System.Drawing.Point(181, 460)
        Me.Panel423.Name = "Panel423"
        Me.Panel423.Size = New System.Drawing.Size(297, 20)
        Me.Panel423.TabIndex = 89
        '
        'RadioButton965
        '
        Me.RadioButton965.AutoSize = True
        Me.RadioButton965.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton965.Name = "RadioButton965"
        Me.RadioButton965.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton965.TabIndex = 10
        Me.RadioButton965.TabStop = True
        Me.RadioButton965.Tag = "詳細_通所介護_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton965.Text = "2.加算Ⅰ"
        Me.RadioButton965.UseVisualStyleBackColor = True
        '
        'RadioButton966
        '
        Me.RadioButton966.AutoSize = True
        Me.RadioButton966.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton966.Name = "RadioButton966"
        Me.RadioButton966.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton966.TabIndex = 11
        Me.RadioButton966.TabStop = True
        Me.RadioButton966.Tag = "詳細_通所介護_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton966.Text = "3.加算Ⅱ"
        Me.RadioButton966.UseVisualStyleBackColor = True
        '
        'RadioButton967
        '
        Me.RadioButton967.AutoSize = True
        Me.RadioButton967.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton967.Name = "RadioButton967"
        Me.RadioButton967.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton967.TabIndex = 5
        Me.RadioButton967.TabStop = True
        Me.RadioButton967.Tag = "詳細_通所介護_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton967.Text = "1.なし"
        Me.RadioButton967.UseVisualStyleBackColor = True
        '
        'Label675
        '
        Me.Label675.AutoSize = True
        Me.Label675.Location = New System.Drawing.Point(14, 460)
        Me.Label675.Name = "Label675"
        Me.Label675.Size = New System.Drawing.Size(161, 24)
        Me.Label675.TabIndex = 88
        Me.Label675.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel368
        '
        Me.Panel368.Controls.Add(Me.RadioButton971)
        Me.Panel368.Controls.Add(Me.RadioButton972)
        Me.Panel368.Location = New System.Drawing.Point(180, 315)
        Me.Panel368.Name = "Panel368"
        Me.Panel368.Size = New System.Drawing.Size(271, 20)
        Me.Panel368.TabIndex = 87
        '
        'RadioButton971
        '
        Me.RadioButton971.AutoSize = True
        Me.RadioButton971.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton971.Name = "RadioButton971"
        Me.RadioButton971.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton971.TabIndex = 1
        Me.RadioButton971.TabStop = True
        Me.RadioButton971.Tag = "詳細_通所介護_ADL維持等加算,varchar,50,2.あり"
        Me.RadioButton971.Text = "2.あり"
        Me.RadioButton971.UseVisualStyleBackColor = True
        '
        'RadioButton972
        '
        Me.RadioButton972.AutoSize = True
        Me.RadioButton972.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton972.Name = "RadioButton972"
        Me.RadioButton972.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton972.TabIndex = 0
        Me.RadioButton972.TabStop = True
        Me.RadioButton972.Tag = "詳細_通所介護_ADL維持等加算,varchar,50,1.なし"
        Me.RadioButton972.Text = "1.なし"
        Me.RadioButton972.UseVisualStyleBackColor = True
        '
        'Label624
        '
        Me.Label624.AutoSize = True
        Me.Label624.Location = New System.Drawing.Point(14, 320)
        Me.Label624.Name = "Label624"
        Me.Label624.Size = New System.Drawing.Size(87, 12)
        Me.Label624.TabIndex = 86
        Me.Label624.Text = "ADL維持等加算"
        '
        'Panel367
        '
        Me.Panel367.Controls.Add(Me.RadioButton969)
        Me.Panel367.Controls.Add(Me.RadioButton970)
        Me.Panel367.Location = New System.Drawing.Point(180, 295)
        Me.Panel367.Name = "Panel367"
        Me.Panel367.Size = New System.Drawing.Size(271, 20)
        Me.Panel367.TabIndex = 85
        '
        'RadioButton969
        '
        Me.RadioButton969.AutoSize = True
        Me.RadioButton969.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton969.Name = "RadioButton969"
        Me.RadioButton969.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton969.TabIndex = 1
        Me.RadioButton969.TabStop = True
        Me.RadioButton969.Tag = "詳細_通所介護_ADL維持等加算申出,varchar,50,2.あり"
        Me.RadioButton969.Text = "2.あり"
        Me.RadioButton969.UseVisualStyleBackColor = True
        '
        'RadioButton970
        '
        Me.RadioButton970.AutoSize = True
        Me.RadioButton970.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton970.Name = "RadioButton970"
        Me.RadioButton970.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton970.TabIndex = 0
        Me.RadioButton970.TabStop = True
        Me.RadioButton970.Tag = "詳細_通所介護_ADL維持等加算申出,varchar,50,1.なし"
        Me.RadioButton970.Text = "1.なし"
        Me.RadioButton970.UseVisualStyleBackColor = True
        '
        'Label623
        '
        Me.Label623.AutoSize = True
        Me.Label623.Location = New System.Drawing.Point(14, 300)
        Me.Label623.Name = "Label623"
        Me.Label623.Size = New System.Drawing.Size(157, 12)
        Me.Label623.TabIndex = 84
        Me.Label623.Text = "ADL維持等加算〔申出〕の有無"
        '
        'Panel366
        '
        Me.Panel366.Controls.Add(Me.radio通所介護_個別機能訓練体制Ⅱ_あり)
        Me.Panel366.Controls.Add(Me.radio通所介護_個別機能訓練体制Ⅱ_なし)
        Me.Panel366.Location = New System.Drawing.Point(180, 275)
        Me.Panel366.Name = "Panel366"
        Me.Panel366.Size = New System.Drawing.Size(271, 20)
        Me.Panel366.TabIndex = 83
        '
        'radio通所介護_個別機能訓練体制Ⅱ_あり
        '
        Me.radio通所介護_個別機能訓練体制Ⅱ_あり.AutoSize = True
        Me.radio通所介護_個別機能訓練体制Ⅱ_あり.Location = New System.Drawing.Point(93, 3)
        Me.radio通所介護_個別機能訓練体制Ⅱ_あり.Name = "radio通所介護_個別機能訓練体制Ⅱ_あり"
        Me.radio通所介護_個別機能訓練体制Ⅱ_あり.Size = New System.Drawing.Size(49, 16)
        Me.radio通所介護_個別機能訓練体制Ⅱ_あり.TabIndex = 1
        Me.radio通所介護_個別機能訓練体制Ⅱ_あり.TabStop = True
        Me.radio通所介護_個別機能訓練体制Ⅱ_あり.Tag = "詳細_通所介護_個別機能訓練体制Ⅱ,varchar,50,2.あり"
        Me.radio通所介護_個別機能訓練体制Ⅱ_あり.Text = "2.あり"
        Me.radio通所介護_個別機能訓練体制Ⅱ_あり.UseVisualStyleBackColor = True
        '
        'radio通所介護_個別機能訓練体制Ⅱ_なし
        '
        Me.radio通所介護_個別機能訓練体制Ⅱ_なし.AutoSize = True
        Me.radio通所介護_個別機能訓練体制Ⅱ_なし.Location = New System.Drawing.Point(3, 3)
        Me.radio通所介護_個別機能訓練体制Ⅱ_なし.Name = "radio通所介護_個別機能訓練体制Ⅱ_なし"
        Me.radio通所介護_個別機能訓練体制Ⅱ_なし.Size = New System.Drawing.Size(50, 16)
        Me.radio通所介護_個別機能訓練体制Ⅱ_なし.TabIndex = 0
        Me.radio通所介護_個別機能訓練体制Ⅱ_なし.TabStop = True
        Me.radio通所介護_個別機能訓練体制Ⅱ_なし.Tag = "詳細_通所介護_個別機能訓練体制Ⅱ,varchar,50,1.なし"
        Me.radio通所介護_個別機能訓練体制Ⅱ_なし.Text = "1.なし"
        Me.radio通所介護_個別機能訓練体制Ⅱ_なし.UseVisualStyleBackColor = True
        '
        'Label622
        '
        Me.Label622.AutoSize = True
        Me.Label622.Location = New System.Drawing.Point(14, 280)
        Me.Label622.Name = "Label622"
        Me.Label622.Size = New System.Drawing.Size(113, 12)
        Me.Label622.TabIndex = 82
        Me.Label622.Text = "個別機能訓練体制Ⅱ"
        '
        'Panel365
        '
        Me.Panel365.Controls.Add(Me.radio通所介護_個別機能訓練体制Ⅰ_あり)
        Me.Panel365.Controls.Add(Me.radio通所介護_個別機能訓練体制Ⅰ_なし)
        Me.Panel365.Location = New System.Drawing.Point(180, 255)
        Me.Panel365.Name = "Panel365"
        Me.Panel365.Size = New System.Drawing.Size(271, 20)
        Me.Panel365.TabIndex = 81
        '
        'radio通所介護_個別機能訓練体制Ⅰ_あり
        '
        Me.radio通所介護_個別機能訓練体制Ⅰ_あり.AutoSize = True
        Me.radio通所介護_個別機能訓練体制Ⅰ_あり.Location = New System.Drawing.Point(93, 3)
        Me.radio通所介護_個別機能訓練体制Ⅰ_あり.Name = "radio通所介護_個別機能訓練体制Ⅰ_あり"
        Me.radio通所介護_個別機能訓練体制Ⅰ_あり.Size = New System.Drawing.Size(49, 16)
        Me.radio通所介護_個別機能訓練体制Ⅰ_あり.TabIndex = 1
        Me.radio通所介護_個別機能訓練体制Ⅰ_あり.TabStop = True
        Me.radio通所介護_個別機能訓練体制Ⅰ_あり.Tag = "詳細_通所介護_個別機能訓練体制Ⅰ,varchar,50,2.あり"
        Me.radio通所介護_個別機能訓練体制Ⅰ_あり.Text = "2.あり"
        Me.radio通所介護_個別機能訓練体制Ⅰ_あり.UseVisualStyleBackColor = True
        '
        'radio通所介護_個別機能訓練体制Ⅰ_なし
        '
        Me.radio通所介護_個別機能訓練体制Ⅰ_なし.AutoSize = True
        Me.radio通所介護_個別機能訓練体制Ⅰ_なし.Location = New System.Drawing.Point(3, 3)
        Me.radio通所介護_個別機能訓練体制Ⅰ_なし.Name = "radio通所介護_個別機能訓練体制Ⅰ_なし"
        Me.radio通所介護_個別機能訓練体制Ⅰ_なし.Size = New System.Drawing.Size(50, 16)
        Me.radio通所介護_個別機能訓練体制Ⅰ_なし.TabIndex = 0
        Me.radio通所介護_個別機能訓練体制Ⅰ_なし.TabStop = True
        Me.radio通所介護_個別機能訓練体制Ⅰ_なし.Tag = "詳細_通所介護_個別機能訓練体制Ⅰ,varchar,50,1.なし"
        Me.radio通所介護_個別機能訓練体制Ⅰ_なし.Text = "1.なし"
        Me.radio通所介護_個別機能訓練体制Ⅰ_なし.UseVisualStyleBackColor = True
        '
        'Panel363
        '
        Me.Panel363.Controls.Add(Me.RadioButton952)
        Me.Panel363.Controls.Add(Me.RadioButton953)
        Me.Panel363.Location = New System.Drawing.Point(180, 235)
        Me.Panel363.Name = "Panel363"
        Me.Panel363.Size = New System.Drawing.Size(271, 20)
        Me.Panel363.TabIndex = 79
        '
        'RadioButton952
        '
        Me.RadioButton952.AutoSize = True
        Me.RadioButton952.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton952.Name = "RadioButton952"
        Me.RadioButton952.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton952.TabIndex = 1
        Me.RadioButton952.TabStop = True
        Me.RadioButton952.Tag = "詳細_通所介護_生活機能向上連携加算,varchar,50,2.あり"
        Me.RadioButton952.Text = "2.あり"
        Me.RadioButton952.UseVisualStyleBackColor = True
        '
        'RadioButton953
        '
        Me.RadioButton953.AutoSize = True
        Me.RadioButton953.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton953.Name = "RadioButton953"
        Me.RadioButton953.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton953.TabIndex = 0
        Me.RadioButton953.TabStop = True
        Me.RadioButton953.Tag = "詳細_通所介護_生活機能向上連携加算,varchar,50,1.なし"
        Me.RadioButton953.Text = "1.なし"
        Me.RadioButton953.UseVisualStyleBackColor = True
        '
        'Label619
        '
        Me.Label619.AutoSize = True
        Me.Label619.Location = New System.Drawing.Point(14, 240)
        Me.Label619.Name = "Label619"
        Me.Label619.Size = New System.Drawing.Size(125, 12)
        Me.Label619.TabIndex = 78
        Me.Label619.Text = "生活機能向上連携加算"
        '
        'Panel364
        '
        Me.Panel364.Controls.Add(Me.RadioButton954)
        Me.Panel364.Controls.Add(Me.RadioButton964)
        Me.Panel364.Location = New System.Drawing.Point(180, 175)
        Me.Panel364.Name = "Panel364"
        Me.Panel364.Size = New System.Drawing.Size(271, 20)
        Me.Panel364.TabIndex = 77
        '
        'RadioButton954
        '
        Me.RadioButton954.AutoSize = True
        Me.RadioButton954.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton954.Name = "RadioButton954"
        Me.RadioButton954.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton954.TabIndex = 1
        Me.RadioButton954.TabStop = True
        Me.RadioButton954.Tag = "詳細_通所介護_生活相談員配置等加算,varchar,50,2.あり"
        Me.RadioButton954.Text = "2.あり"
        Me.RadioButton954.UseVisualStyleBackColor = True
        '
        'RadioButton964
        '
        Me.RadioButton964.AutoSize = True
        Me.RadioButton964.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton964.Name = "RadioButton964"
        Me.RadioButton964.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton964.TabIndex = 0
        Me.RadioButton964.TabStop = True
        Me.RadioButton964.Tag = "詳細_通所介護_生活相談員配置等加算,varchar,50,1.なし"
        Me.RadioButton964.Text = "1.なし"
        Me.RadioButton964.UseVisualStyleBackColor = True
        '
        'Label620
        '
        Me.Label620.AutoSize = True
        Me.Label620.Location = New System.Drawing.Point(14, 180)
        Me.Label620.Name = "Label620"
        Me.Label620.Size = New System.Drawing.Size(125, 12)
        Me.Label620.TabIndex = 76
        Me.Label620.Text = "生活相談員配置等加算"
        '
        'Panel361
        '
        Me.Panel361.Controls.Add(Me.RadioButton948)
        Me.Panel361.Controls.Add(Me.RadioButton949)
        Me.Panel361.Location = New System.Drawing.Point(180, 150)
        Me.Panel361.Name = "Panel361"
        Me.Panel361.Size = New System.Drawing.Size(271, 20)
        Me.Panel361.TabIndex = 5
        '
        'RadioButton948
        '
        Me.RadioButton948.AutoSize = True
        Me.RadioButton948.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton948.Name = "RadioButton948"
        Me.RadioButton948.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton948.TabIndex = 1
        Me.RadioButton948.TabStop = True
        Me.RadioButton948.Tag = "詳細_通所介護_共生型サービス_デイ,varchar,10,2.あり"
        Me.RadioButton948.Text = "2.あり"
        Me.RadioButton948.UseVisualStyleBackColor = True
        '
        'RadioButton949
        '
        Me.RadioButton949.AutoSize = True
        Me.RadioButton949.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton949.Name = "RadioButton949"
        Me.RadioButton949.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton949.TabIndex = 0
        Me.RadioButton949.TabStop = True
        Me.RadioButton949.Tag = "詳細_通所介護_共生型サービス_デイ,varchar,10,1.なし"
        Me.RadioButton949.Text = "1.なし"
        Me.RadioButton949.UseVisualStyleBackColor = True
        '
        'Panel362
        '
        Me.Panel362.Controls.Add(Me.RadioButton950)
        Me.Panel362.Controls.Add(Me.RadioButton951)
        Me.Panel362.Location = New System.Drawing.Point(180, 120)
        Me.Panel362.Name = "Panel362"
        Me.Panel362.Size = New System.Drawing.Size(271, 20)
        Me.Panel362.TabIndex = 4
        '
        'RadioButton950
        '
        Me.RadioButton950.AutoSize = True
        Me.RadioButton950.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton950.Name = "RadioButton950"
        Me.RadioButton950.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton950.TabIndex = 1
        Me.RadioButton950.TabStop = True
        Me.RadioButton950.Tag = "詳細_通所介護_共生型サービス_児童,varchar,10,2.あり"
        Me.RadioButton950.Text = "2.あり"
        Me.RadioButton950.UseVisualStyleBackColor = True
        '
        'RadioButton951
        '
        Me.RadioButton951.AutoSize = True
        Me.RadioButton951.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton951.Name = "RadioButton951"
        Me.RadioButton951.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton951.TabIndex = 0
        Me.RadioButton951.TabStop = True
        Me.RadioButton951.Tag = "詳細_通所介護_共生型サービス_児童,varchar,10,1.なし"
        Me.RadioButton951.Text = "1.なし"
        Me.RadioButton951.UseVisualStyleBackColor = True
        '
        'Label617
        '
        Me.Label617.AutoSize = True
        Me.Label617.Location = New System.Drawing.Point(14, 150)
        Me.Label617.Name = "Label617"
        Me.Label617.Size = New System.Drawing.Size(161, 24)
        Me.Label617.TabIndex = 73
        Me.Label617.Text = "共生型サービスの提供" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　(放課後等デイサービス事業所)"
        '
        'Label618
        '
        Me.Label618.AutoSize = True
        Me.Label618.Location = New System.Drawing.Point(14, 120)
        Me.Label618.Name = "Label618"
        Me.Label618.Size = New System.Drawing.Size(161, 24)
        Me.Label618.TabIndex = 72
        Me.Label618.Text = "共生型サービスの提供" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　　　　(児童発達支援事業所)"
        '
        'Panel359
        '
        Me.Panel359.Controls.Add(Me.RadioButton944)
        Me.Panel359.Controls.Add(Me.RadioButton945)
        Me.Panel359.Location = New System.Drawing.Point(180, 90)
        Me.Panel359.Name = "Panel359"
        Me.Panel359.Size = New System.Drawing.Size(271, 20)
        Me.Panel359.TabIndex = 3
        '
        'RadioButton944
        '
        Me.RadioButton944.AutoSize = True
        Me.RadioButton944.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton944.Name = "RadioButton944"
        Me.RadioButton944.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton944.TabIndex = 1
        Me.RadioButton944.TabStop = True
        Me.RadioButton944.Tag = "詳細_通所介護_共生型サービス_自立,varchar,10,2.あり"
        Me.RadioButton944.Text = "2.あり"
        Me.RadioButton944.UseVisualStyleBackColor = True
        '
        'RadioButton945
        '
        Me.RadioButton945.AutoSize = True
        Me.RadioButton945.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton945.Name = "RadioButton945"
        Me.RadioButton945.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton945.TabIndex = 0
        Me.RadioButton945.TabStop = True
        Me.RadioButton945.Tag = "詳細_通所介護_共生型サービス_自立,varchar,10,1.なし"
        Me.RadioButton945.Text = "1.なし"
        Me.RadioButton945.UseVisualStyleBackColor = True
        '
        'Panel360
        '
        Me.Panel360.Controls.Add(Me.RadioButton946)
        Me.Panel360.Controls.Add(Me.RadioButton947)
        Me.Panel360.Location = New System.Drawing.Point(180, 60)
        Me.Panel360.Name = "Panel360"
        Me.Panel360.Size = New System.Drawing.Size(271, 20)
        Me.Panel360.TabIndex = 2
        '
        'RadioButton946
        '
        Me.RadioButton946.AutoSize = True
        Me.RadioButton946.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton946.Name = "RadioButton946"
        Me.RadioButton946.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton946.TabIndex = 1
        Me.RadioButton946.TabStop = True
        Me.RadioButton946.Tag = "詳細_通所介護_共生型サービス_生活,varchar,10,2.あり"
        Me.RadioButton946.Text = "2.あり"
        Me.RadioButton946.UseVisualStyleBackColor = True
        '
        'RadioButton947
        '
        Me.RadioButton947.AutoSize = True
        Me.RadioButton947.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton947.Name = "RadioButton947"
        Me.RadioButton947.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton947.TabIndex = 0
        Me.RadioButton947.TabStop = True
        Me.RadioButton947.Tag = "詳細_通所介護_共生型サービス_生活,varchar,10,1.なし"
        Me.RadioButton947.Text = "1.なし"
        Me.RadioButton947.UseVisualStyleBackColor = True
        '
        'Label615
        '
        Me.Label615.AutoSize = True
        Me.Label615.Location = New System.Drawing.Point(14, 90)
        Me.Label615.Name = "Label615"
        Me.Label615.Size = New System.Drawing.Size(137, 24)
        Me.Label615.TabIndex = 69
        Me.Label615.Text = "共生型サービスの提供" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　　　　(自立訓練事業所)"
        '
        'Label616
        '
        Me.Label616.AutoSize = True
        Me.Label616.Location = New System.Drawing.Point(14, 60)
        Me.Label616.Name = "Label616"
        Me.Label616.Size = New System.Drawing.Size(137, 24)
        Me.Label616.TabIndex = 68
        Me.Label616.Text = "共生型サービスの提供" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　　　　(生活介護事業所)"
        '
        'Panel256
        '
        Me.Panel256.Controls.Add(Me.RadioButton657)
        Me.Panel256.Controls.Add(Me.RadioButton658)
        Me.Panel256.Location = New System.Drawing.Point(180, 215)
        Me.Panel256.Name = "Panel256"
        Me.Panel256.Size = New System.Drawing.Size(271, 20)
        Me.Panel256.TabIndex = 61
        '
        'RadioButton657
        '
        Me.RadioButton657.AutoSize = True
        Me.RadioButton657.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton657.Name = "RadioButton657"
        Me.RadioButton657.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton657.TabIndex = 1
        Me.RadioButton657.TabStop = True
        Me.RadioButton657.Tag = "詳細_通所介護_中重度者ケア体制加算,varchar,50,2.あり"
        Me.RadioButton657.Text = "2.あり"
        Me.RadioButton657.UseVisualStyleBackColor = True
        '
        'RadioButton658
        '
        Me.RadioButton658.AutoSize = True
        Me.RadioButton658.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton658.Name = "RadioButton658"
        Me.RadioButton658.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton658.TabIndex = 0
        Me.RadioButton658.TabStop = True
        Me.RadioButton658.Tag = "詳細_通所介護_中重度者ケア体制加算,varchar,50,1.なし"
        Me.RadioButton658.Text = "1.なし"
        Me.RadioButton658.UseVisualStyleBackColor = True
        '
        'Label405
        '
        Me.Label405.AutoSize = True
        Me.Label405.Location = New System.Drawing.Point(14, 220)
        Me.Label405.Name = "Label405"
        Me.Label405.Size = New System.Drawing.Size(119, 12)
        Me.Label405.TabIndex = 60
        Me.Label405.Text = "中重度者ケア体制加算"
        '
        'Panel255
        '
        Me.Panel255.Controls.Add(Me.RadioButton655)
        Me.Panel255.Controls.Add(Me.RadioButton656)
        Me.Panel255.Location = New System.Drawing.Point(180, 335)
        Me.Panel255.Name = "Panel255"
        Me.Panel255.Size = New System.Drawing.Size(271, 20)
        Me.Panel255.TabIndex = 59
        '
        'RadioButton655
        '
        Me.RadioButton655.AutoSize = True
        Me.RadioButton655.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton655.Name = "RadioButton655"
        Me.RadioButton655.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton655.TabIndex = 1
        Me.RadioButton655.TabStop = True
        Me.RadioButton655.Tag = "詳細_通所介護_認知症加算,varchar,50,2.あり"
        Me.RadioButton655.Text = "2.あり"
        Me.RadioButton655.UseVisualStyleBackColor = True
        '
        'RadioButton656
        '
        Me.RadioButton656.AutoSize = True
        Me.RadioButton656.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton656.Name = "RadioButton656"
        Me.RadioButton656.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton656.TabIndex = 0
        Me.RadioButton656.TabStop = True
        Me.RadioButton656.Tag = "詳細_通所介護_認知症加算,varchar,50,1.なし"
        Me.RadioButton656.Text = "1.なし"
        Me.RadioButton656.UseVisualStyleBackColor = True
        '
        'Panel203
        '
        Me.Panel203.Controls.Add(Me.RadioButton468)
        Me.Panel203.Controls.Add(Me.RadioButton469)
        Me.Panel203.Controls.Add(Me.RadioButton470)
        Me.Panel203.Controls.Add(Me.RadioButton666)
        Me.Panel203.Controls.Add(Me.RadioButton810)
        Me.Panel203.Controls.Add(Me.RadioButton471)
        Me.Panel203.Location = New System.Drawing.Point(142, 435)
        Me.Panel203.Name = "Panel203"
        Me.Panel203.Size = New System.Drawing.Size(388, 20)
        Me.Panel203.TabIndex = 57
        '
        'RadioButton468
        '
        Me.RadioButton468.AutoSize = True
        Me.RadioButton468.Location = New System.Drawing.Point(313, 3)
        Me.RadioButton468.Name = "RadioButton468"
        Me.RadioButton468.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton468.TabIndex = 8
        Me.RadioButton468.TabStop = True
        Me.RadioButton468.Tag = "詳細_通所介護_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton468.Text = "4.加算Ⅴ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton468.UseVisualStyleBackColor = True
        '
        'RadioButton469
        '
        Me.RadioButton469.AutoSize = True
        Me.RadioButton469.Location = New System.Drawing.Point(248, 3)
        Me.RadioButton469.Name = "RadioButton469"
        Me.RadioButton469.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton469.TabIndex = 7
        Me.RadioButton469.TabStop = True
        Me.RadioButton469.Tag = "詳細_通所介護_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton469.Text = "3.加算Ⅳ"
        Me.RadioButton469.UseVisualStyleBackColor = True
        '
        'RadioButton470
        '
        Me.RadioButton470.AutoSize = True
        Me.RadioButton470.Location = New System.Drawing.Point(184, 3)
        Me.RadioButton470.Name = "RadioButton470"
        Me.RadioButton470.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton470.TabIndex = 6
        Me.RadioButton470.TabStop = True
        Me.RadioButton470.Tag = "詳細_通所介護_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton470.Text = "2.加算Ⅲ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton470.UseVisualStyleBackColor = True
        '
        'RadioButton666
        '
        Me.RadioButton666.AutoSize = True
        Me.RadioButton666.Location = New System.Drawing.Point(118, 3)
        Me.RadioButton666.Name = "RadioButton666"
        Me.RadioButton666.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton666.TabIndex = 9
        Me.RadioButton666.TabStop = True
        Me.RadioButton666.Tag = "詳細_通所介護_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton666.Text = "5.加算Ⅱ"
        Me.RadioButton666.UseVisualStyleBackColor = True
        '
        'RadioButton810
        '
        Me.RadioButton810.AutoSize = True
        Me.RadioButton810.Location = New System.Drawing.Point(53, 3)
        Me.RadioButton810.Name = "RadioButton810"
        Me.RadioButton810.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton810.TabIndex = 10
        Me.RadioButton810.TabStop = True
        Me.RadioButton810.Tag = "詳細_通所介護_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton810.Text = "6.加算Ⅰ"
        Me.RadioButton810.UseVisualStyleBackColor = True
        '
        'RadioButton471
        '
        Me.RadioButton471.AutoSize = True
        Me.RadioButton471.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton471.Name = "RadioButton471"
        Me.RadioButton471.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton471.TabIndex = 5
        Me.RadioButton471.TabStop = True
        Me.RadioButton471.Tag = "詳細_通所介護_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton471.Text = "1.なし"
        Me.RadioButton471.UseVisualStyleBackColor = True
        '
        'Label333
        '
        Me.Label333.AutoSize = True
        Me.Label333.Location = New System.Drawing.Point(14, 440)
        Me.Label333.Name = "Label333"
        Me.Label333.Size = New System.Drawing.Size(125, 12)
        Me.Label333.TabIndex = 56
        Me.Label333.Text = "介護職員処遇改善加算"
        '
        'Label404
        '
        Me.Label404.AutoSize = True
        Me.Label404.Location = New System.Drawing.Point(14, 340)
        Me.Label404.Name = "Label404"
        Me.Label404.Size = New System.Drawing.Size(65, 12)
        Me.Label404.TabIndex = 58
        Me.Label404.Text = "認知症加算"
        '
        'Panel146
        '
        Me.Panel146.Controls.Add(Me.RadioButton346)
        Me.Panel146.Controls.Add(Me.RadioButton156)
        Me.Panel146.Controls.Add(Me.RadioButton665)
        Me.Panel146.Controls.Add(Me.RadioButton160)
        Me.Panel146.Location = New System.Drawing.Point(180, 415)
        Me.Panel146.Name = "Panel146"
        Me.Panel146.Size = New System.Drawing.Size(350, 20)
        Me.Panel146.TabIndex = 55
        '
        'RadioButton346
        '
        Me.RadioButton346.AutoSize = True
        Me.RadioButton346.Location = New System.Drawing.Point(210, 3)
        Me.RadioButton346.Name = "RadioButton346"
        Me.RadioButton346.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton346.TabIndex = 2
        Me.RadioButton346.TabStop = True
        Me.RadioButton346.Tag = "詳細_通所介護_サービス提供体制強化加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton346.Text = "3.加算Ⅱ"
        Me.RadioButton346.UseVisualStyleBackColor = True
        '
        'RadioButton156
        '
        Me.RadioButton156.AutoSize = True
        Me.RadioButton156.Location = New System.Drawing.Point(130, 3)
        Me.RadioButton156.Name = "RadioButton156"
        Me.RadioButton156.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton156.TabIndex = 1
        Me.RadioButton156.TabStop = True
        Me.RadioButton156.Tag = "詳細_通所介護_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton156.Text = "2.加算Ⅰロ"
        Me.RadioButton156.UseVisualStyleBackColor = True
        '
        'RadioButton665
        '
        Me.RadioButton665.AutoSize = True
        Me.RadioButton665.Location = New System.Drawing.Point(52, 3)
        Me.RadioButton665.Name = "RadioButton665"
        Me.RadioButton665.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton665.TabIndex = 4
        Me.RadioButton665.TabStop = True
        Me.RadioButton665.Tag = "詳細_通所介護_サービス提供体制強化加算,varchar,10,5.加算Ⅰイ"
        Me.RadioButton665.Text = "5.加算Ⅰイ"
        Me.RadioButton665.UseVisualStyleBackColor = True
        '
        'RadioButton160
        '
        Me.RadioButton160.AutoSize = True
        Me.RadioButton160.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton160.Name = "RadioButton160"
        Me.RadioButton160.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton160.TabIndex = 0
        Me.RadioButton160.TabStop = True
        Me.RadioButton160.Tag = "詳細_通所介護_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton160.Text = "1.なし"
        Me.RadioButton160.UseVisualStyleBackColor = True
        '
        'Label242
        '
        Me.Label242.AutoSize = True
        Me.Label242.Location = New System.Drawing.Point(14, 420)
        Me.Label242.Name = "Label242"
        Me.Label242.Size = New System.Drawing.Size(138, 12)
        Me.Label242.TabIndex = 54
        Me.Label242.Text = "サービス提供体制強化加算"
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Location = New System.Drawing.Point(14, 260)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(113, 12)
        Me.Label159.TabIndex = 53
        Me.Label159.Text = "個別機能訓練体制Ⅰ"
        '
        'Panel67
        '
        Me.Panel67.Controls.Add(Me.RadioButton233)
        Me.Panel67.Controls.Add(Me.RadioButton234)
        Me.Panel67.Controls.Add(Me.RadioButton235)
        Me.Panel67.Location = New System.Drawing.Point(180, 15)
        Me.Panel67.Name = "Panel67"
        Me.Panel67.Size = New System.Drawing.Size(271, 20)
        Me.Panel67.TabIndex = 0
        '
        'RadioButton233
        '
        Me.RadioButton233.AutoSize = True
        Me.RadioButton233.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton233.Name = "RadioButton233"
        Me.RadioButton233.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton233.TabIndex = 2
        Me.RadioButton233.TabStop = True
        Me.RadioButton233.Tag = "詳細_H15_通所介護_職員欠員,varchar,50,3.介護職員"
        Me.RadioButton233.Text = "3.介護職員"
        Me.RadioButton233.UseVisualStyleBackColor = True
        '
        'RadioButton234
        '
        Me.RadioButton234.AutoSize = True
        Me.RadioButton234.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton234.Name = "RadioButton234"
        Me.RadioButton234.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton234.TabIndex = 1
        Me.RadioButton234.TabStop = True
        Me.RadioButton234.Tag = "詳細_H15_通所介護_職員欠員,varchar,50,2.看護職員"
        Me.RadioButton234.Text = "2.看護職員"
        Me.RadioButton234.UseVisualStyleBackColor = True
        '
        'RadioButton235
        '
        Me.RadioButton235.AutoSize = True
        Me.RadioButton235.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton235.Name = "RadioButton235"
        Me.RadioButton235.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton235.TabIndex = 0
        Me.RadioButton235.TabStop = True
        Me.RadioButton235.Tag = "詳細_H15_通所介護_職員欠員,varchar,50,1.なし"
        Me.RadioButton235.Text = "1.なし"
        Me.RadioButton235.UseVisualStyleBackColor = True
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Location = New System.Drawing.Point(14, 20)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(148, 12)
        Me.Label160.TabIndex = 17
        Me.Label160.Text = "職員の欠員による減算の状況"
        '
        'Panel69
        '
        Me.Panel69.Controls.Add(Me.RadioButton238)
        Me.Panel69.Controls.Add(Me.RadioButton239)
        Me.Panel69.Location = New System.Drawing.Point(180, 395)
        Me.Panel69.Name = "Panel69"
        Me.Panel69.Size = New System.Drawing.Size(271, 20)
        Me.Panel69.TabIndex = 7
        '
        'RadioButton238
        '
        Me.RadioButton238.AutoSize = True
        Me.RadioButton238.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton238.Name = "RadioButton238"
        Me.RadioButton238.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton238.TabIndex = 1
        Me.RadioButton238.TabStop = True
        Me.RadioButton238.Tag = "詳細_通所介護_口腔機能,varchar,50,2.あり"
        Me.RadioButton238.Text = "2.あり"
        Me.RadioButton238.UseVisualStyleBackColor = True
        '
        'RadioButton239
        '
        Me.RadioButton239.AutoSize = True
        Me.RadioButton239.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton239.Name = "RadioButton239"
        Me.RadioButton239.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton239.TabIndex = 0
        Me.RadioButton239.TabStop = True
        Me.RadioButton239.Tag = "詳細_通所介護_口腔機能,varchar,50,1.なし"
        Me.RadioButton239.Text = "1.なし"
        Me.RadioButton239.UseVisualStyleBackColor = True
        '
        'Panel70
        '
        Me.Panel70.Controls.Add(Me.RadioButton240)
        Me.Panel70.Controls.Add(Me.RadioButton245)
        Me.Panel70.Location = New System.Drawing.Point(180, 375)
        Me.Panel70.Name = "Panel70"
        Me.Panel70.Size = New System.Drawing.Size(271, 20)
        Me.Panel70.TabIndex = 6
        '
        'RadioButton240
        '
        Me.RadioButton240.AutoSize = True
        Me.RadioButton240.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton240.Name = "RadioButton240"
        Me.RadioButton240.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton240.TabIndex = 1
        Me.RadioButton240.TabStop = True
    End Sub

End Class
