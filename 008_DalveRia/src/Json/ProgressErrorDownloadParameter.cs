namespace DalveRia.Json
{
    /// <summary>
    /// エラー情報のダウンロード (/apiViewResult/downloadErrorCsv) の要求パラメータです。事業所 ID は持ちません。
    /// </summary>
    public class ProgressErrorDownloadParameter : TokenParameterBase
    {
        public int kokuhoseikyu_data_id { get; set; }   // 国保連請求情報取込ID

        public ProgressErrorDownloadParameter(string accessToken)
            : base(accessToken)
        {
        }
    }
}
