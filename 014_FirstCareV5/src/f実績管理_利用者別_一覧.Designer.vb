' Designer part of f実績管理_利用者別_一覧, written from the controls c実績管理_一覧 uses on its 利用者別一覧 page (its plainest layout).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f実績管理_利用者別_一覧
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.zBaseサービス種類 = New System.Windows.Forms.Panel()
        Me.Myサービス種類ボタン1 = New FirstCareV5.Myサービス種類ボタン()
        Me.btn利用者別一覧 = New FirstCareV5.MyButton()
        Me.btn利用者_事業所別一覧 = New FirstCareV5.MyButton()
        Me.btn事業所_利用者別一覧 = New FirstCareV5.MyButton()
        Me.grp絞込み条件 = New System.Windows.Forms.GroupBox()
        Me.cmb対象年月 = New System.Windows.Forms.ComboBox()
        Me.MySelectYomi1 = New FirstCareV5.MySelectYomi()
        Me.MyBtn居宅 = New FirstCareV5.MyButton()
        Me.MyBtn予防 = New FirstCareV5.MyButton()
        Me.chk無効 = New System.Windows.Forms.CheckBox()
        Me.lbl担当者指定 = New System.Windows.Forms.Label()
        Me.cmb担当者 = New System.Windows.Forms.ComboBox()
        Me.lbl見出し_担当者 = New System.Windows.Forms.Label()
        Me.lbl見出し_加算_減算 = New System.Windows.Forms.Label()
        Me.lbl見出し_更新日時 = New System.Windows.Forms.Label()
        Me.My一覧SelectList1 = New FirstCareV5.My一覧SelectList()
        Me.lbl合計 = New System.Windows.Forms.Label()
        Me.lblTotal利用単位数 = New System.Windows.Forms.Label()
        Me.lblTotal給付単位数 = New System.Windows.Forms.Label()
        Me.lblTotal自費単位数 = New System.Windows.Forms.Label()
        Me.lblTotal保険負担額 = New System.Windows.Forms.Label()
        Me.lblTotal公費負担額 = New System.Windows.Forms.Label()
        Me.lblTotal利用者負担額 = New System.Windows.Forms.Label()
        Me.lbl表示件数 = New System.Windows.Forms.Label()
        Me.lbl注意コメント = New System.Windows.Forms.Label()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.btn利用票確定印刷 = New System.Windows.Forms.Button()
        Me.btnサービス計画証明書印刷 = New System.Windows.Forms.Button()
        Me.btn実績集計表印刷 = New System.Windows.Forms.Button()
        Me.btn特定事業所集中一覧表印刷 = New System.Windows.Forms.Button()
        Me.btn実績データCSV出力 = New System.Windows.Forms.Button()
        Me.btn訪問介護実績CSV出力 = New System.Windows.Forms.Button()
        Me.grpNetFax = New System.Windows.Forms.GroupBox()
        Me.btn提供票FAX送信 = New FirstCareV5.MyButton()
        Me.btnFAX送信履歴 = New FirstCareV5.MyButton()
        Me.zBase背景 = New System.Windows.Forms.PictureBox() With {.Dock = System.Windows.Forms.DockStyle.Fill}
        Me.SuspendLayout()
        Me.zBaseサービス種類.Controls.Add(Me.Myサービス種類ボタン1)
        Me.zBaseサービス種類.Location = New System.Drawing.Point(8, 8)
        Me.zBaseサービス種類.Name = "zBaseサービス種類"
        Me.zBaseサービス種類.Size = New System.Drawing.Size(231, 59)
        Me.Myサービス種類ボタン1.Location = New System.Drawing.Point(0, 0)
        Me.Myサービス種類ボタン1.Name = "Myサービス種類ボタン1"
        Me.Myサービス種類ボタン1.Size = New System.Drawing.Size(230, 57)
        Me.btn利用者別一覧.Location = New System.Drawing.Point(620, 8)
        Me.btn利用者別一覧.Name = "btn利用者別一覧"
        Me.btn利用者別一覧.Size = New System.Drawing.Size(110, 26)
        Me.btn利用者別一覧._My文字列 = "利用者別一覧"
        Me.btn利用者別一覧._MyIs選択状態 = True
        Me.btn利用者_事業所別一覧.Location = New System.Drawing.Point(734, 8)
        Me.btn利用者_事業所別一覧.Name = "btn利用者_事業所別一覧"
        Me.btn利用者_事業所別一覧.Size = New System.Drawing.Size(130, 26)
        Me.btn利用者_事業所別一覧._My文字列 = "利用者／事業所別一覧"
        Me.btn事業所_利用者別一覧.Location = New System.Drawing.Point(868, 8)
        Me.btn事業所_利用者別一覧.Name = "btn事業所_利用者別一覧"
        Me.btn事業所_利用者別一覧.Size = New System.Drawing.Size(130, 26)
        Me.btn事業所_利用者別一覧._My文字列 = "事業所／利用者別一覧"
        Me.grp絞込み条件.Location = New System.Drawing.Point(8, 52)
        Me.grp絞込み条件.Name = "grp絞込み条件"
        Me.grp絞込み条件.Size = New System.Drawing.Size(1000, 52)
        Me.grp絞込み条件.Text = "絞込み条件"
        Me.cmb対象年月.Location = New System.Drawing.Point(16, 72)
        Me.cmb対象年月.Name = "cmb対象年月"
        Me.cmb対象年月.Size = New System.Drawing.Size(130, 20)
        Me.cmb対象年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MySelectYomi1.Location = New System.Drawing.Point(152, 70)
        Me.MySelectYomi1.Name = "MySelectYomi1"
        Me.MySelectYomi1.Size = New System.Drawing.Size(360, 24)
        Me.MyBtn居宅.Location = New System.Drawing.Point(520, 70)
        Me.MyBtn居宅.Name = "MyBtn居宅"
        Me.MyBtn居宅.Size = New System.Drawing.Size(60, 24)
        Me.MyBtn居宅._My文字列 = "居宅"
        Me.MyBtn予防.Location = New System.Drawing.Point(584, 70)
        Me.MyBtn予防.Name = "MyBtn予防"
        Me.MyBtn予防.Size = New System.Drawing.Size(60, 24)
        Me.MyBtn予防._My文字列 = "予防"
        Me.chk無効.Location = New System.Drawing.Point(650, 72)
        Me.chk無効.Name = "chk無効"
        Me.chk無効.Size = New System.Drawing.Size(60, 20)
        Me.chk無効.Text = "無効"
        Me.lbl担当者指定.Location = New System.Drawing.Point(716, 74)
        Me.lbl担当者指定.Name = "lbl担当者指定"
        Me.lbl担当者指定.Size = New System.Drawing.Size(60, 18)
        Me.lbl担当者指定.Text = "担当者"
        Me.cmb担当者.Location = New System.Drawing.Point(780, 72)
        Me.cmb担当者.Name = "cmb担当者"
        Me.cmb担当者.Size = New System.Drawing.Size(180, 20)
        Me.cmb担当者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lbl見出し_担当者.Location = New System.Drawing.Point(357, 112)
        Me.lbl見出し_担当者.Name = "lbl見出し_担当者"
        Me.lbl見出し_担当者.Size = New System.Drawing.Size(66, 18)
        Me.lbl見出し_担当者.Text = "担当者"
        Me.lbl見出し_加算_減算.Location = New System.Drawing.Point(527, 112)
        Me.lbl見出し_加算_減算.Name = "lbl見出し_加算_減算"
        Me.lbl見出し_加算_減算.Size = New System.Drawing.Size(60, 18)
        Me.lbl見出し_加算_減算.Text = "加算・減算"
        Me.lbl見出し_更新日時.Location = New System.Drawing.Point(426, 112)
        Me.lbl見出し_更新日時.Name = "lbl見出し_更新日時"
        Me.lbl見出し_更新日時.AutoSize = True
        Me.lbl見出し_更新日時.Text = "更新日時"
        Me.My一覧SelectList1.Location = New System.Drawing.Point(8, 132)
        Me.My一覧SelectList1.Name = "My一覧SelectList1"
        Me.My一覧SelectList1.Size = New System.Drawing.Size(1000, 358)
        Me.lbl合計.Location = New System.Drawing.Point(8, 496)
        Me.lbl合計.Name = "lbl合計"
        Me.lbl合計.Size = New System.Drawing.Size(60, 18)
        Me.lbl合計.Text = "合計"
        Me.lblTotal利用単位数.Location = New System.Drawing.Point(72, 496)
        Me.lblTotal利用単位数.Name = "lblTotal利用単位数"
        Me.lblTotal利用単位数.Size = New System.Drawing.Size(150, 18)
        Me.lblTotal給付単位数.Location = New System.Drawing.Point(226, 496)
        Me.lblTotal給付単位数.Name = "lblTotal給付単位数"
        Me.lblTotal給付単位数.Size = New System.Drawing.Size(150, 18)
        Me.lblTotal自費単位数.Location = New System.Drawing.Point(380, 496)
        Me.lblTotal自費単位数.Name = "lblTotal自費単位数"
        Me.lblTotal自費単位数.Size = New System.Drawing.Size(150, 18)
        Me.lblTotal保険負担額.Location = New System.Drawing.Point(534, 496)
        Me.lblTotal保険負担額.Name = "lblTotal保険負担額"
        Me.lblTotal保険負担額.Size = New System.Drawing.Size(150, 18)
        Me.lblTotal公費負担額.Location = New System.Drawing.Point(688, 496)
        Me.lblTotal公費負担額.Name = "lblTotal公費負担額"
        Me.lblTotal公費負担額.Size = New System.Drawing.Size(150, 18)
        Me.lblTotal利用者負担額.Location = New System.Drawing.Point(842, 496)
        Me.lblTotal利用者負担額.Name = "lblTotal利用者負担額"
        Me.lblTotal利用者負担額.Size = New System.Drawing.Size(160, 18)
        Me.lbl表示件数.Location = New System.Drawing.Point(8, 520)
        Me.lbl表示件数.Name = "lbl表示件数"
        Me.lbl表示件数.Size = New System.Drawing.Size(200, 18)
        Me.lbl注意コメント.Location = New System.Drawing.Point(212, 520)
        Me.lbl注意コメント.Name = "lbl注意コメント"
        Me.lbl注意コメント.Size = New System.Drawing.Size(500, 18)
        Me.btn印刷.Location = New System.Drawing.Point(8, 546)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(80, 26)
        Me.btn印刷.Text = "印刷"
        Me.btn利用票確定印刷.Location = New System.Drawing.Point(92, 546)
        Me.btn利用票確定印刷.Name = "btn利用票確定印刷"
        Me.btn利用票確定印刷.Size = New System.Drawing.Size(120, 26)
        Me.btn利用票確定印刷.Text = "利用票確定印刷"
        Me.btnサービス計画証明書印刷.Location = New System.Drawing.Point(216, 546)
        Me.btnサービス計画証明書印刷.Name = "btnサービス計画証明書印刷"
        Me.btnサービス計画証明書印刷.Size = New System.Drawing.Size(150, 26)
        Me.btnサービス計画証明書印刷.Text = "サービス計画証明書印刷"
        Me.btn実績集計表印刷.Location = New System.Drawing.Point(370, 546)
        Me.btn実績集計表印刷.Name = "btn実績集計表印刷"
        Me.btn実績集計表印刷.Size = New System.Drawing.Size(120, 26)
        Me.btn実績集計表印刷.Text = "実績集計表印刷"
        Me.btn特定事業所集中一覧表印刷.Location = New System.Drawing.Point(494, 546)
        Me.btn特定事業所集中一覧表印刷.Name = "btn特定事業所集中一覧表印刷"
        Me.btn特定事業所集中一覧表印刷.Size = New System.Drawing.Size(170, 26)
        Me.btn特定事業所集中一覧表印刷.Text = "特定事業所集中一覧表印刷"
        Me.btn実績データCSV出力.Location = New System.Drawing.Point(668, 546)
        Me.btn実績データCSV出力.Name = "btn実績データCSV出力"
        Me.btn実績データCSV出力.Size = New System.Drawing.Size(130, 26)
        Me.btn実績データCSV出力.Text = "実績データCSV出力"
        Me.btn訪問介護実績CSV出力.Location = New System.Drawing.Point(802, 546)
        Me.btn訪問介護実績CSV出力.Name = "btn訪問介護実績CSV出力"
        Me.btn訪問介護実績CSV出力.Size = New System.Drawing.Size(150, 26)
        Me.btn訪問介護実績CSV出力.Text = "訪問介護実績CSV出力"
        Me.grpNetFax.Location = New System.Drawing.Point(8, 580)
        Me.grpNetFax.Name = "grpNetFax"
        Me.grpNetFax.Size = New System.Drawing.Size(400, 52)
        Me.grpNetFax.Text = "FAX"
        Me.grpNetFax.Visible = False
        Me.grpNetFax.Controls.Add(Me.btn提供票FAX送信)
        Me.grpNetFax.Controls.Add(Me.btnFAX送信履歴)
        Me.btn提供票FAX送信.Location = New System.Drawing.Point(8, 18)
        Me.btn提供票FAX送信.Name = "btn提供票FAX送信"
        Me.btn提供票FAX送信.Size = New System.Drawing.Size(130, 26)
        Me.btn提供票FAX送信._My文字列 = "提供票（実績報告）FAX送信"
        Me.btnFAX送信履歴.Location = New System.Drawing.Point(144, 18)
        Me.btnFAX送信履歴.Name = "btnFAX送信履歴"
        Me.btnFAX送信履歴.Size = New System.Drawing.Size(130, 26)
        Me.btnFAX送信履歴._My文字列 = "FAX送信履歴"
        '
        'f実績管理_利用者別_一覧
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 720)
        Me.Controls.Add(Me.zBaseサービス種類)
        Me.Controls.Add(Me.btn利用者別一覧)
        Me.Controls.Add(Me.btn利用者_事業所別一覧)
        Me.Controls.Add(Me.btn事業所_利用者別一覧)
        Me.Controls.Add(Me.cmb対象年月)
        Me.Controls.Add(Me.MySelectYomi1)
        Me.Controls.Add(Me.MyBtn居宅)
        Me.Controls.Add(Me.MyBtn予防)
        Me.Controls.Add(Me.chk無効)
        Me.Controls.Add(Me.lbl担当者指定)
        Me.Controls.Add(Me.cmb担当者)
        Me.Controls.Add(Me.grp絞込み条件)
        Me.Controls.Add(Me.lbl見出し_担当者)
        Me.Controls.Add(Me.lbl見出し_更新日時)
        Me.Controls.Add(Me.lbl見出し_加算_減算)
        Me.Controls.Add(Me.My一覧SelectList1)
        Me.Controls.Add(Me.lbl合計)
        Me.Controls.Add(Me.lblTotal利用単位数)
        Me.Controls.Add(Me.lblTotal給付単位数)
        Me.Controls.Add(Me.lblTotal自費単位数)
        Me.Controls.Add(Me.lblTotal保険負担額)
        Me.Controls.Add(Me.lblTotal公費負担額)
        Me.Controls.Add(Me.lblTotal利用者負担額)
        Me.Controls.Add(Me.lbl表示件数)
        Me.Controls.Add(Me.lbl注意コメント)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.btn利用票確定印刷)
        Me.Controls.Add(Me.btnサービス計画証明書印刷)
        Me.Controls.Add(Me.btn実績集計表印刷)
        Me.Controls.Add(Me.btn特定事業所集中一覧表印刷)
        Me.Controls.Add(Me.btn実績データCSV出力)
        Me.Controls.Add(Me.btn訪問介護実績CSV出力)
        Me.Controls.Add(Me.grpNetFax)
        Me.Controls.Add(Me.zBase背景)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f実績管理_利用者別_一覧"
        Me.Text = "実績管理 利用者別一覧"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents zBaseサービス種類 As System.Windows.Forms.Panel
    Friend WithEvents Myサービス種類ボタン1 As FirstCareV5.Myサービス種類ボタン
    Friend WithEvents btn利用者別一覧 As FirstCareV5.MyButton
    Friend WithEvents btn利用者_事業所別一覧 As FirstCareV5.MyButton
    Friend WithEvents btn事業所_利用者別一覧 As FirstCareV5.MyButton
    Friend WithEvents grp絞込み条件 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb対象年月 As System.Windows.Forms.ComboBox
    Friend WithEvents MySelectYomi1 As FirstCareV5.MySelectYomi
    Friend WithEvents MyBtn居宅 As FirstCareV5.MyButton
    Friend WithEvents MyBtn予防 As FirstCareV5.MyButton
    Friend WithEvents chk無効 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl担当者指定 As System.Windows.Forms.Label
    Friend WithEvents cmb担当者 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl見出し_担当者 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し_加算_減算 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し_更新日時 As System.Windows.Forms.Label
    Friend WithEvents My一覧SelectList1 As FirstCareV5.My一覧SelectList
    Friend WithEvents lbl合計 As System.Windows.Forms.Label
    Friend WithEvents lblTotal利用単位数 As System.Windows.Forms.Label
    Friend WithEvents lblTotal給付単位数 As System.Windows.Forms.Label
    Friend WithEvents lblTotal自費単位数 As System.Windows.Forms.Label
    Friend WithEvents lblTotal保険負担額 As System.Windows.Forms.Label
    Friend WithEvents lblTotal公費負担額 As System.Windows.Forms.Label
    Friend WithEvents lblTotal利用者負担額 As System.Windows.Forms.Label
    Friend WithEvents lbl表示件数 As System.Windows.Forms.Label
    Friend WithEvents lbl注意コメント As System.Windows.Forms.Label
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents btn利用票確定印刷 As System.Windows.Forms.Button
    Friend WithEvents btnサービス計画証明書印刷 As System.Windows.Forms.Button
    Friend WithEvents btn実績集計表印刷 As System.Windows.Forms.Button
    Friend WithEvents btn特定事業所集中一覧表印刷 As System.Windows.Forms.Button
    Friend WithEvents btn実績データCSV出力 As System.Windows.Forms.Button
    Friend WithEvents btn訪問介護実績CSV出力 As System.Windows.Forms.Button
    Friend WithEvents grpNetFax As System.Windows.Forms.GroupBox
    Friend WithEvents btn提供票FAX送信 As FirstCareV5.MyButton
    Friend WithEvents btnFAX送信履歴 As FirstCareV5.MyButton
    Friend WithEvents zBase背景 As System.Windows.Forms.PictureBox
End Class
