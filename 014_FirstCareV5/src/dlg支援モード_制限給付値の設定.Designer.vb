<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg支援モード_制限給付値の設定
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbl区分支給限度単位数 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbl要介護度 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.MyNumeric1 = New FirstCareV5.MyNumeric()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl合計_給付管理単位数 = New System.Windows.Forms.Label()
        Me.zBase見出し = New System.Windows.Forms.Panel()
        Me.lblメッセージ = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.My一覧SelectListコントロール付き1 = New FirstCareV5.My一覧SelectListコントロール付き()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.zBase見出し.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(696, 240)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "給付管理単位："
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(210, 177)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(119, 12)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "区分支給限度単位数："
        '
        'lbl区分支給限度単位数
        '
        Me.lbl区分支給限度単位数.Location = New System.Drawing.Point(335, 176)
        Me.lbl区分支給限度単位数.Name = "lbl区分支給限度単位数"
        Me.lbl区分支給限度単位数.Size = New System.Drawing.Size(68, 17)
        Me.lbl区分支給限度単位数.TabIndex = 16
        Me.lbl区分支給限度単位数.Text = "99,999"
        Me.lbl区分支給限度単位数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(497, 11)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 23)
        Me.Button1.TabIndex = 18
        Me.Button1.Text = "優先度 高↑"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(601, 11)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 23)
        Me.Button2.TabIndex = 19
        Me.Button2.Text = "優先度 低↓"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(0, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(763, 12)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "優先　サービス種類　　　　　事業所番号　　サービス事業所　　　　　　　　　　　　　　　 " & _
    "　　　(サービスコード) 　　 給付管理対象内 － 給付管理 ＝ 自費単位数"
        '
        'lbl要介護度
        '
        Me.lbl要介護度.Location = New System.Drawing.Point(405, 175)
        Me.lbl要介護度.Name = "lbl要介護度"
        Me.lbl要介護度.Size = New System.Drawing.Size(75, 18)
        Me.lbl要介護度.TabIndex = 21
        Me.lbl要介護度.Text = "(事業対象者)"
        Me.lbl要介護度.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.MyNumeric1)
        Me.GroupBox1.Location = New System.Drawing.Point(40, 197)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(265, 67)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "給付管理単位の設定"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(179, 22)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(66, 23)
        Me.Button3.TabIndex = 19
        Me.Button3.Text = "設定"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'MyNumeric1
        '
        Me.MyNumeric1._MyToolTip = ""
        Me.MyNumeric1.BackColor = System.Drawing.Color.White
        Me.MyNumeric1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric1.Isピリオドを許可する = True
        Me.MyNumeric1.Isマイナスを許可する = True
        Me.MyNumeric1.Location = New System.Drawing.Point(97, 24)
        Me.MyNumeric1.Name = "MyNumeric1"
        Me.MyNumeric1.Size = New System.Drawing.Size(68, 16)
        Me.MyNumeric1.TabIndex = 4
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(369, 11)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(79, 23)
        Me.Button4.TabIndex = 23
        Me.Button4.Text = "優先度クリア"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(609, 175)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 17)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "99,999 単位"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl合計_給付管理単位数
        '
        Me.lbl合計_給付管理単位数.Location = New System.Drawing.Point(474, 176)
        Me.lbl合計_給付管理単位数.Name = "lbl合計_給付管理単位数"
        Me.lbl合計_給付管理単位数.Size = New System.Drawing.Size(68, 17)
        Me.lbl合計_給付管理単位数.TabIndex = 25
        Me.lbl合計_給付管理単位数.Text = "99,999 単位"
        Me.lbl合計_給付管理単位数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'zBase見出し
        '
        Me.zBase見出し.BackColor = System.Drawing.SystemColors.Control
        Me.zBase見出し.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.zBase見出し.Controls.Add(Me.Label6)
        Me.zBase見出し.Location = New System.Drawing.Point(25, 39)
        Me.zBase見出し.Name = "zBase見出し"
        Me.zBase見出し.Size = New System.Drawing.Size(785, 23)
        Me.zBase見出し.TabIndex = 26
        '
        'lblメッセージ
        '
        Me.lblメッセージ.ForeColor = System.Drawing.Color.Green
        Me.lblメッセージ.Location = New System.Drawing.Point(54, 245)
        Me.lblメッセージ.Name = "lblメッセージ"
        Me.lblメッセージ.Size = New System.Drawing.Size(204, 14)
        Me.lblメッセージ.TabIndex = 27
        Me.lblメッセージ.Text = "メッセージ"
        Me.lblメッセージ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'My一覧SelectListコントロール付き1
        '
        Me.My一覧SelectListコントロール付き1._Button_X = 0
        Me.My一覧SelectListコントロール付き1.Location = New System.Drawing.Point(25, 67)
        Me.My一覧SelectListコントロール付き1.Name = "My一覧SelectListコントロール付き1"
        Me.My一覧SelectListコントロール付き1.Size = New System.Drawing.Size(785, 102)
        Me.My一覧SelectListコントロール付き1.TabIndex = 17
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(357, 218)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(386, 14)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "※ 定率・定額の総合事業サービスの超過単位数の設定はお問い合わせください"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dlg支援モード_制限給付値の設定
        '
        Me.AcceptButton = Me.Button3
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(851, 274)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblメッセージ)
        Me.Controls.Add(Me.zBase見出し)
        Me.Controls.Add(Me.lbl合計_給付管理単位数)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lbl要介護度)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.My一覧SelectListコントロール付き1)
        Me.Controls.Add(Me.lbl区分支給限度単位数)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg支援モード_制限給付値の設定"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "超過単位数の調整"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.zBase見出し.ResumeLayout(False)
        Me.zBase見出し.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MyNumeric1 As FirstCareV5.MyNumeric
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbl区分支給限度単位数 As System.Windows.Forms.Label
    Friend WithEvents My一覧SelectListコントロール付き1 As My一覧SelectListコントロール付き
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl要介護度 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl合計_給付管理単位数 As System.Windows.Forms.Label
    Friend WithEvents zBase見出し As System.Windows.Forms.Panel
    Friend WithEvents lblメッセージ As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
