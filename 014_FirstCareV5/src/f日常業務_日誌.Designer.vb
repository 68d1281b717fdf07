<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f日常業務_日誌
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblモード = New System.Windows.Forms.Label()
        Me.lbl姓_かな = New System.Windows.Forms.Label()
        Me.lbl名_かな = New System.Windows.Forms.Label()
        Me.lbl姓 = New System.Windows.Forms.Label()
        Me.lbl名 = New System.Windows.Forms.Label()
        Me.lbl性別 = New System.Windows.Forms.Label()
        Me.lbl年齢 = New System.Windows.Forms.Label()
        Me.btn日誌参照 = New FirstCareV5.MyButton()
        Me.btn日誌作成 = New FirstCareV5.MyButton()
        Me.btnひな型作成 = New FirstCareV5.MyButton()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.gb作成ボックス = New System.Windows.Forms.GroupBox()
        Me.Pnl対象日 = New System.Windows.Forms.Panel()
        Me.Date対象年月日 = New FirstCareV5.MyDate()
        Me.Pnl作成日 = New System.Windows.Forms.Panel()
        Me.Date作成日 = New FirstCareV5.MyDate()
        Me.pnl作成状況 = New System.Windows.Forms.Panel()
        Me.cmb作成状況 = New System.Windows.Forms.ComboBox()
        Me.Pnlひな型名称 = New System.Windows.Forms.Panel()
        Me.txtひな形名称 = New System.Windows.Forms.TextBox()
        Me.Pnl行編集 = New System.Windows.Forms.Panel()
        Me.gb認証欄名 = New System.Windows.Forms.GroupBox()
        Me.MyHistoryCombo1 = New FirstCareV5.MyHistoryCombo()
        Me.MyHistoryCombo2 = New FirstCareV5.MyHistoryCombo()
        Me.MyHistoryCombo3 = New FirstCareV5.MyHistoryCombo()
        Me.My日常業務_日誌_パネル1 = New FirstCareV5.My日常業務_日誌_パネル()
        Me.SuspendLayout()
        '
        'lblモード
        '
        Me.lblモード.Location = New System.Drawing.Point(8, 8)
        Me.lblモード.Name = "lblモード"
        Me.lblモード.Size = New System.Drawing.Size(150, 20)
        Me.lblモード.TabIndex = 0
        Me.lblモード.Text = ""
        '
        'lbl姓_かな
        '
        Me.lbl姓_かな.Location = New System.Drawing.Point(166, 8)
        Me.lbl姓_かな.Name = "lbl姓_かな"
        Me.lbl姓_かな.Size = New System.Drawing.Size(150, 20)
        Me.lbl姓_かな.TabIndex = 1
        Me.lbl姓_かな.Text = ""
        '
        'lbl名_かな
        '
        Me.lbl名_かな.Location = New System.Drawing.Point(324, 8)
        Me.lbl名_かな.Name = "lbl名_かな"
        Me.lbl名_かな.Size = New System.Drawing.Size(150, 20)
        Me.lbl名_かな.TabIndex = 2
        Me.lbl名_かな.Text = ""
        '
        'lbl姓
        '
        Me.lbl姓.Location = New System.Drawing.Point(482, 8)
        Me.lbl姓.Name = "lbl姓"
        Me.lbl姓.Size = New System.Drawing.Size(150, 20)
        Me.lbl姓.TabIndex = 3
        Me.lbl姓.Text = ""
        '
        'lbl名
        '
        Me.lbl名.Location = New System.Drawing.Point(640, 8)
        Me.lbl名.Name = "lbl名"
        Me.lbl名.Size = New System.Drawing.Size(150, 20)
        Me.lbl名.TabIndex = 4
        Me.lbl名.Text = ""
        '
        'lbl性別
        '
        Me.lbl性別.Location = New System.Drawing.Point(798, 8)
        Me.lbl性別.Name = "lbl性別"
        Me.lbl性別.Size = New System.Drawing.Size(150, 20)
        Me.lbl性別.TabIndex = 5
        Me.lbl性別.Text = ""
        '
        'lbl年齢
        '
        Me.lbl年齢.Location = New System.Drawing.Point(8, 34)
        Me.lbl年齢.Name = "lbl年齢"
        Me.lbl年齢.Size = New System.Drawing.Size(150, 20)
        Me.lbl年齢.TabIndex = 6
        Me.lbl年齢.Text = ""
        '
        'btn日誌参照
        '
        Me.btn日誌参照.Location = New System.Drawing.Point(166, 34)
        Me.btn日誌参照.Name = "btn日誌参照"
        Me.btn日誌参照._My文字列 = "職員日誌参照"
        Me.btn日誌参照.Size = New System.Drawing.Size(150, 20)
        Me.btn日誌参照.TabIndex = 7
        '
        'btn日誌作成
        '
        Me.btn日誌作成.Location = New System.Drawing.Point(324, 34)
        Me.btn日誌作成.Name = "btn日誌作成"
        Me.btn日誌作成._My文字列 = "日誌作成"
        Me.btn日誌作成.Size = New System.Drawing.Size(150, 20)
        Me.btn日誌作成.TabIndex = 8
        '
        'btnひな型作成
        '
        Me.btnひな型作成.Location = New System.Drawing.Point(482, 34)
        Me.btnひな型作成.Name = "btnひな型作成"
        Me.btnひな型作成._My文字列 = "ひな型作成"
        Me.btnひな型作成.Size = New System.Drawing.Size(150, 20)
        Me.btnひな型作成.TabIndex = 9
        '
        'btn新規
        '
        Me.btn新規.Location = New System.Drawing.Point(640, 34)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Size = New System.Drawing.Size(150, 20)
        Me.btn新規.TabIndex = 10
        Me.btn新規.Text = "新規"
        Me.btn新規.Tag = "新規"
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(798, 34)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(150, 20)
        Me.btn保存.TabIndex = 11
        Me.btn保存.Text = "保存"
        Me.btn保存.Tag = "保存"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(8, 60)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(150, 20)
        Me.btn削除.TabIndex = 12
        Me.btn削除.Text = "削除"
        Me.btn削除.Tag = "削除"
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(166, 60)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(150, 20)
        Me.btn印刷.TabIndex = 13
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.Tag = "印刷"
        '
        'gb作成ボックス
        '
        Me.gb作成ボックス.Controls.Add(Me.Pnl対象日)
        Me.gb作成ボックス.Controls.Add(Me.Pnl作成日)
        Me.gb作成ボックス.Controls.Add(Me.pnl作成状況)
        Me.gb作成ボックス.Controls.Add(Me.Pnlひな型名称)
        Me.gb作成ボックス.Controls.Add(Me.Pnl行編集)
        Me.gb作成ボックス.Location = New System.Drawing.Point(8, 86)
        Me.gb作成ボックス.Name = "gb作成ボックス"
        Me.gb作成ボックス.Size = New System.Drawing.Size(940, 80)
        Me.gb作成ボックス.TabIndex = 14
        Me.gb作成ボックス.Text = "日誌作成"
        '
        'Pnl対象日
        '
        Me.Pnl対象日.Controls.Add(Me.Date対象年月日)
        Me.Pnl対象日.Location = New System.Drawing.Point(8, 16)
        Me.Pnl対象日.Name = "Pnl対象日"
        Me.Pnl対象日.Size = New System.Drawing.Size(150, 20)
        Me.Pnl対象日.TabIndex = 15
        '
        'Date対象年月日
        '
        Me.Date対象年月日.Location = New System.Drawing.Point(8, 16)
        Me.Date対象年月日.Name = "Date対象年月日"
        Me.Date対象年月日.Size = New System.Drawing.Size(150, 20)
        Me.Date対象年月日.TabIndex = 16
        Me.Date対象年月日.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'Pnl作成日
        '
        Me.Pnl作成日.Controls.Add(Me.Date作成日)
        Me.Pnl作成日.Location = New System.Drawing.Point(166, 16)
        Me.Pnl作成日.Name = "Pnl作成日"
        Me.Pnl作成日.Size = New System.Drawing.Size(150, 20)
        Me.Pnl作成日.TabIndex = 17
        '
        'Date作成日
        '
        Me.Date作成日.Location = New System.Drawing.Point(8, 16)
        Me.Date作成日.Name = "Date作成日"
        Me.Date作成日.Size = New System.Drawing.Size(150, 20)
        Me.Date作成日.TabIndex = 18
        Me.Date作成日.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Date作成日.Tag = "作成年月日,datetime"
        '
        'pnl作成状況
        '
        Me.pnl作成状況.Controls.Add(Me.cmb作成状況)
        Me.pnl作成状況.Location = New System.Drawing.Point(324, 16)
        Me.pnl作成状況.Name = "pnl作成状況"
        Me.pnl作成状況.Size = New System.Drawing.Size(150, 20)
        Me.pnl作成状況.TabIndex = 19
        '
        'cmb作成状況
        '
        Me.cmb作成状況.Location = New System.Drawing.Point(8, 16)
        Me.cmb作成状況.Name = "cmb作成状況"
        Me.cmb作成状況.Size = New System.Drawing.Size(150, 20)
        Me.cmb作成状況.TabIndex = 20
        Me.cmb作成状況.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmb作成状況.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Pnlひな型名称
        '
        Me.Pnlひな型名称.Controls.Add(Me.txtひな形名称)
        Me.Pnlひな型名称.Location = New System.Drawing.Point(482, 16)
        Me.Pnlひな型名称.Name = "Pnlひな型名称"
        Me.Pnlひな型名称.Size = New System.Drawing.Size(150, 20)
        Me.Pnlひな型名称.TabIndex = 21
        '
        'txtひな形名称
        '
        Me.txtひな形名称.Location = New System.Drawing.Point(8, 16)
        Me.txtひな形名称.Name = "txtひな形名称"
        Me.txtひな形名称.Size = New System.Drawing.Size(150, 20)
        Me.txtひな形名称.TabIndex = 22
        Me.txtひな形名称.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtひな形名称.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtひな形名称.Tag = "ひな型名,varchar,50"
        '
        'Pnl行編集
        '
        Me.Pnl行編集.Location = New System.Drawing.Point(8, 42)
        Me.Pnl行編集.Name = "Pnl行編集"
        Me.Pnl行編集.Size = New System.Drawing.Size(150, 20)
        Me.Pnl行編集.TabIndex = 23
        '
        'gb認証欄名
        '
        Me.gb認証欄名.Controls.Add(Me.MyHistoryCombo1)
        Me.gb認証欄名.Controls.Add(Me.MyHistoryCombo2)
        Me.gb認証欄名.Controls.Add(Me.MyHistoryCombo3)
        Me.gb認証欄名.Location = New System.Drawing.Point(8, 172)
        Me.gb認証欄名.Name = "gb認証欄名"
        Me.gb認証欄名.Size = New System.Drawing.Size(940, 50)
        Me.gb認証欄名.TabIndex = 24
        Me.gb認証欄名.Text = "認証欄名"
        '
        'MyHistoryCombo1
        '
        Me.MyHistoryCombo1.Location = New System.Drawing.Point(8, 16)
        Me.MyHistoryCombo1.Name = "MyHistoryCombo1"
        Me.MyHistoryCombo1.Size = New System.Drawing.Size(150, 20)
        Me.MyHistoryCombo1.TabIndex = 25
        Me.MyHistoryCombo1._Myヒストリ項目名 = "業務日誌_認証欄名"
        Me.MyHistoryCombo1.Tag = "認証欄名1,varchar,20"
        '
        'MyHistoryCombo2
        '
        Me.MyHistoryCombo2.Location = New System.Drawing.Point(166, 16)
        Me.MyHistoryCombo2.Name = "MyHistoryCombo2"
        Me.MyHistoryCombo2.Size = New System.Drawing.Size(150, 20)
        Me.MyHistoryCombo2.TabIndex = 26
        Me.MyHistoryCombo2._Myヒストリ項目名 = "業務日誌_認証欄名"
        Me.MyHistoryCombo2.Tag = "認証欄名2,varchar,20"
        '
        'MyHistoryCombo3
        '
        Me.MyHistoryCombo3.Location = New System.Drawing.Point(324, 16)
        Me.MyHistoryCombo3.Name = "MyHistoryCombo3"
        Me.MyHistoryCombo3.Size = New System.Drawing.Size(150, 20)
        Me.MyHistoryCombo3.TabIndex = 27
        Me.MyHistoryCombo3._Myヒストリ項目名 = "業務日誌_認証欄名"
        Me.MyHistoryCombo3.Tag = "認証欄名3,varchar,20"
        '
        'My日常業務_日誌_パネル1
        '
        Me.My日常業務_日誌_パネル1.Location = New System.Drawing.Point(8, 228)
        Me.My日常業務_日誌_パネル1.Name = "My日常業務_日誌_パネル1"
        Me.My日常業務_日誌_パネル1.Size = New System.Drawing.Size(940, 460)
        Me.My日常業務_日誌_パネル1.TabIndex = 28
        '
        'f日常業務_日誌
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(960, 700)
        Me.Controls.Add(Me.lblモード)
        Me.Controls.Add(Me.lbl姓_かな)
        Me.Controls.Add(Me.lbl名_かな)
        Me.Controls.Add(Me.lbl姓)
        Me.Controls.Add(Me.lbl名)
        Me.Controls.Add(Me.lbl性別)
        Me.Controls.Add(Me.lbl年齢)
        Me.Controls.Add(Me.btn日誌参照)
        Me.Controls.Add(Me.btn日誌作成)
        Me.Controls.Add(Me.btnひな型作成)
        Me.Controls.Add(Me.btn新規)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.gb作成ボックス)
        Me.Controls.Add(Me.gb認証欄名)
        Me.Controls.Add(Me.My日常業務_日誌_パネル1)
        Me.Name = "f日常業務_日誌"
        Me.Text = "業務日誌"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblモード As System.Windows.Forms.Label
    Friend WithEvents lbl姓_かな As System.Windows.Forms.Label
    Friend WithEvents lbl名_かな As System.Windows.Forms.Label
    Friend WithEvents lbl姓 As System.Windows.Forms.Label
    Friend WithEvents lbl名 As System.Windows.Forms.Label
    Friend WithEvents lbl性別 As System.Windows.Forms.Label
    Friend WithEvents lbl年齢 As System.Windows.Forms.Label
    Friend WithEvents btn日誌参照 As FirstCareV5.MyButton
    Friend WithEvents btn日誌作成 As FirstCareV5.MyButton
    Friend WithEvents btnひな型作成 As FirstCareV5.MyButton
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents gb作成ボックス As System.Windows.Forms.GroupBox
    Friend WithEvents Pnl対象日 As System.Windows.Forms.Panel
    Friend WithEvents Date対象年月日 As FirstCareV5.MyDate
    Friend WithEvents Pnl作成日 As System.Windows.Forms.Panel
    Friend WithEvents Date作成日 As FirstCareV5.MyDate
    Friend WithEvents pnl作成状況 As System.Windows.Forms.Panel
    Friend WithEvents cmb作成状況 As System.Windows.Forms.ComboBox
    Friend WithEvents Pnlひな型名称 As System.Windows.Forms.Panel
    Friend WithEvents txtひな形名称 As System.Windows.Forms.TextBox
    Friend WithEvents Pnl行編集 As System.Windows.Forms.Panel
    Friend WithEvents gb認証欄名 As System.Windows.Forms.GroupBox
    Friend WithEvents MyHistoryCombo1 As FirstCareV5.MyHistoryCombo
    Friend WithEvents MyHistoryCombo2 As FirstCareV5.MyHistoryCombo
    Friend WithEvents MyHistoryCombo3 As FirstCareV5.MyHistoryCombo
    Friend WithEvents My日常業務_日誌_パネル1 As FirstCareV5.My日常業務_日誌_パネル
End Class
