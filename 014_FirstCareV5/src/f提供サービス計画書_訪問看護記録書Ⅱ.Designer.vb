<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f提供サービス計画書_訪問看護記録書Ⅱ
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.cmb記録書Ⅱリスト = New System.Windows.Forms.ComboBox()
        Me.My提供サービス計画書ページ切り替え_訪問看護1 = New FirstCareV5.My提供サービス計画書ページ切り替え_訪問看護()
        Me.cmb対象年月 = New System.Windows.Forms.ComboBox()
        Me.lbl指示期間_表示用 = New System.Windows.Forms.Label()
        Me.lbl指示書種類_表示用 = New System.Windows.Forms.Label()
        Me.My訪問看護記録書Ⅱ_提供S計画 = New FirstCareV5.My訪問看護記録書Ⅱ_提供S計画()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(712, 40)
        '
        'btn新規 (the 新規 and 保存 of the other visiting-nursing sheets, right of the user panel)
        '
        Me.btn新規.Location = New System.Drawing.Point(736, 45)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Size = New System.Drawing.Size(59, 22)
        Me.btn新規.Tag = "新規"
        Me.btn新規.Text = "新規"
        Me.btn新規.UseVisualStyleBackColor = True
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(799, 45)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(59, 22)
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        '
        'cmb記録書Ⅱリスト
        '
        Me.cmb記録書Ⅱリスト.Location = New System.Drawing.Point(12, 88)
        Me.cmb記録書Ⅱリスト.Name = "cmb記録書Ⅱリスト"
        Me.cmb記録書Ⅱリスト.Size = New System.Drawing.Size(220, 24)
        '
        'My提供サービス計画書ページ切り替え_訪問看護1
        '
        Me.My提供サービス計画書ページ切り替え_訪問看護1.Location = New System.Drawing.Point(12, 112)
        Me.My提供サービス計画書ページ切り替え_訪問看護1.Name = "My提供サービス計画書ページ切り替え_訪問看護1"
        Me.My提供サービス計画書ページ切り替え_訪問看護1.Size = New System.Drawing.Size(940, 42)
        '
        'cmb対象年月
        '
        Me.cmb対象年月.Location = New System.Drawing.Point(240, 88)
        Me.cmb対象年月.Name = "cmb対象年月"
        Me.cmb対象年月.Size = New System.Drawing.Size(220, 24)
        '
        'lbl指示期間_表示用
        '
        Me.lbl指示期間_表示用.Location = New System.Drawing.Point(468, 88)
        Me.lbl指示期間_表示用.Name = "lbl指示期間_表示用"
        Me.lbl指示期間_表示用.Size = New System.Drawing.Size(160, 20)
        Me.lbl指示期間_表示用.Text = "指示期間 表示用"
        '
        'lbl指示書種類_表示用
        '
        Me.lbl指示書種類_表示用.Location = New System.Drawing.Point(636, 88)
        Me.lbl指示書種類_表示用.Name = "lbl指示書種類_表示用"
        Me.lbl指示書種類_表示用.Size = New System.Drawing.Size(160, 20)
        Me.lbl指示書種類_表示用.Text = "指示書種類 表示用"
        '
        'My訪問看護記録書Ⅱ_提供S計画
        '
        Me.My訪問看護記録書Ⅱ_提供S計画.Location = New System.Drawing.Point(12, 158)
        Me.My訪問看護記録書Ⅱ_提供S計画.Name = "My訪問看護記録書Ⅱ_提供S計画"
        Me.My訪問看護記録書Ⅱ_提供S計画.Size = New System.Drawing.Size(960, 516)
        '
        'ToolTip1
        '
        '
        'f提供サービス計画書_訪問看護記録書Ⅱ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.btn新規)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.cmb記録書Ⅱリスト)
        Me.Controls.Add(Me.My提供サービス計画書ページ切り替え_訪問看護1)
        Me.Controls.Add(Me.cmb対象年月)
        Me.Controls.Add(Me.lbl指示期間_表示用)
        Me.Controls.Add(Me.lbl指示書種類_表示用)
        Me.Controls.Add(Me.My訪問看護記録書Ⅱ_提供S計画)
        Me.Name = "f提供サービス計画書_訪問看護記録書Ⅱ"
        Me.Text = "訪問看護記録書Ⅱ"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents cmb記録書Ⅱリスト As System.Windows.Forms.ComboBox
    Friend WithEvents My提供サービス計画書ページ切り替え_訪問看護1 As FirstCareV5.My提供サービス計画書ページ切り替え_訪問看護
    Friend WithEvents cmb対象年月 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl指示期間_表示用 As System.Windows.Forms.Label
    Friend WithEvents lbl指示書種類_表示用 As System.Windows.Forms.Label
    Friend WithEvents My訪問看護記録書Ⅱ_提供S計画 As FirstCareV5.My訪問看護記録書Ⅱ_提供S計画
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
