/*
 * Stores one prescription record per pair of お薬手帳ID and RP番号 in the 処方箋情報 table.
 * GetPrescriptionData reads the first matching row, and GetReportNumberList returns the distinct
 * RP numbers recorded for one notebook id. SetPrescriptionData inserts or updates a row inside a
 * transaction. The overload that takes a Prescription flattens its list fields into comma-joined
 * strings, fills a PrescriptionData and passes it to the other SetPrescriptionData.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using FCLib;
using FcDalriroMedicineNoteProvider.Model;
using FcDalriroMedicineNoteProvider.Response;
using FcDalriroMedicineNoteProvider.Util;

namespace FcDalriroMedicineNoteProvider.DataAccess
{
    class PrescriptionDataAccess : BaseDataAccess
    {
        /// <summary>
        /// TableNamePrefix is used here and in MedicineSioriDataAccess, while the patient and
        /// pharmacy tables use TableNameMPrefix.
        /// </summary>
        private static readonly string TableName = TableNamePrefix + "処方箋情報";
        private static readonly string PrimaryKey = "更新キー";
        private static readonly string MedicineReportId = "お薬手帳ID";
        private static readonly string ReportNumber = "RP番号";
        private static readonly string UsageName = "用法名称";
        private static readonly string UsageNumber = "調剤数量";
        private static readonly string UsageUnit = "調剤単位";
        private static readonly string UsageSupplements = "用法補足";
        private static readonly string PrescriptionAttensions = "処方服用注意";
        private static readonly string Log = "ログ更新情報";

        /// <summary>
        /// 処方箋情報取得
        /// </summary>
        /// <param name="medicineReportId">お薬手帳ID</param>
        /// <param name="reportNumber">RP番号</param>
        /// <returns>処方箋情報</returns>
        public PrescriptionData GetPrescriptionData(int medicineReportId, int reportNumber)
        {
            var data = new PrescriptionData();
            try
            {
                // Both key values are quoted as text in the filter. Only the first matching row is
                // read, and a new PrescriptionData comes back on no match or on an error.
                fc.AdoObj_Seq.GetRs_SelectAll(TableName,
                    $"[{MedicineReportId}] = '{medicineReportId}' AND " +
                    $"[{ReportNumber}] = '{reportNumber}'");
                if (!fc.AdoObj_Seq.EOF)
                {
                    data.PrimaryKey = fc.AdoObj_Seq.GetString(PrimaryKey);
                    data.MedicineReportId = StringUtils.ConvertInt(fc.AdoObj_Seq.GetString(MedicineReportId));
                    data.ReportNumber = StringUtils.ConvertInt(fc.AdoObj_Seq.GetString(ReportNumber));
                    data.UsageName = fc.AdoObj_Seq.GetString(UsageName);
                    data.UsageNumber = StringUtils.ConvertInt(fc.AdoObj_Seq.GetString(UsageNumber));
                    data.UsageUnit = fc.AdoObj_Seq.GetString(UsageUnit);
                    // The two supplementary columns are read with GetDecodeString, while the other
                    // text columns use GetString.
                    data.UsageSupplements = fc.AdoObj_Seq.GetDecodeString(UsageSupplements);
                    data.PrescriptionAttensions = fc.AdoObj_Seq.GetDecodeString(PrescriptionAttensions);
                }
            }
            catch (Exception ex)
            {
                LogUtils.putException(ex);
            }

            return data;
        }

        /// <summary>
        /// RP番号一覧を取得する
        /// </summary>
        /// <param name="medicineReportId">お薬手帳ID</param>
        /// <returns>RP番号一覧</returns>
        public IEnumerable<int> GetReportNumberList(int medicineReportId)
        {
            var list = new List<int>();
            try
            {
                // Rows come ordered by RP番号, and duplicates are dropped at the end; e.g. stored
                // values 1, 1, 2 give 1 and 2.
                fc.AdoObj_Seq.GetRs_SelectAll(TableName,
                    $"[{MedicineReportId}] = '{medicineReportId}'",
                    $"[{ReportNumber}]");
                while (!fc.AdoObj_Seq.EOF)
                {
                    list.Add(StringUtils.ConvertInt(fc.AdoObj_Seq.GetString(ReportNumber)));
                    fc.AdoObj_Seq.MoveNext();
                }
            }
            catch (Exception ex)
            {
                LogUtils.putException(ex);
            }

            // Distinct runs lazily over the list. After an exception, the numbers gathered so far
            // are still returned.
            return list.Distinct();
        }

        /// <summary>
        /// 処方箋情報登録
        /// </summary>
        /// <param name="data">処方箋情報</param>
        /// <returns>登録結果</returns>
        public bool SetPrescriptionData(PrescriptionData data)
        {
            var ret = true;
            var adoUpd = fc.AdoObj_Upd;
            // The transaction starts outside the try so the catch can roll it back after a failure
            // in the count, the row edit or the commit.
            adoUpd.BeginTransaction();
            try
            {
                // A zero count appends a new row with an empty previous log. Otherwise the row
                // with the same two keys is opened and its existing log is carried into the new
                // entry.
                var count = adoUpd.GetRs_SelectCount(TableName, 
                    $"[{MedicineReportId}] = '{data.MedicineReportId}' AND " +
                    $"[{ReportNumber}] = '{data.ReportNumber}'");
                if (count == 0)
                {
                    adoUpd.GetRs_Update(TableName); // 新規登録
                    adoUpd.Append();
                    adoUpd.SetString(Log, MakeLogText("<新規作成>(一括ダウンロード)", ""));
                }
                else
                {
                    adoUpd.GetRs_Update(TableName, // 更新
                        $"[{MedicineReportId}] = '{data.MedicineReportId}' AND " +
                        $"[{ReportNumber}] = '{data.ReportNumber}'");
                    adoUpd.SetString(Log, MakeLogText("<更新>(一括ダウンロード)", adoUpd.GetString(Log)));
                }

                // Both key columns are written on either path; on update they equal the values
                // used to find the row.
                adoUpd.SetInt(MedicineReportId, data.MedicineReportId);
                adoUpd.SetInt(ReportNumber, data.ReportNumber);
                adoUpd.SetString(UsageName, data.UsageName);
                adoUpd.SetInt(UsageNumber, data.UsageNumber);
                adoUpd.SetString(UsageUnit, data.UsageUnit);
                // These two values are written as given. On the Prescription path, that overload
                // has already joined them with commas.
                adoUpd.SetString(UsageSupplements, data.UsageSupplements);
                adoUpd.SetString(PrescriptionAttensions, data.PrescriptionAttensions);

                adoUpd.Update();
                adoUpd.CommitTransaction();
            }
            catch (Exception ex)
            {
                LogUtils.putException(ex);
                adoUpd.RollbackTransaction();
                ret = false;
            }

            return ret;
        }

        /// <summary>
        /// 処方箋情報登録
        /// </summary>
        /// <param name="data">処方箋情報</param>
        /// <returns>登録結果</returns>
        public bool SetPrescriptionData(Prescription data, int? medicineReportId, int reportNumber)
        {
            var oPrescriptionData = new PrescriptionData();
            // A null medicineReportId becomes int.MinValue and is used as the key from then on.
            oPrescriptionData.MedicineReportId = medicineReportId ?? int.MinValue;
            // Each list is joined with commas, e.g. "a" and "b" become "a,b". A null list makes
            // string.Join throw, and this overload does not catch that.
            oPrescriptionData.PrescriptionAttensions = string.Join(",", data.PrescriptionAttensions);
            oPrescriptionData.ReportNumber = reportNumber;
            oPrescriptionData.UsageName = data.UsageName;
            oPrescriptionData.UsageNumber = data.UsageNum;
            oPrescriptionData.UsageSupplements = string.Join(",", data.UsageSupplements);
            oPrescriptionData.UsageUnit = data.UsageUnit;
            return SetPrescriptionData(oPrescriptionData);
        }
    }
}
