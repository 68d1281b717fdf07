using Newtonsoft.Json;

namespace FcDalriroMedicineNoteProvider.Response
{
    /// <summary>
    /// くすりのしおり1件
    /// </summary>
    public class Siori
    {
        [JsonProperty("jp")]
        public SioriJp Jp { get; set; }

        [JsonProperty("img")]
        public SioriImg Img { get; set; }
    }
}
