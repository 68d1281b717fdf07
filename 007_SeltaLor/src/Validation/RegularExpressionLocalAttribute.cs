using System.ComponentModel.DataAnnotations;

namespace SeltaLor.Validation
{
    /// <summary>
    /// 正規表現の検証です。合わないときは与えたメッセージを出します。
    /// </summary>
    public class RegularExpressionLocalAttribute : RegularExpressionAttribute
    {
        public RegularExpressionLocalAttribute(string pattern, string errorMessage)
            : base(pattern)
        {
            ErrorMessage = errorMessage;
        }
    }
}
