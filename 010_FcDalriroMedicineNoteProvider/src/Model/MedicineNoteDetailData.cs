using System;
using FCLib;

namespace FcDalriroMedicineNoteProvider.Model
{
    /// <summary>
    /// T_DALRIROお薬手帳連携_お薬手帳詳細情報の1行
    /// </summary>
    public class MedicineNoteDetailData
    {
        public string PrimaryKey { get; set; } = "";
        public int MedicineReportId { get; set; }
        public int UserId { get; set; }
        public DateTime DosageDate { get; set; } = xConst.NULL_DATE;
        public string DrugstoreName { get; set; } = "";
        public string DrugstoreNameHexadecimal { get; set; } = "";
        public string DrugstoreTel { get; set; } = "";
        public string DrugstoreAddress { get; set; } = "";
        public string PharmacistName { get; set; } = "";
        public string PharmacistNameHexadecimal { get; set; } = "";
        public string HospitalName { get; set; } = "";
        public string HospitalNameHexadecimal { get; set; } = "";
        public string Memo { get; set; } = "";
        public string DosageAttensions { get; set; } = "";
        public string Amount { get; set; } = "";
        public int AmountOrigin { get; set; }
        public string MedicineCommentDosageAttension { get; set; } = "";
        public string MedicineCommentNotes { get; set; } = "";
        public int Weight { get; set; }

        /// <summary>16進文字列から戻した名称があればそれを、なければ名称を返す</summary>
        private static string Pick(string hexadecimal, string plain)
        {
            return string.IsNullOrEmpty(hexadecimal) ? (plain ?? "") : hexadecimal;
        }

        public string GetDrugstoreName()
        {
            return Pick(DrugstoreNameHexadecimal, DrugstoreName);
        }

        public string GetHospitalName()
        {
            return Pick(HospitalNameHexadecimal, HospitalName);
        }

        public string GetPharmacistName()
        {
            return Pick(PharmacistNameHexadecimal, PharmacistName);
        }
    }
}
