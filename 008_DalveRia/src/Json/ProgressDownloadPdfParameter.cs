/*
 * Carries download request values: the access token and jigyosho ID go to the base constructor,
 * and the two string properties are set afterwards.
 */
namespace DalveRia.Json
{
    public class ProgressDownloadPdfParameter : OfficeParameterBase
    {
        public ProgressDownloadPdfParameter(string accessToken, string jigyoshoId)
            : base(accessToken, jigyoshoId)
        {
        }

        public string tsuchibunsho_number { get; set; }



        public string document_kind { get; set; }
    }
}
