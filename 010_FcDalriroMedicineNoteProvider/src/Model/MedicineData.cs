
namespace FcDalriroMedicineNoteProvider.Model
{
    /// <summary>
    /// T_DALRIROお薬手帳連携_薬剤情報の1行
    /// </summary>
    public class MedicineData
    {
        public string PrimaryKey { get; set; } = "";
        public int MedicineReportId { get; set; }
        public int ReportNumber { get; set; }
        public string MedicineName { get; set; } = "";
        public string MedicineNameHexadecimal { get; set; } = "";
        public string DosageNumber { get; set; } = "";
        public string DosageUnit { get; set; } = "";
        public int MedicineType { get; set; }
        public string MedicineCode { get; set; } = "";
        public string Supplements { get; set; } = "";
        public string Attentions { get; set; } = "";
        public bool HasInformation { get; set; }

        /// <summary>16進文字列から戻した名称があればそれを、なければ名称を返す</summary>
        private static string Pick(string hexadecimal, string plain)
        {
            return string.IsNullOrEmpty(hexadecimal) ? (plain ?? "") : hexadecimal;
        }

        public string GetMedicineName()
        {
            return Pick(MedicineNameHexadecimal, MedicineName);
        }
    }
}
