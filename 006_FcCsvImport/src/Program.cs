using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using System.Text;
using Microsoft.VisualBasic.FileIO;

namespace FcCsvImport
{
    /// <summary>
    /// 記録CSVの取込。
    /// 引数：[0] CSVファイル [1] サーバ(ds) [2] データベース [3] 連携先ID [4] 連携ファイルID [5] 連携ファイルSUBID（省略可）[6] 文字コード（省略時 shift_jis）
    /// CSV：1行目は見出し（利用者, 記録日, 記録時刻, 職員コード, 独自項目名…）、2行目以降が記録。
    /// 取込先（M_連携）が T_日常業務_バイタル ならバイタルへ、それ以外は T_記録_共通 へ、記録日ごとに削除して挿入する。
    /// </summary>
    public class Program
    {
        public const int FIXED_COLUMNS = 4;
        private const string 取込先_バイタル = "T_日常業務_バイタル";

        public static int Main(string[] args)
        {
            if (args.Length < 5)
            {
                Console.WriteLine("引数：CSVファイル サーバ データベース 連携先ID 連携ファイルID [連携ファイルSUBID] [文字コード]");
                return 1;
            }
            string subId = args.Length > 5 ? args[5] : "";
            Encoding encoding = Encoding.GetEncoding(args.Length > 6 ? args[6] : "shift_jis");

            var lstHeader = new List<string>();
            List<T_記録_共通Model> lstModel = ReadCsv(args[0], encoding, lstHeader);
            Console.WriteLine(args[0] + "：" + lstModel.Count + "件");

            var sqlLib = new SqlLib { _Ds = args[1], _Db = args[2] };

            string readError = "連携設定を読めませんでした。(ds：" + args[1] + ", db：" + args[2] + ")";
            DataTable dt連携 = sqlLib.GetDataTable_M_連携(args[3], args[4]);
            if (dt連携 == null)
            {
                Console.WriteLine(readError);
                return 1;
            }
            if (dt連携.Rows.Count == 0)
            {
                Console.WriteLine("連携設定（M_連携）がありません。(連携先ID：" + args[3] + ", 連携ファイルID：" + args[4] + ")");
                return 1;
            }
            bool isバイタル = dt連携.Rows[0]["取込先"].ToString() == 取込先_バイタル;

            DataTable dt独自項目 = sqlLib.GetDataTable_M_連携_独自項目(args[3], args[4]);
            if (dt独自項目 == null)
            {
                Console.WriteLine(readError);
                return 1;
            }
            if (isバイタル && dt独自項目.Rows.Count == 0)
            {
                dt独自項目 = sqlLib.GetDataTable_M_連携_独自項目なし_バイタル();
            }
            // 見出しの独自項目は、独自項目_ID の順に名称が並んでいること
            for (int i = FIXED_COLUMNS; i < lstHeader.Count; i++)
            {
                DataRow row = sqlLib.GetRow((i - FIXED_COLUMNS + 1).ToString("00"), dt独自項目);
                if (row == null || row["独自項目_名称"].ToString() != lstHeader[i])
                {
                    Console.WriteLine("見出しが連携設定の独自項目と合いません。(" + (i + 1) + "列目：" + lstHeader[i] + ")");
                    return 1;
                }
            }

            int result = 0;
            var unknown = lstModel.Where(m => !sqlLib.IsExists_M_利用者_個人(m.PK_利用者)).ToList();
            foreach (var m in unknown)
            {
                Console.WriteLine("利用者が登録されていません。(利用者：" + m.PK_利用者 + ", 記録日時：" + m.記録日時 + ")");
                result = 1;
            }

            foreach (var day in lstModel.Except(unknown).GroupBy(m => DateTime.Parse(m.記録日時).ToString("yyyy/MM/dd")))
            {
                string error = isバイタル
                    ? sqlLib.DeleteInsert_T_日常業務_バイタル(day.ToList(), day.Key, args[3], args[4], subId, lstHeader)
                    : sqlLib.DeleteInsert_T_記録_共通(day.ToList(), day.Key, args[3], args[4], subId);
                if (!string.IsNullOrEmpty(error))
                {
                    Console.WriteLine(day.Key + "：" + error);
                    result = 1;
                }
                else
                {
                    Console.WriteLine(day.Key + "：" + day.Count() + "件取込");
                }
            }
            return result;
        }

        /// <summary>
        /// 記録CSVを読む。見出しを lstHeader に入れ、記録ごとに利用者・記録日時（記録日＋記録時刻）・職員コードと、
        /// 5列目からの値を独自項目_ID（"01"から列順）をキーにしてモデルを返す。空の値は入れない。
        /// </summary>
        public static List<T_記録_共通Model> ReadCsv(string path, Encoding encoding, List<string> lstHeader)
        {
            var lstModel = new List<T_記録_共通Model>();
            using (var parser = new TextFieldParser(path, encoding))
            {
                parser.SetDelimiters(",");
                parser.HasFieldsEnclosedInQuotes = true;
                if (parser.EndOfData) return lstModel;
                lstHeader.AddRange(parser.ReadFields());
                while (!parser.EndOfData)
                {
                    string[] fields = parser.ReadFields();
                    var model = new T_記録_共通Model
                    {
                        PK_利用者 = fields[0],
                        記録日時 = (fields[1] + " " + fields[2]).Trim(),
                        職員コード = fields[3],
                    };
                    for (int i = FIXED_COLUMNS; i < fields.Length && i < lstHeader.Count; i++)
                    {
                        if (fields[i] != "") model.dic独自項目.Add((i - FIXED_COLUMNS + 1).ToString("00"), fields[i]);
                    }
                    lstModel.Add(model);
                }
            }
            return lstModel;
        }
    }
}
