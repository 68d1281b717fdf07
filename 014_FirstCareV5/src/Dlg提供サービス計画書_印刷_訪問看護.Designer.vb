<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg提供サービス計画書_印刷_訪問看護
    Inherits AbstractDlg印刷_サービス計画_提供サービス計画書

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
        Me.chk指示書 = New System.Windows.Forms.CheckBox()
        Me.chk計画書 = New System.Windows.Forms.CheckBox()
        Me.chk報告書 = New System.Windows.Forms.CheckBox()
        Me.chk記録書Ⅱ = New System.Windows.Forms.CheckBox()
        Me.chk情報提供書 = New System.Windows.Forms.CheckBox()
        Me.chk記録書Ⅰ = New System.Windows.Forms.CheckBox()
        Me.gb印刷オプション = New System.Windows.Forms.GroupBox()
        Me.lbl旧フォーマット補足 = New System.Windows.Forms.Label()
        Me.chk旧フォーマットで印刷する = New System.Windows.Forms.CheckBox()
        Me.chk代筆者名続柄代筆理由を設ける = New System.Windows.Forms.CheckBox()
        Me.chk利用者の同意日署名捺印欄を設ける = New System.Windows.Forms.CheckBox()
        Me.chk指示書の発行元医療機関は印刷しない = New System.Windows.Forms.CheckBox()
        Me.chk計画書に何月分かを印刷する = New System.Windows.Forms.CheckBox()
        Me.chk国指定書式印刷なし = New System.Windows.Forms.CheckBox()
        Me.chk事業所控えを印刷する = New System.Windows.Forms.CheckBox()
        Me.chkヘッダー印刷なし = New System.Windows.Forms.CheckBox()
        Me.gb窓付き封筒 = New System.Windows.Forms.GroupBox()
        Me.txt主治医_敬称 = New System.Windows.Forms.TextBox()
        Me.lbl主治医_敬称 = New System.Windows.Forms.Label()
        Me.chk利用者宛 = New System.Windows.Forms.CheckBox()
        Me.chkケアマネ宛 = New System.Windows.Forms.CheckBox()
        Me.chk主治医宛 = New System.Windows.Forms.CheckBox()
        Me.lbl報告日 = New System.Windows.Forms.Label()
        Me.date報告日 = New FirstCareV5.MyDate()
        Me.gb代筆者の続柄と代筆の理由 = New System.Windows.Forms.GroupBox()
        Me.txt代筆者の続柄 = New System.Windows.Forms.TextBox()
        Me.lbl代筆の理由 = New System.Windows.Forms.Label()
        Me.lbl続柄 = New System.Windows.Forms.Label()
        Me.txt代筆理由 = New System.Windows.Forms.TextBox()
        Me.gb計画書欄外の宛名 = New System.Windows.Forms.GroupBox()
        Me.lbl窓付き封筒送付先 = New System.Windows.Forms.Label()
        Me.rdo欄外宛名_窓付きに従う = New System.Windows.Forms.RadioButton()
        Me.rdo欄外宛名_利用者 = New System.Windows.Forms.RadioButton()
        Me.rdo欄外宛名_ケアマネ = New System.Windows.Forms.RadioButton()
        Me.rdo欄外宛名_主治医 = New System.Windows.Forms.RadioButton()
        Me.txt主治医_敬称_欄外宛名 = New System.Windows.Forms.TextBox()
        Me.lbl主治医_敬称_欄外宛名 = New System.Windows.Forms.Label()
        Me.lbl計画日 = New System.Windows.Forms.Label()
        Me.date計画日 = New FirstCareV5.MyDate()
        Me.gb見出し網掛け指定 = New System.Windows.Forms.GroupBox()
        Me.lbl見出し網掛け補足 = New System.Windows.Forms.Label()
        Me.rb見出し網掛け指定_なし = New System.Windows.Forms.RadioButton()
        Me.rb見出し網掛け指定_あり = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.gb介護予防.SuspendLayout()
        Me.gb利用者同意欄文章.SuspendLayout()
        Me.gb対象帳票作成日.SuspendLayout()
        Me.gb印刷オプション.SuspendLayout()
        Me.gb窓付き封筒.SuspendLayout()
        Me.gb代筆者の続柄と代筆の理由.SuspendLayout()
        Me.gb計画書欄外の宛名.SuspendLayout()
        Me.gb見出し網掛け指定.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbl計画日)
        Me.GroupBox1.Controls.Add(Me.date計画日)
        Me.GroupBox1.Controls.Add(Me.lbl報告日)
        Me.GroupBox1.Controls.Add(Me.date報告日)
        Me.GroupBox1.Controls.Add(Me.chk記録書Ⅰ)
        Me.GroupBox1.Controls.Add(Me.chk情報提供書)
        Me.GroupBox1.Controls.Add(Me.chk報告書)
        Me.GroupBox1.Controls.Add(Me.chk記録書Ⅱ)
        Me.GroupBox1.Controls.Add(Me.chk計画書)
        Me.GroupBox1.Controls.Add(Me.chk指示書)
        Me.GroupBox1.Size = New System.Drawing.Size(651, 88)
        Me.GroupBox1.Controls.SetChildIndex(Me.chk指示書, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.chk計画書, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.chk記録書Ⅱ, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.chk報告書, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.chk情報提供書, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.chk記録書Ⅰ, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.date報告日, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.lbl報告日, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.date計画日, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.lbl計画日, 0)
        '
        'gb介護予防
        '
        Me.gb介護予防.Location = New System.Drawing.Point(281, 480)
        '
        'gb利用者同意欄文章
        '
        Me.gb利用者同意欄文章.Location = New System.Drawing.Point(12, 535)
        Me.gb利用者同意欄文章.Size = New System.Drawing.Size(651, 48)
        '
        'txt同意欄文章
        '
        Me.txt同意欄文章.MaxLength = 50
        Me.txt同意欄文章.Size = New System.Drawing.Size(614, 19)
        '
        'gb個人情報保護用印刷
        '
        Me.gb個人情報保護用印刷.Location = New System.Drawing.Point(12, 480)
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(569, 677)
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(469, 677)
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(12, 671)
        '
        'chk指示書
        '
        Me.chk指示書.AutoSize = True
        Me.chk指示書.Location = New System.Drawing.Point(185, 21)
        Me.chk指示書.Name = "chk指示書"
        Me.chk指示書.Size = New System.Drawing.Size(108, 16)
        Me.chk指示書.TabIndex = 1
        Me.chk指示書.Text = "訪問看護指示書"
        Me.chk指示書.UseVisualStyleBackColor = True
        '
        'chk計画書
        '
        Me.chk計画書.AutoSize = True
        Me.chk計画書.Location = New System.Drawing.Point(355, 20)
        Me.chk計画書.Name = "chk計画書"
        Me.chk計画書.Size = New System.Drawing.Size(108, 16)
        Me.chk計画書.TabIndex = 2
        Me.chk計画書.Text = "訪問看護計画書"
        Me.chk計画書.UseVisualStyleBackColor = True
        '
        'chk報告書
        '
        Me.chk報告書.AutoSize = True
        Me.chk報告書.Location = New System.Drawing.Point(355, 42)
        Me.chk報告書.Name = "chk報告書"
        Me.chk報告書.Size = New System.Drawing.Size(108, 16)
        Me.chk報告書.TabIndex = 4
        Me.chk報告書.Text = "訪問看護報告書"
        Me.chk報告書.UseVisualStyleBackColor = True
        '
        'chk記録書Ⅱ
        '
        Me.chk記録書Ⅱ.AutoSize = True
        Me.chk記録書Ⅱ.Location = New System.Drawing.Point(185, 43)
        Me.chk記録書Ⅱ.Name = "chk記録書Ⅱ"
        Me.chk記録書Ⅱ.Size = New System.Drawing.Size(120, 16)
        Me.chk記録書Ⅱ.TabIndex = 3
        Me.chk記録書Ⅱ.Text = "訪問看護記録書Ⅱ"
        Me.chk記録書Ⅱ.UseVisualStyleBackColor = True
        '
        'chk情報提供書
        '
        Me.chk情報提供書.AutoSize = True
        Me.chk情報提供書.Location = New System.Drawing.Point(13, 65)
        Me.chk情報提供書.Name = "chk情報提供書"
        Me.chk情報提供書.Size = New System.Drawing.Size(132, 16)
        Me.chk情報提供書.TabIndex = 5
        Me.chk情報提供書.Text = "訪問看護情報提供書"
        Me.chk情報提供書.UseVisualStyleBackColor = True
        '
        'chk記録書Ⅰ
        '
        Me.chk記録書Ⅰ.AutoSize = True
        Me.chk記録書Ⅰ.Location = New System.Drawing.Point(13, 43)
        Me.chk記録書Ⅰ.Name = "chk記録書Ⅰ"
        Me.chk記録書Ⅰ.Size = New System.Drawing.Size(120, 16)
        Me.chk記録書Ⅰ.TabIndex = 7
        Me.chk記録書Ⅰ.Text = "訪問看護記録書Ⅰ"
        Me.chk記録書Ⅰ.UseVisualStyleBackColor = True
        '
        'gb印刷オプション
        '
        Me.gb印刷オプション.Controls.Add(Me.lbl旧フォーマット補足)
        Me.gb印刷オプション.Controls.Add(Me.chk旧フォーマットで印刷する)
        Me.gb印刷オプション.Controls.Add(Me.chk代筆者名続柄代筆理由を設ける)
        Me.gb印刷オプション.Controls.Add(Me.chk利用者の同意日署名捺印欄を設ける)
        Me.gb印刷オプション.Controls.Add(Me.chk指示書の発行元医療機関は印刷しない)
        Me.gb印刷オプション.Controls.Add(Me.chk計画書に何月分かを印刷する)
        Me.gb印刷オプション.Controls.Add(Me.chk国指定書式印刷なし)
        Me.gb印刷オプション.Controls.Add(Me.chk事業所控えを印刷する)
        Me.gb印刷オプション.Controls.Add(Me.chkヘッダー印刷なし)
        Me.gb印刷オプション.Location = New System.Drawing.Point(12, 276)
        Me.gb印刷オプション.Name = "gb印刷オプション"
        Me.gb印刷オプション.Size = New System.Drawing.Size(651, 94)
        Me.gb印刷オプション.TabIndex = 263
        Me.gb印刷オプション.TabStop = False
        Me.gb印刷オプション.Text = "訪問看護印刷オプション"
        '
        'lbl旧フォーマット補足
        '
        Me.lbl旧フォーマット補足.AutoSize = True
        Me.lbl旧フォーマット補足.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl旧フォーマット補足.Location = New System.Drawing.Point(11, 79)
        Me.lbl旧フォーマット補足.Name = "lbl旧フォーマット補足"
        Me.lbl旧フォーマット補足.Size = New System.Drawing.Size(364, 12)
        Me.lbl旧フォーマット補足.TabIndex = 268
        Me.lbl旧フォーマット補足.Text = "※医療保険計画書は平成30年度の改正でフォーマットの変更はありません。"
        Me.lbl旧フォーマット補足.Visible = False
        '
        'chk旧フォーマットで印刷する
        '
        Me.chk旧フォーマットで印刷する.AutoSize = True
        Me.chk旧フォーマットで印刷する.Location = New System.Drawing.Point(13, 62)
        Me.chk旧フォーマットで印刷する.Name = "chk旧フォーマットで印刷する"
        Me.chk旧フォーマットで印刷する.Size = New System.Drawing.Size(139, 16)
        Me.chk旧フォーマットで印刷する.TabIndex = 15
        Me.chk旧フォーマットで印刷する.Text = "旧フォーマットで印刷する"
        Me.chk旧フォーマットで印刷する.UseVisualStyleBackColor = True
        '
        'chk代筆者名続柄代筆理由を設ける
        '
        Me.chk代筆者名続柄代筆理由を設ける.AutoSize = True
        Me.chk代筆者名続柄代筆理由を設ける.Enabled = False
        Me.chk代筆者名続柄代筆理由を設ける.Location = New System.Drawing.Point(409, 62)
        Me.chk代筆者名続柄代筆理由を設ける.Name = "chk代筆者名続柄代筆理由を設ける"
        Me.chk代筆者名続柄代筆理由を設ける.Size = New System.Drawing.Size(196, 16)
        Me.chk代筆者名続柄代筆理由を設ける.TabIndex = 14
        Me.chk代筆者名続柄代筆理由を設ける.Text = "代筆者名・続柄・代筆理由を設ける"
        Me.chk代筆者名続柄代筆理由を設ける.UseVisualStyleBackColor = True
        Me.chk代筆者名続柄代筆理由を設ける.Visible = False
        '
        'chk利用者の同意日署名捺印欄を設ける
        '
        Me.chk利用者の同意日署名捺印欄を設ける.AutoSize = True
        Me.chk利用者の同意日署名捺印欄を設ける.Enabled = False
        Me.chk利用者の同意日署名捺印欄を設ける.Location = New System.Drawing.Point(409, 40)
        Me.chk利用者の同意日署名捺印欄を設ける.Name = "chk利用者の同意日署名捺印欄を設ける"
        Me.chk利用者の同意日署名捺印欄を設ける.Size = New System.Drawing.Size(212, 16)
        Me.chk利用者の同意日署名捺印欄を設ける.TabIndex = 13
        Me.chk利用者の同意日署名捺印欄を設ける.Text = "利用者の同意日・署名捺印欄を設ける"
        Me.chk利用者の同意日署名捺印欄を設ける.UseVisualStyleBackColor = True
        Me.chk利用者の同意日署名捺印欄を設ける.Visible = False
        '
        'chk指示書の発行元医療機関は印刷しない
        '
        Me.chk指示書の発行元医療機関は印刷しない.AutoSize = True
        Me.chk指示書の発行元医療機関は印刷しない.Enabled = False
        Me.chk指示書の発行元医療機関は印刷しない.Location = New System.Drawing.Point(185, 40)
        Me.chk指示書の発行元医療機関は印刷しない.Name = "chk指示書の発行元医療機関は印刷しない"
        Me.chk指示書の発行元医療機関は印刷しない.Size = New System.Drawing.Size(217, 16)
        Me.chk指示書の発行元医療機関は印刷しない.TabIndex = 12
        Me.chk指示書の発行元医療機関は印刷しない.Text = "指示書の発行元医療機関は印刷しない"
        Me.chk指示書の発行元医療機関は印刷しない.UseVisualStyleBackColor = True
        Me.chk指示書の発行元医療機関は印刷しない.Visible = False
        '
        'chk計画書に何月分かを印刷する
        '
        Me.chk計画書に何月分かを印刷する.AutoSize = True
        Me.chk計画書に何月分かを印刷する.Enabled = False
        Me.chk計画書に何月分かを印刷する.Location = New System.Drawing.Point(409, 18)
        Me.chk計画書に何月分かを印刷する.Name = "chk計画書に何月分かを印刷する"
        Me.chk計画書に何月分かを印刷する.Size = New System.Drawing.Size(167, 16)
        Me.chk計画書に何月分かを印刷する.TabIndex = 11
        Me.chk計画書に何月分かを印刷する.Text = "計画書に何月分かを印刷する"
        Me.chk計画書に何月分かを印刷する.UseVisualStyleBackColor = True
        Me.chk計画書に何月分かを印刷する.Visible = False
        '
        'chk国指定書式印刷なし
        '
        Me.chk国指定書式印刷なし.AutoSize = True
        Me.chk国指定書式印刷なし.Location = New System.Drawing.Point(185, 18)
        Me.chk国指定書式印刷なし.Name = "chk国指定書式印刷なし"
        Me.chk国指定書式印刷なし.Size = New System.Drawing.Size(200, 16)
        Me.chk国指定書式印刷なし.TabIndex = 10
        Me.chk国指定書式印刷なし.Text = "国指定書式にない項目は印刷しない"
        Me.chk国指定書式印刷なし.UseVisualStyleBackColor = True
        '
        'chk事業所控えを印刷する
        '
        Me.chk事業所控えを印刷する.AutoSize = True
        Me.chk事業所控えを印刷する.Location = New System.Drawing.Point(13, 40)
        Me.chk事業所控えを印刷する.Name = "chk事業所控えを印刷する"
        Me.chk事業所控えを印刷する.Size = New System.Drawing.Size(133, 16)
        Me.chk事業所控えを印刷する.TabIndex = 9
        Me.chk事業所控えを印刷する.Text = "事業所控えを印刷する"
        Me.chk事業所控えを印刷する.UseVisualStyleBackColor = True
        '
        'chkヘッダー印刷なし
        '
        Me.chkヘッダー印刷なし.AutoSize = True
        Me.chkヘッダー印刷なし.Location = New System.Drawing.Point(13, 18)
        Me.chkヘッダー印刷なし.Name = "chkヘッダー印刷なし"
        Me.chkヘッダー印刷なし.Size = New System.Drawing.Size(146, 16)
        Me.chkヘッダー印刷なし.TabIndex = 8
        Me.chkヘッダー印刷なし.Text = "ヘッダー情報を印刷しない"
        Me.chkヘッダー印刷なし.UseVisualStyleBackColor = True
        '
        'gb窓付き封筒
        '
        Me.gb窓付き封筒.Controls.Add(Me.txt主治医_敬称)
        Me.gb窓付き封筒.Controls.Add(Me.lbl主治医_敬称)
        Me.gb窓付き封筒.Controls.Add(Me.chk利用者宛)
        Me.gb窓付き封筒.Controls.Add(Me.chkケアマネ宛)
        Me.gb窓付き封筒.Controls.Add(Me.chk主治医宛)
        Me.gb窓付き封筒.Location = New System.Drawing.Point(12, 372)
        Me.gb窓付き封筒.Name = "gb窓付き封筒"
        Me.gb窓付き封筒.Size = New System.Drawing.Size(651, 47)
        Me.gb窓付き封筒.TabIndex = 264
        Me.gb窓付き封筒.TabStop = False
        Me.gb窓付き封筒.Text = "窓付き封筒対応(訪問看護計画書・訪問看護報告書)"
        '
        'txt主治医_敬称
        '
        Me.txt主治医_敬称.Enabled = False
        Me.txt主治医_敬称.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt主治医_敬称.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt主治医_敬称.Location = New System.Drawing.Point(123, 16)
        Me.txt主治医_敬称.MaxLength = 6
        Me.txt主治医_敬称.Name = "txt主治医_敬称"
        Me.txt主治医_敬称.Size = New System.Drawing.Size(79, 19)
        Me.txt主治医_敬称.TabIndex = 15
        '
        'lbl主治医_敬称
        '
        Me.lbl主治医_敬称.AutoSize = True
        Me.lbl主治医_敬称.Enabled = False
        Me.lbl主治医_敬称.Location = New System.Drawing.Point(86, 19)
        Me.lbl主治医_敬称.Name = "lbl主治医_敬称"
        Me.lbl主治医_敬称.Size = New System.Drawing.Size(35, 12)
        Me.lbl主治医_敬称.TabIndex = 14
        Me.lbl主治医_敬称.Text = "敬称："
        '
        'chk利用者宛
        '
        Me.chk利用者宛.AutoSize = True
        Me.chk利用者宛.Location = New System.Drawing.Point(376, 18)
        Me.chk利用者宛.Name = "chk利用者宛"
        Me.chk利用者宛.Size = New System.Drawing.Size(72, 16)
        Me.chk利用者宛.TabIndex = 13
        Me.chk利用者宛.Text = "利用者宛"
        Me.chk利用者宛.UseVisualStyleBackColor = True
        '
        'chkケアマネ宛
        '
        Me.chkケアマネ宛.AutoSize = True
        Me.chkケアマネ宛.Location = New System.Drawing.Point(243, 18)
        Me.chkケアマネ宛.Name = "chkケアマネ宛"
        Me.chkケアマネ宛.Size = New System.Drawing.Size(101, 16)
        Me.chkケアマネ宛.TabIndex = 12
        Me.chkケアマネ宛.Text = "ケアマネジャー宛"
        Me.chkケアマネ宛.UseVisualStyleBackColor = True
        '
        'chk主治医宛
        '
        Me.chk主治医宛.AutoSize = True
        Me.chk主治医宛.Location = New System.Drawing.Point(13, 18)
        Me.chk主治医宛.Name = "chk主治医宛"
        Me.chk主治医宛.Size = New System.Drawing.Size(72, 16)
        Me.chk主治医宛.TabIndex = 11
        Me.chk主治医宛.Text = "主治医宛"
        Me.chk主治医宛.UseVisualStyleBackColor = True
        '
        'lbl報告日
        '
        Me.lbl報告日.AutoSize = True
        Me.lbl報告日.Enabled = False
        Me.lbl報告日.Location = New System.Drawing.Point(469, 44)
        Me.lbl報告日.Name = "lbl報告日"
        Me.lbl報告日.Size = New System.Drawing.Size(47, 12)
        Me.lbl報告日.TabIndex = 10
        Me.lbl報告日.Text = "報告日："
        Me.lbl報告日.Visible = False
        '
        'date報告日
        '
        Me.date報告日._MyIsReadOnly = False
        Me.date報告日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date報告日._MyIsボタン表示 = True
        Me.date報告日._My日付 = New Date(CType(0, Long))
        Me.date報告日.BackColor = System.Drawing.Color.White
        Me.date報告日.Enabled = False
        Me.date報告日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date報告日.Location = New System.Drawing.Point(519, 41)
        Me.date報告日.Name = "date報告日"
        Me.date報告日.NotChanging = False
        Me.date報告日.Size = New System.Drawing.Size(124, 19)
        Me.date報告日.TabIndex = 9
        Me.date報告日.Visible = False
        '
        'gb代筆者の続柄と代筆の理由
        '
        Me.gb代筆者の続柄と代筆の理由.Controls.Add(Me.txt代筆者の続柄)
        Me.gb代筆者の続柄と代筆の理由.Controls.Add(Me.lbl代筆の理由)
        Me.gb代筆者の続柄と代筆の理由.Controls.Add(Me.lbl続柄)
        Me.gb代筆者の続柄と代筆の理由.Controls.Add(Me.txt代筆理由)
        Me.gb代筆者の続柄と代筆の理由.Location = New System.Drawing.Point(12, 589)
        Me.gb代筆者の続柄と代筆の理由.Name = "gb代筆者の続柄と代筆の理由"
        Me.gb代筆者の続柄と代筆の理由.Size = New System.Drawing.Size(651, 76)
        Me.gb代筆者の続柄と代筆の理由.TabIndex = 265
        Me.gb代筆者の続柄と代筆の理由.TabStop = False
        Me.gb代筆者の続柄と代筆の理由.Text = "代筆者の続柄と代筆の理由"
        '
        'txt代筆者の続柄
        '
        Me.txt代筆者の続柄.Enabled = False
        Me.txt代筆者の続柄.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt代筆者の続柄.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt代筆者の続柄.Location = New System.Drawing.Point(86, 21)
        Me.txt代筆者の続柄.MaxLength = 12
        Me.txt代筆者の続柄.Name = "txt代筆者の続柄"
        Me.txt代筆者の続柄.Size = New System.Drawing.Size(153, 19)
        Me.txt代筆者の続柄.TabIndex = 18
        '
        'lbl代筆の理由
        '
        Me.lbl代筆の理由.AutoSize = True
        Me.lbl代筆の理由.Enabled = False
        Me.lbl代筆の理由.Location = New System.Drawing.Point(14, 46)
        Me.lbl代筆の理由.Name = "lbl代筆の理由"
        Me.lbl代筆の理由.Size = New System.Drawing.Size(69, 12)
        Me.lbl代筆の理由.TabIndex = 17
        Me.lbl代筆の理由.Text = "代筆の理由："
        Me.lbl代筆の理由.Visible = False
        '
        'lbl続柄
        '
        Me.lbl続柄.AutoSize = True
        Me.lbl続柄.Enabled = False
        Me.lbl続柄.Location = New System.Drawing.Point(16, 24)
        Me.lbl続柄.Name = "lbl続柄"
        Me.lbl続柄.Size = New System.Drawing.Size(35, 12)
        Me.lbl続柄.TabIndex = 16
        Me.lbl続柄.Text = "続柄："
        Me.lbl続柄.Visible = False
        '
        'txt代筆理由
        '
        Me.txt代筆理由.Enabled = False
        Me.txt代筆理由.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt代筆理由.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt代筆理由.Location = New System.Drawing.Point(86, 43)
        Me.txt代筆理由.MaxLength = 44
        Me.txt代筆理由.Name = "txt代筆理由"
        Me.txt代筆理由.Size = New System.Drawing.Size(536, 19)
        Me.txt代筆理由.TabIndex = 15
        '
        'gb計画書欄外の宛名
        '
        Me.gb計画書欄外の宛名.Controls.Add(Me.lbl窓付き封筒送付先)
        Me.gb計画書欄外の宛名.Controls.Add(Me.rdo欄外宛名_窓付きに従う)
        Me.gb計画書欄外の宛名.Controls.Add(Me.rdo欄外宛名_利用者)
        Me.gb計画書欄外の宛名.Controls.Add(Me.rdo欄外宛名_ケアマネ)
        Me.gb計画書欄外の宛名.Controls.Add(Me.rdo欄外宛名_主治医)
        Me.gb計画書欄外の宛名.Controls.Add(Me.txt主治医_敬称_欄外宛名)
        Me.gb計画書欄外の宛名.Controls.Add(Me.lbl主治医_敬称_欄外宛名)
        Me.gb計画書欄外の宛名.Location = New System.Drawing.Point(12, 422)
        Me.gb計画書欄外の宛名.Name = "gb計画書欄外の宛名"
        Me.gb計画書欄外の宛名.Size = New System.Drawing.Size(651, 52)
        Me.gb計画書欄外の宛名.TabIndex = 266
        Me.gb計画書欄外の宛名.TabStop = False
        Me.gb計画書欄外の宛名.Text = "計画書欄外の宛名"
        '
        'lbl窓付き封筒送付先
        '
        Me.lbl窓付き封筒送付先.AutoSize = True
        Me.lbl窓付き封筒送付先.Enabled = False
        Me.lbl窓付き封筒送付先.Location = New System.Drawing.Point(472, 34)
        Me.lbl窓付き封筒送付先.Name = "lbl窓付き封筒送付先"
        Me.lbl窓付き封筒送付先.Size = New System.Drawing.Size(153, 12)
        Me.lbl窓付き封筒送付先.TabIndex = 267
        Me.lbl窓付き封筒送付先.Text = "※事業所控えは利用者宛のみ"
        '
        'rdo欄外宛名_窓付きに従う
        '
        Me.rdo欄外宛名_窓付きに従う.AutoSize = True
        Me.rdo欄外宛名_窓付きに従う.Location = New System.Drawing.Point(476, 18)
        Me.rdo欄外宛名_窓付きに従う.Name = "rdo欄外宛名_窓付きに従う"
        Me.rdo欄外宛名_窓付きに従う.Size = New System.Drawing.Size(145, 16)
        Me.rdo欄外宛名_窓付きに従う.TabIndex = 3
        Me.rdo欄外宛名_窓付きに従う.TabStop = True
        Me.rdo欄外宛名_窓付きに従う.Text = "窓付き封筒送付先と同じ"
        Me.rdo欄外宛名_窓付きに従う.UseVisualStyleBackColor = True
        '
        'rdo欄外宛名_利用者
        '
        Me.rdo欄外宛名_利用者.AutoSize = True
        Me.rdo欄外宛名_利用者.Location = New System.Drawing.Point(376, 18)
        Me.rdo欄外宛名_利用者.Name = "rdo欄外宛名_利用者"
        Me.rdo欄外宛名_利用者.Size = New System.Drawing.Size(71, 16)
        Me.rdo欄外宛名_利用者.TabIndex = 18
        Me.rdo欄外宛名_利用者.TabStop = True
        Me.rdo欄外宛名_利用者.Text = "利用者宛"
        Me.rdo欄外宛名_利用者.UseVisualStyleBackColor = True
        '
        'rdo欄外宛名_ケアマネ
        '
        Me.rdo欄外宛名_ケアマネ.AutoSize = True
        Me.rdo欄外宛名_ケアマネ.Location = New System.Drawing.Point(243, 18)
        Me.rdo欄外宛名_ケアマネ.Name = "rdo欄外宛名_ケアマネ"
        Me.rdo欄外宛名_ケアマネ.Size = New System.Drawing.Size(100, 16)
        Me.rdo欄外宛名_ケアマネ.TabIndex = 2
        Me.rdo欄外宛名_ケアマネ.TabStop = True
        Me.rdo欄外宛名_ケアマネ.Text = "ケアマネジャー宛"
        Me.rdo欄外宛名_ケアマネ.UseVisualStyleBackColor = True
        '
        'rdo欄外宛名_主治医
        '
        Me.rdo欄外宛名_主治医.AutoSize = True
        Me.rdo欄外宛名_主治医.Location = New System.Drawing.Point(13, 18)
        Me.rdo欄外宛名_主治医.Name = "rdo欄外宛名_主治医"
        Me.rdo欄外宛名_主治医.Size = New System.Drawing.Size(71, 16)
        Me.rdo欄外宛名_主治医.TabIndex = 0
        Me.rdo欄外宛名_主治医.TabStop = True
        Me.rdo欄外宛名_主治医.Text = "主治医宛"
        Me.rdo欄外宛名_主治医.UseVisualStyleBackColor = True
        '
        'txt主治医_敬称_欄外宛名
        '
        Me.txt主治医_敬称_欄外宛名.Enabled = False
        Me.txt主治医_敬称_欄外宛名.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt主治医_敬称_欄外宛名.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt主治医_敬称_欄外宛名.Location = New System.Drawing.Point(123, 17)
        Me.txt主治医_敬称_欄外宛名.MaxLength = 6
        Me.txt主治医_敬称_欄外宛名.Name = "txt主治医_敬称_欄外宛名"
        Me.txt主治医_敬称_欄外宛名.Size = New System.Drawing.Size(79, 19)
        Me.txt主治医_敬称_欄外宛名.TabIndex = 1
        '
        'lbl主治医_敬称_欄外宛名
        '
        Me.lbl主治医_敬称_欄外宛名.AutoSize = True
        Me.lbl主治医_敬称_欄外宛名.Enabled = False
        Me.lbl主治医_敬称_欄外宛名.Location = New System.Drawing.Point(86, 20)
        Me.lbl主治医_敬称_欄外宛名.Name = "lbl主治医_敬称_欄外宛名"
        Me.lbl主治医_敬称_欄外宛名.Size = New System.Drawing.Size(35, 12)
        Me.lbl主治医_敬称_欄外宛名.TabIndex = 14
        Me.lbl主治医_敬称_欄外宛名.Text = "敬称："
        '
        'lbl計画日
        '
        Me.lbl計画日.AutoSize = True
        Me.lbl計画日.Enabled = False
        Me.lbl計画日.Location = New System.Drawing.Point(469, 22)
        Me.lbl計画日.Name = "lbl計画日"
        Me.lbl計画日.Size = New System.Drawing.Size(47, 12)
        Me.lbl計画日.TabIndex = 12
        Me.lbl計画日.Text = "計画日："
        Me.lbl計画日.Visible = False
        '
        'date計画日
        '
        Me.date計画日._MyIsReadOnly = False
        Me.date計画日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date計画日._MyIsボタン表示 = True
        Me.date計画日._My日付 = New Date(CType(0, Long))
        Me.date計画日.BackColor = System.Drawing.Color.White
        Me.date計画日.Enabled = False
        Me.date計画日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date計画日.Location = New System.Drawing.Point(519, 19)
        Me.date計画日.Name = "date計画日"
        Me.date計画日.NotChanging = False
        Me.date計画日.Size = New System.Drawing.Size(124, 19)
        Me.date計画日.TabIndex = 11
        Me.date計画日.Visible = False
        '
        'gb見出し網掛け指定
        '
        Me.gb見出し網掛け指定.Controls.Add(Me.lbl見出し網掛け補足)
        Me.gb見出し網掛け指定.Controls.Add(Me.rb見出し網掛け指定_なし)
        Me.gb見出し網掛け指定.Controls.Add(Me.rb見出し網掛け指定_あり)
        Me.gb見出し網掛け指定.Location = New System.Drawing.Point(468, 480)
        Me.gb見出し網掛け指定.Name = "gb見出し網掛け指定"
        Me.gb見出し網掛け指定.Size = New System.Drawing.Size(195, 49)
        Me.gb見出し網掛け指定.TabIndex = 267
        Me.gb見出し網掛け指定.TabStop = False
        Me.gb見出し網掛け指定.Text = "見出し網掛け指定"
        '
        'lbl見出し網掛け補足
        '
        Me.lbl見出し網掛け補足.AutoSize = True
        Me.lbl見出し網掛け補足.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl見出し網掛け補足.Location = New System.Drawing.Point(3, 35)
        Me.lbl見出し網掛け補足.Name = "lbl見出し網掛け補足"
        Me.lbl見出し網掛け補足.Size = New System.Drawing.Size(182, 12)
        Me.lbl見出し網掛け補足.TabIndex = 2
        Me.lbl見出し網掛け補足.Text = "※計画書・報告書・情報提供書のみ"
        Me.lbl見出し網掛け補足.Visible = False
        '
        'rb見出し網掛け指定_なし
        '
        Me.rb見出し網掛け指定_なし.AutoSize = True
        Me.rb見出し網掛け指定_なし.Location = New System.Drawing.Point(56, 17)
        Me.rb見出し網掛け指定_なし.Name = "rb見出し網掛け指定_なし"
        Me.rb見出し網掛け指定_なし.Size = New System.Drawing.Size(42, 16)
        Me.rb見出し網掛け指定_なし.TabIndex = 1
        Me.rb見出し網掛け指定_なし.Text = "なし"
        Me.rb見出し網掛け指定_なし.UseVisualStyleBackColor = True
        '
        'rb見出し網掛け指定_あり
        '
        Me.rb見出し網掛け指定_あり.AutoSize = True
        Me.rb見出し網掛け指定_あり.Checked = True
        Me.rb見出し網掛け指定_あり.Location = New System.Drawing.Point(7, 17)
        Me.rb見出し網掛け指定_あり.Name = "rb見出し網掛け指定_あり"
        Me.rb見出し網掛け指定_あり.Size = New System.Drawing.Size(41, 16)
        Me.rb見出し網掛け指定_あり.TabIndex = 0
        Me.rb見出し網掛け指定_あり.TabStop = True
        Me.rb見出し網掛け指定_あり.Text = "あり"
        Me.rb見出し網掛け指定_あり.UseVisualStyleBackColor = True
        '
        'Dlg提供サービス計画書_印刷_訪問看護
        '
        Me.AcceptButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(679, 717)
        Me.Controls.Add(Me.gb見出し網掛け指定)
        Me.Controls.Add(Me.gb計画書欄外の宛名)
        Me.Controls.Add(Me.gb代筆者の続柄と代筆の理由)
        Me.Controls.Add(Me.gb窓付き封筒)
        Me.Controls.Add(Me.gb印刷オプション)
        Me.Name = "Dlg提供サービス計画書_印刷_訪問看護"
        Me.Controls.SetChildIndex(Me.gb印刷オプション, 0)
        Me.Controls.SetChildIndex(Me.gb窓付き封筒, 0)
        Me.Controls.SetChildIndex(Me.gb個人情報保護用印刷, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.GroupBox6, 0)
        Me.Controls.SetChildIndex(Me.gb利用者同意欄文章, 0)
        Me.Controls.SetChildIndex(Me.gb介護予防, 0)
        Me.Controls.SetChildIndex(Me.gb対象帳票作成日, 0)
        Me.Controls.SetChildIndex(Me.gb枠外作成年月日, 0)
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.gb代筆者の続柄と代筆の理由, 0)
        Me.Controls.SetChildIndex(Me.gb計画書欄外の宛名, 0)
        Me.Controls.SetChildIndex(Me.gb見出し網掛け指定, 0)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gb介護予防.ResumeLayout(False)
        Me.gb介護予防.PerformLayout()
        Me.gb利用者同意欄文章.ResumeLayout(False)
        Me.gb利用者同意欄文章.PerformLayout()
        Me.gb対象帳票作成日.ResumeLayout(False)
        Me.gb印刷オプション.ResumeLayout(False)
        Me.gb印刷オプション.PerformLayout()
        Me.gb窓付き封筒.ResumeLayout(False)
        Me.gb窓付き封筒.PerformLayout()
        Me.gb代筆者の続柄と代筆の理由.ResumeLayout(False)
        Me.gb代筆者の続柄と代筆の理由.PerformLayout()
        Me.gb計画書欄外の宛名.ResumeLayout(False)
        Me.gb計画書欄外の宛名.PerformLayout()
        Me.gb見出し網掛け指定.ResumeLayout(False)
        Me.gb見出し網掛け指定.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chk指示書 As System.Windows.Forms.CheckBox
    Friend WithEvents chk記録書Ⅰ As System.Windows.Forms.CheckBox
    Friend WithEvents chk情報提供書 As System.Windows.Forms.CheckBox
    Friend WithEvents chk報告書 As System.Windows.Forms.CheckBox
    Friend WithEvents chk記録書Ⅱ As System.Windows.Forms.CheckBox
    Friend WithEvents chk計画書 As System.Windows.Forms.CheckBox
    Friend WithEvents gb印刷オプション As System.Windows.Forms.GroupBox
    Friend WithEvents chk国指定書式印刷なし As System.Windows.Forms.CheckBox
    Friend WithEvents chk事業所控えを印刷する As System.Windows.Forms.CheckBox
    Friend WithEvents chkヘッダー印刷なし As System.Windows.Forms.CheckBox
    Friend WithEvents gb窓付き封筒 As System.Windows.Forms.GroupBox
    Friend WithEvents chk利用者宛 As System.Windows.Forms.CheckBox
    Friend WithEvents chkケアマネ宛 As System.Windows.Forms.CheckBox
    Friend WithEvents chk主治医宛 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl報告日 As System.Windows.Forms.Label
    Friend WithEvents date報告日 As MyDate
    Friend WithEvents chk指示書の発行元医療機関は印刷しない As CheckBox
    Friend WithEvents chk計画書に何月分かを印刷する As CheckBox
    Friend WithEvents txt主治医_敬称 As TextBox
    Friend WithEvents lbl主治医_敬称 As Label
    Friend WithEvents chk利用者の同意日署名捺印欄を設ける As CheckBox
    Friend WithEvents chk代筆者名続柄代筆理由を設ける As CheckBox
    Friend WithEvents gb代筆者の続柄と代筆の理由 As GroupBox
    Friend WithEvents txt代筆理由 As TextBox
    Friend WithEvents txt代筆者の続柄 As TextBox
    Friend WithEvents lbl代筆の理由 As Label
    Friend WithEvents lbl続柄 As Label
    Friend WithEvents gb計画書欄外の宛名 As GroupBox
    Friend WithEvents txt主治医_敬称_欄外宛名 As TextBox
    Friend WithEvents lbl主治医_敬称_欄外宛名 As Label
    Friend WithEvents rdo欄外宛名_窓付きに従う As RadioButton
    Friend WithEvents rdo欄外宛名_利用者 As RadioButton
    Friend WithEvents rdo欄外宛名_ケアマネ As RadioButton
    Friend WithEvents rdo欄外宛名_主治医 As RadioButton
    Friend WithEvents lbl計画日 As Label
    Friend WithEvents date計画日 As MyDate
    Friend WithEvents lbl窓付き封筒送付先 As Label
    Friend WithEvents chk旧フォーマットで印刷する As CheckBox
    Friend WithEvents lbl旧フォーマット補足 As Label
    Friend WithEvents gb見出し網掛け指定 As GroupBox
    Friend WithEvents rb見出し網掛け指定_なし As RadioButton
    Friend WithEvents rb見出し網掛け指定_あり As RadioButton
    Friend WithEvents lbl見出し網掛け補足 As Label
End Class
