using System.Collections.Generic;

namespace SeltaLor.Models
{
    /// <summary>
    /// ログイン前のユーザーに対してできる操作です。
    /// </summary>
    public interface IUnauthorized
    {
        /// <summary>伝送できる事業所 (事業所番号→名称)。null なら絞り込みません。</summary>
        SortedDictionary<string, string> SupportedOfficeNumberNames { get; set; }

        /// <summary>ログインします。認証されなければ null。</summary>
        IAuthorized Login(string corpId, string loginId, string password);
    }
}
