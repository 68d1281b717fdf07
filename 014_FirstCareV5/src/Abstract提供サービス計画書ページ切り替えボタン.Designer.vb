<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Abstract提供サービス計画書ページ切り替えボタン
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
        Me.btn基本情報 = New FirstCareV5.MyButton()
        Me.btn利用者状況 = New FirstCareV5.MyButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn基本情報)
        Me.GroupBox1.Controls.Add(Me.btn利用者状況)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(355, 42)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'btn基本情報
        '
        Me.btn基本情報._MyIs選択状態 = False
        Me.btn基本情報._Myツールチップ = ""
        Me.btn基本情報._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn基本情報._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn基本情報._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn基本情報._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn基本情報._Myボタンタイプ = FCLib.en.ButtonType.チェック
        Me.btn基本情報._My文字列 = "基本情報"
        Me.btn基本情報._My文字列フォント = Nothing
        Me.btn基本情報._My文字表示位置 = FCLib.en.文字列表示位置.左右中央
        Me.btn基本情報._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn基本情報._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn基本情報._My無効_文字色 = System.Drawing.Color.White
        Me.btn基本情報._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn基本情報._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn基本情報._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn基本情報._My通常_文字色 = System.Drawing.Color.Black
        Me.btn基本情報._My通常_表面色 = System.Drawing.Color.White
        Me.btn基本情報._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn基本情報._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn基本情報._My選択中_文字色 = System.Drawing.Color.White
        Me.btn基本情報._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn基本情報.Location = New System.Drawing.Point(6, 11)
        Me.btn基本情報.Name = "btn基本情報"
        Me.btn基本情報.Size = New System.Drawing.Size(110, 21)
        Me.btn基本情報.TabIndex = 3
        Me.btn基本情報.Tag = "0"
        '
        'btn利用者状況
        '
        Me.btn利用者状況._MyIs選択状態 = False
        Me.btn利用者状況._Myツールチップ = ""
        Me.btn利用者状況._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn利用者状況._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn利用者状況._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn利用者状況._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn利用者状況._Myボタンタイプ = FCLib.en.ButtonType.チェック
        Me.btn利用者状況._My文字列 = "利用者状況記録"
        Me.btn利用者状況._My文字列フォント = Nothing
        Me.btn利用者状況._My文字表示位置 = FCLib.en.文字列表示位置.左右中央
        Me.btn利用者状況._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn利用者状況._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn利用者状況._My無効_文字色 = System.Drawing.Color.White
        Me.btn利用者状況._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn利用者状況._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn利用者状況._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn利用者状況._My通常_文字色 = System.Drawing.Color.Black
        Me.btn利用者状況._My通常_表面色 = System.Drawing.Color.White
        Me.btn利用者状況._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn利用者状況._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn利用者状況._My選択中_文字色 = System.Drawing.Color.White
        Me.btn利用者状況._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn利用者状況.Location = New System.Drawing.Point(122, 11)
        Me.btn利用者状況.Name = "btn利用者状況"
        Me.btn利用者状況.Size = New System.Drawing.Size(110, 21)
        Me.btn利用者状況.TabIndex = 4
        Me.btn利用者状況.Tag = "1"
        '
        'My提供サービス計画書ページ切り替えボタン
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "My提供サービス計画書ページ切り替えボタン"
        Me.Size = New System.Drawing.Size(355, 42)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Protected WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btn基本情報 As Global.FirstCareV5.MyButton
    Friend WithEvents btn利用者状況 As Global.FirstCareV5.MyButton
End Class
