using Newtonsoft.Json;

namespace FcDalriroMedicineNoteProvider.Response
{
    /// <summary>
    /// 調剤連携お薬手帳取込依頼取消APIの応答
    /// </summary>
    public class DeleteMedicineReport : ApiResponse
    {
        [JsonProperty("application_id")]
        public int ApplicationId { get; set; }
    }
}
