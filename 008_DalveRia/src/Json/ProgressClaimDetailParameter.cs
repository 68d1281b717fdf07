/*
 * Parameters for the claim detail progress request, adding kokuhoseikyu_data_id to the base token
 * and office ID.
 */
namespace DalveRia.Json
{
	public class ProgressClaimDetailParameter: OfficeParameterBase
    {
        public int kokuhoseikyu_data_id { get; set; }   // 食い違いチェックの国保連請求情報取込ID

        public ProgressClaimDetailParameter(string accessToken, string jigyoshoId) : base(accessToken, jigyoshoId)
        {
        }
    }
}
