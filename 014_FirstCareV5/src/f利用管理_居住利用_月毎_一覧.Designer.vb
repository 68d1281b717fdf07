<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f利用管理_居住利用_月毎_一覧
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
        Me.My日付表示パネル1 = New FirstCareV5.My日付表示パネル()
        Me.lblタイトル全利用者 = New System.Windows.Forms.Label()
        Me.cmb基準年月 = New System.Windows.Forms.ComboBox()
        Me.btnデータCSV出力 = New System.Windows.Forms.Button()
        Me.Myサービス種類ボタン1 = New FirstCareV5.Myサービス種類ボタン()
        Me.pnlSort = New System.Windows.Forms.Panel()
        Me.radio利用者名順 = New System.Windows.Forms.RadioButton()
        Me.radio居室情報登録順 = New System.Windows.Forms.RadioButton()
        Me.MyGridHeader = New FirstCareV5.MyDataGridViewADL一覧()
        Me.MyGridDet = New FirstCareV5.MyDataGridViewADL一覧()
        Me.MyGridSum = New FirstCareV5.MyDataGridViewADL一覧()
        Me.sfdCSV出力用 = New System.Windows.Forms.SaveFileDialog()
        Me.SuspendLayout()
        '
        'My日付表示パネル1
        '
        Me.My日付表示パネル1.Location = New System.Drawing.Point(8, 8)
        Me.My日付表示パネル1.Name = "My日付表示パネル1"
        Me.My日付表示パネル1.Size = New System.Drawing.Size(150, 20)
        Me.My日付表示パネル1.TabIndex = 0
        '
        'lblタイトル全利用者
        '
        Me.lblタイトル全利用者.Location = New System.Drawing.Point(166, 8)
        Me.lblタイトル全利用者.Name = "lblタイトル全利用者"
        Me.lblタイトル全利用者.Size = New System.Drawing.Size(150, 20)
        Me.lblタイトル全利用者.TabIndex = 1
        Me.lblタイトル全利用者.Text = "全利用者"
        '
        'cmb基準年月
        '
        Me.cmb基準年月.Location = New System.Drawing.Point(324, 8)
        Me.cmb基準年月.Name = "cmb基準年月"
        Me.cmb基準年月.Size = New System.Drawing.Size(150, 20)
        Me.cmb基準年月.TabIndex = 2
        Me.cmb基準年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'btnデータCSV出力
        '
        Me.btnデータCSV出力.Location = New System.Drawing.Point(482, 8)
        Me.btnデータCSV出力.Name = "btnデータCSV出力"
        Me.btnデータCSV出力.Size = New System.Drawing.Size(150, 20)
        Me.btnデータCSV出力.TabIndex = 3
        Me.btnデータCSV出力.Text = "データCSV出力"
        '
        'Myサービス種類ボタン1
        '
        Me.Myサービス種類ボタン1.Location = New System.Drawing.Point(640, 8)
        Me.Myサービス種類ボタン1.Name = "Myサービス種類ボタン1"
        Me.Myサービス種類ボタン1.Size = New System.Drawing.Size(150, 20)
        Me.Myサービス種類ボタン1.TabIndex = 4
        '
        'pnlSort
        '
        Me.pnlSort.Controls.Add(Me.radio利用者名順)
        Me.pnlSort.Controls.Add(Me.radio居室情報登録順)
        Me.pnlSort.Location = New System.Drawing.Point(8, 34)
        Me.pnlSort.Name = "pnlSort"
        Me.pnlSort.Size = New System.Drawing.Size(940, 40)
        Me.pnlSort.TabIndex = 5
        '
        'radio利用者名順
        '
        Me.radio利用者名順.Location = New System.Drawing.Point(8, 16)
        Me.radio利用者名順.Name = "radio利用者名順"
        Me.radio利用者名順.Size = New System.Drawing.Size(150, 20)
        Me.radio利用者名順.TabIndex = 6
        Me.radio利用者名順.Text = "利用者名順"
        '
        'radio居室情報登録順
        '
        Me.radio居室情報登録順.Location = New System.Drawing.Point(166, 16)
        Me.radio居室情報登録順.Name = "radio居室情報登録順"
        Me.radio居室情報登録順.Size = New System.Drawing.Size(150, 20)
        Me.radio居室情報登録順.TabIndex = 7
        Me.radio居室情報登録順.Text = "居室情報登録順"
        '
        'MyGridHeader
        '
        Me.MyGridHeader.Location = New System.Drawing.Point(8, 80)
        Me.MyGridHeader.Name = "MyGridHeader"
        Me.MyGridHeader.Size = New System.Drawing.Size(940, 40)
        Me.MyGridHeader.TabIndex = 8
        Me.MyGridHeader.AllowUserToAddRows = False
        '
        'MyGridDet
        '
        Me.MyGridDet.Location = New System.Drawing.Point(8, 126)
        Me.MyGridDet.Name = "MyGridDet"
        Me.MyGridDet.Size = New System.Drawing.Size(940, 300)
        Me.MyGridDet.TabIndex = 9
        Me.MyGridDet.AllowUserToAddRows = False
        '
        'MyGridSum
        '
        Me.MyGridSum.Location = New System.Drawing.Point(8, 432)
        Me.MyGridSum.Name = "MyGridSum"
        Me.MyGridSum.Size = New System.Drawing.Size(940, 60)
        Me.MyGridSum.TabIndex = 10
        Me.MyGridSum.AllowUserToAddRows = False
        '
        'f利用管理_居住利用_月毎_一覧
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(960, 506)
        Me.Controls.Add(Me.My日付表示パネル1)
        Me.Controls.Add(Me.lblタイトル全利用者)
        Me.Controls.Add(Me.cmb基準年月)
        Me.Controls.Add(Me.btnデータCSV出力)
        Me.Controls.Add(Me.Myサービス種類ボタン1)
        Me.Controls.Add(Me.pnlSort)
        Me.Controls.Add(Me.MyGridHeader)
        Me.Controls.Add(Me.MyGridDet)
        Me.Controls.Add(Me.MyGridSum)
        Me.Name = "f利用管理_居住利用_月毎_一覧"
        Me.Text = "居住利用 月毎一覧"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My日付表示パネル1 As FirstCareV5.My日付表示パネル
    Friend WithEvents lblタイトル全利用者 As System.Windows.Forms.Label
    Friend WithEvents cmb基準年月 As System.Windows.Forms.ComboBox
    Friend WithEvents btnデータCSV出力 As System.Windows.Forms.Button
    Friend WithEvents Myサービス種類ボタン1 As FirstCareV5.Myサービス種類ボタン
    Friend WithEvents pnlSort As System.Windows.Forms.Panel
    Friend WithEvents radio利用者名順 As System.Windows.Forms.RadioButton
    Friend WithEvents radio居室情報登録順 As System.Windows.Forms.RadioButton
    Friend WithEvents MyGridHeader As FirstCareV5.MyDataGridViewADL一覧
    Friend WithEvents MyGridDet As FirstCareV5.MyDataGridViewADL一覧
    Friend WithEvents MyGridSum As FirstCareV5.MyDataGridViewADL一覧
    Friend WithEvents sfdCSV出力用 As System.Windows.Forms.SaveFileDialog
End Class
