<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f施設利用管理_床部屋状況表示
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
        Me.My日付表示パネル1 = New FirstCareV5.My日付表示パネル()
        Me.cmbフロア = New System.Windows.Forms.ComboBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.lbl件数_全スケジュール = New System.Windows.Forms.Label()
        Me.dateカレンダー = New FirstCareV5.MyCalendar()
        Me.baseビュー_日常業務 = New System.Windows.Forms.Panel()
        Me.Myビュー_予約管理_ベッド単位1 = New FirstCareV5.Myビュー_施設利用管理_対象日の部屋別()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'My日付表示パネル1
        '
        Me.My日付表示パネル1.Location = New System.Drawing.Point(8, 8)
        Me.My日付表示パネル1.Name = "My日付表示パネル1"
        Me.My日付表示パネル1.Size = New System.Drawing.Size(150, 20)
        Me.My日付表示パネル1.TabIndex = 0
        '
        'cmbフロア
        '
        Me.cmbフロア.Location = New System.Drawing.Point(166, 8)
        Me.cmbフロア.Name = "cmbフロア"
        Me.cmbフロア.Size = New System.Drawing.Size(150, 20)
        Me.cmbフロア.TabIndex = 1
        Me.cmbフロア.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(324, 8)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(150, 20)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "利用中"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(482, 8)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(150, 20)
        Me.CheckBox2.TabIndex = 3
        Me.CheckBox2.Text = "未利用"
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(640, 8)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(150, 20)
        Me.CheckBox3.TabIndex = 4
        Me.CheckBox3.Text = "本日入所"
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(798, 8)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(150, 20)
        Me.CheckBox4.TabIndex = 5
        Me.CheckBox4.Text = "本日退所"
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(8, 34)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(150, 20)
        Me.CheckBox5.TabIndex = 6
        Me.CheckBox5.Text = "本日外泊"
        '
        'lbl件数_全スケジュール
        '
        Me.lbl件数_全スケジュール.Location = New System.Drawing.Point(166, 34)
        Me.lbl件数_全スケジュール.Name = "lbl件数_全スケジュール"
        Me.lbl件数_全スケジュール.Size = New System.Drawing.Size(150, 20)
        Me.lbl件数_全スケジュール.TabIndex = 7
        Me.lbl件数_全スケジュール.Text = ""
        '
        'dateカレンダー
        '
        Me.dateカレンダー.Location = New System.Drawing.Point(8, 60)
        Me.dateカレンダー.Name = "dateカレンダー"
        Me.dateカレンダー.Size = New System.Drawing.Size(220, 160)
        Me.dateカレンダー.TabIndex = 8
        '
        'baseビュー_日常業務
        '
        Me.baseビュー_日常業務.Controls.Add(Me.Myビュー_予約管理_ベッド単位1)
        Me.baseビュー_日常業務.Location = New System.Drawing.Point(8, 226)
        Me.baseビュー_日常業務.Name = "baseビュー_日常業務"
        Me.baseビュー_日常業務.Size = New System.Drawing.Size(940, 400)
        Me.baseビュー_日常業務.TabIndex = 9
        '
        'Myビュー_予約管理_ベッド単位1
        '
        Me.Myビュー_予約管理_ベッド単位1.Location = New System.Drawing.Point(8, 16)
        Me.Myビュー_予約管理_ベッド単位1.Name = "Myビュー_予約管理_ベッド単位1"
        Me.Myビュー_予約管理_ベッド単位1.Size = New System.Drawing.Size(150, 20)
        Me.Myビュー_予約管理_ベッド単位1.TabIndex = 10
        Me.Myビュー_予約管理_ベッド単位1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'f施設利用管理_床部屋状況表示
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(960, 640)
        Me.Controls.Add(Me.My日付表示パネル1)
        Me.Controls.Add(Me.cmbフロア)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.lbl件数_全スケジュール)
        Me.Controls.Add(Me.dateカレンダー)
        Me.Controls.Add(Me.baseビュー_日常業務)
        Me.Name = "f施設利用管理_床部屋状況表示"
        Me.Text = "床・部屋状況表示"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My日付表示パネル1 As FirstCareV5.My日付表示パネル
    Friend WithEvents cmbフロア As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl件数_全スケジュール As System.Windows.Forms.Label
    Friend WithEvents dateカレンダー As FirstCareV5.MyCalendar
    Friend WithEvents baseビュー_日常業務 As System.Windows.Forms.Panel
    Friend WithEvents Myビュー_予約管理_ベッド単位1 As FirstCareV5.Myビュー_施設利用管理_対象日の部屋別
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
