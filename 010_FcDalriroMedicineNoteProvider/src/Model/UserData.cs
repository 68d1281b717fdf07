
namespace FcDalriroMedicineNoteProvider.Model
{
    /// <summary>
    /// M_DALRIROお薬手帳連携_ユーザー情報の1行
    /// </summary>
    public class UserData
    {
        public string PrimaryKey { get; set; } = "";
        public string FkRiyosya { get; set; } = "";
        public int UserId { get; set; }
        public string MemberId { get; set; } = "";
    }
}
