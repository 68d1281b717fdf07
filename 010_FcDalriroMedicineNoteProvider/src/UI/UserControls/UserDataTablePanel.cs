/*
 * Shows one person's kana name, name, gender and birthday in a two-column table whose label column
 * is tinted. The designer fills the value labels with sample text. InitLayout clears that text and
 * recolors the labels. DisplayData then loads the record by key and writes the values, cutting
 * overlong names short and putting the full text in a shared tooltip.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using FcDalriroMedicineNoteProvider.DataAccess;

namespace FcDalriroMedicineNoteProvider.UI.UserControls
{
    public partial class UserDataTablePanel : UserControl
    {
        /// <summary>
        /// InitLayout and the CellPaint handler both use this color, so the label backgrounds match
        /// the painted left column.
        /// </summary>
        Color BaseColor = Color.FromArgb(180, 213, 184);
        ToolTip ttUserData = new ToolTip();

        public UserDataTablePanel()
        {
            InitializeComponent();
            // The ToolTip is created outside the designer's components container, so this handler
            // is what disposes it along with the control.
            this.Disposed += (s, e) => this.ttUserData.Dispose();
        }

        protected override void InitLayout()
        {
            this.label1.BackColor = this.BaseColor;
            this.label2.BackColor = this.BaseColor;
            this.label3.BackColor = this.BaseColor;
            this.label4.BackColor = this.BaseColor;

            // Left anchoring left-aligns each value in its cell, where the designer had centered
            // it.
            this.userName_kana.Anchor = AnchorStyles.Left;
            this.userName.Anchor = AnchorStyles.Left;
            this.userGender.Anchor = AnchorStyles.Left;
            this.userBirthday.Anchor = AnchorStyles.Left;

            // Removes the designer's sample values until DisplayData fills them.
            this.userName_kana.Text = "";
            this.userName.Text = "";
            this.userGender.Text = "";
            this.userBirthday.Text = "";
        }

        public void DisplayData(string riyosyaKey)
        {
            RiyosyaDataAccess accRiyosya = new RiyosyaDataAccess();

            var riyosya = accRiyosya.GetRiyosyaData(riyosyaKey);

            var kana = String.Format("{0} {1}", riyosya.LastNameKana, riyosya.FirstNameKana);
            var fullName = riyosya.GetFullName();

            // カナ氏名
            if( 22 < kana.Length )
            {
                // A 25-character kana name shows its first 22 characters plus "...", and the
                // tooltip holds all 25.
                this.userName_kana.Text = kana.Substring(0, 22) + "...";
                this.ttUserData.SetToolTip(this.userName_kana, kana);
            }
            else
            {
                this.userName_kana.Text = kana;
                // Clears any tooltip left by an earlier record whose name was cut short.
                this.ttUserData.SetToolTip(this.userName_kana, null);
            }

            // 漢字
            if (16 < fullName.Length)
            {
                this.userName.Text = fullName.Substring(0, 16) + "...";
                this.ttUserData.SetToolTip(this.userName, fullName);
            }
            else
            {
                this.userName.Text = fullName;
                this.ttUserData.SetToolTip(this.userName, null);
            }

            // 性別
            this.userGender.Text = riyosya.Gender;

            // 生年月日
            this.userBirthday.Text = fc.d日付関係.和暦YMD(riyosya.Birthday, false);
        }

        private void tableLayoutPanel1_CellPaint(object sender, TableLayoutCellPaintEventArgs e)
        {
            if (e.Column == 0)
            {
                e.Graphics.FillRectangle(new SolidBrush(this.BaseColor), e.CellBounds);
            }
        }
    }
}
