namespace FcDalriroMedicineNoteProvider.UI
{
	partial class PharmacyListForm
	{
		private System.Windows.Forms.Button pharmacyAddButton;
		private System.Windows.Forms.Button closeButton;
		private FcDalriroMedicineNoteProvider.UI.CustomDataGridView CustomDataGridView1;
		private System.Windows.Forms.DataGridViewTextBoxColumn 薬局名DataGridViewTextBoxColumn;
		private System.Windows.Forms.DataGridViewTextBoxColumn 店舗IDDataGridViewTextBoxColumn;
		private System.Windows.Forms.DataGridViewTextBoxColumn 患者番号DataGridViewTextBoxColumn;
		private System.Windows.Forms.DataGridViewTextBoxColumn 申請ステータスDataGridViewTextBoxColumn;
		private System.Windows.Forms.DataGridViewTextBoxColumn 薬局名DataGridViewTextBoxColumn1;
		private System.Windows.Forms.DataGridViewTextBoxColumn 店舗IDDataGridViewTextBoxColumn1;
		private System.Windows.Forms.DataGridViewTextBoxColumn 患者番号DataGridViewTextBoxColumn1;
		private System.Windows.Forms.DataGridViewTextBoxColumn 申請ステータスDataGridViewTextBoxColumn1;
		private System.Windows.Forms.DataGridViewTextBoxColumn 薬局名DataGridViewTextBoxColumn2;
		private System.Windows.Forms.DataGridViewTextBoxColumn 店舗IDDataGridViewTextBoxColumn2;
		private System.Windows.Forms.DataGridViewTextBoxColumn 患者番号DataGridViewTextBoxColumn2;
		private System.Windows.Forms.DataGridViewTextBoxColumn 申請ステータスDataGridViewTextBoxColumn2;
		private System.Windows.Forms.DataGridViewTextBoxColumn 薬局名DataGridViewTextBoxColumn3;
		private System.Windows.Forms.DataGridViewTextBoxColumn 店舗IDDataGridViewTextBoxColumn3;
		private System.Windows.Forms.DataGridViewTextBoxColumn 患者番号DataGridViewTextBoxColumn3;
		private System.Windows.Forms.DataGridViewTextBoxColumn 申請ステータスDataGridViewTextBoxColumn3;
		private System.Windows.Forms.DataGridViewTextBoxColumn 薬局名DataGridViewTextBoxColumn4;
		private System.Windows.Forms.DataGridViewTextBoxColumn 店舗IDDataGridViewTextBoxColumn4;
		private System.Windows.Forms.DataGridViewTextBoxColumn 患者番号DataGridViewTextBoxColumn4;
		private System.Windows.Forms.DataGridViewTextBoxColumn 申請ステータスDataGridViewTextBoxColumn4;
		private System.Windows.Forms.DataGridViewTextBoxColumn 薬局名DataGridViewTextBoxColumn5;
		private System.Windows.Forms.DataGridViewTextBoxColumn 店舗IDDataGridViewTextBoxColumn5;
		private System.Windows.Forms.DataGridViewTextBoxColumn 患者番号DataGridViewTextBoxColumn5;
		private System.Windows.Forms.DataGridViewTextBoxColumn 申請ステータスDataGridViewTextBoxColumn5;
		private System.Windows.Forms.DataGridViewTextBoxColumn 薬局名DataGridViewTextBoxColumn6;
		private System.Windows.Forms.DataGridViewTextBoxColumn 店舗IDDataGridViewTextBoxColumn6;
		private System.Windows.Forms.DataGridViewTextBoxColumn 患者番号DataGridViewTextBoxColumn6;
		private System.Windows.Forms.DataGridViewTextBoxColumn 申請ステータスDataGridViewTextBoxColumn6;
		private System.Windows.Forms.DataGridViewTextBoxColumn 薬局名DataGridViewTextBoxColumn7;
		private System.Windows.Forms.DataGridViewTextBoxColumn 店舗IDDataGridViewTextBoxColumn7;
		private System.Windows.Forms.DataGridViewTextBoxColumn 患者番号DataGridViewTextBoxColumn7;
		private System.Windows.Forms.DataGridViewTextBoxColumn 申請ステータスDataGridViewTextBoxColumn7;
		private System.Windows.Forms.DataGridViewTextBoxColumn 薬局名DataGridViewTextBoxColumn8;
		private System.Windows.Forms.DataGridViewTextBoxColumn 店舗IDDataGridViewTextBoxColumn8;
		private System.Windows.Forms.DataGridViewTextBoxColumn 患者番号DataGridViewTextBoxColumn8;
		private System.Windows.Forms.DataGridViewTextBoxColumn 申請ステータスDataGridViewTextBoxColumn8;
		private System.Windows.Forms.DataGridViewTextBoxColumn 薬局名DataGridViewTextBoxColumn9;
		private System.Windows.Forms.DataGridViewTextBoxColumn 店舗IDDataGridViewTextBoxColumn9;
		private System.Windows.Forms.DataGridViewTextBoxColumn 患者番号DataGridViewTextBoxColumn9;
		private System.Windows.Forms.DataGridViewTextBoxColumn 申請ステータスDataGridViewTextBoxColumn9;
		private System.Windows.Forms.DataGridViewTextBoxColumn 薬局名DataGridViewTextBoxColumn10;
		private System.Windows.Forms.DataGridViewTextBoxColumn 店舗IDDataGridViewTextBoxColumn10;
		private System.Windows.Forms.DataGridViewTextBoxColumn 患者番号DataGridViewTextBoxColumn10;
		private System.Windows.Forms.DataGridViewTextBoxColumn 申請ステータスDataGridViewTextBoxColumn10;
		private System.Windows.Forms.DataGridViewTextBoxColumn 薬局名DataGridViewTextBoxColumn11;
		private System.Windows.Forms.DataGridViewTextBoxColumn 店舗IDDataGridViewTextBoxColumn11;
		private System.Windows.Forms.DataGridViewTextBoxColumn 患者番号DataGridViewTextBoxColumn11;
		private System.Windows.Forms.DataGridViewTextBoxColumn 申請ステータスDataGridViewTextBoxColumn11;
		private System.Windows.Forms.DataGridViewTextBoxColumn 薬局名DataGridViewTextBoxColumn12;
		private System.Windows.Forms.DataGridViewTextBoxColumn 店舗IDDataGridViewTextBoxColumn12;
		private System.Windows.Forms.DataGridViewTextBoxColumn 患者番号DataGridViewTextBoxColumn12;
		private System.Windows.Forms.DataGridViewTextBoxColumn 申請ステータスDataGridViewTextBoxColumn12;
		private System.Windows.Forms.DataGridViewTextBoxColumn 薬局名DataGridViewTextBoxColumn13;
		private System.Windows.Forms.DataGridViewTextBoxColumn 店舗IDDataGridViewTextBoxColumn13;
		private System.Windows.Forms.DataGridViewTextBoxColumn 患者番号DataGridViewTextBoxColumn13;
		private System.Windows.Forms.DataGridViewTextBoxColumn 申請ステータスDataGridViewTextBoxColumn13;
		private System.Windows.Forms.DataGridViewTextBoxColumn 薬局名DataGridViewTextBoxColumn14;
		private System.Windows.Forms.DataGridViewTextBoxColumn 店舗IDDataGridViewTextBoxColumn14;
		private System.Windows.Forms.DataGridViewTextBoxColumn 患者番号DataGridViewTextBoxColumn14;
		private System.Windows.Forms.DataGridViewTextBoxColumn 申請ステータスDataGridViewTextBoxColumn14;
		private System.Windows.Forms.DataGridViewTextBoxColumn 薬局名DataGridViewTextBoxColumn15;
		private System.Windows.Forms.DataGridViewTextBoxColumn 店舗IDDataGridViewTextBoxColumn15;
		private System.Windows.Forms.DataGridViewTextBoxColumn 患者番号DataGridViewTextBoxColumn15;
		private System.Windows.Forms.DataGridViewTextBoxColumn 申請ステータスDataGridViewTextBoxColumn15;
		private System.Windows.Forms.DataGridViewTextBoxColumn 薬局名DataGridViewTextBoxColumn16;
		private System.Windows.Forms.DataGridViewTextBoxColumn 店舗IDDataGridViewTextBoxColumn16;
		private System.Windows.Forms.DataGridViewTextBoxColumn 患者番号DataGridViewTextBoxColumn16;
		private System.Windows.Forms.DataGridViewTextBoxColumn 申請ステータスDataGridViewTextBoxColumn16;
		private FcDalriroMedicineNoteProvider.UI.UserControls.UserDataTablePanel userDataTablePanel1;

		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.IContainer components = null;

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		/// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
		protected override void Dispose(bool disposing)
		{
			if (disposing && (components != null))
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		#region Windows Form Designer generated code

		private void InitializeComponent()
		{
		    var dataGridViewCellStyle1 = new System.Windows.Forms.DataGridViewCellStyle();
		    var dataGridViewCellStyle2 = new System.Windows.Forms.DataGridViewCellStyle();
		    this.pharmacyAddButton = new System.Windows.Forms.Button();
		    this.closeButton = new System.Windows.Forms.Button();
		    this.薬局名DataGridViewTextBoxColumn = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.店舗IDDataGridViewTextBoxColumn = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.患者番号DataGridViewTextBoxColumn = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.申請ステータスDataGridViewTextBoxColumn = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.薬局名DataGridViewTextBoxColumn1 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.店舗IDDataGridViewTextBoxColumn1 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.患者番号DataGridViewTextBoxColumn1 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.申請ステータスDataGridViewTextBoxColumn1 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.薬局名DataGridViewTextBoxColumn2 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.店舗IDDataGridViewTextBoxColumn2 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.患者番号DataGridViewTextBoxColumn2 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.申請ステータスDataGridViewTextBoxColumn2 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.薬局名DataGridViewTextBoxColumn3 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.店舗IDDataGridViewTextBoxColumn3 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.患者番号DataGridViewTextBoxColumn3 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.申請ステータスDataGridViewTextBoxColumn3 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.薬局名DataGridViewTextBoxColumn4 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.店舗IDDataGridViewTextBoxColumn4 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.患者番号DataGridViewTextBoxColumn4 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.申請ステータスDataGridViewTextBoxColumn4 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.薬局名DataGridViewTextBoxColumn5 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.店舗IDDataGridViewTextBoxColumn5 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.患者番号DataGridViewTextBoxColumn5 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.申請ステータスDataGridViewTextBoxColumn5 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.薬局名DataGridViewTextBoxColumn6 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.店舗IDDataGridViewTextBoxColumn6 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.患者番号DataGridViewTextBoxColumn6 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.申請ステータスDataGridViewTextBoxColumn6 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.薬局名DataGridViewTextBoxColumn7 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.店舗IDDataGridViewTextBoxColumn7 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.患者番号DataGridViewTextBoxColumn7 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.申請ステータスDataGridViewTextBoxColumn7 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.薬局名DataGridViewTextBoxColumn8 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.店舗IDDataGridViewTextBoxColumn8 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.患者番号DataGridViewTextBoxColumn8 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.申請ステータスDataGridViewTextBoxColumn8 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.薬局名DataGridViewTextBoxColumn9 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.店舗IDDataGridViewTextBoxColumn9 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.患者番号DataGridViewTextBoxColumn9 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.申請ステータスDataGridViewTextBoxColumn9 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.薬局名DataGridViewTextBoxColumn10 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.店舗IDDataGridViewTextBoxColumn10 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.患者番号DataGridViewTextBoxColumn10 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.申請ステータスDataGridViewTextBoxColumn10 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.薬局名DataGridViewTextBoxColumn11 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.店舗IDDataGridViewTextBoxColumn11 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.患者番号DataGridViewTextBoxColumn11 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.申請ステータスDataGridViewTextBoxColumn11 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.薬局名DataGridViewTextBoxColumn12 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.店舗IDDataGridViewTextBoxColumn12 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.患者番号DataGridViewTextBoxColumn12 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.申請ステータスDataGridViewTextBoxColumn12 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.薬局名DataGridViewTextBoxColumn13 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.店舗IDDataGridViewTextBoxColumn13 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.患者番号DataGridViewTextBoxColumn13 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.申請ステータスDataGridViewTextBoxColumn13 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.薬局名DataGridViewTextBoxColumn14 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.店舗IDDataGridViewTextBoxColumn14 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.患者番号DataGridViewTextBoxColumn14 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.申請ステータスDataGridViewTextBoxColumn14 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.薬局名DataGridViewTextBoxColumn15 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.店舗IDDataGridViewTextBoxColumn15 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.患者番号DataGridViewTextBoxColumn15 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.申請ステータスDataGridViewTextBoxColumn15 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.CustomDataGridView1 = new CustomDataGridView();
		    this.薬局名DataGridViewTextBoxColumn16 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.店舗IDDataGridViewTextBoxColumn16 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.患者番号DataGridViewTextBoxColumn16 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.申請ステータスDataGridViewTextBoxColumn16 = new System.Windows.Forms.DataGridViewTextBoxColumn();
		    this.userDataTablePanel1 = new FcDalriroMedicineNoteProvider.UI.UserControls.UserDataTablePanel();
		    ((System.ComponentModel.ISupportInitialize)(this.CustomDataGridView1)).BeginInit();
		    this.SuspendLayout();
		    // 
		    // pharmacyAddButton
		    // 
		    this.pharmacyAddButton.Location = new System.Drawing.Point(597, 61);
		    this.pharmacyAddButton.Name = "pharmacyAddButton";
		    this.pharmacyAddButton.Size = new System.Drawing.Size(146, 39);
		    this.pharmacyAddButton.TabIndex = 5;
		    this.pharmacyAddButton.Text = "かかりつけ薬局登録";
		    this.pharmacyAddButton.UseVisualStyleBackColor = true;
		    this.pharmacyAddButton.Click += new System.EventHandler(this.pharmacyAddButton_Click);
		    // 
		    // closeButton
		    // 
		    this.closeButton.Location = new System.Drawing.Point(668, 294);
		    this.closeButton.Name = "closeButton";
		    this.closeButton.Size = new System.Drawing.Size(75, 23);
		    this.closeButton.TabIndex = 6;
		    this.closeButton.Text = "閉じる";
		    this.closeButton.UseVisualStyleBackColor = true;
		    this.closeButton.Click += new System.EventHandler(this.closeButton_Click);
		    // 
		    // 薬局名DataGridViewTextBoxColumn
		    // 
		    this.薬局名DataGridViewTextBoxColumn.DataPropertyName = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn.HeaderText = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn.Name = "薬局名DataGridViewTextBoxColumn";
		    this.薬局名DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.薬局名DataGridViewTextBoxColumn.Width = 5;
		    // 
		    // 店舗IDDataGridViewTextBoxColumn
		    // 
		    this.店舗IDDataGridViewTextBoxColumn.DataPropertyName = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn.HeaderText = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn.Name = "店舗IDDataGridViewTextBoxColumn";
		    this.店舗IDDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.店舗IDDataGridViewTextBoxColumn.Width = 5;
		    // 
		    // 患者番号DataGridViewTextBoxColumn
		    // 
		    this.患者番号DataGridViewTextBoxColumn.DataPropertyName = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn.HeaderText = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn.Name = "患者番号DataGridViewTextBoxColumn";
		    this.患者番号DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.患者番号DataGridViewTextBoxColumn.Width = 5;
		    // 
		    // 申請ステータスDataGridViewTextBoxColumn
		    // 
		    this.申請ステータスDataGridViewTextBoxColumn.DataPropertyName = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn.HeaderText = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn.Name = "申請ステータスDataGridViewTextBoxColumn";
		    this.申請ステータスDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.申請ステータスDataGridViewTextBoxColumn.Width = 5;
		    // 
		    // 薬局名DataGridViewTextBoxColumn1
		    // 
		    this.薬局名DataGridViewTextBoxColumn1.DataPropertyName = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn1.HeaderText = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn1.Name = "薬局名DataGridViewTextBoxColumn1";
		    this.薬局名DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.薬局名DataGridViewTextBoxColumn1.Width = 5;
		    // 
		    // 店舗IDDataGridViewTextBoxColumn1
		    // 
		    this.店舗IDDataGridViewTextBoxColumn1.DataPropertyName = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn1.HeaderText = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn1.Name = "店舗IDDataGridViewTextBoxColumn1";
		    this.店舗IDDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.店舗IDDataGridViewTextBoxColumn1.Width = 5;
		    // 
		    // 患者番号DataGridViewTextBoxColumn1
		    // 
		    this.患者番号DataGridViewTextBoxColumn1.DataPropertyName = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn1.HeaderText = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn1.Name = "患者番号DataGridViewTextBoxColumn1";
		    this.患者番号DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.患者番号DataGridViewTextBoxColumn1.Width = 5;
		    // 
		    // 申請ステータスDataGridViewTextBoxColumn1
		    // 
		    this.申請ステータスDataGridViewTextBoxColumn1.DataPropertyName = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn1.HeaderText = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn1.Name = "申請ステータスDataGridViewTextBoxColumn1";
		    this.申請ステータスDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.申請ステータスDataGridViewTextBoxColumn1.Width = 5;
		    // 
		    // 薬局名DataGridViewTextBoxColumn2
		    // 
		    this.薬局名DataGridViewTextBoxColumn2.DataPropertyName = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn2.HeaderText = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn2.Name = "薬局名DataGridViewTextBoxColumn2";
		    this.薬局名DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.薬局名DataGridViewTextBoxColumn2.Width = 5;
		    // 
		    // 店舗IDDataGridViewTextBoxColumn2
		    // 
		    this.店舗IDDataGridViewTextBoxColumn2.DataPropertyName = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn2.HeaderText = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn2.Name = "店舗IDDataGridViewTextBoxColumn2";
		    this.店舗IDDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.店舗IDDataGridViewTextBoxColumn2.Width = 5;
		    // 
		    // 患者番号DataGridViewTextBoxColumn2
		    // 
		    this.患者番号DataGridViewTextBoxColumn2.DataPropertyName = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn2.HeaderText = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn2.Name = "患者番号DataGridViewTextBoxColumn2";
		    this.患者番号DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.患者番号DataGridViewTextBoxColumn2.Width = 5;
		    // 
		    // 申請ステータスDataGridViewTextBoxColumn2
		    // 
		    this.申請ステータスDataGridViewTextBoxColumn2.DataPropertyName = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn2.HeaderText = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn2.Name = "申請ステータスDataGridViewTextBoxColumn2";
		    this.申請ステータスDataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.申請ステータスDataGridViewTextBoxColumn2.Width = 5;
		    // 
		    // 薬局名DataGridViewTextBoxColumn3
		    // 
		    this.薬局名DataGridViewTextBoxColumn3.DataPropertyName = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn3.HeaderText = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn3.Name = "薬局名DataGridViewTextBoxColumn3";
		    this.薬局名DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.薬局名DataGridViewTextBoxColumn3.Width = 5;
		    // 
		    // 店舗IDDataGridViewTextBoxColumn3
		    // 
		    this.店舗IDDataGridViewTextBoxColumn3.DataPropertyName = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn3.HeaderText = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn3.Name = "店舗IDDataGridViewTextBoxColumn3";
		    this.店舗IDDataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.店舗IDDataGridViewTextBoxColumn3.Width = 5;
		    // 
		    // 患者番号DataGridViewTextBoxColumn3
		    // 
		    this.患者番号DataGridViewTextBoxColumn3.DataPropertyName = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn3.HeaderText = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn3.Name = "患者番号DataGridViewTextBoxColumn3";
		    this.患者番号DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.患者番号DataGridViewTextBoxColumn3.Width = 5;
		    // 
		    // 申請ステータスDataGridViewTextBoxColumn3
		    // 
		    this.申請ステータスDataGridViewTextBoxColumn3.DataPropertyName = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn3.HeaderText = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn3.Name = "申請ステータスDataGridViewTextBoxColumn3";
		    this.申請ステータスDataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.申請ステータスDataGridViewTextBoxColumn3.Width = 5;
		    // 
		    // 薬局名DataGridViewTextBoxColumn4
		    // 
		    this.薬局名DataGridViewTextBoxColumn4.DataPropertyName = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn4.HeaderText = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn4.Name = "薬局名DataGridViewTextBoxColumn4";
		    this.薬局名DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.薬局名DataGridViewTextBoxColumn4.Width = 5;
		    // 
		    // 店舗IDDataGridViewTextBoxColumn4
		    // 
		    this.店舗IDDataGridViewTextBoxColumn4.DataPropertyName = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn4.HeaderText = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn4.Name = "店舗IDDataGridViewTextBoxColumn4";
		    this.店舗IDDataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.店舗IDDataGridViewTextBoxColumn4.Width = 5;
		    // 
		    // 患者番号DataGridViewTextBoxColumn4
		    // 
		    this.患者番号DataGridViewTextBoxColumn4.DataPropertyName = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn4.HeaderText = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn4.Name = "患者番号DataGridViewTextBoxColumn4";
		    this.患者番号DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.患者番号DataGridViewTextBoxColumn4.Width = 5;
		    // 
		    // 申請ステータスDataGridViewTextBoxColumn4
		    // 
		    this.申請ステータスDataGridViewTextBoxColumn4.DataPropertyName = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn4.HeaderText = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn4.Name = "申請ステータスDataGridViewTextBoxColumn4";
		    this.申請ステータスDataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.申請ステータスDataGridViewTextBoxColumn4.Width = 5;
		    // 
		    // 薬局名DataGridViewTextBoxColumn5
		    // 
		    this.薬局名DataGridViewTextBoxColumn5.DataPropertyName = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn5.HeaderText = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn5.Name = "薬局名DataGridViewTextBoxColumn5";
		    this.薬局名DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.薬局名DataGridViewTextBoxColumn5.Width = 5;
		    // 
		    // 店舗IDDataGridViewTextBoxColumn5
		    // 
		    this.店舗IDDataGridViewTextBoxColumn5.DataPropertyName = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn5.HeaderText = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn5.Name = "店舗IDDataGridViewTextBoxColumn5";
		    this.店舗IDDataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.店舗IDDataGridViewTextBoxColumn5.Width = 5;
		    // 
		    // 患者番号DataGridViewTextBoxColumn5
		    // 
		    this.患者番号DataGridViewTextBoxColumn5.DataPropertyName = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn5.HeaderText = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn5.Name = "患者番号DataGridViewTextBoxColumn5";
		    this.患者番号DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.患者番号DataGridViewTextBoxColumn5.Width = 5;
		    // 
		    // 申請ステータスDataGridViewTextBoxColumn5
		    // 
		    this.申請ステータスDataGridViewTextBoxColumn5.DataPropertyName = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn5.HeaderText = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn5.Name = "申請ステータスDataGridViewTextBoxColumn5";
		    this.申請ステータスDataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.申請ステータスDataGridViewTextBoxColumn5.Width = 5;
		    // 
		    // 薬局名DataGridViewTextBoxColumn6
		    // 
		    this.薬局名DataGridViewTextBoxColumn6.DataPropertyName = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn6.HeaderText = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn6.Name = "薬局名DataGridViewTextBoxColumn6";
		    this.薬局名DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.薬局名DataGridViewTextBoxColumn6.Width = 5;
		    // 
		    // 店舗IDDataGridViewTextBoxColumn6
		    // 
		    this.店舗IDDataGridViewTextBoxColumn6.DataPropertyName = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn6.HeaderText = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn6.Name = "店舗IDDataGridViewTextBoxColumn6";
		    this.店舗IDDataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.店舗IDDataGridViewTextBoxColumn6.Width = 5;
		    // 
		    // 患者番号DataGridViewTextBoxColumn6
		    // 
		    this.患者番号DataGridViewTextBoxColumn6.DataPropertyName = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn6.HeaderText = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn6.Name = "患者番号DataGridViewTextBoxColumn6";
		    this.患者番号DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.患者番号DataGridViewTextBoxColumn6.Width = 5;
		    // 
		    // 申請ステータスDataGridViewTextBoxColumn6
		    // 
		    this.申請ステータスDataGridViewTextBoxColumn6.DataPropertyName = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn6.HeaderText = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn6.Name = "申請ステータスDataGridViewTextBoxColumn6";
		    this.申請ステータスDataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.申請ステータスDataGridViewTextBoxColumn6.Width = 5;
		    // 
		    // 薬局名DataGridViewTextBoxColumn7
		    // 
		    this.薬局名DataGridViewTextBoxColumn7.DataPropertyName = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn7.HeaderText = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn7.Name = "薬局名DataGridViewTextBoxColumn7";
		    this.薬局名DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.薬局名DataGridViewTextBoxColumn7.Width = 5;
		    // 
		    // 店舗IDDataGridViewTextBoxColumn7
		    // 
		    this.店舗IDDataGridViewTextBoxColumn7.DataPropertyName = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn7.HeaderText = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn7.Name = "店舗IDDataGridViewTextBoxColumn7";
		    this.店舗IDDataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.店舗IDDataGridViewTextBoxColumn7.Width = 5;
		    // 
		    // 患者番号DataGridViewTextBoxColumn7
		    // 
		    this.患者番号DataGridViewTextBoxColumn7.DataPropertyName = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn7.HeaderText = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn7.Name = "患者番号DataGridViewTextBoxColumn7";
		    this.患者番号DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.患者番号DataGridViewTextBoxColumn7.Width = 5;
		    // 
		    // 申請ステータスDataGridViewTextBoxColumn7
		    // 
		    this.申請ステータスDataGridViewTextBoxColumn7.DataPropertyName = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn7.HeaderText = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn7.Name = "申請ステータスDataGridViewTextBoxColumn7";
		    this.申請ステータスDataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.申請ステータスDataGridViewTextBoxColumn7.Width = 5;
		    // 
		    // 薬局名DataGridViewTextBoxColumn8
		    // 
		    this.薬局名DataGridViewTextBoxColumn8.DataPropertyName = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn8.HeaderText = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn8.Name = "薬局名DataGridViewTextBoxColumn8";
		    this.薬局名DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.薬局名DataGridViewTextBoxColumn8.Width = 5;
		    // 
		    // 店舗IDDataGridViewTextBoxColumn8
		    // 
		    this.店舗IDDataGridViewTextBoxColumn8.DataPropertyName = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn8.HeaderText = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn8.Name = "店舗IDDataGridViewTextBoxColumn8";
		    this.店舗IDDataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.店舗IDDataGridViewTextBoxColumn8.Width = 5;
		    // 
		    // 患者番号DataGridViewTextBoxColumn8
		    // 
		    this.患者番号DataGridViewTextBoxColumn8.DataPropertyName = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn8.HeaderText = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn8.Name = "患者番号DataGridViewTextBoxColumn8";
		    this.患者番号DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.患者番号DataGridViewTextBoxColumn8.Width = 5;
		    // 
		    // 申請ステータスDataGridViewTextBoxColumn8
		    // 
		    this.申請ステータスDataGridViewTextBoxColumn8.DataPropertyName = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn8.HeaderText = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn8.Name = "申請ステータスDataGridViewTextBoxColumn8";
		    this.申請ステータスDataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.申請ステータスDataGridViewTextBoxColumn8.Width = 5;
		    // 
		    // 薬局名DataGridViewTextBoxColumn9
		    // 
		    this.薬局名DataGridViewTextBoxColumn9.DataPropertyName = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn9.HeaderText = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn9.Name = "薬局名DataGridViewTextBoxColumn9";
		    this.薬局名DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.薬局名DataGridViewTextBoxColumn9.Width = 5;
		    // 
		    // 店舗IDDataGridViewTextBoxColumn9
		    // 
		    this.店舗IDDataGridViewTextBoxColumn9.DataPropertyName = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn9.HeaderText = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn9.Name = "店舗IDDataGridViewTextBoxColumn9";
		    this.店舗IDDataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.店舗IDDataGridViewTextBoxColumn9.Width = 5;
		    // 
		    // 患者番号DataGridViewTextBoxColumn9
		    // 
		    this.患者番号DataGridViewTextBoxColumn9.DataPropertyName = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn9.HeaderText = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn9.Name = "患者番号DataGridViewTextBoxColumn9";
		    this.患者番号DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.患者番号DataGridViewTextBoxColumn9.Width = 5;
		    // 
		    // 申請ステータスDataGridViewTextBoxColumn9
		    // 
		    this.申請ステータスDataGridViewTextBoxColumn9.DataPropertyName = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn9.HeaderText = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn9.Name = "申請ステータスDataGridViewTextBoxColumn9";
		    this.申請ステータスDataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.申請ステータスDataGridViewTextBoxColumn9.Width = 5;
		    // 
		    // 薬局名DataGridViewTextBoxColumn10
		    // 
		    this.薬局名DataGridViewTextBoxColumn10.DataPropertyName = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn10.HeaderText = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn10.Name = "薬局名DataGridViewTextBoxColumn10";
		    this.薬局名DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.薬局名DataGridViewTextBoxColumn10.Width = 5;
		    // 
		    // 店舗IDDataGridViewTextBoxColumn10
		    // 
		    this.店舗IDDataGridViewTextBoxColumn10.DataPropertyName = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn10.HeaderText = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn10.Name = "店舗IDDataGridViewTextBoxColumn10";
		    this.店舗IDDataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.店舗IDDataGridViewTextBoxColumn10.Width = 5;
		    // 
		    // 患者番号DataGridViewTextBoxColumn10
		    // 
		    this.患者番号DataGridViewTextBoxColumn10.DataPropertyName = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn10.HeaderText = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn10.Name = "患者番号DataGridViewTextBoxColumn10";
		    this.患者番号DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.患者番号DataGridViewTextBoxColumn10.Width = 5;
		    // 
		    // 申請ステータスDataGridViewTextBoxColumn10
		    // 
		    this.申請ステータスDataGridViewTextBoxColumn10.DataPropertyName = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn10.HeaderText = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn10.Name = "申請ステータスDataGridViewTextBoxColumn10";
		    this.申請ステータスDataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.申請ステータスDataGridViewTextBoxColumn10.Width = 5;
		    // 
		    // 薬局名DataGridViewTextBoxColumn11
		    // 
		    this.薬局名DataGridViewTextBoxColumn11.DataPropertyName = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn11.HeaderText = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn11.Name = "薬局名DataGridViewTextBoxColumn11";
		    this.薬局名DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.薬局名DataGridViewTextBoxColumn11.Width = 5;
		    // 
		    // 店舗IDDataGridViewTextBoxColumn11
		    // 
		    this.店舗IDDataGridViewTextBoxColumn11.DataPropertyName = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn11.HeaderText = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn11.Name = "店舗IDDataGridViewTextBoxColumn11";
		    this.店舗IDDataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.店舗IDDataGridViewTextBoxColumn11.Width = 5;
		    // 
		    // 患者番号DataGridViewTextBoxColumn11
		    // 
		    this.患者番号DataGridViewTextBoxColumn11.DataPropertyName = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn11.HeaderText = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn11.Name = "患者番号DataGridViewTextBoxColumn11";
		    this.患者番号DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.患者番号DataGridViewTextBoxColumn11.Width = 5;
		    // 
		    // 申請ステータスDataGridViewTextBoxColumn11
		    // 
		    this.申請ステータスDataGridViewTextBoxColumn11.DataPropertyName = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn11.HeaderText = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn11.Name = "申請ステータスDataGridViewTextBoxColumn11";
		    this.申請ステータスDataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.申請ステータスDataGridViewTextBoxColumn11.Width = 5;
		    // 
		    // 薬局名DataGridViewTextBoxColumn12
		    // 
		    this.薬局名DataGridViewTextBoxColumn12.DataPropertyName = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn12.HeaderText = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn12.Name = "薬局名DataGridViewTextBoxColumn12";
		    this.薬局名DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.薬局名DataGridViewTextBoxColumn12.Width = 5;
		    // 
		    // 店舗IDDataGridViewTextBoxColumn12
		    // 
		    this.店舗IDDataGridViewTextBoxColumn12.DataPropertyName = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn12.HeaderText = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn12.Name = "店舗IDDataGridViewTextBoxColumn12";
		    this.店舗IDDataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.店舗IDDataGridViewTextBoxColumn12.Width = 5;
		    // 
		    // 患者番号DataGridViewTextBoxColumn12
		    // 
		    this.患者番号DataGridViewTextBoxColumn12.DataPropertyName = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn12.HeaderText = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn12.Name = "患者番号DataGridViewTextBoxColumn12";
		    this.患者番号DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.患者番号DataGridViewTextBoxColumn12.Width = 5;
		    // 
		    // 申請ステータスDataGridViewTextBoxColumn12
		    // 
		    this.申請ステータスDataGridViewTextBoxColumn12.DataPropertyName = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn12.HeaderText = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn12.Name = "申請ステータスDataGridViewTextBoxColumn12";
		    this.申請ステータスDataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.申請ステータスDataGridViewTextBoxColumn12.Width = 5;
		    // 
		    // 薬局名DataGridViewTextBoxColumn13
		    // 
		    this.薬局名DataGridViewTextBoxColumn13.DataPropertyName = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn13.HeaderText = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn13.Name = "薬局名DataGridViewTextBoxColumn13";
		    this.薬局名DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.薬局名DataGridViewTextBoxColumn13.Width = 5;
		    // 
		    // 店舗IDDataGridViewTextBoxColumn13
		    // 
		    this.店舗IDDataGridViewTextBoxColumn13.DataPropertyName = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn13.HeaderText = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn13.Name = "店舗IDDataGridViewTextBoxColumn13";
		    this.店舗IDDataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.店舗IDDataGridViewTextBoxColumn13.Width = 5;
		    // 
		    // 患者番号DataGridViewTextBoxColumn13
		    // 
		    this.患者番号DataGridViewTextBoxColumn13.DataPropertyName = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn13.HeaderText = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn13.Name = "患者番号DataGridViewTextBoxColumn13";
		    this.患者番号DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.患者番号DataGridViewTextBoxColumn13.Width = 5;
		    // 
		    // 申請ステータスDataGridViewTextBoxColumn13
		    // 
		    this.申請ステータスDataGridViewTextBoxColumn13.DataPropertyName = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn13.HeaderText = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn13.Name = "申請ステータスDataGridViewTextBoxColumn13";
		    this.申請ステータスDataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.申請ステータスDataGridViewTextBoxColumn13.Width = 5;
		    // 
		    // 薬局名DataGridViewTextBoxColumn14
		    // 
		    this.薬局名DataGridViewTextBoxColumn14.DataPropertyName = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn14.HeaderText = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn14.Name = "薬局名DataGridViewTextBoxColumn14";
		    this.薬局名DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.薬局名DataGridViewTextBoxColumn14.Width = 5;
		    // 
		    // 店舗IDDataGridViewTextBoxColumn14
		    // 
		    this.店舗IDDataGridViewTextBoxColumn14.DataPropertyName = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn14.HeaderText = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn14.Name = "店舗IDDataGridViewTextBoxColumn14";
		    this.店舗IDDataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.店舗IDDataGridViewTextBoxColumn14.Width = 5;
		    // 
		    // 患者番号DataGridViewTextBoxColumn14
		    // 
		    this.患者番号DataGridViewTextBoxColumn14.DataPropertyName = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn14.HeaderText = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn14.Name = "患者番号DataGridViewTextBoxColumn14";
		    this.患者番号DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.患者番号DataGridViewTextBoxColumn14.Width = 5;
		    // 
		    // 申請ステータスDataGridViewTextBoxColumn14
		    // 
		    this.申請ステータスDataGridViewTextBoxColumn14.DataPropertyName = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn14.HeaderText = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn14.Name = "申請ステータスDataGridViewTextBoxColumn14";
		    this.申請ステータスDataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.申請ステータスDataGridViewTextBoxColumn14.Width = 5;
		    // 
		    // 薬局名DataGridViewTextBoxColumn15
		    // 
		    this.薬局名DataGridViewTextBoxColumn15.DataPropertyName = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn15.HeaderText = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn15.Name = "薬局名DataGridViewTextBoxColumn15";
		    this.薬局名DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.薬局名DataGridViewTextBoxColumn15.Width = 5;
		    // 
		    // 店舗IDDataGridViewTextBoxColumn15
		    // 
		    this.店舗IDDataGridViewTextBoxColumn15.DataPropertyName = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn15.HeaderText = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn15.Name = "店舗IDDataGridViewTextBoxColumn15";
		    this.店舗IDDataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.店舗IDDataGridViewTextBoxColumn15.Width = 5;
		    // 
		    // 患者番号DataGridViewTextBoxColumn15
		    // 
		    this.患者番号DataGridViewTextBoxColumn15.DataPropertyName = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn15.HeaderText = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn15.Name = "患者番号DataGridViewTextBoxColumn15";
		    this.患者番号DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.患者番号DataGridViewTextBoxColumn15.Width = 5;
		    // 
		    // 申請ステータスDataGridViewTextBoxColumn15
		    // 
		    this.申請ステータスDataGridViewTextBoxColumn15.DataPropertyName = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn15.HeaderText = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn15.Name = "申請ステータスDataGridViewTextBoxColumn15";
		    this.申請ステータスDataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.申請ステータスDataGridViewTextBoxColumn15.Width = 5;
		    // 
		    // CustomDataGridView1
		    // 
		    this.CustomDataGridView1.AllowUserToAddRows = false;
		    this.CustomDataGridView1.AllowUserToResizeColumns = false;
		    this.CustomDataGridView1.AllowUserToResizeRows = false;
		    this.CustomDataGridView1.BackgroundColor = System.Drawing.Color.DarkGray;
		    this.CustomDataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None;
		    dataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter;
		    dataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(180)))), ((int)(((byte)(213)))), ((int)(((byte)(184)))));
		    dataGridViewCellStyle1.Font = new System.Drawing.Font("MS UI Gothic", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(128)));
		    dataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText;
		    dataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight;
		    dataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText;
		    dataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.True;
		    this.CustomDataGridView1.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle1;
		    this.CustomDataGridView1.ColumnHeadersHeight = 30;
		    this.CustomDataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing;
		    dataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft;
		    dataGridViewCellStyle2.BackColor = System.Drawing.Color.White;
		    dataGridViewCellStyle2.Font = new System.Drawing.Font("MS UI Gothic", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(128)));
		    dataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText;
		    dataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White;
		    dataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText;
		    dataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.False;
		    this.CustomDataGridView1.DefaultCellStyle = dataGridViewCellStyle2;
		    this.CustomDataGridView1.EnableHeadersVisualStyles = false;
		    this.CustomDataGridView1.Location = new System.Drawing.Point(22, 115);
		    this.CustomDataGridView1.MultiSelect = false;
		    this.CustomDataGridView1.Name = "CustomDataGridView1";
		    this.CustomDataGridView1.ReadOnly = true;
		    this.CustomDataGridView1.RowHeadersVisible = false;
		    this.CustomDataGridView1.RowTemplate.Height = 21;
		    this.CustomDataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
		    this.CustomDataGridView1.Size = new System.Drawing.Size(721, 168);
		    this.CustomDataGridView1.TabIndex = 8;
		    this.CustomDataGridView1.TabStop = false;
		    this.CustomDataGridView1.CellClick += new System.Windows.Forms.DataGridViewCellEventHandler(this.CustomDataGridView1_CellClick);
		    // 
		    // 薬局名DataGridViewTextBoxColumn16
		    // 
		    this.薬局名DataGridViewTextBoxColumn16.DataPropertyName = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn16.HeaderText = "薬局名";
		    this.薬局名DataGridViewTextBoxColumn16.Name = "薬局名DataGridViewTextBoxColumn16";
		    this.薬局名DataGridViewTextBoxColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.薬局名DataGridViewTextBoxColumn16.Width = 5;
		    // 
		    // 店舗IDDataGridViewTextBoxColumn16
		    // 
		    this.店舗IDDataGridViewTextBoxColumn16.DataPropertyName = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn16.HeaderText = "店舗ID";
		    this.店舗IDDataGridViewTextBoxColumn16.Name = "店舗IDDataGridViewTextBoxColumn16";
		    this.店舗IDDataGridViewTextBoxColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.店舗IDDataGridViewTextBoxColumn16.Width = 5;
		    // 
		    // 患者番号DataGridViewTextBoxColumn16
		    // 
		    this.患者番号DataGridViewTextBoxColumn16.DataPropertyName = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn16.HeaderText = "患者番号";
		    this.患者番号DataGridViewTextBoxColumn16.Name = "患者番号DataGridViewTextBoxColumn16";
		    this.患者番号DataGridViewTextBoxColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.患者番号DataGridViewTextBoxColumn16.Width = 5;
		    // 
		    // 申請ステータスDataGridViewTextBoxColumn16
		    // 
		    this.申請ステータスDataGridViewTextBoxColumn16.DataPropertyName = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn16.HeaderText = "申請ステータス";
		    this.申請ステータスDataGridViewTextBoxColumn16.Name = "申請ステータスDataGridViewTextBoxColumn16";
		    this.申請ステータスDataGridViewTextBoxColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
		    this.申請ステータスDataGridViewTextBoxColumn16.Width = 5;
		    // 
		    // userDataTablePanel1
		    // 
		    this.userDataTablePanel1.Location = new System.Drawing.Point(22, 12);
		    this.userDataTablePanel1.Name = "userDataTablePanel1";
		    this.userDataTablePanel1.Size = new System.Drawing.Size(310, 88);
		    this.userDataTablePanel1.TabIndex = 9;
		    // 
		    // PharmacyListForm
		    // 
		    this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
		    this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
		    this.ClientSize = new System.Drawing.Size(768, 327);
		    this.Controls.Add(this.userDataTablePanel1);
		    this.Controls.Add(this.CustomDataGridView1);
		    this.Controls.Add(this.closeButton);
		    this.Controls.Add(this.pharmacyAddButton);
		    this.Name = "PharmacyListForm";
		    this.Text = "EPARKお薬情報：連携薬局一覧";
		    ((System.ComponentModel.ISupportInitialize)(this.CustomDataGridView1)).EndInit();
		    this.ResumeLayout(false);

		}
		#endregion
	}
}
