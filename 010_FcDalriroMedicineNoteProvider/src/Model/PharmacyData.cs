
namespace FcDalriroMedicineNoteProvider.Model
{
    /// <summary>
    /// M_DALRIROお薬手帳連携_薬局情報の1行
    /// </summary>
    public class PharmacyData
    {
        public string PrimaryKey { get; set; } = "";
        public int Id { get; set; }
        public string Name { get; set; } = "";
        public string NameHexadecimal { get; set; } = "";
    }
}
