/*
 * Holds one record's values as a bag of public read/write properties, each backed by a private
 * field of the same name with a leading underscore and no logic in either accessor. The class has
 * no constructor, validation or derived values, so every property starts at its type's default and
 * changes only when set. It is filled member by member and then read. Numbers, flags, strings,
 * nullable and object-typed members sit side by side, and the declared type alone decides how an
 * unset value looks.
 */
namespace DalveRia.Json
{
    public class ProgressClaimDetailResult
    {
        /// <summary>
        /// Each field is read and written only through the property that follows with the same
        /// name, and the class never touches the fields otherwise, so fields and properties must be
        /// added or removed together.
        /// </summary>
        private int _kokuhoseikyu_data_id;
        private string _shinsashori_nengetsu;
        /// <summary>
        /// created_date is a non-nullable long, so when no value is supplied it stays 0, which a
        /// reader cannot tell apart from an explicit 0; rengokaimae_torikeshi_date below stays null
        /// instead.
        /// </summary>
        private long _created_date;
        private string _jigyosho_id;
        private string _jigyosho_number;
        private string _valderia_file_name;
        /// <summary>
        /// The count and amount fields are int, so each holds at most 2,147,483,647, and an unset
        /// one reads as 0. Nothing here sums or cross-checks them, so soseikyugaku_total is not
        /// guaranteed to match any of the svchiyo_ or tokutei_ figures.
        /// </summary>
        private int _sokensu;
        private int _soseikyugaku_total;
        private string _data_kind;
        private string _svc_teikyo_nengetsu;
        private int _svchiyo_kensu;
        private int _svchiyo_tanisu;
        private int _svchiyo_hiyogokei;
        private int _svchiyo_hokenseikyugaku;
        private int _svchiyo_jigyouhiseikyugaku;
        private int _svchiyo_kohiseikyugaku;
        private int _svchiyo_riyoshafutan;
        private int _tokutei_kensu;
        private int _tokutei_nobe_nissu;
        private int _tokutei_hiyo_total;
        private int _tokutei_riyoshafutan;
        private int _tokutei_kohiseikyugaku;
        private int _tokutei_hokenseikyugaku;
        /// <summary>
        /// valderia_status and juri_jotai are plain ints with no enum or range check, so any
        /// integer is accepted as is, including 0 when unset.
        /// </summary>
        private int _valderia_status;
        /// <summary>
        /// These members are typed object, so whatever runtime value is stored is kept unchanged,
        /// whether a boxed number, a string, some other node or null. Code reading them must test
        /// the runtime type before converting.
        /// </summary>
        private object _shomeisoshin_kihon_status_code;
        private object _shomeisoshin_sub_status_code;
        private object _totatsu_number;
        /// <summary>
        /// Date-named members use three different types in this class: object for soshin_date,
        /// totatsu_kakunin_date and torikeshi_soshin_date, long for created_date, and long? for
        /// rengokaimae_torikeshi_date. One conversion helper cannot therefore serve all of them.
        /// </summary>
        private object _soshin_date;
        private object _totatsu_kakunin_date;
        private object _torikeshi_totatsu_number;
        private object _torikeshi_soshin_date;
        /// <summary>
        /// Being long?, this stays null until set, which lets a reader see that no value was given.
        /// </summary>
        private long? _rengokaimae_torikeshi_date;
        /// <summary>
        /// bool flags default to false, so an unset flag reads the same as an explicit false.
        /// </summary>
        private bool _user_rireki_hyoji_flg;
        private bool _soki_shikinka_taishogai_flg;
        /// <summary>
        /// soshin_user_id is an int defaulting to 0, while the similarly named
        /// torikeshi_soshin_userid below is object and defaults to null, so the two need different
        /// handling when compared or converted.
        /// </summary>
        private int _soshin_user_id;
        private object _torikeshi_soshin_userid;
        private int _juri_jotai;
        private object _error_info_file_name;
        private bool _torikeshi_flg;
        /// <summary>
        /// The name parts are kept apart, and the class never joins them, so the caller chooses any
        /// display order.
        /// </summary>
        private string _first_name;
        private string _last_name;
        /// <summary>
        /// Properties are spelled exactly like their backing fields without the underscore, so a
        /// serializer that maps by member name expects keys in this lowercase underscore form.
        /// </summary>
        public int kokuhoseikyu_data_id
        {
            get { return _kokuhoseikyu_data_id; }
            set { _kokuhoseikyu_data_id = value; }
        }
        public string shinsashori_nengetsu
        {
            get { return _shinsashori_nengetsu; }
            set { _shinsashori_nengetsu = value; }
        }
        public long created_date
        {
            get { return _created_date; }
            set { _created_date = value; }
        }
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
        public string valderia_file_name
        {
            get { return _valderia_file_name; }
            set { _valderia_file_name = value; }
        }
        public int sokensu
        {
            get { return _sokensu; }
            set { _sokensu = value; }
        }
        public int soseikyugaku_total
        {
            get { return _soseikyugaku_total; }
            set { _soseikyugaku_total = value; }
        }
        public string data_kind
        {
            get { return _data_kind; }
            set { _data_kind = value; }
        }
        public string svc_teikyo_nengetsu
        {
            get { return _svc_teikyo_nengetsu; }
            set { _svc_teikyo_nengetsu = value; }
        }
        public int svchiyo_kensu
        {
            get { return _svchiyo_kensu; }
            set { _svchiyo_kensu = value; }
        }
        public int svchiyo_tanisu
        {
            get { return _svchiyo_tanisu; }
            set { _svchiyo_tanisu = value; }
        }
        public int svchiyo_hiyogokei
        {
            get { return _svchiyo_hiyogokei; }
            set { _svchiyo_hiyogokei = value; }
        }
        public int svchiyo_hokenseikyugaku
        {
            get { return _svchiyo_hokenseikyugaku; }
            set { _svchiyo_hokenseikyugaku = value; }
        }
        public int svchiyo_jigyouhiseikyugaku
        {
            get { return _svchiyo_jigyouhiseikyugaku; }
            set { _svchiyo_jigyouhiseikyugaku = value; }
        }
        public int svchiyo_kohiseikyugaku
        {
            get { return _svchiyo_kohiseikyugaku; }
            set { _svchiyo_kohiseikyugaku = value; }
        }
        public int svchiyo_riyoshafutan
        {
            get { return _svchiyo_riyoshafutan; }
            set { _svchiyo_riyoshafutan = value; }
        }
        public int tokutei_kensu
        {
            get { return _tokutei_kensu; }
            set { _tokutei_kensu = value; }
        }
        public int tokutei_nobe_nissu
        {
            get { return _tokutei_nobe_nissu; }
            set { _tokutei_nobe_nissu = value; }
        }
        public int tokutei_hiyo_total
        {
            get { return _tokutei_hiyo_total; }
            set { _tokutei_hiyo_total = value; }
        }
        public int tokutei_riyoshafutan
        {
            get { return _tokutei_riyoshafutan; }
            set { _tokutei_riyoshafutan = value; }
        }
        public int tokutei_kohiseikyugaku
        {
            get { return _tokutei_kohiseikyugaku; }
            set { _tokutei_kohiseikyugaku = value; }
        }
        public int tokutei_hokenseikyugaku
        {
            get { return _tokutei_hokenseikyugaku; }
            set { _tokutei_hokenseikyugaku = value; }
        }
        public int valderia_status
        {
            get { return _valderia_status; }
            set { _valderia_status = value; }
        }
        /// <summary>
        /// The getter returns the stored reference itself, so if that object is mutable, changes
        /// made through it show up in this instance.
        /// </summary>
        public object shomeisoshin_kihon_status_code
        {
            get { return _shomeisoshin_kihon_status_code; }
            set { _shomeisoshin_kihon_status_code = value; }
        }
        public object shomeisoshin_sub_status_code
        {
            get { return _shomeisoshin_sub_status_code; }
            set { _shomeisoshin_sub_status_code = value; }
        }
        public object totatsu_number
        {
            get { return _totatsu_number; }
            set { _totatsu_number = value; }
        }
        public object soshin_date
        {
            get { return _soshin_date; }
            set { _soshin_date = value; }
        }
        public object totatsu_kakunin_date
        {
            get { return _totatsu_kakunin_date; }
            set { _totatsu_kakunin_date = value; }
        }
        public object torikeshi_totatsu_number
        {
            get { return _torikeshi_totatsu_number; }
            set { _torikeshi_totatsu_number = value; }
        }
        public object torikeshi_soshin_date
        {
            get { return _torikeshi_soshin_date; }
            set { _torikeshi_soshin_date = value; }
        }
        /// <summary>
        /// The nullable is returned unchanged, so callers must check HasValue before reading Value,
        /// or they get an InvalidOperationException.
        /// </summary>
        public long? rengokaimae_torikeshi_date
        {
            get { return _rengokaimae_torikeshi_date; }
            set { _rengokaimae_torikeshi_date = value; }
        }
        public bool user_rireki_hyoji_flg
        {
            get { return _user_rireki_hyoji_flg; }
            set { _user_rireki_hyoji_flg = value; }
        }
        public bool soki_shikinka_taishogai_flg
        {
            get { return _soki_shikinka_taishogai_flg; }
            set { _soki_shikinka_taishogai_flg = value; }
        }
        public int soshin_user_id
        {
            get { return _soshin_user_id; }
            set { _soshin_user_id = value; }
        }
        public object torikeshi_soshin_userid
        {
            get { return _torikeshi_soshin_userid; }
            set { _torikeshi_soshin_userid = value; }
        }
        public int juri_jotai
        {
            get { return _juri_jotai; }
            set { _juri_jotai = value; }
        }
        public object error_info_file_name
        {
            get { return _error_info_file_name; }
            set { _error_info_file_name = value; }
        }
        public bool torikeshi_flg
        {
            get { return _torikeshi_flg; }
            set { _torikeshi_flg = value; }
        }
        public string first_name
        {
            get { return _first_name; }
            set { _first_name = value; }
        }
        public string last_name
        {
            get { return _last_name; }
            set { _last_name = value; }
        }
    }
}
