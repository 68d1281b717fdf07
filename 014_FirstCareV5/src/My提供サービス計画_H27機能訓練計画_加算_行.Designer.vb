<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class My提供サービス計画_H27機能訓練計画_加算_行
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmb目標_量 = New System.Windows.Forms.ComboBox()
        Me.cmb目標_強度 = New System.Windows.Forms.ComboBox()
        Me.lbl単位_強度 = New System.Windows.Forms.Label()
        Me.lblNo = New System.Windows.Forms.Label()
        Me.cmbList訓練内容 = New System.Windows.Forms.ComboBox()
        Me.lbl単位_量 = New System.Windows.Forms.Label()
        Me.txt留意点 = New FirstCareV5.TransTextbox()
        Me.MyHCmb主な実施者 = New FirstCareV5.MyHistoryCombo()
        Me.cmb目標_セット = New System.Windows.Forms.ComboBox()
        Me.lbl単位_セット = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 10
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 350.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 270.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 72.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 72.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 72.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 72.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 72.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 72.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 219.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.cmb目標_量, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmb目標_強度, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl単位_強度, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblNo, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbList訓練内容, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl単位_量, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txt留意点, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.MyHCmb主な実施者, 9, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmb目標_セット, 7, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl単位_セット, 8, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1322, 44)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'cmb目標_量
        '
        Me.cmb目標_量.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmb目標_量.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb目標_量.FormattingEnabled = True
        Me.cmb目標_量.Location = New System.Drawing.Point(813, 12)
        Me.cmb目標_量.Name = "cmb目標_量"
        Me.cmb目標_量.Size = New System.Drawing.Size(66, 20)
        Me.cmb目標_量.TabIndex = 5
        '
        'cmb目標_強度
        '
        Me.cmb目標_強度.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmb目標_強度.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb目標_強度.FormattingEnabled = True
        Me.cmb目標_強度.Location = New System.Drawing.Point(667, 12)
        Me.cmb目標_強度.Name = "cmb目標_強度"
        Me.cmb目標_強度.Size = New System.Drawing.Size(66, 20)
        Me.cmb目標_強度.TabIndex = 3
        '
        'lbl単位_強度
        '
        Me.lbl単位_強度.AutoSize = True
        Me.lbl単位_強度.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl単位_強度.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl単位_強度.Location = New System.Drawing.Point(740, 1)
        Me.lbl単位_強度.Name = "lbl単位_強度"
        Me.lbl単位_強度.Size = New System.Drawing.Size(66, 42)
        Me.lbl単位_強度.TabIndex = 0
        Me.lbl単位_強度.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNo
        '
        Me.lblNo.AutoSize = True
        Me.lblNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNo.Location = New System.Drawing.Point(4, 1)
        Me.lblNo.Name = "lblNo"
        Me.lblNo.Size = New System.Drawing.Size(34, 42)
        Me.lblNo.TabIndex = 0
        Me.lblNo.Tag = ""
        Me.lblNo.Text = "１"
        Me.lblNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbList訓練内容
        '
        Me.cmbList訓練内容.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbList訓練内容.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbList訓練内容.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbList訓練内容.FormattingEnabled = True
        Me.cmbList訓練内容.Location = New System.Drawing.Point(45, 12)
        Me.cmbList訓練内容.Name = "cmbList訓練内容"
        Me.cmbList訓練内容.Size = New System.Drawing.Size(344, 20)
        Me.cmbList訓練内容.TabIndex = 1
        '
        'lbl単位_量
        '
        Me.lbl単位_量.AutoSize = True
        Me.lbl単位_量.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl単位_量.Location = New System.Drawing.Point(886, 1)
        Me.lbl単位_量.Name = "lbl単位_量"
        Me.lbl単位_量.Size = New System.Drawing.Size(66, 42)
        Me.lbl単位_量.TabIndex = 9
        Me.lbl単位_量.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt留意点
        '
        Me.txt留意点._BackColor = System.Drawing.SystemColors.Window
        Me.txt留意点._hasMaxHeight = False
        Me.txt留意点._MyText = ""
        Me.txt留意点._ReadOnly = False
        Me.txt留意点.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txt留意点.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt留意点.Location = New System.Drawing.Point(396, 10)
        Me.txt留意点.MaxLength = 2000
        Me.txt留意点.Name = "txt留意点"
        Me.txt留意点.Size = New System.Drawing.Size(250, 24)
        Me.txt留意点.TabIndex = 2
        Me.txt留意点.入力行数 = 2
        Me.txt留意点.行数 = 1
        '
        'MyHCmb主な実施者
        '
        Me.MyHCmb主な実施者._MyMax漢字文字数 = 25
        Me.MyHCmb主な実施者._Myかな漢字モード = True
        Me.MyHCmb主な実施者._Myかな漢字モード_半角カタカナ固定 = False
        Me.MyHCmb主な実施者._Myツールチップ = Nothing
        Me.MyHCmb主な実施者._Myデータ取得または設定 = ""
        Me.MyHCmb主な実施者._Myヒストリ項目名 = "H27機能訓練_主な実施者_加算1"
        Me.MyHCmb主な実施者.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MyHCmb主な実施者.BackColor = System.Drawing.Color.White
        Me.MyHCmb主な実施者.Location = New System.Drawing.Point(1105, 12)
        Me.MyHCmb主な実施者.Name = "MyHCmb主な実施者"
        Me.MyHCmb主な実施者.Size = New System.Drawing.Size(194, 20)
        Me.MyHCmb主な実施者.TabIndex = 9
        '
        'cmb目標_セット
        '
        Me.cmb目標_セット.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmb目標_セット.FormattingEnabled = True
        Me.cmb目標_セット.Location = New System.Drawing.Point(959, 12)
        Me.cmb目標_セット.Name = "cmb目標_セット"
        Me.cmb目標_セット.Size = New System.Drawing.Size(66, 20)
        Me.cmb目標_セット.TabIndex = 7
        '
        'lbl単位_セット
        '
        Me.lbl単位_セット.AutoSize = True
        Me.lbl単位_セット.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl単位_セット.Location = New System.Drawing.Point(1032, 1)
        Me.lbl単位_セット.Name = "lbl単位_セット"
        Me.lbl単位_セット.Size = New System.Drawing.Size(66, 42)
        Me.lbl単位_セット.TabIndex = 8
        Me.lbl単位_セット.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'My提供サービス計画_H27機能訓練計画_加算_行
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "My提供サービス計画_H27機能訓練計画_加算_行"
        Me.Size = New System.Drawing.Size(1322, 44)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents cmbList訓練内容 As ComboBox
    Friend WithEvents lbl単位_強度 As Label
    Friend WithEvents lblNo As Label
    Friend WithEvents lbl単位_量 As Label
    Friend WithEvents MyHCmb主な実施者 As MyHistoryCombo
    Friend WithEvents txt留意点 As TransTextbox
    Friend WithEvents cmb目標_強度 As ComboBox
    Friend WithEvents cmb目標_量 As ComboBox
    Friend WithEvents cmb目標_セット As ComboBox
    Friend WithEvents lbl単位_セット As Label
End Class
