<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class My一覧SelectList_V6_MyComboButton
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.My一覧SelectList1 = New FirstCareV5.My一覧SelectList()
        Me.SuspendLayout()
        '
        'My一覧SelectList1
        '
        Me.My一覧SelectList1._Button_X = 0
        Me.My一覧SelectList1._CheckBox_X = 0
        Me.My一覧SelectList1._My行頭Index = -1
        Me.My一覧SelectList1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.My一覧SelectList1.List = Nothing
        Me.My一覧SelectList1.ListIndex = -1
        Me.My一覧SelectList1.Location = New System.Drawing.Point(0, 0)
        Me.My一覧SelectList1.Name = "My一覧SelectList1"
        Me.My一覧SelectList1.Size = New System.Drawing.Size(431, 153)
        Me.My一覧SelectList1.TabIndex = 0
        '
        'My一覧SelectList_日常業務_付帯
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.My一覧SelectList1)
        Me.Name = "My一覧SelectList_日常業務_付帯"
        Me.Size = New System.Drawing.Size(431, 153)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents My一覧SelectList1 As My一覧SelectList
End Class
