
namespace FcDalriroMedicineNoteProvider.Model
{
    /// <summary>
    /// 利用者の部屋
    /// </summary>
    public class RoomData
    {
        public string PrimaryKey { get; set; }
        public string Code { get; set; }
        public string RoomName { get; set; }
        public string BuildingName { get; set; }
        public string Remarks { get; set; }
    }
}
