/*
 * Deletes one day's rows and inserts imported rows into SQL Server tables, and reads the lookup
 * tables the import relies on, all through the System.Data.SqlClient provider. Each DeleteInsert
 * method opens its own connection and transaction, deletes the rows for one day and link target,
 * then inserts one row per model with extra columns built from its dic独自項目 entries. It commits
 * only when every insert succeeded. Read methods go through GetDataTable, which opens, fills and
 * closes a connection per query and returns null instead of throwing. IsExists_Dt and GetRow
 * search non-empty tables by primary key, so those tables need PrimaryKey set, as
 * GetDataTable_M_利用者_個人 and both 独自項目 readers do.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Data.Common;
using System.Data;

namespace FcCsvImport
{
    /// <summary>
    /// SQL操作ライブラリ
    /// </summary>
    public class SqlLib
    {
        #region 定数

        // カラム名
        private const string COLMN_RENKEISAKI_ID = "連携先ID";
        /// <summary>
        /// These names are passed to GetParm as parameter names, so each must equal the text after
        /// @ in the matching placeholder of the SQL strings; COLMN_DOKUJI_PFX is different, a
        /// prefix joined to dic独自項目 keys to form column names.
        /// </summary>
        private const string COLMN_RENKEIFILE_ID = "連携ファイルID";
        private const string COLMN_RENKEIFILE_SUBID = "連携ファイルSUBID";
        private const string COLMN_PK_RIYOSHA = "PK_利用者";
        private const string COLMN_RECORD_DATETIME = "記録日時";
        private const string COLMN_SHOKUIN_CODE = "職員コード";
        private const string COLMN_DOKUJI_PFX = "独自項目_";
        private const string COLMN_KOUSHIN_KEY = "更新キー";
        private const string COLMN_RECORD_CREATE_INFO = "レコード作成情報";
        private const string COLMN_RECORD_UPDATE_INFO = "レコード更新情報";
        private const string COLMN_UPDATE_USER_INFO = "更新ユーザー情報";
        private const string COLMN_FK_RIYOSHA = "FK_利用者";
        private const string COLMN_SHIMEI = "氏名";
        private const string COLMN_SETUP_ID = "設定画面ID";
        private const string COLMN_SHOKUINMEI = "職員名";
        /// <summary>
        /// Written to 更新ユーザー情報 for every row inserted by either DeleteInsert method.
        /// </summary>
        private const string UPDATE_USER_INFO_VALUE = "FcCsvImport";
        #endregion 定数

        #region 変数
        #endregion 変数

        #region プロパティ

        /// <summary>
        /// 接続文字列
        /// </summary>
        public string _Ds { get; set; }

        /// <summary>
        /// データベース
        /// </summary>
        public string _Db { get; set; }

        #endregion プロパティ

        #region 内部メソッド

        /// <summary>
        /// SQL用共通オブジェクトを返す
        /// </summary>
        /// <returns>SQL用共通オブジェクト</returns>
        private DbProviderFactory GetFactory()
        {
            // Connections, commands and adapters in this class all come from the SqlClient
            // provider, which is why the SQL text uses SQL Server syntax such as bracketed names
            // and CONVERT style 121.
            return DbProviderFactories.GetFactory("System.Data.SqlClient");
        }

        /// <summary>
        /// SQL文よりデータテーブル作成
        /// </summary>
        /// <param name="sql">SQL文</param>
        /// <returns>SQL結果</returns>
        private DataTable GetDataTable(string sql)
        {
            // 共通オブジェクトを取得
            DbProviderFactory factory = GetFactory();

            // DBアクセスオブジェクトを作成
            DbCommand cmd = factory.CreateCommand();

            // A fresh command without parameters suits plain SQL; parameterised readers build
            // their own command and call the overload below directly.
            return GetDataTable(sql, ref cmd);
        }

        /// <summary>
        /// SQL文よりデータテーブル作成
        /// </summary>
        /// <param name="sql">SQL文</param>
        /// <param name="cmd">コマンドオブジェクト</param>
        /// <returns>SQL結果</returns>
        private DataTable GetDataTable(string sql, ref DbCommand cmd)
        {
            // 共通オブジェクトを取得
            DbProviderFactory factory = GetFactory();
            // Each call opens its own connection and closes it in finally, so no connection stays
            // open between queries.
            DbDataAdapter da = factory.CreateDataAdapter();
            DbConnection cnn = factory.CreateConnection();
            DataTable dt = new DataTable();
            try
            {
                // DB接続
                FCLib.PropRes.SQL_DbName = _Db;
                // The connection string is rebuilt from _Ds and _Db on every call, so changing
                // either property redirects the next query.
                cnn.ConnectionString = FCLib.cAdo.makeConnectionString(_Ds, _Db, false);
                cnn.Open();
                cmd.Connection = cnn;
                cmd.CommandText = sql;
                cmd.CommandType = CommandType.Text;
                // The caller's command keeps the parameters already added to it and becomes the
                // adapter's select command, so Fill runs the parameterised query on the connection
                // just opened.
                da.SelectCommand = cmd;
                // データテーブルにSQLの結果を格納
                da.Fill(dt);
            }
            catch (Exception)
            {
                // Any failure, from opening the connection to running the query, reaches callers
                // only as a null table; the exception text is not kept.
                dt = null;
            }
            finally
            {
                // DB切断
                cmd.Dispose();
                // The command passed by ref is disposed here as well, so a caller must not reuse
                // it after this call.
                da.Dispose();
                cnn.Close();
                cnn.Dispose();
            }
            // Returns a filled table, which may have zero rows, or null after a failure.
            return dt;
        }

        /// <summary>
        /// DBアクセス時に使用する Parameter オブジェクトを取得します。
        /// </summary>
        /// <param name="parmNm">Parameter オブジェクト名称</param>
        /// <param name="value">Parameter オブジェクトの Value 要素値</param>
        /// <param name="dbType">データ型の指定</param>
        /// <param name="direction">Parameter オブジェクトの方向</param>
        /// <param name="size">サイズ</param>
        /// <returns>使用する DB 接続の Parameter オブジェクト</returns>
        private DbParameter GetParm(string parmNm, object value, DbType dbType = DbType.String, ParameterDirection direction = ParameterDirection.Input, int size = 0)
        {
            // Each call builds a new parameter; with the defaults it is an input string parameter
            // of size 0.
            DbProviderFactory factory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient");
            DbParameter parameter = factory.CreateParameter();
            parameter.ParameterName = parmNm;
            parameter.Value = value;
            parameter.DbType = dbType;
            parameter.Direction = direction;
            parameter.Size = size;
            return parameter;
        }

        /// <summary>
        /// カラム名を角括弧で囲んだ識別子として返します。
        /// </summary>
        /// <param name="name">カラム名</param>
        /// <returns>角括弧で囲んだカラム名</returns>
        private static string QuoteName(string name)
        {
            // Doubling every closing bracket stops a name containing ] from ending the identifier
            // early: a]b becomes [a]]b], and null becomes [].
            return "[" + (name ?? "").Replace("]", "]]") + "]";
        }

        #endregion 内部メソッド

        #region 外部メソッド

        /// <summary>
        /// 記録＿共通：削除、挿入
        /// </summary>
        /// <param name="lstModel">モデル</param>
        /// <param name="strDate">削除条件となる日付</param>
        /// <param name="連携先ID">連携先ID</param>
        /// <param name="連携ファイルID">連携ファイルID</param>
        /// <param name="連携ファイルSUBID">連携ファイルSUBID</param>
        /// <returns>エラーメッセージ</returns>
        public string DeleteInsert_T_記録_共通(List<T_記録_共通Model> lstModel, string strDate, string 連携先ID, string 連携ファイルID, string 連携ファイルSUBID)
        {
            // 共通オブジェクトを取得
            DbProviderFactory factory = GetFactory();

            // 接続オブジェクトを取得
            DbConnection cnn = factory.CreateConnection();

            // 接続
            DbTransaction trn;
            // One command serves the delete and every insert, so its parameter list is cleared
            // before each insert.
            DbCommand cmd = factory.CreateCommand();
            try
            {
                FCLib.PropRes.SQL_DbName = _Db;
                cnn.ConnectionString = FCLib.cAdo.makeConnectionString(_Ds, _Db, false);
                cnn.Open();
                cmd.Connection = cnn;
                cmd.CommandType = CommandType.Text;
                // The delete and all inserts share this transaction, so the rollback at the end
                // also restores the deleted rows.
                trn = cnn.BeginTransaction();
                cmd.Transaction = trn;
            }
            catch (Exception e)
            {
                cmd.Dispose();
                cnn.Close();
                cnn.Dispose();
                // A connection failure returns before anything is deleted; the message carries _Ds
                // and _Db to show which target failed.
                return e.Message + "(ds：" + _Ds + ", db：" + _Db + ")";
            }

            StringBuilder sbSql = new StringBuilder();
            StringBuilder sbMessage = new StringBuilder();
            // One timestamp is taken before the loop, so every row inserted by this call gets the
            // same creation info.
            string now = Lib.GetNowDate();

            // 削除
            StringBuilder sbDel = new StringBuilder();
            sbDel.Append(" DELETE");
            sbDel.Append("     [T_記録_共通] ");
            sbDel.Append(" WHERE");
            // Style 121 formats 記録日時 as yyyy-mm-dd hh:mi:ss.mmm and varchar(10) keeps only
            // yyyy-mm-dd, so every row of that day matches whatever its time.
            sbDel.Append("     CONVERT(varchar(10), [記録日時], 121) = @削除日");
            // Slashes become hyphens so a date given as yyyy/mm/dd matches that format; strDate
            // itself must not be null.
            cmd.Parameters.Add(GetParm("削除日", strDate.Replace("/", "-")));
            sbDel.Append(" AND 連携先ID          = @連携先ID");
            // Null IDs are sent as empty strings here, so the delete then matches only rows whose
            // ID is an empty string.
            cmd.Parameters.Add(GetParm(COLMN_RENKEISAKI_ID, 連携先ID ?? ""));
            sbDel.Append(" AND 連携ファイルID    = @連携ファイルID");
            cmd.Parameters.Add(GetParm(COLMN_RENKEIFILE_ID, 連携ファイルID ?? ""));
            sbDel.Append(" AND 連携ファイルSUBID = @連携ファイルSUBID");
            cmd.Parameters.Add(GetParm(COLMN_RENKEIFILE_SUBID, 連携ファイルSUBID ?? ""));
            cmd.CommandText = sbDel.ToString();
            try
            {
                // A failed delete returns before any insert runs, and nothing is committed.
                cmd.ExecuteNonQuery();
            }
            catch (Exception e)
            {
                cmd.Dispose();
                cnn.Close();
                cnn.Dispose();
                return "削除処理に失敗しました：" + e.Message + "(ds：" + _Ds + ", db：" + _Db + ")";
            }

            // 挿入
            foreach (T_記録_共通Model model in lstModel)
            {
                // Resetting the builder and the parameters keeps each model's statement separate,
                // since models may carry different dic独自項目 keys and therefore different column
                // lists.
                sbSql.Length = 0;
                cmd.Parameters.Clear();

                sbSql.Append("    INSERT INTO [T_記録_共通]");
                sbSql.Append("    (");
                sbSql.Append("         [連携先ID]");
                sbSql.Append("        ,[連携ファイルID]");
                sbSql.Append("        ,[連携ファイルSUBID]");
                sbSql.Append("        ,[PK_利用者]");
                sbSql.Append("        ,[記録日時]");
                sbSql.Append("        ,[職員コード]");
                foreach (KeyValuePair<string, string> keyValue in model.dic独自項目)
                {
                    // Each custom key becomes a column named 独自項目_<key>, bracket-quoted because
                    // the key comes from imported data; that column must exist in T_記録_共通 or the
                    // insert fails.
                    sbSql.Append("    ," + QuoteName(COLMN_DOKUJI_PFX + keyValue.Key));
                }
                sbSql.Append("        ,[レコード作成情報]");
                sbSql.Append("        ,[更新ユーザー情報]");
                sbSql.Append("    )");
                sbSql.Append("     VALUES");
                sbSql.Append("    (");
                sbSql.Append("         @連携先ID");
                cmd.Parameters.Add(GetParm(COLMN_RENKEISAKI_ID, 連携先ID));
                sbSql.Append("        ,@連携ファイルID");
                cmd.Parameters.Add(GetParm(COLMN_RENKEIFILE_ID, 連携ファイルID));
                sbSql.Append("        ,@連携ファイルSUBID");
                cmd.Parameters.Add(GetParm(COLMN_RENKEIFILE_SUBID, 連携ファイルSUBID));
                sbSql.Append("        ,@PK_利用者");
                cmd.Parameters.Add(GetParm(COLMN_PK_RIYOSHA, model.PK_利用者));
                sbSql.Append("        ,@記録日時");
                cmd.Parameters.Add(GetParm(COLMN_RECORD_DATETIME, model.記録日時));
                sbSql.Append("        ,@職員コード");
                cmd.Parameters.Add(GetParm(COLMN_SHOKUIN_CODE, model.職員コード));
                // Values are bound as p0, p1, ... in the same enumeration order as the column loop
                // above, which pairs each value with its column: keys 01 and 03 give columns
                // [独自項目_01],[独自項目_03] and parameters @p0,@p1.
                int dokujiIndex = 0;
                foreach (KeyValuePair<string, string> keyValue in model.dic独自項目)
                {
                    string parmNm = "p" + dokujiIndex.ToString();
                    dokujiIndex++;
                    sbSql.Append("    ,@" + parmNm);
                    cmd.Parameters.Add(GetParm(parmNm, keyValue.Value));
                }
                sbSql.Append("        ,@レコード作成情報");
                cmd.Parameters.Add(GetParm(COLMN_RECORD_CREATE_INFO, now));
                sbSql.Append("        ,@更新ユーザー情報");
                cmd.Parameters.Add(GetParm(COLMN_UPDATE_USER_INFO, UPDATE_USER_INFO_VALUE));
                sbSql.Append("    )");

                cmd.CommandText = sbSql.ToString();
                try
                {
                    cmd.ExecuteNonQuery();
                }
                catch (Exception e)
                {
                    // A failed insert does not stop the loop; its message is appended and the
                    // remaining models are still tried, so the result can hold several messages
                    // run together.
                    sbMessage.Append("挿入処理に失敗しました：" + e.Message + "(ds：" + _Ds + ", db：" + _Db + ")");
                }
            }

            // The commit happens only when no insert failed; any failure rolls back the delete and
            // every insert, leaving that day's previous rows in place. An empty lstModel commits
            // the delete alone.
            if (sbMessage.Length == 0)
            {
                trn.Commit();
            }
            else
            {
                trn.Rollback();
            }

            cmd.Dispose();
            cnn.Close();
            cnn.Dispose();

            // An empty string means success; otherwise this is the concatenated insert failures.
            return sbMessage.ToString();
        }

        /// <summary>
        /// T日常業務＿バイタル：削除、挿入
        /// </summary>
        /// <param name="lstModel">モデル</param>
        /// <param name="strDate">削除条件となる日付</param>
        /// <param name="連携先ID">連携先ID</param>
        /// <param name="連携ファイルID">連携ファイルID</param>
        /// <param name="連携ファイルSUBID">連携ファイルSUBID</param>
        /// <returns>エラーメッセージ</returns>
        public string DeleteInsert_T_日常業務_バイタル(List<T_記録_共通Model> lstModel, string strDate, string 連携先ID, string 連携ファイルID, string 連携ファイルSUBID, List<string> lstHeader)
        {
            // 共通オブジェクトを取得
            DbProviderFactory factory = GetFactory();

            // 接続オブジェクトを取得
            DbConnection cnn = factory.CreateConnection();

            // 接続
            DbTransaction trn;
            DbCommand cmd = factory.CreateCommand();
            try
            {
                FCLib.PropRes.SQL_DbName = _Db;
                cnn.ConnectionString = FCLib.cAdo.makeConnectionString(_Ds, _Db, false);
                cnn.Open();
                cmd.Connection = cnn;
                cmd.CommandType = CommandType.Text;
                trn = cnn.BeginTransaction();
                cmd.Transaction = trn;
            }
            catch (Exception e)
            {
                cmd.Dispose();
                cnn.Close();
                cnn.Dispose();
                return e.Message + "(ds：" + _Ds + ", db：" + _Db + ")";
            }

            StringBuilder sbSql = new StringBuilder();
            StringBuilder sbMessage = new StringBuilder();
            // One value from Lib.GetNowDate2 fills both レコード作成情報 and レコード更新情報 on every row this
            // call inserts.
            string now = Lib.GetNowDate2();

            // 削除
            StringBuilder sbDel = new StringBuilder();
            sbDel.Append(" DELETE");
            sbDel.Append("     [T_日常業務_バイタル] ");
            sbDel.Append(" WHERE");
            sbDel.Append("     CONVERT(varchar(10), [記録日時], 121) = @削除日");
            cmd.Parameters.Add(GetParm("削除日", strDate.Replace("/", "-")));
            // The delete is narrowed by the fixed 設定画面ID '80' and by 連携先ID only; 連携ファイルID and
            // 連携ファイルSUBID are not part of this condition, so that day's rows for the link target
            // are removed regardless of file.
            sbDel.Append(" AND 設定画面ID          = '80'");
            sbDel.Append(" AND 連携先ID          = @連携先ID");
            cmd.Parameters.Add(GetParm(COLMN_RENKEISAKI_ID, 連携先ID ?? ""));
            cmd.CommandText = sbDel.ToString();
            try
            {
                cmd.ExecuteNonQuery();
            }
            catch (Exception e)
            {
                cmd.Dispose();
                cnn.Close();
                cnn.Dispose();
                return "削除処理に失敗しました：" + e.Message + "(ds：" + _Ds + ", db：" + _Db + ")";
            }

            Dictionary<string, string> dicHeader = new Dictionary<string, string>();
            // The header at index Program.FIXED_COLUMNS gets key "01", the next "02", and so on,
            // so header names after the fixed columns become target column names; a header list no
            // longer than FIXED_COLUMNS leaves the map empty.
            for (int i = Program.FIXED_COLUMNS; i < lstHeader.Count; i++)
            {
                // ヘッダ部、4つ目から連携ファイルのカラム定義
                dicHeader.Add((i - Program.FIXED_COLUMNS + 1).ToString("00"), lstHeader[i]);
            }

            // 挿入
            foreach (T_記録_共通Model model in lstModel)
            {
                sbSql.Length = 0;
                cmd.Parameters.Clear();

                // Parameters are added before the SQL text here; SqlClient matches them by name,
                // and @FK_利用者 and @職員コード are each used twice in the statement with a single
                // parameter.
                cmd.Parameters.Add(GetParm(COLMN_RENKEISAKI_ID, 連携先ID));
                cmd.Parameters.Add(GetParm(COLMN_SETUP_ID, "80"));
                // The model's PK_利用者 goes into FK_利用者 and also drives the 氏名 subquery below.
                cmd.Parameters.Add(GetParm(COLMN_FK_RIYOSHA, model.PK_利用者));
                cmd.Parameters.Add(GetParm(COLMN_RECORD_DATETIME, model.記録日時));
                cmd.Parameters.Add(GetParm(COLMN_SHOKUIN_CODE, model.職員コード));
                cmd.Parameters.Add(GetParm(COLMN_RECORD_CREATE_INFO, now));
                cmd.Parameters.Add(GetParm(COLMN_RECORD_UPDATE_INFO, now));
                cmd.Parameters.Add(GetParm(COLMN_UPDATE_USER_INFO, UPDATE_USER_INFO_VALUE));

                sbSql.Append("    INSERT INTO [T_日常業務_バイタル]");
                sbSql.Append("    (");
                sbSql.Append("         [連携先ID]");
                sbSql.Append("        ,[設定画面ID]");
                sbSql.Append("        ,[FK_利用者]");
                sbSql.Append("        ,[氏名]");
                sbSql.Append("        ,[記録日時]");
                sbSql.Append("        ,[職員コード]");
                sbSql.Append("        ,[職員名]");
                foreach (KeyValuePair<string, string> keyValue in model.dic独自項目)
                {
                    // Every custom key must be a key of dicHeader, so model keys need the same
                    // two-digit numbering; the matching header text, bracket-quoted, is the column
                    // name in T_日常業務_バイタル.
                    sbSql.Append("    ," + QuoteName(dicHeader[keyValue.Key]));
                }
                sbSql.Append("        ,[レコード作成情報]");
                sbSql.Append("        ,[レコード更新情報]");
                sbSql.Append("        ,[更新ユーザー情報]");
                sbSql.Append("    )");
                sbSql.Append("     VALUES");
                sbSql.Append("    (");
                sbSql.Append("         @連携先ID");
                sbSql.Append("        ,@設定画面ID");
                sbSql.Append("        ,@FK_利用者");
                // 氏名 is filled within the same statement from 姓 and 名 joined by a space; with no
                // matching M_利用者_個人 row the subquery yields NULL, and more than one match makes
                // the insert fail.
                sbSql.Append("        ,(select (姓 + ' ' + 名) from [M_利用者_個人] where PK_利用者 = @FK_利用者)");
                sbSql.Append("        ,@記録日時");
                sbSql.Append("        ,@職員コード");
                // 職員名 is filled the same way from M_登録情報_職員 by 職員コード.
                sbSql.Append("        ,(select (職員名称_姓 + ' ' + 職員名称_名) from [M_登録情報_職員] where 職員コード = @職員コード)");
                // Values are named p0, p1, ... in the same enumeration order as the header columns
                // above, so each value lines up with its column.
                int headerIndex = 0;
                foreach (KeyValuePair<string, string> keyValue in model.dic独自項目)
                {
                    string parmNm = "p" + headerIndex.ToString();
                    headerIndex++;
                    sbSql.Append("    ,@" + parmNm);
                    cmd.Parameters.Add(GetParm(parmNm, keyValue.Value));
                }
                sbSql.Append("        ,@レコード作成情報");
                sbSql.Append("        ,@レコード更新情報");
                sbSql.Append("        ,@更新ユーザー情報");
                sbSql.Append("    )");

                cmd.CommandText = sbSql.ToString();
                try
                {
                    cmd.ExecuteNonQuery();
                }
                catch (Exception e)
                {
                    // Failures accumulate as in DeleteInsert_T_記録_共通, and any one of them rolls
                    // back the delete and all inserts below.
                    sbMessage.Append("挿入処理に失敗しました：" + e.Message + "(ds：" + _Ds + ", db：" + _Db + ")");
                }
            }

            if (sbMessage.Length == 0)
            {
                trn.Commit();
            }
            else
            {
                trn.Rollback();
            }

            cmd.Dispose();
            cnn.Close();
            cnn.Dispose();

            return sbMessage.ToString();
        }

        private DataTable mDt_T_記録_共通 = new DataTable();
        public bool IsExists_Dt(string pk, DataTable dt)
        {
            // A single key is wrapped in a one-element array for tables whose primary key has one
            // column.
            return IsExists_Dt(new object[] { pk }, dt);
        }
        /// <summary>
        /// データテーブルに存在するかを調査
        /// </summary>
        /// <param name="pk">調査するプライマリーキー配列</param>
        /// <param name="dt">調査するデータテーブル</param>
        /// <returns>存在：true、不明：false</returns>
        public bool IsExists_Dt(object[] pk, DataTable dt)
        {
            // データテーブルが存在しない場合
            if (dt == null || dt.Rows.Count == 0)
            {
                // A null or empty table returns false before Find runs, so such a table needs no
                // primary key.
                return false;
            }

            // プライマリーキーで検索（パフォーマンス稼ぐためダイレクトに済ます）
            if (dt.Rows.Find(pk) == null)
            {
                return false;
            }

            // Reached only when Find located a row; Find needs PrimaryKey set and one value per
            // key column, so a non-empty table must come from a reader that sets the key.
            return true;
        }

        /// <summary>
        /// M_利用者_個人テーブルの存在を調査
        /// </summary>
        /// <param name="pk">存在するかを調べるプライマリーキー</param>
        /// <returns>存在：true、不明：false</returns>
        public bool IsExists_M_利用者_個人(string pk)
        {
            // The patient key table is loaded on first use and kept for later calls on this
            // instance.
            if (mDt_M_利用者_個人 == null)
            {
                mDt_M_利用者_個人 = new DataTable();
            }
            // An empty table triggers another load, so a failed query (null, replaced by an empty
            // table on the next call) or a patient table with no rows means every call queries the
            // database again.
            if (mDt_M_利用者_個人.Rows.Count == 0)
            {
                mDt_M_利用者_個人 = GetDataTable_M_利用者_個人();
            }

            // After a failed load the cached table is null here and IsExists_Dt returns false, so
            // an unreachable database reads as not found.
            return IsExists_Dt(pk, mDt_M_利用者_個人);
        }

        private DataTable mDt_M_利用者_個人 = new DataTable();
        /// <summary>
        /// M_利用者_個人データテーブルを取得
        /// </summary>
        /// <returns></returns>
        public DataTable GetDataTable_M_利用者_個人()
        {
            // DISTINCT keeps each PK_利用者 once, which the primary key set below requires, since a
            // DataTable key rejects duplicate values.
            string sql = "SELECT DISTINCT [PK_利用者] FROM [M_利用者_個人]";
            DataTable dt = this.GetDataTable(sql);
            if (dt != null)
            {
                // Setting the primary key makes Rows.Find usable; a failed query returns null
                // and is passed through without a key.
                dt.PrimaryKey = new DataColumn[] { dt.Columns[0] };
            }
            return dt;
        }

        /// <summary>
        /// M_連携テーブルレコード取得
        /// </summary>
        /// <param name="連携先ID"></param>
        /// <param name="連携ファイルID"></param>
        /// <returns></returns>
        public DataTable GetDataTable_M_連携(string 連携先ID, string 連携ファイルID)
        {
            // The command is built here so that its parameters travel into GetDataTable, which
            // disposes it after the query.
            DbCommand cmd = GetFactory().CreateCommand();
            StringBuilder sbSql = new StringBuilder();
            sbSql.Append(" SELECT");
            sbSql.Append("     [取込先]");
            sbSql.Append(" FROM ");
            sbSql.Append("     [M_連携]");
            sbSql.Append(" WHERE");
            sbSql.Append("     連携先ID       = @連携先ID");
            cmd.Parameters.Add(GetParm(COLMN_RENKEISAKI_ID, 連携先ID ?? ""));
            sbSql.Append(" AND 連携ファイルID = @連携ファイルID");
            cmd.Parameters.Add(GetParm(COLMN_RENKEIFILE_ID, 連携ファイルID ?? ""));

            // Returns rows with the single column 取込先 for that link target and file, an empty
            // table when none match, or null when the query fails.
            return this.GetDataTable(sbSql.ToString(), ref cmd);
        }

        /// <summary>
        /// M_連携_独自項目テーブルレコード取得
        /// </summary>
        /// <param name="連携先ID"></param>
        /// <param name="連携ファイルID"></param>
        /// <returns></returns>
        public DataTable GetDataTable_M_連携_独自項目(string 連携先ID, string 連携ファイルID)
        {
            DbCommand cmd = GetFactory().CreateCommand();
            StringBuilder sbSql = new StringBuilder();
            sbSql.Append(" SELECT");
            sbSql.Append("     [独自項目_ID]");
            sbSql.Append("    ,[独自項目_名称]");
            sbSql.Append("    ,[独自項目_型]");
            sbSql.Append("    ,[独自項目_単位]");
            sbSql.Append(" FROM ");
            sbSql.Append("     [M_連携_独自項目]");
            sbSql.Append(" WHERE");
            sbSql.Append("     連携先ID       = @連携先ID");
            cmd.Parameters.Add(GetParm(COLMN_RENKEISAKI_ID, 連携先ID ?? ""));
            sbSql.Append(" AND 連携ファイルID = @連携ファイルID");
            cmd.Parameters.Add(GetParm(COLMN_RENKEIFILE_ID, 連携ファイルID ?? ""));
            // Rows come back in 独自項目_ID order, and the table is then keyed on that column so
            // GetRow can find an item by ID; the IDs must be unique for the pair of link IDs.
            sbSql.Append(" ORDER BY");
            sbSql.Append("     [独自項目_ID]");

            DataTable dt = this.GetDataTable(sbSql.ToString(), ref cmd);
            if (dt != null)
            {
                // When the query failed, null is returned and no key is set.
                dt.PrimaryKey = new DataColumn[] { dt.Columns["独自項目_ID"] };
            }
            return dt;
        }

        /// <summary>
        /// M_連携_独自項目なしテーブルデータテーブル作成
        /// </summary>
        /// <returns></returns>
        public DataTable GetDataTable_M_連携_独自項目なし_バイタル()
        {
            // Builds in memory, without a query, a table with the same four columns as
            // GetDataTable_M_連携_独自項目, listing the fixed vital-sign items.
            List<string> lstDefault = new List<string>();
            lstDefault.Add("脈拍");
            lstDefault.Add("呼吸");
            lstDefault.Add("血圧_高");
            lstDefault.Add("血圧_低");
            lstDefault.Add("体温");
            lstDefault.Add("酸素");
            lstDefault.Add("体重");
            lstDefault.Add("コメント");
            DataTable dt = new DataTable();
            dt.Clear();
            dt.Columns.Add("独自項目_ID");
            dt.Columns.Add("独自項目_名称");
            dt.Columns.Add("独自項目_型");
            dt.Columns.Add("独自項目_単位");
            // The key is set before rows are added, so the IDs must stay unique; columns added
            // without a type hold strings.
            dt.PrimaryKey = new DataColumn[] { dt.Columns[0] };
            for (int i = 0; i < lstDefault.Count; i++)
            {
                DataRow rw = dt.NewRow();
                // IDs are two-digit, 1-based positions: 脈拍 gets "01", 体温 at index 4 gets "05" and
                // コメント gets "08", matching the "00" numbering DeleteInsert_T_日常業務_バイタル gives
                // header positions.
                rw["独自項目_ID"] = (i + 1).ToString("00");
                rw["独自項目_名称"] = lstDefault[i];
                // Each default item is typed "string" and has an empty unit.
                rw["独自項目_型"] = "string";
                rw["独自項目_単位"] = "";
                dt.Rows.Add(rw);
            }
            return dt;
        }

        /// <summary>
        /// 指定したテーブルから、指定したプリマリーキー行を返す
        /// </summary>
        /// <param name="pk"></param>
        /// <param name="dt"></param>
        /// <returns></returns>
        public DataRow GetRow(string pk, DataTable dt)
        {
            // Wraps one key value for tables whose primary key has one column.
            return GetRow(new object[] { pk }, dt);
        }

        /// <summary>
        /// 指定したテーブルから、指定したプリマリーキー行を返す
        /// </summary>
        /// <param name="pk"></param>
        /// <param name="dt"></param>
        /// <returns></returns>
        public DataRow GetRow(object[] pk, DataTable dt)
        {
            // A null key or table gives null rather than an exception; an unknown key also gives
            // null from Find, while a table without PrimaryKey makes Find throw.
            if (pk == null || dt == null)
            {
                return null;
            }
            return dt.Rows.Find(pk);
        }

        #endregion 外部メソッド

    }
}
