/*
 * Passes the access token and id to the base class and adds a settable hojin_id value.
 */
namespace DalveRia.Json
{
    public class RefundListParameter : OfficeParameterBase
    {
        private string hojinId;

        public string hojin_id { get => hojinId; set => hojinId = value; }

        /// <summary>
        /// hojin_id stays null until assigned after construction.
        /// </summary>
        public RefundListParameter(string accessToken, string jigyoshoId)
            : base(accessToken, jigyoshoId)
        {
        }
    }
}
