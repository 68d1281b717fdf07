using Newtonsoft.Json;

namespace FcDalriroMedicineNoteProvider.Response
{
    /// <summary>
    /// 家族メンバー登録APIの応答
    /// </summary>
    public class AddUserResponse : ApiResponse
    {
        [JsonProperty("user_id")]
        public string UserId { get; set; }

        [JsonProperty("member_id")]
        public string MemberId { get; set; }
    }
}
