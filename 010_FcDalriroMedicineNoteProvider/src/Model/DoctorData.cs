
namespace FcDalriroMedicineNoteProvider.Model
{
    /// <summary>
    /// T_DALRIROお薬手帳連携_処方医師情報の1行
    /// </summary>
    public class DoctorData
    {
        public string PrimaryKey { get; set; } = "";
        public int MedicineReportId { get; set; }
        public int ReportNumber { get; set; }
        public string DoctorName { get; set; } = "";
        public string DoctorNameHexadecimal { get; set; } = "";
        public string MedicalCareDepartment { get; set; } = "";

        /// <summary>16進文字列から戻した名称があればそれを、なければ名称を返す</summary>
        private static string Pick(string hexadecimal, string plain)
        {
            return string.IsNullOrEmpty(hexadecimal) ? (plain ?? "") : hexadecimal;
        }

        public string GetDoctorName()
        {
            return Pick(DoctorNameHexadecimal, DoctorName);
        }
    }
}
