<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f登録_保険外サービス画面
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
        Me.lbl分類 = New System.Windows.Forms.Label()
        Me.My登録情報_保険外サービスPageButton1 = New FirstCareV5.My登録情報_保険外サービスPageButton()
        Me.btn新規作成 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.grp基本 = New System.Windows.Forms.GroupBox()
        Me.txt課金コード = New System.Windows.Forms.TextBox()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.txt名称_かな = New System.Windows.Forms.TextBox()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.chk無効 = New System.Windows.Forms.CheckBox()
        Me.txt無効理由 = New System.Windows.Forms.TextBox()
        Me.txt名称 = New System.Windows.Forms.TextBox()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.hist分類 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_4 = New System.Windows.Forms.Label()
        Me.lbl仕訳科目ID = New System.Windows.Forms.Label()
        Me.txt仕訳科目ID = New System.Windows.Forms.TextBox()
        Me.txt備考 = New System.Windows.Forms.TextBox()
        Me.grp関連 = New System.Windows.Forms.GroupBox()
        Me.radio介護保険サービス種類との関連_なし = New System.Windows.Forms.RadioButton()
        Me.radio介護保険サービス種類との関連_あり = New System.Windows.Forms.RadioButton()
        Me.cmb提供者 = New System.Windows.Forms.ComboBox()
        Me.lbl_5 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.zBase保険外単独サービス = New System.Windows.Forms.Panel()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.lbl単独 = New System.Windows.Forms.Label()
        Me.chk通所日付別で表示対象とする = New System.Windows.Forms.CheckBox()
        Me.grp料金 = New System.Windows.Forms.GroupBox()
        Me.radio計算単位_１回毎 = New System.Windows.Forms.RadioButton()
        Me.radio計算単位_時間毎 = New System.Windows.Forms.RadioButton()
        Me.radio計算単位_金額不定 = New System.Windows.Forms.RadioButton()
        Me.pnl単位金額 = New System.Windows.Forms.Panel()
        Me.lbl金額 = New System.Windows.Forms.Label()
        Me.num金額_本体 = New FirstCareV5.MyNumeric()
        Me.lbl本体 = New System.Windows.Forms.Label()
        Me.num金額 = New FirstCareV5.MyNumeric()
        Me.lbl税込み = New System.Windows.Forms.Label()
        Me.hist課金単位名 = New FirstCareV5.MyHistoryCombo()
        Me.pnl計算単位 = New System.Windows.Forms.Panel()
        Me.radio刻み単位_10分 = New System.Windows.Forms.RadioButton()
        Me.radio刻み単位_15分 = New System.Windows.Forms.RadioButton()
        Me.radio刻み単位_30分 = New System.Windows.Forms.RadioButton()
        Me.radio刻み単位_60分 = New System.Windows.Forms.RadioButton()
        Me.grp税区分 = New System.Windows.Forms.GroupBox()
        Me.radio税区分_課税 = New System.Windows.Forms.RadioButton()
        Me.radio税区分_軽減税率 = New System.Windows.Forms.RadioButton()
        Me.radio税区分_非課税 = New System.Windows.Forms.RadioButton()
        Me.radio税区分_対象外 = New System.Windows.Forms.RadioButton()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.grpその他 = New System.Windows.Forms.GroupBox()
        Me.chk医療費控除の対象とする = New System.Windows.Forms.CheckBox()
        Me.chk回数を印刷しない = New System.Windows.Forms.CheckBox()
        Me.chk印刷除外_カレンダーおよび予定表 = New System.Windows.Forms.CheckBox()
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
        'lbl分類
        '
        Me.lbl分類.Location = New System.Drawing.Point(500, 8)
        Me.lbl分類.Size = New System.Drawing.Size(150, 23)
        Me.lbl分類.Name = "lbl分類"
        Me.lbl分類.Text = ""
        Me.Controls.Add(Me.lbl分類)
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
        'grp基本
        '
        Me.grp基本.Location = New System.Drawing.Point(10, 75)
        Me.grp基本.Size = New System.Drawing.Size(980, 115)
        Me.grp基本.Name = "grp基本"
        Me.grp基本.Text = "保険外サービス"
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
        Me.lbl_4.Text = "分類"
        Me.grp基本.Controls.Add(Me.lbl_4)
        '
        'hist分類
        '
        Me.hist分類.Location = New System.Drawing.Point(540, 53)
        Me.hist分類.Size = New System.Drawing.Size(200, 22)
        Me.hist分類.Name = "hist分類"
        Me.hist分類.Tag = "分類,varchar,50"
        Me.grp基本.Controls.Add(Me.hist分類)
        '
        'lbl仕訳科目ID
        '
        Me.lbl仕訳科目ID.Location = New System.Drawing.Point(10, 85)
        Me.lbl仕訳科目ID.Size = New System.Drawing.Size(120, 23)
        Me.lbl仕訳科目ID.Name = "lbl仕訳科目ID"
        Me.lbl仕訳科目ID.Text = "仕訳科目ID"
        Me.lbl仕訳科目ID.AutoSize = True
        Me.grp基本.Controls.Add(Me.lbl仕訳科目ID)
        '
        'txt仕訳科目ID
        '
        Me.txt仕訳科目ID.Location = New System.Drawing.Point(120, 81)
        Me.txt仕訳科目ID.Size = New System.Drawing.Size(120, 23)
        Me.txt仕訳科目ID.Name = "txt仕訳科目ID"
        Me.txt仕訳科目ID.Tag = "仕訳科目ID,varchar,20"
        Me.grp基本.Controls.Add(Me.txt仕訳科目ID)
        '
        'txt備考
        '
        Me.txt備考.Location = New System.Drawing.Point(370, 81)
        Me.txt備考.Size = New System.Drawing.Size(590, 23)
        Me.txt備考.Name = "txt備考"
        Me.txt備考.Tag = "備考,varchar,400"
        Me.grp基本.Controls.Add(Me.txt備考)
        '
        'grp関連
        '
        Me.grp関連.Location = New System.Drawing.Point(10, 195)
        Me.grp関連.Size = New System.Drawing.Size(980, 50)
        Me.grp関連.Name = "grp関連"
        Me.grp関連.Text = "介護保険サービス種類との関連"
        Me.Controls.Add(Me.grp関連)
        '
        'radio介護保険サービス種類との関連_なし
        '
        Me.radio介護保険サービス種類との関連_なし.Location = New System.Drawing.Point(10, 22)
        Me.radio介護保険サービス種類との関連_なし.Size = New System.Drawing.Size(200, 23)
        Me.radio介護保険サービス種類との関連_なし.Name = "radio介護保険サービス種類との関連_なし"
        Me.radio介護保険サービス種類との関連_なし.Tag = "介護保険サービス種類との関連,varchar,10,1.なし"
        Me.radio介護保険サービス種類との関連_なし.Text = "なし（単独サービス）"
        Me.radio介護保険サービス種類との関連_なし.UseVisualStyleBackColor = True
        Me.grp関連.Controls.Add(Me.radio介護保険サービス種類との関連_なし)
        '
        'radio介護保険サービス種類との関連_あり
        '
        Me.radio介護保険サービス種類との関連_あり.Location = New System.Drawing.Point(220, 22)
        Me.radio介護保険サービス種類との関連_あり.Size = New System.Drawing.Size(200, 23)
        Me.radio介護保険サービス種類との関連_あり.Name = "radio介護保険サービス種類との関連_あり"
        Me.radio介護保険サービス種類との関連_あり.Tag = "介護保険サービス種類との関連,varchar,10,2.あり"
        Me.radio介護保険サービス種類との関連_あり.Text = "あり（付帯サービス）"
        Me.radio介護保険サービス種類との関連_あり.UseVisualStyleBackColor = True
        Me.grp関連.Controls.Add(Me.radio介護保険サービス種類との関連_あり)
        Me.lbl_5.AutoSize = True
        Me.lbl_5.Location = New System.Drawing.Point(430, 26)
        Me.lbl_5.Name = "lbl_5"
        Me.lbl_5.Text = "保険外提供者"
        Me.grp関連.Controls.Add(Me.lbl_5)
        '
        'cmb提供者
        '
        Me.cmb提供者.Location = New System.Drawing.Point(540, 22)
        Me.cmb提供者.Size = New System.Drawing.Size(300, 23)
        Me.cmb提供者.Name = "cmb提供者"
        Me.cmb提供者.Tag = "FK_サービス事業者,varchar,50"
        Me.cmb提供者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grp関連.Controls.Add(Me.cmb提供者)
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(10, 250)
        Me.GroupBox7.Size = New System.Drawing.Size(980, 80)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Text = "該当介護保険サービス"
        Me.Controls.Add(Me.GroupBox7)
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(10, 22)
        Me.CheckBox9.Size = New System.Drawing.Size(150, 23)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Tag = "種類11_訪問介護,varchar,1"
        Me.CheckBox9.Text = "訪問介護"
        Me.CheckBox9.UseVisualStyleBackColor = True
        Me.GroupBox7.Controls.Add(Me.CheckBox9)
        '
        'CheckBox14
        '
        Me.CheckBox14.Location = New System.Drawing.Point(170, 22)
        Me.CheckBox14.Size = New System.Drawing.Size(150, 23)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Tag = "種類12_訪問入浴,varchar,1"
        Me.CheckBox14.Text = "訪問入浴"
        Me.CheckBox14.UseVisualStyleBackColor = True
        Me.GroupBox7.Controls.Add(Me.CheckBox14)
        '
        'CheckBox16
        '
        Me.CheckBox16.Location = New System.Drawing.Point(330, 22)
        Me.CheckBox16.Size = New System.Drawing.Size(150, 23)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Tag = "種類13_訪問看護,varchar,1"
        Me.CheckBox16.Text = "訪問看護"
        Me.CheckBox16.UseVisualStyleBackColor = True
        Me.GroupBox7.Controls.Add(Me.CheckBox16)
        '
        'CheckBox17
        '
        Me.CheckBox17.Location = New System.Drawing.Point(490, 22)
        Me.CheckBox17.Size = New System.Drawing.Size(150, 23)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Tag = "種類14_訪問リハ,varchar,1"
        Me.CheckBox17.Text = "訪問リハ"
        Me.CheckBox17.UseVisualStyleBackColor = True
        Me.GroupBox7.Controls.Add(Me.CheckBox17)
        '
        'CheckBox22
        '
        Me.CheckBox22.Location = New System.Drawing.Point(650, 22)
        Me.CheckBox22.Size = New System.Drawing.Size(150, 23)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Tag = "種類15_通所介護,varchar,1"
        Me.CheckBox22.Text = "通所介護"
        Me.CheckBox22.UseVisualStyleBackColor = True
        Me.GroupBox7.Controls.Add(Me.CheckBox22)
        '
        'CheckBox18
        '
        Me.CheckBox18.Location = New System.Drawing.Point(810, 22)
        Me.CheckBox18.Size = New System.Drawing.Size(150, 23)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Tag = "種類16_通所リハ,varchar,1"
        Me.CheckBox18.Text = "通所リハ"
        Me.CheckBox18.UseVisualStyleBackColor = True
        Me.GroupBox7.Controls.Add(Me.CheckBox18)
        '
        'CheckBox19
        '
        Me.CheckBox19.Location = New System.Drawing.Point(10, 53)
        Me.CheckBox19.Size = New System.Drawing.Size(150, 23)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Tag = "種類17_用具貸与,varchar,1"
        Me.CheckBox19.Text = "用具貸与"
        Me.CheckBox19.UseVisualStyleBackColor = True
        Me.GroupBox7.Controls.Add(Me.CheckBox19)
        '
        'CheckBox20
        '
        Me.CheckBox20.Location = New System.Drawing.Point(170, 53)
        Me.CheckBox20.Size = New System.Drawing.Size(150, 23)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Tag = "種類31_療養指導,varchar,1"
        Me.CheckBox20.Text = "療養指導"
        Me.CheckBox20.UseVisualStyleBackColor = True
        Me.GroupBox7.Controls.Add(Me.CheckBox20)
        '
        'CheckBox21
        '
        Me.CheckBox21.Location = New System.Drawing.Point(330, 53)
        Me.CheckBox21.Size = New System.Drawing.Size(150, 23)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Tag = "種類71_夜間対応型訪問介護,varchar,1"
        Me.CheckBox21.Text = "夜間対応型訪問介護"
        Me.CheckBox21.UseVisualStyleBackColor = True
        Me.GroupBox7.Controls.Add(Me.CheckBox21)
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(490, 53)
        Me.CheckBox8.Size = New System.Drawing.Size(150, 23)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Tag = "種類72_地域密着通所介護,varchar,1"
        Me.CheckBox8.Text = "地域密着通所介護"
        Me.CheckBox8.UseVisualStyleBackColor = True
        Me.GroupBox7.Controls.Add(Me.CheckBox8)
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(650, 53)
        Me.CheckBox10.Size = New System.Drawing.Size(150, 23)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Tag = "種類76_定期巡回,varchar,1"
        Me.CheckBox10.Text = "定期巡回"
        Me.CheckBox10.UseVisualStyleBackColor = True
        Me.GroupBox7.Controls.Add(Me.CheckBox10)
        '
        'CheckBox11
        '
        Me.CheckBox11.Location = New System.Drawing.Point(810, 53)
        Me.CheckBox11.Size = New System.Drawing.Size(150, 23)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Tag = "種類78_地域密着型通所介護,varchar,1"
        Me.CheckBox11.Text = "地域密着型通所介護"
        Me.CheckBox11.UseVisualStyleBackColor = True
        Me.GroupBox7.Controls.Add(Me.CheckBox11)
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(10, 84)
        Me.CheckBox4.Size = New System.Drawing.Size(150, 23)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Tag = "種類73_小規模多機能,varchar,1"
        Me.CheckBox4.Text = "小規模多機能"
        Me.CheckBox4.UseVisualStyleBackColor = True
        Me.GroupBox7.Controls.Add(Me.CheckBox4)
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(170, 84)
        Me.CheckBox6.Size = New System.Drawing.Size(150, 23)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Tag = "種類68_小規模多機能_短期利用,varchar,1"
        Me.CheckBox6.Text = "小規模多機能_短期利用"
        Me.CheckBox6.UseVisualStyleBackColor = True
        Me.GroupBox7.Controls.Add(Me.CheckBox6)
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(330, 84)
        Me.CheckBox5.Size = New System.Drawing.Size(150, 23)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Tag = "種類77_複合型サービス,varchar,1"
        Me.CheckBox5.Text = "複合型サービス"
        Me.CheckBox5.UseVisualStyleBackColor = True
        Me.GroupBox7.Controls.Add(Me.CheckBox5)
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(490, 84)
        Me.CheckBox7.Size = New System.Drawing.Size(150, 23)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Tag = "種類79_複合型サービス_短期利用,varchar,1"
        Me.CheckBox7.Text = "複合型サービス_短期利用"
        Me.CheckBox7.UseVisualStyleBackColor = True
        Me.GroupBox7.Controls.Add(Me.CheckBox7)
        '
        'zBase保険外単独サービス
        '
        Me.zBase保険外単独サービス.Location = New System.Drawing.Point(10, 335)
        Me.zBase保険外単独サービス.Size = New System.Drawing.Size(980, 32)
        Me.zBase保険外単独サービス.Name = "zBase保険外単独サービス"
        Me.Controls.Add(Me.zBase保険外単独サービス)
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(120, 4)
        Me.ComboBox1.Size = New System.Drawing.Size(250, 23)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Tag = "保険外単独専用_サービス種類,varchar,10"
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.zBase保険外単独サービス.Controls.Add(Me.ComboBox1)
        '
        'lbl単独
        '
        Me.lbl単独.Location = New System.Drawing.Point(5, 8)
        Me.lbl単独.Size = New System.Drawing.Size(120, 23)
        Me.lbl単独.Name = "lbl単独"
        Me.lbl単独.Text = "単独サービス種類"
        Me.lbl単独.AutoSize = True
        Me.zBase保険外単独サービス.Controls.Add(Me.lbl単独)
        '
        'chk通所日付別で表示対象とする
        '
        Me.chk通所日付別で表示対象とする.Location = New System.Drawing.Point(390, 4)
        Me.chk通所日付別で表示対象とする.Size = New System.Drawing.Size(250, 23)
        Me.chk通所日付別で表示対象とする.Name = "chk通所日付別で表示対象とする"
        Me.chk通所日付別で表示対象とする.Tag = "通所日付別で表示対象とする,varchar,1"
        Me.chk通所日付別で表示対象とする.Text = "通所日付別で表示対象とする"
        Me.chk通所日付別で表示対象とする.UseVisualStyleBackColor = True
        Me.zBase保険外単独サービス.Controls.Add(Me.chk通所日付別で表示対象とする)
        '
        'grp料金
        '
        Me.grp料金.Location = New System.Drawing.Point(10, 372)
        Me.grp料金.Size = New System.Drawing.Size(980, 135)
        Me.grp料金.Name = "grp料金"
        Me.grp料金.Text = "料金計算単位"
        Me.Controls.Add(Me.grp料金)
        '
        'radio計算単位_１回毎
        '
        Me.radio計算単位_１回毎.Location = New System.Drawing.Point(10, 30)
        Me.radio計算単位_１回毎.Size = New System.Drawing.Size(75, 23)
        Me.radio計算単位_１回毎.Name = "radio計算単位_１回毎"
        Me.radio計算単位_１回毎.Tag = "料金計算単位,varchar,10,1.１回毎"
        Me.radio計算単位_１回毎.Text = "１回毎"
        Me.radio計算単位_１回毎.UseVisualStyleBackColor = True
        Me.grp料金.Controls.Add(Me.radio計算単位_１回毎)
        '
        'radio計算単位_時間毎
        '
        Me.radio計算単位_時間毎.Location = New System.Drawing.Point(10, 70)
        Me.radio計算単位_時間毎.Size = New System.Drawing.Size(75, 23)
        Me.radio計算単位_時間毎.Name = "radio計算単位_時間毎"
        Me.radio計算単位_時間毎.Tag = "料金計算単位,varchar,10,2.時間毎"
        Me.radio計算単位_時間毎.Text = "時間毎"
        Me.radio計算単位_時間毎.UseVisualStyleBackColor = True
        Me.grp料金.Controls.Add(Me.radio計算単位_時間毎)
        '
        'radio計算単位_金額不定
        '
        Me.radio計算単位_金額不定.Location = New System.Drawing.Point(10, 100)
        Me.radio計算単位_金額不定.Size = New System.Drawing.Size(90, 23)
        Me.radio計算単位_金額不定.Name = "radio計算単位_金額不定"
        Me.radio計算単位_金額不定.Tag = "料金計算単位,varchar,10,3.金額不定"
        Me.radio計算単位_金額不定.Text = "金額不定"
        Me.radio計算単位_金額不定.UseVisualStyleBackColor = True
        Me.grp料金.Controls.Add(Me.radio計算単位_金額不定)
        '
        'pnl単位金額
        '
        Me.pnl単位金額.Location = New System.Drawing.Point(91, 26)
        Me.pnl単位金額.Size = New System.Drawing.Size(480, 30)
        Me.pnl単位金額.Name = "pnl単位金額"
        Me.grp料金.Controls.Add(Me.pnl単位金額)
        '
        'lbl金額
        '
        Me.lbl金額.Location = New System.Drawing.Point(0, 8)
        Me.lbl金額.Size = New System.Drawing.Size(120, 23)
        Me.lbl金額.Name = "lbl金額"
        Me.lbl金額.Text = "金額"
        Me.lbl金額.AutoSize = True
        Me.pnl単位金額.Controls.Add(Me.lbl金額)
        '
        'num金額_本体
        '
        Me.num金額_本体.Location = New System.Drawing.Point(60, 4)
        Me.num金額_本体.Size = New System.Drawing.Size(80, 22)
        Me.num金額_本体.Name = "num金額_本体"
        Me.num金額_本体.Tag = "金額_本体,int"
        Me.pnl単位金額.Controls.Add(Me.num金額_本体)
        '
        'lbl本体
        '
        Me.lbl本体.Location = New System.Drawing.Point(145, 8)
        Me.lbl本体.Size = New System.Drawing.Size(120, 23)
        Me.lbl本体.Name = "lbl本体"
        Me.lbl本体.Text = "円（本体）"
        Me.lbl本体.AutoSize = True
        Me.pnl単位金額.Controls.Add(Me.lbl本体)
        '
        'num金額
        '
        Me.num金額.Location = New System.Drawing.Point(220, 4)
        Me.num金額.Size = New System.Drawing.Size(80, 22)
        Me.num金額.Name = "num金額"
        Me.num金額.Tag = "金額,int"
        Me.num金額.Enabled = False
        Me.pnl単位金額.Controls.Add(Me.num金額)
        '
        'lbl税込み
        '
        Me.lbl税込み.Location = New System.Drawing.Point(305, 8)
        Me.lbl税込み.Size = New System.Drawing.Size(120, 23)
        Me.lbl税込み.Name = "lbl税込み"
        Me.lbl税込み.Text = "円（税込み）"
        Me.lbl税込み.AutoSize = True
        Me.pnl単位金額.Controls.Add(Me.lbl税込み)
        '
        'hist課金単位名
        '
        Me.hist課金単位名.Location = New System.Drawing.Point(390, 4)
        Me.hist課金単位名.Size = New System.Drawing.Size(80, 22)
        Me.hist課金単位名.Name = "hist課金単位名"
        Me.hist課金単位名.Tag = "課金単位名称,varchar,10"
        Me.pnl単位金額.Controls.Add(Me.hist課金単位名)
        '
        'pnl計算単位
        '
        Me.pnl計算単位.Location = New System.Drawing.Point(100, 65)
        Me.pnl計算単位.Size = New System.Drawing.Size(280, 28)
        Me.pnl計算単位.Name = "pnl計算単位"
        Me.grp料金.Controls.Add(Me.pnl計算単位)
        '
        'radio刻み単位_10分
        '
        Me.radio刻み単位_10分.Location = New System.Drawing.Point(0, 3)
        Me.radio刻み単位_10分.Size = New System.Drawing.Size(60, 23)
        Me.radio刻み単位_10分.Name = "radio刻み単位_10分"
        Me.radio刻み単位_10分.Tag = "刻み単位,varchar,5,10"
        Me.radio刻み単位_10分.Text = "10分"
        Me.radio刻み単位_10分.UseVisualStyleBackColor = True
        Me.pnl計算単位.Controls.Add(Me.radio刻み単位_10分)
        '
        'radio刻み単位_15分
        '
        Me.radio刻み単位_15分.Location = New System.Drawing.Point(65, 3)
        Me.radio刻み単位_15分.Size = New System.Drawing.Size(60, 23)
        Me.radio刻み単位_15分.Name = "radio刻み単位_15分"
        Me.radio刻み単位_15分.Tag = "刻み単位,varchar,5,15"
        Me.radio刻み単位_15分.Text = "15分"
        Me.radio刻み単位_15分.UseVisualStyleBackColor = True
        Me.pnl計算単位.Controls.Add(Me.radio刻み単位_15分)
        '
        'radio刻み単位_30分
        '
        Me.radio刻み単位_30分.Location = New System.Drawing.Point(130, 3)
        Me.radio刻み単位_30分.Size = New System.Drawing.Size(60, 23)
        Me.radio刻み単位_30分.Name = "radio刻み単位_30分"
        Me.radio刻み単位_30分.Tag = "刻み単位,varchar,5,30"
        Me.radio刻み単位_30分.Text = "30分"
        Me.radio刻み単位_30分.UseVisualStyleBackColor = True
        Me.pnl計算単位.Controls.Add(Me.radio刻み単位_30分)
        '
        'radio刻み単位_60分
        '
        Me.radio刻み単位_60分.Location = New System.Drawing.Point(195, 3)
        Me.radio刻み単位_60分.Size = New System.Drawing.Size(60, 23)
        Me.radio刻み単位_60分.Name = "radio刻み単位_60分"
        Me.radio刻み単位_60分.Tag = "刻み単位,varchar,5,60"
        Me.radio刻み単位_60分.Text = "60分"
        Me.radio刻み単位_60分.UseVisualStyleBackColor = True
        Me.pnl計算単位.Controls.Add(Me.radio刻み単位_60分)
        '
        'grp税区分
        '
        Me.grp税区分.Location = New System.Drawing.Point(600, 15)
        Me.grp税区分.Size = New System.Drawing.Size(370, 80)
        Me.grp税区分.Name = "grp税区分"
        Me.grp税区分.Text = "税区分"
        Me.grp料金.Controls.Add(Me.grp税区分)
        '
        'radio税区分_課税
        '
        Me.radio税区分_課税.Location = New System.Drawing.Point(10, 22)
        Me.radio税区分_課税.Size = New System.Drawing.Size(80, 23)
        Me.radio税区分_課税.Name = "radio税区分_課税"
        Me.radio税区分_課税.Tag = "税区分,varchar,10,課税"
        Me.radio税区分_課税.Text = "課税"
        Me.radio税区分_課税.UseVisualStyleBackColor = True
        Me.grp税区分.Controls.Add(Me.radio税区分_課税)
        '
        'radio税区分_軽減税率
        '
        Me.radio税区分_軽減税率.Location = New System.Drawing.Point(100, 22)
        Me.radio税区分_軽減税率.Size = New System.Drawing.Size(140, 23)
        Me.radio税区分_軽減税率.Name = "radio税区分_軽減税率"
        Me.radio税区分_軽減税率.Tag = "税区分,varchar,10,軽減税率"
        Me.radio税区分_軽減税率.Text = "課税（軽減税率）"
        Me.radio税区分_軽減税率.UseVisualStyleBackColor = True
        Me.grp税区分.Controls.Add(Me.radio税区分_軽減税率)
        '
        'radio税区分_非課税
        '
        Me.radio税区分_非課税.Location = New System.Drawing.Point(250, 22)
        Me.radio税区分_非課税.Size = New System.Drawing.Size(80, 23)
        Me.radio税区分_非課税.Name = "radio税区分_非課税"
        Me.radio税区分_非課税.Tag = "税区分,varchar,10,非課税"
        Me.radio税区分_非課税.Text = "非課税"
        Me.radio税区分_非課税.UseVisualStyleBackColor = True
        Me.grp税区分.Controls.Add(Me.radio税区分_非課税)
        '
        'radio税区分_対象外
        '
        Me.radio税区分_対象外.Location = New System.Drawing.Point(10, 53)
        Me.radio税区分_対象外.Size = New System.Drawing.Size(80, 23)
        Me.radio税区分_対象外.Name = "radio税区分_対象外"
        Me.radio税区分_対象外.Tag = "税区分,varchar,10,対象外"
        Me.radio税区分_対象外.Text = "対象外"
        Me.radio税区分_対象外.UseVisualStyleBackColor = True
        Me.grp税区分.Controls.Add(Me.radio税区分_対象外)
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(400, 100)
        Me.CheckBox3.Size = New System.Drawing.Size(200, 23)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Text = "随時単価設定"
        Me.CheckBox3.UseVisualStyleBackColor = True
        Me.grp料金.Controls.Add(Me.CheckBox3)
        '
        'GroupBox10
        '
        Me.GroupBox10.Location = New System.Drawing.Point(10, 512)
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
        'grpその他
        '
        Me.grpその他.Location = New System.Drawing.Point(500, 512)
        Me.grpその他.Size = New System.Drawing.Size(490, 50)
        Me.grpその他.Name = "grpその他"
        Me.grpその他.Text = "その他"
        Me.Controls.Add(Me.grpその他)
        '
        'chk医療費控除の対象とする
        '
        Me.chk医療費控除の対象とする.Location = New System.Drawing.Point(10, 22)
        Me.chk医療費控除の対象とする.Size = New System.Drawing.Size(150, 23)
        Me.chk医療費控除の対象とする.Name = "chk医療費控除の対象とする"
        Me.chk医療費控除の対象とする.Tag = "医療費控除の対象とする,varchar,1"
        Me.chk医療費控除の対象とする.Text = "医療費控除の対象"
        Me.chk医療費控除の対象とする.UseVisualStyleBackColor = True
        Me.grpその他.Controls.Add(Me.chk医療費控除の対象とする)
        '
        'chk回数を印刷しない
        '
        Me.chk回数を印刷しない.Location = New System.Drawing.Point(170, 22)
        Me.chk回数を印刷しない.Size = New System.Drawing.Size(130, 23)
        Me.chk回数を印刷しない.Name = "chk回数を印刷しない"
        Me.chk回数を印刷しない.Tag = "回数を印刷しない,varchar,1"
        Me.chk回数を印刷しない.Text = "回数を印刷しない"
        Me.chk回数を印刷しない.UseVisualStyleBackColor = True
        Me.grpその他.Controls.Add(Me.chk回数を印刷しない)
        '
        'chk印刷除外_カレンダーおよび予定表
        '
        Me.chk印刷除外_カレンダーおよび予定表.Location = New System.Drawing.Point(10, 53)
        Me.chk印刷除外_カレンダーおよび予定表.Size = New System.Drawing.Size(180, 23)
        Me.chk印刷除外_カレンダーおよび予定表.Name = "chk印刷除外_カレンダーおよび予定表"
        Me.chk印刷除外_カレンダーおよび予定表.Tag = "axf,varchar,1"
        Me.chk印刷除外_カレンダーおよび予定表.Text = "カレンダー・予定表に印刷しない"
        Me.chk印刷除外_カレンダーおよび予定表.UseVisualStyleBackColor = True
        Me.grpその他.Controls.Add(Me.chk印刷除外_カレンダーおよび予定表)
        '
        'f登録_保険外サービス画面
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 680)
        Me.Name = "f登録_保険外サービス画面"
        Me.Text = "保険外サービス"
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
    Friend WithEvents lbl分類 As System.Windows.Forms.Label
    Friend WithEvents My登録情報_保険外サービスPageButton1 As FirstCareV5.My登録情報_保険外サービスPageButton
    Friend WithEvents btn新規作成 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents grp基本 As System.Windows.Forms.GroupBox
    Friend WithEvents txt課金コード As System.Windows.Forms.TextBox
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents txt名称_かな As System.Windows.Forms.TextBox
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents chk無効 As System.Windows.Forms.CheckBox
    Friend WithEvents txt無効理由 As System.Windows.Forms.TextBox
    Friend WithEvents txt名称 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents hist分類 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_4 As System.Windows.Forms.Label
    Friend WithEvents lbl仕訳科目ID As System.Windows.Forms.Label
    Friend WithEvents txt仕訳科目ID As System.Windows.Forms.TextBox
    Friend WithEvents txt備考 As System.Windows.Forms.TextBox
    Friend WithEvents grp関連 As System.Windows.Forms.GroupBox
    Friend WithEvents radio介護保険サービス種類との関連_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio介護保険サービス種類との関連_あり As System.Windows.Forms.RadioButton
    Friend WithEvents cmb提供者 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents zBase保険外単独サービス As System.Windows.Forms.Panel
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl単独 As System.Windows.Forms.Label
    Friend WithEvents chk通所日付別で表示対象とする As System.Windows.Forms.CheckBox
    Friend WithEvents grp料金 As System.Windows.Forms.GroupBox
    Friend WithEvents radio計算単位_１回毎 As System.Windows.Forms.RadioButton
    Friend WithEvents radio計算単位_時間毎 As System.Windows.Forms.RadioButton
    Friend WithEvents radio計算単位_金額不定 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl単位金額 As System.Windows.Forms.Panel
    Friend WithEvents lbl金額 As System.Windows.Forms.Label
    Friend WithEvents num金額_本体 As FirstCareV5.MyNumeric
    Friend WithEvents lbl本体 As System.Windows.Forms.Label
    Friend WithEvents num金額 As FirstCareV5.MyNumeric
    Friend WithEvents lbl税込み As System.Windows.Forms.Label
    Friend WithEvents hist課金単位名 As FirstCareV5.MyHistoryCombo
    Friend WithEvents pnl計算単位 As System.Windows.Forms.Panel
    Friend WithEvents radio刻み単位_10分 As System.Windows.Forms.RadioButton
    Friend WithEvents radio刻み単位_15分 As System.Windows.Forms.RadioButton
    Friend WithEvents radio刻み単位_30分 As System.Windows.Forms.RadioButton
    Friend WithEvents radio刻み単位_60分 As System.Windows.Forms.RadioButton
    Friend WithEvents grp税区分 As System.Windows.Forms.GroupBox
    Friend WithEvents radio税区分_課税 As System.Windows.Forms.RadioButton
    Friend WithEvents radio税区分_軽減税率 As System.Windows.Forms.RadioButton
    Friend WithEvents radio税区分_非課税 As System.Windows.Forms.RadioButton
    Friend WithEvents radio税区分_対象外 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents grpその他 As System.Windows.Forms.GroupBox
    Friend WithEvents chk医療費控除の対象とする As System.Windows.Forms.CheckBox
    Friend WithEvents chk回数を印刷しない As System.Windows.Forms.CheckBox
    Friend WithEvents chk印刷除外_カレンダーおよび予定表 As System.Windows.Forms.CheckBox
End Class
