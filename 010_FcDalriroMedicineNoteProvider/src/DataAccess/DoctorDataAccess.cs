/*
 * Reads and upserts the prescribing-doctor rows of a medicine-note record, keyed by the note ID
 * and RP number. Reads go through AdoObj_Seq and take only the first matching row. Writes go
 * through AdoObj_Upd inside a transaction; they count existing rows to choose between appending a
 * new row and editing the matched one, and keep a running log column built by MakeLogText. The
 * name is also stored in a hex column, which the reader turns back into text through UTF-8. A
 * second overload maps a FormulaRecord onto the same write path.
 */
using System;
using System.Text;
using FCLib;
using FcDalriroMedicineNoteProvider.Model;
using FcDalriroMedicineNoteProvider.Response;
using FcDalriroMedicineNoteProvider.Util;

namespace FcDalriroMedicineNoteProvider.DataAccess
{
    /// <summary>
    /// 処方医師情報格納テーブルのデータアクセスクラス
    /// </summary>
    internal class DoctorDataAccess : BaseDataAccess
    {
        #region テーブルの列名

        /// <summary>
        /// テーブル名
        /// </summary>
        private static readonly string TableName = TableNamePrefix + "処方医師情報";

        /// <summary>
        /// 格納キー
        /// </summary>
        private static readonly string PrimaryKey = "更新キー";

        /// <summary>
        /// お薬手帳ID
        /// </summary>
        private static readonly string MedicineReportId = "お薬手帳ID";

        /// <summary>
        /// RP番号
        /// </summary>
        private static readonly string ReportNumber = "RP番号";

        /// <summary>
        /// 医師名
        /// </summary>
        private static readonly string DoctorName = "医師氏名";

        /// <summary>
        /// 医師名の16進文字列
        /// </summary>
        private static readonly string DoctorNameHexadecimal = "医師氏名_16進文字列";

        /// <summary>
        /// 診療科名称
        /// </summary>
        private static readonly string MedicalCareDepartment = "診療科名";

        /// <summary>
        /// ログ
        /// </summary>
        private static readonly string Log = "ログ更新情報";

        #endregion

        #region データ取得

        /// <summary>
        /// データの取得
        /// </summary>
        /// <param name="medicineReportId">お薬手帳ID</param>
        /// <returns>処方医師データ</returns>
        public DoctorData GetDoctorData(int medicineReportId)
        {
            // 処方医師情報
            DoctorData doctorData = new DoctorData();
            
            try
            {
                // Reading uses AdoObj_Seq, while the writer below uses AdoObj_Upd.
                cAdo db = fc.AdoObj_Seq;

                // The filter is on note ID only, so when several RP numbers exist for one ID, only
                // the first row returned is read.
                db.GetRs_SelectAll(TableName,
                    string.Format("[{0}] = '{1}'", MedicineReportId, medicineReportId), "");

                // When no row is found, every field of the returned object stays at its default.
                if (!db.EOF)
                {
                    doctorData.PrimaryKey = db.GetString(PrimaryKey);
                    doctorData.MedicineReportId = StringUtils.ConvertInt(db.GetString(MedicineReportId));
                    doctorData.ReportNumber = StringUtils.ConvertInt(db.GetString(ReportNumber));
                    doctorData.DoctorName = db.GetString(DoctorName);
                    // UTF-8
                    var decDoctorNameHex = fc.s文字関係.DecodeChar(db.GetString(DoctorNameHexadecimal), true);
                    // The hex column is decoded by DecodeChar, converted to bytes and read as
                    // UTF-8, which gives the name back in readable form.
                    doctorData.DoctorNameHexadecimal = Encoding.UTF8.GetString(fc.ToByteArrayFrom16進数文字列(decDoctorNameHex));
                    doctorData.MedicalCareDepartment = db.GetString(MedicalCareDepartment);
                }
            }
            catch (Exception ex)
            {
                // Failures are only logged, and the caller gets whatever fields were filled before
                // the exception.
                LogUtils.putException(ex);
            }

            return doctorData;
        }
        #endregion

        #region データ格納

        /// <summary>
        /// データの格納
        /// </summary>
        /// <param name="data">処方医師データ</param>
        /// <returns>true:成功/false:失敗</returns>
        public bool SetDoctorData(DoctorData data)
        {
            cAdo db = fc.AdoObj_Upd;
            // The transaction begins before the try, so both the rollback in the catch and the
            // commit at the end apply to it.
            db.BeginTransaction();
            
            try
            {
                // An existence check on the pair of note ID and RP number decides between insert
                // and update.
                int rtn = db.GetRs_SelectCount(
                    TableName,
                    string.Format("[{0}] = '{1}' AND [{2}] = '{3}'", MedicineReportId, data.MedicineReportId, ReportNumber, data.ReportNumber),
                    "",
                    false);

                if (rtn == 0)
                {
                    db.GetRs_Update(TableName, "");
                    // For a new row, the log starts fresh with a creation entry.
                    db.Append();

                    // ログ欄
                    db.SetString(Log, MakeLogText("<新規作成>(一括ダウンロード)"));
                }
                else
                {
                    // An existing row is opened for editing with the same filter as the count, and
                    // its current log is read and placed after the new update entry.
                    db.GetRs_Update(
                        TableName,
                        string.Format(
                            "[{0}] = '{1}' AND [{2}] = '{3}'",
                            MedicineReportId, data.MedicineReportId,
                            ReportNumber, data.ReportNumber));

                    // ログ欄
                    db.SetString(Log, MakeLogText("<更新>(一括ダウンロード)", db.GetString(Log)));
                }

                // お薬手帳ID
                db.SetInt(MedicineReportId, data.MedicineReportId);

                // RP番号
                db.SetInt(ReportNumber, data.ReportNumber);

                // 医師名
                db.SetString(DoctorName, data.DoctorName);

                // 医師名の16進文字列
                db.SetString(DoctorNameHexadecimal, StringUtils.ConvertHexadecimalString(data.DoctorName));

                // 診療科名称
                db.SetString(MedicalCareDepartment, data.MedicalCareDepartment);

                // All columns, including the key pair, are written on both paths before the single
                // Update.
                db.Update();

                db.CommitTransaction();
            }
            catch (Exception ex)
            {
                LogUtils.putException(ex);
                // On any failure the transaction is rolled back and false is returned, so no
                // partial row is left behind.
                db.RollbackTransaction();
                return false;
            }

            return true;
        }

        /// <summary>
        /// データの格納
        /// </summary>
        /// <param name="data">処方箋データ</param>
        /// <param name="medicineReportId">お薬手帳ID</param>
        /// <param name="reportNumber">RP番号</param>
        /// <returns>true:成功/false:失敗</returns>
        public bool SetDoctorData(FormulaRecord data, int? medicineReportId, int reportNumber)
        {
            DoctorData doctorData = new DoctorData();
            doctorData.DoctorName = data.DoctorName;
            doctorData.MedicalCareDepartment = data.MedicalCareDepartment;
            // A missing note ID becomes int.MinValue; for example, a null ID with RP number 2 is
            // stored under int.MinValue and 2.
            doctorData.MedicineReportId = (!medicineReportId.HasValue) ? int.MinValue : medicineReportId.Value;
            doctorData.ReportNumber = reportNumber;

            // Delegates to the DoctorData overload, which handles the upsert and the transaction.
            return SetDoctorData(doctorData);
        }
        #endregion
    }
}
