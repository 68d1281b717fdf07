<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class My居宅_計画書PageButton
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
        Me.btn課題整理総括表 = New FirstCareV5.MyButton()
        Me.btn計画書1 = New FirstCareV5.MyButton()
        Me.btn計画書2 = New FirstCareV5.MyButton()
        Me.btn週間計画表 = New FirstCareV5.MyButton()
        Me.btn担当者会議 = New FirstCareV5.MyButton()
        Me.btn照会内容 = New FirstCareV5.MyButton()
        Me.btnモニタリング = New FirstCareV5.MyButton()
        Me.btn評価表 = New FirstCareV5.MyButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.btn評価表)
        Me.GroupBox1.Controls.Add(Me.btn課題整理総括表)
        Me.GroupBox1.Controls.Add(Me.btn計画書1)
        Me.GroupBox1.Controls.Add(Me.btn計画書2)
        Me.GroupBox1.Controls.Add(Me.btn週間計画表)
        Me.GroupBox1.Controls.Add(Me.btn担当者会議)
        Me.GroupBox1.Controls.Add(Me.btn照会内容)
        Me.GroupBox1.Controls.Add(Me.btnモニタリング)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(647, 42)
        Me.GroupBox1.TabIndex = 166
        Me.GroupBox1.TabStop = False
        '
        'btn課題整理総括表
        '
        Me.btn課題整理総括表._MyIs選択中ダブルクリック不可 = False
        Me.btn課題整理総括表._MyIs選択状態 = False
        Me.btn課題整理総括表._Myツールチップ = ""
        Me.btn課題整理総括表._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn課題整理総括表._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn課題整理総括表._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn課題整理総括表._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn課題整理総括表._Myボタンタイプ = FCLib.en.ButtonType.一般
        Me.btn課題整理総括表._My文字列 = "課題整理総括表"
        Me.btn課題整理総括表._My文字列フォント = Nothing
        Me.btn課題整理総括表._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn課題整理総括表._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn課題整理総括表._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn課題整理総括表._My無効_文字色 = System.Drawing.Color.White
        Me.btn課題整理総括表._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn課題整理総括表._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn課題整理総括表._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn課題整理総括表._My通常_文字色 = System.Drawing.Color.Black
        Me.btn課題整理総括表._My通常_表面色 = System.Drawing.Color.White
        Me.btn課題整理総括表._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn課題整理総括表._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn課題整理総括表._My選択中_文字色 = System.Drawing.Color.White
        Me.btn課題整理総括表._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn課題整理総括表.Location = New System.Drawing.Point(82, 12)
        Me.btn課題整理総括表.Name = "btn課題整理総括表"
        Me.btn課題整理総括表.Size = New System.Drawing.Size(96, 21)
        Me.btn課題整理総括表.TabIndex = 1
        Me.btn課題整理総括表.Tag = ""
        '
        'btn計画書1
        '
        Me.btn計画書1._MyIs選択中ダブルクリック不可 = False
        Me.btn計画書1._MyIs選択状態 = False
        Me.btn計画書1._Myツールチップ = ""
        Me.btn計画書1._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn計画書1._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn計画書1._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn計画書1._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn計画書1._Myボタンタイプ = FCLib.en.ButtonType.一般
        Me.btn計画書1._My文字列 = "計画書(1)"
        Me.btn計画書1._My文字列フォント = Nothing
        Me.btn計画書1._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn計画書1._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn計画書1._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn計画書1._My無効_文字色 = System.Drawing.Color.White
        Me.btn計画書1._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn計画書1._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn計画書1._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn計画書1._My通常_文字色 = System.Drawing.Color.Black
        Me.btn計画書1._My通常_表面色 = System.Drawing.Color.White
        Me.btn計画書1._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn計画書1._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn計画書1._My選択中_文字色 = System.Drawing.Color.White
        Me.btn計画書1._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn計画書1.Location = New System.Drawing.Point(6, 12)
        Me.btn計画書1.Name = "btn計画書1"
        Me.btn計画書1.Size = New System.Drawing.Size(70, 21)
        Me.btn計画書1.TabIndex = 0
        Me.btn計画書1.Tag = ""
        '
        'btn計画書2
        '
        Me.btn計画書2._MyIs選択中ダブルクリック不可 = False
        Me.btn計画書2._MyIs選択状態 = False
        Me.btn計画書2._Myツールチップ = ""
        Me.btn計画書2._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn計画書2._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn計画書2._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn計画書2._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn計画書2._Myボタンタイプ = FCLib.en.ButtonType.一般
        Me.btn計画書2._My文字列 = "計画書(2)"
        Me.btn計画書2._My文字列フォント = Nothing
        Me.btn計画書2._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn計画書2._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn計画書2._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn計画書2._My無効_文字色 = System.Drawing.Color.White
        Me.btn計画書2._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn計画書2._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn計画書2._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn計画書2._My通常_文字色 = System.Drawing.Color.Black
        Me.btn計画書2._My通常_表面色 = System.Drawing.Color.White
        Me.btn計画書2._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn計画書2._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn計画書2._My選択中_文字色 = System.Drawing.Color.White
        Me.btn計画書2._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn計画書2.Location = New System.Drawing.Point(184, 12)
        Me.btn計画書2.Name = "btn計画書2"
        Me.btn計画書2.Size = New System.Drawing.Size(70, 21)
        Me.btn計画書2.TabIndex = 2
        Me.btn計画書2.Tag = ""
        '
        'btn週間計画表
        '
        Me.btn週間計画表._MyIs選択中ダブルクリック不可 = False
        Me.btn週間計画表._MyIs選択状態 = False
        Me.btn週間計画表._Myツールチップ = ""
        Me.btn週間計画表._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn週間計画表._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn週間計画表._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn週間計画表._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn週間計画表._Myボタンタイプ = FCLib.en.ButtonType.一般
        Me.btn週間計画表._My文字列 = "週間計画表"
        Me.btn週間計画表._My文字列フォント = Nothing
        Me.btn週間計画表._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn週間計画表._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn週間計画表._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn週間計画表._My無効_文字色 = System.Drawing.Color.White
        Me.btn週間計画表._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn週間計画表._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn週間計画表._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn週間計画表._My通常_文字色 = System.Drawing.Color.Black
        Me.btn週間計画表._My通常_表面色 = System.Drawing.Color.White
        Me.btn週間計画表._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn週間計画表._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn週間計画表._My選択中_文字色 = System.Drawing.Color.White
        Me.btn週間計画表._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn週間計画表.Location = New System.Drawing.Point(260, 12)
        Me.btn週間計画表.Name = "btn週間計画表"
        Me.btn週間計画表.Size = New System.Drawing.Size(75, 21)
        Me.btn週間計画表.TabIndex = 3
        Me.btn週間計画表.Tag = ""
        '
        'btn担当者会議
        '
        Me.btn担当者会議._MyIs選択中ダブルクリック不可 = False
        Me.btn担当者会議._MyIs選択状態 = False
        Me.btn担当者会議._Myツールチップ = ""
        Me.btn担当者会議._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn担当者会議._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn担当者会議._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn担当者会議._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn担当者会議._Myボタンタイプ = FCLib.en.ButtonType.一般
        Me.btn担当者会議._My文字列 = "担当者会議"
        Me.btn担当者会議._My文字列フォント = Nothing
        Me.btn担当者会議._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn担当者会議._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn担当者会議._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn担当者会議._My無効_文字色 = System.Drawing.Color.White
        Me.btn担当者会議._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn担当者会議._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn担当者会議._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn担当者会議._My通常_文字色 = System.Drawing.Color.Black
        Me.btn担当者会議._My通常_表面色 = System.Drawing.Color.White
        Me.btn担当者会議._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn担当者会議._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn担当者会議._My選択中_文字色 = System.Drawing.Color.White
        Me.btn担当者会議._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn担当者会議.Location = New System.Drawing.Point(341, 12)
        Me.btn担当者会議.Name = "btn担当者会議"
        Me.btn担当者会議.Size = New System.Drawing.Size(75, 21)
        Me.btn担当者会議.TabIndex = 4
        Me.btn担当者会議.Tag = ""
        '
        'btn照会内容
        '
        Me.btn照会内容._MyIs選択中ダブルクリック不可 = False
        Me.btn照会内容._MyIs選択状態 = False
        Me.btn照会内容._Myツールチップ = ""
        Me.btn照会内容._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn照会内容._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn照会内容._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn照会内容._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn照会内容._Myボタンタイプ = FCLib.en.ButtonType.一般
        Me.btn照会内容._My文字列 = "照会内容"
        Me.btn照会内容._My文字列フォント = Nothing
        Me.btn照会内容._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn照会内容._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn照会内容._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn照会内容._My無効_文字色 = System.Drawing.Color.White
        Me.btn照会内容._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn照会内容._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn照会内容._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn照会内容._My通常_文字色 = System.Drawing.Color.Black
        Me.btn照会内容._My通常_表面色 = System.Drawing.Color.White
        Me.btn照会内容._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn照会内容._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn照会内容._My選択中_文字色 = System.Drawing.Color.White
        Me.btn照会内容._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn照会内容.Location = New System.Drawing.Point(422, 12)
        Me.btn照会内容.Name = "btn照会内容"
        Me.btn照会内容.Size = New System.Drawing.Size(60, 21)
        Me.btn照会内容.TabIndex = 5
        Me.btn照会内容.Tag = ""
        '
        'btnモニタリング
        '
        Me.btnモニタリング._MyIs選択中ダブルクリック不可 = False
        Me.btnモニタリング._MyIs選択状態 = False
        Me.btnモニタリング._Myツールチップ = ""
        Me.btnモニタリング._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnモニタリング._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnモニタリング._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btnモニタリング._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btnモニタリング._Myボタンタイプ = FCLib.en.ButtonType.一般
        Me.btnモニタリング._My文字列 = "ﾓﾆﾀﾘﾝｸﾞ&評価"
        Me.btnモニタリング._My文字列フォント = Nothing
        Me.btnモニタリング._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btnモニタリング._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnモニタリング._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnモニタリング._My無効_文字色 = System.Drawing.Color.White
        Me.btnモニタリング._My無効_表面色 = System.Drawing.Color.Silver
        Me.btnモニタリング._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnモニタリング._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnモニタリング._My通常_文字色 = System.Drawing.Color.Black
        Me.btnモニタリング._My通常_表面色 = System.Drawing.Color.White
        Me.btnモニタリング._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnモニタリング._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnモニタリング._My選択中_文字色 = System.Drawing.Color.White
        Me.btnモニタリング._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnモニタリング.Location = New System.Drawing.Point(488, 12)
        Me.btnモニタリング.Name = "btnモニタリング"
        Me.btnモニタリング.Size = New System.Drawing.Size(96, 21)
        Me.btnモニタリング.TabIndex = 6
        Me.btnモニタリング.Tag = ""
        '
        'btn評価表
        '
        Me.btn評価表._MyIs選択中ダブルクリック不可 = False
        Me.btn評価表._MyIs選択状態 = False
        Me.btn評価表._Myツールチップ = ""
        Me.btn評価表._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn評価表._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn評価表._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn評価表._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn評価表._Myボタンタイプ = FCLib.en.ButtonType.一般
        Me.btn評価表._My文字列 = "評価表"
        Me.btn評価表._My文字列フォント = Nothing
        Me.btn評価表._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn評価表._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn評価表._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn評価表._My無効_文字色 = System.Drawing.Color.White
        Me.btn評価表._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn評価表._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn評価表._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn評価表._My通常_文字色 = System.Drawing.Color.Black
        Me.btn評価表._My通常_表面色 = System.Drawing.Color.White
        Me.btn評価表._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn評価表._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn評価表._My選択中_文字色 = System.Drawing.Color.White
        Me.btn評価表._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn評価表.Location = New System.Drawing.Point(590, 12)
        Me.btn評価表.Name = "btn評価表"
        Me.btn評価表.Size = New System.Drawing.Size(50, 21)
        Me.btn評価表.TabIndex = 7
        Me.btn評価表.Tag = ""
        '
        'My居宅_計画書PageButton
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "My居宅_計画書PageButton"
        Me.Size = New System.Drawing.Size(647, 42)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btn計画書1 As MyButton
    Friend WithEvents btn計画書2 As MyButton
    Friend WithEvents btn週間計画表 As MyButton
    Friend WithEvents btn担当者会議 As MyButton
    Friend WithEvents btn照会内容 As MyButton
    Friend WithEvents btnモニタリング As MyButton
    Friend WithEvents btn課題整理総括表 As MyButton
    Friend WithEvents btn評価表 As MyButton
End Class
