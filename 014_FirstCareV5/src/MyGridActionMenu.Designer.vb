<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MyGridActionMenu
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tlpWhole = New System.Windows.Forms.TableLayoutPanel()
        Me.btn文字入力 = New System.Windows.Forms.Button()
        Me.btn下線自動 = New System.Windows.Forms.Button()
        Me.btn文字サイズ自動 = New System.Windows.Forms.Button()
        Me.btn上移動 = New System.Windows.Forms.Button()
        Me.btn行挿入 = New System.Windows.Forms.Button()
        Me.btn下線太細 = New System.Windows.Forms.Button()
        Me.btn文字サイズ大小 = New System.Windows.Forms.Button()
        Me.btn下移動 = New System.Windows.Forms.Button()
        Me.btn行追加 = New System.Windows.Forms.Button()
        Me.btn行削除 = New System.Windows.Forms.Button()
        Me.visibleTimer = New System.Windows.Forms.Timer(Me.components)
        Me.tlpWhole.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpWhole
        '
        Me.tlpWhole.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.tlpWhole.ColumnCount = 4
        Me.tlpWhole.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpWhole.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpWhole.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpWhole.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpWhole.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpWhole.Controls.Add(Me.btn文字入力, 0, 0)
        Me.tlpWhole.Controls.Add(Me.btn下線自動, 0, 1)
        Me.tlpWhole.Controls.Add(Me.btn文字サイズ自動, 1, 1)
        Me.tlpWhole.Controls.Add(Me.btn上移動, 2, 1)
        Me.tlpWhole.Controls.Add(Me.btn行挿入, 3, 0)
        Me.tlpWhole.Controls.Add(Me.btn下線太細, 0, 2)
        Me.tlpWhole.Controls.Add(Me.btn文字サイズ大小, 1, 2)
        Me.tlpWhole.Controls.Add(Me.btn下移動, 2, 2)
        Me.tlpWhole.Controls.Add(Me.btn行追加, 3, 1)
        Me.tlpWhole.Controls.Add(Me.btn行削除, 3, 2)
        Me.tlpWhole.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpWhole.Location = New System.Drawing.Point(0, 0)
        Me.tlpWhole.Name = "tlpWhole"
        Me.tlpWhole.RowCount = 3
        Me.tlpWhole.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpWhole.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpWhole.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpWhole.Size = New System.Drawing.Size(420, 83)
        Me.tlpWhole.TabIndex = 0
        '
        'btn文字入力
        '
        Me.btn文字入力.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn文字入力.Location = New System.Drawing.Point(3, 3)
        Me.btn文字入力.Name = "btn文字入力"
        Me.btn文字入力.Size = New System.Drawing.Size(99, 21)
        Me.btn文字入力.TabIndex = 10
        Me.btn文字入力.Text = "文字入力"
        Me.btn文字入力.UseVisualStyleBackColor = True
        '
        'btn下線自動
        '
        Me.btn下線自動.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn下線自動.Location = New System.Drawing.Point(3, 30)
        Me.btn下線自動.Name = "btn下線自動"
        Me.btn下線自動.Size = New System.Drawing.Size(99, 21)
        Me.btn下線自動.TabIndex = 0
        Me.btn下線自動.Text = MyGridActionMenu.下線自動Caption
        Me.btn下線自動.UseVisualStyleBackColor = True
        '
        'btn文字サイズ自動
        '
        Me.btn文字サイズ自動.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn文字サイズ自動.Location = New System.Drawing.Point(108, 30)
        Me.btn文字サイズ自動.Name = "btn文字サイズ自動"
        Me.btn文字サイズ自動.Size = New System.Drawing.Size(99, 21)
        Me.btn文字サイズ自動.TabIndex = 2
        Me.btn文字サイズ自動.Text = MyGridActionMenu.文字サイズ自動Caption
        Me.btn文字サイズ自動.UseVisualStyleBackColor = True
        '
        'btn上移動
        '
        Me.btn上移動.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn上移動.Location = New System.Drawing.Point(213, 30)
        Me.btn上移動.Name = "btn上移動"
        Me.btn上移動.Size = New System.Drawing.Size(99, 21)
        Me.btn上移動.TabIndex = 4
        Me.btn上移動.Text = "上へ移動"
        Me.btn上移動.UseVisualStyleBackColor = True
        '
        'btn行挿入
        '
        Me.btn行挿入.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn行挿入.Location = New System.Drawing.Point(318, 3)
        Me.btn行挿入.Name = "btn行挿入"
        Me.btn行挿入.Size = New System.Drawing.Size(99, 21)
        Me.btn行挿入.TabIndex = 6
        Me.btn行挿入.Text = "行挿入"
        Me.btn行挿入.UseVisualStyleBackColor = True
        '
        'btn下線太細
        '
        Me.btn下線太細.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn下線太細.Location = New System.Drawing.Point(3, 57)
        Me.btn下線太細.Name = "btn下線太細"
        Me.btn下線太細.Size = New System.Drawing.Size(99, 23)
        Me.btn下線太細.TabIndex = 1
        Me.btn下線太細.Text = MyGridActionMenu.下線太Caption
        Me.btn下線太細.UseVisualStyleBackColor = True
        '
        'btn文字サイズ大小
        '
        Me.btn文字サイズ大小.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn文字サイズ大小.Location = New System.Drawing.Point(108, 57)
        Me.btn文字サイズ大小.Name = "btn文字サイズ大小"
        Me.btn文字サイズ大小.Size = New System.Drawing.Size(99, 23)
        Me.btn文字サイズ大小.TabIndex = 3
        Me.btn文字サイズ大小.Text = MyGridActionMenu.文字サイズ大Caption
        Me.btn文字サイズ大小.UseVisualStyleBackColor = True
        '
        'btn下移動
        '
        Me.btn下移動.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn下移動.Location = New System.Drawing.Point(213, 57)
        Me.btn下移動.Name = "btn下移動"
        Me.btn下移動.Size = New System.Drawing.Size(99, 23)
        Me.btn下移動.TabIndex = 5
        Me.btn下移動.Text = "下へ移動"
        Me.btn下移動.UseVisualStyleBackColor = True
        '
        'btn行追加
        '
        Me.btn行追加.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn行追加.Location = New System.Drawing.Point(318, 30)
        Me.btn行追加.Name = "btn行追加"
        Me.btn行追加.Size = New System.Drawing.Size(99, 21)
        Me.btn行追加.TabIndex = 7
        Me.btn行追加.Text = "行追加"
        Me.btn行追加.UseVisualStyleBackColor = True
        '
        'btn行削除
        '
        Me.btn行削除.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn行削除.Location = New System.Drawing.Point(318, 57)
        Me.btn行削除.Name = "btn行削除"
        Me.btn行削除.Size = New System.Drawing.Size(99, 23)
        Me.btn行削除.TabIndex = 8
        Me.btn行削除.Text = "行削除"
        Me.btn行削除.UseVisualStyleBackColor = True
        '
        'visibleTimer
        '
        Me.visibleTimer.Interval = 60000
        '
        'MyGridActionMenu
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.tlpWhole)
        Me.Name = "MyGridActionMenu"
        Me.Size = New System.Drawing.Size(420, 83)
        Me.tlpWhole.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tlpWhole As TableLayoutPanel
    Friend WithEvents btn下線自動 As Button
    Friend WithEvents btn下線太細 As Button
    Friend WithEvents btn文字サイズ大小 As Button
    Friend WithEvents btn上移動 As Button
    Friend WithEvents btn下移動 As Button
    Friend WithEvents btn行挿入 As Button
    Friend WithEvents btn行追加 As Button
    Friend WithEvents btn文字サイズ自動 As Button
    Friend WithEvents btn行削除 As Button
    Friend WithEvents visibleTimer As Timer
    Friend WithEvents btn文字入力 As Button
End Class
