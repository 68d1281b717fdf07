using DalveRia.Json;

namespace SeltaLor.ViewModels
{
    /// <summary>
    /// 審査・支払の文書 1 件と、その表示名です。
    /// </summary>
    public class DocumentSummaryInfo
    {
        public string Title { get; set; }
        public CorpDocumentSummary DocumentSummary { get; set; }
    }
}
