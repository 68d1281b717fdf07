<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f施設利用管理_空床管理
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
        Me.dateカレンダー = New FirstCareV5.MyCalendar()
        Me.cmbフロア = New System.Windows.Forms.ComboBox()
        Me.cmb性別 = New System.Windows.Forms.ComboBox()
        Me.hist期間 = New FirstCareV5.MyHistoryCombo()
        Me.MySelectYomi1 = New FirstCareV5.MySelectYomi()
        Me.btn月次報告集計資料作成 = New System.Windows.Forms.Button()
        Me.lbl件数_全スケジュール = New System.Windows.Forms.Label()
        Me.baseビュー_日常業務 = New System.Windows.Forms.Panel()
        Me.Myビュー_日常業務デイ1 = New FirstCareV5.Myビュー_施設利用管理_空床管理()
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
        'dateカレンダー
        '
        Me.dateカレンダー.Location = New System.Drawing.Point(8, 60)
        Me.dateカレンダー.Name = "dateカレンダー"
        Me.dateカレンダー.Size = New System.Drawing.Size(220, 160)
        Me.dateカレンダー.TabIndex = 1
        Me.dateカレンダー._MyIs月固定 = False
        '
        'cmbフロア
        '
        Me.cmbフロア.Location = New System.Drawing.Point(166, 8)
        Me.cmbフロア.Name = "cmbフロア"
        Me.cmbフロア.Size = New System.Drawing.Size(150, 20)
        Me.cmbフロア.TabIndex = 2
        Me.cmbフロア.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmb性別
        '
        Me.cmb性別.Location = New System.Drawing.Point(324, 8)
        Me.cmb性別.Name = "cmb性別"
        Me.cmb性別.Size = New System.Drawing.Size(150, 20)
        Me.cmb性別.TabIndex = 3
        Me.cmb性別.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'hist期間
        '
        Me.hist期間.Location = New System.Drawing.Point(482, 8)
        Me.hist期間.Name = "hist期間"
        Me.hist期間.Size = New System.Drawing.Size(150, 20)
        Me.hist期間.TabIndex = 4
        Me.hist期間._Myヒストリ項目名 = "空床管理_期間"
        '
        'MySelectYomi1
        '
        Me.MySelectYomi1.Location = New System.Drawing.Point(640, 8)
        Me.MySelectYomi1.Name = "MySelectYomi1"
        Me.MySelectYomi1.Size = New System.Drawing.Size(150, 20)
        Me.MySelectYomi1.TabIndex = 5
        '
        'btn月次報告集計資料作成
        '
        Me.btn月次報告集計資料作成.Location = New System.Drawing.Point(798, 8)
        Me.btn月次報告集計資料作成.Name = "btn月次報告集計資料作成"
        Me.btn月次報告集計資料作成.Size = New System.Drawing.Size(150, 20)
        Me.btn月次報告集計資料作成.TabIndex = 6
        Me.btn月次報告集計資料作成.Text = "月次報告集計資料作成"
        '
        'lbl件数_全スケジュール
        '
        Me.lbl件数_全スケジュール.Location = New System.Drawing.Point(8, 34)
        Me.lbl件数_全スケジュール.Name = "lbl件数_全スケジュール"
        Me.lbl件数_全スケジュール.Size = New System.Drawing.Size(150, 20)
        Me.lbl件数_全スケジュール.TabIndex = 7
        Me.lbl件数_全スケジュール.Text = ""
        '
        'baseビュー_日常業務
        '
        Me.baseビュー_日常業務.Controls.Add(Me.Myビュー_日常業務デイ1)
        Me.baseビュー_日常業務.Location = New System.Drawing.Point(8, 226)
        Me.baseビュー_日常業務.Name = "baseビュー_日常業務"
        Me.baseビュー_日常業務.Size = New System.Drawing.Size(940, 400)
        Me.baseビュー_日常業務.TabIndex = 8
        '
        'Myビュー_日常業務デイ1
        '
        Me.Myビュー_日常業務デイ1.Location = New System.Drawing.Point(8, 16)
        Me.Myビュー_日常業務デイ1.Name = "Myビュー_日常業務デイ1"
        Me.Myビュー_日常業務デイ1.Size = New System.Drawing.Size(150, 20)
        Me.Myビュー_日常業務デイ1.TabIndex = 9
        Me.Myビュー_日常業務デイ1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'f施設利用管理_空床管理
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(960, 640)
        Me.Controls.Add(Me.My日付表示パネル1)
        Me.Controls.Add(Me.dateカレンダー)
        Me.Controls.Add(Me.cmbフロア)
        Me.Controls.Add(Me.cmb性別)
        Me.Controls.Add(Me.hist期間)
        Me.Controls.Add(Me.MySelectYomi1)
        Me.Controls.Add(Me.btn月次報告集計資料作成)
        Me.Controls.Add(Me.lbl件数_全スケジュール)
        Me.Controls.Add(Me.baseビュー_日常業務)
        Me.Name = "f施設利用管理_空床管理"
        Me.Text = "空床管理"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My日付表示パネル1 As FirstCareV5.My日付表示パネル
    Friend WithEvents dateカレンダー As FirstCareV5.MyCalendar
    Friend WithEvents cmbフロア As System.Windows.Forms.ComboBox
    Friend WithEvents cmb性別 As System.Windows.Forms.ComboBox
    Friend WithEvents hist期間 As FirstCareV5.MyHistoryCombo
    Friend WithEvents MySelectYomi1 As FirstCareV5.MySelectYomi
    Friend WithEvents btn月次報告集計資料作成 As System.Windows.Forms.Button
    Friend WithEvents lbl件数_全スケジュール As System.Windows.Forms.Label
    Friend WithEvents baseビュー_日常業務 As System.Windows.Forms.Panel
    Friend WithEvents Myビュー_日常業務デイ1 As FirstCareV5.Myビュー_施設利用管理_空床管理
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
