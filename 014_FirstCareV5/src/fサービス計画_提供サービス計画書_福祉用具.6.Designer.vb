Partial Class fサービス計画_提供サービス計画書_福祉用具
    Inherits System.Windows.Forms.Form

    'メモ:  以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        '
        'Date説明日
        '
        Me.Date説明日.Name = "Date説明日"
        Me.Date説明日.NotChanging = False
        Me.Date説明日.Size = New System.Drawing.Size(125, 19)
        Me.Date説明日.TabIndex = 0
        Me.Date説明日.Tag = "説明日,datetime"
        '
        'grp説明担当者名
        '
        Me.grp説明担当者名.Controls.Add(Me.cmb説明担当者名)
        Me.grp説明担当者名.Location = New System.Drawing.Point(586, 119)
        Me.grp説明担当者名.Name = "grp説明担当者名"
        Me.grp説明担当者名.Size = New System.Drawing.Size(135, 46)
        Me.grp説明担当者名.TabIndex = 9
        Me.grp説明担当者名.TabStop = False
        Me.grp説明担当者名.Text = "説明担当者名"
        '
        'cmb説明担当者名
        '
        Me.cmb説明担当者名.FormattingEnabled = True
        Me.cmb説明担当者名.Location = New System.Drawing.Point(6, 17)
        Me.cmb説明担当者名.Name = "cmb説明担当者名"
        Me.cmb説明担当者名.Size = New System.Drawing.Size(121, 20)
        Me.cmb説明担当者名.TabIndex = 0
        Me.cmb説明担当者名.Tag = "説明担当者名,varchar,50"
        '
        'lblTitle2
        '
        Me.lblTitle2.AutoSize = True
        Me.lblTitle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lblTitle2.Location = New System.Drawing.Point(733, 124)
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.Size = New System.Drawing.Size(253, 12)
        Me.lblTitle2.TabIndex = 23
        Me.lblTitle2.Text = "『一般社団法人　全国福祉用具専門相談員協会』"
        '
        'lblTitle1
        '
        Me.lblTitle1.AutoSize = True
        Me.lblTitle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lblTitle1.Location = New System.Drawing.Point(721, 109)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(167, 12)
        Me.lblTitle1.TabIndex = 22
        Me.lblTitle1.Text = "※福祉用具個別援助計画書は、"
        '
        'btn削除
        '
        Me.btn削除.ForeColor = System.Drawing.Color.Black
        Me.btn削除.Location = New System.Drawing.Point(924, 45)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(49, 22)
        Me.btn削除.TabIndex = 4
        Me.btn削除.Tag = "削除"
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        '
        'btn新規
        '
        Me.btn新規.Location = New System.Drawing.Point(735, 45)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Size = New System.Drawing.Size(59, 22)
        Me.btn新規.TabIndex = 1
        Me.btn新規.Tag = "新規"
        Me.btn新規.Text = "新規"
        Me.btn新規.UseVisualStyleBackColor = True
        '
        'lblTitle3
        '
        Me.lblTitle3.AutoSize = True
        Me.lblTitle3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle3.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lblTitle3.Location = New System.Drawing.Point(733, 140)
        Me.lblTitle3.Name = "lblTitle3"
        Me.lblTitle3.Size = New System.Drawing.Size(185, 12)
        Me.lblTitle3.TabIndex = 24
        Me.lblTitle3.Text = "「ふくせん福祉用具個別援助計画書」"
        '
        'lblTitle4
        '
        Me.lblTitle4.AutoSize = True
        Me.lblTitle4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle4.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lblTitle4.Location = New System.Drawing.Point(733, 155)
        Me.lblTitle4.Name = "lblTitle4"
        Me.lblTitle4.Size = New System.Drawing.Size(220, 12)
        Me.lblTitle4.TabIndex = 25
        Me.lblTitle4.Text = "「ふくせんモニタリングシート」に準拠しています。"
        '
        'gb基準年月
        '
        Me.gb基準年月.Controls.Add(Me.cmb福祉用具基準年月)
        Me.gb基準年月.Location = New System.Drawing.Point(28, 119)
        Me.gb基準年月.Name = "gb基準年月"
        Me.gb基準年月.Size = New System.Drawing.Size(115, 46)
        Me.gb基準年月.TabIndex = 204
        Me.gb基準年月.TabStop = False
        Me.gb基準年月.Text = "基準年月"
        '
        'cmb福祉用具基準年月
        '
        Me.cmb福祉用具基準年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb福祉用具基準年月.Enabled = False
        Me.cmb福祉用具基準年月.FormattingEnabled = True
        Me.cmb福祉用具基準年月.Location = New System.Drawing.Point(6, 17)
        Me.cmb福祉用具基準年月.Name = "cmb福祉用具基準年月"
        Me.cmb福祉用具基準年月.Size = New System.Drawing.Size(100, 20)
        Me.cmb福祉用具基準年月.TabIndex = 8
        Me.cmb福祉用具基準年月.TabStop = False
        Me.cmb福祉用具基準年月.Tag = "基準年月,varchar,6"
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
        Me.My利用者パネル1._My申請区分 = "　----"
        Me.My利用者パネル1._My要介護度 = ""
        Me.My利用者パネル1._My認定有効期間_文字色 = System.Drawing.Color.Black
        Me.My利用者パネル1._My認定有効期間_終了日 = New Date(CType(0, Long))
        Me.My利用者パネル1._My認定有効期間_開始日 = New Date(CType(0, Long))
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(712, 56)
        Me.My利用者パネル1.TabIndex = 0
        '
        'fサービス計画_提供サービス計画書_福祉用具
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.gb基準年月)
        Me.Controls.Add(Me.grp説明担当者名)
        Me.Controls.Add(Me.grp説明日)
        Me.Controls.Add(Me.lblTitle4)
        Me.Controls.Add(Me.lblTitle3)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn新規)
        Me.Controls.Add(Me.lblTitle2)
        Me.Controls.Add(Me.lblTitle1)
        Me.Controls.Add(Me.Tab福祉用具計画書)
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.grp福祉用具専門相談員)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.cmb計画作成日)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fサービス計画_提供サービス計画書_福祉用具"
        Me.ShowInTaskbar = False
        Me.Text = "f利用者_被保画面"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.grp福祉用具専門相談員.ResumeLayout(False)
        Me.Tab福祉用具計画書.ResumeLayout(False)
        Me.Tab利用者情報.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Tab相談内容.ResumeLayout(False)
        Me.Tab相談内容.PerformLayout()
        Me.Tab身体状況ADL.ResumeLayout(False)
        Me.pnl身体状況ADL.ResumeLayout(False)
        Me.pnl身体状況ADL.PerformLayout()
        Me.pnl身体状況_ADL_固定.ResumeLayout(False)
        Me.pnl身体状況_ADL_固定.PerformLayout()
        Me.grp日常生活自立度判定基準.ResumeLayout(False)
        Me.grp日常生活自立度判定基準.PerformLayout()
        Me.pnl意思の伝達.ResumeLayout(False)
        Me.pnl意思の伝達.PerformLayout()
        Me.pnl更衣.ResumeLayout(False)
        Me.pnl更衣.PerformLayout()
        Me.pnl食事.ResumeLayout(False)
        Me.pnl食事.PerformLayout()
        Me.pnl屋外歩行.ResumeLayout(False)
        Me.pnl屋外歩行.PerformLayout()
        Me.p_屋内歩行.ResumeLayout(False)
        Me.p_屋内歩行.PerformLayout()
        Me.p_歩行.ResumeLayout(False)
        Me.p_歩行.PerformLayout()
        Me.p_立ち上がり.ResumeLayout(False)
        Me.p_立ち上がり.PerformLayout()
        Me.p_移乗.ResumeLayout(False)
        Me.p_移乗.PerformLayout()
        Me.p_起き上がり.ResumeLayout(False)
        Me.p_起き上がり.PerformLayout()
        Me.p_寝返り.ResumeLayout(False)
        Me.p_寝返り.PerformLayout()
        Me.p_入浴.ResumeLayout(False)
        Me.p_入浴.PerformLayout()
        Me.p_座位.ResumeLayout(False)
        Me.p_座位.PerformLayout()
        Me.p_排泄.ResumeLayout(False)
        Me.p_排泄.PerformLayout()
        Me.p_移動.ResumeLayout(False)
        Me.p_移動.PerformLayout()
        Me.Tab介護環境.ResumeLayout(False)
        Me.gb_本人の気持ち.ResumeLayout(False)
        Me.gb_本人の気持ち.PerformLayout()
        Me.p_本人の気持ち.ResumeLayout(False)
        Me.p_本人の気持ち.PerformLayout()
        Me.gb_特記事項.ResumeLayout(False)
        Me.gb_特記事項.PerformLayout()
        Me.grp他のサービス利用状況.ResumeLayout(False)
        Me.grp他のサービス利用状況.PerformLayout()
        Me.gb_利用福祉用具.ResumeLayout(False)
        Me.gb_利用福祉用具.PerformLayout()
        Me.gb_自立度.ResumeLayout(False)
        Me.gb_自立度.PerformLayout()
        Me.gb_家族主介護者.ResumeLayout(False)
        Me.gb_家族主介護者.PerformLayout()
        Me.Tab意欲意向.ResumeLayout(False)
        Me.gb_利用者の意欲意向.ResumeLayout(False)
        Me.gb_利用者の意欲意向.PerformLayout()
        Me.p_本人の気持ち_new.ResumeLayout(False)
        Me.p_本人の気持ち_new.PerformLayout()
        Me.Tab居宅サービス計画.ResumeLayout(False)
        Me.gb_生活全般の解決すべき課題.ResumeLayout(False)
        Me.gb_生活全般の解決すべき課題.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.gp_居住サービス計画_本人家族生活意向.ResumeLayout(False)
        Me.gp_居住サービス計画_本人家族生活意向.PerformLayout()
        Me.Tab住環境.ResumeLayout(False)
        Me.Tab住環境.PerformLayout()
        Me.p_エレベーター有無.ResumeLayout(False)
        Me.p_エレベーター有無.PerformLayout()
        Me.p_住居.ResumeLayout(False)
        Me.p_住居.PerformLayout()
        Me.Tab必要な理由.ResumeLayout(False)
        Me.pnl必要な理由.ResumeLayout(False)
        Me.tlp福祉用具が必要な理由Header.ResumeLayout(False)
        Me.Pnl福祉用具が必要な理由一覧.ResumeLayout(False)
        Me.Tab提案福祉用具.ResumeLayout(False)
        Me.pnl提案福祉用具.ResumeLayout(False)
        Me.pnl提案福祉用具.PerformLayout()
        Me.tlp提案福祉用具Header.ResumeLayout(False)
        Me.Pnl提案福祉用具一覧.ResumeLayout(False)
        Me.Tab課題目標.ResumeLayout(False)
        Me.pnl課題目標.ResumeLayout(False)
        Me.tlp課題目標Header.ResumeLayout(False)
        Me.Pnl課題と目標一覧.ResumeLayout(False)
        Me.Tab選定福祉用具.ResumeLayout(False)
        Me.Tab選定福祉用具.PerformLayout()
        Me.tlp選定福祉用具Header.ResumeLayout(False)
        Me.Pnl選定福祉用具一覧.ResumeLayout(False)
        Me.grp納入予定日.ResumeLayout(False)
        Me.Tab福祉用具利用目標.ResumeLayout(False)
        Me.Tab福祉用具利用目標.PerformLayout()
        Me.Tab留意点.ResumeLayout(False)
        Me.Tab留意点.PerformLayout()
        Me.Tabモニタリング.ResumeLayout(False)
        Me.Tabモニタリング.PerformLayout()
        Me.p_見直しの必要性.ResumeLayout(False)
        Me.p_見直しの必要性.PerformLayout()
        Me.p_介護環境2の変化.ResumeLayout(False)
        Me.p_介護環境2の変化.PerformLayout()
        Me.p_介護環境1の変化.ResumeLayout(False)
        Me.p_介護環境1の変化.PerformLayout()
        Me.p_意欲意向等の変化.ResumeLayout(False)
        Me.p_意欲意向等の変化.PerformLayout()
        Me.p_身体状況ADLの変化.ResumeLayout(False)
        Me.p_身体状況ADLの変化.PerformLayout()
        Me.p_確認手段.ResumeLayout(False)
        Me.p_確認手段.PerformLayout()
        Me.p_お話を伺った人.ResumeLayout(False)
        Me.p_お話を伺った人.PerformLayout()
        Me.grp説明日.ResumeLayout(False)
        Me.grp説明担当者名.ResumeLayout(False)
        Me.gb基準年月.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
