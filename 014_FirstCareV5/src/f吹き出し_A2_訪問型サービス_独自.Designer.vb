<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f吹き出し_A2_訪問型サービス_独自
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
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblDuration = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label35 = New System.Windows.Forms.Label()
        Me.picタイトル = New System.Windows.Forms.PictureBox()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lblサービス種類タイトル = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl事業所名称 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Pnl生活機能向上連携加算 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.rb生活機能向上連携加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.rb生活機能向上連携加算_なし = New System.Windows.Forms.RadioButton()
        Me.rb生活機能向上連携加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.radioパターン5 = New System.Windows.Forms.RadioButton()
        Me.radioパターン4 = New System.Windows.Forms.RadioButton()
        Me.radioパターン3 = New System.Windows.Forms.RadioButton()
        Me.radioパターン2 = New System.Windows.Forms.RadioButton()
        Me.radioパターン1 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chk生活機能向上連携加算 = New System.Windows.Forms.CheckBox()
        Me.cmb日割_終了日 = New System.Windows.Forms.ComboBox()
        Me.cmb日割_開始日 = New System.Windows.Forms.ComboBox()
        Me.lbl日割り期間 = New System.Windows.Forms.Label()
        Me.chk初回加算 = New System.Windows.Forms.CheckBox()
        Me.lbl月単位情報 = New System.Windows.Forms.Label()
        Me.pnl給付単位 = New System.Windows.Forms.Panel()
        Me.radio給付単位_日割り = New System.Windows.Forms.RadioButton()
        Me.radio給付単位_１ヶ月 = New System.Windows.Forms.RadioButton()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.radio訪問介護費区分_短時間サービス = New System.Windows.Forms.RadioButton()
        Me.radio訪問介護費区分_6 = New System.Windows.Forms.RadioButton()
        Me.radio訪問介護費区分_5 = New System.Windows.Forms.RadioButton()
        Me.radio訪問介護費区分_4 = New System.Windows.Forms.RadioButton()
        Me.radio訪問介護費区分_3 = New System.Windows.Forms.RadioButton()
        Me.radio訪問介護費区分_2 = New System.Windows.Forms.RadioButton()
        Me.radio訪問介護費区分_1 = New System.Windows.Forms.RadioButton()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.lbl単位数 = New System.Windows.Forms.Label()
        Me.line = New System.Windows.Forms.Panel()
        Me.line_gray = New System.Windows.Forms.PictureBox()
        Me.line_white = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chk集合住宅居住減算 = New System.Windows.Forms.CheckBox()
        Me.chkサービス提供責任者減算 = New System.Windows.Forms.CheckBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.rb処遇改善加算Ⅴ = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chk居住者サービス加算 = New System.Windows.Forms.CheckBox()
        Me.chk小規模事業所加算 = New System.Windows.Forms.CheckBox()
        Me.base背景 = New System.Windows.Forms.PictureBox()
        Me.dateカレンダー = New MyCalendar()
        Me.time終了時間 = New MyTime()
        Me.time開始時間 = New MyTime()
        Me.grp証記載保険者 = New System.Windows.Forms.GroupBox()
        Me.lbl証記載保険者 = New System.Windows.Forms.Label()
        Me.grp事業所所在地保険者 = New System.Windows.Forms.GroupBox()
        Me.lbl事業所所在地保険者 = New System.Windows.Forms.Label()
        Me.pnl特定処遇改善加算 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.radio特定処遇改善加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_なし = New System.Windows.Forms.RadioButton()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Pnl生活機能向上連携加算.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.pnl給付単位.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.line.SuspendLayout()
        CType(Me.line_gray, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.line_white, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp証記載保険者.SuspendLayout()
        Me.grp事業所所在地保険者.SuspendLayout()
        Me.pnl特定処遇改善加算.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFrom.Location = New System.Drawing.Point(288, 289)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(17, 12)
        Me.lblFrom.TabIndex = 5
        Me.lblFrom.Text = "～"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(381, 466)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(74, 19)
        Me.btnOK.TabIndex = 13
        Me.btnOK.Text = "ＯＫ"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(465, 466)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(74, 19)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "ｷｬﾝｾﾙ"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblDuration
        '
        Me.lblDuration.AutoSize = True
        Me.lblDuration.BackColor = System.Drawing.Color.Gainsboro
        Me.lblDuration.Location = New System.Drawing.Point(364, 290)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(77, 12)
        Me.lblDuration.TabIndex = 7
        Me.lblDuration.Text = "【　　　分未満】"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Gainsboro
        Me.Label35.Location = New System.Drawing.Point(172, 289)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(53, 12)
        Me.Label35.TabIndex = 3
        Me.Label35.Text = "提供時間"
        '
        'picタイトル
        '
        Me.picタイトル.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.picタイトル.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picタイトル.Location = New System.Drawing.Point(4, 2)
        Me.picタイトル.Name = "picタイトル"
        Me.picタイトル.Size = New System.Drawing.Size(550, 18)
        Me.picタイトル.TabIndex = 0
        Me.picタイトル.TabStop = False
        '
        'lblMsg
        '
        Me.lblMsg.AutoSize = True
        Me.lblMsg.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMsg.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMsg.Location = New System.Drawing.Point(11, 453)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(197, 12)
        Me.lblMsg.TabIndex = 10
        Me.lblMsg.Text = "カレンダーから対象日を指定してください。"
        '
        'lblサービス種類タイトル
        '
        Me.lblサービス種類タイトル.AutoSize = True
        Me.lblサービス種類タイトル.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.lblサービス種類タイトル.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblサービス種類タイトル.Location = New System.Drawing.Point(10, 5)
        Me.lblサービス種類タイトル.Name = "lblサービス種類タイトル"
        Me.lblサービス種類タイトル.Size = New System.Drawing.Size(121, 12)
        Me.lblサービス種類タイトル.TabIndex = 0
        Me.lblサービス種類タイトル.Text = "訪問型サービス(独自)"
        Me.lblサービス種類タイトル.UseWaitCursor = True
        Me.lblサービス種類タイトル.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Location = New System.Drawing.Point(165, 23)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(379, 43)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "提供事業所名称"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lbl事業所名称)
        Me.Panel1.Location = New System.Drawing.Point(11, 17)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(308, 19)
        Me.Panel1.TabIndex = 0
        '
        'lbl事業所名称
        '
        Me.lbl事業所名称.ForeColor = System.Drawing.Color.Blue
        Me.lbl事業所名称.Location = New System.Drawing.Point(2, 3)
        Me.lbl事業所名称.Name = "lbl事業所名称"
        Me.lbl事業所名称.Size = New System.Drawing.Size(301, 12)
        Me.lbl事業所名称.TabIndex = 0
        Me.lbl事業所名称.Text = "事業所一覧からお選び下さい"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Location = New System.Drawing.Point(325, 17)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(45, 19)
        Me.Panel2.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "地域内"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.Pnl生活機能向上連携加算)
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.chk生活機能向上連携加算)
        Me.Panel3.Controls.Add(Me.cmb日割_終了日)
        Me.Panel3.Controls.Add(Me.cmb日割_開始日)
        Me.Panel3.Controls.Add(Me.lbl日割り期間)
        Me.Panel3.Controls.Add(Me.chk初回加算)
        Me.Panel3.Controls.Add(Me.lbl月単位情報)
        Me.Panel3.Controls.Add(Me.pnl給付単位)
        Me.Panel3.Controls.Add(Me.Panel13)
        Me.Panel3.Controls.Add(Me.Label27)
        Me.Panel3.Controls.Add(Me.Label36)
        Me.Panel3.Controls.Add(Me.Label32)
        Me.Panel3.Controls.Add(Me.Label24)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Location = New System.Drawing.Point(165, 110)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(379, 170)
        Me.Panel3.TabIndex = 2
        '
        'Pnl生活機能向上連携加算
        '
        Me.Pnl生活機能向上連携加算.BackColor = System.Drawing.Color.Gainsboro
        Me.Pnl生活機能向上連携加算.Controls.Add(Me.Label7)
        Me.Pnl生活機能向上連携加算.Controls.Add(Me.rb生活機能向上連携加算_Ⅱ)
        Me.Pnl生活機能向上連携加算.Controls.Add(Me.rb生活機能向上連携加算_なし)
        Me.Pnl生活機能向上連携加算.Controls.Add(Me.rb生活機能向上連携加算_Ⅰ)
        Me.Pnl生活機能向上連携加算.Location = New System.Drawing.Point(7, 143)
        Me.Pnl生活機能向上連携加算.Name = "Pnl生活機能向上連携加算"
        Me.Pnl生活機能向上連携加算.Size = New System.Drawing.Size(337, 20)
        Me.Pnl生活機能向上連携加算.TabIndex = 416
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Gainsboro
        Me.Label7.Location = New System.Drawing.Point(3, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(125, 12)
        Me.Label7.TabIndex = 409
        Me.Label7.Text = "生活機能向上連携加算"
        '
        'rb生活機能向上連携加算_Ⅱ
        '
        Me.rb生活機能向上連携加算_Ⅱ.AutoSize = True
        Me.rb生活機能向上連携加算_Ⅱ.BackColor = System.Drawing.Color.Gainsboro
        Me.rb生活機能向上連携加算_Ⅱ.Location = New System.Drawing.Point(218, 2)
        Me.rb生活機能向上連携加算_Ⅱ.Name = "rb生活機能向上連携加算_Ⅱ"
        Me.rb生活機能向上連携加算_Ⅱ.Size = New System.Drawing.Size(35, 16)
        Me.rb生活機能向上連携加算_Ⅱ.TabIndex = 412
        Me.rb生活機能向上連携加算_Ⅱ.TabStop = True
        Me.rb生活機能向上連携加算_Ⅱ.Tag = ""
        Me.rb生活機能向上連携加算_Ⅱ.Text = "Ⅱ"
        Me.rb生活機能向上連携加算_Ⅱ.UseVisualStyleBackColor = False
        '
        'rb生活機能向上連携加算_なし
        '
        Me.rb生活機能向上連携加算_なし.AutoSize = True
        Me.rb生活機能向上連携加算_なし.BackColor = System.Drawing.Color.Gainsboro
        Me.rb生活機能向上連携加算_なし.Location = New System.Drawing.Point(130, 2)
        Me.rb生活機能向上連携加算_なし.Name = "rb生活機能向上連携加算_なし"
        Me.rb生活機能向上連携加算_なし.Size = New System.Drawing.Size(42, 16)
        Me.rb生活機能向上連携加算_なし.TabIndex = 410
        Me.rb生活機能向上連携加算_なし.TabStop = True
        Me.rb生活機能向上連携加算_なし.Tag = ""
        Me.rb生活機能向上連携加算_なし.Text = "なし"
        Me.rb生活機能向上連携加算_なし.UseVisualStyleBackColor = False
        '
        'rb生活機能向上連携加算_Ⅰ
        '
        Me.rb生活機能向上連携加算_Ⅰ.AutoSize = True
        Me.rb生活機能向上連携加算_Ⅰ.BackColor = System.Drawing.Color.Gainsboro
        Me.rb生活機能向上連携加算_Ⅰ.Location = New System.Drawing.Point(176, 2)
        Me.rb生活機能向上連携加算_Ⅰ.Name = "rb生活機能向上連携加算_Ⅰ"
        Me.rb生活機能向上連携加算_Ⅰ.Size = New System.Drawing.Size(35, 16)
        Me.rb生活機能向上連携加算_Ⅰ.TabIndex = 411
        Me.rb生活機能向上連携加算_Ⅰ.TabStop = True
        Me.rb生活機能向上連携加算_Ⅰ.Tag = ""
        Me.rb生活機能向上連携加算_Ⅰ.Text = "Ⅰ"
        Me.rb生活機能向上連携加算_Ⅰ.UseVisualStyleBackColor = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.radioパターン5)
        Me.Panel6.Controls.Add(Me.radioパターン4)
        Me.Panel6.Controls.Add(Me.radioパターン3)
        Me.Panel6.Controls.Add(Me.radioパターン2)
        Me.Panel6.Controls.Add(Me.radioパターン1)
        Me.Panel6.Location = New System.Drawing.Point(99, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(269, 22)
        Me.Panel6.TabIndex = 343
        '
        'radioパターン5
        '
        Me.radioパターン5.AutoSize = True
        Me.radioパターン5.BackColor = System.Drawing.Color.Gainsboro
        Me.radioパターン5.Location = New System.Drawing.Point(218, 2)
        Me.radioパターン5.Name = "radioパターン5"
        Me.radioパターン5.Size = New System.Drawing.Size(29, 16)
        Me.radioパターン5.TabIndex = 11
        Me.radioパターン5.TabStop = True
        Me.radioパターン5.Text = "5"
        Me.radioパターン5.UseVisualStyleBackColor = False
        '
        'radioパターン4
        '
        Me.radioパターン4.AutoSize = True
        Me.radioパターン4.BackColor = System.Drawing.Color.Gainsboro
        Me.radioパターン4.Location = New System.Drawing.Point(165, 2)
        Me.radioパターン4.Name = "radioパターン4"
        Me.radioパターン4.Size = New System.Drawing.Size(29, 16)
        Me.radioパターン4.TabIndex = 10
        Me.radioパターン4.TabStop = True
        Me.radioパターン4.Text = "4"
        Me.radioパターン4.UseVisualStyleBackColor = False
        '
        'radioパターン3
        '
        Me.radioパターン3.AutoSize = True
        Me.radioパターン3.BackColor = System.Drawing.Color.Gainsboro
        Me.radioパターン3.Location = New System.Drawing.Point(112, 2)
        Me.radioパターン3.Name = "radioパターン3"
        Me.radioパターン3.Size = New System.Drawing.Size(29, 16)
        Me.radioパターン3.TabIndex = 9
        Me.radioパターン3.TabStop = True
        Me.radioパターン3.Text = "3"
        Me.radioパターン3.UseVisualStyleBackColor = False
        '
        'radioパターン2
        '
        Me.radioパターン2.AutoSize = True
        Me.radioパターン2.BackColor = System.Drawing.Color.Gainsboro
        Me.radioパターン2.Location = New System.Drawing.Point(59, 2)
        Me.radioパターン2.Name = "radioパターン2"
        Me.radioパターン2.Size = New System.Drawing.Size(29, 16)
        Me.radioパターン2.TabIndex = 8
        Me.radioパターン2.TabStop = True
        Me.radioパターン2.Text = "2"
        Me.radioパターン2.UseVisualStyleBackColor = False
        '
        'radioパターン1
        '
        Me.radioパターン1.AutoSize = True
        Me.radioパターン1.BackColor = System.Drawing.Color.Gainsboro
        Me.radioパターン1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radioパターン1.Location = New System.Drawing.Point(6, 2)
        Me.radioパターン1.Name = "radioパターン1"
        Me.radioパターン1.Size = New System.Drawing.Size(30, 16)
        Me.radioパターン1.TabIndex = 7
        Me.radioパターン1.TabStop = True
        Me.radioパターン1.Text = "1"
        Me.radioパターン1.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Gainsboro
        Me.Label3.Location = New System.Drawing.Point(9, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 12)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "パターン"
        '
        'chk生活機能向上連携加算
        '
        Me.chk生活機能向上連携加算.AutoSize = True
        Me.chk生活機能向上連携加算.BackColor = System.Drawing.Color.Gainsboro
        Me.chk生活機能向上連携加算.Location = New System.Drawing.Point(9, 147)
        Me.chk生活機能向上連携加算.Name = "chk生活機能向上連携加算"
        Me.chk生活機能向上連携加算.Size = New System.Drawing.Size(144, 16)
        Me.chk生活機能向上連携加算.TabIndex = 12
        Me.chk生活機能向上連携加算.Text = "生活機能向上連携加算"
        Me.chk生活機能向上連携加算.UseVisualStyleBackColor = False
        '
        'cmb日割_終了日
        '
        Me.cmb日割_終了日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb日割_終了日.FormattingEnabled = True
        Me.cmb日割_終了日.Location = New System.Drawing.Point(153, 102)
        Me.cmb日割_終了日.Name = "cmb日割_終了日"
        Me.cmb日割_終了日.Size = New System.Drawing.Size(35, 20)
        Me.cmb日割_終了日.TabIndex = 8
        '
        'cmb日割_開始日
        '
        Me.cmb日割_開始日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb日割_開始日.FormattingEnabled = True
        Me.cmb日割_開始日.Location = New System.Drawing.Point(89, 102)
        Me.cmb日割_開始日.Name = "cmb日割_開始日"
        Me.cmb日割_開始日.Size = New System.Drawing.Size(35, 20)
        Me.cmb日割_開始日.TabIndex = 6
        '
        'lbl日割り期間
        '
        Me.lbl日割り期間.AutoSize = True
        Me.lbl日割り期間.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl日割り期間.Location = New System.Drawing.Point(201, 106)
        Me.lbl日割り期間.Name = "lbl日割り期間"
        Me.lbl日割り期間.Size = New System.Drawing.Size(65, 12)
        Me.lbl日割り期間.TabIndex = 10
        Me.lbl日割り期間.Text = "【　　　日間】"
        '
        'chk初回加算
        '
        Me.chk初回加算.AutoSize = True
        Me.chk初回加算.BackColor = System.Drawing.Color.Gainsboro
        Me.chk初回加算.Location = New System.Drawing.Point(9, 126)
        Me.chk初回加算.Name = "chk初回加算"
        Me.chk初回加算.Size = New System.Drawing.Size(72, 16)
        Me.chk初回加算.TabIndex = 11
        Me.chk初回加算.Text = "初回加算"
        Me.chk初回加算.UseVisualStyleBackColor = False
        '
        'lbl月単位情報
        '
        Me.lbl月単位情報.AutoSize = True
        Me.lbl月単位情報.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl月単位情報.ForeColor = System.Drawing.Color.Green
        Me.lbl月単位情報.Location = New System.Drawing.Point(287, 86)
        Me.lbl月単位情報.Name = "lbl月単位情報"
        Me.lbl月単位情報.Size = New System.Drawing.Size(77, 12)
        Me.lbl月単位情報.TabIndex = 4
        Me.lbl月単位情報.Text = "【月単位情報】"
        '
        'pnl給付単位
        '
        Me.pnl給付単位.Controls.Add(Me.radio給付単位_日割り)
        Me.pnl給付単位.Controls.Add(Me.radio給付単位_１ヶ月)
        Me.pnl給付単位.Location = New System.Drawing.Point(70, 80)
        Me.pnl給付単位.Name = "pnl給付単位"
        Me.pnl給付単位.Size = New System.Drawing.Size(196, 22)
        Me.pnl給付単位.TabIndex = 3
        '
        'radio給付単位_日割り
        '
        Me.radio給付単位_日割り.AutoSize = True
        Me.radio給付単位_日割り.BackColor = System.Drawing.Color.Gainsboro
        Me.radio給付単位_日割り.Location = New System.Drawing.Point(73, 3)
        Me.radio給付単位_日割り.Name = "radio給付単位_日割り"
        Me.radio給付単位_日割り.Size = New System.Drawing.Size(55, 16)
        Me.radio給付単位_日割り.TabIndex = 1
        Me.radio給付単位_日割り.TabStop = True
        Me.radio給付単位_日割り.Text = "日割り"
        Me.radio給付単位_日割り.UseVisualStyleBackColor = False
        '
        'radio給付単位_１ヶ月
        '
        Me.radio給付単位_１ヶ月.AutoSize = True
        Me.radio給付単位_１ヶ月.BackColor = System.Drawing.Color.Gainsboro
        Me.radio給付単位_１ヶ月.Location = New System.Drawing.Point(1, 3)
        Me.radio給付単位_１ヶ月.Name = "radio給付単位_１ヶ月"
        Me.radio給付単位_１ヶ月.Size = New System.Drawing.Size(63, 16)
        Me.radio給付単位_１ヶ月.TabIndex = 0
        Me.radio給付単位_１ヶ月.TabStop = True
        Me.radio給付単位_１ヶ月.Text = "１ヶ月間"
        Me.radio給付単位_１ヶ月.UseVisualStyleBackColor = False
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.radio訪問介護費区分_短時間サービス)
        Me.Panel13.Controls.Add(Me.radio訪問介護費区分_6)
        Me.Panel13.Controls.Add(Me.radio訪問介護費区分_5)
        Me.Panel13.Controls.Add(Me.radio訪問介護費区分_4)
        Me.Panel13.Controls.Add(Me.radio訪問介護費区分_3)
        Me.Panel13.Controls.Add(Me.radio訪問介護費区分_2)
        Me.Panel13.Controls.Add(Me.radio訪問介護費区分_1)
        Me.Panel13.Location = New System.Drawing.Point(99, 30)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(269, 44)
        Me.Panel13.TabIndex = 1
        '
        'radio訪問介護費区分_短時間サービス
        '
        Me.radio訪問介護費区分_短時間サービス.AutoSize = True
        Me.radio訪問介護費区分_短時間サービス.BackColor = System.Drawing.Color.Gainsboro
        Me.radio訪問介護費区分_短時間サービス.Location = New System.Drawing.Point(159, 26)
        Me.radio訪問介護費区分_短時間サービス.Name = "radio訪問介護費区分_短時間サービス"
        Me.radio訪問介護費区分_短時間サービス.Size = New System.Drawing.Size(59, 16)
        Me.radio訪問介護費区分_短時間サービス.TabIndex = 6
        Me.radio訪問介護費区分_短時間サービス.TabStop = True
        Me.radio訪問介護費区分_短時間サービス.Text = "短時間"
        Me.radio訪問介護費区分_短時間サービス.UseVisualStyleBackColor = False
        '
        'radio訪問介護費区分_6
        '
        Me.radio訪問介護費区分_6.AutoSize = True
        Me.radio訪問介護費区分_6.BackColor = System.Drawing.Color.Gainsboro
        Me.radio訪問介護費区分_6.Location = New System.Drawing.Point(108, 26)
        Me.radio訪問介護費区分_6.Name = "radio訪問介護費区分_6"
        Me.radio訪問介護費区分_6.Size = New System.Drawing.Size(47, 16)
        Me.radio訪問介護費区分_6.TabIndex = 5
        Me.radio訪問介護費区分_6.TabStop = True
        Me.radio訪問介護費区分_6.Text = "（Ⅵ）"
        Me.radio訪問介護費区分_6.UseVisualStyleBackColor = False
        '
        'radio訪問介護費区分_5
        '
        Me.radio訪問介護費区分_5.AutoSize = True
        Me.radio訪問介護費区分_5.BackColor = System.Drawing.Color.Gainsboro
        Me.radio訪問介護費区分_5.Location = New System.Drawing.Point(57, 26)
        Me.radio訪問介護費区分_5.Name = "radio訪問介護費区分_5"
        Me.radio訪問介護費区分_5.Size = New System.Drawing.Size(47, 16)
        Me.radio訪問介護費区分_5.TabIndex = 4
        Me.radio訪問介護費区分_5.TabStop = True
        Me.radio訪問介護費区分_5.Text = "（Ⅴ）"
        Me.radio訪問介護費区分_5.UseVisualStyleBackColor = False
        '
        'radio訪問介護費区分_4
        '
        Me.radio訪問介護費区分_4.AutoSize = True
        Me.radio訪問介護費区分_4.BackColor = System.Drawing.Color.Gainsboro
        Me.radio訪問介護費区分_4.Location = New System.Drawing.Point(6, 26)
        Me.radio訪問介護費区分_4.Name = "radio訪問介護費区分_4"
        Me.radio訪問介護費区分_4.Size = New System.Drawing.Size(47, 16)
        Me.radio訪問介護費区分_4.TabIndex = 3
        Me.radio訪問介護費区分_4.TabStop = True
        Me.radio訪問介護費区分_4.Text = "（Ⅳ）"
        Me.radio訪問介護費区分_4.UseVisualStyleBackColor = False
        '
        'radio訪問介護費区分_3
        '
        Me.radio訪問介護費区分_3.AutoSize = True
        Me.radio訪問介護費区分_3.BackColor = System.Drawing.Color.Gainsboro
        Me.radio訪問介護費区分_3.Location = New System.Drawing.Point(108, 3)
        Me.radio訪問介護費区分_3.Name = "radio訪問介護費区分_3"
        Me.radio訪問介護費区分_3.Size = New System.Drawing.Size(47, 16)
        Me.radio訪問介護費区分_3.TabIndex = 2
        Me.radio訪問介護費区分_3.TabStop = True
        Me.radio訪問介護費区分_3.Text = "（Ⅲ）"
        Me.radio訪問介護費区分_3.UseVisualStyleBackColor = False
        '
        'radio訪問介護費区分_2
        '
        Me.radio訪問介護費区分_2.AutoSize = True
        Me.radio訪問介護費区分_2.BackColor = System.Drawing.Color.Gainsboro
        Me.radio訪問介護費区分_2.Location = New System.Drawing.Point(57, 3)
        Me.radio訪問介護費区分_2.Name = "radio訪問介護費区分_2"
        Me.radio訪問介護費区分_2.Size = New System.Drawing.Size(47, 16)
        Me.radio訪問介護費区分_2.TabIndex = 1
        Me.radio訪問介護費区分_2.TabStop = True
        Me.radio訪問介護費区分_2.Text = "（Ⅱ）"
        Me.radio訪問介護費区分_2.UseVisualStyleBackColor = False
        '
        'radio訪問介護費区分_1
        '
        Me.radio訪問介護費区分_1.AutoSize = True
        Me.radio訪問介護費区分_1.BackColor = System.Drawing.Color.Gainsboro
        Me.radio訪問介護費区分_1.Location = New System.Drawing.Point(6, 3)
        Me.radio訪問介護費区分_1.Name = "radio訪問介護費区分_1"
        Me.radio訪問介護費区分_1.Size = New System.Drawing.Size(47, 16)
        Me.radio訪問介護費区分_1.TabIndex = 0
        Me.radio訪問介護費区分_1.TabStop = True
        Me.radio訪問介護費区分_1.Text = "（Ⅰ）"
        Me.radio訪問介護費区分_1.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Gainsboro
        Me.Label27.Location = New System.Drawing.Point(187, 106)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(17, 12)
        Me.Label27.TabIndex = 9
        Me.Label27.Text = "日"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Gainsboro
        Me.Label36.Location = New System.Drawing.Point(7, 35)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(90, 12)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "訪問型サービス費"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Gainsboro
        Me.Label32.Location = New System.Drawing.Point(123, 106)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(29, 12)
        Me.Label32.TabIndex = 7
        Me.Label32.Text = "日～"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Gainsboro
        Me.Label24.Location = New System.Drawing.Point(23, 106)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(67, 12)
        Me.Label24.TabIndex = 5
        Me.Label24.Text = "（日割り期間"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Gainsboro
        Me.Label23.Location = New System.Drawing.Point(7, 85)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(53, 12)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "給付単位"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(301, 466)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(54, 19)
        Me.btn削除.TabIndex = 12
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        '
        'lbl単位数
        '
        Me.lbl単位数.AutoSize = True
        Me.lbl単位数.Location = New System.Drawing.Point(11, 473)
        Me.lbl単位数.Name = "lbl単位数"
        Me.lbl単位数.Size = New System.Drawing.Size(217, 12)
        Me.lbl単位数.TabIndex = 11
        Me.lbl単位数.Text = "基本単位数 1,234単位×　2日= 2,468単位"
        '
        'line
        '
        Me.line.Controls.Add(Me.line_gray)
        Me.line.Controls.Add(Me.line_white)
        Me.line.Location = New System.Drawing.Point(14, 445)
        Me.line.Name = "line"
        Me.line.Size = New System.Drawing.Size(525, 2)
        Me.line.TabIndex = 9
        '
        'line_gray
        '
        Me.line_gray.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.line_gray.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.line_gray.Location = New System.Drawing.Point(0, 0)
        Me.line_gray.Name = "line_gray"
        Me.line_gray.Size = New System.Drawing.Size(525, 1)
        Me.line_gray.TabIndex = 331
        Me.line_gray.TabStop = False
        '
        'line_white
        '
        Me.line_white.BackColor = System.Drawing.Color.White
        Me.line_white.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.line_white.Location = New System.Drawing.Point(0, 1)
        Me.line_white.Name = "line_white"
        Me.line_white.Size = New System.Drawing.Size(525, 1)
        Me.line_white.TabIndex = 332
        Me.line_white.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pnl特定処遇改善加算)
        Me.GroupBox1.Controls.Add(Me.chk集合住宅居住減算)
        Me.GroupBox1.Controls.Add(Me.chkサービス提供責任者減算)
        Me.GroupBox1.Controls.Add(Me.Panel5)
        Me.GroupBox1.Controls.Add(Me.Panel4)
        Me.GroupBox1.Location = New System.Drawing.Point(165, 314)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(379, 125)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "提供事業所情報"
        '
        'chk集合住宅居住減算
        '
        Me.chk集合住宅居住減算.AutoSize = True
        Me.chk集合住宅居住減算.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chk集合住宅居住減算.Location = New System.Drawing.Point(16, 81)
        Me.chk集合住宅居住減算.Name = "chk集合住宅居住減算"
        Me.chk集合住宅居住減算.Size = New System.Drawing.Size(120, 16)
        Me.chk集合住宅居住減算.TabIndex = 2
        Me.chk集合住宅居住減算.Text = "集合住宅居住減算"
        Me.chk集合住宅居住減算.UseVisualStyleBackColor = True
        '
        'chkサービス提供責任者減算
        '
        Me.chkサービス提供責任者減算.AutoSize = True
        Me.chkサービス提供責任者減算.Location = New System.Drawing.Point(16, 61)
        Me.chkサービス提供責任者減算.Name = "chkサービス提供責任者減算"
        Me.chkサービス提供責任者減算.Size = New System.Drawing.Size(145, 16)
        Me.chkサービス提供責任者減算.TabIndex = 1
        Me.chkサービス提供責任者減算.Text = "サービス提供責任者減算"
        Me.chkサービス提供責任者減算.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.rb処遇改善加算Ⅴ)
        Me.Panel5.Controls.Add(Me.RadioButton5)
        Me.Panel5.Controls.Add(Me.RadioButton4)
        Me.Panel5.Controls.Add(Me.RadioButton3)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.RadioButton2)
        Me.Panel5.Controls.Add(Me.RadioButton1)
        Me.Panel5.Location = New System.Drawing.Point(15, 15)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(358, 20)
        Me.Panel5.TabIndex = 0
        '
        'rb処遇改善加算Ⅴ
        '
        Me.rb処遇改善加算Ⅴ.AutoSize = True
        Me.rb処遇改善加算Ⅴ.Location = New System.Drawing.Point(322, 3)
        Me.rb処遇改善加算Ⅴ.Name = "rb処遇改善加算Ⅴ"
        Me.rb処遇改善加算Ⅴ.Size = New System.Drawing.Size(35, 16)
        Me.rb処遇改善加算Ⅴ.TabIndex = 6
        Me.rb処遇改善加算Ⅴ.TabStop = True
        Me.rb処遇改善加算Ⅴ.Text = "Ⅴ"
        Me.rb処遇改善加算Ⅴ.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(284, 3)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton5.TabIndex = 5
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "Ⅳ"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(246, 3)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton4.TabIndex = 4
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Ⅲ"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(209, 3)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton3.TabIndex = 3
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Ⅱ"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(125, 12)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "介護職員処遇改善加算"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(174, 3)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Ⅰ"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(131, 3)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(42, 16)
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "なし"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.chk居住者サービス加算)
        Me.Panel4.Controls.Add(Me.chk小規模事業所加算)
        Me.Panel4.Location = New System.Drawing.Point(158, 81)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(216, 35)
        Me.Panel4.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "中山間地域等："
        '
        'chk居住者サービス加算
        '
        Me.chk居住者サービス加算.AutoSize = True
        Me.chk居住者サービス加算.BackColor = System.Drawing.Color.Gainsboro
        Me.chk居住者サービス加算.Location = New System.Drawing.Point(86, 17)
        Me.chk居住者サービス加算.Name = "chk居住者サービス加算"
        Me.chk居住者サービス加算.Size = New System.Drawing.Size(121, 16)
        Me.chk居住者サービス加算.TabIndex = 2
        Me.chk居住者サービス加算.Text = "居住者サービス加算"
        Me.chk居住者サービス加算.UseVisualStyleBackColor = False
        '
        'chk小規模事業所加算
        '
        Me.chk小規模事業所加算.AutoSize = True
        Me.chk小規模事業所加算.BackColor = System.Drawing.Color.Gainsboro
        Me.chk小規模事業所加算.Location = New System.Drawing.Point(86, 1)
        Me.chk小規模事業所加算.Name = "chk小規模事業所加算"
        Me.chk小規模事業所加算.Size = New System.Drawing.Size(120, 16)
        Me.chk小規模事業所加算.TabIndex = 1
        Me.chk小規模事業所加算.Text = "小規模事業所加算"
        Me.chk小規模事業所加算.UseVisualStyleBackColor = False
        '
        'base背景
        '
        Me.base背景.Dock = System.Windows.Forms.DockStyle.Fill
        Me.base背景.Location = New System.Drawing.Point(0, 0)
        Me.base背景.Name = "base背景"
        Me.base背景.Size = New System.Drawing.Size(558, 501)
        Me.base背景.TabIndex = 342
        Me.base背景.TabStop = False
        '
        'dateカレンダー
        '
        Me.dateカレンダー._MyIsExtraデータ表示 = False
        Me.dateカレンダー._MyIsクローズボタン = False
        Me.dateカレンダー._MyIs前月_前年ボタン表示 = True
        Me.dateカレンダー._MyIs日付複数選択可 = False
        Me.dateカレンダー._MyIs月固定 = True
        Me.dateカレンダー._MyIs月移動時にクリックイベントを発生させる = False
        Me.dateカレンダー._MyIs次月_翌年ボタン表示 = True
        Me.dateカレンダー._Myデフォルト年月 = New Date(2007, 8, 19, 0, 0, 0, 0)
        Me.dateカレンダー._Myデフォルト日付 = 0
        Me.dateカレンダー._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.dateカレンダー._Myフォーカス_左上枠色 = System.Drawing.Color.White
        Me.dateカレンダー._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.dateカレンダー._Myフォーカス_表面色 = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dateカレンダー._My当日_右下枠色 = System.Drawing.Color.Empty
        Me.dateカレンダー._My当日_左上枠色 = System.Drawing.Color.Empty
        Me.dateカレンダー._My当日_文字色 = System.Drawing.Color.White
        Me.dateカレンダー._My当日_表面色 = System.Drawing.Color.MistyRose
        Me.dateカレンダー._My文字フォント = New System.Drawing.Font("ＭＳ 明朝", 9.0!)
        Me.dateカレンダー._My無効_右下枠色 = System.Drawing.Color.White
        Me.dateカレンダー._My無効_左上枠色 = System.Drawing.Color.White
        Me.dateカレンダー._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dateカレンダー._My無効_表面色 = System.Drawing.Color.White
        Me.dateカレンダー._My無効日付リスト = Nothing
        Me.dateカレンダー._My通常_右下枠色 = System.Drawing.Color.White
        Me.dateカレンダー._My通常_左上枠色 = System.Drawing.Color.White
        Me.dateカレンダー._My通常_文字色 = System.Drawing.Color.Black
        Me.dateカレンダー._My通常_表面色 = System.Drawing.Color.White
        Me.dateカレンダー._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.dateカレンダー._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.dateカレンダー._My選択中_文字色 = System.Drawing.Color.White
        Me.dateカレンダー._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.dateカレンダー._My選択日リスト = New Boolean() {True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False}
        Me.dateカレンダー.Is選択済みの日付の再クリックを無視 = False
        Me.dateカレンダー.Location = New System.Drawing.Point(7, 46)
        Me.dateカレンダー.Name = "dateカレンダー"
        Me.dateカレンダー.Size = New System.Drawing.Size(150, 150)
        Me.dateカレンダー.TabIndex = 15
        Me.dateカレンダー.Visible = False
        '
        'time終了時間
        '
        Me.time終了時間.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.time終了時間.Location = New System.Drawing.Point(309, 286)
        Me.time終了時間.Name = "time終了時間"
        Me.time終了時間.Size = New System.Drawing.Size(38, 19)
        Me.time終了時間.TabIndex = 6
        '
        'time開始時間
        '
        Me.time開始時間.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.time開始時間.Location = New System.Drawing.Point(243, 286)
        Me.time開始時間.Name = "time開始時間"
        Me.time開始時間.Size = New System.Drawing.Size(38, 19)
        Me.time開始時間.TabIndex = 4
        '
        'grp証記載保険者
        '
        Me.grp証記載保険者.BackColor = System.Drawing.Color.Gainsboro
        Me.grp証記載保険者.Controls.Add(Me.lbl証記載保険者)
        Me.grp証記載保険者.ForeColor = System.Drawing.Color.Blue
        Me.grp証記載保険者.Location = New System.Drawing.Point(168, 69)
        Me.grp証記載保険者.Name = "grp証記載保険者"
        Me.grp証記載保険者.Size = New System.Drawing.Size(187, 37)
        Me.grp証記載保険者.TabIndex = 344
        Me.grp証記載保険者.TabStop = False
        Me.grp証記載保険者.Text = "証記載保険者"
        '
        'lbl証記載保険者
        '
        Me.lbl証記載保険者.AutoSize = True
        Me.lbl証記載保険者.ForeColor = System.Drawing.Color.Black
        Me.lbl証記載保険者.Location = New System.Drawing.Point(15, 20)
        Me.lbl証記載保険者.Name = "lbl証記載保険者"
        Me.lbl証記載保険者.Size = New System.Drawing.Size(117, 12)
        Me.lbl証記載保険者.TabIndex = 26
        Me.lbl証記載保険者.Text = "141010 横浜市鶴見区"
        '
        'grp事業所所在地保険者
        '
        Me.grp事業所所在地保険者.BackColor = System.Drawing.Color.Gainsboro
        Me.grp事業所所在地保険者.Controls.Add(Me.lbl事業所所在地保険者)
        Me.grp事業所所在地保険者.ForeColor = System.Drawing.Color.Blue
        Me.grp事業所所在地保険者.Location = New System.Drawing.Point(358, 69)
        Me.grp事業所所在地保険者.Name = "grp事業所所在地保険者"
        Me.grp事業所所在地保険者.Size = New System.Drawing.Size(186, 37)
        Me.grp事業所所在地保険者.TabIndex = 345
        Me.grp事業所所在地保険者.TabStop = False
        Me.grp事業所所在地保険者.Text = "施設所在保険者"
        '
        'lbl事業所所在地保険者
        '
        Me.lbl事業所所在地保険者.AutoSize = True
        Me.lbl事業所所在地保険者.ForeColor = System.Drawing.Color.Black
        Me.lbl事業所所在地保険者.Location = New System.Drawing.Point(17, 20)
        Me.lbl事業所所在地保険者.Name = "lbl事業所所在地保険者"
        Me.lbl事業所所在地保険者.Size = New System.Drawing.Size(117, 12)
        Me.lbl事業所所在地保険者.TabIndex = 26
        Me.lbl事業所所在地保険者.Text = "141093 横浜市港北区"
        '
        'pnl特定処遇改善加算
        '
        Me.pnl特定処遇改善加算.Controls.Add(Me.Label4)
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_Ⅱ)
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_Ⅰ)
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_なし)
        Me.pnl特定処遇改善加算.Location = New System.Drawing.Point(15, 35)
        Me.pnl特定処遇改善加算.Name = "pnl特定処遇改善加算"
        Me.pnl特定処遇改善加算.Size = New System.Drawing.Size(343, 20)
        Me.pnl特定処遇改善加算.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(161, 12)
        Me.Label4.TabIndex = 410
        Me.Label4.Text = "介護職員等特定処遇改善加算"
        '
        'radio特定処遇改善加算_Ⅱ
        '
        Me.radio特定処遇改善加算_Ⅱ.AutoSize = True
        Me.radio特定処遇改善加算_Ⅱ.Location = New System.Drawing.Point(277, 3)
        Me.radio特定処遇改善加算_Ⅱ.Name = "radio特定処遇改善加算_Ⅱ"
        Me.radio特定処遇改善加算_Ⅱ.Size = New System.Drawing.Size(35, 16)
        Me.radio特定処遇改善加算_Ⅱ.TabIndex = 2
        Me.radio特定処遇改善加算_Ⅱ.TabStop = True
        Me.radio特定処遇改善加算_Ⅱ.Text = "Ⅱ"
        Me.radio特定処遇改善加算_Ⅱ.UseVisualStyleBackColor = True
        '
        'radio特定処遇改善加算_Ⅰ
        '
        Me.radio特定処遇改善加算_Ⅰ.AutoSize = True
        Me.radio特定処遇改善加算_Ⅰ.Location = New System.Drawing.Point(229, 3)
        Me.radio特定処遇改善加算_Ⅰ.Name = "radio特定処遇改善加算_Ⅰ"
        Me.radio特定処遇改善加算_Ⅰ.Size = New System.Drawing.Size(35, 16)
        Me.radio特定処遇改善加算_Ⅰ.TabIndex = 1
        Me.radio特定処遇改善加算_Ⅰ.TabStop = True
        Me.radio特定処遇改善加算_Ⅰ.Text = "Ⅰ"
        Me.radio特定処遇改善加算_Ⅰ.UseVisualStyleBackColor = True
        '
        'radio特定処遇改善加算_なし
        '
        Me.radio特定処遇改善加算_なし.AutoSize = True
        Me.radio特定処遇改善加算_なし.Location = New System.Drawing.Point(174, 3)
        Me.radio特定処遇改善加算_なし.Name = "radio特定処遇改善加算_なし"
        Me.radio特定処遇改善加算_なし.Size = New System.Drawing.Size(42, 16)
        Me.radio特定処遇改善加算_なし.TabIndex = 0
        Me.radio特定処遇改善加算_なし.TabStop = True
        Me.radio特定処遇改善加算_なし.Text = "なし"
        Me.radio特定処遇改善加算_なし.UseVisualStyleBackColor = True
        '
        'f吹き出し_A2_訪問型サービス_独自
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(558, 501)
        Me.Controls.Add(Me.grp事業所所在地保険者)
        Me.Controls.Add(Me.grp証記載保険者)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.lblサービス種類タイトル)
        Me.Controls.Add(Me.picタイトル)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.dateカレンダー)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.time終了時間)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.time開始時間)
        Me.Controls.Add(Me.lblDuration)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lbl単位数)
        Me.Controls.Add(Me.line)
        Me.Controls.Add(Me.base背景)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f吹き出し_A2_訪問型サービス_独自"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "f吹き出し_61_予防訪問介護"
        Me.TopMost = True
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Pnl生活機能向上連携加算.ResumeLayout(False)
        Me.Pnl生活機能向上連携加算.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.pnl給付単位.ResumeLayout(False)
        Me.pnl給付単位.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.line.ResumeLayout(False)
        CType(Me.line_gray, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.line_white, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp証記載保険者.ResumeLayout(False)
        Me.grp証記載保険者.PerformLayout()
        Me.grp事業所所在地保険者.ResumeLayout(False)
        Me.grp事業所所在地保険者.PerformLayout()
        Me.pnl特定処遇改善加算.ResumeLayout(False)
        Me.pnl特定処遇改善加算.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents picタイトル As System.Windows.Forms.PictureBox
    Friend WithEvents time終了時間 As MyTime
    Friend WithEvents time開始時間 As MyTime
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents dateカレンダー As MyCalendar
    Friend WithEvents lblサービス種類タイトル As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lbl月単位情報 As System.Windows.Forms.Label
    Friend WithEvents pnl給付単位 As System.Windows.Forms.Panel
    Friend WithEvents radio給付単位_日割り As System.Windows.Forms.RadioButton
    Friend WithEvents radio給付単位_１ヶ月 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents lbl単位数 As System.Windows.Forms.Label
    Friend WithEvents line As System.Windows.Forms.Panel
    Friend WithEvents line_gray As System.Windows.Forms.PictureBox
    Friend WithEvents line_white As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl事業所名称 As System.Windows.Forms.Label
    Friend WithEvents lbl日割り期間 As System.Windows.Forms.Label
    Friend WithEvents cmb日割_終了日 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb日割_開始日 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chk居住者サービス加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk小規模事業所加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk初回加算 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chk集合住宅居住減算 As System.Windows.Forms.CheckBox
    Friend WithEvents chkサービス提供責任者減算 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents chk生活機能向上連携加算 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents base背景 As System.Windows.Forms.PictureBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents radio訪問介護費区分_短時間サービス As System.Windows.Forms.RadioButton
    Friend WithEvents radio訪問介護費区分_6 As System.Windows.Forms.RadioButton
    Friend WithEvents radio訪問介護費区分_5 As System.Windows.Forms.RadioButton
    Friend WithEvents radio訪問介護費区分_4 As System.Windows.Forms.RadioButton
    Friend WithEvents radio訪問介護費区分_3 As System.Windows.Forms.RadioButton
    Friend WithEvents radio訪問介護費区分_2 As System.Windows.Forms.RadioButton
    Friend WithEvents radio訪問介護費区分_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents radioパターン5 As System.Windows.Forms.RadioButton
    Friend WithEvents radioパターン4 As System.Windows.Forms.RadioButton
    Friend WithEvents radioパターン3 As System.Windows.Forms.RadioButton
    Friend WithEvents radioパターン2 As System.Windows.Forms.RadioButton
    Friend WithEvents radioパターン1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents grp証記載保険者 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl証記載保険者 As System.Windows.Forms.Label
    Friend WithEvents grp事業所所在地保険者 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl事業所所在地保険者 As System.Windows.Forms.Label
    Friend WithEvents rb処遇改善加算Ⅴ As System.Windows.Forms.RadioButton
    Friend WithEvents Pnl生活機能向上連携加算 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents rb生活機能向上連携加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents rb生活機能向上連携加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents rb生活機能向上連携加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents pnl特定処遇改善加算 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents radio特定処遇改善加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_なし As System.Windows.Forms.RadioButton
End Class
