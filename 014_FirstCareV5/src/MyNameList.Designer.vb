<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MyNameList
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.MySelectYomi1 = New FirstCareV5.MySelectYomi()
        Me.MySelectList1 = New FirstCareV5.MySelectList()
        Me.My3Dパネル2 = New FirstCareV5.My3Dパネル()
        Me.My3Dパネル1 = New FirstCareV5.My3Dパネル()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.MySelectYomi1)
        Me.Panel1.Controls.Add(Me.MySelectList1)
        Me.Panel1.Controls.Add(Me.My3Dパネル2)
        Me.Panel1.Controls.Add(Me.My3Dパネル1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(254, 321)
        Me.Panel1.TabIndex = 0
        '
        'MySelectYomi1
        '
        Me.MySelectYomi1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MySelectYomi1.Location = New System.Drawing.Point(0, 0)
        Me.MySelectYomi1.Name = "MySelectYomi1"
        Me.MySelectYomi1.Size = New System.Drawing.Size(254, 19)
        Me.MySelectYomi1.TabIndex = 4
        '
        'MySelectList1
        '
        Me.MySelectList1._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.MySelectList1._Myフォーカス_左上枠色 = System.Drawing.Color.White
        Me.MySelectList1._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.MySelectList1._Myフォーカス_表面色 = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.MySelectList1._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.MySelectList1._My無効_左上枠色 = System.Drawing.Color.White
        Me.MySelectList1._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MySelectList1._My無効_表面色 = System.Drawing.Color.White
        Me.MySelectList1._My行の高さ = 17
        Me.MySelectList1._My行間 = 0
        Me.MySelectList1._My行頭Index = -1
        Me.MySelectList1._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.MySelectList1._My通常_左上枠色 = System.Drawing.Color.White
        Me.MySelectList1._My通常_文字色 = System.Drawing.Color.Black
        Me.MySelectList1._My通常_表面色 = System.Drawing.Color.White
        Me.MySelectList1._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.MySelectList1._My選択中_左上枠色 = System.Drawing.Color.Black
        Me.MySelectList1._My選択中_文字色 = System.Drawing.Color.White
        Me.MySelectList1._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.MySelectList1.ListIndex = -1
        Me.MySelectList1.Location = New System.Drawing.Point(0, 38)
        Me.MySelectList1.Name = "MySelectList1"
        Me.MySelectList1.Size = New System.Drawing.Size(223, 256)
        Me.MySelectList1.TabIndex = 3
        '
        'My3Dパネル2
        '
        Me.My3Dパネル2._Myツールチップ = ""
        Me.My3Dパネル2._Myパネル形状 = FCLib.en.PanelType.凸
        Me.My3Dパネル2._My文字列 = ""
        Me.My3Dパネル2._My文字列フォント = New System.Drawing.Font("ＭＳ 明朝", 9.0!)
        Me.My3Dパネル2._My文字表示位置 = FCLib.en.文字列表示位置.左上
        Me.My3Dパネル2._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.My3Dパネル2._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.My3Dパネル2._My通常_文字色 = System.Drawing.Color.Black
        Me.My3Dパネル2._My通常_表面色 = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.My3Dパネル2.Location = New System.Drawing.Point(0, 301)
        Me.My3Dパネル2.Name = "My3Dパネル2"
        Me.My3Dパネル2.Size = New System.Drawing.Size(224, 19)
        Me.My3Dパネル2.TabIndex = 2
        '
        'My3Dパネル1
        '
        Me.My3Dパネル1._Myツールチップ = ""
        Me.My3Dパネル1._Myパネル形状 = FCLib.en.PanelType.凸
        Me.My3Dパネル1._My文字列 = ""
        Me.My3Dパネル1._My文字列フォント = New System.Drawing.Font("ＭＳ 明朝", 9.0!)
        Me.My3Dパネル1._My文字表示位置 = FCLib.en.文字列表示位置.左上
        Me.My3Dパネル1._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.My3Dパネル1._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.My3Dパネル1._My通常_文字色 = System.Drawing.Color.Black
        Me.My3Dパネル1._My通常_表面色 = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.My3Dパネル1.Location = New System.Drawing.Point(1, 19)
        Me.My3Dパネル1.Name = "My3Dパネル1"
        Me.My3Dパネル1.Size = New System.Drawing.Size(222, 19)
        Me.My3Dパネル1.TabIndex = 1
        '
        'MyNameList
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Panel1)
        Me.Name = "MyNameList"
        Me.Size = New System.Drawing.Size(254, 321)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents My3Dパネル1 As FirstCareV5.My3Dパネル
    Friend WithEvents My3Dパネル2 As FirstCareV5.My3Dパネル
    Friend WithEvents MySelectList1 As FirstCareV5.MySelectList
    Friend WithEvents MySelectYomi1 As FirstCareV5.MySelectYomi

End Class
