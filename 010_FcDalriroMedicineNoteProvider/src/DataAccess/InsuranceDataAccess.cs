/*
 * Looks up, through AdoObj_Seq, the insured-card row for one user that is valid today, and returns
 * it as an InsuranceData object. No match leaves the fields at their defaults, and errors are only
 * logged.
 */
using System;
using FCLib;
using FcDalriroMedicineNoteProvider.Model;
using FcDalriroMedicineNoteProvider.Util;

namespace FcDalriroMedicineNoteProvider.DataAccess
{
    /// <summary>
    /// 被保険者証テーブルのデータアクセスクラス
    /// </summary>
    internal class InsuranceDataAccess
    {
        /// <summary>
        /// テーブル名
        /// </summary>
        private static readonly string TableName = "M_利用者情報_被保険者証";
        
        /// <summary>
        /// 格納キー
        /// </summary>
        private static readonly string PrimaryKey = "更新キー";

        #region テーブルの列名

        /// <summary>
        /// 利用者名
        /// </summary>
        private static readonly string FkRiyosya = "FK_利用者";

        /// <summary>
        /// 認定の有効期間_開始
        /// </summary>
        private static readonly string StartDate = "認定の有効期間_開始";

        /// <summary>
        /// 認定の有効期間_終了
        /// </summary>
        private static readonly string EndDate = "認定の有効期間_終了";

        /// <summary>
        /// 依頼状態
        /// </summary>
        private static readonly string State = "認定申請_状態";

        /// <summary>
        /// 要介護状態区分等
        /// </summary>
        private static readonly string CareLevel = "要介護状態区分等";

        #endregion テーブルの列名

        #region データ取得

        /// <summary>
        /// データの取得
        /// </summary>
        /// <param name="fkRisyosya">利用者</param>
        /// <returns>被保険者証データ</returns>
        public InsuranceData GetInsuranceData(string fkRisyosya)
        {
            // 被保険者証情報
            InsuranceData insuranceData = new InsuranceData();

            try
            {
                cAdo db = fc.AdoObj_Seq;

                // The user key is escaped through BaseDataAccess.EscapeSql because this class does
                // not inherit from it. Today's date, formatted yyyy-MM-dd, is used twice, so a row
                // must satisfy start <= today <= end, both ends inclusive.
                db.GetRs_SelectAll(TableName,
                    string.Format("[{0}] = '{1}' AND [{2}] <= '{3}' AND '{3}' <= [{4}]", 
                        FkRiyosya, BaseDataAccess.EscapeSql(fkRisyosya), StartDate, fc.d日付関係.当日(false).ToString("yyyy-MM-dd"), EndDate), "");

                // Only the first matching row is read, even if several validity periods cover
                // today.
                if (!db.EOF)
                {
                    insuranceData.PrimaryKey = db.GetString(PrimaryKey);
                    insuranceData.FkRiyosya = db.GetString(FkRiyosya);
                    // Start and end are read as dates, while State and CareLevel stay strings.
                    insuranceData.StartDate = db.GetDate(StartDate);
                    insuranceData.EndDate = db.GetDate(EndDate);
                    insuranceData.State = db.GetString(State);
                    insuranceData.CareLevel = db.GetString(CareLevel);
                }
            }
            catch (Exception ex)
            {
                // Errors are logged, and whatever was filled so far is returned.
                LogUtils.putException(ex);
            }

            return insuranceData;
        }
        #endregion
    }
}
