<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f計画書_モニタリング評価
    Inherits System.Windows.Forms.Form

    ' Plain form of c計画書_モニタリング評価: the user panel, the record list, the command buttons, the plan pages' buttons (My居宅_計画書PageButton, as 計画書1 has) and one input per field of cデータ_モニタリング評価, and a grid
    ' for each of its detail row lists (サービス評価行, 目標別評価行).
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
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.pnl項目 = New System.Windows.Forms.Panel()
        Me.date作成年月日 = New FirstCareV5.MyDate()
        Me.lbldate作成年月日 = New System.Windows.Forms.Label()
        Me.txtサービスの満足度 = New System.Windows.Forms.TextBox()
        Me.lbltxtサービスの満足度 = New System.Windows.Forms.Label()
        Me.txtサービスの満足度_考察 = New System.Windows.Forms.TextBox()
        Me.lbltxtサービスの満足度_考察 = New System.Windows.Forms.Label()
        Me.txt本人_身体状況の変化 = New System.Windows.Forms.TextBox()
        Me.lbltxt本人_身体状況の変化 = New System.Windows.Forms.Label()
        Me.txt本人_精神状況の変化 = New System.Windows.Forms.TextBox()
        Me.lbltxt本人_精神状況の変化 = New System.Windows.Forms.Label()
        Me.txt本人_変化内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt本人_変化内容 = New System.Windows.Forms.Label()
        Me.txt家族_介護環境の変化 = New System.Windows.Forms.TextBox()
        Me.lbltxt家族_介護環境の変化 = New System.Windows.Forms.Label()
        Me.txt家族_介護負担の変化 = New System.Windows.Forms.TextBox()
        Me.lbltxt家族_介護負担の変化 = New System.Windows.Forms.Label()
        Me.txt家族_変化内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt家族_変化内容 = New System.Windows.Forms.Label()
        Me.txt生活環境の変化 = New System.Windows.Forms.TextBox()
        Me.lbltxt生活環境の変化 = New System.Windows.Forms.Label()
        Me.txt生活環境の変化_内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt生活環境の変化_内容 = New System.Windows.Forms.Label()
        Me.txt新しいニーズ = New System.Windows.Forms.TextBox()
        Me.lbltxt新しいニーズ = New System.Windows.Forms.Label()
        Me.txt新しいニーズ_内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt新しいニーズ_内容 = New System.Windows.Forms.Label()
        Me.txtプラン変更の必要性 = New System.Windows.Forms.TextBox()
        Me.lbltxtプラン変更の必要性 = New System.Windows.Forms.Label()
        Me.txt再アセスメントの必要性 = New System.Windows.Forms.TextBox()
        Me.lbltxt再アセスメントの必要性 = New System.Windows.Forms.Label()
        Me.txtvi = New System.Windows.Forms.TextBox()
        Me.lbltxtvi = New System.Windows.Forms.Label()
        Me.txt評価_考察 = New System.Windows.Forms.TextBox()
        Me.lbltxt評価_考察 = New System.Windows.Forms.Label()
        Me.dgvサービス評価 = New System.Windows.Forms.DataGridView()
        Me.dgv目標別評価 = New System.Windows.Forms.DataGridView()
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
        Me.lbl作成日.Text = "作成日"
        '
        'cmb作成日
        '
        Me.cmb作成日.Name = "cmb作成日"
        Me.cmb作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb作成日.Location = New System.Drawing.Point(52, 105)
        Me.cmb作成日.Size = New System.Drawing.Size(180, 20)
        Me.cmb作成日.Tag = ""
        '
        'btn新規
        '
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Location = New System.Drawing.Point(238, 104)
        Me.btn新規.Size = New System.Drawing.Size(80, 24)
        Me.btn新規.Text = "新規"
        Me.btn新規.Tag = "新規"
        '
        'btn保存
        '
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Location = New System.Drawing.Point(324, 104)
        Me.btn保存.Size = New System.Drawing.Size(80, 24)
        Me.btn保存.Text = "保存"
        Me.btn保存.Tag = "保存"
        '
        'btn削除
        '
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Location = New System.Drawing.Point(410, 104)
        Me.btn削除.Size = New System.Drawing.Size(80, 24)
        Me.btn削除.Text = "削除"
        Me.btn削除.Tag = "削除"
        '
        'btn印刷
        '
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Location = New System.Drawing.Point(496, 104)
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
        'lbldate作成年月日
        '
        Me.lbldate作成年月日.AutoSize = True
        Me.lbldate作成年月日.Location = New System.Drawing.Point(10, 13)
        Me.lbldate作成年月日.Name = "lbldate作成年月日"
        Me.lbldate作成年月日.Text = "作成年月日"
        '
        'date作成年月日
        '
        Me.date作成年月日.Name = "date作成年月日"
        Me.date作成年月日.Location = New System.Drawing.Point(180, 10)
        Me.date作成年月日.Size = New System.Drawing.Size(290, 19)
        Me.date作成年月日.Tag = "作成年月日,datetime"
        '
        'lbltxtサービスの満足度
        '
        Me.lbltxtサービスの満足度.AutoSize = True
        Me.lbltxtサービスの満足度.Location = New System.Drawing.Point(490, 13)
        Me.lbltxtサービスの満足度.Name = "lbltxtサービスの満足度"
        Me.lbltxtサービスの満足度.Text = "サービスの満足度"
        '
        'txtサービスの満足度
        '
        Me.txtサービスの満足度.Name = "txtサービスの満足度"
        Me.txtサービスの満足度.Location = New System.Drawing.Point(660, 10)
        Me.txtサービスの満足度.Size = New System.Drawing.Size(290, 19)
        Me.txtサービスの満足度.Tag = "サービスの満足度,varchar"
        '
        'lbltxtサービスの満足度_考察
        '
        Me.lbltxtサービスの満足度_考察.AutoSize = True
        Me.lbltxtサービスの満足度_考察.Location = New System.Drawing.Point(10, 39)
        Me.lbltxtサービスの満足度_考察.Name = "lbltxtサービスの満足度_考察"
        Me.lbltxtサービスの満足度_考察.Text = "サービスの満足度_考察"
        '
        'txtサービスの満足度_考察
        '
        Me.txtサービスの満足度_考察.Name = "txtサービスの満足度_考察"
        Me.txtサービスの満足度_考察.Location = New System.Drawing.Point(180, 36)
        Me.txtサービスの満足度_考察.Size = New System.Drawing.Size(290, 60)
        Me.txtサービスの満足度_考察.Tag = "サービスの満足度_考察,varchar"
        Me.txtサービスの満足度_考察.Multiline = True
        Me.txtサービスの満足度_考察.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxt本人_身体状況の変化
        '
        Me.lbltxt本人_身体状況の変化.AutoSize = True
        Me.lbltxt本人_身体状況の変化.Location = New System.Drawing.Point(490, 39)
        Me.lbltxt本人_身体状況の変化.Name = "lbltxt本人_身体状況の変化"
        Me.lbltxt本人_身体状況の変化.Text = "本人_身体状況の変化"
        '
        'txt本人_身体状況の変化
        '
        Me.txt本人_身体状況の変化.Name = "txt本人_身体状況の変化"
        Me.txt本人_身体状況の変化.Location = New System.Drawing.Point(660, 36)
        Me.txt本人_身体状況の変化.Size = New System.Drawing.Size(290, 19)
        Me.txt本人_身体状況の変化.Tag = "本人_身体状況の変化,varchar"
        '
        'lbltxt本人_精神状況の変化
        '
        Me.lbltxt本人_精神状況の変化.AutoSize = True
        Me.lbltxt本人_精神状況の変化.Location = New System.Drawing.Point(490, 65)
        Me.lbltxt本人_精神状況の変化.Name = "lbltxt本人_精神状況の変化"
        Me.lbltxt本人_精神状況の変化.Text = "本人_精神状況の変化"
        '
        'txt本人_精神状況の変化
        '
        Me.txt本人_精神状況の変化.Name = "txt本人_精神状況の変化"
        Me.txt本人_精神状況の変化.Location = New System.Drawing.Point(660, 62)
        Me.txt本人_精神状況の変化.Size = New System.Drawing.Size(290, 19)
        Me.txt本人_精神状況の変化.Tag = "本人_精神状況の変化,varchar"
        '
        'lbltxt本人_変化内容
        '
        Me.lbltxt本人_変化内容.AutoSize = True
        Me.lbltxt本人_変化内容.Location = New System.Drawing.Point(490, 91)
        Me.lbltxt本人_変化内容.Name = "lbltxt本人_変化内容"
        Me.lbltxt本人_変化内容.Text = "本人_変化内容"
        '
        'txt本人_変化内容
        '
        Me.txt本人_変化内容.Name = "txt本人_変化内容"
        Me.txt本人_変化内容.Location = New System.Drawing.Point(660, 88)
        Me.txt本人_変化内容.Size = New System.Drawing.Size(290, 60)
        Me.txt本人_変化内容.Tag = "本人_変化内容,varchar"
        Me.txt本人_変化内容.Multiline = True
        Me.txt本人_変化内容.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxt家族_介護環境の変化
        '
        Me.lbltxt家族_介護環境の変化.AutoSize = True
        Me.lbltxt家族_介護環境の変化.Location = New System.Drawing.Point(10, 105)
        Me.lbltxt家族_介護環境の変化.Name = "lbltxt家族_介護環境の変化"
        Me.lbltxt家族_介護環境の変化.Text = "家族_介護環境の変化"
        '
        'txt家族_介護環境の変化
        '
        Me.txt家族_介護環境の変化.Name = "txt家族_介護環境の変化"
        Me.txt家族_介護環境の変化.Location = New System.Drawing.Point(180, 102)
        Me.txt家族_介護環境の変化.Size = New System.Drawing.Size(290, 19)
        Me.txt家族_介護環境の変化.Tag = "家族_介護環境の変化,varchar"
        '
        'lbltxt家族_介護負担の変化
        '
        Me.lbltxt家族_介護負担の変化.AutoSize = True
        Me.lbltxt家族_介護負担の変化.Location = New System.Drawing.Point(10, 131)
        Me.lbltxt家族_介護負担の変化.Name = "lbltxt家族_介護負担の変化"
        Me.lbltxt家族_介護負担の変化.Text = "家族_介護負担の変化"
        '
        'txt家族_介護負担の変化
        '
        Me.txt家族_介護負担の変化.Name = "txt家族_介護負担の変化"
        Me.txt家族_介護負担の変化.Location = New System.Drawing.Point(180, 128)
        Me.txt家族_介護負担の変化.Size = New System.Drawing.Size(290, 19)
        Me.txt家族_介護負担の変化.Tag = "家族_介護負担の変化,varchar"
        '
        'lbltxt家族_変化内容
        '
        Me.lbltxt家族_変化内容.AutoSize = True
        Me.lbltxt家族_変化内容.Location = New System.Drawing.Point(10, 157)
        Me.lbltxt家族_変化内容.Name = "lbltxt家族_変化内容"
        Me.lbltxt家族_変化内容.Text = "家族_変化内容"
        '
        'txt家族_変化内容
        '
        Me.txt家族_変化内容.Name = "txt家族_変化内容"
        Me.txt家族_変化内容.Location = New System.Drawing.Point(180, 154)
        Me.txt家族_変化内容.Size = New System.Drawing.Size(290, 60)
        Me.txt家族_変化内容.Tag = "家族_変化内容,varchar"
        Me.txt家族_変化内容.Multiline = True
        Me.txt家族_変化内容.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxt生活環境の変化
        '
        Me.lbltxt生活環境の変化.AutoSize = True
        Me.lbltxt生活環境の変化.Location = New System.Drawing.Point(490, 157)
        Me.lbltxt生活環境の変化.Name = "lbltxt生活環境の変化"
        Me.lbltxt生活環境の変化.Text = "生活環境の変化"
        '
        'txt生活環境の変化
        '
        Me.txt生活環境の変化.Name = "txt生活環境の変化"
        Me.txt生活環境の変化.Location = New System.Drawing.Point(660, 154)
        Me.txt生活環境の変化.Size = New System.Drawing.Size(290, 19)
        Me.txt生活環境の変化.Tag = "生活環境の変化,varchar"
        '
        'lbltxt生活環境の変化_内容
        '
        Me.lbltxt生活環境の変化_内容.AutoSize = True
        Me.lbltxt生活環境の変化_内容.Location = New System.Drawing.Point(490, 183)
        Me.lbltxt生活環境の変化_内容.Name = "lbltxt生活環境の変化_内容"
        Me.lbltxt生活環境の変化_内容.Text = "生活環境の変化_内容"
        '
        'txt生活環境の変化_内容
        '
        Me.txt生活環境の変化_内容.Name = "txt生活環境の変化_内容"
        Me.txt生活環境の変化_内容.Location = New System.Drawing.Point(660, 180)
        Me.txt生活環境の変化_内容.Size = New System.Drawing.Size(290, 60)
        Me.txt生活環境の変化_内容.Tag = "生活環境の変化_内容,varchar"
        Me.txt生活環境の変化_内容.Multiline = True
        Me.txt生活環境の変化_内容.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxt新しいニーズ
        '
        Me.lbltxt新しいニーズ.AutoSize = True
        Me.lbltxt新しいニーズ.Location = New System.Drawing.Point(10, 223)
        Me.lbltxt新しいニーズ.Name = "lbltxt新しいニーズ"
        Me.lbltxt新しいニーズ.Text = "新しいニーズ"
        '
        'txt新しいニーズ
        '
        Me.txt新しいニーズ.Name = "txt新しいニーズ"
        Me.txt新しいニーズ.Location = New System.Drawing.Point(180, 220)
        Me.txt新しいニーズ.Size = New System.Drawing.Size(290, 19)
        Me.txt新しいニーズ.Tag = "新しいニーズ,varchar"
        '
        'lbltxt新しいニーズ_内容
        '
        Me.lbltxt新しいニーズ_内容.AutoSize = True
        Me.lbltxt新しいニーズ_内容.Location = New System.Drawing.Point(10, 249)
        Me.lbltxt新しいニーズ_内容.Name = "lbltxt新しいニーズ_内容"
        Me.lbltxt新しいニーズ_内容.Text = "新しいニーズ_内容"
        '
        'txt新しいニーズ_内容
        '
        Me.txt新しいニーズ_内容.Name = "txt新しいニーズ_内容"
        Me.txt新しいニーズ_内容.Location = New System.Drawing.Point(180, 246)
        Me.txt新しいニーズ_内容.Size = New System.Drawing.Size(290, 60)
        Me.txt新しいニーズ_内容.Tag = "新しいニーズ_内容,varchar"
        Me.txt新しいニーズ_内容.Multiline = True
        Me.txt新しいニーズ_内容.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxtプラン変更の必要性
        '
        Me.lbltxtプラン変更の必要性.AutoSize = True
        Me.lbltxtプラン変更の必要性.Location = New System.Drawing.Point(490, 249)
        Me.lbltxtプラン変更の必要性.Name = "lbltxtプラン変更の必要性"
        Me.lbltxtプラン変更の必要性.Text = "プラン変更の必要性"
        '
        'txtプラン変更の必要性
        '
        Me.txtプラン変更の必要性.Name = "txtプラン変更の必要性"
        Me.txtプラン変更の必要性.Location = New System.Drawing.Point(660, 246)
        Me.txtプラン変更の必要性.Size = New System.Drawing.Size(290, 19)
        Me.txtプラン変更の必要性.Tag = "プラン変更の必要性,varchar"
        '
        'lbltxt再アセスメントの必要性
        '
        Me.lbltxt再アセスメントの必要性.AutoSize = True
        Me.lbltxt再アセスメントの必要性.Location = New System.Drawing.Point(490, 275)
        Me.lbltxt再アセスメントの必要性.Name = "lbltxt再アセスメントの必要性"
        Me.lbltxt再アセスメントの必要性.Text = "再アセスメントの必要性"
        '
        'txt再アセスメントの必要性
        '
        Me.txt再アセスメントの必要性.Name = "txt再アセスメントの必要性"
        Me.txt再アセスメントの必要性.Location = New System.Drawing.Point(660, 272)
        Me.txt再アセスメントの必要性.Size = New System.Drawing.Size(290, 19)
        Me.txt再アセスメントの必要性.Tag = "再アセスメントの必要性,varchar"
        '
        'lbltxtvi
        '
        Me.lbltxtvi.AutoSize = True
        Me.lbltxtvi.Location = New System.Drawing.Point(490, 301)
        Me.lbltxtvi.Name = "lbltxtvi"
        Me.lbltxtvi.Text = "連絡調整の必要性"
        '
        'txtvi
        '
        Me.txtvi.Name = "txtvi"
        Me.txtvi.Location = New System.Drawing.Point(660, 298)
        Me.txtvi.Size = New System.Drawing.Size(290, 19)
        Me.txtvi.Tag = "vi,varchar"
        '
        'lbltxt評価_考察
        '
        Me.lbltxt評価_考察.AutoSize = True
        Me.lbltxt評価_考察.Location = New System.Drawing.Point(10, 315)
        Me.lbltxt評価_考察.Name = "lbltxt評価_考察"
        Me.lbltxt評価_考察.Text = "評価_考察"
        '
        'txt評価_考察
        '
        Me.txt評価_考察.Name = "txt評価_考察"
        Me.txt評価_考察.Location = New System.Drawing.Point(180, 312)
        Me.txt評価_考察.Size = New System.Drawing.Size(290, 60)
        Me.txt評価_考察.Tag = "評価_考察,varchar"
        Me.txt評価_考察.Multiline = True
        Me.txt評価_考察.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'dgvサービス評価, dgv目標別評価: one row per detail row of cデータ_モニタリング評価; a column's Name is the row class's field
        '
        For Each g As Object() In {New Object() {Me.dgvサービス評価, 385, 130, New String() {"サービス評価項目", "サービス評価項目", "200", "実施状況", "実施状況 (計画通り/計画通りでない)", "170", "満足度_本人", "満足度 本人 (1.満足 2.やや不満 3.不満)", "150", "満足度_家族", "満足度 家族 (1 2 3)", "120", "備考", "備考（改善要望など）", "300"}},
                                   New Object() {Me.dgv目標別評価, 525, 150, New String() {"課題_見出し", "課題 見出し", "90", "課題", "生活全般の解決すべき課題", "150", "評価内容", "長期・短期目標／ｻｰﾋﾞｽ内容", "160", "達成状況", "達成状況 (1.達成 2.前進 3.維持 4.後退 5.その他)", "170", "今後の対応", "今後の対応 (1.維持 2.変更 3.終結 4.その他)", "160", "所見", "所見", "210"}}}
            Dim dgv = DirectCast(g(0), System.Windows.Forms.DataGridView)
            dgv.Name = If(dgv Is Me.dgvサービス評価, "dgvサービス評価", "dgv目標別評価")
            dgv.Location = New System.Drawing.Point(10, CInt(g(1)))
            dgv.Size = New System.Drawing.Size(975, CInt(g(2)))
            dgv.AllowUserToAddRows = False
            dgv.AllowUserToDeleteRows = False
            dgv.RowHeadersVisible = False
            dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
            dgv.ColumnHeadersDefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.True
            Dim cols = DirectCast(g(3), String())
            For i = 0 To cols.Length - 1 Step 3
                Dim c As New System.Windows.Forms.DataGridViewTextBoxColumn()
                c.Name = cols(i)
                c.HeaderText = cols(i + 1)
                c.Width = CInt(cols(i + 2))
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
        'f計画書_モニタリング評価
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.My居宅_計画書PageButton1)
        Me.Controls.Add(Me.lbl作成日)
        Me.Controls.Add(Me.cmb作成日)
        Me.Controls.Add(Me.btn新規)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.pnl項目)
        Me.pnl項目.Controls.Add(Me.lbldate作成年月日)
        Me.pnl項目.Controls.Add(Me.date作成年月日)
        Me.pnl項目.Controls.Add(Me.lbltxtサービスの満足度)
        Me.pnl項目.Controls.Add(Me.txtサービスの満足度)
        Me.pnl項目.Controls.Add(Me.lbltxtサービスの満足度_考察)
        Me.pnl項目.Controls.Add(Me.txtサービスの満足度_考察)
        Me.pnl項目.Controls.Add(Me.lbltxt本人_身体状況の変化)
        Me.pnl項目.Controls.Add(Me.txt本人_身体状況の変化)
        Me.pnl項目.Controls.Add(Me.lbltxt本人_精神状況の変化)
        Me.pnl項目.Controls.Add(Me.txt本人_精神状況の変化)
        Me.pnl項目.Controls.Add(Me.lbltxt本人_変化内容)
        Me.pnl項目.Controls.Add(Me.txt本人_変化内容)
        Me.pnl項目.Controls.Add(Me.lbltxt家族_介護環境の変化)
        Me.pnl項目.Controls.Add(Me.txt家族_介護環境の変化)
        Me.pnl項目.Controls.Add(Me.lbltxt家族_介護負担の変化)
        Me.pnl項目.Controls.Add(Me.txt家族_介護負担の変化)
        Me.pnl項目.Controls.Add(Me.lbltxt家族_変化内容)
        Me.pnl項目.Controls.Add(Me.txt家族_変化内容)
        Me.pnl項目.Controls.Add(Me.lbltxt生活環境の変化)
        Me.pnl項目.Controls.Add(Me.txt生活環境の変化)
        Me.pnl項目.Controls.Add(Me.lbltxt生活環境の変化_内容)
        Me.pnl項目.Controls.Add(Me.txt生活環境の変化_内容)
        Me.pnl項目.Controls.Add(Me.lbltxt新しいニーズ)
        Me.pnl項目.Controls.Add(Me.txt新しいニーズ)
        Me.pnl項目.Controls.Add(Me.lbltxt新しいニーズ_内容)
        Me.pnl項目.Controls.Add(Me.txt新しいニーズ_内容)
        Me.pnl項目.Controls.Add(Me.lbltxtプラン変更の必要性)
        Me.pnl項目.Controls.Add(Me.txtプラン変更の必要性)
        Me.pnl項目.Controls.Add(Me.lbltxt再アセスメントの必要性)
        Me.pnl項目.Controls.Add(Me.txt再アセスメントの必要性)
        Me.pnl項目.Controls.Add(Me.lbltxtvi)
        Me.pnl項目.Controls.Add(Me.txtvi)
        Me.pnl項目.Controls.Add(Me.lbltxt評価_考察)
        Me.pnl項目.Controls.Add(Me.txt評価_考察)
        Me.Name = "f計画書_モニタリング評価"
        Me.Text = "モニタリング評価"
        Me.pnl項目.ResumeLayout(False)
        Me.pnl項目.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents My居宅_計画書PageButton1 As FirstCareV5.My居宅_計画書PageButton
    Friend WithEvents lbl作成日 As System.Windows.Forms.Label
    Friend WithEvents cmb作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents pnl項目 As System.Windows.Forms.Panel
    Friend WithEvents date作成年月日 As FirstCareV5.MyDate
    Friend WithEvents lbldate作成年月日 As System.Windows.Forms.Label
    Friend WithEvents txtサービスの満足度 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtサービスの満足度 As System.Windows.Forms.Label
    Friend WithEvents txtサービスの満足度_考察 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtサービスの満足度_考察 As System.Windows.Forms.Label
    Friend WithEvents txt本人_身体状況の変化 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt本人_身体状況の変化 As System.Windows.Forms.Label
    Friend WithEvents txt本人_精神状況の変化 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt本人_精神状況の変化 As System.Windows.Forms.Label
    Friend WithEvents txt本人_変化内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt本人_変化内容 As System.Windows.Forms.Label
    Friend WithEvents txt家族_介護環境の変化 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt家族_介護環境の変化 As System.Windows.Forms.Label
    Friend WithEvents txt家族_介護負担の変化 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt家族_介護負担の変化 As System.Windows.Forms.Label
    Friend WithEvents txt家族_変化内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt家族_変化内容 As System.Windows.Forms.Label
    Friend WithEvents txt生活環境の変化 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt生活環境の変化 As System.Windows.Forms.Label
    Friend WithEvents txt生活環境の変化_内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt生活環境の変化_内容 As System.Windows.Forms.Label
    Friend WithEvents txt新しいニーズ As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt新しいニーズ As System.Windows.Forms.Label
    Friend WithEvents txt新しいニーズ_内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt新しいニーズ_内容 As System.Windows.Forms.Label
    Friend WithEvents txtプラン変更の必要性 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtプラン変更の必要性 As System.Windows.Forms.Label
    Friend WithEvents txt再アセスメントの必要性 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt再アセスメントの必要性 As System.Windows.Forms.Label
    Friend WithEvents txtvi As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtvi As System.Windows.Forms.Label
    Friend WithEvents txt評価_考察 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt評価_考察 As System.Windows.Forms.Label
    Friend WithEvents dgvサービス評価 As System.Windows.Forms.DataGridView
    Friend WithEvents dgv目標別評価 As System.Windows.Forms.DataGridView
End Class
