namespace DalveRia.Json {
  /// <summary>
  /// 取消状況区分を表す値を指定します。
  /// </summary>
  public enum ClaimCancelStatus {
    /// <summary>
    /// 取消送信受付。
    /// </summary>
    [Caption("取消送信受付")]
    Requested = 0,

    /// <summary>
    /// 取消依頼。
    /// </summary>
    [Caption("取消依頼")]
    Reached = 1,

    /// <summary>
    /// 取消中。
    /// </summary>
    [Caption("取消中")]
    Pending = 2,

    /// <summary>
    /// 取消完了。
    /// </summary>
    [Caption("取消完了")]
    Completed = 9,
  }

  /// <summary>
  /// 請求区分を表す値を指定します。
  /// </summary>
  public enum ClaimDiv {
    /// <summary>
    /// 療養の給付。
    /// </summary>
    Care = 1,

    /// <summary>
    /// 療担。
    /// </summary>
    Total = 2,

    /// <summary>
    /// 被給付。
    /// </summary>
    Benefit = 3,
  }

  /// <summary>
  /// 送信状態を表す値を指定します。
  /// </summary>
  public enum ClaimStatus {
    /// <summary>
    /// なし。
    /// </summary>
    [CodeCaption(null, null)]
    None = 0,

    /// <summary>
    /// 送信依頼。
    /// </summary>
    [CodeCaption("", "送信依頼")]
    Requested = 1,

    /// <summary>
    /// 到達完了。
    /// </summary>
    [CodeCaption("5C01", "到達完了")]
    Reaching = 2,

    /// <summary>
    /// 連合会到達。
    /// </summary>
    [CodeCaption("5C02", "連合会到達")]
    Reached = 3,

    /// <summary>
    /// 受付中。
    /// </summary>
    [CodeCaption("5C03", "受付中")]
    Accepting = 4,

    /// <summary>
    /// 様式エラー有。
    /// </summary>
    [CodeCaption("5C04", "様式エラー有")]
    FormatError = 5,

    /// <summary>
    /// 受付完了。
    /// </summary>
    [CodeCaption("5C05", "受付完了")]
    Accepted = 6,

    /// <summary>
    /// 送信完了。
    /// </summary>
    [CodeCaption("5C06", "送信完了")]
    Sent = 7,

    /// <summary>
    /// 返戻通知処理完了。
    /// </summary>
    [CodeCaption("5C07", "返戻通知処理完了")]
    RefundAdvised = 8,

    /// <summary>
    /// 支払通知処理完了。
    /// </summary>
    [CodeCaption("5C08", "支払通知処理完了")]
    PaymentAdvised = 9,

    /// <summary>
    /// 完了。
    /// </summary>
    [CodeCaption("5C09", "完了")]
    Completed = 10,

    /// <summary>
    /// 到達エラー。
    /// </summary>
    [CodeCaption("5C10", "到達エラー")]
    ArrivalError = 11,

    /// <summary>
    /// 伝送エラー。
    /// </summary>
    [CodeCaption("5C11", "伝送エラー")]
    AcceptError = 12,

    /// <summary>
    /// 外部エラー。
    /// </summary>
    [CodeCaption("5C12", "外部エラー")]
    ExternalError = 13,

    /// <summary>
    /// 送信失敗。
    /// </summary>
    [CodeCaption("9C99", "送信失敗")]
    SendFailure = 14,
  }

  /// <summary>
  /// 返戻入力状態を表す値を指定します。
  /// </summary>
  public enum RefundStatus {
    /// <summary>
    /// 要確認。
    /// </summary>
    [Caption("要確認")]
    ToBeConfirmed = 0,

    /// <summary>
    /// 自動判定。
    /// </summary>
    [Caption("自動判定")]
    AutoJudge = 1,

    /// <summary>
    /// 対応済。
    /// </summary>
    [Caption("対応済")]
    Completed = 2,
  }
}
