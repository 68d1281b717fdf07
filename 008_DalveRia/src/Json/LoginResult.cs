namespace DalveRia.Json
{
    /// <summary>
    /// ログイン (/apiLogin/) の結果: アクセストークンと利用できる事業所の一覧です。
    /// </summary>
    public class LoginResult
    {
        public string access_token { get; set; }
        public LoginJigyoshoInfo[] jigyosho_list { get; set; }
    }

    /// <summary>
    /// ログインしたユーザーが伝送できる事業所 1 件です。
    /// </summary>
    public class LoginJigyoshoInfo
    {
        public string jigyosho_id { get; set; }
        public string jigyosho_number { get; set; }
        public string jigyosho_name { get; set; }
    }
}
