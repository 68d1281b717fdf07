<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f登録_保険者画面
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
        Me.lbl保険者番号 = New System.Windows.Forms.Label()
        Me.lbl名称 = New System.Windows.Forms.Label()
        Me.pnl画面切替 = New System.Windows.Forms.Panel()
        Me.btn保険者画面へ = New FirstCareV5.MyButton()
        Me.btn単価設定画面へ = New FirstCareV5.MyButton()
        Me.btn市町村独自加算設定へ = New FirstCareV5.MyButton()
        Me.btn新規作成 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.btn県別に登録 = New System.Windows.Forms.Button()
        Me.grp保険者 = New System.Windows.Forms.GroupBox()
        Me.txt保険者番号 = New FirstCareV5.MyNumeric()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.txtふりがな = New System.Windows.Forms.TextBox()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.chk無効 = New System.Windows.Forms.CheckBox()
        Me.txt保険者名 = New System.Windows.Forms.TextBox()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.txt備考 = New System.Windows.Forms.TextBox()
        Me.lbl_4 = New System.Windows.Forms.Label()
        Me.grp担当 = New System.Windows.Forms.GroupBox()
        Me.txt部署名1 = New System.Windows.Forms.TextBox()
        Me.txt担当者名1 = New System.Windows.Forms.TextBox()
        Me.txtTEL1 = New System.Windows.Forms.TextBox()
        Me.txtFAX1 = New System.Windows.Forms.TextBox()
        Me.txtコメント1 = New System.Windows.Forms.TextBox()
        Me.txt部署名2 = New System.Windows.Forms.TextBox()
        Me.txt担当者名2 = New System.Windows.Forms.TextBox()
        Me.txtTEL2 = New System.Windows.Forms.TextBox()
        Me.txtFAX2 = New System.Windows.Forms.TextBox()
        Me.txtコメント2 = New System.Windows.Forms.TextBox()
        Me.txt部署名3 = New System.Windows.Forms.TextBox()
        Me.txt担当者名3 = New System.Windows.Forms.TextBox()
        Me.txtTEL3 = New System.Windows.Forms.TextBox()
        Me.txtFAX3 = New System.Windows.Forms.TextBox()
        Me.txtコメント3 = New System.Windows.Forms.TextBox()
        Me.txt部署名4 = New System.Windows.Forms.TextBox()
        Me.txt担当者名4 = New System.Windows.Forms.TextBox()
        Me.txtTEL4 = New System.Windows.Forms.TextBox()
        Me.txtFAX4 = New System.Windows.Forms.TextBox()
        Me.txtコメント4 = New System.Windows.Forms.TextBox()
        Me.txt部署名5 = New System.Windows.Forms.TextBox()
        Me.txt担当者名5 = New System.Windows.Forms.TextBox()
        Me.txtTEL5 = New System.Windows.Forms.TextBox()
        Me.txtFAX5 = New System.Windows.Forms.TextBox()
        Me.txtコメント5 = New System.Windows.Forms.TextBox()
        Me.txt部署名6 = New System.Windows.Forms.TextBox()
        Me.txt担当者名6 = New System.Windows.Forms.TextBox()
        Me.txtTEL6 = New System.Windows.Forms.TextBox()
        Me.txtFAX6 = New System.Windows.Forms.TextBox()
        Me.txtコメント6 = New System.Windows.Forms.TextBox()
        Me.lbl利用者一覧 = New System.Windows.Forms.Label()
        Me.lst利用者一覧 = New FirstCareV5.MyGradSelectList()
        Me.SuspendLayout()
        '
        'lbl保険者番号
        '
        Me.lbl保険者番号.Location = New System.Drawing.Point(10, 8)
        Me.lbl保険者番号.Size = New System.Drawing.Size(80, 23)
        Me.lbl保険者番号.Name = "lbl保険者番号"
        Me.lbl保険者番号.Text = ""
        Me.Controls.Add(Me.lbl保険者番号)
        '
        'lbl名称
        '
        Me.lbl名称.Location = New System.Drawing.Point(100, 8)
        Me.lbl名称.Size = New System.Drawing.Size(300, 23)
        Me.lbl名称.Name = "lbl名称"
        Me.lbl名称.Text = ""
        Me.Controls.Add(Me.lbl名称)
        '
        'pnl画面切替
        '
        Me.pnl画面切替.Location = New System.Drawing.Point(420, 2)
        Me.pnl画面切替.Size = New System.Drawing.Size(570, 32)
        Me.pnl画面切替.Name = "pnl画面切替"
        Me.Controls.Add(Me.pnl画面切替)
        '
        'btn保険者画面へ
        '
        Me.btn保険者画面へ.Location = New System.Drawing.Point(0, 2)
        Me.btn保険者画面へ.Size = New System.Drawing.Size(150, 26)
        Me.btn保険者画面へ.Name = "btn保険者画面へ"
        Me.btn保険者画面へ._My文字列 = "保険者"
        Me.pnl画面切替.Controls.Add(Me.btn保険者画面へ)
        '
        'btn単価設定画面へ
        '
        Me.btn単価設定画面へ.Location = New System.Drawing.Point(160, 2)
        Me.btn単価設定画面へ.Size = New System.Drawing.Size(150, 26)
        Me.btn単価設定画面へ.Name = "btn単価設定画面へ"
        Me.btn単価設定画面へ._My文字列 = "単価設定"
        Me.pnl画面切替.Controls.Add(Me.btn単価設定画面へ)
        '
        'btn市町村独自加算設定へ
        '
        Me.btn市町村独自加算設定へ.Location = New System.Drawing.Point(320, 2)
        Me.btn市町村独自加算設定へ.Size = New System.Drawing.Size(180, 26)
        Me.btn市町村独自加算設定へ.Name = "btn市町村独自加算設定へ"
        Me.btn市町村独自加算設定へ._My文字列 = "市町村独自加算設定"
        Me.pnl画面切替.Controls.Add(Me.btn市町村独自加算設定へ)
        '
        'btn新規作成
        '
        Me.btn新規作成.Location = New System.Drawing.Point(10, 40)
        Me.btn新規作成.Size = New System.Drawing.Size(120, 23)
        Me.btn新規作成.Name = "btn新規作成"
        Me.btn新規作成.Tag = "新規"
        Me.btn新規作成.Text = "新規作成"
        Me.btn新規作成.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn新規作成)
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(140, 40)
        Me.Button2.Size = New System.Drawing.Size(120, 23)
        Me.Button2.Name = "Button2"
        Me.Button2.Tag = "保存"
        Me.Button2.Text = "保存"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.Button2)
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(270, 40)
        Me.Button3.Size = New System.Drawing.Size(120, 23)
        Me.Button3.Name = "Button3"
        Me.Button3.Tag = "削除"
        Me.Button3.Text = "削除"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.Button3)
        '
        'btn県別に登録
        '
        Me.btn県別に登録.Location = New System.Drawing.Point(400, 40)
        Me.btn県別に登録.Size = New System.Drawing.Size(140, 23)
        Me.btn県別に登録.Name = "btn県別に登録"
        Me.btn県別に登録.Text = "県別に登録"
        Me.btn県別に登録.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn県別に登録)
        '
        'grp保険者
        '
        Me.grp保険者.Location = New System.Drawing.Point(10, 70)
        Me.grp保険者.Size = New System.Drawing.Size(980, 110)
        Me.grp保険者.Name = "grp保険者"
        Me.grp保険者.Text = "保険者"
        Me.Controls.Add(Me.grp保険者)
        Me.lbl_1.AutoSize = True
        Me.lbl_1.Location = New System.Drawing.Point(10, 26)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Text = "保険者番号"
        Me.grp保険者.Controls.Add(Me.lbl_1)
        '
        'txt保険者番号
        '
        Me.txt保険者番号.Location = New System.Drawing.Point(120, 22)
        Me.txt保険者番号.Size = New System.Drawing.Size(80, 23)
        Me.txt保険者番号.Name = "txt保険者番号"
        Me.txt保険者番号.Tag = "保険者番号,varchar,6"
        Me.grp保険者.Controls.Add(Me.txt保険者番号)
        Me.lbl_2.AutoSize = True
        Me.lbl_2.Location = New System.Drawing.Point(210, 26)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Text = "ふりがな"
        Me.grp保険者.Controls.Add(Me.lbl_2)
        '
        'txtふりがな
        '
        Me.txtふりがな.Location = New System.Drawing.Point(320, 22)
        Me.txtふりがな.Size = New System.Drawing.Size(300, 23)
        Me.txtふりがな.Name = "txtふりがな"
        Me.txtふりがな.Tag = "保険者名_フリガナ,varchar,50"
        Me.grp保険者.Controls.Add(Me.txtふりがな)
        '
        'chk無効
        '
        Me.chk無効.Location = New System.Drawing.Point(630, 22)
        Me.chk無効.Size = New System.Drawing.Size(80, 23)
        Me.chk無効.Name = "chk無効"
        Me.chk無効.Tag = "有効フラグ,varchar,1,反"
        Me.chk無効.Text = "無効"
        Me.chk無効.UseVisualStyleBackColor = True
        Me.grp保険者.Controls.Add(Me.chk無効)
        Me.lbl_3.AutoSize = True
        Me.lbl_3.Location = New System.Drawing.Point(10, 57)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Text = "保険者名"
        Me.grp保険者.Controls.Add(Me.lbl_3)
        '
        'txt保険者名
        '
        Me.txt保険者名.Location = New System.Drawing.Point(120, 53)
        Me.txt保険者名.Size = New System.Drawing.Size(400, 23)
        Me.txt保険者名.Name = "txt保険者名"
        Me.txt保険者名.Tag = "保険者名,varchar,50"
        Me.grp保険者.Controls.Add(Me.txt保険者名)
        Me.lbl_4.AutoSize = True
        Me.lbl_4.Location = New System.Drawing.Point(10, 88)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.Text = "備考"
        Me.grp保険者.Controls.Add(Me.lbl_4)
        '
        'txt備考
        '
        Me.txt備考.Location = New System.Drawing.Point(120, 84)
        Me.txt備考.Size = New System.Drawing.Size(400, 23)
        Me.txt備考.Name = "txt備考"
        Me.txt備考.Tag = "備考,varchar,400"
        Me.grp保険者.Controls.Add(Me.txt備考)
        '
        'grp担当
        '
        Me.grp担当.Location = New System.Drawing.Point(10, 185)
        Me.grp担当.Size = New System.Drawing.Size(980, 215)
        Me.grp担当.Name = "grp担当"
        Me.grp担当.Text = "担当部署"
        Me.Controls.Add(Me.grp担当)
        '
        'txt部署名1
        '
        Me.txt部署名1.Location = New System.Drawing.Point(10, 20)
        Me.txt部署名1.Size = New System.Drawing.Size(180, 23)
        Me.txt部署名1.Name = "txt部署名1"
        Me.txt部署名1.Tag = "部署名1,varchar,30"
        Me.grp担当.Controls.Add(Me.txt部署名1)
        '
        'txt担当者名1
        '
        Me.txt担当者名1.Location = New System.Drawing.Point(200, 20)
        Me.txt担当者名1.Size = New System.Drawing.Size(150, 23)
        Me.txt担当者名1.Name = "txt担当者名1"
        Me.txt担当者名1.Tag = "担当者名1,varchar,30"
        Me.grp担当.Controls.Add(Me.txt担当者名1)
        '
        'txtTEL1
        '
        Me.txtTEL1.Location = New System.Drawing.Point(360, 20)
        Me.txtTEL1.Size = New System.Drawing.Size(120, 23)
        Me.txtTEL1.Name = "txtTEL1"
        Me.txtTEL1.Tag = "TEL1,varchar,20"
        Me.grp担当.Controls.Add(Me.txtTEL1)
        '
        'txtFAX1
        '
        Me.txtFAX1.Location = New System.Drawing.Point(490, 20)
        Me.txtFAX1.Size = New System.Drawing.Size(120, 23)
        Me.txtFAX1.Name = "txtFAX1"
        Me.txtFAX1.Tag = "FAX1,varchar,20"
        Me.grp担当.Controls.Add(Me.txtFAX1)
        '
        'txtコメント1
        '
        Me.txtコメント1.Location = New System.Drawing.Point(620, 20)
        Me.txtコメント1.Size = New System.Drawing.Size(300, 23)
        Me.txtコメント1.Name = "txtコメント1"
        Me.txtコメント1.Tag = "コメント1,varchar,100"
        Me.grp担当.Controls.Add(Me.txtコメント1)
        '
        'txt部署名2
        '
        Me.txt部署名2.Location = New System.Drawing.Point(10, 51)
        Me.txt部署名2.Size = New System.Drawing.Size(180, 23)
        Me.txt部署名2.Name = "txt部署名2"
        Me.txt部署名2.Tag = "部署名2,varchar,30"
        Me.grp担当.Controls.Add(Me.txt部署名2)
        '
        'txt担当者名2
        '
        Me.txt担当者名2.Location = New System.Drawing.Point(200, 51)
        Me.txt担当者名2.Size = New System.Drawing.Size(150, 23)
        Me.txt担当者名2.Name = "txt担当者名2"
        Me.txt担当者名2.Tag = "担当者名2,varchar,30"
        Me.grp担当.Controls.Add(Me.txt担当者名2)
        '
        'txtTEL2
        '
        Me.txtTEL2.Location = New System.Drawing.Point(360, 51)
        Me.txtTEL2.Size = New System.Drawing.Size(120, 23)
        Me.txtTEL2.Name = "txtTEL2"
        Me.txtTEL2.Tag = "TEL2,varchar,20"
        Me.grp担当.Controls.Add(Me.txtTEL2)
        '
        'txtFAX2
        '
        Me.txtFAX2.Location = New System.Drawing.Point(490, 51)
        Me.txtFAX2.Size = New System.Drawing.Size(120, 23)
        Me.txtFAX2.Name = "txtFAX2"
        Me.txtFAX2.Tag = "FAX2,varchar,20"
        Me.grp担当.Controls.Add(Me.txtFAX2)
        '
        'txtコメント2
        '
        Me.txtコメント2.Location = New System.Drawing.Point(620, 51)
        Me.txtコメント2.Size = New System.Drawing.Size(300, 23)
        Me.txtコメント2.Name = "txtコメント2"
        Me.txtコメント2.Tag = "コメント2,varchar,100"
        Me.grp担当.Controls.Add(Me.txtコメント2)
        '
        'txt部署名3
        '
        Me.txt部署名3.Location = New System.Drawing.Point(10, 82)
        Me.txt部署名3.Size = New System.Drawing.Size(180, 23)
        Me.txt部署名3.Name = "txt部署名3"
        Me.txt部署名3.Tag = "部署名3,varchar,30"
        Me.grp担当.Controls.Add(Me.txt部署名3)
        '
        'txt担当者名3
        '
        Me.txt担当者名3.Location = New System.Drawing.Point(200, 82)
        Me.txt担当者名3.Size = New System.Drawing.Size(150, 23)
        Me.txt担当者名3.Name = "txt担当者名3"
        Me.txt担当者名3.Tag = "担当者名3,varchar,30"
        Me.grp担当.Controls.Add(Me.txt担当者名3)
        '
        'txtTEL3
        '
        Me.txtTEL3.Location = New System.Drawing.Point(360, 82)
        Me.txtTEL3.Size = New System.Drawing.Size(120, 23)
        Me.txtTEL3.Name = "txtTEL3"
        Me.txtTEL3.Tag = "TEL3,varchar,20"
        Me.grp担当.Controls.Add(Me.txtTEL3)
        '
        'txtFAX3
        '
        Me.txtFAX3.Location = New System.Drawing.Point(490, 82)
        Me.txtFAX3.Size = New System.Drawing.Size(120, 23)
        Me.txtFAX3.Name = "txtFAX3"
        Me.txtFAX3.Tag = "FAX3,varchar,20"
        Me.grp担当.Controls.Add(Me.txtFAX3)
        '
        'txtコメント3
        '
        Me.txtコメント3.Location = New System.Drawing.Point(620, 82)
        Me.txtコメント3.Size = New System.Drawing.Size(300, 23)
        Me.txtコメント3.Name = "txtコメント3"
        Me.txtコメント3.Tag = "コメント3,varchar,100"
        Me.grp担当.Controls.Add(Me.txtコメント3)
        '
        'txt部署名4
        '
        Me.txt部署名4.Location = New System.Drawing.Point(10, 113)
        Me.txt部署名4.Size = New System.Drawing.Size(180, 23)
        Me.txt部署名4.Name = "txt部署名4"
        Me.txt部署名4.Tag = "部署名4,varchar,30"
        Me.grp担当.Controls.Add(Me.txt部署名4)
        '
        'txt担当者名4
        '
        Me.txt担当者名4.Location = New System.Drawing.Point(200, 113)
        Me.txt担当者名4.Size = New System.Drawing.Size(150, 23)
        Me.txt担当者名4.Name = "txt担当者名4"
        Me.txt担当者名4.Tag = "担当者名4,varchar,30"
        Me.grp担当.Controls.Add(Me.txt担当者名4)
        '
        'txtTEL4
        '
        Me.txtTEL4.Location = New System.Drawing.Point(360, 113)
        Me.txtTEL4.Size = New System.Drawing.Size(120, 23)
        Me.txtTEL4.Name = "txtTEL4"
        Me.txtTEL4.Tag = "TEL4,varchar,20"
        Me.grp担当.Controls.Add(Me.txtTEL4)
        '
        'txtFAX4
        '
        Me.txtFAX4.Location = New System.Drawing.Point(490, 113)
        Me.txtFAX4.Size = New System.Drawing.Size(120, 23)
        Me.txtFAX4.Name = "txtFAX4"
        Me.txtFAX4.Tag = "FAX4,varchar,20"
        Me.grp担当.Controls.Add(Me.txtFAX4)
        '
        'txtコメント4
        '
        Me.txtコメント4.Location = New System.Drawing.Point(620, 113)
        Me.txtコメント4.Size = New System.Drawing.Size(300, 23)
        Me.txtコメント4.Name = "txtコメント4"
        Me.txtコメント4.Tag = "コメント4,varchar,100"
        Me.grp担当.Controls.Add(Me.txtコメント4)
        '
        'txt部署名5
        '
        Me.txt部署名5.Location = New System.Drawing.Point(10, 144)
        Me.txt部署名5.Size = New System.Drawing.Size(180, 23)
        Me.txt部署名5.Name = "txt部署名5"
        Me.txt部署名5.Tag = "部署名5,varchar,30"
        Me.grp担当.Controls.Add(Me.txt部署名5)
        '
        'txt担当者名5
        '
        Me.txt担当者名5.Location = New System.Drawing.Point(200, 144)
        Me.txt担当者名5.Size = New System.Drawing.Size(150, 23)
        Me.txt担当者名5.Name = "txt担当者名5"
        Me.txt担当者名5.Tag = "担当者名5,varchar,30"
        Me.grp担当.Controls.Add(Me.txt担当者名5)
        '
        'txtTEL5
        '
        Me.txtTEL5.Location = New System.Drawing.Point(360, 144)
        Me.txtTEL5.Size = New System.Drawing.Size(120, 23)
        Me.txtTEL5.Name = "txtTEL5"
        Me.txtTEL5.Tag = "TEL5,varchar,20"
        Me.grp担当.Controls.Add(Me.txtTEL5)
        '
        'txtFAX5
        '
        Me.txtFAX5.Location = New System.Drawing.Point(490, 144)
        Me.txtFAX5.Size = New System.Drawing.Size(120, 23)
        Me.txtFAX5.Name = "txtFAX5"
        Me.txtFAX5.Tag = "FAX5,varchar,20"
        Me.grp担当.Controls.Add(Me.txtFAX5)
        '
        'txtコメント5
        '
        Me.txtコメント5.Location = New System.Drawing.Point(620, 144)
        Me.txtコメント5.Size = New System.Drawing.Size(300, 23)
        Me.txtコメント5.Name = "txtコメント5"
        Me.txtコメント5.Tag = "コメント5,varchar,100"
        Me.grp担当.Controls.Add(Me.txtコメント5)
        '
        'txt部署名6
        '
        Me.txt部署名6.Location = New System.Drawing.Point(10, 175)
        Me.txt部署名6.Size = New System.Drawing.Size(180, 23)
        Me.txt部署名6.Name = "txt部署名6"
        Me.txt部署名6.Tag = "部署名6,varchar,30"
        Me.grp担当.Controls.Add(Me.txt部署名6)
        '
        'txt担当者名6
        '
        Me.txt担当者名6.Location = New System.Drawing.Point(200, 175)
        Me.txt担当者名6.Size = New System.Drawing.Size(150, 23)
        Me.txt担当者名6.Name = "txt担当者名6"
        Me.txt担当者名6.Tag = "担当者名6,varchar,30"
        Me.grp担当.Controls.Add(Me.txt担当者名6)
        '
        'txtTEL6
        '
        Me.txtTEL6.Location = New System.Drawing.Point(360, 175)
        Me.txtTEL6.Size = New System.Drawing.Size(120, 23)
        Me.txtTEL6.Name = "txtTEL6"
        Me.txtTEL6.Tag = "TEL6,varchar,20"
        Me.grp担当.Controls.Add(Me.txtTEL6)
        '
        'txtFAX6
        '
        Me.txtFAX6.Location = New System.Drawing.Point(490, 175)
        Me.txtFAX6.Size = New System.Drawing.Size(120, 23)
        Me.txtFAX6.Name = "txtFAX6"
        Me.txtFAX6.Tag = "FAX6,varchar,20"
        Me.grp担当.Controls.Add(Me.txtFAX6)
        '
        'txtコメント6
        '
        Me.txtコメント6.Location = New System.Drawing.Point(620, 175)
        Me.txtコメント6.Size = New System.Drawing.Size(300, 23)
        Me.txtコメント6.Name = "txtコメント6"
        Me.txtコメント6.Tag = "コメント6,varchar,100"
        Me.grp担当.Controls.Add(Me.txtコメント6)
        '
        'lbl利用者一覧
        '
        Me.lbl利用者一覧.Location = New System.Drawing.Point(10, 408)
        Me.lbl利用者一覧.Size = New System.Drawing.Size(120, 23)
        Me.lbl利用者一覧.Name = "lbl利用者一覧"
        Me.lbl利用者一覧.Text = "この保険者の利用者"
        Me.lbl利用者一覧.AutoSize = True
        Me.Controls.Add(Me.lbl利用者一覧)
        '
        'lst利用者一覧
        '
        Me.lst利用者一覧.Location = New System.Drawing.Point(10, 425)
        Me.lst利用者一覧.Size = New System.Drawing.Size(980, 245)
        Me.lst利用者一覧.Name = "lst利用者一覧"
        Me.Controls.Add(Me.lst利用者一覧)
        '
        'f登録_保険者画面
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 680)
        Me.Name = "f登録_保険者画面"
        Me.Text = "保険者"
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl保険者番号 As System.Windows.Forms.Label
    Friend WithEvents lbl名称 As System.Windows.Forms.Label
    Friend WithEvents pnl画面切替 As System.Windows.Forms.Panel
    Friend WithEvents btn保険者画面へ As FirstCareV5.MyButton
    Friend WithEvents btn単価設定画面へ As FirstCareV5.MyButton
    Friend WithEvents btn市町村独自加算設定へ As FirstCareV5.MyButton
    Friend WithEvents btn新規作成 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents btn県別に登録 As System.Windows.Forms.Button
    Friend WithEvents grp保険者 As System.Windows.Forms.GroupBox
    Friend WithEvents txt保険者番号 As FirstCareV5.MyNumeric
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents txtふりがな As System.Windows.Forms.TextBox
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents chk無効 As System.Windows.Forms.CheckBox
    Friend WithEvents txt保険者名 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents txt備考 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_4 As System.Windows.Forms.Label
    Friend WithEvents grp担当 As System.Windows.Forms.GroupBox
    Friend WithEvents txt部署名1 As System.Windows.Forms.TextBox
    Friend WithEvents txt担当者名1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTEL1 As System.Windows.Forms.TextBox
    Friend WithEvents txtFAX1 As System.Windows.Forms.TextBox
    Friend WithEvents txtコメント1 As System.Windows.Forms.TextBox
    Friend WithEvents txt部署名2 As System.Windows.Forms.TextBox
    Friend WithEvents txt担当者名2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTEL2 As System.Windows.Forms.TextBox
    Friend WithEvents txtFAX2 As System.Windows.Forms.TextBox
    Friend WithEvents txtコメント2 As System.Windows.Forms.TextBox
    Friend WithEvents txt部署名3 As System.Windows.Forms.TextBox
    Friend WithEvents txt担当者名3 As System.Windows.Forms.TextBox
    Friend WithEvents txtTEL3 As System.Windows.Forms.TextBox
    Friend WithEvents txtFAX3 As System.Windows.Forms.TextBox
    Friend WithEvents txtコメント3 As System.Windows.Forms.TextBox
    Friend WithEvents txt部署名4 As System.Windows.Forms.TextBox
    Friend WithEvents txt担当者名4 As System.Windows.Forms.TextBox
    Friend WithEvents txtTEL4 As System.Windows.Forms.TextBox
    Friend WithEvents txtFAX4 As System.Windows.Forms.TextBox
    Friend WithEvents txtコメント4 As System.Windows.Forms.TextBox
    Friend WithEvents txt部署名5 As System.Windows.Forms.TextBox
    Friend WithEvents txt担当者名5 As System.Windows.Forms.TextBox
    Friend WithEvents txtTEL5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFAX5 As System.Windows.Forms.TextBox
    Friend WithEvents txtコメント5 As System.Windows.Forms.TextBox
    Friend WithEvents txt部署名6 As System.Windows.Forms.TextBox
    Friend WithEvents txt担当者名6 As System.Windows.Forms.TextBox
    Friend WithEvents txtTEL6 As System.Windows.Forms.TextBox
    Friend WithEvents txtFAX6 As System.Windows.Forms.TextBox
    Friend WithEvents txtコメント6 As System.Windows.Forms.TextBox
    Friend WithEvents lbl利用者一覧 As System.Windows.Forms.Label
    Friend WithEvents lst利用者一覧 As FirstCareV5.MyGradSelectList
End Class
