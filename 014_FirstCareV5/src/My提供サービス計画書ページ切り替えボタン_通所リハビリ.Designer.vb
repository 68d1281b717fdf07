<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class My提供サービス計画書ページ切り替えボタン_通所リハビリ
    Inherits Abstract提供サービス計画書ページ切り替えボタン

    'Form は、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.btn通所リハビリ計画書 = New FirstCareV5.MyButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn通所リハビリ計画書)
        Me.GroupBox1.Controls.SetChildIndex(Me.btn通所リハビリ計画書, 0)
        '
        'btn通所リハビリ計画書
        '
        Me.btn通所リハビリ計画書._MyIs選択状態 = False
        Me.btn通所リハビリ計画書._Myツールチップ = ""
        Me.btn通所リハビリ計画書._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn通所リハビリ計画書._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn通所リハビリ計画書._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn通所リハビリ計画書._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn通所リハビリ計画書._Myボタンタイプ = FCLib.en.ButtonType.提供サービス計画書
        Me.btn通所リハビリ計画書._My文字列 = "通所リハ計画書"
        Me.btn通所リハビリ計画書._My文字列フォント = Nothing
        Me.btn通所リハビリ計画書._My文字表示位置 = FCLib.en.文字列表示位置.左上
        Me.btn通所リハビリ計画書._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn通所リハビリ計画書._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn通所リハビリ計画書._My無効_文字色 = System.Drawing.Color.White
        Me.btn通所リハビリ計画書._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn通所リハビリ計画書._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn通所リハビリ計画書._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn通所リハビリ計画書._My通常_文字色 = System.Drawing.Color.Black
        Me.btn通所リハビリ計画書._My通常_表面色 = System.Drawing.Color.White
        Me.btn通所リハビリ計画書._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn通所リハビリ計画書._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn通所リハビリ計画書._My選択中_文字色 = System.Drawing.Color.White
        Me.btn通所リハビリ計画書._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn通所リハビリ計画書.Location = New System.Drawing.Point(238, 11)
        Me.btn通所リハビリ計画書.Name = "btn通所リハビリ計画書"
        Me.btn通所リハビリ計画書.Size = New System.Drawing.Size(110, 21)
        Me.btn通所リハビリ計画書.TabIndex = 5
        Me.btn通所リハビリ計画書.Tag = "1"
        '
        'My提供サービス計画書ページ切り替え_通所リハビリ
        '
        Me.Name = "My提供サービス計画書ページ切り替え_通所リハビリ"
        Me.タブシート_番号 = FCLib.en.タブシート_番号.提供サービス計画書_通所リハビリ
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btn通所リハビリ計画書 As MyButton
End Class
