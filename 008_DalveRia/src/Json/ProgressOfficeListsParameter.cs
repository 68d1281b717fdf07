namespace DalveRia.Json
{
    /// <summary>
    /// 事業所一覧 (/apiViewResult/list/) の要求パラメータです。
    /// </summary>
    public class ProgressOfficeListsParameter : OfficeParameterBase
    {
        public string shinsashori_nengetsu { get; set; }   // 審査処理年月 (yyyyMM)

        public ProgressOfficeListsParameter(string accessToken, string workPlaceId)
            : base(accessToken, workPlaceId)
        {
        }
    }
}
