using Newtonsoft.Json;

namespace FcDalriroMedicineNoteProvider.Response
{
    /// <summary>
    /// くすりのしおりの日本語版
    /// </summary>
    public class SioriJp
    {
        [JsonProperty("m_no")]
        public int MNo { get; set; }

        [JsonProperty("headnote")]
        public string Headnote { get; set; }

        [JsonProperty("comp_name")]
        public string CompName { get; set; }

        [JsonProperty("name")]
        public string Name { get; set; }

        [JsonProperty("operation")]
        public string Operation { get; set; }

        [JsonProperty("message")]
        public string Message { get; set; }

        [JsonProperty("japanese")]
        public string Japanese { get; set; }

        [JsonProperty("english")]
        public string English { get; set; }

        [JsonProperty("text")]
        public string Text { get; set; }

        [JsonProperty("mentioned")]
        public string Mentioned { get; set; }

        [JsonProperty("handle")]
        public string Handle { get; set; }

        [JsonProperty("attention")]
        public string Attention { get; set; }

        [JsonProperty("aftereffect")]
        public string Aftereffect { get; set; }

        [JsonProperty("comment")]
        public string Comment { get; set; }

        [JsonProperty("footer")]
        public string Footer { get; set; }
    }
}
