Partial Public Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart12()
        Me.radio短期医療_人員区分_4.TabStop = True
        Me.radio短期医療_人員区分_4.Tag = ""
        Me.radio短期医療_人員区分_4.Text = "5.Ⅳ型"
        Me.radio短期医療_人員区分_4.UseVisualStyleBackColor = True
        '
        'radio短期医療_人員区分_3
        '
        Me.radio短期医療_人員区分_3.AutoSize = True
        Me.radio短期医療_人員区分_3.Location = New System.Drawing.Point(8, 58)
        Me.radio短期医療_人員区分_3.Name = "radio短期医療_人員区分_3"
        Me.radio短期医療_人員区分_3.Size = New System.Drawing.Size(55, 16)
        Me.radio短期医療_人員区分_3.TabIndex = 3
        Me.radio短期医療_人員区分_3.TabStop = True
        Me.radio短期医療_人員区分_3.Tag = ""
        Me.radio短期医療_人員区分_3.Text = "4.Ⅲ型"
        Me.radio短期医療_人員区分_3.UseVisualStyleBackColor = True
        '
        'radio短期医療_人員区分_2
        '
        Me.radio短期医療_人員区分_2.AutoSize = True
        Me.radio短期医療_人員区分_2.Location = New System.Drawing.Point(8, 38)
        Me.radio短期医療_人員区分_2.Name = "radio短期医療_人員区分_2"
        Me.radio短期医療_人員区分_2.Size = New System.Drawing.Size(55, 16)
        Me.radio短期医療_人員区分_2.TabIndex = 2
        Me.radio短期医療_人員区分_2.TabStop = True
        Me.radio短期医療_人員区分_2.Tag = ""
        Me.radio短期医療_人員区分_2.Text = "3.Ⅱ型"
        Me.radio短期医療_人員区分_2.UseVisualStyleBackColor = True
        '
        'radio短期医療_人員区分_1
        '
        Me.radio短期医療_人員区分_1.AutoSize = True
        Me.radio短期医療_人員区分_1.Location = New System.Drawing.Point(8, 18)
        Me.radio短期医療_人員区分_1.Name = "radio短期医療_人員区分_1"
        Me.radio短期医療_人員区分_1.Size = New System.Drawing.Size(55, 16)
        Me.radio短期医療_人員区分_1.TabIndex = 1
        Me.radio短期医療_人員区分_1.TabStop = True
        Me.radio短期医療_人員区分_1.Tag = ""
        Me.radio短期医療_人員区分_1.Text = "2.Ⅰ型"
        Me.radio短期医療_人員区分_1.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.radio短期医療_施設区分_C)
        Me.GroupBox9.Controls.Add(Me.radio短期医療_施設区分_B)
        Me.GroupBox9.Controls.Add(Me.radio短期医療_施設区分_A)
        Me.GroupBox9.Controls.Add(Me.radio短期医療_施設区分_8)
        Me.GroupBox9.Controls.Add(Me.radio短期医療_施設区分_7)
        Me.GroupBox9.Controls.Add(Me.radio短期医療_施設区分_6)
        Me.GroupBox9.Controls.Add(Me.radio短期医療_施設区分_3)
        Me.GroupBox9.Controls.Add(Me.radio短期医療_施設区分_2)
        Me.GroupBox9.Controls.Add(Me.radio短期医療_施設区分_1)
        Me.GroupBox9.Location = New System.Drawing.Point(5, 19)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(158, 194)
        Me.GroupBox9.TabIndex = 40
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "施設等の区分"
        '
        'radio短期医療_施設区分_C
        '
        Me.radio短期医療_施設区分_C.AutoSize = True
        Me.radio短期医療_施設区分_C.Location = New System.Drawing.Point(7, 66)
        Me.radio短期医療_施設区分_C.Name = "radio短期医療_施設区分_C"
        Me.radio短期医療_施設区分_C.Size = New System.Drawing.Size(139, 16)
        Me.radio短期医療_施設区分_C.TabIndex = 9
        Me.radio短期医療_施設区分_C.TabStop = True
        Me.radio短期医療_施設区分_C.Tag = "詳細_短期医療_施設区分,varchar,30,C.ユニット型病院経過型"
        Me.radio短期医療_施設区分_C.Text = "C.ユニット型病院経過型"
        Me.radio短期医療_施設区分_C.UseVisualStyleBackColor = True
        '
        'radio短期医療_施設区分_B
        '
        Me.radio短期医療_施設区分_B.AutoSize = True
        Me.radio短期医療_施設区分_B.Location = New System.Drawing.Point(7, 169)
        Me.radio短期医療_施設区分_B.Name = "radio短期医療_施設区分_B"
        Me.radio短期医療_施設区分_B.Size = New System.Drawing.Size(105, 16)
        Me.radio短期医療_施設区分_B.TabIndex = 8
        Me.radio短期医療_施設区分_B.TabStop = True
        Me.radio短期医療_施設区分_B.Tag = "詳細_短期医療_施設区分,varchar,30,B.認知症経過型"
        Me.radio短期医療_施設区分_B.Text = "B.認知症経過型"
        Me.radio短期医療_施設区分_B.UseVisualStyleBackColor = True
        '
        'radio短期医療_施設区分_A
        '
        Me.radio短期医療_施設区分_A.AutoSize = True
        Me.radio短期医療_施設区分_A.Location = New System.Drawing.Point(7, 50)
        Me.radio短期医療_施設区分_A.Name = "radio短期医療_施設区分_A"
        Me.radio短期医療_施設区分_A.Size = New System.Drawing.Size(93, 16)
        Me.radio短期医療_施設区分_A.TabIndex = 7
        Me.radio短期医療_施設区分_A.TabStop = True
        Me.radio短期医療_施設区分_A.Tag = "詳細_短期医療_施設区分,varchar,30,A.病院経過型"
        Me.radio短期医療_施設区分_A.Text = "A.病院経過型"
        Me.radio短期医療_施設区分_A.UseVisualStyleBackColor = True
        '
        'radio短期医療_施設区分_8
        '
        Me.radio短期医療_施設区分_8.AutoSize = True
        Me.radio短期医療_施設区分_8.Location = New System.Drawing.Point(7, 154)
        Me.radio短期医療_施設区分_8.Name = "radio短期医療_施設区分_8"
        Me.radio短期医療_施設区分_8.Size = New System.Drawing.Size(149, 16)
        Me.radio短期医療_施設区分_8.TabIndex = 6
        Me.radio短期医療_施設区分_8.TabStop = True
        Me.radio短期医療_施設区分_8.Tag = "詳細_短期医療_施設区分,varchar,30,8.ユニット型認知症疾患型"
        Me.radio短期医療_施設区分_8.Text = "8.ユニット型認知症疾患型"
        Me.radio短期医療_施設区分_8.UseVisualStyleBackColor = True
        '
        'radio短期医療_施設区分_7
        '
        Me.radio短期医療_施設区分_7.AutoSize = True
        Me.radio短期医療_施設区分_7.Location = New System.Drawing.Point(7, 109)
        Me.radio短期医療_施設区分_7.Name = "radio短期医療_施設区分_7"
        Me.radio短期医療_施設区分_7.Size = New System.Drawing.Size(125, 16)
        Me.radio短期医療_施設区分_7.TabIndex = 5
        Me.radio短期医療_施設区分_7.TabStop = True
        Me.radio短期医療_施設区分_7.Tag = "詳細_短期医療_施設区分,varchar,30,7.ユニット型診療所型"
        Me.radio短期医療_施設区分_7.Text = "7.ユニット型診療所型"
        Me.radio短期医療_施設区分_7.UseVisualStyleBackColor = True
        '
        'radio短期医療_施設区分_6
        '
        Me.radio短期医療_施設区分_6.AutoSize = True
        Me.radio短期医療_施設区分_6.Location = New System.Drawing.Point(7, 35)
        Me.radio短期医療_施設区分_6.Name = "radio短期医療_施設区分_6"
        Me.radio短期医療_施設区分_6.Size = New System.Drawing.Size(137, 16)
        Me.radio短期医療_施設区分_6.TabIndex = 4
        Me.radio短期医療_施設区分_6.TabStop = True
        Me.radio短期医療_施設区分_6.Tag = "詳細_短期医療_施設区分,varchar,30,6.ユニット型病院療養型"
        Me.radio短期医療_施設区分_6.Text = "6.ユニット型病院療養型"
        Me.radio短期医療_施設区分_6.UseVisualStyleBackColor = True
        '
        'radio短期医療_施設区分_3
        '
        Me.radio短期医療_施設区分_3.AutoSize = True
        Me.radio短期医療_施設区分_3.Location = New System.Drawing.Point(7, 139)
        Me.radio短期医療_施設区分_3.Name = "radio短期医療_施設区分_3"
        Me.radio短期医療_施設区分_3.Size = New System.Drawing.Size(103, 16)
        Me.radio短期医療_施設区分_3.TabIndex = 2
        Me.radio短期医療_施設区分_3.TabStop = True
        Me.radio短期医療_施設区分_3.Tag = "詳細_短期医療_施設区分,varchar,30,3.認知症疾患型"
        Me.radio短期医療_施設区分_3.Text = "3.認知症疾患型"
        Me.radio短期医療_施設区分_3.UseVisualStyleBackColor = True
        '
        'radio短期医療_施設区分_2
        '
        Me.radio短期医療_施設区分_2.AutoSize = True
        Me.radio短期医療_施設区分_2.Location = New System.Drawing.Point(7, 92)
        Me.radio短期医療_施設区分_2.Name = "radio短期医療_施設区分_2"
        Me.radio短期医療_施設区分_2.Size = New System.Drawing.Size(79, 16)
        Me.radio短期医療_施設区分_2.TabIndex = 1
        Me.radio短期医療_施設区分_2.TabStop = True
        Me.radio短期医療_施設区分_2.Tag = "詳細_短期医療_施設区分,varchar,30,2.診療所型"
        Me.radio短期医療_施設区分_2.Text = "2.診療所型"
        Me.radio短期医療_施設区分_2.UseVisualStyleBackColor = True
        '
        'radio短期医療_施設区分_1
        '
        Me.radio短期医療_施設区分_1.AutoSize = True
        Me.radio短期医療_施設区分_1.Location = New System.Drawing.Point(7, 20)
        Me.radio短期医療_施設区分_1.Name = "radio短期医療_施設区分_1"
        Me.radio短期医療_施設区分_1.Size = New System.Drawing.Size(91, 16)
        Me.radio短期医療_施設区分_1.TabIndex = 0
        Me.radio短期医療_施設区分_1.TabStop = True
        Me.radio短期医療_施設区分_1.Tag = "詳細_短期医療_施設区分,varchar,30,1.病院療養型"
        Me.radio短期医療_施設区分_1.Text = "1.病院療養型"
        Me.radio短期医療_施設区分_1.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Panel436)
        Me.GroupBox10.Controls.Add(Me.Label688)
        Me.GroupBox10.Controls.Add(Me.Panel414)
        Me.GroupBox10.Controls.Add(Me.Label669)
        Me.GroupBox10.Controls.Add(Me.Panel413)
        Me.GroupBox10.Controls.Add(Me.Label668)
        Me.GroupBox10.Controls.Add(Me.Panel207)
        Me.GroupBox10.Controls.Add(Me.Label337)
        Me.GroupBox10.Controls.Add(Me.Panel172)
        Me.GroupBox10.Controls.Add(Me.Label267)
        Me.GroupBox10.Controls.Add(Me.Panel171)
        Me.GroupBox10.Controls.Add(Me.Label266)
        Me.GroupBox10.Controls.Add(Me.Panel4)
        Me.GroupBox10.Controls.Add(Me.Panel5)
        Me.GroupBox10.Controls.Add(Me.Panel6)
        Me.GroupBox10.Controls.Add(Me.Label17)
        Me.GroupBox10.Controls.Add(Me.Panel17)
        Me.GroupBox10.Controls.Add(Me.Label21)
        Me.GroupBox10.Controls.Add(Me.Label22)
        Me.GroupBox10.Controls.Add(Me.Panel18)
        Me.GroupBox10.Controls.Add(Me.Panel19)
        Me.GroupBox10.Controls.Add(Me.Panel21)
        Me.GroupBox10.Controls.Add(Me.Panel22)
        Me.GroupBox10.Controls.Add(Me.Panel23)
        Me.GroupBox10.Controls.Add(Me.Label23)
        Me.GroupBox10.Controls.Add(Me.Label24)
        Me.GroupBox10.Controls.Add(Me.Label26)
        Me.GroupBox10.Controls.Add(Me.Label27)
        Me.GroupBox10.Controls.Add(Me.Label28)
        Me.GroupBox10.Controls.Add(Me.Label20)
        Me.GroupBox10.Location = New System.Drawing.Point(289, 19)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(619, 389)
        Me.GroupBox10.TabIndex = 39
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "その他該当する体制等"
        '
        'Panel436
        '
        Me.Panel436.Controls.Add(Me.RadioButton1097)
        Me.Panel436.Controls.Add(Me.RadioButton1098)
        Me.Panel436.Controls.Add(Me.RadioButton1099)
        Me.Panel436.Location = New System.Drawing.Point(175, 340)
        Me.Panel436.Name = "Panel436"
        Me.Panel436.Size = New System.Drawing.Size(297, 20)
        Me.Panel436.TabIndex = 176
        '
        'RadioButton1097
        '
        Me.RadioButton1097.AutoSize = True
        Me.RadioButton1097.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1097.Name = "RadioButton1097"
        Me.RadioButton1097.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1097.TabIndex = 10
        Me.RadioButton1097.TabStop = True
        Me.RadioButton1097.Tag = "詳細_短期医療_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1097.Text = "2.加算Ⅰ"
        Me.RadioButton1097.UseVisualStyleBackColor = True
        '
        'RadioButton1098
        '
        Me.RadioButton1098.AutoSize = True
        Me.RadioButton1098.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton1098.Name = "RadioButton1098"
        Me.RadioButton1098.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1098.TabIndex = 11
        Me.RadioButton1098.TabStop = True
        Me.RadioButton1098.Tag = "詳細_短期医療_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1098.Text = "3.加算Ⅱ"
        Me.RadioButton1098.UseVisualStyleBackColor = True
        '
        'RadioButton1099
        '
        Me.RadioButton1099.AutoSize = True
        Me.RadioButton1099.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1099.Name = "RadioButton1099"
        Me.RadioButton1099.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1099.TabIndex = 5
        Me.RadioButton1099.TabStop = True
        Me.RadioButton1099.Tag = "詳細_短期医療_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1099.Text = "1.なし"
        Me.RadioButton1099.UseVisualStyleBackColor = True
        '
        'Label688
        '
        Me.Label688.AutoSize = True
        Me.Label688.Location = New System.Drawing.Point(12, 340)
        Me.Label688.Name = "Label688"
        Me.Label688.Size = New System.Drawing.Size(161, 24)
        Me.Label688.TabIndex = 175
        Me.Label688.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel414
        '
        Me.Panel414.Controls.Add(Me.radio短期医療_食堂の有無_2)
        Me.Panel414.Controls.Add(Me.radio短期医療_食堂の有無_1)
        Me.Panel414.Location = New System.Drawing.Point(175, 135)
        Me.Panel414.Name = "Panel414"
        Me.Panel414.Size = New System.Drawing.Size(297, 20)
        Me.Panel414.TabIndex = 103
        '
        'radio短期医療_食堂の有無_2
        '
        Me.radio短期医療_食堂の有無_2.AutoSize = True
        Me.radio短期医療_食堂の有無_2.Location = New System.Drawing.Point(93, 3)
        Me.radio短期医療_食堂の有無_2.Name = "radio短期医療_食堂の有無_2"
        Me.radio短期医療_食堂の有無_2.Size = New System.Drawing.Size(67, 16)
        Me.radio短期医療_食堂の有無_2.TabIndex = 1
        Me.radio短期医療_食堂の有無_2.TabStop = True
        Me.radio短期医療_食堂の有無_2.Tag = "詳細_短期医療_食堂の有無,varchar,50,2.減算型"
        Me.radio短期医療_食堂の有無_2.Text = "2.減算型"
        Me.radio短期医療_食堂の有無_2.UseVisualStyleBackColor = True
        '
        'radio短期医療_食堂の有無_1
        '
        Me.radio短期医療_食堂の有無_1.AutoSize = True
        Me.radio短期医療_食堂の有無_1.Location = New System.Drawing.Point(3, 3)
        Me.radio短期医療_食堂の有無_1.Name = "radio短期医療_食堂の有無_1"
        Me.radio短期医療_食堂の有無_1.Size = New System.Drawing.Size(67, 16)
        Me.radio短期医療_食堂の有無_1.TabIndex = 0
        Me.radio短期医療_食堂の有無_1.TabStop = True
        Me.radio短期医療_食堂の有無_1.Tag = "詳細_短期医療_食堂の有無,varchar,50,1.基準型"
        Me.radio短期医療_食堂の有無_1.Text = "1.基準型"
        Me.radio短期医療_食堂の有無_1.UseVisualStyleBackColor = True
        '
        'Label669
        '
        Me.Label669.AutoSize = True
        Me.Label669.Location = New System.Drawing.Point(12, 140)
        Me.Label669.Name = "Label669"
        Me.Label669.Size = New System.Drawing.Size(63, 12)
        Me.Label669.TabIndex = 102
        Me.Label669.Text = "食堂の有無"
        '
        'Panel413
        '
        Me.Panel413.Controls.Add(Me.radio短期医療_認知症専門ケア加算_3)
        Me.Panel413.Controls.Add(Me.radio短期医療_認知症専門ケア加算_2)
        Me.Panel413.Controls.Add(Me.radio短期医療_認知症専門ケア加算_1)
        Me.Panel413.Location = New System.Drawing.Point(175, 215)
        Me.Panel413.Name = "Panel413"
        Me.Panel413.Size = New System.Drawing.Size(297, 20)
        Me.Panel413.TabIndex = 100
        '
        'radio短期医療_認知症専門ケア加算_3
        '
        Me.radio短期医療_認知症専門ケア加算_3.AutoSize = True
        Me.radio短期医療_認知症専門ケア加算_3.Location = New System.Drawing.Point(183, 3)
        Me.radio短期医療_認知症専門ケア加算_3.Name = "radio短期医療_認知症専門ケア加算_3"
        Me.radio短期医療_認知症専門ケア加算_3.Size = New System.Drawing.Size(67, 16)
        Me.radio短期医療_認知症専門ケア加算_3.TabIndex = 2
        Me.radio短期医療_認知症専門ケア加算_3.TabStop = True
        Me.radio短期医療_認知症専門ケア加算_3.Tag = "詳細_短期医療_認知症専門ケア加算,varchar,50,3.加算Ⅱ"
        Me.radio短期医療_認知症専門ケア加算_3.Text = "3.加算Ⅱ"
        Me.radio短期医療_認知症専門ケア加算_3.UseVisualStyleBackColor = True
        '
        'radio短期医療_認知症専門ケア加算_2
        '
        Me.radio短期医療_認知症専門ケア加算_2.AutoSize = True
        Me.radio短期医療_認知症専門ケア加算_2.Location = New System.Drawing.Point(93, 3)
        Me.radio短期医療_認知症専門ケア加算_2.Name = "radio短期医療_認知症専門ケア加算_2"
        Me.radio短期医療_認知症専門ケア加算_2.Size = New System.Drawing.Size(67, 16)
        Me.radio短期医療_認知症専門ケア加算_2.TabIndex = 1
        Me.radio短期医療_認知症専門ケア加算_2.TabStop = True
        Me.radio短期医療_認知症専門ケア加算_2.Tag = "詳細_短期医療_認知症専門ケア加算,varchar,50,2.加算Ⅰ"
        Me.radio短期医療_認知症専門ケア加算_2.Text = "2.加算Ⅰ"
        Me.radio短期医療_認知症専門ケア加算_2.UseVisualStyleBackColor = True
        '
        'radio短期医療_認知症専門ケア加算_1
        '
        Me.radio短期医療_認知症専門ケア加算_1.AutoSize = True
        Me.radio短期医療_認知症専門ケア加算_1.Location = New System.Drawing.Point(3, 3)
        Me.radio短期医療_認知症専門ケア加算_1.Name = "radio短期医療_認知症専門ケア加算_1"
        Me.radio短期医療_認知症専門ケア加算_1.Size = New System.Drawing.Size(50, 16)
        Me.radio短期医療_認知症専門ケア加算_1.TabIndex = 0
        Me.radio短期医療_認知症専門ケア加算_1.TabStop = True
        Me.radio短期医療_認知症専門ケア加算_1.Tag = "詳細_短期医療_認知症専門ケア加算,varchar,50,1.なし"
        Me.radio短期医療_認知症専門ケア加算_1.Text = "1.なし"
        Me.radio短期医療_認知症専門ケア加算_1.UseVisualStyleBackColor = True
        '
        'Label668
        '
        Me.Label668.AutoSize = True
        Me.Label668.Location = New System.Drawing.Point(12, 220)
        Me.Label668.Name = "Label668"
        Me.Label668.Size = New System.Drawing.Size(107, 12)
        Me.Label668.TabIndex = 101
        Me.Label668.Text = "認知症専門ケア加算"
        '
        'Panel207
        '
        Me.Panel207.Controls.Add(Me.RadioButton858)
        Me.Panel207.Controls.Add(Me.RadioButton694)
        Me.Panel207.Controls.Add(Me.RadioButton484)
        Me.Panel207.Controls.Add(Me.RadioButton485)
        Me.Panel207.Controls.Add(Me.RadioButton486)
        Me.Panel207.Controls.Add(Me.RadioButton487)
        Me.Panel207.Location = New System.Drawing.Point(175, 315)
        Me.Panel207.Name = "Panel207"
        Me.Panel207.Size = New System.Drawing.Size(435, 20)
        Me.Panel207.TabIndex = 89
        '
        'RadioButton858
        '
        Me.RadioButton858.AutoSize = True
        Me.RadioButton858.Location = New System.Drawing.Point(59, 3)
        Me.RadioButton858.Name = "RadioButton858"
        Me.RadioButton858.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton858.TabIndex = 10
        Me.RadioButton858.TabStop = True
        Me.RadioButton858.Tag = "詳細_短期医療_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton858.Text = "6.加算Ⅰ"
        Me.RadioButton858.UseVisualStyleBackColor = True
        '
        'RadioButton694
        '
        Me.RadioButton694.AutoSize = True
        Me.RadioButton694.Location = New System.Drawing.Point(132, 3)
        Me.RadioButton694.Name = "RadioButton694"
        Me.RadioButton694.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton694.TabIndex = 9
        Me.RadioButton694.TabStop = True
        Me.RadioButton694.Tag = "詳細_短期医療_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton694.Text = "5.加算Ⅱ"
        Me.RadioButton694.UseVisualStyleBackColor = True
        '
        'RadioButton484
        '
        Me.RadioButton484.AutoSize = True
        Me.RadioButton484.Location = New System.Drawing.Point(362, 3)
        Me.RadioButton484.Name = "RadioButton484"
        Me.RadioButton484.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton484.TabIndex = 8
        Me.RadioButton484.TabStop = True
        Me.RadioButton484.Tag = "詳細_短期医療_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton484.Text = "4.加算Ⅴ"
        Me.RadioButton484.UseVisualStyleBackColor = True
        '
        'RadioButton485
        '
        Me.RadioButton485.AutoSize = True
        Me.RadioButton485.Location = New System.Drawing.Point(286, 3)
        Me.RadioButton485.Name = "RadioButton485"
        Me.RadioButton485.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton485.TabIndex = 7
        Me.RadioButton485.TabStop = True
        Me.RadioButton485.Tag = "詳細_短期医療_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton485.Text = "3.加算Ⅳ"
        Me.RadioButton485.UseVisualStyleBackColor = True
        '
        'RadioButton486
        '
        Me.RadioButton486.AutoSize = True
        Me.RadioButton486.Location = New System.Drawing.Point(209, 3)
        Me.RadioButton486.Name = "RadioButton486"
        Me.RadioButton486.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton486.TabIndex = 6
        Me.RadioButton486.TabStop = True
        Me.RadioButton486.Tag = "詳細_短期医療_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton486.Text = "2.加算Ⅲ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton486.UseVisualStyleBackColor = True
        '
        'RadioButton487
        '
        Me.RadioButton487.AutoSize = True
        Me.RadioButton487.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton487.Name = "RadioButton487"
        Me.RadioButton487.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton487.TabIndex = 5
        Me.RadioButton487.TabStop = True
        Me.RadioButton487.Tag = "詳細_短期医療_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton487.Text = "1.なし"
        Me.RadioButton487.UseVisualStyleBackColor = True
        '
        'Label337
        '
        Me.Label337.AutoSize = True
        Me.Label337.Location = New System.Drawing.Point(12, 320)
        Me.Label337.Name = "Label337"
        Me.Label337.Size = New System.Drawing.Size(125, 12)
        Me.Label337.TabIndex = 88
        Me.Label337.Text = "介護職員処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel172
        '
        Me.Panel172.Controls.Add(Me.RadioButton693)
        Me.Panel172.Controls.Add(Me.RadioButton91)
        Me.Panel172.Controls.Add(Me.RadioButton393)
        Me.Panel172.Controls.Add(Me.RadioButton394)
        Me.Panel172.Controls.Add(Me.RadioButton395)
        Me.Panel172.Location = New System.Drawing.Point(175, 295)
        Me.Panel172.Name = "Panel172"
        Me.Panel172.Size = New System.Drawing.Size(435, 20)
        Me.Panel172.TabIndex = 87
        '
        'RadioButton693
        '
        Me.RadioButton693.AutoSize = True
        Me.RadioButton693.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton693.Name = "RadioButton693"
        Me.RadioButton693.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton693.TabIndex = 4
        Me.RadioButton693.TabStop = True
        Me.RadioButton693.Tag = "詳細_短期医療_サービス提供体制強化加算,varchar,10,5.加算Ⅰイ"
        Me.RadioButton693.Text = "5.加算Ⅰイ"
        Me.RadioButton693.UseVisualStyleBackColor = True
        '
        'RadioButton91
        '
        Me.RadioButton91.AutoSize = True
        Me.RadioButton91.Location = New System.Drawing.Point(362, 3)
        Me.RadioButton91.Name = "RadioButton91"
        Me.RadioButton91.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton91.TabIndex = 3
        Me.RadioButton91.TabStop = True
        Me.RadioButton91.Tag = "詳細_短期医療_サービス提供体制強化加算,varchar,10,4.加算Ⅲ"
        Me.RadioButton91.Text = "4.加算Ⅲ"
        Me.RadioButton91.UseVisualStyleBackColor = True
        '
        'RadioButton393
        '
        Me.RadioButton393.AutoSize = True
        Me.RadioButton393.Location = New System.Drawing.Point(273, 3)
        Me.RadioButton393.Name = "RadioButton393"
        Me.RadioButton393.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton393.TabIndex = 2
        Me.RadioButton393.TabStop = True
        Me.RadioButton393.Tag = "詳細_短期医療_サービス提供体制強化加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton393.Text = "3.加算Ⅱ"
        Me.RadioButton393.UseVisualStyleBackColor = True
        '
        'RadioButton394
        '
        Me.RadioButton394.AutoSize = True
        Me.RadioButton394.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton394.Name = "RadioButton394"
        Me.RadioButton394.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton394.TabIndex = 1
        Me.RadioButton394.TabStop = True
        Me.RadioButton394.Tag = "詳細_短期医療_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton394.Text = "2.加算Ⅰロ"
        Me.RadioButton394.UseVisualStyleBackColor = True
        '
        'RadioButton395
        '
        Me.RadioButton395.AutoSize = True
        Me.RadioButton395.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton395.Name = "RadioButton395"
        Me.RadioButton395.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton395.TabIndex = 0
        Me.RadioButton395.TabStop = True
        Me.RadioButton395.Tag = "詳細_短期医療_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton395.Text = "1.なし"
        Me.RadioButton395.UseVisualStyleBackColor = True
        '
        'Label267
        '
        Me.Label267.AutoSize = True
        Me.Label267.Location = New System.Drawing.Point(12, 300)
        Me.Label267.Name = "Label267"
        Me.Label267.Size = New System.Drawing.Size(138, 12)
        Me.Label267.TabIndex = 86
        Me.Label267.Text = "サービス提供体制強化加算"
        '
        'Panel171
        '
        Me.Panel171.Controls.Add(Me.RadioButton391)
        Me.Panel171.Controls.Add(Me.RadioButton392)
        Me.Panel171.Location = New System.Drawing.Point(175, 155)
        Me.Panel171.Name = "Panel171"
        Me.Panel171.Size = New System.Drawing.Size(297, 20)
        Me.Panel171.TabIndex = 85
        '
        'RadioButton391
        '
        Me.RadioButton391.AutoSize = True
        Me.RadioButton391.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton391.Name = "RadioButton391"
        Me.RadioButton391.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton391.TabIndex = 1
        Me.RadioButton391.TabStop = True
        Me.RadioButton391.Tag = "詳細_短期医療_若年性認知症利用者受入加算,varchar,50,2.あり"
        Me.RadioButton391.Text = "2.あり"
        Me.RadioButton391.UseVisualStyleBackColor = True
        '
        'RadioButton392
        '
        Me.RadioButton392.AutoSize = True
        Me.RadioButton392.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton392.Name = "RadioButton392"
        Me.RadioButton392.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton392.TabIndex = 0
        Me.RadioButton392.TabStop = True
        Me.RadioButton392.Tag = "詳細_短期医療_若年性認知症利用者受入加算,varchar,50,1.なし"
        Me.RadioButton392.Text = "1.なし"
        Me.RadioButton392.UseVisualStyleBackColor = True
        '
        'Label266
        '
        Me.Label266.AutoSize = True
        Me.Label266.Location = New System.Drawing.Point(12, 160)
        Me.Label266.Name = "Label266"
        Me.Label266.Size = New System.Drawing.Size(161, 12)
        Me.Label266.TabIndex = 84
        Me.Label266.Text = "若年性認知症利用者受入加算"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.RadioButton41)
        Me.Panel4.Controls.Add(Me.RadioButton16)
        Me.Panel4.Controls.Add(Me.RadioButton17)
        Me.Panel4.Controls.Add(Me.RadioButton18)
        Me.Panel4.Controls.Add(Me.RadioButton19)
        Me.Panel4.Controls.Add(Me.RadioButton20)
        Me.Panel4.Location = New System.Drawing.Point(175, 255)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(435, 40)
        Me.Panel4.TabIndex = 50
        '
        'RadioButton41
        '
        Me.RadioButton41.AutoSize = True
        Me.RadioButton41.Location = New System.Drawing.Point(328, 21)
        Me.RadioButton41.Name = "RadioButton41"
        Me.RadioButton41.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton41.TabIndex = 7
        Me.RadioButton41.TabStop = True
        Me.RadioButton41.Tag = "詳細_H15_短期医療_リハ提供,varchar,50,7.なし"
        Me.RadioButton41.Text = "7.なし"
        Me.RadioButton41.UseVisualStyleBackColor = True
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Location = New System.Drawing.Point(3, 20)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(115, 16)
        Me.RadioButton16.TabIndex = 6
        Me.RadioButton16.TabStop = True
        Me.RadioButton16.Tag = "詳細_H15_短期医療_リハ提供,varchar,50,5.精神科作業療法"
        Me.RadioButton16.Text = "5.精神科作業療法"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.Location = New System.Drawing.Point(183, 21)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(62, 16)
        Me.RadioButton17.TabIndex = 6
        Me.RadioButton17.TabStop = True
        Me.RadioButton17.Tag = "詳細_H15_短期医療_リハ提供,varchar,50,6.その他"
        Me.RadioButton17.Text = "6.その他"
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'RadioButton18
        '
        Me.RadioButton18.AutoSize = True
        Me.RadioButton18.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(103, 16)
        Me.RadioButton18.TabIndex = 3
        Me.RadioButton18.TabStop = True
        Me.RadioButton18.Tag = "詳細_H15_短期医療_リハ提供,varchar,50,4.言語聴覚療法"
        Me.RadioButton18.Text = "4.言語聴覚療法"
        Me.RadioButton18.UseVisualStyleBackColor = True
        '
        'RadioButton19
        '
        Me.RadioButton19.AutoSize = True
        Me.RadioButton19.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton19.TabIndex = 2
        Me.RadioButton19.TabStop = True
        Me.RadioButton19.Tag = "詳細_H15_短期医療_リハ提供,varchar,50,3.作業療法"
        Me.RadioButton19.Text = "3.作業療法"
        Me.RadioButton19.UseVisualStyleBackColor = True
        '
        'RadioButton20
        '
        Me.RadioButton20.AutoSize = True
        Me.RadioButton20.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(91, 16)
        Me.RadioButton20.TabIndex = 1
        Me.RadioButton20.TabStop = True
        Me.RadioButton20.Tag = "詳細_H15_短期医療_リハ提供,varchar,50,2.理学療法Ⅱ"
        Me.RadioButton20.Text = "2.理学療法Ⅱ"
        Me.RadioButton20.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.radio短期医療_減算_4介護)
        Me.Panel5.Controls.Add(Me.radio短期医療_減算_3看護)
        Me.Panel5.Controls.Add(Me.radio短期医療_減算_c届無)
        Me.Panel5.Controls.Add(Me.radio短期医療_減算_b届有)
        Me.Panel5.Controls.Add(Me.radio短期医療_減算_2医師)
        Me.Panel5.Controls.Add(Me.radio短期医療_減算_1なし)
        Me.Panel5.Controls.Add(Me.radio短期医療_減算_a正看)
        Me.Panel5.Location = New System.Drawing.Point(175, 35)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(444, 38)
        Me.Panel5.TabIndex = 49
        '
        'radio短期医療_減算_4介護
        '
        Me.radio短期医療_減算_4介護.AutoSize = True
        Me.radio短期医療_減算_4介護.Location = New System.Drawing.Point(234, 3)
        Me.radio短期医療_減算_4介護.Name = "radio短期医療_減算_4介護"
        Me.radio短期医療_減算_4介護.Size = New System.Drawing.Size(79, 16)
        Me.radio短期医療_減算_4介護.TabIndex = 3
        Me.radio短期医療_減算_4介護.TabStop = True
        Me.radio短期医療_減算_4介護.Tag = "詳細_H15_短期医療_職員欠員,varchar,50,4.介護職員"
        Me.radio短期医療_減算_4介護.Text = "4.介護職員"
        Me.radio短期医療_減算_4介護.UseVisualStyleBackColor = True
        '
        'radio短期医療_減算_3看護
        '
        Me.radio短期医療_減算_3看護.AutoSize = True
        Me.radio短期医療_減算_3看護.Location = New System.Drawing.Point(144, 3)
        Me.radio短期医療_減算_3看護.Name = "radio短期医療_減算_3看護"
        Me.radio短期医療_減算_3看護.Size = New System.Drawing.Size(79, 16)
        Me.radio短期医療_減算_3看護.TabIndex = 2
        Me.radio短期医療_減算_3看護.TabStop = True
        Me.radio短期医療_減算_3看護.Tag = "詳細_H15_短期医療_職員欠員,varchar,50,3.看護職員"
        Me.radio短期医療_減算_3看護.Text = "3.看護職員"
        Me.radio短期医療_減算_3看護.UseVisualStyleBackColor = True
        '
        'radio短期医療_減算_c届無
        '
        Me.radio短期医療_減算_c届無.AutoSize = True
        Me.radio短期医療_減算_c届無.Location = New System.Drawing.Point(211, 19)
        Me.radio短期医療_減算_c届無.Name = "radio短期医療_減算_c届無"
        Me.radio短期医療_減算_c届無.Size = New System.Drawing.Size(188, 16)
        Me.radio短期医療_減算_c届無.TabIndex = 7
        Me.radio短期医療_減算_c届無.TabStop = True
        Me.radio短期医療_減算_c届無.Tag = "詳細_H15_短期医療_職員欠員,varchar,50,c.僻地計画届出なし医師60%未満"
        Me.radio短期医療_減算_c届無.Text = "c.僻地計画届出なし医師60%未満"
        Me.radio短期医療_減算_c届無.UseVisualStyleBackColor = True
        '
        'radio短期医療_減算_b届有
        '
        Me.radio短期医療_減算_b届有.AutoSize = True
        Me.radio短期医療_減算_b届有.Location = New System.Drawing.Point(3, 18)
        Me.radio短期医療_減算_b届有.Name = "radio短期医療_減算_b届有"
        Me.radio短期医療_減算_b届有.Size = New System.Drawing.Size(187, 16)
        Me.radio短期医療_減算_b届有.TabIndex = 6
        Me.radio短期医療_減算_b届有.TabStop = True
        Me.radio短期医療_減算_b届有.Tag = "詳細_H15_短期医療_職員欠員,varchar,50,b.僻地計画届出あり医師60%未満"
        Me.radio短期医療_減算_b届有.Text = "b.僻地計画届出あり医師60%未満"
        Me.radio短期医療_減算_b届有.UseVisualStyleBackColor = True
        '
        'radio短期医療_減算_2医師
        '
        Me.radio短期医療_減算_2医師.AutoSize = True
        Me.radio短期医療_減算_2医師.Location = New System.Drawing.Point(70, 3)
        Me.radio短期医療_減算_2医師.Name = "radio短期医療_減算_2医師"
        Me.radio短期医療_減算_2医師.Size = New System.Drawing.Size(55, 16)
        Me.radio短期医療_減算_2医師.TabIndex = 1
        Me.radio短期医療_減算_2医師.TabStop = True
        Me.radio短期医療_減算_2医師.Tag = "詳細_H15_短期医療_職員欠員,varchar,50,2.医師"
        Me.radio短期医療_減算_2医師.Text = "2.医師"
        Me.radio短期医療_減算_2医師.UseVisualStyleBackColor = True
        '
        'radio短期医療_減算_1なし
        '
        Me.radio短期医療_減算_1なし.AutoSize = True
        Me.radio短期医療_減算_1なし.Location = New System.Drawing.Point(3, 3)
        Me.radio短期医療_減算_1なし.Name = "radio短期医療_減算_1なし"
        Me.radio短期医療_減算_1なし.Size = New System.Drawing.Size(50, 16)
        Me.radio短期医療_減算_1なし.TabIndex = 0
        Me.radio短期医療_減算_1なし.TabStop = True
        Me.radio短期医療_減算_1なし.Tag = "詳細_H15_短期医療_職員欠員,varchar,50,1.なし"
        Me.radio短期医療_減算_1なし.Text = "1.なし"
        Me.radio短期医療_減算_1なし.UseVisualStyleBackColor = True
        '
        'radio短期医療_減算_a正看
        '
        Me.radio短期医療_減算_a正看.AutoSize = True
        Me.radio短期医療_減算_a正看.Location = New System.Drawing.Point(320, 3)
        Me.radio短期医療_減算_a正看.Name = "radio短期医療_減算_a正看"
        Me.radio短期医療_減算_a正看.Size = New System.Drawing.Size(121, 16)
        Me.radio短期医療_減算_a正看.TabIndex = 6
        Me.radio短期医療_減算_a正看.TabStop = True
        Me.radio短期医療_減算_a正看.Tag = "詳細_H15_短期医療_職員欠員,varchar,50,a.正看比率20%未満"
        Me.radio短期医療_減算_a正看.Text = "a.正看比率20%未満"
        Me.radio短期医療_減算_a正看.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.radio短期医療_療養環境_3)
        Me.Panel6.Controls.Add(Me.radio短期医療_療養環境_2)
        Me.Panel6.Controls.Add(Me.radio短期医療_療養環境_1)
        Me.Panel6.Location = New System.Drawing.Point(175, 95)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(297, 20)
        Me.Panel6.TabIndex = 23
        '
        'radio短期医療_療養環境_3
        '
        Me.radio短期医療_療養環境_3.AutoSize = True
        Me.radio短期医療_療養環境_3.Location = New System.Drawing.Point(191, 2)
        Me.radio短期医療_療養環境_3.Name = "radio短期医療_療養環境_3"
        Me.radio短期医療_療養環境_3.Size = New System.Drawing.Size(79, 16)
        Me.radio短期医療_療養環境_3.TabIndex = 2
        Me.radio短期医療_療養環境_3.TabStop = True
        Me.radio短期医療_療養環境_3.Tag = "詳細_短期医療_療養環境,varchar,50,3.減算型Ⅱ"
        Me.radio短期医療_療養環境_3.Text = "3.減算型Ⅱ"
        Me.radio短期医療_療養環境_3.UseVisualStyleBackColor = True
        '
        'radio短期医療_療養環境_2
        '
        Me.radio短期医療_療養環境_2.AutoSize = True
        Me.radio短期医療_療養環境_2.Location = New System.Drawing.Point(93, 3)
        Me.radio短期医療_療養環境_2.Name = "radio短期医療_療養環境_2"
        Me.radio短期医療_療養環境_2.Size = New System.Drawing.Size(67, 16)
        Me.radio短期医療_療養環境_2.TabIndex = 1
        Me.radio短期医療_療養環境_2.TabStop = True
        Me.radio短期医療_療養環境_2.Tag = "詳細_短期医療_療養環境,varchar,50,2.減算型"
        Me.radio短期医療_療養環境_2.Text = "2.減算型"
        Me.radio短期医療_療養環境_2.UseVisualStyleBackColor = True
        '
        'radio短期医療_療養環境_1
        '
        Me.radio短期医療_療養環境_1.AutoSize = True
        Me.radio短期医療_療養環境_1.Location = New System.Drawing.Point(3, 3)
        Me.radio短期医療_療養環境_1.Name = "radio短期医療_療養環境_1"
        Me.radio短期医療_療養環境_1.Size = New System.Drawing.Size(67, 16)
        Me.radio短期医療_療養環境_1.TabIndex = 0
        Me.radio短期医療_療養環境_1.TabStop = True
        Me.radio短期医療_療養環境_1.Tag = "詳細_短期医療_療養環境,varchar,50,1.基準型"
        Me.radio短期医療_療養環境_1.Text = "1.基準型"
        Me.radio短期医療_療養環境_1.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(12, 100)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(77, 12)
        Me.Label17.TabIndex = 22
        Me.Label17.Text = "療養環境基準"
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.radio短期医療_ユニットケア体制_2)
        Me.Panel17.Controls.Add(Me.radio短期医療_ユニットケア体制_1)
        Me.Panel17.Location = New System.Drawing.Point(175, 75)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(297, 20)
        Me.Panel17.TabIndex = 20
        '
        'radio短期医療_ユニットケア体制_2
        '
        Me.radio短期医療_ユニットケア体制_2.AutoSize = True
        Me.radio短期医療_ユニットケア体制_2.Location = New System.Drawing.Point(93, 3)
        Me.radio短期医療_ユニットケア体制_2.Name = "radio短期医療_ユニットケア体制_2"
        Me.radio短期医療_ユニットケア体制_2.Size = New System.Drawing.Size(67, 16)
        Me.radio短期医療_ユニットケア体制_2.TabIndex = 1
        Me.radio短期医療_ユニットケア体制_2.TabStop = True
        Me.radio短期医療_ユニットケア体制_2.Tag = "詳細_短期医療_ユニットケア体制,varchar,50,2.対応可"
        Me.radio短期医療_ユニットケア体制_2.Text = "2.対応可"
        Me.radio短期医療_ユニットケア体制_2.UseVisualStyleBackColor = True
        '
        'radio短期医療_ユニットケア体制_1
        '
        Me.radio短期医療_ユニットケア体制_1.AutoSize = True
        Me.radio短期医療_ユニットケア体制_1.Location = New System.Drawing.Point(3, 3)
        Me.radio短期医療_ユニットケア体制_1.Name = "radio短期医療_ユニットケア体制_1"
        Me.radio短期医療_ユニットケア体制_1.Size = New System.Drawing.Size(79, 16)
        Me.radio短期医療_ユニットケア体制_1.TabIndex = 0
        Me.radio短期医療_ユニットケア体制_1.TabStop = True
        Me.radio短期医療_ユニットケア体制_1.Tag = "詳細_短期医療_ユニットケア体制,varchar,50,1.対応不可"
        Me.radio短期医療_ユニットケア体制_1.Text = "1.対応不可"
        Me.radio短期医療_ユニットケア体制_1.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(12, 80)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(81, 12)
        Me.Label21.TabIndex = 19
        Me.Label21.Text = "ユニットケア体制"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(12, 260)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(129, 12)
        Me.Label22.TabIndex = 17
        Me.Label22.Text = "リハビリテーション提供体制"
        '
        'Panel18
        '
        Me.Panel18.Controls.Add(Me.RadioButton21)
        Me.Panel18.Controls.Add(Me.RadioButton85)
        Me.Panel18.Controls.Add(Me.RadioButton86)
        Me.Panel18.Location = New System.Drawing.Point(175, 235)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(402, 20)
        Me.Panel18.TabIndex = 16
        '
        'RadioButton21
        '
        Me.RadioButton21.AutoSize = True
        Me.RadioButton21.Location = New System.Drawing.Point(328, 3)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton21.TabIndex = 2
        Me.RadioButton21.TabStop = True
        Me.RadioButton21.Tag = "詳細_H15_短期医療_特定診療,varchar,10,3.なし"
        Me.RadioButton21.Text = "3.なし"
        Me.RadioButton21.UseVisualStyleBackColor = True
        '
        'RadioButton85
        '
        Me.RadioButton85.AutoSize = True
        Me.RadioButton85.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton85.Name = "RadioButton85"
        Me.RadioButton85.Size = New System.Drawing.Size(103, 16)
        Me.RadioButton85.TabIndex = 1
        Me.RadioButton85.TabStop = True
        Me.RadioButton85.Tag = "詳細_H15_短期医療_特定診療,varchar,50,2.薬剤管理指導"
        Me.RadioButton85.Text = "2.薬剤管理指導"
        Me.RadioButton85.UseVisualStyleBackColor = True
        '
        'RadioButton86
        '
        Me.RadioButton86.AutoSize = True
        Me.RadioButton86.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton86.Name = "RadioButton86"
        Me.RadioButton86.Size = New System.Drawing.Size(109, 16)
        Me.RadioButton86.TabIndex = 0
        Me.RadioButton86.TabStop = True
        Me.RadioButton86.Tag = "詳細_H15_短期医療_特定診療,varchar,50,1.重症...指導管理"
        Me.RadioButton86.Text = "1.重症...管理指導"
        Me.RadioButton86.UseVisualStyleBackColor = True
        '
        'Panel19
        '
        Me.Panel19.Controls.Add(Me.radio短期医療_医師の配置_2)
        Me.Panel19.Controls.Add(Me.radio短期医療_医師の配置_1)
        Me.Panel19.Location = New System.Drawing.Point(175, 115)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(297, 20)
        Me.Panel19.TabIndex = 15
        '
        'radio短期医療_医師の配置_2
        '
        Me.radio短期医療_医師の配置_2.AutoSize = True
        Me.radio短期医療_医師の配置_2.Location = New System.Drawing.Point(93, 3)
        Me.radio短期医療_医師の配置_2.Name = "radio短期医療_医師の配置_2"
        Me.radio短期医療_医師の配置_2.Size = New System.Drawing.Size(145, 16)
        Me.radio短期医療_医師の配置_2.TabIndex = 1
        Me.radio短期医療_医師の配置_2.TabStop = True
        Me.radio短期医療_医師の配置_2.Tag = "詳細_短期医療_医師の配置,varchar,50,2.医療法施行...49条適用"
        Me.radio短期医療_医師の配置_2.Text = "2.医療法施行...49条適用"
        Me.radio短期医療_医師の配置_2.UseVisualStyleBackColor = True
        '
        'radio短期医療_医師の配置_1
        '
        Me.radio短期医療_医師の配置_1.AutoSize = True
        Me.radio短期医療_医師の配置_1.Location = New System.Drawing.Point(3, 3)
        Me.radio短期医療_医師の配置_1.Name = "radio短期医療_医師の配置_1"
        Me.radio短期医療_医師の配置_1.Size = New System.Drawing.Size(55, 16)
        Me.radio短期医療_医師の配置_1.TabIndex = 0
        Me.radio短期医療_医師の配置_1.TabStop = True
        Me.radio短期医療_医師の配置_1.Tag = "詳細_短期医療_医師の配置,varchar,50,1.基準"
        Me.radio短期医療_医師の配置_1.Text = "1.基準"
        Me.radio短期医療_医師の配置_1.UseVisualStyleBackColor = True
        '
        'Panel21
        '
        Me.Panel21.Controls.Add(Me.RadioButton92)
        Me.Panel21.Controls.Add(Me.RadioButton93)
        Me.Panel21.Location = New System.Drawing.Point(175, 195)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(297, 20)
        Me.Panel21.TabIndex = 13
        '
        'RadioButton92
        '
        Me.RadioButton92.AutoSize = True
        Me.RadioButton92.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton92.Name = "RadioButton92"
        Me.RadioButton92.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton92.TabIndex = 1
        Me.RadioButton92.TabStop = True
        Me.RadioButton92.Tag = "詳細_短期医療_療養食加算,varchar,50,2.あり"
        Me.RadioButton92.Text = "2.あり"
        Me.RadioButton92.UseVisualStyleBackColor = True
        '
        'RadioButton93
        '
        Me.RadioButton93.AutoSize = True
        Me.RadioButton93.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton93.Name = "RadioButton93"
        Me.RadioButton93.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton93.TabIndex = 0
        Me.RadioButton93.TabStop = True
        Me.RadioButton93.Tag = "詳細_短期医療_療養食加算,varchar,50,1.なし"
        Me.RadioButton93.Text = "1.なし"
        Me.RadioButton93.UseVisualStyleBackColor = True
        '
        'Panel22
        '
        Me.Panel22.Controls.Add(Me.RadioButton94)
        Me.Panel22.Controls.Add(Me.RadioButton95)
        Me.Panel22.Location = New System.Drawing.Point(175, 175)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(297, 20)
        Me.Panel22.TabIndex = 12
        '
        'RadioButton94
        '
        Me.RadioButton94.AutoSize = True
        Me.RadioButton94.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton94.Name = "RadioButton94"
        Me.RadioButton94.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton94.TabIndex = 1
        Me.RadioButton94.TabStop = True
        Me.RadioButton94.Tag = "詳細_短期医療_送迎体制,varchar,50,2.対応可"
        Me.RadioButton94.Text = "2.対応可"
        Me.RadioButton94.UseVisualStyleBackColor = True
        '
        'RadioButton95
        '
        Me.RadioButton95.AutoSize = True
        Me.RadioButton95.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton95.Name = "RadioButton95"
        Me.RadioButton95.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton95.TabIndex = 0
        Me.RadioButton95.TabStop = True
        Me.RadioButton95.Tag = "詳細_短期医療_送迎体制,varchar,50,1.対応不可"
        Me.RadioButton95.Text = "1.対応不可"
        Me.RadioButton95.UseVisualStyleBackColor = True
        '
        'Panel23
        '
        Me.Panel23.Controls.Add(Me.RadioButton96)
        Me.Panel23.Controls.Add(Me.RadioButton97)
        Me.Panel23.Controls.Add(Me.RadioButton390)
        Me.Panel23.Controls.Add(Me.RadioButton98)
        Me.Panel23.Controls.Add(Me.RadioButton99)
        Me.Panel23.Controls.Add(Me.radio短期医療_夜間勤務条件_基準型)
        Me.Panel23.Location = New System.Drawing.Point(175, 15)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(444, 20)
        Me.Panel23.TabIndex = 9
        '
        'RadioButton96
        '
        Me.RadioButton96.AutoSize = True
        Me.RadioButton96.Location = New System.Drawing.Point(375, 3)
        Me.RadioButton96.Name = "RadioButton96"
        Me.RadioButton96.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton96.TabIndex = 5
        Me.RadioButton96.Tag = "詳細_短期医療_夜間勤務条件,varchar,25,6.減算型"
        Me.RadioButton96.Text = "6.減算型"
        Me.RadioButton96.UseVisualStyleBackColor = True
        '
        'RadioButton97
        '
        Me.RadioButton97.AutoSize = True
        Me.RadioButton97.Location = New System.Drawing.Point(298, 3)
        Me.RadioButton97.Name = "RadioButton97"
        Me.RadioButton97.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton97.TabIndex = 4
        Me.RadioButton97.Tag = "詳細_短期医療_夜間勤務条件,varchar,25,5.加算型Ⅳ"
        Me.RadioButton97.Text = "5.加算型Ⅳ"
        Me.RadioButton97.UseVisualStyleBackColor = True
        '
        'RadioButton390
        '
        Me.RadioButton390.AutoSize = True
        Me.RadioButton390.Location = New System.Drawing.Point(220, 3)
        Me.RadioButton390.Name = "RadioButton390"
        Me.RadioButton390.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton390.TabIndex = 3
        Me.RadioButton390.Tag = "詳細_短期医療_夜間勤務条件,varchar,25,7.加算型Ⅲ"
        Me.RadioButton390.Text = "7.加算型Ⅲ"
        Me.RadioButton390.UseVisualStyleBackColor = True
        '
        'RadioButton98
        '
        Me.RadioButton98.AutoSize = True
        Me.RadioButton98.Location = New System.Drawing.Point(144, 3)
        Me.RadioButton98.Name = "RadioButton98"
        Me.RadioButton98.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton98.TabIndex = 2
        Me.RadioButton98.Tag = "詳細_短期医療_夜間勤務条件,varchar,25,3.加算型Ⅱ"
        Me.RadioButton98.Text = "3.加算型Ⅱ"
        Me.RadioButton98.UseVisualStyleBackColor = True
        '
        'RadioButton99
        '
        Me.RadioButton99.AutoSize = True
        Me.RadioButton99.Location = New System.Drawing.Point(70, 3)
        Me.RadioButton99.Name = "RadioButton99"
        Me.RadioButton99.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton99.TabIndex = 1
        Me.RadioButton99.Tag = "詳細_短期医療_夜間勤務条件,varchar,25,2.加算型Ⅰ"
        Me.RadioButton99.Text = "2.加算型Ⅰ"
        Me.RadioButton99.UseVisualStyleBackColor = True
        '
        'radio短期医療_夜間勤務条件_基準型
        '
        Me.radio短期医療_夜間勤務条件_基準型.AutoSize = True
        Me.radio短期医療_夜間勤務条件_基準型.Checked = True
        Me.radio短期医療_夜間勤務条件_基準型.Location = New System.Drawing.Point(3, 3)
        Me.radio短期医療_夜間勤務条件_基準型.Name = "radio短期医療_夜間勤務条件_基準型"
        Me.radio短期医療_夜間勤務条件_基準型.Size = New System.Drawing.Size(67, 16)
        Me.radio短期医療_夜間勤務条件_基準型.TabIndex = 0
        Me.radio短期医療_夜間勤務条件_基準型.TabStop = True
        Me.radio短期医療_夜間勤務条件_基準型.Tag = "詳細_短期医療_夜間勤務条件,varchar,25,1.基準型"
        Me.radio短期医療_夜間勤務条件_基準型.Text = "1.基準型"
        Me.radio短期医療_夜間勤務条件_基準型.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(12, 240)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(89, 12)
        Me.Label23.TabIndex = 8
        Me.Label23.Text = "特定診療費項目"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(12, 120)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(87, 12)
        Me.Label24.TabIndex = 7
        Me.Label24.Text = "医師の配置基準"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(12, 200)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(65, 12)
        Me.Label26.TabIndex = 5
        Me.Label26.Text = "療養食加算"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(12, 180)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(53, 12)
        Me.Label27.TabIndex = 4
        Me.Label27.Text = "送迎体制"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(12, 40)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(148, 12)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "職員の欠員による減算の状況"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(12, 20)
    End Sub

End Class
