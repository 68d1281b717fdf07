<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class My予定管理_提供モード_一覧PageButton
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
        Me.btn利用者別一覧 = New FirstCareV5.MyButton()
        Me.btn利用者_事業者別一覧 = New FirstCareV5.MyButton()
        Me.SuspendLayout()
        '
        'btn利用者別一覧
        '
        Me.btn利用者別一覧._MyIs選択状態 = False
        Me.btn利用者別一覧._Myツールチップ = ""
        Me.btn利用者別一覧._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn利用者別一覧._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn利用者別一覧._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn利用者別一覧._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn利用者別一覧._Myボタンタイプ = FCLib.en.ButtonType.Rib
        Me.btn利用者別一覧._My文字列 = "利用者別一覧"
        Me.btn利用者別一覧._My文字列フォント = Nothing
        Me.btn利用者別一覧._My文字表示位置 = FCLib.en.文字列表示位置.Center
        Me.btn利用者別一覧._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn利用者別一覧._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn利用者別一覧._My無効_文字色 = System.Drawing.Color.White
        Me.btn利用者別一覧._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn利用者別一覧._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn利用者別一覧._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn利用者別一覧._My通常_文字色 = System.Drawing.Color.Black
        Me.btn利用者別一覧._My通常_表面色 = System.Drawing.Color.White
        Me.btn利用者別一覧._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn利用者別一覧._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn利用者別一覧._My選択中_文字色 = System.Drawing.Color.White
        Me.btn利用者別一覧._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn利用者別一覧.Location = New System.Drawing.Point(6, 10)
        Me.btn利用者別一覧.Name = "btn利用者別一覧"
        Me.btn利用者別一覧.Size = New System.Drawing.Size(135, 30)
        Me.btn利用者別一覧.TabIndex = 3
        Me.btn利用者別一覧.Tag = ""
        '
        'btn利用者_事業者別一覧
        '
        Me.btn利用者_事業者別一覧._MyIs選択状態 = False
        Me.btn利用者_事業者別一覧._Myツールチップ = ""
        Me.btn利用者_事業者別一覧._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn利用者_事業者別一覧._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn利用者_事業者別一覧._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn利用者_事業者別一覧._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn利用者_事業者別一覧._Myボタンタイプ = FCLib.en.ButtonType.Rib
        Me.btn利用者_事業者別一覧._My文字列 = "利用者・事業者別一覧"
        Me.btn利用者_事業者別一覧._My文字列フォント = Nothing
        Me.btn利用者_事業者別一覧._My文字表示位置 = FCLib.en.文字列表示位置.Center
        Me.btn利用者_事業者別一覧._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn利用者_事業者別一覧._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn利用者_事業者別一覧._My無効_文字色 = System.Drawing.Color.White
        Me.btn利用者_事業者別一覧._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn利用者_事業者別一覧._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn利用者_事業者別一覧._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn利用者_事業者別一覧._My通常_文字色 = System.Drawing.Color.Black
        Me.btn利用者_事業者別一覧._My通常_表面色 = System.Drawing.Color.White
        Me.btn利用者_事業者別一覧._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn利用者_事業者別一覧._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn利用者_事業者別一覧._My選択中_文字色 = System.Drawing.Color.White
        Me.btn利用者_事業者別一覧._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn利用者_事業者別一覧.Location = New System.Drawing.Point(145, 10)
        Me.btn利用者_事業者別一覧.Name = "btn利用者_事業者別一覧"
        Me.btn利用者_事業者別一覧.Size = New System.Drawing.Size(135, 30)
        Me.btn利用者_事業者別一覧.TabIndex = 4
        Me.btn利用者_事業者別一覧.Tag = "2"
        '
        'My予定管理_提供モード_一覧PageButton
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Controls.Add(Me.btn利用者別一覧)
        Me.Controls.Add(Me.btn利用者_事業者別一覧)
        Me.Name = "My予定管理_提供モード_一覧PageButton"
        Me.Size = New System.Drawing.Size(287, 51)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn利用者別一覧 As MyButton
    Friend WithEvents btn利用者_事業者別一覧 As MyButton
End Class
