using System;

namespace DalveRia.Transmission
{
    /// <summary>
    /// VALDERIA が正常終了 (DK200) 以外の応答コードを返したことを表します。
    /// </summary>
    public class ValderiaResponseException : ValderiaException
    {
        /// <summary>応答コード (DK100～DK500)。data の不正のときは null。</summary>
        public string ResponseCode { get; }

        /// <summary>要求したパラメータ (原因の確認用)。</summary>
        public object Parameter { get; }

        public ValderiaResponseException(string responseCode, string message, object parameter)
            : base(BuildMessage(responseCode, message))
        {
            ResponseCode = responseCode;
            Parameter = parameter;
        }

        private static string BuildMessage(string responseCode, string message)
        {
            if (responseCode == null) return message;
            var meaning = Json.ValderiaResponseCode.GetMeaning(responseCode);
            var head = meaning == null ? responseCode : string.Format("{0} {1}", responseCode, meaning);
            return string.IsNullOrEmpty(message) ? head : head + Environment.NewLine + message;
        }
    }
}
