/*
 * Holds amount, count, notice number and document kind fields for a summary. It counts as valid
 * only when tsuchibunsho_number contains non-whitespace text.
 */
namespace DalveRia.Json
{
    public class DocumentSummary
    {
        public int kingaku { get; set; }
        public int kensu { get; set; }
        public string tsuchibunsho_number { get; set; }
        public string document_kind { get; set; }

        public bool IsValid
        {
            get
            {
                return !string.IsNullOrWhiteSpace(tsuchibunsho_number);
            }
        }
    }
}
