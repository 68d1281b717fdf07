/*
 * Maps service response codes to captions and checks reply envelopes. ValderiaResponseCode holds
 * each code as a public static string tagged with a CaptionAttribute, and GetMeaning finds the
 * caption by reflecting over those fields. ValderiaResponse<T> carries the code, messages and
 * payload of one reply, and Validate turns a failed reply into a ValderiaResponseException.
 */
using DalveRia.Transmission;

namespace DalveRia.Json
{
    using System.Reflection;

    public static class ValderiaResponseCode
    {
        [Caption("サーバメンテナンスエラー")]
        public readonly static string UnderMaintenance = "DK100";

        [Caption("正常終了")]
        public readonly static string Ok = "DK200";

        [Caption("リクエストパラメータエラー")]
        public readonly static string BadParameter = "DK400";

        [Caption("アクセストークンエラー")]
        public readonly static string InvalidToken = "DK401";

        [Caption("アクセストークン有効期限切れ")]
        public readonly static string ExpiredToken = "DK402";

        [Caption("無効なユーザ")]
        public readonly static string InvalidUser = "DK410";

        [Caption("サーバ側設定未了")]
        public readonly static string ServerNotReady = "DK411";

        [Caption("ファイルダウンロード失敗")]
        public readonly static string DownloadFailed = "DK412";

        [Caption("サーバー内部エラー")]
        public readonly static string InternalServerError = "DK500";

        /// <summary>
        /// Compares the code with the value of each public static field in turn and returns the
        /// caption of the first match, so a null code or one with no match, such as "DK999", yields
        /// null.
        /// </summary>
        public static string GetMeaning(string code)
        {
            var fields = typeof(ValderiaResponseCode).GetFields(System.Reflection.BindingFlags.Static | System.Reflection.BindingFlags.Public);
            for (var i = 0; i < fields.Length; i++)
            {
                var fi = fields[i];
                if (code == (string)fi.GetValue(null))
                {
                    var attr = fi.GetCustomAttribute<CaptionAttribute>();
                    return attr.Caption;
                }
            }

            // 対象が見つからない場合。
            return null;
        }
    }

    public class ValderiaResponse<T>
    {
		public string response_code { get; set; }

		public string[] messages { get; set; }

		public T data { get; set; }

        /// <summary>
        /// Throws ValderiaResponseException unless the call succeeded; valderiaParameter is carried into
        /// the exception only for context.
        /// </summary>
        public void Validate(object valderiaParameter)
        {
            if (response_code == ValderiaResponseCode.Ok)
            {
                // The payload is checked only when T is string: it must equal "success", so null
                // or any other text throws even though the code was Ok, while other T pass on the
                // code alone.
                if (typeof(T) == typeof(string) &&
                    (data as string) != "success")
                {
                    throw new ValderiaResponseException(null, string.Format("data \"{0}\" が不正です。", this.data), valderiaParameter);
                }
            }
            else
            {
                // Messages are joined one per line, so ["a","b"] becomes two lines; with no
                // messages array the exception gets a null message.
                string errorMessages = null;
                if (this.messages != null)
                {
                    errorMessages = string.Join(System.Environment.NewLine, messages);
                }
                throw new ValderiaResponseException(response_code, errorMessages, valderiaParameter);
            }
        }
    }
}
