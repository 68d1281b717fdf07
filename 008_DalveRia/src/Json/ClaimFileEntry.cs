/*
 * Describes one claim file to import, built either from a path or from an already open stream;
 * each constructor sets only one of FullPath and Stream, so the other stays null.
 */
using System;
using System.Diagnostics.Contracts;
using System.IO;

namespace DalveRia.Json
{
    /// <summary>
    /// 請求対象ファイル1件 取り込むファイル
    /// </summary>
    public class ClaimFileEntry
    {

        public string CsvFileName { get; protected set; }        // CSVファイル名
        public string FullPath { get; protected set; }			// 全体のパス
        public Stream Stream { get; protected set; }

        /// <summary>
        /// 場所指定でインスタンスを作成
        /// </summary>
        /// <param name="fullPath">files/10/updateのCSVの相対パス</param>
        public ClaimFileEntry(string fullPath)
        {
            this.FullPath = fullPath;
            this.CsvFileName = GetCsvFileName(fullPath);
        }

        /// <summary>
        /// Streamを持ってくるだけから1件
        /// </summary>
        /// <param name="seekablePlainStream">シーク可能なストリーム。ただしutf-8とはかぎらない。</param>
        public ClaimFileEntry(Stream seekablePlainStream, string fileName)
        {
            if (seekablePlainStream == null)
            {
                throw new ArgumentNullException("seekablePlainStream");
            }
            // Rewinds the stream so reading starts at the beginning; a stream that cannot seek
            // throws here.
            seekablePlainStream.Position = 0;
            this.Stream = seekablePlainStream;
            // Used exactly as given, whereas the path constructor rebuilds the name through
            // GetCsvFileName.
            this.CsvFileName = fileName;

        }

        protected static string GetCsvFileName(string filePath)
        {
            // Replaces any extension with .csv, so "in/a.txt" gives "a.csv" and "in/b" gives
            // "b.csv".
            return Path.GetFileNameWithoutExtension(filePath) + ".csv";
        }
  
    }
}
