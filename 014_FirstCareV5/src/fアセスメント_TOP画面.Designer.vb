<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fアセスメント_TOP画面
    Inherits System.Windows.Forms.Form

    ' Plain form of cアセスメント_TOP画面: the title picture, the two page buttons, the description page and the
    ' statistics page (one label per count).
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btn表示内容_機能説明 = New System.Windows.Forms.Button()
        Me.btn表示内容_統計情報 = New System.Windows.Forms.Button()
        Me.zBase機能説明 = New System.Windows.Forms.Panel()
        Me.pic背景_機能説明 = New System.Windows.Forms.PictureBox()
        Me.zBase統計情報 = New System.Windows.Forms.Panel()
        Me.lblTitle人数_居宅_簡易版のみ = New System.Windows.Forms.Label()
        Me.lbl人数_居宅_簡易版のみ = New System.Windows.Forms.Label()
        Me.lblTitle人数_居宅_ガイドラインのみ = New System.Windows.Forms.Label()
        Me.lbl人数_居宅_ガイドラインのみ = New System.Windows.Forms.Label()
        Me.lblTitle人数_居宅_両方 = New System.Windows.Forms.Label()
        Me.lbl人数_居宅_両方 = New System.Windows.Forms.Label()
        Me.lblTitle人数_居宅_データなし = New System.Windows.Forms.Label()
        Me.lbl人数_居宅_データなし = New System.Windows.Forms.Label()
        Me.lblTitle人数_4ヶ月未満 = New System.Windows.Forms.Label()
        Me.lbl人数_4ヶ月未満 = New System.Windows.Forms.Label()
        Me.lblTitle人数_5ヶ月未満 = New System.Windows.Forms.Label()
        Me.lbl人数_5ヶ月未満 = New System.Windows.Forms.Label()
        Me.lblTitle人数_6ヶ月未満 = New System.Windows.Forms.Label()
        Me.lbl人数_6ヶ月未満 = New System.Windows.Forms.Label()
        Me.lblTitle人数_7ヶ月未満 = New System.Windows.Forms.Label()
        Me.lbl人数_7ヶ月未満 = New System.Windows.Forms.Label()
        Me.lblTitle人数_7ヶ月以上 = New System.Windows.Forms.Label()
        Me.lbl人数_7ヶ月以上 = New System.Windows.Forms.Label()
        Me.lblTitle人数_データなし = New System.Windows.Forms.Label()
        Me.lbl人数_データなし = New System.Windows.Forms.Label()
        Me.zBase機能説明.SuspendLayout()
        Me.zBase統計情報.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1020, 40)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'btn表示内容_統計情報
        '
        Me.btn表示内容_統計情報.Location = New System.Drawing.Point(8, 46)
        Me.btn表示内容_統計情報.Name = "btn表示内容_統計情報"
        Me.btn表示内容_統計情報.Size = New System.Drawing.Size(100, 24)
        Me.btn表示内容_統計情報.Text = "統計情報"
        '
        'btn表示内容_機能説明
        '
        Me.btn表示内容_機能説明.Location = New System.Drawing.Point(118, 46)
        Me.btn表示内容_機能説明.Name = "btn表示内容_機能説明"
        Me.btn表示内容_機能説明.Size = New System.Drawing.Size(100, 24)
        Me.btn表示内容_機能説明.Text = "機能説明"
        '
        'zBase機能説明
        '
        Me.zBase機能説明.AutoScroll = True
        Me.zBase機能説明.Location = New System.Drawing.Point(0, 76)
        Me.zBase機能説明.Name = "zBase機能説明"
        Me.zBase機能説明.Size = New System.Drawing.Size(1020, 620)
        '
        'zBase統計情報
        '
        Me.zBase統計情報.AutoScroll = True
        Me.zBase統計情報.Location = New System.Drawing.Point(0, 76)
        Me.zBase統計情報.Name = "zBase統計情報"
        Me.zBase統計情報.Size = New System.Drawing.Size(1020, 620)
        Me.zBase機能説明.Controls.Add(Me.pic背景_機能説明)
        '
        'pic背景_機能説明
        '
        Me.pic背景_機能説明.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pic背景_機能説明.Name = "pic背景_機能説明"
        Me.pic背景_機能説明.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'lblTitle人数_居宅_簡易版のみ
        '
        Me.lblTitle人数_居宅_簡易版のみ.AutoSize = True
        Me.lblTitle人数_居宅_簡易版のみ.Location = New System.Drawing.Point(20, 10)
        Me.lblTitle人数_居宅_簡易版のみ.Name = "lblTitle人数_居宅_簡易版のみ"
        Me.lblTitle人数_居宅_簡易版のみ.Text = "居宅_簡易版のみ"
        '
        'lbl人数_居宅_簡易版のみ
        '
        Me.lbl人数_居宅_簡易版のみ.Location = New System.Drawing.Point(420, 10)
        Me.lbl人数_居宅_簡易版のみ.Name = "lbl人数_居宅_簡易版のみ"
        Me.lbl人数_居宅_簡易版のみ.Size = New System.Drawing.Size(100, 18)
        Me.lbl人数_居宅_簡易版のみ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.zBase統計情報.Controls.Add(Me.lblTitle人数_居宅_簡易版のみ)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_居宅_簡易版のみ)
        '
        'lblTitle人数_居宅_ガイドラインのみ
        '
        Me.lblTitle人数_居宅_ガイドラインのみ.AutoSize = True
        Me.lblTitle人数_居宅_ガイドラインのみ.Location = New System.Drawing.Point(20, 34)
        Me.lblTitle人数_居宅_ガイドラインのみ.Name = "lblTitle人数_居宅_ガイドラインのみ"
        Me.lblTitle人数_居宅_ガイドラインのみ.Text = "居宅_ガイドラインのみ"
        '
        'lbl人数_居宅_ガイドラインのみ
        '
        Me.lbl人数_居宅_ガイドラインのみ.Location = New System.Drawing.Point(420, 34)
        Me.lbl人数_居宅_ガイドラインのみ.Name = "lbl人数_居宅_ガイドラインのみ"
        Me.lbl人数_居宅_ガイドラインのみ.Size = New System.Drawing.Size(100, 18)
        Me.lbl人数_居宅_ガイドラインのみ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.zBase統計情報.Controls.Add(Me.lblTitle人数_居宅_ガイドラインのみ)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_居宅_ガイドラインのみ)
        '
        'lblTitle人数_居宅_両方
        '
        Me.lblTitle人数_居宅_両方.AutoSize = True
        Me.lblTitle人数_居宅_両方.Location = New System.Drawing.Point(20, 58)
        Me.lblTitle人数_居宅_両方.Name = "lblTitle人数_居宅_両方"
        Me.lblTitle人数_居宅_両方.Text = "居宅_両方"
        '
        'lbl人数_居宅_両方
        '
        Me.lbl人数_居宅_両方.Location = New System.Drawing.Point(420, 58)
        Me.lbl人数_居宅_両方.Name = "lbl人数_居宅_両方"
        Me.lbl人数_居宅_両方.Size = New System.Drawing.Size(100, 18)
        Me.lbl人数_居宅_両方.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.zBase統計情報.Controls.Add(Me.lblTitle人数_居宅_両方)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_居宅_両方)
        '
        'lblTitle人数_居宅_データなし
        '
        Me.lblTitle人数_居宅_データなし.AutoSize = True
        Me.lblTitle人数_居宅_データなし.Location = New System.Drawing.Point(20, 82)
        Me.lblTitle人数_居宅_データなし.Name = "lblTitle人数_居宅_データなし"
        Me.lblTitle人数_居宅_データなし.Text = "居宅_データなし"
        '
        'lbl人数_居宅_データなし
        '
        Me.lbl人数_居宅_データなし.Location = New System.Drawing.Point(420, 82)
        Me.lbl人数_居宅_データなし.Name = "lbl人数_居宅_データなし"
        Me.lbl人数_居宅_データなし.Size = New System.Drawing.Size(100, 18)
        Me.lbl人数_居宅_データなし.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.zBase統計情報.Controls.Add(Me.lblTitle人数_居宅_データなし)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_居宅_データなし)
        '
        'lblTitle人数_4ヶ月未満
        '
        Me.lblTitle人数_4ヶ月未満.AutoSize = True
        Me.lblTitle人数_4ヶ月未満.Location = New System.Drawing.Point(20, 106)
        Me.lblTitle人数_4ヶ月未満.Name = "lblTitle人数_4ヶ月未満"
        Me.lblTitle人数_4ヶ月未満.Text = "4ヶ月未満"
        '
        'lbl人数_4ヶ月未満
        '
        Me.lbl人数_4ヶ月未満.Location = New System.Drawing.Point(420, 106)
        Me.lbl人数_4ヶ月未満.Name = "lbl人数_4ヶ月未満"
        Me.lbl人数_4ヶ月未満.Size = New System.Drawing.Size(100, 18)
        Me.lbl人数_4ヶ月未満.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.zBase統計情報.Controls.Add(Me.lblTitle人数_4ヶ月未満)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_4ヶ月未満)
        '
        'lblTitle人数_5ヶ月未満
        '
        Me.lblTitle人数_5ヶ月未満.AutoSize = True
        Me.lblTitle人数_5ヶ月未満.Location = New System.Drawing.Point(20, 130)
        Me.lblTitle人数_5ヶ月未満.Name = "lblTitle人数_5ヶ月未満"
        Me.lblTitle人数_5ヶ月未満.Text = "5ヶ月未満"
        '
        'lbl人数_5ヶ月未満
        '
        Me.lbl人数_5ヶ月未満.Location = New System.Drawing.Point(420, 130)
        Me.lbl人数_5ヶ月未満.Name = "lbl人数_5ヶ月未満"
        Me.lbl人数_5ヶ月未満.Size = New System.Drawing.Size(100, 18)
        Me.lbl人数_5ヶ月未満.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.zBase統計情報.Controls.Add(Me.lblTitle人数_5ヶ月未満)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_5ヶ月未満)
        '
        'lblTitle人数_6ヶ月未満
        '
        Me.lblTitle人数_6ヶ月未満.AutoSize = True
        Me.lblTitle人数_6ヶ月未満.Location = New System.Drawing.Point(20, 154)
        Me.lblTitle人数_6ヶ月未満.Name = "lblTitle人数_6ヶ月未満"
        Me.lblTitle人数_6ヶ月未満.Text = "6ヶ月未満"
        '
        'lbl人数_6ヶ月未満
        '
        Me.lbl人数_6ヶ月未満.Location = New System.Drawing.Point(420, 154)
        Me.lbl人数_6ヶ月未満.Name = "lbl人数_6ヶ月未満"
        Me.lbl人数_6ヶ月未満.Size = New System.Drawing.Size(100, 18)
        Me.lbl人数_6ヶ月未満.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.zBase統計情報.Controls.Add(Me.lblTitle人数_6ヶ月未満)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_6ヶ月未満)
        '
        'lblTitle人数_7ヶ月未満
        '
        Me.lblTitle人数_7ヶ月未満.AutoSize = True
        Me.lblTitle人数_7ヶ月未満.Location = New System.Drawing.Point(20, 178)
        Me.lblTitle人数_7ヶ月未満.Name = "lblTitle人数_7ヶ月未満"
        Me.lblTitle人数_7ヶ月未満.Text = "7ヶ月未満"
        '
        'lbl人数_7ヶ月未満
        '
        Me.lbl人数_7ヶ月未満.Location = New System.Drawing.Point(420, 178)
        Me.lbl人数_7ヶ月未満.Name = "lbl人数_7ヶ月未満"
        Me.lbl人数_7ヶ月未満.Size = New System.Drawing.Size(100, 18)
        Me.lbl人数_7ヶ月未満.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.zBase統計情報.Controls.Add(Me.lblTitle人数_7ヶ月未満)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_7ヶ月未満)
        '
        'lblTitle人数_7ヶ月以上
        '
        Me.lblTitle人数_7ヶ月以上.AutoSize = True
        Me.lblTitle人数_7ヶ月以上.Location = New System.Drawing.Point(20, 202)
        Me.lblTitle人数_7ヶ月以上.Name = "lblTitle人数_7ヶ月以上"
        Me.lblTitle人数_7ヶ月以上.Text = "7ヶ月以上"
        '
        'lbl人数_7ヶ月以上
        '
        Me.lbl人数_7ヶ月以上.Location = New System.Drawing.Point(420, 202)
        Me.lbl人数_7ヶ月以上.Name = "lbl人数_7ヶ月以上"
        Me.lbl人数_7ヶ月以上.Size = New System.Drawing.Size(100, 18)
        Me.lbl人数_7ヶ月以上.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.zBase統計情報.Controls.Add(Me.lblTitle人数_7ヶ月以上)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_7ヶ月以上)
        '
        'lblTitle人数_データなし
        '
        Me.lblTitle人数_データなし.AutoSize = True
        Me.lblTitle人数_データなし.Location = New System.Drawing.Point(20, 226)
        Me.lblTitle人数_データなし.Name = "lblTitle人数_データなし"
        Me.lblTitle人数_データなし.Text = "データなし"
        '
        'lbl人数_データなし
        '
        Me.lbl人数_データなし.Location = New System.Drawing.Point(420, 226)
        Me.lbl人数_データなし.Name = "lbl人数_データなし"
        Me.lbl人数_データなし.Size = New System.Drawing.Size(100, 18)
        Me.lbl人数_データなし.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.zBase統計情報.Controls.Add(Me.lblTitle人数_データなし)
        Me.zBase統計情報.Controls.Add(Me.lbl人数_データなし)
        '
        'fアセスメント_TOP画面
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1020, 700)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btn表示内容_統計情報)
        Me.Controls.Add(Me.btn表示内容_機能説明)
        Me.Controls.Add(Me.zBase統計情報)
        Me.Controls.Add(Me.zBase機能説明)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fアセスメント_TOP画面"
        Me.Text = "アセスメント"
        Me.zBase機能説明.ResumeLayout(False)
        Me.zBase統計情報.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btn表示内容_機能説明 As System.Windows.Forms.Button
    Friend WithEvents btn表示内容_統計情報 As System.Windows.Forms.Button
    Friend WithEvents zBase機能説明 As System.Windows.Forms.Panel
    Friend WithEvents pic背景_機能説明 As System.Windows.Forms.PictureBox
    Friend WithEvents zBase統計情報 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle人数_居宅_簡易版のみ As System.Windows.Forms.Label
    Friend WithEvents lbl人数_居宅_簡易版のみ As System.Windows.Forms.Label
    Friend WithEvents lblTitle人数_居宅_ガイドラインのみ As System.Windows.Forms.Label
    Friend WithEvents lbl人数_居宅_ガイドラインのみ As System.Windows.Forms.Label
    Friend WithEvents lblTitle人数_居宅_両方 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_居宅_両方 As System.Windows.Forms.Label
    Friend WithEvents lblTitle人数_居宅_データなし As System.Windows.Forms.Label
    Friend WithEvents lbl人数_居宅_データなし As System.Windows.Forms.Label
    Friend WithEvents lblTitle人数_4ヶ月未満 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_4ヶ月未満 As System.Windows.Forms.Label
    Friend WithEvents lblTitle人数_5ヶ月未満 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_5ヶ月未満 As System.Windows.Forms.Label
    Friend WithEvents lblTitle人数_6ヶ月未満 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_6ヶ月未満 As System.Windows.Forms.Label
    Friend WithEvents lblTitle人数_7ヶ月未満 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_7ヶ月未満 As System.Windows.Forms.Label
    Friend WithEvents lblTitle人数_7ヶ月以上 As System.Windows.Forms.Label
    Friend WithEvents lbl人数_7ヶ月以上 As System.Windows.Forms.Label
    Friend WithEvents lblTitle人数_データなし As System.Windows.Forms.Label
    Friend WithEvents lbl人数_データなし As System.Windows.Forms.Label
End Class
