/*
 * Presents one office's progress result and adds flattened lists of its review-result and
 * payment-notice documents. Every overridden property reads from and writes to a wrapped result
 * instead of this object's own state, so changes made through either object are seen by both. Two
 * record infos supplied at construction feed two methods. Each method walks its record rows and
 * turns every non-null, valid summary into a DocumentSummaryInfo with a fixed title per document
 * kind.
 */
using System.Collections.Generic;
using System.Linq;
using DalveRia.Json;
using SeltaLor.ViewModels;

namespace SeltaLor.ViewModels
{
    public class ProgressResult : ProgressOfficeListsResult
    {
        /// <summary>
        /// Wrapped result that receives every get and set of the overridden properties below.
        /// </summary>
        private readonly ProgressOfficeListsResult officeResult;
        /// <summary>
        /// Review-result records; when null, GetReviewDocumentSummaries returns an empty list
        /// rather than null.
        /// </summary>
        private JigyoshoShinsakekkaRecordInfo reviewInfo;
        /// <summary>
        /// Payment-notice records; when null, GetPaymentDocumentSummaries returns an empty list.
        /// </summary>
        private JigyoshoShiharaiRecordInfo paymentInfo;

        public ProgressResult(ProgressOfficeListsResult officeResult, JigyoshoShinsakekkaRecordInfo reviewInfo, JigyoshoShiharaiRecordInfo paymentInfo)
        {
            this.officeResult = officeResult;
            this.reviewInfo = reviewInfo;
            this.paymentInfo = paymentInfo;
        }

        /// <summary>
        /// Pure pass-through: assigning here changes the wrapped object, and this instance keeps no
        /// copy of the value.
        /// </summary>
        public override string hyoji_shinsa_nengetsu { get => officeResult.hyoji_shinsa_nengetsu; set => officeResult.hyoji_shinsa_nengetsu = value; }
        public override ValderiaMap[] valderia_map_list { get => officeResult.valderia_map_list; set => officeResult.valderia_map_list = value; }
        public override long? densojokyo_saishujushin_date { get => officeResult.densojokyo_saishujushin_date; set => officeResult.densojokyo_saishujushin_date = value; }
        public override int soshin_kensu_total { get => officeResult.soshin_kensu_total; set => officeResult.soshin_kensu_total = value; }
        public override int soshin_kingaku_total { get => officeResult.soshin_kingaku_total; set => officeResult.soshin_kingaku_total = value; }
        public override string[] shinsa_nengetsu_list { get => officeResult.shinsa_nengetsu_list; set => officeResult.shinsa_nengetsu_list = value; }
        public override ShiharaiTsuchi<DocumentSummary>[] shiharai_tsuchi_list { get => officeResult.shiharai_tsuchi_list; set => officeResult.shiharai_tsuchi_list = value; }
        public override ShinsaKekka<DocumentSummary>[] shinsa_kekka_list { get => officeResult.shinsa_kekka_list; set => officeResult.shinsa_kekka_list = value; }

        /// <summary>
        /// Builds the list in three passes over the same rows, one per document kind, so entries
        /// are grouped by kind first and by row order second. For example, two rows that each carry
        /// all three valid documents give six entries: two of the first kind, then two of the
        /// second, then two of the third.
        /// </summary>
        public List<DocumentSummaryInfo> GetReviewDocumentSummaries()
        {
            var result = new List<DocumentSummaryInfo>();

            if (reviewInfo != null)
            {
                // Rows whose summary for this kind is null or invalid add nothing here, but they
                // still count in the other passes.
                result.AddRange(ExcludeEmpty(from sk in reviewInfo.shinsa_kekka_row_list
                                              select sk.shinsa_kettei_zogenhyo)
                                          .Select(ds => new DocumentSummaryInfo { Title = "審査決定増減表", DocumentSummary = ds }));
                result.AddRange(ExcludeEmpty(from sk in reviewInfo.shinsa_kekka_row_list
                                             select sk.henrei_ichiranhyo)
                                         .Select(ds => new DocumentSummaryInfo { Title = "返戻（保留）一覧表", DocumentSummary = ds }));
                result.AddRange(ExcludeEmpty(from sk in reviewInfo.shinsa_kekka_row_list
                                               select sk.shinsa_zogen_tanisu_tsuchisho)
                                          .Select(ds => new DocumentSummaryInfo { Title = "審査増減単位数通知", DocumentSummary = ds }));
            }

            return result;
        }

        /// <summary>
        /// Works like GetReviewDocumentSummaries, but with four document kinds in four passes, so
        /// the output is grouped into at most four runs in this fixed order.
        /// </summary>
        public List<DocumentSummaryInfo> GetPaymentDocumentSummaries()
        {
            var result = new List<DocumentSummaryInfo>();

            if (paymentInfo != null)
            {
                result.AddRange(ExcludeEmpty(from st in paymentInfo.shiharai_tsuchi_row_list
                                               select st.shiharai_kettei_tsuchisho)
                                          .Select(ds => new DocumentSummaryInfo { Title = "支払決定額通知書", DocumentSummary = ds }));
                result.AddRange(ExcludeEmpty(from st in paymentInfo.shiharai_tsuchi_row_list
                                               select st.shiharai_kettei_uchiwakesho)
                                          .Select(ds => new DocumentSummaryInfo { Title = "支払決定額内訳書", DocumentSummary = ds }));
                result.AddRange(ExcludeEmpty(from st in paymentInfo.shiharai_tsuchi_row_list
                                             select st.kago_kettei_tsuchisho)
                                         .Select(ds => new DocumentSummaryInfo { Title = "過誤決定通知書", DocumentSummary = ds }));
                result.AddRange(ExcludeEmpty(from st in paymentInfo.shiharai_tsuchi_row_list
                                             select st.saishinsa_tsuchisho)
                                         .Select(ds => new DocumentSummaryInfo { Title = "再審査決定通知書", DocumentSummary = ds }));
            }

            return result;
        }

        /// <summary>
        /// Keeps only summaries that are non-null and report IsValid. The null check has to come
        /// first so that IsValid is never read on a null entry.
        /// </summary>
        protected static IEnumerable<CorpDocumentSummary> ExcludeEmpty(IEnumerable<CorpDocumentSummary> summaries)
        {
            return summaries.Where(s => s != null && s.IsValid);
        }
    }
}
