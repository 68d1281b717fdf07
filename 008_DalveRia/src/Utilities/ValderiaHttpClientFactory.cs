using System;
using System.Net.Http;
using DalveRia.Trace;
using DalveRia.Transmission;

namespace DalveRia.Utilities
{
    /// <summary>
    /// VALDERIA と通信する <see cref="HttpClient"/> を作ります: 応答コードを判定する ValderiaMessageHandler と、
    /// 通信の失敗を送り直すハンドラを通します。接続先はアプリの設定 (ApplyToDalveRia) が入れます。
    /// </summary>
    public static class ValderiaHttpClientFactory
    {
        /// <summary>VALDERIA API の基準 URL。</summary>
        public static string BaseAddress { get; set; }

        /// <summary>1 回の要求の待ち時間。</summary>
        public static TimeSpan Timeout { get; set; } = TimeSpan.FromSeconds(100);

        /// <summary>通信の失敗を送り直す回数。</summary>
        public static int RetryCount { get; set; } = 2;

        /// <summary>通信が失敗したたびに呼ばれます (送り直すかは WillRetry)。</summary>
        public static Action<RetryHttpExceptionEventArgs> RetryableException { get; set; }

        public static HttpClient Create()
        {
            if (string.IsNullOrEmpty(BaseAddress))
            {
                throw new InvalidOperationException("VALDERIA の接続先 (BaseAddress) が設定されていません。");
            }

            var handler = new ValderiaMessageHandler
            {
                InnerHandler = new RetryHttpMessageHandler(new HttpClientHandler(), RetryCount),
            };
            return new HttpClient(handler)
            {
                BaseAddress = new Uri(BaseAddress),
                Timeout = Timeout,
            };
        }
    }
}
