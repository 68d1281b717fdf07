/*
 * Holds one row of office, contact person, phone, tanisu and kingaku fields, used inside a
 * KagoMitaiouInfoResult list.
 */
namespace DalveRia.Json
{
    public class KagoMitaiouInfo
    {
        public string jigyosho_number { get; set; }

        public string jigyosho_name { get; set; }

        public string tantosha_sei { get; set; }

        public string tantosha_mei { get; set; }

        public string telephone_number { get; set; }

        public int tanisu { get; set; }

        public int kingaku { get; set; }
    }
}
