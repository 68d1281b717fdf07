<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class My提供サービス計画書ページ切り替え_訪問看護
    Inherits Abstract提供サービス計画書ページ切り替えボタン

    'UserControl は、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btn訪問看護記録書Ⅱ = New FirstCareV5.MyButton()
        Me.btn訪問看護記録書Ⅰ = New FirstCareV5.MyButton()
        Me.btn訪問看護情報提供書 = New FirstCareV5.MyButton()
        Me.btn訪問看護指示書 = New FirstCareV5.MyButton()
        Me.btn訪問看護計画書 = New FirstCareV5.MyButton()
        Me.btn訪問看護報告書 = New FirstCareV5.MyButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn訪問看護記録書Ⅱ)
        Me.GroupBox1.Controls.Add(Me.btn訪問看護記録書Ⅰ)
        Me.GroupBox1.Controls.Add(Me.btn訪問看護情報提供書)
        Me.GroupBox1.Controls.Add(Me.btn訪問看護指示書)
        Me.GroupBox1.Controls.Add(Me.btn訪問看護計画書)
        Me.GroupBox1.Controls.Add(Me.btn訪問看護報告書)
        Me.GroupBox1.Size = New System.Drawing.Size(940, 42)
        Me.GroupBox1.Controls.SetChildIndex(Me.btn訪問看護報告書, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.btn訪問看護計画書, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.btn訪問看護指示書, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.btn訪問看護情報提供書, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.btn訪問看護記録書Ⅰ, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.btn訪問看護記録書Ⅱ, 0)
        '
        'btn訪問看護記録書Ⅱ
        '
        Me.btn訪問看護記録書Ⅱ._MyIs選択状態 = False
        Me.btn訪問看護記録書Ⅱ._Myツールチップ = ""
        Me.btn訪問看護記録書Ⅱ._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn訪問看護記録書Ⅱ._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn訪問看護記録書Ⅱ._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn訪問看護記録書Ⅱ._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn訪問看護記録書Ⅱ._Myボタンタイプ = FCLib.en.ButtonType.OutButton
        Me.btn訪問看護記録書Ⅱ._My文字列 = "訪問看護記録書Ⅱ"
        Me.btn訪問看護記録書Ⅱ._My文字列フォント = Nothing
        Me.btn訪問看護記録書Ⅱ._My文字表示位置 = FCLib.en.文字列表示位置.左上
        Me.btn訪問看護記録書Ⅱ._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn訪問看護記録書Ⅱ._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問看護記録書Ⅱ._My無効_文字色 = System.Drawing.Color.White
        Me.btn訪問看護記録書Ⅱ._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn訪問看護記録書Ⅱ._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn訪問看護記録書Ⅱ._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問看護記録書Ⅱ._My通常_文字色 = System.Drawing.Color.Black
        Me.btn訪問看護記録書Ⅱ._My通常_表面色 = System.Drawing.Color.White
        Me.btn訪問看護記録書Ⅱ._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問看護記録書Ⅱ._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn訪問看護記録書Ⅱ._My選択中_文字色 = System.Drawing.Color.White
        Me.btn訪問看護記録書Ⅱ._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn訪問看護記録書Ⅱ.Location = New System.Drawing.Point(586, 11)
        Me.btn訪問看護記録書Ⅱ.Name = "btn訪問看護記録書Ⅱ"
        Me.btn訪問看護記録書Ⅱ.Size = New System.Drawing.Size(110, 21)
        Me.btn訪問看護記録書Ⅱ.TabIndex = 5
        Me.btn訪問看護記録書Ⅱ.Tag = "5"
        '
        'btn訪問看護記録書Ⅰ
        '
        Me.btn訪問看護記録書Ⅰ._MyIs選択状態 = False
        Me.btn訪問看護記録書Ⅰ._Myツールチップ = ""
        Me.btn訪問看護記録書Ⅰ._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn訪問看護記録書Ⅰ._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn訪問看護記録書Ⅰ._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn訪問看護記録書Ⅰ._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn訪問看護記録書Ⅰ._Myボタンタイプ = FCLib.en.ButtonType.OutButton
        Me.btn訪問看護記録書Ⅰ._My文字列 = "訪問看護記録書Ⅰ"
        Me.btn訪問看護記録書Ⅰ._My文字列フォント = Nothing
        Me.btn訪問看護記録書Ⅰ._My文字表示位置 = FCLib.en.文字列表示位置.左上
        Me.btn訪問看護記録書Ⅰ._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn訪問看護記録書Ⅰ._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問看護記録書Ⅰ._My無効_文字色 = System.Drawing.Color.White
        Me.btn訪問看護記録書Ⅰ._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn訪問看護記録書Ⅰ._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn訪問看護記録書Ⅰ._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問看護記録書Ⅰ._My通常_文字色 = System.Drawing.Color.Black
        Me.btn訪問看護記録書Ⅰ._My通常_表面色 = System.Drawing.Color.White
        Me.btn訪問看護記録書Ⅰ._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問看護記録書Ⅰ._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn訪問看護記録書Ⅰ._My選択中_文字色 = System.Drawing.Color.White
        Me.btn訪問看護記録書Ⅰ._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn訪問看護記録書Ⅰ.Location = New System.Drawing.Point(470, 11)
        Me.btn訪問看護記録書Ⅰ.Name = "btn訪問看護記録書Ⅰ"
        Me.btn訪問看護記録書Ⅰ.Size = New System.Drawing.Size(110, 21)
        Me.btn訪問看護記録書Ⅰ.TabIndex = 4
        Me.btn訪問看護記録書Ⅰ.Tag = "4"
        '
        'btn訪問看護情報提供書
        '
        Me.btn訪問看護情報提供書._MyIs選択状態 = False
        Me.btn訪問看護情報提供書._Myツールチップ = ""
        Me.btn訪問看護情報提供書._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn訪問看護情報提供書._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn訪問看護情報提供書._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn訪問看護情報提供書._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn訪問看護情報提供書._Myボタンタイプ = FCLib.en.ButtonType.OutButton
        Me.btn訪問看護情報提供書._My文字列 = "訪問看護情報提供書"
        Me.btn訪問看護情報提供書._My文字列フォント = Nothing
        Me.btn訪問看護情報提供書._My文字表示位置 = FCLib.en.文字列表示位置.左上
        Me.btn訪問看護情報提供書._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn訪問看護情報提供書._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問看護情報提供書._My無効_文字色 = System.Drawing.Color.White
        Me.btn訪問看護情報提供書._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn訪問看護情報提供書._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn訪問看護情報提供書._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問看護情報提供書._My通常_文字色 = System.Drawing.Color.Black
        Me.btn訪問看護情報提供書._My通常_表面色 = System.Drawing.Color.White
        Me.btn訪問看護情報提供書._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問看護情報提供書._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn訪問看護情報提供書._My選択中_文字色 = System.Drawing.Color.White
        Me.btn訪問看護情報提供書._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn訪問看護情報提供書.Location = New System.Drawing.Point(818, 11)
        Me.btn訪問看護情報提供書.Name = "btn訪問看護情報提供書"
        Me.btn訪問看護情報提供書.Size = New System.Drawing.Size(115, 21)
        Me.btn訪問看護情報提供書.TabIndex = 7
        Me.btn訪問看護情報提供書.Tag = "7"
        '
        'btn訪問看護指示書
        '
        Me.btn訪問看護指示書._MyIs選択状態 = False
        Me.btn訪問看護指示書._Myツールチップ = ""
        Me.btn訪問看護指示書._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn訪問看護指示書._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn訪問看護指示書._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn訪問看護指示書._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn訪問看護指示書._Myボタンタイプ = FCLib.en.ButtonType.OutButton
        Me.btn訪問看護指示書._My文字列 = "訪問看護指示書"
        Me.btn訪問看護指示書._My文字列フォント = Nothing
        Me.btn訪問看護指示書._My文字表示位置 = FCLib.en.文字列表示位置.左上
        Me.btn訪問看護指示書._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn訪問看護指示書._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問看護指示書._My無効_文字色 = System.Drawing.Color.White
        Me.btn訪問看護指示書._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn訪問看護指示書._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn訪問看護指示書._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問看護指示書._My通常_文字色 = System.Drawing.Color.Black
        Me.btn訪問看護指示書._My通常_表面色 = System.Drawing.Color.White
        Me.btn訪問看護指示書._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問看護指示書._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn訪問看護指示書._My選択中_文字色 = System.Drawing.Color.White
        Me.btn訪問看護指示書._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn訪問看護指示書.Location = New System.Drawing.Point(238, 11)
        Me.btn訪問看護指示書.Name = "btn訪問看護指示書"
        Me.btn訪問看護指示書.Size = New System.Drawing.Size(110, 21)
        Me.btn訪問看護指示書.TabIndex = 2
        Me.btn訪問看護指示書.Tag = "2"
        '
        'btn訪問看護計画書
        '
        Me.btn訪問看護計画書._MyIs選択状態 = False
        Me.btn訪問看護計画書._Myツールチップ = ""
        Me.btn訪問看護計画書._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn訪問看護計画書._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn訪問看護計画書._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn訪問看護計画書._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn訪問看護計画書._Myボタンタイプ = FCLib.en.ButtonType.OutButton
        Me.btn訪問看護計画書._My文字列 = "訪問看護計画書"
        Me.btn訪問看護計画書._My文字列フォント = Nothing
        Me.btn訪問看護計画書._My文字表示位置 = FCLib.en.文字列表示位置.左上
        Me.btn訪問看護計画書._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn訪問看護計画書._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問看護計画書._My無効_文字色 = System.Drawing.Color.White
        Me.btn訪問看護計画書._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn訪問看護計画書._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn訪問看護計画書._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問看護計画書._My通常_文字色 = System.Drawing.Color.Black
        Me.btn訪問看護計画書._My通常_表面色 = System.Drawing.Color.White
        Me.btn訪問看護計画書._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問看護計画書._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn訪問看護計画書._My選択中_文字色 = System.Drawing.Color.White
        Me.btn訪問看護計画書._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn訪問看護計画書.Location = New System.Drawing.Point(354, 11)
        Me.btn訪問看護計画書.Name = "btn訪問看護計画書"
        Me.btn訪問看護計画書.Size = New System.Drawing.Size(110, 21)
        Me.btn訪問看護計画書.TabIndex = 3
        Me.btn訪問看護計画書.Tag = "3"
        '
        'btn訪問看護報告書
        '
        Me.btn訪問看護報告書._MyIs選択状態 = False
        Me.btn訪問看護報告書._Myツールチップ = ""
        Me.btn訪問看護報告書._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn訪問看護報告書._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn訪問看護報告書._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn訪問看護報告書._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn訪問看護報告書._Myボタンタイプ = FCLib.en.ButtonType.OutButton
        Me.btn訪問看護報告書._My文字列 = "訪問看護報告書"
        Me.btn訪問看護報告書._My文字列フォント = Nothing
        Me.btn訪問看護報告書._My文字表示位置 = FCLib.en.文字列表示位置.左上
        Me.btn訪問看護報告書._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn訪問看護報告書._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問看護報告書._My無効_文字色 = System.Drawing.Color.White
        Me.btn訪問看護報告書._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn訪問看護報告書._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn訪問看護報告書._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問看護報告書._My通常_文字色 = System.Drawing.Color.Black
        Me.btn訪問看護報告書._My通常_表面色 = System.Drawing.Color.White
        Me.btn訪問看護報告書._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問看護報告書._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn訪問看護報告書._My選択中_文字色 = System.Drawing.Color.White
        Me.btn訪問看護報告書._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn訪問看護報告書.Location = New System.Drawing.Point(702, 11)
        Me.btn訪問看護報告書.Name = "btn訪問看護報告書"
        Me.btn訪問看護報告書.Size = New System.Drawing.Size(110, 21)
        Me.btn訪問看護報告書.TabIndex = 6
        Me.btn訪問看護報告書.Tag = "6"
        '
        'My提供サービス計画書ページ切り替え_訪問看護
        '
        Me.Name = "My提供サービス計画書ページ切り替え_訪問看護"
        Me.Size = New System.Drawing.Size(940, 42)
        Me.タブシート_番号 = en.タブシート_番号.提供サービス計画書_訪問看護
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn訪問看護記録書Ⅱ As MyButton
    Friend WithEvents btn訪問看護記録書Ⅰ As MyButton
    Friend WithEvents btn訪問看護情報提供書 As MyButton
    Friend WithEvents btn訪問看護指示書 As MyButton
    Friend WithEvents btn訪問看護計画書 As MyButton
    Friend WithEvents btn訪問看護報告書 As MyButton
End Class
