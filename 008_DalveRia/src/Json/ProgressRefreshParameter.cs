/*
 * Carries refresh request values: the access token and jigyosho ID pass straight to
 * OfficeParameterBase, and hojin_id stays null until a caller sets it.
 */
namespace DalveRia.Json
{
    /// <summary>
    /// 工程確認更新 パラメーター
    /// </summary>
    public class ProgressRefreshParameter : OfficeParameterBase
    {
        public ProgressRefreshParameter(string accessToken, string jigyoshoId)
            : base(accessToken, jigyoshoId)
        {
        }

        /// <summary>
        /// 法人ID
        /// </summary>
        public string hojin_id { get; set; }
    }
}
