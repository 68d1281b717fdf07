using System.Collections.Generic;
using Newtonsoft.Json;

namespace FcDalriroMedicineNoteProvider.Response
{
    /// <summary>
    /// 薬剤
    /// </summary>
    public class Medicine
    {
        [JsonProperty("medicine_name")]
        public string MedicineName { get; set; }

        [JsonProperty("dosage_num")]
        public string DosageNum { get; set; }

        [JsonProperty("dosage_unit")]
        public string DosageUnit { get; set; }

        [JsonProperty("medicine_type")]
        public int MedicineType { get; set; }

        [JsonProperty("medicine_code")]
        public string MedicineCode { get; set; }

        [JsonProperty("supplements")]
        public List<string> Supplements { get; set; } = new List<string>();

        [JsonProperty("attentions")]
        public List<string> Attentions { get; set; } = new List<string>();

        [JsonProperty("has_information")]
        public int HasInformation { get; set; }
    }
}
