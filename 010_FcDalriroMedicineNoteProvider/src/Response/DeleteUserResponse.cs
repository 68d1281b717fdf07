using Newtonsoft.Json;

namespace FcDalriroMedicineNoteProvider.Response
{
    /// <summary>
    /// 家族メンバー削除APIの応答
    /// </summary>
    public class DeleteUserResponse : ApiResponse
    {
        [JsonProperty("user_id")]
        public string UserId { get; set; }
    }
}
