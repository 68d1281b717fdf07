using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;

using FCLib;

namespace FcCsvExport
{
    /// <summary>
    /// 出力対象テーブルの取得。_Db のデータベース（サーバは PropRes.SQL_ServerName / SQL_Instance）から、
    /// 記録日時と更新日時（レコード更新情報）の範囲で各テーブルを読む。失敗は例外ではなく _Error で返す。
    /// 接続は FCLib の cAdo と同じく .config の DbProviderName の DbProviderFactory（無ければ System.Data.SqlClient）。
    /// </summary>
    public static class SqlLib
    {
        public static string _Edition = string.Empty;
        public static string _Error = string.Empty;
        public static string _Db = string.Empty;
        public static string _DateTime_From = string.Empty;
        public static string _DateTime_To = string.Empty;
        public static string _UpdateDateTime_From = string.Empty;
        public static string _UpdateDateTime_To = string.Empty;
        public static char _Okusuritecho_Detail_Flag = '0';

        private const string UPDATE_DATE_COLUMN = "レコード更新情報";

        public static DataTable GetDataTable_M_利用者_個人() { return GetDataTable("M_利用者_個人", null); }
        public static DataTable GetDataTable_M_登録情報_職員() { return GetDataTable("M_登録情報_職員", null); }
        public static DataTable GetDataTable_M_登録情報_部屋() { return GetDataTable("M_登録情報_部屋", null); }
        public static DataTable GetDataTable_T_部屋予約() { return GetDataTable("T_施設利用管理_部屋予約", null); }
        public static DataTable GetDataTable_M_登録情報_福祉用具() { return GetDataTable("M_登録情報_福祉用具", null); }
        public static DataTable GetDataTable_M_登録情報_福祉用具_簡易版() { return GetDataTable("M_登録情報_福祉用具", null); }
        public static DataTable GetDataTable_T_日常業務_簡易メールグループ() { return GetDataTable("T_日常業務_簡易メールグループ", null); }
        public static DataTable GetDataTable_M_登録情報_サービス事業者() { return GetDataTable("M_登録情報_サービス事業者", null); }
        public static DataTable GetDataTable_T_経過記録() { return GetDataTable("T_経過記録", "記録日時"); }
        public static DataTable GetDataTable_T_日常業務_食事摂取記録() { return GetDataTable("T_日常業務_食事摂取記録", "対象年月日"); }
        public static DataTable GetDataTable_T_日常業務_バイタル() { return GetDataTable("T_日常業務_バイタル", "記録日時"); }
        public static DataTable GetDataTable_T_日常業務_排泄記録() { return GetDataTable("T_日常業務_排泄記録", "記録日時"); }
        public static DataTable GetDataTable_T_日常業務_入浴記録() { return GetDataTable("T_日常業務_入浴記録", "対象年月日"); }
        public static DataTable GetDataTable_T_日常業務_外出外泊() { return GetDataTable("T_日常業務_外出外泊", "開始日時"); }
        public static DataTable GetDataTable_T_利用者情報_注意事項() { return GetDataTable("T_利用者情報_注意事項", null); }
        public static DataTable GetDataTable_M_約束食事箋() { return GetDataTable("M_約束食事箋", null); }
        public static DataTable GetDataTable_T_予定管理_食事箋_連絡票() { return GetDataTable("T_予定管理_食事箋_連絡票", null); }
        public static DataTable GetDataTable_M_利用者情報_被保険者証() { return GetDataTable("M_利用者情報_被保険者証", null); }
        public static DataTable GetDataTable_M_記録設定_選択項目() { return GetDataTable("M_記録設定_選択項目", null); }
        public static DataTable GetDataTable_M_記録設定_経過記録() { return GetDataTable("M_記録設定_経過記録", null); }
        public static DataTable GetDataTable_M_初期値情報() { return GetDataTable("M_初期値情報", null); }
        public static DataTable GetDataTable_M_EPARKお薬手帳連携_ユーザー情報() { return GetDataTable("M_EPARKお薬手帳連携_ユーザー情報", null); }
        public static DataTable GetDataTable_M_EPARKお薬手帳連携_薬局情報() { return GetDataTable("M_EPARKお薬手帳連携_薬局情報", null); }
        public static DataTable GetDataTable_M_EPARKお薬手帳連携_患者情報() { return GetDataTable("M_EPARKお薬手帳連携_患者情報", null); }
        public static DataTable GetDataTable_T_EPARKお薬手帳連携_お薬手帳詳細情報() { return GetDataTable("T_EPARKお薬手帳連携_お薬手帳詳細情報", null); }
        public static DataTable GetDataTable_T_EPARKお薬手帳連携_処方箋情報() { return GetDataTable("T_EPARKお薬手帳連携_処方箋情報", null); }
        public static DataTable GetDataTable_T_EPARKお薬手帳連携_薬剤情報() { return GetDataTable("T_EPARKお薬手帳連携_薬剤情報", null); }
        public static DataTable GetDataTable_T_EPARKお薬手帳連携_くすりのしおり情報() { return GetDataTable("T_EPARKお薬手帳連携_くすりのしおり情報", null); }
        public static DataTable GetDataTable_T_EPARKお薬手帳連携_処方医師情報() { return GetDataTable("T_EPARKお薬手帳連携_処方医師情報", null); }
        public static DataTable GetDataTable_T_バイナリ() { return GetDataTable("T_バイナリ", null); }

        /// <summary>
        /// テーブルを読む。recordDateColumn があれば記録日の範囲（_DateTime_From/To）で、どのテーブルも更新日の範囲
        /// （_UpdateDateTime_From/To）で絞る。日付だけの To はその日の終わりまで含む。
        /// </summary>
        private static DataTable GetDataTable(string table, string recordDateColumn)
        {
            var dt = new DataTable(table);
            try
            {
                DbProviderFactory factory = cAdo.Factory();
                using (DbConnection con = factory.CreateConnection())
                using (DbCommand cmd = factory.CreateCommand())
                {
                    string ds = PropRes.SQL_ServerName;
                    if (!string.IsNullOrEmpty(PropRes.SQL_Instance)) ds += @"\" + PropRes.SQL_Instance;
                    con.ConnectionString = cAdo.makeConnectionString(ds, _Db, false);
                    con.Open();
                    cmd.Connection = con;

                    var where = new List<string>();
                    if (!string.IsNullOrEmpty(recordDateColumn))
                    {
                        AddRange(cmd, where, recordDateColumn, "@記録日From", _DateTime_From, "@記録日To", _DateTime_To);
                    }
                    AddRange(cmd, where, UPDATE_DATE_COLUMN, "@更新日From", _UpdateDateTime_From, "@更新日To", _UpdateDateTime_To);

                    cmd.CommandText = "SELECT * FROM [" + table + "]" + (where.Count > 0 ? " WHERE " + string.Join(" AND ", where) : "");
                    using (DbDataReader reader = cmd.ExecuteReader())
                    {
                        dt.Load(reader);
                    }
                }
            }
            catch (Exception e)
            {
                _Error = e.Message;
            }
            return dt;
        }

        private static void AddRange(DbCommand cmd, List<string> where, string column, string fromName, string from, string toName, string to)
        {
            if (!string.IsNullOrEmpty(from))
            {
                where.Add("[" + column + "] >= " + fromName);
                AddParameter(cmd, fromName, DateTime.Parse(from));
            }
            if (!string.IsNullOrEmpty(to))
            {
                DateTime toDate = DateTime.Parse(to);
                if (toDate.TimeOfDay == TimeSpan.Zero)
                {
                    where.Add("[" + column + "] < " + toName);
                    toDate = toDate.AddDays(1);
                }
                else
                {
                    where.Add("[" + column + "] <= " + toName);
                }
                AddParameter(cmd, toName, toDate);
            }
        }

        private static void AddParameter(DbCommand cmd, string name, DateTime value)
        {
            DbParameter p = cmd.CreateParameter();
            p.ParameterName = name;
            p.DbType = DbType.DateTime;
            p.Value = value;
            cmd.Parameters.Add(p);
        }
    }
}
