<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class My提供サービス計画書ページ切り替え_通所介護
    Inherits Abstract提供サービス計画書ページ切り替えボタン

    'コンポーネント デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btn通所介護計画書 = New FirstCareV5.MyButton()
        Me.btn機能訓練計画書 = New FirstCareV5.MyButton()
        Me.btnH27フォーマット = New FirstCareV5.MyButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnH27フォーマット)
        Me.GroupBox1.Controls.Add(Me.btn機能訓練計画書)
        Me.GroupBox1.Controls.Add(Me.btn通所介護計画書)
        Me.GroupBox1.Size = New System.Drawing.Size(650, 42)
        Me.GroupBox1.Controls.SetChildIndex(Me.btn通所介護計画書, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.btn機能訓練計画書, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.btnH27フォーマット, 0)
        '
        'btn通所介護計画書
        '
        Me.btn通所介護計画書._MyIs選択中ダブルクリック不可 = False
        Me.btn通所介護計画書._MyIs選択状態 = False
        Me.btn通所介護計画書._Myツールチップ = ""
        Me.btn通所介護計画書._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn通所介護計画書._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn通所介護計画書._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn通所介護計画書._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn通所介護計画書._Myボタンタイプ = FCLib.en.ButtonType.フォルダ型
        Me.btn通所介護計画書._My文字列 = "通所介護計画書"
        Me.btn通所介護計画書._My文字列フォント = Nothing
        Me.btn通所介護計画書._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn通所介護計画書._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn通所介護計画書._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn通所介護計画書._My無効_文字色 = System.Drawing.Color.White
        Me.btn通所介護計画書._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn通所介護計画書._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn通所介護計画書._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn通所介護計画書._My通常_文字色 = System.Drawing.Color.Black
        Me.btn通所介護計画書._My通常_表面色 = System.Drawing.Color.White
        Me.btn通所介護計画書._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn通所介護計画書._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn通所介護計画書._My選択中_文字色 = System.Drawing.Color.White
        Me.btn通所介護計画書._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn通所介護計画書.Location = New System.Drawing.Point(238, 11)
        Me.btn通所介護計画書.Name = "btn通所介護計画書"
        Me.btn通所介護計画書.Size = New System.Drawing.Size(110, 21)
        Me.btn通所介護計画書.TabIndex = 2
        Me.btn通所介護計画書.Tag = "1"
        '
        'btn機能訓練計画書
        '
        Me.btn機能訓練計画書._MyIs選択中ダブルクリック不可 = False
        Me.btn機能訓練計画書._MyIs選択状態 = False
        Me.btn機能訓練計画書._Myツールチップ = ""
        Me.btn機能訓練計画書._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn機能訓練計画書._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn機能訓練計画書._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn機能訓練計画書._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn機能訓練計画書._Myボタンタイプ = FCLib.en.ButtonType.フォルダ型
        Me.btn機能訓練計画書._My文字列 = "機能訓練計画書"
        Me.btn機能訓練計画書._My文字列フォント = Nothing
        Me.btn機能訓練計画書._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn機能訓練計画書._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn機能訓練計画書._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn機能訓練計画書._My無効_文字色 = System.Drawing.Color.White
        Me.btn機能訓練計画書._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn機能訓練計画書._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn機能訓練計画書._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn機能訓練計画書._My通常_文字色 = System.Drawing.Color.Black
        Me.btn機能訓練計画書._My通常_表面色 = System.Drawing.Color.White
        Me.btn機能訓練計画書._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn機能訓練計画書._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn機能訓練計画書._My選択中_文字色 = System.Drawing.Color.White
        Me.btn機能訓練計画書._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn機能訓練計画書.Location = New System.Drawing.Point(354, 11)
        Me.btn機能訓練計画書.Name = "btn機能訓練計画書"
        Me.btn機能訓練計画書.Size = New System.Drawing.Size(110, 21)
        Me.btn機能訓練計画書.TabIndex = 3
        Me.btn機能訓練計画書.Tag = "1"
        '
        'btnH27フォーマット
        '
        Me.btnH27フォーマット._MyIs選択中ダブルクリック不可 = False
        Me.btnH27フォーマット._MyIs選択状態 = False
        Me.btnH27フォーマット._Myツールチップ = ""
        Me.btnH27フォーマット._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnH27フォーマット._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnH27フォーマット._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btnH27フォーマット._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btnH27フォーマット._Myボタンタイプ = FCLib.en.ButtonType.フォルダ型
        Me.btnH27フォーマット._My文字列 = "新方式へ切り替え"
        Me.btnH27フォーマット._My文字列フォント = Nothing
        Me.btnH27フォーマット._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btnH27フォーマット._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnH27フォーマット._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnH27フォーマット._My無効_文字色 = System.Drawing.Color.White
        Me.btnH27フォーマット._My無効_表面色 = System.Drawing.Color.Silver
        Me.btnH27フォーマット._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnH27フォーマット._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnH27フォーマット._My通常_文字色 = System.Drawing.Color.Black
        Me.btnH27フォーマット._My通常_表面色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnH27フォーマット._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnH27フォーマット._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnH27フォーマット._My選択中_文字色 = System.Drawing.Color.White
        Me.btnH27フォーマット._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnH27フォーマット.Location = New System.Drawing.Point(511, 11)
        Me.btnH27フォーマット.Name = "btnH27フォーマット"
        Me.btnH27フォーマット.Size = New System.Drawing.Size(129, 21)
        Me.btnH27フォーマット.TabIndex = 14
        Me.btnH27フォーマット.Tag = "1"
        '
        'My提供サービス計画書ページ切り替え_通所介護
        '
        Me.Name = "My提供サービス計画書ページ切り替え_通所介護"
        Me.Size = New System.Drawing.Size(650, 42)
        Me.タブシート_番号 = en.タブシート_番号.提供サービス計画書_通所介護
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn通所介護計画書 As FirstCareV5.MyButton
    Friend WithEvents btn機能訓練計画書 As FirstCareV5.MyButton
    Friend WithEvents btnH27フォーマット As FirstCareV5.MyButton

End Class
