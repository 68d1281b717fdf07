using System.Collections.Generic;
using Newtonsoft.Json;

namespace FcDalriroMedicineNoteProvider.Response
{
    /// <summary>
    /// 処方1件(RP):処方医師と処方箋と薬剤
    /// </summary>
    public class FormulaRecord
    {
        [JsonProperty("rp_no")]
        public int RpNo { get; set; }

        [JsonProperty("doctor_name")]
        public string DoctorName { get; set; }

        [JsonProperty("medical_care_department")]
        public string MedicalCareDepartment { get; set; }

        [JsonProperty("prescription")]
        public Prescription Prescription { get; set; }

        [JsonProperty("medicines")]
        public List<Medicine> Medicines { get; set; } = new List<Medicine>();
    }
}
