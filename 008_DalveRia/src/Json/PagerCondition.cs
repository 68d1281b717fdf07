namespace DalveRia.Json
{
    /// <summary>
    /// 一覧のページ情報: 先頭からの件数、1 ページの件数、全件数です。
    /// </summary>
    public class PagerCondition
    {
        public int offset { get; set; }
        public int limit { get; set; }
        public int total_count { get; set; }

        public bool HasPrevious
        {
            get { return offset > 0; }
        }

        public bool HasNext
        {
            get { return offset + limit < total_count; }
        }
    }
}
