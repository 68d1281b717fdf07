/*
 * Wraps the notice endpoints. Each method rejects a null parameter with ArgumentNullException,
 * then posts it to a fixed /apiNotify/ path through the inherited PostBase helpers, and either
 * returns the reply or discards it. The list and detail calls return typed data, and the pulln and
 * pullf refresh calls come in blocking and awaitable pairs that share the same path. File download
 * goes through RequestFile rather than the JSON helper. No fields are held between calls, so the
 * methods carry no required call order.
 */
using DalveRia.Json;
using System;
using System.Diagnostics.Contracts;
using System.Threading.Tasks;

namespace DalveRia.Transmission
{
    /// <summary>
    /// お知らせのデータを取得または送信
    /// </summary>
    public class NoticePost : PostBase
    {
        /// <summary>
        /// お知らせ一覧を取得します。
        /// </summary>
        /// <param name="parameter">お知らせ一覧パラメタ（NULL 不可）</param>
        /// <returns>お知らせ一覧情報</returns>
        public NoticeListResult GetList(NoticeListParameter parameter)
        {
            // Contractで定義されないと検査後Nullになるので強制的にここでチェックする
            if (parameter == null)
                throw new ArgumentNullException(nameof(parameter));

            Contract.Requires(parameter != null, $"{nameof(parameter)} != null");

            // 送信
            var response = RequestAsJson<NoticeListParameter, NoticeListResult>("/apiNotify/list/", parameter);
            // 結果
            var result = response.data;
            // There is no catch here, so any exception from RequestAsJson reaches the caller
            // unchanged, unlike LoginPost, which maps an invalid-user reply to null.
            return result;
        }

        /// <summary>
        /// お知らせの詳細を取得します。
        /// </summary>
        /// <param name="parameter">お知らせ詳細パラメータ（NULL 不可）</param>
        /// <returns>お知らせ詳細情報</returns>
        public NoticeDetailResult GetDetail(NoticeDetailParameter parameter)
        {
            // Contractで定義されないと検査後Nullになるので強制的にここでチェックする
            if (parameter == null)
                throw new ArgumentNullException(nameof(parameter));

            Contract.Requires(parameter != null, $"{nameof(parameter)} != null");

            // 送信
            var response = RequestAsJson<NoticeDetailParameter, NoticeDetailResult>("/apiNotify/detail/", parameter);
            // 結果
            var result = response.data;
            // Only the path and the result type differ from GetList, and request failures
            // propagate the same way.
            return result;
        }

        /// <summary>
        /// お知らせの情報を同期します。
        /// </summary>
        /// <param name="parameter">お知らせ情報を同期パラメータ（NULL 不可）</param>
        public void Refresh(NoticeRefreshParameter parameter)
        {
            // Contractで定義されないと検査後Nullになるので強制的にここでチェックする
            if (parameter == null)
                throw new ArgumentNullException(nameof(parameter));

            // The reply is typed as string and ignored, so success is signalled only by the call
            // returning without an exception.
            Contract.Requires(parameter != null, $"{nameof(parameter)} != null");

            // 送信
            RequestAsJson<NoticeRefreshParameter, string>("/apiNotify/pulln/", parameter);
        }

        /// <summary>
        /// お知らせの情報を同期する非同期の操作です。
        /// </summary>
        /// <param name="parameter">お知らせ情報を同期パラメータ（NULL 不可）</param>
        public async Task RefreshAsync(NoticeRefreshParameter parameter)
        {
            // Contractで定義されないと検査後Nullになるので強制的にここでチェックする
            if (parameter == null)
                throw new ArgumentNullException(nameof(parameter));

            // ConfigureAwait(false) on the request lets the continuation run without resuming on
            // the caller's synchronization context.
            Contract.Requires(parameter != null, $"{nameof(parameter)} != null");

            // 送信
            await RequestAsJsonAsync<NoticeRefreshParameter, string>("/apiNotify/pulln/", parameter).ConfigureAwait(false);
        }

        /// <summary>
        /// お知らせ添付ファイルの一覧を同期します。
        /// </summary>
        /// <param name="parameter">お知らせ添付ファイルを同期パラメータ（NULL 不可）</param>
        public void RefreshFile(NoticeFileRefreshParameter parameter)
        {
            // Contractで定義されないと検査後Nullになるので強制的にここでチェックする
            if (parameter == null)
                throw new ArgumentNullException(nameof(parameter));

            // As in Refresh, the string reply is discarded; this call targets /apiNotify/pullf/
            // for the attachment list.
            Contract.Requires(parameter != null, $"{nameof(parameter)} != null");

            // 送信
            RequestAsJson<NoticeFileRefreshParameter, string>("/apiNotify/pullf/", parameter);
        }

        /// <summary>
        /// お知らせ添付ファイルの一覧を同期する非同期の操作です。
        /// </summary>
        /// <param name="parameter">お知らせ添付ファイルを同期パラメータ（NULL 不可）</param>
        public async Task RefreshFileAsync(NoticeFileRefreshParameter parameter)
        {
            // Contractで定義されないと検査後Nullになるので強制的にここでチェックする
            if (parameter == null)
                throw new ArgumentNullException(nameof(parameter));

            // This is the awaitable counterpart of RefreshFile, with the same path, parameter type
            // and discarded reply.
            Contract.Requires(parameter != null, $"{nameof(parameter)} != null");

            // 送信
            await RequestAsJsonAsync<NoticeFileRefreshParameter, string>("/apiNotify/pullf/", parameter).ConfigureAwait(false);
        }

        /// <summary>
        /// お知らせ添付ファイルをダウンロードします。
        /// </summary>
        /// <param name="parameter">お知らせ添付ファイルダウンロードパラメータ（NULL 不可）</param>
        /// <returns>ファイル情報</returns>
        public FileDownloadResult DownloadFile(NoticeFileDownloadParameter parameter)
        {
            // Contractで定義されないと検査後Nullになるので強制的にここでチェックする
            if (parameter == null)
                throw new ArgumentNullException(nameof(parameter));

            // RequestFile yields a FileDownloadResult directly rather than a wrapper with a data
            // field, so the response is returned as is.
            Contract.Requires(parameter != null, $"{nameof(parameter)} != null");

            // 送信
            var response = RequestFile("/apiNotify/fdown/", parameter);
            // 結果
            return response;
        }
    }
}
