/*
 * Holds the same period, total and per-record members as ProgressCorpPaymentListResult, plus one
 * extra string, page_offset, as a plain settable bag with no logic. Each
 * ProgressCorpPaymentDetailView carries one of these, so one sectioned list can hold several side
 * by side, each with its own totals and its own record array.
 */
namespace DalveRia.Json
{
    public class ProgressCorpPaymentViewReview
    {
        private string _shinsa_nengetsu;
        /// <summary>
        /// page_offset is a string, not a number, so any paging arithmetic must parse it first. It
        /// may be null or non-numeric, because nothing here checks it.
        /// </summary>
        private string _page_offset;
        private long? _densojokyo_saishujushin_date;
        private string[] _shinsa_nengetsu_list;
        /// <summary>
        /// These are the same int totals as in ProgressCorpPaymentListResult, each defaulting to 0
        /// when not set and unchecked against the record array.
        /// </summary>
        private int _shiharai_kettei_tsuchisho_total_kingaku;
        private int _shiharai_kettei_uchiwakesho_total_kensu;
        private int _shiharai_kettei_uchiwakesho_total_kingaku;
        private int _kago_kettei_tsuchisho_total_kensu;
        private int _kago_kettei_tsuchisho_total_kingaku;
        private int _saishinsa_tsuchisho_total_kensu;
        private int _saishinsa_tsuchisho_total_kingaku;
        /// <summary>
        /// This shares the JigyoshoShiharaiRecordInfo element type with
        /// ProgressCorpPaymentListResult, so a change to that class alters both shapes at once.
        /// </summary>
        private JigyoshoShiharaiRecordInfo[] _jigyosho_shiharai_record_info_list;
        public string shinsa_nengetsu
        {
            get { return _shinsa_nengetsu; }
            set { _shinsa_nengetsu = value; }
        }
        public string page_offset
        {
            get { return _page_offset; }
            set { _page_offset = value; }
        }
        public long? densojokyo_saishujushin_date
        {
            get { return _densojokyo_saishujushin_date; }
            set { _densojokyo_saishujushin_date = value; }
        }
        public string[] shinsa_nengetsu_list
        {
            get { return _shinsa_nengetsu_list; }
            set { _shinsa_nengetsu_list = value; }
        }
        public int shiharai_kettei_tsuchisho_total_kingaku
        {
            get { return _shiharai_kettei_tsuchisho_total_kingaku; }
            set { _shiharai_kettei_tsuchisho_total_kingaku = value; }
        }
        public int shiharai_kettei_uchiwakesho_total_kensu
        {
            get { return _shiharai_kettei_uchiwakesho_total_kensu; }
            set { _shiharai_kettei_uchiwakesho_total_kensu = value; }
        }
        public int shiharai_kettei_uchiwakesho_total_kingaku
        {
            get { return _shiharai_kettei_uchiwakesho_total_kingaku; }
            set { _shiharai_kettei_uchiwakesho_total_kingaku = value; }
        }
        public int kago_kettei_tsuchisho_total_kensu
        {
            get { return _kago_kettei_tsuchisho_total_kensu; }
            set { _kago_kettei_tsuchisho_total_kensu = value; }
        }
        public int kago_kettei_tsuchisho_total_kingaku
        {
            get { return _kago_kettei_tsuchisho_total_kingaku; }
            set { _kago_kettei_tsuchisho_total_kingaku = value; }
        }
        public int saishinsa_tsuchisho_total_kensu
        {
            get { return _saishinsa_tsuchisho_total_kensu; }
            set { _saishinsa_tsuchisho_total_kensu = value; }
        }
        public int saishinsa_tsuchisho_total_kingaku
        {
            get { return _saishinsa_tsuchisho_total_kingaku; }
            set { _saishinsa_tsuchisho_total_kingaku = value; }
        }
        public JigyoshoShiharaiRecordInfo[] jigyosho_shiharai_record_info_list
        {
            get { return _jigyosho_shiharai_record_info_list; }
            set { _jigyosho_shiharai_record_info_list = value; }
        }
    }
}
