
namespace FcDalriroMedicineNoteProvider.Model
{
    /// <summary>
    /// M_DALRIROお薬手帳連携_患者情報の1行
    /// </summary>
    public class PatientData
    {
        public string PrimaryKey { get; set; } = "";
        public int UserId { get; set; }
        public int ShopId { get; set; }
        public string PatientNumber { get; set; } = "";
    }
}
