using System.Collections.Generic;
using Newtonsoft.Json;

namespace FcDalriroMedicineNoteProvider.Response
{
    /// <summary>
    /// 服用歴・調剤連携お薬手帳一覧APIの応答
    /// </summary>
    public class MedicineReportListResponse : ApiResponse
    {
        [JsonProperty("medicine_reports")]
        public List<MedicineReportSummary> MedicineReports { get; set; } = new List<MedicineReportSummary>();
    }
}
