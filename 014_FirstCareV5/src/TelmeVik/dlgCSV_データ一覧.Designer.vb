Imports FirstCareV5
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgCSV_データ一覧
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.btnSaveCsv = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.lbl実行結果 = New System.Windows.Forms.Label()
        Me.lbl出力日時 = New System.Windows.Forms.Label()
        Me.lbl対象年月日 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel13.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.42328!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.22222!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 446.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.20749!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.05475!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSaveCsv, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button2, 2, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 542)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(824, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(746, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 3
        Me.Cancel_Button.Text = "閉じる"
        '
        'btnSaveCsv
        '
        Me.btnSaveCsv.Location = New System.Drawing.Point(3, 3)
        Me.btnSaveCsv.Name = "btnSaveCsv"
        Me.btnSaveCsv.Size = New System.Drawing.Size(107, 21)
        Me.btnSaveCsv.TabIndex = 4
        Me.btnSaveCsv.Text = "CSVファイル保存"
        Me.btnSaveCsv.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(202, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(107, 21)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "集計情報"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel13.Controls.Add(Me.lbl実行結果)
        Me.Panel13.Controls.Add(Me.lbl出力日時)
        Me.Panel13.Controls.Add(Me.lbl対象年月日)
        Me.Panel13.Location = New System.Drawing.Point(10, 11)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(815, 37)
        Me.Panel13.TabIndex = 545
        '
        'lbl実行結果
        '
        Me.lbl実行結果.AutoSize = True
        Me.lbl実行結果.BackColor = System.Drawing.Color.Transparent
        Me.lbl実行結果.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl実行結果.ForeColor = System.Drawing.Color.White
        Me.lbl実行結果.Location = New System.Drawing.Point(450, 11)
        Me.lbl実行結果.Name = "lbl実行結果"
        Me.lbl実行結果.Size = New System.Drawing.Size(59, 13)
        Me.lbl実行結果.TabIndex = 518
        Me.lbl実行結果.Text = "実行結果"
        '
        'lbl出力日時
        '
        Me.lbl出力日時.AutoSize = True
        Me.lbl出力日時.BackColor = System.Drawing.Color.Transparent
        Me.lbl出力日時.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl出力日時.ForeColor = System.Drawing.Color.White
        Me.lbl出力日時.Location = New System.Drawing.Point(143, 11)
        Me.lbl出力日時.Name = "lbl出力日時"
        Me.lbl出力日時.Size = New System.Drawing.Size(97, 13)
        Me.lbl出力日時.TabIndex = 517
        Me.lbl出力日時.Text = "アップロード日時："
        '
        'lbl対象年月日
        '
        Me.lbl対象年月日.AutoSize = True
        Me.lbl対象年月日.BackColor = System.Drawing.Color.Transparent
        Me.lbl対象年月日.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl対象年月日.ForeColor = System.Drawing.Color.White
        Me.lbl対象年月日.Location = New System.Drawing.Point(11, 8)
        Me.lbl対象年月日.Name = "lbl対象年月日"
        Me.lbl対象年月日.Size = New System.Drawing.Size(72, 16)
        Me.lbl対象年月日.TabIndex = 516
        Me.lbl対象年月日.Text = "対象年月"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(12, 71)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowTemplate.Height = 21
        Me.DataGridView1.Size = New System.Drawing.Size(813, 455)
        Me.DataGridView1.TabIndex = 546
        '
        'dlgCSV_データ一覧
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(844, 580)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MinimizeBox = False
        Me.Name = "dlgCSV_データ一覧"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CSVデータ詳細一覧"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents lbl出力日時 As System.Windows.Forms.Label
    Friend WithEvents lbl対象年月日 As System.Windows.Forms.Label
    Friend WithEvents btnSaveCsv As Button
    Friend WithEvents lbl実行結果 As Label
    Friend WithEvents Button2 As Button
End Class
