namespace DalveRia.Account
{
    /// <summary>
    /// 認証サーバーの結果コードです。
    /// </summary>
    public enum AccountResultCode
    {
        /// <summary>正常。</summary>
        Success = 0,

        /// <summary>認証用のトークンが正しくない。</summary>
        TokenErr = 1,

        /// <summary>クラウドコードが登録されていない。</summary>
        CloudCodeErr = 2,

        /// <summary>VALDERIA のアカウントがない (オプション未契約)。</summary>
        ValderiaIdErr = 3,

        /// <summary>認証サーバーのシステム障害。</summary>
        SystemErr = 9,
    }
}
