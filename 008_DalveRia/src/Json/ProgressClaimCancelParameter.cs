namespace DalveRia.Json
{
    /// <summary>
    /// 請求送信取消 (/apiViewResult/cancelRequest/) の要求パラメータです。
    /// </summary>
    public class ProgressClaimCancelParameter : OfficeParameterBase
    {
        public int kokuhoseikyu_data_id { get; set; }   // 国保連請求情報取込ID

        public ProgressClaimCancelParameter(string accessToken, string jigyoshoId)
            : base(accessToken, jigyoshoId)
        {
        }
    }
}
