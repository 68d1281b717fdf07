
namespace FcDalriroMedicineNoteProvider.Model
{
    /// <summary>
    /// T_DALRIROお薬手帳連携_くすりのしおり情報の1行
    /// </summary>
    public class MedicineSioriData
    {
        public string PrimaryKey { get; set; } = "";
        public int MedicineReportId { get; set; }
        public int ReportNumber { get; set; }
        public int MedicineType { get; set; }
        public string MedicineCode { get; set; } = "";
        public int RecordBangou { get; set; }
        public string Header { get; set; } = "";
        public string ManufacturerName { get; set; } = "";
        public string ManufacturerNameHexadecimal { get; set; } = "";
        public string Name { get; set; } = "";
        public string NameHexadecimal { get; set; } = "";
        public string Image { get; set; } = "";
        public string Operation { get; set; } = "";
        public string Message { get; set; } = "";
        public string Japanese { get; set; } = "";
        public string English { get; set; } = "";
        public string Text { get; set; } = "";
        public string Mentioned { get; set; } = "";
        public string Handle { get; set; } = "";
        public string Attention { get; set; } = "";
        public string Aftereffect { get; set; } = "";
        public string Comment { get; set; } = "";
        public string Footer { get; set; } = "";

        /// <summary>16進文字列から戻した名称があればそれを、なければ名称を返す</summary>
        private static string Pick(string hexadecimal, string plain)
        {
            return string.IsNullOrEmpty(hexadecimal) ? (plain ?? "") : hexadecimal;
        }

        public string GetName()
        {
            return Pick(NameHexadecimal, Name);
        }

        public string GetManufacturerName()
        {
            return Pick(ManufacturerNameHexadecimal, ManufacturerName);
        }
    }
}
