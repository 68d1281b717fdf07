<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg利用提供票_送信票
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
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.OK_Button = New System.Windows.Forms.Button
        Me.lblコメント = New System.Windows.Forms.Label
        Me.txtコメント = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.lbl対象年月 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.chk明細出力 = New System.Windows.Forms.CheckBox
        Me.btn印刷詳細設定 = New System.Windows.Forms.Button
        Me.chk送信票出力 = New System.Windows.Forms.CheckBox
        Me.ucFaX送信元Selector = New FirstCareV5.FAX送信元Selector
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(592, 442)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(91, 25)
        Me.Cancel_Button.TabIndex = 10
        Me.Cancel_Button.Text = "キャンセル"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK_Button.Location = New System.Drawing.Point(464, 442)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(119, 25)
        Me.OK_Button.TabIndex = 9
        Me.OK_Button.Text = "次へ（FAXプレビュー）"
        '
        'lblコメント
        '
        Me.lblコメント.AutoSize = True
        Me.lblコメント.Location = New System.Drawing.Point(12, 68)
        Me.lblコメント.Name = "lblコメント"
        Me.lblコメント.Size = New System.Drawing.Size(38, 12)
        Me.lblコメント.TabIndex = 3
        Me.lblコメント.Text = "コメント"
        '
        'txtコメント
        '
        Me.txtコメント.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtコメント.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtコメント.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtコメント.Location = New System.Drawing.Point(116, 68)
        Me.txtコメント.MaxLength = 4000
        Me.txtコメント.Multiline = True
        Me.txtコメント.Name = "txtコメント"
        Me.txtコメント.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtコメント.Size = New System.Drawing.Size(567, 129)
        Me.txtコメント.TabIndex = 4
        Me.txtコメント.Text = "★平成２５年０１月分のサービス実績報告を送付いたします。１２３４５６７８９０１２３４５６７"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "対象年月"
        '
        'lbl対象年月
        '
        Me.lbl対象年月.AutoSize = True
        Me.lbl対象年月.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl対象年月.Location = New System.Drawing.Point(114, 20)
        Me.lbl対象年月.Name = "lbl対象年月"
        Me.lbl対象年月.Size = New System.Drawing.Size(97, 13)
        Me.lbl対象年月.TabIndex = 1
        Me.lbl対象年月.Text = "!平成２４年４月"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 410)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "設定"
        '
        'chk明細出力
        '
        Me.chk明細出力.AutoSize = True
        Me.chk明細出力.Checked = True
        Me.chk明細出力.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk明細出力.Location = New System.Drawing.Point(115, 410)
        Me.chk明細出力.Name = "chk明細出力"
        Me.chk明細出力.Size = New System.Drawing.Size(175, 16)
        Me.chk明細出力.TabIndex = 7
        Me.chk明細出力.Text = "利用者ごとの単位数を印刷する"
        Me.chk明細出力.UseVisualStyleBackColor = True
        '
        'btn印刷詳細設定
        '
        Me.btn印刷詳細設定.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn印刷詳細設定.Location = New System.Drawing.Point(14, 442)
        Me.btn印刷詳細設定.Name = "btn印刷詳細設定"
        Me.btn印刷詳細設定.Size = New System.Drawing.Size(126, 25)
        Me.btn印刷詳細設定.TabIndex = 8
        Me.btn印刷詳細設定.Text = "出力内容の詳細設定"
        '
        'chk送信票出力
        '
        Me.chk送信票出力.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk送信票出力.AutoSize = True
        Me.chk送信票出力.Location = New System.Drawing.Point(571, 20)
        Me.chk送信票出力.Name = "chk送信票出力"
        Me.chk送信票出力.Size = New System.Drawing.Size(112, 16)
        Me.chk送信票出力.TabIndex = 2
        Me.chk送信票出力.Text = "送信票を出力する"
        Me.chk送信票出力.UseVisualStyleBackColor = True
        '
        'ucFaX送信元Selector
        '
        Me.ucFaX送信元Selector.Location = New System.Drawing.Point(13, 231)
        Me.ucFaX送信元Selector.Name = "ucFaX送信元Selector"
        Me.ucFaX送信元Selector.Size = New System.Drawing.Size(567, 162)
        Me.ucFaX送信元Selector.TabIndex = 5
        Me.ucFaX送信元Selector.送信元事業所名 = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８"
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(12, 396)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(671, 2)
        Me.Label1.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 12)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "【送信票の設定】"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 210)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 12)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "【送信元の指定】"
        '
        'dlg利用提供票_送信票
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(698, 481)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chk送信票出力)
        Me.Controls.Add(Me.btn印刷詳細設定)
        Me.Controls.Add(Me.ucFaX送信元Selector)
        Me.Controls.Add(Me.chk明細出力)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lbl対象年月)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtコメント)
        Me.Controls.Add(Me.lblコメント)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg利用提供票_送信票"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FAX送信票設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents lblコメント As System.Windows.Forms.Label
    Friend WithEvents txtコメント As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl対象年月 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chk明細出力 As System.Windows.Forms.CheckBox
    Friend WithEvents ucFaX送信元Selector As FirstCareV5.FAX送信元Selector
    Friend WithEvents btn印刷詳細設定 As System.Windows.Forms.Button
    Friend WithEvents chk送信票出力 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
