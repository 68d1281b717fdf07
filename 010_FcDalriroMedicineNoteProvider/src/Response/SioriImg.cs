using Newtonsoft.Json;

namespace FcDalriroMedicineNoteProvider.Response
{
    /// <summary>
    /// くすりのしおりの画像
    /// </summary>
    public class SioriImg
    {
        [JsonProperty("image")]
        public string Image { get; set; }
    }
}
