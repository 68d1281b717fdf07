using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace FcDalriroMedicineNoteProvider.Response
{
    /// <summary>
    /// お薬手帳明細情報取得APIの応答
    /// </summary>
    public class MedicineReportDetailResponse : ApiResponse
    {
        [JsonProperty("medicine_report_id")]
        public int MedicineReportId { get; set; }

        [JsonProperty("user_id")]
        public int? UserId { get; set; }

        [JsonProperty("dosage_date")]
        public DateTime DosageDate { get; set; }

        [JsonProperty("drugstore_name")]
        public string DrugstoreName { get; set; }

        [JsonProperty("drugstore_tel")]
        public string DrugstoreTel { get; set; }

        [JsonProperty("drugstore_address")]
        public string DrugstoreAddress { get; set; }

        [JsonProperty("pharmacist")]
        public string Pharmacist { get; set; }

        [JsonProperty("hospital_name")]
        public string HospitalName { get; set; }

        [JsonProperty("medicine_report_memo")]
        public string MedicineReportMemo { get; set; }

        [JsonProperty("dosage_attentions")]
        public List<string> DosageAttensions { get; set; } = new List<string>();

        [JsonProperty("amount")]
        public string Amount { get; set; }

        [JsonProperty("amount_origin")]
        public int AmountOrigin { get; set; }

        [JsonProperty("medicine_comment_dosage_attention")]
        public string MedicineCommentDosageAttension { get; set; }

        [JsonProperty("medicine_comment_notes")]
        public string MedicineCommentNotes { get; set; }

        [JsonProperty("user_weight")]
        public int UserWeight { get; set; }

        [JsonProperty("formula_records")]
        public List<FormulaRecord> FormulaRecords { get; set; } = new List<FormulaRecord>();
    }
}
