<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class My提供サービス計画書ページ切り替え_訪問介護
    Inherits Abstract提供サービス計画書ページ切り替えボタン

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btn訪問介護計画書 = New FirstCareV5.MyButton()
        Me.btn訪問介護指示書 = New FirstCareV5.MyButton()
        Me.btn訪問介護評価書 = New FirstCareV5.MyButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn訪問介護評価書)
        Me.GroupBox1.Controls.Add(Me.btn訪問介護指示書)
        Me.GroupBox1.Controls.Add(Me.btn訪問介護計画書)
        Me.GroupBox1.Size = New System.Drawing.Size(593, 42)
        Me.GroupBox1.Controls.SetChildIndex(Me.btn訪問介護計画書, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.btn訪問介護指示書, 1)
        Me.GroupBox1.Controls.SetChildIndex(Me.btn訪問介護評価書, 2)
        '
        'btn訪問介護計画書
        '
        Me.btn訪問介護計画書._MyIs選択中ダブルクリック不可 = False
        Me.btn訪問介護計画書._MyIs選択状態 = False
        Me.btn訪問介護計画書._Myツールチップ = ""
        Me.btn訪問介護計画書._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn訪問介護計画書._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn訪問介護計画書._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn訪問介護計画書._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn訪問介護計画書._Myボタンタイプ = FCLib.en.ButtonType.戻るボタン
        Me.btn訪問介護計画書._My文字列 = "訪問介護計画書"
        Me.btn訪問介護計画書._My文字列フォント = Nothing
        Me.btn訪問介護計画書._My文字表示位置 = FCLib.en.文字列表示位置.中央_中央
        Me.btn訪問介護計画書._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn訪問介護計画書._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問介護計画書._My無効_文字色 = System.Drawing.Color.White
        Me.btn訪問介護計画書._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn訪問介護計画書._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn訪問介護計画書._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問介護計画書._My通常_文字色 = System.Drawing.Color.Black
        Me.btn訪問介護計画書._My通常_表面色 = System.Drawing.Color.White
        Me.btn訪問介護計画書._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問介護計画書._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn訪問介護計画書._My選択中_文字色 = System.Drawing.Color.White
        Me.btn訪問介護計画書._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn訪問介護計画書.Location = New System.Drawing.Point(238, 11)
        Me.btn訪問介護計画書.Name = "btn訪問介護計画書"
        Me.btn訪問介護計画書.Size = New System.Drawing.Size(110, 21)
        Me.btn訪問介護計画書.TabIndex = 6
        Me.btn訪問介護計画書.Tag = "1"
        '
        'btn訪問介護指示書
        '
        Me.btn訪問介護指示書._MyIs選択中ダブルクリック不可 = False
        Me.btn訪問介護指示書._MyIs選択状態 = False
        Me.btn訪問介護指示書._Myツールチップ = ""
        Me.btn訪問介護指示書._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn訪問介護指示書._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn訪問介護指示書._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn訪問介護指示書._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn訪問介護指示書._Myボタンタイプ = FCLib.en.ButtonType.戻るボタン
        Me.btn訪問介護指示書._My文字列 = "訪問介護指示書"
        Me.btn訪問介護指示書._My文字列フォント = Nothing
        Me.btn訪問介護指示書._My文字表示位置 = FCLib.en.文字列表示位置.中央_中央
        Me.btn訪問介護指示書._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn訪問介護指示書._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問介護指示書._My無効_文字色 = System.Drawing.Color.White
        Me.btn訪問介護指示書._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn訪問介護指示書._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn訪問介護指示書._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問介護指示書._My通常_文字色 = System.Drawing.Color.Black
        Me.btn訪問介護指示書._My通常_表面色 = System.Drawing.Color.White
        Me.btn訪問介護指示書._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問介護指示書._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn訪問介護指示書._My選択中_文字色 = System.Drawing.Color.White
        Me.btn訪問介護指示書._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn訪問介護指示書.Location = New System.Drawing.Point(354, 11)
        Me.btn訪問介護指示書.Name = "btn訪問介護指示書"
        Me.btn訪問介護指示書.Size = New System.Drawing.Size(110, 21)
        Me.btn訪問介護指示書.TabIndex = 7
        Me.btn訪問介護指示書.Tag = "2"
        '
        'btn訪問介護評価書
        '
        Me.btn訪問介護評価書._MyIs選択中ダブルクリック不可 = False
        Me.btn訪問介護評価書._MyIs選択状態 = False
        Me.btn訪問介護評価書._Myツールチップ = ""
        Me.btn訪問介護評価書._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn訪問介護評価書._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn訪問介護評価書._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn訪問介護評価書._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn訪問介護評価書._Myボタンタイプ = FCLib.en.ButtonType.戻るボタン
        Me.btn訪問介護評価書._My文字列 = "訪問介護評価書"
        Me.btn訪問介護評価書._My文字列フォント = Nothing
        Me.btn訪問介護評価書._My文字表示位置 = FCLib.en.文字列表示位置.中央_中央
        Me.btn訪問介護評価書._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn訪問介護評価書._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問介護評価書._My無効_文字色 = System.Drawing.Color.White
        Me.btn訪問介護評価書._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn訪問介護評価書._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn訪問介護評価書._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問介護評価書._My通常_文字色 = System.Drawing.Color.Black
        Me.btn訪問介護評価書._My通常_表面色 = System.Drawing.Color.White
        Me.btn訪問介護評価書._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn訪問介護評価書._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn訪問介護評価書._My選択中_文字色 = System.Drawing.Color.White
        Me.btn訪問介護評価書._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn訪問介護評価書.Location = New System.Drawing.Point(470, 11)
        Me.btn訪問介護評価書.Name = "btn訪問介護評価書"
        Me.btn訪問介護評価書.Size = New System.Drawing.Size(110, 21)
        Me.btn訪問介護評価書.TabIndex = 8
        Me.btn訪問介護評価書.Tag = "3"
        '
        'My提供サービス計画書ページ切り替え_訪問介護
        '
        Me.Name = "My提供サービス計画書ページ切り替え_訪問介護"
        Me.Size = New System.Drawing.Size(593, 42)
        Me.タブシート_番号 = en.タブシート_番号.提供サービス計画書_訪問介護
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btn訪問介護計画書 As MyButton
    Friend WithEvents btn訪問介護指示書 As MyButton
    Friend WithEvents btn訪問介護評価書 As MyButton

End Class
