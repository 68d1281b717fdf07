<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class My訪問看護報告書_訪問日
    Inherits MyCalendar

    'Form は Dispose をオーバーライドしてコンポーネントのリストをクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'コンピューターデザイナーによる修正は可能です。
    'コードエディターによる修正はしないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CloseButton = New FirstCareV5.MyButton()
        Me.NextYear = New FirstCareV5.MyButton()
        Me.PrevYear = New FirstCareV5.MyButton()
        Me.NextMonth = New FirstCareV5.MyButton()
        Me.PrevMonth = New FirstCareV5.MyButton()
        Me.MyButton1 = New FirstCareV5.MyButton()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.CloseButton)
        Me.Panel1.Controls.Add(Me.NextYear)
        Me.Panel1.Controls.Add(Me.PrevYear)
        Me.Panel1.Controls.Add(Me.NextMonth)
        Me.Panel1.Controls.Add(Me.PrevMonth)
        Me.Panel1.Controls.Add(Me.MyButton1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(150, 150)
        Me.Panel1.TabIndex = 4
        '
        'CloseButton
        '
        Me.CloseButton._MyIs選択状態 = False
        Me.CloseButton._Myツールチップ = "閉じる"
        Me.CloseButton._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.CloseButton._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.CloseButton._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.CloseButton._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.CloseButton._Myボタンタイプ = FCLib.en.ButtonType.ENTER時にフォーカスを次へ移動
        Me.CloseButton._My文字列 = "×"
        Me.CloseButton._My文字列フォント = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CloseButton._My文字表示位置 = FCLib.en.文字列表示位置.左上
        Me.CloseButton._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.CloseButton._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.CloseButton._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.CloseButton._My無効_表面色 = System.Drawing.Color.White
        Me.CloseButton._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.CloseButton._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.CloseButton._My通常_文字色 = System.Drawing.Color.Black
        Me.CloseButton._My通常_表面色 = System.Drawing.Color.White
        Me.CloseButton._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.CloseButton._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CloseButton._My選択中_文字色 = System.Drawing.Color.White
        Me.CloseButton._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CloseButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CloseButton.Location = New System.Drawing.Point(123, 15)
        Me.CloseButton.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(17, 18)
        Me.CloseButton.TabIndex = 5
        '
        'NextYear
        '
        Me.NextYear._MyIs選択状態 = False
        Me.NextYear._Myツールチップ = "翌年へ"
        Me.NextYear._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.NextYear._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.NextYear._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.NextYear._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.NextYear._Myボタンタイプ = FCLib.en.ButtonType.ENTER時にフォーカスを次へ移動
        Me.NextYear._My文字列 = "▼"
        Me.NextYear._My文字列フォント = Nothing
        Me.NextYear._My文字表示位置 = FCLib.en.文字列表示位置.左上
        Me.NextYear._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.NextYear._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.NextYear._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.NextYear._My無効_表面色 = System.Drawing.Color.White
        Me.NextYear._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.NextYear._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.NextYear._My通常_文字色 = System.Drawing.Color.Black
        Me.NextYear._My通常_表面色 = System.Drawing.Color.White
        Me.NextYear._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.NextYear._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.NextYear._My選択中_文字色 = System.Drawing.Color.White
        Me.NextYear._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NextYear.Location = New System.Drawing.Point(104, 18)
        Me.NextYear.Name = "NextYear"
        Me.NextYear.Size = New System.Drawing.Size(18, 15)
        Me.NextYear.TabIndex = 4
        '
        'PrevYear
        '
        Me.PrevYear._MyIs選択状態 = False
        Me.PrevYear._Myツールチップ = "前年へ"
        Me.PrevYear._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.PrevYear._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.PrevYear._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.PrevYear._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.PrevYear._Myボタンタイプ = FCLib.en.ButtonType.ENTER時にフォーカスを次へ移動
        Me.PrevYear._My文字列 = "▼"
        Me.PrevYear._My文字列フォント = Nothing
        Me.PrevYear._My文字表示位置 = FCLib.en.文字列表示位置.左上
        Me.PrevYear._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.PrevYear._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.PrevYear._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PrevYear._My無効_表面色 = System.Drawing.Color.White
        Me.PrevYear._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.PrevYear._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.PrevYear._My通常_文字色 = System.Drawing.Color.Black
        Me.PrevYear._My通常_表面色 = System.Drawing.Color.White
        Me.PrevYear._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.PrevYear._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PrevYear._My選択中_文字色 = System.Drawing.Color.White
        Me.PrevYear._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PrevYear.Location = New System.Drawing.Point(18, 18)
        Me.PrevYear.Name = "PrevYear"
        Me.PrevYear.Size = New System.Drawing.Size(18, 15)
        Me.PrevYear.TabIndex = 3
        '
        'NextMonth
        '
        Me.NextMonth._MyIs選択状態 = False
        Me.NextMonth._Myツールチップ = "翌月へ"
        Me.NextMonth._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.NextMonth._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.NextMonth._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.NextMonth._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.NextMonth._Myボタンタイプ = FCLib.en.ButtonType.ENTER時にフォーカスを次へ移動
        Me.NextMonth._My文字列 = "▼"
        Me.NextMonth._My文字列フォント = Nothing
        Me.NextMonth._My文字表示位置 = FCLib.en.文字列表示位置.左上
        Me.NextMonth._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.NextMonth._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.NextMonth._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.NextMonth._My無効_表面色 = System.Drawing.Color.White
        Me.NextMonth._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.NextMonth._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.NextMonth._My通常_文字色 = System.Drawing.Color.Black
        Me.NextMonth._My通常_表面色 = System.Drawing.Color.White
        Me.NextMonth._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.NextMonth._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.NextMonth._My選択中_文字色 = System.Drawing.Color.White
        Me.NextMonth._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NextMonth.Location = New System.Drawing.Point(80, 18)
        Me.NextMonth.Name = "NextMonth"
        Me.NextMonth.Size = New System.Drawing.Size(18, 15)
        Me.NextMonth.TabIndex = 2
        '
        'PrevMonth
        '
        Me.PrevMonth._MyIs選択状態 = False
        Me.PrevMonth._Myツールチップ = "前月へ"
        Me.PrevMonth._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.PrevMonth._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.PrevMonth._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.PrevMonth._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.PrevMonth._Myボタンタイプ = FCLib.en.ButtonType.ENTER時にフォーカスを次へ移動
        Me.PrevMonth._My文字列 = "▼"
        Me.PrevMonth._My文字列フォント = Nothing
        Me.PrevMonth._My文字表示位置 = FCLib.en.文字列表示位置.左上
        Me.PrevMonth._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.PrevMonth._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.PrevMonth._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.PrevMonth._My無効_表面色 = System.Drawing.Color.White
        Me.PrevMonth._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.PrevMonth._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.PrevMonth._My通常_文字色 = System.Drawing.Color.Black
        Me.PrevMonth._My通常_表面色 = System.Drawing.Color.White
        Me.PrevMonth._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.PrevMonth._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PrevMonth._My選択中_文字色 = System.Drawing.Color.White
        Me.PrevMonth._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PrevMonth.Location = New System.Drawing.Point(42, 18)
        Me.PrevMonth.Name = "PrevMonth"
        Me.PrevMonth.Size = New System.Drawing.Size(18, 15)
        Me.PrevMonth.TabIndex = 1
        '
        'MyButton1
        '
        Me.MyButton1._MyIs選択状態 = False
        Me.MyButton1._Myツールチップ = Nothing
        Me.MyButton1._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyButton1._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyButton1._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.MyButton1._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.MyButton1._Myボタンタイプ = FCLib.en.ButtonType.Click時にフォーカスを自身へ
        Me.MyButton1._My文字列 = "MyButton"
        Me.MyButton1._My文字列フォント = Nothing
        Me.MyButton1._My文字表示位置 = FCLib.en.文字列表示位置.左上
        Me.MyButton1._My無効_右下枠色 = System.Drawing.SystemColors.Control
        Me.MyButton1._My無効_左上枠色 = System.Drawing.SystemColors.Control
        Me.MyButton1._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.MyButton1._My無効_表面色 = System.Drawing.SystemColors.Control
        Me.MyButton1._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyButton1._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyButton1._My通常_文字色 = System.Drawing.Color.Black
        Me.MyButton1._My通常_表面色 = System.Drawing.Color.White
        Me.MyButton1._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyButton1._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.MyButton1._My選択中_文字色 = System.Drawing.Color.White
        Me.MyButton1._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyButton1.Location = New System.Drawing.Point(25, 94)
        Me.MyButton1.Name = "MyButton1"
        Me.MyButton1.Size = New System.Drawing.Size(21, 19)
        Me.MyButton1.TabIndex = 0
        '
        'My訪問看護報告書_訪問日
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Panel1)
        Me.Name = "MyCalendar"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MyButton1 As MyButton
    Friend WithEvents PrevMonth As MyButton
    Friend WithEvents NextMonth As MyButton
    Friend WithEvents NextYear As MyButton
    Friend WithEvents PrevYear As MyButton
    Friend WithEvents CloseButton As MyButton
End Class
