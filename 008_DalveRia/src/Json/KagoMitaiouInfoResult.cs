/*
 * Groups KagoMitaiouInfo rows with their own total_kensu, total_tanisu and total_kingaku.
 */
namespace DalveRia.Json
{
    public class KagoMitaiouInfoResult
    {
        public int total_kensu { get; set; }
        public int total_tanisu { get; set; }
        public int total_kingaku { get; set; }
        public KagoMitaiouInfo[] kago_mitaiou_info_list { get; set; }
    }
}
