<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg提供サービス計画書_訪問介護計画書_援助内容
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
        Me.grpサービス区分 = New System.Windows.Forms.GroupBox()
        Me.btnサービス区分 = New System.Windows.Forms.Button()
        Me.txtサービス区分 = New System.Windows.Forms.TextBox()
        Me.grpサービス内容 = New System.Windows.Forms.GroupBox()
        Me.txt所要時間 = New System.Windows.Forms.TextBox()
        Me.lbl分_所要時間 = New System.Windows.Forms.Label()
        Me.lbl所要時間 = New System.Windows.Forms.Label()
        Me.txtサービス内容 = New System.Windows.Forms.TextBox()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ttpContextText = New System.Windows.Forms.ToolTip(Me.components)
        Me.txt留意事項 = New System.Windows.Forms.TextBox()
        Me.grp留意事項 = New System.Windows.Forms.GroupBox()
        Me.txt派遣曜日 = New System.Windows.Forms.TextBox()
        Me.grp派遣曜日 = New System.Windows.Forms.GroupBox()
        Me.grp訪問予定ヘルパー = New System.Windows.Forms.GroupBox()
        Me.grpサービス名称 = New System.Windows.Forms.GroupBox()
        Me.grpサービス提供時間 = New System.Windows.Forms.GroupBox()
        Me.chkサービス提供時間_随時 = New System.Windows.Forms.CheckBox()
        Me.lblサービス提供時間_合計 = New System.Windows.Forms.Label()
        Me.lblサービス提供時間_終了 = New System.Windows.Forms.Label()
        Me.lblサービス提供時間_開始 = New System.Windows.Forms.Label()
        Me.timeサービス提供時間_終了時間 = New FirstCareV5.MyTime()
        Me.timeサービス提供時間_開始時間 = New FirstCareV5.MyTime()
        Me.histサービス名称 = New FirstCareV5.MyHistoryCombo()
        Me.hist訪問予定ヘルパー2 = New FirstCareV5.MyHistoryCombo()
        Me.hist訪問予定ヘルパー1 = New FirstCareV5.MyHistoryCombo()
        Me.btn曜日_不特定 = New FirstCareV5.MyButton()
        Me.btn曜日_日 = New FirstCareV5.MyButton()
        Me.btn曜日_土 = New FirstCareV5.MyButton()
        Me.btn曜日_月 = New FirstCareV5.MyButton()
        Me.btn曜日_火 = New FirstCareV5.MyButton()
        Me.btn曜日_金 = New FirstCareV5.MyButton()
        Me.btn曜日_水 = New FirstCareV5.MyButton()
        Me.btn曜日_木 = New FirstCareV5.MyButton()
        Me.grpサービス区分.SuspendLayout()
        Me.grpサービス内容.SuspendLayout()
        Me.grp留意事項.SuspendLayout()
        Me.grp派遣曜日.SuspendLayout()
        Me.grp訪問予定ヘルパー.SuspendLayout()
        Me.grpサービス名称.SuspendLayout()
        Me.grpサービス提供時間.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpサービス区分
        '
        Me.grpサービス区分.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpサービス区分.Controls.Add(Me.btnサービス区分)
        Me.grpサービス区分.Controls.Add(Me.txtサービス区分)
        Me.grpサービス区分.Location = New System.Drawing.Point(12, 67)
        Me.grpサービス区分.Name = "grpサービス区分"
        Me.grpサービス区分.Size = New System.Drawing.Size(170, 252)
        Me.grpサービス区分.TabIndex = 1
        Me.grpサービス区分.TabStop = False
        Me.grpサービス区分.Text = "サービス区分"
        '
        'btnサービス区分
        '
        Me.btnサービス区分.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnサービス区分.Location = New System.Drawing.Point(10, 18)
        Me.btnサービス区分.Name = "btnサービス区分"
        Me.btnサービス区分.Size = New System.Drawing.Size(124, 23)
        Me.btnサービス区分.TabIndex = 0
        Me.btnサービス区分.Text = "老計10号から参照する"
        Me.btnサービス区分.UseVisualStyleBackColor = True
        '
        'txtサービス区分
        '
        Me.txtサービス区分.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtサービス区分.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtサービス区分.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtサービス区分.Location = New System.Drawing.Point(10, 48)
        Me.txtサービス区分.Multiline = True
        Me.txtサービス区分.Name = "txtサービス区分"
        Me.txtサービス区分.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtサービス区分.Size = New System.Drawing.Size(150, 191)
        Me.txtサービス区分.TabIndex = 1
        Me.txtサービス区分.Tag = "サービス区分,varchar,4000"
        Me.txtサービス区分.Text = "112233445566778899001122334455667788990011223344556677889900"
        '
        'grpサービス内容
        '
        Me.grpサービス内容.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpサービス内容.Controls.Add(Me.txt所要時間)
        Me.grpサービス内容.Controls.Add(Me.txtサービス内容)
        Me.grpサービス内容.Controls.Add(Me.lbl所要時間)
        Me.grpサービス内容.Controls.Add(Me.lbl分_所要時間)
        Me.grpサービス内容.Location = New System.Drawing.Point(196, 67)
        Me.grpサービス内容.Name = "grpサービス内容"
        Me.grpサービス内容.Size = New System.Drawing.Size(230, 252)
        Me.grpサービス内容.TabIndex = 2
        Me.grpサービス内容.TabStop = False
        Me.grpサービス内容.Text = "サービス内容"
        '
        'txt所要時間
        '
        Me.txt所要時間.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt所要時間.Location = New System.Drawing.Point(67, 222)
        Me.txt所要時間.MaxLength = 3
        Me.txt所要時間.Name = "txt所要時間"
        Me.txt所要時間.Size = New System.Drawing.Size(37, 19)
        Me.txt所要時間.TabIndex = 1
        Me.txt所要時間.Tag = "所要時間,varchar,3"
        '
        'lbl分_所要時間
        '
        Me.lbl分_所要時間.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl分_所要時間.AutoSize = True
        Me.lbl分_所要時間.Location = New System.Drawing.Point(107, 225)
        Me.lbl分_所要時間.Name = "lbl分_所要時間"
        Me.lbl分_所要時間.Size = New System.Drawing.Size(29, 12)
        Me.lbl分_所要時間.TabIndex = 3
        Me.lbl分_所要時間.Text = "（分）"
        '
        'lbl所要時間
        '
        Me.lbl所要時間.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl所要時間.AutoSize = True
        Me.lbl所要時間.Location = New System.Drawing.Point(8, 227)
        Me.lbl所要時間.Name = "lbl所要時間"
        Me.lbl所要時間.Size = New System.Drawing.Size(53, 12)
        Me.lbl所要時間.TabIndex = 1
        Me.lbl所要時間.Text = "所要時間"
        '
        'txtサービス内容
        '
        Me.txtサービス内容.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtサービス内容.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtサービス内容.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtサービス内容.Location = New System.Drawing.Point(10, 23)
        Me.txtサービス内容.Multiline = True
        Me.txtサービス内容.Name = "txtサービス内容"
        Me.txtサービス内容.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtサービス内容.Size = New System.Drawing.Size(210, 193)
        Me.txtサービス内容.TabIndex = 0
        Me.txtサービス内容.Tag = "サービス内容,varchar,2000"
        Me.txtサービス内容.Text = "112233445566778899001122334455667788990011223344556677889900"
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Location = New System.Drawing.Point(808, 329)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 7
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(899, 329)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'txt留意事項
        '
        Me.txt留意事項.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txt留意事項.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt留意事項.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt留意事項.Location = New System.Drawing.Point(10, 23)
        Me.txt留意事項.Multiline = True
        Me.txt留意事項.Name = "txt留意事項"
        Me.txt留意事項.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt留意事項.Size = New System.Drawing.Size(270, 216)
        Me.txt留意事項.TabIndex = 0
        Me.txt留意事項.Tag = "留意事項,varchar,4000"
        Me.txt留意事項.Text = "112233445566778899001122334455667788990011223344556677889900"
        '
        'grp留意事項
        '
        Me.grp留意事項.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grp留意事項.Controls.Add(Me.txt留意事項)
        Me.grp留意事項.Location = New System.Drawing.Point(432, 67)
        Me.grp留意事項.Name = "grp留意事項"
        Me.grp留意事項.Size = New System.Drawing.Size(290, 252)
        Me.grp留意事項.TabIndex = 3
        Me.grp留意事項.TabStop = False
        Me.grp留意事項.Text = "留意事項"
        '
        'txt派遣曜日
        '
        Me.txt派遣曜日.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txt派遣曜日.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt派遣曜日.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt派遣曜日.Location = New System.Drawing.Point(206, 12)
        Me.txt派遣曜日.Multiline = True
        Me.txt派遣曜日.Name = "txt派遣曜日"
        Me.txt派遣曜日.Size = New System.Drawing.Size(10, 29)
        Me.txt派遣曜日.TabIndex = 8
        Me.txt派遣曜日.TabStop = False
        Me.txt派遣曜日.Tag = "派遣曜日,varchar,34"
        Me.txt派遣曜日.Visible = False
        '
        'grp派遣曜日
        '
        Me.grp派遣曜日.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grp派遣曜日.Controls.Add(Me.txt派遣曜日)
        Me.grp派遣曜日.Controls.Add(Me.btn曜日_不特定)
        Me.grp派遣曜日.Controls.Add(Me.btn曜日_日)
        Me.grp派遣曜日.Controls.Add(Me.btn曜日_土)
        Me.grp派遣曜日.Controls.Add(Me.btn曜日_月)
        Me.grp派遣曜日.Controls.Add(Me.btn曜日_火)
        Me.grp派遣曜日.Controls.Add(Me.btn曜日_金)
        Me.grp派遣曜日.Controls.Add(Me.btn曜日_水)
        Me.grp派遣曜日.Controls.Add(Me.btn曜日_木)
        Me.grp派遣曜日.Location = New System.Drawing.Point(732, 167)
        Me.grp派遣曜日.Name = "grp派遣曜日"
        Me.grp派遣曜日.Size = New System.Drawing.Size(242, 47)
        Me.grp派遣曜日.TabIndex = 5
        Me.grp派遣曜日.TabStop = False
        Me.grp派遣曜日.Text = "派遣曜日"
        '
        'grp訪問予定ヘルパー
        '
        Me.grp訪問予定ヘルパー.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grp訪問予定ヘルパー.Controls.Add(Me.hist訪問予定ヘルパー2)
        Me.grp訪問予定ヘルパー.Controls.Add(Me.hist訪問予定ヘルパー1)
        Me.grp訪問予定ヘルパー.Location = New System.Drawing.Point(732, 67)
        Me.grp訪問予定ヘルパー.Name = "grp訪問予定ヘルパー"
        Me.grp訪問予定ヘルパー.Size = New System.Drawing.Size(242, 95)
        Me.grp訪問予定ヘルパー.TabIndex = 4
        Me.grp訪問予定ヘルパー.TabStop = False
        Me.grp訪問予定ヘルパー.Text = "訪問予定ヘルパー"
        '
        'grpサービス名称
        '
        Me.grpサービス名称.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpサービス名称.Controls.Add(Me.histサービス名称)
        Me.grpサービス名称.Location = New System.Drawing.Point(12, 12)
        Me.grpサービス名称.Name = "grpサービス名称"
        Me.grpサービス名称.Size = New System.Drawing.Size(242, 50)
        Me.grpサービス名称.TabIndex = 0
        Me.grpサービス名称.TabStop = False
        Me.grpサービス名称.Text = "サービス名称"
        '
        'grpサービス提供時間
        '
        Me.grpサービス提供時間.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpサービス提供時間.Controls.Add(Me.chkサービス提供時間_随時)
        Me.grpサービス提供時間.Controls.Add(Me.lblサービス提供時間_合計)
        Me.grpサービス提供時間.Controls.Add(Me.lblサービス提供時間_終了)
        Me.grpサービス提供時間.Controls.Add(Me.lblサービス提供時間_開始)
        Me.grpサービス提供時間.Controls.Add(Me.timeサービス提供時間_終了時間)
        Me.grpサービス提供時間.Controls.Add(Me.timeサービス提供時間_開始時間)
        Me.grpサービス提供時間.Location = New System.Drawing.Point(732, 219)
        Me.grpサービス提供時間.Name = "grpサービス提供時間"
        Me.grpサービス提供時間.Size = New System.Drawing.Size(242, 100)
        Me.grpサービス提供時間.TabIndex = 6
        Me.grpサービス提供時間.TabStop = False
        Me.grpサービス提供時間.Text = "サービス提供時間"
        '
        'chkサービス提供時間_随時
        '
        Me.chkサービス提供時間_随時.AutoSize = True
        Me.chkサービス提供時間_随時.Location = New System.Drawing.Point(6, 74)
        Me.chkサービス提供時間_随時.Name = "chkサービス提供時間_随時"
        Me.chkサービス提供時間_随時.Size = New System.Drawing.Size(48, 16)
        Me.chkサービス提供時間_随時.TabIndex = 5
        Me.chkサービス提供時間_随時.Tag = "サービス提供時間_随時,varchar,1"
        Me.chkサービス提供時間_随時.Text = "随時"
        Me.chkサービス提供時間_随時.UseVisualStyleBackColor = True
        '
        'lblサービス提供時間_合計
        '
        Me.lblサービス提供時間_合計.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblサービス提供時間_合計.AutoSize = True
        Me.lblサービス提供時間_合計.Location = New System.Drawing.Point(5, 47)
        Me.lblサービス提供時間_合計.Name = "lblサービス提供時間_合計"
        Me.lblサービス提供時間_合計.Size = New System.Drawing.Size(53, 12)
        Me.lblサービス提供時間_合計.TabIndex = 4
        Me.lblサービス提供時間_合計.Text = "合計時間"
        '
        'lblサービス提供時間_終了
        '
        Me.lblサービス提供時間_終了.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblサービス提供時間_終了.AutoSize = True
        Me.lblサービス提供時間_終了.Location = New System.Drawing.Point(117, 23)
        Me.lblサービス提供時間_終了.Name = "lblサービス提供時間_終了"
        Me.lblサービス提供時間_終了.Size = New System.Drawing.Size(53, 12)
        Me.lblサービス提供時間_終了.TabIndex = 2
        Me.lblサービス提供時間_終了.Text = "終了時間"
        '
        'lblサービス提供時間_開始
        '
        Me.lblサービス提供時間_開始.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblサービス提供時間_開始.AutoSize = True
        Me.lblサービス提供時間_開始.Location = New System.Drawing.Point(4, 23)
        Me.lblサービス提供時間_開始.Name = "lblサービス提供時間_開始"
        Me.lblサービス提供時間_開始.Size = New System.Drawing.Size(53, 12)
        Me.lblサービス提供時間_開始.TabIndex = 0
        Me.lblサービス提供時間_開始.Text = "開始時間"
        '
        'timeサービス提供時間_終了時間
        '
        Me.timeサービス提供時間_終了時間.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.timeサービス提供時間_終了時間.Location = New System.Drawing.Point(176, 20)
        Me.timeサービス提供時間_終了時間.Name = "timeサービス提供時間_終了時間"
        Me.timeサービス提供時間_終了時間.Size = New System.Drawing.Size(38, 19)
        Me.timeサービス提供時間_終了時間.TabIndex = 3
        Me.timeサービス提供時間_終了時間.Tag = "サービス提供時間_終了時間,varchar,5"
        '
        'timeサービス提供時間_開始時間
        '
        Me.timeサービス提供時間_開始時間.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.timeサービス提供時間_開始時間.Location = New System.Drawing.Point(63, 20)
        Me.timeサービス提供時間_開始時間.Name = "timeサービス提供時間_開始時間"
        Me.timeサービス提供時間_開始時間.Size = New System.Drawing.Size(38, 19)
        Me.timeサービス提供時間_開始時間.TabIndex = 1
        Me.timeサービス提供時間_開始時間.Tag = "サービス提供時間_開始時間,varchar,5"
        '
        'histサービス名称
        '
        Me.histサービス名称._MyMax漢字文字数 = 50
        Me.histサービス名称._Myかな漢字モード = True
        Me.histサービス名称._Myかな漢字モード_半角カタカナ固定 = False
        Me.histサービス名称._Myツールチップ = Nothing
        Me.histサービス名称._Myデータ取得または設定 = ""
        Me.histサービス名称._Myヒストリ項目名 = "援助内容_サービス名称"
        Me.histサービス名称.BackColor = System.Drawing.Color.White
        Me.histサービス名称.Location = New System.Drawing.Point(6, 18)
        Me.histサービス名称.Name = "histサービス名称"
        Me.histサービス名称.Size = New System.Drawing.Size(230, 20)
        Me.histサービス名称.TabIndex = 0
        Me.histサービス名称.Tag = "サービス名称,varchar,40"
        '
        'hist訪問予定ヘルパー2
        '
        Me.hist訪問予定ヘルパー2._MyMax漢字文字数 = 50
        Me.hist訪問予定ヘルパー2._Myかな漢字モード = True
        Me.hist訪問予定ヘルパー2._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist訪問予定ヘルパー2._Myツールチップ = Nothing
        Me.hist訪問予定ヘルパー2._Myデータ取得または設定 = ""
        Me.hist訪問予定ヘルパー2._Myヒストリ項目名 = "援助内容_訪問予定ヘルパー"
        Me.hist訪問予定ヘルパー2.BackColor = System.Drawing.Color.White
        Me.hist訪問予定ヘルパー2.Location = New System.Drawing.Point(6, 57)
        Me.hist訪問予定ヘルパー2.Name = "hist訪問予定ヘルパー2"
        Me.hist訪問予定ヘルパー2.Size = New System.Drawing.Size(230, 20)
        Me.hist訪問予定ヘルパー2.TabIndex = 1
        Me.hist訪問予定ヘルパー2.Tag = "訪問予定ヘルパー2,varchar,50"
        '
        'hist訪問予定ヘルパー1
        '
        Me.hist訪問予定ヘルパー1._MyMax漢字文字数 = 50
        Me.hist訪問予定ヘルパー1._Myかな漢字モード = True
        Me.hist訪問予定ヘルパー1._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist訪問予定ヘルパー1._Myツールチップ = Nothing
        Me.hist訪問予定ヘルパー1._Myデータ取得または設定 = ""
        Me.hist訪問予定ヘルパー1._Myヒストリ項目名 = "援助内容_訪問予定ヘルパー"
        Me.hist訪問予定ヘルパー1.BackColor = System.Drawing.Color.White
        Me.hist訪問予定ヘルパー1.Location = New System.Drawing.Point(6, 22)
        Me.hist訪問予定ヘルパー1.Name = "hist訪問予定ヘルパー1"
        Me.hist訪問予定ヘルパー1.Size = New System.Drawing.Size(230, 20)
        Me.hist訪問予定ヘルパー1.TabIndex = 0
        Me.hist訪問予定ヘルパー1.Tag = "訪問予定ヘルパー1,varchar,50"
        '
        'btn曜日_不特定
        '
        Me.btn曜日_不特定._MyIs選択中ダブルクリック不可 = False
        Me.btn曜日_不特定._MyIs選択状態 = False
        Me.btn曜日_不特定._Myツールチップ = ""
        Me.btn曜日_不特定._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn曜日_不特定._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_不特定._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn曜日_不特定._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn曜日_不特定._Myボタンタイプ = FCLib.en.ButtonType.色反転タイプA
        Me.btn曜日_不特定._My文字列 = "不特定"
        Me.btn曜日_不特定._My文字列フォント = Nothing
        Me.btn曜日_不特定._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn曜日_不特定._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn曜日_不特定._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_不特定._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn曜日_不特定._My無効_表面色 = System.Drawing.Color.White
        Me.btn曜日_不特定._My通常_右下枠色 = System.Drawing.Color.Gray
        Me.btn曜日_不特定._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_不特定._My通常_文字色 = System.Drawing.Color.Black
        Me.btn曜日_不特定._My通常_表面色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_不特定._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_不特定._My選択中_左上枠色 = System.Drawing.Color.White
        Me.btn曜日_不特定._My選択中_文字色 = System.Drawing.Color.White
        Me.btn曜日_不特定._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn曜日_不特定.Location = New System.Drawing.Point(154, 18)
        Me.btn曜日_不特定.Name = "btn曜日_不特定"
        Me.btn曜日_不特定.Size = New System.Drawing.Size(46, 21)
        Me.btn曜日_不特定.TabIndex = 7
        Me.btn曜日_不特定.TabStop = False
        '
        'btn曜日_日
        '
        Me.btn曜日_日._MyIs選択中ダブルクリック不可 = False
        Me.btn曜日_日._MyIs選択状態 = False
        Me.btn曜日_日._Myツールチップ = ""
        Me.btn曜日_日._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn曜日_日._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_日._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn曜日_日._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn曜日_日._Myボタンタイプ = FCLib.en.ButtonType.色反転タイプA
        Me.btn曜日_日._My文字列 = "日"
        Me.btn曜日_日._My文字列フォント = Nothing
        Me.btn曜日_日._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn曜日_日._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn曜日_日._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_日._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn曜日_日._My無効_表面色 = System.Drawing.Color.White
        Me.btn曜日_日._My通常_右下枠色 = System.Drawing.Color.Gray
        Me.btn曜日_日._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_日._My通常_文字色 = System.Drawing.Color.Red
        Me.btn曜日_日._My通常_表面色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_日._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_日._My選択中_左上枠色 = System.Drawing.Color.White
        Me.btn曜日_日._My選択中_文字色 = System.Drawing.Color.White
        Me.btn曜日_日._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn曜日_日.Location = New System.Drawing.Point(7, 18)
        Me.btn曜日_日.Name = "btn曜日_日"
        Me.btn曜日_日.Size = New System.Drawing.Size(21, 21)
        Me.btn曜日_日.TabIndex = 0
        Me.btn曜日_日.TabStop = False
        '
        'btn曜日_土
        '
        Me.btn曜日_土._MyIs選択中ダブルクリック不可 = False
        Me.btn曜日_土._MyIs選択状態 = False
        Me.btn曜日_土._Myツールチップ = ""
        Me.btn曜日_土._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn曜日_土._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_土._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn曜日_土._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn曜日_土._Myボタンタイプ = FCLib.en.ButtonType.色反転タイプA
        Me.btn曜日_土._My文字列 = "土"
        Me.btn曜日_土._My文字列フォント = Nothing
        Me.btn曜日_土._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn曜日_土._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn曜日_土._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_土._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn曜日_土._My無効_表面色 = System.Drawing.Color.White
        Me.btn曜日_土._My通常_右下枠色 = System.Drawing.Color.Gray
        Me.btn曜日_土._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_土._My通常_文字色 = System.Drawing.Color.Blue
        Me.btn曜日_土._My通常_表面色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_土._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_土._My選択中_左上枠色 = System.Drawing.Color.White
        Me.btn曜日_土._My選択中_文字色 = System.Drawing.Color.White
        Me.btn曜日_土._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn曜日_土.Location = New System.Drawing.Point(133, 18)
        Me.btn曜日_土.Name = "btn曜日_土"
        Me.btn曜日_土.Size = New System.Drawing.Size(21, 21)
        Me.btn曜日_土.TabIndex = 6
        Me.btn曜日_土.TabStop = False
        '
        'btn曜日_月
        '
        Me.btn曜日_月._MyIs選択中ダブルクリック不可 = False
        Me.btn曜日_月._MyIs選択状態 = False
        Me.btn曜日_月._Myツールチップ = ""
        Me.btn曜日_月._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn曜日_月._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_月._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn曜日_月._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn曜日_月._Myボタンタイプ = FCLib.en.ButtonType.色反転タイプA
        Me.btn曜日_月._My文字列 = "月"
        Me.btn曜日_月._My文字列フォント = Nothing
        Me.btn曜日_月._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn曜日_月._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn曜日_月._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_月._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn曜日_月._My無効_表面色 = System.Drawing.Color.White
        Me.btn曜日_月._My通常_右下枠色 = System.Drawing.Color.Gray
        Me.btn曜日_月._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_月._My通常_文字色 = System.Drawing.Color.Black
        Me.btn曜日_月._My通常_表面色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_月._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_月._My選択中_左上枠色 = System.Drawing.Color.White
        Me.btn曜日_月._My選択中_文字色 = System.Drawing.Color.White
        Me.btn曜日_月._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn曜日_月.Location = New System.Drawing.Point(28, 18)
        Me.btn曜日_月.Name = "btn曜日_月"
        Me.btn曜日_月.Size = New System.Drawing.Size(21, 21)
        Me.btn曜日_月.TabIndex = 1
        Me.btn曜日_月.TabStop = False
        '
        'btn曜日_火
        '
        Me.btn曜日_火._MyIs選択中ダブルクリック不可 = False
        Me.btn曜日_火._MyIs選択状態 = False
        Me.btn曜日_火._Myツールチップ = ""
        Me.btn曜日_火._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn曜日_火._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_火._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn曜日_火._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn曜日_火._Myボタンタイプ = FCLib.en.ButtonType.色反転タイプA
        Me.btn曜日_火._My文字列 = "火"
        Me.btn曜日_火._My文字列フォント = Nothing
        Me.btn曜日_火._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn曜日_火._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn曜日_火._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_火._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn曜日_火._My無効_表面色 = System.Drawing.Color.White
        Me.btn曜日_火._My通常_右下枠色 = System.Drawing.Color.Gray
        Me.btn曜日_火._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_火._My通常_文字色 = System.Drawing.Color.Black
        Me.btn曜日_火._My通常_表面色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_火._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_火._My選択中_左上枠色 = System.Drawing.Color.White
        Me.btn曜日_火._My選択中_文字色 = System.Drawing.Color.White
        Me.btn曜日_火._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn曜日_火.Location = New System.Drawing.Point(49, 18)
        Me.btn曜日_火.Name = "btn曜日_火"
        Me.btn曜日_火.Size = New System.Drawing.Size(21, 21)
        Me.btn曜日_火.TabIndex = 2
        Me.btn曜日_火.TabStop = False
        '
        'btn曜日_金
        '
        Me.btn曜日_金._MyIs選択中ダブルクリック不可 = False
        Me.btn曜日_金._MyIs選択状態 = False
        Me.btn曜日_金._Myツールチップ = ""
        Me.btn曜日_金._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn曜日_金._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_金._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn曜日_金._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn曜日_金._Myボタンタイプ = FCLib.en.ButtonType.色反転タイプA
        Me.btn曜日_金._My文字列 = "金"
        Me.btn曜日_金._My文字列フォント = Nothing
        Me.btn曜日_金._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn曜日_金._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn曜日_金._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_金._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn曜日_金._My無効_表面色 = System.Drawing.Color.White
        Me.btn曜日_金._My通常_右下枠色 = System.Drawing.Color.Gray
        Me.btn曜日_金._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_金._My通常_文字色 = System.Drawing.Color.Black
        Me.btn曜日_金._My通常_表面色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_金._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_金._My選択中_左上枠色 = System.Drawing.Color.White
        Me.btn曜日_金._My選択中_文字色 = System.Drawing.Color.White
        Me.btn曜日_金._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn曜日_金.Location = New System.Drawing.Point(112, 18)
        Me.btn曜日_金.Name = "btn曜日_金"
        Me.btn曜日_金.Size = New System.Drawing.Size(21, 21)
        Me.btn曜日_金.TabIndex = 5
        Me.btn曜日_金.TabStop = False
        '
        'btn曜日_水
        '
        Me.btn曜日_水._MyIs選択中ダブルクリック不可 = False
        Me.btn曜日_水._MyIs選択状態 = False
        Me.btn曜日_水._Myツールチップ = ""
        Me.btn曜日_水._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn曜日_水._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_水._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn曜日_水._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn曜日_水._Myボタンタイプ = FCLib.en.ButtonType.色反転タイプA
        Me.btn曜日_水._My文字列 = "水"
        Me.btn曜日_水._My文字列フォント = Nothing
        Me.btn曜日_水._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn曜日_水._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn曜日_水._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_水._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn曜日_水._My無効_表面色 = System.Drawing.Color.White
        Me.btn曜日_水._My通常_右下枠色 = System.Drawing.Color.Gray
        Me.btn曜日_水._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_水._My通常_文字色 = System.Drawing.Color.Black
        Me.btn曜日_水._My通常_表面色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_水._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_水._My選択中_左上枠色 = System.Drawing.Color.White
        Me.btn曜日_水._My選択中_文字色 = System.Drawing.Color.White
        Me.btn曜日_水._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn曜日_水.Location = New System.Drawing.Point(70, 18)
        Me.btn曜日_水.Name = "btn曜日_水"
        Me.btn曜日_水.Size = New System.Drawing.Size(21, 21)
        Me.btn曜日_水.TabIndex = 3
        Me.btn曜日_水.TabStop = False
        '
        'btn曜日_木
        '
        Me.btn曜日_木._MyIs選択中ダブルクリック不可 = False
        Me.btn曜日_木._MyIs選択状態 = False
        Me.btn曜日_木._Myツールチップ = ""
        Me.btn曜日_木._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn曜日_木._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_木._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn曜日_木._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn曜日_木._Myボタンタイプ = FCLib.en.ButtonType.色反転タイプA
        Me.btn曜日_木._My文字列 = "木"
        Me.btn曜日_木._My文字列フォント = Nothing
        Me.btn曜日_木._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn曜日_木._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn曜日_木._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_木._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn曜日_木._My無効_表面色 = System.Drawing.Color.White
        Me.btn曜日_木._My通常_右下枠色 = System.Drawing.Color.Gray
        Me.btn曜日_木._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_木._My通常_文字色 = System.Drawing.Color.Black
        Me.btn曜日_木._My通常_表面色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_木._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn曜日_木._My選択中_左上枠色 = System.Drawing.Color.White
        Me.btn曜日_木._My選択中_文字色 = System.Drawing.Color.White
        Me.btn曜日_木._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn曜日_木.Location = New System.Drawing.Point(91, 18)
        Me.btn曜日_木.Name = "btn曜日_木"
        Me.btn曜日_木.Size = New System.Drawing.Size(21, 21)
        Me.btn曜日_木.TabIndex = 4
        Me.btn曜日_木.TabStop = False
        '
        'Dlg提供サービス計画書_訪問介護計画書_援助内容
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(986, 360)
        Me.Controls.Add(Me.grpサービス提供時間)
        Me.Controls.Add(Me.grpサービス名称)
        Me.Controls.Add(Me.grp訪問予定ヘルパー)
        Me.Controls.Add(Me.grp派遣曜日)
        Me.Controls.Add(Me.grp留意事項)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.grpサービス内容)
        Me.Controls.Add(Me.grpサービス区分)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dlg提供サービス計画書_訪問介護計画書_援助内容"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "援助内容編集"
        Me.grpサービス区分.ResumeLayout(False)
        Me.grpサービス区分.PerformLayout()
        Me.grpサービス内容.ResumeLayout(False)
        Me.grpサービス内容.PerformLayout()
        Me.grp留意事項.ResumeLayout(False)
        Me.grp留意事項.PerformLayout()
        Me.grp派遣曜日.ResumeLayout(False)
        Me.grp派遣曜日.PerformLayout()
        Me.grp訪問予定ヘルパー.ResumeLayout(False)
        Me.grpサービス名称.ResumeLayout(False)
        Me.grpサービス提供時間.ResumeLayout(False)
        Me.grpサービス提供時間.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpサービス区分 As GroupBox
    Friend WithEvents txtサービス区分 As TextBox
    Friend WithEvents grpサービス内容 As GroupBox
    Friend WithEvents txtサービス内容 As TextBox
    Friend WithEvents btnOk As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents ttpContextText As ToolTip
    Friend WithEvents lbl所要時間 As Label
    Friend WithEvents txt留意事項 As TextBox
    Friend WithEvents grp留意事項 As GroupBox
    Friend WithEvents txt派遣曜日 As TextBox
    Friend WithEvents grp派遣曜日 As GroupBox
    Friend WithEvents grp訪問予定ヘルパー As GroupBox
    Friend WithEvents grpサービス名称 As GroupBox
    Friend WithEvents grpサービス提供時間 As GroupBox
    Friend WithEvents btnサービス区分 As Button
    Friend WithEvents lbl分_所要時間 As Label
    Friend WithEvents txt所要時間 As TextBox
    Friend WithEvents btn曜日_月 As MyButton
    Friend WithEvents btn曜日_火 As MyButton
    Friend WithEvents btn曜日_水 As MyButton
    Friend WithEvents btn曜日_土 As MyButton
    Friend WithEvents btn曜日_金 As MyButton
    Friend WithEvents btn曜日_木 As MyButton
    Friend WithEvents btn曜日_日 As MyButton
    Friend WithEvents btn曜日_不特定 As MyButton
    Friend WithEvents hist訪問予定ヘルパー2 As MyHistoryCombo
    Friend WithEvents hist訪問予定ヘルパー1 As MyHistoryCombo
    Friend WithEvents histサービス名称 As MyHistoryCombo
    Friend WithEvents lblサービス提供時間_合計 As Label
    Friend WithEvents lblサービス提供時間_終了 As Label
    Friend WithEvents lblサービス提供時間_開始 As Label
    Friend WithEvents timeサービス提供時間_終了時間 As MyTime
    Friend WithEvents timeサービス提供時間_開始時間 As MyTime
    Friend WithEvents chkサービス提供時間_随時 As CheckBox
End Class
