Imports FirstCareV5
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial NotInheritable Class MyDateForCalendar
    Inherits System.Windows.Forms.Form

    'フォームがdisposeをオーバーライドしてコンポーネントの一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Me.MyCalendar1 = New FirstCareV5.MyCalendar()
        Me.SuspendLayout()
        '
        'MyCalendar1
        '
        Me.MyCalendar1._MyIsクローズボタン = True
        Me.MyCalendar1._MyIs月固定 = False
        Me.MyCalendar1._Myデフォルト年月 = New Date(2007, 3, 19, 0, 0, 0, 0)
        Me.MyCalendar1._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.MyCalendar1._Myフォーカス_左上枠色 = System.Drawing.Color.White
        Me.MyCalendar1._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.MyCalendar1._Myフォーカス_表面色 = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.MyCalendar1._My当日_右下枠色 = System.Drawing.Color.Empty
        Me.MyCalendar1._My当日_左上枠色 = System.Drawing.Color.Empty
        Me.MyCalendar1._My当日_文字色 = System.Drawing.Color.White
        Me.MyCalendar1._My当日_表面色 = System.Drawing.Color.MistyRose
        Me.MyCalendar1._My文字フォント = New System.Drawing.Font("ＭＳ 明朝", 9.0!)
        Me.MyCalendar1._My無効_右下枠色 = System.Drawing.Color.White
        Me.MyCalendar1._My無効_左上枠色 = System.Drawing.Color.White
        Me.MyCalendar1._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyCalendar1._My無効_表面色 = System.Drawing.Color.White
        Me.MyCalendar1._My通常_右下枠色 = System.Drawing.Color.White
        Me.MyCalendar1._My通常_左上枠色 = System.Drawing.Color.White
        Me.MyCalendar1._My通常_文字色 = System.Drawing.Color.Black
        Me.MyCalendar1._My通常_表面色 = System.Drawing.Color.White
        Me.MyCalendar1._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.MyCalendar1._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.MyCalendar1._My選択中_文字色 = System.Drawing.Color.White
        Me.MyCalendar1._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.MyCalendar1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyCalendar1.Location = New System.Drawing.Point(0, 0)
        Me.MyCalendar1.Name = "MyCalendar1"
        Me.MyCalendar1.Size = New System.Drawing.Size(176, 154)
        Me.MyCalendar1.TabIndex = 0
        '
        'MyDateForCalendar
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(176, 154)
        Me.ControlBox = False
        Me.Controls.Add(Me.MyCalendar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MyDateForCalendar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MyCalendar1 As FirstCareV5.MyCalendar

End Class
