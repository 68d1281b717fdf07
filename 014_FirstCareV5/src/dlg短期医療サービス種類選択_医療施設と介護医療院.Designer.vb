<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg短期医療サービス種類選択_医療施設と介護医療院
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btn介護医療院 = New FirstCareV5.MyButton()
        Me.btn医療施設 = New FirstCareV5.MyButton()
        Me.btnキャンセル = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btn介護医療院
        '
        Me.btn介護医療院._MyIs選択中ダブルクリック不可 = False
        Me.btn介護医療院._MyIs選択状態 = False
        Me.btn介護医療院._Myツールチップ = ""
        Me.btn介護医療院._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn介護医療院._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn介護医療院._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn介護医療院._Myフォーカス_表面色 = System.Drawing.Color.PapayaWhip
        Me.btn介護医療院._Myボタンタイプ = FCLib.en.ButtonType.ボタン
        Me.btn介護医療院._My文字列 = "介護医療院"
        Me.btn介護医療院._My文字列フォント = Nothing
        Me.btn介護医療院._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn介護医療院._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn介護医療院._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn介護医療院._My無効_文字色 = System.Drawing.Color.White
        Me.btn介護医療院._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn介護医療院._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn介護医療院._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn介護医療院._My通常_文字色 = System.Drawing.Color.Black
        Me.btn介護医療院._My通常_表面色 = System.Drawing.Color.PapayaWhip
        Me.btn介護医療院._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn介護医療院._My選択中_左上枠色 = System.Drawing.Color.Gray
        Me.btn介護医療院._My選択中_文字色 = System.Drawing.Color.White
        Me.btn介護医療院._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn介護医療院.Location = New System.Drawing.Point(97, 21)
        Me.btn介護医療院.Name = "btn介護医療院"
        Me.btn介護医療院.Size = New System.Drawing.Size(69, 23)
        Me.btn介護医療院.TabIndex = 4
        Me.btn介護医療院.Tag = ""
        '
        'btn医療施設
        '
        Me.btn医療施設._MyIs選択中ダブルクリック不可 = False
        Me.btn医療施設._MyIs選択状態 = False
        Me.btn医療施設._Myツールチップ = ""
        Me.btn医療施設._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn医療施設._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn医療施設._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn医療施設._Myフォーカス_表面色 = System.Drawing.Color.PapayaWhip
        Me.btn医療施設._Myボタンタイプ = FCLib.en.ButtonType.ボタン
        Me.btn医療施設._My文字列 = "医療施設"
        Me.btn医療施設._My文字列フォント = Nothing
        Me.btn医療施設._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn医療施設._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn医療施設._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn医療施設._My無効_文字色 = System.Drawing.Color.White
        Me.btn医療施設._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn医療施設._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn医療施設._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn医療施設._My通常_文字色 = System.Drawing.Color.Black
        Me.btn医療施設._My通常_表面色 = System.Drawing.Color.PapayaWhip
        Me.btn医療施設._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn医療施設._My選択中_左上枠色 = System.Drawing.Color.Gray
        Me.btn医療施設._My選択中_文字色 = System.Drawing.Color.White
        Me.btn医療施設._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn医療施設.Location = New System.Drawing.Point(22, 21)
        Me.btn医療施設.Name = "btn医療施設"
        Me.btn医療施設.Size = New System.Drawing.Size(69, 23)
        Me.btn医療施設.TabIndex = 3
        Me.btn医療施設.Tag = ""
        '
        'btnキャンセル
        '
        Me.btnキャンセル.Location = New System.Drawing.Point(111, 61)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(67, 21)
        Me.btnキャンセル.TabIndex = 5
        Me.btnキャンセル.Text = "キャンセル"
        Me.btnキャンセル.UseVisualStyleBackColor = True
        '
        'dlg短期医療サービス種類選択_医療施設と介護医療院
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(189, 88)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnキャンセル)
        Me.Controls.Add(Me.btn介護医療院)
        Me.Controls.Add(Me.btn医療施設)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg短期医療サービス種類選択_医療施設と介護医療院"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "サービスを選択してください..."
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btn介護医療院 As FirstCareV5.MyButton
    Friend WithEvents btn医療施設 As FirstCareV5.MyButton
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button

End Class
