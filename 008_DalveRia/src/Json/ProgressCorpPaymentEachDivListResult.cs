/*
 * Holds a sectioned list of payment results. The root keeps a selected period string, a nullable
 * timestamp, the list of period strings and an array of ProgressCorpPaymentDetailView. Each
 * ProgressCorpPaymentDetailView pairs a subject string with one full
 * ProgressCorpPaymentViewReview.
 */
namespace DalveRia.Json
{
    public class ProgressCorpPaymentEachDivListResult
    {
        private string _shinsa_nengetsu;
        private long? _densojokyo_saishujushin_date;
        private string[] _shinsa_nengetsu_list;
        /// <summary>
        /// The array is returned by reference, so editing an element through the getter changes
        /// this instance. An unset list stays null rather than empty.
        /// </summary>
        private ProgressCorpPaymentDetailView[] _detail_view_list;
        /// <summary>
        /// messages is typed object, so its shape is whatever runtime value is stored, and it stays
        /// null when not set.
        /// </summary>
        private object _messages;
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
        public ProgressCorpPaymentDetailView[] detail_view_list
        {
            get { return _detail_view_list; }
            set { _detail_view_list = value; }
        }
        public object messages
        {
            get { return _messages; }
            set { _messages = value; }
        }
    }
    public class ProgressCorpPaymentDetailView
    {
        private string _subject;
        private ProgressCorpPaymentViewReview _view_payment;
        public string subject
        {
            get { return _subject; }
            set { _subject = value; }
        }
        public ProgressCorpPaymentViewReview view_payment
        {
            get { return _view_payment; }
            set { _view_payment = value; }
        }
    }
}
