<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class My包括的自立支援プログラムPageButton
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnチェック7 = New FirstCareV5.MyButton()
        Me.btnチェック6 = New FirstCareV5.MyButton()
        Me.btnチェック5 = New FirstCareV5.MyButton()
        Me.btnチェック4 = New FirstCareV5.MyButton()
        Me.btn検討 = New FirstCareV5.MyButton()
        Me.btnチェック1 = New FirstCareV5.MyButton()
        Me.btnチェック2 = New FirstCareV5.MyButton()
        Me.btnチェック3 = New FirstCareV5.MyButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.btnチェック7)
        Me.GroupBox1.Controls.Add(Me.btnチェック6)
        Me.GroupBox1.Controls.Add(Me.btnチェック5)
        Me.GroupBox1.Controls.Add(Me.btnチェック4)
        Me.GroupBox1.Controls.Add(Me.btn検討)
        Me.GroupBox1.Controls.Add(Me.btnチェック1)
        Me.GroupBox1.Controls.Add(Me.btnチェック2)
        Me.GroupBox1.Controls.Add(Me.btnチェック3)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(900, 42)
        Me.GroupBox1.TabIndex = 166
        Me.GroupBox1.TabStop = False
        '
        'btnチェック7
        '
        Me.btnチェック7._MyIs選択状態 = False
        Me.btnチェック7._Myツールチップ = ""
        Me.btnチェック7._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnチェック7._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnチェック7._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btnチェック7._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btnチェック7._Myボタンタイプ = FCLib.en.ButtonType.ダークグレイボタン
        Me.btnチェック7._My文字列 = "７．心理・社会面"
        Me.btnチェック7._My文字列フォント = Nothing
        Me.btnチェック7._My文字表示位置 = FCLib.en.文字列表示位置.上右
        Me.btnチェック7._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnチェック7._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnチェック7._My無効_文字色 = System.Drawing.Color.White
        Me.btnチェック7._My無効_表面色 = System.Drawing.Color.Silver
        Me.btnチェック7._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnチェック7._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnチェック7._My通常_文字色 = System.Drawing.Color.Black
        Me.btnチェック7._My通常_表面色 = System.Drawing.Color.White
        Me.btnチェック7._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnチェック7._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnチェック7._My選択中_文字色 = System.Drawing.Color.White
        Me.btnチェック7._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnチェック7.Location = New System.Drawing.Point(783, 12)
        Me.btnチェック7.Name = "btnチェック7"
        Me.btnチェック7.Size = New System.Drawing.Size(105, 21)
        Me.btnチェック7.TabIndex = 7
        Me.btnチェック7.Tag = "3"
        '
        'btnチェック6
        '
        Me.btnチェック6._MyIs選択状態 = False
        Me.btnチェック6._Myツールチップ = ""
        Me.btnチェック6._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnチェック6._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnチェック6._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btnチェック6._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btnチェック6._Myボタンタイプ = FCLib.en.ButtonType.ダークグレイボタン
        Me.btnチェック6._My文字列 = "６．医療・健康"
        Me.btnチェック6._My文字列フォント = Nothing
        Me.btnチェック6._My文字表示位置 = FCLib.en.文字列表示位置.上右
        Me.btnチェック6._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnチェック6._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnチェック6._My無効_文字色 = System.Drawing.Color.White
        Me.btnチェック6._My無効_表面色 = System.Drawing.Color.Silver
        Me.btnチェック6._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnチェック6._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnチェック6._My通常_文字色 = System.Drawing.Color.Black
        Me.btnチェック6._My通常_表面色 = System.Drawing.Color.White
        Me.btnチェック6._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnチェック6._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnチェック6._My選択中_文字色 = System.Drawing.Color.White
        Me.btnチェック6._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnチェック6.Location = New System.Drawing.Point(672, 12)
        Me.btnチェック6.Name = "btnチェック6"
        Me.btnチェック6.Size = New System.Drawing.Size(105, 21)
        Me.btnチェック6.TabIndex = 6
        Me.btnチェック6.Tag = "2"
        '
        'btnチェック5
        '
        Me.btnチェック5._MyIs選択状態 = False
        Me.btnチェック5._Myツールチップ = ""
        Me.btnチェック5._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnチェック5._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnチェック5._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btnチェック5._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btnチェック5._Myボタンタイプ = FCLib.en.ButtonType.ダークグレイボタン
        Me.btnチェック5._My文字列 = "５．動作介助"
        Me.btnチェック5._My文字列フォント = Nothing
        Me.btnチェック5._My文字表示位置 = FCLib.en.文字列表示位置.上右
        Me.btnチェック5._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnチェック5._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnチェック5._My無効_文字色 = System.Drawing.Color.White
        Me.btnチェック5._My無効_表面色 = System.Drawing.Color.Silver
        Me.btnチェック5._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnチェック5._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnチェック5._My通常_文字色 = System.Drawing.Color.Black
        Me.btnチェック5._My通常_表面色 = System.Drawing.Color.White
        Me.btnチェック5._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnチェック5._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnチェック5._My選択中_文字色 = System.Drawing.Color.White
        Me.btnチェック5._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnチェック5.Location = New System.Drawing.Point(561, 12)
        Me.btnチェック5.Name = "btnチェック5"
        Me.btnチェック5.Size = New System.Drawing.Size(105, 21)
        Me.btnチェック5.TabIndex = 5
        Me.btnチェック5.Tag = "3"
        '
        'btnチェック4
        '
        Me.btnチェック4._MyIs選択状態 = False
        Me.btnチェック4._Myツールチップ = ""
        Me.btnチェック4._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnチェック4._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnチェック4._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btnチェック4._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btnチェック4._Myボタンタイプ = FCLib.en.ButtonType.ダークグレイボタン
        Me.btnチェック4._My文字列 = "４．整容・更衣"
        Me.btnチェック4._My文字列フォント = Nothing
        Me.btnチェック4._My文字表示位置 = FCLib.en.文字列表示位置.上右
        Me.btnチェック4._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnチェック4._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnチェック4._My無効_文字色 = System.Drawing.Color.White
        Me.btnチェック4._My無効_表面色 = System.Drawing.Color.Silver
        Me.btnチェック4._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnチェック4._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnチェック4._My通常_文字色 = System.Drawing.Color.Black
        Me.btnチェック4._My通常_表面色 = System.Drawing.Color.White
        Me.btnチェック4._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnチェック4._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnチェック4._My選択中_文字色 = System.Drawing.Color.White
        Me.btnチェック4._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnチェック4.Location = New System.Drawing.Point(450, 12)
        Me.btnチェック4.Name = "btnチェック4"
        Me.btnチェック4.Size = New System.Drawing.Size(105, 21)
        Me.btnチェック4.TabIndex = 4
        Me.btnチェック4.Tag = "2"
        '
        'btn検討
        '
        Me.btn検討._MyIs選択状態 = False
        Me.btn検討._Myツールチップ = ""
        Me.btn検討._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn検討._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn検討._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn検討._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn検討._Myボタンタイプ = FCLib.en.ButtonType.ダークグレイボタン
        Me.btn検討._My文字列 = "在宅復帰の検討"
        Me.btn検討._My文字列フォント = Nothing
        Me.btn検討._My文字表示位置 = FCLib.en.文字列表示位置.上右
        Me.btn検討._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn検討._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn検討._My無効_文字色 = System.Drawing.Color.White
        Me.btn検討._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn検討._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn検討._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn検討._My通常_文字色 = System.Drawing.Color.Black
        Me.btn検討._My通常_表面色 = System.Drawing.Color.White
        Me.btn検討._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn検討._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn検討._My選択中_文字色 = System.Drawing.Color.White
        Me.btn検討._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn検討.Location = New System.Drawing.Point(6, 12)
        Me.btn検討.Name = "btn検討"
        Me.btn検討.Size = New System.Drawing.Size(105, 21)
        Me.btn検討.TabIndex = 0
        Me.btn検討.Tag = ""
        '
        'btnチェック1
        '
        Me.btnチェック1._MyIs選択状態 = False
        Me.btnチェック1._Myツールチップ = ""
        Me.btnチェック1._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnチェック1._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnチェック1._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btnチェック1._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btnチェック1._Myボタンタイプ = FCLib.en.ButtonType.ダークグレイボタン
        Me.btnチェック1._My文字列 = "1.食事・水分"
        Me.btnチェック1._My文字列フォント = Nothing
        Me.btnチェック1._My文字表示位置 = FCLib.en.文字列表示位置.上右
        Me.btnチェック1._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnチェック1._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnチェック1._My無効_文字色 = System.Drawing.Color.White
        Me.btnチェック1._My無効_表面色 = System.Drawing.Color.Silver
        Me.btnチェック1._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnチェック1._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnチェック1._My通常_文字色 = System.Drawing.Color.Black
        Me.btnチェック1._My通常_表面色 = System.Drawing.Color.White
        Me.btnチェック1._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnチェック1._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnチェック1._My選択中_文字色 = System.Drawing.Color.White
        Me.btnチェック1._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnチェック1.Location = New System.Drawing.Point(117, 12)
        Me.btnチェック1.Name = "btnチェック1"
        Me.btnチェック1.Size = New System.Drawing.Size(105, 21)
        Me.btnチェック1.TabIndex = 1
        Me.btnチェック1.Tag = "1"
        '
        'btnチェック2
        '
        Me.btnチェック2._MyIs選択状態 = False
        Me.btnチェック2._Myツールチップ = ""
        Me.btnチェック2._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnチェック2._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnチェック2._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btnチェック2._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btnチェック2._Myボタンタイプ = FCLib.en.ButtonType.ダークグレイボタン
        Me.btnチェック2._My文字列 = "２．排泄"
        Me.btnチェック2._My文字列フォント = Nothing
        Me.btnチェック2._My文字表示位置 = FCLib.en.文字列表示位置.上右
        Me.btnチェック2._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnチェック2._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnチェック2._My無効_文字色 = System.Drawing.Color.White
        Me.btnチェック2._My無効_表面色 = System.Drawing.Color.Silver
        Me.btnチェック2._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnチェック2._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnチェック2._My通常_文字色 = System.Drawing.Color.Black
        Me.btnチェック2._My通常_表面色 = System.Drawing.Color.White
        Me.btnチェック2._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnチェック2._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnチェック2._My選択中_文字色 = System.Drawing.Color.White
        Me.btnチェック2._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnチェック2.Location = New System.Drawing.Point(228, 12)
        Me.btnチェック2.Name = "btnチェック2"
        Me.btnチェック2.Size = New System.Drawing.Size(105, 21)
        Me.btnチェック2.TabIndex = 2
        Me.btnチェック2.Tag = "2"
        '
        'btnチェック3
        '
        Me.btnチェック3._MyIs選択状態 = False
        Me.btnチェック3._Myツールチップ = ""
        Me.btnチェック3._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnチェック3._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnチェック3._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btnチェック3._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btnチェック3._Myボタンタイプ = FCLib.en.ButtonType.ダークグレイボタン
        Me.btnチェック3._My文字列 = "３．入浴・清拭"
        Me.btnチェック3._My文字列フォント = Nothing
        Me.btnチェック3._My文字表示位置 = FCLib.en.文字列表示位置.上右
        Me.btnチェック3._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnチェック3._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnチェック3._My無効_文字色 = System.Drawing.Color.White
        Me.btnチェック3._My無効_表面色 = System.Drawing.Color.Silver
        Me.btnチェック3._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnチェック3._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnチェック3._My通常_文字色 = System.Drawing.Color.Black
        Me.btnチェック3._My通常_表面色 = System.Drawing.Color.White
        Me.btnチェック3._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnチェック3._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnチェック3._My選択中_文字色 = System.Drawing.Color.White
        Me.btnチェック3._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnチェック3.Location = New System.Drawing.Point(339, 12)
        Me.btnチェック3.Name = "btnチェック3"
        Me.btnチェック3.Size = New System.Drawing.Size(105, 21)
        Me.btnチェック3.TabIndex = 3
        Me.btnチェック3.Tag = "3"
        '
        'My包括的自立支援プログラムPageButton
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "My包括的自立支援プログラムPageButton"
        Me.Size = New System.Drawing.Size(900, 42)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btn検討 As MyButton
    Friend WithEvents btnチェック1 As MyButton
    Friend WithEvents btnチェック2 As MyButton
    Friend WithEvents btnチェック3 As MyButton
    Friend WithEvents btnチェック5 As MyButton
    Friend WithEvents btnチェック4 As MyButton
    Friend WithEvents btnチェック7 As MyButton
    Friend WithEvents btnチェック6 As MyButton
End Class
