using System.ComponentModel.DataAnnotations;
using SeltaLor.Infrastructure;

namespace SeltaLor.Validation
{
    /// <summary>
    /// 必須の検証です。メッセージはアプリの文言 (「{表示名}が指定されていません。」) です。
    /// </summary>
    public class RequiredLocalAttribute : RequiredAttribute
    {
        public RequiredLocalAttribute()
        {
            ErrorMessage = Messages.GetFormat(target => Messages.Validation.Required(target));
        }
    }
}
