<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class My訪問看護指示期間
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.grp1訪問看護指示期間 = New System.Windows.Forms.GroupBox()
        Me.chk点滴注射期間 = New System.Windows.Forms.CheckBox()
        Me.chk訪問看護期間 = New System.Windows.Forms.CheckBox()
        Me.MyD点滴期間_終了 = New FirstCareV5.MyDate()
        Me.MyD点滴期間_開始 = New FirstCareV5.MyDate()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btn六ヶ月_指示期間 = New System.Windows.Forms.Button()
        Me.btn一ヶ月_指示期間 = New System.Windows.Forms.Button()
        Me.btn三ヶ月_指示期間 = New System.Windows.Forms.Button()
        Me.btn二週間_指示期間 = New System.Windows.Forms.Button()
        Me.MyD指示期間_終了 = New FirstCareV5.MyDate()
        Me.MyD指示期間_開始 = New FirstCareV5.MyDate()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grp1訪問看護指示期間.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'grp1訪問看護指示期間
        '
        Me.grp1訪問看護指示期間.Controls.Add(Me.chk点滴注射期間)
        Me.grp1訪問看護指示期間.Controls.Add(Me.chk訪問看護期間)
        Me.grp1訪問看護指示期間.Controls.Add(Me.MyD点滴期間_終了)
        Me.grp1訪問看護指示期間.Controls.Add(Me.MyD点滴期間_開始)
        Me.grp1訪問看護指示期間.Controls.Add(Me.Label2)
        Me.grp1訪問看護指示期間.Controls.Add(Me.Panel2)
        Me.grp1訪問看護指示期間.Controls.Add(Me.MyD指示期間_終了)
        Me.grp1訪問看護指示期間.Controls.Add(Me.MyD指示期間_開始)
        Me.grp1訪問看護指示期間.Controls.Add(Me.Label1)
        Me.grp1訪問看護指示期間.Location = New System.Drawing.Point(3, 3)
        Me.grp1訪問看護指示期間.Name = "grp1訪問看護指示期間"
        Me.grp1訪問看護指示期間.Size = New System.Drawing.Size(456, 122)
        Me.grp1訪問看護指示期間.TabIndex = 9
        Me.grp1訪問看護指示期間.TabStop = False
        Me.grp1訪問看護指示期間.Text = "１.指示期間"
        '
        'chk点滴注射期間
        '
        Me.chk点滴注射期間.AutoSize = True
        Me.chk点滴注射期間.Location = New System.Drawing.Point(10, 89)
        Me.chk点滴注射期間.Name = "chk点滴注射期間"
        Me.chk点滴注射期間.Size = New System.Drawing.Size(120, 16)
        Me.chk点滴注射期間.TabIndex = 4
        Me.chk点滴注射期間.Tag = "指示期間_点滴,varvhar,8,2.あり"
        Me.chk点滴注射期間.Text = "点滴注射指示期間"
        Me.chk点滴注射期間.UseVisualStyleBackColor = True
        '
        'chk訪問看護期間
        '
        Me.chk訪問看護期間.AutoSize = True
        Me.chk訪問看護期間.Location = New System.Drawing.Point(10, 20)
        Me.chk訪問看護期間.Name = "chk訪問看護期間"
        Me.chk訪問看護期間.Size = New System.Drawing.Size(120, 16)
        Me.chk訪問看護期間.TabIndex = 0
        Me.chk訪問看護期間.Tag = "指示期間_看護,varvhar,8,2.あり"
        Me.chk訪問看護期間.Text = "訪問看護指示期間"
        Me.chk訪問看護期間.UseVisualStyleBackColor = True
        '
        'MyD点滴期間_終了
        '
        Me.MyD点滴期間_終了._MyIsReadOnly = False
        Me.MyD点滴期間_終了._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD点滴期間_終了._MyIsボタン表示 = True
        Me.MyD点滴期間_終了._My日付 = New Date(0L)
        Me.MyD点滴期間_終了.BackColor = System.Drawing.Color.White
        Me.MyD点滴期間_終了.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD点滴期間_終了.Location = New System.Drawing.Point(307, 89)
        Me.MyD点滴期間_終了.Name = "MyD点滴期間_終了"
        Me.MyD点滴期間_終了.Size = New System.Drawing.Size(126, 19)
        Me.MyD点滴期間_終了.TabIndex = 6
        Me.MyD点滴期間_終了.Tag = ""
        '
        'MyD点滴期間_開始
        '
        Me.MyD点滴期間_開始._MyIsReadOnly = False
        Me.MyD点滴期間_開始._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD点滴期間_開始._MyIsボタン表示 = True
        Me.MyD点滴期間_開始._My日付 = New Date(0L)
        Me.MyD点滴期間_開始.BackColor = System.Drawing.Color.White
        Me.MyD点滴期間_開始.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD点滴期間_開始.Location = New System.Drawing.Point(136, 89)
        Me.MyD点滴期間_開始.Name = "MyD点滴期間_開始"
        Me.MyD点滴期間_開始.Size = New System.Drawing.Size(126, 19)
        Me.MyD点滴期間_開始.TabIndex = 5
        Me.MyD点滴期間_開始.Tag = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(279, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "～"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btn六ヶ月_指示期間)
        Me.Panel2.Controls.Add(Me.btn一ヶ月_指示期間)
        Me.Panel2.Controls.Add(Me.btn三ヶ月_指示期間)
        Me.Panel2.Controls.Add(Me.btn二週間_指示期間)
        Me.Panel2.Location = New System.Drawing.Point(136, 41)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(297, 33)
        Me.Panel2.TabIndex = 3
        '
        'btn六ヶ月_指示期間
        '
        Me.btn六ヶ月_指示期間.Location = New System.Drawing.Point(228, 5)
        Me.btn六ヶ月_指示期間.Name = "btn六ヶ月_指示期間"
        Me.btn六ヶ月_指示期間.Size = New System.Drawing.Size(66, 23)
        Me.btn六ヶ月_指示期間.TabIndex = 3
        Me.btn六ヶ月_指示期間.Text = "６ヶ月"
        Me.btn六ヶ月_指示期間.UseVisualStyleBackColor = True
        '
        'btn一ヶ月_指示期間
        '
        Me.btn一ヶ月_指示期間.Location = New System.Drawing.Point(84, 5)
        Me.btn一ヶ月_指示期間.Name = "btn一ヶ月_指示期間"
        Me.btn一ヶ月_指示期間.Size = New System.Drawing.Size(66, 23)
        Me.btn一ヶ月_指示期間.TabIndex = 1
        Me.btn一ヶ月_指示期間.Text = "１ヶ月"
        Me.btn一ヶ月_指示期間.UseVisualStyleBackColor = True
        '
        'btn三ヶ月_指示期間
        '
        Me.btn三ヶ月_指示期間.Location = New System.Drawing.Point(156, 5)
        Me.btn三ヶ月_指示期間.Name = "btn三ヶ月_指示期間"
        Me.btn三ヶ月_指示期間.Size = New System.Drawing.Size(66, 23)
        Me.btn三ヶ月_指示期間.TabIndex = 2
        Me.btn三ヶ月_指示期間.Text = "３ヶ月"
        Me.btn三ヶ月_指示期間.UseVisualStyleBackColor = True
        '
        'btn二週間_指示期間
        '
        Me.btn二週間_指示期間.Location = New System.Drawing.Point(12, 5)
        Me.btn二週間_指示期間.Name = "btn二週間_指示期間"
        Me.btn二週間_指示期間.Size = New System.Drawing.Size(66, 23)
        Me.btn二週間_指示期間.TabIndex = 0
        Me.btn二週間_指示期間.Text = "２週間"
        Me.btn二週間_指示期間.UseVisualStyleBackColor = True
        '
        'MyD指示期間_終了
        '
        Me.MyD指示期間_終了._MyIsReadOnly = False
        Me.MyD指示期間_終了._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD指示期間_終了._MyIsボタン表示 = True
        Me.MyD指示期間_終了._My日付 = New Date(0L)
        Me.MyD指示期間_終了.BackColor = System.Drawing.Color.White
        Me.MyD指示期間_終了.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD指示期間_終了.Location = New System.Drawing.Point(307, 18)
        Me.MyD指示期間_終了.Name = "MyD指示期間_終了"
        Me.MyD指示期間_終了.Size = New System.Drawing.Size(126, 19)
        Me.MyD指示期間_終了.TabIndex = 2
        Me.MyD指示期間_終了.Tag = ""
        '
        'MyD指示期間_開始
        '
        Me.MyD指示期間_開始._MyIsReadOnly = False
        Me.MyD指示期間_開始._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD指示期間_開始._MyIsボタン表示 = True
        Me.MyD指示期間_開始._My日付 = New Date(0L)
        Me.MyD指示期間_開始.BackColor = System.Drawing.Color.White
        Me.MyD指示期間_開始.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD指示期間_開始.Location = New System.Drawing.Point(136, 18)
        Me.MyD指示期間_開始.Name = "MyD指示期間_開始"
        Me.MyD指示期間_開始.Size = New System.Drawing.Size(126, 19)
        Me.MyD指示期間_開始.TabIndex = 1
        Me.MyD指示期間_開始.Tag = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(279, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 12)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "～"
        '
        'My訪問看護指示期間
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.grp1訪問看護指示期間)
        Me.Name = "My訪問看護指示期間"
        Me.Size = New System.Drawing.Size(464, 132)
        Me.grp1訪問看護指示期間.ResumeLayout(False)
        Me.grp1訪問看護指示期間.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grp1訪問看護指示期間 As GroupBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents btn六ヶ月_指示期間 As Button
    Friend WithEvents btn一ヶ月_指示期間 As Button
    Friend WithEvents btn三ヶ月_指示期間 As Button
    Friend WithEvents btn二週間_指示期間 As Button
    Friend WithEvents MyD指示期間_終了 As MyDate
    Friend WithEvents MyD指示期間_開始 As MyDate
    Friend WithEvents Label1 As Label
    Friend WithEvents MyD点滴期間_終了 As MyDate
    Friend WithEvents MyD点滴期間_開始 As MyDate
    Friend WithEvents Label2 As Label
    Friend WithEvents chk点滴注射期間 As CheckBox
    Friend WithEvents chk訪問看護期間 As CheckBox
End Class
