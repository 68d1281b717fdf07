namespace DalveRia.Json
{
    /// <summary>
    /// アクセストークンを持つ要求パラメータの基底です。
    /// </summary>
    public abstract class TokenParameterBase
    {
        /// <summary>ログインで得たアクセストークン。期限切れで再ログインしたときは差し替えます。</summary>
        public string access_token { get; set; }

        protected TokenParameterBase(string accessToken)
        {
            this.access_token = accessToken;
        }
    }
}
