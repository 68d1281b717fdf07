<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class My登録情報_その他情報PageButton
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
        Me.btn飲食品軽減税率 = New FirstCareV5.MyButton()
        Me.btnViNurse = New FirstCareV5.MyButton()
        Me.btn機能訓練_訓練内容 = New FirstCareV5.MyButton()
        Me.btn部屋登録情報 = New FirstCareV5.MyButton()
        Me.btn職員グループ = New FirstCareV5.MyButton()
        Me.btn福祉用具貸与情報 = New FirstCareV5.MyButton()
        Me.btn祝祭日情報 = New FirstCareV5.MyButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.btn飲食品軽減税率)
        Me.GroupBox1.Controls.Add(Me.btnViNurse)
        Me.GroupBox1.Controls.Add(Me.btn機能訓練_訓練内容)
        Me.GroupBox1.Controls.Add(Me.btn部屋登録情報)
        Me.GroupBox1.Controls.Add(Me.btn職員グループ)
        Me.GroupBox1.Controls.Add(Me.btn福祉用具貸与情報)
        Me.GroupBox1.Controls.Add(Me.btn祝祭日情報)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(934, 42)
        Me.GroupBox1.TabIndex = 166
        Me.GroupBox1.TabStop = False
        '
        'btn飲食品軽減税率
        '
        Me.btn飲食品軽減税率._MyIs選択中ダブルクリック不可 = False
        Me.btn飲食品軽減税率._MyIs選択状態 = False
        Me.btn飲食品軽減税率._Myツールチップ = ""
        Me.btn飲食品軽減税率._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn飲食品軽減税率._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn飲食品軽減税率._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn飲食品軽減税率._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn飲食品軽減税率._Myボタンタイプ = FCLib.en.ButtonType.ボタン
        Me.btn飲食品軽減税率._My文字列 = "飲食品軽減税率"
        Me.btn飲食品軽減税率._My文字列フォント = Nothing
        Me.btn飲食品軽減税率._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn飲食品軽減税率._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn飲食品軽減税率._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn飲食品軽減税率._My無効_文字色 = System.Drawing.Color.White
        Me.btn飲食品軽減税率._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn飲食品軽減税率._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn飲食品軽減税率._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn飲食品軽減税率._My通常_文字色 = System.Drawing.Color.Black
        Me.btn飲食品軽減税率._My通常_表面色 = System.Drawing.Color.White
        Me.btn飲食品軽減税率._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn飲食品軽減税率._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn飲食品軽減税率._My選択中_文字色 = System.Drawing.Color.White
        Me.btn飲食品軽減税率._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn飲食品軽減税率.Location = New System.Drawing.Point(794, 12)
        Me.btn飲食品軽減税率.Name = "btn飲食品軽減税率"
        Me.btn飲食品軽減税率.Size = New System.Drawing.Size(130, 21)
        Me.btn飲食品軽減税率.TabIndex = 6
        Me.btn飲食品軽減税率.Tag = "1"
        '
        'btnViNurse
        '
        Me.btnViNurse._MyIs選択中ダブルクリック不可 = False
        Me.btnViNurse._MyIs選択状態 = False
        Me.btnViNurse._Myツールチップ = ""
        Me.btnViNurse._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnViNurse._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnViNurse._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btnViNurse._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btnViNurse._Myボタンタイプ = FCLib.en.ButtonType.ボタン
        Me.btnViNurse._My文字列 = "Vi-nurse 病棟"
        Me.btnViNurse._My文字列フォント = Nothing
        Me.btnViNurse._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btnViNurse._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnViNurse._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnViNurse._My無効_文字色 = System.Drawing.Color.White
        Me.btnViNurse._My無効_表面色 = System.Drawing.Color.Silver
        Me.btnViNurse._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnViNurse._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnViNurse._My通常_文字色 = System.Drawing.Color.Black
        Me.btnViNurse._My通常_表面色 = System.Drawing.Color.White
        Me.btnViNurse._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnViNurse._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnViNurse._My選択中_文字色 = System.Drawing.Color.White
        Me.btnViNurse._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnViNurse.Location = New System.Drawing.Point(6, 12)
        Me.btnViNurse.Name = "btnViNurse"
        Me.btnViNurse.Size = New System.Drawing.Size(130, 21)
        Me.btnViNurse.TabIndex = 5
        Me.btnViNurse.Tag = "1"
        '
        'btn機能訓練_訓練内容
        '
        Me.btn機能訓練_訓練内容._MyIs選択中ダブルクリック不可 = False
        Me.btn機能訓練_訓練内容._MyIs選択状態 = False
        Me.btn機能訓練_訓練内容._Myツールチップ = ""
        Me.btn機能訓練_訓練内容._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn機能訓練_訓練内容._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn機能訓練_訓練内容._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn機能訓練_訓練内容._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn機能訓練_訓練内容._Myボタンタイプ = FCLib.en.ButtonType.ボタン
        Me.btn機能訓練_訓練内容._My文字列 = "機能訓練内容"
        Me.btn機能訓練_訓練内容._My文字列フォント = Nothing
        Me.btn機能訓練_訓練内容._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn機能訓練_訓練内容._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn機能訓練_訓練内容._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn機能訓練_訓練内容._My無効_文字色 = System.Drawing.Color.White
        Me.btn機能訓練_訓練内容._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn機能訓練_訓練内容._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn機能訓練_訓練内容._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn機能訓練_訓練内容._My通常_文字色 = System.Drawing.Color.Black
        Me.btn機能訓練_訓練内容._My通常_表面色 = System.Drawing.Color.White
        Me.btn機能訓練_訓練内容._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn機能訓練_訓練内容._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn機能訓練_訓練内容._My選択中_文字色 = System.Drawing.Color.White
        Me.btn機能訓練_訓練内容._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn機能訓練_訓練内容.Location = New System.Drawing.Point(696, 12)
        Me.btn機能訓練_訓練内容.Name = "btn機能訓練_訓練内容"
        Me.btn機能訓練_訓練内容.Size = New System.Drawing.Size(130, 21)
        Me.btn機能訓練_訓練内容.TabIndex = 4
        Me.btn機能訓練_訓練内容.Tag = "1"
        '
        'btn部屋登録情報
        '
        Me.btn部屋登録情報._MyIs選択中ダブルクリック不可 = False
        Me.btn部屋登録情報._MyIs選択状態 = False
        Me.btn部屋登録情報._Myツールチップ = ""
        Me.btn部屋登録情報._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn部屋登録情報._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn部屋登録情報._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn部屋登録情報._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn部屋登録情報._Myボタンタイプ = FCLib.en.ButtonType.ボタン
        Me.btn部屋登録情報._My文字列 = "部屋情報"
        Me.btn部屋登録情報._My文字列フォント = Nothing
        Me.btn部屋登録情報._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn部屋登録情報._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn部屋登録情報._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn部屋登録情報._My無効_文字色 = System.Drawing.Color.White
        Me.btn部屋登録情報._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn部屋登録情報._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn部屋登録情報._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn部屋登録情報._My通常_文字色 = System.Drawing.Color.Black
        Me.btn部屋登録情報._My通常_表面色 = System.Drawing.Color.White
        Me.btn部屋登録情報._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn部屋登録情報._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn部屋登録情報._My選択中_文字色 = System.Drawing.Color.White
        Me.btn部屋登録情報._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn部屋登録情報.Location = New System.Drawing.Point(144, 12)
        Me.btn部屋登録情報.Name = "btn部屋登録情報"
        Me.btn部屋登録情報.Size = New System.Drawing.Size(130, 21)
        Me.btn部屋登録情報.TabIndex = 3
        Me.btn部屋登録情報.Tag = "1"
        '
        'btn職員グループ
        '
        Me.btn職員グループ._MyIs選択中ダブルクリック不可 = False
        Me.btn職員グループ._MyIs選択状態 = False
        Me.btn職員グループ._Myツールチップ = ""
        Me.btn職員グループ._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn職員グループ._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn職員グループ._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn職員グループ._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn職員グループ._Myボタンタイプ = FCLib.en.ButtonType.ボタン
        Me.btn職員グループ._My文字列 = "職員グループ情報"
        Me.btn職員グループ._My文字列フォント = Nothing
        Me.btn職員グループ._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn職員グループ._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn職員グループ._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn職員グループ._My無効_文字色 = System.Drawing.Color.White
        Me.btn職員グループ._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn職員グループ._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn職員グループ._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn職員グループ._My通常_文字色 = System.Drawing.Color.Black
        Me.btn職員グループ._My通常_表面色 = System.Drawing.Color.White
        Me.btn職員グループ._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn職員グループ._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn職員グループ._My選択中_文字色 = System.Drawing.Color.White
        Me.btn職員グループ._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn職員グループ.Location = New System.Drawing.Point(282, 12)
        Me.btn職員グループ.Name = "btn職員グループ"
        Me.btn職員グループ.Size = New System.Drawing.Size(130, 21)
        Me.btn職員グループ.TabIndex = 0
        Me.btn職員グループ.Tag = ""
        '
        'btn福祉用具貸与情報
        '
        Me.btn福祉用具貸与情報._MyIs選択中ダブルクリック不可 = False
        Me.btn福祉用具貸与情報._MyIs選択状態 = False
        Me.btn福祉用具貸与情報._Myツールチップ = ""
        Me.btn福祉用具貸与情報._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn福祉用具貸与情報._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn福祉用具貸与情報._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn福祉用具貸与情報._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn福祉用具貸与情報._Myボタンタイプ = FCLib.en.ButtonType.ボタン
        Me.btn福祉用具貸与情報._My文字列 = "福祉用具貸与品情報"
        Me.btn福祉用具貸与情報._My文字列フォント = Nothing
        Me.btn福祉用具貸与情報._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn福祉用具貸与情報._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn福祉用具貸与情報._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn福祉用具貸与情報._My無効_文字色 = System.Drawing.Color.White
        Me.btn福祉用具貸与情報._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn福祉用具貸与情報._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn福祉用具貸与情報._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn福祉用具貸与情報._My通常_文字色 = System.Drawing.Color.Black
        Me.btn福祉用具貸与情報._My通常_表面色 = System.Drawing.Color.White
        Me.btn福祉用具貸与情報._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn福祉用具貸与情報._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn福祉用具貸与情報._My選択中_文字色 = System.Drawing.Color.White
        Me.btn福祉用具貸与情報._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn福祉用具貸与情報.Location = New System.Drawing.Point(560, 12)
        Me.btn福祉用具貸与情報.Name = "btn福祉用具貸与情報"
        Me.btn福祉用具貸与情報.Size = New System.Drawing.Size(130, 21)
        Me.btn福祉用具貸与情報.TabIndex = 1
        Me.btn福祉用具貸与情報.Tag = "1"
        '
        'btn祝祭日情報
        '
        Me.btn祝祭日情報._MyIs選択中ダブルクリック不可 = False
        Me.btn祝祭日情報._MyIs選択状態 = False
        Me.btn祝祭日情報._Myツールチップ = ""
        Me.btn祝祭日情報._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn祝祭日情報._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn祝祭日情報._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn祝祭日情報._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn祝祭日情報._Myボタンタイプ = FCLib.en.ButtonType.ボタン
        Me.btn祝祭日情報._My文字列 = "祝祭日情報"
        Me.btn祝祭日情報._My文字列フォント = Nothing
        Me.btn祝祭日情報._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn祝祭日情報._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn祝祭日情報._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn祝祭日情報._My無効_文字色 = System.Drawing.Color.White
        Me.btn祝祭日情報._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn祝祭日情報._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn祝祭日情報._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn祝祭日情報._My通常_文字色 = System.Drawing.Color.Black
        Me.btn祝祭日情報._My通常_表面色 = System.Drawing.Color.White
        Me.btn祝祭日情報._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn祝祭日情報._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn祝祭日情報._My選択中_文字色 = System.Drawing.Color.White
        Me.btn祝祭日情報._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn祝祭日情報.Location = New System.Drawing.Point(420, 12)
        Me.btn祝祭日情報.Name = "btn祝祭日情報"
        Me.btn祝祭日情報.Size = New System.Drawing.Size(130, 21)
        Me.btn祝祭日情報.TabIndex = 2
        Me.btn祝祭日情報.Tag = "2"
        '
        'My登録情報_その他情報PageButton
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "My登録情報_その他情報PageButton"
        Me.Size = New System.Drawing.Size(934, 42)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btn職員グループ As FirstCareV5.MyButton
    Friend WithEvents btn福祉用具貸与情報 As FirstCareV5.MyButton
    Friend WithEvents btn祝祭日情報 As FirstCareV5.MyButton
    Friend WithEvents btn部屋登録情報 As FirstCareV5.MyButton
    Friend WithEvents btn機能訓練_訓練内容 As FirstCareV5.MyButton
    Friend WithEvents btnViNurse As FirstCareV5.MyButton
    Friend WithEvents btn飲食品軽減税率 As FirstCareV5.MyButton

End Class
