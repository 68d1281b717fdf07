/*
 * Shows one medicine as a row: its name, dosage, supplement and caution text, each cut to a fixed
 * length with a tooltip that holds the full text. DisplayData also stores identifying values in
 * protected fields until the detail button is clicked. The button opens MedicineForm modally with
 * those values only when leaflet data exists and every value is set; otherwise it shows a message.
 * DisplayData must run first for the button to be useful, because the field defaults of -1, empty
 * and false always fail that check.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace FcDalriroMedicineNoteProvider.UI.UserControls
{
    /// <summary>
    /// 医薬品のユーザコントロールクラス
    /// フォームの描画時間短縮のためテンプレートとして使用している。
    /// </summary>
    public partial class MedicinePart : UserControl
    {
        // モデル/お薬手帳帳票ID
        protected int MedicineReportId = -1;

        // 科ID/帳票連番
        protected int ReportNumber = -1;

        // タイプ
        protected int Type = -1;

        // レセ電医薬品コード
        protected string Code = "";

        // 医薬品情報(くすりのしおり)が存在するかどうか
        protected bool IsDrugDataExist = false;

        /// <summary>
        /// コンストラクタ
        /// </summary>
        public MedicinePart()
        {
            InitializeComponent();
            // Runs after InitializeComponent because it changes controls that the designer code
            // creates.
            InitializeControls();
        }

        /// <summary>
        /// コントロールを初期化する
        /// </summary>
        protected void InitializeControls()
        {
            // フォーカスを与えない
            this.nameLabel.TabStop = false;
            this.dosageLabel.TabStop = false;
            this.supplementLabel.TabStop = false;
            this.attentionLabel.TabStop = false;

            // ボタン
            this.button1.Text = "詳細";
            this.button1.FlatStyle = FlatStyle.Standard;
            this.button1.FlatAppearance.BorderColor = Color.FromArgb(122, 122, 122);
        }

        /// <summary>
        /// データを表示させる
        /// </summary>
        /// <param name="medicineReportId"></param>
        /// <param name="reportNumber"></param>
        /// <param name="type"></param>
        /// <param name="code"></param>
        /// <param name="isDrugDataExist"></param>
        /// <param name="name"></param>
        /// <param name="dosage"></param>
        /// <param name="supplement"></param>
        /// <param name="attention"></param>
        public void DisplayData(int medicineReportId, int reportNumber, int type, string code, bool isDrugDataExist, string name, string dosage, string supplement, string attention)
        {
            // These values are kept only for the detail button; the display texts below are not
            // stored.
            this.MedicineReportId = medicineReportId;
            this.ReportNumber = reportNumber;
            this.Type = type;
            this.Code = code;
            this.IsDrugDataExist = isDrugDataExist;

            // 薬剤名称
            if (17 < name.Length)
            {
                // Names longer than 17 characters keep their first 17 characters plus "...", so a
                // 20-character name shows as 17 characters and an ellipsis, with the full name in
                // a tooltip. All four texts must be non-null because Length is read directly.
                this.nameLabel.Text = string.Format("{0}...", name.Substring(0, 17));
                ToolTip tt = new ToolTip();
                tt.SetToolTip(this.nameLabel, name);
            }
            else
            {
                this.nameLabel.Text = name;
            }

            // 用法/用量
            if (8 < dosage.Length)
            {
                // Same rule for the dosage with a limit of 8 characters. A new ToolTip is created
                // on every call that truncates.
                this.dosageLabel.Text = string.Format("{0}...", dosage.Substring(0, 8));
                ToolTip tt = new ToolTip();
                tt.SetToolTip(this.dosageLabel, dosage);
            }
            else
            {
                this.dosageLabel.Text = dosage;
            }

            // 補足
            if (6 < supplement.Length)
            {
                // The supplement limit is 6 characters, matching its narrow panel.
                this.supplementLabel.Text = string.Format("{0}...", supplement.Substring(0, 6));
                ToolTip tt = new ToolTip();
                tt.SetToolTip(this.supplementLabel, supplement);
            }
            else
            {
                this.supplementLabel.Text = supplement;
            }

            // 処方服用注意
            if (36 < attention.Length)
            {
                // The caution limit is 36 characters because its panel spans the whole second row.
                this.attentionLabel.Text = string.Format("{0}...", attention.Substring(0, 36));
                ToolTip tt = new ToolTip();
                tt.SetToolTip(this.attentionLabel, attention);
            }
            else
            {
                this.attentionLabel.Text = attention;
            }
        }

        /// <summary>
        /// ボタン(詳細)がクリックされた時に発生するイベントハンドラ
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void button1_Click(object sender, EventArgs e)
        {
            // Leaflet data must exist, the report ID, report number and type must be positive, and
            // the code must be non-empty. Any field still at its default leads to the message
            // instead.
            if (
                this.IsDrugDataExist == true
                && 0 < this.MedicineReportId
                && 0 < this.ReportNumber
                && 0 < this.Type
                && this.Type != -1
                && string.IsNullOrEmpty(this.Code) == false
            )
            {
                // ShowDialogForm receives the values stored by the latest DisplayData call.
                MedicineForm form = new MedicineForm();
                form.ShowDialogForm(this.MedicineReportId, this.ReportNumber, this.Type, this.Code);
            }
            else
            {
                MessageBox.Show("対象薬剤の「くすりのしおり」は存在しません。");
            }
        }

        private void textBox_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Marking the event handled discards every typed character on any control this handler
            // is attached to.
            e.Handled = true;
        }
    }
}
