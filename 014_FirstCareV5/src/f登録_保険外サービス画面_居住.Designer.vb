<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f登録_保険外サービス画面_居住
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lbl_タイトル_課金コード = New System.Windows.Forms.Label()
        Me.lbl_タイトル_課金名称 = New System.Windows.Forms.Label()
        Me.lbl_タイトル_課金名称_かな = New System.Windows.Forms.Label()
        Me.lbl_タイトル_課金単位 = New System.Windows.Forms.Label()
        Me.My登録情報_保険外サービスPageButton1 = New FirstCareV5.My登録情報_保険外サービスPageButton()
        Me.btn新規作成 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.chk無効も表示 = New System.Windows.Forms.CheckBox()
        Me.chk月単位を表示 = New System.Windows.Forms.CheckBox()
        Me.chk日_随時を表示 = New System.Windows.Forms.CheckBox()
        Me.btn上へ移動 = New System.Windows.Forms.Button()
        Me.btn下へ移動 = New System.Windows.Forms.Button()
        Me.lbl件数 = New System.Windows.Forms.Label()
        Me.lst有料サービス = New FirstCareV5.My一覧SelectList()
        Me.grp基本 = New System.Windows.Forms.GroupBox()
        Me.txt課金コード = New System.Windows.Forms.TextBox()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.txt名称_かな = New System.Windows.Forms.TextBox()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.chk無効 = New System.Windows.Forms.CheckBox()
        Me.txt無効理由 = New System.Windows.Forms.TextBox()
        Me.txt名称 = New System.Windows.Forms.TextBox()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.txt利用者請求書用課金名称 = New System.Windows.Forms.TextBox()
        Me.lbl_4 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.lbl仕訳科目ID = New System.Windows.Forms.Label()
        Me.txt仕訳科目ID = New System.Windows.Forms.TextBox()
        Me.grp課金単位 = New System.Windows.Forms.GroupBox()
        Me.radio課金単位_月単位 = New System.Windows.Forms.RadioButton()
        Me.hist課金単位名_月単位 = New FirstCareV5.MyHistoryCombo()
        Me.chk回数_単価を印刷しない_月単位 = New System.Windows.Forms.CheckBox()
        Me.chk前月から複写の対象とする = New System.Windows.Forms.CheckBox()
        Me.radio課金単位_日単位 = New System.Windows.Forms.RadioButton()
        Me.hist課金単位名_日単位 = New FirstCareV5.MyHistoryCombo()
        Me.chk回数_単価を印刷しない_日単位 = New System.Windows.Forms.CheckBox()
        Me.chk日単位の翌月以降への一括複写対象とする = New System.Windows.Forms.CheckBox()
        Me.radio課金単位_随時 = New System.Windows.Forms.RadioButton()
        Me.hist課金単位名_随時 = New FirstCareV5.MyHistoryCombo()
        Me.chk回数_単価を印刷しない_随時 = New System.Windows.Forms.CheckBox()
        Me.grp料金 = New System.Windows.Forms.GroupBox()
        Me.radio料金_固定 = New System.Windows.Forms.RadioButton()
        Me.num金額_本体 = New FirstCareV5.MyNumeric()
        Me.num金額 = New FirstCareV5.MyNumeric()
        Me.chk金額を表示しない = New System.Windows.Forms.CheckBox()
        Me.grp月単位で日数による金額 = New System.Windows.Forms.GroupBox()
        Me.lbl月末28 = New System.Windows.Forms.Label()
        Me.num単価_28日_本体 = New FirstCareV5.MyNumeric()
        Me.num単価_28日 = New FirstCareV5.MyNumeric()
        Me.lbl月末29 = New System.Windows.Forms.Label()
        Me.num単価_29日_本体 = New FirstCareV5.MyNumeric()
        Me.num単価_29日 = New FirstCareV5.MyNumeric()
        Me.lbl月末30 = New System.Windows.Forms.Label()
        Me.num単価_30日_本体 = New FirstCareV5.MyNumeric()
        Me.num単価_30日 = New FirstCareV5.MyNumeric()
        Me.lbl月末31 = New System.Windows.Forms.Label()
        Me.num単価_31日_本体 = New FirstCareV5.MyNumeric()
        Me.num単価_31日 = New FirstCareV5.MyNumeric()
        Me.radio料金_指定 = New System.Windows.Forms.RadioButton()
        Me.chk初期値あり = New System.Windows.Forms.CheckBox()
        Me.numデフォルト金額_本体 = New FirstCareV5.MyNumeric()
        Me.numデフォルト金額 = New FirstCareV5.MyNumeric()
        Me.grp税区分 = New System.Windows.Forms.GroupBox()
        Me.radio税区分_課税 = New System.Windows.Forms.RadioButton()
        Me.radio税区分_軽減税率 = New System.Windows.Forms.RadioButton()
        Me.chk税区分_軽減税率_食事関連項目 = New System.Windows.Forms.CheckBox()
        Me.radio税区分_非課税 = New System.Windows.Forms.RadioButton()
        Me.radio税区分_対象外 = New System.Windows.Forms.RadioButton()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.grp備考 = New System.Windows.Forms.GroupBox()
        Me.txt備考 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lbl_タイトル_課金コード
        '
        Me.lbl_タイトル_課金コード.Location = New System.Drawing.Point(10, 8)
        Me.lbl_タイトル_課金コード.Size = New System.Drawing.Size(80, 23)
        Me.lbl_タイトル_課金コード.Name = "lbl_タイトル_課金コード"
        Me.lbl_タイトル_課金コード.Text = ""
        Me.Controls.Add(Me.lbl_タイトル_課金コード)
        '
        'lbl_タイトル_課金名称
        '
        Me.lbl_タイトル_課金名称.Location = New System.Drawing.Point(100, 8)
        Me.lbl_タイトル_課金名称.Size = New System.Drawing.Size(260, 23)
        Me.lbl_タイトル_課金名称.Name = "lbl_タイトル_課金名称"
        Me.lbl_タイトル_課金名称.Text = ""
        Me.Controls.Add(Me.lbl_タイトル_課金名称)
        '
        'lbl_タイトル_課金名称_かな
        '
        Me.lbl_タイトル_課金名称_かな.Location = New System.Drawing.Point(100, 24)
        Me.lbl_タイトル_課金名称_かな.Size = New System.Drawing.Size(260, 23)
        Me.lbl_タイトル_課金名称_かな.Name = "lbl_タイトル_課金名称_かな"
        Me.lbl_タイトル_課金名称_かな.Text = ""
        Me.Controls.Add(Me.lbl_タイトル_課金名称_かな)
        '
        'lbl_タイトル_課金単位
        '
        Me.lbl_タイトル_課金単位.Location = New System.Drawing.Point(370, 8)
        Me.lbl_タイトル_課金単位.Size = New System.Drawing.Size(120, 23)
        Me.lbl_タイトル_課金単位.Name = "lbl_タイトル_課金単位"
        Me.lbl_タイトル_課金単位.Text = ""
        Me.Controls.Add(Me.lbl_タイトル_課金単位)
        '
        'My登録情報_保険外サービスPageButton1
        '
        Me.My登録情報_保険外サービスPageButton1.Location = New System.Drawing.Point(660, 2)
        Me.My登録情報_保険外サービスPageButton1.Size = New System.Drawing.Size(330, 36)
        Me.My登録情報_保険外サービスPageButton1.Name = "My登録情報_保険外サービスPageButton1"
        Me.Controls.Add(Me.My登録情報_保険外サービスPageButton1)
        '
        'btn新規作成
        '
        Me.btn新規作成.Location = New System.Drawing.Point(10, 45)
        Me.btn新規作成.Size = New System.Drawing.Size(120, 23)
        Me.btn新規作成.Name = "btn新規作成"
        Me.btn新規作成.Tag = "新規"
        Me.btn新規作成.Text = "新規作成"
        Me.btn新規作成.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn新規作成)
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(140, 45)
        Me.btn保存.Size = New System.Drawing.Size(120, 23)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn保存)
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(270, 45)
        Me.btn削除.Size = New System.Drawing.Size(120, 23)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Tag = "削除"
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn削除)
        '
        'chk無効も表示
        '
        Me.chk無効も表示.Location = New System.Drawing.Point(420, 45)
        Me.chk無効も表示.Size = New System.Drawing.Size(100, 23)
        Me.chk無効も表示.Name = "chk無効も表示"
        Me.chk無効も表示.Text = "無効も表示"
        Me.chk無効も表示.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.chk無効も表示)
        '
        'chk月単位を表示
        '
        Me.chk月単位を表示.Location = New System.Drawing.Point(530, 45)
        Me.chk月単位を表示.Size = New System.Drawing.Size(110, 23)
        Me.chk月単位を表示.Name = "chk月単位を表示"
        Me.chk月単位を表示.Text = "月単位を表示"
        Me.chk月単位を表示.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.chk月単位を表示)
        '
        'chk日_随時を表示
        '
        Me.chk日_随時を表示.Location = New System.Drawing.Point(650, 45)
        Me.chk日_随時を表示.Size = New System.Drawing.Size(120, 23)
        Me.chk日_随時を表示.Name = "chk日_随時を表示"
        Me.chk日_随時を表示.Text = "日・随時を表示"
        Me.chk日_随時を表示.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.chk日_随時を表示)
        '
        'btn上へ移動
        '
        Me.btn上へ移動.Location = New System.Drawing.Point(780, 45)
        Me.btn上へ移動.Size = New System.Drawing.Size(60, 23)
        Me.btn上へ移動.Name = "btn上へ移動"
        Me.btn上へ移動.Text = "上へ"
        Me.btn上へ移動.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn上へ移動)
        '
        'btn下へ移動
        '
        Me.btn下へ移動.Location = New System.Drawing.Point(850, 45)
        Me.btn下へ移動.Size = New System.Drawing.Size(60, 23)
        Me.btn下へ移動.Name = "btn下へ移動"
        Me.btn下へ移動.Text = "下へ"
        Me.btn下へ移動.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn下へ移動)
        '
        'lbl件数
        '
        Me.lbl件数.Location = New System.Drawing.Point(920, 50)
        Me.lbl件数.Size = New System.Drawing.Size(120, 23)
        Me.lbl件数.Name = "lbl件数"
        Me.lbl件数.Text = "0 件"
        Me.lbl件数.AutoSize = True
        Me.Controls.Add(Me.lbl件数)
        '
        'lst有料サービス
        '
        Me.lst有料サービス.Location = New System.Drawing.Point(10, 72)
        Me.lst有料サービス.Size = New System.Drawing.Size(980, 170)
        Me.lst有料サービス.Name = "lst有料サービス"
        Me.Controls.Add(Me.lst有料サービス)
        '
        'grp基本
        '
        Me.grp基本.Location = New System.Drawing.Point(10, 248)
        Me.grp基本.Size = New System.Drawing.Size(980, 110)
        Me.grp基本.Name = "grp基本"
        Me.grp基本.Text = "居住サービス"
        Me.Controls.Add(Me.grp基本)
        Me.lbl_1.AutoSize = True
        Me.lbl_1.Location = New System.Drawing.Point(10, 26)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Text = "コード"
        Me.grp基本.Controls.Add(Me.lbl_1)
        '
        'txt課金コード
        '
        Me.txt課金コード.Location = New System.Drawing.Point(120, 22)
        Me.txt課金コード.Size = New System.Drawing.Size(80, 23)
        Me.txt課金コード.Name = "txt課金コード"
        Me.txt課金コード.Tag = "課金コード,varchar,10"
        Me.grp基本.Controls.Add(Me.txt課金コード)
        Me.lbl_2.AutoSize = True
        Me.lbl_2.Location = New System.Drawing.Point(210, 26)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Text = "ふりがな"
        Me.grp基本.Controls.Add(Me.lbl_2)
        '
        'txt名称_かな
        '
        Me.txt名称_かな.Location = New System.Drawing.Point(320, 22)
        Me.txt名称_かな.Size = New System.Drawing.Size(250, 23)
        Me.txt名称_かな.Name = "txt名称_かな"
        Me.txt名称_かな.Tag = "名称カナ,varchar,50"
        Me.grp基本.Controls.Add(Me.txt名称_かな)
        '
        'chk無効
        '
        Me.chk無効.Location = New System.Drawing.Point(580, 22)
        Me.chk無効.Size = New System.Drawing.Size(60, 23)
        Me.chk無効.Name = "chk無効"
        Me.chk無効.Tag = "有効フラグ,varchar,1,反"
        Me.chk無効.Text = "無効"
        Me.chk無効.UseVisualStyleBackColor = True
        Me.grp基本.Controls.Add(Me.chk無効)
        '
        'txt無効理由
        '
        Me.txt無効理由.Location = New System.Drawing.Point(650, 22)
        Me.txt無効理由.Size = New System.Drawing.Size(150, 23)
        Me.txt無効理由.Name = "txt無効理由"
        Me.txt無効理由.Tag = "無効理由,varchar,50"
        Me.grp基本.Controls.Add(Me.txt無効理由)
        Me.lbl_3.AutoSize = True
        Me.lbl_3.Location = New System.Drawing.Point(10, 57)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Text = "名称"
        Me.grp基本.Controls.Add(Me.lbl_3)
        '
        'txt名称
        '
        Me.txt名称.Location = New System.Drawing.Point(120, 53)
        Me.txt名称.Size = New System.Drawing.Size(300, 23)
        Me.txt名称.Name = "txt名称"
        Me.txt名称.Tag = "課金名称,varchar,50"
        Me.grp基本.Controls.Add(Me.txt名称)
        Me.lbl_4.AutoSize = True
        Me.lbl_4.Location = New System.Drawing.Point(430, 57)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.Text = "請求書用名称"
        Me.grp基本.Controls.Add(Me.lbl_4)
        '
        'txt利用者請求書用課金名称
        '
        Me.txt利用者請求書用課金名称.Location = New System.Drawing.Point(540, 53)
        Me.txt利用者請求書用課金名称.Size = New System.Drawing.Size(300, 23)
        Me.txt利用者請求書用課金名称.Name = "txt利用者請求書用課金名称"
        Me.txt利用者請求書用課金名称.Tag = "利用者請求書用課金名称,varchar,50"
        Me.grp基本.Controls.Add(Me.txt利用者請求書用課金名称)
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(10, 81)
        Me.ComboBox1.Size = New System.Drawing.Size(250, 23)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Tag = "対象_サービス種類,varchar,10"
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grp基本.Controls.Add(Me.ComboBox1)
        '
        'lbl仕訳科目ID
        '
        Me.lbl仕訳科目ID.Location = New System.Drawing.Point(280, 85)
        Me.lbl仕訳科目ID.Size = New System.Drawing.Size(120, 23)
        Me.lbl仕訳科目ID.Name = "lbl仕訳科目ID"
        Me.lbl仕訳科目ID.Text = "仕訳科目ID"
        Me.lbl仕訳科目ID.AutoSize = True
        Me.grp基本.Controls.Add(Me.lbl仕訳科目ID)
        '
        'txt仕訳科目ID
        '
        Me.txt仕訳科目ID.Location = New System.Drawing.Point(360, 81)
        Me.txt仕訳科目ID.Size = New System.Drawing.Size(120, 23)
        Me.txt仕訳科目ID.Name = "txt仕訳科目ID"
        Me.txt仕訳科目ID.Tag = "仕訳科目ID,varchar,20"
        Me.grp基本.Controls.Add(Me.txt仕訳科目ID)
        '
        'grp課金単位
        '
        Me.grp課金単位.Location = New System.Drawing.Point(10, 362)
        Me.grp課金単位.Size = New System.Drawing.Size(980, 50)
        Me.grp課金単位.Name = "grp課金単位"
        Me.grp課金単位.Text = "課金単位"
        Me.Controls.Add(Me.grp課金単位)
        '
        'radio課金単位_月単位
        '
        Me.radio課金単位_月単位.Location = New System.Drawing.Point(10, 22)
        Me.radio課金単位_月単位.Size = New System.Drawing.Size(80, 23)
        Me.radio課金単位_月単位.Name = "radio課金単位_月単位"
        Me.radio課金単位_月単位.Tag = "課金単位,varchar,10,1.月単位"
        Me.radio課金単位_月単位.Text = "月単位"
        Me.radio課金単位_月単位.UseVisualStyleBackColor = True
        Me.grp課金単位.Controls.Add(Me.radio課金単位_月単位)
        '
        'hist課金単位名_月単位
        '
        Me.hist課金単位名_月単位.Location = New System.Drawing.Point(100, 22)
        Me.hist課金単位名_月単位.Size = New System.Drawing.Size(60, 22)
        Me.hist課金単位名_月単位.Name = "hist課金単位名_月単位"
        Me.grp課金単位.Controls.Add(Me.hist課金単位名_月単位)
        '
        'chk回数_単価を印刷しない_月単位
        '
        Me.chk回数_単価を印刷しない_月単位.Location = New System.Drawing.Point(170, 22)
        Me.chk回数_単価を印刷しない_月単位.Size = New System.Drawing.Size(60, 23)
        Me.chk回数_単価を印刷しない_月単位.Name = "chk回数_単価を印刷しない_月単位"
        Me.chk回数_単価を印刷しない_月単位.Text = "回数なし"
        Me.chk回数_単価を印刷しない_月単位.UseVisualStyleBackColor = True
        Me.grp課金単位.Controls.Add(Me.chk回数_単価を印刷しない_月単位)
        '
        'chk前月から複写の対象とする
        '
        Me.chk前月から複写の対象とする.Location = New System.Drawing.Point(240, 22)
        Me.chk前月から複写の対象とする.Size = New System.Drawing.Size(110, 23)
        Me.chk前月から複写の対象とする.Name = "chk前月から複写の対象とする"
        Me.chk前月から複写の対象とする.Tag = "前月から複写の対象とする,varchar,1"
        Me.chk前月から複写の対象とする.Text = "前月から複写"
        Me.chk前月から複写の対象とする.UseVisualStyleBackColor = True
        Me.grp課金単位.Controls.Add(Me.chk前月から複写の対象とする)
        '
        'radio課金単位_日単位
        '
        Me.radio課金単位_日単位.Location = New System.Drawing.Point(360, 22)
        Me.radio課金単位_日単位.Size = New System.Drawing.Size(80, 23)
        Me.radio課金単位_日単位.Name = "radio課金単位_日単位"
        Me.radio課金単位_日単位.Tag = "課金単位,varchar,10,2.日単位"
        Me.radio課金単位_日単位.Text = "日単位"
        Me.radio課金単位_日単位.UseVisualStyleBackColor = True
        Me.grp課金単位.Controls.Add(Me.radio課金単位_日単位)
        '
        'hist課金単位名_日単位
        '
        Me.hist課金単位名_日単位.Location = New System.Drawing.Point(450, 22)
        Me.hist課金単位名_日単位.Size = New System.Drawing.Size(60, 22)
        Me.hist課金単位名_日単位.Name = "hist課金単位名_日単位"
        Me.grp課金単位.Controls.Add(Me.hist課金単位名_日単位)
        '
        'chk回数_単価を印刷しない_日単位
        '
        Me.chk回数_単価を印刷しない_日単位.Location = New System.Drawing.Point(520, 22)
        Me.chk回数_単価を印刷しない_日単位.Size = New System.Drawing.Size(60, 23)
        Me.chk回数_単価を印刷しない_日単位.Name = "chk回数_単価を印刷しない_日単位"
        Me.chk回数_単価を印刷しない_日単位.Text = "回数なし"
        Me.chk回数_単価を印刷しない_日単位.UseVisualStyleBackColor = True
        Me.grp課金単位.Controls.Add(Me.chk回数_単価を印刷しない_日単位)
        '
        'chk日単位の翌月以降への一括複写対象とする
        '
        Me.chk日単位の翌月以降への一括複写対象とする.Location = New System.Drawing.Point(590, 22)
        Me.chk日単位の翌月以降への一括複写対象とする.Size = New System.Drawing.Size(110, 23)
        Me.chk日単位の翌月以降への一括複写対象とする.Name = "chk日単位の翌月以降への一括複写対象とする"
        Me.chk日単位の翌月以降への一括複写対象とする.Tag = "日単位の翌月以降への一括複写対象とする,varchar,1"
        Me.chk日単位の翌月以降への一括複写対象とする.Text = "翌月以降へ複写"
        Me.chk日単位の翌月以降への一括複写対象とする.UseVisualStyleBackColor = True
        Me.grp課金単位.Controls.Add(Me.chk日単位の翌月以降への一括複写対象とする)
        '
        'radio課金単位_随時
        '
        Me.radio課金単位_随時.Location = New System.Drawing.Point(710, 22)
        Me.radio課金単位_随時.Size = New System.Drawing.Size(70, 23)
        Me.radio課金単位_随時.Name = "radio課金単位_随時"
        Me.radio課金単位_随時.Tag = "課金単位,varchar,10,3.随時"
        Me.radio課金単位_随時.Text = "随時"
        Me.radio課金単位_随時.UseVisualStyleBackColor = True
        Me.grp課金単位.Controls.Add(Me.radio課金単位_随時)
        '
        'hist課金単位名_随時
        '
        Me.hist課金単位名_随時.Location = New System.Drawing.Point(790, 22)
        Me.hist課金単位名_随時.Size = New System.Drawing.Size(60, 22)
        Me.hist課金単位名_随時.Name = "hist課金単位名_随時"
        Me.grp課金単位.Controls.Add(Me.hist課金単位名_随時)
        '
        'chk回数_単価を印刷しない_随時
        '
        Me.chk回数_単価を印刷しない_随時.Location = New System.Drawing.Point(860, 22)
        Me.chk回数_単価を印刷しない_随時.Size = New System.Drawing.Size(60, 23)
        Me.chk回数_単価を印刷しない_随時.Name = "chk回数_単価を印刷しない_随時"
        Me.chk回数_単価を印刷しない_随時.Text = "回数なし"
        Me.chk回数_単価を印刷しない_随時.UseVisualStyleBackColor = True
        Me.grp課金単位.Controls.Add(Me.chk回数_単価を印刷しない_随時)
        '
        'grp料金
        '
        Me.grp料金.Location = New System.Drawing.Point(10, 416)
        Me.grp料金.Size = New System.Drawing.Size(700, 200)
        Me.grp料金.Name = "grp料金"
        Me.grp料金.Text = "料金（本体／税込み）"
        Me.Controls.Add(Me.grp料金)
        '
        'radio料金_固定
        '
        Me.radio料金_固定.Location = New System.Drawing.Point(10, 22)
        Me.radio料金_固定.Size = New System.Drawing.Size(60, 23)
        Me.radio料金_固定.Name = "radio料金_固定"
        Me.radio料金_固定.Tag = "料金計算単位,varchar,10,1.固定"
        Me.radio料金_固定.Text = "固定"
        Me.radio料金_固定.UseVisualStyleBackColor = True
        Me.grp料金.Controls.Add(Me.radio料金_固定)
        '
        'num金額_本体
        '
        Me.num金額_本体.Location = New System.Drawing.Point(80, 20)
        Me.num金額_本体.Size = New System.Drawing.Size(70, 22)
        Me.num金額_本体.Name = "num金額_本体"
        Me.num金額_本体.Tag = "金額_本体,int"
        Me.grp料金.Controls.Add(Me.num金額_本体)
        '
        'num金額
        '
        Me.num金額.Location = New System.Drawing.Point(155, 20)
        Me.num金額.Size = New System.Drawing.Size(70, 22)
        Me.num金額.Name = "num金額"
        Me.num金額.Tag = "金額,int"
        Me.grp料金.Controls.Add(Me.num金額)
        '
        'chk金額を表示しない
        '
        Me.chk金額を表示しない.Location = New System.Drawing.Point(240, 20)
        Me.chk金額を表示しない.Size = New System.Drawing.Size(150, 23)
        Me.chk金額を表示しない.Name = "chk金額を表示しない"
        Me.chk金額を表示しない.Tag = "金額を表示しない,varchar,1"
        Me.chk金額を表示しない.Text = "金額を表示しない"
        Me.chk金額を表示しない.UseVisualStyleBackColor = True
        Me.grp料金.Controls.Add(Me.chk金額を表示しない)
        '
        'grp月単位で日数による金額
        '
        Me.grp月単位で日数による金額.Location = New System.Drawing.Point(10, 48)
        Me.grp月単位で日数による金額.Size = New System.Drawing.Size(680, 80)
        Me.grp月単位で日数による金額.Name = "grp月単位で日数による金額"
        Me.grp月単位で日数による金額.Text = "月末の日数による金額"
        Me.grp料金.Controls.Add(Me.grp月単位で日数による金額)
        '
        'lbl月末28
        '
        Me.lbl月末28.Location = New System.Drawing.Point(10, 24)
        Me.lbl月末28.Size = New System.Drawing.Size(120, 23)
        Me.lbl月末28.Name = "lbl月末28"
        Me.lbl月末28.Text = "28日"
        Me.lbl月末28.AutoSize = True
        Me.grp月単位で日数による金額.Controls.Add(Me.lbl月末28)
        '
        'num単価_28日_本体
        '
        Me.num単価_28日_本体.Location = New System.Drawing.Point(50, 20)
        Me.num単価_28日_本体.Size = New System.Drawing.Size(70, 22)
        Me.num単価_28日_本体.Name = "num単価_28日_本体"
        Me.num単価_28日_本体.Tag = "月単位_月末が28日のときの金額_本体,int"
        Me.grp月単位で日数による金額.Controls.Add(Me.num単価_28日_本体)
        '
        'num単価_28日
        '
        Me.num単価_28日.Location = New System.Drawing.Point(125, 20)
        Me.num単価_28日.Size = New System.Drawing.Size(70, 22)
        Me.num単価_28日.Name = "num単価_28日"
        Me.num単価_28日.Tag = "月単位_月末が28日のときの金額,int"
        Me.grp月単位で日数による金額.Controls.Add(Me.num単価_28日)
        '
        'lbl月末29
        '
        Me.lbl月末29.Location = New System.Drawing.Point(340, 24)
        Me.lbl月末29.Size = New System.Drawing.Size(120, 23)
        Me.lbl月末29.Name = "lbl月末29"
        Me.lbl月末29.Text = "29日"
        Me.lbl月末29.AutoSize = True
        Me.grp月単位で日数による金額.Controls.Add(Me.lbl月末29)
        '
        'num単価_29日_本体
        '
        Me.num単価_29日_本体.Location = New System.Drawing.Point(380, 20)
        Me.num単価_29日_本体.Size = New System.Drawing.Size(70, 22)
        Me.num単価_29日_本体.Name = "num単価_29日_本体"
        Me.num単価_29日_本体.Tag = "月単位_月末が29日のときの金額_本体,int"
        Me.grp月単位で日数による金額.Controls.Add(Me.num単価_29日_本体)
        '
        'num単価_29日
        '
        Me.num単価_29日.Location = New System.Drawing.Point(455, 20)
        Me.num単価_29日.Size = New System.Drawing.Size(70, 22)
        Me.num単価_29日.Name = "num単価_29日"
        Me.num単価_29日.Tag = "月単位_月末が29日のときの金額,int"
        Me.grp月単位で日数による金額.Controls.Add(Me.num単価_29日)
        '
        'lbl月末30
        '
        Me.lbl月末30.Location = New System.Drawing.Point(10, 52)
        Me.lbl月末30.Size = New System.Drawing.Size(120, 23)
        Me.lbl月末30.Name = "lbl月末30"
        Me.lbl月末30.Text = "30日"
        Me.lbl月末30.AutoSize = True
        Me.grp月単位で日数による金額.Controls.Add(Me.lbl月末30)
        '
        'num単価_30日_本体
        '
        Me.num単価_30日_本体.Location = New System.Drawing.Point(50, 48)
        Me.num単価_30日_本体.Size = New System.Drawing.Size(70, 22)
        Me.num単価_30日_本体.Name = "num単価_30日_本体"
        Me.num単価_30日_本体.Tag = "月単位_月末が30日のときの金額_本体,int"
        Me.grp月単位で日数による金額.Controls.Add(Me.num単価_30日_本体)
        '
        'num単価_30日
        '
        Me.num単価_30日.Location = New System.Drawing.Point(125, 48)
        Me.num単価_30日.Size = New System.Drawing.Size(70, 22)
        Me.num単価_30日.Name = "num単価_30日"
        Me.num単価_30日.Tag = "月単位_月末が30日のときの金額,int"
        Me.grp月単位で日数による金額.Controls.Add(Me.num単価_30日)
        '
        'lbl月末31
        '
        Me.lbl月末31.Location = New System.Drawing.Point(340, 52)
        Me.lbl月末31.Size = New System.Drawing.Size(120, 23)
        Me.lbl月末31.Name = "lbl月末31"
        Me.lbl月末31.Text = "31日"
        Me.lbl月末31.AutoSize = True
        Me.grp月単位で日数による金額.Controls.Add(Me.lbl月末31)
        '
        'num単価_31日_本体
        '
        Me.num単価_31日_本体.Location = New System.Drawing.Point(380, 48)
        Me.num単価_31日_本体.Size = New System.Drawing.Size(70, 22)
        Me.num単価_31日_本体.Name = "num単価_31日_本体"
        Me.num単価_31日_本体.Tag = "月単位_月末が31日のときの金額_本体,int"
        Me.grp月単位で日数による金額.Controls.Add(Me.num単価_31日_本体)
        '
        'num単価_31日
        '
        Me.num単価_31日.Location = New System.Drawing.Point(455, 48)
        Me.num単価_31日.Size = New System.Drawing.Size(70, 22)
        Me.num単価_31日.Name = "num単価_31日"
        Me.num単価_31日.Tag = "月単位_月末が31日のときの金額,int"
        Me.grp月単位で日数による金額.Controls.Add(Me.num単価_31日)
        '
        'radio料金_指定
        '
        Me.radio料金_指定.Location = New System.Drawing.Point(10, 140)
        Me.radio料金_指定.Size = New System.Drawing.Size(60, 23)
        Me.radio料金_指定.Name = "radio料金_指定"
        Me.radio料金_指定.Tag = "料金計算単位,varchar,10,2.指定"
        Me.radio料金_指定.Text = "指定"
        Me.radio料金_指定.UseVisualStyleBackColor = True
        Me.grp料金.Controls.Add(Me.radio料金_指定)
        '
        'chk初期値あり
        '
        Me.chk初期値あり.Location = New System.Drawing.Point(80, 140)
        Me.chk初期値あり.Size = New System.Drawing.Size(90, 23)
        Me.chk初期値あり.Name = "chk初期値あり"
        Me.chk初期値あり.Tag = "初期値あり,varchar,1"
        Me.chk初期値あり.Text = "初期値あり"
        Me.chk初期値あり.UseVisualStyleBackColor = True
        Me.grp料金.Controls.Add(Me.chk初期値あり)
        '
        'numデフォルト金額_本体
        '
        Me.numデフォルト金額_本体.Location = New System.Drawing.Point(175, 140)
        Me.numデフォルト金額_本体.Size = New System.Drawing.Size(70, 22)
        Me.numデフォルト金額_本体.Name = "numデフォルト金額_本体"
        Me.numデフォルト金額_本体.Tag = "デフォルト金額_本体,int"
        Me.grp料金.Controls.Add(Me.numデフォルト金額_本体)
        '
        'numデフォルト金額
        '
        Me.numデフォルト金額.Location = New System.Drawing.Point(250, 140)
        Me.numデフォルト金額.Size = New System.Drawing.Size(70, 22)
        Me.numデフォルト金額.Name = "numデフォルト金額"
        Me.numデフォルト金額.Tag = "デフォルト金額,int"
        Me.grp料金.Controls.Add(Me.numデフォルト金額)
        '
        'grp税区分
        '
        Me.grp税区分.Location = New System.Drawing.Point(720, 416)
        Me.grp税区分.Size = New System.Drawing.Size(270, 200)
        Me.grp税区分.Name = "grp税区分"
        Me.grp税区分.Text = "税区分"
        Me.Controls.Add(Me.grp税区分)
        '
        'radio税区分_課税
        '
        Me.radio税区分_課税.Location = New System.Drawing.Point(10, 22)
        Me.radio税区分_課税.Size = New System.Drawing.Size(200, 23)
        Me.radio税区分_課税.Name = "radio税区分_課税"
        Me.radio税区分_課税.Tag = "税区分,varchar,10,課税"
        Me.radio税区分_課税.Text = "課税"
        Me.radio税区分_課税.UseVisualStyleBackColor = True
        Me.grp税区分.Controls.Add(Me.radio税区分_課税)
        '
        'radio税区分_軽減税率
        '
        Me.radio税区分_軽減税率.Location = New System.Drawing.Point(10, 50)
        Me.radio税区分_軽減税率.Size = New System.Drawing.Size(200, 23)
        Me.radio税区分_軽減税率.Name = "radio税区分_軽減税率"
        Me.radio税区分_軽減税率.Tag = "税区分,varchar,10,軽減税率"
        Me.radio税区分_軽減税率.Text = "課税（軽減税率）"
        Me.radio税区分_軽減税率.UseVisualStyleBackColor = True
        Me.grp税区分.Controls.Add(Me.radio税区分_軽減税率)
        '
        'chk税区分_軽減税率_食事関連項目
        '
        Me.chk税区分_軽減税率_食事関連項目.Location = New System.Drawing.Point(30, 76)
        Me.chk税区分_軽減税率_食事関連項目.Size = New System.Drawing.Size(200, 23)
        Me.chk税区分_軽減税率_食事関連項目.Name = "chk税区分_軽減税率_食事関連項目"
        Me.chk税区分_軽減税率_食事関連項目.Tag = "税区分_軽減税率_食事関連項目,varchar,1"
        Me.chk税区分_軽減税率_食事関連項目.Text = "食事関連項目"
        Me.chk税区分_軽減税率_食事関連項目.UseVisualStyleBackColor = True
        Me.grp税区分.Controls.Add(Me.chk税区分_軽減税率_食事関連項目)
        '
        'radio税区分_非課税
        '
        Me.radio税区分_非課税.Location = New System.Drawing.Point(10, 104)
        Me.radio税区分_非課税.Size = New System.Drawing.Size(200, 23)
        Me.radio税区分_非課税.Name = "radio税区分_非課税"
        Me.radio税区分_非課税.Tag = "税区分,varchar,10,非課税"
        Me.radio税区分_非課税.Text = "非課税"
        Me.radio税区分_非課税.UseVisualStyleBackColor = True
        Me.grp税区分.Controls.Add(Me.radio税区分_非課税)
        '
        'radio税区分_対象外
        '
        Me.radio税区分_対象外.Location = New System.Drawing.Point(10, 132)
        Me.radio税区分_対象外.Size = New System.Drawing.Size(200, 23)
        Me.radio税区分_対象外.Name = "radio税区分_対象外"
        Me.radio税区分_対象外.Tag = "税区分,varchar,10,対象外"
        Me.radio税区分_対象外.Text = "対象外"
        Me.radio税区分_対象外.UseVisualStyleBackColor = True
        Me.grp税区分.Controls.Add(Me.radio税区分_対象外)
        '
        'GroupBox10
        '
        Me.GroupBox10.Location = New System.Drawing.Point(10, 620)
        Me.GroupBox10.Size = New System.Drawing.Size(480, 50)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Text = "社会福祉法人軽減"
        Me.Controls.Add(Me.GroupBox10)
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton1.Size = New System.Drawing.Size(100, 23)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Tag = "社会福祉法人軽減の対象とする,varchar,10,1.対象外"
        Me.RadioButton1.Text = "対象外"
        Me.RadioButton1.UseVisualStyleBackColor = True
        Me.GroupBox10.Controls.Add(Me.RadioButton1)
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(120, 22)
        Me.RadioButton2.Size = New System.Drawing.Size(100, 23)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Tag = "社会福祉法人軽減の対象とする,varchar,10,2.食費"
        Me.RadioButton2.Text = "食費"
        Me.RadioButton2.UseVisualStyleBackColor = True
        Me.GroupBox10.Controls.Add(Me.RadioButton2)
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(230, 22)
        Me.RadioButton3.Size = New System.Drawing.Size(100, 23)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Tag = "社会福祉法人軽減の対象とする,varchar,10,3.居住費"
        Me.RadioButton3.Text = "居住費"
        Me.RadioButton3.UseVisualStyleBackColor = True
        Me.GroupBox10.Controls.Add(Me.RadioButton3)
        '
        'grp備考
        '
        Me.grp備考.Location = New System.Drawing.Point(500, 620)
        Me.grp備考.Size = New System.Drawing.Size(490, 50)
        Me.grp備考.Name = "grp備考"
        Me.grp備考.Text = "備考"
        Me.Controls.Add(Me.grp備考)
        '
        'txt備考
        '
        Me.txt備考.Location = New System.Drawing.Point(10, 22)
        Me.txt備考.Size = New System.Drawing.Size(470, 23)
        Me.txt備考.Name = "txt備考"
        Me.txt備考.Tag = "備考,varchar,400"
        Me.grp備考.Controls.Add(Me.txt備考)
        '
        'f登録_保険外サービス画面_居住
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 760)
        Me.Name = "f登録_保険外サービス画面_居住"
        Me.Text = "居住サービス"
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_タイトル_課金コード As System.Windows.Forms.Label
    Friend WithEvents lbl_タイトル_課金名称 As System.Windows.Forms.Label
    Friend WithEvents lbl_タイトル_課金名称_かな As System.Windows.Forms.Label
    Friend WithEvents lbl_タイトル_課金単位 As System.Windows.Forms.Label
    Friend WithEvents My登録情報_保険外サービスPageButton1 As FirstCareV5.My登録情報_保険外サービスPageButton
    Friend WithEvents btn新規作成 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents chk無効も表示 As System.Windows.Forms.CheckBox
    Friend WithEvents chk月単位を表示 As System.Windows.Forms.CheckBox
    Friend WithEvents chk日_随時を表示 As System.Windows.Forms.CheckBox
    Friend WithEvents btn上へ移動 As System.Windows.Forms.Button
    Friend WithEvents btn下へ移動 As System.Windows.Forms.Button
    Friend WithEvents lbl件数 As System.Windows.Forms.Label
    Friend WithEvents lst有料サービス As FirstCareV5.My一覧SelectList
    Friend WithEvents grp基本 As System.Windows.Forms.GroupBox
    Friend WithEvents txt課金コード As System.Windows.Forms.TextBox
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents txt名称_かな As System.Windows.Forms.TextBox
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents chk無効 As System.Windows.Forms.CheckBox
    Friend WithEvents txt無効理由 As System.Windows.Forms.TextBox
    Friend WithEvents txt名称 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents txt利用者請求書用課金名称 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl仕訳科目ID As System.Windows.Forms.Label
    Friend WithEvents txt仕訳科目ID As System.Windows.Forms.TextBox
    Friend WithEvents grp課金単位 As System.Windows.Forms.GroupBox
    Friend WithEvents radio課金単位_月単位 As System.Windows.Forms.RadioButton
    Friend WithEvents hist課金単位名_月単位 As FirstCareV5.MyHistoryCombo
    Friend WithEvents chk回数_単価を印刷しない_月単位 As System.Windows.Forms.CheckBox
    Friend WithEvents chk前月から複写の対象とする As System.Windows.Forms.CheckBox
    Friend WithEvents radio課金単位_日単位 As System.Windows.Forms.RadioButton
    Friend WithEvents hist課金単位名_日単位 As FirstCareV5.MyHistoryCombo
    Friend WithEvents chk回数_単価を印刷しない_日単位 As System.Windows.Forms.CheckBox
    Friend WithEvents chk日単位の翌月以降への一括複写対象とする As System.Windows.Forms.CheckBox
    Friend WithEvents radio課金単位_随時 As System.Windows.Forms.RadioButton
    Friend WithEvents hist課金単位名_随時 As FirstCareV5.MyHistoryCombo
    Friend WithEvents chk回数_単価を印刷しない_随時 As System.Windows.Forms.CheckBox
    Friend WithEvents grp料金 As System.Windows.Forms.GroupBox
    Friend WithEvents radio料金_固定 As System.Windows.Forms.RadioButton
    Friend WithEvents num金額_本体 As FirstCareV5.MyNumeric
    Friend WithEvents num金額 As FirstCareV5.MyNumeric
    Friend WithEvents chk金額を表示しない As System.Windows.Forms.CheckBox
    Friend WithEvents grp月単位で日数による金額 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl月末28 As System.Windows.Forms.Label
    Friend WithEvents num単価_28日_本体 As FirstCareV5.MyNumeric
    Friend WithEvents num単価_28日 As FirstCareV5.MyNumeric
    Friend WithEvents lbl月末29 As System.Windows.Forms.Label
    Friend WithEvents num単価_29日_本体 As FirstCareV5.MyNumeric
    Friend WithEvents num単価_29日 As FirstCareV5.MyNumeric
    Friend WithEvents lbl月末30 As System.Windows.Forms.Label
    Friend WithEvents num単価_30日_本体 As FirstCareV5.MyNumeric
    Friend WithEvents num単価_30日 As FirstCareV5.MyNumeric
    Friend WithEvents lbl月末31 As System.Windows.Forms.Label
    Friend WithEvents num単価_31日_本体 As FirstCareV5.MyNumeric
    Friend WithEvents num単価_31日 As FirstCareV5.MyNumeric
    Friend WithEvents radio料金_指定 As System.Windows.Forms.RadioButton
    Friend WithEvents chk初期値あり As System.Windows.Forms.CheckBox
    Friend WithEvents numデフォルト金額_本体 As FirstCareV5.MyNumeric
    Friend WithEvents numデフォルト金額 As FirstCareV5.MyNumeric
    Friend WithEvents grp税区分 As System.Windows.Forms.GroupBox
    Friend WithEvents radio税区分_課税 As System.Windows.Forms.RadioButton
    Friend WithEvents radio税区分_軽減税率 As System.Windows.Forms.RadioButton
    Friend WithEvents chk税区分_軽減税率_食事関連項目 As System.Windows.Forms.CheckBox
    Friend WithEvents radio税区分_非課税 As System.Windows.Forms.RadioButton
    Friend WithEvents radio税区分_対象外 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents grp備考 As System.Windows.Forms.GroupBox
    Friend WithEvents txt備考 As System.Windows.Forms.TextBox
End Class
