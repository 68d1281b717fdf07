using System;

namespace SeltaLor.Infrastructure
{
    /// <summary>
    /// メッセージを作るメソッドに、その書式 ({0} などを含む) を与えます。
    /// </summary>
    [AttributeUsage(AttributeTargets.Method, AllowMultiple = false)]
    internal sealed class MessageFormatAttribute : Attribute
    {
        public string Format { get; }

        public MessageFormatAttribute(string format)
        {
            Format = format;
        }
    }
}
