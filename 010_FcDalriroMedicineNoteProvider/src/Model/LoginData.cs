
namespace FcDalriroMedicineNoteProvider.Model
{
    /// <summary>
    /// M_登録情報_自社のEPARKお薬手帳ログイン情報
    /// </summary>
    public class LoginData
    {
        public string Email { get; set; } = "";
        public string Password { get; set; } = "";
        public string ClientCode { get; set; } = "";
    }
}
