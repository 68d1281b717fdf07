/*
 * Reads, writes and deletes rows of the user-information table by user ID or by the key that links
 * a row to its user record, using the ADO wrapper reached through the inherited fc member. The
 * four lookup methods fill a single Model.UserData from the first row of the recordset. The update
 * and delete methods work on a separate update recordset and write their action into the log
 * column before committing with Update. Every method catches its own exceptions and logs them, so
 * callers see only a default object, a partial list or false.
 */
using System;
using System.Collections.Generic;
using FCLib;

namespace FcDalriroMedicineNoteProvider.DataAccess
{
    /// <summary>
    /// ユーザー情報を取り扱います。
    /// </summary>
    internal class UserDataAccess : BaseDataAccess
    {
        /// <summary>
        /// The table name is built from the shared master-table prefix in BaseDataAccess, so every
        /// query here targets the same prefixed table.
        /// </summary>
        private static readonly string TableName = BaseDataAccess.TableNameMPrefix + @"ユーザー情報";
        private static readonly string PrimaryKey = "更新キー";
        private static readonly string FkRiyosya = "FK_利用者";
        private static readonly string UserId = "ユーザーID";
        private static readonly string MemberId = "EPARK会員ID";
        private static readonly string Log = "ログ更新情報";

        /// <summary>
        /// SQL文字列リテラル用に単一引用符をエスケープします。
        /// </summary>
        private static string EscapeSql(string value)
        {
            // Doubling quotes keeps a key such as O'Neil inside the literal as O''Neil. A null key
            // stays null and interpolates as an empty string, giving the condition = ''.
            return value?.Replace("'", "''");
        }

        /// <summary>
        /// ユーザー情報を取得します(削除レコードは含みません)。
        /// </summary>
        /// <param name="userId">ユーザーID</param>
        /// <returns></returns>
        public Model.UserData GetUserData(int userId)
        {
            // When no row matches or the query throws, this default object is returned unchanged,
            // so callers cannot tell "not found" from "failed".
            var result = new Model.UserData();

            try
            {
                var cAdo = fc.AdoObj_Seq;
                // The int is interpolated directly and still compared as a quoted string literal,
                // so it needs no escaping.
                cAdo.GetRs_SelectAll(TableName, $"[{UserId}] = '{userId}'", "");

                if (!cAdo.EOF)
                {
                    result.PrimaryKey = cAdo.GetString(PrimaryKey);
                    result.FkRiyosya = cAdo.GetString(FkRiyosya);
                    // The column is read as a string and converted through StringUtils.ConvertInt
                    // rather than read as a number.
                    result.UserId = Util.StringUtils.ConvertInt(cAdo.GetString(UserId));
                    result.MemberId = cAdo.GetString(MemberId);
                }
            }
            catch (Exception e)
            {
                Util.LogUtils.putException(e);
            }

            return result;
        }

        /// <summary>
        /// ユーザー情報を取得します(削除レコード含む全レコードが対象)。
        /// </summary>
        /// <param name="userId">ユーザーID</param>
        /// <returns></returns>
        public Model.UserData GetUserDataAll(int userId)
        {
            var result = new Model.UserData();

            try
            {
                var cAdo = fc.AdoObj_Seq;
                // Sorting by the record-update column in descending order makes the row read below
                // the most recently updated one when several rows share the user ID.
                cAdo.GetRs($"Select * From [{TableName}] Where [{UserId}] = '{userId}'"
                           + $"  Order By [レコード更新情報] Desc");

                if (!cAdo.EOF)
                {
                    result.PrimaryKey = cAdo.GetString(PrimaryKey);
                    result.FkRiyosya = cAdo.GetString(FkRiyosya);
                    result.UserId = Util.StringUtils.ConvertInt(cAdo.GetString(UserId));
                    result.MemberId = cAdo.GetString(MemberId);
                }
            }
            catch (Exception e)
            {
                Util.LogUtils.putException(e);
            }

            return result;
        }

        /// <summary>
        /// ユーザー情報を取得します(削除レコードは含みません)。
        /// </summary>
        /// <param name="riyosyaKey">利用者マスタのプライマリーキー</param>
        /// <returns></returns>
        public Model.UserData GetUserData(string riyosyaKey)
        {
            var result = new Model.UserData();

            try
            {
                var cAdo = fc.AdoObj_Seq;
                cAdo.GetRs_SelectAll(TableName, $"[{FkRiyosya}] = '{EscapeSql(riyosyaKey)}'", "");

                if (!cAdo.EOF)
                {
                    result.PrimaryKey = cAdo.GetString(PrimaryKey);
                    result.FkRiyosya = cAdo.GetString(FkRiyosya);
                    result.UserId = Util.StringUtils.ConvertInt(cAdo.GetString(UserId));
                    result.MemberId = cAdo.GetString(MemberId);
                }
            }
            catch (Exception e)
            {
                Util.LogUtils.putException(e);
            }

            return result;
        }

        /// <summary>
        /// ユーザー情報を取得します(削除レコード含む全レコードが対象)。
        /// </summary>
        /// <param name="riyosyaKey">利用者マスタのプライマリーキー</param>
        /// <returns></returns>
        public Model.UserData GetUserDataAll(string riyosyaKey)
        {
            var result = new Model.UserData();

            try
            {
                var cAdo = fc.AdoObj_Seq;
                // This query has no Order By, so when several rows share the key, which one is
                // read depends on the database's row order.
                cAdo.GetRs($"Select * From [{TableName}] Where [{FkRiyosya}] = '{EscapeSql(riyosyaKey)}'");

                if (!cAdo.EOF)
                {
                    result.PrimaryKey = cAdo.GetString(PrimaryKey);
                    result.FkRiyosya = cAdo.GetString(FkRiyosya);
                    result.UserId = Util.StringUtils.ConvertInt(cAdo.GetString(UserId));
                    result.MemberId = cAdo.GetString(MemberId);
                }
            }
            catch (Exception e)
            {
                Util.LogUtils.putException(e);
            }

            return result;
        }

        /// <summary>
        /// ユーザー登録をしているユーザー=ドクターのユーザーIDを全て取得します。
        /// </summary>
        public List<String> GetUserIdList()
        {
            var result = new List<String>();

            try
            {
                var cAdo = fc.AdoObj_Seq;
                // An empty filter selects the whole table. Rows are collected in recordset order,
                // and duplicates are kept.
                cAdo.GetRs_SelectAll(TableName, "", "");

                while (!cAdo.EOF)
                {
                    // MoveNext must follow each read. Without it EOF never becomes true and the
                    // loop does not end.
                    result.Add(cAdo.GetString(UserId));
                    cAdo.MoveNext();
                }
            }
            catch (Exception e)
            {
                Util.LogUtils.putException(e);
            }

            return result;
        }

        /// <summary>
        /// ユーザー情報を更新します。
        /// ※同じ利用者キーに対して更新を行います。
        /// </summary>
        /// <param name="riyosyaKey">利用者キー</param>
        /// <param name="userId">ユーザーID</param>
        /// <param name="memberId">会員ID</param>
        /// <returns>処理結果</returns>
        public bool UpdateUserData(string riyosyaKey, string userId, string memberId)
        {
            var result = true;

            try
            {
                // Writes go through the update object, while the readers above use the sequential
                // one.
                var cAdo = fc.AdoObj_Upd;

                // The count decides between editing the existing row and appending a new one, so
                // repeated calls for the same key update one row instead of inserting duplicates.
                var count = cAdo.GetRs_SelectCount(TableName, $"[{FkRiyosya}] = '{EscapeSql(riyosyaKey)}'", "", false);

                if (0 < count)
                {
                    cAdo.GetRs_Update(TableName, $"[{FkRiyosya}] = '{EscapeSql(riyosyaKey)}'");

                    // The existing log text is passed in so MakeLogText can combine the new entry
                    // with it.
                    cAdo.SetString(Log, MakeLogText("<更新>(ユーザー登録)", cAdo.GetString(Log)));
                }
                else
                {
                    // An empty filter opens the table for writing, and Append then positions on a
                    // new row that the SetString calls below fill.
                    cAdo.GetRs_Update(TableName, "");
                    
                    cAdo.Append();

                    cAdo.SetString(Log, MakeLogText("<新規作成>(ユーザー登録)", ""));
                }

                // These fields are set in both branches, on whichever row the recordset is
                // positioned on. Nothing changes in the database until Update runs.
                cAdo.SetString(FkRiyosya, riyosyaKey);
                cAdo.SetString(UserId, userId);
                cAdo.SetString(MemberId, memberId);

                cAdo.Update();
            }
            catch (Exception e)
            {
                Util.LogUtils.putException(e);
                // Any exception, including one from Update, makes the method report false instead
                // of rethrowing.
                result = false;
            }

            return result;
        }
        
        /// <summary>
        /// ユーザー情報を削除します。
        /// </summary>
        /// <param name="riyosyaKey">利用者キー</param>
        /// <returns>処理結果</returns>
        public bool DeleteUserData(string riyosyaKey)
        {
            var result = true;

            try
            {
                var cAdo = fc.AdoObj_Upd;

                cAdo.GetRs_Update(TableName, $"[{FkRiyosya}] = '{EscapeSql(riyosyaKey)}'");

                // When no row matches the key, nothing is deleted and the method still returns
                // true.
                if (!cAdo.EOF)
                {
                    // The log column is written before Delete, and Update afterwards commits the
                    // pending changes on the recordset.
                    cAdo.SetString(Log, MakeLogText("<削除>(ユーザー削除)", cAdo.GetString(Log)));

                    cAdo.Delete();

                    cAdo.Update();
                }
            }
            catch (Exception e)
            {
                Util.LogUtils.putException(e);
                result = false;
            }

            return result;
        }
    }
}
