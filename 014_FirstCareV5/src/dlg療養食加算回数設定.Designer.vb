<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg療養食加算回数設定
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
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.療養食加算View = New System.Windows.Forms.DataGridView()
        Me.日付 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.回数 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnすべて3 = New System.Windows.Forms.Button()
        Me.btnすべて2 = New System.Windows.Forms.Button()
        Me.btnすべて1 = New System.Windows.Forms.Button()
        Me.btnすべて無し = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.療養食加算View,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        Me.OK_Button.UseVisualStyleBackColor = true
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        Me.Cancel_Button.UseVisualStyleBackColor = true
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(185, 620)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(147, 29)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        '療養食加算View
        '
        Me.療養食加算View.AllowUserToAddRows = false
        Me.療養食加算View.AllowUserToDeleteRows = false
        Me.療養食加算View.AllowUserToResizeColumns = false
        Me.療養食加算View.AllowUserToResizeRows = false
        Me.療養食加算View.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.療養食加算View.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.日付, Me.回数})
        Me.療養食加算View.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.療養食加算View.Location = New System.Drawing.Point(11, 12)
        Me.療養食加算View.MultiSelect = false
        Me.療養食加算View.Name = "療養食加算View"
        Me.療養食加算View.RowHeadersVisible = false
        Me.療養食加算View.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.療養食加算View.RowTemplate.Height = 21
        Me.療養食加算View.Size = New System.Drawing.Size(237, 602)
        Me.療養食加算View.TabIndex = 3
        '
        '日付
        '
        Me.日付.HeaderText = "日付"
        Me.日付.Name = "日付"
        Me.日付.ReadOnly = true
        Me.日付.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.日付.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        '回数
        '
        Me.回数.HeaderText = "回数"
        Me.回数.MaxDropDownItems = 4
        Me.回数.Name = "回数"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "日付"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'btnすべて3
        '
        Me.btnすべて3.Location = New System.Drawing.Point(256, 12)
        Me.btnすべて3.Name = "btnすべて3"
        Me.btnすべて3.Size = New System.Drawing.Size(75, 23)
        Me.btnすべて3.TabIndex = 4
        Me.btnすべて3.Text = "すべて３回"
        Me.btnすべて3.UseVisualStyleBackColor = true
        '
        'btnすべて2
        '
        Me.btnすべて2.Location = New System.Drawing.Point(255, 41)
        Me.btnすべて2.Name = "btnすべて2"
        Me.btnすべて2.Size = New System.Drawing.Size(75, 23)
        Me.btnすべて2.TabIndex = 5
        Me.btnすべて2.Text = "すべて２回"
        Me.btnすべて2.UseVisualStyleBackColor = true
        '
        'btnすべて1
        '
        Me.btnすべて1.Location = New System.Drawing.Point(255, 70)
        Me.btnすべて1.Name = "btnすべて1"
        Me.btnすべて1.Size = New System.Drawing.Size(75, 23)
        Me.btnすべて1.TabIndex = 6
        Me.btnすべて1.Text = "すべて１回"
        Me.btnすべて1.UseVisualStyleBackColor = true
        '
        'btnすべて無し
        '
        Me.btnすべて無し.Location = New System.Drawing.Point(255, 99)
        Me.btnすべて無し.Name = "btnすべて無し"
        Me.btnすべて無し.Size = New System.Drawing.Size(75, 23)
        Me.btnすべて無し.TabIndex = 7
        Me.btnすべて無し.Text = "算定無し"
        Me.btnすべて無し.UseVisualStyleBackColor = true
        '
        'dlg療養食加算回数設定
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(337, 649)
        Me.ControlBox = false
        Me.Controls.Add(Me.btnすべて無し)
        Me.Controls.Add(Me.btnすべて1)
        Me.Controls.Add(Me.btnすべて2)
        Me.Controls.Add(Me.btnすべて3)
        Me.Controls.Add(Me.療養食加算View)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "dlg療養食加算回数設定"
        Me.ShowIcon = false
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "療養食加算食数設定"
        Me.TableLayoutPanel1.ResumeLayout(false)
        CType(Me.療養食加算View,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents 療養食加算View As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnすべて3 As System.Windows.Forms.Button
    Friend WithEvents btnすべて2 As System.Windows.Forms.Button
    Friend WithEvents btnすべて1 As System.Windows.Forms.Button
    Friend WithEvents btnすべて無し As System.Windows.Forms.Button
    Friend WithEvents 日付 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 回数 As DataGridViewComboBoxColumn
End Class
