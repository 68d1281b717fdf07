' Designer part of dlg訪問看護サービス選択_介護と医療, laid out as its sibling dlg短期医療サービス種類選択_医療施設と介護医療院 (two buttons and a cancel).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg訪問看護サービス選択_介護と医療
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
        Me.btn介護 = New FirstCareV5.MyButton()
        Me.btn医療 = New FirstCareV5.MyButton()
        Me.btnキャンセル = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btn介護
        '
        Me.btn介護._MyIs選択中ダブルクリック不可 = False
        Me.btn介護._MyIs選択状態 = False
        Me.btn介護._Myツールチップ = ""
        Me.btn介護._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn介護._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn介護._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn介護._Myフォーカス_表面色 = System.Drawing.Color.PapayaWhip
        Me.btn介護._Myボタンタイプ = FCLib.en.ButtonType.ボタン
        Me.btn介護._My文字列 = "介護保険"
        Me.btn介護._My文字列フォント = Nothing
        Me.btn介護._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn介護._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn介護._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn介護._My無効_文字色 = System.Drawing.Color.White
        Me.btn介護._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn介護._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn介護._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn介護._My通常_文字色 = System.Drawing.Color.Black
        Me.btn介護._My通常_表面色 = System.Drawing.Color.PapayaWhip
        Me.btn介護._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn介護._My選択中_左上枠色 = System.Drawing.Color.Gray
        Me.btn介護._My選択中_文字色 = System.Drawing.Color.White
        Me.btn介護._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn介護.Location = New System.Drawing.Point(97, 21)
        Me.btn介護.Name = "btn介護"
        Me.btn介護.Size = New System.Drawing.Size(69, 23)
        Me.btn介護.TabIndex = 4
        Me.btn介護.Tag = ""
        '
        'btn医療
        '
        Me.btn医療._MyIs選択中ダブルクリック不可 = False
        Me.btn医療._MyIs選択状態 = False
        Me.btn医療._Myツールチップ = ""
        Me.btn医療._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn医療._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn医療._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn医療._Myフォーカス_表面色 = System.Drawing.Color.PapayaWhip
        Me.btn医療._Myボタンタイプ = FCLib.en.ButtonType.ボタン
        Me.btn医療._My文字列 = "医療保険"
        Me.btn医療._My文字列フォント = Nothing
        Me.btn医療._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn医療._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn医療._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn医療._My無効_文字色 = System.Drawing.Color.White
        Me.btn医療._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn医療._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn医療._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn医療._My通常_文字色 = System.Drawing.Color.Black
        Me.btn医療._My通常_表面色 = System.Drawing.Color.PapayaWhip
        Me.btn医療._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn医療._My選択中_左上枠色 = System.Drawing.Color.Gray
        Me.btn医療._My選択中_文字色 = System.Drawing.Color.White
        Me.btn医療._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn医療.Location = New System.Drawing.Point(22, 21)
        Me.btn医療.Name = "btn医療"
        Me.btn医療.Size = New System.Drawing.Size(69, 23)
        Me.btn医療.TabIndex = 3
        Me.btn医療.Tag = ""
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
        'dlg訪問看護サービス選択_介護と医療
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(189, 88)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnキャンセル)
        Me.Controls.Add(Me.btn介護)
        Me.Controls.Add(Me.btn医療)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg訪問看護サービス選択_介護と医療"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "サービスを選択してください..."
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btn介護 As FirstCareV5.MyButton
    Friend WithEvents btn医療 As FirstCareV5.MyButton
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button

End Class
