using Newtonsoft.Json;

namespace FcDalriroMedicineNoteProvider.Response
{
    /// <summary>
    /// 調剤連携お薬手帳取込依頼ステータス取得APIの応答
    /// </summary>
    public class MedicineReportStatusResponse : ApiResponse
    {
        [JsonProperty("application_status")]
        public MedicineReportStatusMember ApplicationStatus { get; set; }
    }
}
