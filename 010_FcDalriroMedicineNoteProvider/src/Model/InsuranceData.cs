using System;
using FCLib;

namespace FcDalriroMedicineNoteProvider.Model
{
    /// <summary>
    /// 利用者の被保険者証
    /// </summary>
    public class InsuranceData
    {
        public string PrimaryKey { get; set; }
        public string FkRiyosya { get; set; }
        public DateTime StartDate { get; set; } = xConst.NULL_DATE;
        public DateTime EndDate { get; set; } = xConst.NULL_DATE;
        public string State { get; set; }
        public string CareLevel { get; set; }
    }
}
