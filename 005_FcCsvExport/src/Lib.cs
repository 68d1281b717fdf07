/*
 * Provides helpers for Program. LogLib stamps each message with the current time, prints it to the
 * console and appends errors to a Shift_JIS log file. Lib checks edition codes, builds the
 * database list from IniFc settings, validates optional date arguments and packs a folder into a
 * zip. The zip helper reports failure by returning the exception message, and a successful run
 * returns an empty string.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using System.Text;

using FCLib;
using FCLib.fc;
using Ionic.Zip;
using Ionic.Zlib;

namespace FcCsvExport
{
    public static class LogLib
    {
        private const string LOG_FILE_NAME = "FcCsvExport.log";
        /// <summary>
        /// Only error messages reach the file, and only when both path and fileNm are non-empty.
        /// Program passes its output folder, which is null until args[0] is read, so anything
        /// logged before that goes to the console only. If the folder can't be created, the message
        /// is printed and the file write is skipped.
        /// </summary>
        public static void WriteLog(string msg, string path, bool isError, string fileNm = LOG_FILE_NAME)
        {
            string errFlag = isError ? "【エラー】" : "";
            msg = DateTime.Now.ToString() + " " + errFlag + msg;
            Console.WriteLine(msg);

            if (isError && !string.IsNullOrEmpty(path) && !string.IsNullOrEmpty(fileNm))
            {
                if (!Directory.Exists(path))
                {
                    try
                    {
                        Directory.CreateDirectory(path);
                    }
                    catch (Exception e)
                    {
                        Console.WriteLine(e.Message);
                        return;
                    }
                }

                using (var file = new StreamWriter(path + @"\" + fileNm, true, Encoding.GetEncoding("shift_jis")))
                {
                    file.WriteLine(msg);
                }
            }
        }
    }

    public static class Lib
    {
        public const string 居宅版STR = "K";
        public const string 施設版STR = "S";

        /// <summary>
        /// Both edition checks use plain string equality against the constants, so the case must
        /// match: "k" is neither edition.
        /// </summary>
        public static bool Is居宅版(string edition)
        {
            return edition == 居宅版STR;
        }
        public static bool Is施設版(string edition)
        {
            return edition == 施設版STR;
        }

        public static List<string> GetDbList()
        {
            List<string> li = new List<string>();

            // The plain "db" key is added first, without the empty and duplicate checks that db1
            // through db50 get. The later keys keep their order and are skipped when blank or
            // already listed: db=A, db1=B, db2=A gives [A, B].
            string db = IniFc.GetString("MSEE", "db");
            li.Add(db);

            for (int i = 1; i <= 50; i++)
            {
                db = IniFc.GetString("MSEE", "db" + i);
                if (!string.IsNullOrEmpty(db))
                {
                    if (!li.Contains(db))
                    {
                        li.Add(db);
                    }
                }
            }
            return li;
        }

        public static bool IsDateOrEmpty(string strDate)
        {
            if (string.IsNullOrEmpty(strDate))
            {
                return true;
            }
            else
            {
                DateTime date;
                // Parsing follows the current culture, so the accepted formats depend on the
                // machine's settings. Null or empty passes, so an unset filter is accepted.
                if (!DateTime.TryParse(strDate, out date))
                {
                    return false;
                }
                return true;
            }
        }

        public static string Zip(string inputPath, string password)
        {
            // zipを作成する
            try
            {
                using (ZipFile zf = new ZipFile())
                {
                    // Entry names that the default zip encoding can't hold are written in
                    // Shift_JIS. The password is set only when it is non-empty, so a blank one
                    // gives an archive without a password.
                    zf.AlternateEncoding = System.Text.Encoding.GetEncoding("shift_jis");
                    zf.AlternateEncodingUsage = ZipOption.AsNecessary;
                    zf.CompressionLevel = CompressionLevel.BestCompression;
                    if (!string.IsNullOrEmpty(password))
                    {
                        zf.Password = password;
                    }
                    // The directory's files become the top-level entries of the archive. The zip is
                    // written next to it as "<inputPath>.zip", which is the path Program later moves.
                    zf.AddDirectory(inputPath);
                    zf.Save(inputPath + ".zip");
                }
            }
            catch (Exception e)
            {
                return e.Message;
            }
            return "";
        }
    }
}
