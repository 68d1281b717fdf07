<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class My登録情報_保険外サービスPageButton
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn居住モード = New MyButton()
        Me.btn提供モード = New MyButton()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btn居住モード)
        Me.Panel1.Controls.Add(Me.btn提供モード)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(430, 28)
        Me.Panel1.TabIndex = 0
        '
        'btn居住モード
        '
        Me.btn居住モード._MyIs選択中ダブルクリック不可 = False
        Me.btn居住モード._MyIs選択状態 = False
        Me.btn居住モード._Myツールチップ = ""
        Me.btn居住モード._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn居住モード._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn居住モード._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn居住モード._Myフォーカス_表面色 = System.Drawing.Color.PapayaWhip
        Me.btn居住モード._Myボタンタイプ = FCLib.en.ButtonType.タイプ1
        Me.btn居住モード._My文字列 = "居住サービス　"
        Me.btn居住モード._My文字列フォント = Nothing
        Me.btn居住モード._My文字表示位置 = FCLib.en.文字列表示位置.左上
        Me.btn居住モード._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn居住モード._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn居住モード._My無効_文字色 = System.Drawing.Color.White
        Me.btn居住モード._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn居住モード._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn居住モード._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn居住モード._My通常_文字色 = System.Drawing.Color.Black
        Me.btn居住モード._My通常_表面色 = System.Drawing.Color.PapayaWhip
        Me.btn居住モード._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn居住モード._My選択中_左上枠色 = System.Drawing.Color.Gray
        Me.btn居住モード._My選択中_文字色 = System.Drawing.Color.White
        Me.btn居住モード._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn居住モード.Location = New System.Drawing.Point(217, 3)
        Me.btn居住モード.Name = "btn居住モード"
        Me.btn居住モード.Size = New System.Drawing.Size(206, 22)
        Me.btn居住モード.TabIndex = 2
        Me.btn居住モード.Tag = ""
        '
        'btn提供モード
        '
        Me.btn提供モード._MyIs選択中ダブルクリック不可 = False
        Me.btn提供モード._MyIs選択状態 = False
        Me.btn提供モード._Myツールチップ = ""
        Me.btn提供モード._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn提供モード._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn提供モード._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn提供モード._Myフォーカス_表面色 = System.Drawing.Color.PapayaWhip
        Me.btn提供モード._Myボタンタイプ = FCLib.en.ButtonType.タイプ1
        Me.btn提供モード._My文字列 = "付帯または単独サービス"
        Me.btn提供モード._My文字列フォント = Nothing
        Me.btn提供モード._My文字表示位置 = FCLib.en.文字列表示位置.左上
        Me.btn提供モード._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn提供モード._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn提供モード._My無効_文字色 = System.Drawing.Color.White
        Me.btn提供モード._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn提供モード._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn提供モード._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn提供モード._My通常_文字色 = System.Drawing.Color.Black
        Me.btn提供モード._My通常_表面色 = System.Drawing.Color.PapayaWhip
        Me.btn提供モード._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn提供モード._My選択中_左上枠色 = System.Drawing.Color.Gray
        Me.btn提供モード._My選択中_文字色 = System.Drawing.Color.White
        Me.btn提供モード._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn提供モード.Location = New System.Drawing.Point(8, 4)
        Me.btn提供モード.Name = "btn提供モード"
        Me.btn提供モード.Size = New System.Drawing.Size(206, 22)
        Me.btn提供モード.TabIndex = 1
        Me.btn提供モード.Tag = ""
        '
        'My登録情報_保険外サービスPageButton
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.Name = "My登録情報_保険外サービスPageButton"
        Me.Size = New System.Drawing.Size(430, 28)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn居住モード As MyButton
    Friend WithEvents btn提供モード As MyButton

End Class
