/*
 * Looks up and stores a patient number for each pair of ユーザーID and 薬局店舗ID in the 患者情報 table.
 * GetPatientData reads the first matching row into a PatientData. SetPatientData inserts a row for
 * a new pair or updates the existing one, and either way adds an entry to the row's change log.
 */
using System;
using FCLib;
using FcDalriroMedicineNoteProvider.Model;
using FcDalriroMedicineNoteProvider.Util;

namespace FcDalriroMedicineNoteProvider.DataAccess
{
    class PatientDataAccess : BaseDataAccess
    {
        private static readonly string TableName = TableNameMPrefix + "患者情報";
        private static readonly string PrimaryKey = "更新キー";
        private static readonly string UserId = "ユーザーID";
        private static readonly string ShopId = "薬局店舗ID";
        private static readonly string PatientNumber = "患者番号";
        private static readonly string Log = "ログ更新情報";

        /// <summary>
        /// 患者情報取得
        /// </summary>
        /// <param name="userId">ユーザーID</param>
        /// <param name="shopId">薬局店舗ID</param>
        /// <returns>患者情報</returns>
        public PatientData GetPatientData(string userId, string shopId)
        {
            var data = new PatientData();
            try
            {
                // This lookup builds the whole SELECT text itself. Both ids are quoted as strings
                // with single quotes doubled. On no match or on an error, an empty PatientData is
                // returned.
                fc.AdoObj_Seq.GetRs($"Select * From [{TableName}] Where [{UserId}] = '{userId?.Replace("'", "''")}' And [{ShopId}] = '{shopId?.Replace("'", "''")}'");
                if (!fc.AdoObj_Seq.EOF)
                {
                    data.PrimaryKey = fc.AdoObj_Seq.GetString(PrimaryKey);
                    // The ids arrive as strings but are read back as ints through
                    // StringUtils.ConvertInt.
                    data.UserId = StringUtils.ConvertInt(fc.AdoObj_Seq.GetString(UserId));
                    data.ShopId = StringUtils.ConvertInt(fc.AdoObj_Seq.GetString(ShopId));
                    data.PatientNumber = fc.AdoObj_Seq.GetString(PatientNumber);
                }
            }
            catch (Exception ex)
            {
                LogUtils.putException(ex);
            }

            return data;
        }

        /// <summary>
        /// 患者情報登録
        /// </summary>
        /// <param name="userId">ユーザーID</param>
        /// <param name="shopId">薬局店舗ID</param>
        /// <param name="patientNumber">患者番号</param>
        /// <returns>登録結果</returns>
        public bool SetPatientData(string userId, string shopId, string patientNumber)
        {
            var ret = true;

            try
            {
                var adoUpd = fc.AdoObj_Upd;

                var count = adoUpd.GetRs_SelectCount(TableName, $"[{UserId}] = '{userId?.Replace("'", "''")}' And [{ShopId}] = '{shopId?.Replace("'", "''")}'");
                // Any positive count updates the matching row, carrying its old log into the new
                // log text. A count of zero appends a new row with an empty previous log.
                if (0 < count)
                {
                    adoUpd.GetRs_Update(TableName, $"[{UserId}] = '{userId?.Replace("'", "''")}' And [{ShopId}] = '{shopId?.Replace("'", "''")}'");
                    adoUpd.SetString(Log, MakeLogText("<更新>(患者番号)", adoUpd.GetString(Log)));
                }
                else
                {
                    adoUpd.GetRs_Update(TableName);
                    adoUpd.Append();
                    adoUpd.SetString(Log, MakeLogText("<新規作成>(患者番号)", ""));
                }

                // User id, shop id and patient number are written on both paths, so a new row gets
                // its key columns here.
                adoUpd.SetString(UserId, userId);
                adoUpd.SetString(ShopId, shopId);
                adoUpd.SetString(PatientNumber, patientNumber);

                adoUpd.Update();
            }
            catch (Exception ex)
            {
                LogUtils.putException(ex);
                // A failure is logged and reported to the caller only as false.
                ret = false;
            }
            return ret;
        }
    }
}
