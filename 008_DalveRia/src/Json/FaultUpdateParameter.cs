/*
 * Fault status update parameters: target_table and target_id pick the record, and status and
 * comment set its new state, alongside the base token and office ID.
 */
namespace DalveRia.Json
{
    public class FaultUpdateParameter: OfficeParameterBase
    {
        public string hojin_id { get; set; }      // 法人
        public int target_table { get; set; }   // 対象区分
        public int target_id { get; set; }      // 対象ID
        public RefundStatus status { get; set; }      // ステータス値
        public string comment { get; set; }     // ステータスコメント

        public FaultUpdateParameter(string accessToken, string jigyoshoId) : base(accessToken, jigyoshoId)
        {
        }
    }

}
