using System.Collections.Generic;
using Newtonsoft.Json;

namespace FcDalriroMedicineNoteProvider.Response
{
    /// <summary>
    /// お薬のしおり情報取得APIの応答
    /// </summary>
    public class MedicineSioriResponse : ApiResponse
    {
        [JsonProperty("sioris")]
        public List<Siori> Sioris { get; set; } = new List<Siori>();
    }
}
