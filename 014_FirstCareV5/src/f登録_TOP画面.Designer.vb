<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f登録_TOP画面
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.btn表示内容_機能説明 = New FirstCareV5.MyButton()
        Me.btn表示内容_統計情報 = New FirstCareV5.MyButton()
        Me.zBase機能説明 = New System.Windows.Forms.Panel()
        Me.zBase統計情報 = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.MyList_自社情報 = New FirstCareV5.MyNameList()
        Me.Myサービス種類別資格リスト = New FirstCareV5.MyNameList()
        Me.My円グラフ_職員情報 = New FirstCareV5.My円グラフ()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnFAX送信履歴 = New FirstCareV5.MyButton()
        Me.btn事業所情報CSV出力 = New System.Windows.Forms.Button()
        Me.btn保険外サービスCSV出力 = New System.Windows.Forms.Button()
        Me.btn保険外サービス一括複写 = New System.Windows.Forms.Button()
        Me.btn保険者情報CSV出力 = New System.Windows.Forms.Button()
        Me.btn同報FAX送信 = New FirstCareV5.MyButton()
        Me.btn福祉用具情報CSV出力 = New System.Windows.Forms.Button()
        Me.btn職員情報CSV出力 = New System.Windows.Forms.Button()
        Me.cmbサービス種類 = New System.Windows.Forms.ComboBox()
        Me.grpその他情報 = New System.Windows.Forms.GroupBox()
        Me.grp保険外サービス情報 = New System.Windows.Forms.GroupBox()
        Me.lbl件数_事業所情報 = New System.Windows.Forms.Label()
        Me.lbl件数_保険外サービス登録 = New System.Windows.Forms.Label()
        Me.lbl件数_保険者情報 = New System.Windows.Forms.Label()
        Me.lbl件数_祝祭日情報 = New System.Windows.Forms.Label()
        Me.lbl件数_職員情報 = New System.Windows.Forms.Label()
        Me.lbl更新日_事業所情報 = New System.Windows.Forms.Label()
        Me.lbl更新日_保険外サービス登録 = New System.Windows.Forms.Label()
        Me.lbl更新日_保険者情報 = New System.Windows.Forms.Label()
        Me.lbl更新日_初期値情報 = New System.Windows.Forms.Label()
        Me.lbl更新日_祝祭日情報 = New System.Windows.Forms.Label()
        Me.lbl更新日_職員情報 = New System.Windows.Forms.Label()
        Me.lbl更新日_自社情報 = New System.Windows.Forms.Label()
        Me.lbl未設定フラグ_事業所情報 = New System.Windows.Forms.Label()
        Me.lbl未設定フラグ_保険者情報 = New System.Windows.Forms.Label()
        Me.lbl未設定フラグ_職員情報 = New System.Windows.Forms.Label()
        Me.lbl未設定フラグ_自社情報 = New System.Windows.Forms.Label()
        Me.lbl自社サービス件数 = New System.Windows.Forms.Label()
        Me.panel色_なし = New System.Windows.Forms.Panel()
        Me.panel色_常勤専従 = New System.Windows.Forms.Panel()
        Me.panel色_常勤非専従 = New System.Windows.Forms.Panel()
        Me.panel色_非常勤専従 = New System.Windows.Forms.Panel()
        Me.panel色_非常勤非専従 = New System.Windows.Forms.Panel()
        Me.pic背景_機能説明 = New System.Windows.Forms.PictureBox()
        Me.lbl見出し1 = New System.Windows.Forms.Label()
        Me.lbl見出し2 = New System.Windows.Forms.Label()
        Me.lbl見出し3 = New System.Windows.Forms.Label()
        Me.lbl見出し4 = New System.Windows.Forms.Label()
        Me.lbl見出し5 = New System.Windows.Forms.Label()
        Me.lbl見出し6 = New System.Windows.Forms.Label()
        Me.lbl見出し7 = New System.Windows.Forms.Label()
        Me.lbl見出し8 = New System.Windows.Forms.Label()
        Me.lbl見出し9 = New System.Windows.Forms.Label()
        Me.lbl見出し10 = New System.Windows.Forms.Label()
        Me.lbl見出し11 = New System.Windows.Forms.Label()
        Me.lbl見出し12 = New System.Windows.Forms.Label()
        Me.lbl見出し13 = New System.Windows.Forms.Label()
        Me.lbl見出し14 = New System.Windows.Forms.Label()
        Me.lbl見出し15 = New System.Windows.Forms.Label()
        Me.lbl見出し16 = New System.Windows.Forms.Label()
        Me.lbl見出し17 = New System.Windows.Forms.Label()
        Me.lbl見出し18 = New System.Windows.Forms.Label()
        Me.lbl見出し19 = New System.Windows.Forms.Label()
        Me.lbl見出し20 = New System.Windows.Forms.Label()
        Me.lbl見出し21 = New System.Windows.Forms.Label()
        Me.lbl見出し22 = New System.Windows.Forms.Label()
        Me.lbl見出し23 = New System.Windows.Forms.Label()
        Me.lbl見出し24 = New System.Windows.Forms.Label()
        Me.lbl見出し25 = New System.Windows.Forms.Label()
        Me.lbl見出し26 = New System.Windows.Forms.Label()
        Me.zBase機能説明.SuspendLayout()
        Me.zBase統計情報.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic背景_機能説明, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn表示内容_機能説明
        '
        Me.btn表示内容_機能説明.Location = New System.Drawing.Point(8, 46)
        Me.btn表示内容_機能説明.Name = "btn表示内容_機能説明"
        Me.btn表示内容_機能説明.Size = New System.Drawing.Size(150, 28)
        Me.btn表示内容_機能説明.Text = "表示内容_機能説明"
        Me.btn表示内容_機能説明._My文字列 = "機能説明"
        '
        'btn表示内容_統計情報
        '
        Me.btn表示内容_統計情報.Location = New System.Drawing.Point(166, 46)
        Me.btn表示内容_統計情報.Name = "btn表示内容_統計情報"
        Me.btn表示内容_統計情報.Size = New System.Drawing.Size(150, 28)
        Me.btn表示内容_統計情報.Text = "表示内容_統計情報"
        Me.btn表示内容_統計情報._My文字列 = "統計情報"
        '
        'zBase機能説明
        '
        Me.zBase機能説明.Controls.Add(Me.PictureBox1)
        Me.zBase機能説明.Controls.Add(Me.pic背景_機能説明)
        Me.zBase機能説明.Location = New System.Drawing.Point(324, 8)
        Me.zBase機能説明.Name = "zBase機能説明"
        Me.zBase機能説明.Size = New System.Drawing.Size(60, 28)
        '
        'zBase統計情報
        '
        Me.zBase統計情報.Controls.Add(Me.Label13)
        Me.zBase統計情報.Controls.Add(Me.Label17)
        Me.zBase統計情報.Controls.Add(Me.Label18)
        Me.zBase統計情報.Controls.Add(Me.Label19)
        Me.zBase統計情報.Controls.Add(Me.Label31)
        Me.zBase統計情報.Controls.Add(Me.Label37)
        Me.zBase統計情報.Controls.Add(Me.Label39)
        Me.zBase統計情報.Controls.Add(Me.Label42)
        Me.zBase統計情報.Controls.Add(Me.Label44)
        Me.zBase統計情報.Controls.Add(Me.Label51)
        Me.zBase統計情報.Controls.Add(Me.MyList_自社情報)
        Me.zBase統計情報.Controls.Add(Me.Myサービス種類別資格リスト)
        Me.zBase統計情報.Controls.Add(Me.My円グラフ_職員情報)
        Me.zBase統計情報.Controls.Add(Me.btnFAX送信履歴)
        Me.zBase統計情報.Controls.Add(Me.btn事業所情報CSV出力)
        Me.zBase統計情報.Controls.Add(Me.btn保険者情報CSV出力)
        Me.zBase統計情報.Controls.Add(Me.btn同報FAX送信)
        Me.zBase統計情報.Controls.Add(Me.btn福祉用具情報CSV出力)
        Me.zBase統計情報.Controls.Add(Me.btn職員情報CSV出力)
        Me.zBase統計情報.Controls.Add(Me.cmbサービス種類)
        Me.zBase統計情報.Controls.Add(Me.grpその他情報)
        Me.zBase統計情報.Controls.Add(Me.grp保険外サービス情報)
        Me.zBase統計情報.Controls.Add(Me.lbl件数_事業所情報)
        Me.zBase統計情報.Controls.Add(Me.lbl件数_保険者情報)
        Me.zBase統計情報.Controls.Add(Me.lbl件数_職員情報)
        Me.zBase統計情報.Controls.Add(Me.lbl更新日_事業所情報)
        Me.zBase統計情報.Controls.Add(Me.lbl更新日_保険者情報)
        Me.zBase統計情報.Controls.Add(Me.lbl更新日_初期値情報)
        Me.zBase統計情報.Controls.Add(Me.lbl更新日_職員情報)
        Me.zBase統計情報.Controls.Add(Me.lbl更新日_自社情報)
        Me.zBase統計情報.Controls.Add(Me.lbl未設定フラグ_事業所情報)
        Me.zBase統計情報.Controls.Add(Me.lbl未設定フラグ_保険者情報)
        Me.zBase統計情報.Controls.Add(Me.lbl未設定フラグ_職員情報)
        Me.zBase統計情報.Controls.Add(Me.lbl未設定フラグ_自社情報)
        Me.zBase統計情報.Controls.Add(Me.lbl自社サービス件数)
        Me.zBase統計情報.Controls.Add(Me.panel色_なし)
        Me.zBase統計情報.Controls.Add(Me.panel色_常勤専従)
        Me.zBase統計情報.Controls.Add(Me.panel色_常勤非専従)
        Me.zBase統計情報.Controls.Add(Me.panel色_非常勤専従)
        Me.zBase統計情報.Controls.Add(Me.panel色_非常勤非専従)
        Me.grpその他情報.Controls.Add(Me.lbl件数_祝祭日情報)
        Me.grpその他情報.Controls.Add(Me.Label9)
        Me.grpその他情報.Controls.Add(Me.lbl更新日_祝祭日情報)
        Me.grp保険外サービス情報.Controls.Add(Me.lbl件数_保険外サービス登録)
        Me.grp保険外サービス情報.Controls.Add(Me.lbl更新日_保険外サービス登録)
        Me.grp保険外サービス情報.Controls.Add(Me.btn保険外サービスCSV出力)
        Me.grp保険外サービス情報.Controls.Add(Me.btn保険外サービス一括複写)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し1)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し2)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し3)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し4)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し5)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し6)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し7)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し8)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し9)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し10)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し11)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し12)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し13)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し14)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し15)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し16)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し17)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し18)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し19)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し20)
        Me.zBase統計情報.Controls.Add(Me.lbl見出し21)
        Me.grpその他情報.Controls.Add(Me.lbl見出し22)
        Me.grpその他情報.Controls.Add(Me.lbl見出し23)
        Me.grp保険外サービス情報.Controls.Add(Me.lbl見出し24)
        Me.grp保険外サービス情報.Controls.Add(Me.lbl見出し25)
        Me.grp保険外サービス情報.Controls.Add(Me.lbl見出し26)
        Me.zBase統計情報.Location = New System.Drawing.Point(392, 8)
        Me.zBase統計情報.Name = "zBase統計情報"
        Me.zBase統計情報.Size = New System.Drawing.Size(624, 744)
        Me.zBase統計情報.AutoScroll = True
        '
        'lbl見出し1
        '
        Me.lbl見出し1.Location = New System.Drawing.Point(8, 84)
        Me.lbl見出し1.Name = "lbl見出し1"
        Me.lbl見出し1.Size = New System.Drawing.Size(200, 20)
        Me.lbl見出し1.Text = "職員情報"
        Me.lbl見出し1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し2
        '
        Me.lbl見出し2.Location = New System.Drawing.Point(8, 108)
        Me.lbl見出し2.Name = "lbl見出し2"
        Me.lbl見出し2.Size = New System.Drawing.Size(90, 20)
        Me.lbl見出し2.Text = "登録人数"
        Me.lbl見出し2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し3
        '
        Me.lbl見出し3.Location = New System.Drawing.Point(162, 108)
        Me.lbl見出し3.Name = "lbl見出し3"
        Me.lbl見出し3.Size = New System.Drawing.Size(24, 20)
        Me.lbl見出し3.Text = "名"
        Me.lbl見出し3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し4
        '
        Me.lbl見出し4.Location = New System.Drawing.Point(200, 108)
        Me.lbl見出し4.Name = "lbl見出し4"
        Me.lbl見出し4.Size = New System.Drawing.Size(60, 20)
        Me.lbl見出し4.Text = "更新日"
        Me.lbl見出し4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し5
        '
        Me.lbl見出し5.Location = New System.Drawing.Point(8, 136)
        Me.lbl見出し5.Name = "lbl見出し5"
        Me.lbl見出し5.Size = New System.Drawing.Size(90, 20)
        Me.lbl見出し5.Text = "サービス種類"
        Me.lbl見出し5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し6
        '
        Me.lbl見出し6.Location = New System.Drawing.Point(128, 352)
        Me.lbl見出し6.Name = "lbl見出し6"
        Me.lbl見出し6.Size = New System.Drawing.Size(56, 20)
        Me.lbl見出し6.Text = "人数"
        Me.lbl見出し6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl見出し7
        '
        Me.lbl見出し7.Location = New System.Drawing.Point(190, 352)
        Me.lbl見出し7.Name = "lbl見出し7"
        Me.lbl見出し7.Size = New System.Drawing.Size(56, 20)
        Me.lbl見出し7.Text = "割合"
        Me.lbl見出し7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl見出し8
        '
        Me.lbl見出し8.Location = New System.Drawing.Point(28, 374)
        Me.lbl見出し8.Name = "lbl見出し8"
        Me.lbl見出し8.Size = New System.Drawing.Size(96, 20)
        Me.lbl見出し8.Text = "常勤専従"
        Me.lbl見出し8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し9
        '
        Me.lbl見出し9.Location = New System.Drawing.Point(28, 396)
        Me.lbl見出し9.Name = "lbl見出し9"
        Me.lbl見出し9.Size = New System.Drawing.Size(96, 20)
        Me.lbl見出し9.Text = "常勤非専従"
        Me.lbl見出し9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し10
        '
        Me.lbl見出し10.Location = New System.Drawing.Point(28, 418)
        Me.lbl見出し10.Name = "lbl見出し10"
        Me.lbl見出し10.Size = New System.Drawing.Size(96, 20)
        Me.lbl見出し10.Text = "非常勤専従"
        Me.lbl見出し10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し11
        '
        Me.lbl見出し11.Location = New System.Drawing.Point(28, 440)
        Me.lbl見出し11.Name = "lbl見出し11"
        Me.lbl見出し11.Size = New System.Drawing.Size(96, 20)
        Me.lbl見出し11.Text = "非常勤非専従"
        Me.lbl見出し11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し12
        '
        Me.lbl見出し12.Location = New System.Drawing.Point(28, 462)
        Me.lbl見出し12.Name = "lbl見出し12"
        Me.lbl見出し12.Size = New System.Drawing.Size(96, 20)
        Me.lbl見出し12.Text = "なし"
        Me.lbl見出し12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し13
        '
        Me.lbl見出し13.Location = New System.Drawing.Point(630, 84)
        Me.lbl見出し13.Name = "lbl見出し13"
        Me.lbl見出し13.Size = New System.Drawing.Size(60, 20)
        Me.lbl見出し13.Text = "登録件数"
        Me.lbl見出し13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl見出し14
        '
        Me.lbl見出し14.Location = New System.Drawing.Point(722, 84)
        Me.lbl見出し14.Name = "lbl見出し14"
        Me.lbl見出し14.Size = New System.Drawing.Size(180, 20)
        Me.lbl見出し14.Text = "最終更新日"
        Me.lbl見出し14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し15
        '
        Me.lbl見出し15.Location = New System.Drawing.Point(520, 106)
        Me.lbl見出し15.Name = "lbl見出し15"
        Me.lbl見出し15.Size = New System.Drawing.Size(108, 20)
        Me.lbl見出し15.Text = "事業所情報"
        Me.lbl見出し15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し16
        '
        Me.lbl見出し16.Location = New System.Drawing.Point(692, 106)
        Me.lbl見出し16.Name = "lbl見出し16"
        Me.lbl見出し16.Size = New System.Drawing.Size(24, 20)
        Me.lbl見出し16.Text = "件"
        Me.lbl見出し16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し17
        '
        Me.lbl見出し17.Location = New System.Drawing.Point(520, 130)
        Me.lbl見出し17.Name = "lbl見出し17"
        Me.lbl見出し17.Size = New System.Drawing.Size(108, 20)
        Me.lbl見出し17.Text = "保険者情報"
        Me.lbl見出し17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し18
        '
        Me.lbl見出し18.Location = New System.Drawing.Point(692, 130)
        Me.lbl見出し18.Name = "lbl見出し18"
        Me.lbl見出し18.Size = New System.Drawing.Size(24, 20)
        Me.lbl見出し18.Text = "件"
        Me.lbl見出し18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し19
        '
        Me.lbl見出し19.Location = New System.Drawing.Point(520, 154)
        Me.lbl見出し19.Name = "lbl見出し19"
        Me.lbl見出し19.Size = New System.Drawing.Size(108, 20)
        Me.lbl見出し19.Text = "初期値情報"
        Me.lbl見出し19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し20
        '
        Me.lbl見出し20.Location = New System.Drawing.Point(520, 178)
        Me.lbl見出し20.Name = "lbl見出し20"
        Me.lbl見出し20.Size = New System.Drawing.Size(108, 20)
        Me.lbl見出し20.Text = "自社情報"
        Me.lbl見出し20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し21
        '
        Me.lbl見出し21.Location = New System.Drawing.Point(692, 178)
        Me.lbl見出し21.Name = "lbl見出し21"
        Me.lbl見出し21.Size = New System.Drawing.Size(24, 20)
        Me.lbl見出し21.Text = "件"
        Me.lbl見出し21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し22
        '
        Me.lbl見出し22.Location = New System.Drawing.Point(10, 22)
        Me.lbl見出し22.Name = "lbl見出し22"
        Me.lbl見出し22.Size = New System.Drawing.Size(90, 20)
        Me.lbl見出し22.Text = "登録件数"
        Me.lbl見出し22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し23
        '
        Me.lbl見出し23.Location = New System.Drawing.Point(200, 22)
        Me.lbl見出し23.Name = "lbl見出し23"
        Me.lbl見出し23.Size = New System.Drawing.Size(60, 20)
        Me.lbl見出し23.Text = "更新日"
        Me.lbl見出し23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し24
        '
        Me.lbl見出し24.Location = New System.Drawing.Point(10, 22)
        Me.lbl見出し24.Name = "lbl見出し24"
        Me.lbl見出し24.Size = New System.Drawing.Size(90, 20)
        Me.lbl見出し24.Text = "登録件数"
        Me.lbl見出し24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し25
        '
        Me.lbl見出し25.Location = New System.Drawing.Point(162, 22)
        Me.lbl見出し25.Name = "lbl見出し25"
        Me.lbl見出し25.Size = New System.Drawing.Size(24, 20)
        Me.lbl見出し25.Text = "件"
        Me.lbl見出し25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し26
        '
        Me.lbl見出し26.Location = New System.Drawing.Point(200, 22)
        Me.lbl見出し26.Name = "lbl見出し26"
        Me.lbl見出し26.Size = New System.Drawing.Size(60, 20)
        Me.lbl見出し26.Text = "更新日"
        Me.lbl見出し26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(128, 462)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 20)
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label13.Text = "Label13"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(190, 462)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 20)
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label17.Text = "Label17"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(128, 440)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 20)
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label18.Text = "Label18"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(128, 418)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(56, 20)
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label19.Text = "Label19"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(128, 396)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(56, 20)
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label31.Text = "Label31"
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(128, 374)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(56, 20)
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label37.Text = "Label37"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(190, 374)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(56, 20)
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label39.Text = "Label39"
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(190, 418)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(56, 20)
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label42.Text = "Label42"
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(190, 396)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(56, 20)
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label44.Text = "Label44"
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(190, 440)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(56, 20)
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label51.Text = "Label51"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(162, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 20)
        Me.Label9.Text = "日"
        '
        'MyList_自社情報
        '
        Me.MyList_自社情報.Location = New System.Drawing.Point(520, 202)
        Me.MyList_自社情報.Name = "MyList_自社情報"
        Me.MyList_自社情報.Size = New System.Drawing.Size(480, 110)
        '
        'Myサービス種類別資格リスト
        '
        Me.Myサービス種類別資格リスト.Location = New System.Drawing.Point(8, 164)
        Me.Myサービス種類別資格リスト.Name = "Myサービス種類別資格リスト"
        Me.Myサービス種類別資格リスト.Size = New System.Drawing.Size(240, 180)
        '
        'My円グラフ_職員情報
        '
        Me.My円グラフ_職員情報.Location = New System.Drawing.Point(268, 164)
        Me.My円グラフ_職員情報.Name = "My円グラフ_職員情報"
        Me.My円グラフ_職員情報.Size = New System.Drawing.Size(180, 180)
        '
        'PictureBox1
        '
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'btnFAX送信履歴
        '
        Me.btnFAX送信履歴.Location = New System.Drawing.Point(166, 496)
        Me.btnFAX送信履歴.Name = "btnFAX送信履歴"
        Me.btnFAX送信履歴.Size = New System.Drawing.Size(150, 28)
        Me.btnFAX送信履歴.Text = "FAX送信履歴"
        Me.btnFAX送信履歴._My文字列 = "FAX送信履歴"
        '
        'btn事業所情報CSV出力
        '
        Me.btn事業所情報CSV出力.Location = New System.Drawing.Point(520, 470)
        Me.btn事業所情報CSV出力.Name = "btn事業所情報CSV出力"
        Me.btn事業所情報CSV出力.Size = New System.Drawing.Size(150, 28)
        Me.btn事業所情報CSV出力.Text = "事業所情報CSV出力"
        '
        'btn保険外サービスCSV出力
        '
        Me.btn保険外サービスCSV出力.Location = New System.Drawing.Point(10, 50)
        Me.btn保険外サービスCSV出力.Name = "btn保険外サービスCSV出力"
        Me.btn保険外サービスCSV出力.Size = New System.Drawing.Size(150, 28)
        Me.btn保険外サービスCSV出力.Text = "保険外サービスCSV出力"
        '
        'btn保険外サービス一括複写
        '
        Me.btn保険外サービス一括複写.Location = New System.Drawing.Point(166, 50)
        Me.btn保険外サービス一括複写.Name = "btn保険外サービス一括複写"
        Me.btn保険外サービス一括複写.Size = New System.Drawing.Size(150, 28)
        Me.btn保険外サービス一括複写.Text = "保険外サービス一括複写"
        '
        'btn保険者情報CSV出力
        '
        Me.btn保険者情報CSV出力.Location = New System.Drawing.Point(678, 470)
        Me.btn保険者情報CSV出力.Name = "btn保険者情報CSV出力"
        Me.btn保険者情報CSV出力.Size = New System.Drawing.Size(150, 28)
        Me.btn保険者情報CSV出力.Text = "保険者情報CSV出力"
        '
        'btn同報FAX送信
        '
        Me.btn同報FAX送信.Location = New System.Drawing.Point(324, 496)
        Me.btn同報FAX送信.Name = "btn同報FAX送信"
        Me.btn同報FAX送信.Size = New System.Drawing.Size(150, 28)
        Me.btn同報FAX送信.Text = "同報FAX送信"
        Me.btn同報FAX送信._My文字列 = "同報FAX送信"
        '
        'btn福祉用具情報CSV出力
        '
        Me.btn福祉用具情報CSV出力.Location = New System.Drawing.Point(836, 470)
        Me.btn福祉用具情報CSV出力.Name = "btn福祉用具情報CSV出力"
        Me.btn福祉用具情報CSV出力.Size = New System.Drawing.Size(150, 28)
        Me.btn福祉用具情報CSV出力.Text = "福祉用具情報CSV出力"
        '
        'btn職員情報CSV出力
        '
        Me.btn職員情報CSV出力.Location = New System.Drawing.Point(8, 496)
        Me.btn職員情報CSV出力.Name = "btn職員情報CSV出力"
        Me.btn職員情報CSV出力.Size = New System.Drawing.Size(150, 28)
        Me.btn職員情報CSV出力.Text = "職員情報CSV出力"
        '
        'cmbサービス種類
        '
        Me.cmbサービス種類.Location = New System.Drawing.Point(100, 134)
        Me.cmbサービス種類.Name = "cmbサービス種類"
        Me.cmbサービス種類.Size = New System.Drawing.Size(200, 22)
        '
        'grpその他情報
        '
        Me.grpその他情報.Location = New System.Drawing.Point(520, 318)
        Me.grpその他情報.Name = "grpその他情報"
        Me.grpその他情報.Size = New System.Drawing.Size(480, 52)
        Me.grpその他情報.Text = "その他情報"
        '
        'grp保険外サービス情報
        '
        Me.grp保険外サービス情報.Location = New System.Drawing.Point(520, 376)
        Me.grp保険外サービス情報.Name = "grp保険外サービス情報"
        Me.grp保険外サービス情報.Size = New System.Drawing.Size(480, 86)
        Me.grp保険外サービス情報.Text = "保険外サービス情報"
        '
        'lbl件数_事業所情報
        '
        Me.lbl件数_事業所情報.Location = New System.Drawing.Point(630, 106)
        Me.lbl件数_事業所情報.Name = "lbl件数_事業所情報"
        Me.lbl件数_事業所情報.Size = New System.Drawing.Size(60, 20)
        Me.lbl件数_事業所情報.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl件数_事業所情報.Text = "件数_事業所情報"
        '
        'lbl件数_保険外サービス登録
        '
        Me.lbl件数_保険外サービス登録.Location = New System.Drawing.Point(100, 22)
        Me.lbl件数_保険外サービス登録.Name = "lbl件数_保険外サービス登録"
        Me.lbl件数_保険外サービス登録.Size = New System.Drawing.Size(60, 20)
        Me.lbl件数_保険外サービス登録.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl件数_保険外サービス登録.Text = "件数_保険外サービス登録"
        '
        'lbl件数_保険者情報
        '
        Me.lbl件数_保険者情報.Location = New System.Drawing.Point(630, 130)
        Me.lbl件数_保険者情報.Name = "lbl件数_保険者情報"
        Me.lbl件数_保険者情報.Size = New System.Drawing.Size(60, 20)
        Me.lbl件数_保険者情報.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl件数_保険者情報.Text = "件数_保険者情報"
        '
        'lbl件数_祝祭日情報
        '
        Me.lbl件数_祝祭日情報.Location = New System.Drawing.Point(100, 22)
        Me.lbl件数_祝祭日情報.Name = "lbl件数_祝祭日情報"
        Me.lbl件数_祝祭日情報.Size = New System.Drawing.Size(60, 20)
        Me.lbl件数_祝祭日情報.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl件数_祝祭日情報.Text = "件数_祝祭日情報"
        '
        'lbl件数_職員情報
        '
        Me.lbl件数_職員情報.Location = New System.Drawing.Point(100, 108)
        Me.lbl件数_職員情報.Name = "lbl件数_職員情報"
        Me.lbl件数_職員情報.Size = New System.Drawing.Size(60, 20)
        Me.lbl件数_職員情報.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl件数_職員情報.Text = "件数_職員情報"
        '
        'lbl更新日_事業所情報
        '
        Me.lbl更新日_事業所情報.Location = New System.Drawing.Point(722, 106)
        Me.lbl更新日_事業所情報.Name = "lbl更新日_事業所情報"
        Me.lbl更新日_事業所情報.Size = New System.Drawing.Size(180, 20)
        Me.lbl更新日_事業所情報.Text = ""
        '
        'lbl更新日_保険外サービス登録
        '
        Me.lbl更新日_保険外サービス登録.Location = New System.Drawing.Point(262, 22)
        Me.lbl更新日_保険外サービス登録.Name = "lbl更新日_保険外サービス登録"
        Me.lbl更新日_保険外サービス登録.Size = New System.Drawing.Size(200, 20)
        Me.lbl更新日_保険外サービス登録.Text = ""
        '
        'lbl更新日_保険者情報
        '
        Me.lbl更新日_保険者情報.Location = New System.Drawing.Point(722, 130)
        Me.lbl更新日_保険者情報.Name = "lbl更新日_保険者情報"
        Me.lbl更新日_保険者情報.Size = New System.Drawing.Size(180, 20)
        Me.lbl更新日_保険者情報.Text = ""
        '
        'lbl更新日_初期値情報
        '
        Me.lbl更新日_初期値情報.Location = New System.Drawing.Point(722, 154)
        Me.lbl更新日_初期値情報.Name = "lbl更新日_初期値情報"
        Me.lbl更新日_初期値情報.Size = New System.Drawing.Size(180, 20)
        Me.lbl更新日_初期値情報.Text = ""
        '
        'lbl更新日_祝祭日情報
        '
        Me.lbl更新日_祝祭日情報.Location = New System.Drawing.Point(262, 22)
        Me.lbl更新日_祝祭日情報.Name = "lbl更新日_祝祭日情報"
        Me.lbl更新日_祝祭日情報.Size = New System.Drawing.Size(200, 20)
        Me.lbl更新日_祝祭日情報.Text = ""
        '
        'lbl更新日_職員情報
        '
        Me.lbl更新日_職員情報.Location = New System.Drawing.Point(262, 108)
        Me.lbl更新日_職員情報.Name = "lbl更新日_職員情報"
        Me.lbl更新日_職員情報.Size = New System.Drawing.Size(180, 20)
        Me.lbl更新日_職員情報.Text = ""
        '
        'lbl更新日_自社情報
        '
        Me.lbl更新日_自社情報.Location = New System.Drawing.Point(722, 178)
        Me.lbl更新日_自社情報.Name = "lbl更新日_自社情報"
        Me.lbl更新日_自社情報.Size = New System.Drawing.Size(180, 20)
        Me.lbl更新日_自社情報.Text = ""
        '
        'lbl未設定フラグ_事業所情報
        '
        Me.lbl未設定フラグ_事業所情報.Location = New System.Drawing.Point(906, 106)
        Me.lbl未設定フラグ_事業所情報.Name = "lbl未設定フラグ_事業所情報"
        Me.lbl未設定フラグ_事業所情報.Size = New System.Drawing.Size(60, 20)
        Me.lbl未設定フラグ_事業所情報.ForeColor = System.Drawing.Color.Red
        Me.lbl未設定フラグ_事業所情報.Text = "未設定"
        '
        'lbl未設定フラグ_保険者情報
        '
        Me.lbl未設定フラグ_保険者情報.Location = New System.Drawing.Point(906, 130)
        Me.lbl未設定フラグ_保険者情報.Name = "lbl未設定フラグ_保険者情報"
        Me.lbl未設定フラグ_保険者情報.Size = New System.Drawing.Size(60, 20)
        Me.lbl未設定フラグ_保険者情報.ForeColor = System.Drawing.Color.Red
        Me.lbl未設定フラグ_保険者情報.Text = "未設定"
        '
        'lbl未設定フラグ_職員情報
        '
        Me.lbl未設定フラグ_職員情報.Location = New System.Drawing.Point(446, 108)
        Me.lbl未設定フラグ_職員情報.Name = "lbl未設定フラグ_職員情報"
        Me.lbl未設定フラグ_職員情報.Size = New System.Drawing.Size(60, 20)
        Me.lbl未設定フラグ_職員情報.ForeColor = System.Drawing.Color.Red
        Me.lbl未設定フラグ_職員情報.Text = "未設定"
        '
        'lbl未設定フラグ_自社情報
        '
        Me.lbl未設定フラグ_自社情報.Location = New System.Drawing.Point(906, 178)
        Me.lbl未設定フラグ_自社情報.Name = "lbl未設定フラグ_自社情報"
        Me.lbl未設定フラグ_自社情報.Size = New System.Drawing.Size(60, 20)
        Me.lbl未設定フラグ_自社情報.ForeColor = System.Drawing.Color.Red
        Me.lbl未設定フラグ_自社情報.Text = "未設定"
        '
        'lbl自社サービス件数
        '
        Me.lbl自社サービス件数.Location = New System.Drawing.Point(630, 178)
        Me.lbl自社サービス件数.Name = "lbl自社サービス件数"
        Me.lbl自社サービス件数.Size = New System.Drawing.Size(60, 20)
        Me.lbl自社サービス件数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl自社サービス件数.Text = "自社サービス件数"
        '
        'panel色_なし
        '
        Me.panel色_なし.Location = New System.Drawing.Point(8, 464)
        Me.panel色_なし.Name = "panel色_なし"
        Me.panel色_なし.Size = New System.Drawing.Size(16, 16)
        Me.panel色_なし.BackColor = Color.FromArgb(79, 129, 189)
        '
        'panel色_常勤専従
        '
        Me.panel色_常勤専従.Location = New System.Drawing.Point(8, 376)
        Me.panel色_常勤専従.Name = "panel色_常勤専従"
        Me.panel色_常勤専従.Size = New System.Drawing.Size(16, 16)
        Me.panel色_常勤専従.BackColor = Color.FromArgb(192, 80, 77)
        '
        'panel色_常勤非専従
        '
        Me.panel色_常勤非専従.Location = New System.Drawing.Point(8, 398)
        Me.panel色_常勤非専従.Name = "panel色_常勤非専従"
        Me.panel色_常勤非専従.Size = New System.Drawing.Size(16, 16)
        Me.panel色_常勤非専従.BackColor = Color.FromArgb(155, 187, 89)
        '
        'panel色_非常勤専従
        '
        Me.panel色_非常勤専従.Location = New System.Drawing.Point(8, 420)
        Me.panel色_非常勤専従.Name = "panel色_非常勤専従"
        Me.panel色_非常勤専従.Size = New System.Drawing.Size(16, 16)
        Me.panel色_非常勤専従.BackColor = Color.FromArgb(128, 100, 162)
        '
        'panel色_非常勤非専従
        '
        Me.panel色_非常勤非専従.Location = New System.Drawing.Point(8, 442)
        Me.panel色_非常勤非専従.Name = "panel色_非常勤非専従"
        Me.panel色_非常勤非専従.Size = New System.Drawing.Size(16, 16)
        Me.panel色_非常勤非専従.BackColor = Color.FromArgb(75, 172, 198)
        '
        'pic背景_機能説明
        '
        Me.pic背景_機能説明.Name = "pic背景_機能説明"
        Me.pic背景_機能説明.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'f登録_TOP画面
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.btn表示内容_機能説明)
        Me.Controls.Add(Me.btn表示内容_統計情報)
        Me.Controls.Add(Me.zBase機能説明)
        Me.Controls.Add(Me.zBase統計情報)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f登録_TOP画面"
        Me.ShowInTaskbar = False
        Me.Text = "f登録_TOP画面"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic背景_機能説明, System.ComponentModel.ISupportInitialize).EndInit()
        Me.zBase機能説明.ResumeLayout(False)
        Me.zBase統計情報.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btn表示内容_機能説明 As FirstCareV5.MyButton
    Friend WithEvents btn表示内容_統計情報 As FirstCareV5.MyButton
    Friend WithEvents zBase機能説明 As System.Windows.Forms.Panel
    Friend WithEvents zBase統計情報 As System.Windows.Forms.Panel
    Friend WithEvents lbl見出し1 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し2 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し3 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し4 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し5 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し6 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し7 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し8 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し9 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し10 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し11 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し12 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し13 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し14 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し15 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し16 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し17 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し18 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し19 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し20 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し21 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し22 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し23 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し24 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し25 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し26 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents MyList_自社情報 As FirstCareV5.MyNameList
    Friend WithEvents Myサービス種類別資格リスト As FirstCareV5.MyNameList
    Friend WithEvents My円グラフ_職員情報 As FirstCareV5.My円グラフ
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnFAX送信履歴 As FirstCareV5.MyButton
    Friend WithEvents btn事業所情報CSV出力 As System.Windows.Forms.Button
    Friend WithEvents btn保険外サービスCSV出力 As System.Windows.Forms.Button
    Friend WithEvents btn保険外サービス一括複写 As System.Windows.Forms.Button
    Friend WithEvents btn保険者情報CSV出力 As System.Windows.Forms.Button
    Friend WithEvents btn同報FAX送信 As FirstCareV5.MyButton
    Friend WithEvents btn福祉用具情報CSV出力 As System.Windows.Forms.Button
    Friend WithEvents btn職員情報CSV出力 As System.Windows.Forms.Button
    Friend WithEvents cmbサービス種類 As System.Windows.Forms.ComboBox
    Friend WithEvents grpその他情報 As System.Windows.Forms.GroupBox
    Friend WithEvents grp保険外サービス情報 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl件数_事業所情報 As System.Windows.Forms.Label
    Friend WithEvents lbl件数_保険外サービス登録 As System.Windows.Forms.Label
    Friend WithEvents lbl件数_保険者情報 As System.Windows.Forms.Label
    Friend WithEvents lbl件数_祝祭日情報 As System.Windows.Forms.Label
    Friend WithEvents lbl件数_職員情報 As System.Windows.Forms.Label
    Friend WithEvents lbl更新日_事業所情報 As System.Windows.Forms.Label
    Friend WithEvents lbl更新日_保険外サービス登録 As System.Windows.Forms.Label
    Friend WithEvents lbl更新日_保険者情報 As System.Windows.Forms.Label
    Friend WithEvents lbl更新日_初期値情報 As System.Windows.Forms.Label
    Friend WithEvents lbl更新日_祝祭日情報 As System.Windows.Forms.Label
    Friend WithEvents lbl更新日_職員情報 As System.Windows.Forms.Label
    Friend WithEvents lbl更新日_自社情報 As System.Windows.Forms.Label
    Friend WithEvents lbl未設定フラグ_事業所情報 As System.Windows.Forms.Label
    Friend WithEvents lbl未設定フラグ_保険者情報 As System.Windows.Forms.Label
    Friend WithEvents lbl未設定フラグ_職員情報 As System.Windows.Forms.Label
    Friend WithEvents lbl未設定フラグ_自社情報 As System.Windows.Forms.Label
    Friend WithEvents lbl自社サービス件数 As System.Windows.Forms.Label
    Friend WithEvents panel色_なし As System.Windows.Forms.Panel
    Friend WithEvents panel色_常勤専従 As System.Windows.Forms.Panel
    Friend WithEvents panel色_常勤非専従 As System.Windows.Forms.Panel
    Friend WithEvents panel色_非常勤専従 As System.Windows.Forms.Panel
    Friend WithEvents panel色_非常勤非専従 As System.Windows.Forms.Panel
    Friend WithEvents pic背景_機能説明 As System.Windows.Forms.PictureBox
End Class
