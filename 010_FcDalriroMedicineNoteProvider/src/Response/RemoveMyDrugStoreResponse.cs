using Newtonsoft.Json;

namespace FcDalriroMedicineNoteProvider.Response
{
    /// <summary>
    /// マイ薬局解除APIの応答
    /// </summary>
    public class RemoveMyDrugStoreResponse : ApiResponse
    {
        [JsonProperty("shop_id")]
        public string ShopId { get; set; }
    }
}
