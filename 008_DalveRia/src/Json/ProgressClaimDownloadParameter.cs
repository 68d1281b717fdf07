namespace DalveRia.Json
{
    /// <summary>
    /// 国保請求データのダウンロード (/apiViewResult/downloadKokuhoseikyudata/) の要求パラメータです。
    /// </summary>
    public class ProgressClaimDownloadParameter : OfficeParameterBase
    {
        public int kokuhoseikyu_data_id { get; set; }   // 国保連請求情報取込ID

        public ProgressClaimDownloadParameter(string accessToken, string jigyoshoId)
            : base(accessToken, jigyoshoId)
        {
        }
    }
}
