using Newtonsoft.Json;

namespace FcDalriroMedicineNoteProvider.Response
{
    /// <summary>
    /// マイ薬局登録APIの応答
    /// </summary>
    public class AddMyDrugStoreResponse : ApiResponse
    {
        [JsonProperty("shop_id")]
        public string ShopId { get; set; }
    }
}
