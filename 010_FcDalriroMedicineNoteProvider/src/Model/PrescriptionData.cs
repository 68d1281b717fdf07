
namespace FcDalriroMedicineNoteProvider.Model
{
    /// <summary>
    /// T_DALRIROお薬手帳連携_処方箋情報の1行
    /// </summary>
    public class PrescriptionData
    {
        public string PrimaryKey { get; set; } = "";
        public int MedicineReportId { get; set; }
        public int ReportNumber { get; set; }
        public string UsageName { get; set; } = "";
        public int UsageNumber { get; set; }
        public string UsageUnit { get; set; } = "";
        public string UsageSupplements { get; set; } = "";
        public string PrescriptionAttensions { get; set; } = "";
    }
}
