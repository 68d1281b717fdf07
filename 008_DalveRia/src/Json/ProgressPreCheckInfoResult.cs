/*
 * Declares a token-carrying parameter that takes one integer id, and the result shape that goes
 * with it. The result holds one KekkaKakuchoInfo object and an array of ErrorInfo entries, all
 * plain settable bags with no logic. Id fields repeat across the types: kokuhoseikyu_data_id sits
 * on the parameter and on KekkaKakuchoInfo, and shomeisoshin_tenkenkekka_kakucho_info_id sits on
 * KekkaKakuchoInfo and on each ErrorInfo. No code here checks that they match.
 */
namespace DalveRia.Json
{
    public class ProgressPreCheckInfoParameter : TokenParameterBase
    {
        /// <summary>
        /// This is an int id defaulting to 0, so if it is never set the parameter carries 0 rather
        /// than failing.
        /// </summary>
        private int _kokuhoseikyu_data_id;

        public int kokuhoseikyu_data_id
        {
            get { return _kokuhoseikyu_data_id; }
            set { _kokuhoseikyu_data_id = value; }
        }

        /// <summary>
        /// Like ProgressCorpPaymentListParameter, this can only be created with an access token,
        /// which goes unchanged to TokenParameterBase.
        /// </summary>
        public ProgressPreCheckInfoParameter(string accessToken) : base(accessToken)
        {
        }
    }

    public class ProgressPreCheckInfoResult
    {
        /// <summary>
        /// Either member may stay null when no value is given, so readers must check each one
        /// separately. An empty error array and a null one are different states.
        /// </summary>
        private KekkaKakuchoInfo _kekka_kakucho_info;
        private ErrorInfo[] _error_info_list;

        public KekkaKakuchoInfo kekka_kakucho_info
        {
            get { return _kekka_kakucho_info; }
            set { _kekka_kakucho_info = value; }
        }
        public ErrorInfo[] error_info_list
        {
            get { return _error_info_list; }
            set { _error_info_list = value; }
        }
    }
    public class KekkaKakuchoInfo
    {
        private int _shomeisoshin_tenkenkekka_kakucho_info_id;
        private int _kokuhoseikyu_data_id;
        private string _uketsuke_data_file_name;
        private string _uketsuke_kokanjoho_shikibetsu_number;
        /// <summary>
        /// total_kensu and meisai_kensu are independent ints, and nothing here ties either one to
        /// the length of error_info_list.
        /// </summary>
        private int _total_kensu;
        private int _meisai_kensu;

        public int shomeisoshin_tenkenkekka_kakucho_info_id
        {
            get { return _shomeisoshin_tenkenkekka_kakucho_info_id; }
            set { _shomeisoshin_tenkenkekka_kakucho_info_id = value; }
        }
        public int kokuhoseikyu_data_id
        {
            get { return _kokuhoseikyu_data_id; }
            set { _kokuhoseikyu_data_id = value; }
        }
        public string uketsuke_data_file_name
        {
            get { return _uketsuke_data_file_name; }
            set { _uketsuke_data_file_name = value; }
        }
        public string uketsuke_kokanjoho_shikibetsu_number
        {
            get { return _uketsuke_kokanjoho_shikibetsu_number; }
            set { _uketsuke_kokanjoho_shikibetsu_number = value; }
        }
        public int total_kensu
        {
            get { return _total_kensu; }
            set { _total_kensu = value; }
        }
        public int meisai_kensu
        {
            get { return _meisai_kensu; }
            set { _meisai_kensu = value; }
        }
    }

    public class ErrorInfo
    {
        private int _error_info_id;
        /// <summary>
        /// This carries the same-named id as KekkaKakuchoInfo. It is the only field either class
        /// offers for pairing an entry with that object.
        /// </summary>
        private int _shomeisoshin_tenkenkekka_kakucho_info_id;
        private string _error_data_file_name;
        private string _kokanjoho_shikibetsu_number;
        private string _jigyosho_number;
        private string _shokisai_hokensha_number;
        private string _hihokensha_number;
        private string _svc_teikyo_nengetsu;
        private string _svc_kind;
        private string _error_item_name;
        /// <summary>
        /// Every descriptive field of an entry is a string, including error_code, so codes compare
        /// as text: "01" and "1" are different values.
        /// </summary>
        private string _error_item_value;
        private string _error_code;
        private string _error_content;

        public int error_info_id
        {
            get { return _error_info_id; }
            set { _error_info_id = value; }
        }
        public int shomeisoshin_tenkenkekka_kakucho_info_id
        {
            get { return _shomeisoshin_tenkenkekka_kakucho_info_id; }
            set { _shomeisoshin_tenkenkekka_kakucho_info_id = value; }
        }
        public string error_data_file_name
        {
            get { return _error_data_file_name; }
            set { _error_data_file_name = value; }
        }
        public string kokanjoho_shikibetsu_number
        {
            get { return _kokanjoho_shikibetsu_number; }
            set { _kokanjoho_shikibetsu_number = value; }
        }
        public string jigyosho_number
        {
            get { return _jigyosho_number; }
            set { _jigyosho_number = value; }
        }
        public string shokisai_hokensha_number
        {
            get { return _shokisai_hokensha_number; }
            set { _shokisai_hokensha_number = value; }
        }
        public string hihokensha_number
        {
            get { return _hihokensha_number; }
            set { _hihokensha_number = value; }
        }
        public string svc_teikyo_nengetsu
        {
            get { return _svc_teikyo_nengetsu; }
            set { _svc_teikyo_nengetsu = value; }
        }
        public string svc_kind
        {
            get { return _svc_kind; }
            set { _svc_kind = value; }
        }
        public string error_item_name
        {
            get { return _error_item_name; }
            set { _error_item_name = value; }
        }
        public string error_item_value
        {
            get { return _error_item_value; }
            set { _error_item_value = value; }
        }
        public string error_code
        {
            get { return _error_code; }
            set { _error_code = value; }
        }
        public string error_content
        {
            get { return _error_content; }
            set { _error_content = value; }
        }
    }
}
