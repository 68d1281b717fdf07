using System;
using System.Net.Http;
using System.Threading;
using System.Threading.Tasks;
using DalveRia.Utilities;

namespace DalveRia.Trace
{
    /// <summary>
    /// 通信そのものの失敗 (<see cref="HttpRequestException"/>) を決まった回数まで送り直し、
    /// そのたびに <see cref="ValderiaHttpClientFactory.RetryableException"/> へ知らせます。
    /// 応答を受けた後の判定 (応答コード) は外側の ValderiaMessageHandler が行うので、ここへは来ません。
    /// </summary>
    internal class RetryHttpMessageHandler : DelegatingHandler
    {
        private readonly int retryCount;

        public RetryHttpMessageHandler(HttpMessageHandler innerHandler, int retryCount)
            : base(innerHandler)
        {
            this.retryCount = retryCount;
        }

        protected override async Task<HttpResponseMessage> SendAsync(HttpRequestMessage request, CancellationToken cancellationToken)
        {
            // 送り直せるよう、本文は先に読み込んでおく
            if (request.Content != null)
            {
                await request.Content.LoadIntoBufferAsync().ConfigureAwait(false);
            }

            for (var attempt = 0; ; attempt++)
            {
                try
                {
                    return await base.SendAsync(request, cancellationToken).ConfigureAwait(false);
                }
                catch (HttpRequestException ex)
                {
                    var args = new RetryHttpExceptionEventArgs(ex, request) { WillRetry = attempt < retryCount };
                    ValderiaHttpClientFactory.RetryableException?.Invoke(args);
                    if (!args.WillRetry) throw;
                }
            }
        }
    }
}
