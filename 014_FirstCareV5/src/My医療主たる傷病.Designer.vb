<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class My医療主たる傷病
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grp主たる傷病名 = New System.Windows.Forms.GroupBox()
        Me.hist主たる傷病名１ = New FirstCareV5.MyHistoryCombo()
        Me.hist主たる傷病名２ = New FirstCareV5.MyHistoryCombo()
        Me.hist主たる傷病名３ = New FirstCareV5.MyHistoryCombo()
        Me.txt主たる傷病名_別途 = New System.Windows.Forms.TextBox()
        Me.grp主たる傷病名.SuspendLayout()
        Me.SuspendLayout()
        '
        'grp主たる傷病名
        '
        Me.grp主たる傷病名.Controls.Add(Me.hist主たる傷病名１)
        Me.grp主たる傷病名.Controls.Add(Me.hist主たる傷病名２)
        Me.grp主たる傷病名.Controls.Add(Me.hist主たる傷病名３)
        Me.grp主たる傷病名.Controls.Add(Me.txt主たる傷病名_別途)
        Me.grp主たる傷病名.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grp主たる傷病名.Location = New System.Drawing.Point(0, 0)
        Me.grp主たる傷病名.Name = "grp主たる傷病名"
        Me.grp主たる傷病名.Size = New System.Drawing.Size(464, 126)
        Me.grp主たる傷病名.TabIndex = 0
        Me.grp主たる傷病名.TabStop = False
        Me.grp主たる傷病名.Text = "主たる傷病名"
        '
        'hist主たる傷病名１
        '
        Me.hist主たる傷病名１._MyMax漢字文字数 = 32
        Me.hist主たる傷病名１._Myかな漢字モード = True
        Me.hist主たる傷病名１._Myヒストリ項目名 = "主たる傷病"
        Me.hist主たる傷病名１.BackColor = System.Drawing.Color.Honeydew
        Me.hist主たる傷病名１.Location = New System.Drawing.Point(8, 18)
        Me.hist主たる傷病名１.Name = "hist主たる傷病名１"
        Me.hist主たる傷病名１.Size = New System.Drawing.Size(446, 20)
        Me.hist主たる傷病名１.TabIndex = 0
        '
        'hist主たる傷病名２
        '
        Me.hist主たる傷病名２._MyMax漢字文字数 = 32
        Me.hist主たる傷病名２._Myかな漢字モード = True
        Me.hist主たる傷病名２._Myヒストリ項目名 = "主たる傷病"
        Me.hist主たる傷病名２.BackColor = System.Drawing.Color.White
        Me.hist主たる傷病名２.Location = New System.Drawing.Point(8, 44)
        Me.hist主たる傷病名２.Name = "hist主たる傷病名２"
        Me.hist主たる傷病名２.Size = New System.Drawing.Size(446, 20)
        Me.hist主たる傷病名２.TabIndex = 1
        '
        'hist主たる傷病名３
        '
        Me.hist主たる傷病名３._MyMax漢字文字数 = 32
        Me.hist主たる傷病名３._Myかな漢字モード = True
        Me.hist主たる傷病名３._Myヒストリ項目名 = "主たる傷病"
        Me.hist主たる傷病名３.BackColor = System.Drawing.Color.White
        Me.hist主たる傷病名３.Location = New System.Drawing.Point(8, 70)
        Me.hist主たる傷病名３.Name = "hist主たる傷病名３"
        Me.hist主たる傷病名３.Size = New System.Drawing.Size(446, 20)
        Me.hist主たる傷病名３.TabIndex = 2
        '
        'txt主たる傷病名_別途
        '
        Me.txt主たる傷病名_別途.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt主たる傷病名_別途.Location = New System.Drawing.Point(8, 96)
        Me.txt主たる傷病名_別途.MaxLength = 33
        Me.txt主たる傷病名_別途.Name = "txt主たる傷病名_別途"
        Me.txt主たる傷病名_別途.Size = New System.Drawing.Size(446, 19)
        Me.txt主たる傷病名_別途.TabIndex = 3
        '
        'My医療主たる傷病
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.grp主たる傷病名)
        Me.Name = "My医療主たる傷病"
        Me.Size = New System.Drawing.Size(464, 126)
        Me.grp主たる傷病名.ResumeLayout(False)
        Me.grp主たる傷病名.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grp主たる傷病名 As GroupBox
    Friend WithEvents hist主たる傷病名１ As FirstCareV5.MyHistoryCombo
    Friend WithEvents hist主たる傷病名２ As FirstCareV5.MyHistoryCombo
    Friend WithEvents hist主たる傷病名３ As FirstCareV5.MyHistoryCombo
    Friend WithEvents txt主たる傷病名_別途 As TextBox
End Class
