using Newtonsoft.Json;

namespace FcDalriroMedicineNoteProvider.Response
{
    /// <summary>
    /// 取込依頼1件
    /// </summary>
    public class MedicineReportStatusDetail
    {
        [JsonProperty("id")]
        public int Id { get; set; }

        [JsonProperty("shop_id")]
        public string ShopId { get; set; }

        [JsonProperty("patient_number")]
        public string PatientNumber { get; set; }

        [JsonProperty("approval_status")]
        public int ApprovalStatus { get; set; }
    }
}
