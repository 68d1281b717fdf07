using System;
using System.Drawing;
using System.IO;
using System.Text;
using System.Windows.Forms;

using FcDalriroMedicineNoteProvider.DataAccess;
using FcDalriroMedicineNoteProvider.Model;
using FcDalriroMedicineNoteProvider.Util;

namespace FcDalriroMedicineNoteProvider.UI
{
    /// <summary>
    /// くすりのしおり: 保存済みの薬剤情報(製品名・製造販売者・画像と各項目)を表示する。
    /// </summary>
    public class MedicineForm : BaseForm
    {
        private Label nameLabel;
        private Label manufacturerLabel;
        private PictureBox medicinePictureBox;
        private TextBox sioriTextBox;
        private Button closeButton;

        public MedicineForm()
        {
            InitializeComponent();
            Text = "お薬情報：くすりのしおり";
        }

        /// <summary>
        /// お薬手帳ID・RP番号・薬剤種別・薬剤コードのくすりのしおりを表示する
        /// </summary>
        public EmnResult ShowDialogForm(int medicineReportId, int reportNumber, int medicineType, string medicineCode)
        {
            MedicineSioriData siori = new MedicineSioriDataAccess().GetMedicineSioriData(medicineReportId, reportNumber, medicineType, medicineCode);
            if (string.IsNullOrEmpty(siori.PrimaryKey))
            {
                MessageBox.Show("対象薬剤の「くすりのしおり」は存在しません。");
                result.Result = EmnResultCode.NG;
                return result;
            }

            nameLabel.Text = siori.GetName();
            manufacturerLabel.Text = siori.GetManufacturerName();
            medicinePictureBox.Image = ToImage(siori.Image);

            var text = new StringBuilder();
            Append(text, "", siori.Header);
            Append(text, "効能", siori.Operation);
            Append(text, "使用上の注意", siori.Message);
            Append(text, "主成分", siori.Japanese);
            Append(text, "主成分(英語)", siori.English);
            Append(text, "剤型", siori.Text);
            Append(text, "シート記載", siori.Mentioned);
            Append(text, "用法・用量", siori.Handle);
            Append(text, "生活上の注意", siori.Attention);
            Append(text, "副作用", siori.Aftereffect);
            Append(text, "保管方法その他", siori.Comment);
            Append(text, "", siori.Footer);
            sioriTextBox.Text = text.ToString();

            result.Result = EmnResultCode.OK;
            return ShowDialogForm();
        }

        private static void Append(StringBuilder text, string caption, string value)
        {
            if (string.IsNullOrEmpty(value)) return;
            if (!string.IsNullOrEmpty(caption)) text.Append("【").Append(caption).Append("】\r\n");
            text.Append(value).Append("\r\n\r\n");
        }

        /// <summary>Base64 の画像。読めなければ見本画像</summary>
        private static Image ToImage(string base64)
        {
            try
            {
                if (!string.IsNullOrEmpty(base64))
                    return Image.FromStream(new MemoryStream(Convert.FromBase64String(base64)));
            }
            catch (Exception ex)
            {
                LogUtils.putException(ex);
            }
            return Properties.Resources.MedicineSampleImage;
        }

        private void closeButton_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void InitializeComponent()
        {
            this.nameLabel = new Label();
            this.manufacturerLabel = new Label();
            this.medicinePictureBox = new PictureBox();
            this.sioriTextBox = new TextBox();
            this.closeButton = new Button();
            ((System.ComponentModel.ISupportInitialize)(this.medicinePictureBox)).BeginInit();
            this.SuspendLayout();
            // 
            // nameLabel
            // 
            this.nameLabel.Font = new Font("MS UI Gothic", 12F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(128)));
            this.nameLabel.Location = new Point(12, 12);
            this.nameLabel.Name = "nameLabel";
            this.nameLabel.Size = new Size(360, 20);
            // 
            // manufacturerLabel
            // 
            this.manufacturerLabel.Location = new Point(12, 38);
            this.manufacturerLabel.Name = "manufacturerLabel";
            this.manufacturerLabel.Size = new Size(360, 16);
            // 
            // medicinePictureBox
            // 
            this.medicinePictureBox.BorderStyle = BorderStyle.FixedSingle;
            this.medicinePictureBox.Location = new Point(384, 12);
            this.medicinePictureBox.Name = "medicinePictureBox";
            this.medicinePictureBox.Size = new Size(160, 100);
            this.medicinePictureBox.SizeMode = PictureBoxSizeMode.Zoom;
            // 
            // sioriTextBox
            // 
            this.sioriTextBox.BackColor = Color.White;
            this.sioriTextBox.Location = new Point(12, 120);
            this.sioriTextBox.Multiline = true;
            this.sioriTextBox.Name = "sioriTextBox";
            this.sioriTextBox.ReadOnly = true;
            this.sioriTextBox.ScrollBars = ScrollBars.Vertical;
            this.sioriTextBox.Size = new Size(532, 300);
            this.sioriTextBox.TabStop = false;
            // 
            // closeButton
            // 
            this.closeButton.Location = new Point(469, 428);
            this.closeButton.Name = "closeButton";
            this.closeButton.Size = new Size(75, 23);
            this.closeButton.Text = "閉じる";
            this.closeButton.UseVisualStyleBackColor = true;
            this.closeButton.Click += new EventHandler(this.closeButton_Click);
            // 
            // MedicineForm
            // 
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(556, 461);
            this.Controls.Add(this.nameLabel);
            this.Controls.Add(this.manufacturerLabel);
            this.Controls.Add(this.medicinePictureBox);
            this.Controls.Add(this.sioriTextBox);
            this.Controls.Add(this.closeButton);
            this.Name = "MedicineForm";
            ((System.ComponentModel.ISupportInitialize)(this.medicinePictureBox)).EndInit();
            this.ResumeLayout(false);
        }
    }
}
