using System;
using System.Drawing;
using System.Windows.Forms;

using FCLib;
using FcDalriroMedicineNoteProvider.DataAccess;
using FcDalriroMedicineNoteProvider.Logic;
using FcDalriroMedicineNoteProvider.Model;

namespace FcDalriroMedicineNoteProvider.UI
{
    /// <summary>
    /// かかりつけ薬局登録: 利用者のマイ薬局に薬局を登録し、その薬局へ患者番号で取込(利用)申請を出す。
    /// 申請まで済めば OK、薬局だけ登録できて申請に失敗すれば NG、何もせず閉じれば Cancel を返す。
    /// </summary>
    public class PharmacyRegistrationForm : BaseForm
    {
        private UserControls.UserDataTablePanel userDataTablePanel1;
        private Label pharmacyLabel;
        private ComboBox pharmacyComboBox;
        private Label patientNumberLabel;
        private TextBox patientNumberTextBox;
        private Button registButton;
        private Button cancelButton;

        private string RiyosyaKey = "";

        public PharmacyRegistrationForm()
        {
            InitializeComponent();
            Text = "お薬情報：かかりつけ薬局登録";
            pharmacyLabel.BackColor = BaseColor;
            patientNumberLabel.BackColor = BaseColor;
            pharmacyComboBox.BackColor = RequiredFieldColor;
            patientNumberTextBox.BackColor = RequiredFieldColor;
            result.Result = EmnResultCode.Cancel;
        }

        /// <summary>
        /// 利用者のかかりつけ薬局を登録する
        /// </summary>
        public EmnResult ShowDialogForm(string riyosyaKey)
        {
            RiyosyaKey = riyosyaKey;
            userDataTablePanel1.DisplayData(riyosyaKey);

            pharmacyComboBox.Items.Clear();
            foreach (PharmacyData pharmacy in new PharmacyDataAccess().GetPharmacyDataList())
            {
                var name = string.IsNullOrEmpty(pharmacy.NameHexadecimal) ? pharmacy.Name : pharmacy.NameHexadecimal;
                pharmacyComboBox.Items.Add(new cComboData(string.Format("{0}（{1}）", name, pharmacy.Id), pharmacy.Id.ToString()));
            }
            return ShowDialogForm();
        }

        private async void registButton_Click(object sender, EventArgs e)
        {
            var pharmacy = pharmacyComboBox.SelectedItem as cComboData;
            var patientNumber = patientNumberTextBox.Text.Trim();
            if (pharmacy == null)
            {
                MessageBox.Show("薬局を選んでください。");
                return;
            }
            if (patientNumber.Length == 0)
            {
                MessageBox.Show("患者番号を入力してください。");
                return;
            }

            UserData user = new UserDataAccess().GetUserData(RiyosyaKey);
            if (string.IsNullOrEmpty(user.PrimaryKey))
            {
                MessageBox.Show("お薬手帳のユーザーとして登録されていません。");
                return;
            }
            var userId = user.UserId.ToString();
            var shopId = pharmacy.内部キー;

            registButton.Enabled = false;
            cancelButton.Enabled = false;
            try
            {
                var added = await EmnLogic.AddMyDrugStore(userId, shopId);
                if (added.Result != EmnResultCode.OK)
                {
                    MessageBox.Show(added.Message);
                    return;
                }

                var applied = await EmnLogic.ApplyMedicineReport(userId, shopId, patientNumber);
                if (applied.Result != EmnResultCode.OK)
                {
                    MessageBox.Show(applied.Message);
                    result = applied;
                    Close();
                    return;
                }

                new PatientDataAccess().SetPatientData(userId, shopId, patientNumber);
                MessageBox.Show("かかりつけ薬局を登録し、利用申請しました。");
                result = applied;
                Close();
            }
            finally
            {
                registButton.Enabled = true;
                cancelButton.Enabled = true;
            }
        }

        private void cancelButton_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void InitializeComponent()
        {
            this.userDataTablePanel1 = new UserControls.UserDataTablePanel();
            this.pharmacyLabel = new Label();
            this.pharmacyComboBox = new ComboBox();
            this.patientNumberLabel = new Label();
            this.patientNumberTextBox = new TextBox();
            this.registButton = new Button();
            this.cancelButton = new Button();
            this.SuspendLayout();
            // 
            // userDataTablePanel1
            // 
            this.userDataTablePanel1.Location = new Point(12, 12);
            this.userDataTablePanel1.Name = "userDataTablePanel1";
            // 
            // pharmacyLabel
            // 
            this.pharmacyLabel.Location = new Point(12, 110);
            this.pharmacyLabel.Name = "pharmacyLabel";
            this.pharmacyLabel.Size = new Size(90, 20);
            this.pharmacyLabel.Text = "薬局";
            this.pharmacyLabel.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // pharmacyComboBox
            // 
            this.pharmacyComboBox.DropDownStyle = ComboBoxStyle.DropDownList;
            this.pharmacyComboBox.Location = new Point(108, 110);
            this.pharmacyComboBox.Name = "pharmacyComboBox";
            this.pharmacyComboBox.Size = new Size(320, 20);
            // 
            // patientNumberLabel
            // 
            this.patientNumberLabel.Location = new Point(12, 138);
            this.patientNumberLabel.Name = "patientNumberLabel";
            this.patientNumberLabel.Size = new Size(90, 20);
            this.patientNumberLabel.Text = "患者番号";
            this.patientNumberLabel.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // patientNumberTextBox
            // 
            this.patientNumberTextBox.Location = new Point(108, 138);
            this.patientNumberTextBox.MaxLength = 20;
            this.patientNumberTextBox.Name = "patientNumberTextBox";
            this.patientNumberTextBox.Size = new Size(160, 19);
            // 
            // registButton
            // 
            this.registButton.Location = new Point(272, 172);
            this.registButton.Name = "registButton";
            this.registButton.Size = new Size(75, 23);
            this.registButton.Text = "登録";
            this.registButton.UseVisualStyleBackColor = true;
            this.registButton.Click += new EventHandler(this.registButton_Click);
            // 
            // cancelButton
            // 
            this.cancelButton.Location = new Point(353, 172);
            this.cancelButton.Name = "cancelButton";
            this.cancelButton.Size = new Size(75, 23);
            this.cancelButton.Text = "キャンセル";
            this.cancelButton.UseVisualStyleBackColor = true;
            this.cancelButton.Click += new EventHandler(this.cancelButton_Click);
            // 
            // PharmacyRegistrationForm
            // 
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(440, 207);
            this.Controls.Add(this.userDataTablePanel1);
            this.Controls.Add(this.pharmacyLabel);
            this.Controls.Add(this.pharmacyComboBox);
            this.Controls.Add(this.patientNumberLabel);
            this.Controls.Add(this.patientNumberTextBox);
            this.Controls.Add(this.registButton);
            this.Controls.Add(this.cancelButton);
            this.Name = "PharmacyRegistrationForm";
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
