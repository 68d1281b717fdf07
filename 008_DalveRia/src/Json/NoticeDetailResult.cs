namespace DalveRia.Json
{
    /// <summary>
    /// お知らせ 1 件 (一覧の行、および /apiNotify/detail/ の結果) です。
    /// </summary>
    public class NoticeDetailResult
    {
        public string oshirase_no { get; set; }       // お知らせNo
        public string subject { get; set; }           // 件名
        public long? jushin_date { get; set; }        // 受信日時
        public string oshirase_msg { get; set; }      // 本文 (一覧では空のことがある)
        public int file_count { get; set; }           // 添付ファイル数
        public string[] file_names { get; set; }      // 取得済みの添付ファイル名

        /// <summary>
        /// 添付ファイルの一覧がまだ揃っていない (サーバーの取得が済んでいない) とき true。
        /// </summary>
        public bool DownloadIncompleted
        {
            get { return file_count > (file_names == null ? 0 : file_names.Length); }
        }
    }
}
