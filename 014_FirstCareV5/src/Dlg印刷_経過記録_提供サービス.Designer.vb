<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg印刷_経過記録_提供サービス
    Inherits FirstCareV5.AbstractDlg印刷_経過記録

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.MyComboBox自社事業所名称リスト1 = New FirstCareV5.MyComboBox自社事業所名称リスト()
        Me.gb作成者.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(436, 326)
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(336, 326)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.MyComboBox自社事業所名称リスト1)
        Me.GroupBox1.Location = New System.Drawing.Point(178, 183)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(360, 49)
        Me.GroupBox1.TabIndex = 299
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "印刷時の事業所名称"
        '
        'MyComboBox自社事業所名称リスト1
        '
        Me.MyComboBox自社事業所名称リスト1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MyComboBox自社事業所名称リスト1.FormattingEnabled = True
        Me.MyComboBox自社事業所名称リスト1.Location = New System.Drawing.Point(9, 18)
        Me.MyComboBox自社事業所名称リスト1.Name = "MyComboBox自社事業所名称リスト1"
        Me.MyComboBox自社事業所名称リスト1.Size = New System.Drawing.Size(343, 20)
        Me.MyComboBox自社事業所名称リスト1.TabIndex = 0
        '
        'Dlg印刷_経過記録_提供サービス
        '
        Me.ClientSize = New System.Drawing.Size(545, 366)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Dlg印刷_経過記録_提供サービス"
        Me.Controls.SetChildIndex(Me.gb作成者, 0)
        Me.Controls.SetChildIndex(Me.gb個人情報保護用印刷, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.GroupBox6, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.gb枠外作成年月日, 0)
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.gb作成者.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents MyComboBox自社事業所名称リスト1 As FirstCareV5.MyComboBox自社事業所名称リスト
End Class
