using System;
using System.Net.Http;
using DalveRia.Utilities;

namespace DalveRia.Account
{
    /// <summary>
    /// 認証サーバーからクラウドコードに紐付く VALDERIA のアカウントを取得するクライアントです。
    /// 接続先はアプリの設定 (ApplyToDalveRia) が入れます。
    /// </summary>
    public class AccountClient
    {
        /// <summary>認証サーバーの基準 URL。</summary>
        public static string BaseAddress { get; set; }

        private const string AccountPath = "apiAccount/valderia/";

        private readonly string apiToken;

        public AccountClient(string apiToken)
        {
            this.apiToken = apiToken;
        }

        /// <summary>
        /// アカウントを取得します。通信の失敗は <see cref="HttpRequestException"/>、
        /// 正常以外の結果コードは <see cref="AccountException"/> です。
        /// </summary>
        public ValderiaAccount GetValderiaAccount(AccountParameter parameter)
        {
            if (parameter == null) throw new ArgumentNullException(nameof(parameter));

            using (var client = new HttpClient())
            using (var request = new HttpRequestMessage(HttpMethod.Post, UrlUtility.Combine(BaseAddress, AccountPath)))
            {
                request.Headers.Add("X-Api-Token", apiToken ?? "");
                request.Content = new ObjectContent<AccountParameter>(parameter, new System.Net.Http.Formatting.JsonMediaTypeFormatter());
                using (var response = AsyncUtility.GetTaskResult(client.SendAsync(request)))
                {
                    response.EnsureSuccessStatusCode();
                    var result = AsyncUtility.GetTaskResult(response.Content.ReadAsAsync<AccountResult>());
                    if (result.result_code != AccountResultCode.Success)
                    {
                        throw new AccountException(result.result_code, result.message);
                    }
                    return result.account;
                }
            }
        }

        private class AccountResult
        {
            public AccountResultCode result_code { get; set; }
            public string message { get; set; }
            public ValderiaAccount account { get; set; }
        }
    }
}
