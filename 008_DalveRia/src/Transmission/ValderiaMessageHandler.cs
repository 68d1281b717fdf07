/*
 * Acts as a DelegatingHandler in the HttpClient pipeline: it passes successful responses through
 * unchanged and turns every non-success status into an exception. For a JSON error body, it first
 * deserializes the body as ValderiaResponse<object> and, when a response_code is present, calls
 * that object's Validate with the original request text. If no exception arises along the way, it
 * throws an HttpRequestException carrying the status, the reason, the body and, for JSON requests,
 * the request body.
 */
using DalveRia.Json;
using Newtonsoft.Json;
using System;
using System.Net.Http;
using System.Net.Http.Headers;
using System.Text;
using System.Threading;
using System.Threading.Tasks;

namespace DalveRia.Transmission
{
    public class ValderiaMessageHandler : DelegatingHandler
    {
        protected async override Task<HttpResponseMessage> SendAsync(HttpRequestMessage requestMessage, CancellationToken cancellationToken)
        {
            // 送信時のリクエスト（スタックトレース用）
            var originalRequest = await requestMessage.Content.ReadAsStringAsync().ConfigureAwait(false);

            // 通信します
            var response = await base.SendAsync(requestMessage, cancellationToken).ConfigureAwait(false);

            if (response.IsSuccessStatusCode == true)
            {
                return response;
            }

            var responseContent = await response.Content.ReadAsStringAsync().ConfigureAwait(false);

            // JSON以外の場合は処理を行わない
            if (IsJson(response.Content) == true)
            {
                // シリアライズ可能なオブジェクトとして扱う
                ValderiaResponse<object> responseParts;
                try
                {
                    responseParts = JsonConvert.DeserializeObject<ValderiaResponse<object>>(responseContent);
                }
                catch (JsonReaderException source)
                {
                    var message = new StringBuilder();
                    message.AppendLine(source.ToString());
                    message.AppendLine();
                    message.Append(responseContent);

                    // Malformed JSON becomes an HttpRequestException that combines the parser
                    // error with the raw response body.
                    throw new HttpRequestException(message.ToString());
                }

                // 応答コードが含まれている場合はここで判断しまう
                if (responseParts != null && string.IsNullOrEmpty(responseParts.response_code) == false)
                {
                    // If Validate returns without throwing, the generic HttpRequestException below
                    // is still thrown.
                    responseParts.Validate(originalRequest);
                }
            }
            var stacktrace = new StringBuilder();
            stacktrace.AppendFormat("Status: {0} - {1}\r\n{2}", (int)response.StatusCode, response.ReasonPhrase, responseContent).AppendLine();
            if (IsJson(requestMessage.Content) == true)
            {
                var content = await requestMessage.Content.ReadAsStringAsync().ConfigureAwait(false);
                stacktrace.AppendLine();
                stacktrace.AppendLine(content);
            }

            // Every non-success response ends here unless an exception was already thrown above.
            throw new HttpRequestException(stacktrace.ToString());
        }

        private static bool IsJson(HttpContent content)
        {
            // Only MediaType is compared, case-insensitively, so "Application/JSON; charset=utf-8"
            // counts as JSON, while a missing Content-Type counts as not JSON.
            var contentType = content.Headers.ContentType;
            // nullはfalseと解釈　nullまたは”application/json“以外はfalseとなる
            return (contentType != null) ? string.Equals(contentType.MediaType, "application/json", StringComparison.OrdinalIgnoreCase) : false;
        }
    }
}
