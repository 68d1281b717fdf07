<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class My介護支援経過_行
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
        Me.cmb場所 = New FirstCareV5.MySentakuCombo()
        Me.報告者 = New FirstCareV5.MyCombo職員情報()
        Me.cmbMyサービス種別 = New FirstCareV5.Myサービス種別ComboBox()
        Me.内容 = New FirstCareV5.TransTextbox()
        Me.強調印字オプション = New System.Windows.Forms.CheckBox()
        Me.印刷オプション = New System.Windows.Forms.CheckBox()
        Me.chk写真 = New System.Windows.Forms.CheckBox()
        Me.chk情報公開 = New System.Windows.Forms.CheckBox()
        Me.MyImage1 = New FirstCareV5.MyImage()
        Me.SuspendLayout()
        '
        'lbl行番号
        '
        Me.lbl行番号.Text = ""
        Me.lbl行番号.Location = New System.Drawing.Point(3, 5)
        Me.lbl行番号.Size = New System.Drawing.Size(44, 18)
        Me.lbl行番号.Name = "lbl行番号"
        Me.lbl行番号.TabIndex = 0
        Me.Controls.Add(Me.lbl行番号)
        '
        '年月日
        '
        Me.年月日.Location = New System.Drawing.Point(50, 3)
        Me.年月日.Size = New System.Drawing.Size(126, 22)
        Me.年月日.Name = "年月日"
        Me.年月日.TabIndex = 1
        Me.Controls.Add(Me.年月日)
        '
        '時刻
        '
        Me.時刻.Location = New System.Drawing.Point(180, 3)
        Me.時刻.Size = New System.Drawing.Size(60, 22)
        Me.時刻.Name = "時刻"
        Me.時刻.TabIndex = 2
        Me.Controls.Add(Me.時刻)
        '
        'cmb分類
        '
        Me.cmb分類.Location = New System.Drawing.Point(245, 3)
        Me.cmb分類.Size = New System.Drawing.Size(140, 22)
        Me.cmb分類.Name = "cmb分類"
        Me.cmb分類.TabIndex = 3
        Me.Controls.Add(Me.cmb分類)
        '
        'cmb場所
        '
        Me.cmb場所.Location = New System.Drawing.Point(390, 3)
        Me.cmb場所.Size = New System.Drawing.Size(140, 22)
        Me.cmb場所.Name = "cmb場所"
        Me.cmb場所.TabIndex = 4
        Me.Controls.Add(Me.cmb場所)
        '
        '報告者
        '
        Me.報告者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.報告者.Location = New System.Drawing.Point(535, 3)
        Me.報告者.Size = New System.Drawing.Size(120, 20)
        Me.報告者.Name = "報告者"
        Me.報告者.TabIndex = 5
        Me.Controls.Add(Me.報告者)
        '
        'cmbMyサービス種別
        '
        Me.cmbMyサービス種別.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMyサービス種別.Location = New System.Drawing.Point(660, 3)
        Me.cmbMyサービス種別.Size = New System.Drawing.Size(150, 20)
        Me.cmbMyサービス種別.Name = "cmbMyサービス種別"
        Me.cmbMyサービス種別.TabIndex = 6
        Me.Controls.Add(Me.cmbMyサービス種別)
        '
        '内容
        '
        Me.内容.Location = New System.Drawing.Point(50, 30)
        Me.内容.Size = New System.Drawing.Size(600, 90)
        Me.内容.Name = "内容"
        Me.内容.TabIndex = 7
        Me.Controls.Add(Me.内容)
        '
        '強調印字オプション
        '
        Me.強調印字オプション.Text = "強調"
        Me.強調印字オプション.Location = New System.Drawing.Point(660, 30)
        Me.強調印字オプション.Size = New System.Drawing.Size(60, 18)
        Me.強調印字オプション.Name = "強調印字オプション"
        Me.強調印字オプション.TabIndex = 8
        Me.Controls.Add(Me.強調印字オプション)
        '
        '印刷オプション
        '
        Me.印刷オプション.Text = "印刷"
        Me.印刷オプション.Location = New System.Drawing.Point(660, 50)
        Me.印刷オプション.Size = New System.Drawing.Size(60, 18)
        Me.印刷オプション.Name = "印刷オプション"
        Me.印刷オプション.TabIndex = 9
        Me.Controls.Add(Me.印刷オプション)
        '
        'chk写真
        '
        Me.chk写真.Text = "写真"
        Me.chk写真.Location = New System.Drawing.Point(660, 70)
        Me.chk写真.Size = New System.Drawing.Size(60, 18)
        Me.chk写真.Name = "chk写真"
        Me.chk写真.TabIndex = 10
        Me.Controls.Add(Me.chk写真)
        '
        'chk情報公開
        '
        Me.chk情報公開.Text = "公開"
        Me.chk情報公開.Location = New System.Drawing.Point(660, 90)
        Me.chk情報公開.Size = New System.Drawing.Size(60, 18)
        Me.chk情報公開.Name = "chk情報公開"
        Me.chk情報公開.TabIndex = 11
        Me.Controls.Add(Me.chk情報公開)
        '
        'MyImage1
        '
        Me.MyImage1.Location = New System.Drawing.Point(720, 30)
        Me.MyImage1.Size = New System.Drawing.Size(90, 90)
        Me.MyImage1.Name = "MyImage1"
        Me.MyImage1.TabIndex = 12
        Me.Controls.Add(Me.MyImage1)
        '
        'My介護支援経過_行
        '
        Me.Size = New System.Drawing.Size(820, 125)
        Me.Name = "My介護支援経過_行"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl行番号 As System.Windows.Forms.Label
    Friend WithEvents 年月日 As FirstCareV5.MyDate
    Friend WithEvents 時刻 As FirstCareV5.MyTime
    Friend WithEvents cmb分類 As FirstCareV5.MySentakuCombo
    Friend WithEvents cmb場所 As FirstCareV5.MySentakuCombo
    Friend WithEvents 報告者 As FirstCareV5.MyCombo職員情報
    Friend WithEvents cmbMyサービス種別 As FirstCareV5.Myサービス種別ComboBox
    Friend WithEvents 内容 As FirstCareV5.TransTextbox
    Friend WithEvents 強調印字オプション As System.Windows.Forms.CheckBox
    Friend WithEvents 印刷オプション As System.Windows.Forms.CheckBox
    Friend WithEvents chk写真 As System.Windows.Forms.CheckBox
    Friend WithEvents chk情報公開 As System.Windows.Forms.CheckBox
    Friend WithEvents MyImage1 As FirstCareV5.MyImage
End Class
