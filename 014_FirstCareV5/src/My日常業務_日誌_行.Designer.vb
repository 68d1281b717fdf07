<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class My日常業務_日誌_行
    Inherits My詳細行_基本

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

    'コンポーネント デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャはコンポーネント デザイナーで必要です。
    'コンポーネント デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.内容 = New TransTextbox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.項目 = New MyHistoryCombo()
        Me.gb内容 = New System.Windows.Forms.GroupBox()
        Me.gb要介護度別集計 = New System.Windows.Forms.GroupBox()
        Me.btn集計 = New System.Windows.Forms.Button()
        Me.txt要介護5_女性 = New System.Windows.Forms.TextBox()
        Me.txt要介護4_女性 = New System.Windows.Forms.TextBox()
        Me.txt要介護3_女性 = New System.Windows.Forms.TextBox()
        Me.txt要介護2_女性 = New System.Windows.Forms.TextBox()
        Me.txt要介護1_女性 = New System.Windows.Forms.TextBox()
        Me.txt要支援2_女性 = New System.Windows.Forms.TextBox()
        Me.txt要支援1_女性 = New System.Windows.Forms.TextBox()
        Me.My3Dパネル9 = New My3Dパネル()
        Me.My3Dパネル8 = New My3Dパネル()
        Me.txt要介護5_男性 = New System.Windows.Forms.TextBox()
        Me.txt要介護4_男性 = New System.Windows.Forms.TextBox()
        Me.txt要介護3_男性 = New System.Windows.Forms.TextBox()
        Me.txt要介護2_男性 = New System.Windows.Forms.TextBox()
        Me.txt要介護1_男性 = New System.Windows.Forms.TextBox()
        Me.txt要支援2_男性 = New System.Windows.Forms.TextBox()
        Me.My3Dパネル6 = New My3Dパネル()
        Me.My3Dパネル7 = New My3Dパネル()
        Me.My3Dパネル5 = New My3Dパネル()
        Me.My3Dパネル3 = New My3Dパネル()
        Me.My3Dパネル4 = New My3Dパネル()
        Me.My3Dパネル2 = New My3Dパネル()
        Me.My3Dパネル1 = New My3Dパネル()
        Me.txt要支援1_男性 = New System.Windows.Forms.TextBox()
        Me.gb内容.SuspendLayout()
        Me.gb要介護度別集計.SuspendLayout()
        Me.SuspendLayout()
        '
        '内容
        '
        Me.内容._BackColor = System.Drawing.SystemColors.Window
        Me.内容._hasMaxHeight = False
        Me.内容._MyText = ""
        Me.内容._ReadOnly = False
        Me.内容.Location = New System.Drawing.Point(2, 20)
        Me.内容.MaxLength = 4000
        Me.内容.Name = "内容"
        Me.内容.Size = New System.Drawing.Size(489, 72)
        Me.内容.TabIndex = 124
        Me.内容.Tag = "内容,varchar,4000"
        Me.内容.入力行数 = 2
        Me.内容.行数 = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 125
        Me.Label1.Text = "項目"
        '
        '項目
        '
        Me.項目._MyMax漢字文字数 = 15
        Me.項目._Myかな漢字モード = True
        Me.項目._Myかな漢字モード_半角カタカナ固定 = False
        Me.項目._Myツールチップ = Nothing
        Me.項目._Myデータ取得または設定 = "日誌（項目）"
        Me.項目._Myヒストリ項目名 = "日誌（項目）"
        Me.項目.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.項目.Location = New System.Drawing.Point(33, 3)
        Me.項目.Name = "項目"
        Me.項目.Size = New System.Drawing.Size(192, 20)
        Me.項目.TabIndex = 123
        Me.項目.Tag = "項目,varchar,30"
        '
        'gb内容
        '
        Me.gb内容.Controls.Add(Me.内容)
        Me.gb内容.Location = New System.Drawing.Point(2, 24)
        Me.gb内容.Name = "gb内容"
        Me.gb内容.Size = New System.Drawing.Size(494, 100)
        Me.gb内容.TabIndex = 127
        Me.gb内容.TabStop = False
        '
        'gb要介護度別集計
        '
        Me.gb要介護度別集計.Controls.Add(Me.btn集計)
        Me.gb要介護度別集計.Controls.Add(Me.txt要介護5_女性)
        Me.gb要介護度別集計.Controls.Add(Me.txt要介護4_女性)
        Me.gb要介護度別集計.Controls.Add(Me.txt要介護3_女性)
        Me.gb要介護度別集計.Controls.Add(Me.txt要介護2_女性)
        Me.gb要介護度別集計.Controls.Add(Me.txt要介護1_女性)
        Me.gb要介護度別集計.Controls.Add(Me.txt要支援2_女性)
        Me.gb要介護度別集計.Controls.Add(Me.txt要支援1_女性)
        Me.gb要介護度別集計.Controls.Add(Me.My3Dパネル9)
        Me.gb要介護度別集計.Controls.Add(Me.My3Dパネル8)
        Me.gb要介護度別集計.Controls.Add(Me.txt要介護5_男性)
        Me.gb要介護度別集計.Controls.Add(Me.txt要介護4_男性)
        Me.gb要介護度別集計.Controls.Add(Me.txt要介護3_男性)
        Me.gb要介護度別集計.Controls.Add(Me.txt要介護2_男性)
        Me.gb要介護度別集計.Controls.Add(Me.txt要介護1_男性)
        Me.gb要介護度別集計.Controls.Add(Me.txt要支援2_男性)
        Me.gb要介護度別集計.Controls.Add(Me.My3Dパネル6)
        Me.gb要介護度別集計.Controls.Add(Me.My3Dパネル7)
        Me.gb要介護度別集計.Controls.Add(Me.My3Dパネル5)
        Me.gb要介護度別集計.Controls.Add(Me.My3Dパネル3)
        Me.gb要介護度別集計.Controls.Add(Me.My3Dパネル4)
        Me.gb要介護度別集計.Controls.Add(Me.My3Dパネル2)
        Me.gb要介護度別集計.Controls.Add(Me.My3Dパネル1)
        Me.gb要介護度別集計.Controls.Add(Me.txt要支援1_男性)
        Me.gb要介護度別集計.Location = New System.Drawing.Point(2, 24)
        Me.gb要介護度別集計.Name = "gb要介護度別集計"
        Me.gb要介護度別集計.Size = New System.Drawing.Size(494, 174)
        Me.gb要介護度別集計.TabIndex = 128
        Me.gb要介護度別集計.TabStop = False
        '
        'btn集計
        '
        Me.btn集計.Location = New System.Drawing.Point(254, 14)
        Me.btn集計.Name = "btn集計"
        Me.btn集計.Size = New System.Drawing.Size(75, 23)
        Me.btn集計.TabIndex = 23
        Me.btn集計.Text = "集計"
        Me.btn集計.UseVisualStyleBackColor = True
        '
        'txt要介護5_女性
        '
        Me.txt要介護5_女性.Location = New System.Drawing.Point(172, 149)
        Me.txt要介護5_女性.Name = "txt要介護5_女性"
        Me.txt要介護5_女性.Size = New System.Drawing.Size(63, 19)
        Me.txt要介護5_女性.TabIndex = 22
        Me.txt要介護5_女性.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt要介護4_女性
        '
        Me.txt要介護4_女性.Location = New System.Drawing.Point(172, 130)
        Me.txt要介護4_女性.Name = "txt要介護4_女性"
        Me.txt要介護4_女性.Size = New System.Drawing.Size(63, 19)
        Me.txt要介護4_女性.TabIndex = 21
        Me.txt要介護4_女性.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt要介護3_女性
        '
        Me.txt要介護3_女性.Location = New System.Drawing.Point(172, 111)
        Me.txt要介護3_女性.Name = "txt要介護3_女性"
        Me.txt要介護3_女性.Size = New System.Drawing.Size(63, 19)
        Me.txt要介護3_女性.TabIndex = 20
        Me.txt要介護3_女性.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt要介護2_女性
        '
        Me.txt要介護2_女性.Location = New System.Drawing.Point(172, 92)
        Me.txt要介護2_女性.Name = "txt要介護2_女性"
        Me.txt要介護2_女性.Size = New System.Drawing.Size(63, 19)
        Me.txt要介護2_女性.TabIndex = 19
        Me.txt要介護2_女性.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt要介護1_女性
        '
        Me.txt要介護1_女性.Location = New System.Drawing.Point(172, 73)
        Me.txt要介護1_女性.Name = "txt要介護1_女性"
        Me.txt要介護1_女性.Size = New System.Drawing.Size(63, 19)
        Me.txt要介護1_女性.TabIndex = 18
        Me.txt要介護1_女性.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt要支援2_女性
        '
        Me.txt要支援2_女性.Location = New System.Drawing.Point(172, 54)
        Me.txt要支援2_女性.Name = "txt要支援2_女性"
        Me.txt要支援2_女性.Size = New System.Drawing.Size(63, 19)
        Me.txt要支援2_女性.TabIndex = 17
        Me.txt要支援2_女性.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt要支援1_女性
        '
        Me.txt要支援1_女性.Location = New System.Drawing.Point(172, 35)
        Me.txt要支援1_女性.Name = "txt要支援1_女性"
        Me.txt要支援1_女性.Size = New System.Drawing.Size(63, 19)
        Me.txt要支援1_女性.TabIndex = 16
        Me.txt要支援1_女性.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'My3Dパネル9
        '
        Me.My3Dパネル9._Myツールチップ = ""
        Me.My3Dパネル9._Myパネル形状 = FCLib.en.PanelType.凸
        Me.My3Dパネル9._My文字列 = "女性"
        Me.My3Dパネル9._My文字列フォント = Nothing
        Me.My3Dパネル9._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.My3Dパネル9._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.My3Dパネル9._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.My3Dパネル9._My通常_文字色 = System.Drawing.Color.Black
        Me.My3Dパネル9._My通常_表面色 = System.Drawing.Color.White
        Me.My3Dパネル9.Location = New System.Drawing.Point(171, 15)
        Me.My3Dパネル9.Name = "My3Dパネル9"
        Me.My3Dパネル9.Size = New System.Drawing.Size(65, 19)
        Me.My3Dパネル9.TabIndex = 15
        '
        'My3Dパネル8
        '
        Me.My3Dパネル8._Myツールチップ = ""
        Me.My3Dパネル8._Myパネル形状 = FCLib.en.PanelType.凸
        Me.My3Dパネル8._My文字列 = "男性"
        Me.My3Dパネル8._My文字列フォント = Nothing
        Me.My3Dパネル8._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.My3Dパネル8._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.My3Dパネル8._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.My3Dパネル8._My通常_文字色 = System.Drawing.Color.Black
        Me.My3Dパネル8._My通常_表面色 = System.Drawing.Color.White
        Me.My3Dパネル8.Location = New System.Drawing.Point(106, 15)
        Me.My3Dパネル8.Name = "My3Dパネル8"
        Me.My3Dパネル8.Size = New System.Drawing.Size(65, 19)
        Me.My3Dパネル8.TabIndex = 14
        '
        'txt要介護5_男性
        '
        Me.txt要介護5_男性.Location = New System.Drawing.Point(108, 149)
        Me.txt要介護5_男性.Name = "txt要介護5_男性"
        Me.txt要介護5_男性.Size = New System.Drawing.Size(63, 19)
        Me.txt要介護5_男性.TabIndex = 13
        Me.txt要介護5_男性.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt要介護4_男性
        '
        Me.txt要介護4_男性.Location = New System.Drawing.Point(108, 130)
        Me.txt要介護4_男性.Name = "txt要介護4_男性"
        Me.txt要介護4_男性.Size = New System.Drawing.Size(63, 19)
        Me.txt要介護4_男性.TabIndex = 12
        Me.txt要介護4_男性.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt要介護3_男性
        '
        Me.txt要介護3_男性.Location = New System.Drawing.Point(108, 111)
        Me.txt要介護3_男性.Name = "txt要介護3_男性"
        Me.txt要介護3_男性.Size = New System.Drawing.Size(63, 19)
        Me.txt要介護3_男性.TabIndex = 11
        Me.txt要介護3_男性.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt要介護2_男性
        '
        Me.txt要介護2_男性.Location = New System.Drawing.Point(108, 92)
        Me.txt要介護2_男性.Name = "txt要介護2_男性"
        Me.txt要介護2_男性.Size = New System.Drawing.Size(63, 19)
        Me.txt要介護2_男性.TabIndex = 10
        Me.txt要介護2_男性.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt要介護1_男性
        '
        Me.txt要介護1_男性.Location = New System.Drawing.Point(108, 73)
        Me.txt要介護1_男性.Name = "txt要介護1_男性"
        Me.txt要介護1_男性.Size = New System.Drawing.Size(63, 19)
        Me.txt要介護1_男性.TabIndex = 9
        Me.txt要介護1_男性.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt要支援2_男性
        '
        Me.txt要支援2_男性.Location = New System.Drawing.Point(108, 54)
        Me.txt要支援2_男性.Name = "txt要支援2_男性"
        Me.txt要支援2_男性.Size = New System.Drawing.Size(63, 19)
        Me.txt要支援2_男性.TabIndex = 8
        Me.txt要支援2_男性.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'My3Dパネル6
        '
        Me.My3Dパネル6._Myツールチップ = ""
        Me.My3Dパネル6._Myパネル形状 = FCLib.en.PanelType.凸
        Me.My3Dパネル6._My文字列 = "要支援2"
        Me.My3Dパネル6._My文字列フォント = Nothing
        Me.My3Dパネル6._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.My3Dパネル6._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.My3Dパネル6._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.My3Dパネル6._My通常_文字色 = System.Drawing.Color.Black
        Me.My3Dパネル6._My通常_表面色 = System.Drawing.Color.White
        Me.My3Dパネル6.Location = New System.Drawing.Point(6, 54)
        Me.My3Dパネル6.Name = "My3Dパネル6"
        Me.My3Dパネル6.Size = New System.Drawing.Size(101, 19)
        Me.My3Dパネル6.TabIndex = 7
        '
        'My3Dパネル7
        '
        Me.My3Dパネル7._Myツールチップ = ""
        Me.My3Dパネル7._Myパネル形状 = FCLib.en.PanelType.凸
        Me.My3Dパネル7._My文字列 = "要支援1"
        Me.My3Dパネル7._My文字列フォント = Nothing
        Me.My3Dパネル7._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.My3Dパネル7._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.My3Dパネル7._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.My3Dパネル7._My通常_文字色 = System.Drawing.Color.Black
        Me.My3Dパネル7._My通常_表面色 = System.Drawing.Color.White
        Me.My3Dパネル7.Location = New System.Drawing.Point(6, 35)
        Me.My3Dパネル7.Name = "My3Dパネル7"
        Me.My3Dパネル7.Size = New System.Drawing.Size(101, 19)
        Me.My3Dパネル7.TabIndex = 6
        '
        'My3Dパネル5
        '
        Me.My3Dパネル5._Myツールチップ = ""
        Me.My3Dパネル5._Myパネル形状 = FCLib.en.PanelType.凸
        Me.My3Dパネル5._My文字列 = "要介護5"
        Me.My3Dパネル5._My文字列フォント = Nothing
        Me.My3Dパネル5._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.My3Dパネル5._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.My3Dパネル5._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.My3Dパネル5._My通常_文字色 = System.Drawing.Color.Black
        Me.My3Dパネル5._My通常_表面色 = System.Drawing.Color.White
        Me.My3Dパネル5.Location = New System.Drawing.Point(6, 149)
        Me.My3Dパネル5.Name = "My3Dパネル5"
        Me.My3Dパネル5.Size = New System.Drawing.Size(101, 19)
        Me.My3Dパネル5.TabIndex = 5
        '
        'My3Dパネル3
        '
        Me.My3Dパネル3._Myツールチップ = ""
        Me.My3Dパネル3._Myパネル形状 = FCLib.en.PanelType.凸
        Me.My3Dパネル3._My文字列 = "要介護4"
        Me.My3Dパネル3._My文字列フォント = Nothing
        Me.My3Dパネル3._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.My3Dパネル3._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.My3Dパネル3._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.My3Dパネル3._My通常_文字色 = System.Drawing.Color.Black
        Me.My3Dパネル3._My通常_表面色 = System.Drawing.Color.White
        Me.My3Dパネル3.Location = New System.Drawing.Point(6, 130)
        Me.My3Dパネル3.Name = "My3Dパネル3"
        Me.My3Dパネル3.Size = New System.Drawing.Size(101, 19)
        Me.My3Dパネル3.TabIndex = 4
        '
        'My3Dパネル4
        '
        Me.My3Dパネル4._Myツールチップ = ""
        Me.My3Dパネル4._Myパネル形状 = FCLib.en.PanelType.凸
        Me.My3Dパネル4._My文字列 = "要介護3"
        Me.My3Dパネル4._My文字列フォント = Nothing
        Me.My3Dパネル4._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.My3Dパネル4._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.My3Dパネル4._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.My3Dパネル4._My通常_文字色 = System.Drawing.Color.Black
        Me.My3Dパネル4._My通常_表面色 = System.Drawing.Color.White
        Me.My3Dパネル4.Location = New System.Drawing.Point(6, 111)
        Me.My3Dパネル4.Name = "My3Dパネル4"
        Me.My3Dパネル4.Size = New System.Drawing.Size(101, 19)
        Me.My3Dパネル4.TabIndex = 3
        '
        'My3Dパネル2
        '
        Me.My3Dパネル2._Myツールチップ = ""
        Me.My3Dパネル2._Myパネル形状 = FCLib.en.PanelType.凸
        Me.My3Dパネル2._My文字列 = "要介護2"
        Me.My3Dパネル2._My文字列フォント = Nothing
        Me.My3Dパネル2._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.My3Dパネル2._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.My3Dパネル2._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.My3Dパネル2._My通常_文字色 = System.Drawing.Color.Black
        Me.My3Dパネル2._My通常_表面色 = System.Drawing.Color.White
        Me.My3Dパネル2.Location = New System.Drawing.Point(6, 92)
        Me.My3Dパネル2.Name = "My3Dパネル2"
        Me.My3Dパネル2.Size = New System.Drawing.Size(101, 19)
        Me.My3Dパネル2.TabIndex = 2
        '
        'My3Dパネル1
        '
        Me.My3Dパネル1._Myツールチップ = ""
        Me.My3Dパネル1._Myパネル形状 = FCLib.en.PanelType.凸
        Me.My3Dパネル1._My文字列 = "要介護1"
        Me.My3Dパネル1._My文字列フォント = Nothing
        Me.My3Dパネル1._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.My3Dパネル1._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.My3Dパネル1._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.My3Dパネル1._My通常_文字色 = System.Drawing.Color.Black
        Me.My3Dパネル1._My通常_表面色 = System.Drawing.Color.White
        Me.My3Dパネル1.Location = New System.Drawing.Point(6, 73)
        Me.My3Dパネル1.Name = "My3Dパネル1"
        Me.My3Dパネル1.Size = New System.Drawing.Size(101, 19)
        Me.My3Dパネル1.TabIndex = 1
        '
        'txt要支援1_男性
        '
        Me.txt要支援1_男性.Location = New System.Drawing.Point(108, 35)
        Me.txt要支援1_男性.Name = "txt要支援1_男性"
        Me.txt要支援1_男性.Size = New System.Drawing.Size(63, 19)
        Me.txt要支援1_男性.TabIndex = 0
        Me.txt要支援1_男性.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'My日常業務_日誌_行
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Controls.Add(Me.項目)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.gb内容)
        Me.Controls.Add(Me.gb要介護度別集計)
        Me.Name = "My日常業務_日誌_行"
        Me.Size = New System.Drawing.Size(498, 201)
        Me.gb内容.ResumeLayout(False)
        Me.gb要介護度別集計.ResumeLayout(False)
        Me.gb要介護度別集計.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents 内容 As TransTextbox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents 項目 As MyHistoryCombo
    Friend WithEvents gb内容 As System.Windows.Forms.GroupBox
    Friend WithEvents gb要介護度別集計 As System.Windows.Forms.GroupBox
    Friend WithEvents txt要支援1_男性 As System.Windows.Forms.TextBox
    Friend WithEvents txt要介護5_女性 As System.Windows.Forms.TextBox
    Friend WithEvents txt要介護4_女性 As System.Windows.Forms.TextBox
    Friend WithEvents txt要介護3_女性 As System.Windows.Forms.TextBox
    Friend WithEvents txt要介護2_女性 As System.Windows.Forms.TextBox
    Friend WithEvents txt要介護1_女性 As System.Windows.Forms.TextBox
    Friend WithEvents txt要支援2_女性 As System.Windows.Forms.TextBox
    Friend WithEvents txt要支援1_女性 As System.Windows.Forms.TextBox
    Friend WithEvents My3Dパネル9 As My3Dパネル
    Friend WithEvents My3Dパネル8 As My3Dパネル
    Friend WithEvents txt要介護5_男性 As System.Windows.Forms.TextBox
    Friend WithEvents txt要介護4_男性 As System.Windows.Forms.TextBox
    Friend WithEvents txt要介護3_男性 As System.Windows.Forms.TextBox
    Friend WithEvents txt要介護2_男性 As System.Windows.Forms.TextBox
    Friend WithEvents txt要介護1_男性 As System.Windows.Forms.TextBox
    Friend WithEvents txt要支援2_男性 As System.Windows.Forms.TextBox
    Friend WithEvents My3Dパネル6 As My3Dパネル
    Friend WithEvents My3Dパネル7 As My3Dパネル
    Friend WithEvents My3Dパネル5 As My3Dパネル
    Friend WithEvents My3Dパネル3 As My3Dパネル
    Friend WithEvents My3Dパネル4 As My3Dパネル
    Friend WithEvents My3Dパネル2 As My3Dパネル
    Friend WithEvents My3Dパネル1 As My3Dパネル
    Friend WithEvents btn集計 As System.Windows.Forms.Button
End Class
