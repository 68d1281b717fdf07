<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fサービス計画_提供サービス計画_一覧表示
    Inherits System.Windows.Forms.Form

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
        Me.MyBtn居宅 = New FirstCareV5.MyButton()
        Me.MyBtn予防 = New FirstCareV5.MyButton()
        Me.Label対象年月 = New System.Windows.Forms.Label()
        Me.cmb対象年月 = New System.Windows.Forms.ComboBox()
        Me.chk無効 = New System.Windows.Forms.CheckBox()
        Me.lbl表示件数 = New System.Windows.Forms.Label()
        Me.btn訪問介護11 = New FirstCareV5.MyButton()
        Me.btn訪問入浴12 = New FirstCareV5.MyButton()
        Me.btn訪問看護13 = New FirstCareV5.MyButton()
        Me.btn訪問リハ14 = New FirstCareV5.MyButton()
        Me.btn通所介護15 = New FirstCareV5.MyButton()
        Me.btn通所リハ16 = New FirstCareV5.MyButton()
        Me.btn福祉用具17 = New FirstCareV5.MyButton()
        Me.btn療養管理31 = New FirstCareV5.MyButton()
        Me.btn認知通所72 = New FirstCareV5.MyButton()
        Me.btn夜間訪問71 = New FirstCareV5.MyButton()
        Me.MySelectYomi1 = New FirstCareV5.MySelectYomi()
        Me.提供サービス計画 = New System.Windows.Forms.Label()
        Me.提供サービス報告 = New System.Windows.Forms.Label()
        Me.訪問看護_指示書 = New System.Windows.Forms.Label()
        Me.訪問看護_指示書_終了 = New System.Windows.Forms.Label()
        Me.訪問看護_情報提供書 = New System.Windows.Forms.Label()
        Me.機能訓練計画書加算Ⅰ = New System.Windows.Forms.Label()
        Me.機能訓練計画書加算Ⅱ = New System.Windows.Forms.Label()
        Me.提供経過記録 = New System.Windows.Forms.Label()
        Me.My一覧SelectList1 = New FirstCareV5.My一覧SelectList()
        Me.btn提供印刷 = New System.Windows.Forms.Button()
        Me.btn帳票フォーマット出力 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'MyBtn居宅
        '
        Me.MyBtn居宅._My文字列 = "居宅"
        Me.MyBtn居宅.Location = New System.Drawing.Point(10, 38)
        Me.MyBtn居宅.Size = New System.Drawing.Size(80, 26)
        Me.MyBtn居宅.Name = "MyBtn居宅"
        Me.MyBtn居宅.TabIndex = 0
        Me.Controls.Add(Me.MyBtn居宅)
        '
        'MyBtn予防
        '
        Me.MyBtn予防._My文字列 = "予防"
        Me.MyBtn予防.Location = New System.Drawing.Point(95, 38)
        Me.MyBtn予防.Size = New System.Drawing.Size(80, 26)
        Me.MyBtn予防.Name = "MyBtn予防"
        Me.MyBtn予防.TabIndex = 1
        Me.Controls.Add(Me.MyBtn予防)
        '
        'Label対象年月
        '
        Me.Label対象年月.Text = "対象年月"
        Me.Label対象年月.Location = New System.Drawing.Point(185, 43)
        Me.Label対象年月.Size = New System.Drawing.Size(60, 18)
        Me.Label対象年月.Name = "Label対象年月"
        Me.Label対象年月.TabIndex = 2
        Me.Controls.Add(Me.Label対象年月)
        '
        'cmb対象年月
        '
        Me.cmb対象年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb対象年月.Location = New System.Drawing.Point(250, 40)
        Me.cmb対象年月.Size = New System.Drawing.Size(130, 20)
        Me.cmb対象年月.Name = "cmb対象年月"
        Me.cmb対象年月.TabIndex = 3
        Me.Controls.Add(Me.cmb対象年月)
        '
        'chk無効
        '
        Me.chk無効.Text = "無効も表示"
        Me.chk無効.Location = New System.Drawing.Point(390, 42)
        Me.chk無効.Size = New System.Drawing.Size(90, 18)
        Me.chk無効.Name = "chk無効"
        Me.chk無効.TabIndex = 4
        Me.Controls.Add(Me.chk無効)
        '
        'lbl表示件数
        '
        Me.lbl表示件数.Text = ""
        Me.lbl表示件数.Location = New System.Drawing.Point(490, 43)
        Me.lbl表示件数.Size = New System.Drawing.Size(120, 18)
        Me.lbl表示件数.Name = "lbl表示件数"
        Me.lbl表示件数.TabIndex = 5
        Me.Controls.Add(Me.lbl表示件数)
        '
        'btn訪問介護11
        '
        Me.btn訪問介護11._My文字列 = "訪問介護"
        Me.btn訪問介護11.Location = New System.Drawing.Point(10, 70)
        Me.btn訪問介護11.Size = New System.Drawing.Size(82, 26)
        Me.btn訪問介護11.Name = "btn訪問介護11"
        Me.btn訪問介護11.TabIndex = 6
        Me.Controls.Add(Me.btn訪問介護11)
        '
        'btn訪問入浴12
        '
        Me.btn訪問入浴12._My文字列 = "訪問入浴"
        Me.btn訪問入浴12.Location = New System.Drawing.Point(95, 70)
        Me.btn訪問入浴12.Size = New System.Drawing.Size(82, 26)
        Me.btn訪問入浴12.Name = "btn訪問入浴12"
        Me.btn訪問入浴12.TabIndex = 7
        Me.Controls.Add(Me.btn訪問入浴12)
        '
        'btn訪問看護13
        '
        Me.btn訪問看護13._My文字列 = "訪問看護"
        Me.btn訪問看護13.Location = New System.Drawing.Point(180, 70)
        Me.btn訪問看護13.Size = New System.Drawing.Size(82, 26)
        Me.btn訪問看護13.Name = "btn訪問看護13"
        Me.btn訪問看護13.TabIndex = 8
        Me.Controls.Add(Me.btn訪問看護13)
        '
        'btn訪問リハ14
        '
        Me.btn訪問リハ14._My文字列 = "訪問リハ"
        Me.btn訪問リハ14.Location = New System.Drawing.Point(265, 70)
        Me.btn訪問リハ14.Size = New System.Drawing.Size(82, 26)
        Me.btn訪問リハ14.Name = "btn訪問リハ14"
        Me.btn訪問リハ14.TabIndex = 9
        Me.Controls.Add(Me.btn訪問リハ14)
        '
        'btn通所介護15
        '
        Me.btn通所介護15._My文字列 = "通所介護"
        Me.btn通所介護15.Location = New System.Drawing.Point(350, 70)
        Me.btn通所介護15.Size = New System.Drawing.Size(82, 26)
        Me.btn通所介護15.Name = "btn通所介護15"
        Me.btn通所介護15.TabIndex = 10
        Me.Controls.Add(Me.btn通所介護15)
        '
        'btn通所リハ16
        '
        Me.btn通所リハ16._My文字列 = "通所リハ"
        Me.btn通所リハ16.Location = New System.Drawing.Point(435, 70)
        Me.btn通所リハ16.Size = New System.Drawing.Size(82, 26)
        Me.btn通所リハ16.Name = "btn通所リハ16"
        Me.btn通所リハ16.TabIndex = 11
        Me.Controls.Add(Me.btn通所リハ16)
        '
        'btn福祉用具17
        '
        Me.btn福祉用具17._My文字列 = "福祉用具"
        Me.btn福祉用具17.Location = New System.Drawing.Point(520, 70)
        Me.btn福祉用具17.Size = New System.Drawing.Size(82, 26)
        Me.btn福祉用具17.Name = "btn福祉用具17"
        Me.btn福祉用具17.TabIndex = 12
        Me.Controls.Add(Me.btn福祉用具17)
        '
        'btn療養管理31
        '
        Me.btn療養管理31._My文字列 = "療養管理"
        Me.btn療養管理31.Location = New System.Drawing.Point(605, 70)
        Me.btn療養管理31.Size = New System.Drawing.Size(82, 26)
        Me.btn療養管理31.Name = "btn療養管理31"
        Me.btn療養管理31.TabIndex = 13
        Me.Controls.Add(Me.btn療養管理31)
        '
        'btn認知通所72
        '
        Me.btn認知通所72._My文字列 = "認知通所"
        Me.btn認知通所72.Location = New System.Drawing.Point(690, 70)
        Me.btn認知通所72.Size = New System.Drawing.Size(82, 26)
        Me.btn認知通所72.Name = "btn認知通所72"
        Me.btn認知通所72.TabIndex = 14
        Me.Controls.Add(Me.btn認知通所72)
        '
        'btn夜間訪問71
        '
        Me.btn夜間訪問71._My文字列 = "夜間訪問"
        Me.btn夜間訪問71.Location = New System.Drawing.Point(775, 70)
        Me.btn夜間訪問71.Size = New System.Drawing.Size(82, 26)
        Me.btn夜間訪問71.Name = "btn夜間訪問71"
        Me.btn夜間訪問71.TabIndex = 15
        Me.Controls.Add(Me.btn夜間訪問71)
        '
        'MySelectYomi1
        '
        Me.MySelectYomi1.Location = New System.Drawing.Point(10, 105)
        Me.MySelectYomi1.Size = New System.Drawing.Size(30, 490)
        Me.MySelectYomi1.Name = "MySelectYomi1"
        Me.MySelectYomi1.TabIndex = 16
        Me.Controls.Add(Me.MySelectYomi1)
        '
        '提供サービス計画
        '
        Me.提供サービス計画.Text = "提供サービス計画"
        Me.提供サービス計画.Location = New System.Drawing.Point(460, 110)
        Me.提供サービス計画.Size = New System.Drawing.Size(120, 18)
        Me.提供サービス計画.Name = "提供サービス計画"
        Me.提供サービス計画.TabIndex = 17
        Me.Controls.Add(Me.提供サービス計画)
        '
        '提供サービス報告
        '
        Me.提供サービス報告.Text = "提供サービス報告"
        Me.提供サービス報告.Location = New System.Drawing.Point(595, 110)
        Me.提供サービス報告.Size = New System.Drawing.Size(120, 18)
        Me.提供サービス報告.Name = "提供サービス報告"
        Me.提供サービス報告.TabIndex = 18
        Me.Controls.Add(Me.提供サービス報告)
        '
        '訪問看護_指示書
        '
        Me.訪問看護_指示書.Text = "指示書_開始"
        Me.訪問看護_指示書.Visible = False
        Me.訪問看護_指示書.Location = New System.Drawing.Point(445, 110)
        Me.訪問看護_指示書.Size = New System.Drawing.Size(75, 18)
        Me.訪問看護_指示書.Name = "訪問看護_指示書"
        Me.訪問看護_指示書.TabIndex = 19
        Me.Controls.Add(Me.訪問看護_指示書)
        '
        '訪問看護_指示書_終了
        '
        Me.訪問看護_指示書_終了.Text = "指示書_終了"
        Me.訪問看護_指示書_終了.Visible = False
        Me.訪問看護_指示書_終了.Location = New System.Drawing.Point(525, 110)
        Me.訪問看護_指示書_終了.Size = New System.Drawing.Size(75, 18)
        Me.訪問看護_指示書_終了.Name = "訪問看護_指示書_終了"
        Me.訪問看護_指示書_終了.TabIndex = 20
        Me.Controls.Add(Me.訪問看護_指示書_終了)
        '
        '訪問看護_情報提供書
        '
        Me.訪問看護_情報提供書.Text = "情報提供書"
        Me.訪問看護_情報提供書.Visible = False
        Me.訪問看護_情報提供書.Location = New System.Drawing.Point(730, 110)
        Me.訪問看護_情報提供書.Size = New System.Drawing.Size(90, 18)
        Me.訪問看護_情報提供書.Name = "訪問看護_情報提供書"
        Me.訪問看護_情報提供書.TabIndex = 21
        Me.Controls.Add(Me.訪問看護_情報提供書)
        '
        '機能訓練計画書加算Ⅰ
        '
        Me.機能訓練計画書加算Ⅰ.Text = "機能訓練加算Ⅰ"
        Me.機能訓練計画書加算Ⅰ.Visible = False
        Me.機能訓練計画書加算Ⅰ.Location = New System.Drawing.Point(580, 110)
        Me.機能訓練計画書加算Ⅰ.Size = New System.Drawing.Size(100, 18)
        Me.機能訓練計画書加算Ⅰ.Name = "機能訓練計画書加算Ⅰ"
        Me.機能訓練計画書加算Ⅰ.TabIndex = 22
        Me.Controls.Add(Me.機能訓練計画書加算Ⅰ)
        '
        '機能訓練計画書加算Ⅱ
        '
        Me.機能訓練計画書加算Ⅱ.Text = "機能訓練加算Ⅱ"
        Me.機能訓練計画書加算Ⅱ.Visible = False
        Me.機能訓練計画書加算Ⅱ.Location = New System.Drawing.Point(715, 110)
        Me.機能訓練計画書加算Ⅱ.Size = New System.Drawing.Size(100, 18)
        Me.機能訓練計画書加算Ⅱ.Name = "機能訓練計画書加算Ⅱ"
        Me.機能訓練計画書加算Ⅱ.TabIndex = 23
        Me.Controls.Add(Me.機能訓練計画書加算Ⅱ)
        '
        '提供経過記録
        '
        Me.提供経過記録.Text = "提供経過記録"
        Me.提供経過記録.Location = New System.Drawing.Point(820, 110)
        Me.提供経過記録.Size = New System.Drawing.Size(90, 18)
        Me.提供経過記録.Name = "提供経過記録"
        Me.提供経過記録.TabIndex = 24
        Me.Controls.Add(Me.提供経過記録)
        '
        'My一覧SelectList1
        '
        Me.My一覧SelectList1.Location = New System.Drawing.Point(45, 130)
        Me.My一覧SelectList1.Size = New System.Drawing.Size(900, 465)
        Me.My一覧SelectList1.Name = "My一覧SelectList1"
        Me.My一覧SelectList1.TabIndex = 25
        Me.Controls.Add(Me.My一覧SelectList1)
        '
        'btn提供印刷
        '
        Me.btn提供印刷.Text = "計画書印刷"
        Me.btn提供印刷.Location = New System.Drawing.Point(45, 605)
        Me.btn提供印刷.Size = New System.Drawing.Size(150, 28)
        Me.btn提供印刷.Name = "btn提供印刷"
        Me.btn提供印刷.TabIndex = 26
        Me.Controls.Add(Me.btn提供印刷)
        '
        'btn帳票フォーマット出力
        '
        Me.btn帳票フォーマット出力.Text = "帳票フォーマット出力"
        Me.btn帳票フォーマット出力.Location = New System.Drawing.Point(200, 605)
        Me.btn帳票フォーマット出力.Size = New System.Drawing.Size(150, 28)
        Me.btn帳票フォーマット出力.Name = "btn帳票フォーマット出力"
        Me.btn帳票フォーマット出力.TabIndex = 27
        Me.Controls.Add(Me.btn帳票フォーマット出力)
        '
        'fサービス計画_提供サービス計画_一覧表示
        '
        Me.ClientSize = New System.Drawing.Size(960, 615)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Text = "提供サービス計画一覧"
        Me.Name = "fサービス計画_提供サービス計画_一覧表示"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MyBtn居宅 As FirstCareV5.MyButton
    Friend WithEvents MyBtn予防 As FirstCareV5.MyButton
    Friend WithEvents Label対象年月 As System.Windows.Forms.Label
    Friend WithEvents cmb対象年月 As System.Windows.Forms.ComboBox
    Friend WithEvents chk無効 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl表示件数 As System.Windows.Forms.Label
    Friend WithEvents btn訪問介護11 As FirstCareV5.MyButton
    Friend WithEvents btn訪問入浴12 As FirstCareV5.MyButton
    Friend WithEvents btn訪問看護13 As FirstCareV5.MyButton
    Friend WithEvents btn訪問リハ14 As FirstCareV5.MyButton
    Friend WithEvents btn通所介護15 As FirstCareV5.MyButton
    Friend WithEvents btn通所リハ16 As FirstCareV5.MyButton
    Friend WithEvents btn福祉用具17 As FirstCareV5.MyButton
    Friend WithEvents btn療養管理31 As FirstCareV5.MyButton
    Friend WithEvents btn認知通所72 As FirstCareV5.MyButton
    Friend WithEvents btn夜間訪問71 As FirstCareV5.MyButton
    Friend WithEvents MySelectYomi1 As FirstCareV5.MySelectYomi
    Friend WithEvents 提供サービス計画 As System.Windows.Forms.Label
    Friend WithEvents 提供サービス報告 As System.Windows.Forms.Label
    Friend WithEvents 訪問看護_指示書 As System.Windows.Forms.Label
    Friend WithEvents 訪問看護_指示書_終了 As System.Windows.Forms.Label
    Friend WithEvents 訪問看護_情報提供書 As System.Windows.Forms.Label
    Friend WithEvents 機能訓練計画書加算Ⅰ As System.Windows.Forms.Label
    Friend WithEvents 機能訓練計画書加算Ⅱ As System.Windows.Forms.Label
    Friend WithEvents 提供経過記録 As System.Windows.Forms.Label
    Friend WithEvents My一覧SelectList1 As FirstCareV5.My一覧SelectList
    Friend WithEvents btn提供印刷 As System.Windows.Forms.Button
    Friend WithEvents btn帳票フォーマット出力 As System.Windows.Forms.Button
End Class
