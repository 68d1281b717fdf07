<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class My初期値情報_FCP連携
    Inherits System.Windows.Forms.UserControl

    'UserControl は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlDetail = New System.Windows.Forms.Panel()
        Me.txt引数固定値5 = New System.Windows.Forms.TextBox()
        Me.cbo引数区分5 = New System.Windows.Forms.ComboBox()
        Me.txt引数名5 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt引数固定値4 = New System.Windows.Forms.TextBox()
        Me.cbo引数区分4 = New System.Windows.Forms.ComboBox()
        Me.txt引数名4 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt備考 = New System.Windows.Forms.TextBox()
        Me.Label1013 = New System.Windows.Forms.Label()
        Me.txt引数固定値3 = New System.Windows.Forms.TextBox()
        Me.cbo引数区分3 = New System.Windows.Forms.ComboBox()
        Me.txt引数名3 = New System.Windows.Forms.TextBox()
        Me.Label1012 = New System.Windows.Forms.Label()
        Me.txt引数固定値2 = New System.Windows.Forms.TextBox()
        Me.cbo引数区分2 = New System.Windows.Forms.ComboBox()
        Me.txt引数名2 = New System.Windows.Forms.TextBox()
        Me.Label1011 = New System.Windows.Forms.Label()
        Me.txt引数固定値1 = New System.Windows.Forms.TextBox()
        Me.cbo引数区分1 = New System.Windows.Forms.ComboBox()
        Me.txt引数名1 = New System.Windows.Forms.TextBox()
        Me.chk有効 = New System.Windows.Forms.CheckBox()
        Me.Label1010 = New System.Windows.Forms.Label()
        Me.txtURL = New System.Windows.Forms.TextBox()
        Me.lblURL = New System.Windows.Forms.Label()
        Me.txt連携先名称 = New System.Windows.Forms.TextBox()
        Me.lbl連携先名称 = New System.Windows.Forms.Label()
        Me.dgvFCP連携 = New System.Windows.Forms.DataGridView()
        Me.有効フラグDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colFCP連携_連携先名称 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFCP連携_URL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFCP連携_引数1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFCP連携_引数2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFCP連携_引数3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._引数名4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._引数名5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bsFCP連携 = New System.Windows.Forms.BindingSource(Me.components)
        Me.pnlEditButton = New System.Windows.Forms.Panel()
        Me.btn行更新 = New System.Windows.Forms.Button()
        Me.btn下へ移動 = New System.Windows.Forms.Button()
        Me.btn上へ移動 = New System.Windows.Forms.Button()
        Me.btn行追加 = New System.Windows.Forms.Button()
        Me.btn行削除 = New System.Windows.Forms.Button()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlDetail.SuspendLayout()
        CType(Me.dgvFCP連携, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsFCP連携, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEditButton.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlDetail
        '
        Me.pnlDetail.Controls.Add(Me.txt引数固定値5)
        Me.pnlDetail.Controls.Add(Me.cbo引数区分5)
        Me.pnlDetail.Controls.Add(Me.txt引数名5)
        Me.pnlDetail.Controls.Add(Me.Label1)
        Me.pnlDetail.Controls.Add(Me.txt引数固定値4)
        Me.pnlDetail.Controls.Add(Me.cbo引数区分4)
        Me.pnlDetail.Controls.Add(Me.txt引数名4)
        Me.pnlDetail.Controls.Add(Me.Label2)
        Me.pnlDetail.Controls.Add(Me.txt備考)
        Me.pnlDetail.Controls.Add(Me.Label1013)
        Me.pnlDetail.Controls.Add(Me.txt引数固定値3)
        Me.pnlDetail.Controls.Add(Me.cbo引数区分3)
        Me.pnlDetail.Controls.Add(Me.txt引数名3)
        Me.pnlDetail.Controls.Add(Me.Label1012)
        Me.pnlDetail.Controls.Add(Me.txt引数固定値2)
        Me.pnlDetail.Controls.Add(Me.cbo引数区分2)
        Me.pnlDetail.Controls.Add(Me.txt引数名2)
        Me.pnlDetail.Controls.Add(Me.Label1011)
        Me.pnlDetail.Controls.Add(Me.txt引数固定値1)
        Me.pnlDetail.Controls.Add(Me.cbo引数区分1)
        Me.pnlDetail.Controls.Add(Me.txt引数名1)
        Me.pnlDetail.Controls.Add(Me.chk有効)
        Me.pnlDetail.Controls.Add(Me.Label1010)
        Me.pnlDetail.Controls.Add(Me.txtURL)
        Me.pnlDetail.Controls.Add(Me.lblURL)
        Me.pnlDetail.Controls.Add(Me.txt連携先名称)
        Me.pnlDetail.Controls.Add(Me.lbl連携先名称)
        Me.pnlDetail.Location = New System.Drawing.Point(3, 229)
        Me.pnlDetail.Name = "pnlDetail"
        Me.pnlDetail.Size = New System.Drawing.Size(873, 158)
        Me.pnlDetail.TabIndex = 2
        '
        'txt引数固定値5
        '
        Me.txt引数固定値5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt引数固定値5.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt引数固定値5.Location = New System.Drawing.Point(359, 134)
        Me.txt引数固定値5.Name = "txt引数固定値5"
        Me.txt引数固定値5.Size = New System.Drawing.Size(220, 19)
        Me.txt引数固定値5.TabIndex = 24
        Me.txt引数固定値5.Tag = "引数固定値5,varchar"
        '
        'cbo引数区分5
        '
        Me.cbo引数区分5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo引数区分5.FormattingEnabled = True
        Me.cbo引数区分5.Location = New System.Drawing.Point(229, 134)
        Me.cbo引数区分5.Name = "cbo引数区分5"
        Me.cbo引数区分5.Size = New System.Drawing.Size(121, 20)
        Me.cbo引数区分5.TabIndex = 23
        Me.cbo引数区分5.Tag = "引数値区分5,int"
        '
        'txt引数名5
        '
        Me.txt引数名5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt引数名5.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt引数名5.Location = New System.Drawing.Point(42, 134)
        Me.txt引数名5.Name = "txt引数名5"
        Me.txt引数名5.Size = New System.Drawing.Size(178, 19)
        Me.txt引数名5.TabIndex = 22
        Me.txt引数名5.Tag = "引数名5,varchar,50"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1, 137)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "引数5"
        '
        'txt引数固定値4
        '
        Me.txt引数固定値4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt引数固定値4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt引数固定値4.Location = New System.Drawing.Point(359, 108)
        Me.txt引数固定値4.Name = "txt引数固定値4"
        Me.txt引数固定値4.Size = New System.Drawing.Size(220, 19)
        Me.txt引数固定値4.TabIndex = 20
        Me.txt引数固定値4.Tag = "引数固定値4,varchar"
        '
        'cbo引数区分4
        '
        Me.cbo引数区分4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo引数区分4.FormattingEnabled = True
        Me.cbo引数区分4.Location = New System.Drawing.Point(229, 108)
        Me.cbo引数区分4.Name = "cbo引数区分4"
        Me.cbo引数区分4.Size = New System.Drawing.Size(121, 20)
        Me.cbo引数区分4.TabIndex = 19
        Me.cbo引数区分4.Tag = "引数値区分4,int"
        '
        'txt引数名4
        '
        Me.txt引数名4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt引数名4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt引数名4.Location = New System.Drawing.Point(42, 108)
        Me.txt引数名4.Name = "txt引数名4"
        Me.txt引数名4.Size = New System.Drawing.Size(178, 19)
        Me.txt引数名4.TabIndex = 18
        Me.txt引数名4.Tag = "引数名4,varchar,50"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1, 111)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 12)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "引数4"
        '
        'txt備考
        '
        Me.txt備考.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt備考.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt備考.Location = New System.Drawing.Point(616, 27)
        Me.txt備考.Multiline = True
        Me.txt備考.Name = "txt備考"
        Me.txt備考.Size = New System.Drawing.Size(254, 126)
        Me.txt備考.TabIndex = 26
        Me.txt備考.Tag = "備考,varchar,400"
        '
        'Label1013
        '
        Me.Label1013.AutoSize = True
        Me.Label1013.Location = New System.Drawing.Point(588, 30)
        Me.Label1013.Name = "Label1013"
        Me.Label1013.Size = New System.Drawing.Size(29, 12)
        Me.Label1013.TabIndex = 25
        Me.Label1013.Text = "備考"
        '
        'txt引数固定値3
        '
        Me.txt引数固定値3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt引数固定値3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt引数固定値3.Location = New System.Drawing.Point(359, 82)
        Me.txt引数固定値3.Name = "txt引数固定値3"
        Me.txt引数固定値3.Size = New System.Drawing.Size(220, 19)
        Me.txt引数固定値3.TabIndex = 16
        Me.txt引数固定値3.Tag = "引数固定値3,varchar"
        '
        'cbo引数区分3
        '
        Me.cbo引数区分3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo引数区分3.FormattingEnabled = True
        Me.cbo引数区分3.Location = New System.Drawing.Point(229, 82)
        Me.cbo引数区分3.Name = "cbo引数区分3"
        Me.cbo引数区分3.Size = New System.Drawing.Size(121, 20)
        Me.cbo引数区分3.TabIndex = 15
        Me.cbo引数区分3.Tag = "引数値区分3,int"
        '
        'txt引数名3
        '
        Me.txt引数名3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt引数名3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt引数名3.Location = New System.Drawing.Point(42, 82)
        Me.txt引数名3.Name = "txt引数名3"
        Me.txt引数名3.Size = New System.Drawing.Size(178, 19)
        Me.txt引数名3.TabIndex = 14
        Me.txt引数名3.Tag = "引数名3,varchar,50"
        '
        'Label1012
        '
        Me.Label1012.AutoSize = True
        Me.Label1012.Location = New System.Drawing.Point(1, 85)
        Me.Label1012.Name = "Label1012"
        Me.Label1012.Size = New System.Drawing.Size(35, 12)
        Me.Label1012.TabIndex = 13
        Me.Label1012.Text = "引数3"
        '
        'txt引数固定値2
        '
        Me.txt引数固定値2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt引数固定値2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt引数固定値2.Location = New System.Drawing.Point(359, 56)
        Me.txt引数固定値2.Name = "txt引数固定値2"
        Me.txt引数固定値2.Size = New System.Drawing.Size(220, 19)
        Me.txt引数固定値2.TabIndex = 12
        Me.txt引数固定値2.Tag = "引数固定値2,varchar"
        '
        'cbo引数区分2
        '
        Me.cbo引数区分2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo引数区分2.FormattingEnabled = True
        Me.cbo引数区分2.Location = New System.Drawing.Point(229, 56)
        Me.cbo引数区分2.Name = "cbo引数区分2"
        Me.cbo引数区分2.Size = New System.Drawing.Size(121, 20)
        Me.cbo引数区分2.TabIndex = 11
        Me.cbo引数区分2.Tag = "引数値区分2,int"
        '
        'txt引数名2
        '
        Me.txt引数名2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt引数名2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt引数名2.Location = New System.Drawing.Point(42, 56)
        Me.txt引数名2.Name = "txt引数名2"
        Me.txt引数名2.Size = New System.Drawing.Size(178, 19)
        Me.txt引数名2.TabIndex = 10
        Me.txt引数名2.Tag = "引数名2,varchar,50"
        '
        'Label1011
        '
        Me.Label1011.AutoSize = True
        Me.Label1011.Location = New System.Drawing.Point(1, 59)
        Me.Label1011.Name = "Label1011"
        Me.Label1011.Size = New System.Drawing.Size(35, 12)
        Me.Label1011.TabIndex = 9
        Me.Label1011.Text = "引数2"
        '
        'txt引数固定値1
        '
        Me.txt引数固定値1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt引数固定値1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt引数固定値1.Location = New System.Drawing.Point(359, 30)
        Me.txt引数固定値1.Name = "txt引数固定値1"
        Me.txt引数固定値1.Size = New System.Drawing.Size(220, 19)
        Me.txt引数固定値1.TabIndex = 8
        Me.txt引数固定値1.Tag = "引数固定値1,varchar"
        '
        'cbo引数区分1
        '
        Me.cbo引数区分1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo引数区分1.FormattingEnabled = True
        Me.cbo引数区分1.Location = New System.Drawing.Point(229, 30)
        Me.cbo引数区分1.Name = "cbo引数区分1"
        Me.cbo引数区分1.Size = New System.Drawing.Size(121, 20)
        Me.cbo引数区分1.TabIndex = 7
        Me.cbo引数区分1.Tag = "引数値区分1,int"
        '
        'txt引数名1
        '
        Me.txt引数名1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt引数名1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt引数名1.Location = New System.Drawing.Point(42, 30)
        Me.txt引数名1.Name = "txt引数名1"
        Me.txt引数名1.Size = New System.Drawing.Size(178, 19)
        Me.txt引数名1.TabIndex = 6
        Me.txt引数名1.Tag = "引数名1,varchar,50"
        '
        'chk有効
        '
        Me.chk有効.AutoSize = True
        Me.chk有効.Location = New System.Drawing.Point(3, 4)
        Me.chk有効.Name = "chk有効"
        Me.chk有効.Size = New System.Drawing.Size(48, 16)
        Me.chk有効.TabIndex = 0
        Me.chk有効.Tag = "有効フラグ,varchar,1"
        Me.chk有効.Text = "有効"
        Me.chk有効.UseVisualStyleBackColor = True
        '
        'Label1010
        '
        Me.Label1010.AutoSize = True
        Me.Label1010.Location = New System.Drawing.Point(1, 33)
        Me.Label1010.Name = "Label1010"
        Me.Label1010.Size = New System.Drawing.Size(35, 12)
        Me.Label1010.TabIndex = 5
        Me.Label1010.Text = "引数1"
        '
        'txtURL
        '
        Me.txtURL.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtURL.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtURL.Location = New System.Drawing.Point(359, 2)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(511, 19)
        Me.txtURL.TabIndex = 4
        Me.txtURL.Tag = "URL,varchar"
        '
        'lblURL
        '
        Me.lblURL.AutoSize = True
        Me.lblURL.Location = New System.Drawing.Point(323, 4)
        Me.lblURL.Name = "lblURL"
        Me.lblURL.Size = New System.Drawing.Size(27, 12)
        Me.lblURL.TabIndex = 3
        Me.lblURL.Text = "URL"
        '
        'txt連携先名称
        '
        Me.txt連携先名称.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt連携先名称.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt連携先名称.Location = New System.Drawing.Point(128, 2)
        Me.txt連携先名称.Name = "txt連携先名称"
        Me.txt連携先名称.Size = New System.Drawing.Size(186, 19)
        Me.txt連携先名称.TabIndex = 2
        Me.txt連携先名称.Tag = "連携先名称,varchar,50"
        '
        'lbl連携先名称
        '
        Me.lbl連携先名称.AutoSize = True
        Me.lbl連携先名称.Location = New System.Drawing.Point(57, 5)
        Me.lbl連携先名称.Name = "lbl連携先名称"
        Me.lbl連携先名称.Size = New System.Drawing.Size(65, 12)
        Me.lbl連携先名称.TabIndex = 1
        Me.lbl連携先名称.Text = "連携先名称"
        '
        'dgvFCP連携
        '
        Me.dgvFCP連携.AllowUserToAddRows = False
        Me.dgvFCP連携.AllowUserToDeleteRows = False
        Me.dgvFCP連携.AllowUserToResizeColumns = False
        Me.dgvFCP連携.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dgvFCP連携.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvFCP連携.AutoGenerateColumns = False
        Me.dgvFCP連携.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvFCP連携.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvFCP連携.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.有効フラグDataGridViewCheckBoxColumn, Me.colFCP連携_連携先名称, Me.colFCP連携_URL, Me.colFCP連携_引数1, Me.colFCP連携_引数2, Me.colFCP連携_引数3, Me._引数名4, Me._引数名5})
        Me.dgvFCP連携.DataSource = Me.bsFCP連携
        Me.dgvFCP連携.Location = New System.Drawing.Point(3, 30)
        Me.dgvFCP連携.MultiSelect = False
        Me.dgvFCP連携.Name = "dgvFCP連携"
        Me.dgvFCP連携.RowHeadersVisible = False
        Me.dgvFCP連携.RowTemplate.Height = 21
        Me.dgvFCP連携.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvFCP連携.Size = New System.Drawing.Size(873, 182)
        Me.dgvFCP連携.TabIndex = 1
        '
        '有効フラグDataGridViewCheckBoxColumn
        '
        Me.有効フラグDataGridViewCheckBoxColumn.DataPropertyName = "_有効フラグ"
        Me.有効フラグDataGridViewCheckBoxColumn.HeaderText = "有効"
        Me.有効フラグDataGridViewCheckBoxColumn.Name = "有効フラグDataGridViewCheckBoxColumn"
        Me.有効フラグDataGridViewCheckBoxColumn.ReadOnly = True
        Me.有効フラグDataGridViewCheckBoxColumn.Width = 37
        '
        'colFCP連携_連携先名称
        '
        Me.colFCP連携_連携先名称.DataPropertyName = "_連携先名称"
        Me.colFCP連携_連携先名称.HeaderText = "連携先名称"
        Me.colFCP連携_連携先名称.Name = "colFCP連携_連携先名称"
        Me.colFCP連携_連携先名称.ReadOnly = True
        Me.colFCP連携_連携先名称.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFCP連携_連携先名称.Width = 130
        '
        'colFCP連携_URL
        '
        Me.colFCP連携_URL.DataPropertyName = "_URL"
        Me.colFCP連携_URL.HeaderText = "URL"
        Me.colFCP連携_URL.Name = "colFCP連携_URL"
        Me.colFCP連携_URL.ReadOnly = True
        Me.colFCP連携_URL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFCP連携_URL.Width = 296
        '
        'colFCP連携_引数1
        '
        Me.colFCP連携_引数1.DataPropertyName = "_引数名1"
        Me.colFCP連携_引数1.HeaderText = "引数1"
        Me.colFCP連携_引数1.Name = "colFCP連携_引数1"
        Me.colFCP連携_引数1.ReadOnly = True
        Me.colFCP連携_引数1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFCP連携_引数1.Width = 130
        '
        'colFCP連携_引数2
        '
        Me.colFCP連携_引数2.DataPropertyName = "_引数名2"
        Me.colFCP連携_引数2.HeaderText = "引数2"
        Me.colFCP連携_引数2.Name = "colFCP連携_引数2"
        Me.colFCP連携_引数2.ReadOnly = True
        Me.colFCP連携_引数2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFCP連携_引数2.Width = 130
        '
        'colFCP連携_引数3
        '
        Me.colFCP連携_引数3.DataPropertyName = "_引数名3"
        Me.colFCP連携_引数3.HeaderText = "引数3"
        Me.colFCP連携_引数3.Name = "colFCP連携_引数3"
        Me.colFCP連携_引数3.ReadOnly = True
        Me.colFCP連携_引数3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFCP連携_引数3.Width = 130
        '
        '_引数名4
        '
        Me._引数名4.DataPropertyName = "_引数名4"
        Me._引数名4.HeaderText = "引数4"
        Me._引数名4.Name = "_引数名4"
        Me._引数名4.ReadOnly = True
        Me._引数名4.Width = 130
        '
        '_引数名5
        '
        Me._引数名5.DataPropertyName = "_引数名5"
        Me._引数名5.HeaderText = "引数5"
        Me._引数名5.Name = "_引数名5"
        Me._引数名5.ReadOnly = True
        Me._引数名5.Width = 130
        '
        'bsFCP連携
        '
        Me.bsFCP連携.DataSource = GetType(FirstCareV5.cデータ_登録_初期値情報_FCP連携)
        Me.bsFCP連携.Sort = ""
        '
        'pnlEditButton
        '
        Me.pnlEditButton.Controls.Add(Me.btn行更新)
        Me.pnlEditButton.Controls.Add(Me.btn下へ移動)
        Me.pnlEditButton.Controls.Add(Me.btn上へ移動)
        Me.pnlEditButton.Controls.Add(Me.btn行追加)
        Me.pnlEditButton.Controls.Add(Me.btn行削除)
        Me.pnlEditButton.Location = New System.Drawing.Point(467, 0)
        Me.pnlEditButton.Name = "pnlEditButton"
        Me.pnlEditButton.Size = New System.Drawing.Size(409, 24)
        Me.pnlEditButton.TabIndex = 0
        '
        'btn行更新
        '
        Me.btn行更新.Location = New System.Drawing.Point(256, 0)
        Me.btn行更新.Name = "btn行更新"
        Me.btn行更新.Size = New System.Drawing.Size(74, 22)
        Me.btn行更新.TabIndex = 3
        Me.btn行更新.Tag = ""
        Me.btn行更新.Text = "確定"
        Me.btn行更新.UseVisualStyleBackColor = True
        '
        'btn下へ移動
        '
        Me.btn下へ移動.Location = New System.Drawing.Point(81, 0)
        Me.btn下へ移動.Name = "btn下へ移動"
        Me.btn下へ移動.Size = New System.Drawing.Size(74, 22)
        Me.btn下へ移動.TabIndex = 1
        Me.btn下へ移動.Tag = ""
        Me.btn下へ移動.Text = "下へ移動"
        Me.btn下へ移動.UseVisualStyleBackColor = True
        '
        'btn上へ移動
        '
        Me.btn上へ移動.Location = New System.Drawing.Point(2, 0)
        Me.btn上へ移動.Name = "btn上へ移動"
        Me.btn上へ移動.Size = New System.Drawing.Size(74, 22)
        Me.btn上へ移動.TabIndex = 0
        Me.btn上へ移動.Tag = ""
        Me.btn上へ移動.Text = "上へ移動"
        Me.btn上へ移動.UseVisualStyleBackColor = True
        '
        'btn行追加
        '
        Me.btn行追加.Location = New System.Drawing.Point(178, 0)
        Me.btn行追加.Name = "btn行追加"
        Me.btn行追加.Size = New System.Drawing.Size(74, 22)
        Me.btn行追加.TabIndex = 2
        Me.btn行追加.Tag = ""
        Me.btn行追加.Text = "行追加"
        Me.btn行追加.UseVisualStyleBackColor = True
        '
        'btn行削除
        '
        Me.btn行削除.Location = New System.Drawing.Point(334, 0)
        Me.btn行削除.Name = "btn行削除"
        Me.btn行削除.Size = New System.Drawing.Size(74, 22)
        Me.btn行削除.TabIndex = 4
        Me.btn行削除.Tag = ""
        Me.btn行削除.Text = "行削除"
        Me.btn行削除.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "_連携先名称"
        Me.DataGridViewTextBoxColumn1.FillWeight = 15.0!
        Me.DataGridViewTextBoxColumn1.HeaderText = "連携先名称"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 137
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "_URL"
        Me.DataGridViewTextBoxColumn2.FillWeight = 35.0!
        Me.DataGridViewTextBoxColumn2.HeaderText = "URL"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 321
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "_引数名1"
        Me.DataGridViewTextBoxColumn3.FillWeight = 15.0!
        Me.DataGridViewTextBoxColumn3.HeaderText = "引数1"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 137
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "_引数名2"
        Me.DataGridViewTextBoxColumn4.FillWeight = 15.0!
        Me.DataGridViewTextBoxColumn4.HeaderText = "引数2"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 138
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "_引数名3"
        Me.DataGridViewTextBoxColumn5.FillWeight = 15.0!
        Me.DataGridViewTextBoxColumn5.HeaderText = "引数3"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Width = 137
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "_引数名4"
        Me.DataGridViewTextBoxColumn6.HeaderText = "引数4"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 295
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "_引数名5"
        Me.DataGridViewTextBoxColumn7.HeaderText = "引数5"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 295
        '
        'My初期値情報_FCP連携
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlEditButton)
        Me.Controls.Add(Me.pnlDetail)
        Me.Controls.Add(Me.dgvFCP連携)
        Me.Name = "My初期値情報_FCP連携"
        Me.Size = New System.Drawing.Size(885, 391)
        Me.pnlDetail.ResumeLayout(False)
        Me.pnlDetail.PerformLayout()
        CType(Me.dgvFCP連携, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsFCP連携, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEditButton.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlDetail As System.Windows.Forms.Panel
    Friend WithEvents txt備考 As System.Windows.Forms.TextBox
    Friend WithEvents Label1013 As System.Windows.Forms.Label
    Friend WithEvents txt引数固定値3 As System.Windows.Forms.TextBox
    Friend WithEvents cbo引数区分3 As System.Windows.Forms.ComboBox
    Friend WithEvents txt引数名3 As System.Windows.Forms.TextBox
    Friend WithEvents Label1012 As System.Windows.Forms.Label
    Friend WithEvents txt引数固定値2 As System.Windows.Forms.TextBox
    Friend WithEvents cbo引数区分2 As System.Windows.Forms.ComboBox
    Friend WithEvents txt引数名2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1011 As System.Windows.Forms.Label
    Friend WithEvents txt引数固定値1 As System.Windows.Forms.TextBox
    Friend WithEvents cbo引数区分1 As System.Windows.Forms.ComboBox
    Friend WithEvents txt引数名1 As System.Windows.Forms.TextBox
    Friend WithEvents chk有効 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1010 As System.Windows.Forms.Label
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents lblURL As System.Windows.Forms.Label
    Friend WithEvents txt連携先名称 As System.Windows.Forms.TextBox
    Friend WithEvents lbl連携先名称 As System.Windows.Forms.Label
    Friend WithEvents dgvFCP連携 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bsFCP連携 As System.Windows.Forms.BindingSource
    Friend WithEvents pnlEditButton As System.Windows.Forms.Panel
    Friend WithEvents btn行更新 As System.Windows.Forms.Button
    Friend WithEvents btn下へ移動 As System.Windows.Forms.Button
    Friend WithEvents btn上へ移動 As System.Windows.Forms.Button
    Friend WithEvents btn行追加 As System.Windows.Forms.Button
    Friend WithEvents btn行削除 As System.Windows.Forms.Button
    Friend WithEvents txt引数固定値5 As System.Windows.Forms.TextBox
    Friend WithEvents cbo引数区分5 As System.Windows.Forms.ComboBox
    Friend WithEvents txt引数名5 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt引数固定値4 As System.Windows.Forms.TextBox
    Friend WithEvents cbo引数区分4 As System.Windows.Forms.ComboBox
    Friend WithEvents txt引数名4 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 有効フラグDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colFCP連携_連携先名称 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFCP連携_URL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFCP連携_引数1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFCP連携_引数2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFCP連携_引数3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _引数名4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _引数名5 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
