namespace DalveRia.Utilities {
  using System;
  using System.Collections.Generic;
  using System.Collections.Specialized;
  using System.Diagnostics.Contracts;
  using System.Web;

  /// <summary>
  /// URL を取り扱うユーティリティ クラスです。
  /// </summary>
  public static class UrlUtility {
    /// <summary>
    /// 基準 URI に候補となる URI を加えて結合した URI を作成します。
    /// </summary>
    /// <param name="baseAddress">文字列形式の基準URI。</param>
    /// <param name="relativeAddress">文字列形式の候補URI。絶対URIまたは相対URIを指定できます。</param>
    /// <returns>文字列形式の結合したURI。</returns>
    public static string Combine(string baseAddress, string relativeAddress) {
      Contract.Requires<ArgumentNullException>(baseAddress != null, "baseAddress != null");
      Contract.Requires<ArgumentNullException>(relativeAddress != null, "relativeAddress != null");

      return new Uri(new Uri(baseAddress), relativeAddress).ToString();
    }

    /// <summary>
    /// パスにパラメータを加えて URL を作成します。
    /// </summary>
    /// <param name="path">文字列形式のパス。</param>
    /// <param name="parameters">URL へ付加するパラメータの名前と値のコレクション。</param>
    /// <returns>文字列形式の URL。</returns>
    public static string BuildWithParameter(string path, NameValueCollection parameters) {
      // No '?' is added when there is nothing to append.
      if (parameters == null || parameters.Count == 0) return path;
      var values = new List<string>();
      foreach (var key in parameters.Keys) {
        foreach (var value in parameters.GetValues((string)key) ?? new string[0]) {
          // A repeated key yields one pair per value. UrlEncode turns a space into '+'.
          values.Add($"{HttpUtility.UrlEncode((string)key)}={HttpUtility.UrlEncode(value)}");
        }
      }
      // path must not already hold a query string, since another '?' is appended.
      return $"{path}?{string.Join("&", values.ToArray())}";
    }
  }
}
