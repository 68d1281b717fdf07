/*
 * Carries totals with a non-nullable total_kingaku, plus an array of KagoMitaiouInfoResult groups
 * that each hold their own totals.
 */
namespace DalveRia.Json
{
    public class FaultUnattendedResult
    {
        public int total_kensu { get; set; }
        public int total_tanisu { get; set; }
        public int total_kingaku { get; set; }
        public KagoMitaiouInfoResult[] kago_mitaiou_info_result_list { get; set; }
    }
}
