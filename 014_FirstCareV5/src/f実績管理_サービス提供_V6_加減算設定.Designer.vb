<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f実績管理_サービス提供_V6_加減算設定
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
    'Windows フォームデザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lbl開始時間 = New System.Windows.Forms.Label()
        Me.lbl介護保険サービス名称 = New System.Windows.Forms.Label()
        Me.lbl利用者名_月日 = New System.Windows.Forms.Label()
        Me.zBase合計 = New System.Windows.Forms.Panel()
        Me.lbl計9 = New System.Windows.Forms.Label()
        Me.lbl計8 = New System.Windows.Forms.Label()
        Me.lbl計7 = New System.Windows.Forms.Label()
        Me.lbl表示件数 = New System.Windows.Forms.Label()
        Me.lbl画面別_対象XX件数 = New System.Windows.Forms.Label()
        Me.lbl計6 = New System.Windows.Forms.Label()
        Me.lbl計5 = New System.Windows.Forms.Label()
        Me.lbl計4 = New System.Windows.Forms.Label()
        Me.lbl計3 = New System.Windows.Forms.Label()
        Me.lbl計2 = New System.Windows.Forms.Label()
        Me.lbl計1 = New System.Windows.Forms.Label()
        Me.btn一括設定6 = New System.Windows.Forms.Button()
        Me.btn一括設定5 = New System.Windows.Forms.Button()
        Me.btn一括設定4 = New System.Windows.Forms.Button()
        Me.btn一括設定3 = New System.Windows.Forms.Button()
        Me.btn一括設定2 = New System.Windows.Forms.Button()
        Me.btn一括設定1 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btn前へ = New System.Windows.Forms.Button()
        Me.btn次へ = New System.Windows.Forms.Button()
        Me.lbl加減算9 = New System.Windows.Forms.Label()
        Me.lbl加減算8 = New System.Windows.Forms.Label()
        Me.lbl加減算7 = New System.Windows.Forms.Label()
        Me.lbl加減算6 = New System.Windows.Forms.Label()
        Me.lbl加減算5 = New System.Windows.Forms.Label()
        Me.lbl加減算4 = New System.Windows.Forms.Label()
        Me.lbl加減算3 = New System.Windows.Forms.Label()
        Me.lbl加減算2 = New System.Windows.Forms.Label()
        Me.lbl加減算1 = New System.Windows.Forms.Label()
        Me.zBase一括設定 = New System.Windows.Forms.Panel()
        Me.btn一括設定9 = New System.Windows.Forms.Button()
        Me.btn一括設定8 = New System.Windows.Forms.Button()
        Me.btn一括設定7 = New System.Windows.Forms.Button()
        Me.radio一括解除 = New System.Windows.Forms.RadioButton()
        Me.radio一括設定 = New System.Windows.Forms.RadioButton()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.lbl対象日 = New System.Windows.Forms.Label()
        Me.lbl基準年月 = New System.Windows.Forms.Label()
        Me.cmb基準年月 = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label19 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.My一覧SelectList_加減算設定_MyComboButton1 = New FirstCareV5.My一覧SelectList_V6_MyComboButton()
        Me.Myサービス種類ボタン1 = New FirstCareV5.Myサービス種類ボタン()
        Me.My提供_加減算設定V5_PageButton1 = New FirstCareV5.My提供_加減算設定V6_PageButton()
        Me.MyBtn居宅 = New FirstCareV5.MyButton()
        Me.date対象年月日 = New FirstCareV5.MyDate()
        Me.MyBtn予防 = New FirstCareV5.MyButton()
        Me.My日付表示パネル1 = New FirstCareV5.My日付表示パネル()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.lbl総合事業の注意書き = New System.Windows.Forms.Label()
        Me.zBase合計.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.zBase一括設定.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl開始時間
        '
        Me.lbl開始時間.AutoSize = True
        Me.lbl開始時間.BackColor = System.Drawing.Color.Transparent
        Me.lbl開始時間.Location = New System.Drawing.Point(93, 8)
        Me.lbl開始時間.Name = "lbl開始時間"
        Me.lbl開始時間.Size = New System.Drawing.Size(77, 12)
        Me.lbl開始時間.TabIndex = 2
        Me.lbl開始時間.Text = "開始終了時間"
        '
        'lbl介護保険サービス名称
        '
        Me.lbl介護保険サービス名称.AutoSize = True
        Me.lbl介護保険サービス名称.BackColor = System.Drawing.Color.Transparent
        Me.lbl介護保険サービス名称.Location = New System.Drawing.Point(169, 8)
        Me.lbl介護保険サービス名称.Name = "lbl介護保険サービス名称"
        Me.lbl介護保険サービス名称.Size = New System.Drawing.Size(114, 12)
        Me.lbl介護保険サービス名称.TabIndex = 3
        Me.lbl介護保険サービス名称.Text = "介護保険サービス名称"
        '
        'lbl利用者名_月日
        '
        Me.lbl利用者名_月日.AutoSize = True
        Me.lbl利用者名_月日.BackColor = System.Drawing.Color.Transparent
        Me.lbl利用者名_月日.Location = New System.Drawing.Point(11, 8)
        Me.lbl利用者名_月日.Name = "lbl利用者名_月日"
        Me.lbl利用者名_月日.Size = New System.Drawing.Size(53, 12)
        Me.lbl利用者名_月日.TabIndex = 1
        Me.lbl利用者名_月日.Text = "利用者名"
        '
        'zBase合計
        '
        Me.zBase合計.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.zBase合計.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.zBase合計.Controls.Add(Me.lbl計9)
        Me.zBase合計.Controls.Add(Me.lbl計8)
        Me.zBase合計.Controls.Add(Me.lbl計7)
        Me.zBase合計.Controls.Add(Me.lbl表示件数)
        Me.zBase合計.Controls.Add(Me.lbl画面別_対象XX件数)
        Me.zBase合計.Controls.Add(Me.lbl計6)
        Me.zBase合計.Controls.Add(Me.lbl計5)
        Me.zBase合計.Controls.Add(Me.lbl計4)
        Me.zBase合計.Controls.Add(Me.lbl計3)
        Me.zBase合計.Controls.Add(Me.lbl計2)
        Me.zBase合計.Controls.Add(Me.lbl計1)
        Me.zBase合計.Location = New System.Drawing.Point(18, 610)
        Me.zBase合計.Name = "zBase合計"
        Me.zBase合計.Size = New System.Drawing.Size(966, 18)
        Me.zBase合計.TabIndex = 16
        '
        'lbl計9
        '
        Me.lbl計9.Location = New System.Drawing.Point(848, 2)
        Me.lbl計9.Name = "lbl計9"
        Me.lbl計9.Size = New System.Drawing.Size(64, 12)
        Me.lbl計9.TabIndex = 0
        Me.lbl計9.Text = "計 999 件"
        Me.lbl計9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl計8
        '
        Me.lbl計8.Location = New System.Drawing.Point(785, 2)
        Me.lbl計8.Name = "lbl計8"
        Me.lbl計8.Size = New System.Drawing.Size(64, 12)
        Me.lbl計8.TabIndex = 10
        Me.lbl計8.Text = "計 999 件"
        Me.lbl計8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl計7
        '
        Me.lbl計7.Location = New System.Drawing.Point(722, 2)
        Me.lbl計7.Name = "lbl計7"
        Me.lbl計7.Size = New System.Drawing.Size(64, 12)
        Me.lbl計7.TabIndex = 9
        Me.lbl計7.Text = "計 999 件"
        Me.lbl計7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl表示件数
        '
        Me.lbl表示件数.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.lbl表示件数.Location = New System.Drawing.Point(3, 2)
        Me.lbl表示件数.Name = "lbl表示件数"
        Me.lbl表示件数.Size = New System.Drawing.Size(93, 12)
        Me.lbl表示件数.TabIndex = 1
        Me.lbl表示件数.Text = "表示件数：xxx 件"
        Me.lbl表示件数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl画面別_対象XX件数
        '
        Me.lbl画面別_対象XX件数.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.lbl画面別_対象XX件数.Location = New System.Drawing.Point(140, 2)
        Me.lbl画面別_対象XX件数.Name = "lbl画面別_対象XX件数"
        Me.lbl画面別_対象XX件数.Size = New System.Drawing.Size(130, 12)
        Me.lbl画面別_対象XX件数.TabIndex = 2
        Me.lbl画面別_対象XX件数.Text = "対象日件数：xxx 件"
        Me.lbl画面別_対象XX件数.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl計6
        '
        Me.lbl計6.Location = New System.Drawing.Point(659, 2)
        Me.lbl計6.Name = "lbl計6"
        Me.lbl計6.Size = New System.Drawing.Size(64, 12)
        Me.lbl計6.TabIndex = 8
        Me.lbl計6.Text = "計 999 件"
        Me.lbl計6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl計5
        '
        Me.lbl計5.Location = New System.Drawing.Point(596, 2)
        Me.lbl計5.Name = "lbl計5"
        Me.lbl計5.Size = New System.Drawing.Size(64, 12)
        Me.lbl計5.TabIndex = 7
        Me.lbl計5.Text = "計 999 件"
        Me.lbl計5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl計4
        '
        Me.lbl計4.Location = New System.Drawing.Point(533, 2)
        Me.lbl計4.Name = "lbl計4"
        Me.lbl計4.Size = New System.Drawing.Size(64, 12)
        Me.lbl計4.TabIndex = 6
        Me.lbl計4.Text = "計 999 件"
        Me.lbl計4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl計3
        '
        Me.lbl計3.Location = New System.Drawing.Point(470, 2)
        Me.lbl計3.Name = "lbl計3"
        Me.lbl計3.Size = New System.Drawing.Size(64, 12)
        Me.lbl計3.TabIndex = 5
        Me.lbl計3.Text = "計 999 件"
        Me.lbl計3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl計2
        '
        Me.lbl計2.Location = New System.Drawing.Point(407, 2)
        Me.lbl計2.Name = "lbl計2"
        Me.lbl計2.Size = New System.Drawing.Size(64, 12)
        Me.lbl計2.TabIndex = 4
        Me.lbl計2.Text = "計 999 件"
        Me.lbl計2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl計1
        '
        Me.lbl計1.Location = New System.Drawing.Point(344, 2)
        Me.lbl計1.Name = "lbl計1"
        Me.lbl計1.Size = New System.Drawing.Size(64, 12)
        Me.lbl計1.TabIndex = 3
        Me.lbl計1.Text = "計 999 件"
        Me.lbl計1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn一括設定6
        '
        Me.btn一括設定6.Location = New System.Drawing.Point(659, 0)
        Me.btn一括設定6.Name = "btn一括設定6"
        Me.btn一括設定6.Size = New System.Drawing.Size(64, 20)
        Me.btn一括設定6.TabIndex = 7
        Me.btn一括設定6.Text = "一括設定"
        Me.btn一括設定6.UseVisualStyleBackColor = True
        '
        'btn一括設定5
        '
        Me.btn一括設定5.Location = New System.Drawing.Point(596, 0)
        Me.btn一括設定5.Name = "btn一括設定5"
        Me.btn一括設定5.Size = New System.Drawing.Size(64, 20)
        Me.btn一括設定5.TabIndex = 6
        Me.btn一括設定5.Text = "一括設定"
        Me.btn一括設定5.UseVisualStyleBackColor = True
        '
        'btn一括設定4
        '
        Me.btn一括設定4.Location = New System.Drawing.Point(533, 0)
        Me.btn一括設定4.Name = "btn一括設定4"
        Me.btn一括設定4.Size = New System.Drawing.Size(64, 20)
        Me.btn一括設定4.TabIndex = 5
        Me.btn一括設定4.Text = "一括設定"
        Me.btn一括設定4.UseVisualStyleBackColor = True
        '
        'btn一括設定3
        '
        Me.btn一括設定3.Location = New System.Drawing.Point(470, 0)
        Me.btn一括設定3.Name = "btn一括設定3"
        Me.btn一括設定3.Size = New System.Drawing.Size(64, 20)
        Me.btn一括設定3.TabIndex = 4
        Me.btn一括設定3.Text = "一括設定"
        Me.btn一括設定3.UseVisualStyleBackColor = True
        '
        'btn一括設定2
        '
        Me.btn一括設定2.Location = New System.Drawing.Point(407, 0)
        Me.btn一括設定2.Name = "btn一括設定2"
        Me.btn一括設定2.Size = New System.Drawing.Size(64, 20)
        Me.btn一括設定2.TabIndex = 3
        Me.btn一括設定2.Text = "一括設定"
        Me.btn一括設定2.UseVisualStyleBackColor = True
        '
        'btn一括設定1
        '
        Me.btn一括設定1.Location = New System.Drawing.Point(344, 0)
        Me.btn一括設定1.Name = "btn一括設定1"
        Me.btn一括設定1.Size = New System.Drawing.Size(64, 20)
        Me.btn一括設定1.TabIndex = 2
        Me.btn一括設定1.Text = "一括設定"
        Me.btn一括設定1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.btn前へ)
        Me.Panel2.Controls.Add(Me.btn次へ)
        Me.Panel2.Controls.Add(Me.lbl加減算9)
        Me.Panel2.Controls.Add(Me.lbl加減算8)
        Me.Panel2.Controls.Add(Me.lbl加減算7)
        Me.Panel2.Controls.Add(Me.lbl加減算6)
        Me.Panel2.Controls.Add(Me.lbl加減算5)
        Me.Panel2.Controls.Add(Me.lbl加減算4)
        Me.Panel2.Controls.Add(Me.lbl加減算3)
        Me.Panel2.Controls.Add(Me.lbl加減算2)
        Me.Panel2.Controls.Add(Me.lbl加減算1)
        Me.Panel2.Controls.Add(Me.lbl利用者名_月日)
        Me.Panel2.Controls.Add(Me.lbl介護保険サービス名称)
        Me.Panel2.Controls.Add(Me.lbl開始時間)
        Me.Panel2.Location = New System.Drawing.Point(18, 129)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(966, 31)
        Me.Panel2.TabIndex = 13
        '
        'btn前へ
        '
        Me.btn前へ.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn前へ.Location = New System.Drawing.Point(292, 3)
        Me.btn前へ.Name = "btn前へ"
        Me.btn前へ.Size = New System.Drawing.Size(49, 22)
        Me.btn前へ.TabIndex = 4
        Me.btn前へ.Text = "<<前"
        Me.btn前へ.UseVisualStyleBackColor = True
        '
        'btn次へ
        '
        Me.btn次へ.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn次へ.Location = New System.Drawing.Point(911, 3)
        Me.btn次へ.Name = "btn次へ"
        Me.btn次へ.Size = New System.Drawing.Size(49, 22)
        Me.btn次へ.TabIndex = 0
        Me.btn次へ.Text = "次>>"
        Me.btn次へ.UseVisualStyleBackColor = True
        '
        'lbl加減算9
        '
        Me.lbl加減算9.Location = New System.Drawing.Point(848, 2)
        Me.lbl加減算9.Name = "lbl加減算9"
        Me.lbl加減算9.Size = New System.Drawing.Size(64, 25)
        Me.lbl加減算9.TabIndex = 13
        Me.lbl加減算9.Text = "加減算9"
        Me.lbl加減算9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl加減算8
        '
        Me.lbl加減算8.Location = New System.Drawing.Point(785, 2)
        Me.lbl加減算8.Name = "lbl加減算8"
        Me.lbl加減算8.Size = New System.Drawing.Size(64, 25)
        Me.lbl加減算8.TabIndex = 12
        Me.lbl加減算8.Text = "加減算8"
        Me.lbl加減算8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl加減算7
        '
        Me.lbl加減算7.Location = New System.Drawing.Point(722, 2)
        Me.lbl加減算7.Name = "lbl加減算7"
        Me.lbl加減算7.Size = New System.Drawing.Size(64, 25)
        Me.lbl加減算7.TabIndex = 11
        Me.lbl加減算7.Text = "加減算7"
        Me.lbl加減算7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl加減算6
        '
        Me.lbl加減算6.Location = New System.Drawing.Point(659, 2)
        Me.lbl加減算6.Name = "lbl加減算6"
        Me.lbl加減算6.Size = New System.Drawing.Size(64, 25)
        Me.lbl加減算6.TabIndex = 10
        Me.lbl加減算6.Text = "加減算6"
        Me.lbl加減算6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl加減算5
        '
        Me.lbl加減算5.Location = New System.Drawing.Point(596, 2)
        Me.lbl加減算5.Name = "lbl加減算5"
        Me.lbl加減算5.Size = New System.Drawing.Size(64, 25)
        Me.lbl加減算5.TabIndex = 9
        Me.lbl加減算5.Text = "加減算5"
        Me.lbl加減算5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl加減算4
        '
        Me.lbl加減算4.Location = New System.Drawing.Point(533, 2)
        Me.lbl加減算4.Name = "lbl加減算4"
        Me.lbl加減算4.Size = New System.Drawing.Size(64, 25)
        Me.lbl加減算4.TabIndex = 8
        Me.lbl加減算4.Text = "加減算4"
        Me.lbl加減算4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl加減算3
        '
        Me.lbl加減算3.Location = New System.Drawing.Point(470, 2)
        Me.lbl加減算3.Name = "lbl加減算3"
        Me.lbl加減算3.Size = New System.Drawing.Size(64, 25)
        Me.lbl加減算3.TabIndex = 7
        Me.lbl加減算3.Text = "加減算3"
        Me.lbl加減算3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl加減算2
        '
        Me.lbl加減算2.Location = New System.Drawing.Point(407, 2)
        Me.lbl加減算2.Name = "lbl加減算2"
        Me.lbl加減算2.Size = New System.Drawing.Size(64, 25)
        Me.lbl加減算2.TabIndex = 6
        Me.lbl加減算2.Text = "加減算2"
        Me.lbl加減算2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl加減算1
        '
        Me.lbl加減算1.Location = New System.Drawing.Point(344, 2)
        Me.lbl加減算1.Name = "lbl加減算1"
        Me.lbl加減算1.Size = New System.Drawing.Size(64, 25)
        Me.lbl加減算1.TabIndex = 5
        Me.lbl加減算1.Text = "加減算1"
        Me.lbl加減算1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'zBase一括設定
        '
        Me.zBase一括設定.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.zBase一括設定.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.zBase一括設定.Controls.Add(Me.btn一括設定9)
        Me.zBase一括設定.Controls.Add(Me.btn一括設定8)
        Me.zBase一括設定.Controls.Add(Me.btn一括設定7)
        Me.zBase一括設定.Controls.Add(Me.btn一括設定1)
        Me.zBase一括設定.Controls.Add(Me.radio一括解除)
        Me.zBase一括設定.Controls.Add(Me.radio一括設定)
        Me.zBase一括設定.Controls.Add(Me.btn一括設定2)
        Me.zBase一括設定.Controls.Add(Me.btn一括設定3)
        Me.zBase一括設定.Controls.Add(Me.btn一括設定4)
        Me.zBase一括設定.Controls.Add(Me.btn一括設定5)
        Me.zBase一括設定.Controls.Add(Me.btn一括設定6)
        Me.zBase一括設定.Location = New System.Drawing.Point(18, 587)
        Me.zBase一括設定.Name = "zBase一括設定"
        Me.zBase一括設定.Size = New System.Drawing.Size(966, 23)
        Me.zBase一括設定.TabIndex = 15
        '
        'btn一括設定9
        '
        Me.btn一括設定9.Location = New System.Drawing.Point(848, 0)
        Me.btn一括設定9.Name = "btn一括設定9"
        Me.btn一括設定9.Size = New System.Drawing.Size(64, 20)
        Me.btn一括設定9.TabIndex = 10
        Me.btn一括設定9.Text = "一括設定"
        Me.btn一括設定9.UseVisualStyleBackColor = True
        '
        'btn一括設定8
        '
        Me.btn一括設定8.Location = New System.Drawing.Point(785, 0)
        Me.btn一括設定8.Name = "btn一括設定8"
        Me.btn一括設定8.Size = New System.Drawing.Size(64, 20)
        Me.btn一括設定8.TabIndex = 9
        Me.btn一括設定8.Text = "一括設定"
        Me.btn一括設定8.UseVisualStyleBackColor = True
        '
        'btn一括設定7
        '
        Me.btn一括設定7.Location = New System.Drawing.Point(722, 0)
        Me.btn一括設定7.Name = "btn一括設定7"
        Me.btn一括設定7.Size = New System.Drawing.Size(64, 20)
        Me.btn一括設定7.TabIndex = 8
        Me.btn一括設定7.Text = "一括設定"
        Me.btn一括設定7.UseVisualStyleBackColor = True
        '
        'radio一括解除
        '
        Me.radio一括解除.AutoSize = True
        Me.radio一括解除.Location = New System.Drawing.Point(229, 3)
        Me.radio一括解除.Name = "radio一括解除"
        Me.radio一括解除.Size = New System.Drawing.Size(71, 16)
        Me.radio一括解除.TabIndex = 1
        Me.radio一括解除.Text = "一括解除"
        Me.radio一括解除.UseVisualStyleBackColor = True
        '
        'radio一括設定
        '
        Me.radio一括設定.AutoSize = True
        Me.radio一括設定.Checked = True
        Me.radio一括設定.Location = New System.Drawing.Point(152, 3)
        Me.radio一括設定.Name = "radio一括設定"
        Me.radio一括設定.Size = New System.Drawing.Size(71, 16)
        Me.radio一括設定.TabIndex = 0
        Me.radio一括設定.TabStop = True
        Me.radio一括設定.Text = "一括設定"
        Me.radio一括設定.UseVisualStyleBackColor = True
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(821, 40)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(74, 22)
        Me.btn印刷.TabIndex = 4
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.UseVisualStyleBackColor = True
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(901, 40)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(74, 22)
        Me.btn保存.TabIndex = 5
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        '
        'lbl対象日
        '
        Me.lbl対象日.AutoSize = True
        Me.lbl対象日.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.lbl対象日.Location = New System.Drawing.Point(430, 69)
        Me.lbl対象日.Name = "lbl対象日"
        Me.lbl対象日.Size = New System.Drawing.Size(41, 12)
        Me.lbl対象日.TabIndex = 9
        Me.lbl対象日.Text = "対象日"
        '
        'lbl基準年月
        '
        Me.lbl基準年月.AutoSize = True
        Me.lbl基準年月.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.lbl基準年月.Location = New System.Drawing.Point(430, 70)
        Me.lbl基準年月.Name = "lbl基準年月"
        Me.lbl基準年月.Size = New System.Drawing.Size(53, 12)
        Me.lbl基準年月.TabIndex = 11
        Me.lbl基準年月.Text = "基準年月"
        '
        'cmb基準年月
        '
        Me.cmb基準年月.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb基準年月.DropDownHeight = 92
        Me.cmb基準年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb基準年月.DropDownWidth = 110
        Me.cmb基準年月.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb基準年月.FormattingEnabled = True
        Me.cmb基準年月.IntegralHeight = False
        Me.cmb基準年月.Location = New System.Drawing.Point(486, 65)
        Me.cmb基準年月.Name = "cmb基準年月"
        Me.cmb基準年月.Size = New System.Drawing.Size(94, 20)
        Me.cmb基準年月.TabIndex = 10
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.背景_5_実績
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1020, 667)
        Me.PictureBox1.TabIndex = 556
        Me.PictureBox1.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(25, 630)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(891, 12)
        Me.Label19.TabIndex = 17
        Me.Label19.Text = "【加減算設定】では利用者の要件に該当する加算の設定を行います。保存内容は【月間個人実績】に反映します。※本画面に表示さ" & _
    "れない加算については【月間個人実績】で設定します。"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(915, 629)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(67, 12)
        Me.LinkLabel1.TabIndex = 18
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "詳しくはこちら"
        '
        'My一覧SelectList_加減算設定_MyComboButton1
        '
        Me.My一覧SelectList_加減算設定_MyComboButton1._Button_X = 0
        Me.My一覧SelectList_加減算設定_MyComboButton1.Location = New System.Drawing.Point(18, 160)
        Me.My一覧SelectList_加減算設定_MyComboButton1.Name = "My一覧SelectList_加減算設定_MyComboButton1"
        Me.My一覧SelectList_加減算設定_MyComboButton1.Size = New System.Drawing.Size(966, 425)
        Me.My一覧SelectList_加減算設定_MyComboButton1.TabIndex = 14
        '
        'Myサービス種類ボタン1
        '
        Me.Myサービス種類ボタン1._Is小規模系エディション_通常のサービス種別ボタンは非表示とする = False
        Me.Myサービス種類ボタン1._Is提供モード_デイスケジュール = False
        Me.Myサービス種類ボタン1._Is提供モード_保険外サービスボタンは非表示とする = True
        Me.Myサービス種類ボタン1._Is提供モード_加減算設定画面 = True
        Me.Myサービス種類ボタン1._Is提供モード_担当職員管理 = False
        Me.Myサービス種類ボタン1._選択済み_サービス種類 = 0
        Me.Myサービス種類ボタン1.Location = New System.Drawing.Point(745, 67)
        Me.Myサービス種類ボタン1.Name = "Myサービス種類ボタン1"
        Me.Myサービス種類ボタン1.Size = New System.Drawing.Size(230, 108)
        Me.Myサービス種類ボタン1.TabIndex = 7
        '
        'My提供_加減算設定V5_PageButton1
        '
        Me.My提供_加減算設定V5_PageButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.My提供_加減算設定V5_PageButton1.Location = New System.Drawing.Point(26, 99)
        Me.My提供_加減算設定V5_PageButton1.Name = "My提供_加減算設定V5_PageButton1"
        Me.My提供_加減算設定V5_PageButton1.Size = New System.Drawing.Size(690, 25)
        Me.My提供_加減算設定V5_PageButton1.TabIndex = 6
        '
        'MyBtn居宅
        '
        Me.MyBtn居宅._MyIs選択中ダブルクリック不可 = False
        Me.MyBtn居宅._MyIs選択状態 = False
        Me.MyBtn居宅._Myツールチップ = ""
        Me.MyBtn居宅._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn居宅._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn居宅._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.MyBtn居宅._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.MyBtn居宅._Myボタンタイプ = FCLib.en.ButtonType.ラジオボタン
        Me.MyBtn居宅._My文字列 = "居宅"
        Me.MyBtn居宅._My文字列フォント = Nothing
        Me.MyBtn居宅._My文字表示位置 = FCLib.en.文字列表示位置.中央左
        Me.MyBtn居宅._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn居宅._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn居宅._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.MyBtn居宅._My無効_表面色 = System.Drawing.Color.White
        Me.MyBtn居宅._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn居宅._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn居宅._My通常_文字色 = System.Drawing.Color.Black
        Me.MyBtn居宅._My通常_表面色 = System.Drawing.Color.White
        Me.MyBtn居宅._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn居宅._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.MyBtn居宅._My選択中_文字色 = System.Drawing.Color.White
        Me.MyBtn居宅._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyBtn居宅.Location = New System.Drawing.Point(613, 65)
        Me.MyBtn居宅.Name = "MyBtn居宅"
        Me.MyBtn居宅.Size = New System.Drawing.Size(51, 20)
        Me.MyBtn居宅.TabIndex = 2
        Me.MyBtn居宅.Tag = "居宅ボタン"
        '
        'date対象年月日
        '
        Me.date対象年月日._MyIsReadOnly = False
        Me.date対象年月日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date対象年月日._MyIsボタン表示 = True
        Me.date対象年月日._My日付 = New Date(CType(0, Long))
        Me.date対象年月日.BackColor = System.Drawing.Color.White
        Me.date対象年月日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date対象年月日.Location = New System.Drawing.Point(478, 65)
        Me.date対象年月日.Name = "date対象年月日"
        Me.date対象年月日.Size = New System.Drawing.Size(128, 19)
        Me.date対象年月日.TabIndex = 1
        Me.date対象年月日.Tag = ""
        '
        'MyBtn予防
        '
        Me.MyBtn予防._MyIs選択中ダブルクリック不可 = False
        Me.MyBtn予防._MyIs選択状態 = False
        Me.MyBtn予防._Myツールチップ = ""
        Me.MyBtn予防._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn予防._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn予防._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.MyBtn予防._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.MyBtn予防._Myボタンタイプ = FCLib.en.ButtonType.ラジオボタン
        Me.MyBtn予防._My文字列 = "予防"
        Me.MyBtn予防._My文字列フォント = Nothing
        Me.MyBtn予防._My文字表示位置 = FCLib.en.文字列表示位置.中央左
        Me.MyBtn予防._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn予防._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn予防._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.MyBtn予防._My無効_表面色 = System.Drawing.Color.White
        Me.MyBtn予防._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn予防._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn予防._My通常_文字色 = System.Drawing.Color.Black
        Me.MyBtn予防._My通常_表面色 = System.Drawing.Color.White
        Me.MyBtn予防._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn予防._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.MyBtn予防._My選択中_文字色 = System.Drawing.Color.White
        Me.MyBtn予防._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyBtn予防.Location = New System.Drawing.Point(665, 65)
        Me.MyBtn予防.Name = "MyBtn予防"
        Me.MyBtn予防.Size = New System.Drawing.Size(51, 20)
        Me.MyBtn予防.TabIndex = 3
        Me.MyBtn予防.Tag = "予防ボタン"
        '
        'My日付表示パネル1
        '
        Me.My日付表示パネル1._MyMajorNo = en.タブボタン_番号.実績管理
        Me.My日付表示パネル1._My日付 = New Date(2012, 4, 30, 22, 20, 57, 282)
        Me.My日付表示パネル1._My日付情報_表示 = True
        Me.My日付表示パネル1._My表示パターン = FirstCareV5.My日付表示パネル.en日付表示パネル_表示パターン.年月日_曜日
        Me.My日付表示パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My日付表示パネル1.Name = "My日付表示パネル1"
        Me.My日付表示パネル1.Size = New System.Drawing.Size(712, 56)
        Me.My日付表示パネル1.TabIndex = 12
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1._MyIs他支援事業所 = False
        Me.My利用者パネル1._MyIs公費あり = False
        Me.My利用者パネル1._MyIs負担額減額あり = False
        Me.My利用者パネル1._MyMajorNo = en.タブボタン_番号.TOP画面
        Me.My利用者パネル1._Myケアマネージャ = ""
        Me.My利用者パネル1._My他支援事業所_担当者名 = Nothing
        Me.My利用者パネル1._My他支援事業所名 = Nothing
        Me.My利用者パネル1._My他支援事業所番号 = Nothing
        Me.My利用者パネル1._My利用者連絡先ツールチップ情報 = ""
        Me.My利用者パネル1._My包括支援センター名 = Nothing
        Me.My利用者パネル1._My性別 = ""
        Me.My利用者パネル1._My氏名_名 = ""
        Me.My利用者パネル1._My氏名_名_カナ = ""
        Me.My利用者パネル1._My氏名_姓 = ""
        Me.My利用者パネル1._My氏名_姓_カナ = ""
        Me.My利用者パネル1._My生年月日 = New Date(CType(0, Long))
        Me.My利用者パネル1._My申請区分 = "　----"
        Me.My利用者パネル1._My要介護度 = ""
        Me.My利用者パネル1._My認定有効期間_文字色 = System.Drawing.Color.Black
        Me.My利用者パネル1._My認定有効期間_終了日 = New Date(CType(0, Long))
        Me.My利用者パネル1._My認定有効期間_開始日 = New Date(CType(0, Long))
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(712, 56)
        Me.My利用者パネル1.TabIndex = 19
        '
        'lbl総合事業の注意書き
        '
        Me.lbl総合事業の注意書き.AutoSize = True
        Me.lbl総合事業の注意書き.BackColor = System.Drawing.Color.Transparent
        Me.lbl総合事業の注意書き.ForeColor = System.Drawing.Color.Red
        Me.lbl総合事業の注意書き.Location = New System.Drawing.Point(25, 642)
        Me.lbl総合事業の注意書き.Name = "lbl総合事業の注意書き"
        Me.lbl総合事業の注意書き.Size = New System.Drawing.Size(815, 12)
        Me.lbl総合事業の注意書き.TabIndex = 557
        Me.lbl総合事業の注意書き.Text = "A2/A3/A4：訪問型サービス(独自)とA6/A7/A8：通所型サービス(独自)は本画面では設定できません。※A2/A" & _
    "3/A4、A6/A7/A8の加算は【月間個人実績】で設定します。"
        '
        'f実績管理_サービス提供_V6_加減算設定
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.lbl総合事業の注意書き)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.My一覧SelectList_加減算設定_MyComboButton1)
        Me.Controls.Add(Me.Myサービス種類ボタン1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.My提供_加減算設定V5_PageButton1)
        Me.Controls.Add(Me.lbl対象日)
        Me.Controls.Add(Me.MyBtn居宅)
        Me.Controls.Add(Me.date対象年月日)
        Me.Controls.Add(Me.MyBtn予防)
        Me.Controls.Add(Me.lbl基準年月)
        Me.Controls.Add(Me.cmb基準年月)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.zBase一括設定)
        Me.Controls.Add(Me.zBase合計)
        Me.Controls.Add(Me.My日付表示パネル1)
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f実績管理_サービス提供_V6_加減算設定"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "fケア実績_一覧"
        Me.zBase合計.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.zBase一括設定.ResumeLayout(False)
        Me.zBase一括設定.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MyBtn予防 As MyButton
    Friend WithEvents MyBtn居宅 As MyButton
    Friend WithEvents lbl開始時間 As System.Windows.Forms.Label
    Friend WithEvents lbl介護保険サービス名称 As System.Windows.Forms.Label
    Friend WithEvents lbl利用者名_月日 As System.Windows.Forms.Label
    Friend WithEvents zBase合計 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents date対象年月日 As MyDate
    Friend WithEvents btn一括設定6 As System.Windows.Forms.Button
    Friend WithEvents btn一括設定5 As System.Windows.Forms.Button
    Friend WithEvents btn一括設定4 As System.Windows.Forms.Button
    Friend WithEvents btn一括設定3 As System.Windows.Forms.Button
    Friend WithEvents btn一括設定2 As System.Windows.Forms.Button
    Friend WithEvents btn一括設定1 As System.Windows.Forms.Button
    Friend WithEvents lbl計1 As System.Windows.Forms.Label
    Friend WithEvents lbl計6 As System.Windows.Forms.Label
    Friend WithEvents lbl計5 As System.Windows.Forms.Label
    Friend WithEvents lbl計4 As System.Windows.Forms.Label
    Friend WithEvents lbl計3 As System.Windows.Forms.Label
    Friend WithEvents lbl計2 As System.Windows.Forms.Label
    Friend WithEvents zBase一括設定 As System.Windows.Forms.Panel
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents lbl対象日 As System.Windows.Forms.Label
    Friend WithEvents lbl基準年月 As System.Windows.Forms.Label
    Friend WithEvents cmb基準年月 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents radio一括設定 As RadioButton
    Friend WithEvents radio一括解除 As RadioButton
    Friend WithEvents lbl画面別_対象XX件数 As Label
    Friend WithEvents lbl表示件数 As Label
    Friend WithEvents lbl加減算7 As Label
    Friend WithEvents lbl加減算6 As Label
    Friend WithEvents lbl加減算5 As Label
    Friend WithEvents lbl加減算4 As Label
    Friend WithEvents lbl加減算3 As Label
    Friend WithEvents lbl加減算2 As Label
    Friend WithEvents lbl加減算1 As Label
    Friend WithEvents btn一括設定7 As Button
    Friend WithEvents lbl計7 As Label
    Friend WithEvents My一覧SelectList_加減算設定_MyComboButton1 As My一覧SelectList_V6_MyComboButton
    Friend WithEvents My日付表示パネル1 As My日付表示パネル
    Friend WithEvents lbl計9 As Label
    Friend WithEvents lbl計8 As Label
    Friend WithEvents lbl加減算9 As Label
    Friend WithEvents lbl加減算8 As Label
    Friend WithEvents btn一括設定9 As Button
    Friend WithEvents btn一括設定8 As Button
    Friend WithEvents My提供_加減算設定V5_PageButton1 As My提供_加減算設定V6_PageButton
    Friend WithEvents My利用者パネル1 As My利用者パネル
    Friend WithEvents Label19 As Label
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents Myサービス種類ボタン1 As Myサービス種類ボタン
    Friend WithEvents btn次へ As Button
    Friend WithEvents btn前へ As Button
    Friend WithEvents lbl総合事業の注意書き As System.Windows.Forms.Label
End Class
