/*
 * Builds SQL Server queries as text, runs them through the SqlClient provider factory and returns
 * the results as DataTables, plain values or lists of keys. Each query runs through
 * GetDataTable(sql, ref cmd). Callers first build the SQL text with a GetSql_ method or inline,
 * and bind parameters with GetParm on a command from the same factory. The SQL text and the
 * parameters must agree on which parameter names exist. GetDataTable opens a new connection for
 * each call, logs any exception to PropLog instead of throwing, and always disposes the command it
 * receives, so every query needs a fresh command.
 */
using FCLib;
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;
using System.Linq;
using System.Text;

namespace FcDocGenerator
{
    public static class SqlLib
    {
        /// <summary>
        /// GetFactory throws if no provider is registered under this invariant name, so every
        /// database call in the class depends on that registration.
        /// </summary>
        public static DbProviderFactory GetFactory()
        {
            return DbProviderFactories.GetFactory("System.Data.SqlClient");
        }

        #region SQL

        /// <summary>
        /// Convenience overload for unparameterised SQL: creates an empty command and hands it to
        /// the executor, which disposes it.
        /// </summary>
        public static DataTable GetDataTable(string sql)
        {
            var factory = GetFactory();
            var cmd = factory.CreateCommand();
            return GetDataTable(sql, ref cmd);
        }

        /// <summary>
        /// On failure the exception message is written to PropLog and the table is returned as
        /// filled so far, usually empty. Callers therefore see a failed query as missing rows,
        /// never as an exception. The caller's command gets this connection, the SQL text and
        /// CommandType.Text, so any parameters must already be added.
        /// </summary>
        public static DataTable GetDataTable(string sql, ref DbCommand cmd)
        {
            var factory = GetFactory();
            var da = factory.CreateDataAdapter();
            var conn = factory.CreateConnection();
            var ret = new DataTable();
            try
            {
                // The connection string comes from cAdo.makeConnectionString with the same fixed
                // arguments for every query here.
                conn.ConnectionString = cAdo.makeConnectionString("", "", false);
                conn.Open();

                cmd.Connection = conn;
                cmd.CommandText = sql;
                cmd.CommandType = CommandType.Text;

                da.SelectCommand = cmd;

                da.Fill(ret);
            }
            catch (Exception ex)
            {
                PropLog.ErrCatchMsg = ex.Message;
                // GetCurrentMethod is evaluated inside this method, so the log always names
                // GetDataTable rather than the caller that built the SQL.
                PropLog.ExceptionLog("帳票フォーマット出力：" + System.Reflection.MethodBase.GetCurrentMethod().Name);
            }
            finally
            {
                // The command belongs to the caller but is disposed here, so it must not be
                // executed again after this call.
                cmd.Dispose();

                da.Dispose();
                conn.Close();
                conn.Dispose();
            }
            return ret;
        }

        /// <summary>
        /// Parameter names are passed without the @ prefix that the SQL text uses. Defaults are
        /// string type, input direction and size 0. The factory is looked up by the same invariant
        /// name as GetFactory.
        /// </summary>
        public static DbParameter GetParm(string parmNm, object value, System.Data.DbType dbType = System.Data.DbType.String, System.Data.ParameterDirection direction = System.Data.ParameterDirection.Input, int size = 0)
        {
            var factory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient");
            var param = factory.CreateParameter();
            param.ParameterName = parmNm;
            param.Value = value;
            param.DbType = dbType;
            param.Direction = direction;
            param.Size = size;
            return param;
        }

        #endregion SQL

        #region DB Access

        #region M_利用者_個人 レコード取得

        /// <summary>
        /// kana must not be null, because Replace is called on it. Half-width and full-width spaces
        /// are removed before binding to match the SQL, which strips both kinds from the stored
        /// furigana; for example "ヤマ ダ" is bound as "ヤマダ%". The SQL has no ORDER BY, so rows are
        /// sorted in memory with FCCompare. They are copied into a schema-only Clone in that order,
        /// because ImportRow appends in sequence.
        /// </summary>
        public static DataTable GetDataTable_M_利用者_個人(bool? isDel, string kana, string serviceNm, DataTable dtService)
        {
            var sql = GetSql_M_利用者_個人(isDel, kana, serviceNm, dtService);
            var factory = GetFactory();
            var cmd = factory.CreateCommand();
            var noSpacekana = kana.Replace(" ", "");
            noSpacekana = noSpacekana.Replace("　", "");
            SetParm_M_利用者_個人(ref cmd, isDel, noSpacekana);

            var ret = GetDataTable(sql, ref cmd);
            var retClone = ret.Clone();
            var rows = ret.AsEnumerable().OrderBy(x => x, new FCCompare());
            foreach (var r in rows)
            {
                retClone.ImportRow(r);
            }
            return retClone;
        }

        /// <summary>
        /// １．利用者
        /// Sql文取得
        /// </summary>
        /// <param name="isDel"></param>
        /// <param name="kana"></param>
        /// <param name="serviceNm"></param>
        /// <param name="dtService"></param>
        /// <returns></returns>
        public static string GetSql_M_利用者_個人(bool? isDel, string kana, string serviceNm, DataTable dtService)
        {
            var sb = new StringBuilder();
            sb.Append(" select");
            sb.Append("     [写真データKey]");
            // The hex-encoded name joins the two hex columns with the hex text that fc produces
            // for a UTF-8 space. isnull keeps the result non-null when one part is missing.
            sb.Append("    ,isnull([姓_16進文字列], '') + '" + fc.To16進数文字列FromByteArray(Encoding.UTF8.GetBytes(" ")) + "' + isnull([名_16進文字列], '') as [氏名_16]");
            // Plain + concatenation gives NULL here when either part is NULL under SQL Server's
            // default null handling, unlike [氏名_16] above.
            sb.Append("    ,[姓] + ' ' + [名] as [氏名]");
            sb.Append("    ,[姓_ﾌﾘｶﾞﾅ] + ' ' + [名_ﾌﾘｶﾞﾅ] as [ﾌﾘｶﾞﾅ]");
            sb.Append("    ,[性別]");
            // Style 111 formats the date as yyyy/mm/dd text.
            sb.Append("    ,convert(varchar, [生年月日], 111) as [生年月日]");
            sb.Append("    ,[要介護状態区分等]");
            sb.Append("    ,[PK_利用者]");
            sb.Append("    ,[姓_ﾌﾘｶﾞﾅ]");
            sb.Append("    ,[名_ﾌﾘｶﾞﾅ]");
            sb.Append(" from ");
            sb.Append("     [M_利用者_個人]");

            sb.Append(" where");
            sb.Append("     [レコード削除情報] is null");
            sb.Append("   and");
            sb.Append("     [種類00_自社提供なし] is null");
            sb.Append("   and");
            // isDel true selects only rows whose 有効フラグ is null. False or null binds @有効フラグ to "1",
            // and SetParm_M_利用者_個人 adds that parameter under exactly the opposite condition.
            if (isDel.HasValue && isDel.Value)
            {
                sb.Append(" [有効フラグ] is null");
            }
            else
            {
                sb.Append(" [有効フラグ] = @有効フラグ");
            }
            // Tested on the unstripped kana with the same IsNullOrWhiteSpace check as
            // SetParm_M_利用者_個人, so @フリガナ is referenced only when it is also bound.
            if (!string.IsNullOrWhiteSpace(kana))
            {
                sb.Append(" and");
                // Both sides lose all spaces, and the bound value ends in %, so this is a prefix
                // match on surname plus given-name furigana.
                sb.Append("   replace(replace([姓_ﾌﾘｶﾞﾅ] + [名_ﾌﾘｶﾞﾅ], ' ', ''), '　', '') like @フリガナ");
            }
            // A user qualifies if the column named by serviceNm is '1', or if every service column
            // listed in dtService is null. Only rows from index 1 onward are read; row 0 is
            // skipped. Example: serviceNm "X" with rows 1 and 2 holding "A" and "B" gives ([X] =
            // '1' or ([A] Is Null and [B] Is Null)). dtService must be non-null whenever serviceNm
            // is non-empty.
            if (!string.IsNullOrEmpty(serviceNm))
            {
                sb.Append(" and");
                sb.Append(" (");
                sb.Append(" " + QuoteColumnName(serviceNm) + " = '1'");
                sb.Append("       or");
                sb.Append("    (");
                for (var i = 1; i < dtService.Rows.Count; i++)
                {
                    sb.Append((i == 1) ? "" : " and ");
                    sb.Append(QuoteColumnName(Convert.ToString(dtService.Rows[i]["Value"])) + " Is Null");
                }
                sb.Append("    )");
                sb.Append(" )");
            }
            return sb.ToString();
        }

        /// <summary>
        /// Trims the name, removes one enclosing bracket pair, and turns any doubled ]] inside back
        /// into ]. It then doubles every ] and wraps the result in brackets, so bare and
        /// already-bracketed names give the same output. Example: "[a]]b]" becomes a]b, then
        /// [a]]b]. Null becomes [].
        /// </summary>
        private static string QuoteColumnName(string name)
        {
            var n = (name ?? "").Trim();
            if (n.Length >= 2 && n.StartsWith("[") && n.EndsWith("]"))
            {
                n = n.Substring(1, n.Length - 2).Replace("]]", "]");
            }
            return "[" + n.Replace("]", "]]") + "]";
        }

        /// <summary>
        /// The conditions must mirror GetSql_M_利用者_個人; otherwise the SQL would reference a
        /// parameter that was never bound. The trailing % turns the kana into a prefix pattern.
        /// </summary>
        public static void SetParm_M_利用者_個人(ref DbCommand cmd, bool? isDel, string kana)
        {
            if (!isDel.HasValue || !isDel.Value)
            {
                cmd.Parameters.Add(GetParm("有効フラグ", "1"));
            }
            if (!string.IsNullOrWhiteSpace(kana))
            {
                cmd.Parameters.Add(GetParm("フリガナ", kana + "%"));
            }
        }

        #endregion M_利用者_個人 レコード取得

        /// <summary>
        /// T_バイナリからデータを返す。
        /// </summary>
        /// <param name="key"></param>
        /// <returns></returns>
        public static byte[] GetBinary(string key)
        {
            // Picks the storage layout. The _FS table's データ is read as raw bytes, while the other
            // table's データ is read as text holding two hex digits per byte.
            var isFilestream = mAdo.DatabaseIsMigratedToFilestream();

            var sb = new StringBuilder();
            sb.AppendLine("SELECT");
            sb.AppendLine("  [データ]");
            sb.AppendLine("FROM");
            sb.AppendFormat("  [T_バイナリ{0}]", isFilestream ? "_FS" : "").AppendLine();
            sb.AppendLine("WHERE");
            sb.AppendLine("  [キー] = @キー");

            var factory = GetFactory();
            var cmd = factory.CreateCommand();
            // A null key is bound as an empty string.
            cmd.Parameters.Add(GetParm("キー", key ?? ""));

            var dt = GetDataTable(sb.ToString(), ref cmd);
            // Only the first row is used. No row, including the empty table returned after a
            // failed query, gives null.
            var row = dt.AsEnumerable().FirstOrDefault();

            if (row == null)
            {
                return null;
            }

            if (isFilestream)
            {
                // A database NULL falls through to the final return null.
                if (!row.IsNull("データ"))
                {
                    return (Byte[])row["データ"];
                }
            }
            else
            {
                var stringData = row["データ"].ToString();
                if (!string.IsNullOrEmpty(stringData))
                {
                    // The array holds half the text length; for example "0A1B" gives 2 bytes, each
                    // pair parsed in base 16 in order.
                    var values = new byte[Convert.ToInt32(Math.Truncate(stringData.Length / 2d))];
                    var index = 0;
                    for (int i = 0; i < stringData.Length; i = i + 2)
                    {
                        values[index] = Convert.ToByte(stringData.Substring(i, 2), 16);
                        ++index;
                    }
                    return values;
                }
            }

            return null;
        }

        #region 事業所情報リスト

        /// <summary>
        /// 事業所情報を取得
        /// </summary>
        /// <returns></returns>
        public static DataTable GetDataTable_事業所()
        {
            // Reads the office key columns of M_登録情報_自社 and expects at least one row, because
            // Rows[0] is read directly. Each non-blank key adds a one-row select of the code and
            // "事業所番号 + space + name". These selects are joined with union all and run as a single
            // query with one command.
            var sql = GetSql_事業所();
            var dt = GetDataTable(sql);

            var factory = GetFactory();
            var cmd = factory.CreateCommand();

            var sbWhere = new StringBuilder();
            for (var i = 0; i < dt.Columns.Count; i++)
            {
                var cd = dt.Rows[0][i].ToString();
                if (string.IsNullOrWhiteSpace(cd))
                {
                    continue;
                }
                if (sbWhere.Length != 0)
                {
                    sbWhere.Append(" union all ");
                }
                // The name column depends on the office kind encoded in the key column name.
                // isnull falls back to [名称] when that column is null.
                var columnName = GetJigyosyoColmnName(dt.Columns[i].ColumnName);

                // The column index makes each parameter name unique within the shared command;
                // column 3, for example, binds @code3.
                var parmNm = "code" + i;
                cmd.Parameters.Add(GetParm(parmNm, cd));
                sbWhere.Append("( select @" + parmNm + " code, ( select [事業所番号] + ' ' + isnull([" + columnName + "], [名称]) from [M_登録情報_サービス事業者] where [PK_サービス事業者] = @" + parmNm + " AND [レコード削除情報] IS NULL) name )");
            }

            // When every key is blank the result is null, not an empty table, and callers must
            // handle that.
            if (sbWhere.Length == 0) return null;

            return GetDataTable(sbWhere.ToString(), ref cmd);
        }

        // 自社の事業所区分項目名からサービス事業者の列名を返す。
        // 自社の項目名のルールと、サービス事業者の項目名は微妙に異なるのでここで吸収させる。
        private static string GetJigyosyoColmnName(string pkName)
        {
            // The key is the suffix after the prefix, so "自己_PK_事業所_11" gives "11". Kind 34 maps
            // directly to a fixed column; other kinds are looked up by name pattern in the system
            // catalog.
            var key = pkName.Replace("自己_PK_事業所_", "");
            if (key == "34")
            {
                return "種類34_名称";
            }
            else
            {
                //歴テーブルからカラム名を引く。
                var sb = new StringBuilder();
                sb.Append(" SELECT");
                sb.Append("     syscolumns.name");
                sb.Append(" FROM");
                sb.Append("     syscolumns INNER JOIN sysobjects ON (sysobjects.id=syscolumns.id)");
                sb.Append(" WHERE");
                sb.Append("     sysobjects.name = 'M_登録情報_サービス事業者'");
                sb.Append("   AND");
                // % allows any text between the key and _名称, and in LIKE the underscore also
                // matches any single character.
                sb.Append("     syscolumns.name like '種類' + @key + '%_名称'");

                var factory = GetFactory();
                var cmd = factory.CreateCommand();
                cmd.Parameters.Add(GetParm("key", key));

                var dt = GetDataTable(sb.ToString(), ref cmd);
                // Takes the first matching column. With no ORDER BY, the server decides which one
                // comes first when several match. A matching column must exist, because Rows[0] is
                // read without a check.
                return dt.Rows[0][0].ToString();
            }
        }

        /// <summary>
        /// 各事業所のチェックリストID取得Sql
        /// 引数なし
        /// </summary>
        /// <returns></returns>
        public static string GetSql_事業所()
        {
            // The column order here fixes both the row order of the union query and the code{i}
            // parameter indexes in GetDataTable_事業所. FCK and FCS select different sets of office
            // kinds.
            var sb = new StringBuilder();
            sb.Append(" SELECT");
            switch (App._FcType)
            {
                case App.FcType.FCK:
                    sb.Append("     [自己_PK_事業所_11]");
                    sb.Append("    ,[自己_PK_事業所_61]");
                    sb.Append("    ,[自己_PK_事業所_A1]");
                    sb.Append("    ,[自己_PK_事業所_A2]");
                    sb.Append("    ,[自己_PK_事業所_12]");
                    sb.Append("    ,[自己_PK_事業所_62]");
                    sb.Append("    ,[自己_PK_事業所_13]");
                    sb.Append("    ,[自己_PK_事業所_63]");
                    sb.Append("    ,[自己_PK_事業所_14]");
                    sb.Append("    ,[自己_PK_事業所_64]");
                    sb.Append("    ,[自己_PK_事業所_15]");
                    sb.Append("    ,[自己_PK_事業所_65]");
                    sb.Append("    ,[自己_PK_事業所_A5]");
                    sb.Append("    ,[自己_PK_事業所_A6]");
                    sb.Append("    ,[自己_PK_事業所_16]");
                    sb.Append("    ,[自己_PK_事業所_66]");
                    sb.Append("    ,[自己_PK_事業所_17]");
                    sb.Append("    ,[自己_PK_事業所_67]");
                    sb.Append("    ,[自己_PK_事業所_31]");
                    sb.Append("    ,[自己_PK_事業所_34]");
                    sb.Append("    ,[自己_PK_事業所_76]");
                    sb.Append("    ,[自己_PK_事業所_71]");
                    sb.Append("    ,[自己_PK_事業所_72]");
                    sb.Append("    ,[自己_PK_事業所_74]");
                    sb.Append("    ,[自己_PK_事業所_78]");
                    sb.Append("    ,[自己_PK_事業所_99]");
                    break;
                case App.FcType.FCS:
                    sb.Append("     [自己_PK_事業所_11]");
                    sb.Append("    ,[自己_PK_事業所_12]");
                    sb.Append("    ,[自己_PK_事業所_13]");
                    sb.Append("    ,[自己_PK_事業所_14]");
                    sb.Append("    ,[自己_PK_事業所_15]");
                    sb.Append("    ,[自己_PK_事業所_16]");
                    sb.Append("    ,[自己_PK_事業所_17]");
                    sb.Append("    ,[自己_PK_事業所_21]");
                    sb.Append("    ,[自己_PK_事業所_22]");
                    sb.Append("    ,[自己_PK_事業所_23]");
                    sb.Append("    ,[自己_PK_事業所_27]");
                    sb.Append("    ,[自己_PK_事業所_28]");
                    sb.Append("    ,[自己_PK_事業所_2A]");
                    sb.Append("    ,[自己_PK_事業所_31]");
                    sb.Append("    ,[自己_PK_事業所_32]");
                    sb.Append("    ,[自己_PK_事業所_33]");
                    sb.Append("    ,[自己_PK_事業所_36]");
                    sb.Append("    ,[自己_PK_事業所_38]");
                    sb.Append("    ,[自己_PK_事業所_43]");
                    sb.Append("    ,[自己_PK_事業所_51]");
                    sb.Append("    ,[自己_PK_事業所_52]");
                    sb.Append("    ,[自己_PK_事業所_53]");
                    sb.Append("    ,[自己_PK_事業所_54]");
                    sb.Append("    ,[自己_PK_事業所_55]");
                    sb.Append("    ,[自己_PK_事業所_61]");
                    sb.Append("    ,[自己_PK_事業所_62]");
                    sb.Append("    ,[自己_PK_事業所_63]");
                    sb.Append("    ,[自己_PK_事業所_64]");
                    sb.Append("    ,[自己_PK_事業所_65]");
                    sb.Append("    ,[自己_PK_事業所_66]");
                    sb.Append("    ,[自己_PK_事業所_67]");
                    sb.Append("    ,[自己_PK_事業所_24]");
                    sb.Append("    ,[自己_PK_事業所_25]");
                    sb.Append("    ,[自己_PK_事業所_26]");
                    sb.Append("    ,[自己_PK_事業所_2B]");
                    sb.Append("    ,[自己_PK_事業所_46]");
                    sb.Append("    ,[自己_PK_事業所_34]");
                    sb.Append("    ,[自己_PK_事業所_71]");
                    sb.Append("    ,[自己_PK_事業所_72]");
                    sb.Append("    ,[自己_PK_事業所_73]");
                    sb.Append("    ,[自己_PK_事業所_74]");
                    sb.Append("    ,[自己_PK_事業所_37]");
                    sb.Append("    ,[自己_PK_事業所_35]");
                    sb.Append("    ,[自己_PK_事業所_39]");
                    sb.Append("    ,[自己_PK_事業所_75]");
                    sb.Append("    ,[自己_PK_事業所_99]");
                    break;
            }
            sb.Append(" FROM");
            sb.Append("     [M_登録情報_自社]");
            return sb.ToString();
        }
        #endregion
        #region サービス事業者情報

        /// <summary>
        /// サービス事業者情報をDataTable返す。
        /// </summary>
        /// <param name="key"></param>
        /// <returns></returns>
        public static DataTable GetDataTable_M_登録情報_サービス事業者(string key)
        {
            // Returns the name, address parts, phone, fax and office number of the service
            // provider whose primary key equals key.
            var sql = GetSql_M_登録情報_サービス事業者();
            var factory = GetFactory();
            var cmd = factory.CreateCommand();
            SetParm_M_登録情報_サービス事業者(ref cmd, key);

            return GetDataTable(sql, ref cmd);
        }

        public static string GetSql_M_登録情報_サービス事業者()
        {
            var sb = new StringBuilder();
            sb.Append(" select");
            sb.Append("     [名称]");
            sb.Append("    ,[住所_郵便番号]");
            sb.Append("    ,[住所_都道府県]");
            sb.Append("    ,[住所_市区町村]");
            sb.Append("    ,[住所_その他]");
            sb.Append("    ,[住所_その他2]");
            sb.Append("    ,[TEL]");
            sb.Append("    ,[FAX]");
            sb.Append("    ,[事業所番号]");

            sb.Append(" from ");
            sb.Append("     [M_登録情報_サービス事業者]");

            sb.Append(" where");
            sb.Append("     [PK_サービス事業者] = @PK_サービス事業者");
            return sb.ToString();
        }

        public static void SetParm_M_登録情報_サービス事業者(ref DbCommand cmd, string key)
        {
            cmd.Parameters.Add(GetParm("PK_サービス事業者", key));
        }
        #endregion

        /// <summary>
        /// 基準日より前に「入所」を使用した利用者と基準日中にショートステイを使用した利用者を取得する
        /// </summary>
        /// <param name="is本日時点"></param>
        /// <param name="基準年月"></param>
        /// <param name="入所利用者List"></param>
        /// <param name="ショート利用者List"></param>
        public static void Get入所区分別利用者Keys(bool is本日時点, string 基準年月, ref List<string> 入所利用者List, ref List<string> ショート利用者List)
        {
            // wStr is the date condition. When is本日時点 is true, it keeps reservations whose period
            // contains today. With no 基準年月 it is 1 = 1, which keeps all reservations. Otherwise it
            // keeps reservations that overlap the month: 開始日 on or before month end and 終了日 on or
            // after month start ({1} is the month end, {0} the month start). 基準年月 must parse as an
            // int, or int.Parse throws before any query runs.
            string wStr;
            if (is本日時点)
            {
                wStr = string.Format("'{0}' BETWEEN [開始日] AND [終了日]", fc.d日付関係.西暦YMD(fc.d日付関係.当日(false)));
            }
            else
            {
                if (string.IsNullOrEmpty(基準年月))
                {
                    wStr = "1 = 1";
                }
                else
                {
                    wStr = string.Format("[開始日] <= '{1}' AND [終了日] >= '{0}'"
                        , fc.d日付関係.西暦YMD(fc.d日付関係.西暦YM_Int2Date月初(int.Parse(基準年月))), fc.d日付関係.西暦YMD(fc.d日付関係.西暦YM_Int2Date月末(int.Parse(基準年月))));
                }
            }
            // wStr is placed right after the text from mAdo.AdoMakeSqlWhere and is followed by
            // AND, so together they must form one valid where clause. Distinct gives each user
            // once per list. Keys are appended without clearing the caller's list, so existing
            // entries stay.
            var str入所 = string.Format("Select Distinct [FK_利用者] From [{0}] {1} {2} AND [利用形態] <> 'ショート用'", "T_施設利用管理_部屋予約", mAdo.AdoMakeSqlWhere("", false), wStr);
            var dt = GetDataTable(str入所);
            foreach (DataRow dr in dt.Rows)
            {
                入所利用者List.Add(dr["FK_利用者"].ToString());
            }

            // Same query restricted to ショート用. A user with both kinds of reservation appears in
            // both lists.
            var strショート = string.Format("Select Distinct [FK_利用者] From [{0}] {1} {2} AND [利用形態] = 'ショート用'", "T_施設利用管理_部屋予約", mAdo.AdoMakeSqlWhere("", false), wStr);
            var dtショート = GetDataTable(strショート);
            foreach (DataRow dr in dtショート.Rows)
            {
                ショート利用者List.Add(dr["FK_利用者"].ToString());
            }
        }
        #endregion
    }
}
