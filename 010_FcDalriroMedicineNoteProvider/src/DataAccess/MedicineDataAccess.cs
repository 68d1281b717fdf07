/*
 * Reads and upserts the medicine rows belonging to one medicine-note record and RP number. Reading
 * walks every matching row with MoveNext and collects them into a list. Writing runs in a
 * transaction on AdoObj_Upd and identifies a row by note ID, RP number, code type and medicine
 * code; it either appends the row or edits the existing one while extending its log column. The
 * medicine name is mirrored into a hex column, which the reader decodes back through UTF-8. A
 * second overload converts a Medicine object, joining its list fields with commas, before taking
 * the same path.
 */
using System;
using System.Collections.Generic;
using System.Text;
using FCLib;
using FcDalriroMedicineNoteProvider.Model;
using FcDalriroMedicineNoteProvider.Response;
using FcDalriroMedicineNoteProvider.Util;

namespace FcDalriroMedicineNoteProvider.DataAccess
{
    /// <summary>
    /// 薬剤情報格納テーブルのデータアクセスクラス
    /// </summary>
    internal class MedicineDataAccess : BaseDataAccess
    {
        #region テーブルの列名

        /// <summary>
        /// テーブル名
        /// </summary>
        private static readonly string TableName = TableNamePrefix + "薬剤情報";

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
        /// 薬剤名称
        /// </summary>
        private static readonly string MedicineName = "薬剤名称";

        /// <summary>
        /// 薬剤名称の16進文字列
        /// </summary>
        private static readonly string MedicineNameHexadecimal = "薬剤名称_16進文字列";

        /// <summary>
        /// 用量
        /// </summary>
        private static readonly string DosageNumber = "用量";

        /// <summary>
        /// 単位名
        /// </summary>
        private static readonly string DosageUnit = "単位名";

        /// <summary>
        /// 薬品コード種別
        /// </summary>
        private static readonly string MedicineType = "薬品コード種別";

        /// <summary>
        /// 薬品コード
        /// </summary>
        private static readonly string MedicineCode = "薬品コード";

        /// <summary>
        /// 薬品補足
        /// </summary>
        private static readonly string Supplements = "薬品補足";

        /// <summary>
        /// 薬品服用注意
        /// </summary>
        private static readonly string Attentions = "薬品服用注意";

        /// <summary>
        /// 薬剤情報存在有無
        /// </summary>
        private static readonly string HasInformation = "薬剤情報存在有無";

        /// <summary>
        /// ログ
        /// </summary>
        private static readonly string Log = "ログ更新情報";

        #endregion

        #region データ取得

        /// <summary>
        /// 薬剤情報リストの取得
        /// </summary>
        /// <param name="medicineReportId">お薬手帳ID</param>
        /// <param name="reportNumber">RP番号</param>
        /// <returns>薬剤情報リスト</returns>
        public List<MedicineData> GetMedicineDataList(int medicineReportId, int reportNumber)
        {
            // 薬剤情報リスト
            List<MedicineData> medicineDataList = new List<MedicineData>();

            try
            {
                cAdo db = fc.AdoObj_Seq;

                // Both keys are integers formatted into the quoted literals, so no escaping is
                // applied here.
                db.GetRs_SelectAll(TableName,
                    string.Format("[{0}] = '{1}' AND [{2}] = '{3}'", MedicineReportId, medicineReportId, ReportNumber, reportNumber), "");

                // Each row becomes one MedicineData, and the loop ends when the cursor reaches
                // EOF. No matching rows gives an empty list.
                while (!db.EOF)
                {
                    var medicicneData = new MedicineData();

                    medicicneData.PrimaryKey = db.GetString(PrimaryKey);
                    // The IDs, the RP number and, further down, the code type are read as strings
                    // and converted with StringUtils.ConvertInt.
                    medicicneData.MedicineReportId = StringUtils.ConvertInt(db.GetString(MedicineReportId));
                    medicicneData.ReportNumber = StringUtils.ConvertInt(db.GetString(ReportNumber));
                    medicicneData.MedicineName = db.GetString(MedicineName);
                    // UTF-8
                    var decMedicineNameHex = fc.s文字関係.DecodeChar(db.GetString(MedicineNameHexadecimal), true);
                    // The hex column is decoded by DecodeChar, turned into bytes and read as
                    // UTF-8.
                    medicicneData.MedicineNameHexadecimal = Encoding.UTF8.GetString(fc.ToByteArrayFrom16進数文字列(decMedicineNameHex));
                    medicicneData.DosageNumber = db.GetString(DosageNumber);
                    medicicneData.DosageUnit = db.GetString(DosageUnit);
                    medicicneData.MedicineType = StringUtils.ConvertInt(db.GetString(MedicineType));
                    medicicneData.MedicineCode = db.GetString(MedicineCode);
                    // Supplements and attentions are read through GetDecodeString, not the plain
                    // GetString used for the other text columns.
                    medicicneData.Supplements = db.GetDecodeString(Supplements);
                    medicicneData.Attentions = db.GetDecodeString(Attentions);
                    medicicneData.HasInformation = db.GetBoolean(HasInformation);

                    medicineDataList.Add(medicicneData);

                    // MoveNext must follow each row, or the loop would never reach EOF.
                    db.MoveNext();
                }
            }
            catch (Exception ex)
            {
                // An exception stops the loop, but rows added before it remain in the returned
                // list.
                LogUtils.putException(ex);
            }

            return medicineDataList;
        }
        #endregion

        #region データ格納

        /// <summary>
        /// データの格納
        /// </summary>
        /// <param name="data">薬剤データ</param>
        /// <returns>true:成功/false:失敗</returns>
        public bool SetMedicineData(MedicineData data)
        {
            var result = true;

            cAdo db = fc.AdoObj_Upd;
            // The transaction is opened before the try so the catch can roll it back.
            db.BeginTransaction();

            try
            {
                // A row is matched on four columns. Only the medicine code is a string, so it
                // alone goes through EscapeSql.
                int rtn = db.GetRs_SelectCount(
                   TableName,
                   string.Format("[{0}] = '{1}' AND [{2}] = '{3}' AND [{4}] = '{5}' AND [{6}] = '{7}'", 
                       MedicineReportId, data.MedicineReportId, 
                       ReportNumber, data.ReportNumber,
                       MedicineType, data.MedicineType,
                       MedicineCode, EscapeSql(data.MedicineCode)),
                       "",
                       false);

                // Zero matches appends a new row with a fresh creation log. Otherwise the matched
                // row is opened and a new update entry is put in front of its existing log.
                if (rtn == 0)
                {
                    db.GetRs_Update(TableName, "");
                    db.Append();

                    // ログ欄
                    db.SetString(Log, MakeLogText("<新規作成>(一括ダウンロード)"));
                }
                else
                {
                    // The update filter repeats the count filter exactly, so the row edited is one
                    // the count found.
                    db.GetRs_Update(TableName,
                       string.Format("[{0}] = '{1}' AND [{2}] = '{3}' AND [{4}] = '{5}' AND [{6}] = '{7}'", 
                        MedicineReportId, data.MedicineReportId,
                        ReportNumber, data.ReportNumber,
                        MedicineType, data.MedicineType,
                        MedicineCode, EscapeSql(data.MedicineCode)));

                    // ログ欄
                    db.SetString(Log, MakeLogText("<更新>(一括ダウンロード)", db.GetString(Log)));
                }

                // お薬手帳ID
                db.SetInt(MedicineReportId, data.MedicineReportId);
                // RP番号
                db.SetInt(ReportNumber, data.ReportNumber);
                // 薬剤名称
                db.SetString(MedicineName, data.MedicineName);
                // 薬剤名称の16進文字列
                db.SetString(MedicineNameHexadecimal, StringUtils.ConvertHexadecimalString(data.MedicineName));
                // 用量
                db.SetString(DosageNumber, data.DosageNumber);
                // 単位名
                db.SetString(DosageUnit, data.DosageUnit);
                // 薬品コード種別
                db.SetInt(MedicineType, data.MedicineType);
                // 薬品コード
                db.SetString(MedicineCode, data.MedicineCode);
                // 薬品補足
                db.SetString(Supplements, data.Supplements);
                // 薬品服用注意
                db.SetString(Attentions, data.Attentions);
                // 薬剤情報存在有無
                db.SetBoolean(HasInformation, data.HasInformation);

                // A single Update writes every column set above, on either path.
                db.Update();

                db.CommitTransaction();
            }
            catch (Exception ex)
            {
                LogUtils.putException(ex);
                db.RollbackTransaction();
                // On failure the transaction is rolled back and false is returned instead of
                // throwing.
                result = false;
            }

            return result;
        }


        /// <summary>
        /// データの格納
        /// </summary>
        /// <param name="data">薬剤</param>
        /// <param name="medicineReportId">お薬手帳ID</param>
        /// <param name="reportNumber">RP番号</param>
        /// <returns>true:成功/false:失敗</returns>
        public bool SetMedicineData(Medicine data, int? medicineReportId, int reportNumber)
        {
            MedicineData medicineData = new MedicineData();
            // List fields are flattened with commas; for example, attentions {"a","b"} become
            // "a,b", and supplements are joined the same way.
            medicineData.Attentions = string.Join(",", data.Attentions);
            medicineData.DosageNumber = data.DosageNum;
            medicineData.DosageUnit = data.DosageUnit;
            // Only the value 1 maps to true; 0 or any other number gives false.
            medicineData.HasInformation = (data.HasInformation == 1) ? true : false;
            medicineData.MedicineCode = data.MedicineCode;
            medicineData.MedicineName = data.MedicineName;
            // A missing note ID is stored as int.MinValue.
            medicineData.MedicineReportId = (!medicineReportId.HasValue) ? int.MinValue : medicineReportId.Value;
            medicineData.MedicineType = data.MedicineType;
            // The RP number comes from the caller, not from the Medicine object.
            medicineData.ReportNumber = reportNumber;
            medicineData.Supplements = string.Join(",", data.Supplements);
            
            // The converted object goes through the same upsert and transaction.
            return SetMedicineData(medicineData);
        }
        #endregion
    }
}
