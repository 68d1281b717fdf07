using System;
using Newtonsoft.Json;

namespace FcDalriroMedicineNoteProvider.Response
{
    /// <summary>
    /// お薬手帳一覧の1件
    /// </summary>
    public class MedicineReportSummary
    {
        [JsonProperty("medicine_report_id")]
        public int MedicineReportId { get; set; }

        [JsonProperty("dosage_date")]
        public DateTime DosageDate { get; set; }
    }
}
