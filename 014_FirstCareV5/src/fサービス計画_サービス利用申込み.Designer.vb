<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fサービス計画_サービス利用申込み
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.Label申込作成日 = New System.Windows.Forms.Label()
        Me.cmb申込作成日 = New System.Windows.Forms.ComboBox()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.lbl訪問介護 = New System.Windows.Forms.Label()
        Me.lbl訪問入浴介護 = New System.Windows.Forms.Label()
        Me.lbl訪問看護 = New System.Windows.Forms.Label()
        Me.lbl訪問リハビリ = New System.Windows.Forms.Label()
        Me.lbl通所介護 = New System.Windows.Forms.Label()
        Me.lbl通所リハビリ = New System.Windows.Forms.Label()
        Me.lbl福祉用具 = New System.Windows.Forms.Label()
        Me.lbl短期入所 = New System.Windows.Forms.Label()
        Me.Panelスクロール = New System.Windows.Forms.Panel()
        Me.panelメイン = New System.Windows.Forms.Panel()
        Me.gb事業者 = New System.Windows.Forms.GroupBox()
        Me.lbl_FK_サービス事業所番号 = New System.Windows.Forms.Label()
        Me.cmbサービス事業所 = New System.Windows.Forms.ComboBox()
        Me.lbl_担当者名 = New System.Windows.Forms.Label()
        Me.ctl_担当者名 = New System.Windows.Forms.TextBox()
        Me.gbお客様情報 = New System.Windows.Forms.GroupBox()
        Me.btn本人 = New System.Windows.Forms.Button()
        Me.btn連絡先1 = New System.Windows.Forms.Button()
        Me.lbl_申込日 = New System.Windows.Forms.Label()
        Me.Date申込日 = New FirstCareV5.MyDate()
        Me.lbl_申込者_FAX = New System.Windows.Forms.Label()
        Me.fax申込者 = New FirstCareV5.MyTel()
        Me.lbl_申込者_TEL = New System.Windows.Forms.Label()
        Me.tel申込者 = New FirstCareV5.MyTel()
        Me.lbl_申込者_住所_その他 = New System.Windows.Forms.Label()
        Me.txt住所_申込者 = New System.Windows.Forms.TextBox()
        Me.lbl_申込者_住所_市区町村 = New System.Windows.Forms.Label()
        Me.hist市区町村_申込者 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_申込者_住所_郵便番号 = New System.Windows.Forms.Label()
        Me.zip本人 = New FirstCareV5.MyYubin()
        Me.lbl_申込者_住所_都道府県 = New System.Windows.Forms.Label()
        Me.hist都道府県_申込者 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_申込者_氏名 = New System.Windows.Forms.Label()
        Me.cmb申込者_氏名 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_申込者_続柄 = New System.Windows.Forms.Label()
        Me.cmb申込者_続柄 = New FirstCareV5.MyHistoryCombo()
        Me.gb利用開始日 = New System.Windows.Forms.GroupBox()
        Me.lbl_利用開始日 = New System.Windows.Forms.Label()
        Me.ctl_利用開始日 = New FirstCareV5.MyDate()
        Me.gb訪問介護_希望回数 = New System.Windows.Forms.GroupBox()
        Me.gb訪問介護_サービス内容 = New System.Windows.Forms.GroupBox()
        Me.lbl_種類11_生活_その他 = New System.Windows.Forms.Label()
        Me.ctl_種類11_生活_その他 = New System.Windows.Forms.TextBox()
        Me.ctl_種類11_生活_その他_有無 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類11_生活_掃除_有無 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類11_生活_洗濯_有無 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類11_生活_調理_有無 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類11_生活_買物_有無 = New System.Windows.Forms.CheckBox()
        Me.lbl_種類11_身体_その他 = New System.Windows.Forms.Label()
        Me.ctl_種類11_身体_その他 = New System.Windows.Forms.TextBox()
        Me.ctl_種類11_身体_その他_有無 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類11_身体_入浴_有無 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類11_身体_外出_有無 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類11_身体_排泄_有無 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類11_身体_洗髪_有無 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類11_身体_清拭_有無 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類11_身体_衣類_有無 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類11_身体_食事_有無 = New System.Windows.Forms.CheckBox()
        Me.gb訪問入浴_希望曜日時間 = New System.Windows.Forms.GroupBox()
        Me.lbl_種類12_第１希望時間 = New System.Windows.Forms.Label()
        Me.ctl_種類12_第１希望時間 = New FirstCareV5.MyTime()
        Me.lbl_種類12_第１希望曜日 = New System.Windows.Forms.Label()
        Me.ctl_種類12_第１希望曜日 = New System.Windows.Forms.ComboBox()
        Me.lbl_種類12_第２希望時間 = New System.Windows.Forms.Label()
        Me.ctl_種類12_第２希望時間 = New FirstCareV5.MyTime()
        Me.lbl_種類12_第２希望曜日 = New System.Windows.Forms.Label()
        Me.ctl_種類12_第２希望曜日 = New System.Windows.Forms.ComboBox()
        Me.lbl_種類12_第３希望時間 = New System.Windows.Forms.Label()
        Me.ctl_種類12_第３希望時間 = New FirstCareV5.MyTime()
        Me.lbl_種類12_第３希望曜日 = New System.Windows.Forms.Label()
        Me.ctl_種類12_第３希望曜日 = New System.Windows.Forms.ComboBox()
        Me.gb希望曜日時間13_14_16 = New System.Windows.Forms.GroupBox()
        Me.lbl_種類13_14_16_希望利用日_月 = New System.Windows.Forms.Label()
        Me.ctl_種類13_14_16_希望利用日_月 = New System.Windows.Forms.TextBox()
        Me.lbl_種類13_14_16_希望利用日_週 = New System.Windows.Forms.Label()
        Me.ctl_種類13_14_16_希望利用日_週 = New System.Windows.Forms.TextBox()
        Me.lbl_種類13_14_16_希望時間から = New System.Windows.Forms.Label()
        Me.ctl_種類13_14_16_希望時間から = New FirstCareV5.MyTime()
        Me.lbl_種類13_14_16_希望時間まで = New System.Windows.Forms.Label()
        Me.ctl_種類13_14_16_希望時間まで = New FirstCareV5.MyTime()
        Me.lbl_種類13_14_16_第１希望曜日 = New System.Windows.Forms.Label()
        Me.ctl_種類13_14_16_第１希望曜日 = New System.Windows.Forms.ComboBox()
        Me.lbl_種類13_14_16_第２希望曜日 = New System.Windows.Forms.Label()
        Me.ctl_種類13_14_16_第２希望曜日 = New System.Windows.Forms.ComboBox()
        Me.lbl_種類13_14_16_第３希望曜日 = New System.Windows.Forms.Label()
        Me.ctl_種類13_14_16_第３希望曜日 = New System.Windows.Forms.ComboBox()
        Me.gb通所介護_希望曜日時間 = New System.Windows.Forms.GroupBox()
        Me.lbl_種類15_希望利用日_週 = New System.Windows.Forms.Label()
        Me.ctl_種類15_希望利用日_週 = New System.Windows.Forms.TextBox()
        Me.ctl_種類15_第１希望_土 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類15_第１希望_日 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類15_第１希望_月 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類15_第１希望_木 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類15_第１希望_水 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類15_第１希望_火 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類15_第１希望_金 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類15_第２希望_土 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類15_第２希望_日 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類15_第２希望_月 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類15_第２希望_木 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類15_第２希望_水 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類15_第２希望_火 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類15_第２希望_金 = New System.Windows.Forms.CheckBox()
        Me.gb通所介護_状況 = New System.Windows.Forms.GroupBox()
        Me.btn緊急連絡先1 = New System.Windows.Forms.Button()
        Me.btn緊急連絡先2 = New System.Windows.Forms.Button()
        Me.lbl_種類15_アレルギー_テキスト = New System.Windows.Forms.Label()
        Me.ctl_種類15_アレルギー_テキスト = New System.Windows.Forms.TextBox()
        Me.ctl_種類15_アレルギー_有無 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類15_エレベーター_有無 = New System.Windows.Forms.CheckBox()
        Me.lbl_種類15_使用薬_テキスト = New System.Windows.Forms.Label()
        Me.ctl_種類15_使用薬_テキスト = New System.Windows.Forms.TextBox()
        Me.ctl_種類15_使用薬_有無 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類15_周辺に狭い路地_有無 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類15_希望サービス_レクリエーション = New System.Windows.Forms.CheckBox()
        Me.ctl_種類15_希望サービス_入浴 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類15_希望サービス_機能訓練 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類15_希望サービス_送迎 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類15_希望サービス_食事 = New System.Windows.Forms.CheckBox()
        Me.lbl_種類15_既往症_テキスト = New System.Windows.Forms.Label()
        Me.ctl_種類15_既往症_テキスト = New System.Windows.Forms.TextBox()
        Me.ctl_種類15_既往症_有無 = New System.Windows.Forms.CheckBox()
        Me.lbl_種類15_機能障害_テキスト = New System.Windows.Forms.Label()
        Me.ctl_種類15_機能障害_テキスト = New System.Windows.Forms.TextBox()
        Me.ctl_種類15_機能障害_有無 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類15_玄関までの段差_有無 = New System.Windows.Forms.CheckBox()
        Me.lbl_種類15_緊急_TEL = New System.Windows.Forms.Label()
        Me.tel緊急 = New FirstCareV5.MyTel()
        Me.lbl_種類15_緊急_住所 = New System.Windows.Forms.Label()
        Me.txt緊急住所 = New System.Windows.Forms.TextBox()
        Me.lbl_種類15_緊急_住所_市区町村 = New System.Windows.Forms.Label()
        Me.hist市区町村_緊急 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_種類15_緊急_住所_郵便 = New System.Windows.Forms.Label()
        Me.zip緊急 = New FirstCareV5.MyYubin()
        Me.lbl_種類15_緊急_住所_都道府県 = New System.Windows.Forms.Label()
        Me.hist都道府県_緊急 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_種類15_緊急_氏名 = New System.Windows.Forms.Label()
        Me.cmb緊急_氏名 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_種類15_緊急_続柄 = New System.Windows.Forms.Label()
        Me.cmb緊急_続柄 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_種類15_自宅の状況 = New System.Windows.Forms.Label()
        Me.ctl_種類15_自宅の状況 = New System.Windows.Forms.TextBox()
        Me.lbl_種類15_自宅の状況_テキスト = New System.Windows.Forms.Label()
        Me.ctl_種類15_自宅の状況_テキスト = New System.Windows.Forms.TextBox()
        Me.gb福祉用具_希望 = New System.Windows.Forms.GroupBox()
        Me.lbl_種類17_依頼区分 = New System.Windows.Forms.Label()
        Me.ctl_種類17_依頼区分 = New System.Windows.Forms.TextBox()
        Me.lbl_種類17_品名 = New System.Windows.Forms.Label()
        Me.ctl_種類17_品名 = New System.Windows.Forms.TextBox()
        Me.lbl_種類17_品名2 = New System.Windows.Forms.Label()
        Me.ctl_種類17_品名2 = New System.Windows.Forms.TextBox()
        Me.lbl_種類17_品名3 = New System.Windows.Forms.Label()
        Me.ctl_種類17_品名3 = New System.Windows.Forms.TextBox()
        Me.lbl_種類17_品名4 = New System.Windows.Forms.Label()
        Me.ctl_種類17_品名4 = New System.Windows.Forms.TextBox()
        Me.lbl_種類17_希望納品日_第１希望日 = New System.Windows.Forms.Label()
        Me.ctl_種類17_希望納品日_第１希望日 = New FirstCareV5.MyDate()
        Me.lbl_種類17_希望納品日_第１希望時間 = New System.Windows.Forms.Label()
        Me.ctl_種類17_希望納品日_第１希望時間 = New FirstCareV5.MyTime()
        Me.lbl_種類17_希望納品日_第２希望日 = New System.Windows.Forms.Label()
        Me.ctl_種類17_希望納品日_第２希望日 = New FirstCareV5.MyDate()
        Me.lbl_種類17_希望納品日_第２希望時間 = New System.Windows.Forms.Label()
        Me.ctl_種類17_希望納品日_第２希望時間 = New FirstCareV5.MyTime()
        Me.lbl_種類17_月額 = New System.Windows.Forms.Label()
        Me.ctl_種類17_月額 = New System.Windows.Forms.TextBox()
        Me.lbl_種類17_月額2 = New System.Windows.Forms.Label()
        Me.ctl_種類17_月額2 = New System.Windows.Forms.TextBox()
        Me.lbl_種類17_月額3 = New System.Windows.Forms.Label()
        Me.ctl_種類17_月額3 = New System.Windows.Forms.TextBox()
        Me.lbl_種類17_月額4 = New System.Windows.Forms.Label()
        Me.ctl_種類17_月額4 = New System.Windows.Forms.TextBox()
        Me.lbl_種類17_種目 = New System.Windows.Forms.Label()
        Me.ctl_種類17_種目 = New System.Windows.Forms.TextBox()
        Me.lbl_種類17_種目2 = New System.Windows.Forms.Label()
        Me.ctl_種類17_種目2 = New System.Windows.Forms.TextBox()
        Me.lbl_種類17_種目3 = New System.Windows.Forms.Label()
        Me.ctl_種類17_種目3 = New System.Windows.Forms.TextBox()
        Me.lbl_種類17_種目4 = New System.Windows.Forms.Label()
        Me.ctl_種類17_種目4 = New System.Windows.Forms.TextBox()
        Me.gb福祉用具貸与_状況 = New System.Windows.Forms.GroupBox()
        Me.ctl_種類17_エレベーター_有無 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類17_周辺に狭い路地_有無 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類17_玄関までの段差_有無 = New System.Windows.Forms.CheckBox()
        Me.lbl_種類17_自宅の状況 = New System.Windows.Forms.Label()
        Me.ctl_種類17_自宅の状況 = New System.Windows.Forms.TextBox()
        Me.lbl_種類17_自宅の状況_テキスト = New System.Windows.Forms.Label()
        Me.ctl_種類17_自宅の状況_テキスト = New System.Windows.Forms.TextBox()
        Me.gb短期入所_希望 = New System.Windows.Forms.GroupBox()
        Me.lbl_種類21_利用希望日１から = New System.Windows.Forms.Label()
        Me.ctl_種類21_利用希望日１から = New FirstCareV5.MyDate()
        Me.lbl_種類21_利用希望日１まで = New System.Windows.Forms.Label()
        Me.ctl_種類21_利用希望日１まで = New FirstCareV5.MyDate()
        Me.lbl_種類21_利用希望日２から = New System.Windows.Forms.Label()
        Me.ctl_種類21_利用希望日２から = New FirstCareV5.MyDate()
        Me.lbl_種類21_利用希望日２まで = New System.Windows.Forms.Label()
        Me.ctl_種類21_利用希望日２まで = New FirstCareV5.MyDate()
        Me.lbl_種類21_送迎サービス１ = New System.Windows.Forms.Label()
        Me.ctl_種類21_送迎サービス１ = New System.Windows.Forms.TextBox()
        Me.lbl_種類21_送迎サービス２ = New System.Windows.Forms.Label()
        Me.ctl_種類21_送迎サービス２ = New System.Windows.Forms.TextBox()
        Me.gb短期入所_状況 = New System.Windows.Forms.GroupBox()
        Me.lbl_種類21_アレルギー_テキスト = New System.Windows.Forms.Label()
        Me.ctl_種類21_アレルギー_テキスト = New System.Windows.Forms.TextBox()
        Me.ctl_種類21_アレルギー_有無 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類21_エレベーター_有無 = New System.Windows.Forms.CheckBox()
        Me.lbl_種類21_使用薬_テキスト = New System.Windows.Forms.Label()
        Me.ctl_種類21_使用薬_テキスト = New System.Windows.Forms.TextBox()
        Me.ctl_種類21_使用薬_有無 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類21_周辺に狭い路地_有無 = New System.Windows.Forms.CheckBox()
        Me.lbl_種類21_既往症_テキスト = New System.Windows.Forms.Label()
        Me.ctl_種類21_既往症_テキスト = New System.Windows.Forms.TextBox()
        Me.ctl_種類21_既往症_有無 = New System.Windows.Forms.CheckBox()
        Me.lbl_種類21_機能障害_テキスト = New System.Windows.Forms.Label()
        Me.ctl_種類21_機能障害_テキスト = New System.Windows.Forms.TextBox()
        Me.ctl_種類21_機能障害_有無 = New System.Windows.Forms.CheckBox()
        Me.ctl_種類21_玄関までの段差_有無 = New System.Windows.Forms.CheckBox()
        Me.lbl_種類21_自宅の状況 = New System.Windows.Forms.Label()
        Me.ctl_種類21_自宅の状況 = New System.Windows.Forms.TextBox()
        Me.lbl_種類21_自宅の状況_テキスト = New System.Windows.Forms.Label()
        Me.ctl_種類21_自宅の状況_テキスト = New System.Windows.Forms.TextBox()
        Me.gb主治医 = New System.Windows.Forms.GroupBox()
        Me.btn主治医 = New System.Windows.Forms.Button()
        Me.lbl_主治医TEL = New System.Windows.Forms.Label()
        Me.tel主治医 = New FirstCareV5.MyTel()
        Me.lbl_主治医_市区町村 = New System.Windows.Forms.Label()
        Me.hist市区町村_主治医 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_主治医_郵便番号 = New System.Windows.Forms.Label()
        Me.zip主治医 = New FirstCareV5.MyYubin()
        Me.lbl_主治医_都道府県 = New System.Windows.Forms.Label()
        Me.hist都道府県_主治医 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_主治医住所 = New System.Windows.Forms.Label()
        Me.txt主治医住所 = New System.Windows.Forms.TextBox()
        Me.lbl_主治医師名 = New System.Windows.Forms.Label()
        Me.hist主治医師名 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_主治医施設 = New System.Windows.Forms.Label()
        Me.hist主治医施設 = New FirstCareV5.MyHistoryCombo()
        Me.gb備考 = New System.Windows.Forms.GroupBox()
        Me.txt備考 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Size = New System.Drawing.Size(500, 60)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.TabIndex = 0
        Me.Controls.Add(Me.My利用者パネル1)
        '
        'Label申込作成日
        '
        Me.Label申込作成日.Text = "申込作成日"
        Me.Label申込作成日.Location = New System.Drawing.Point(520, 43)
        Me.Label申込作成日.Size = New System.Drawing.Size(100, 18)
        Me.Label申込作成日.Name = "Label申込作成日"
        Me.Label申込作成日.TabIndex = 1
        Me.Controls.Add(Me.Label申込作成日)
        '
        'cmb申込作成日
        '
        Me.cmb申込作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb申込作成日.Location = New System.Drawing.Point(625, 40)
        Me.cmb申込作成日.Size = New System.Drawing.Size(300, 20)
        Me.cmb申込作成日.Name = "cmb申込作成日"
        Me.cmb申込作成日.TabIndex = 2
        Me.Controls.Add(Me.cmb申込作成日)
        '
        'btn新規
        '
        Me.btn新規.Text = "新規"
        Me.btn新規.Tag = "新規"
        Me.btn新規.Location = New System.Drawing.Point(935, 38)
        Me.btn新規.Size = New System.Drawing.Size(60, 24)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.TabIndex = 3
        Me.Controls.Add(Me.btn新規)
        '
        'btn保存
        '
        Me.btn保存.Text = "保存"
        Me.btn保存.Tag = "保存"
        Me.btn保存.Location = New System.Drawing.Point(1000, 38)
        Me.btn保存.Size = New System.Drawing.Size(60, 24)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.TabIndex = 4
        Me.Controls.Add(Me.btn保存)
        '
        'btn削除
        '
        Me.btn削除.Text = "削除"
        Me.btn削除.Tag = "削除"
        Me.btn削除.Location = New System.Drawing.Point(935, 65)
        Me.btn削除.Size = New System.Drawing.Size(60, 24)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.TabIndex = 5
        Me.Controls.Add(Me.btn削除)
        '
        'btn印刷
        '
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Location = New System.Drawing.Point(1000, 65)
        Me.btn印刷.Size = New System.Drawing.Size(60, 24)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.TabIndex = 6
        Me.Controls.Add(Me.btn印刷)
        '
        'lbl訪問介護
        '
        Me.lbl訪問介護.Text = "訪問介護"
        Me.lbl訪問介護.ForeColor = System.Drawing.Color.Gray
        Me.lbl訪問介護.Location = New System.Drawing.Point(10, 108)
        Me.lbl訪問介護.Size = New System.Drawing.Size(78, 18)
        Me.lbl訪問介護.Name = "lbl訪問介護"
        Me.lbl訪問介護.TabIndex = 7
        Me.Controls.Add(Me.lbl訪問介護)
        '
        'lbl訪問入浴介護
        '
        Me.lbl訪問入浴介護.Text = "訪問入浴"
        Me.lbl訪問入浴介護.ForeColor = System.Drawing.Color.Gray
        Me.lbl訪問入浴介護.Location = New System.Drawing.Point(90, 108)
        Me.lbl訪問入浴介護.Size = New System.Drawing.Size(78, 18)
        Me.lbl訪問入浴介護.Name = "lbl訪問入浴介護"
        Me.lbl訪問入浴介護.TabIndex = 8
        Me.Controls.Add(Me.lbl訪問入浴介護)
        '
        'lbl訪問看護
        '
        Me.lbl訪問看護.Text = "訪問看護"
        Me.lbl訪問看護.ForeColor = System.Drawing.Color.Gray
        Me.lbl訪問看護.Location = New System.Drawing.Point(170, 108)
        Me.lbl訪問看護.Size = New System.Drawing.Size(78, 18)
        Me.lbl訪問看護.Name = "lbl訪問看護"
        Me.lbl訪問看護.TabIndex = 9
        Me.Controls.Add(Me.lbl訪問看護)
        '
        'lbl訪問リハビリ
        '
        Me.lbl訪問リハビリ.Text = "訪問リハ"
        Me.lbl訪問リハビリ.ForeColor = System.Drawing.Color.Gray
        Me.lbl訪問リハビリ.Location = New System.Drawing.Point(250, 108)
        Me.lbl訪問リハビリ.Size = New System.Drawing.Size(78, 18)
        Me.lbl訪問リハビリ.Name = "lbl訪問リハビリ"
        Me.lbl訪問リハビリ.TabIndex = 10
        Me.Controls.Add(Me.lbl訪問リハビリ)
        '
        'lbl通所介護
        '
        Me.lbl通所介護.Text = "通所介護"
        Me.lbl通所介護.ForeColor = System.Drawing.Color.Gray
        Me.lbl通所介護.Location = New System.Drawing.Point(330, 108)
        Me.lbl通所介護.Size = New System.Drawing.Size(78, 18)
        Me.lbl通所介護.Name = "lbl通所介護"
        Me.lbl通所介護.TabIndex = 11
        Me.Controls.Add(Me.lbl通所介護)
        '
        'lbl通所リハビリ
        '
        Me.lbl通所リハビリ.Text = "通所リハ"
        Me.lbl通所リハビリ.ForeColor = System.Drawing.Color.Gray
        Me.lbl通所リハビリ.Location = New System.Drawing.Point(410, 108)
        Me.lbl通所リハビリ.Size = New System.Drawing.Size(78, 18)
        Me.lbl通所リハビリ.Name = "lbl通所リハビリ"
        Me.lbl通所リハビリ.TabIndex = 12
        Me.Controls.Add(Me.lbl通所リハビリ)
        '
        'lbl福祉用具
        '
        Me.lbl福祉用具.Text = "福祉用具"
        Me.lbl福祉用具.ForeColor = System.Drawing.Color.Gray
        Me.lbl福祉用具.Location = New System.Drawing.Point(490, 108)
        Me.lbl福祉用具.Size = New System.Drawing.Size(78, 18)
        Me.lbl福祉用具.Name = "lbl福祉用具"
        Me.lbl福祉用具.TabIndex = 13
        Me.Controls.Add(Me.lbl福祉用具)
        '
        'lbl短期入所
        '
        Me.lbl短期入所.Text = "短期入所"
        Me.lbl短期入所.ForeColor = System.Drawing.Color.Gray
        Me.lbl短期入所.Location = New System.Drawing.Point(570, 105)
        Me.lbl短期入所.Size = New System.Drawing.Size(78, 18)
        Me.lbl短期入所.Name = "lbl短期入所"
        Me.lbl短期入所.TabIndex = 14
        Me.Controls.Add(Me.lbl短期入所)
        '
        'Panelスクロール
        '
        Me.Panelスクロール.AutoScroll = True
        Me.Panelスクロール.Location = New System.Drawing.Point(10, 131)
        Me.Panelスクロール.Size = New System.Drawing.Size(1050, 520)
        Me.Panelスクロール.Name = "Panelスクロール"
        Me.Panelスクロール.TabIndex = 15
        Me.Controls.Add(Me.Panelスクロール)
        '
        'panelメイン
        '
        Me.panelメイン.Location = New System.Drawing.Point(0, 0)
        Me.panelメイン.Size = New System.Drawing.Size(1030, 485)
        Me.panelメイン.Name = "panelメイン"
        Me.panelメイン.TabIndex = 0
        Me.Panelスクロール.Controls.Add(Me.panelメイン)
        '
        'gb事業者
        '
        Me.gb事業者.Text = "事業者"
        Me.gb事業者.Visible = False
        Me.gb事業者.Location = New System.Drawing.Point(5, 5)
        Me.gb事業者.Size = New System.Drawing.Size(500, 82)
        Me.gb事業者.Name = "gb事業者"
        Me.gb事業者.TabIndex = 0
        Me.panelメイン.Controls.Add(Me.gb事業者)
        '
        'lbl_FK_サービス事業所番号
        '
        Me.lbl_FK_サービス事業所番号.Text = "FK_サービス事業所番号"
        Me.lbl_FK_サービス事業所番号.Location = New System.Drawing.Point(8, 23)
        Me.lbl_FK_サービス事業所番号.Size = New System.Drawing.Size(200, 18)
        Me.lbl_FK_サービス事業所番号.Name = "lbl_FK_サービス事業所番号"
        Me.lbl_FK_サービス事業所番号.TabIndex = 0
        Me.gb事業者.Controls.Add(Me.lbl_FK_サービス事業所番号)
        '
        'cmbサービス事業所
        '
        Me.cmbサービス事業所.Tag = "FK_サービス事業所番号,varchar"
        Me.cmbサービス事業所.Location = New System.Drawing.Point(212, 20)
        Me.cmbサービス事業所.Size = New System.Drawing.Size(270, 20)
        Me.cmbサービス事業所.Name = "cmbサービス事業所"
        Me.cmbサービス事業所.TabIndex = 1
        Me.gb事業者.Controls.Add(Me.cmbサービス事業所)
        '
        'lbl_担当者名
        '
        Me.lbl_担当者名.Text = "担当者名"
        Me.lbl_担当者名.Location = New System.Drawing.Point(8, 49)
        Me.lbl_担当者名.Size = New System.Drawing.Size(200, 18)
        Me.lbl_担当者名.Name = "lbl_担当者名"
        Me.lbl_担当者名.TabIndex = 2
        Me.gb事業者.Controls.Add(Me.lbl_担当者名)
        '
        'ctl_担当者名
        '
        Me.ctl_担当者名.Tag = "担当者名,varchar"
        Me.ctl_担当者名.MaxLength = 100
        Me.ctl_担当者名.Location = New System.Drawing.Point(212, 46)
        Me.ctl_担当者名.Size = New System.Drawing.Size(270, 20)
        Me.ctl_担当者名.Name = "ctl_担当者名"
        Me.ctl_担当者名.TabIndex = 3
        Me.gb事業者.Controls.Add(Me.ctl_担当者名)
        '
        'gbお客様情報
        '
        Me.gbお客様情報.Text = "お客様情報"
        Me.gbお客様情報.Visible = False
        Me.gbお客様情報.Location = New System.Drawing.Point(5, 92)
        Me.gbお客様情報.Size = New System.Drawing.Size(500, 294)
        Me.gbお客様情報.Name = "gbお客様情報"
        Me.gbお客様情報.TabIndex = 1
        Me.panelメイン.Controls.Add(Me.gbお客様情報)
        '
        'btn本人
        '
        Me.btn本人.Text = "本人"
        Me.btn本人.Location = New System.Drawing.Point(8, 20)
        Me.btn本人.Size = New System.Drawing.Size(105, 24)
        Me.btn本人.Name = "btn本人"
        Me.btn本人.TabIndex = 0
        Me.gbお客様情報.Controls.Add(Me.btn本人)
        '
        'btn連絡先1
        '
        Me.btn連絡先1.Text = "連絡先1"
        Me.btn連絡先1.Location = New System.Drawing.Point(118, 20)
        Me.btn連絡先1.Size = New System.Drawing.Size(105, 24)
        Me.btn連絡先1.Name = "btn連絡先1"
        Me.btn連絡先1.TabIndex = 1
        Me.gbお客様情報.Controls.Add(Me.btn連絡先1)
        '
        'lbl_申込日
        '
        Me.lbl_申込日.Text = "申込日"
        Me.lbl_申込日.Location = New System.Drawing.Point(8, 53)
        Me.lbl_申込日.Size = New System.Drawing.Size(200, 18)
        Me.lbl_申込日.Name = "lbl_申込日"
        Me.lbl_申込日.TabIndex = 2
        Me.gbお客様情報.Controls.Add(Me.lbl_申込日)
        '
        'Date申込日
        '
        Me.Date申込日.Tag = "申込日,datetime"
        Me.Date申込日.Location = New System.Drawing.Point(212, 50)
        Me.Date申込日.Size = New System.Drawing.Size(126, 22)
        Me.Date申込日.Name = "Date申込日"
        Me.Date申込日.TabIndex = 3
        Me.gbお客様情報.Controls.Add(Me.Date申込日)
        '
        'lbl_申込者_FAX
        '
        Me.lbl_申込者_FAX.Text = "申込者_FAX"
        Me.lbl_申込者_FAX.Location = New System.Drawing.Point(8, 79)
        Me.lbl_申込者_FAX.Size = New System.Drawing.Size(200, 18)
        Me.lbl_申込者_FAX.Name = "lbl_申込者_FAX"
        Me.lbl_申込者_FAX.TabIndex = 4
        Me.gbお客様情報.Controls.Add(Me.lbl_申込者_FAX)
        '
        'fax申込者
        '
        Me.fax申込者.Tag = "申込者_FAX,varchar"
        Me.fax申込者.Location = New System.Drawing.Point(212, 76)
        Me.fax申込者.Size = New System.Drawing.Size(270, 22)
        Me.fax申込者.Name = "fax申込者"
        Me.fax申込者.TabIndex = 5
        Me.gbお客様情報.Controls.Add(Me.fax申込者)
        '
        'lbl_申込者_TEL
        '
        Me.lbl_申込者_TEL.Text = "申込者_TEL"
        Me.lbl_申込者_TEL.Location = New System.Drawing.Point(8, 105)
        Me.lbl_申込者_TEL.Size = New System.Drawing.Size(200, 18)
        Me.lbl_申込者_TEL.Name = "lbl_申込者_TEL"
        Me.lbl_申込者_TEL.TabIndex = 6
        Me.gbお客様情報.Controls.Add(Me.lbl_申込者_TEL)
        '
        'tel申込者
        '
        Me.tel申込者.Tag = "申込者_TEL,varchar"
        Me.tel申込者.Location = New System.Drawing.Point(212, 102)
        Me.tel申込者.Size = New System.Drawing.Size(270, 22)
        Me.tel申込者.Name = "tel申込者"
        Me.tel申込者.TabIndex = 7
        Me.gbお客様情報.Controls.Add(Me.tel申込者)
        '
        'lbl_申込者_住所_その他
        '
        Me.lbl_申込者_住所_その他.Text = "申込者_住所_その他"
        Me.lbl_申込者_住所_その他.Location = New System.Drawing.Point(8, 131)
        Me.lbl_申込者_住所_その他.Size = New System.Drawing.Size(200, 18)
        Me.lbl_申込者_住所_その他.Name = "lbl_申込者_住所_その他"
        Me.lbl_申込者_住所_その他.TabIndex = 8
        Me.gbお客様情報.Controls.Add(Me.lbl_申込者_住所_その他)
        '
        'txt住所_申込者
        '
        Me.txt住所_申込者.Tag = "申込者_住所_その他,varchar"
        Me.txt住所_申込者.MaxLength = 100
        Me.txt住所_申込者.Location = New System.Drawing.Point(212, 128)
        Me.txt住所_申込者.Size = New System.Drawing.Size(270, 20)
        Me.txt住所_申込者.Name = "txt住所_申込者"
        Me.txt住所_申込者.TabIndex = 9
        Me.gbお客様情報.Controls.Add(Me.txt住所_申込者)
        '
        'lbl_申込者_住所_市区町村
        '
        Me.lbl_申込者_住所_市区町村.Text = "申込者_住所_市区町村"
        Me.lbl_申込者_住所_市区町村.Location = New System.Drawing.Point(8, 157)
        Me.lbl_申込者_住所_市区町村.Size = New System.Drawing.Size(200, 18)
        Me.lbl_申込者_住所_市区町村.Name = "lbl_申込者_住所_市区町村"
        Me.lbl_申込者_住所_市区町村.TabIndex = 10
        Me.gbお客様情報.Controls.Add(Me.lbl_申込者_住所_市区町村)
        '
        'hist市区町村_申込者
        '
        Me.hist市区町村_申込者.Tag = "申込者_住所_市区町村,varchar"
        Me.hist市区町村_申込者.Location = New System.Drawing.Point(212, 154)
        Me.hist市区町村_申込者.Size = New System.Drawing.Size(270, 22)
        Me.hist市区町村_申込者.Name = "hist市区町村_申込者"
        Me.hist市区町村_申込者.TabIndex = 11
        Me.gbお客様情報.Controls.Add(Me.hist市区町村_申込者)
        '
        'lbl_申込者_住所_郵便番号
        '
        Me.lbl_申込者_住所_郵便番号.Text = "申込者_住所_郵便番号"
        Me.lbl_申込者_住所_郵便番号.Location = New System.Drawing.Point(8, 183)
        Me.lbl_申込者_住所_郵便番号.Size = New System.Drawing.Size(200, 18)
        Me.lbl_申込者_住所_郵便番号.Name = "lbl_申込者_住所_郵便番号"
        Me.lbl_申込者_住所_郵便番号.TabIndex = 12
        Me.gbお客様情報.Controls.Add(Me.lbl_申込者_住所_郵便番号)
        '
        'zip本人
        '
        Me.zip本人.Tag = "申込者_住所_郵便番号,varchar"
        Me.zip本人.Location = New System.Drawing.Point(212, 180)
        Me.zip本人.Size = New System.Drawing.Size(270, 22)
        Me.zip本人.Name = "zip本人"
        Me.zip本人.TabIndex = 13
        Me.gbお客様情報.Controls.Add(Me.zip本人)
        '
        'lbl_申込者_住所_都道府県
        '
        Me.lbl_申込者_住所_都道府県.Text = "申込者_住所_都道府県"
        Me.lbl_申込者_住所_都道府県.Location = New System.Drawing.Point(8, 209)
        Me.lbl_申込者_住所_都道府県.Size = New System.Drawing.Size(200, 18)
        Me.lbl_申込者_住所_都道府県.Name = "lbl_申込者_住所_都道府県"
        Me.lbl_申込者_住所_都道府県.TabIndex = 14
        Me.gbお客様情報.Controls.Add(Me.lbl_申込者_住所_都道府県)
        '
        'hist都道府県_申込者
        '
        Me.hist都道府県_申込者.Tag = "申込者_住所_都道府県,varchar"
        Me.hist都道府県_申込者.Location = New System.Drawing.Point(212, 206)
        Me.hist都道府県_申込者.Size = New System.Drawing.Size(270, 22)
        Me.hist都道府県_申込者.Name = "hist都道府県_申込者"
        Me.hist都道府県_申込者.TabIndex = 15
        Me.gbお客様情報.Controls.Add(Me.hist都道府県_申込者)
        '
        'lbl_申込者_氏名
        '
        Me.lbl_申込者_氏名.Text = "申込者_氏名"
        Me.lbl_申込者_氏名.Location = New System.Drawing.Point(8, 235)
        Me.lbl_申込者_氏名.Size = New System.Drawing.Size(200, 18)
        Me.lbl_申込者_氏名.Name = "lbl_申込者_氏名"
        Me.lbl_申込者_氏名.TabIndex = 16
        Me.gbお客様情報.Controls.Add(Me.lbl_申込者_氏名)
        '
        'cmb申込者_氏名
        '
        Me.cmb申込者_氏名.Tag = "申込者_氏名,varchar"
        Me.cmb申込者_氏名.Location = New System.Drawing.Point(212, 232)
        Me.cmb申込者_氏名.Size = New System.Drawing.Size(270, 22)
        Me.cmb申込者_氏名.Name = "cmb申込者_氏名"
        Me.cmb申込者_氏名.TabIndex = 17
        Me.gbお客様情報.Controls.Add(Me.cmb申込者_氏名)
        '
        'lbl_申込者_続柄
        '
        Me.lbl_申込者_続柄.Text = "申込者_続柄"
        Me.lbl_申込者_続柄.Location = New System.Drawing.Point(8, 261)
        Me.lbl_申込者_続柄.Size = New System.Drawing.Size(200, 18)
        Me.lbl_申込者_続柄.Name = "lbl_申込者_続柄"
        Me.lbl_申込者_続柄.TabIndex = 18
        Me.gbお客様情報.Controls.Add(Me.lbl_申込者_続柄)
        '
        'cmb申込者_続柄
        '
        Me.cmb申込者_続柄.Tag = "申込者_続柄,varchar"
        Me.cmb申込者_続柄.Location = New System.Drawing.Point(212, 258)
        Me.cmb申込者_続柄.Size = New System.Drawing.Size(270, 22)
        Me.cmb申込者_続柄.Name = "cmb申込者_続柄"
        Me.cmb申込者_続柄.TabIndex = 19
        Me.gbお客様情報.Controls.Add(Me.cmb申込者_続柄)
        '
        'gb利用開始日
        '
        Me.gb利用開始日.Text = "利用開始日"
        Me.gb利用開始日.Visible = False
        Me.gb利用開始日.Location = New System.Drawing.Point(5, 391)
        Me.gb利用開始日.Size = New System.Drawing.Size(500, 56)
        Me.gb利用開始日.Name = "gb利用開始日"
        Me.gb利用開始日.TabIndex = 2
        Me.panelメイン.Controls.Add(Me.gb利用開始日)
        '
        'lbl_利用開始日
        '
        Me.lbl_利用開始日.Text = "利用開始日"
        Me.lbl_利用開始日.Location = New System.Drawing.Point(8, 23)
        Me.lbl_利用開始日.Size = New System.Drawing.Size(200, 18)
        Me.lbl_利用開始日.Name = "lbl_利用開始日"
        Me.lbl_利用開始日.TabIndex = 0
        Me.gb利用開始日.Controls.Add(Me.lbl_利用開始日)
        '
        'ctl_利用開始日
        '
        Me.ctl_利用開始日.Tag = "利用開始日,datetime"
        Me.ctl_利用開始日.Location = New System.Drawing.Point(212, 20)
        Me.ctl_利用開始日.Size = New System.Drawing.Size(126, 22)
        Me.ctl_利用開始日.Name = "ctl_利用開始日"
        Me.ctl_利用開始日.TabIndex = 1
        Me.gb利用開始日.Controls.Add(Me.ctl_利用開始日)
        '
        'gb訪問介護_希望回数
        '
        Me.gb訪問介護_希望回数.Text = "希望回数"
        Me.gb訪問介護_希望回数.Visible = False
        Me.gb訪問介護_希望回数.Location = New System.Drawing.Point(5, 452)
        Me.gb訪問介護_希望回数.Size = New System.Drawing.Size(500, 50)
        Me.gb訪問介護_希望回数.Name = "gb訪問介護_希望回数"
        Me.gb訪問介護_希望回数.TabIndex = 3
        Me.panelメイン.Controls.Add(Me.gb訪問介護_希望回数)
        '
        'gb訪問介護_サービス内容
        '
        Me.gb訪問介護_サービス内容.Text = "サービス内容"
        Me.gb訪問介護_サービス内容.Visible = False
        Me.gb訪問介護_サービス内容.Location = New System.Drawing.Point(5, 507)
        Me.gb訪問介護_サービス内容.Size = New System.Drawing.Size(500, 420)
        Me.gb訪問介護_サービス内容.Name = "gb訪問介護_サービス内容"
        Me.gb訪問介護_サービス内容.TabIndex = 4
        Me.panelメイン.Controls.Add(Me.gb訪問介護_サービス内容)
        '
        'lbl_種類11_生活_その他
        '
        Me.lbl_種類11_生活_その他.Text = "種類11_生活_その他"
        Me.lbl_種類11_生活_その他.Location = New System.Drawing.Point(8, 23)
        Me.lbl_種類11_生活_その他.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類11_生活_その他.Name = "lbl_種類11_生活_その他"
        Me.lbl_種類11_生活_その他.TabIndex = 0
        Me.gb訪問介護_サービス内容.Controls.Add(Me.lbl_種類11_生活_その他)
        '
        'ctl_種類11_生活_その他
        '
        Me.ctl_種類11_生活_その他.Tag = "種類11_生活_その他,varchar"
        Me.ctl_種類11_生活_その他.MaxLength = 100
        Me.ctl_種類11_生活_その他.Location = New System.Drawing.Point(212, 20)
        Me.ctl_種類11_生活_その他.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類11_生活_その他.Name = "ctl_種類11_生活_その他"
        Me.ctl_種類11_生活_その他.TabIndex = 1
        Me.gb訪問介護_サービス内容.Controls.Add(Me.ctl_種類11_生活_その他)
        '
        'ctl_種類11_生活_その他_有無
        '
        Me.ctl_種類11_生活_その他_有無.Tag = "種類11_生活_その他_有無,varchar"
        Me.ctl_種類11_生活_その他_有無.Text = "種類11_生活_その他_有無"
        Me.ctl_種類11_生活_その他_有無.Location = New System.Drawing.Point(8, 46)
        Me.ctl_種類11_生活_その他_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類11_生活_その他_有無.Name = "ctl_種類11_生活_その他_有無"
        Me.ctl_種類11_生活_その他_有無.TabIndex = 2
        Me.gb訪問介護_サービス内容.Controls.Add(Me.ctl_種類11_生活_その他_有無)
        '
        'ctl_種類11_生活_掃除_有無
        '
        Me.ctl_種類11_生活_掃除_有無.Tag = "種類11_生活_掃除_有無,varchar"
        Me.ctl_種類11_生活_掃除_有無.Text = "種類11_生活_掃除_有無"
        Me.ctl_種類11_生活_掃除_有無.Location = New System.Drawing.Point(8, 72)
        Me.ctl_種類11_生活_掃除_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類11_生活_掃除_有無.Name = "ctl_種類11_生活_掃除_有無"
        Me.ctl_種類11_生活_掃除_有無.TabIndex = 3
        Me.gb訪問介護_サービス内容.Controls.Add(Me.ctl_種類11_生活_掃除_有無)
        '
        'ctl_種類11_生活_洗濯_有無
        '
        Me.ctl_種類11_生活_洗濯_有無.Tag = "種類11_生活_洗濯_有無,varchar"
        Me.ctl_種類11_生活_洗濯_有無.Text = "種類11_生活_洗濯_有無"
        Me.ctl_種類11_生活_洗濯_有無.Location = New System.Drawing.Point(8, 98)
        Me.ctl_種類11_生活_洗濯_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類11_生活_洗濯_有無.Name = "ctl_種類11_生活_洗濯_有無"
        Me.ctl_種類11_生活_洗濯_有無.TabIndex = 4
        Me.gb訪問介護_サービス内容.Controls.Add(Me.ctl_種類11_生活_洗濯_有無)
        '
        'ctl_種類11_生活_調理_有無
        '
        Me.ctl_種類11_生活_調理_有無.Tag = "種類11_生活_調理_有無,varchar"
        Me.ctl_種類11_生活_調理_有無.Text = "種類11_生活_調理_有無"
        Me.ctl_種類11_生活_調理_有無.Location = New System.Drawing.Point(8, 124)
        Me.ctl_種類11_生活_調理_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類11_生活_調理_有無.Name = "ctl_種類11_生活_調理_有無"
        Me.ctl_種類11_生活_調理_有無.TabIndex = 5
        Me.gb訪問介護_サービス内容.Controls.Add(Me.ctl_種類11_生活_調理_有無)
        '
        'ctl_種類11_生活_買物_有無
        '
        Me.ctl_種類11_生活_買物_有無.Tag = "種類11_生活_買物_有無,varchar"
        Me.ctl_種類11_生活_買物_有無.Text = "種類11_生活_買物_有無"
        Me.ctl_種類11_生活_買物_有無.Location = New System.Drawing.Point(8, 150)
        Me.ctl_種類11_生活_買物_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類11_生活_買物_有無.Name = "ctl_種類11_生活_買物_有無"
        Me.ctl_種類11_生活_買物_有無.TabIndex = 6
        Me.gb訪問介護_サービス内容.Controls.Add(Me.ctl_種類11_生活_買物_有無)
        '
        'lbl_種類11_身体_その他
        '
        Me.lbl_種類11_身体_その他.Text = "種類11_身体_その他"
        Me.lbl_種類11_身体_その他.Location = New System.Drawing.Point(8, 179)
        Me.lbl_種類11_身体_その他.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類11_身体_その他.Name = "lbl_種類11_身体_その他"
        Me.lbl_種類11_身体_その他.TabIndex = 7
        Me.gb訪問介護_サービス内容.Controls.Add(Me.lbl_種類11_身体_その他)
        '
        'ctl_種類11_身体_その他
        '
        Me.ctl_種類11_身体_その他.Tag = "種類11_身体_その他,varchar"
        Me.ctl_種類11_身体_その他.MaxLength = 100
        Me.ctl_種類11_身体_その他.Location = New System.Drawing.Point(212, 176)
        Me.ctl_種類11_身体_その他.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類11_身体_その他.Name = "ctl_種類11_身体_その他"
        Me.ctl_種類11_身体_その他.TabIndex = 8
        Me.gb訪問介護_サービス内容.Controls.Add(Me.ctl_種類11_身体_その他)
        '
        'ctl_種類11_身体_その他_有無
        '
        Me.ctl_種類11_身体_その他_有無.Tag = "種類11_身体_その他_有無,varchar"
        Me.ctl_種類11_身体_その他_有無.Text = "種類11_身体_その他_有無"
        Me.ctl_種類11_身体_その他_有無.Location = New System.Drawing.Point(8, 202)
        Me.ctl_種類11_身体_その他_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類11_身体_その他_有無.Name = "ctl_種類11_身体_その他_有無"
        Me.ctl_種類11_身体_その他_有無.TabIndex = 9
        Me.gb訪問介護_サービス内容.Controls.Add(Me.ctl_種類11_身体_その他_有無)
        '
        'ctl_種類11_身体_入浴_有無
        '
        Me.ctl_種類11_身体_入浴_有無.Tag = "種類11_身体_入浴_有無,varchar"
        Me.ctl_種類11_身体_入浴_有無.Text = "種類11_身体_入浴_有無"
        Me.ctl_種類11_身体_入浴_有無.Location = New System.Drawing.Point(8, 228)
        Me.ctl_種類11_身体_入浴_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類11_身体_入浴_有無.Name = "ctl_種類11_身体_入浴_有無"
        Me.ctl_種類11_身体_入浴_有無.TabIndex = 10
        Me.gb訪問介護_サービス内容.Controls.Add(Me.ctl_種類11_身体_入浴_有無)
        '
        'ctl_種類11_身体_外出_有無
        '
        Me.ctl_種類11_身体_外出_有無.Tag = "種類11_身体_外出_有無,varchar"
        Me.ctl_種類11_身体_外出_有無.Text = "種類11_身体_外出_有無"
        Me.ctl_種類11_身体_外出_有無.Location = New System.Drawing.Point(8, 254)
        Me.ctl_種類11_身体_外出_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類11_身体_外出_有無.Name = "ctl_種類11_身体_外出_有無"
        Me.ctl_種類11_身体_外出_有無.TabIndex = 11
        Me.gb訪問介護_サービス内容.Controls.Add(Me.ctl_種類11_身体_外出_有無)
        '
        'ctl_種類11_身体_排泄_有無
        '
        Me.ctl_種類11_身体_排泄_有無.Tag = "種類11_身体_排泄_有無,varchar"
        Me.ctl_種類11_身体_排泄_有無.Text = "種類11_身体_排泄_有無"
        Me.ctl_種類11_身体_排泄_有無.Location = New System.Drawing.Point(8, 280)
        Me.ctl_種類11_身体_排泄_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類11_身体_排泄_有無.Name = "ctl_種類11_身体_排泄_有無"
        Me.ctl_種類11_身体_排泄_有無.TabIndex = 12
        Me.gb訪問介護_サービス内容.Controls.Add(Me.ctl_種類11_身体_排泄_有無)
        '
        'ctl_種類11_身体_洗髪_有無
        '
        Me.ctl_種類11_身体_洗髪_有無.Tag = "種類11_身体_洗髪_有無,varchar"
        Me.ctl_種類11_身体_洗髪_有無.Text = "種類11_身体_洗髪_有無"
        Me.ctl_種類11_身体_洗髪_有無.Location = New System.Drawing.Point(8, 306)
        Me.ctl_種類11_身体_洗髪_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類11_身体_洗髪_有無.Name = "ctl_種類11_身体_洗髪_有無"
        Me.ctl_種類11_身体_洗髪_有無.TabIndex = 13
        Me.gb訪問介護_サービス内容.Controls.Add(Me.ctl_種類11_身体_洗髪_有無)
        '
        'ctl_種類11_身体_清拭_有無
        '
        Me.ctl_種類11_身体_清拭_有無.Tag = "種類11_身体_清拭_有無,varchar"
        Me.ctl_種類11_身体_清拭_有無.Text = "種類11_身体_清拭_有無"
        Me.ctl_種類11_身体_清拭_有無.Location = New System.Drawing.Point(8, 332)
        Me.ctl_種類11_身体_清拭_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類11_身体_清拭_有無.Name = "ctl_種類11_身体_清拭_有無"
        Me.ctl_種類11_身体_清拭_有無.TabIndex = 14
        Me.gb訪問介護_サービス内容.Controls.Add(Me.ctl_種類11_身体_清拭_有無)
        '
        'ctl_種類11_身体_衣類_有無
        '
        Me.ctl_種類11_身体_衣類_有無.Tag = "種類11_身体_衣類_有無,varchar"
        Me.ctl_種類11_身体_衣類_有無.Text = "種類11_身体_衣類_有無"
        Me.ctl_種類11_身体_衣類_有無.Location = New System.Drawing.Point(8, 358)
        Me.ctl_種類11_身体_衣類_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類11_身体_衣類_有無.Name = "ctl_種類11_身体_衣類_有無"
        Me.ctl_種類11_身体_衣類_有無.TabIndex = 15
        Me.gb訪問介護_サービス内容.Controls.Add(Me.ctl_種類11_身体_衣類_有無)
        '
        'ctl_種類11_身体_食事_有無
        '
        Me.ctl_種類11_身体_食事_有無.Tag = "種類11_身体_食事_有無,varchar"
        Me.ctl_種類11_身体_食事_有無.Text = "種類11_身体_食事_有無"
        Me.ctl_種類11_身体_食事_有無.Location = New System.Drawing.Point(8, 384)
        Me.ctl_種類11_身体_食事_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類11_身体_食事_有無.Name = "ctl_種類11_身体_食事_有無"
        Me.ctl_種類11_身体_食事_有無.TabIndex = 16
        Me.gb訪問介護_サービス内容.Controls.Add(Me.ctl_種類11_身体_食事_有無)
        '
        'gb訪問入浴_希望曜日時間
        '
        Me.gb訪問入浴_希望曜日時間.Text = "希望曜日・時間"
        Me.gb訪問入浴_希望曜日時間.Visible = False
        Me.gb訪問入浴_希望曜日時間.Location = New System.Drawing.Point(5, 932)
        Me.gb訪問入浴_希望曜日時間.Size = New System.Drawing.Size(500, 186)
        Me.gb訪問入浴_希望曜日時間.Name = "gb訪問入浴_希望曜日時間"
        Me.gb訪問入浴_希望曜日時間.TabIndex = 5
        Me.panelメイン.Controls.Add(Me.gb訪問入浴_希望曜日時間)
        '
        'lbl_種類12_第１希望時間
        '
        Me.lbl_種類12_第１希望時間.Text = "種類12_第１希望時間"
        Me.lbl_種類12_第１希望時間.Location = New System.Drawing.Point(8, 23)
        Me.lbl_種類12_第１希望時間.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類12_第１希望時間.Name = "lbl_種類12_第１希望時間"
        Me.lbl_種類12_第１希望時間.TabIndex = 0
        Me.gb訪問入浴_希望曜日時間.Controls.Add(Me.lbl_種類12_第１希望時間)
        '
        'ctl_種類12_第１希望時間
        '
        Me.ctl_種類12_第１希望時間.Tag = "種類12_第１希望時間,datetime"
        Me.ctl_種類12_第１希望時間.Location = New System.Drawing.Point(212, 20)
        Me.ctl_種類12_第１希望時間.Size = New System.Drawing.Size(60, 22)
        Me.ctl_種類12_第１希望時間.Name = "ctl_種類12_第１希望時間"
        Me.ctl_種類12_第１希望時間.TabIndex = 1
        Me.gb訪問入浴_希望曜日時間.Controls.Add(Me.ctl_種類12_第１希望時間)
        '
        'lbl_種類12_第１希望曜日
        '
        Me.lbl_種類12_第１希望曜日.Text = "種類12_第１希望曜日"
        Me.lbl_種類12_第１希望曜日.Location = New System.Drawing.Point(8, 49)
        Me.lbl_種類12_第１希望曜日.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類12_第１希望曜日.Name = "lbl_種類12_第１希望曜日"
        Me.lbl_種類12_第１希望曜日.TabIndex = 2
        Me.gb訪問入浴_希望曜日時間.Controls.Add(Me.lbl_種類12_第１希望曜日)
        '
        'ctl_種類12_第１希望曜日
        '
        Me.ctl_種類12_第１希望曜日.Tag = "種類12_第１希望曜日,varchar"
        Me.ctl_種類12_第１希望曜日.Location = New System.Drawing.Point(212, 46)
        Me.ctl_種類12_第１希望曜日.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類12_第１希望曜日.Name = "ctl_種類12_第１希望曜日"
        Me.ctl_種類12_第１希望曜日.TabIndex = 3
        Me.gb訪問入浴_希望曜日時間.Controls.Add(Me.ctl_種類12_第１希望曜日)
        '
        'lbl_種類12_第２希望時間
        '
        Me.lbl_種類12_第２希望時間.Text = "種類12_第２希望時間"
        Me.lbl_種類12_第２希望時間.Location = New System.Drawing.Point(8, 75)
        Me.lbl_種類12_第２希望時間.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類12_第２希望時間.Name = "lbl_種類12_第２希望時間"
        Me.lbl_種類12_第２希望時間.TabIndex = 4
        Me.gb訪問入浴_希望曜日時間.Controls.Add(Me.lbl_種類12_第２希望時間)
        '
        'ctl_種類12_第２希望時間
        '
        Me.ctl_種類12_第２希望時間.Tag = "種類12_第２希望時間,datetime"
        Me.ctl_種類12_第２希望時間.Location = New System.Drawing.Point(212, 72)
        Me.ctl_種類12_第２希望時間.Size = New System.Drawing.Size(60, 22)
        Me.ctl_種類12_第２希望時間.Name = "ctl_種類12_第２希望時間"
        Me.ctl_種類12_第２希望時間.TabIndex = 5
        Me.gb訪問入浴_希望曜日時間.Controls.Add(Me.ctl_種類12_第２希望時間)
        '
        'lbl_種類12_第２希望曜日
        '
        Me.lbl_種類12_第２希望曜日.Text = "種類12_第２希望曜日"
        Me.lbl_種類12_第２希望曜日.Location = New System.Drawing.Point(8, 101)
        Me.lbl_種類12_第２希望曜日.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類12_第２希望曜日.Name = "lbl_種類12_第２希望曜日"
        Me.lbl_種類12_第２希望曜日.TabIndex = 6
        Me.gb訪問入浴_希望曜日時間.Controls.Add(Me.lbl_種類12_第２希望曜日)
        '
        'ctl_種類12_第２希望曜日
        '
        Me.ctl_種類12_第２希望曜日.Tag = "種類12_第２希望曜日,varchar"
        Me.ctl_種類12_第２希望曜日.Location = New System.Drawing.Point(212, 98)
        Me.ctl_種類12_第２希望曜日.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類12_第２希望曜日.Name = "ctl_種類12_第２希望曜日"
        Me.ctl_種類12_第２希望曜日.TabIndex = 7
        Me.gb訪問入浴_希望曜日時間.Controls.Add(Me.ctl_種類12_第２希望曜日)
        '
        'lbl_種類12_第３希望時間
        '
        Me.lbl_種類12_第３希望時間.Text = "種類12_第３希望時間"
        Me.lbl_種類12_第３希望時間.Location = New System.Drawing.Point(8, 127)
        Me.lbl_種類12_第３希望時間.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類12_第３希望時間.Name = "lbl_種類12_第３希望時間"
        Me.lbl_種類12_第３希望時間.TabIndex = 8
        Me.gb訪問入浴_希望曜日時間.Controls.Add(Me.lbl_種類12_第３希望時間)
        '
        'ctl_種類12_第３希望時間
        '
        Me.ctl_種類12_第３希望時間.Tag = "種類12_第３希望時間,datetime"
        Me.ctl_種類12_第３希望時間.Location = New System.Drawing.Point(212, 124)
        Me.ctl_種類12_第３希望時間.Size = New System.Drawing.Size(60, 22)
        Me.ctl_種類12_第３希望時間.Name = "ctl_種類12_第３希望時間"
        Me.ctl_種類12_第３希望時間.TabIndex = 9
        Me.gb訪問入浴_希望曜日時間.Controls.Add(Me.ctl_種類12_第３希望時間)
        '
        'lbl_種類12_第３希望曜日
        '
        Me.lbl_種類12_第３希望曜日.Text = "種類12_第３希望曜日"
        Me.lbl_種類12_第３希望曜日.Location = New System.Drawing.Point(8, 153)
        Me.lbl_種類12_第３希望曜日.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類12_第３希望曜日.Name = "lbl_種類12_第３希望曜日"
        Me.lbl_種類12_第３希望曜日.TabIndex = 10
        Me.gb訪問入浴_希望曜日時間.Controls.Add(Me.lbl_種類12_第３希望曜日)
        '
        'ctl_種類12_第３希望曜日
        '
        Me.ctl_種類12_第３希望曜日.Tag = "種類12_第３希望曜日,varchar"
        Me.ctl_種類12_第３希望曜日.Location = New System.Drawing.Point(212, 150)
        Me.ctl_種類12_第３希望曜日.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類12_第３希望曜日.Name = "ctl_種類12_第３希望曜日"
        Me.ctl_種類12_第３希望曜日.TabIndex = 11
        Me.gb訪問入浴_希望曜日時間.Controls.Add(Me.ctl_種類12_第３希望曜日)
        '
        'gb希望曜日時間13_14_16
        '
        Me.gb希望曜日時間13_14_16.Text = "希望曜日・時間"
        Me.gb希望曜日時間13_14_16.Visible = False
        Me.gb希望曜日時間13_14_16.Location = New System.Drawing.Point(5, 1123)
        Me.gb希望曜日時間13_14_16.Size = New System.Drawing.Size(500, 212)
        Me.gb希望曜日時間13_14_16.Name = "gb希望曜日時間13_14_16"
        Me.gb希望曜日時間13_14_16.TabIndex = 6
        Me.panelメイン.Controls.Add(Me.gb希望曜日時間13_14_16)
        '
        'lbl_種類13_14_16_希望利用日_月
        '
        Me.lbl_種類13_14_16_希望利用日_月.Text = "種類13_14_16_希望利用日_月"
        Me.lbl_種類13_14_16_希望利用日_月.Location = New System.Drawing.Point(8, 23)
        Me.lbl_種類13_14_16_希望利用日_月.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類13_14_16_希望利用日_月.Name = "lbl_種類13_14_16_希望利用日_月"
        Me.lbl_種類13_14_16_希望利用日_月.TabIndex = 0
        Me.gb希望曜日時間13_14_16.Controls.Add(Me.lbl_種類13_14_16_希望利用日_月)
        '
        'ctl_種類13_14_16_希望利用日_月
        '
        Me.ctl_種類13_14_16_希望利用日_月.Tag = "種類13_14_16_希望利用日_月,varchar"
        Me.ctl_種類13_14_16_希望利用日_月.MaxLength = 100
        Me.ctl_種類13_14_16_希望利用日_月.Location = New System.Drawing.Point(212, 20)
        Me.ctl_種類13_14_16_希望利用日_月.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類13_14_16_希望利用日_月.Name = "ctl_種類13_14_16_希望利用日_月"
        Me.ctl_種類13_14_16_希望利用日_月.TabIndex = 1
        Me.gb希望曜日時間13_14_16.Controls.Add(Me.ctl_種類13_14_16_希望利用日_月)
        '
        'lbl_種類13_14_16_希望利用日_週
        '
        Me.lbl_種類13_14_16_希望利用日_週.Text = "種類13_14_16_希望利用日_週"
        Me.lbl_種類13_14_16_希望利用日_週.Location = New System.Drawing.Point(8, 49)
        Me.lbl_種類13_14_16_希望利用日_週.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類13_14_16_希望利用日_週.Name = "lbl_種類13_14_16_希望利用日_週"
        Me.lbl_種類13_14_16_希望利用日_週.TabIndex = 2
        Me.gb希望曜日時間13_14_16.Controls.Add(Me.lbl_種類13_14_16_希望利用日_週)
        '
        'ctl_種類13_14_16_希望利用日_週
        '
        Me.ctl_種類13_14_16_希望利用日_週.Tag = "種類13_14_16_希望利用日_週,varchar"
        Me.ctl_種類13_14_16_希望利用日_週.MaxLength = 100
        Me.ctl_種類13_14_16_希望利用日_週.Location = New System.Drawing.Point(212, 46)
        Me.ctl_種類13_14_16_希望利用日_週.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類13_14_16_希望利用日_週.Name = "ctl_種類13_14_16_希望利用日_週"
        Me.ctl_種類13_14_16_希望利用日_週.TabIndex = 3
        Me.gb希望曜日時間13_14_16.Controls.Add(Me.ctl_種類13_14_16_希望利用日_週)
        '
        'lbl_種類13_14_16_希望時間から
        '
        Me.lbl_種類13_14_16_希望時間から.Text = "種類13_14_16_希望時間から"
        Me.lbl_種類13_14_16_希望時間から.Location = New System.Drawing.Point(8, 75)
        Me.lbl_種類13_14_16_希望時間から.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類13_14_16_希望時間から.Name = "lbl_種類13_14_16_希望時間から"
        Me.lbl_種類13_14_16_希望時間から.TabIndex = 4
        Me.gb希望曜日時間13_14_16.Controls.Add(Me.lbl_種類13_14_16_希望時間から)
        '
        'ctl_種類13_14_16_希望時間から
        '
        Me.ctl_種類13_14_16_希望時間から.Tag = "種類13_14_16_希望時間から,datetime"
        Me.ctl_種類13_14_16_希望時間から.Location = New System.Drawing.Point(212, 72)
        Me.ctl_種類13_14_16_希望時間から.Size = New System.Drawing.Size(60, 22)
        Me.ctl_種類13_14_16_希望時間から.Name = "ctl_種類13_14_16_希望時間から"
        Me.ctl_種類13_14_16_希望時間から.TabIndex = 5
        Me.gb希望曜日時間13_14_16.Controls.Add(Me.ctl_種類13_14_16_希望時間から)
        '
        'lbl_種類13_14_16_希望時間まで
        '
        Me.lbl_種類13_14_16_希望時間まで.Text = "種類13_14_16_希望時間まで"
        Me.lbl_種類13_14_16_希望時間まで.Location = New System.Drawing.Point(8, 101)
        Me.lbl_種類13_14_16_希望時間まで.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類13_14_16_希望時間まで.Name = "lbl_種類13_14_16_希望時間まで"
        Me.lbl_種類13_14_16_希望時間まで.TabIndex = 6
        Me.gb希望曜日時間13_14_16.Controls.Add(Me.lbl_種類13_14_16_希望時間まで)
        '
        'ctl_種類13_14_16_希望時間まで
        '
        Me.ctl_種類13_14_16_希望時間まで.Tag = "種類13_14_16_希望時間まで,datetime"
        Me.ctl_種類13_14_16_希望時間まで.Location = New System.Drawing.Point(212, 98)
        Me.ctl_種類13_14_16_希望時間まで.Size = New System.Drawing.Size(60, 22)
        Me.ctl_種類13_14_16_希望時間まで.Name = "ctl_種類13_14_16_希望時間まで"
        Me.ctl_種類13_14_16_希望時間まで.TabIndex = 7
        Me.gb希望曜日時間13_14_16.Controls.Add(Me.ctl_種類13_14_16_希望時間まで)
        '
        'lbl_種類13_14_16_第１希望曜日
        '
        Me.lbl_種類13_14_16_第１希望曜日.Text = "種類13_14_16_第１希望曜日"
        Me.lbl_種類13_14_16_第１希望曜日.Location = New System.Drawing.Point(8, 127)
        Me.lbl_種類13_14_16_第１希望曜日.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類13_14_16_第１希望曜日.Name = "lbl_種類13_14_16_第１希望曜日"
        Me.lbl_種類13_14_16_第１希望曜日.TabIndex = 8
        Me.gb希望曜日時間13_14_16.Controls.Add(Me.lbl_種類13_14_16_第１希望曜日)
        '
        'ctl_種類13_14_16_第１希望曜日
        '
        Me.ctl_種類13_14_16_第１希望曜日.Tag = "種類13_14_16_第１希望曜日,varchar"
        Me.ctl_種類13_14_16_第１希望曜日.Location = New System.Drawing.Point(212, 124)
        Me.ctl_種類13_14_16_第１希望曜日.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類13_14_16_第１希望曜日.Name = "ctl_種類13_14_16_第１希望曜日"
        Me.ctl_種類13_14_16_第１希望曜日.TabIndex = 9
        Me.gb希望曜日時間13_14_16.Controls.Add(Me.ctl_種類13_14_16_第１希望曜日)
        '
        'lbl_種類13_14_16_第２希望曜日
        '
        Me.lbl_種類13_14_16_第２希望曜日.Text = "種類13_14_16_第２希望曜日"
        Me.lbl_種類13_14_16_第２希望曜日.Location = New System.Drawing.Point(8, 153)
        Me.lbl_種類13_14_16_第２希望曜日.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類13_14_16_第２希望曜日.Name = "lbl_種類13_14_16_第２希望曜日"
        Me.lbl_種類13_14_16_第２希望曜日.TabIndex = 10
        Me.gb希望曜日時間13_14_16.Controls.Add(Me.lbl_種類13_14_16_第２希望曜日)
        '
        'ctl_種類13_14_16_第２希望曜日
        '
        Me.ctl_種類13_14_16_第２希望曜日.Tag = "種類13_14_16_第２希望曜日,varchar"
        Me.ctl_種類13_14_16_第２希望曜日.Location = New System.Drawing.Point(212, 150)
        Me.ctl_種類13_14_16_第２希望曜日.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類13_14_16_第２希望曜日.Name = "ctl_種類13_14_16_第２希望曜日"
        Me.ctl_種類13_14_16_第２希望曜日.TabIndex = 11
        Me.gb希望曜日時間13_14_16.Controls.Add(Me.ctl_種類13_14_16_第２希望曜日)
        '
        'lbl_種類13_14_16_第３希望曜日
        '
        Me.lbl_種類13_14_16_第３希望曜日.Text = "種類13_14_16_第３希望曜日"
        Me.lbl_種類13_14_16_第３希望曜日.Location = New System.Drawing.Point(8, 179)
        Me.lbl_種類13_14_16_第３希望曜日.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類13_14_16_第３希望曜日.Name = "lbl_種類13_14_16_第３希望曜日"
        Me.lbl_種類13_14_16_第３希望曜日.TabIndex = 12
        Me.gb希望曜日時間13_14_16.Controls.Add(Me.lbl_種類13_14_16_第３希望曜日)
        '
        'ctl_種類13_14_16_第３希望曜日
        '
        Me.ctl_種類13_14_16_第３希望曜日.Tag = "種類13_14_16_第３希望曜日,varchar"
        Me.ctl_種類13_14_16_第３希望曜日.Location = New System.Drawing.Point(212, 176)
        Me.ctl_種類13_14_16_第３希望曜日.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類13_14_16_第３希望曜日.Name = "ctl_種類13_14_16_第３希望曜日"
        Me.ctl_種類13_14_16_第３希望曜日.TabIndex = 13
        Me.gb希望曜日時間13_14_16.Controls.Add(Me.ctl_種類13_14_16_第３希望曜日)
        '
        'gb通所介護_希望曜日時間
        '
        Me.gb通所介護_希望曜日時間.Text = "希望曜日"
        Me.gb通所介護_希望曜日時間.Visible = False
        Me.gb通所介護_希望曜日時間.Location = New System.Drawing.Point(5, 1340)
        Me.gb通所介護_希望曜日時間.Size = New System.Drawing.Size(500, 420)
        Me.gb通所介護_希望曜日時間.Name = "gb通所介護_希望曜日時間"
        Me.gb通所介護_希望曜日時間.TabIndex = 7
        Me.panelメイン.Controls.Add(Me.gb通所介護_希望曜日時間)
        '
        'lbl_種類15_希望利用日_週
        '
        Me.lbl_種類15_希望利用日_週.Text = "種類15_希望利用日_週"
        Me.lbl_種類15_希望利用日_週.Location = New System.Drawing.Point(8, 23)
        Me.lbl_種類15_希望利用日_週.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類15_希望利用日_週.Name = "lbl_種類15_希望利用日_週"
        Me.lbl_種類15_希望利用日_週.TabIndex = 0
        Me.gb通所介護_希望曜日時間.Controls.Add(Me.lbl_種類15_希望利用日_週)
        '
        'ctl_種類15_希望利用日_週
        '
        Me.ctl_種類15_希望利用日_週.Tag = "種類15_希望利用日_週,varchar"
        Me.ctl_種類15_希望利用日_週.MaxLength = 100
        Me.ctl_種類15_希望利用日_週.Location = New System.Drawing.Point(212, 20)
        Me.ctl_種類15_希望利用日_週.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類15_希望利用日_週.Name = "ctl_種類15_希望利用日_週"
        Me.ctl_種類15_希望利用日_週.TabIndex = 1
        Me.gb通所介護_希望曜日時間.Controls.Add(Me.ctl_種類15_希望利用日_週)
        '
        'ctl_種類15_第１希望_土
        '
        Me.ctl_種類15_第１希望_土.Tag = "種類15_第１希望_土,varchar"
        Me.ctl_種類15_第１希望_土.Text = "種類15_第１希望_土"
        Me.ctl_種類15_第１希望_土.Location = New System.Drawing.Point(8, 46)
        Me.ctl_種類15_第１希望_土.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類15_第１希望_土.Name = "ctl_種類15_第１希望_土"
        Me.ctl_種類15_第１希望_土.TabIndex = 2
        Me.gb通所介護_希望曜日時間.Controls.Add(Me.ctl_種類15_第１希望_土)
        '
        'ctl_種類15_第１希望_日
        '
        Me.ctl_種類15_第１希望_日.Tag = "種類15_第１希望_日,varchar"
        Me.ctl_種類15_第１希望_日.Text = "種類15_第１希望_日"
        Me.ctl_種類15_第１希望_日.Location = New System.Drawing.Point(8, 72)
        Me.ctl_種類15_第１希望_日.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類15_第１希望_日.Name = "ctl_種類15_第１希望_日"
        Me.ctl_種類15_第１希望_日.TabIndex = 3
        Me.gb通所介護_希望曜日時間.Controls.Add(Me.ctl_種類15_第１希望_日)
        '
        'ctl_種類15_第１希望_月
        '
        Me.ctl_種類15_第１希望_月.Tag = "種類15_第１希望_月,varchar"
        Me.ctl_種類15_第１希望_月.Text = "種類15_第１希望_月"
        Me.ctl_種類15_第１希望_月.Location = New System.Drawing.Point(8, 98)
        Me.ctl_種類15_第１希望_月.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類15_第１希望_月.Name = "ctl_種類15_第１希望_月"
        Me.ctl_種類15_第１希望_月.TabIndex = 4
        Me.gb通所介護_希望曜日時間.Controls.Add(Me.ctl_種類15_第１希望_月)
        '
        'ctl_種類15_第１希望_木
        '
        Me.ctl_種類15_第１希望_木.Tag = "種類15_第１希望_木,varchar"
        Me.ctl_種類15_第１希望_木.Text = "種類15_第１希望_木"
        Me.ctl_種類15_第１希望_木.Location = New System.Drawing.Point(8, 124)
        Me.ctl_種類15_第１希望_木.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類15_第１希望_木.Name = "ctl_種類15_第１希望_木"
        Me.ctl_種類15_第１希望_木.TabIndex = 5
        Me.gb通所介護_希望曜日時間.Controls.Add(Me.ctl_種類15_第１希望_木)
        '
        'ctl_種類15_第１希望_水
        '
        Me.ctl_種類15_第１希望_水.Tag = "種類15_第１希望_水,varchar"
        Me.ctl_種類15_第１希望_水.Text = "種類15_第１希望_水"
        Me.ctl_種類15_第１希望_水.Location = New System.Drawing.Point(8, 150)
        Me.ctl_種類15_第１希望_水.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類15_第１希望_水.Name = "ctl_種類15_第１希望_水"
        Me.ctl_種類15_第１希望_水.TabIndex = 6
        Me.gb通所介護_希望曜日時間.Controls.Add(Me.ctl_種類15_第１希望_水)
        '
        'ctl_種類15_第１希望_火
        '
        Me.ctl_種類15_第１希望_火.Tag = "種類15_第１希望_火,varchar"
        Me.ctl_種類15_第１希望_火.Text = "種類15_第１希望_火"
        Me.ctl_種類15_第１希望_火.Location = New System.Drawing.Point(8, 176)
        Me.ctl_種類15_第１希望_火.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類15_第１希望_火.Name = "ctl_種類15_第１希望_火"
        Me.ctl_種類15_第１希望_火.TabIndex = 7
        Me.gb通所介護_希望曜日時間.Controls.Add(Me.ctl_種類15_第１希望_火)
        '
        'ctl_種類15_第１希望_金
        '
        Me.ctl_種類15_第１希望_金.Tag = "種類15_第１希望_金,varchar"
        Me.ctl_種類15_第１希望_金.Text = "種類15_第１希望_金"
        Me.ctl_種類15_第１希望_金.Location = New System.Drawing.Point(8, 202)
        Me.ctl_種類15_第１希望_金.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類15_第１希望_金.Name = "ctl_種類15_第１希望_金"
        Me.ctl_種類15_第１希望_金.TabIndex = 8
        Me.gb通所介護_希望曜日時間.Controls.Add(Me.ctl_種類15_第１希望_金)
        '
        'ctl_種類15_第２希望_土
        '
        Me.ctl_種類15_第２希望_土.Tag = "種類15_第２希望_土,varchar"
        Me.ctl_種類15_第２希望_土.Text = "種類15_第２希望_土"
        Me.ctl_種類15_第２希望_土.Location = New System.Drawing.Point(8, 228)
        Me.ctl_種類15_第２希望_土.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類15_第２希望_土.Name = "ctl_種類15_第２希望_土"
        Me.ctl_種類15_第２希望_土.TabIndex = 9
        Me.gb通所介護_希望曜日時間.Controls.Add(Me.ctl_種類15_第２希望_土)
        '
        'ctl_種類15_第２希望_日
        '
        Me.ctl_種類15_第２希望_日.Tag = "種類15_第２希望_日,varchar"
        Me.ctl_種類15_第２希望_日.Text = "種類15_第２希望_日"
        Me.ctl_種類15_第２希望_日.Location = New System.Drawing.Point(8, 254)
        Me.ctl_種類15_第２希望_日.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類15_第２希望_日.Name = "ctl_種類15_第２希望_日"
        Me.ctl_種類15_第２希望_日.TabIndex = 10
        Me.gb通所介護_希望曜日時間.Controls.Add(Me.ctl_種類15_第２希望_日)
        '
        'ctl_種類15_第２希望_月
        '
        Me.ctl_種類15_第２希望_月.Tag = "種類15_第２希望_月,varchar"
        Me.ctl_種類15_第２希望_月.Text = "種類15_第２希望_月"
        Me.ctl_種類15_第２希望_月.Location = New System.Drawing.Point(8, 280)
        Me.ctl_種類15_第２希望_月.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類15_第２希望_月.Name = "ctl_種類15_第２希望_月"
        Me.ctl_種類15_第２希望_月.TabIndex = 11
        Me.gb通所介護_希望曜日時間.Controls.Add(Me.ctl_種類15_第２希望_月)
        '
        'ctl_種類15_第２希望_木
        '
        Me.ctl_種類15_第２希望_木.Tag = "種類15_第２希望_木,varchar"
        Me.ctl_種類15_第２希望_木.Text = "種類15_第２希望_木"
        Me.ctl_種類15_第２希望_木.Location = New System.Drawing.Point(8, 306)
        Me.ctl_種類15_第２希望_木.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類15_第２希望_木.Name = "ctl_種類15_第２希望_木"
        Me.ctl_種類15_第２希望_木.TabIndex = 12
        Me.gb通所介護_希望曜日時間.Controls.Add(Me.ctl_種類15_第２希望_木)
        '
        'ctl_種類15_第２希望_水
        '
        Me.ctl_種類15_第２希望_水.Tag = "種類15_第２希望_水,varchar"
        Me.ctl_種類15_第２希望_水.Text = "種類15_第２希望_水"
        Me.ctl_種類15_第２希望_水.Location = New System.Drawing.Point(8, 332)
        Me.ctl_種類15_第２希望_水.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類15_第２希望_水.Name = "ctl_種類15_第２希望_水"
        Me.ctl_種類15_第２希望_水.TabIndex = 13
        Me.gb通所介護_希望曜日時間.Controls.Add(Me.ctl_種類15_第２希望_水)
        '
        'ctl_種類15_第２希望_火
        '
        Me.ctl_種類15_第２希望_火.Tag = "種類15_第２希望_火,varchar"
        Me.ctl_種類15_第２希望_火.Text = "種類15_第２希望_火"
        Me.ctl_種類15_第２希望_火.Location = New System.Drawing.Point(8, 358)
        Me.ctl_種類15_第２希望_火.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類15_第２希望_火.Name = "ctl_種類15_第２希望_火"
        Me.ctl_種類15_第２希望_火.TabIndex = 14
        Me.gb通所介護_希望曜日時間.Controls.Add(Me.ctl_種類15_第２希望_火)
        '
        'ctl_種類15_第２希望_金
        '
        Me.ctl_種類15_第２希望_金.Tag = "種類15_第２希望_金,varchar"
        Me.ctl_種類15_第２希望_金.Text = "種類15_第２希望_金"
        Me.ctl_種類15_第２希望_金.Location = New System.Drawing.Point(8, 384)
        Me.ctl_種類15_第２希望_金.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類15_第２希望_金.Name = "ctl_種類15_第２希望_金"
        Me.ctl_種類15_第２希望_金.TabIndex = 15
        Me.gb通所介護_希望曜日時間.Controls.Add(Me.ctl_種類15_第２希望_金)
        '
        'gb通所介護_状況
        '
        Me.gb通所介護_状況.Text = "状況"
        Me.gb通所介護_状況.Visible = False
        Me.gb通所介護_状況.Location = New System.Drawing.Point(5, 1765)
        Me.gb通所介護_状況.Size = New System.Drawing.Size(500, 710)
        Me.gb通所介護_状況.Name = "gb通所介護_状況"
        Me.gb通所介護_状況.TabIndex = 8
        Me.panelメイン.Controls.Add(Me.gb通所介護_状況)
        '
        'btn緊急連絡先1
        '
        Me.btn緊急連絡先1.Text = "緊急連絡先1"
        Me.btn緊急連絡先1.Location = New System.Drawing.Point(8, 20)
        Me.btn緊急連絡先1.Size = New System.Drawing.Size(105, 24)
        Me.btn緊急連絡先1.Name = "btn緊急連絡先1"
        Me.btn緊急連絡先1.TabIndex = 0
        Me.gb通所介護_状況.Controls.Add(Me.btn緊急連絡先1)
        '
        'btn緊急連絡先2
        '
        Me.btn緊急連絡先2.Text = "緊急連絡先2"
        Me.btn緊急連絡先2.Location = New System.Drawing.Point(118, 20)
        Me.btn緊急連絡先2.Size = New System.Drawing.Size(105, 24)
        Me.btn緊急連絡先2.Name = "btn緊急連絡先2"
        Me.btn緊急連絡先2.TabIndex = 1
        Me.gb通所介護_状況.Controls.Add(Me.btn緊急連絡先2)
        '
        'lbl_種類15_アレルギー_テキスト
        '
        Me.lbl_種類15_アレルギー_テキスト.Text = "種類15_アレルギー_テキスト"
        Me.lbl_種類15_アレルギー_テキスト.Location = New System.Drawing.Point(8, 53)
        Me.lbl_種類15_アレルギー_テキスト.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類15_アレルギー_テキスト.Name = "lbl_種類15_アレルギー_テキスト"
        Me.lbl_種類15_アレルギー_テキスト.TabIndex = 2
        Me.gb通所介護_状況.Controls.Add(Me.lbl_種類15_アレルギー_テキスト)
        '
        'ctl_種類15_アレルギー_テキスト
        '
        Me.ctl_種類15_アレルギー_テキスト.Tag = "種類15_アレルギー_テキスト,varchar"
        Me.ctl_種類15_アレルギー_テキスト.MaxLength = 100
        Me.ctl_種類15_アレルギー_テキスト.Location = New System.Drawing.Point(212, 50)
        Me.ctl_種類15_アレルギー_テキスト.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類15_アレルギー_テキスト.Name = "ctl_種類15_アレルギー_テキスト"
        Me.ctl_種類15_アレルギー_テキスト.TabIndex = 3
        Me.gb通所介護_状況.Controls.Add(Me.ctl_種類15_アレルギー_テキスト)
        '
        'ctl_種類15_アレルギー_有無
        '
        Me.ctl_種類15_アレルギー_有無.Tag = "種類15_アレルギー_有無,varchar"
        Me.ctl_種類15_アレルギー_有無.Text = "種類15_アレルギー_有無"
        Me.ctl_種類15_アレルギー_有無.Location = New System.Drawing.Point(8, 76)
        Me.ctl_種類15_アレルギー_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類15_アレルギー_有無.Name = "ctl_種類15_アレルギー_有無"
        Me.ctl_種類15_アレルギー_有無.TabIndex = 4
        Me.gb通所介護_状況.Controls.Add(Me.ctl_種類15_アレルギー_有無)
        '
        'ctl_種類15_エレベーター_有無
        '
        Me.ctl_種類15_エレベーター_有無.Tag = "種類15_エレベーター_有無,varchar"
        Me.ctl_種類15_エレベーター_有無.Text = "種類15_エレベーター_有無"
        Me.ctl_種類15_エレベーター_有無.Location = New System.Drawing.Point(8, 102)
        Me.ctl_種類15_エレベーター_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類15_エレベーター_有無.Name = "ctl_種類15_エレベーター_有無"
        Me.ctl_種類15_エレベーター_有無.TabIndex = 5
        Me.gb通所介護_状況.Controls.Add(Me.ctl_種類15_エレベーター_有無)
        '
        'lbl_種類15_使用薬_テキスト
        '
        Me.lbl_種類15_使用薬_テキスト.Text = "種類15_使用薬_テキスト"
        Me.lbl_種類15_使用薬_テキスト.Location = New System.Drawing.Point(8, 131)
        Me.lbl_種類15_使用薬_テキスト.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類15_使用薬_テキスト.Name = "lbl_種類15_使用薬_テキスト"
        Me.lbl_種類15_使用薬_テキスト.TabIndex = 6
        Me.gb通所介護_状況.Controls.Add(Me.lbl_種類15_使用薬_テキスト)
        '
        'ctl_種類15_使用薬_テキスト
        '
        Me.ctl_種類15_使用薬_テキスト.Tag = "種類15_使用薬_テキスト,varchar"
        Me.ctl_種類15_使用薬_テキスト.MaxLength = 100
        Me.ctl_種類15_使用薬_テキスト.Location = New System.Drawing.Point(212, 128)
        Me.ctl_種類15_使用薬_テキスト.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類15_使用薬_テキスト.Name = "ctl_種類15_使用薬_テキスト"
        Me.ctl_種類15_使用薬_テキスト.TabIndex = 7
        Me.gb通所介護_状況.Controls.Add(Me.ctl_種類15_使用薬_テキスト)
        '
        'ctl_種類15_使用薬_有無
        '
        Me.ctl_種類15_使用薬_有無.Tag = "種類15_使用薬_有無,varchar"
        Me.ctl_種類15_使用薬_有無.Text = "種類15_使用薬_有無"
        Me.ctl_種類15_使用薬_有無.Location = New System.Drawing.Point(8, 154)
        Me.ctl_種類15_使用薬_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類15_使用薬_有無.Name = "ctl_種類15_使用薬_有無"
        Me.ctl_種類15_使用薬_有無.TabIndex = 8
        Me.gb通所介護_状況.Controls.Add(Me.ctl_種類15_使用薬_有無)
        '
        'ctl_種類15_周辺に狭い路地_有無
        '
        Me.ctl_種類15_周辺に狭い路地_有無.Tag = "種類15_周辺に狭い路地_有無,varchar"
        Me.ctl_種類15_周辺に狭い路地_有無.Text = "種類15_周辺に狭い路地_有無"
        Me.ctl_種類15_周辺に狭い路地_有無.Location = New System.Drawing.Point(8, 180)
        Me.ctl_種類15_周辺に狭い路地_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類15_周辺に狭い路地_有無.Name = "ctl_種類15_周辺に狭い路地_有無"
        Me.ctl_種類15_周辺に狭い路地_有無.TabIndex = 9
        Me.gb通所介護_状況.Controls.Add(Me.ctl_種類15_周辺に狭い路地_有無)
        '
        'ctl_種類15_希望サービス_レクリエーション
        '
        Me.ctl_種類15_希望サービス_レクリエーション.Tag = "種類15_希望サービス_レクリエーション,varchar"
        Me.ctl_種類15_希望サービス_レクリエーション.Text = "種類15_希望サービス_レクリエーション"
        Me.ctl_種類15_希望サービス_レクリエーション.Location = New System.Drawing.Point(8, 206)
        Me.ctl_種類15_希望サービス_レクリエーション.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類15_希望サービス_レクリエーション.Name = "ctl_種類15_希望サービス_レクリエーション"
        Me.ctl_種類15_希望サービス_レクリエーション.TabIndex = 10
        Me.gb通所介護_状況.Controls.Add(Me.ctl_種類15_希望サービス_レクリエーション)
        '
        'ctl_種類15_希望サービス_入浴
        '
        Me.ctl_種類15_希望サービス_入浴.Tag = "種類15_希望サービス_入浴,varchar"
        Me.ctl_種類15_希望サービス_入浴.Text = "種類15_希望サービス_入浴"
        Me.ctl_種類15_希望サービス_入浴.Location = New System.Drawing.Point(8, 232)
        Me.ctl_種類15_希望サービス_入浴.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類15_希望サービス_入浴.Name = "ctl_種類15_希望サービス_入浴"
        Me.ctl_種類15_希望サービス_入浴.TabIndex = 11
        Me.gb通所介護_状況.Controls.Add(Me.ctl_種類15_希望サービス_入浴)
        '
        'ctl_種類15_希望サービス_機能訓練
        '
        Me.ctl_種類15_希望サービス_機能訓練.Tag = "種類15_希望サービス_機能訓練,varchar"
        Me.ctl_種類15_希望サービス_機能訓練.Text = "種類15_希望サービス_機能訓練"
        Me.ctl_種類15_希望サービス_機能訓練.Location = New System.Drawing.Point(8, 258)
        Me.ctl_種類15_希望サービス_機能訓練.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類15_希望サービス_機能訓練.Name = "ctl_種類15_希望サービス_機能訓練"
        Me.ctl_種類15_希望サービス_機能訓練.TabIndex = 12
        Me.gb通所介護_状況.Controls.Add(Me.ctl_種類15_希望サービス_機能訓練)
        '
        'ctl_種類15_希望サービス_送迎
        '
        Me.ctl_種類15_希望サービス_送迎.Tag = "種類15_希望サービス_送迎,varchar"
        Me.ctl_種類15_希望サービス_送迎.Text = "種類15_希望サービス_送迎"
        Me.ctl_種類15_希望サービス_送迎.Location = New System.Drawing.Point(8, 284)
        Me.ctl_種類15_希望サービス_送迎.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類15_希望サービス_送迎.Name = "ctl_種類15_希望サービス_送迎"
        Me.ctl_種類15_希望サービス_送迎.TabIndex = 13
        Me.gb通所介護_状況.Controls.Add(Me.ctl_種類15_希望サービス_送迎)
        '
        'ctl_種類15_希望サービス_食事
        '
        Me.ctl_種類15_希望サービス_食事.Tag = "種類15_希望サービス_食事,varchar"
        Me.ctl_種類15_希望サービス_食事.Text = "種類15_希望サービス_食事"
        Me.ctl_種類15_希望サービス_食事.Location = New System.Drawing.Point(8, 310)
        Me.ctl_種類15_希望サービス_食事.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類15_希望サービス_食事.Name = "ctl_種類15_希望サービス_食事"
        Me.ctl_種類15_希望サービス_食事.TabIndex = 14
        Me.gb通所介護_状況.Controls.Add(Me.ctl_種類15_希望サービス_食事)
        '
        'lbl_種類15_既往症_テキスト
        '
        Me.lbl_種類15_既往症_テキスト.Text = "種類15_既往症_テキスト"
        Me.lbl_種類15_既往症_テキスト.Location = New System.Drawing.Point(8, 339)
        Me.lbl_種類15_既往症_テキスト.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類15_既往症_テキスト.Name = "lbl_種類15_既往症_テキスト"
        Me.lbl_種類15_既往症_テキスト.TabIndex = 15
        Me.gb通所介護_状況.Controls.Add(Me.lbl_種類15_既往症_テキスト)
        '
        'ctl_種類15_既往症_テキスト
        '
        Me.ctl_種類15_既往症_テキスト.Tag = "種類15_既往症_テキスト,varchar"
        Me.ctl_種類15_既往症_テキスト.MaxLength = 100
        Me.ctl_種類15_既往症_テキスト.Location = New System.Drawing.Point(212, 336)
        Me.ctl_種類15_既往症_テキスト.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類15_既往症_テキスト.Name = "ctl_種類15_既往症_テキスト"
        Me.ctl_種類15_既往症_テキスト.TabIndex = 16
        Me.gb通所介護_状況.Controls.Add(Me.ctl_種類15_既往症_テキスト)
        '
        'ctl_種類15_既往症_有無
        '
        Me.ctl_種類15_既往症_有無.Tag = "種類15_既往症_有無,varchar"
        Me.ctl_種類15_既往症_有無.Text = "種類15_既往症_有無"
        Me.ctl_種類15_既往症_有無.Location = New System.Drawing.Point(8, 362)
        Me.ctl_種類15_既往症_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類15_既往症_有無.Name = "ctl_種類15_既往症_有無"
        Me.ctl_種類15_既往症_有無.TabIndex = 17
        Me.gb通所介護_状況.Controls.Add(Me.ctl_種類15_既往症_有無)
        '
        'lbl_種類15_機能障害_テキスト
        '
        Me.lbl_種類15_機能障害_テキスト.Text = "種類15_機能障害_テキスト"
        Me.lbl_種類15_機能障害_テキスト.Location = New System.Drawing.Point(8, 391)
        Me.lbl_種類15_機能障害_テキスト.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類15_機能障害_テキスト.Name = "lbl_種類15_機能障害_テキスト"
        Me.lbl_種類15_機能障害_テキスト.TabIndex = 18
        Me.gb通所介護_状況.Controls.Add(Me.lbl_種類15_機能障害_テキスト)
        '
        'ctl_種類15_機能障害_テキスト
        '
        Me.ctl_種類15_機能障害_テキスト.Tag = "種類15_機能障害_テキスト,varchar"
        Me.ctl_種類15_機能障害_テキスト.MaxLength = 100
        Me.ctl_種類15_機能障害_テキスト.Location = New System.Drawing.Point(212, 388)
        Me.ctl_種類15_機能障害_テキスト.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類15_機能障害_テキスト.Name = "ctl_種類15_機能障害_テキスト"
        Me.ctl_種類15_機能障害_テキスト.TabIndex = 19
        Me.gb通所介護_状況.Controls.Add(Me.ctl_種類15_機能障害_テキスト)
        '
        'ctl_種類15_機能障害_有無
        '
        Me.ctl_種類15_機能障害_有無.Tag = "種類15_機能障害_有無,varchar"
        Me.ctl_種類15_機能障害_有無.Text = "種類15_機能障害_有無"
        Me.ctl_種類15_機能障害_有無.Location = New System.Drawing.Point(8, 414)
        Me.ctl_種類15_機能障害_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類15_機能障害_有無.Name = "ctl_種類15_機能障害_有無"
        Me.ctl_種類15_機能障害_有無.TabIndex = 20
        Me.gb通所介護_状況.Controls.Add(Me.ctl_種類15_機能障害_有無)
        '
        'ctl_種類15_玄関までの段差_有無
        '
        Me.ctl_種類15_玄関までの段差_有無.Tag = "種類15_玄関までの段差_有無,varchar"
        Me.ctl_種類15_玄関までの段差_有無.Text = "種類15_玄関までの段差_有無"
        Me.ctl_種類15_玄関までの段差_有無.Location = New System.Drawing.Point(8, 440)
        Me.ctl_種類15_玄関までの段差_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類15_玄関までの段差_有無.Name = "ctl_種類15_玄関までの段差_有無"
        Me.ctl_種類15_玄関までの段差_有無.TabIndex = 21
        Me.gb通所介護_状況.Controls.Add(Me.ctl_種類15_玄関までの段差_有無)
        '
        'lbl_種類15_緊急_TEL
        '
        Me.lbl_種類15_緊急_TEL.Text = "種類15_緊急_TEL"
        Me.lbl_種類15_緊急_TEL.Location = New System.Drawing.Point(8, 469)
        Me.lbl_種類15_緊急_TEL.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類15_緊急_TEL.Name = "lbl_種類15_緊急_TEL"
        Me.lbl_種類15_緊急_TEL.TabIndex = 22
        Me.gb通所介護_状況.Controls.Add(Me.lbl_種類15_緊急_TEL)
        '
        'tel緊急
        '
        Me.tel緊急.Tag = "種類15_緊急_TEL,varchar"
        Me.tel緊急.Location = New System.Drawing.Point(212, 466)
        Me.tel緊急.Size = New System.Drawing.Size(270, 22)
        Me.tel緊急.Name = "tel緊急"
        Me.tel緊急.TabIndex = 23
        Me.gb通所介護_状況.Controls.Add(Me.tel緊急)
        '
        'lbl_種類15_緊急_住所
        '
        Me.lbl_種類15_緊急_住所.Text = "種類15_緊急_住所"
        Me.lbl_種類15_緊急_住所.Location = New System.Drawing.Point(8, 495)
        Me.lbl_種類15_緊急_住所.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類15_緊急_住所.Name = "lbl_種類15_緊急_住所"
        Me.lbl_種類15_緊急_住所.TabIndex = 24
        Me.gb通所介護_状況.Controls.Add(Me.lbl_種類15_緊急_住所)
        '
        'txt緊急住所
        '
        Me.txt緊急住所.Tag = "種類15_緊急_住所,varchar"
        Me.txt緊急住所.MaxLength = 100
        Me.txt緊急住所.Location = New System.Drawing.Point(212, 492)
        Me.txt緊急住所.Size = New System.Drawing.Size(270, 20)
        Me.txt緊急住所.Name = "txt緊急住所"
        Me.txt緊急住所.TabIndex = 25
        Me.gb通所介護_状況.Controls.Add(Me.txt緊急住所)
        '
        'lbl_種類15_緊急_住所_市区町村
        '
        Me.lbl_種類15_緊急_住所_市区町村.Text = "種類15_緊急_住所_市区町村"
        Me.lbl_種類15_緊急_住所_市区町村.Location = New System.Drawing.Point(8, 521)
        Me.lbl_種類15_緊急_住所_市区町村.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類15_緊急_住所_市区町村.Name = "lbl_種類15_緊急_住所_市区町村"
        Me.lbl_種類15_緊急_住所_市区町村.TabIndex = 26
        Me.gb通所介護_状況.Controls.Add(Me.lbl_種類15_緊急_住所_市区町村)
        '
        'hist市区町村_緊急
        '
        Me.hist市区町村_緊急.Tag = "種類15_緊急_住所_市区町村,varchar"
        Me.hist市区町村_緊急.Location = New System.Drawing.Point(212, 518)
        Me.hist市区町村_緊急.Size = New System.Drawing.Size(270, 22)
        Me.hist市区町村_緊急.Name = "hist市区町村_緊急"
        Me.hist市区町村_緊急.TabIndex = 27
        Me.gb通所介護_状況.Controls.Add(Me.hist市区町村_緊急)
        '
        'lbl_種類15_緊急_住所_郵便
        '
        Me.lbl_種類15_緊急_住所_郵便.Text = "種類15_緊急_住所_郵便"
        Me.lbl_種類15_緊急_住所_郵便.Location = New System.Drawing.Point(8, 547)
        Me.lbl_種類15_緊急_住所_郵便.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類15_緊急_住所_郵便.Name = "lbl_種類15_緊急_住所_郵便"
        Me.lbl_種類15_緊急_住所_郵便.TabIndex = 28
        Me.gb通所介護_状況.Controls.Add(Me.lbl_種類15_緊急_住所_郵便)
        '
        'zip緊急
        '
        Me.zip緊急.Tag = "種類15_緊急_住所_郵便,varchar"
        Me.zip緊急.Location = New System.Drawing.Point(212, 544)
        Me.zip緊急.Size = New System.Drawing.Size(270, 22)
        Me.zip緊急.Name = "zip緊急"
        Me.zip緊急.TabIndex = 29
        Me.gb通所介護_状況.Controls.Add(Me.zip緊急)
        '
        'lbl_種類15_緊急_住所_都道府県
        '
        Me.lbl_種類15_緊急_住所_都道府県.Text = "種類15_緊急_住所_都道府県"
        Me.lbl_種類15_緊急_住所_都道府県.Location = New System.Drawing.Point(8, 573)
        Me.lbl_種類15_緊急_住所_都道府県.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類15_緊急_住所_都道府県.Name = "lbl_種類15_緊急_住所_都道府県"
        Me.lbl_種類15_緊急_住所_都道府県.TabIndex = 30
        Me.gb通所介護_状況.Controls.Add(Me.lbl_種類15_緊急_住所_都道府県)
        '
        'hist都道府県_緊急
        '
        Me.hist都道府県_緊急.Tag = "種類15_緊急_住所_都道府県,varchar"
        Me.hist都道府県_緊急.Location = New System.Drawing.Point(212, 570)
        Me.hist都道府県_緊急.Size = New System.Drawing.Size(270, 22)
        Me.hist都道府県_緊急.Name = "hist都道府県_緊急"
        Me.hist都道府県_緊急.TabIndex = 31
        Me.gb通所介護_状況.Controls.Add(Me.hist都道府県_緊急)
        '
        'lbl_種類15_緊急_氏名
        '
        Me.lbl_種類15_緊急_氏名.Text = "種類15_緊急_氏名"
        Me.lbl_種類15_緊急_氏名.Location = New System.Drawing.Point(8, 599)
        Me.lbl_種類15_緊急_氏名.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類15_緊急_氏名.Name = "lbl_種類15_緊急_氏名"
        Me.lbl_種類15_緊急_氏名.TabIndex = 32
        Me.gb通所介護_状況.Controls.Add(Me.lbl_種類15_緊急_氏名)
        '
        'cmb緊急_氏名
        '
        Me.cmb緊急_氏名.Tag = "種類15_緊急_氏名,varchar"
        Me.cmb緊急_氏名.Location = New System.Drawing.Point(212, 596)
        Me.cmb緊急_氏名.Size = New System.Drawing.Size(270, 22)
        Me.cmb緊急_氏名.Name = "cmb緊急_氏名"
        Me.cmb緊急_氏名.TabIndex = 33
        Me.gb通所介護_状況.Controls.Add(Me.cmb緊急_氏名)
        '
        'lbl_種類15_緊急_続柄
        '
        Me.lbl_種類15_緊急_続柄.Text = "種類15_緊急_続柄"
        Me.lbl_種類15_緊急_続柄.Location = New System.Drawing.Point(8, 625)
        Me.lbl_種類15_緊急_続柄.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類15_緊急_続柄.Name = "lbl_種類15_緊急_続柄"
        Me.lbl_種類15_緊急_続柄.TabIndex = 34
        Me.gb通所介護_状況.Controls.Add(Me.lbl_種類15_緊急_続柄)
        '
        'cmb緊急_続柄
        '
        Me.cmb緊急_続柄.Tag = "種類15_緊急_続柄,varchar"
        Me.cmb緊急_続柄.Location = New System.Drawing.Point(212, 622)
        Me.cmb緊急_続柄.Size = New System.Drawing.Size(270, 22)
        Me.cmb緊急_続柄.Name = "cmb緊急_続柄"
        Me.cmb緊急_続柄.TabIndex = 35
        Me.gb通所介護_状況.Controls.Add(Me.cmb緊急_続柄)
        '
        'lbl_種類15_自宅の状況
        '
        Me.lbl_種類15_自宅の状況.Text = "種類15_自宅の状況"
        Me.lbl_種類15_自宅の状況.Location = New System.Drawing.Point(8, 651)
        Me.lbl_種類15_自宅の状況.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類15_自宅の状況.Name = "lbl_種類15_自宅の状況"
        Me.lbl_種類15_自宅の状況.TabIndex = 36
        Me.gb通所介護_状況.Controls.Add(Me.lbl_種類15_自宅の状況)
        '
        'ctl_種類15_自宅の状況
        '
        Me.ctl_種類15_自宅の状況.Tag = "種類15_自宅の状況,varchar"
        Me.ctl_種類15_自宅の状況.MaxLength = 100
        Me.ctl_種類15_自宅の状況.Location = New System.Drawing.Point(212, 648)
        Me.ctl_種類15_自宅の状況.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類15_自宅の状況.Name = "ctl_種類15_自宅の状況"
        Me.ctl_種類15_自宅の状況.TabIndex = 37
        Me.gb通所介護_状況.Controls.Add(Me.ctl_種類15_自宅の状況)
        '
        'lbl_種類15_自宅の状況_テキスト
        '
        Me.lbl_種類15_自宅の状況_テキスト.Text = "種類15_自宅の状況_テキスト"
        Me.lbl_種類15_自宅の状況_テキスト.Location = New System.Drawing.Point(8, 677)
        Me.lbl_種類15_自宅の状況_テキスト.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類15_自宅の状況_テキスト.Name = "lbl_種類15_自宅の状況_テキスト"
        Me.lbl_種類15_自宅の状況_テキスト.TabIndex = 38
        Me.gb通所介護_状況.Controls.Add(Me.lbl_種類15_自宅の状況_テキスト)
        '
        'ctl_種類15_自宅の状況_テキスト
        '
        Me.ctl_種類15_自宅の状況_テキスト.Tag = "種類15_自宅の状況_テキスト,varchar"
        Me.ctl_種類15_自宅の状況_テキスト.MaxLength = 100
        Me.ctl_種類15_自宅の状況_テキスト.Location = New System.Drawing.Point(212, 674)
        Me.ctl_種類15_自宅の状況_テキスト.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類15_自宅の状況_テキスト.Name = "ctl_種類15_自宅の状況_テキスト"
        Me.ctl_種類15_自宅の状況_テキスト.TabIndex = 39
        Me.gb通所介護_状況.Controls.Add(Me.ctl_種類15_自宅の状況_テキスト)
        '
        'gb福祉用具_希望
        '
        Me.gb福祉用具_希望.Text = "希望"
        Me.gb福祉用具_希望.Visible = False
        Me.gb福祉用具_希望.Location = New System.Drawing.Point(5, 2480)
        Me.gb福祉用具_希望.Size = New System.Drawing.Size(500, 472)
        Me.gb福祉用具_希望.Name = "gb福祉用具_希望"
        Me.gb福祉用具_希望.TabIndex = 9
        Me.panelメイン.Controls.Add(Me.gb福祉用具_希望)
        '
        'lbl_種類17_依頼区分
        '
        Me.lbl_種類17_依頼区分.Text = "種類17_依頼区分"
        Me.lbl_種類17_依頼区分.Location = New System.Drawing.Point(8, 23)
        Me.lbl_種類17_依頼区分.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類17_依頼区分.Name = "lbl_種類17_依頼区分"
        Me.lbl_種類17_依頼区分.TabIndex = 0
        Me.gb福祉用具_希望.Controls.Add(Me.lbl_種類17_依頼区分)
        '
        'ctl_種類17_依頼区分
        '
        Me.ctl_種類17_依頼区分.Tag = "種類17_依頼区分,varchar"
        Me.ctl_種類17_依頼区分.MaxLength = 100
        Me.ctl_種類17_依頼区分.Location = New System.Drawing.Point(212, 20)
        Me.ctl_種類17_依頼区分.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類17_依頼区分.Name = "ctl_種類17_依頼区分"
        Me.ctl_種類17_依頼区分.TabIndex = 1
        Me.gb福祉用具_希望.Controls.Add(Me.ctl_種類17_依頼区分)
        '
        'lbl_種類17_品名
        '
        Me.lbl_種類17_品名.Text = "種類17_品名"
        Me.lbl_種類17_品名.Location = New System.Drawing.Point(8, 49)
        Me.lbl_種類17_品名.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類17_品名.Name = "lbl_種類17_品名"
        Me.lbl_種類17_品名.TabIndex = 2
        Me.gb福祉用具_希望.Controls.Add(Me.lbl_種類17_品名)
        '
        'ctl_種類17_品名
        '
        Me.ctl_種類17_品名.Tag = "種類17_品名,varchar"
        Me.ctl_種類17_品名.MaxLength = 100
        Me.ctl_種類17_品名.Location = New System.Drawing.Point(212, 46)
        Me.ctl_種類17_品名.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類17_品名.Name = "ctl_種類17_品名"
        Me.ctl_種類17_品名.TabIndex = 3
        Me.gb福祉用具_希望.Controls.Add(Me.ctl_種類17_品名)
        '
        'lbl_種類17_品名2
        '
        Me.lbl_種類17_品名2.Text = "種類17_品名2"
        Me.lbl_種類17_品名2.Location = New System.Drawing.Point(8, 75)
        Me.lbl_種類17_品名2.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類17_品名2.Name = "lbl_種類17_品名2"
        Me.lbl_種類17_品名2.TabIndex = 4
        Me.gb福祉用具_希望.Controls.Add(Me.lbl_種類17_品名2)
        '
        'ctl_種類17_品名2
        '
        Me.ctl_種類17_品名2.Tag = "種類17_品名2,varchar"
        Me.ctl_種類17_品名2.MaxLength = 100
        Me.ctl_種類17_品名2.Location = New System.Drawing.Point(212, 72)
        Me.ctl_種類17_品名2.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類17_品名2.Name = "ctl_種類17_品名2"
        Me.ctl_種類17_品名2.TabIndex = 5
        Me.gb福祉用具_希望.Controls.Add(Me.ctl_種類17_品名2)
        '
        'lbl_種類17_品名3
        '
        Me.lbl_種類17_品名3.Text = "種類17_品名3"
        Me.lbl_種類17_品名3.Location = New System.Drawing.Point(8, 101)
        Me.lbl_種類17_品名3.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類17_品名3.Name = "lbl_種類17_品名3"
        Me.lbl_種類17_品名3.TabIndex = 6
        Me.gb福祉用具_希望.Controls.Add(Me.lbl_種類17_品名3)
        '
        'ctl_種類17_品名3
        '
        Me.ctl_種類17_品名3.Tag = "種類17_品名3,varchar"
        Me.ctl_種類17_品名3.MaxLength = 100
        Me.ctl_種類17_品名3.Location = New System.Drawing.Point(212, 98)
        Me.ctl_種類17_品名3.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類17_品名3.Name = "ctl_種類17_品名3"
        Me.ctl_種類17_品名3.TabIndex = 7
        Me.gb福祉用具_希望.Controls.Add(Me.ctl_種類17_品名3)
        '
        'lbl_種類17_品名4
        '
        Me.lbl_種類17_品名4.Text = "種類17_品名4"
        Me.lbl_種類17_品名4.Location = New System.Drawing.Point(8, 127)
        Me.lbl_種類17_品名4.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類17_品名4.Name = "lbl_種類17_品名4"
        Me.lbl_種類17_品名4.TabIndex = 8
        Me.gb福祉用具_希望.Controls.Add(Me.lbl_種類17_品名4)
        '
        'ctl_種類17_品名4
        '
        Me.ctl_種類17_品名4.Tag = "種類17_品名4,varchar"
        Me.ctl_種類17_品名4.MaxLength = 100
        Me.ctl_種類17_品名4.Location = New System.Drawing.Point(212, 124)
        Me.ctl_種類17_品名4.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類17_品名4.Name = "ctl_種類17_品名4"
        Me.ctl_種類17_品名4.TabIndex = 9
        Me.gb福祉用具_希望.Controls.Add(Me.ctl_種類17_品名4)
        '
        'lbl_種類17_希望納品日_第１希望日
        '
        Me.lbl_種類17_希望納品日_第１希望日.Text = "種類17_希望納品日_第１希望日"
        Me.lbl_種類17_希望納品日_第１希望日.Location = New System.Drawing.Point(8, 153)
        Me.lbl_種類17_希望納品日_第１希望日.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類17_希望納品日_第１希望日.Name = "lbl_種類17_希望納品日_第１希望日"
        Me.lbl_種類17_希望納品日_第１希望日.TabIndex = 10
        Me.gb福祉用具_希望.Controls.Add(Me.lbl_種類17_希望納品日_第１希望日)
        '
        'ctl_種類17_希望納品日_第１希望日
        '
        Me.ctl_種類17_希望納品日_第１希望日.Tag = "種類17_希望納品日_第１希望日,datetime"
        Me.ctl_種類17_希望納品日_第１希望日.Location = New System.Drawing.Point(212, 150)
        Me.ctl_種類17_希望納品日_第１希望日.Size = New System.Drawing.Size(126, 22)
        Me.ctl_種類17_希望納品日_第１希望日.Name = "ctl_種類17_希望納品日_第１希望日"
        Me.ctl_種類17_希望納品日_第１希望日.TabIndex = 11
        Me.gb福祉用具_希望.Controls.Add(Me.ctl_種類17_希望納品日_第１希望日)
        '
        'lbl_種類17_希望納品日_第１希望時間
        '
        Me.lbl_種類17_希望納品日_第１希望時間.Text = "種類17_希望納品日_第１希望時間"
        Me.lbl_種類17_希望納品日_第１希望時間.Location = New System.Drawing.Point(8, 179)
        Me.lbl_種類17_希望納品日_第１希望時間.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類17_希望納品日_第１希望時間.Name = "lbl_種類17_希望納品日_第１希望時間"
        Me.lbl_種類17_希望納品日_第１希望時間.TabIndex = 12
        Me.gb福祉用具_希望.Controls.Add(Me.lbl_種類17_希望納品日_第１希望時間)
        '
        'ctl_種類17_希望納品日_第１希望時間
        '
        Me.ctl_種類17_希望納品日_第１希望時間.Tag = "種類17_希望納品日_第１希望時間,datetime"
        Me.ctl_種類17_希望納品日_第１希望時間.Location = New System.Drawing.Point(212, 176)
        Me.ctl_種類17_希望納品日_第１希望時間.Size = New System.Drawing.Size(60, 22)
        Me.ctl_種類17_希望納品日_第１希望時間.Name = "ctl_種類17_希望納品日_第１希望時間"
        Me.ctl_種類17_希望納品日_第１希望時間.TabIndex = 13
        Me.gb福祉用具_希望.Controls.Add(Me.ctl_種類17_希望納品日_第１希望時間)
        '
        'lbl_種類17_希望納品日_第２希望日
        '
        Me.lbl_種類17_希望納品日_第２希望日.Text = "種類17_希望納品日_第２希望日"
        Me.lbl_種類17_希望納品日_第２希望日.Location = New System.Drawing.Point(8, 205)
        Me.lbl_種類17_希望納品日_第２希望日.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類17_希望納品日_第２希望日.Name = "lbl_種類17_希望納品日_第２希望日"
        Me.lbl_種類17_希望納品日_第２希望日.TabIndex = 14
        Me.gb福祉用具_希望.Controls.Add(Me.lbl_種類17_希望納品日_第２希望日)
        '
        'ctl_種類17_希望納品日_第２希望日
        '
        Me.ctl_種類17_希望納品日_第２希望日.Tag = "種類17_希望納品日_第２希望日,datetime"
        Me.ctl_種類17_希望納品日_第２希望日.Location = New System.Drawing.Point(212, 202)
        Me.ctl_種類17_希望納品日_第２希望日.Size = New System.Drawing.Size(126, 22)
        Me.ctl_種類17_希望納品日_第２希望日.Name = "ctl_種類17_希望納品日_第２希望日"
        Me.ctl_種類17_希望納品日_第２希望日.TabIndex = 15
        Me.gb福祉用具_希望.Controls.Add(Me.ctl_種類17_希望納品日_第２希望日)
        '
        'lbl_種類17_希望納品日_第２希望時間
        '
        Me.lbl_種類17_希望納品日_第２希望時間.Text = "種類17_希望納品日_第２希望時間"
        Me.lbl_種類17_希望納品日_第２希望時間.Location = New System.Drawing.Point(8, 231)
        Me.lbl_種類17_希望納品日_第２希望時間.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類17_希望納品日_第２希望時間.Name = "lbl_種類17_希望納品日_第２希望時間"
        Me.lbl_種類17_希望納品日_第２希望時間.TabIndex = 16
        Me.gb福祉用具_希望.Controls.Add(Me.lbl_種類17_希望納品日_第２希望時間)
        '
        'ctl_種類17_希望納品日_第２希望時間
        '
        Me.ctl_種類17_希望納品日_第２希望時間.Tag = "種類17_希望納品日_第２希望時間,datetime"
        Me.ctl_種類17_希望納品日_第２希望時間.Location = New System.Drawing.Point(212, 228)
        Me.ctl_種類17_希望納品日_第２希望時間.Size = New System.Drawing.Size(60, 22)
        Me.ctl_種類17_希望納品日_第２希望時間.Name = "ctl_種類17_希望納品日_第２希望時間"
        Me.ctl_種類17_希望納品日_第２希望時間.TabIndex = 17
        Me.gb福祉用具_希望.Controls.Add(Me.ctl_種類17_希望納品日_第２希望時間)
        '
        'lbl_種類17_月額
        '
        Me.lbl_種類17_月額.Text = "種類17_月額"
        Me.lbl_種類17_月額.Location = New System.Drawing.Point(8, 257)
        Me.lbl_種類17_月額.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類17_月額.Name = "lbl_種類17_月額"
        Me.lbl_種類17_月額.TabIndex = 18
        Me.gb福祉用具_希望.Controls.Add(Me.lbl_種類17_月額)
        '
        'ctl_種類17_月額
        '
        Me.ctl_種類17_月額.Tag = "種類17_月額,varchar"
        Me.ctl_種類17_月額.MaxLength = 100
        Me.ctl_種類17_月額.Location = New System.Drawing.Point(212, 254)
        Me.ctl_種類17_月額.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類17_月額.Name = "ctl_種類17_月額"
        Me.ctl_種類17_月額.TabIndex = 19
        Me.gb福祉用具_希望.Controls.Add(Me.ctl_種類17_月額)
        '
        'lbl_種類17_月額2
        '
        Me.lbl_種類17_月額2.Text = "種類17_月額2"
        Me.lbl_種類17_月額2.Location = New System.Drawing.Point(8, 283)
        Me.lbl_種類17_月額2.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類17_月額2.Name = "lbl_種類17_月額2"
        Me.lbl_種類17_月額2.TabIndex = 20
        Me.gb福祉用具_希望.Controls.Add(Me.lbl_種類17_月額2)
        '
        'ctl_種類17_月額2
        '
        Me.ctl_種類17_月額2.Tag = "種類17_月額2,varchar"
        Me.ctl_種類17_月額2.MaxLength = 100
        Me.ctl_種類17_月額2.Location = New System.Drawing.Point(212, 280)
        Me.ctl_種類17_月額2.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類17_月額2.Name = "ctl_種類17_月額2"
        Me.ctl_種類17_月額2.TabIndex = 21
        Me.gb福祉用具_希望.Controls.Add(Me.ctl_種類17_月額2)
        '
        'lbl_種類17_月額3
        '
        Me.lbl_種類17_月額3.Text = "種類17_月額3"
        Me.lbl_種類17_月額3.Location = New System.Drawing.Point(8, 309)
        Me.lbl_種類17_月額3.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類17_月額3.Name = "lbl_種類17_月額3"
        Me.lbl_種類17_月額3.TabIndex = 22
        Me.gb福祉用具_希望.Controls.Add(Me.lbl_種類17_月額3)
        '
        'ctl_種類17_月額3
        '
        Me.ctl_種類17_月額3.Tag = "種類17_月額3,varchar"
        Me.ctl_種類17_月額3.MaxLength = 100
        Me.ctl_種類17_月額3.Location = New System.Drawing.Point(212, 306)
        Me.ctl_種類17_月額3.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類17_月額3.Name = "ctl_種類17_月額3"
        Me.ctl_種類17_月額3.TabIndex = 23
        Me.gb福祉用具_希望.Controls.Add(Me.ctl_種類17_月額3)
        '
        'lbl_種類17_月額4
        '
        Me.lbl_種類17_月額4.Text = "種類17_月額4"
        Me.lbl_種類17_月額4.Location = New System.Drawing.Point(8, 335)
        Me.lbl_種類17_月額4.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類17_月額4.Name = "lbl_種類17_月額4"
        Me.lbl_種類17_月額4.TabIndex = 24
        Me.gb福祉用具_希望.Controls.Add(Me.lbl_種類17_月額4)
        '
        'ctl_種類17_月額4
        '
        Me.ctl_種類17_月額4.Tag = "種類17_月額4,varchar"
        Me.ctl_種類17_月額4.MaxLength = 100
        Me.ctl_種類17_月額4.Location = New System.Drawing.Point(212, 332)
        Me.ctl_種類17_月額4.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類17_月額4.Name = "ctl_種類17_月額4"
        Me.ctl_種類17_月額4.TabIndex = 25
        Me.gb福祉用具_希望.Controls.Add(Me.ctl_種類17_月額4)
        '
        'lbl_種類17_種目
        '
        Me.lbl_種類17_種目.Text = "種類17_種目"
        Me.lbl_種類17_種目.Location = New System.Drawing.Point(8, 361)
        Me.lbl_種類17_種目.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類17_種目.Name = "lbl_種類17_種目"
        Me.lbl_種類17_種目.TabIndex = 26
        Me.gb福祉用具_希望.Controls.Add(Me.lbl_種類17_種目)
        '
        'ctl_種類17_種目
        '
        Me.ctl_種類17_種目.Tag = "種類17_種目,varchar"
        Me.ctl_種類17_種目.MaxLength = 100
        Me.ctl_種類17_種目.Location = New System.Drawing.Point(212, 358)
        Me.ctl_種類17_種目.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類17_種目.Name = "ctl_種類17_種目"
        Me.ctl_種類17_種目.TabIndex = 27
        Me.gb福祉用具_希望.Controls.Add(Me.ctl_種類17_種目)
        '
        'lbl_種類17_種目2
        '
        Me.lbl_種類17_種目2.Text = "種類17_種目2"
        Me.lbl_種類17_種目2.Location = New System.Drawing.Point(8, 387)
        Me.lbl_種類17_種目2.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類17_種目2.Name = "lbl_種類17_種目2"
        Me.lbl_種類17_種目2.TabIndex = 28
        Me.gb福祉用具_希望.Controls.Add(Me.lbl_種類17_種目2)
        '
        'ctl_種類17_種目2
        '
        Me.ctl_種類17_種目2.Tag = "種類17_種目2,varchar"
        Me.ctl_種類17_種目2.MaxLength = 100
        Me.ctl_種類17_種目2.Location = New System.Drawing.Point(212, 384)
        Me.ctl_種類17_種目2.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類17_種目2.Name = "ctl_種類17_種目2"
        Me.ctl_種類17_種目2.TabIndex = 29
        Me.gb福祉用具_希望.Controls.Add(Me.ctl_種類17_種目2)
        '
        'lbl_種類17_種目3
        '
        Me.lbl_種類17_種目3.Text = "種類17_種目3"
        Me.lbl_種類17_種目3.Location = New System.Drawing.Point(8, 413)
        Me.lbl_種類17_種目3.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類17_種目3.Name = "lbl_種類17_種目3"
        Me.lbl_種類17_種目3.TabIndex = 30
        Me.gb福祉用具_希望.Controls.Add(Me.lbl_種類17_種目3)
        '
        'ctl_種類17_種目3
        '
        Me.ctl_種類17_種目3.Tag = "種類17_種目3,varchar"
        Me.ctl_種類17_種目3.MaxLength = 100
        Me.ctl_種類17_種目3.Location = New System.Drawing.Point(212, 410)
        Me.ctl_種類17_種目3.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類17_種目3.Name = "ctl_種類17_種目3"
        Me.ctl_種類17_種目3.TabIndex = 31
        Me.gb福祉用具_希望.Controls.Add(Me.ctl_種類17_種目3)
        '
        'lbl_種類17_種目4
        '
        Me.lbl_種類17_種目4.Text = "種類17_種目4"
        Me.lbl_種類17_種目4.Location = New System.Drawing.Point(8, 439)
        Me.lbl_種類17_種目4.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類17_種目4.Name = "lbl_種類17_種目4"
        Me.lbl_種類17_種目4.TabIndex = 32
        Me.gb福祉用具_希望.Controls.Add(Me.lbl_種類17_種目4)
        '
        'ctl_種類17_種目4
        '
        Me.ctl_種類17_種目4.Tag = "種類17_種目4,varchar"
        Me.ctl_種類17_種目4.MaxLength = 100
        Me.ctl_種類17_種目4.Location = New System.Drawing.Point(212, 436)
        Me.ctl_種類17_種目4.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類17_種目4.Name = "ctl_種類17_種目4"
        Me.ctl_種類17_種目4.TabIndex = 33
        Me.gb福祉用具_希望.Controls.Add(Me.ctl_種類17_種目4)
        '
        'gb福祉用具貸与_状況
        '
        Me.gb福祉用具貸与_状況.Text = "状況"
        Me.gb福祉用具貸与_状況.Visible = False
        Me.gb福祉用具貸与_状況.Location = New System.Drawing.Point(5, 2957)
        Me.gb福祉用具貸与_状況.Size = New System.Drawing.Size(500, 160)
        Me.gb福祉用具貸与_状況.Name = "gb福祉用具貸与_状況"
        Me.gb福祉用具貸与_状況.TabIndex = 10
        Me.panelメイン.Controls.Add(Me.gb福祉用具貸与_状況)
        '
        'ctl_種類17_エレベーター_有無
        '
        Me.ctl_種類17_エレベーター_有無.Tag = "種類17_エレベーター_有無,varchar"
        Me.ctl_種類17_エレベーター_有無.Text = "種類17_エレベーター_有無"
        Me.ctl_種類17_エレベーター_有無.Location = New System.Drawing.Point(8, 20)
        Me.ctl_種類17_エレベーター_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類17_エレベーター_有無.Name = "ctl_種類17_エレベーター_有無"
        Me.ctl_種類17_エレベーター_有無.TabIndex = 0
        Me.gb福祉用具貸与_状況.Controls.Add(Me.ctl_種類17_エレベーター_有無)
        '
        'ctl_種類17_周辺に狭い路地_有無
        '
        Me.ctl_種類17_周辺に狭い路地_有無.Tag = "種類17_周辺に狭い路地_有無,varchar"
        Me.ctl_種類17_周辺に狭い路地_有無.Text = "種類17_周辺に狭い路地_有無"
        Me.ctl_種類17_周辺に狭い路地_有無.Location = New System.Drawing.Point(8, 46)
        Me.ctl_種類17_周辺に狭い路地_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類17_周辺に狭い路地_有無.Name = "ctl_種類17_周辺に狭い路地_有無"
        Me.ctl_種類17_周辺に狭い路地_有無.TabIndex = 1
        Me.gb福祉用具貸与_状況.Controls.Add(Me.ctl_種類17_周辺に狭い路地_有無)
        '
        'ctl_種類17_玄関までの段差_有無
        '
        Me.ctl_種類17_玄関までの段差_有無.Tag = "種類17_玄関までの段差_有無,varchar"
        Me.ctl_種類17_玄関までの段差_有無.Text = "種類17_玄関までの段差_有無"
        Me.ctl_種類17_玄関までの段差_有無.Location = New System.Drawing.Point(8, 72)
        Me.ctl_種類17_玄関までの段差_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類17_玄関までの段差_有無.Name = "ctl_種類17_玄関までの段差_有無"
        Me.ctl_種類17_玄関までの段差_有無.TabIndex = 2
        Me.gb福祉用具貸与_状況.Controls.Add(Me.ctl_種類17_玄関までの段差_有無)
        '
        'lbl_種類17_自宅の状況
        '
        Me.lbl_種類17_自宅の状況.Text = "種類17_自宅の状況"
        Me.lbl_種類17_自宅の状況.Location = New System.Drawing.Point(8, 101)
        Me.lbl_種類17_自宅の状況.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類17_自宅の状況.Name = "lbl_種類17_自宅の状況"
        Me.lbl_種類17_自宅の状況.TabIndex = 3
        Me.gb福祉用具貸与_状況.Controls.Add(Me.lbl_種類17_自宅の状況)
        '
        'ctl_種類17_自宅の状況
        '
        Me.ctl_種類17_自宅の状況.Tag = "種類17_自宅の状況,varchar"
        Me.ctl_種類17_自宅の状況.MaxLength = 100
        Me.ctl_種類17_自宅の状況.Location = New System.Drawing.Point(212, 98)
        Me.ctl_種類17_自宅の状況.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類17_自宅の状況.Name = "ctl_種類17_自宅の状況"
        Me.ctl_種類17_自宅の状況.TabIndex = 4
        Me.gb福祉用具貸与_状況.Controls.Add(Me.ctl_種類17_自宅の状況)
        '
        'lbl_種類17_自宅の状況_テキスト
        '
        Me.lbl_種類17_自宅の状況_テキスト.Text = "種類17_自宅の状況_テキスト"
        Me.lbl_種類17_自宅の状況_テキスト.Location = New System.Drawing.Point(8, 127)
        Me.lbl_種類17_自宅の状況_テキスト.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類17_自宅の状況_テキスト.Name = "lbl_種類17_自宅の状況_テキスト"
        Me.lbl_種類17_自宅の状況_テキスト.TabIndex = 5
        Me.gb福祉用具貸与_状況.Controls.Add(Me.lbl_種類17_自宅の状況_テキスト)
        '
        'ctl_種類17_自宅の状況_テキスト
        '
        Me.ctl_種類17_自宅の状況_テキスト.Tag = "種類17_自宅の状況_テキスト,varchar"
        Me.ctl_種類17_自宅の状況_テキスト.MaxLength = 100
        Me.ctl_種類17_自宅の状況_テキスト.Location = New System.Drawing.Point(212, 124)
        Me.ctl_種類17_自宅の状況_テキスト.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類17_自宅の状況_テキスト.Name = "ctl_種類17_自宅の状況_テキスト"
        Me.ctl_種類17_自宅の状況_テキスト.TabIndex = 6
        Me.gb福祉用具貸与_状況.Controls.Add(Me.ctl_種類17_自宅の状況_テキスト)
        '
        'gb短期入所_希望
        '
        Me.gb短期入所_希望.Text = "希望"
        Me.gb短期入所_希望.Visible = False
        Me.gb短期入所_希望.Location = New System.Drawing.Point(5, 3122)
        Me.gb短期入所_希望.Size = New System.Drawing.Size(500, 186)
        Me.gb短期入所_希望.Name = "gb短期入所_希望"
        Me.gb短期入所_希望.TabIndex = 11
        Me.panelメイン.Controls.Add(Me.gb短期入所_希望)
        '
        'lbl_種類21_利用希望日１から
        '
        Me.lbl_種類21_利用希望日１から.Text = "種類21_利用希望日１から"
        Me.lbl_種類21_利用希望日１から.Location = New System.Drawing.Point(8, 23)
        Me.lbl_種類21_利用希望日１から.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類21_利用希望日１から.Name = "lbl_種類21_利用希望日１から"
        Me.lbl_種類21_利用希望日１から.TabIndex = 0
        Me.gb短期入所_希望.Controls.Add(Me.lbl_種類21_利用希望日１から)
        '
        'ctl_種類21_利用希望日１から
        '
        Me.ctl_種類21_利用希望日１から.Tag = "種類21_利用希望日１から,datetime"
        Me.ctl_種類21_利用希望日１から.Location = New System.Drawing.Point(212, 20)
        Me.ctl_種類21_利用希望日１から.Size = New System.Drawing.Size(126, 22)
        Me.ctl_種類21_利用希望日１から.Name = "ctl_種類21_利用希望日１から"
        Me.ctl_種類21_利用希望日１から.TabIndex = 1
        Me.gb短期入所_希望.Controls.Add(Me.ctl_種類21_利用希望日１から)
        '
        'lbl_種類21_利用希望日１まで
        '
        Me.lbl_種類21_利用希望日１まで.Text = "種類21_利用希望日１まで"
        Me.lbl_種類21_利用希望日１まで.Location = New System.Drawing.Point(8, 49)
        Me.lbl_種類21_利用希望日１まで.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類21_利用希望日１まで.Name = "lbl_種類21_利用希望日１まで"
        Me.lbl_種類21_利用希望日１まで.TabIndex = 2
        Me.gb短期入所_希望.Controls.Add(Me.lbl_種類21_利用希望日１まで)
        '
        'ctl_種類21_利用希望日１まで
        '
        Me.ctl_種類21_利用希望日１まで.Tag = "種類21_利用希望日１まで,datetime"
        Me.ctl_種類21_利用希望日１まで.Location = New System.Drawing.Point(212, 46)
        Me.ctl_種類21_利用希望日１まで.Size = New System.Drawing.Size(126, 22)
        Me.ctl_種類21_利用希望日１まで.Name = "ctl_種類21_利用希望日１まで"
        Me.ctl_種類21_利用希望日１まで.TabIndex = 3
        Me.gb短期入所_希望.Controls.Add(Me.ctl_種類21_利用希望日１まで)
        '
        'lbl_種類21_利用希望日２から
        '
        Me.lbl_種類21_利用希望日２から.Text = "種類21_利用希望日２から"
        Me.lbl_種類21_利用希望日２から.Location = New System.Drawing.Point(8, 75)
        Me.lbl_種類21_利用希望日２から.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類21_利用希望日２から.Name = "lbl_種類21_利用希望日２から"
        Me.lbl_種類21_利用希望日２から.TabIndex = 4
        Me.gb短期入所_希望.Controls.Add(Me.lbl_種類21_利用希望日２から)
        '
        'ctl_種類21_利用希望日２から
        '
        Me.ctl_種類21_利用希望日２から.Tag = "種類21_利用希望日２から,datetime"
        Me.ctl_種類21_利用希望日２から.Location = New System.Drawing.Point(212, 72)
        Me.ctl_種類21_利用希望日２から.Size = New System.Drawing.Size(126, 22)
        Me.ctl_種類21_利用希望日２から.Name = "ctl_種類21_利用希望日２から"
        Me.ctl_種類21_利用希望日２から.TabIndex = 5
        Me.gb短期入所_希望.Controls.Add(Me.ctl_種類21_利用希望日２から)
        '
        'lbl_種類21_利用希望日２まで
        '
        Me.lbl_種類21_利用希望日２まで.Text = "種類21_利用希望日２まで"
        Me.lbl_種類21_利用希望日２まで.Location = New System.Drawing.Point(8, 101)
        Me.lbl_種類21_利用希望日２まで.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類21_利用希望日２まで.Name = "lbl_種類21_利用希望日２まで"
        Me.lbl_種類21_利用希望日２まで.TabIndex = 6
        Me.gb短期入所_希望.Controls.Add(Me.lbl_種類21_利用希望日２まで)
        '
        'ctl_種類21_利用希望日２まで
        '
        Me.ctl_種類21_利用希望日２まで.Tag = "種類21_利用希望日２まで,datetime"
        Me.ctl_種類21_利用希望日２まで.Location = New System.Drawing.Point(212, 98)
        Me.ctl_種類21_利用希望日２まで.Size = New System.Drawing.Size(126, 22)
        Me.ctl_種類21_利用希望日２まで.Name = "ctl_種類21_利用希望日２まで"
        Me.ctl_種類21_利用希望日２まで.TabIndex = 7
        Me.gb短期入所_希望.Controls.Add(Me.ctl_種類21_利用希望日２まで)
        '
        'lbl_種類21_送迎サービス１
        '
        Me.lbl_種類21_送迎サービス１.Text = "種類21_送迎サービス１"
        Me.lbl_種類21_送迎サービス１.Location = New System.Drawing.Point(8, 127)
        Me.lbl_種類21_送迎サービス１.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類21_送迎サービス１.Name = "lbl_種類21_送迎サービス１"
        Me.lbl_種類21_送迎サービス１.TabIndex = 8
        Me.gb短期入所_希望.Controls.Add(Me.lbl_種類21_送迎サービス１)
        '
        'ctl_種類21_送迎サービス１
        '
        Me.ctl_種類21_送迎サービス１.Tag = "種類21_送迎サービス１,varchar"
        Me.ctl_種類21_送迎サービス１.MaxLength = 100
        Me.ctl_種類21_送迎サービス１.Location = New System.Drawing.Point(212, 124)
        Me.ctl_種類21_送迎サービス１.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類21_送迎サービス１.Name = "ctl_種類21_送迎サービス１"
        Me.ctl_種類21_送迎サービス１.TabIndex = 9
        Me.gb短期入所_希望.Controls.Add(Me.ctl_種類21_送迎サービス１)
        '
        'lbl_種類21_送迎サービス２
        '
        Me.lbl_種類21_送迎サービス２.Text = "種類21_送迎サービス２"
        Me.lbl_種類21_送迎サービス２.Location = New System.Drawing.Point(8, 153)
        Me.lbl_種類21_送迎サービス２.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類21_送迎サービス２.Name = "lbl_種類21_送迎サービス２"
        Me.lbl_種類21_送迎サービス２.TabIndex = 10
        Me.gb短期入所_希望.Controls.Add(Me.lbl_種類21_送迎サービス２)
        '
        'ctl_種類21_送迎サービス２
        '
        Me.ctl_種類21_送迎サービス２.Tag = "種類21_送迎サービス２,varchar"
        Me.ctl_種類21_送迎サービス２.MaxLength = 100
        Me.ctl_種類21_送迎サービス２.Location = New System.Drawing.Point(212, 150)
        Me.ctl_種類21_送迎サービス２.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類21_送迎サービス２.Name = "ctl_種類21_送迎サービス２"
        Me.ctl_種類21_送迎サービス２.TabIndex = 11
        Me.gb短期入所_希望.Controls.Add(Me.ctl_種類21_送迎サービス２)
        '
        'gb短期入所_状況
        '
        Me.gb短期入所_状況.Text = "状況"
        Me.gb短期入所_状況.Visible = False
        Me.gb短期入所_状況.Location = New System.Drawing.Point(5, 3313)
        Me.gb短期入所_状況.Size = New System.Drawing.Size(500, 368)
        Me.gb短期入所_状況.Name = "gb短期入所_状況"
        Me.gb短期入所_状況.TabIndex = 12
        Me.panelメイン.Controls.Add(Me.gb短期入所_状況)
        '
        'lbl_種類21_アレルギー_テキスト
        '
        Me.lbl_種類21_アレルギー_テキスト.Text = "種類21_アレルギー_テキスト"
        Me.lbl_種類21_アレルギー_テキスト.Location = New System.Drawing.Point(8, 23)
        Me.lbl_種類21_アレルギー_テキスト.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類21_アレルギー_テキスト.Name = "lbl_種類21_アレルギー_テキスト"
        Me.lbl_種類21_アレルギー_テキスト.TabIndex = 0
        Me.gb短期入所_状況.Controls.Add(Me.lbl_種類21_アレルギー_テキスト)
        '
        'ctl_種類21_アレルギー_テキスト
        '
        Me.ctl_種類21_アレルギー_テキスト.Tag = "種類21_アレルギー_テキスト,varchar"
        Me.ctl_種類21_アレルギー_テキスト.MaxLength = 100
        Me.ctl_種類21_アレルギー_テキスト.Location = New System.Drawing.Point(212, 20)
        Me.ctl_種類21_アレルギー_テキスト.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類21_アレルギー_テキスト.Name = "ctl_種類21_アレルギー_テキスト"
        Me.ctl_種類21_アレルギー_テキスト.TabIndex = 1
        Me.gb短期入所_状況.Controls.Add(Me.ctl_種類21_アレルギー_テキスト)
        '
        'ctl_種類21_アレルギー_有無
        '
        Me.ctl_種類21_アレルギー_有無.Tag = "種類21_アレルギー_有無,varchar"
        Me.ctl_種類21_アレルギー_有無.Text = "種類21_アレルギー_有無"
        Me.ctl_種類21_アレルギー_有無.Location = New System.Drawing.Point(8, 46)
        Me.ctl_種類21_アレルギー_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類21_アレルギー_有無.Name = "ctl_種類21_アレルギー_有無"
        Me.ctl_種類21_アレルギー_有無.TabIndex = 2
        Me.gb短期入所_状況.Controls.Add(Me.ctl_種類21_アレルギー_有無)
        '
        'ctl_種類21_エレベーター_有無
        '
        Me.ctl_種類21_エレベーター_有無.Tag = "種類21_エレベーター_有無,varchar"
        Me.ctl_種類21_エレベーター_有無.Text = "種類21_エレベーター_有無"
        Me.ctl_種類21_エレベーター_有無.Location = New System.Drawing.Point(8, 72)
        Me.ctl_種類21_エレベーター_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類21_エレベーター_有無.Name = "ctl_種類21_エレベーター_有無"
        Me.ctl_種類21_エレベーター_有無.TabIndex = 3
        Me.gb短期入所_状況.Controls.Add(Me.ctl_種類21_エレベーター_有無)
        '
        'lbl_種類21_使用薬_テキスト
        '
        Me.lbl_種類21_使用薬_テキスト.Text = "種類21_使用薬_テキスト"
        Me.lbl_種類21_使用薬_テキスト.Location = New System.Drawing.Point(8, 101)
        Me.lbl_種類21_使用薬_テキスト.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類21_使用薬_テキスト.Name = "lbl_種類21_使用薬_テキスト"
        Me.lbl_種類21_使用薬_テキスト.TabIndex = 4
        Me.gb短期入所_状況.Controls.Add(Me.lbl_種類21_使用薬_テキスト)
        '
        'ctl_種類21_使用薬_テキスト
        '
        Me.ctl_種類21_使用薬_テキスト.Tag = "種類21_使用薬_テキスト,varchar"
        Me.ctl_種類21_使用薬_テキスト.MaxLength = 100
        Me.ctl_種類21_使用薬_テキスト.Location = New System.Drawing.Point(212, 98)
        Me.ctl_種類21_使用薬_テキスト.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類21_使用薬_テキスト.Name = "ctl_種類21_使用薬_テキスト"
        Me.ctl_種類21_使用薬_テキスト.TabIndex = 5
        Me.gb短期入所_状況.Controls.Add(Me.ctl_種類21_使用薬_テキスト)
        '
        'ctl_種類21_使用薬_有無
        '
        Me.ctl_種類21_使用薬_有無.Tag = "種類21_使用薬_有無,varchar"
        Me.ctl_種類21_使用薬_有無.Text = "種類21_使用薬_有無"
        Me.ctl_種類21_使用薬_有無.Location = New System.Drawing.Point(8, 124)
        Me.ctl_種類21_使用薬_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類21_使用薬_有無.Name = "ctl_種類21_使用薬_有無"
        Me.ctl_種類21_使用薬_有無.TabIndex = 6
        Me.gb短期入所_状況.Controls.Add(Me.ctl_種類21_使用薬_有無)
        '
        'ctl_種類21_周辺に狭い路地_有無
        '
        Me.ctl_種類21_周辺に狭い路地_有無.Tag = "種類21_周辺に狭い路地_有無,varchar"
        Me.ctl_種類21_周辺に狭い路地_有無.Text = "種類21_周辺に狭い路地_有無"
        Me.ctl_種類21_周辺に狭い路地_有無.Location = New System.Drawing.Point(8, 150)
        Me.ctl_種類21_周辺に狭い路地_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類21_周辺に狭い路地_有無.Name = "ctl_種類21_周辺に狭い路地_有無"
        Me.ctl_種類21_周辺に狭い路地_有無.TabIndex = 7
        Me.gb短期入所_状況.Controls.Add(Me.ctl_種類21_周辺に狭い路地_有無)
        '
        'lbl_種類21_既往症_テキスト
        '
        Me.lbl_種類21_既往症_テキスト.Text = "種類21_既往症_テキスト"
        Me.lbl_種類21_既往症_テキスト.Location = New System.Drawing.Point(8, 179)
        Me.lbl_種類21_既往症_テキスト.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類21_既往症_テキスト.Name = "lbl_種類21_既往症_テキスト"
        Me.lbl_種類21_既往症_テキスト.TabIndex = 8
        Me.gb短期入所_状況.Controls.Add(Me.lbl_種類21_既往症_テキスト)
        '
        'ctl_種類21_既往症_テキスト
        '
        Me.ctl_種類21_既往症_テキスト.Tag = "種類21_既往症_テキスト,varchar"
        Me.ctl_種類21_既往症_テキスト.MaxLength = 100
        Me.ctl_種類21_既往症_テキスト.Location = New System.Drawing.Point(212, 176)
        Me.ctl_種類21_既往症_テキスト.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類21_既往症_テキスト.Name = "ctl_種類21_既往症_テキスト"
        Me.ctl_種類21_既往症_テキスト.TabIndex = 9
        Me.gb短期入所_状況.Controls.Add(Me.ctl_種類21_既往症_テキスト)
        '
        'ctl_種類21_既往症_有無
        '
        Me.ctl_種類21_既往症_有無.Tag = "種類21_既往症_有無,varchar"
        Me.ctl_種類21_既往症_有無.Text = "種類21_既往症_有無"
        Me.ctl_種類21_既往症_有無.Location = New System.Drawing.Point(8, 202)
        Me.ctl_種類21_既往症_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類21_既往症_有無.Name = "ctl_種類21_既往症_有無"
        Me.ctl_種類21_既往症_有無.TabIndex = 10
        Me.gb短期入所_状況.Controls.Add(Me.ctl_種類21_既往症_有無)
        '
        'lbl_種類21_機能障害_テキスト
        '
        Me.lbl_種類21_機能障害_テキスト.Text = "種類21_機能障害_テキスト"
        Me.lbl_種類21_機能障害_テキスト.Location = New System.Drawing.Point(8, 231)
        Me.lbl_種類21_機能障害_テキスト.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類21_機能障害_テキスト.Name = "lbl_種類21_機能障害_テキスト"
        Me.lbl_種類21_機能障害_テキスト.TabIndex = 11
        Me.gb短期入所_状況.Controls.Add(Me.lbl_種類21_機能障害_テキスト)
        '
        'ctl_種類21_機能障害_テキスト
        '
        Me.ctl_種類21_機能障害_テキスト.Tag = "種類21_機能障害_テキスト,varchar"
        Me.ctl_種類21_機能障害_テキスト.MaxLength = 100
        Me.ctl_種類21_機能障害_テキスト.Location = New System.Drawing.Point(212, 228)
        Me.ctl_種類21_機能障害_テキスト.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類21_機能障害_テキスト.Name = "ctl_種類21_機能障害_テキスト"
        Me.ctl_種類21_機能障害_テキスト.TabIndex = 12
        Me.gb短期入所_状況.Controls.Add(Me.ctl_種類21_機能障害_テキスト)
        '
        'ctl_種類21_機能障害_有無
        '
        Me.ctl_種類21_機能障害_有無.Tag = "種類21_機能障害_有無,varchar"
        Me.ctl_種類21_機能障害_有無.Text = "種類21_機能障害_有無"
        Me.ctl_種類21_機能障害_有無.Location = New System.Drawing.Point(8, 254)
        Me.ctl_種類21_機能障害_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類21_機能障害_有無.Name = "ctl_種類21_機能障害_有無"
        Me.ctl_種類21_機能障害_有無.TabIndex = 13
        Me.gb短期入所_状況.Controls.Add(Me.ctl_種類21_機能障害_有無)
        '
        'ctl_種類21_玄関までの段差_有無
        '
        Me.ctl_種類21_玄関までの段差_有無.Tag = "種類21_玄関までの段差_有無,varchar"
        Me.ctl_種類21_玄関までの段差_有無.Text = "種類21_玄関までの段差_有無"
        Me.ctl_種類21_玄関までの段差_有無.Location = New System.Drawing.Point(8, 280)
        Me.ctl_種類21_玄関までの段差_有無.Size = New System.Drawing.Size(470, 20)
        Me.ctl_種類21_玄関までの段差_有無.Name = "ctl_種類21_玄関までの段差_有無"
        Me.ctl_種類21_玄関までの段差_有無.TabIndex = 14
        Me.gb短期入所_状況.Controls.Add(Me.ctl_種類21_玄関までの段差_有無)
        '
        'lbl_種類21_自宅の状況
        '
        Me.lbl_種類21_自宅の状況.Text = "種類21_自宅の状況"
        Me.lbl_種類21_自宅の状況.Location = New System.Drawing.Point(8, 309)
        Me.lbl_種類21_自宅の状況.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類21_自宅の状況.Name = "lbl_種類21_自宅の状況"
        Me.lbl_種類21_自宅の状況.TabIndex = 15
        Me.gb短期入所_状況.Controls.Add(Me.lbl_種類21_自宅の状況)
        '
        'ctl_種類21_自宅の状況
        '
        Me.ctl_種類21_自宅の状況.Tag = "種類21_自宅の状況,varchar"
        Me.ctl_種類21_自宅の状況.MaxLength = 100
        Me.ctl_種類21_自宅の状況.Location = New System.Drawing.Point(212, 306)
        Me.ctl_種類21_自宅の状況.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類21_自宅の状況.Name = "ctl_種類21_自宅の状況"
        Me.ctl_種類21_自宅の状況.TabIndex = 16
        Me.gb短期入所_状況.Controls.Add(Me.ctl_種類21_自宅の状況)
        '
        'lbl_種類21_自宅の状況_テキスト
        '
        Me.lbl_種類21_自宅の状況_テキスト.Text = "種類21_自宅の状況_テキスト"
        Me.lbl_種類21_自宅の状況_テキスト.Location = New System.Drawing.Point(8, 335)
        Me.lbl_種類21_自宅の状況_テキスト.Size = New System.Drawing.Size(200, 18)
        Me.lbl_種類21_自宅の状況_テキスト.Name = "lbl_種類21_自宅の状況_テキスト"
        Me.lbl_種類21_自宅の状況_テキスト.TabIndex = 17
        Me.gb短期入所_状況.Controls.Add(Me.lbl_種類21_自宅の状況_テキスト)
        '
        'ctl_種類21_自宅の状況_テキスト
        '
        Me.ctl_種類21_自宅の状況_テキスト.Tag = "種類21_自宅の状況_テキスト,varchar"
        Me.ctl_種類21_自宅の状況_テキスト.MaxLength = 100
        Me.ctl_種類21_自宅の状況_テキスト.Location = New System.Drawing.Point(212, 332)
        Me.ctl_種類21_自宅の状況_テキスト.Size = New System.Drawing.Size(270, 20)
        Me.ctl_種類21_自宅の状況_テキスト.Name = "ctl_種類21_自宅の状況_テキスト"
        Me.ctl_種類21_自宅の状況_テキスト.TabIndex = 18
        Me.gb短期入所_状況.Controls.Add(Me.ctl_種類21_自宅の状況_テキスト)
        '
        'gb主治医
        '
        Me.gb主治医.Text = "主治医"
        Me.gb主治医.Visible = False
        Me.gb主治医.Location = New System.Drawing.Point(5, 3686)
        Me.gb主治医.Size = New System.Drawing.Size(500, 242)
        Me.gb主治医.Name = "gb主治医"
        Me.gb主治医.TabIndex = 13
        Me.panelメイン.Controls.Add(Me.gb主治医)
        '
        'btn主治医
        '
        Me.btn主治医.Text = "主治医"
        Me.btn主治医.Location = New System.Drawing.Point(8, 20)
        Me.btn主治医.Size = New System.Drawing.Size(105, 24)
        Me.btn主治医.Name = "btn主治医"
        Me.btn主治医.TabIndex = 0
        Me.gb主治医.Controls.Add(Me.btn主治医)
        '
        'lbl_主治医TEL
        '
        Me.lbl_主治医TEL.Text = "主治医TEL"
        Me.lbl_主治医TEL.Location = New System.Drawing.Point(8, 53)
        Me.lbl_主治医TEL.Size = New System.Drawing.Size(200, 18)
        Me.lbl_主治医TEL.Name = "lbl_主治医TEL"
        Me.lbl_主治医TEL.TabIndex = 1
        Me.gb主治医.Controls.Add(Me.lbl_主治医TEL)
        '
        'tel主治医
        '
        Me.tel主治医.Tag = "主治医TEL,varchar"
        Me.tel主治医.Location = New System.Drawing.Point(212, 50)
        Me.tel主治医.Size = New System.Drawing.Size(270, 22)
        Me.tel主治医.Name = "tel主治医"
        Me.tel主治医.TabIndex = 2
        Me.gb主治医.Controls.Add(Me.tel主治医)
        '
        'lbl_主治医_市区町村
        '
        Me.lbl_主治医_市区町村.Text = "主治医_市区町村"
        Me.lbl_主治医_市区町村.Location = New System.Drawing.Point(8, 79)
        Me.lbl_主治医_市区町村.Size = New System.Drawing.Size(200, 18)
        Me.lbl_主治医_市区町村.Name = "lbl_主治医_市区町村"
        Me.lbl_主治医_市区町村.TabIndex = 3
        Me.gb主治医.Controls.Add(Me.lbl_主治医_市区町村)
        '
        'hist市区町村_主治医
        '
        Me.hist市区町村_主治医.Tag = "主治医_市区町村,varchar"
        Me.hist市区町村_主治医.Location = New System.Drawing.Point(212, 76)
        Me.hist市区町村_主治医.Size = New System.Drawing.Size(270, 22)
        Me.hist市区町村_主治医.Name = "hist市区町村_主治医"
        Me.hist市区町村_主治医.TabIndex = 4
        Me.gb主治医.Controls.Add(Me.hist市区町村_主治医)
        '
        'lbl_主治医_郵便番号
        '
        Me.lbl_主治医_郵便番号.Text = "主治医_郵便番号"
        Me.lbl_主治医_郵便番号.Location = New System.Drawing.Point(8, 105)
        Me.lbl_主治医_郵便番号.Size = New System.Drawing.Size(200, 18)
        Me.lbl_主治医_郵便番号.Name = "lbl_主治医_郵便番号"
        Me.lbl_主治医_郵便番号.TabIndex = 5
        Me.gb主治医.Controls.Add(Me.lbl_主治医_郵便番号)
        '
        'zip主治医
        '
        Me.zip主治医.Tag = "主治医_郵便番号,varchar"
        Me.zip主治医.Location = New System.Drawing.Point(212, 102)
        Me.zip主治医.Size = New System.Drawing.Size(270, 22)
        Me.zip主治医.Name = "zip主治医"
        Me.zip主治医.TabIndex = 6
        Me.gb主治医.Controls.Add(Me.zip主治医)
        '
        'lbl_主治医_都道府県
        '
        Me.lbl_主治医_都道府県.Text = "主治医_都道府県"
        Me.lbl_主治医_都道府県.Location = New System.Drawing.Point(8, 131)
        Me.lbl_主治医_都道府県.Size = New System.Drawing.Size(200, 18)
        Me.lbl_主治医_都道府県.Name = "lbl_主治医_都道府県"
        Me.lbl_主治医_都道府県.TabIndex = 7
        Me.gb主治医.Controls.Add(Me.lbl_主治医_都道府県)
        '
        'hist都道府県_主治医
        '
        Me.hist都道府県_主治医.Tag = "主治医_都道府県,varchar"
        Me.hist都道府県_主治医.Location = New System.Drawing.Point(212, 128)
        Me.hist都道府県_主治医.Size = New System.Drawing.Size(270, 22)
        Me.hist都道府県_主治医.Name = "hist都道府県_主治医"
        Me.hist都道府県_主治医.TabIndex = 8
        Me.gb主治医.Controls.Add(Me.hist都道府県_主治医)
        '
        'lbl_主治医住所
        '
        Me.lbl_主治医住所.Text = "主治医住所"
        Me.lbl_主治医住所.Location = New System.Drawing.Point(8, 157)
        Me.lbl_主治医住所.Size = New System.Drawing.Size(200, 18)
        Me.lbl_主治医住所.Name = "lbl_主治医住所"
        Me.lbl_主治医住所.TabIndex = 9
        Me.gb主治医.Controls.Add(Me.lbl_主治医住所)
        '
        'txt主治医住所
        '
        Me.txt主治医住所.Tag = "主治医住所,varchar"
        Me.txt主治医住所.MaxLength = 100
        Me.txt主治医住所.Location = New System.Drawing.Point(212, 154)
        Me.txt主治医住所.Size = New System.Drawing.Size(270, 20)
        Me.txt主治医住所.Name = "txt主治医住所"
        Me.txt主治医住所.TabIndex = 10
        Me.gb主治医.Controls.Add(Me.txt主治医住所)
        '
        'lbl_主治医師名
        '
        Me.lbl_主治医師名.Text = "主治医師名"
        Me.lbl_主治医師名.Location = New System.Drawing.Point(8, 183)
        Me.lbl_主治医師名.Size = New System.Drawing.Size(200, 18)
        Me.lbl_主治医師名.Name = "lbl_主治医師名"
        Me.lbl_主治医師名.TabIndex = 11
        Me.gb主治医.Controls.Add(Me.lbl_主治医師名)
        '
        'hist主治医師名
        '
        Me.hist主治医師名.Tag = "主治医師名,varchar"
        Me.hist主治医師名.Location = New System.Drawing.Point(212, 180)
        Me.hist主治医師名.Size = New System.Drawing.Size(270, 22)
        Me.hist主治医師名.Name = "hist主治医師名"
        Me.hist主治医師名.TabIndex = 12
        Me.gb主治医.Controls.Add(Me.hist主治医師名)
        '
        'lbl_主治医施設
        '
        Me.lbl_主治医施設.Text = "主治医施設"
        Me.lbl_主治医施設.Location = New System.Drawing.Point(8, 209)
        Me.lbl_主治医施設.Size = New System.Drawing.Size(200, 18)
        Me.lbl_主治医施設.Name = "lbl_主治医施設"
        Me.lbl_主治医施設.TabIndex = 13
        Me.gb主治医.Controls.Add(Me.lbl_主治医施設)
        '
        'hist主治医施設
        '
        Me.hist主治医施設.Tag = "主治医施設,varchar"
        Me.hist主治医施設.Location = New System.Drawing.Point(212, 206)
        Me.hist主治医施設.Size = New System.Drawing.Size(270, 22)
        Me.hist主治医施設.Name = "hist主治医施設"
        Me.hist主治医施設.TabIndex = 14
        Me.gb主治医.Controls.Add(Me.hist主治医施設)
        '
        'gb備考
        '
        Me.gb備考.Text = "備考"
        Me.gb備考.Visible = False
        Me.gb備考.Location = New System.Drawing.Point(5, 3933)
        Me.gb備考.Size = New System.Drawing.Size(500, 110)
        Me.gb備考.Name = "gb備考"
        Me.gb備考.TabIndex = 14
        Me.panelメイン.Controls.Add(Me.gb備考)
        '
        'txt備考
        '
        Me.txt備考.Tag = "備考,varchar"
        Me.txt備考.MaxLength = 100
        Me.txt備考.Multiline = True
        Me.txt備考.Location = New System.Drawing.Point(8, 20)
        Me.txt備考.Size = New System.Drawing.Size(480, 80)
        Me.txt備考.Name = "txt備考"
        Me.txt備考.TabIndex = 0
        Me.gb備考.Controls.Add(Me.txt備考)
        '
        'fサービス計画_サービス利用申込み
        '
        Me.ClientSize = New System.Drawing.Size(1075, 625)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Text = "サービス利用申込み"
        Me.Name = "fサービス計画_サービス利用申込み"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents Label申込作成日 As System.Windows.Forms.Label
    Friend WithEvents cmb申込作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents lbl訪問介護 As System.Windows.Forms.Label
    Friend WithEvents lbl訪問入浴介護 As System.Windows.Forms.Label
    Friend WithEvents lbl訪問看護 As System.Windows.Forms.Label
    Friend WithEvents lbl訪問リハビリ As System.Windows.Forms.Label
    Friend WithEvents lbl通所介護 As System.Windows.Forms.Label
    Friend WithEvents lbl通所リハビリ As System.Windows.Forms.Label
    Friend WithEvents lbl福祉用具 As System.Windows.Forms.Label
    Friend WithEvents lbl短期入所 As System.Windows.Forms.Label
    Friend WithEvents Panelスクロール As System.Windows.Forms.Panel
    Friend WithEvents panelメイン As System.Windows.Forms.Panel
    Friend WithEvents gb事業者 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_FK_サービス事業所番号 As System.Windows.Forms.Label
    Friend WithEvents cmbサービス事業所 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_担当者名 As System.Windows.Forms.Label
    Friend WithEvents ctl_担当者名 As System.Windows.Forms.TextBox
    Friend WithEvents gbお客様情報 As System.Windows.Forms.GroupBox
    Friend WithEvents btn本人 As System.Windows.Forms.Button
    Friend WithEvents btn連絡先1 As System.Windows.Forms.Button
    Friend WithEvents lbl_申込日 As System.Windows.Forms.Label
    Friend WithEvents Date申込日 As FirstCareV5.MyDate
    Friend WithEvents lbl_申込者_FAX As System.Windows.Forms.Label
    Friend WithEvents fax申込者 As FirstCareV5.MyTel
    Friend WithEvents lbl_申込者_TEL As System.Windows.Forms.Label
    Friend WithEvents tel申込者 As FirstCareV5.MyTel
    Friend WithEvents lbl_申込者_住所_その他 As System.Windows.Forms.Label
    Friend WithEvents txt住所_申込者 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_申込者_住所_市区町村 As System.Windows.Forms.Label
    Friend WithEvents hist市区町村_申込者 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_申込者_住所_郵便番号 As System.Windows.Forms.Label
    Friend WithEvents zip本人 As FirstCareV5.MyYubin
    Friend WithEvents lbl_申込者_住所_都道府県 As System.Windows.Forms.Label
    Friend WithEvents hist都道府県_申込者 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_申込者_氏名 As System.Windows.Forms.Label
    Friend WithEvents cmb申込者_氏名 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_申込者_続柄 As System.Windows.Forms.Label
    Friend WithEvents cmb申込者_続柄 As FirstCareV5.MyHistoryCombo
    Friend WithEvents gb利用開始日 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_利用開始日 As System.Windows.Forms.Label
    Friend WithEvents ctl_利用開始日 As FirstCareV5.MyDate
    Friend WithEvents gb訪問介護_希望回数 As System.Windows.Forms.GroupBox
    Friend WithEvents gb訪問介護_サービス内容 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_種類11_生活_その他 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類11_生活_その他 As System.Windows.Forms.TextBox
    Friend WithEvents ctl_種類11_生活_その他_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類11_生活_掃除_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類11_生活_洗濯_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類11_生活_調理_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類11_生活_買物_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_種類11_身体_その他 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類11_身体_その他 As System.Windows.Forms.TextBox
    Friend WithEvents ctl_種類11_身体_その他_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類11_身体_入浴_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類11_身体_外出_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類11_身体_排泄_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類11_身体_洗髪_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類11_身体_清拭_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類11_身体_衣類_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類11_身体_食事_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents gb訪問入浴_希望曜日時間 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_種類12_第１希望時間 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類12_第１希望時間 As FirstCareV5.MyTime
    Friend WithEvents lbl_種類12_第１希望曜日 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類12_第１希望曜日 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_種類12_第２希望時間 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類12_第２希望時間 As FirstCareV5.MyTime
    Friend WithEvents lbl_種類12_第２希望曜日 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類12_第２希望曜日 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_種類12_第３希望時間 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類12_第３希望時間 As FirstCareV5.MyTime
    Friend WithEvents lbl_種類12_第３希望曜日 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類12_第３希望曜日 As System.Windows.Forms.ComboBox
    Friend WithEvents gb希望曜日時間13_14_16 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_種類13_14_16_希望利用日_月 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類13_14_16_希望利用日_月 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_種類13_14_16_希望利用日_週 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類13_14_16_希望利用日_週 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_種類13_14_16_希望時間から As System.Windows.Forms.Label
    Friend WithEvents ctl_種類13_14_16_希望時間から As FirstCareV5.MyTime
    Friend WithEvents lbl_種類13_14_16_希望時間まで As System.Windows.Forms.Label
    Friend WithEvents ctl_種類13_14_16_希望時間まで As FirstCareV5.MyTime
    Friend WithEvents lbl_種類13_14_16_第１希望曜日 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類13_14_16_第１希望曜日 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_種類13_14_16_第２希望曜日 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類13_14_16_第２希望曜日 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_種類13_14_16_第３希望曜日 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類13_14_16_第３希望曜日 As System.Windows.Forms.ComboBox
    Friend WithEvents gb通所介護_希望曜日時間 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_種類15_希望利用日_週 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類15_希望利用日_週 As System.Windows.Forms.TextBox
    Friend WithEvents ctl_種類15_第１希望_土 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類15_第１希望_日 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類15_第１希望_月 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類15_第１希望_木 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類15_第１希望_水 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類15_第１希望_火 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類15_第１希望_金 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類15_第２希望_土 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類15_第２希望_日 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類15_第２希望_月 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類15_第２希望_木 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類15_第２希望_水 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類15_第２希望_火 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類15_第２希望_金 As System.Windows.Forms.CheckBox
    Friend WithEvents gb通所介護_状況 As System.Windows.Forms.GroupBox
    Friend WithEvents btn緊急連絡先1 As System.Windows.Forms.Button
    Friend WithEvents btn緊急連絡先2 As System.Windows.Forms.Button
    Friend WithEvents lbl_種類15_アレルギー_テキスト As System.Windows.Forms.Label
    Friend WithEvents ctl_種類15_アレルギー_テキスト As System.Windows.Forms.TextBox
    Friend WithEvents ctl_種類15_アレルギー_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類15_エレベーター_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_種類15_使用薬_テキスト As System.Windows.Forms.Label
    Friend WithEvents ctl_種類15_使用薬_テキスト As System.Windows.Forms.TextBox
    Friend WithEvents ctl_種類15_使用薬_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類15_周辺に狭い路地_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類15_希望サービス_レクリエーション As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類15_希望サービス_入浴 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類15_希望サービス_機能訓練 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類15_希望サービス_送迎 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類15_希望サービス_食事 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_種類15_既往症_テキスト As System.Windows.Forms.Label
    Friend WithEvents ctl_種類15_既往症_テキスト As System.Windows.Forms.TextBox
    Friend WithEvents ctl_種類15_既往症_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_種類15_機能障害_テキスト As System.Windows.Forms.Label
    Friend WithEvents ctl_種類15_機能障害_テキスト As System.Windows.Forms.TextBox
    Friend WithEvents ctl_種類15_機能障害_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類15_玄関までの段差_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_種類15_緊急_TEL As System.Windows.Forms.Label
    Friend WithEvents tel緊急 As FirstCareV5.MyTel
    Friend WithEvents lbl_種類15_緊急_住所 As System.Windows.Forms.Label
    Friend WithEvents txt緊急住所 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_種類15_緊急_住所_市区町村 As System.Windows.Forms.Label
    Friend WithEvents hist市区町村_緊急 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_種類15_緊急_住所_郵便 As System.Windows.Forms.Label
    Friend WithEvents zip緊急 As FirstCareV5.MyYubin
    Friend WithEvents lbl_種類15_緊急_住所_都道府県 As System.Windows.Forms.Label
    Friend WithEvents hist都道府県_緊急 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_種類15_緊急_氏名 As System.Windows.Forms.Label
    Friend WithEvents cmb緊急_氏名 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_種類15_緊急_続柄 As System.Windows.Forms.Label
    Friend WithEvents cmb緊急_続柄 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_種類15_自宅の状況 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類15_自宅の状況 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_種類15_自宅の状況_テキスト As System.Windows.Forms.Label
    Friend WithEvents ctl_種類15_自宅の状況_テキスト As System.Windows.Forms.TextBox
    Friend WithEvents gb福祉用具_希望 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_種類17_依頼区分 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類17_依頼区分 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_種類17_品名 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類17_品名 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_種類17_品名2 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類17_品名2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_種類17_品名3 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類17_品名3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_種類17_品名4 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類17_品名4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_種類17_希望納品日_第１希望日 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類17_希望納品日_第１希望日 As FirstCareV5.MyDate
    Friend WithEvents lbl_種類17_希望納品日_第１希望時間 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類17_希望納品日_第１希望時間 As FirstCareV5.MyTime
    Friend WithEvents lbl_種類17_希望納品日_第２希望日 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類17_希望納品日_第２希望日 As FirstCareV5.MyDate
    Friend WithEvents lbl_種類17_希望納品日_第２希望時間 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類17_希望納品日_第２希望時間 As FirstCareV5.MyTime
    Friend WithEvents lbl_種類17_月額 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類17_月額 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_種類17_月額2 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類17_月額2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_種類17_月額3 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類17_月額3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_種類17_月額4 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類17_月額4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_種類17_種目 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類17_種目 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_種類17_種目2 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類17_種目2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_種類17_種目3 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類17_種目3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_種類17_種目4 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類17_種目4 As System.Windows.Forms.TextBox
    Friend WithEvents gb福祉用具貸与_状況 As System.Windows.Forms.GroupBox
    Friend WithEvents ctl_種類17_エレベーター_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類17_周辺に狭い路地_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類17_玄関までの段差_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_種類17_自宅の状況 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類17_自宅の状況 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_種類17_自宅の状況_テキスト As System.Windows.Forms.Label
    Friend WithEvents ctl_種類17_自宅の状況_テキスト As System.Windows.Forms.TextBox
    Friend WithEvents gb短期入所_希望 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_種類21_利用希望日１から As System.Windows.Forms.Label
    Friend WithEvents ctl_種類21_利用希望日１から As FirstCareV5.MyDate
    Friend WithEvents lbl_種類21_利用希望日１まで As System.Windows.Forms.Label
    Friend WithEvents ctl_種類21_利用希望日１まで As FirstCareV5.MyDate
    Friend WithEvents lbl_種類21_利用希望日２から As System.Windows.Forms.Label
    Friend WithEvents ctl_種類21_利用希望日２から As FirstCareV5.MyDate
    Friend WithEvents lbl_種類21_利用希望日２まで As System.Windows.Forms.Label
    Friend WithEvents ctl_種類21_利用希望日２まで As FirstCareV5.MyDate
    Friend WithEvents lbl_種類21_送迎サービス１ As System.Windows.Forms.Label
    Friend WithEvents ctl_種類21_送迎サービス１ As System.Windows.Forms.TextBox
    Friend WithEvents lbl_種類21_送迎サービス２ As System.Windows.Forms.Label
    Friend WithEvents ctl_種類21_送迎サービス２ As System.Windows.Forms.TextBox
    Friend WithEvents gb短期入所_状況 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_種類21_アレルギー_テキスト As System.Windows.Forms.Label
    Friend WithEvents ctl_種類21_アレルギー_テキスト As System.Windows.Forms.TextBox
    Friend WithEvents ctl_種類21_アレルギー_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類21_エレベーター_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_種類21_使用薬_テキスト As System.Windows.Forms.Label
    Friend WithEvents ctl_種類21_使用薬_テキスト As System.Windows.Forms.TextBox
    Friend WithEvents ctl_種類21_使用薬_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類21_周辺に狭い路地_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_種類21_既往症_テキスト As System.Windows.Forms.Label
    Friend WithEvents ctl_種類21_既往症_テキスト As System.Windows.Forms.TextBox
    Friend WithEvents ctl_種類21_既往症_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_種類21_機能障害_テキスト As System.Windows.Forms.Label
    Friend WithEvents ctl_種類21_機能障害_テキスト As System.Windows.Forms.TextBox
    Friend WithEvents ctl_種類21_機能障害_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_種類21_玄関までの段差_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_種類21_自宅の状況 As System.Windows.Forms.Label
    Friend WithEvents ctl_種類21_自宅の状況 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_種類21_自宅の状況_テキスト As System.Windows.Forms.Label
    Friend WithEvents ctl_種類21_自宅の状況_テキスト As System.Windows.Forms.TextBox
    Friend WithEvents gb主治医 As System.Windows.Forms.GroupBox
    Friend WithEvents btn主治医 As System.Windows.Forms.Button
    Friend WithEvents lbl_主治医TEL As System.Windows.Forms.Label
    Friend WithEvents tel主治医 As FirstCareV5.MyTel
    Friend WithEvents lbl_主治医_市区町村 As System.Windows.Forms.Label
    Friend WithEvents hist市区町村_主治医 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_主治医_郵便番号 As System.Windows.Forms.Label
    Friend WithEvents zip主治医 As FirstCareV5.MyYubin
    Friend WithEvents lbl_主治医_都道府県 As System.Windows.Forms.Label
    Friend WithEvents hist都道府県_主治医 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_主治医住所 As System.Windows.Forms.Label
    Friend WithEvents txt主治医住所 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_主治医師名 As System.Windows.Forms.Label
    Friend WithEvents hist主治医師名 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_主治医施設 As System.Windows.Forms.Label
    Friend WithEvents hist主治医施設 As FirstCareV5.MyHistoryCombo
    Friend WithEvents gb備考 As System.Windows.Forms.GroupBox
    Friend WithEvents txt備考 As System.Windows.Forms.TextBox
End Class
