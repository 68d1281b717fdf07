<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class d平成30年度版一括請求計算表示
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblバージョン番号あり = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btn一括計算を行う = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btn後で行う = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(1, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(473, 24)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "ファーストケア最新版のご利用について"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblバージョン番号あり
        '
        Me.lblバージョン番号あり.AutoSize = True
        Me.lblバージョン番号あり.BackColor = System.Drawing.Color.Transparent
        Me.lblバージョン番号あり.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblバージョン番号あり.ForeColor = System.Drawing.Color.Black
        Me.lblバージョン番号あり.Location = New System.Drawing.Point(12, 76)
        Me.lblバージョン番号あり.Name = "lblバージョン番号あり"
        Me.lblバージョン番号あり.Size = New System.Drawing.Size(311, 16)
        Me.lblバージョン番号あり.TabIndex = 2
        Me.lblバージョン番号あり.Text = "ファーストケアV@を正しくご利用いただくために"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(13, 139)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(447, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "同一建物減算の単位数が合計に含まれない不具合が発生しておりました。"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(13, 158)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(452, 15)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "これに伴い予定一覧表示・実績一覧表示の単位数と金額を正しく表示する"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(13, 177)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(262, 15)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "ために全利用者様の請求計算を行います。"
        '
        'btn一括計算を行う
        '
        Me.btn一括計算を行う.Location = New System.Drawing.Point(60, 306)
        Me.btn一括計算を行う.Name = "btn一括計算を行う"
        Me.btn一括計算を行う.Size = New System.Drawing.Size(140, 23)
        Me.btn一括計算を行う.TabIndex = 6
        Me.btn一括計算を行う.Text = "一括計算を行う"
        Me.btn一括計算を行う.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(12, 103)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(259, 16)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "全利用者様の請求計算を行います。"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(13, 224)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(318, 15)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "　　可能であれば、親機で一括計算を行ってください。"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(13, 206)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(333, 15)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "※ 利用者人数により、時間がかかる場合がございます。"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(13, 250)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(312, 15)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "※ 差異を把握する場合は、「後で行う」をクリックし、"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(33, 270)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(289, 15)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "一覧表示画面の印刷ボタンで印刷してください。"
        '
        'btn後で行う
        '
        Me.btn後で行う.Location = New System.Drawing.Point(277, 306)
        Me.btn後で行う.Name = "btn後で行う"
        Me.btn後で行う.Size = New System.Drawing.Size(140, 23)
        Me.btn後で行う.TabIndex = 12
        Me.btn後で行う.Text = "後で行う"
        Me.btn後で行う.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(8, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(402, 24)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "必ず行って下さい！"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'd平成30年度版一括請求計算表示
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.LightPink
        Me.ClientSize = New System.Drawing.Size(475, 346)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn一括計算を行う)
        Me.Controls.Add(Me.btn後で行う)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblバージョン番号あり)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "d平成30年度版一括請求計算表示"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "平成30年度法改正版"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents lblバージョン番号あり As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents btn一括計算を行う As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents btn後で行う As Button
    Friend WithEvents Label11 As Label
End Class
