' Designer part of dlg日付Select, written from the controls its code and its caller use.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg日付Select
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl説明 = New System.Windows.Forms.Label()
        Me.txt元の日付 = New System.Windows.Forms.TextBox()
        Me.txt内容 = New System.Windows.Forms.TextBox()
        Me.lbl日付 = New System.Windows.Forms.Label()
        Me.myDNew_日付 = New FirstCareV5.MyDate()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl説明
        '
        Me.lbl説明.Location = New System.Drawing.Point(12, 9)
        Me.lbl説明.Name = "lbl説明"
        Me.lbl説明.Size = New System.Drawing.Size(400, 20)
        Me.lbl説明.Text = "日付を読み取れません。この問題点・解決策の日付を指定してください。"
        '
        'txt元の日付
        '
        Me.txt元の日付.Location = New System.Drawing.Point(12, 34)
        Me.txt元の日付.Name = "txt元の日付"
        Me.txt元の日付.ReadOnly = True
        Me.txt元の日付.Size = New System.Drawing.Size(400, 24)
        '
        'txt内容
        '
        Me.txt内容.Location = New System.Drawing.Point(12, 64)
        Me.txt内容.Multiline = True
        Me.txt内容.Name = "txt内容"
        Me.txt内容.ReadOnly = True
        Me.txt内容.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt内容.Size = New System.Drawing.Size(400, 120)
        '
        'lbl日付
        '
        Me.lbl日付.Location = New System.Drawing.Point(12, 196)
        Me.lbl日付.Name = "lbl日付"
        Me.lbl日付.Size = New System.Drawing.Size(60, 20)
        Me.lbl日付.Text = "日付"
        '
        'myDNew_日付
        '
        Me.myDNew_日付.Location = New System.Drawing.Point(80, 192)
        Me.myDNew_日付.Name = "myDNew_日付"
        Me.myDNew_日付.Size = New System.Drawing.Size(150, 24)
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(256, 228)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 28)
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(337, 228)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 28)
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'dlg日付Select
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(424, 268)
        Me.Controls.Add(Me.lbl説明)
        Me.Controls.Add(Me.txt元の日付)
        Me.Controls.Add(Me.txt内容)
        Me.Controls.Add(Me.lbl日付)
        Me.Controls.Add(Me.myDNew_日付)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg日付Select"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "日付の指定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl説明 As System.Windows.Forms.Label
    Friend WithEvents txt元の日付 As System.Windows.Forms.TextBox
    Friend WithEvents txt内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbl日付 As System.Windows.Forms.Label
    Friend WithEvents myDNew_日付 As FirstCareV5.MyDate
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
