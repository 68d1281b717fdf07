using System.Collections.Generic;
using Newtonsoft.Json;

namespace FcDalriroMedicineNoteProvider.Response
{
    /// <summary>
    /// 処方箋(用法)
    /// </summary>
    public class Prescription
    {
        [JsonProperty("usage_name")]
        public string UsageName { get; set; }

        [JsonProperty("usage_num")]
        public int UsageNum { get; set; }

        [JsonProperty("usage_unit")]
        public string UsageUnit { get; set; }

        [JsonProperty("usage_supplements")]
        public List<string> UsageSupplements { get; set; } = new List<string>();

        [JsonProperty("prescription_attentions")]
        public List<string> PrescriptionAttensions { get; set; } = new List<string>();
    }
}
