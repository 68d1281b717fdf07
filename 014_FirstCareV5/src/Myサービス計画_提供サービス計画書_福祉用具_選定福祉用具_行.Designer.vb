<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Myサービス計画_提供サービス計画書_福祉用具_選定福祉用具_行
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
        Me.Txt選定理由 = New System.Windows.Forms.TextBox()
        Me.Pnl行番号 = New System.Windows.Forms.Panel()
        Me.lbl行番号 = New System.Windows.Forms.Label()
        Me.Pnl福祉用具選定 = New System.Windows.Forms.Panel()
        Me.txt基準年月 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn品目選択 = New System.Windows.Forms.Button()
        Me.Txt機種型式 = New System.Windows.Forms.TextBox()
        Me.Hist品目 = New System.Windows.Forms.ComboBox()
        Me.Txt単位数 = New System.Windows.Forms.TextBox()
        Me.利用開始日 = New FirstCareV5.MyDate()
        Me.利用状況の問題 = New System.Windows.Forms.GroupBox()
        Me.rbあり = New System.Windows.Forms.RadioButton()
        Me.rbなし = New System.Windows.Forms.RadioButton()
        Me.点検結果 = New System.Windows.Forms.GroupBox()
        Me.rb問題あり = New System.Windows.Forms.RadioButton()
        Me.rb問題なし = New System.Windows.Forms.RadioButton()
        Me.今後の方針 = New System.Windows.Forms.GroupBox()
        Me.rb再検討 = New System.Windows.Forms.RadioButton()
        Me.rb継続 = New System.Windows.Forms.RadioButton()
        Me.Txt再検討の理由等 = New System.Windows.Forms.TextBox()
        Me.Pnl行番号.SuspendLayout()
        Me.Pnl福祉用具選定.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.利用状況の問題.SuspendLayout()
        Me.点検結果.SuspendLayout()
        Me.今後の方針.SuspendLayout()
        Me.SuspendLayout()
        '
        'Txt選定理由
        '
        Me.Txt選定理由.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt選定理由.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.Txt選定理由.Location = New System.Drawing.Point(326, 1)
        Me.Txt選定理由.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt選定理由.MaxLength = 108
        Me.Txt選定理由.Multiline = True
        Me.Txt選定理由.Name = "Txt選定理由"
        Me.Txt選定理由.Size = New System.Drawing.Size(442, 42)
        Me.Txt選定理由.TabIndex = 5
        Me.Txt選定理由.Tag = "選定理由,varchar,228,L3"
        Me.Txt選定理由.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６"
        '
        'Pnl行番号
        '
        Me.Pnl行番号.BackColor = System.Drawing.Color.Transparent
        Me.Pnl行番号.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl行番号.Controls.Add(Me.lbl行番号)
        Me.Pnl行番号.Location = New System.Drawing.Point(1, 1)
        Me.Pnl行番号.Margin = New System.Windows.Forms.Padding(0)
        Me.Pnl行番号.Name = "Pnl行番号"
        Me.Pnl行番号.Size = New System.Drawing.Size(29, 42)
        Me.Pnl行番号.TabIndex = 0
        '
        'lbl行番号
        '
        Me.lbl行番号.AutoSize = True
        Me.lbl行番号.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl行番号.Location = New System.Drawing.Point(5, 13)
        Me.lbl行番号.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lbl行番号.Name = "lbl行番号"
        Me.lbl行番号.Size = New System.Drawing.Size(20, 13)
        Me.lbl行番号.TabIndex = 5
        Me.lbl行番号.Text = "①"
        '
        'Pnl福祉用具選定
        '
        Me.Pnl福祉用具選定.AutoSize = True
        Me.Pnl福祉用具選定.BackColor = System.Drawing.Color.Transparent
        Me.Pnl福祉用具選定.Controls.Add(Me.txt基準年月)
        Me.Pnl福祉用具選定.Controls.Add(Me.Panel1)
        Me.Pnl福祉用具選定.Controls.Add(Me.Txt機種型式)
        Me.Pnl福祉用具選定.Controls.Add(Me.Hist品目)
        Me.Pnl福祉用具選定.Controls.Add(Me.Txt単位数)
        Me.Pnl福祉用具選定.Controls.Add(Me.Txt選定理由)
        Me.Pnl福祉用具選定.Controls.Add(Me.利用開始日)
        Me.Pnl福祉用具選定.Controls.Add(Me.利用状況の問題)
        Me.Pnl福祉用具選定.Controls.Add(Me.点検結果)
        Me.Pnl福祉用具選定.Controls.Add(Me.今後の方針)
        Me.Pnl福祉用具選定.Controls.Add(Me.Txt再検討の理由等)
        Me.Pnl福祉用具選定.Controls.Add(Me.Pnl行番号)
        Me.Pnl福祉用具選定.Location = New System.Drawing.Point(1, 1)
        Me.Pnl福祉用具選定.Margin = New System.Windows.Forms.Padding(1)
        Me.Pnl福祉用具選定.Name = "Pnl福祉用具選定"
        Me.Pnl福祉用具選定.Size = New System.Drawing.Size(1454, 49)
        Me.Pnl福祉用具選定.TabIndex = 7
        '
        'txt基準年月
        '
        Me.txt基準年月.Location = New System.Drawing.Point(773, -1)
        Me.txt基準年月.Name = "txt基準年月"
        Me.txt基準年月.ReadOnly = True
        Me.txt基準年月.Size = New System.Drawing.Size(50, 19)
        Me.txt基準年月.TabIndex = 14
        Me.txt基準年月.TabStop = False
        Me.txt基準年月.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.btn品目選択)
        Me.Panel1.Location = New System.Drawing.Point(31, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(28, 42)
        Me.Panel1.TabIndex = 1
        '
        'btn品目選択
        '
        Me.btn品目選択.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn品目選択.Font = New System.Drawing.Font("MS UI Gothic", 6.0!)
        Me.btn品目選択.Location = New System.Drawing.Point(4, 11)
        Me.btn品目選択.Name = "btn品目選択"
        Me.btn品目選択.Size = New System.Drawing.Size(20, 20)
        Me.btn品目選択.TabIndex = 11
        Me.btn品目選択.Text = "▼"
        Me.btn品目選択.UseVisualStyleBackColor = True
        '
        'Txt機種型式
        '
        Me.Txt機種型式.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.Txt機種型式.Location = New System.Drawing.Point(60, 24)
        Me.Txt機種型式.MaxLength = 18
        Me.Txt機種型式.Name = "Txt機種型式"
        Me.Txt機種型式.Size = New System.Drawing.Size(264, 19)
        Me.Txt機種型式.TabIndex = 4
        '
        'Hist品目
        '
        Me.Hist品目.FormattingEnabled = True
        Me.Hist品目.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.Hist品目.Location = New System.Drawing.Point(60, 1)
        Me.Hist品目.MaxLength = 12
        Me.Hist品目.Name = "Hist品目"
        Me.Hist品目.Size = New System.Drawing.Size(172, 20)
        Me.Hist品目.TabIndex = 2
        Me.Hist品目.Text = "壹貳參肆伍陸漆捌玖〇壹貳"
        '
        'Txt単位数
        '
        Me.Txt単位数.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Txt単位数.Location = New System.Drawing.Point(234, 2)
        Me.Txt単位数.MaxLength = 10
        Me.Txt単位数.Multiline = True
        Me.Txt単位数.Name = "Txt単位数"
        Me.Txt単位数.Size = New System.Drawing.Size(90, 19)
        Me.Txt単位数.TabIndex = 3
        Me.Txt単位数.Tag = "単位数,varchar,10,L1"
        Me.Txt単位数.Text = "1234567890"
        '
        '利用開始日
        '
        Me.利用開始日._MyIsReadOnly = False
        Me.利用開始日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.利用開始日._MyIsボタン表示 = True
        Me.利用開始日._My日付 = New Date(CType(0, Long))
        Me.利用開始日.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.利用開始日.BackColor = System.Drawing.Color.White
        Me.利用開始日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.利用開始日.Location = New System.Drawing.Point(773, 18)
        Me.利用開始日.Name = "利用開始日"
        Me.利用開始日.NotChanging = False
        Me.利用開始日.Size = New System.Drawing.Size(140, 21)
        Me.利用開始日.TabIndex = 6
        Me.利用開始日.Tag = "利用開始日,datetime"
        '
        '利用状況の問題
        '
        Me.利用状況の問題.Controls.Add(Me.rbあり)
        Me.利用状況の問題.Controls.Add(Me.rbなし)
        Me.利用状況の問題.Location = New System.Drawing.Point(916, 2)
        Me.利用状況の問題.Margin = New System.Windows.Forms.Padding(0)
        Me.利用状況の問題.Name = "利用状況の問題"
        Me.利用状況の問題.Size = New System.Drawing.Size(59, 44)
        Me.利用状況の問題.TabIndex = 7
        Me.利用状況の問題.TabStop = False
        '
        'rbあり
        '
        Me.rbあり.AutoSize = True
        Me.rbあり.BackColor = System.Drawing.Color.Transparent
        Me.rbあり.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbあり.Location = New System.Drawing.Point(6, 25)
        Me.rbあり.Name = "rbあり"
        Me.rbあり.Size = New System.Drawing.Size(47, 16)
        Me.rbあり.TabIndex = 1
        Me.rbあり.TabStop = True
        Me.rbあり.Tag = "利用状況の問題,varchar,20,あり"
        Me.rbあり.Text = "あり"
        Me.rbあり.UseVisualStyleBackColor = False
        '
        'rbなし
        '
        Me.rbなし.AutoSize = True
        Me.rbなし.BackColor = System.Drawing.Color.Transparent
        Me.rbなし.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbなし.Location = New System.Drawing.Point(6, 7)
        Me.rbなし.Name = "rbなし"
        Me.rbなし.Size = New System.Drawing.Size(47, 16)
        Me.rbなし.TabIndex = 0
        Me.rbなし.TabStop = True
        Me.rbなし.Tag = "利用状況の問題,varchar,20,なし"
        Me.rbなし.Text = "なし"
        Me.rbなし.UseVisualStyleBackColor = False
        '
        '点検結果
        '
        Me.点検結果.Controls.Add(Me.rb問題あり)
        Me.点検結果.Controls.Add(Me.rb問題なし)
        Me.点検結果.Location = New System.Drawing.Point(978, 2)
        Me.点検結果.Name = "点検結果"
        Me.点検結果.Size = New System.Drawing.Size(78, 44)
        Me.点検結果.TabIndex = 8
        Me.点検結果.TabStop = False
        '
        'rb問題あり
        '
        Me.rb問題あり.AutoSize = True
        Me.rb問題あり.BackColor = System.Drawing.Color.Transparent
        Me.rb問題あり.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb問題あり.Location = New System.Drawing.Point(5, 25)
        Me.rb問題あり.Name = "rb問題あり"
        Me.rb問題あり.Size = New System.Drawing.Size(71, 16)
        Me.rb問題あり.TabIndex = 1
        Me.rb問題あり.TabStop = True
        Me.rb問題あり.Tag = "点検結果,varchar,20,問題あり"
        Me.rb問題あり.Text = "問題あり"
        Me.rb問題あり.UseVisualStyleBackColor = False
        '
        'rb問題なし
        '
        Me.rb問題なし.AutoSize = True
        Me.rb問題なし.BackColor = System.Drawing.Color.Transparent
        Me.rb問題なし.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb問題なし.Location = New System.Drawing.Point(5, 7)
        Me.rb問題なし.Name = "rb問題なし"
        Me.rb問題なし.Size = New System.Drawing.Size(71, 16)
        Me.rb問題なし.TabIndex = 0
        Me.rb問題なし.TabStop = True
        Me.rb問題なし.Tag = "点検結果,varchar,20,問題なし"
        Me.rb問題なし.Text = "問題なし"
        Me.rb問題なし.UseVisualStyleBackColor = False
        '
        '今後の方針
        '
        Me.今後の方針.Controls.Add(Me.rb再検討)
        Me.今後の方針.Controls.Add(Me.rb継続)
        Me.今後の方針.Location = New System.Drawing.Point(1059, 2)
        Me.今後の方針.Name = "今後の方針"
        Me.今後の方針.Size = New System.Drawing.Size(62, 44)
        Me.今後の方針.TabIndex = 9
        Me.今後の方針.TabStop = False
        '
        'rb再検討
        '
        Me.rb再検討.AutoSize = True
        Me.rb再検討.BackColor = System.Drawing.Color.Transparent
        Me.rb再検討.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb再検討.Location = New System.Drawing.Point(5, 25)
        Me.rb再検討.Name = "rb再検討"
        Me.rb再検討.Size = New System.Drawing.Size(59, 16)
        Me.rb再検討.TabIndex = 1
        Me.rb再検討.TabStop = True
        Me.rb再検討.Tag = "今後の方針,varchar,20,再検討"
        Me.rb再検討.Text = "再検討"
        Me.rb再検討.UseVisualStyleBackColor = False
        '
        'rb継続
        '
        Me.rb継続.AutoSize = True
        Me.rb継続.BackColor = System.Drawing.Color.Transparent
        Me.rb継続.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb継続.Location = New System.Drawing.Point(5, 7)
        Me.rb継続.Name = "rb継続"
        Me.rb継続.Size = New System.Drawing.Size(47, 16)
        Me.rb継続.TabIndex = 0
        Me.rb継続.TabStop = True
        Me.rb継続.Tag = "今後の方針,varchar,20,継続"
        Me.rb継続.Text = "継続"
        Me.rb継続.UseVisualStyleBackColor = False
        '
        'Txt再検討の理由等
        '
        Me.Txt再検討の理由等.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt再検討の理由等.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.Txt再検討の理由等.Location = New System.Drawing.Point(1123, 3)
        Me.Txt再検討の理由等.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt再検討の理由等.MaxLength = 78
        Me.Txt再検討の理由等.Multiline = True
        Me.Txt再検討の理由等.Name = "Txt再検討の理由等"
        Me.Txt再検討の理由等.Size = New System.Drawing.Size(325, 42)
        Me.Txt再検討の理由等.TabIndex = 10
        Me.Txt再検討の理由等.Tag = "再検討の理由等,varchar,156,L3"
        Me.Txt再検討の理由等.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６"
        '
        'Myサービス計画_提供サービス計画書_福祉用具_選定福祉用具_行
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Pnl福祉用具選定)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "Myサービス計画_提供サービス計画書_福祉用具_選定福祉用具_行"
        Me.Size = New System.Drawing.Size(1460, 51)
        Me.Pnl行番号.ResumeLayout(False)
        Me.Pnl行番号.PerformLayout()
        Me.Pnl福祉用具選定.ResumeLayout(False)
        Me.Pnl福祉用具選定.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.利用状況の問題.ResumeLayout(False)
        Me.利用状況の問題.PerformLayout()
        Me.点検結果.ResumeLayout(False)
        Me.点検結果.PerformLayout()
        Me.今後の方針.ResumeLayout(False)
        Me.今後の方針.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Txt選定理由 As System.Windows.Forms.TextBox
    Friend WithEvents Pnl行番号 As System.Windows.Forms.Panel
    Friend WithEvents lbl行番号 As System.Windows.Forms.Label
    Friend WithEvents Pnl福祉用具選定 As System.Windows.Forms.Panel
    Friend WithEvents Txt単位数 As System.Windows.Forms.TextBox
    Friend WithEvents Hist品目 As System.Windows.Forms.ComboBox
    Friend WithEvents 利用開始日 As FirstCareV5.MyDate
    Friend WithEvents 利用状況の問題 As System.Windows.Forms.GroupBox
    Friend WithEvents rbあり As System.Windows.Forms.RadioButton
    Friend WithEvents rbなし As System.Windows.Forms.RadioButton
    Friend WithEvents 点検結果 As System.Windows.Forms.GroupBox
    Friend WithEvents rb問題あり As System.Windows.Forms.RadioButton
    Friend WithEvents rb問題なし As System.Windows.Forms.RadioButton
    Friend WithEvents 今後の方針 As System.Windows.Forms.GroupBox
    Friend WithEvents rb再検討 As System.Windows.Forms.RadioButton
    Friend WithEvents rb継続 As System.Windows.Forms.RadioButton
    Friend WithEvents Txt再検討の理由等 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btn品目選択 As System.Windows.Forms.Button
    Friend WithEvents Txt機種型式 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txt基準年月 As System.Windows.Forms.TextBox

End Class
