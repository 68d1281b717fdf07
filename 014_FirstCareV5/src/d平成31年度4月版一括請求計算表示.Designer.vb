<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class d平成31年度4月版一括請求計算表示
  Inherits System.Windows.Forms.Form

  'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
  <System.Diagnostics.DebuggerNonUserCode()>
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
  <System.Diagnostics.DebuggerStepThrough()>
  Private Sub InitializeComponent()
    Me.lblバージョン番号あり = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.btn確認を行う = New System.Windows.Forms.Button()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.btn後で行う = New System.Windows.Forms.Button()
    Me.Label11 = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.SuspendLayout()
    '
    'lblバージョン番号あり
    '
    Me.lblバージョン番号あり.AutoSize = True
    Me.lblバージョン番号あり.BackColor = System.Drawing.Color.Transparent
    Me.lblバージョン番号あり.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.lblバージョン番号あり.ForeColor = System.Drawing.Color.Black
    Me.lblバージョン番号あり.Location = New System.Drawing.Point(42, 37)
    Me.lblバージョン番号あり.Name = "lblバージョン番号あり"
    Me.lblバージョン番号あり.Size = New System.Drawing.Size(390, 16)
    Me.lblバージョン番号あり.TabIndex = 2
    Me.lblバージョン番号あり.Text = "平成31年4月以降は「サービス提供責任者体制の減算」"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.BackColor = System.Drawing.Color.Transparent
    Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label3.ForeColor = System.Drawing.Color.Black
    Me.Label3.Location = New System.Drawing.Point(13, 95)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(398, 15)
    Me.Label3.TabIndex = 3
    Me.Label3.Text = "平成30年4月介護報酬改定でサービス提供責任者の任用要件が"
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.BackColor = System.Drawing.Color.Transparent
    Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label4.ForeColor = System.Drawing.Color.Black
    Me.Label4.Location = New System.Drawing.Point(13, 114)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(399, 15)
    Me.Label4.TabIndex = 4
    Me.Label4.Text = "見直されました。平成31年3月末をもって経過措置期間が終了し、"
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.BackColor = System.Drawing.Color.Transparent
    Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label5.ForeColor = System.Drawing.Color.Black
    Me.Label5.Location = New System.Drawing.Point(13, 133)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(324, 15)
    Me.Label5.TabIndex = 5
    Me.Label5.Text = "「サービス提供責任者体制の減算」は廃止となります。"
    '
    'btn確認を行う
    '
    Me.btn確認を行う.Location = New System.Drawing.Point(60, 306)
    Me.btn確認を行う.Name = "btn確認を行う"
    Me.btn確認を行う.Size = New System.Drawing.Size(140, 23)
    Me.btn確認を行う.TabIndex = 6
    Me.btn確認を行う.Text = "確認を行う"
    Me.btn確認を行う.UseVisualStyleBackColor = True
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.BackColor = System.Drawing.Color.Transparent
    Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label6.ForeColor = System.Drawing.Color.Black
    Me.Label6.Location = New System.Drawing.Point(42, 61)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(136, 16)
    Me.Label6.TabIndex = 7
    Me.Label6.Text = "を算定できません。"
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.BackColor = System.Drawing.Color.Transparent
    Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label7.ForeColor = System.Drawing.Color.Black
    Me.Label7.Location = New System.Drawing.Point(13, 224)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(288, 15)
    Me.Label7.TabIndex = 8
    Me.Label7.Text = "　　可能であれば、親機で確認を行ってください。"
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
    Me.Label9.Size = New System.Drawing.Size(395, 15)
    Me.Label9.TabIndex = 10
    Me.Label9.Text = "※ 今回確認を行わない場合は、「後で行う」をクリックしてください。"
    '
    'Label10
    '
    Me.Label10.AutoSize = True
    Me.Label10.BackColor = System.Drawing.Color.Transparent
    Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label10.ForeColor = System.Drawing.Color.Black
    Me.Label10.Location = New System.Drawing.Point(33, 270)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(247, 15)
    Me.Label10.TabIndex = 11
    Me.Label10.Text = "次回起動時に確認を行うことができます。"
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
    Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label11.ForeColor = System.Drawing.Color.Red
    Me.Label11.Location = New System.Drawing.Point(8, 4)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(402, 24)
    Me.Label11.TabIndex = 13
    Me.Label11.Text = "必ず行ってください！"
    Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.BackColor = System.Drawing.Color.Transparent
    Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label1.ForeColor = System.Drawing.Color.Black
    Me.Label1.Location = New System.Drawing.Point(13, 160)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(429, 15)
    Me.Label1.TabIndex = 14
    Me.Label1.Text = "平成31年4月以降に「サービス提供責任者体制の減算」を算定している"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.BackColor = System.Drawing.Color.Transparent
    Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label2.ForeColor = System.Drawing.Color.Black
    Me.Label2.Location = New System.Drawing.Point(13, 179)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(304, 15)
    Me.Label2.TabIndex = 15
    Me.Label2.Text = "スケジュールが登録されていないか確認を行います。"
    '
    'd平成31年度4月版一括請求計算表示
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.BackColor = System.Drawing.Color.LightPink
    Me.ClientSize = New System.Drawing.Size(475, 346)
    Me.ControlBox = False
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.btn確認を行う)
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
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Name = "d平成31年度4月版一括請求計算表示"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "平成31年度4月法改正版"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents lblバージョン番号あり As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents btn確認を行う As System.Windows.Forms.Button
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents btn後で行う As System.Windows.Forms.Button
  Friend WithEvents Label11 As Label
  Friend WithEvents Label1 As Label
  Friend WithEvents Label2 As Label
End Class
