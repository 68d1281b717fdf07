Imports FirstCareV5
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ケア記録行表示Ctl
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl記録日時 = New System.Windows.Forms.Label
        Me.lblサービス種類 = New System.Windows.Forms.Label
        Me.lbl分類 = New System.Windows.Forms.Label
        Me.lbl報告者 = New System.Windows.Forms.Label
        Me.txtDummy = New System.Windows.Forms.TextBox
        Me.rtxt内容 = New FirstCareV5.myRichTextBox
        Me.MyImage1 = New FirstCareV5.MyImage
        Me.SuspendLayout()
        '
        'lbl記録日時
        '
        Me.lbl記録日時.BackColor = System.Drawing.Color.White
        Me.lbl記録日時.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl記録日時.Location = New System.Drawing.Point(1, 1)
        Me.lbl記録日時.Name = "lbl記録日時"
        Me.lbl記録日時.Size = New System.Drawing.Size(156, 23)
        Me.lbl記録日時.TabIndex = 298
        Me.lbl記録日時.Text = "平成22年07月01日 amおやつ"
        Me.lbl記録日時.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblサービス種類
        '
        Me.lblサービス種類.BackColor = System.Drawing.Color.White
        Me.lblサービス種類.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblサービス種類.Location = New System.Drawing.Point(849, 1)
        Me.lblサービス種類.Name = "lblサービス種類"
        Me.lblサービス種類.Size = New System.Drawing.Size(95, 23)
        Me.lblサービス種類.TabIndex = 302
        Me.lblサービス種類.Text = "１２３４５６７"
        Me.lblサービス種類.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl分類
        '
        Me.lbl分類.BackColor = System.Drawing.Color.White
        Me.lbl分類.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl分類.Location = New System.Drawing.Point(158, 1)
        Me.lbl分類.Name = "lbl分類"
        Me.lbl分類.Size = New System.Drawing.Size(130, 23)
        Me.lbl分類.TabIndex = 299
        Me.lbl分類.Text = "１２３４５６７８９０"
        Me.lbl分類.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl報告者
        '
        Me.lbl報告者.BackColor = System.Drawing.Color.White
        Me.lbl報告者.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl報告者.Location = New System.Drawing.Point(755, 1)
        Me.lbl報告者.Name = "lbl報告者"
        Me.lbl報告者.Size = New System.Drawing.Size(93, 23)
        Me.lbl報告者.TabIndex = 301
        Me.lbl報告者.Text = "１２３４５６７"
        Me.lbl報告者.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDummy
        '
        Me.txtDummy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtDummy.Location = New System.Drawing.Point(3, 3)
        Me.txtDummy.Name = "txtDummy"
        Me.txtDummy.ReadOnly = True
        Me.txtDummy.Size = New System.Drawing.Size(100, 19)
        Me.txtDummy.TabIndex = 304
        '
        'rtxt内容
        '
        Me.rtxt内容.BackColor = System.Drawing.Color.White
        Me.rtxt内容.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxt内容.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.rtxt内容.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rtxt内容.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rtxt内容.KaigyoMode = True
        Me.rtxt内容.Location = New System.Drawing.Point(289, 1)
        Me.rtxt内容.Name = "rtxt内容"
        Me.rtxt内容.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtxt内容.Size = New System.Drawing.Size(465, 23)
        Me.rtxt内容.TabIndex = 303
        Me.rtxt内容.Text = ""
        Me.rtxt内容.WordWrap = False
        '
        'MyImage1
        '
        Me.MyImage1._IsOrg拡大率 = False
        Me.MyImage1._IsThumbnail = True
        Me.MyImage1._Isコンテクスト非表示 = True
        Me.MyImage1._Isサイズ変換 = False
        Me.MyImage1._Jpeg形式で保存 = False
        Me.MyImage1._MyOrgImage = Nothing
        Me.MyImage1._初期表示Image = Nothing
        Me.MyImage1._変換サイズHeight = 768
        Me.MyImage1._変換サイズWidth = 1024
        Me.MyImage1.Isドラッグアンドドロップ開始サポート = False
        Me.MyImage1.Location = New System.Drawing.Point(7, 3)
        Me.MyImage1.Name = "MyImage1"
        Me.MyImage1.Size = New System.Drawing.Size(106, 19)
        Me.MyImage1.TabIndex = 305
        '
        'ケア記録行表示Ctl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.Controls.Add(Me.lblサービス種類)
        Me.Controls.Add(Me.lbl報告者)
        Me.Controls.Add(Me.rtxt内容)
        Me.Controls.Add(Me.lbl記録日時)
        Me.Controls.Add(Me.MyImage1)
        Me.Controls.Add(Me.lbl分類)
        Me.Controls.Add(Me.txtDummy)
        Me.Name = "ケア記録行表示Ctl"
        Me.Size = New System.Drawing.Size(945, 25)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl記録日時 As System.Windows.Forms.Label
    Friend WithEvents lblサービス種類 As System.Windows.Forms.Label
    Friend WithEvents lbl分類 As System.Windows.Forms.Label
    Friend WithEvents lbl報告者 As System.Windows.Forms.Label
    Friend WithEvents rtxt内容 As FirstCareV5.myRichTextBox
    Friend WithEvents txtDummy As System.Windows.Forms.TextBox
    Friend WithEvents MyImage1 As FirstCareV5.MyImage

End Class
