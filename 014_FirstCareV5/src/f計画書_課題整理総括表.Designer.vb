<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f計画書_課題整理総括表
    Inherits System.Windows.Forms.Form

    ' Plain form of c計画書_課題整理総括表: the user panel, the plan list, the command buttons, the plan pages' buttons (My居宅_計画書PageButton, as 計画書1 has) and one input per field of the sheet, and a grid
    ' for each of its detail lists (状況事実, 備考, 見通し, 課題).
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
        Me.My居宅_計画書PageButton1 = New FirstCareV5.My居宅_計画書PageButton()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.lbl作成日 = New System.Windows.Forms.Label()
        Me.cmb作成日 = New System.Windows.Forms.ComboBox()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.pnl項目 = New System.Windows.Forms.Panel()
        Me.txt阻害要因1 = New System.Windows.Forms.TextBox()
        Me.lbltxt阻害要因1 = New System.Windows.Forms.Label()
        Me.txt阻害要因2 = New System.Windows.Forms.TextBox()
        Me.lbltxt阻害要因2 = New System.Windows.Forms.Label()
        Me.txt阻害要因3 = New System.Windows.Forms.TextBox()
        Me.lbltxt阻害要因3 = New System.Windows.Forms.Label()
        Me.txt阻害要因4 = New System.Windows.Forms.TextBox()
        Me.lbltxt阻害要因4 = New System.Windows.Forms.Label()
        Me.txt阻害要因5 = New System.Windows.Forms.TextBox()
        Me.lbltxt阻害要因5 = New System.Windows.Forms.Label()
        Me.txt阻害要因6 = New System.Windows.Forms.TextBox()
        Me.lbltxt阻害要因6 = New System.Windows.Forms.Label()
        Me.txt意向 = New System.Windows.Forms.TextBox()
        Me.lbltxt意向 = New System.Windows.Forms.Label()
        Me.dgv状況事実 = New System.Windows.Forms.DataGridView()
        Me.dgv備考 = New System.Windows.Forms.DataGridView()
        Me.dgv見通し = New System.Windows.Forms.DataGridView()
        Me.dgv課題 = New System.Windows.Forms.DataGridView()
        Me.pnl項目.SuspendLayout()
        Me.SuspendLayout()
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Size = New System.Drawing.Size(760, 56)
        '
        'lbl作成日
        '
        Me.lbl作成日.Name = "lbl作成日"
        Me.lbl作成日.AutoSize = True
        Me.lbl作成日.Location = New System.Drawing.Point(8, 108)
        Me.lbl作成日.Text = "計画書"
        '
        'cmb作成日
        '
        Me.cmb作成日.Name = "cmb作成日"
        Me.cmb作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb作成日.Location = New System.Drawing.Point(52, 105)
        Me.cmb作成日.Size = New System.Drawing.Size(180, 20)
        Me.cmb作成日.Tag = ""
        '
        'btn保存
        '
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Location = New System.Drawing.Point(238, 104)
        Me.btn保存.Size = New System.Drawing.Size(80, 24)
        Me.btn保存.Text = "保存"
        Me.btn保存.Tag = "保存"
        '
        'btn削除
        '
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Location = New System.Drawing.Point(324, 104)
        Me.btn削除.Size = New System.Drawing.Size(80, 24)
        Me.btn削除.Text = "削除"
        Me.btn削除.Tag = "削除"
        '
        'btn印刷
        '
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Location = New System.Drawing.Point(410, 104)
        Me.btn印刷.Size = New System.Drawing.Size(80, 24)
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.Tag = "印刷"
        '
        'pnl項目
        '
        Me.pnl項目.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl項目.AutoScroll = True
        Me.pnl項目.Location = New System.Drawing.Point(0, 180)
        Me.pnl項目.Name = "pnl項目"
        Me.pnl項目.Size = New System.Drawing.Size(1000, 480)
        '
        'lbltxt阻害要因1
        '
        Me.lbltxt阻害要因1.AutoSize = True
        Me.lbltxt阻害要因1.Location = New System.Drawing.Point(10, 13)
        Me.lbltxt阻害要因1.Name = "lbltxt阻害要因1"
        Me.lbltxt阻害要因1.Text = "阻害要因1"
        '
        'txt阻害要因1
        '
        Me.txt阻害要因1.Name = "txt阻害要因1"
        Me.txt阻害要因1.Location = New System.Drawing.Point(180, 10)
        Me.txt阻害要因1.Size = New System.Drawing.Size(290, 19)
        Me.txt阻害要因1.Tag = "阻害要因1,varchar"
        '
        'lbltxt阻害要因2
        '
        Me.lbltxt阻害要因2.AutoSize = True
        Me.lbltxt阻害要因2.Location = New System.Drawing.Point(490, 13)
        Me.lbltxt阻害要因2.Name = "lbltxt阻害要因2"
        Me.lbltxt阻害要因2.Text = "阻害要因2"
        '
        'txt阻害要因2
        '
        Me.txt阻害要因2.Name = "txt阻害要因2"
        Me.txt阻害要因2.Location = New System.Drawing.Point(660, 10)
        Me.txt阻害要因2.Size = New System.Drawing.Size(290, 19)
        Me.txt阻害要因2.Tag = "阻害要因2,varchar"
        '
        'lbltxt阻害要因3
        '
        Me.lbltxt阻害要因3.AutoSize = True
        Me.lbltxt阻害要因3.Location = New System.Drawing.Point(10, 39)
        Me.lbltxt阻害要因3.Name = "lbltxt阻害要因3"
        Me.lbltxt阻害要因3.Text = "阻害要因3"
        '
        'txt阻害要因3
        '
        Me.txt阻害要因3.Name = "txt阻害要因3"
        Me.txt阻害要因3.Location = New System.Drawing.Point(180, 36)
        Me.txt阻害要因3.Size = New System.Drawing.Size(290, 19)
        Me.txt阻害要因3.Tag = "阻害要因3,varchar"
        '
        'lbltxt阻害要因4
        '
        Me.lbltxt阻害要因4.AutoSize = True
        Me.lbltxt阻害要因4.Location = New System.Drawing.Point(490, 39)
        Me.lbltxt阻害要因4.Name = "lbltxt阻害要因4"
        Me.lbltxt阻害要因4.Text = "阻害要因4"
        '
        'txt阻害要因4
        '
        Me.txt阻害要因4.Name = "txt阻害要因4"
        Me.txt阻害要因4.Location = New System.Drawing.Point(660, 36)
        Me.txt阻害要因4.Size = New System.Drawing.Size(290, 19)
        Me.txt阻害要因4.Tag = "阻害要因4,varchar"
        '
        'lbltxt阻害要因5
        '
        Me.lbltxt阻害要因5.AutoSize = True
        Me.lbltxt阻害要因5.Location = New System.Drawing.Point(10, 65)
        Me.lbltxt阻害要因5.Name = "lbltxt阻害要因5"
        Me.lbltxt阻害要因5.Text = "阻害要因5"
        '
        'txt阻害要因5
        '
        Me.txt阻害要因5.Name = "txt阻害要因5"
        Me.txt阻害要因5.Location = New System.Drawing.Point(180, 62)
        Me.txt阻害要因5.Size = New System.Drawing.Size(290, 19)
        Me.txt阻害要因5.Tag = "阻害要因5,varchar"
        '
        'lbltxt阻害要因6
        '
        Me.lbltxt阻害要因6.AutoSize = True
        Me.lbltxt阻害要因6.Location = New System.Drawing.Point(490, 65)
        Me.lbltxt阻害要因6.Name = "lbltxt阻害要因6"
        Me.lbltxt阻害要因6.Text = "阻害要因6"
        '
        'txt阻害要因6
        '
        Me.txt阻害要因6.Name = "txt阻害要因6"
        Me.txt阻害要因6.Location = New System.Drawing.Point(660, 62)
        Me.txt阻害要因6.Size = New System.Drawing.Size(290, 19)
        Me.txt阻害要因6.Tag = "阻害要因6,varchar"
        '
        'lbltxt意向
        '
        Me.lbltxt意向.AutoSize = True
        Me.lbltxt意向.Location = New System.Drawing.Point(10, 91)
        Me.lbltxt意向.Name = "lbltxt意向"
        Me.lbltxt意向.Text = "意向"
        '
        'txt意向
        '
        Me.txt意向.Name = "txt意向"
        Me.txt意向.Location = New System.Drawing.Point(180, 88)
        Me.txt意向.Size = New System.Drawing.Size(290, 60)
        Me.txt意向.Tag = "意向,varchar"
        Me.txt意向.Multiline = True
        Me.txt意向.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'dgv状況事実, dgv備考, dgv見通し, dgv課題: each shows one of the sheet's detail lists (c計画書_課題整理総括表 binds it); a column's
        'Name is the row class's field, its DataPropertyName that field's Bound_ property; 現在 and 可能性 offer the class's choices
        '
        For Each g As Object() In {New Object() {Me.dgv状況事実, "dgv状況事実", 10, 160, 620, 280, New String() {"項目,項目,200", "現在,現在,90", "要因1,①,28", "要因2,②,28", "要因3,③,28", "要因4,④,28", "要因5,⑤,28", "要因6,⑥,28", "可能性,改善/維持の可能性,130"}},
                                   New Object() {Me.dgv備考, "dgv備考", 640, 160, 345, 90, New String() {"備考,備考（状況の事実）,320"}},
                                   New Object() {Me.dgv見通し, "dgv見通し", 640, 255, 345, 90, New String() {"内容,見通し,320"}},
                                   New Object() {Me.dgv課題, "dgv課題", 640, 350, 345, 90, New String() {"内容,生活全般の解決すべき課題,250", "優先順位,優先順位,70"}}}
            Dim dgv = DirectCast(g(0), System.Windows.Forms.DataGridView)
            dgv.Name = CStr(g(1))
            dgv.Location = New System.Drawing.Point(CInt(g(2)), CInt(g(3)))
            dgv.Size = New System.Drawing.Size(CInt(g(4)), CInt(g(5)))
            dgv.AutoGenerateColumns = False
            dgv.AllowUserToAddRows = False
            dgv.AllowUserToDeleteRows = False
            dgv.RowHeadersVisible = False
            For Each col In DirectCast(g(6), String())
                Dim p = col.Split(","c)
                Dim items = If(p(0) = "現在", cデータ_計画書_課題整理総括表02_詳細_状況事実.GetAll現在Items(), If(p(0) = "可能性", cデータ_計画書_課題整理総括表02_詳細_状況事実.Get可能性Items(), Nothing))
                Dim c As System.Windows.Forms.DataGridViewColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
                If p(0).StartsWith("要因") Then c = New System.Windows.Forms.DataGridViewCheckBoxColumn()
                If items IsNot Nothing Then c = New System.Windows.Forms.DataGridViewComboBoxColumn() : DirectCast(c, System.Windows.Forms.DataGridViewComboBoxColumn).Items.AddRange(items)
                c.Name = p(0)
                c.DataPropertyName = "Bound_" & p(0)
                c.HeaderText = p(1)
                c.Width = CInt(p(2))
                c.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
                dgv.Columns.Add(c)
            Next
            Me.pnl項目.Controls.Add(dgv)
        Next
        '
        'My居宅_計画書PageButton1
        '
        Me.My居宅_計画書PageButton1.Location = New System.Drawing.Point(10, 132)
        Me.My居宅_計画書PageButton1.Size = New System.Drawing.Size(647, 42)
        Me.My居宅_計画書PageButton1.Name = "My居宅_計画書PageButton1"
        '
        'f計画書_課題整理総括表
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.My居宅_計画書PageButton1)
        Me.Controls.Add(Me.lbl作成日)
        Me.Controls.Add(Me.cmb作成日)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.pnl項目)
        Me.pnl項目.Controls.Add(Me.lbltxt阻害要因1)
        Me.pnl項目.Controls.Add(Me.txt阻害要因1)
        Me.pnl項目.Controls.Add(Me.lbltxt阻害要因2)
        Me.pnl項目.Controls.Add(Me.txt阻害要因2)
        Me.pnl項目.Controls.Add(Me.lbltxt阻害要因3)
        Me.pnl項目.Controls.Add(Me.txt阻害要因3)
        Me.pnl項目.Controls.Add(Me.lbltxt阻害要因4)
        Me.pnl項目.Controls.Add(Me.txt阻害要因4)
        Me.pnl項目.Controls.Add(Me.lbltxt阻害要因5)
        Me.pnl項目.Controls.Add(Me.txt阻害要因5)
        Me.pnl項目.Controls.Add(Me.lbltxt阻害要因6)
        Me.pnl項目.Controls.Add(Me.txt阻害要因6)
        Me.pnl項目.Controls.Add(Me.lbltxt意向)
        Me.pnl項目.Controls.Add(Me.txt意向)
        Me.Name = "f計画書_課題整理総括表"
        Me.Text = "課題整理総括表"
        Me.pnl項目.ResumeLayout(False)
        Me.pnl項目.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents My居宅_計画書PageButton1 As FirstCareV5.My居宅_計画書PageButton
    Friend WithEvents lbl作成日 As System.Windows.Forms.Label
    Friend WithEvents cmb作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents pnl項目 As System.Windows.Forms.Panel
    Friend WithEvents txt阻害要因1 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt阻害要因1 As System.Windows.Forms.Label
    Friend WithEvents txt阻害要因2 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt阻害要因2 As System.Windows.Forms.Label
    Friend WithEvents txt阻害要因3 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt阻害要因3 As System.Windows.Forms.Label
    Friend WithEvents txt阻害要因4 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt阻害要因4 As System.Windows.Forms.Label
    Friend WithEvents txt阻害要因5 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt阻害要因5 As System.Windows.Forms.Label
    Friend WithEvents txt阻害要因6 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt阻害要因6 As System.Windows.Forms.Label
    Friend WithEvents txt意向 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt意向 As System.Windows.Forms.Label
    Friend WithEvents dgv状況事実 As System.Windows.Forms.DataGridView
    Friend WithEvents dgv備考 As System.Windows.Forms.DataGridView
    Friend WithEvents dgv見通し As System.Windows.Forms.DataGridView
    Friend WithEvents dgv課題 As System.Windows.Forms.DataGridView
End Class
