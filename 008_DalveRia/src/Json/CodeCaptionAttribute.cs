/*
 * Caption attribute that also carries a code string; at most one is allowed per target, and
 * subclasses inherit it.
 */
using System;

namespace DalveRia.Json
{
    /// <summary>
    /// 独自コード値＋キャプション
    /// </summary>
    [AttributeUsage(AttributeTargets.All, AllowMultiple = false, Inherited = true)]
    class CodeCaptionAttribute: CaptionAttribute
    {
        public string Code { get; set; }

        public CodeCaptionAttribute(string code, string caption)
            : base(caption)
        {
            this.Code = code;
        }
    }
}
