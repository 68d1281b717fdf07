using Newtonsoft.Json;

namespace FcDalriroMedicineNoteProvider.Response
{
    /// <summary>
    /// トークン取得APIの応答
    /// </summary>
    public class TokenResponse : ApiResponse
    {
        [JsonProperty("access_token")]
        public string AccessToken { get; set; }
    }
}
