namespace DalveRia.Account
{
    /// <summary>
    /// 認証サーバーが返す VALDERIA のアカウント (法人ID、ログインID、パスワード) です。
    /// </summary>
    public class ValderiaAccount
    {
        public string valderiaHoujinId { get; set; }
        public string valderiaLoginId { get; set; }
        public string valderiaHoujinPassword { get; set; }
    }
}
