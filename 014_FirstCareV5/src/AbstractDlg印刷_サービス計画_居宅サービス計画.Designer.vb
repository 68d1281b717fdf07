<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AbstractDlg印刷_サービス計画_居宅サービス計画
    Inherits AbstractDlg印刷_計画書関連_作成リストあり_サービス計画書系

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grp居宅サービス印刷オプション = New System.Windows.Forms.GroupBox()
        Me.lbl計画書2改ページしない補足 = New System.Windows.Forms.Label()
        Me.chk原案印刷 = New System.Windows.Forms.CheckBox()
        Me.chk代筆者名_続柄欄を設ける = New System.Windows.Forms.CheckBox()
        Me.chk署名捺印欄計画書1のみ = New System.Windows.Forms.CheckBox()
        Me.chk利用者同意署名 = New System.Windows.Forms.CheckBox()
        Me.chkモニタリング記録者 = New System.Windows.Forms.CheckBox()
        Me.chk担当者会議_出席者捺印欄 = New System.Windows.Forms.CheckBox()
        Me.chk交付者署名 = New System.Windows.Forms.CheckBox()
        Me.chk計画書1事業者用 = New System.Windows.Forms.CheckBox()
        Me.chk計画書2改ページしない = New System.Windows.Forms.CheckBox()
        Me.grp印刷対象 = New System.Windows.Forms.GroupBox()
        Me.chk評価表 = New System.Windows.Forms.CheckBox()
        Me.chk課題整理総括表 = New System.Windows.Forms.CheckBox()
        Me.chk週間計画表 = New System.Windows.Forms.CheckBox()
        Me.chkサービス計画書2 = New System.Windows.Forms.CheckBox()
        Me.chkモニタリング = New System.Windows.Forms.CheckBox()
        Me.chk照会内容 = New System.Windows.Forms.CheckBox()
        Me.chk担当者会議 = New System.Windows.Forms.CheckBox()
        Me.chkサービス計画書1 = New System.Windows.Forms.CheckBox()
        Me.chk作成年月日_未入力でも印刷する = New System.Windows.Forms.CheckBox()
        Me.chk原案作成日を印刷 = New System.Windows.Forms.CheckBox()
        Me.gb利用者同意欄文章.SuspendLayout()
        Me.gb枠外作成年月日.SuspendLayout()
        Me.gb対象帳票作成日.SuspendLayout()
        Me.grp居宅サービス印刷オプション.SuspendLayout()
        Me.grp印刷対象.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb利用者同意欄文章
        '
        Me.gb利用者同意欄文章.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gb利用者同意欄文章.Location = New System.Drawing.Point(15, 453)
        '
        'gb枠外作成年月日
        '
        Me.gb枠外作成年月日.Controls.Add(Me.chk原案作成日を印刷)
        Me.gb枠外作成年月日.Controls.Add(Me.chk作成年月日_未入力でも印刷する)
        Me.gb枠外作成年月日.Location = New System.Drawing.Point(15, 132)
        Me.gb枠外作成年月日.Size = New System.Drawing.Size(590, 73)
        Me.gb枠外作成年月日.Controls.SetChildIndex(Me.chk作成年月日_未入力でも印刷する, 0)
        Me.gb枠外作成年月日.Controls.SetChildIndex(Me.chk原案作成日を印刷, 0)
        '
        'gb個人情報保護用印刷
        '
        Me.gb個人情報保護用印刷.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gb個人情報保護用印刷.Location = New System.Drawing.Point(15, 513)
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(496, 597)
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(396, 597)
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Location = New System.Drawing.Point(15, 582)
        '
        'grp居宅サービス印刷オプション
        '
        Me.grp居宅サービス印刷オプション.Controls.Add(Me.lbl計画書2改ページしない補足)
        Me.grp居宅サービス印刷オプション.Controls.Add(Me.chk原案印刷)
        Me.grp居宅サービス印刷オプション.Controls.Add(Me.chk代筆者名_続柄欄を設ける)
        Me.grp居宅サービス印刷オプション.Controls.Add(Me.chk署名捺印欄計画書1のみ)
        Me.grp居宅サービス印刷オプション.Controls.Add(Me.chk利用者同意署名)
        Me.grp居宅サービス印刷オプション.Controls.Add(Me.chkモニタリング記録者)
        Me.grp居宅サービス印刷オプション.Controls.Add(Me.chk担当者会議_出席者捺印欄)
        Me.grp居宅サービス印刷オプション.Controls.Add(Me.chk交付者署名)
        Me.grp居宅サービス印刷オプション.Controls.Add(Me.chk計画書1事業者用)
        Me.grp居宅サービス印刷オプション.Controls.Add(Me.chk計画書2改ページしない)
        Me.grp居宅サービス印刷オプション.Location = New System.Drawing.Point(15, 306)
        Me.grp居宅サービス印刷オプション.Name = "grp居宅サービス印刷オプション"
        Me.grp居宅サービス印刷オプション.Size = New System.Drawing.Size(590, 130)
        Me.grp居宅サービス印刷オプション.TabIndex = 264
        Me.grp居宅サービス印刷オプション.TabStop = False
        '
        'lbl計画書2改ページしない補足
        '
        Me.lbl計画書2改ページしない補足.AutoSize = True
        Me.lbl計画書2改ページしない補足.Location = New System.Drawing.Point(253, 83)
        Me.lbl計画書2改ページしない補足.Name = "lbl計画書2改ページしない補足"
        Me.lbl計画書2改ページしない補足.Size = New System.Drawing.Size(310, 12)
        Me.lbl計画書2改ページしない補足.TabIndex = 268
        Me.lbl計画書2改ページしない補足.Text = "※計画書（２）（旧形式）は、「全項目」を行中で改ページさせない"
        '
        'chk原案印刷
        '
        Me.chk原案印刷.AutoSize = True
        Me.chk原案印刷.Location = New System.Drawing.Point(237, 106)
        Me.chk原案印刷.Name = "chk原案印刷"
        Me.chk原案印刷.Size = New System.Drawing.Size(110, 16)
        Me.chk原案印刷.TabIndex = 267
        Me.chk原案印刷.Text = "「原案」として印刷"
        Me.chk原案印刷.UseVisualStyleBackColor = True
        '
        'chk代筆者名_続柄欄を設ける
        '
        Me.chk代筆者名_続柄欄を設ける.AutoSize = True
        Me.chk代筆者名_続柄欄を設ける.Location = New System.Drawing.Point(8, 84)
        Me.chk代筆者名_続柄欄を設ける.Name = "chk代筆者名_続柄欄を設ける"
        Me.chk代筆者名_続柄欄を設ける.Size = New System.Drawing.Size(156, 16)
        Me.chk代筆者名_続柄欄を設ける.TabIndex = 266
        Me.chk代筆者名_続柄欄を設ける.Text = "代筆者名、続柄欄を設ける"
        Me.chk代筆者名_続柄欄を設ける.UseVisualStyleBackColor = True
        '
        'chk署名捺印欄計画書1のみ
        '
        Me.chk署名捺印欄計画書1のみ.AutoSize = True
        Me.chk署名捺印欄計画書1のみ.Enabled = False
        Me.chk署名捺印欄計画書1のみ.Location = New System.Drawing.Point(8, 106)
        Me.chk署名捺印欄計画書1のみ.Name = "chk署名捺印欄計画書1のみ"
        Me.chk署名捺印欄計画書1のみ.Size = New System.Drawing.Size(194, 16)
        Me.chk署名捺印欄計画書1のみ.TabIndex = 265
        Me.chk署名捺印欄計画書1のみ.Text = "署名捺印欄を計画書（１）のみ印刷"
        Me.chk署名捺印欄計画書1のみ.UseVisualStyleBackColor = True
        '
        'chk利用者同意署名
        '
        Me.chk利用者同意署名.AutoSize = True
        Me.chk利用者同意署名.Location = New System.Drawing.Point(8, 62)
        Me.chk利用者同意署名.Name = "chk利用者同意署名"
        Me.chk利用者同意署名.Size = New System.Drawing.Size(214, 16)
        Me.chk利用者同意署名.TabIndex = 2
        Me.chk利用者同意署名.Text = "利用者の同意日、署名捺印欄を設ける"
        Me.chk利用者同意署名.UseVisualStyleBackColor = True
        '
        'chkモニタリング記録者
        '
        Me.chkモニタリング記録者.AutoSize = True
        Me.chkモニタリング記録者.Location = New System.Drawing.Point(237, 40)
        Me.chkモニタリング記録者.Name = "chkモニタリング記録者"
        Me.chkモニタリング記録者.Size = New System.Drawing.Size(244, 16)
        Me.chkモニタリング記録者.TabIndex = 1
        Me.chkモニタリング記録者.Text = "モニタリング・記録者欄にサービス計画者を印刷"
        Me.chkモニタリング記録者.UseVisualStyleBackColor = True
        '
        'chk担当者会議_出席者捺印欄
        '
        Me.chk担当者会議_出席者捺印欄.AutoSize = True
        Me.chk担当者会議_出席者捺印欄.Location = New System.Drawing.Point(237, 18)
        Me.chk担当者会議_出席者捺印欄.Name = "chk担当者会議_出席者捺印欄"
        Me.chk担当者会議_出席者捺印欄.Size = New System.Drawing.Size(209, 16)
        Me.chk担当者会議_出席者捺印欄.TabIndex = 1
        Me.chk担当者会議_出席者捺印欄.Text = "担当者会議で出席者の捺印欄を印刷"
        Me.chk担当者会議_出席者捺印欄.UseVisualStyleBackColor = True
        '
        'chk交付者署名
        '
        Me.chk交付者署名.AutoSize = True
        Me.chk交付者署名.Location = New System.Drawing.Point(8, 40)
        Me.chk交付者署名.Name = "chk交付者署名"
        Me.chk交付者署名.Size = New System.Drawing.Size(214, 16)
        Me.chk交付者署名.TabIndex = 0
        Me.chk交付者署名.Text = "交付日、交付者の署名捺印欄を設ける"
        Me.chk交付者署名.UseVisualStyleBackColor = True
        '
        'chk計画書1事業者用
        '
        Me.chk計画書1事業者用.AutoSize = True
        Me.chk計画書1事業者用.Location = New System.Drawing.Point(8, 18)
        Me.chk計画書1事業者用.Name = "chk計画書1事業者用"
        Me.chk計画書1事業者用.Size = New System.Drawing.Size(197, 16)
        Me.chk計画書1事業者用.TabIndex = 0
        Me.chk計画書1事業者用.Text = "計画書（１）・（２）の事業所用を印刷"
        Me.chk計画書1事業者用.UseVisualStyleBackColor = True
        '
        'chk計画書2改ページしない
        '
        Me.chk計画書2改ページしない.AutoSize = True
        Me.chk計画書2改ページしない.BackColor = System.Drawing.SystemColors.Control
        Me.chk計画書2改ページしない.Location = New System.Drawing.Point(237, 62)
        Me.chk計画書2改ページしない.Name = "chk計画書2改ページしない"
        Me.chk計画書2改ページしない.Size = New System.Drawing.Size(350, 16)
        Me.chk計画書2改ページしない.TabIndex = 3
        Me.chk計画書2改ページしない.Text = "計画書（２）/評価表、「サービス内容」以降を行中で改ページさせない"
        Me.chk計画書2改ページしない.UseVisualStyleBackColor = False
        '
        'grp印刷対象
        '
        Me.grp印刷対象.Controls.Add(Me.chk評価表)
        Me.grp印刷対象.Controls.Add(Me.chk課題整理総括表)
        Me.grp印刷対象.Controls.Add(Me.chk週間計画表)
        Me.grp印刷対象.Controls.Add(Me.chkサービス計画書2)
        Me.grp印刷対象.Controls.Add(Me.chkモニタリング)
        Me.grp印刷対象.Controls.Add(Me.chk照会内容)
        Me.grp印刷対象.Controls.Add(Me.chk担当者会議)
        Me.grp印刷対象.Controls.Add(Me.chkサービス計画書1)
        Me.grp印刷対象.Location = New System.Drawing.Point(15, 216)
        Me.grp印刷対象.Name = "grp印刷対象"
        Me.grp印刷対象.Size = New System.Drawing.Size(590, 82)
        Me.grp印刷対象.TabIndex = 263
        Me.grp印刷対象.TabStop = False
        Me.grp印刷対象.Text = "印刷対象"
        '
        'chk評価表
        '
        Me.chk評価表.AutoSize = True
        Me.chk評価表.Location = New System.Drawing.Point(407, 58)
        Me.chk評価表.Name = "chk評価表"
        Me.chk評価表.Size = New System.Drawing.Size(60, 16)
        Me.chk評価表.TabIndex = 4
        Me.chk評価表.Text = "評価表"
        Me.chk評価表.UseVisualStyleBackColor = True
        '
        'chk課題整理総括表
        '
        Me.chk課題整理総括表.AutoSize = True
        Me.chk課題整理総括表.Location = New System.Drawing.Point(139, 24)
        Me.chk課題整理総括表.Name = "chk課題整理総括表"
        Me.chk課題整理総括表.Size = New System.Drawing.Size(108, 16)
        Me.chk課題整理総括表.TabIndex = 3
        Me.chk課題整理総括表.Text = "課題整理総括表"
        Me.chk課題整理総括表.UseVisualStyleBackColor = True
        '
        'chk週間計画表
        '
        Me.chk週間計画表.AutoSize = True
        Me.chk週間計画表.Location = New System.Drawing.Point(407, 24)
        Me.chk週間計画表.Name = "chk週間計画表"
        Me.chk週間計画表.Size = New System.Drawing.Size(84, 16)
        Me.chk週間計画表.TabIndex = 2
        Me.chk週間計画表.Text = "週間計画表"
        Me.chk週間計画表.UseVisualStyleBackColor = True
        '
        'chkサービス計画書2
        '
        Me.chkサービス計画書2.AutoSize = True
        Me.chkサービス計画書2.Location = New System.Drawing.Point(272, 24)
        Me.chkサービス計画書2.Name = "chkサービス計画書2"
        Me.chkサービス計画書2.Size = New System.Drawing.Size(117, 16)
        Me.chkサービス計画書2.TabIndex = 2
        Me.chkサービス計画書2.Text = "サービス計画書（２）"
        Me.chkサービス計画書2.UseVisualStyleBackColor = True
        '
        'chkモニタリング
        '
        Me.chkモニタリング.AutoSize = True
        Me.chkモニタリング.Location = New System.Drawing.Point(272, 58)
        Me.chkモニタリング.Name = "chkモニタリング"
        Me.chkモニタリング.Size = New System.Drawing.Size(75, 16)
        Me.chkモニタリング.TabIndex = 1
        Me.chkモニタリング.Text = "モニタリング"
        Me.chkモニタリング.UseVisualStyleBackColor = True
        '
        'chk照会内容
        '
        Me.chk照会内容.AutoSize = True
        Me.chk照会内容.Location = New System.Drawing.Point(139, 58)
        Me.chk照会内容.Name = "chk照会内容"
        Me.chk照会内容.Size = New System.Drawing.Size(72, 16)
        Me.chk照会内容.TabIndex = 1
        Me.chk照会内容.Text = "照会内容"
        Me.chk照会内容.UseVisualStyleBackColor = True
        '
        'chk担当者会議
        '
        Me.chk担当者会議.AutoSize = True
        Me.chk担当者会議.Location = New System.Drawing.Point(8, 58)
        Me.chk担当者会議.Name = "chk担当者会議"
        Me.chk担当者会議.Size = New System.Drawing.Size(108, 16)
        Me.chk担当者会議.TabIndex = 1
        Me.chk担当者会議.Text = "担当者会議要点"
        Me.chk担当者会議.UseVisualStyleBackColor = True
        '
        'chkサービス計画書1
        '
        Me.chkサービス計画書1.AutoSize = True
        Me.chkサービス計画書1.Location = New System.Drawing.Point(8, 24)
        Me.chkサービス計画書1.Name = "chkサービス計画書1"
        Me.chkサービス計画書1.Size = New System.Drawing.Size(117, 16)
        Me.chkサービス計画書1.TabIndex = 1
        Me.chkサービス計画書1.Text = "サービス計画書（１）"
        Me.chkサービス計画書1.UseVisualStyleBackColor = True
        '
        'chk作成年月日_未入力でも印刷する
        '
        Me.chk作成年月日_未入力でも印刷する.AutoSize = True
        Me.chk作成年月日_未入力でも印刷する.Location = New System.Drawing.Point(272, 48)
        Me.chk作成年月日_未入力でも印刷する.Name = "chk作成年月日_未入力でも印刷する"
        Me.chk作成年月日_未入力でも印刷する.Size = New System.Drawing.Size(122, 16)
        Me.chk作成年月日_未入力でも印刷する.TabIndex = 265
        Me.chk作成年月日_未入力でも印刷する.Text = "未入力でも印刷する"
        Me.chk作成年月日_未入力でも印刷する.UseVisualStyleBackColor = True
        '
        'chk原案作成日を印刷
        '
        Me.chk原案作成日を印刷.AutoSize = True
        Me.chk原案作成日を印刷.Location = New System.Drawing.Point(272, 15)
        Me.chk原案作成日を印刷.Name = "chk原案作成日を印刷"
        Me.chk原案作成日を印刷.Size = New System.Drawing.Size(314, 28)
        Me.chk原案作成日を印刷.TabIndex = 266
        Me.chk原案作成日を印刷.Text = "「計画書(1)、課題整理総括表、計画書(2)、週間計画表」は" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "「(原案)作成日」を印刷"
        Me.chk原案作成日を印刷.UseVisualStyleBackColor = True
        '
        'AbstractDlg印刷_サービス計画_居宅サービス計画
        '
        Me.ClientSize = New System.Drawing.Size(620, 632)
        Me.Controls.Add(Me.grp居宅サービス印刷オプション)
        Me.Controls.Add(Me.grp印刷対象)
        Me.Name = "AbstractDlg印刷_サービス計画_居宅サービス計画"
        Me.Controls.SetChildIndex(Me.gb個人情報保護用印刷, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.GroupBox6, 0)
        Me.Controls.SetChildIndex(Me.gb対象帳票作成日, 0)
        Me.Controls.SetChildIndex(Me.gb枠外作成年月日, 0)
        Me.Controls.SetChildIndex(Me.gb利用者同意欄文章, 0)
        Me.Controls.SetChildIndex(Me.grp印刷対象, 0)
        Me.Controls.SetChildIndex(Me.grp居宅サービス印刷オプション, 0)
        Me.gb利用者同意欄文章.ResumeLayout(False)
        Me.gb利用者同意欄文章.PerformLayout()
        Me.gb枠外作成年月日.ResumeLayout(False)
        Me.gb枠外作成年月日.PerformLayout()
        Me.gb対象帳票作成日.ResumeLayout(False)
        Me.grp居宅サービス印刷オプション.ResumeLayout(False)
        Me.grp居宅サービス印刷オプション.PerformLayout()
        Me.grp印刷対象.ResumeLayout(False)
        Me.grp印刷対象.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grp居宅サービス印刷オプション As System.Windows.Forms.GroupBox
    Friend WithEvents chk計画書2改ページしない As System.Windows.Forms.CheckBox
    Friend WithEvents chk利用者同意署名 As System.Windows.Forms.CheckBox
    Friend WithEvents chkモニタリング記録者 As System.Windows.Forms.CheckBox
    Friend WithEvents chk担当者会議_出席者捺印欄 As System.Windows.Forms.CheckBox
    Friend WithEvents chk交付者署名 As System.Windows.Forms.CheckBox
    Friend WithEvents chk計画書1事業者用 As System.Windows.Forms.CheckBox
    Friend WithEvents grp印刷対象 As System.Windows.Forms.GroupBox
    Friend WithEvents chk週間計画表 As System.Windows.Forms.CheckBox
    Friend WithEvents chkサービス計画書2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkモニタリング As System.Windows.Forms.CheckBox
    Friend WithEvents chk照会内容 As System.Windows.Forms.CheckBox
    Friend WithEvents chk担当者会議 As System.Windows.Forms.CheckBox
    Friend WithEvents chkサービス計画書1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk作成年月日_未入力でも印刷する As System.Windows.Forms.CheckBox
    Friend WithEvents chk署名捺印欄計画書1のみ As System.Windows.Forms.CheckBox
    Friend WithEvents chk代筆者名_続柄欄を設ける As System.Windows.Forms.CheckBox
    Friend WithEvents chk評価表 As System.Windows.Forms.CheckBox
    Friend WithEvents chk課題整理総括表 As System.Windows.Forms.CheckBox
    Friend WithEvents chk原案印刷 As System.Windows.Forms.CheckBox
    Friend WithEvents chk原案作成日を印刷 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl計画書2改ページしない補足 As System.Windows.Forms.Label
End Class
