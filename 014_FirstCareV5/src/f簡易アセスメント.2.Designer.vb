Partial Public Class f簡易アセスメント
    Inherits System.Windows.Forms.Form

    '注意: 以降のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'btnフェースシート2
        '
        Me.btnフェースシート2._My通常_文字色 = System.Drawing.Color.Black
        Me.btnフェースシート2._My通常_表面色 = System.Drawing.Color.White
        Me.btnフェースシート2._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnフェースシート2._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnフェースシート2._My選択中_文字色 = System.Drawing.Color.White
        Me.btnフェースシート2._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnフェースシート2.Location = New System.Drawing.Point(142, 14)
        Me.btnフェースシート2.Name = "btnフェースシート2"
        Me.btnフェースシート2.Size = New System.Drawing.Size(130, 21)
        Me.btnフェースシート2.TabIndex = 1
        Me.btnフェースシート2.Tag = ""
        '
        'btnアセスメントシート1
        '
        Me.btnアセスメントシート1._MyIs選択中ダブルクリック不可 = False
        Me.btnアセスメントシート1._MyIs選択状態 = False
        Me.btnアセスメントシート1._Myツールチップ = ""
        Me.btnアセスメントシート1._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnアセスメントシート1._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnアセスメントシート1._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btnアセスメントシート1._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btnアセスメントシート1._Myボタンタイプ = FCLib.en.ButtonType.フォーカス変更
        Me.btnアセスメントシート1._My文字列 = "アセスメントシート１"
        Me.btnアセスメントシート1._My文字列フォント = Nothing
        Me.btnアセスメントシート1._My文字表示位置 = FCLib.en.文字列表示位置.左上
        Me.btnアセスメントシート1._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnアセスメントシート1._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnアセスメントシート1._My無効_文字色 = System.Drawing.Color.White
        Me.btnアセスメントシート1._My無効_表面色 = System.Drawing.Color.Silver
        Me.btnアセスメントシート1._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnアセスメントシート1._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnアセスメントシート1._My通常_文字色 = System.Drawing.Color.Black
        Me.btnアセスメントシート1._My通常_表面色 = System.Drawing.Color.White
        Me.btnアセスメントシート1._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnアセスメントシート1._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnアセスメントシート1._My選択中_文字色 = System.Drawing.Color.White
        Me.btnアセスメントシート1._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnアセスメントシート1.Location = New System.Drawing.Point(278, 14)
        Me.btnアセスメントシート1.Name = "btnアセスメントシート1"
        Me.btnアセスメントシート1.Size = New System.Drawing.Size(130, 21)
        Me.btnアセスメントシート1.TabIndex = 2
        Me.btnアセスメントシート1.Tag = ""
        '
        'btnフェースシート1
        '
        Me.btnフェースシート1._MyIs選択中ダブルクリック不可 = False
        Me.btnフェースシート1._MyIs選択状態 = False
        Me.btnフェースシート1._Myツールチップ = ""
        Me.btnフェースシート1._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnフェースシート1._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnフェースシート1._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btnフェースシート1._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btnフェースシート1._Myボタンタイプ = FCLib.en.ButtonType.フォーカス変更
        Me.btnフェースシート1._My文字列 = "フェースシート１"
        Me.btnフェースシート1._My文字列フォント = Nothing
        Me.btnフェースシート1._My文字表示位置 = FCLib.en.文字列表示位置.左上
        Me.btnフェースシート1._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnフェースシート1._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnフェースシート1._My無効_文字色 = System.Drawing.Color.White
        Me.btnフェースシート1._My無効_表面色 = System.Drawing.Color.Silver
        Me.btnフェースシート1._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnフェースシート1._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnフェースシート1._My通常_文字色 = System.Drawing.Color.Black
        Me.btnフェースシート1._My通常_表面色 = System.Drawing.Color.White
        Me.btnフェースシート1._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnフェースシート1._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnフェースシート1._My選択中_文字色 = System.Drawing.Color.White
        Me.btnフェースシート1._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnフェースシート1.Location = New System.Drawing.Point(6, 14)
        Me.btnフェースシート1.Name = "btnフェースシート1"
        Me.btnフェースシート1.Size = New System.Drawing.Size(130, 21)
        Me.btnフェースシート1.TabIndex = 0
        Me.btnフェースシート1.Tag = ""
        '
        'Panelフェイスシート1
        '
        Me.Panelフェイスシート1.AutoScroll = True
        Me.Panelフェイスシート1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panelフェイスシート1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panelフェイスシート1.Controls.Add(Me.cmb作成者)
        Me.Panelフェイスシート1.Controls.Add(Me.Date作成年月日)
        Me.Panelフェイスシート1.Controls.Add(Me.Label81)
        Me.Panelフェイスシート1.Controls.Add(Me.Label4)
        Me.Panelフェイスシート1.Controls.Add(Me.Panel2)
        Me.Panelフェイスシート1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panelフェイスシート1.Location = New System.Drawing.Point(12, 136)
        Me.Panelフェイスシート1.Name = "Panelフェイスシート1"
        Me.Panelフェイスシート1.Size = New System.Drawing.Size(950, 490)
        Me.Panelフェイスシート1.TabIndex = 6
        '
        'cmb作成者
        '
        Me.cmb作成者._MyMax漢字文字数 = 10
        Me.cmb作成者._Myかな漢字モード = True
        Me.cmb作成者._Myかな漢字モード_半角カタカナ固定 = False
        Me.cmb作成者._Myツールチップ = Nothing
        Me.cmb作成者._Myデータ取得または設定 = ""
        Me.cmb作成者._Myヒストリ項目名 = "提供サービス計画書_作成者"
        Me.cmb作成者.BackColor = System.Drawing.Color.White
        Me.cmb作成者.ForeColor = System.Drawing.Color.Black
        Me.cmb作成者.Location = New System.Drawing.Point(782, 5)
        Me.cmb作成者.Name = "cmb作成者"
        Me.cmb作成者.Size = New System.Drawing.Size(115, 20)
        Me.cmb作成者.TabIndex = 1
        Me.cmb作成者.Tag = "作成者,varchar,16"
        '
        'Date作成年月日
        '
        Me.Date作成年月日._MyIsReadOnly = False
        Me.Date作成年月日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.Date作成年月日._MyIsボタン表示 = True
        Me.Date作成年月日._My日付 = New Date(CType(0, Long))
        Me.Date作成年月日.BackColor = System.Drawing.Color.White
        Me.Date作成年月日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Date作成年月日.Location = New System.Drawing.Point(593, 6)
        Me.Date作成年月日.Name = "Date作成年月日"
        Me.Date作成年月日.NotChanging = False
        Me.Date作成年月日.Size = New System.Drawing.Size(125, 19)
        Me.Date作成年月日.TabIndex = 9
        Me.Date作成年月日.Tag = "作成年月日,datetime"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.ForeColor = System.Drawing.Color.Black
        Me.Label81.Location = New System.Drawing.Point(528, 10)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(65, 12)
        Me.Label81.TabIndex = 8
        Me.Label81.Text = "作成年月日"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(738, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "作成者"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox17)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.GroupBox5)
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Location = New System.Drawing.Point(3, 30)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(913, 923)
        Me.Panel2.TabIndex = 2
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.cmb包括支援センター)
        Me.GroupBox17.Controls.Add(Me.Label167)
        Me.GroupBox17.Controls.Add(Me.btn取得_支援事業所)
        Me.GroupBox17.Controls.Add(Me.支援事業所_TEL)
        Me.GroupBox17.Controls.Add(Me.Label168)
        Me.GroupBox17.Controls.Add(Me.支援事業所_FAX)
        Me.GroupBox17.Controls.Add(Me.Label164)
        Me.GroupBox17.Controls.Add(Me.cmb担当ケアマネ)
        Me.GroupBox17.Controls.Add(Me.Label166)
        Me.GroupBox17.Controls.Add(Me.cmb支援事業所名)
        Me.GroupBox17.Controls.Add(Me.Label163)
        Me.GroupBox17.Controls.Add(Me.Label162)
        Me.GroupBox17.Controls.Add(Me.支援事業所_郵便番号)
        Me.GroupBox17.Controls.Add(Me.支援事業所_市区町村)
        Me.GroupBox17.Controls.Add(Me.支援事業所_住所)
        Me.GroupBox17.Controls.Add(Me.支援事業所_都道府県)
        Me.GroupBox17.ForeColor = System.Drawing.Color.Black
        Me.GroupBox17.Location = New System.Drawing.Point(309, 249)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(601, 205)
        Me.GroupBox17.TabIndex = 14
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "居宅介護支援事業者・地域包括情報"
        '
        'cmb包括支援センター
        '
        Me.cmb包括支援センター.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb包括支援センター.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmb包括支援センター.FormattingEnabled = True
        Me.cmb包括支援センター.Location = New System.Drawing.Point(282, 167)
        Me.cmb包括支援センター.Name = "cmb包括支援センター"
        Me.cmb包括支援センター.Size = New System.Drawing.Size(294, 20)
        Me.cmb包括支援センター.TabIndex = 8
        Me.cmb包括支援センター.Tag = "地域包括支援センター事業者番号,varchar,20"
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label167.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label167.Location = New System.Drawing.Point(199, 171)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(77, 12)
        Me.Label167.TabIndex = 40
        Me.Label167.Text = "地域包括情報"
        '
        'btn取得_支援事業所
        '
        Me.btn取得_支援事業所.Location = New System.Drawing.Point(20, 22)
        Me.btn取得_支援事業所.Name = "btn取得_支援事業所"
        Me.btn取得_支援事業所.Size = New System.Drawing.Size(139, 21)
        Me.btn取得_支援事業所.TabIndex = 0
        Me.btn取得_支援事業所.Text = "利用者情報から複写"
        Me.btn取得_支援事業所.UseVisualStyleBackColor = True
        '
        '支援事業所_TEL
        '
        Me.支援事業所_TEL._My電話番号 = ""
        Me.支援事業所_TEL.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.支援事業所_TEL.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.支援事業所_TEL.Location = New System.Drawing.Point(310, 109)
        Me.支援事業所_TEL.Name = "支援事業所_TEL"
        Me.支援事業所_TEL.Size = New System.Drawing.Size(85, 22)
        Me.支援事業所_TEL.TabIndex = 5
        Me.支援事業所_TEL.Tag = "支援事業所_TEL,varchar,50"
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label168.Location = New System.Drawing.Point(239, 141)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(41, 12)
        Me.Label168.TabIndex = 4
        Me.Label168.Text = "担当者"
        '
        '支援事業所_FAX
        '
        Me.支援事業所_FAX._My電話番号 = ""
        Me.支援事業所_FAX.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.支援事業所_FAX.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.支援事業所_FAX.Location = New System.Drawing.Point(446, 109)
        Me.支援事業所_FAX.Name = "支援事業所_FAX"
        Me.支援事業所_FAX.Size = New System.Drawing.Size(85, 23)
        Me.支援事業所_FAX.TabIndex = 6
        Me.支援事業所_FAX.Tag = "支援事業所_FAX,varchar,18"
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Location = New System.Drawing.Point(419, 113)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(23, 12)
        Me.Label164.TabIndex = 37
        Me.Label164.Text = "FAX"
        '
        'cmb担当ケアマネ
        '
        Me.cmb担当ケアマネ._MyMax漢字文字数 = 10
        Me.cmb担当ケアマネ._Myかな漢字モード = True
        Me.cmb担当ケアマネ._Myかな漢字モード_半角カタカナ固定 = False
        Me.cmb担当ケアマネ._Myツールチップ = Nothing
        Me.cmb担当ケアマネ._Myデータ取得または設定 = ""
        Me.cmb担当ケアマネ._Myヒストリ項目名 = "提供サービス計画書_ケアマネ"
        Me.cmb担当ケアマネ.BackColor = System.Drawing.Color.White
        Me.cmb担当ケアマネ.Location = New System.Drawing.Point(282, 137)
        Me.cmb担当ケアマネ.Name = "cmb担当ケアマネ"
        Me.cmb担当ケアマネ.Size = New System.Drawing.Size(116, 20)
        Me.cmb担当ケアマネ.TabIndex = 7
        Me.cmb担当ケアマネ.Tag = "支援事業所_ケアマネ,varchar,50"
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Location = New System.Drawing.Point(284, 113)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(23, 12)
        Me.Label166.TabIndex = 35
        Me.Label166.Text = "TEL"
        '
        'cmb支援事業所名
        '
        Me.cmb支援事業所名.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb支援事業所名.DropDownWidth = 530
        Me.cmb支援事業所名.FormattingEnabled = True
        Me.cmb支援事業所名.Location = New System.Drawing.Point(282, 22)
        Me.cmb支援事業所名.Name = "cmb支援事業所名"
        Me.cmb支援事業所名.Size = New System.Drawing.Size(294, 20)
        Me.cmb支援事業所名.TabIndex = 1
        Me.cmb支援事業所名.Tag = "支援事業所_番号,varchar,50"
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label163.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label163.Location = New System.Drawing.Point(168, 26)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(113, 12)
        Me.Label163.TabIndex = 34
        Me.Label163.Text = "居宅介護支援事業者"
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.Location = New System.Drawing.Point(259, 55)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(17, 12)
        Me.Label162.TabIndex = 31
        Me.Label162.Text = "〒"
        '
        '支援事業所_郵便番号
        '
        Me.支援事業所_郵便番号._My郵便番号 = ""
        Me.支援事業所_郵便番号._p入力_住所 = Me.支援事業所_住所
        Me.支援事業所_郵便番号._p入力_市区町村 = Me.支援事業所_市区町村
        Me.支援事業所_郵便番号._p入力_都道府県 = Me.支援事業所_都道府県
        Me.支援事業所_郵便番号.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.支援事業所_郵便番号.is郵便番号住所取得可能 = False
        Me.支援事業所_郵便番号.Location = New System.Drawing.Point(282, 51)
        Me.支援事業所_郵便番号.Name = "支援事業所_郵便番号"
        Me.支援事業所_郵便番号.Size = New System.Drawing.Size(63, 20)
        Me.支援事業所_郵便番号.TabIndex = 9
        Me.支援事業所_郵便番号.Tag = "支援事業所_郵便番号,varchar,10"
        '
        '支援事業所_住所
        '
        Me.支援事業所_住所.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.支援事業所_住所.Location = New System.Drawing.Point(282, 76)
        Me.支援事業所_住所.Name = "支援事業所_住所"
        Me.支援事業所_住所.Size = New System.Drawing.Size(295, 19)
        Me.支援事業所_住所.TabIndex = 4
        Me.支援事業所_住所.Tag = "支援事業所_住所,varchar,50"
        '
        '支援事業所_市区町村
        '
        Me.支援事業所_市区町村._MyMax漢字文字数 = 14
        Me.支援事業所_市区町村._Myかな漢字モード = True
        Me.支援事業所_市区町村._Myかな漢字モード_半角カタカナ固定 = False
        Me.支援事業所_市区町村._Myツールチップ = Nothing
        Me.支援事業所_市区町村._Myデータ取得または設定 = ""
        Me.支援事業所_市区町村._Myヒストリ項目名 = "市区町村"
        Me.支援事業所_市区町村.BackColor = System.Drawing.Color.White
        Me.支援事業所_市区町村.ImeMode = System.Windows.Forms.ImeMode.On
        Me.支援事業所_市区町村.Location = New System.Drawing.Point(440, 51)
        Me.支援事業所_市区町村.Name = "支援事業所_市区町村"
        Me.支援事業所_市区町村.Size = New System.Drawing.Size(137, 20)
        Me.支援事業所_市区町村.TabIndex = 3
        Me.支援事業所_市区町村.Tag = "支援事業所_市区町村,varchar,28"
        '
        '支援事業所_都道府県
        '
        Me.支援事業所_都道府県._MyMax漢字文字数 = 10
        Me.支援事業所_都道府県._Myかな漢字モード = True
        Me.支援事業所_都道府県._Myかな漢字モード_半角カタカナ固定 = False
        Me.支援事業所_都道府県._Myツールチップ = Nothing
        Me.支援事業所_都道府県._Myデータ取得または設定 = ""
        Me.支援事業所_都道府県._Myヒストリ項目名 = "都道府県"
        Me.支援事業所_都道府県.BackColor = System.Drawing.Color.White
        Me.支援事業所_都道府県.ImeMode = System.Windows.Forms.ImeMode.On
        Me.支援事業所_都道府県.Location = New System.Drawing.Point(350, 51)
        Me.支援事業所_都道府県.Name = "支援事業所_都道府県"
        Me.支援事業所_都道府県.Size = New System.Drawing.Size(86, 20)
        Me.支援事業所_都道府県.TabIndex = 2
        Me.支援事業所_都道府県.Tag = "支援事業所_都道府県,varchar,20"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.My家族図_画面用1)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 249)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(287, 253)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "家族構成図（介護者の状況等）"
        '
        'My家族図_画面用1
        '
        Me.My家族図_画面用1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.My家族図_画面用1.Location = New System.Drawing.Point(6, 15)
        Me.My家族図_画面用1.Name = "My家族図_画面用1"
        Me.My家族図_画面用1.Size = New System.Drawing.Size(266, 224)
        Me.My家族図_画面用1.TabIndex = 0
        Me.My家族図_画面用1.TabStop = False
        Me.My家族図_画面用1.Tag = "家族図"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GroupBox13)
        Me.GroupBox5.Controls.Add(Me.GroupBox12)
        Me.GroupBox5.Controls.Add(Me.GroupBox9)
        Me.GroupBox5.Controls.Add(Me.GroupBox8)
        Me.GroupBox5.Controls.Add(Me.GroupBox10)
        Me.GroupBox5.Controls.Add(Me.GroupBox11)
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.GroupBox7)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Black
        Me.GroupBox5.Location = New System.Drawing.Point(4, 508)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(914, 400)
        Me.GroupBox5.TabIndex = 14
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "生活状況"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Panel15)
        Me.GroupBox13.Controls.Add(Me.Panel14)
        Me.GroupBox13.Controls.Add(Me.TextBox4)
        Me.GroupBox13.Controls.Add(Me.Label9)
        Me.GroupBox13.Controls.Add(Me.Label16)
        Me.GroupBox13.Controls.Add(Me.Label2)
        Me.GroupBox13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(460, 242)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(447, 142)
        Me.GroupBox13.TabIndex = 7
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "介護の状況（主介護者が家族等の場合）"
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel15.Controls.Add(Me.TextBox2)
        Me.Panel15.Controls.Add(Me.Label19)
        Me.Panel15.Controls.Add(Me.RadioButton2)
        Me.Panel15.Controls.Add(Me.RadioButton1)
        Me.Panel15.Controls.Add(Me.Label1)
        Me.Panel15.Location = New System.Drawing.Point(139, 110)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(273, 25)
        Me.Panel15.TabIndex = 5
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(59, 2)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(128, 19)
        Me.TextBox2.TabIndex = 2
        Me.TextBox2.Tag = "主介護者_仕事_テキスト,varchar,20"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(42, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(17, 12)
        Me.Label19.TabIndex = 121
        Me.Label19.Text = "（"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.ForeColor = System.Drawing.Color.Black
        Me.RadioButton2.Location = New System.Drawing.Point(7, 4)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton2.TabIndex = 0
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Tag = "主介護者_仕事,varchar,10,有"
        Me.RadioButton2.Text = "有"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.ForeColor = System.Drawing.Color.Black
        Me.RadioButton1.Location = New System.Drawing.Point(222, 3)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Tag = "主介護者_仕事,varchar,10,無"
        Me.RadioButton1.Text = "無"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(192, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 12)
        Me.Label1.TabIndex = 116
        Me.Label1.Text = "）"
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel14.Controls.Add(Me.RadioButton6)
        Me.Panel14.Controls.Add(Me.RadioButton5)
        Me.Panel14.Controls.Add(Me.RadioButton4)
        Me.Panel14.Controls.Add(Me.RadioButton3)
        Me.Panel14.Location = New System.Drawing.Point(139, 19)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(273, 25)
        Me.Panel14.TabIndex = 1
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.ForeColor = System.Drawing.Color.Black
        Me.RadioButton6.Location = New System.Drawing.Point(8, 3)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton6.TabIndex = 0
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Tag = "主介護者_健康状態,varchar,10,良好"
        Me.RadioButton6.Text = "良好"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.ForeColor = System.Drawing.Color.Black
        Me.RadioButton5.Location = New System.Drawing.Point(65, 3)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton5.TabIndex = 1
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Tag = "主介護者_健康状態,varchar,10,普通"
        Me.RadioButton5.Text = "普通"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.ForeColor = System.Drawing.Color.Black
        Me.RadioButton4.Location = New System.Drawing.Point(118, 3)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton4.TabIndex = 2
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Tag = "主介護者_健康状態,varchar,10,やや悪い"
        Me.RadioButton4.Text = "やや悪い"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.ForeColor = System.Drawing.Color.Black
        Me.RadioButton3.Location = New System.Drawing.Point(195, 3)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton3.TabIndex = 3
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Tag = "主介護者_健康状態,varchar,10,悪い"
        Me.RadioButton3.Text = "悪い"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(55, 50)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(286, 56)
        Me.TextBox4.TabIndex = 3
        Me.TextBox4.Tag = "主介護者_備考,varchar,256"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(20, 53)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "備考"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(20, 24)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(113, 12)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "主介護者の健康状態"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(20, 118)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "介護者の仕事の有無"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.TextBox1)
        Me.GroupBox12.Controls.Add(Me.Label23)
        Me.GroupBox12.Controls.Add(Me.RadioButton8)
        Me.GroupBox12.Controls.Add(Me.RadioButton12)
        Me.GroupBox12.Controls.Add(Me.RadioButton11)
        Me.GroupBox12.Controls.Add(Me.RadioButton9)
        Me.GroupBox12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(460, 171)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(447, 65)
        Me.GroupBox12.TabIndex = 6
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "介護者の状況・主介護者"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(199, 40)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(127, 19)
        Me.TextBox1.TabIndex = 5
        Me.TextBox1.Tag = "主介護者_テキスト,varchar,20"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(20, 23)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(53, 12)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "主介護者"
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.ForeColor = System.Drawing.Color.Black
        Me.RadioButton8.Location = New System.Drawing.Point(234, 21)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton8.TabIndex = 3
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Tag = "主介護者,varchar,20,友人"
        Me.RadioButton8.Text = "友人"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.ForeColor = System.Drawing.Color.Black
        Me.RadioButton12.Location = New System.Drawing.Point(166, 21)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton12.TabIndex = 2
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Tag = "主介護者,varchar,20,親戚"
        Me.RadioButton12.Text = "親戚"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.ForeColor = System.Drawing.Color.Black
        Me.RadioButton11.Location = New System.Drawing.Point(99, 21)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton11.TabIndex = 1
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Tag = "主介護者,varchar,20,家族"
        Me.RadioButton11.Text = "家族"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.ForeColor = System.Drawing.Color.Black
        Me.RadioButton9.Location = New System.Drawing.Point(99, 42)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(95, 16)
        Me.RadioButton9.TabIndex = 4
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Tag = "主介護者,varchar,20,在宅サービス"
        Me.RadioButton9.Text = "在宅サービス"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label21)
        Me.GroupBox9.Controls.Add(Me.Label22)
        Me.GroupBox9.Controls.Add(Me.Panel11)
        Me.GroupBox9.Controls.Add(Me.Panel12)
        Me.GroupBox9.Controls.Add(Me.Panel13)
        Me.GroupBox9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(459, 18)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(447, 101)
        Me.GroupBox9.TabIndex = 4
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "浴室"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(43, 74)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(29, 12)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "段差"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(39, 49)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(41, 12)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "手すり"
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel11.Controls.Add(Me.RadioButton20)
        Me.Panel11.Controls.Add(Me.RadioButton21)
        Me.Panel11.Location = New System.Drawing.Point(90, 68)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(228, 22)
        Me.Panel11.TabIndex = 4
        '
        'RadioButton20
        '
        Me.RadioButton20.AutoSize = True
        Me.RadioButton20.ForeColor = System.Drawing.Color.Black
        Me.RadioButton20.Location = New System.Drawing.Point(13, 1)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton20.TabIndex = 0
        Me.RadioButton20.TabStop = True
        Me.RadioButton20.Tag = "浴室_段差,varchar,10,有"
        Me.RadioButton20.Text = "有"
        Me.RadioButton20.UseVisualStyleBackColor = True
        '
        'RadioButton21
        '
        Me.RadioButton21.AutoSize = True
        Me.RadioButton21.ForeColor = System.Drawing.Color.Black
        Me.RadioButton21.Location = New System.Drawing.Point(71, 1)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton21.TabIndex = 1
        Me.RadioButton21.TabStop = True
        Me.RadioButton21.Tag = "浴室_段差,varchar,10,無"
        Me.RadioButton21.Text = "無"
        Me.RadioButton21.UseVisualStyleBackColor = True
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel12.Controls.Add(Me.RadioButton22)
        Me.Panel12.Controls.Add(Me.RadioButton23)
        Me.Panel12.Location = New System.Drawing.Point(90, 43)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(227, 22)
        Me.Panel12.TabIndex = 2
        '
        'RadioButton22
        '
        Me.RadioButton22.AutoSize = True
        Me.RadioButton22.ForeColor = System.Drawing.Color.Black
        Me.RadioButton22.Location = New System.Drawing.Point(12, 2)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton22.TabIndex = 0
        Me.RadioButton22.TabStop = True
        Me.RadioButton22.Tag = "浴室_手すり,varchar,10,有"
        Me.RadioButton22.Text = "有"
        Me.RadioButton22.UseVisualStyleBackColor = True
        '
        'RadioButton23
        '
        Me.RadioButton23.AutoSize = True
        Me.RadioButton23.ForeColor = System.Drawing.Color.Black
        Me.RadioButton23.Location = New System.Drawing.Point(71, 2)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton23.TabIndex = 1
        Me.RadioButton23.TabStop = True
        Me.RadioButton23.Tag = "浴室_手すり,varchar,10,無"
        Me.RadioButton23.Text = "無"
        Me.RadioButton23.UseVisualStyleBackColor = True
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel13.Controls.Add(Me.RadioButton24)
        Me.Panel13.Controls.Add(Me.RadioButton27)
        Me.Panel13.Location = New System.Drawing.Point(30, 14)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(231, 25)
        Me.Panel13.TabIndex = 0
        '
        'RadioButton24
        '
        Me.RadioButton24.AutoSize = True
        Me.RadioButton24.ForeColor = System.Drawing.Color.Black
        Me.RadioButton24.Location = New System.Drawing.Point(6, 3)
        Me.RadioButton24.Name = "RadioButton24"
        Me.RadioButton24.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton24.TabIndex = 0
        Me.RadioButton24.TabStop = True
        Me.RadioButton24.Tag = "浴室,varchar,10,有"
        Me.RadioButton24.Text = "有"
        Me.RadioButton24.UseVisualStyleBackColor = True
        '
        'RadioButton27
        '
        Me.RadioButton27.AutoSize = True
        Me.RadioButton27.ForeColor = System.Drawing.Color.Black
        Me.RadioButton27.Location = New System.Drawing.Point(72, 3)
        Me.RadioButton27.Name = "RadioButton27"
        Me.RadioButton27.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton27.TabIndex = 1
        Me.RadioButton27.TabStop = True
        Me.RadioButton27.Tag = "浴室,varchar,10,無"
        Me.RadioButton27.Text = "無"
        Me.RadioButton27.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.RadioButton29)
        Me.GroupBox8.Controls.Add(Me.RadioButton26)
        Me.GroupBox8.Controls.Add(Me.RadioButton30)
        Me.GroupBox8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(460, 122)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(447, 43)
        Me.GroupBox8.TabIndex = 5
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "寝室"
        '
        'RadioButton29
        '
        Me.RadioButton29.AutoSize = True
        Me.RadioButton29.ForeColor = System.Drawing.Color.Black
        Me.RadioButton29.Location = New System.Drawing.Point(186, 19)
        Me.RadioButton29.Name = "RadioButton29"
        Me.RadioButton29.Size = New System.Drawing.Size(143, 16)
        Me.RadioButton29.TabIndex = 2
        Me.RadioButton29.TabStop = True
        Me.RadioButton29.Tag = "寝室,varchar,20,リクライニングベッド"
        Me.RadioButton29.Text = "リクライニングベッド"
        Me.RadioButton29.UseVisualStyleBackColor = True
        '
        'RadioButton26
        '
        Me.RadioButton26.AutoSize = True
        Me.RadioButton26.ForeColor = System.Drawing.Color.Black
        Me.RadioButton26.Location = New System.Drawing.Point(40, 19)
        Me.RadioButton26.Name = "RadioButton26"
        Me.RadioButton26.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton26.TabIndex = 0
        Me.RadioButton26.TabStop = True
        Me.RadioButton26.Tag = "寝室,varchar,20,畳"
        Me.RadioButton26.Text = "畳"
        Me.RadioButton26.UseVisualStyleBackColor = True
        '
        'RadioButton30
        '
        Me.RadioButton30.AutoSize = True
        Me.RadioButton30.ForeColor = System.Drawing.Color.Black
        Me.RadioButton30.Location = New System.Drawing.Point(97, 19)
        Me.RadioButton30.Name = "RadioButton30"
        Me.RadioButton30.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton30.TabIndex = 1
        Me.RadioButton30.TabStop = True
        Me.RadioButton30.Tag = "寝室,varchar,20,ベッド"
        Me.RadioButton30.Text = "ベッド"
        Me.RadioButton30.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label34)
        Me.GroupBox10.Controls.Add(Me.Label37)
        Me.GroupBox10.Controls.Add(Me.Panel10)
        Me.GroupBox10.Controls.Add(Me.Panel9)
        Me.GroupBox10.Controls.Add(Me.Panel8)
        Me.GroupBox10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(6, 282)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(447, 102)
        Me.GroupBox10.TabIndex = 3
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "トイレ"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(43, 78)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(29, 12)
        Me.Label34.TabIndex = 3
        Me.Label34.Text = "段差"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(38, 51)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(41, 12)
        Me.Label37.TabIndex = 1
        Me.Label37.Text = "手すり"
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel10.Controls.Add(Me.RadioButton15)
        Me.Panel10.Controls.Add(Me.RadioButton14)
        Me.Panel10.Location = New System.Drawing.Point(84, 70)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(262, 22)
        Me.Panel10.TabIndex = 4
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.ForeColor = System.Drawing.Color.Black
        Me.RadioButton15.Location = New System.Drawing.Point(22, 2)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton15.TabIndex = 0
        Me.RadioButton15.TabStop = True
        Me.RadioButton15.Tag = "トイレ_段差,varchar,10,有"
        Me.RadioButton15.Text = "有"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.ForeColor = System.Drawing.Color.Black
        Me.RadioButton14.Location = New System.Drawing.Point(88, 2)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton14.TabIndex = 1
        Me.RadioButton14.TabStop = True
        Me.RadioButton14.Tag = "トイレ_段差,varchar,10,無"
        Me.RadioButton14.Text = "無"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel9.Controls.Add(Me.RadioButton17)
        Me.Panel9.Controls.Add(Me.RadioButton16)
        Me.Panel9.Location = New System.Drawing.Point(84, 46)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(262, 22)
        Me.Panel9.TabIndex = 2
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.ForeColor = System.Drawing.Color.Black
        Me.RadioButton17.Location = New System.Drawing.Point(22, 2)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton17.TabIndex = 0
        Me.RadioButton17.TabStop = True
        Me.RadioButton17.Tag = "トイレ_手すり,varchar,10,有"
        Me.RadioButton17.Text = "有"
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.ForeColor = System.Drawing.Color.Black
        Me.RadioButton16.Location = New System.Drawing.Point(88, 2)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton16.TabIndex = 1
        Me.RadioButton16.TabStop = True
        Me.RadioButton16.Tag = "トイレ_手すり,varchar,10,無"
        Me.RadioButton16.Text = "無"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Controls.Add(Me.RadioButton19)
        Me.Panel8.Controls.Add(Me.RadioButton18)
        Me.Panel8.Controls.Add(Me.RadioButton10)
        Me.Panel8.Location = New System.Drawing.Point(30, 18)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(262, 25)
        Me.Panel8.TabIndex = 0
        '
        'RadioButton19
        '
        Me.RadioButton19.AutoSize = True
        Me.RadioButton19.ForeColor = System.Drawing.Color.Black
        Me.RadioButton19.Location = New System.Drawing.Point(6, 3)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton19.TabIndex = 0
        Me.RadioButton19.TabStop = True
        Me.RadioButton19.Tag = "トイレ,varchar,20,和式"
        Me.RadioButton19.Text = "和式"
        Me.RadioButton19.UseVisualStyleBackColor = True
        '
        'RadioButton18
        '
        Me.RadioButton18.AutoSize = True
        Me.RadioButton18.ForeColor = System.Drawing.Color.Black
        Me.RadioButton18.Location = New System.Drawing.Point(142, 3)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(107, 16)
        Me.RadioButton18.TabIndex = 2
        Me.RadioButton18.TabStop = True
        Me.RadioButton18.Tag = "トイレ,varchar,20,ウォシュレット"
        Me.RadioButton18.Text = "ウォシュレット"
        Me.RadioButton18.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.ForeColor = System.Drawing.Color.Black
        Me.RadioButton10.Location = New System.Drawing.Point(76, 3)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton10.TabIndex = 1
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Tag = "トイレ,varchar,20,洋式"
        Me.RadioButton10.Text = "洋式"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label41)
        Me.GroupBox11.Controls.Add(Me.Label43)
        Me.GroupBox11.Controls.Add(Me.Label40)
        Me.GroupBox11.Controls.Add(Me.Panel7)
        Me.GroupBox11.Controls.Add(Me.Panel5)
        Me.GroupBox11.Controls.Add(Me.Panel6)
        Me.GroupBox11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox11.Location = New System.Drawing.Point(6, 188)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(447, 87)
        Me.GroupBox11.TabIndex = 2
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "居室"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(38, 43)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(41, 12)
        Me.Label41.TabIndex = 2
        Me.Label41.Text = "冷暖房"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Location = New System.Drawing.Point(35, 17)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(53, 12)
        Me.Label43.TabIndex = 0
        Me.Label43.Text = "専用居室"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(43, 66)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(29, 12)
        Me.Label40.TabIndex = 4
        Me.Label40.Text = "段差"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Controls.Add(Me.RadioButton7)
        Me.Panel7.Controls.Add(Me.RadioButton13)
        Me.Panel7.Location = New System.Drawing.Point(110, 60)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(262, 22)
        Me.Panel7.TabIndex = 5
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.ForeColor = System.Drawing.Color.Black
        Me.RadioButton7.Location = New System.Drawing.Point(6, 2)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton7.TabIndex = 0
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Tag = "居室_段差,varchar,10,有"
        Me.RadioButton7.Text = "有"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.ForeColor = System.Drawing.Color.Black
        Me.RadioButton13.Location = New System.Drawing.Point(126, 1)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton13.TabIndex = 1
        Me.RadioButton13.TabStop = True
        Me.RadioButton13.Tag = "居室_段差,varchar,10,無"
        Me.RadioButton13.Text = "無"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.RadioButton32)
        Me.Panel5.Controls.Add(Me.RadioButton33)
        Me.Panel5.Controls.Add(Me.TextBox7)
        Me.Panel5.Controls.Add(Me.Label42)
        Me.Panel5.Location = New System.Drawing.Point(110, 11)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(262, 25)
        Me.Panel5.TabIndex = 1
        '
        'RadioButton32
        '
        Me.RadioButton32.AutoSize = True
        Me.RadioButton32.ForeColor = System.Drawing.Color.Black
        Me.RadioButton32.Location = New System.Drawing.Point(126, 3)
        Me.RadioButton32.Name = "RadioButton32"
        Me.RadioButton32.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton32.TabIndex = 1
        Me.RadioButton32.TabStop = True
        Me.RadioButton32.Tag = "居室_専用居室,varchar,10,無"
        Me.RadioButton32.Text = "無"
        Me.RadioButton32.UseVisualStyleBackColor = True
        '
        'RadioButton33
        '
        Me.RadioButton33.AutoSize = True
        Me.RadioButton33.ForeColor = System.Drawing.Color.Black
        Me.RadioButton33.Location = New System.Drawing.Point(6, 3)
        Me.RadioButton33.Name = "RadioButton33"
        Me.RadioButton33.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton33.TabIndex = 0
        Me.RadioButton33.TabStop = True
        Me.RadioButton33.Tag = "居室_専用居室,varchar,10,有"
        Me.RadioButton33.Text = "有"
        Me.RadioButton33.UseVisualStyleBackColor = True
        '
        'TextBox7
        '
        Me.TextBox7.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox7.Location = New System.Drawing.Point(58, 2)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(31, 19)
        Me.TextBox7.TabIndex = 2
        Me.TextBox7.Tag = "居室_専用居_テキスト,varchar,3"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(41, 7)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(77, 12)
        Me.Label42.TabIndex = 118
        Me.Label42.Text = "（　　　畳）"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.RadioButton31)
        Me.Panel6.Controls.Add(Me.RadioButton25)
        Me.Panel6.Location = New System.Drawing.Point(110, 37)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(262, 22)
        Me.Panel6.TabIndex = 3
        '
        'RadioButton31
        '
        Me.RadioButton31.AutoSize = True
        Me.RadioButton31.ForeColor = System.Drawing.Color.Black
        Me.RadioButton31.Location = New System.Drawing.Point(6, 2)
        Me.RadioButton31.Name = "RadioButton31"
    End Sub

End Class
