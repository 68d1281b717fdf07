<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg提供サービス計画書_訪問介護計画書_援助目標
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
        components = New System.ComponentModel.Container()
        grp長期目標 = New System.Windows.Forms.GroupBox()
        txt長期目標期間 = New System.Windows.Forms.TextBox()
        Label1 = New System.Windows.Forms.Label()
        txt長期目標 = New System.Windows.Forms.TextBox()
        grp短期目標 = New System.Windows.Forms.GroupBox()
        txt短期目標期間 = New System.Windows.Forms.TextBox()
        Label2 = New System.Windows.Forms.Label()
        txt短期目標 = New System.Windows.Forms.TextBox()
        btnOk = New System.Windows.Forms.Button()
        btnCancel = New System.Windows.Forms.Button()
        ttpContextText = New System.Windows.Forms.ToolTip(components)
        grp長期目標.SuspendLayout()
        grp短期目標.SuspendLayout()
        SuspendLayout()
        ' 
        ' grp長期目標
        ' 
        grp長期目標.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        grp長期目標.Controls.Add(txt長期目標期間)
        grp長期目標.Controls.Add(Label1)
        grp長期目標.Controls.Add(txt長期目標)
        grp長期目標.Location = New System.Drawing.Point(12, 15)
        grp長期目標.Name = "grp長期目標"
        grp長期目標.Size = New System.Drawing.Size(235, 299)
        grp長期目標.TabIndex = 0
        grp長期目標.TabStop = False
        grp長期目標.Text = "長期目標"
        ' 
        ' txt長期目標期間
        ' 
        txt長期目標期間.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        txt長期目標期間.Font = New System.Drawing.Font("ＭＳ ゴシック", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(128))
        txt長期目標期間.Location = New System.Drawing.Point(10, 256)
        txt長期目標期間.Multiline = True
        txt長期目標期間.Name = "txt長期目標期間"
        txt長期目標期間.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        txt長期目標期間.Size = New System.Drawing.Size(136, 31)
        txt長期目標期間.TabIndex = 2
        txt長期目標期間.Tag = "長期目標_期間,varchar,50"
        txt長期目標期間.Text = "平成28年05月02日～" & ControlChars.CrLf & "平成29年04月30日"
        ' 
        ' Label1
        ' 
        Label1.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(9, 241)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(29, 12)
        Label1.TabIndex = 1
        Label1.Text = "期間"
        ' 
        ' txt長期目標
        ' 
        txt長期目標.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        txt長期目標.Font = New System.Drawing.Font("ＭＳ ゴシック", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(128))
        txt長期目標.ImeMode = System.Windows.Forms.ImeMode.[On]
        txt長期目標.Location = New System.Drawing.Point(10, 23)
        txt長期目標.Multiline = True
        txt長期目標.Name = "txt長期目標"
        txt長期目標.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        txt長期目標.Size = New System.Drawing.Size(207, 207)
        txt長期目標.TabIndex = 0
        txt長期目標.Tag = "長期目標,varchar,4000"
        txt長期目標.Text = "112233445566778899001122334455667788990011223344556677889900"
        ' 
        ' grp短期目標
        ' 
        grp短期目標.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        grp短期目標.Controls.Add(txt短期目標期間)
        grp短期目標.Controls.Add(Label2)
        grp短期目標.Controls.Add(txt短期目標)
        grp短期目標.Location = New System.Drawing.Point(264, 15)
        grp短期目標.Name = "grp短期目標"
        grp短期目標.Size = New System.Drawing.Size(262, 299)
        grp短期目標.TabIndex = 1
        grp短期目標.TabStop = False
        grp短期目標.Text = "短期目標"
        ' 
        ' txt短期目標期間
        ' 
        txt短期目標期間.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        txt短期目標期間.Font = New System.Drawing.Font("ＭＳ ゴシック", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(128))
        txt短期目標期間.Location = New System.Drawing.Point(10, 257)
        txt短期目標期間.Multiline = True
        txt短期目標期間.Name = "txt短期目標期間"
        txt短期目標期間.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        txt短期目標期間.Size = New System.Drawing.Size(136, 31)
        txt短期目標期間.TabIndex = 2
        txt短期目標期間.Tag = "短期目標_期間,varchar,50"
        txt短期目標期間.Text = "平成28年05月02日～" & ControlChars.CrLf & "平成29年04月30日"
        ' 
        ' Label2
        ' 
        Label2.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(12, 241)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(29, 12)
        Label2.TabIndex = 1
        Label2.Text = "期間"
        ' 
        ' txt短期目標
        ' 
        txt短期目標.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        txt短期目標.Font = New System.Drawing.Font("ＭＳ ゴシック", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(128))
        txt短期目標.ImeMode = System.Windows.Forms.ImeMode.[On]
        txt短期目標.Location = New System.Drawing.Point(10, 23)
        txt短期目標.MaxLength = 2000
        txt短期目標.Multiline = True
        txt短期目標.Name = "txt短期目標"
        txt短期目標.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        txt短期目標.Size = New System.Drawing.Size(231, 207)
        txt短期目標.TabIndex = 0
        txt短期目標.Tag = "短期目標,varchar,2000"
        txt短期目標.Text = "112233445566778899001122334455667788990011223344556677889900"
        ' 
        ' btnOk
        ' 
        btnOk.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        btnOk.Location = New System.Drawing.Point(365, 325)
        btnOk.Name = "btnOk"
        btnOk.Size = New System.Drawing.Size(75, 23)
        btnOk.TabIndex = 2
        btnOk.Text = "OK"
        btnOk.UseVisualStyleBackColor = True
        ' 
        ' btnCancel
        ' 
        btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        btnCancel.Location = New System.Drawing.Point(456, 325)
        btnCancel.Name = "btnCancel"
        btnCancel.Size = New System.Drawing.Size(75, 23)
        btnCancel.TabIndex = 3
        btnCancel.Text = "キャンセル"
        btnCancel.UseVisualStyleBackColor = True
        ' 
        ' Dlg提供サービス計画書_訪問介護計画書_援助目標
        ' 
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        ClientSize = New System.Drawing.Size(543, 360)
        Controls.Add(btnCancel)
        Controls.Add(btnOk)
        Controls.Add(grp短期目標)
        Controls.Add(grp長期目標)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "Dlg提供サービス計画書_訪問介護計画書_援助目標"
        StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Text = "援助目標編集"
        grp長期目標.ResumeLayout(False)
        grp長期目標.PerformLayout()
        grp短期目標.ResumeLayout(False)
        grp短期目標.PerformLayout()
        ResumeLayout(False)
    End Sub
    Friend WithEvents grp長期目標 As System.Windows.Forms.GroupBox
    Friend WithEvents txt長期目標 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grp短期目標 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt短期目標 As System.Windows.Forms.TextBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txt長期目標期間 As System.Windows.Forms.TextBox
    Friend WithEvents txt短期目標期間 As System.Windows.Forms.TextBox
    Friend WithEvents ttpContextText As ToolTip
End Class
