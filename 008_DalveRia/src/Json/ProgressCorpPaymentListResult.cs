/*
 * Declares a request parameter type beside the payment list result type.
 * ProgressCorpPaymentListParameter adds two string filters to TokenParameterBase and can only be
 * built with an access token, which its constructor passes straight to the base.
 * ProgressCorpPaymentListResult carries period data, seven int totals and an array of
 * JigyoshoShiharaiRecordInfo. Each of those records holds an array of
 * ShiharaiTsuchi<CorpDocumentSummary> rows, giving three levels of nesting with no logic at any
 * level.
 */
namespace DalveRia.Json
{
    public class ProgressCorpPaymentListParameter : TokenParameterBase
    {
        private string _hojin_id;
        /// <summary>
        /// shinsashori_nengetsu is a free string with no format or length check. The result class
        /// names its period field shinsa_nengetsu instead, so the two names are not
        /// interchangeable.
        /// </summary>
        private string _shinsashori_nengetsu;
        public string hojin_id
        {
            get { return _hojin_id; }
            set { _hojin_id = value; }
        }
        public string shinsashori_nengetsu
        {
            get { return _shinsashori_nengetsu; }
            set { _shinsashori_nengetsu = value; }
        }

        /// <summary>
        /// There is no parameterless constructor, so neither a caller nor a serializer can create
        /// this type without supplying the token. The token is forwarded unchanged, and both filter
        /// properties start null.
        /// </summary>
        public ProgressCorpPaymentListParameter(string accessToken) : base(accessToken)
        {
        }
    }
    public class ProgressCorpPaymentListResult
    {
        private string _shinsa_nengetsu;
        /// <summary>
        /// This is nullable, so it stays null when not set. The same name also appears on each
        /// JigyoshoShiharaiRecordInfo, and nothing keeps the two levels equal.
        /// </summary>
        private long? _densojokyo_saishujushin_date;
        private string[] _shinsa_nengetsu_list;
        /// <summary>
        /// The totals come as count and amount pairs, except this first one, which has only an
        /// amount. All are ints with no link to the per-record rows, so summing
        /// jigyosho_shiharai_record_info_list is not guaranteed to reproduce them.
        /// </summary>
        private int _shiharai_kettei_tsuchisho_total_kingaku;
        private int _shiharai_kettei_uchiwakesho_total_kensu;
        private int _shiharai_kettei_uchiwakesho_total_kingaku;
        private int _kago_kettei_tsuchisho_total_kensu;
        private int _kago_kettei_tsuchisho_total_kingaku;
        private int _saishinsa_tsuchisho_total_kensu;
        private int _saishinsa_tsuchisho_total_kingaku;
        /// <summary>
        /// This stays null, not an empty array, when nothing is set, so loops over it need a null
        /// check first.
        /// </summary>
        private JigyoshoShiharaiRecordInfo[] _jigyosho_shiharai_record_info_list;
        public string shinsa_nengetsu
        {
            get { return _shinsa_nengetsu; }
            set { _shinsa_nengetsu = value; }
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
    public class JigyoshoShiharaiRecordInfo
    {
        private string _jigyosho_id;
        private string _jigyosho_number;
        private string _jigyosho_name;
        /// <summary>
        /// tanto_last_name and tanto_first_name are stored separately and never joined by this
        /// class.
        /// </summary>
        private string _tanto_last_name;
        private string _tanto_first_name;
        private string _telephone;
        /// <summary>
        /// The element type is ShiharaiTsuchi closed over CorpDocumentSummary. This class only
        /// holds the array and does nothing with its rows.
        /// </summary>
        private ShiharaiTsuchi<CorpDocumentSummary>[] _shiharai_tsuchi_row_list;
        private long? _densojokyo_saishujushin_date;
        public string jigyosho_id
        {
            get { return _jigyosho_id; }
            set { _jigyosho_id = value; }
        }
        public string jigyosho_number
        {
            get { return _jigyosho_number; }
            set { _jigyosho_number = value; }
        }
        public string jigyosho_name
        {
            get { return _jigyosho_name; }
            set { _jigyosho_name = value; }
        }
        public string tanto_last_name
        {
            get { return _tanto_last_name; }
            set { _tanto_last_name = value; }
        }
        public string tanto_first_name
        {
            get { return _tanto_first_name; }
            set { _tanto_first_name = value; }
        }
        public string telephone
        {
            get { return _telephone; }
            set { _telephone = value; }
        }
        public ShiharaiTsuchi<CorpDocumentSummary>[] shiharai_tsuchi_row_list
        {
            get { return _shiharai_tsuchi_row_list; }
            set { _shiharai_tsuchi_row_list = value; }
        }
        public long? densojokyo_saishujushin_date
        {
            get { return _densojokyo_saishujushin_date; }
            set { _densojokyo_saishujushin_date = value; }
        }
    }
}
