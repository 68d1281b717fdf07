<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f登録_職員グループ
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
        Me.My登録情報_その他情報PageButton1 = New FirstCareV5.My登録情報_その他情報PageButton()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbl一覧 = New System.Windows.Forms.Label()
        Me.lbl登録グループ件数 = New System.Windows.Forms.Label()
        Me.lst職員グループ情報 = New FirstCareV5.MyGradSelectList()
        Me.grp詳細 = New System.Windows.Forms.GroupBox()
        Me.txt商品名 = New System.Windows.Forms.TextBox()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.txtコメント = New System.Windows.Forms.TextBox()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.txt職員コード = New System.Windows.Forms.TextBox()
        Me.txt職員名 = New System.Windows.Forms.TextBox()
        Me.MySelectYomi1 = New FirstCareV5.MySelectYomi()
        Me.lbl登録者数 = New System.Windows.Forms.Label()
        Me.btn職員_削除 = New System.Windows.Forms.Button()
        Me.btn職員_全削除 = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lst登録職員 = New FirstCareV5.MyGradSelectList()
        Me.SuspendLayout()
        '
        'My登録情報_その他情報PageButton1
        '
        Me.My登録情報_その他情報PageButton1.Location = New System.Drawing.Point(10, 38)
        Me.My登録情報_その他情報PageButton1.Size = New System.Drawing.Size(600, 42)
        Me.My登録情報_その他情報PageButton1.Name = "My登録情報_その他情報PageButton1"
        Me.Controls.Add(Me.My登録情報_その他情報PageButton1)
        '
        'btn新規
        '
        Me.btn新規.Location = New System.Drawing.Point(620, 46)
        Me.btn新規.Size = New System.Drawing.Size(120, 23)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Tag = "新規"
        Me.btn新規.Text = "新規"
        Me.btn新規.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn新規)
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(750, 46)
        Me.btn保存.Size = New System.Drawing.Size(120, 23)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn保存)
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(880, 46)
        Me.Button3.Size = New System.Drawing.Size(110, 23)
        Me.Button3.Name = "Button3"
        Me.Button3.Tag = "削除"
        Me.Button3.Text = "グループ削除"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.Button3)
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(10, 84)
        Me.Panel1.Size = New System.Drawing.Size(980, 196)
        Me.Panel1.Name = "Panel1"
        Me.Controls.Add(Me.Panel1)
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(0, 30)
        Me.Panel2.Size = New System.Drawing.Size(975, 161)
        Me.Panel2.Name = "Panel2"
        Me.Panel1.Controls.Add(Me.Panel2)
        '
        'lbl一覧
        '
        Me.lbl一覧.Location = New System.Drawing.Point(5, 5)
        Me.lbl一覧.Size = New System.Drawing.Size(120, 23)
        Me.lbl一覧.Name = "lbl一覧"
        Me.lbl一覧.Text = "職員グループ情報一覧"
        Me.lbl一覧.AutoSize = True
        Me.Panel1.Controls.Add(Me.lbl一覧)
        '
        'lbl登録グループ件数
        '
        Me.lbl登録グループ件数.Location = New System.Drawing.Point(300, 5)
        Me.lbl登録グループ件数.Size = New System.Drawing.Size(120, 23)
        Me.lbl登録グループ件数.Name = "lbl登録グループ件数"
        Me.lbl登録グループ件数.Text = "0件"
        Me.lbl登録グループ件数.AutoSize = True
        Me.Panel1.Controls.Add(Me.lbl登録グループ件数)
        '
        'lst職員グループ情報
        '
        Me.lst職員グループ情報.Location = New System.Drawing.Point(0, 0)
        Me.lst職員グループ情報.Size = New System.Drawing.Size(970, 156)
        Me.lst職員グループ情報.Name = "lst職員グループ情報"
        Me.Panel2.Controls.Add(Me.lst職員グループ情報)
        '
        'grp詳細
        '
        Me.grp詳細.Location = New System.Drawing.Point(10, 290)
        Me.grp詳細.Size = New System.Drawing.Size(980, 380)
        Me.grp詳細.Name = "grp詳細"
        Me.grp詳細.Text = "グループ"
        Me.Controls.Add(Me.grp詳細)
        Me.lbl_1.AutoSize = True
        Me.lbl_1.Location = New System.Drawing.Point(10, 26)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Text = "グループ名"
        Me.grp詳細.Controls.Add(Me.lbl_1)
        '
        'txt商品名
        '
        Me.txt商品名.Location = New System.Drawing.Point(120, 22)
        Me.txt商品名.Size = New System.Drawing.Size(300, 23)
        Me.txt商品名.Name = "txt商品名"
        Me.txt商品名.Tag = "グループ名,varchar,50"
        Me.grp詳細.Controls.Add(Me.txt商品名)
        Me.lbl_2.AutoSize = True
        Me.lbl_2.Location = New System.Drawing.Point(440, 26)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Text = "コメント"
        Me.grp詳細.Controls.Add(Me.lbl_2)
        '
        'txtコメント
        '
        Me.txtコメント.Location = New System.Drawing.Point(500, 22)
        Me.txtコメント.Size = New System.Drawing.Size(440, 23)
        Me.txtコメント.Name = "txtコメント"
        Me.txtコメント.Tag = "コメント,varchar,100"
        Me.grp詳細.Controls.Add(Me.txtコメント)
        '
        'txt職員コード
        '
        Me.txt職員コード.Location = New System.Drawing.Point(570, 53)
        Me.txt職員コード.Size = New System.Drawing.Size(120, 23)
        Me.txt職員コード.Name = "txt職員コード"
        Me.txt職員コード.Tag = "職員コード,varchar,20"
        Me.txt職員コード.Visible = False
        Me.grp詳細.Controls.Add(Me.txt職員コード)
        '
        'txt職員名
        '
        Me.txt職員名.Location = New System.Drawing.Point(700, 53)
        Me.txt職員名.Size = New System.Drawing.Size(120, 23)
        Me.txt職員名.Name = "txt職員名"
        Me.txt職員名.Tag = "職員名,varchar,50"
        Me.txt職員名.Visible = False
        Me.grp詳細.Controls.Add(Me.txt職員名)
        '
        'MySelectYomi1
        '
        Me.MySelectYomi1.Location = New System.Drawing.Point(10, 55)
        Me.MySelectYomi1.Size = New System.Drawing.Size(500, 26)
        Me.MySelectYomi1.Name = "MySelectYomi1"
        Me.grp詳細.Controls.Add(Me.MySelectYomi1)
        '
        'lbl登録者数
        '
        Me.lbl登録者数.Location = New System.Drawing.Point(520, 60)
        Me.lbl登録者数.Size = New System.Drawing.Size(120, 23)
        Me.lbl登録者数.Name = "lbl登録者数"
        Me.lbl登録者数.Text = "0名"
        Me.lbl登録者数.AutoSize = True
        Me.grp詳細.Controls.Add(Me.lbl登録者数)
        '
        'btn職員_削除
        '
        Me.btn職員_削除.Location = New System.Drawing.Point(620, 55)
        Me.btn職員_削除.Size = New System.Drawing.Size(100, 23)
        Me.btn職員_削除.Name = "btn職員_削除"
        Me.btn職員_削除.Text = "削除"
        Me.btn職員_削除.UseVisualStyleBackColor = True
        Me.grp詳細.Controls.Add(Me.btn職員_削除)
        '
        'btn職員_全削除
        '
        Me.btn職員_全削除.Location = New System.Drawing.Point(730, 55)
        Me.btn職員_全削除.Size = New System.Drawing.Size(100, 23)
        Me.btn職員_全削除.Name = "btn職員_全削除"
        Me.btn職員_全削除.Text = "全削除"
        Me.btn職員_全削除.UseVisualStyleBackColor = True
        Me.grp詳細.Controls.Add(Me.btn職員_全削除)
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(10, 88)
        Me.Label26.Size = New System.Drawing.Size(120, 23)
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "職員名　　　　　職種／担当サービス"
        Me.Label26.AutoSize = True
        Me.grp詳細.Controls.Add(Me.Label26)
        '
        'lst登録職員
        '
        Me.lst登録職員.Location = New System.Drawing.Point(10, 105)
        Me.lst登録職員.Size = New System.Drawing.Size(960, 265)
        Me.lst登録職員.Name = "lst登録職員"
        Me.grp詳細.Controls.Add(Me.lst登録職員)
        '
        'f登録_職員グループ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 680)
        Me.Name = "f登録_職員グループ"
        Me.Text = "職員グループ"
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My登録情報_その他情報PageButton1 As FirstCareV5.My登録情報_その他情報PageButton
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbl一覧 As System.Windows.Forms.Label
    Friend WithEvents lbl登録グループ件数 As System.Windows.Forms.Label
    Friend WithEvents lst職員グループ情報 As FirstCareV5.MyGradSelectList
    Friend WithEvents grp詳細 As System.Windows.Forms.GroupBox
    Friend WithEvents txt商品名 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents txtコメント As System.Windows.Forms.TextBox
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents txt職員コード As System.Windows.Forms.TextBox
    Friend WithEvents txt職員名 As System.Windows.Forms.TextBox
    Friend WithEvents MySelectYomi1 As FirstCareV5.MySelectYomi
    Friend WithEvents lbl登録者数 As System.Windows.Forms.Label
    Friend WithEvents btn職員_削除 As System.Windows.Forms.Button
    Friend WithEvents btn職員_全削除 As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lst登録職員 As FirstCareV5.MyGradSelectList
End Class
