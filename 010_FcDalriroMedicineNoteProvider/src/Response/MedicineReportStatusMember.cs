using System.Collections.Generic;
using Newtonsoft.Json;

namespace FcDalriroMedicineNoteProvider.Response
{
    /// <summary>
    /// 利用者の取込依頼の一覧
    /// </summary>
    public class MedicineReportStatusMember
    {
        [JsonProperty("application_status_lists")]
        public List<MedicineReportStatusDetail> ApplicationStatusLists { get; set; } = new List<MedicineReportStatusDetail>();
    }
}
