/*
 * Two generic shapes that group document summaries under one ClaimDiv value. ShiharaiTsuchi has
 * four document slots and ShinsaKekka three, all typed as the same T, which must derive from
 * DocumentSummary.
 */
using Newtonsoft.Json;
using System.ComponentModel.DataAnnotations;
using DalveRia;

namespace DalveRia.Json
{
    public class ShiharaiTsuchi<T>
        where T : DocumentSummary
    {
		public ClaimDiv bunrui { get; set; }
		public T shiharai_kettei_tsuchisho { get; set; }
		public T shiharai_kettei_uchiwakesho { get; set; }
		public T kago_kettei_tsuchisho { get; set; }
		public T saishinsa_tsuchisho { get; set; }
    }

    public class ShinsaKekka<T>
        where T : DocumentSummary
    {
        public ClaimDiv bunrui { get; set; }
        public T shinsa_kettei_zogenhyo { get; set; }
        public T henrei_ichiranhyo { get; set; }
        public T shinsa_zogen_tanisu_tsuchisho { get; set; }
    }
}
