/*
 * Downloaded file result: a name plus a content stream, both assigned after the empty constructor
 * runs.
 */
using System.IO;

namespace DalveRia.Json
{
	/// <summary>
	/// ダウンロードしてきた結果。<br />
    /// ファイル名、中身
    /// </summary>
	public class FileDownloadResult
	{
        public string FileName { get; set; }
        public Stream ContentStream { get; set; }
		public FileDownloadResult()
		{
		}
	}
}
