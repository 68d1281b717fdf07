<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg提供サービス計画書_訪問介護指示書_短期目標選択
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.btn上書き = New System.Windows.Forms.Button()
        Me.btnキャンセル = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn追加 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.HorizontalScrollbar = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(12, 12)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.ListBox1.Size = New System.Drawing.Size(587, 244)
        Me.ListBox1.TabIndex = 0
        '
        'btn上書き
        '
        Me.btn上書き.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn上書き.Location = New System.Drawing.Point(464, 265)
        Me.btn上書き.Name = "btn上書き"
        Me.btn上書き.Size = New System.Drawing.Size(65, 22)
        Me.btn上書き.TabIndex = 3
        Me.btn上書き.Text = "上書き"
        '
        'btnキャンセル
        '
        Me.btnキャンセル.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnキャンセル.Location = New System.Drawing.Point(535, 265)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(65, 22)
        Me.btnキャンセル.TabIndex = 4
        Me.btnキャンセル.Text = "キャンセル"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(15, 264)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(360, 24)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "※クリックすると、複数選択できます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　入力でき" &
    "る最大文字数を超えた場合は入力可能な範囲で反映されます。"
        '
        'btn追加
        '
        Me.btn追加.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn追加.Location = New System.Drawing.Point(393, 265)
        Me.btn追加.Name = "btn追加"
        Me.btn追加.Size = New System.Drawing.Size(65, 22)
        Me.btn追加.TabIndex = 2
        Me.btn追加.Text = "追加"
        '
        'Dlg提供サービス計画書_訪問介護指示書_短期目標選択
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(611, 298)
        Me.Controls.Add(Me.btn追加)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnキャンセル)
        Me.Controls.Add(Me.btn上書き)
        Me.Controls.Add(Me.ListBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dlg提供サービス計画書_訪問介護指示書_短期目標選択"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "短期目標を選択"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents btn上書き As Button
    Friend WithEvents btnキャンセル As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents btn追加 As Button
End Class
