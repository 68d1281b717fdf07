<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg利用管理詳細設定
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.lbl金額 = New System.Windows.Forms.Label()
        Me.lbl税込み = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.num個数 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl課金名称 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.zBase個数 = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl見出し = New System.Windows.Forms.Label()
        Me.lbl見出し_内容 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.zBase本体 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.num金額 = New FirstCareV5.MyNumeric()
        Me.hist本体金額 = New FirstCareV5.MyHistoryCombo()
        Me.histコメント = New FirstCareV5.MyHistoryCombo()
        Me.hist金額 = New FirstCareV5.MyHistoryCombo()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.zBase個数.SuspendLayout()
        Me.zBase本体.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(144, 202)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(145, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(66, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "登録"
        Me.OK_Button.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(75, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'lbl金額
        '
        Me.lbl金額.AutoSize = True
        Me.lbl金額.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl金額.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.lbl金額.ForeColor = System.Drawing.Color.Black
        Me.lbl金額.Location = New System.Drawing.Point(61, 74)
        Me.lbl金額.Name = "lbl金額"
        Me.lbl金額.Size = New System.Drawing.Size(29, 12)
        Me.lbl金額.TabIndex = 301
        Me.lbl金額.Text = "金額"
        '
        'lbl税込み
        '
        Me.lbl税込み.AutoSize = True
        Me.lbl税込み.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl税込み.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl税込み.ForeColor = System.Drawing.Color.Black
        Me.lbl税込み.Location = New System.Drawing.Point(199, 75)
        Me.lbl税込み.Name = "lbl税込み"
        Me.lbl税込み.Size = New System.Drawing.Size(52, 12)
        Me.lbl税込み.TabIndex = 302
        Me.lbl税込み.Text = "（税込み）"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label40.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Gray
        Me.Label40.Location = New System.Drawing.Point(12, 46)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(85, 16)
        Me.Label40.TabIndex = 304
        Me.Label40.Text = "課金名称："
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(15, 205)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(59, 20)
        Me.btn削除.TabIndex = 398
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        '
        'num個数
        '
        Me.num個数.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.num個数.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.num個数.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.num個数.Location = New System.Drawing.Point(74, 4)
        Me.num個数.MaxLength = 4
        Me.num個数.Name = "num個数"
        Me.num個数.Size = New System.Drawing.Size(41, 23)
        Me.num個数.TabIndex = 400
        Me.num個数.Tag = "課金コード,varchar,6"
        Me.num個数.Text = "1234"
        Me.num個数.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(3, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 399
        Me.Label1.Text = "個数／回数"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(119, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 12)
        Me.Label2.TabIndex = 401
        Me.Label2.Text = "（随時のみ）"
        '
        'lbl課金名称
        '
        Me.lbl課金名称.AutoSize = True
        Me.lbl課金名称.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl課金名称.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl課金名称.ForeColor = System.Drawing.Color.Gray
        Me.lbl課金名称.Location = New System.Drawing.Point(96, 46)
        Me.lbl課金名称.Name = "lbl課金名称"
        Me.lbl課金名称.Size = New System.Drawing.Size(128, 16)
        Me.lbl課金名称.TabIndex = 402
        Me.lbl課金名称.Text = "xxxxxx ＸＸＸＸＸＸ"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(41, 159)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 12)
        Me.Label3.TabIndex = 404
        Me.Label3.Text = "コメント："
        '
        'zBase個数
        '
        Me.zBase個数.Controls.Add(Me.Label1)
        Me.zBase個数.Controls.Add(Me.num個数)
        Me.zBase個数.Controls.Add(Me.Label2)
        Me.zBase個数.Location = New System.Drawing.Point(99, 93)
        Me.zBase個数.Name = "zBase個数"
        Me.zBase個数.Size = New System.Drawing.Size(187, 31)
        Me.zBase個数.TabIndex = 406
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.CadetBlue
        Me.Label4.Location = New System.Drawing.Point(58, 181)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(231, 12)
        Me.Label4.TabIndex = 407
        Me.Label4.Text = "※ 利用者請求書／領収書に印刷されます"
        '
        'lbl見出し
        '
        Me.lbl見出し.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl見出し.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl見出し.ForeColor = System.Drawing.Color.Gray
        Me.lbl見出し.Location = New System.Drawing.Point(12, 18)
        Me.lbl見出し.Name = "lbl見出し"
        Me.lbl見出し.Size = New System.Drawing.Size(85, 16)
        Me.lbl見出し.TabIndex = 408
        Me.lbl見出し.Text = "見出し："
        Me.lbl見出し.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl見出し_内容
        '
        Me.lbl見出し_内容.AutoSize = True
        Me.lbl見出し_内容.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl見出し_内容.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl見出し_内容.ForeColor = System.Drawing.Color.Gray
        Me.lbl見出し_内容.Location = New System.Drawing.Point(96, 18)
        Me.lbl見出し_内容.Name = "lbl見出し_内容"
        Me.lbl見出し_内容.Size = New System.Drawing.Size(89, 16)
        Me.lbl見出し_内容.TabIndex = 409
        Me.lbl見出し_内容.Text = "見出し内容"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(138, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 12)
        Me.Label6.TabIndex = 405
        Me.Label6.Text = "（本体）"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(0, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 404
        Me.Label5.Text = "金額"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(138, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 12)
        Me.Label8.TabIndex = 408
        Me.Label8.Text = "（税込み）"
        '
        'zBase本体
        '
        Me.zBase本体.Controls.Add(Me.Label7)
        Me.zBase本体.Controls.Add(Me.num金額)
        Me.zBase本体.Controls.Add(Me.Label8)
        Me.zBase本体.Controls.Add(Me.hist本体金額)
        Me.zBase本体.Controls.Add(Me.Label5)
        Me.zBase本体.Controls.Add(Me.Label6)
        Me.zBase本体.Location = New System.Drawing.Point(63, 70)
        Me.zBase本体.Name = "zBase本体"
        Me.zBase本体.Size = New System.Drawing.Size(191, 44)
        Me.zBase本体.TabIndex = 410
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(1, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 410
        Me.Label7.Text = "金額"
        '
        'num金額
        '
        Me.num金額._MyToolTip = ""
        Me.num金額.BackColor = System.Drawing.SystemColors.Window
        Me.num金額.Enabled = False
        Me.num金額.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.num金額.Isピリオドを許可する = True
        Me.num金額.Isマイナスを許可する = True
        Me.num金額.Location = New System.Drawing.Point(38, 23)
        Me.num金額.Name = "num金額"
        Me.num金額.Size = New System.Drawing.Size(99, 19)
        Me.num金額.TabIndex = 409
        Me.num金額.Tag = "金額,int"
        '
        'hist本体金額
        '
        Me.hist本体金額._MyMax漢字文字数 = 8
        Me.hist本体金額._Myかな漢字モード = False
        Me.hist本体金額._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist本体金額._Myツールチップ = Nothing
        Me.hist本体金額._Myデータ取得または設定 = ""
        Me.hist本体金額._Myヒストリ項目名 = Nothing
        Me.hist本体金額.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.hist本体金額.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.hist本体金額.Location = New System.Drawing.Point(38, 0)
        Me.hist本体金額.Name = "hist本体金額"
        Me.hist本体金額.Size = New System.Drawing.Size(99, 20)
        Me.hist本体金額.TabIndex = 406
        '
        'histコメント
        '
        Me.histコメント._MyMax漢字文字数 = 50
        Me.histコメント._Myかな漢字モード = True
        Me.histコメント._Myかな漢字モード_半角カタカナ固定 = False
        Me.histコメント._Myツールチップ = Nothing
        Me.histコメント._Myデータ取得または設定 = ""
        Me.histコメント._Myヒストリ項目名 = "有料サービス_コメント"
        Me.histコメント.BackColor = System.Drawing.Color.White
        Me.histコメント.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.histコメント.Location = New System.Drawing.Point(96, 156)
        Me.histコメント.Name = "histコメント"
        Me.histコメント.Size = New System.Drawing.Size(190, 20)
        Me.histコメント.TabIndex = 405
        '
        'hist金額
        '
        Me.hist金額._MyMax漢字文字数 = 8
        Me.hist金額._Myかな漢字モード = False
        Me.hist金額._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist金額._Myツールチップ = Nothing
        Me.hist金額._Myデータ取得または設定 = ""
        Me.hist金額._Myヒストリ項目名 = Nothing
        Me.hist金額.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.hist金額.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.hist金額.Location = New System.Drawing.Point(99, 70)
        Me.hist金額.Name = "hist金額"
        Me.hist金額.Size = New System.Drawing.Size(99, 20)
        Me.hist金額.TabIndex = 403
        '
        'dlg利用管理詳細設定
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(301, 241)
        Me.Controls.Add(Me.zBase本体)
        Me.Controls.Add(Me.lbl見出し_内容)
        Me.Controls.Add(Me.lbl見出し)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.zBase個数)
        Me.Controls.Add(Me.histコメント)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.hist金額)
        Me.Controls.Add(Me.lbl課金名称)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.lbl金額)
        Me.Controls.Add(Me.lbl税込み)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg利用管理詳細設定"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "課金設定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.zBase個数.ResumeLayout(False)
        Me.zBase個数.PerformLayout()
        Me.zBase本体.ResumeLayout(False)
        Me.zBase本体.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lbl金額 As System.Windows.Forms.Label
    Friend WithEvents lbl税込み As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents num個数 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl課金名称 As System.Windows.Forms.Label
    Friend WithEvents hist金額 As MyHistoryCombo
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents histコメント As MyHistoryCombo
    Friend WithEvents zBase個数 As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し As System.Windows.Forms.Label
    Friend WithEvents lbl見出し_内容 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents hist本体金額 As MyHistoryCombo
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents zBase本体 As System.Windows.Forms.Panel
    Friend WithEvents num金額 As MyNumeric
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
