/*
 * Runs one export job driven by positional command-line arguments: output folder, edition, a
 * string of 0/1 flags that chooses the CSV files, encoding, overwrite flag, zip flag, an encrypted
 * zip password and up to four date filters. Validated settings go into static fields of SqlLib,
 * and each chosen file name is paired with a SqlLib query delegate. For each database in the ini
 * list, the delegates run with SqlLib._Db set and their tables are written as CSVs into a
 * per-database folder under a random temp folder. Each folder is then optionally zipped and moved
 * into the output folder, and every stop goes through End.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.IO;
using System.Threading;
using System.Data;

using System.Data.SqlClient;

using FCLib;
using FCLib.fc;

namespace FcCsvExport
{
    class Program
    {
        /// <summary>
        /// Indices 0 to 5 are required and must not be blank. Index 6, the password, and indices 7
        /// to 10, the date filters, are optional.
        /// </summary>
        private const int MST_PARM_CNT = 6;     // サービスは引数の数をチェックした後にパラメータの取得を始めるので、0～5までの6個。
        /// <summary>
        /// The same '1' is compared as a char against the flag string in args[2] and, through
        /// ToString, against the whole of args[4] and args[5].
        /// </summary>
        private const char TRUE_VALUE = '1';

        /// <summary>
        /// Shared by Main and WriteLog. Error logs are written to FcCsvExport.log in this folder,
        /// and it is also the final destination of the exported folders or zips.
        /// </summary>
        static string mOutputPath;

        static void Main(string[] args)
        {
            for (int i = 0; i < args.Length; i++)
            {
                // Index 6 carries the encrypted zip password, so it is masked. This runs before
                // mOutputPath is set, but these entries are not errors and go only to the console
                // anyway.
                WriteLog("args[" + i + "]：" + (i == 6 ? "********" : args[i]), false);
            }

            WriteLog(Environment.NewLine + "◆◆◆ 処理を開始しました ◆◆◆" + Environment.NewLine, false);


            #region 第1「出力基底パス」
            // Set before any validation, so the error messages from the checks below can reach the
            // log file in this folder.
            mOutputPath = args.Length > 0 ? args[0] : null;
            #endregion


            #region 第2「エディション」
            if (args.Length < MST_PARM_CNT)
            {
                WriteLog("コマンドライン引数の数が不正です。(正：" + MST_PARM_CNT + "以上、誤：" + args.Length + ")", true);
                // End calls Environment.Exit, so nothing after it runs. The loop below indexes
                // args[0] to args[5] and relies on that.
                End();
            }

            for (int i = 0; i < MST_PARM_CNT; i++)
            {
                // 必須パラ。空白は不可。
                if (string.IsNullOrWhiteSpace(args[i]))
                {
                    WriteLog("値がNull、空文字、スペースのパラメータが混在しています。(第" + (i + 2) + "パラメータ)", true);
                    End();
                }
            }

            // Stored before it is checked. Later code compares SqlLib._Edition with Lib.居宅版STR
            // when choosing the fukushiyogu.csv query.
            SqlLib._Edition = args[1];
            if (SqlLib._Edition != Lib.居宅版STR && SqlLib._Edition != Lib.施設版STR)
            {
                WriteLog("第3パラメータに \"" + Lib.居宅版STR + "\", \"" + Lib.施設版STR + "\" 以外の値が設定されています。", true);
                End();
            }
            #endregion


            #region 第3「出力対象ファイル」
            // Each character position selects one output file. "101" selects riyousha.csv and
            // heya.csv, and positions beyond the string's length count as unselected.
            char[] exportFileListChar = args[2].ToCharArray();

            // 出力把握ファイル名に"0","1"以外を含む場合はファイル出力を中断する
            var extraItems = exportFileListChar.Where(x => x != '0' && x != TRUE_VALUE);
            if (extraItems.Count() > 0)
            {
                WriteLog("第4パラメータに\"0\", \"1\" 以外の値が混在しています。(誤：" + string.Join("", exportFileListChar) + ")", true);
                End();
            }
            #endregion


            #region 第4「出力対象ファイル」
            // 出力対象ファイルによって、抽出するSQLを変える
            var selectList = new Dictionary<string, Func<DataTable>>();

            // The delegates are only stored here and are invoked later, once per database, so the
            // SqlLib fields set below (dates, _Db) are in place when each query runs.
            if (exportFileListChar.Length > 0 && exportFileListChar[0] == TRUE_VALUE)
            {
                selectList.Add("riyousha.csv", SqlLib.GetDataTable_M_利用者_個人);
            }
            if (exportFileListChar.Length > 1 && exportFileListChar[1] == TRUE_VALUE)
            {
                selectList.Add("shokuin.csv", SqlLib.GetDataTable_M_登録情報_職員);
            }
            if (exportFileListChar.Length > 2 && exportFileListChar[2] == TRUE_VALUE)
            {
                selectList.Add("heya.csv", SqlLib.GetDataTable_M_登録情報_部屋);
            }
            if (exportFileListChar.Length > 3 && exportFileListChar[3] == TRUE_VALUE)
            {
                selectList.Add("heya_yoyaku.csv", SqlLib.GetDataTable_T_部屋予約);
            }
            if (exportFileListChar.Length > 4 && exportFileListChar[4] == TRUE_VALUE)
            {
                selectList.Add("fukushiyogu.csv", SqlLib.GetDataTable_M_登録情報_福祉用具);
            }
            if (exportFileListChar.Length > 5 && exportFileListChar[5] == TRUE_VALUE)
            {
                selectList.Add("shokuin_group.csv", SqlLib.GetDataTable_T_日常業務_簡易メールグループ);
            }
            if (exportFileListChar.Length > 6 && exportFileListChar[6] == TRUE_VALUE)
            {
                selectList.Add("jigyosho.csv", SqlLib.GetDataTable_M_登録情報_サービス事業者);
            }
            if (exportFileListChar.Length > 7 && exportFileListChar[7] == TRUE_VALUE)
            {
                selectList.Add("keika_kiroku.csv", SqlLib.GetDataTable_T_経過記録);
            }
            if (exportFileListChar.Length > 8 && exportFileListChar[8] == TRUE_VALUE)
            {
                selectList.Add("shokuji_kiroku.csv", SqlLib.GetDataTable_T_日常業務_食事摂取記録);
            }
            if (exportFileListChar.Length > 9 && exportFileListChar[9] == TRUE_VALUE)
            {
                selectList.Add("vital_kiroku.csv", SqlLib.GetDataTable_T_日常業務_バイタル);
            }
            if (exportFileListChar.Length > 10 && exportFileListChar[10] == TRUE_VALUE)
            {
                selectList.Add("haisetsu_kiroku.csv", SqlLib.GetDataTable_T_日常業務_排泄記録);
            }
            if (exportFileListChar.Length > 11 && exportFileListChar[11] == TRUE_VALUE)
            {
                selectList.Add("nyuyoku_kiroku.csv", SqlLib.GetDataTable_T_日常業務_入浴記録);
            }
            if (exportFileListChar.Length > 12 && exportFileListChar[12] == TRUE_VALUE)
            {
                selectList.Add("chuijiko.csv", SqlLib.GetDataTable_T_利用者情報_注意事項);
            }
            if (exportFileListChar.Length > 13 && exportFileListChar[13] == TRUE_VALUE)
            {
                selectList.Add("yakusoku_shokujisen.csv", SqlLib.GetDataTable_M_約束食事箋);
            }
            if (exportFileListChar.Length > 14 && exportFileListChar[14] == TRUE_VALUE)
            {
                selectList.Add("shokujisen.csv", SqlLib.GetDataTable_T_予定管理_食事箋_連絡票);
            }
            if (exportFileListChar.Length > 15 && exportFileListChar[15] == TRUE_VALUE)
            {
                selectList.Add("gaishutsugaihaku.csv", SqlLib.GetDataTable_T_日常業務_外出外泊);
            }
            if (exportFileListChar.Length > 16 && exportFileListChar[16] == TRUE_VALUE)
            {
                selectList.Add("hihosho.csv", SqlLib.GetDataTable_M_利用者情報_被保険者証);
            }
            if (exportFileListChar.Length > 17 && exportFileListChar[17] == TRUE_VALUE)
            {
                selectList.Add("settei_sentaku.csv", SqlLib.GetDataTable_M_記録設定_選択項目);
            }
            if (exportFileListChar.Length > 18 && exportFileListChar[18] == TRUE_VALUE)
            {
                selectList.Add("settei_sentaku_keika.csv", SqlLib.GetDataTable_M_記録設定_経過記録);
            }
            if (exportFileListChar.Length > 19 && exportFileListChar[19] == TRUE_VALUE)
            {
                selectList.Add("shokichi_info.csv", SqlLib.GetDataTable_M_初期値情報);
            }

            if (exportFileListChar.Length > 20 && exportFileListChar[20] == TRUE_VALUE)
            {
                selectList.Add("okusuritecho_user.csv", SqlLib.GetDataTable_M_EPARKお薬手帳連携_ユーザー情報);
            }
            if (exportFileListChar.Length > 21 && exportFileListChar[21] == TRUE_VALUE)
            {
                selectList.Add("okusuritecho_okusuritecho_detail.csv", SqlLib.GetDataTable_T_EPARKお薬手帳連携_お薬手帳詳細情報);

                // SqlLib._Okusuritecho_Detail_Flag is set to '1' only when position 21 is
                // selected. Nothing here clears it.
                SqlLib._Okusuritecho_Detail_Flag = TRUE_VALUE;
            }
            if (exportFileListChar.Length > 22 && exportFileListChar[22] == TRUE_VALUE)
            {
                selectList.Add("okusuritecho_shohosen.csv", SqlLib.GetDataTable_T_EPARKお薬手帳連携_処方箋情報);
            }
            if (exportFileListChar.Length > 23 && exportFileListChar[23] == TRUE_VALUE)
            {
                selectList.Add("okusuritecho_yakuzai.csv", SqlLib.GetDataTable_T_EPARKお薬手帳連携_薬剤情報);
            }
            if (exportFileListChar.Length > 24 && exportFileListChar[24] == TRUE_VALUE)
            {
                selectList.Add("okusuritecho_kusurinoshiori.csv", SqlLib.GetDataTable_T_EPARKお薬手帳連携_くすりのしおり情報);
            }
            if (exportFileListChar.Length > 25 && exportFileListChar[25] == TRUE_VALUE)
            {
                selectList.Add("okusuritecho_shohosen_dr.csv", SqlLib.GetDataTable_T_EPARKお薬手帳連携_処方医師情報);
            }
            if (exportFileListChar.Length > 26 && exportFileListChar[26] == TRUE_VALUE)
            {
                selectList.Add("okusuritecho_yakkyoku.csv", SqlLib.GetDataTable_M_EPARKお薬手帳連携_薬局情報);
            }
            if (exportFileListChar.Length > 27 && exportFileListChar[27] == TRUE_VALUE)
            {
                selectList.Add("okusuritecho_kanjya.csv", SqlLib.GetDataTable_M_EPARKお薬手帳連携_患者情報);
            }
            if (exportFileListChar.Length > 28 && exportFileListChar[28] == TRUE_VALUE)
            {
                selectList.Add("binary.csv", SqlLib.GetDataTable_T_バイナリ);
            }
            if (exportFileListChar.Length > 29 && exportFileListChar[29] == TRUE_VALUE)
            {
                // With the K edition, position 29 replaces any fukushiyogu.csv entry with the
                // simplified query. Removing the entry first avoids the exception Dictionary.Add
                // throws on a duplicate key. With the S edition, position 29 has no effect.
                if (SqlLib._Edition == Lib.居宅版STR)
                {
                    if (selectList.ContainsKey("fukushiyogu.csv"))
                    {
                        selectList.Remove("fukushiyogu.csv");
                    }
                    selectList.Add("fukushiyogu.csv", SqlLib.GetDataTable_M_登録情報_福祉用具_簡易版);
                }
            }

            // A flag string of only zeros, for example "000", selects nothing and stops the run.
            if (selectList.Count == 0)
            {
                WriteLog("第4パラメータに0しか設定されていないため、出力対象ファイルがありません。(誤：" + string.Join("", exportFileListChar) + ")", true);
                End();
            }
            #endregion


            #region 第5「文字コード」
            // Passed unchecked to Encoding.GetEncoding inside DtToCsv. An unknown name makes each
            // CSV write fail, and each failure is logged separately.
            string encoding = args[3];
            #endregion


            #region 第6「上書き確認フラグ」
            // Only the exact string "1" turns overwriting on. Any other value means existing
            // output is kept and that database is skipped.
            bool isOverWriteFlag = args[4] == TRUE_VALUE.ToString();
            #endregion


            #region 第7「zipフラグ」
            // Empty means no zip. Otherwise ".zip" serves both as the zip flag and as the suffix
            // of the archive path that is built and moved below.
            string zipExtensions = string.Empty;
            if (args[5] == TRUE_VALUE.ToString())
            {
                zipExtensions = ".zip";
            }
            #endregion


            #region 第8「パスワード」
            string zipPass = string.Empty;
            // A missing or blank args[6] leaves zipPass empty, and Lib.Zip then sets no password.
            if (args.Length > MST_PARM_CNT && !string.IsNullOrWhiteSpace(args[6]))
            {
                zipPass = TextCryption.Decrypt(args[6]);
            }
            #endregion


            #region 第9・第10「記録日Fromの日付」・「記録日Toの日付」
            // Each date argument is optional and is stored only when present. An empty string
            // passes validation and is handed to SqlLib unchanged, and an unparsable value stops
            // the run.
            if (args.Length > 7)
            {
                string newStr = args[7];
                if (!Lib.IsDateOrEmpty(newStr))
                {
                    WriteLog("日付型に変換できません。（記録日時 From：" + newStr + ")", true);
                    End();
                }
                SqlLib._DateTime_From = newStr;
            }
            if (args.Length > 8)
            {
                string newStr = args[8];
                if (!Lib.IsDateOrEmpty(newStr))
                {
                    WriteLog("日付型に変換できません。（記録日時 To：" + newStr + ")", true);
                    End();
                }
                SqlLib._DateTime_To = newStr;
            }
            #endregion


            #region 第11・第12「更新日Fromの日付」・「更新日Toの日付」
            if (args.Length > 9)
            {
                string newStr = args[9];
                if (!Lib.IsDateOrEmpty(newStr))
                {
                    WriteLog("日付型に変換できません。（更新日時 From：" + newStr + ")", true);
                    End();
                }
                SqlLib._UpdateDateTime_From = newStr;
            }
            if (args.Length > 10)
            {
                string newStr = args[10];
                if (!Lib.IsDateOrEmpty(newStr))
                {
                    WriteLog("日付型に変換できません。（更新日時 To：" + newStr + ")", true);
                    End();
                }
                SqlLib._UpdateDateTime_To = newStr;
            }
            #endregion

            #region サーバ名・インスタンス名
            // The SQL Server name comes from the ds key in section MSEE, or else the upper-cased
            // machine name. The instance is read from the same section as is.
            string sql_server_name = IniFc.GetString("MSEE", "ds");
            if (string.IsNullOrEmpty(sql_server_name))
            {
                sql_server_name = Environment.MachineName.ToUpper();
            }
            PropRes.SQL_ServerName = sql_server_name;
            PropRes.SQL_Instance = IniFc.GetString("MSEE", "instance");
            #endregion

            #region メインフォルダ作成
            if (!Directory.Exists(mOutputPath))
            {
                try
                {
                    Directory.CreateDirectory(mOutputPath);
                }
                catch (Exception ex)
                {
                    // A failure here is logged and the run continues; the later moves into
                    // mOutputPath then report their own errors.
                    WriteLog("メインフォルダの作成に失敗しました。[フォルダ：" + mOutputPath + "](" + ex.Message + ")", true);
                }
            }
            #endregion

            #region 一時フォルダ作成
            // Path.GetRandomFileName gives a fresh name under the user's temp folder. All
            // per-database folders are built here and moved out at the end.
            string rootOutputPath = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
            try
            {
                Directory.CreateDirectory(rootOutputPath);
            }
            catch (Exception ex)
            {
                WriteLog("一時フォルダの作成に失敗しました。[フォルダ：" + rootOutputPath + "](" + ex.Message + ")", true);
            }
            #endregion


            // ログイン可能なDB一覧を作成
            var dblist = Lib.GetDbList();

            // DB一覧回し（１）
            foreach (var db in dblist)
            {
                WriteLog(Environment.NewLine + "■" + db, false);

                // Set before any delegate runs, so every query in this pass reads from this
                // database.
                SqlLib._Db = db;

                #region データ取得処理
                var dtList = new Dictionary<string, DataTable>();
                foreach (var keyValue in selectList)
                {
                    // Cleared before each query so that a message left by the previous file is not
                    // reported again. The returned table is stored and exported even when an error
                    // is recorded.
                    SqlLib._Error = string.Empty;
                    dtList.Add(keyValue.Key, keyValue.Value());
                    if (!string.IsNullOrEmpty(SqlLib._Error))
                    {
                        WriteLog(keyValue.Key + "：データ取得処理に失敗しました。[DB：" + db + "](" + SqlLib._Error + ")", true);
                    }
                }
                #endregion

                #region DB毎にフォルダ作成
                // One subfolder per database, named after the database. If it already exists, an
                // error is logged but the CSVs are still written into it, overwriting files with
                // the same name.
                string outputPath = rootOutputPath + @"\" + db;
                if (!Directory.Exists(outputPath))
                {
                    try
                    {
                        Directory.CreateDirectory(outputPath);
                    }
                    catch (Exception ex)
                    {
                        WriteLog("フォルダの作成に失敗しました。[フォルダ：" + outputPath + "](" + ex.Message + ")", true);
                    }
                }
                else
                {
                    WriteLog("同じ名前のフォルダが既に存在します。[フォルダ：" + outputPath + "]", true);
                }
                #endregion

                #region CSV出力
                foreach (var pair in dtList)
                {
                    var error = CsvLib.DtToCsv(pair.Key, pair.Value, outputPath, encoding);
                    if (!string.IsNullOrEmpty(error))
                    {
                        WriteLog("CSV出力処理に失敗しました。[ファイル：" + pair.Key + "](" + error + ")", true);
                    }
                    else
                    {
                        WriteLog(pair.Key + "：出力完了", false);
                    }
                }
                #endregion
            }

            // 作成したフォルダ一覧回し
            foreach (var outputPath in Directory.GetDirectories(rootOutputPath))
            {
                string dirName = Path.GetFileName(outputPath);

                string inputPath = rootOutputPath + @"\" + dirName;
                if (!string.IsNullOrEmpty(zipExtensions))
                {
                    // A failed zip skips the move for this folder. The folder stays in temp and is
                    // removed by the final cleanup.
                    var error = Lib.Zip(inputPath, zipPass);
                    if (!string.IsNullOrEmpty(error))
                    {
                        WriteLog("ファイル圧縮処理に失敗しました。(" + error + ")", true);
                        continue;
                    }
                }

                #region 移動先と同名のフォルダ、ファイルが無いか確認
                // With output folder D:\out, database X and zipping on, the destination is
                // D:\out\X.zip. Without zipping it is the folder D:\out\X.
                string moveAfterPath = mOutputPath + @"\" + dirName + zipExtensions;
                bool existFlag = false;
                // In folder mode the destination is checked as a directory, and in zip mode as a
                // file, matching what is about to be moved.
                if (string.IsNullOrEmpty(zipExtensions))
                {
                    if (Directory.Exists(moveAfterPath))
                    {
                        existFlag = true;
                    }
                }
                else
                {
                    if (File.Exists(moveAfterPath))
                    {
                        existFlag = true;
                    }
                }

                // An existing destination is deleted only when the overwrite flag is on. If
                // deletion fails or the flag is off, this database is skipped and its output stays
                // in temp.
                if (existFlag)
                {
                    if (isOverWriteFlag)
                    {
                        try
                        {
                            if (string.IsNullOrEmpty(zipExtensions))
                            {
                                Directory.Delete(moveAfterPath, true);
                            }
                            else
                            {
                                File.Delete(moveAfterPath);
                            }
                        }
                        catch (Exception e)
                        {
                            WriteLog("前回出力ファイル削除処理に失敗しました。(" + e.Message + ")削除対象ファイル：" + Environment.NewLine + moveAfterPath, true);
                            continue;
                        }
                    }
                    else
                    {
                        WriteLog("上書きオプションがfalseなのでスキップしました。(" + moveAfterPath + ")", true);
                        continue;
                    }
                }
                #endregion

                #region フォルダ、ファイル移動処理
                try
                {
                    if (string.IsNullOrEmpty(zipExtensions))
                    {
                        Directory.Move(inputPath, moveAfterPath);
                    }
                    else
                    {
                        // Lib.Zip saved the archive as inputPath + ".zip" next to the folder, and
                        // this moves that file. The unzipped folder itself is left in temp.
                        File.Move(inputPath + zipExtensions, moveAfterPath);
                    }
                }
                catch (Exception e)
                {
                    WriteLog("ファイル移動処理に失敗しました。(" + e.Message + ")" + Environment.NewLine + inputPath + zipExtensions + "　→　" + moveAfterPath, true);
                }
                #endregion
            }

            #region 一時ファイルの削除
            try
            {
                // Removes everything still under the temp root, including unzipped source folders
                // and any output that was skipped or failed to move.
                Directory.Delete(rootOutputPath, true);
            }
            catch (Exception e)
            {
                WriteLog("一時ファイルの削除に失敗しました。(" + e.Message + ")", true);
            }
            #endregion

            WriteLog(Environment.NewLine + "◆◆◆ すべての処理が完了しました◆◆◆", false);
            // Every path out of Main, success or error, ends in End, so the exit code is 0 in
            // every case.
            End();
        }

        private static void WriteLog(string msg, bool isError)
        {
            // Passes mOutputPath as the log folder, so only error messages are written to
            // FcCsvExport.log, and only once args[0] has been read.
            LogLib.WriteLog(msg, mOutputPath, isError, "FcCsvExport.log");
        }

        /// <summary>
        /// プロセスを終了する
        /// </summary>
        private static void End()
        {
            // Waits two seconds before terminating the process with exit code 0.
            Thread.Sleep(2000);
            Environment.Exit(0);
        }
    }
}
