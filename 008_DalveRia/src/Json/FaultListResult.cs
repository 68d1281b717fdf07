/*
 * Carries total_kensu, total_tanisu and a nullable total_kingaku together with the array of
 * KagoKanriInfo rows.
 */
namespace DalveRia.Json
{
    public class FaultListResult
    {
        public int total_kensu { get; set; }
        public int total_tanisu { get; set; }
        public int? total_kingaku { get; set; }
        public KagoKanriInfo[] kago_kanri_info_list { get; set; }
    }
}
