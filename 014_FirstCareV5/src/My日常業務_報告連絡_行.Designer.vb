<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class My日常業務_報告連絡_行
    Inherits My記録系_行_基本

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
        Me.lbl行番号 = New System.Windows.Forms.Label()
        Me.年月日 = New FirstCareV5.MyDate()
        Me.時刻 = New FirstCareV5.MyTime()
        Me.cmb分類 = New FirstCareV5.MySentakuCombo()
        Me.報告者 = New FirstCareV5.MyCombo職員情報()
        Me.cmbMyサービス種別 = New FirstCareV5.Myサービス種別ComboBox()
        Me.Panel表示区分 = New System.Windows.Forms.Panel()
        Me.rb分類 = New System.Windows.Forms.RadioButton()
        Me.rb利用者 = New System.Windows.Forms.RadioButton()
        Me.利用者氏名 = New System.Windows.Forms.ComboBox()
        Me.txt利用者名_選択 = New System.Windows.Forms.TextBox()
        Me.内容 = New FirstCareV5.TransTextbox()
        Me.SuspendLayout()
        '
        'lbl行番号
        '
        Me.lbl行番号.Text = ""
        Me.lbl行番号.Location = New System.Drawing.Point(3, 5)
        Me.lbl行番号.Size = New System.Drawing.Size(60, 18)
        Me.lbl行番号.Name = "lbl行番号"
        Me.lbl行番号.TabIndex = 0
        Me.Controls.Add(Me.lbl行番号)
        '
        '年月日
        '
        Me.年月日.Location = New System.Drawing.Point(65, 3)
        Me.年月日.Size = New System.Drawing.Size(126, 22)
        Me.年月日.Name = "年月日"
        Me.年月日.TabIndex = 1
        Me.Controls.Add(Me.年月日)
        '
        '時刻
        '
        Me.時刻.Location = New System.Drawing.Point(195, 3)
        Me.時刻.Size = New System.Drawing.Size(60, 22)
        Me.時刻.Name = "時刻"
        Me.時刻.TabIndex = 2
        Me.Controls.Add(Me.時刻)
        '
        'cmb分類
        '
        Me.cmb分類.Location = New System.Drawing.Point(260, 3)
        Me.cmb分類.Size = New System.Drawing.Size(140, 22)
        Me.cmb分類.Name = "cmb分類"
        Me.cmb分類.TabIndex = 3
        Me.Controls.Add(Me.cmb分類)
        '
        '報告者
        '
        Me.報告者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.報告者.Location = New System.Drawing.Point(405, 3)
        Me.報告者.Size = New System.Drawing.Size(120, 20)
        Me.報告者.Name = "報告者"
        Me.報告者.TabIndex = 4
        Me.Controls.Add(Me.報告者)
        '
        'cmbMyサービス種別
        '
        Me.cmbMyサービス種別.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMyサービス種別.Location = New System.Drawing.Point(530, 3)
        Me.cmbMyサービス種別.Size = New System.Drawing.Size(150, 20)
        Me.cmbMyサービス種別.Name = "cmbMyサービス種別"
        Me.cmbMyサービス種別.TabIndex = 5
        Me.Controls.Add(Me.cmbMyサービス種別)
        '
        'Panel表示区分
        '
        Me.Panel表示区分.Location = New System.Drawing.Point(65, 28)
        Me.Panel表示区分.Size = New System.Drawing.Size(130, 20)
        Me.Panel表示区分.Name = "Panel表示区分"
        Me.Panel表示区分.TabIndex = 6
        Me.Controls.Add(Me.Panel表示区分)
        '
        'rb分類
        '
        Me.rb分類.Text = "分類"
        Me.rb分類.Checked = True
        Me.rb分類.Location = New System.Drawing.Point(0, 0)
        Me.rb分類.Size = New System.Drawing.Size(60, 18)
        Me.rb分類.Name = "rb分類"
        Me.rb分類.TabIndex = 0
        Me.Panel表示区分.Controls.Add(Me.rb分類)
        '
        'rb利用者
        '
        Me.rb利用者.Text = "利用者"
        Me.rb利用者.Location = New System.Drawing.Point(62, 0)
        Me.rb利用者.Size = New System.Drawing.Size(66, 18)
        Me.rb利用者.Name = "rb利用者"
        Me.rb利用者.TabIndex = 1
        Me.Panel表示区分.Controls.Add(Me.rb利用者)
        '
        '利用者氏名
        '
        Me.利用者氏名.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.利用者氏名.Location = New System.Drawing.Point(200, 28)
        Me.利用者氏名.Size = New System.Drawing.Size(160, 20)
        Me.利用者氏名.Name = "利用者氏名"
        Me.利用者氏名.TabIndex = 7
        Me.Controls.Add(Me.利用者氏名)
        '
        'txt利用者名_選択
        '
        Me.txt利用者名_選択.ReadOnly = True
        Me.txt利用者名_選択.Location = New System.Drawing.Point(365, 28)
        Me.txt利用者名_選択.Size = New System.Drawing.Size(200, 19)
        Me.txt利用者名_選択.Name = "txt利用者名_選択"
        Me.txt利用者名_選択.TabIndex = 8
        Me.Controls.Add(Me.txt利用者名_選択)
        '
        '内容
        '
        Me.内容.Location = New System.Drawing.Point(65, 52)
        Me.内容.Size = New System.Drawing.Size(615, 70)
        Me.内容.Name = "内容"
        Me.内容.TabIndex = 9
        Me.Controls.Add(Me.内容)
        '
        'My日常業務_報告連絡_行
        '
        Me.Size = New System.Drawing.Size(690, 126)
        Me.Name = "My日常業務_報告連絡_行"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl行番号 As System.Windows.Forms.Label
    Friend WithEvents 年月日 As FirstCareV5.MyDate
    Friend WithEvents 時刻 As FirstCareV5.MyTime
    Friend WithEvents cmb分類 As FirstCareV5.MySentakuCombo
    Friend WithEvents 報告者 As FirstCareV5.MyCombo職員情報
    Friend WithEvents cmbMyサービス種別 As FirstCareV5.Myサービス種別ComboBox
    Friend WithEvents Panel表示区分 As System.Windows.Forms.Panel
    Friend WithEvents rb分類 As System.Windows.Forms.RadioButton
    Friend WithEvents rb利用者 As System.Windows.Forms.RadioButton
    Friend WithEvents 利用者氏名 As System.Windows.Forms.ComboBox
    Friend WithEvents txt利用者名_選択 As System.Windows.Forms.TextBox
    Friend WithEvents 内容 As FirstCareV5.TransTextbox
End Class
