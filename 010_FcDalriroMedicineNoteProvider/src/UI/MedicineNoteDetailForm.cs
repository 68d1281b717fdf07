using System.Drawing;
using System.Windows.Forms;

using FCLib;
using FcDalriroMedicineNoteProvider.DataAccess;
using FcDalriroMedicineNoteProvider.Model;
using FcDalriroMedicineNoteProvider.UI.UserControls;

namespace FcDalriroMedicineNoteProvider.UI
{
    /// <summary>
    /// お薬情報詳細: 保存済みのお薬手帳1件(調剤・薬局・医療機関の情報と、RPごとの処方医師・用法・薬剤)を表示する。
    /// 薬剤の「詳細」はくすりのしおり(MedicineForm)を開く。
    /// </summary>
    public class MedicineNoteDetailForm : BaseForm
    {
        private TableLayoutPanel headerTable;
        private FlowLayoutPanel prescriptionPanel;
        private Button closeButton;

        public MedicineNoteDetailForm()
        {
            InitializeComponent();
            Text = "お薬情報：お薬情報詳細";
        }

        /// <summary>
        /// お薬手帳IDの詳細を表示する
        /// </summary>
        public EmnResult ShowDialogForm(int medicineReportId)
        {
            MedicineNoteDetailData detail = new MedicineNoteDetailDataAccess().GetMedicineNoteDetailData(medicineReportId);

            AddHeaderRow("調剤年月日", detail.DosageDate == xConst.NULL_DATE ? "" : detail.DosageDate.ToString("yyyy/MM/dd"));
            AddHeaderRow("調剤薬局", detail.GetDrugstoreName());
            AddHeaderRow("電話番号", detail.DrugstoreTel);
            AddHeaderRow("住所", detail.DrugstoreAddress);
            AddHeaderRow("薬剤師", detail.GetPharmacistName());
            AddHeaderRow("医療機関", detail.GetHospitalName());
            DoctorData doctor = new DoctorDataAccess().GetDoctorData(medicineReportId);
            var doctorText = doctor.GetDoctorName();
            if (!string.IsNullOrEmpty(doctor.MedicalCareDepartment)) doctorText += "／" + doctor.MedicalCareDepartment;
            AddHeaderRow("医師・診療科", doctorText);
            AddHeaderRow("調剤負担金", detail.Amount);
            AddHeaderRow("体重", 0 < detail.Weight ? string.Format("{0}kg", detail.Weight) : "");
            AddHeaderRow("服用注意", detail.DosageAttensions);
            AddHeaderRow("コメント", detail.MedicineCommentDosageAttension);
            AddHeaderRow("備考", detail.MedicineCommentNotes);
            AddHeaderRow("メモ", detail.Memo);

            var prescriptionDataAccess = new PrescriptionDataAccess();
            foreach (int reportNumber in prescriptionDataAccess.GetReportNumberList(medicineReportId))
            {
                PrescriptionData prescription = prescriptionDataAccess.GetPrescriptionData(medicineReportId, reportNumber);
                AddRpLabel(string.Format("RP{0}　{1} {2}{3}　{4}", reportNumber,
                    prescription.UsageName, prescription.UsageNumber, prescription.UsageUnit, prescription.UsageSupplements), BaseColor);

                foreach (MedicineData medicine in new MedicineDataAccess().GetMedicineDataList(medicineReportId, reportNumber))
                {
                    var part = new MedicinePart();
                    part.DisplayData(medicine.MedicineReportId, medicine.ReportNumber, medicine.MedicineType, medicine.MedicineCode,
                        medicine.HasInformation, medicine.GetMedicineName() ?? "",
                        (medicine.DosageNumber ?? "") + (medicine.DosageUnit ?? ""), medicine.Supplements ?? "", medicine.Attentions ?? "");
                    prescriptionPanel.Controls.Add(part);
                }
            }

            result.Result = EmnResultCode.OK;
            return ShowDialogForm();
        }

        private void AddHeaderRow(string caption, string value)
        {
            var captionLabel = new Label { Text = caption, BackColor = BaseColor, Dock = DockStyle.Fill, TextAlign = ContentAlignment.MiddleLeft };
            var valueLabel = new Label { Text = value ?? "", Dock = DockStyle.Fill, TextAlign = ContentAlignment.MiddleLeft, AutoEllipsis = true };
            headerTable.RowStyles.Add(new RowStyle(SizeType.Absolute, 20));
            headerTable.Controls.Add(captionLabel, 0, headerTable.RowCount);
            headerTable.Controls.Add(valueLabel, 1, headerTable.RowCount);
            headerTable.RowCount++;
        }

        private void AddRpLabel(string text, Color backColor)
        {
            prescriptionPanel.Controls.Add(new Label { Text = text, BackColor = backColor, Size = new Size(509, 20), TextAlign = ContentAlignment.MiddleLeft, AutoEllipsis = true });
        }

        private void closeButton_Click(object sender, System.EventArgs e)
        {
            Close();
        }

        private void InitializeComponent()
        {
            this.headerTable = new TableLayoutPanel();
            this.prescriptionPanel = new FlowLayoutPanel();
            this.closeButton = new Button();
            this.SuspendLayout();
            // 
            // headerTable
            // 
            this.headerTable.ColumnCount = 2;
            this.headerTable.ColumnStyles.Add(new ColumnStyle(SizeType.Absolute, 90F));
            this.headerTable.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 100F));
            this.headerTable.CellBorderStyle = TableLayoutPanelCellBorderStyle.Single;
            this.headerTable.Location = new Point(12, 12);
            this.headerTable.Name = "headerTable";
            this.headerTable.RowCount = 0;
            this.headerTable.Size = new Size(540, 255);
            this.headerTable.AutoScroll = true;
            // 
            // prescriptionPanel
            // 
            this.prescriptionPanel.AutoScroll = true;
            this.prescriptionPanel.FlowDirection = FlowDirection.TopDown;
            this.prescriptionPanel.WrapContents = false;
            this.prescriptionPanel.BorderStyle = BorderStyle.FixedSingle;
            this.prescriptionPanel.Location = new Point(12, 275);
            this.prescriptionPanel.Name = "prescriptionPanel";
            this.prescriptionPanel.Size = new Size(540, 220);
            // 
            // closeButton
            // 
            this.closeButton.Location = new Point(477, 503);
            this.closeButton.Name = "closeButton";
            this.closeButton.Size = new Size(75, 23);
            this.closeButton.Text = "閉じる";
            this.closeButton.UseVisualStyleBackColor = true;
            this.closeButton.Click += new System.EventHandler(this.closeButton_Click);
            // 
            // MedicineNoteDetailForm
            // 
            this.AutoScaleDimensions = new SizeF(6F, 12F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(564, 535);
            this.Controls.Add(this.headerTable);
            this.Controls.Add(this.prescriptionPanel);
            this.Controls.Add(this.closeButton);
            this.Name = "MedicineNoteDetailForm";
            this.ResumeLayout(false);
        }
    }
}
