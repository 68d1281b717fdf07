/*
 * Reads and upserts the detail row of a medicine note, one row per note ID, covering dispensing
 * date, pharmacy, pharmacist, hospital, notes, charges and weight. A user's notes can be listed
 * with the newest dispensing date first, or a single note can be fetched by its ID. Both readers
 * use AdoObj_Seq, decode the three hex name columns through UTF-8 and reverse the
 * special-character encoding applied to the free-text columns. The writer runs in a transaction on
 * AdoObj_Upd, appends or edits the row found for the note ID, extends the log column and
 * recomputes the hex columns from the plain names. A second overload maps a detail response onto
 * the same write.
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
    /// お薬手帳詳細情報テーブルのデータアクセスクラス
    /// </summary>
    internal class MedicineNoteDetailDataAccess : BaseDataAccess
    {
        #region テーブルの列名

        /// <summary>
        /// テーブル名
        /// </summary>
        private static readonly string TableName = TableNamePrefix + "お薬手帳詳細情報";

        /// <summary>
        /// 格納キー
        /// </summary>
        private static readonly string PrimaryKey = "更新キー";

        /// <summary>
        /// お薬手帳ID
        /// </summary>
        private static readonly string MedicineReportId = "お薬手帳ID";

        /// <summary>
        /// ユーザーID
        /// </summary>
        private static readonly string UserId = "ユーザーID";

        /// <summary>
        /// 調剤年月日
        /// </summary>
        private static readonly string DosageDate = "調剤年月日";

        /// <summary>
        /// 調剤薬局名称
        /// </summary>
        private static readonly string DrugstoreName = "調剤薬局名称";

        /// <summary>
        /// 調剤薬局名称の16進文字列
        /// </summary>
        private static readonly string DrugstoreNameHexadecimal = "調剤薬局名称_16進文字列";

        /// <summary>
        /// 調剤薬局電話番号
        /// </summary>
        private static readonly string DrugstoreTel = "調剤薬局電話番号";

        /// <summary>
        /// 調剤薬局住所
        /// </summary>
        private static readonly string DrugstoreAddress = "調剤薬局住所";

        /// <summary>
        /// 薬剤師氏名
        /// </summary>
        private static readonly string PharmacistName = "薬剤師氏名";

        /// <summary>
        /// 薬剤師氏名の16進文字列
        /// </summary>
        private static readonly string PharmacistNameHexadecimal = "薬剤師氏名_16進文字列";

        /// <summary>
        /// 医療機関等名称
        /// </summary>
        private static readonly string HospitalName = "医療機関等名称";

        /// <summary>
        /// 医療機関等名称の16進文字列
        /// </summary>
        private static readonly string HospitalNameHexadecimal = "医療機関等名称_16進文字列";

        /// <summary>
        /// お薬手帳メモ
        /// </summary>
        private static readonly string Memo = "お薬手帳メモ";

        /// <summary>
        /// 服用注意
        /// </summary>
        private static readonly string DosageAttensions = "服用注意";

        /// <summary>
        /// 調剤負担金
        /// </summary>
        private static readonly string Amount = "調剤負担金";

        /// <summary>
        /// 調剤負担金出処
        /// </summary>
        private static readonly string AmountOrigin = "調剤負担金出処";

        /// <summary>
        /// 服用注意コメント
        /// </summary>
        private static readonly string MedicineCommentDosageAttension = "服用注意コメント";

        /// <summary>
        /// 備考コメント
        /// </summary>
        private static readonly string MedicineCommentNotes = "備考コメント";

        /// <summary>
        /// 体重
        /// </summary>
        private static readonly string Weight = "体重";

        /// <summary>
        /// ログ
        /// </summary>
        private static readonly string Log = "ログ更新情報";

        #endregion

        #region データ取得

        /// <summary>
        /// お薬手帳詳細情報リストの取得
        /// </summary>
        /// <param name="userId">ユーザーID</param>
        /// <returns>お薬手帳詳細情報リスト</returns>
        public List<MedicineNoteDetailData> GetMedicineNoteDetailDataList(int userId)
        {
            // お薬手帳詳細情報リスト
            List<MedicineNoteDetailData> medicineNoteDetailDataList = new List<MedicineNoteDetailData>();

            try
            {
                cAdo db = fc.AdoObj_Seq;

                // Rows are filtered by user ID and sorted by dispensing date in descending order,
                // so the list starts with the most recent dispensing.
                db.GetRs_SelectAll(TableName,
                    string.Format("[{0}] = '{1}'", UserId, userId), "[調剤年月日] DESC");

                // Every matching row is added, and a user with no rows gives an empty list.
                while (!db.EOF)
                {
                    var medicicneNoTedetailData = new MedicineNoteDetailData();

                    medicicneNoTedetailData.PrimaryKey = db.GetString(PrimaryKey);
                    // The note ID and user ID come back as strings and are turned into integers by
                    // StringUtils.ConvertInt.
                    medicicneNoTedetailData.MedicineReportId = StringUtils.ConvertInt(db.GetString(MedicineReportId));
                    medicicneNoTedetailData.UserId = StringUtils.ConvertInt(db.GetString(UserId));
                    // The dispensing date is read as a date.
                    medicicneNoTedetailData.DosageDate = db.GetDate(DosageDate);
                    medicicneNoTedetailData.DrugstoreName = db.GetString(DrugstoreName);
                    // UTF-8
                    var decDrugstoreNameHex = fc.s文字関係.DecodeChar(db.GetString(DrugstoreNameHexadecimal), true);
                    // Each hex column is decoded by DecodeChar, turned into bytes and read as
                    // UTF-8; the same step follows for the pharmacist and hospital names.
                    medicicneNoTedetailData.DrugstoreNameHexadecimal = Encoding.UTF8.GetString(fc.ToByteArrayFrom16進数文字列(decDrugstoreNameHex));
                    medicicneNoTedetailData.DrugstoreTel = db.GetString(DrugstoreTel);
                    medicicneNoTedetailData.DrugstoreAddress = db.GetString(DrugstoreAddress);
                    medicicneNoTedetailData.PharmacistName = db.GetString(PharmacistName);

                    // UTF-8
                    var decPharmacistNameHex = fc.s文字関係.DecodeChar(db.GetString(PharmacistNameHexadecimal), true);
                    medicicneNoTedetailData.PharmacistNameHexadecimal = Encoding.UTF8.GetString(fc.ToByteArrayFrom16進数文字列(decPharmacistNameHex));
                    medicicneNoTedetailData.HospitalName = db.GetString(HospitalName);
                    // UTF-8
                    var decHospitalNameHex = fc.s文字関係.DecodeChar(db.GetString(HospitalNameHexadecimal), true);
                    medicicneNoTedetailData.HospitalNameHexadecimal = Encoding.UTF8.GetString(fc.ToByteArrayFrom16進数文字列(decHospitalNameHex));
                    // The memo and the two comment columns are read with GetString and then passed
                    // through SpecialCharacterDecode, which reverses the SpecialCharacterEncode
                    // used when writing.
                    medicicneNoTedetailData.Memo = StringUtils.SpecialCharacterDecode(db.GetString(Memo));
                    // Dosage attentions go through GetDecodeString first and then
                    // SpecialCharacterDecode, so they get two decoding steps where the other
                    // free-text columns get one.
                    medicicneNoTedetailData.DosageAttensions = StringUtils.SpecialCharacterDecode(db.GetDecodeString(DosageAttensions));
                    // The amount stays a string, while its origin is converted to an integer.
                    medicicneNoTedetailData.Amount = db.GetString(Amount);
                    medicicneNoTedetailData.AmountOrigin = StringUtils.ConvertInt(db.GetString(AmountOrigin));
                    medicicneNoTedetailData.MedicineCommentDosageAttension = StringUtils.SpecialCharacterDecode(db.GetString(MedicineCommentDosageAttension));
                    medicicneNoTedetailData.MedicineCommentNotes = StringUtils.SpecialCharacterDecode(db.GetString(MedicineCommentNotes));
                    // Weight is stored as an integer, so ConvertInt turns the text back into a
                    // number.
                    medicicneNoTedetailData.Weight = StringUtils.ConvertInt(db.GetString(Weight));

                    medicineNoteDetailDataList.Add(medicicneNoTedetailData);

                    // Advancing the cursor is what lets the loop reach EOF.
                    db.MoveNext();
                }
            }
            catch (Exception ex)
            {
                // Errors stop the loop and are only logged; rows read before the error are still
                // returned.
                LogUtils.putException(ex);
            }

            return medicineNoteDetailDataList;
        }

        /// <summary>
        /// お薬手帳詳細情報の取得
        /// </summary>
        /// <param name="medicineReportId">お薬手帳ID</param>
        /// <returns>お薬手帳詳細情報</returns>
        public MedicineNoteDetailData GetMedicineNoteDetailData(int medicineReportId)
        {
            // お薬手帳詳細情報
            MedicineNoteDetailData medicineNoteDetailData = new MedicineNoteDetailData();

            try
            {
                cAdo db = fc.AdoObj_Seq;

                // Filters on the note ID, and only the first row found is read, which fits the
                // writer keying rows on note ID alone.
                db.GetRs_SelectAll(TableName,
                    string.Format("[{0}] = '{1}'", MedicineReportId, medicineReportId), "");

                // No match returns an object with default fields.
                if (!db.EOF)
                {
                    medicineNoteDetailData.PrimaryKey = db.GetString(PrimaryKey);
                    medicineNoteDetailData.MedicineReportId = StringUtils.ConvertInt(db.GetString(MedicineReportId));
                    // Uses the same column mapping and decoding as the list reader, applied to one
                    // row.
                    medicineNoteDetailData.UserId = StringUtils.ConvertInt((db.GetString(UserId)));
                    medicineNoteDetailData.DosageDate = db.GetDate(DosageDate);
                    medicineNoteDetailData.DrugstoreName = db.GetString(DrugstoreName);
                    // UTF-8
                    var decDrugstoreNameHex = fc.s文字関係.DecodeChar(db.GetString(DrugstoreNameHexadecimal), true);
                    medicineNoteDetailData.DrugstoreNameHexadecimal = Encoding.UTF8.GetString(fc.ToByteArrayFrom16進数文字列(decDrugstoreNameHex));
                    medicineNoteDetailData.DrugstoreTel = db.GetString(DrugstoreTel);
                    medicineNoteDetailData.DrugstoreAddress = db.GetString(DrugstoreAddress);
                    medicineNoteDetailData.PharmacistName = db.GetString(PharmacistName);

                    // UTF-8
                    var decPharmacistNameHex = fc.s文字関係.DecodeChar(db.GetString(PharmacistNameHexadecimal), true);
                    medicineNoteDetailData.PharmacistNameHexadecimal = Encoding.UTF8.GetString(fc.ToByteArrayFrom16進数文字列(decPharmacistNameHex));
                    medicineNoteDetailData.HospitalName = db.GetString(HospitalName);
                    // UTF-8
                    var decHospitalNameHex = fc.s文字関係.DecodeChar(db.GetString(HospitalNameHexadecimal), true);
                    medicineNoteDetailData.HospitalNameHexadecimal = Encoding.UTF8.GetString(fc.ToByteArrayFrom16進数文字列(decHospitalNameHex));
                    medicineNoteDetailData.Memo = StringUtils.SpecialCharacterDecode(db.GetString(Memo));
                    // Attentions again get two decoding steps: GetDecodeString, then
                    // SpecialCharacterDecode.
                    medicineNoteDetailData.DosageAttensions = StringUtils.SpecialCharacterDecode(db.GetDecodeString(DosageAttensions));
                    medicineNoteDetailData.Amount = db.GetString(Amount);
                    medicineNoteDetailData.AmountOrigin = StringUtils.ConvertInt(db.GetString(AmountOrigin));
                    medicineNoteDetailData.MedicineCommentDosageAttension = StringUtils.SpecialCharacterDecode(db.GetString(MedicineCommentDosageAttension));
                    medicineNoteDetailData.MedicineCommentNotes = StringUtils.SpecialCharacterDecode(db.GetString(MedicineCommentNotes));
                    medicineNoteDetailData.Weight = StringUtils.ConvertInt(db.GetString(Weight));
                }
            }
            catch (Exception ex)
            {
                // Failures are logged, and the partly filled object is returned rather than null.
                LogUtils.putException(ex);
            }

            return medicineNoteDetailData;
        }

        #endregion

        #region データ格納

        /// <summary>
        /// データの格納
        /// </summary>
        /// <param name="data">お薬手帳詳細データ</param>
        /// <returns>true:成功/false:失敗</returns>
        public bool SetMedicineNoteDetailData(MedicineNoteDetailData data)
        {
            var result = true;

            // Writes use AdoObj_Upd, a separate object from the AdoObj_Seq the readers use.
            cAdo db = fc.AdoObj_Upd;
            // The transaction is opened before the try so the catch can roll it back.
            db.BeginTransaction();

            try
            {
                // Only the note ID identifies the row here, unlike the doctor and medicine tables,
                // which also key on the RP number.
                int rtn = db.GetRs_SelectCount(
                   TableName,
                   string.Format("[{0}] = '{1}'", MedicineReportId, data.MedicineReportId),
                   "",
                   false);

                // With no row found, a new one is appended and its log starts with a creation
                // entry.
                if (rtn == 0)
                {
                    db.GetRs_Update(TableName, "");
                    // Append adds a new record, which the setters below fill.
                    db.Append();

                    // ログ欄
                    db.SetString(Log, MakeLogText("<新規作成>(一括ダウンロード)"));
                }
                else
                {
                    // An existing row is opened with the same filter, and its old log is kept
                    // after the new update entry.
                    db.GetRs_Update(TableName,
                       string.Format(
                           "[{0}] = '{1}'",
                           MedicineReportId, data.MedicineReportId));

                    // ログ欄
                    db.SetString(Log, MakeLogText("<更新>(一括ダウンロード)", db.GetString(Log)));
                }

                // お薬手帳ID
                db.SetInt(MedicineReportId, data.MedicineReportId);
                // ユーザーID
                db.SetInt(UserId, data.UserId);
                // 調剤年月日
                db.SetDate(DosageDate, data.DosageDate);
                // 調剤薬局名称
                db.SetString(DrugstoreName, data.DrugstoreName);
                // 調剤薬局名称の16進文字列
                db.SetString(DrugstoreNameHexadecimal, StringUtils.ConvertHexadecimalString(data.DrugstoreName));
                // 調剤薬局電話番号
                db.SetString(DrugstoreTel, data.DrugstoreTel);
                // 調剤薬局住所
                db.SetString(DrugstoreAddress, data.DrugstoreAddress);
                // 薬剤師氏名
                db.SetString(PharmacistName, data.PharmacistName);
                // 薬剤師氏名の16進文字列
                db.SetString(PharmacistNameHexadecimal, StringUtils.ConvertHexadecimalString(data.PharmacistName));
                // 医療機関等名称
                db.SetString(HospitalName, data.HospitalName);
                // 医療機関等名称の16進文字列
                db.SetString(HospitalNameHexadecimal, StringUtils.ConvertHexadecimalString(data.HospitalName));
                // お薬手帳メモ
                db.SetString(Memo, StringUtils.SpecialCharacterEncode(data.Memo));
                // 服用注意
                db.SetString(DosageAttensions, StringUtils.SpecialCharacterEncode(data.DosageAttensions));
                // 調剤負担金
                db.SetString(Amount, data.Amount);
                // 調剤負担金出処
                db.SetInt(AmountOrigin, data.AmountOrigin);
                // 服用注意コメント
                db.SetString(MedicineCommentDosageAttension, StringUtils.SpecialCharacterEncode(data.MedicineCommentDosageAttension));
                // 備考コメント
                db.SetString(MedicineCommentNotes, StringUtils.SpecialCharacterEncode(data.MedicineCommentNotes));
                // 体重
                db.SetInt(Weight, data.Weight);

                // A single Update writes every column, including the hex copies and the four
                // special-character encoded free-text columns, which are the ones the readers
                // decode.
                db.Update();

                // The commit happens only after Update succeeds; an exception in either one
                // reaches the rollback below.
                db.CommitTransaction();
            }
            catch (Exception ex)
            {
                LogUtils.putException(ex);
                // The rollback discards the appended or edited row, and the method reports false
                // instead of throwing.
                db.RollbackTransaction();
                result = false;
            }

            // Returns true only when Update and the commit both completed.
            return result;
        }

        /// <summary>
        /// データの格納
        /// </summary>
        /// <param name="data">お薬手帳明細レスポンス</param>
        /// <returns>true:成功/false:失敗</returns>
        public bool SetMedicineNoteDetailData(MedicineReportDetailResponse data)
        {
            MedicineNoteDetailData medicine = new MedicineNoteDetailData();
            medicine.Amount = data.Amount;
            medicine.AmountOrigin = data.AmountOrigin;
            // Dosage attentions arrive as a list and are stored as one comma-joined string; for
            // example, {"a","b"} becomes "a,b".
            medicine.DosageAttensions = string.Join(",", data.DosageAttensions);
            medicine.DosageDate = data.DosageDate;
            medicine.DrugstoreAddress = data.DrugstoreAddress;
            medicine.DrugstoreName = data.DrugstoreName;
            medicine.DrugstoreTel = data.DrugstoreTel;
            medicine.HospitalName = data.HospitalName;
            // The two comment fields are copied as they are; the encoding for storage happens in
            // the writer.
            medicine.MedicineCommentDosageAttension = data.MedicineCommentDosageAttension;
            medicine.MedicineCommentNotes = data.MedicineCommentNotes;
            // The response's note ID is taken as it is, and it is the key the writer uses to find
            // the row.
            medicine.MedicineReportId = data.MedicineReportId;
            medicine.Memo = data.MedicineReportMemo;
            // The response's Pharmacist field fills PharmacistName, and MedicineReportMemo above
            // fills Memo.
            medicine.PharmacistName = data.Pharmacist;
            // A missing user ID becomes int.MinValue, so such a note is listed only when
            // GetMedicineNoteDetailDataList is called with int.MinValue.
            medicine.UserId = (!data.UserId.HasValue) ? int.MinValue : data.UserId.Value;
            // UserWeight fills Weight, which is stored as an integer column.
            medicine.Weight = data.UserWeight;

            // The hex columns are not set here; the writer derives them from the names.
            return SetMedicineNoteDetailData(medicine);
        }
        #endregion
    }
}
