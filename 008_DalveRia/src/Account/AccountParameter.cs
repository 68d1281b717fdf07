namespace DalveRia.Account
{
    /// <summary>
    /// 認証サーバーへ VALDERIA のアカウントを問い合わせるパラメータです。
    /// </summary>
    public class AccountParameter
    {
        public string cloudcode { get; set; }   // クラウドコード
    }
}
