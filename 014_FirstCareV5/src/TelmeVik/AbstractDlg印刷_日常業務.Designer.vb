Imports FirstCareV5
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AbstractDlg印刷_日常業務
    Inherits AbstractDlg印刷_ダイアログ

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
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(278, 103)
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(178, 103)
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(12, 89)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.MyComboBox自社事業所名称リスト1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(360, 49)
        Me.GroupBox1.TabIndex = 258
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
        'AbstractDlg印刷_日常業務
        '
        Me.ClientSize = New System.Drawing.Size(386, 144)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "AbstractDlg印刷_日常業務"
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.GroupBox6, 0)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents MyComboBox自社事業所名称リスト1 As MyComboBox自社事業所名称リスト
End Class
