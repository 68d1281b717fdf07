/*
 * Writes a DataTable to a comma-separated text file. DtToCsv emits one header line of column
 * names, then one line per row, and sends every name and cell through ReplaceCsvValue.
 * ReplaceCsvValue expands the FC escape tokens with FcEscapeChar, doubles embedded quotes and
 * wraps the value in quotes, so every field in the file is quoted. Failures come back as a
 * returned message rather than an exception.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.IO;
using System.Data;

namespace FcCsvExport
{
    internal static class CsvLib
    {
        private const string CSV_SEPARATOR = ",";

        /// <summary>
        /// Returns an empty string on success, or the exception's message on any failure, such as
        /// an unknown encoding name or an unwritable folder; Program logs that string. The file at
        /// path + "\" + fileNm is created or overwritten, because append is false.
        /// </summary>
        public static string DtToCsv(string fileNm, DataTable dt, string path, string encoding)
        {
            try
            {
                using (var writer = new StreamWriter(path + @"\" + fileNm, false, Encoding.GetEncoding(encoding)))
                {
                    // 項目名の書き込み
                    //1行ずつ処理
                    List<string> lstVal = new List<string>();
                    for (int i = 0; i < dt.Columns.Count; i++)
                    {
                        lstVal.Add(ReplaceCsvValue(dt.Columns[i].ColumnName));
                    }

                    string outputtext = string.Join(CSV_SEPARATOR, lstVal.ToArray());
                    writer.WriteLine(outputtext);

                    for (int i = 0; i < dt.Rows.Count; i++)
                    {
                        //csvに1行分書き込む
                        lstVal.Clear();

                        for (int j = 0; j < dt.Columns.Count; j++)
                        {
                            // Cells are read by column index, so field order matches the header
                            // line. A DBNull cell's ToString is empty, so it is written as a bare
                            // pair of quotes.
                            lstVal.Add(ReplaceCsvValue(dt.Rows[i][j]));
                        }

                         outputtext = string.Join(CSV_SEPARATOR, lstVal.ToArray());
                        writer.WriteLine(outputtext);
                    }
                }
            }
            catch (Exception e)
            {
                return e.Message;
            }

            return "";
        }

        /// <summary>
        /// CSVの文字列の特殊文字を置換する
        /// </summary>
        /// <param name="obj">値</param>
        /// <returns></returns>
        public static string ReplaceCsvValue(object obj)
        {
            string val = string.Empty;
            if (obj != null)
            {
                val = obj.ToString();
            }

            if (string.IsNullOrEmpty(val))
            {
                return "\"\"";
            }
            else
            {
                // Tokens are expanded before quotes are doubled, so a quote produced by a token is
                // escaped too: a&q_b becomes a"b and is written as "a""b".
                string str = FcEscapeChar(val);

                // ダブルクォーテーションのエスケープ
                str = str.Replace("\"", "\"\"");
                // 文字列をダブルクォーテーションで囲む
                str = "\"" + str + "\"";

                return str;
            }
        }

        /// <summary>
        /// FCエスケープ文字を置き換える
        /// </summary>
        /// <param name="str">文字列</param>
        /// <returns></returns>
        public static string FcEscapeChar(string str)
        {
            // 特殊文字以外は何もしない
            if (string.IsNullOrEmpty(str) == true)
            {
                return str;
            }

            // The replacements run in this order over the whole string. A comma from &c_ stays
            // inside the field because ReplaceCsvValue quotes it afterwards.
            string val = str;
            // 改行の置換
            val = val.Replace("\v", "\r\n");    // 縦垂直タブ
            // FCエスケープ文字の変換
            val = val.Replace("&r_", "\r");
            val = val.Replace("&l_", "\n");
            val = val.Replace("&q_", "\"");
            val = val.Replace("&c_", ",");
            val = val.Replace("&Q_", "'");

            return val;
        }
    }
}
