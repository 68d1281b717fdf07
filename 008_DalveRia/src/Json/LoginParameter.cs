namespace DalveRia.Json
{
    /// <summary>
    /// ログイン (/apiLogin/) の要求パラメータです。
    /// </summary>
    public class LoginParameter
    {
        public string hojin_id { get; set; }        // 法人ID
        public string login_id { get; set; }        // ログインID
        public string password { get; set; }        // パスワード
    }
}
