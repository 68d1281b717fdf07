namespace DalveRia.Transmission {
  using DalveRia.Json;
  using System;
  using System.Diagnostics.Contracts;
  using System.Net.Http;
  using System.Net.Http.Formatting;
  using System.Threading.Tasks;

  /// <summary>
  /// Progress API からデータを取得/もたらすクライアント ライブラリーです。
  /// </summary>
  public class ProgressPost : PostBase {
    /// <summary>
    /// 事業所一覧を取得します。
    /// </summary>
    /// <param name="parameter">リクエストのパラメーターを指定します。</param>
    /// <returns>レスポンスの結果を返します。</returns>
    /// <exception cref="System.ArgumentNullException">
    /// <paramref name="parameter"/>に null 参照が渡されました。
    /// </exception>
    public ProgressOfficeListsResult[] GetOfficeLists(ProgressOfficeListsParameter parameter) {
      // Code Contracts turns this into an ArgumentNullException before any request is sent. Every
      // method repeats the check, so each entry point rejects null on its own.
      Contract.Requires<ArgumentNullException>(parameter != null, "parameter != null");

      // This blocks on the asynchronous version so both share one request path. Any await added to
      // GetOfficeListsAsync must keep ConfigureAwait(false): resuming on the caller's UI or
      // ASP.NET context while this thread waits on Result would deadlock. A failure arrives here
      // wrapped in an AggregateException.
      return this.GetOfficeListsAsync(parameter).Result;
    }

    /// <summary>
    /// 事業所一覧を非同期で取得します。
    /// </summary>
    /// <param name="parameter">リクエストのパラメーターを指定します。</param>
    /// <returns>レスポンスの結果を返します。</returns>
    /// <exception cref="System.ArgumentNullException">
    /// <paramref name="parameter"/>に null 参照が渡されました。
    /// </exception>
    public async Task<ProgressOfficeListsResult[]> GetOfficeListsAsync(ProgressOfficeListsParameter parameter) {
      Contract.Requires<ArgumentNullException>(parameter != null, "parameter != null");

      // Only the data member of the response wrapper is returned. The rest of the wrapper is
      // dropped.
      return (await this.RequestAsJsonAsync<ProgressOfficeListsParameter, ProgressOfficeListsResult[]>("/apiViewResult/list/", parameter).ConfigureAwait(false)).data;
    }

    /// <summary>
    /// 送信依頼状況一覧結果を取得します。
    /// </summary>
    /// <param name="parameter">リクエストのパラメータ。</param>
    /// <returns>レスポンスの結果。</returns>
    /// <exception cref="System.ArgumentNullException">
    /// <paramref name="parameter"/>に null 参照が渡されました。
    /// </exception>
    public ProgressCorpClaimListResult GetCorpClaimList(ProgressCorpClaimListParameter parameter) {
      Contract.Requires<ArgumentNullException>(parameter != null, "parameter != null");

      // This uses the synchronous request helper, and unlike GetOfficeLists there is no
      // asynchronous counterpart.
      return this.RequestAsJson<ProgressCorpClaimListParameter, ProgressCorpClaimListResult>("/apiViewResult/listSend/", parameter).data;
    }

    /// <summary>
    /// 審査結果一覧結果を取得します。
    /// </summary>
    /// <param name="parameter">リクエストのパラメータ。</param>
    /// <returns>レスポンスの結果。</returns>
    /// <exception cref="System.ArgumentNullException">
    /// <paramref name="parameter"/>に null 参照が渡されました。
    /// </exception>
    public ProgressCorpReviewListResult GetCorpReviewList(ProgressCorpReviewListParameter parameter) {
      Contract.Requires<ArgumentNullException>(parameter != null, "parameter != null");

      return this.RequestAsJson<ProgressCorpReviewListParameter, ProgressCorpReviewListResult>("/apiViewResult/listReviewResultWithDate/", parameter).data;
    }

    /// <summary>
    /// 支払結果一覧結果を取得します。
    /// </summary>
    /// <param name="parameter">リクエストのパラメータ。</param>
    /// <returns>レスポンスの結果。</returns>
    /// <exception cref="System.ArgumentNullException">
    /// <paramref name="parameter"/>に null 参照が渡されました。
    /// </exception> 
    public ProgressCorpPaymentListResult GetCorpPaymentList(ProgressCorpPaymentListParameter parameter) {
      Contract.Requires<ArgumentNullException>(parameter != null, "parameter != null");

      return this.RequestAsJson<ProgressCorpPaymentListParameter, ProgressCorpPaymentListResult>("/apiViewResult/listPaymentWithDate/", parameter).data;
    }

    /// <summary>
    /// 審査結果部分一覧(医科・DPC・調剤・訪看)結果を取得します。
    /// </summary>
    /// <param name="parameter">リクエストのパラメータ。</param>
    /// <returns>レスポンスの結果。</returns>
    /// <exception cref="System.ArgumentNullException">
    /// <paramref name="parameter"/>に null 参照が渡されました。
    /// </exception>
    public ProgressCorpReviewEachDivListResult GetCorpReviewEachDivList(ProgressCorpReviewListParameter parameter) {
      Contract.Requires<ArgumentNullException>(parameter != null, "parameter != null");

      // This takes the same parameter type as GetCorpReviewList, and only the path and result type
      // differ, so one parameter object can drive both calls.
      return this.RequestAsJson<ProgressCorpReviewListParameter, ProgressCorpReviewEachDivListResult>("/apiViewResult/listReviewResultPartWithDate/", parameter).data;
    }

    /// <summary>
    /// 支払結果部分一覧(医科・DPC・調剤・訪看)結果を取得します。
    /// </summary>
    /// <param name="parameter">リクエストのパラメータ。</param>
    /// <returns>レスポンスの結果。</returns>
    /// <exception cref="System.ArgumentNullException">
    /// <paramref name="parameter"/>に null 参照が渡されました。
    /// </exception>
    public ProgressCorpPaymentEachDivListResult GetCorpPaymentEachDivList(ProgressCorpPaymentListParameter parameter) {
      Contract.Requires<ArgumentNullException>(parameter != null, "parameter != null");

      // Likewise, this shares ProgressCorpPaymentListParameter with GetCorpPaymentList and differs
      // only in path and result type.
      return this.RequestAsJson<ProgressCorpPaymentListParameter, ProgressCorpPaymentEachDivListResult>("/apiViewResult/listPaymentPartWithDate/", parameter).data;
    }

    /// <summary>
    /// 審査結果及び支払結果の再取得を行います。
    /// </summary>
    /// <param name="parameter">リクエストのパラメータ。</param>
    /// <exception cref="System.ArgumentNullException">
    /// <paramref name="parameter"/>に null 参照が渡されました。
    /// </exception>
    public void Refresh(ProgressRefreshParameter parameter) {
      Contract.Requires<ArgumentNullException>(parameter != null, "parameter != null");

      // The response body is discarded. string is only the type argument the helper requires, and
      // the call is made for its effect on the server.
      this.RequestAsJson<ProgressRefreshParameter, string>($"/apiViewResult/receive/", parameter);
    }

    /// <summary>
    /// 審査結果及び支払結果の再取得を非同期に行います。
    /// </summary>
    /// <param name="parameter">リクエストのパラメータ。</param>
    /// <exception cref="System.ArgumentNullException">
    /// <paramref name="parameter"/>に null 参照が渡されました。
    /// </exception>
    public async Task RefreshAsync(ProgressRefreshParameter parameter) {
      Contract.Requires<ArgumentNullException>(parameter != null, "parameter != null");

      // As in GetOfficeListsAsync, ConfigureAwait(false) keeps the continuation off the caller's
      // context.
      await this.RequestAsJsonAsync<ProgressRefreshParameter, string>($"/apiViewResult/receive/", parameter).ConfigureAwait(false);
    }

    /// <summary>
    /// 電子請求詳細情報確認(医科)照会結果を取得します。
    /// </summary>
    /// <param name="parameter">リクエストのパラメータ</param>
    /// <returns>レスポンスの結果。</returns>
    /// <exception cref="System.ArgumentNullException">
    /// <paramref name="parameter"/>に null 参照が渡されました。
    /// </exception>
    public ProgressClaimDetailResult GetClaimDetail(ProgressClaimDetailParameter parameter) {
      Contract.Requires<ArgumentNullException>(parameter != null, "parameter != null");

      return this.RequestAsJson<ProgressClaimDetailParameter, ProgressClaimDetailResult>("/apiViewResult/detail/", parameter).data;
    }

    /// <summary>
    /// デンソー事前チェック情報確認(医科)照会結果処理を取得します。
    /// </summary>
    /// <param name="parameter">リクエストのパラメータ。</param>
    /// <returns>レスポンスの結果。</returns>
    /// <exception cref="System.ArgumentNullException">
    /// <paramref name="parameter"/>に null 参照が渡されました。
    /// </exception>
    public ProgressPreCheckInfoResult GetPreCheckInfo(ProgressPreCheckInfoParameter parameter) {
      Contract.Requires<ArgumentNullException>(parameter != null, "parameter != null");

      return this.RequestAsJson<ProgressPreCheckInfoParameter, ProgressPreCheckInfoResult>("/apiViewResult/valderiaPreCheck/", parameter).data;
    }

    /// <summary>
    /// 国保請求データをダウンロードします。
    /// </summary>
    /// <param name="parameter">リクエストのパラメータ。</param>
    /// <returns>ダウンロードファイル。</returns>
    /// <exception cref="System.ArgumentNullException">
    /// <paramref name="parameter"/>に null 参照が渡されました。
    /// </exception>
    public FileDownloadResult DownloadClaim(ProgressClaimDownloadParameter parameter) {
      Contract.Requires<ArgumentNullException>(parameter != null, "parameter != null");

      // This uses the file helper rather than the JSON one, so the body comes back as a
      // FileDownloadResult instead of being deserialized.
      return this.RequestFile<ProgressClaimDownloadParameter>("/apiViewResult/downloadKokuhoseikyudata/", parameter);
    }

    /// <summary>
    /// エラー情報をダウンロードします。
    /// </summary>
    /// <param name="parameter">リクエストのパラメータ。</param>
    /// <returns>ダウンロードファイル。</returns>
    /// <exception cref="System.ArgumentNullException">
    /// <paramref name="parameter"/>に null 参照が渡されました。
    /// </exception>
    public FileDownloadResult DownloadError(ProgressErrorDownloadParameter parameter) {
      Contract.Requires<ArgumentNullException>(parameter != null, "parameter != null");

      return this.RequestFile<ProgressErrorDownloadParameter>("/apiViewResult/downloadErrorCsv", parameter);
    }

    /// <summary>
    /// 保存用CSVをダウンロードします。
    /// </summary>
    /// <param name="parameter">リクエストのパラメータ。</param>
    /// <returns>ダウンロードファイル。</returns>
    /// <exception cref="System.ArgumentNullException">
    /// <paramref name="parameter"/>に null 参照が渡されました。
    /// </exception>
    public FileDownloadResult DownloadCsv(ProgressDownloadCsvParameter parameter) {
      Contract.Requires<ArgumentNullException>(parameter != null, "parameter != null");

      return this.RequestFile<ProgressDownloadCsvParameter>("/apiViewResult/downloadCsv/", parameter);
    }

    /// <summary>
    /// 審査支払結果PDFをダウンロードします。
    /// </summary>
    /// <param name="parameter">リクエストのパラメータ。</param>
    /// <returns>ダウンロードファイル。</returns>
    /// <exception cref="System.ArgumentNullException">
    /// <paramref name="parameter"/>に null 参照が渡されました。
    /// </exception>
    public FileDownloadResult DownloadPdf(ProgressDownloadPdfParameter parameter) {
      Contract.Requires<ArgumentNullException>(parameter != null, "parameter != null");

      return this.RequestFile<ProgressDownloadPdfParameter>("/apiViewResult/downloadPdf/", parameter);
    }

    /// <summary>
    /// 請求送信取消処理を行います。
    /// </summary>
    /// <param name="parameter">リクエストのパラメーター。</param>
    /// <exception cref="System.ArgumentNullException">
    /// <paramref name="parameter"/>に null 参照が渡されました。
    /// </exception>
    public void CancelClaim(ProgressClaimCancelParameter parameter) {
      Contract.Requires<ArgumentNullException>(parameter != null, "parameter != null");

      // As with Refresh, the response body is discarded and no cancellation status is returned to
      // the caller.
      this.RequestAsJson<ProgressClaimCancelParameter, string>($"/apiViewResult/cancelRequest/", parameter);
    }
  }
}
