<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg提供サービス計画書_訪問介護_老計10号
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gb生活援助 = New System.Windows.Forms.GroupBox()
        Me.chk_2_6_0 = New System.Windows.Forms.CheckBox()
        Me.chk_2_5_0 = New System.Windows.Forms.CheckBox()
        Me.chk_2_4_0 = New System.Windows.Forms.CheckBox()
        Me.chk_2_3_0 = New System.Windows.Forms.CheckBox()
        Me.chk_2_2_0 = New System.Windows.Forms.CheckBox()
        Me.chk_2_1_0 = New System.Windows.Forms.CheckBox()
        Me.chk_2_0_4 = New System.Windows.Forms.CheckBox()
        Me.chk_2_0_3 = New System.Windows.Forms.CheckBox()
        Me.chk_2_0_2 = New System.Windows.Forms.CheckBox()
        Me.chk_2_0_1 = New System.Windows.Forms.CheckBox()
        Me.chk_2_0_0 = New System.Windows.Forms.CheckBox()
        Me.btnキャンセル = New System.Windows.Forms.Button()
        Me.btn追加 = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btn上書き = New System.Windows.Forms.Button()
        Me.gb身体介護 = New System.Windows.Forms.GroupBox()
        Me.chk_1_6_0_0 = New System.Windows.Forms.CheckBox()
        Me.chk_1_5_0_0 = New System.Windows.Forms.CheckBox()
        Me.chk_1_4_1_2 = New System.Windows.Forms.CheckBox()
        Me.chk_1_4_1_1 = New System.Windows.Forms.CheckBox()
        Me.chk_1_4_1_0 = New System.Windows.Forms.CheckBox()
        Me.chk_1_4_0_0 = New System.Windows.Forms.CheckBox()
        Me.chk_1_3_3_0 = New System.Windows.Forms.CheckBox()
        Me.chk_1_3_2_2 = New System.Windows.Forms.CheckBox()
        Me.chk_1_3_2_1 = New System.Windows.Forms.CheckBox()
        Me.chk_1_3_2_0 = New System.Windows.Forms.CheckBox()
        Me.chk_1_3_1_0 = New System.Windows.Forms.CheckBox()
        Me.chk_1_3_0_0 = New System.Windows.Forms.CheckBox()
        Me.chk_1_2_6_0 = New System.Windows.Forms.CheckBox()
        Me.chk_1_2_5_0 = New System.Windows.Forms.CheckBox()
        Me.chk_1_2_4_0 = New System.Windows.Forms.CheckBox()
        Me.chk_1_2_3_0 = New System.Windows.Forms.CheckBox()
        Me.chk_1_2_2_2 = New System.Windows.Forms.CheckBox()
        Me.chk_1_2_2_1 = New System.Windows.Forms.CheckBox()
        Me.chk_1_2_2_0 = New System.Windows.Forms.CheckBox()
        Me.chk_1_2_1_0 = New System.Windows.Forms.CheckBox()
        Me.chk_1_2_0_0 = New System.Windows.Forms.CheckBox()
        Me.chk_1_1_3_0 = New System.Windows.Forms.CheckBox()
        Me.chk_1_1_2_0 = New System.Windows.Forms.CheckBox()
        Me.chk_1_1_1_3 = New System.Windows.Forms.CheckBox()
        Me.chk_1_1_1_2 = New System.Windows.Forms.CheckBox()
        Me.chk_1_1_1_1 = New System.Windows.Forms.CheckBox()
        Me.chk_1_1_1_0 = New System.Windows.Forms.CheckBox()
        Me.chk_1_1_0_0 = New System.Windows.Forms.CheckBox()
        Me.chk_1_0_4_0 = New System.Windows.Forms.CheckBox()
        Me.chk_1_0_3_0 = New System.Windows.Forms.CheckBox()
        Me.chk_1_0_2_0 = New System.Windows.Forms.CheckBox()
        Me.chk_1_0_1_0 = New System.Windows.Forms.CheckBox()
        Me.chk_1_0_0_0 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.gb生活援助.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gb身体介護.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(205, 12)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "老計第10号のサービス区分を登録します。"
        '
        'gb生活援助
        '
        Me.gb生活援助.Controls.Add(Me.chk_2_6_0)
        Me.gb生活援助.Controls.Add(Me.chk_2_5_0)
        Me.gb生活援助.Controls.Add(Me.chk_2_4_0)
        Me.gb生活援助.Controls.Add(Me.chk_2_3_0)
        Me.gb生活援助.Controls.Add(Me.chk_2_2_0)
        Me.gb生活援助.Controls.Add(Me.chk_2_1_0)
        Me.gb生活援助.Controls.Add(Me.chk_2_0_4)
        Me.gb生活援助.Controls.Add(Me.chk_2_0_3)
        Me.gb生活援助.Controls.Add(Me.chk_2_0_2)
        Me.gb生活援助.Controls.Add(Me.chk_2_0_1)
        Me.gb生活援助.Controls.Add(Me.chk_2_0_0)
        Me.gb生活援助.Location = New System.Drawing.Point(635, 33)
        Me.gb生活援助.Name = "gb生活援助"
        Me.gb生活援助.Size = New System.Drawing.Size(282, 262)
        Me.gb生活援助.TabIndex = 1
        Me.gb生活援助.TabStop = False
        Me.gb生活援助.Text = "２　生活援助"
        '
        'chk_2_6_0
        '
        Me.chk_2_6_0.AutoSize = True
        Me.chk_2_6_0.Location = New System.Drawing.Point(15, 238)
        Me.chk_2_6_0.Name = "chk_2_6_0"
        Me.chk_2_6_0.Size = New System.Drawing.Size(160, 16)
        Me.chk_2_6_0.TabIndex = 10
        Me.chk_2_6_0.Text = "２－６ 買い物・薬の受け取り"
        Me.chk_2_6_0.UseVisualStyleBackColor = True
        '
        'chk_2_5_0
        '
        Me.chk_2_5_0.AutoSize = True
        Me.chk_2_5_0.Location = New System.Drawing.Point(15, 216)
        Me.chk_2_5_0.Name = "chk_2_5_0"
        Me.chk_2_5_0.Size = New System.Drawing.Size(170, 16)
        Me.chk_2_5_0.TabIndex = 9
        Me.chk_2_5_0.Text = "２－５ 一般的な調理、配下膳"
        Me.chk_2_5_0.UseVisualStyleBackColor = True
        '
        'chk_2_4_0
        '
        Me.chk_2_4_0.AutoSize = True
        Me.chk_2_4_0.Location = New System.Drawing.Point(15, 194)
        Me.chk_2_4_0.Name = "chk_2_4_0"
        Me.chk_2_4_0.Size = New System.Drawing.Size(178, 16)
        Me.chk_2_4_0.TabIndex = 8
        Me.chk_2_4_0.Text = "２－４ 衣類の整理・被服の補修"
        Me.chk_2_4_0.UseVisualStyleBackColor = True
        '
        'chk_2_3_0
        '
        Me.chk_2_3_0.AutoSize = True
        Me.chk_2_3_0.Location = New System.Drawing.Point(15, 172)
        Me.chk_2_3_0.Name = "chk_2_3_0"
        Me.chk_2_3_0.Size = New System.Drawing.Size(107, 16)
        Me.chk_2_3_0.TabIndex = 7
        Me.chk_2_3_0.Text = "２－３ ベッドメイク"
        Me.chk_2_3_0.UseVisualStyleBackColor = True
        '
        'chk_2_2_0
        '
        Me.chk_2_2_0.AutoSize = True
        Me.chk_2_2_0.Location = New System.Drawing.Point(15, 150)
        Me.chk_2_2_0.Name = "chk_2_2_0"
        Me.chk_2_2_0.Size = New System.Drawing.Size(80, 16)
        Me.chk_2_2_0.TabIndex = 6
        Me.chk_2_2_0.Text = "２－２ 洗濯"
        Me.chk_2_2_0.UseVisualStyleBackColor = True
        '
        'chk_2_1_0
        '
        Me.chk_2_1_0.AutoSize = True
        Me.chk_2_1_0.Location = New System.Drawing.Point(15, 128)
        Me.chk_2_1_0.Name = "chk_2_1_0"
        Me.chk_2_1_0.Size = New System.Drawing.Size(80, 16)
        Me.chk_2_1_0.TabIndex = 5
        Me.chk_2_1_0.Text = "２－１ 掃除"
        Me.chk_2_1_0.UseVisualStyleBackColor = True
        '
        'chk_2_0_4
        '
        Me.chk_2_0_4.AutoSize = True
        Me.chk_2_0_4.Location = New System.Drawing.Point(30, 106)
        Me.chk_2_0_4.Name = "chk_2_0_4"
        Me.chk_2_0_4.Size = New System.Drawing.Size(205, 16)
        Me.chk_2_0_4.TabIndex = 4
        Me.chk_2_0_4.Text = "２－０－４ サービスの提供後の記録等"
        Me.chk_2_0_4.UseVisualStyleBackColor = True
        '
        'chk_2_0_3
        '
        Me.chk_2_0_3.AutoSize = True
        Me.chk_2_0_3.Location = New System.Drawing.Point(30, 84)
        Me.chk_2_0_3.Name = "chk_2_0_3"
        Me.chk_2_0_3.Size = New System.Drawing.Size(210, 16)
        Me.chk_2_0_3.TabIndex = 3
        Me.chk_2_0_3.Text = "２－０－３ 相談援助、情報収集・提供"
        Me.chk_2_0_3.UseVisualStyleBackColor = True
        '
        'chk_2_0_2
        '
        Me.chk_2_0_2.AutoSize = True
        Me.chk_2_0_2.Location = New System.Drawing.Point(30, 62)
        Me.chk_2_0_2.Name = "chk_2_0_2"
        Me.chk_2_0_2.Size = New System.Drawing.Size(124, 16)
        Me.chk_2_0_2.TabIndex = 2
        Me.chk_2_0_2.Text = "２－０－２ 環境整備"
        Me.chk_2_0_2.UseVisualStyleBackColor = True
        '
        'chk_2_0_1
        '
        Me.chk_2_0_1.AutoSize = True
        Me.chk_2_0_1.Location = New System.Drawing.Point(30, 40)
        Me.chk_2_0_1.Name = "chk_2_0_1"
        Me.chk_2_0_1.Size = New System.Drawing.Size(131, 16)
        Me.chk_2_0_1.TabIndex = 1
        Me.chk_2_0_1.Text = "２－０－１ 健康チェック"
        Me.chk_2_0_1.UseVisualStyleBackColor = True
        '
        'chk_2_0_0
        '
        Me.chk_2_0_0.AutoSize = True
        Me.chk_2_0_0.Location = New System.Drawing.Point(15, 18)
        Me.chk_2_0_0.Name = "chk_2_0_0"
        Me.chk_2_0_0.Size = New System.Drawing.Size(129, 16)
        Me.chk_2_0_0.TabIndex = 0
        Me.chk_2_0_0.Text = "２－０ サービス準備等"
        Me.chk_2_0_0.UseVisualStyleBackColor = True
        '
        'btnキャンセル
        '
        Me.btnキャンセル.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnキャンセル.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnキャンセル.Location = New System.Drawing.Point(206, 7)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(94, 23)
        Me.btnキャンセル.TabIndex = 4
        Me.btnキャンセル.Text = "キャンセル"
        '
        'btn追加
        '
        Me.btn追加.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn追加.Location = New System.Drawing.Point(3, 7)
        Me.btn追加.Name = "btn追加"
        Me.btn追加.Size = New System.Drawing.Size(94, 23)
        Me.btn追加.TabIndex = 2
        Me.btn追加.Text = "追加"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 103.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btn上書き, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btn追加, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnキャンセル, 2, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(610, 525)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(305, 38)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'btn上書き
        '
        Me.btn上書き.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn上書き.Location = New System.Drawing.Point(104, 7)
        Me.btn上書き.Name = "btn上書き"
        Me.btn上書き.Size = New System.Drawing.Size(94, 23)
        Me.btn上書き.TabIndex = 3
        Me.btn上書き.Text = "上書き"
        '
        'gb身体介護
        '
        Me.gb身体介護.Controls.Add(Me.chk_1_6_0_0)
        Me.gb身体介護.Controls.Add(Me.chk_1_5_0_0)
        Me.gb身体介護.Controls.Add(Me.chk_1_4_1_2)
        Me.gb身体介護.Controls.Add(Me.chk_1_4_1_1)
        Me.gb身体介護.Controls.Add(Me.chk_1_4_1_0)
        Me.gb身体介護.Controls.Add(Me.chk_1_4_0_0)
        Me.gb身体介護.Controls.Add(Me.chk_1_3_3_0)
        Me.gb身体介護.Controls.Add(Me.chk_1_3_2_2)
        Me.gb身体介護.Controls.Add(Me.chk_1_3_2_1)
        Me.gb身体介護.Controls.Add(Me.chk_1_3_2_0)
        Me.gb身体介護.Controls.Add(Me.chk_1_3_1_0)
        Me.gb身体介護.Controls.Add(Me.chk_1_3_0_0)
        Me.gb身体介護.Controls.Add(Me.chk_1_2_6_0)
        Me.gb身体介護.Controls.Add(Me.chk_1_2_5_0)
        Me.gb身体介護.Controls.Add(Me.chk_1_2_4_0)
        Me.gb身体介護.Controls.Add(Me.chk_1_2_3_0)
        Me.gb身体介護.Controls.Add(Me.chk_1_2_2_2)
        Me.gb身体介護.Controls.Add(Me.chk_1_2_2_1)
        Me.gb身体介護.Controls.Add(Me.chk_1_2_2_0)
        Me.gb身体介護.Controls.Add(Me.chk_1_2_1_0)
        Me.gb身体介護.Controls.Add(Me.chk_1_2_0_0)
        Me.gb身体介護.Controls.Add(Me.chk_1_1_3_0)
        Me.gb身体介護.Controls.Add(Me.chk_1_1_2_0)
        Me.gb身体介護.Controls.Add(Me.chk_1_1_1_3)
        Me.gb身体介護.Controls.Add(Me.chk_1_1_1_2)
        Me.gb身体介護.Controls.Add(Me.chk_1_1_1_1)
        Me.gb身体介護.Controls.Add(Me.chk_1_1_1_0)
        Me.gb身体介護.Controls.Add(Me.chk_1_1_0_0)
        Me.gb身体介護.Controls.Add(Me.chk_1_0_4_0)
        Me.gb身体介護.Controls.Add(Me.chk_1_0_3_0)
        Me.gb身体介護.Controls.Add(Me.chk_1_0_2_0)
        Me.gb身体介護.Controls.Add(Me.chk_1_0_1_0)
        Me.gb身体介護.Controls.Add(Me.chk_1_0_0_0)
        Me.gb身体介護.Location = New System.Drawing.Point(12, 33)
        Me.gb身体介護.Name = "gb身体介護"
        Me.gb身体介護.Size = New System.Drawing.Size(615, 485)
        Me.gb身体介護.TabIndex = 0
        Me.gb身体介護.TabStop = False
        Me.gb身体介護.Text = "１　身体介護"
        '
        'chk_1_6_0_0
        '
        Me.chk_1_6_0_0.AutoSize = True
        Me.chk_1_6_0_0.Location = New System.Drawing.Point(309, 260)
        Me.chk_1_6_0_0.Name = "chk_1_6_0_0"
        Me.chk_1_6_0_0.Size = New System.Drawing.Size(301, 16)
        Me.chk_1_6_0_0.TabIndex = 32
        Me.chk_1_6_0_0.Text = "１－６ 自立生活支援・重度化防止のための見守り的援助"
        Me.chk_1_6_0_0.UseVisualStyleBackColor = True
        '
        'chk_1_5_0_0
        '
        Me.chk_1_5_0_0.AutoSize = True
        Me.chk_1_5_0_0.Location = New System.Drawing.Point(309, 238)
        Me.chk_1_5_0_0.Name = "chk_1_5_0_0"
        Me.chk_1_5_0_0.Size = New System.Drawing.Size(104, 16)
        Me.chk_1_5_0_0.TabIndex = 31
        Me.chk_1_5_0_0.Text = "１－５ 服薬介助"
        Me.chk_1_5_0_0.UseVisualStyleBackColor = True
        '
        'chk_1_4_1_2
        '
        Me.chk_1_4_1_2.AutoSize = True
        Me.chk_1_4_1_2.Location = New System.Drawing.Point(339, 216)
        Me.chk_1_4_1_2.Name = "chk_1_4_1_2"
        Me.chk_1_4_1_2.Size = New System.Drawing.Size(144, 16)
        Me.chk_1_4_1_2.TabIndex = 30
        Me.chk_1_4_1_2.Text = "１－４－１－２ 就寝介助"
        Me.chk_1_4_1_2.UseVisualStyleBackColor = True
        '
        'chk_1_4_1_1
        '
        Me.chk_1_4_1_1.AutoSize = True
        Me.chk_1_4_1_1.Location = New System.Drawing.Point(339, 194)
        Me.chk_1_4_1_1.Name = "chk_1_4_1_1"
        Me.chk_1_4_1_1.Size = New System.Drawing.Size(144, 16)
        Me.chk_1_4_1_1.TabIndex = 29
        Me.chk_1_4_1_1.Text = "１－４－１－１ 起床介助"
        Me.chk_1_4_1_1.UseVisualStyleBackColor = True
        '
        'chk_1_4_1_0
        '
        Me.chk_1_4_1_0.AutoSize = True
        Me.chk_1_4_1_0.Location = New System.Drawing.Point(324, 172)
        Me.chk_1_4_1_0.Name = "chk_1_4_1_0"
        Me.chk_1_4_1_0.Size = New System.Drawing.Size(154, 16)
        Me.chk_1_4_1_0.TabIndex = 28
        Me.chk_1_4_1_0.Text = "１－４－１ 起床・就寝介助"
        Me.chk_1_4_1_0.UseVisualStyleBackColor = True
        '
        'chk_1_4_0_0
        '
        Me.chk_1_4_0_0.AutoSize = True
        Me.chk_1_4_0_0.Location = New System.Drawing.Point(309, 150)
        Me.chk_1_4_0_0.Name = "chk_1_4_0_0"
        Me.chk_1_4_0_0.Size = New System.Drawing.Size(150, 16)
        Me.chk_1_4_0_0.TabIndex = 27
        Me.chk_1_4_0_0.Text = "１－４ 起床及び就寝介助"
        Me.chk_1_4_0_0.UseVisualStyleBackColor = True
        '
        'chk_1_3_3_0
        '
        Me.chk_1_3_3_0.AutoSize = True
        Me.chk_1_3_3_0.Location = New System.Drawing.Point(324, 128)
        Me.chk_1_3_3_0.Name = "chk_1_3_3_0"
        Me.chk_1_3_3_0.Size = New System.Drawing.Size(154, 16)
        Me.chk_1_3_3_0.TabIndex = 26
        Me.chk_1_3_3_0.Text = "１－３－３ 通院・外出介助"
        Me.chk_1_3_3_0.UseVisualStyleBackColor = True
        '
        'chk_1_3_2_2
        '
        Me.chk_1_3_2_2.AutoSize = True
        Me.chk_1_3_2_2.Location = New System.Drawing.Point(339, 106)
        Me.chk_1_3_2_2.Name = "chk_1_3_2_2"
        Me.chk_1_3_2_2.Size = New System.Drawing.Size(120, 16)
        Me.chk_1_3_2_2.TabIndex = 25
        Me.chk_1_3_2_2.Text = "１－３－２－２ 移動"
        Me.chk_1_3_2_2.UseVisualStyleBackColor = True
        '
        'chk_1_3_2_1
        '
        Me.chk_1_3_2_1.AutoSize = True
        Me.chk_1_3_2_1.Location = New System.Drawing.Point(339, 84)
        Me.chk_1_3_2_1.Name = "chk_1_3_2_1"
        Me.chk_1_3_2_1.Size = New System.Drawing.Size(120, 16)
        Me.chk_1_3_2_1.TabIndex = 24
        Me.chk_1_3_2_1.Text = "１－３－２－１ 移乗"
        Me.chk_1_3_2_1.UseVisualStyleBackColor = True
        '
        'chk_1_3_2_0
        '
        Me.chk_1_3_2_0.AutoSize = True
        Me.chk_1_3_2_0.Location = New System.Drawing.Point(324, 62)
        Me.chk_1_3_2_0.Name = "chk_1_3_2_0"
        Me.chk_1_3_2_0.Size = New System.Drawing.Size(154, 16)
        Me.chk_1_3_2_0.TabIndex = 23
        Me.chk_1_3_2_0.Text = "１－３－２ 移乗・移動介助"
        Me.chk_1_3_2_0.UseVisualStyleBackColor = True
        '
        'chk_1_3_1_0
        '
        Me.chk_1_3_1_0.AutoSize = True
        Me.chk_1_3_1_0.Location = New System.Drawing.Point(324, 40)
        Me.chk_1_3_1_0.Name = "chk_1_3_1_0"
        Me.chk_1_3_1_0.Size = New System.Drawing.Size(124, 16)
        Me.chk_1_3_1_0.TabIndex = 22
        Me.chk_1_3_1_0.Text = "１－３－１ 体位変換"
        Me.chk_1_3_1_0.UseVisualStyleBackColor = True
        '
        'chk_1_3_0_0
        '
        Me.chk_1_3_0_0.AutoSize = True
        Me.chk_1_3_0_0.Location = New System.Drawing.Point(309, 18)
        Me.chk_1_3_0_0.Name = "chk_1_3_0_0"
        Me.chk_1_3_0_0.Size = New System.Drawing.Size(246, 16)
        Me.chk_1_3_0_0.TabIndex = 21
        Me.chk_1_3_0_0.Text = "１－３ 体位変換、移動・移乗介助、外出介助"
        Me.chk_1_3_0_0.UseVisualStyleBackColor = True
        '
        'chk_1_2_6_0
        '
        Me.chk_1_2_6_0.AutoSize = True
        Me.chk_1_2_6_0.Location = New System.Drawing.Point(30, 458)
        Me.chk_1_2_6_0.Name = "chk_1_2_6_0"
        Me.chk_1_2_6_0.Size = New System.Drawing.Size(124, 16)
        Me.chk_1_2_6_0.TabIndex = 20
        Me.chk_1_2_6_0.Text = "１－２－６ 更衣介助"
        Me.chk_1_2_6_0.UseVisualStyleBackColor = True
        '
        'chk_1_2_5_0
        '
        Me.chk_1_2_5_0.AutoSize = True
        Me.chk_1_2_5_0.Location = New System.Drawing.Point(30, 436)
        Me.chk_1_2_5_0.Name = "chk_1_2_5_0"
        Me.chk_1_2_5_0.Size = New System.Drawing.Size(124, 16)
        Me.chk_1_2_5_0.TabIndex = 19
        Me.chk_1_2_5_0.Text = "１－２－５ 身体整容"
        Me.chk_1_2_5_0.UseVisualStyleBackColor = True
        '
        'chk_1_2_4_0
        '
        Me.chk_1_2_4_0.AutoSize = True
        Me.chk_1_2_4_0.Location = New System.Drawing.Point(30, 414)
        Me.chk_1_2_4_0.Name = "chk_1_2_4_0"
        Me.chk_1_2_4_0.Size = New System.Drawing.Size(112, 16)
        Me.chk_1_2_4_0.TabIndex = 18
        Me.chk_1_2_4_0.Text = "１－２－４ 洗面等"
        Me.chk_1_2_4_0.UseVisualStyleBackColor = True
        '
        'chk_1_2_3_0
        '
        Me.chk_1_2_3_0.AutoSize = True
        Me.chk_1_2_3_0.Location = New System.Drawing.Point(30, 392)
        Me.chk_1_2_3_0.Name = "chk_1_2_3_0"
        Me.chk_1_2_3_0.Size = New System.Drawing.Size(112, 16)
        Me.chk_1_2_3_0.TabIndex = 17
        Me.chk_1_2_3_0.Text = "１－２－３ 全身浴"
        Me.chk_1_2_3_0.UseVisualStyleBackColor = True
        '
        'chk_1_2_2_2
        '
        Me.chk_1_2_2_2.AutoSize = True
        Me.chk_1_2_2_2.Location = New System.Drawing.Point(45, 370)
        Me.chk_1_2_2_2.Name = "chk_1_2_2_2"
        Me.chk_1_2_2_2.Size = New System.Drawing.Size(120, 16)
        Me.chk_1_2_2_2.TabIndex = 16
        Me.chk_1_2_2_2.Text = "１－２－２－２ 洗髪"
        Me.chk_1_2_2_2.UseVisualStyleBackColor = True
        '
        'chk_1_2_2_1
        '
        Me.chk_1_2_2_1.AutoSize = True
        Me.chk_1_2_2_1.Location = New System.Drawing.Point(45, 348)
        Me.chk_1_2_2_1.Name = "chk_1_2_2_1"
        Me.chk_1_2_2_1.Size = New System.Drawing.Size(166, 16)
        Me.chk_1_2_2_1.TabIndex = 15
        Me.chk_1_2_2_1.Text = "１－２－２－１ 手浴及び足浴"
        Me.chk_1_2_2_1.UseVisualStyleBackColor = True
        '
        'chk_1_2_2_0
        '
        Me.chk_1_2_2_0.AutoSize = True
        Me.chk_1_2_2_0.Location = New System.Drawing.Point(30, 326)
        Me.chk_1_2_2_0.Name = "chk_1_2_2_0"
        Me.chk_1_2_2_0.Size = New System.Drawing.Size(112, 16)
        Me.chk_1_2_2_0.TabIndex = 14
        Me.chk_1_2_2_0.Text = "１－２－２ 部分浴"
        Me.chk_1_2_2_0.UseVisualStyleBackColor = True
        '
        'chk_1_2_1_0
        '
        Me.chk_1_2_1_0.AutoSize = True
        Me.chk_1_2_1_0.Location = New System.Drawing.Point(30, 304)
        Me.chk_1_2_1_0.Name = "chk_1_2_1_0"
        Me.chk_1_2_1_0.Size = New System.Drawing.Size(100, 16)
        Me.chk_1_2_1_0.TabIndex = 13
        Me.chk_1_2_1_0.Text = "１－２－１ 清拭"
        Me.chk_1_2_1_0.UseVisualStyleBackColor = True
        '
        'chk_1_2_0_0
        '
        Me.chk_1_2_0_0.AutoSize = True
        Me.chk_1_2_0_0.Location = New System.Drawing.Point(15, 282)
        Me.chk_1_2_0_0.Name = "chk_1_2_0_0"
        Me.chk_1_2_0_0.Size = New System.Drawing.Size(166, 16)
        Me.chk_1_2_0_0.TabIndex = 12
        Me.chk_1_2_0_0.Text = "１－２ 清拭・入浴、身体整容"
        Me.chk_1_2_0_0.UseVisualStyleBackColor = True
        '
        'chk_1_1_3_0
        '
        Me.chk_1_1_3_0.AutoSize = True
        Me.chk_1_1_3_0.Location = New System.Drawing.Point(30, 260)
        Me.chk_1_1_3_0.Name = "chk_1_1_3_0"
        Me.chk_1_1_3_0.Size = New System.Drawing.Size(248, 16)
        Me.chk_1_1_3_0.TabIndex = 11
        Me.chk_1_1_3_0.Text = "１－１－３ 特段の専門的配慮をもって行う調理"
        Me.chk_1_1_3_0.UseVisualStyleBackColor = True
        '
        'chk_1_1_2_0
        '
        Me.chk_1_1_2_0.AutoSize = True
        Me.chk_1_1_2_0.Location = New System.Drawing.Point(30, 238)
        Me.chk_1_1_2_0.Name = "chk_1_1_2_0"
        Me.chk_1_1_2_0.Size = New System.Drawing.Size(124, 16)
        Me.chk_1_1_2_0.TabIndex = 10
        Me.chk_1_1_2_0.Text = "１－１－２ 食事介助"
        Me.chk_1_1_2_0.UseVisualStyleBackColor = True
        '
        'chk_1_1_1_3
        '
        Me.chk_1_1_1_3.AutoSize = True
        Me.chk_1_1_1_3.Location = New System.Drawing.Point(45, 216)
        Me.chk_1_1_1_3.Name = "chk_1_1_1_3"
        Me.chk_1_1_1_3.Size = New System.Drawing.Size(149, 16)
        Me.chk_1_1_1_3.TabIndex = 9
        Me.chk_1_1_1_3.Text = "１－１－１－３ おむつ交換"
        Me.chk_1_1_1_3.UseVisualStyleBackColor = True
        '
        'chk_1_1_1_2
        '
        Me.chk_1_1_1_2.AutoSize = True
        Me.chk_1_1_1_2.Location = New System.Drawing.Point(45, 194)
        Me.chk_1_1_1_2.Name = "chk_1_1_1_2"
        Me.chk_1_1_1_2.Size = New System.Drawing.Size(193, 16)
        Me.chk_1_1_1_2.TabIndex = 8
        Me.chk_1_1_1_2.Text = "１－１－１－２ ポータブルトイレ利用"
        Me.chk_1_1_1_2.UseVisualStyleBackColor = True
        '
        'chk_1_1_1_1
        '
        Me.chk_1_1_1_1.AutoSize = True
        Me.chk_1_1_1_1.Location = New System.Drawing.Point(45, 172)
        Me.chk_1_1_1_1.Name = "chk_1_1_1_1"
        Me.chk_1_1_1_1.Size = New System.Drawing.Size(146, 16)
        Me.chk_1_1_1_1.TabIndex = 7
        Me.chk_1_1_1_1.Text = "１－１－１－１ トイレ利用"
        Me.chk_1_1_1_1.UseVisualStyleBackColor = True
        '
        'chk_1_1_1_0
        '
        Me.chk_1_1_1_0.AutoSize = True
        Me.chk_1_1_1_0.Location = New System.Drawing.Point(30, 150)
        Me.chk_1_1_1_0.Name = "chk_1_1_1_0"
        Me.chk_1_1_1_0.Size = New System.Drawing.Size(124, 16)
        Me.chk_1_1_1_0.TabIndex = 6
        Me.chk_1_1_1_0.Text = "１－１－１ 排泄介助"
        Me.chk_1_1_1_0.UseVisualStyleBackColor = True
        '
        'chk_1_1_0_0
        '
        Me.chk_1_1_0_0.AutoSize = True
        Me.chk_1_1_0_0.Location = New System.Drawing.Point(15, 128)
        Me.chk_1_1_0_0.Name = "chk_1_1_0_0"
        Me.chk_1_1_0_0.Size = New System.Drawing.Size(134, 16)
        Me.chk_1_1_0_0.TabIndex = 5
        Me.chk_1_1_0_0.Text = "１－１ 排泄・食事介助"
        Me.chk_1_1_0_0.UseVisualStyleBackColor = True
        '
        'chk_1_0_4_0
        '
        Me.chk_1_0_4_0.AutoSize = True
        Me.chk_1_0_4_0.Location = New System.Drawing.Point(30, 106)
        Me.chk_1_0_4_0.Name = "chk_1_0_4_0"
        Me.chk_1_0_4_0.Size = New System.Drawing.Size(195, 16)
        Me.chk_1_0_4_0.TabIndex = 4
        Me.chk_1_0_4_0.Text = "１－０－４ サービス提供後の記録等"
        Me.chk_1_0_4_0.UseVisualStyleBackColor = True
        '
        'chk_1_0_3_0
        '
        Me.chk_1_0_3_0.AutoSize = True
        Me.chk_1_0_3_0.Location = New System.Drawing.Point(30, 84)
        Me.chk_1_0_3_0.Name = "chk_1_0_3_0"
        Me.chk_1_0_3_0.Size = New System.Drawing.Size(210, 16)
        Me.chk_1_0_3_0.TabIndex = 3
        Me.chk_1_0_3_0.Text = "１－０－３ 相談援助、情報収集・提供"
        Me.chk_1_0_3_0.UseVisualStyleBackColor = True
        '
        'chk_1_0_2_0
        '
        Me.chk_1_0_2_0.AutoSize = True
        Me.chk_1_0_2_0.Location = New System.Drawing.Point(30, 62)
        Me.chk_1_0_2_0.Name = "chk_1_0_2_0"
        Me.chk_1_0_2_0.Size = New System.Drawing.Size(124, 16)
        Me.chk_1_0_2_0.TabIndex = 2
        Me.chk_1_0_2_0.Text = "１－０－２ 環境整備"
        Me.chk_1_0_2_0.UseVisualStyleBackColor = True
        '
        'chk_1_0_1_0
        '
        Me.chk_1_0_1_0.AutoSize = True
        Me.chk_1_0_1_0.Location = New System.Drawing.Point(30, 40)
        Me.chk_1_0_1_0.Name = "chk_1_0_1_0"
        Me.chk_1_0_1_0.Size = New System.Drawing.Size(131, 16)
        Me.chk_1_0_1_0.TabIndex = 1
        Me.chk_1_0_1_0.Text = "１－０－１ 健康チェック"
        Me.chk_1_0_1_0.UseVisualStyleBackColor = True
        '
        'chk_1_0_0_0
        '
        Me.chk_1_0_0_0.AutoSize = True
        Me.chk_1_0_0_0.Location = New System.Drawing.Point(15, 18)
        Me.chk_1_0_0_0.Name = "chk_1_0_0_0"
        Me.chk_1_0_0_0.Size = New System.Drawing.Size(159, 16)
        Me.chk_1_0_0_0.TabIndex = 0
        Me.chk_1_0_0_0.Text = "１－０ サービス準備・記録等"
        Me.chk_1_0_0_0.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(12, 525)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(364, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "※入力できる最大文字数を超えた場合は入力可能な範囲で反映されます。"
        '
        'Dlg提供サービス計画書_訪問介護_老計10号
        '
        Me.AcceptButton = Me.btn追加
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(927, 564)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.gb生活援助)
        Me.Controls.Add(Me.gb身体介護)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dlg提供サービス計画書_訪問介護_老計10号"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "サービス区分登録"
        Me.gb生活援助.ResumeLayout(False)
        Me.gb生活援助.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.gb身体介護.ResumeLayout(False)
        Me.gb身体介護.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents gb生活援助 As GroupBox
    Friend WithEvents chk_2_6_0 As CheckBox
    Friend WithEvents chk_2_5_0 As CheckBox
    Friend WithEvents chk_2_4_0 As CheckBox
    Friend WithEvents chk_2_3_0 As CheckBox
    Friend WithEvents chk_2_2_0 As CheckBox
    Friend WithEvents chk_2_1_0 As CheckBox
    Friend WithEvents chk_2_0_4 As CheckBox
    Friend WithEvents chk_2_0_3 As CheckBox
    Friend WithEvents chk_2_0_2 As CheckBox
    Friend WithEvents chk_2_0_1 As CheckBox
    Friend WithEvents chk_2_0_0 As CheckBox
    Friend WithEvents btnキャンセル As Button
    Friend WithEvents btn追加 As Button
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents btn上書き As Button
    Friend WithEvents gb身体介護 As GroupBox
    Friend WithEvents chk_1_6_0_0 As CheckBox
    Friend WithEvents chk_1_5_0_0 As CheckBox
    Friend WithEvents chk_1_4_1_2 As CheckBox
    Friend WithEvents chk_1_4_1_1 As CheckBox
    Friend WithEvents chk_1_4_1_0 As CheckBox
    Friend WithEvents chk_1_4_0_0 As CheckBox
    Friend WithEvents chk_1_3_3_0 As CheckBox
    Friend WithEvents chk_1_3_2_2 As CheckBox
    Friend WithEvents chk_1_3_2_1 As CheckBox
    Friend WithEvents chk_1_3_2_0 As CheckBox
    Friend WithEvents chk_1_3_1_0 As CheckBox
    Friend WithEvents chk_1_3_0_0 As CheckBox
    Friend WithEvents chk_1_2_6_0 As CheckBox
    Friend WithEvents chk_1_2_5_0 As CheckBox
    Friend WithEvents chk_1_2_4_0 As CheckBox
    Friend WithEvents chk_1_2_3_0 As CheckBox
    Friend WithEvents chk_1_2_2_2 As CheckBox
    Friend WithEvents chk_1_2_2_1 As CheckBox
    Friend WithEvents chk_1_2_2_0 As CheckBox
    Friend WithEvents chk_1_2_1_0 As CheckBox
    Friend WithEvents chk_1_2_0_0 As CheckBox
    Friend WithEvents chk_1_1_3_0 As CheckBox
    Friend WithEvents chk_1_1_2_0 As CheckBox
    Friend WithEvents chk_1_1_1_3 As CheckBox
    Friend WithEvents chk_1_1_1_2 As CheckBox
    Friend WithEvents chk_1_1_1_1 As CheckBox
    Friend WithEvents chk_1_1_1_0 As CheckBox
    Friend WithEvents chk_1_1_0_0 As CheckBox
    Friend WithEvents chk_1_0_4_0 As CheckBox
    Friend WithEvents chk_1_0_3_0 As CheckBox
    Friend WithEvents chk_1_0_2_0 As CheckBox
    Friend WithEvents chk_1_0_1_0 As CheckBox
    Friend WithEvents chk_1_0_0_0 As CheckBox
    Friend WithEvents Label2 As Label
End Class
