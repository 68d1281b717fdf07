<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class My予防_計画書PageButton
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnサービス評価 = New FirstCareV5.MyButton
        Me.btn週間計画 = New FirstCareV5.MyButton
        Me.btn支援計画 = New FirstCareV5.MyButton
        Me.btn基本情報1 = New FirstCareV5.MyButton
        Me.btn基本情報2 = New FirstCareV5.MyButton
        Me.btn基本チェック = New FirstCareV5.MyButton
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnサービス評価)
        Me.GroupBox1.Controls.Add(Me.btn週間計画)
        Me.GroupBox1.Controls.Add(Me.btn支援計画)
        Me.GroupBox1.Controls.Add(Me.btn基本情報1)
        Me.GroupBox1.Controls.Add(Me.btn基本情報2)
        Me.GroupBox1.Controls.Add(Me.btn基本チェック)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(620, 42)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'btnサービス評価
        '
        Me.btnサービス評価._MyIs選択状態 = False
        Me.btnサービス評価._Myツールチップ = ""
        Me.btnサービス評価._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnサービス評価._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnサービス評価._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btnサービス評価._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btnサービス評価._Myボタンタイプ = FCLib.en.ButtonType.押し続け
        Me.btnサービス評価._My文字列 = "ｻｰﾋﾞｽ評価表"
        Me.btnサービス評価._My文字列フォント = Nothing
        Me.btnサービス評価._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btnサービス評価._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnサービス評価._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnサービス評価._My無効_文字色 = System.Drawing.Color.White
        Me.btnサービス評価._My無効_表面色 = System.Drawing.Color.Silver
        Me.btnサービス評価._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnサービス評価._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnサービス評価._My通常_文字色 = System.Drawing.Color.Black
        Me.btnサービス評価._My通常_表面色 = System.Drawing.Color.White
        Me.btnサービス評価._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnサービス評価._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnサービス評価._My選択中_文字色 = System.Drawing.Color.White
        Me.btnサービス評価._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnサービス評価.Location = New System.Drawing.Point(516, 15)
        Me.btnサービス評価.Name = "btnサービス評価"
        Me.btnサービス評価.Size = New System.Drawing.Size(96, 21)
        Me.btnサービス評価.TabIndex = 5
        Me.btnサービス評価.Tag = "1"
        '
        'btn週間計画
        '
        Me.btn週間計画._MyIs選択状態 = False
        Me.btn週間計画._Myツールチップ = ""
        Me.btn週間計画._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn週間計画._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn週間計画._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn週間計画._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn週間計画._Myボタンタイプ = FCLib.en.ButtonType.押し続け
        Me.btn週間計画._My文字列 = "週間計画表"
        Me.btn週間計画._My文字列フォント = Nothing
        Me.btn週間計画._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn週間計画._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn週間計画._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn週間計画._My無効_文字色 = System.Drawing.Color.White
        Me.btn週間計画._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn週間計画._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn週間計画._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn週間計画._My通常_文字色 = System.Drawing.Color.Black
        Me.btn週間計画._My通常_表面色 = System.Drawing.Color.White
        Me.btn週間計画._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn週間計画._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn週間計画._My選択中_文字色 = System.Drawing.Color.White
        Me.btn週間計画._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn週間計画.Location = New System.Drawing.Point(414, 15)
        Me.btn週間計画.Name = "btn週間計画"
        Me.btn週間計画.Size = New System.Drawing.Size(96, 21)
        Me.btn週間計画.TabIndex = 4
        Me.btn週間計画.Tag = "1"
        '
        'btn支援計画
        '
        Me.btn支援計画._MyIs選択状態 = False
        Me.btn支援計画._Myツールチップ = ""
        Me.btn支援計画._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn支援計画._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn支援計画._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn支援計画._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn支援計画._Myボタンタイプ = FCLib.en.ButtonType.押し続け
        Me.btn支援計画._My文字列 = "支援計画書"
        Me.btn支援計画._My文字列フォント = Nothing
        Me.btn支援計画._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn支援計画._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn支援計画._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn支援計画._My無効_文字色 = System.Drawing.Color.White
        Me.btn支援計画._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn支援計画._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn支援計画._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn支援計画._My通常_文字色 = System.Drawing.Color.Black
        Me.btn支援計画._My通常_表面色 = System.Drawing.Color.White
        Me.btn支援計画._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn支援計画._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn支援計画._My選択中_文字色 = System.Drawing.Color.White
        Me.btn支援計画._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn支援計画.Location = New System.Drawing.Point(312, 15)
        Me.btn支援計画.Name = "btn支援計画"
        Me.btn支援計画.Size = New System.Drawing.Size(96, 21)
        Me.btn支援計画.TabIndex = 3
        Me.btn支援計画.Tag = "1"
        '
        'btn基本情報1
        '
        Me.btn基本情報1._MyIs選択状態 = False
        Me.btn基本情報1._Myツールチップ = ""
        Me.btn基本情報1._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn基本情報1._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn基本情報1._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn基本情報1._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn基本情報1._Myボタンタイプ = FCLib.en.ButtonType.押し続け
        Me.btn基本情報1._My文字列 = "基本情報(1)"
        Me.btn基本情報1._My文字列フォント = Nothing
        Me.btn基本情報1._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn基本情報1._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn基本情報1._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn基本情報1._My無効_文字色 = System.Drawing.Color.White
        Me.btn基本情報1._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn基本情報1._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn基本情報1._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn基本情報1._My通常_文字色 = System.Drawing.Color.Black
        Me.btn基本情報1._My通常_表面色 = System.Drawing.Color.White
        Me.btn基本情報1._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn基本情報1._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn基本情報1._My選択中_文字色 = System.Drawing.Color.White
        Me.btn基本情報1._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn基本情報1.Location = New System.Drawing.Point(6, 15)
        Me.btn基本情報1.Name = "btn基本情報1"
        Me.btn基本情報1.Size = New System.Drawing.Size(96, 21)
        Me.btn基本情報1.TabIndex = 0
        Me.btn基本情報1.Tag = ""
        '
        'btn基本情報2
        '
        Me.btn基本情報2._MyIs選択状態 = False
        Me.btn基本情報2._Myツールチップ = ""
        Me.btn基本情報2._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn基本情報2._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn基本情報2._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn基本情報2._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn基本情報2._Myボタンタイプ = FCLib.en.ButtonType.押し続け
        Me.btn基本情報2._My文字列 = "基本情報(2)"
        Me.btn基本情報2._My文字列フォント = Nothing
        Me.btn基本情報2._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn基本情報2._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn基本情報2._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn基本情報2._My無効_文字色 = System.Drawing.Color.White
        Me.btn基本情報2._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn基本情報2._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn基本情報2._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn基本情報2._My通常_文字色 = System.Drawing.Color.Black
        Me.btn基本情報2._My通常_表面色 = System.Drawing.Color.White
        Me.btn基本情報2._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn基本情報2._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn基本情報2._My選択中_文字色 = System.Drawing.Color.White
        Me.btn基本情報2._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn基本情報2.Location = New System.Drawing.Point(108, 15)
        Me.btn基本情報2.Name = "btn基本情報2"
        Me.btn基本情報2.Size = New System.Drawing.Size(96, 21)
        Me.btn基本情報2.TabIndex = 1
        Me.btn基本情報2.Tag = "1"
        '
        'btn基本チェック
        '
        Me.btn基本チェック._MyIs選択状態 = False
        Me.btn基本チェック._Myツールチップ = ""
        Me.btn基本チェック._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn基本チェック._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn基本チェック._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn基本チェック._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn基本チェック._Myボタンタイプ = FCLib.en.ButtonType.押し続け
        Me.btn基本チェック._My文字列 = "基本ﾁｪｯｸﾘｽﾄ"
        Me.btn基本チェック._My文字列フォント = Nothing
        Me.btn基本チェック._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn基本チェック._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn基本チェック._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn基本チェック._My無効_文字色 = System.Drawing.Color.White
        Me.btn基本チェック._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn基本チェック._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn基本チェック._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn基本チェック._My通常_文字色 = System.Drawing.Color.Black
        Me.btn基本チェック._My通常_表面色 = System.Drawing.Color.White
        Me.btn基本チェック._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn基本チェック._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn基本チェック._My選択中_文字色 = System.Drawing.Color.White
        Me.btn基本チェック._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn基本チェック.Location = New System.Drawing.Point(210, 15)
        Me.btn基本チェック.Name = "btn基本チェック"
        Me.btn基本チェック.Size = New System.Drawing.Size(96, 21)
        Me.btn基本チェック.TabIndex = 2
        Me.btn基本チェック.Tag = "2"
        '
        'My予防_計画書PageButton
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "My予防_計画書PageButton"
        Me.Size = New System.Drawing.Size(620, 42)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnサービス評価 As FirstCareV5.MyButton
    Friend WithEvents btn週間計画 As FirstCareV5.MyButton
    Friend WithEvents btn支援計画 As FirstCareV5.MyButton
    Friend WithEvents btn基本情報1 As FirstCareV5.MyButton
    Friend WithEvents btn基本情報2 As FirstCareV5.MyButton
    Friend WithEvents btn基本チェック As FirstCareV5.MyButton

End Class
