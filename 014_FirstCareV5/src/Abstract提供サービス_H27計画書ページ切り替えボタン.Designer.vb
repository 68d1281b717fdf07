<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Abstract提供サービス_H27計画書ページ切り替えボタン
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
        Me.btn旧フォーマット = New CustomControl.MyButton()
        Me.btn機能訓練計画書評価 = New CustomControl.MyButton()
        Me.btn通所介護計画書評価 = New CustomControl.MyButton()
        Me.btn機能訓練計画書 = New CustomControl.MyButton()
        Me.btn通所介護計画書 = New CustomControl.MyButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn旧フォーマット)
        Me.GroupBox1.Controls.Add(Me.btn機能訓練計画書評価)
        Me.GroupBox1.Controls.Add(Me.btn通所介護計画書評価)
        Me.GroupBox1.Controls.Add(Me.btn機能訓練計画書)
        Me.GroupBox1.Controls.Add(Me.btn通所介護計画書)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(710, 42)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'btn旧フォーマット
        '
        Me.btn旧フォーマット._MyIs選択中ダブルクリック不可 = False
        Me.btn旧フォーマット._MyIs選択状態 = False
        Me.btn旧フォーマット._Myツールチップ = ""
        Me.btn旧フォーマット._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn旧フォーマット._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn旧フォーマット._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn旧フォーマット._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn旧フォーマット._Myボタンタイプ = FCLib.en.ButtonType.コメントボタン
        Me.btn旧フォーマット._My文字列 = "旧方式へ切り替え"
        Me.btn旧フォーマット._My文字列フォント = Nothing
        Me.btn旧フォーマット._My文字表示位置 = FCLib.en.文字列表示位置.左_上
        Me.btn旧フォーマット._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn旧フォーマット._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn旧フォーマット._My無効_文字色 = System.Drawing.Color.White
        Me.btn旧フォーマット._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn旧フォーマット._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn旧フォーマット._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn旧フォーマット._My通常_文字色 = System.Drawing.Color.Black
        Me.btn旧フォーマット._My通常_表面色 = System.Drawing.Color.White
        Me.btn旧フォーマット._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn旧フォーマット._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn旧フォーマット._My選択中_文字色 = System.Drawing.Color.White
        Me.btn旧フォーマット._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn旧フォーマット.Location = New System.Drawing.Point(583, 11)
        Me.btn旧フォーマット.Name = "btn旧フォーマット"
        Me.btn旧フォーマット.Size = New System.Drawing.Size(119, 21)
        Me.btn旧フォーマット.TabIndex = 999
        Me.btn旧フォーマット.Tag = "1"
        '
        'btn機能訓練計画書評価
        '
        Me.btn機能訓練計画書評価._MyIs選択中ダブルクリック不可 = False
        Me.btn機能訓練計画書評価._MyIs選択状態 = False
        Me.btn機能訓練計画書評価._Myツールチップ = ""
        Me.btn機能訓練計画書評価._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn機能訓練計画書評価._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn機能訓練計画書評価._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn機能訓練計画書評価._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn機能訓練計画書評価._Myボタンタイプ = FCLib.en.ButtonType.コメントボタン
        Me.btn機能訓練計画書評価._My文字列 = "機能訓練計画書評価"
        Me.btn機能訓練計画書評価._My文字列フォント = Nothing
        Me.btn機能訓練計画書評価._My文字表示位置 = FCLib.en.文字列表示位置.左_上
        Me.btn機能訓練計画書評価._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn機能訓練計画書評価._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn機能訓練計画書評価._My無効_文字色 = System.Drawing.Color.White
        Me.btn機能訓練計画書評価._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn機能訓練計画書評価._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn機能訓練計画書評価._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn機能訓練計画書評価._My通常_文字色 = System.Drawing.Color.Black
        Me.btn機能訓練計画書評価._My通常_表面色 = System.Drawing.Color.White
        Me.btn機能訓練計画書評価._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn機能訓練計画書評価._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn機能訓練計画書評価._My選択中_文字色 = System.Drawing.Color.White
        Me.btn機能訓練計画書評価._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn機能訓練計画書評価.Location = New System.Drawing.Point(417, 11)
        Me.btn機能訓練計画書評価.Name = "btn機能訓練計画書評価"
        Me.btn機能訓練計画書評価.Size = New System.Drawing.Size(130, 21)
        Me.btn機能訓練計画書評価.TabIndex = 3
        Me.btn機能訓練計画書評価.Tag = "1"
        '
        'btn通所介護計画書評価
        '
        Me.btn通所介護計画書評価._MyIs選択中ダブルクリック不可 = False
        Me.btn通所介護計画書評価._MyIs選択状態 = False
        Me.btn通所介護計画書評価._Myツールチップ = ""
        Me.btn通所介護計画書評価._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn通所介護計画書評価._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn通所介護計画書評価._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn通所介護計画書評価._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn通所介護計画書評価._Myボタンタイプ = FCLib.en.ButtonType.コメントボタン
        Me.btn通所介護計画書評価._My文字列 = "通所介護計画書評価"
        Me.btn通所介護計画書評価._My文字列フォント = Nothing
        Me.btn通所介護計画書評価._My文字表示位置 = FCLib.en.文字列表示位置.左_上
        Me.btn通所介護計画書評価._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn通所介護計画書評価._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn通所介護計画書評価._My無効_文字色 = System.Drawing.Color.White
        Me.btn通所介護計画書評価._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn通所介護計画書評価._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn通所介護計画書評価._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn通所介護計画書評価._My通常_文字色 = System.Drawing.Color.Black
        Me.btn通所介護計画書評価._My通常_表面色 = System.Drawing.Color.White
        Me.btn通所介護計画書評価._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn通所介護計画書評価._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn通所介護計画書評価._My選択中_文字色 = System.Drawing.Color.White
        Me.btn通所介護計画書評価._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn通所介護計画書評価.Location = New System.Drawing.Point(280, 11)
        Me.btn通所介護計画書評価.Name = "btn通所介護計画書評価"
        Me.btn通所介護計画書評価.Size = New System.Drawing.Size(130, 21)
        Me.btn通所介護計画書評価.TabIndex = 2
        Me.btn通所介護計画書評価.Tag = "1"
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
        Me.btn機能訓練計画書._Myボタンタイプ = FCLib.en.ButtonType.コメントボタン
        Me.btn機能訓練計画書._My文字列 = "機能訓練計画書"
        Me.btn機能訓練計画書._My文字列フォント = Nothing
        Me.btn機能訓練計画書._My文字表示位置 = FCLib.en.文字列表示位置.左_上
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
        Me.btn機能訓練計画書.Location = New System.Drawing.Point(144, 11)
        Me.btn機能訓練計画書.Name = "btn機能訓練計画書"
        Me.btn機能訓練計画書.Size = New System.Drawing.Size(130, 21)
        Me.btn機能訓練計画書.TabIndex = 1
        Me.btn機能訓練計画書.Tag = "1"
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
        Me.btn通所介護計画書._Myボタンタイプ = FCLib.en.ButtonType.コメントボタン
        Me.btn通所介護計画書._My文字列 = "通所介護計画書"
        Me.btn通所介護計画書._My文字列フォント = Nothing
        Me.btn通所介護計画書._My文字表示位置 = FCLib.en.文字列表示位置.左_上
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
        Me.btn通所介護計画書.Location = New System.Drawing.Point(9, 11)
        Me.btn通所介護計画書.Name = "btn通所介護計画書"
        Me.btn通所介護計画書.Size = New System.Drawing.Size(130, 21)
        Me.btn通所介護計画書.TabIndex = 0
        Me.btn通所介護計画書.Tag = "1"
        '
        'Abstract提供サービス_H27計画書ページ切り替えボタン
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Abstract提供サービス_H27計画書ページ切り替えボタン"
        Me.Size = New System.Drawing.Size(710, 42)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btn通所介護計画書 As CustomControl.MyButton
    Friend WithEvents btn機能訓練計画書評価 As CustomControl.MyButton
    Friend WithEvents btn通所介護計画書評価 As CustomControl.MyButton
    Friend WithEvents btn機能訓練計画書 As CustomControl.MyButton
    Friend WithEvents btn旧フォーマット As CustomControl.MyButton
End Class
