using System;
using System.IO;
using System.Net.Http;
using System.Net.Http.Headers;
using System.Threading.Tasks;
using DalveRia.Json;
using DalveRia.Utilities;

namespace DalveRia.Transmission
{
    /// <summary>
    /// VALDERIA API への要求の共通部分: パラメータを JSON (またはフォームデータ) で POST し、
    /// 応答の <see cref="ValderiaResponse{T}"/> を検証するか、ファイルとして受け取ります。
    /// </summary>
    public abstract class PostBase
    {
        private static readonly object loginLock = new object();
        private static LoginParameter lastLogin;

        /// <summary>
        /// パラメータを JSON で送り、応答を検証して返します。正常終了 (DK200) 以外は <see cref="ValderiaResponseException"/>。
        /// </summary>
        protected ValderiaResponse<TR> RequestAsJson<TP, TR>(string path, TP parameter)
        {
            return AsyncUtility.GetTaskResult(RequestAsJsonAsync<TP, TR>(path, parameter));
        }

        protected async Task<ValderiaResponse<TR>> RequestAsJsonAsync<TP, TR>(string path, TP parameter)
        {
            using (var client = ValderiaHttpClientFactory.Create())
            using (var response = await client.PostAsJsonAsync(BuildUrl(path), parameter).ConfigureAwait(false))
            {
                var result = await response.Content.ReadAsAsync<ValderiaResponse<TR>>().ConfigureAwait(false);
                result.Validate(parameter);

                // 認証できた資格情報は、トークン期限切れの再ログインに使う
                var login = parameter as LoginParameter;
                if (login != null)
                {
                    lock (loginLock) { lastLogin = login; }
                }
                return result;
            }
        }

        /// <summary>
        /// パラメータを JSON で送り、応答の本文をファイルとして受け取ります。JSON で応答されたときは応答コードを検証します。
        /// </summary>
        protected FileDownloadResult RequestFile<TP>(string path, TP parameter)
        {
            return AsyncUtility.GetTaskResult(RequestFileAsync(path, parameter));
        }

        private async Task<FileDownloadResult> RequestFileAsync<TP>(string path, TP parameter)
        {
            using (var client = ValderiaHttpClientFactory.Create())
            using (var response = await client.PostAsJsonAsync(BuildUrl(path), parameter).ConfigureAwait(false))
            {
                var contentType = response.Content.Headers.ContentType;
                if (contentType != null && string.Equals(contentType.MediaType, "application/json", StringComparison.OrdinalIgnoreCase))
                {
                    var result = await response.Content.ReadAsAsync<ValderiaResponse<object>>().ConfigureAwait(false);
                    result.Validate(parameter);
                }

                var bytes = await response.Content.ReadAsByteArrayAsync().ConfigureAwait(false);
                return new FileDownloadResult
                {
                    FileName = GetFileName(response.Content.Headers.ContentDisposition),
                    ContentStream = new MemoryStream(bytes),
                };
            }
        }

        /// <summary>
        /// フォームデータ (multipart) を送り、応答を検証して返します。
        /// </summary>
        protected ValderiaResponse<T> RequestAsFormData<T>(string path, HttpContent content)
        {
            return AsyncUtility.GetTaskResult(RequestAsFormDataAsync<T>(path, content));
        }

        private async Task<ValderiaResponse<T>> RequestAsFormDataAsync<T>(string path, HttpContent content)
        {
            using (var client = ValderiaHttpClientFactory.Create())
            using (var response = await client.PostAsync(BuildUrl(path), content).ConfigureAwait(false))
            {
                var result = await response.Content.ReadAsAsync<ValderiaResponse<T>>().ConfigureAwait(false);
                result.Validate(path);
                return result;
            }
        }

        /// <summary>
        /// アクセストークンの期限切れ (DK402) なら、最後に認証できた資格情報でログインし直し、
        /// 新しいトークンを <paramref name="parameter"/> に入れて true を返します。それ以外は false。
        /// </summary>
        protected bool LoginOnTokenExpired(ValderiaResponseException exception, ClaimParameter parameter)
        {
            if (exception.ResponseCode != ValderiaResponseCode.ExpiredToken)
            {
                return false;
            }

            LoginParameter login;
            lock (loginLock) { login = lastLogin; }
            if (login == null)
            {
                return false;
            }

            var result = new LoginPost().Authenticate(login);
            if (result == null || string.IsNullOrEmpty(result.access_token))
            {
                return false;
            }

            parameter.access_token = result.access_token;
            return true;
        }

        private static string BuildUrl(string path)
        {
            // 基準 URL にパスが含まれていても残るよう、相対パスとして結合する
            return UrlUtility.Combine(ValderiaHttpClientFactory.BaseAddress, path.TrimStart('/'));
        }

        private static string GetFileName(ContentDispositionHeaderValue disposition)
        {
            if (disposition == null) return null;
            var name = disposition.FileNameStar ?? disposition.FileName;
            return name?.Trim('"');
        }
    }
}
