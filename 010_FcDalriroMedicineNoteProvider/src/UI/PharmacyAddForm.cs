using System;
using System.Drawing;
using System.Windows.Forms;

using FcDalriroMedicineNoteProvider.DataAccess;
using FcDalriroMedicineNoteProvider.Model;

namespace FcDalriroMedicineNoteProvider.UI
{
    /// <summary>
    /// 薬局追加画面: かかりつけ薬局として選べる薬局(薬局店舗ID・店舗名)を登録・更新・削除する。
    /// </summary>
    public class PharmacyAddForm : BaseForm
    {
        private CustomDataGridView CustomDataGridView1;
        private Label idLabel;
        private TextBox idTextBox;
        private Label nameLabel;
        private TextBox nameTextBox;
        private Button addButton;
        private Button updateButton;
        private Button deleteButton;
        private Button closeButton;

        /// <summary>選択中の行の更新キー(未選択は空)</summary>
        private string SelectedKey = "";

        public PharmacyAddForm()
        {
            InitializeComponent();
            Text = "お薬情報：薬局追加";
            idLabel.BackColor = BaseColor;
            nameLabel.BackColor = BaseColor;
            idTextBox.BackColor = RequiredFieldColor;
            nameTextBox.BackColor = RequiredFieldColor;

            CustomDataGridView1.SetMinRowsCount(6);
            var colId = new DataGridViewTextBoxColumn { HeaderText = "薬局店舗ID" };
            var colName = new DataGridViewTextBoxColumn { HeaderText = "薬局店舗名" };
            var colKey = new DataGridViewTextBoxColumn { HeaderText = "更新キー", Visible = false };
            CustomDataGridView1.Columns.Clear();
            CustomDataGridView1.Columns.AddRange(new DataGridViewColumn[] { colId, colName, colKey });
            CustomDataGridView1.SetDisplayColumnsCount(2);
            DisplayPharmacyDataList();
        }

        /// <summary>
        /// 登録済みの薬局を一覧に表示する
        /// </summary>
        private void DisplayPharmacyDataList()
        {
            CustomDataGridView1.Rows.Clear();
            foreach (PharmacyData pharmacy in new PharmacyDataAccess().GetPharmacyDataList())
            {
                var name = string.IsNullOrEmpty(pharmacy.NameHexadecimal) ? pharmacy.Name : pharmacy.NameHexadecimal;
                CustomDataGridView1.Rows.Add(pharmacy.Id, name, pharmacy.PrimaryKey);
            }
            CustomDataGridView1.LayoutAdjustment();
            CustomDataGridView1.Columns[0].Width = 100;
            CustomDataGridView1.Columns[1].Width = 300;
            SelectedKey = "";
            idTextBox.Text = "";
            nameTextBox.Text = "";
        }

        /// <summary>
        /// 入力欄の店舗ID(数字)と店舗名。足りなければメッセージを出して false
        /// </summary>
        private bool ReadInput(out int id, out string name)
        {
            name = nameTextBox.Text.Trim();
            if (!int.TryParse(idTextBox.Text.Trim(), out id) || id <= 0)
            {
                MessageBox.Show("薬局店舗IDを数字で入力してください。");
                return false;
            }
            if (name.Length == 0)
            {
                MessageBox.Show("薬局店舗名を入力してください。");
                return false;
            }
            return true;
        }

        private void CustomDataGridView1_CellClick(object sender, DataGridViewCellEventArgs e)
        {
            if (e.RowIndex < 0) return;
            var row = CustomDataGridView1.Rows[e.RowIndex];
            SelectedKey = Convert.ToString(row.Cells[2].Value);
            idTextBox.Text = Convert.ToString(row.Cells[0].Value);
            nameTextBox.Text = Convert.ToString(row.Cells[1].Value);
        }

        private void addButton_Click(object sender, EventArgs e)
        {
            if (!ReadInput(out int id, out string name)) return;
            if (new PharmacyDataAccess().InsertPharmacyData(id, name))
            {
                result.Result = EmnResultCode.OK;
                DisplayPharmacyDataList();
            }
            else
            {
                MessageBox.Show(string.Format("薬局を登録できませんでした。(「{0}」がすでに登録済みの店舗IDでないか確認してください)", id));
            }
        }

        private void updateButton_Click(object sender, EventArgs e)
        {
            if (SelectedKey.Length == 0)
            {
                MessageBox.Show("更新する薬局を一覧から選んでください。");
                return;
            }
            if (!ReadInput(out int id, out string name)) return;
            if (new PharmacyDataAccess().UpdatePharmacyData(SelectedKey, id, name))
            {
                result.Result = EmnResultCode.OK;
                DisplayPharmacyDataList();
            }
            else
            {
                MessageBox.Show("薬局を更新できませんでした。画面を再表示し、最新の一覧を取得してください。");
            }
        }

        private void deleteButton_Click(object sender, EventArgs e)
        {
            if (SelectedKey.Length == 0)
            {
                MessageBox.Show("削除する薬局を一覧から選んでください。");
                return;
            }
            if (MessageBox.Show("薬局を削除しますか？", Text, MessageBoxButtons.YesNo) != DialogResult.Yes) return;
            if (new PharmacyDataAccess().DeletePharmacyData(SelectedKey))
            {
                result.Result = EmnResultCode.OK;
                DisplayPharmacyDataList();
            }
            else
            {
                MessageBox.Show("薬局を削除できませんでした。画面を再表示し、最新の一覧を取得してください。");
            }
        }

        private void closeButton_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void InitializeComponent()
        {
            this.CustomDataGridView1 = new CustomDataGridView();
            this.idLabel = new Label();
            this.idTextBox = new TextBox();
            this.nameLabel = new Label();
            this.nameTextBox = new TextBox();
            this.addButton = new Button();
            this.updateButton = new Button();
            this.deleteButton = new Button();
            this.closeButton = new Button();
            ((System.ComponentModel.ISupportInitialize)(this.CustomDataGridView1)).BeginInit();
            this.SuspendLayout();
            // 
            // CustomDataGridView1
            // 
            this.CustomDataGridView1.AllowUserToAddRows = false;
            this.CustomDataGridView1.AllowUserToResizeColumns = false;
            this.CustomDataGridView1.AllowUserToResizeRows = false;
            this.CustomDataGridView1.BackgroundColor = Color.DarkGray;
            this.CustomDataGridView1.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(180, 213, 184);
            this.CustomDataGridView1.EnableHeadersVisualStyles = false;
            this.CustomDataGridView1.Location = new Point(12, 12);
            this.CustomDataGridView1.MultiSelect = false;
            this.CustomDataGridView1.Name = "CustomDataGridView1";
            this.CustomDataGridView1.ReadOnly = true;
            this.CustomDataGridView1.RowHeadersVisible = false;
            this.CustomDataGridView1.ScrollBars = ScrollBars.Vertical;
            this.CustomDataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            this.CustomDataGridView1.Size = new Size(420, 170);
            this.CustomDataGridView1.CellClick += new DataGridViewCellEventHandler(this.CustomDataGridView1_CellClick);
            // 
            // idLabel
            // 
            this.idLabel.Location = new Point(12, 195);
            this.idLabel.Name = "idLabel";
            this.idLabel.Size = new Size(90, 20);
            this.idLabel.Text = "薬局店舗ID";
            this.idLabel.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // idTextBox
            // 
            this.idTextBox.Location = new Point(108, 195);
            this.idTextBox.MaxLength = 9;
            this.idTextBox.Name = "idTextBox";
            this.idTextBox.Size = new Size(100, 19);
            // 
            // nameLabel
            // 
            this.nameLabel.Location = new Point(12, 221);
            this.nameLabel.Name = "nameLabel";
            this.nameLabel.Size = new Size(90, 20);
            this.nameLabel.Text = "薬局店舗名";
            this.nameLabel.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // nameTextBox
            // 
            this.nameTextBox.Location = new Point(108, 221);
            this.nameTextBox.MaxLength = 100;
            this.nameTextBox.Name = "nameTextBox";
            this.nameTextBox.Size = new Size(324, 19);
            // 
            // addButton
            // 
            this.addButton.Location = new Point(12, 252);
            this.addButton.Name = "addButton";
            this.addButton.Size = new Size(75, 23);
            this.addButton.Text = "追加";
            this.addButton.UseVisualStyleBackColor = true;
            this.addButton.Click += new EventHandler(this.addButton_Click);
            // 
            // updateButton
            // 
            this.updateButton.Location = new Point(93, 252);
            this.updateButton.Name = "updateButton";
            this.updateButton.Size = new Size(75, 23);
            this.updateButton.Text = "更新";
            this.updateButton.UseVisualStyleBackColor = true;
            this.updateButton.Click += new EventHandler(this.updateButton_Click);
            // 
            // deleteButton
            // 
            this.deleteButton.Location = new Point(174, 252);
            this.deleteButton.Name = "deleteButton";
            this.deleteButton.Size = new Size(75, 23);
            this.deleteButton.Text = "削除";
            this.deleteButton.UseVisualStyleBackColor = true;
            this.deleteButton.Click += new EventHandler(this.deleteButton_Click);
            // 
            // closeButton
            // 
            this.closeButton.Location = new Point(357, 252);
            this.closeButton.Name = "closeButton";
            this.closeButton.Size = new Size(75, 23);
            this.closeButton.Text = "閉じる";
            this.closeButton.UseVisualStyleBackColor = true;
            this.closeButton.Click += new EventHandler(this.closeButton_Click);
            // 
            // PharmacyAddForm
            // 
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(444, 287);
            this.Controls.Add(this.CustomDataGridView1);
            this.Controls.Add(this.idLabel);
            this.Controls.Add(this.idTextBox);
            this.Controls.Add(this.nameLabel);
            this.Controls.Add(this.nameTextBox);
            this.Controls.Add(this.addButton);
            this.Controls.Add(this.updateButton);
            this.Controls.Add(this.deleteButton);
            this.Controls.Add(this.closeButton);
            this.Name = "PharmacyAddForm";
            ((System.ComponentModel.ISupportInitialize)(this.CustomDataGridView1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
