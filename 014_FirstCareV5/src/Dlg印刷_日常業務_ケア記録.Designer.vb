<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg印刷_日常業務_ケア記録
    Inherits AbstractDlg印刷_日常業務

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gb帳票の見出し = New System.Windows.Forms.GroupBox()
        Me.lblタイトル = New System.Windows.Forms.Label()
        Me.txtタイトル = New System.Windows.Forms.TextBox()
        Me.lbl日付 = New System.Windows.Forms.Label()
        Me.txt日付 = New System.Windows.Forms.TextBox()
        Me.lbl作成日タイトル = New System.Windows.Forms.Label()
        Me.txt作成日タイトル = New System.Windows.Forms.TextBox()
        Me.lbl作成日 = New System.Windows.Forms.Label()
        Me.date作成日 = New FirstCareV5.MyDate()
        Me.SuspendLayout()
        '
        'gb帳票の見出し
        '
        Me.Controls.Add(Me.gb帳票の見出し)
        Me.gb帳票の見出し.Location = New System.Drawing.Point(395, 12)
        Me.gb帳票の見出し.Name = "gb帳票の見出し"
        Me.gb帳票の見出し.Size = New System.Drawing.Size(295, 128)
        Me.gb帳票の見出し.Text = "帳票の見出し"
        '
        'lblタイトル
        '
        Me.gb帳票の見出し.Controls.Add(Me.lblタイトル)
        Me.lblタイトル.Location = New System.Drawing.Point(10, 23)
        Me.lblタイトル.Name = "lblタイトル"
        Me.lblタイトル.Size = New System.Drawing.Size(100, 16)
        Me.lblタイトル.Text = "帳票タイトル"
        '
        'txtタイトル
        '
        Me.gb帳票の見出し.Controls.Add(Me.txtタイトル)
        Me.txtタイトル.Location = New System.Drawing.Point(115, 20)
        Me.txtタイトル.Name = "txtタイトル"
        Me.txtタイトル.Size = New System.Drawing.Size(170, 19)
        '
        'lbl日付
        '
        Me.gb帳票の見出し.Controls.Add(Me.lbl日付)
        Me.lbl日付.Location = New System.Drawing.Point(10, 49)
        Me.lbl日付.Name = "lbl日付"
        Me.lbl日付.Size = New System.Drawing.Size(100, 16)
        Me.lbl日付.Text = "記録日時の列"
        '
        'txt日付
        '
        Me.gb帳票の見出し.Controls.Add(Me.txt日付)
        Me.txt日付.Location = New System.Drawing.Point(115, 46)
        Me.txt日付.Name = "txt日付"
        Me.txt日付.Size = New System.Drawing.Size(170, 19)
        '
        'lbl作成日タイトル
        '
        Me.gb帳票の見出し.Controls.Add(Me.lbl作成日タイトル)
        Me.lbl作成日タイトル.Location = New System.Drawing.Point(10, 75)
        Me.lbl作成日タイトル.Name = "lbl作成日タイトル"
        Me.lbl作成日タイトル.Size = New System.Drawing.Size(100, 16)
        Me.lbl作成日タイトル.Text = "作成日の見出し"
        '
        'txt作成日タイトル
        '
        Me.gb帳票の見出し.Controls.Add(Me.txt作成日タイトル)
        Me.txt作成日タイトル.Location = New System.Drawing.Point(115, 72)
        Me.txt作成日タイトル.Name = "txt作成日タイトル"
        Me.txt作成日タイトル.Size = New System.Drawing.Size(170, 19)
        '
        'lbl作成日
        '
        Me.gb帳票の見出し.Controls.Add(Me.lbl作成日)
        Me.lbl作成日.Location = New System.Drawing.Point(10, 101)
        Me.lbl作成日.Name = "lbl作成日"
        Me.lbl作成日.Size = New System.Drawing.Size(100, 16)
        Me.lbl作成日.Text = "作成日"
        '
        'date作成日
        '
        Me.gb帳票の見出し.Controls.Add(Me.date作成日)
        Me.date作成日.Location = New System.Drawing.Point(115, 98)
        Me.date作成日.Name = "date作成日"
        Me.date作成日.Size = New System.Drawing.Size(170, 22)
        Me.ClientSize = New System.Drawing.Size(700, 150)
        Me.Name = "Dlg印刷_日常業務_ケア記録"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gb帳票の見出し As System.Windows.Forms.GroupBox
    Friend WithEvents lblタイトル As System.Windows.Forms.Label
    Friend WithEvents txtタイトル As System.Windows.Forms.TextBox
    Friend WithEvents lbl日付 As System.Windows.Forms.Label
    Friend WithEvents txt日付 As System.Windows.Forms.TextBox
    Friend WithEvents lbl作成日タイトル As System.Windows.Forms.Label
    Friend WithEvents txt作成日タイトル As System.Windows.Forms.TextBox
    Friend WithEvents lbl作成日 As System.Windows.Forms.Label
    Friend WithEvents date作成日 As FirstCareV5.MyDate
End Class
