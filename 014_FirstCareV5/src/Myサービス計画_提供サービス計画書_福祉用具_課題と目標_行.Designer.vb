<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Myサービス計画_提供サービス計画書_福祉用具_課題と目標_行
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
        Me.Txt目標 = New System.Windows.Forms.TextBox()
        Me.Pnl行番号 = New System.Windows.Forms.Panel()
        Me.lbl行番号 = New System.Windows.Forms.Label()
        Me.Pnl課題と目標 = New System.Windows.Forms.Panel()
        Me.Txt課題 = New System.Windows.Forms.TextBox()
        Me.達成度 = New System.Windows.Forms.GroupBox()
        Me.rb一部達成 = New System.Windows.Forms.RadioButton()
        Me.rb未達成 = New System.Windows.Forms.RadioButton()
        Me.rb達成 = New System.Windows.Forms.RadioButton()
        Me.Txt詳細 = New System.Windows.Forms.TextBox()
        Me.Pnl行番号.SuspendLayout()
        Me.Pnl課題と目標.SuspendLayout()
        Me.達成度.SuspendLayout()
        Me.SuspendLayout()
        '
        'Txt目標
        '
        Me.Txt目標.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt目標.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.Txt目標.Location = New System.Drawing.Point(334, 2)
        Me.Txt目標.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt目標.MaxLength = 102
        Me.Txt目標.Multiline = True
        Me.Txt目標.Name = "Txt目標"
        Me.Txt目標.Size = New System.Drawing.Size(418, 44)
        Me.Txt目標.TabIndex = 2
        Me.Txt目標.Tag = "福祉用具利用目標,varchar,222,L3"
        Me.Txt目標.Text = "12345678901234567890123456789012345678901234567890123456789012345678901234567890"
        '
        'Pnl行番号
        '
        Me.Pnl行番号.BackColor = System.Drawing.Color.Transparent
        Me.Pnl行番号.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl行番号.Controls.Add(Me.lbl行番号)
        Me.Pnl行番号.Location = New System.Drawing.Point(1, 2)
        Me.Pnl行番号.Margin = New System.Windows.Forms.Padding(0)
        Me.Pnl行番号.Name = "Pnl行番号"
        Me.Pnl行番号.Size = New System.Drawing.Size(29, 44)
        Me.Pnl行番号.TabIndex = 4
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
        'Pnl課題と目標
        '
        Me.Pnl課題と目標.AutoSize = True
        Me.Pnl課題と目標.BackColor = System.Drawing.Color.Transparent
        Me.Pnl課題と目標.Controls.Add(Me.Txt課題)
        Me.Pnl課題と目標.Controls.Add(Me.達成度)
        Me.Pnl課題と目標.Controls.Add(Me.Txt詳細)
        Me.Pnl課題と目標.Controls.Add(Me.Txt目標)
        Me.Pnl課題と目標.Controls.Add(Me.Pnl行番号)
        Me.Pnl課題と目標.Location = New System.Drawing.Point(1, 1)
        Me.Pnl課題と目標.Margin = New System.Windows.Forms.Padding(1)
        Me.Pnl課題と目標.Name = "Pnl課題と目標"
        Me.Pnl課題と目標.Size = New System.Drawing.Size(1208, 49)
        Me.Pnl課題と目標.TabIndex = 7
        '
        'Txt課題
        '
        Me.Txt課題.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.Txt課題.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.Txt課題.Location = New System.Drawing.Point(33, 2)
        Me.Txt課題.MaxLength = 72
        Me.Txt課題.Multiline = True
        Me.Txt課題.Name = "Txt課題"
        Me.Txt課題.Size = New System.Drawing.Size(298, 44)
        Me.Txt課題.TabIndex = 1
        Me.Txt課題.Tag = "生活全般の課題_ニーズ_福祉用具が必要な理由,varchar,152,L3"
        Me.Txt課題.Text = "12345678901234567890123456789012345678901234567890"
        '
        '達成度
        '
        Me.達成度.BackColor = System.Drawing.Color.Transparent
        Me.達成度.Controls.Add(Me.rb一部達成)
        Me.達成度.Controls.Add(Me.rb未達成)
        Me.達成度.Controls.Add(Me.rb達成)
        Me.達成度.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.達成度.Location = New System.Drawing.Point(760, -1)
        Me.達成度.Margin = New System.Windows.Forms.Padding(0)
        Me.達成度.Name = "達成度"
        Me.達成度.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.達成度.Size = New System.Drawing.Size(75, 48)
        Me.達成度.TabIndex = 3
        Me.達成度.TabStop = False
        Me.達成度.Tag = ""
        '
        'rb一部達成
        '
        Me.rb一部達成.AutoSize = True
        Me.rb一部達成.BackColor = System.Drawing.Color.Transparent
        Me.rb一部達成.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.5!)
        Me.rb一部達成.Location = New System.Drawing.Point(3, 19)
        Me.rb一部達成.Margin = New System.Windows.Forms.Padding(0)
        Me.rb一部達成.Name = "rb一部達成"
        Me.rb一部達成.Size = New System.Drawing.Size(71, 16)
        Me.rb一部達成.TabIndex = 1
        Me.rb一部達成.TabStop = True
        Me.rb一部達成.Tag = "達成度"
        Me.rb一部達成.Text = "一部達成"
        Me.rb一部達成.UseVisualStyleBackColor = False
        '
        'rb未達成
        '
        Me.rb未達成.AutoSize = True
        Me.rb未達成.BackColor = System.Drawing.Color.Transparent
        Me.rb未達成.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.5!)
        Me.rb未達成.Location = New System.Drawing.Point(3, 34)
        Me.rb未達成.Margin = New System.Windows.Forms.Padding(0)
        Me.rb未達成.Name = "rb未達成"
        Me.rb未達成.Size = New System.Drawing.Size(59, 16)
        Me.rb未達成.TabIndex = 2
        Me.rb未達成.TabStop = True
        Me.rb未達成.Tag = "達成度"
        Me.rb未達成.Text = "未達成"
        Me.rb未達成.UseVisualStyleBackColor = False
        '
        'rb達成
        '
        Me.rb達成.AutoSize = True
        Me.rb達成.BackColor = System.Drawing.Color.Transparent
        Me.rb達成.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.rb達成.Location = New System.Drawing.Point(3, 5)
        Me.rb達成.Margin = New System.Windows.Forms.Padding(0)
        Me.rb達成.Name = "rb達成"
        Me.rb達成.Size = New System.Drawing.Size(47, 16)
        Me.rb達成.TabIndex = 0
        Me.rb達成.TabStop = True
        Me.rb達成.Tag = "達成度"
        Me.rb達成.Text = "達成"
        Me.rb達成.UseVisualStyleBackColor = False
        '
        'Txt詳細
        '
        Me.Txt詳細.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt詳細.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.Txt詳細.Location = New System.Drawing.Point(841, 5)
        Me.Txt詳細.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt詳細.MaxLength = 84
        Me.Txt詳細.Multiline = True
        Me.Txt詳細.Name = "Txt詳細"
        Me.Txt詳細.Size = New System.Drawing.Size(352, 44)
        Me.Txt詳細.TabIndex = 4
        Me.Txt詳細.Tag = "達成状況詳細,varchar,168,L3"
        Me.Txt詳細.Text = "12345678901234567890123456789012345678901234567890123456789012345678901234567890"
        '
        'Myサービス計画_提供サービス計画書_福祉用具_課題と目標_行
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Pnl課題と目標)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "Myサービス計画_提供サービス計画書_福祉用具_課題と目標_行"
        Me.Size = New System.Drawing.Size(1215, 51)
        Me.Pnl行番号.ResumeLayout(False)
        Me.Pnl行番号.PerformLayout()
        Me.Pnl課題と目標.ResumeLayout(False)
        Me.Pnl課題と目標.PerformLayout()
        Me.達成度.ResumeLayout(False)
        Me.達成度.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Txt目標 As System.Windows.Forms.TextBox
    Friend WithEvents Pnl行番号 As System.Windows.Forms.Panel
    Friend WithEvents lbl行番号 As System.Windows.Forms.Label
    Friend WithEvents Pnl課題と目標 As System.Windows.Forms.Panel
    Friend WithEvents Txt課題 As System.Windows.Forms.TextBox
    Friend WithEvents rb一部達成 As System.Windows.Forms.RadioButton
    Friend WithEvents rb未達成 As System.Windows.Forms.RadioButton
    Friend WithEvents rb達成 As System.Windows.Forms.RadioButton
    Friend WithEvents Txt詳細 As System.Windows.Forms.TextBox
    Friend WithEvents 達成度 As System.Windows.Forms.GroupBox

End Class
