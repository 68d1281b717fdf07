namespace DalveRia.Json
{
    /// <summary>
    /// アクセストークンと事業所 ID を持つ要求パラメータの基底です。
    /// </summary>
    public abstract class OfficeParameterBase : TokenParameterBase
    {
        /// <summary>事業所ID (ログイン結果の事業所一覧の ID)。</summary>
        public string jigyosho_id { get; set; }

        protected OfficeParameterBase(string accessToken, string jigyoshoId)
            : base(accessToken)
        {
            this.jigyosho_id = jigyoshoId;
        }
    }
}
