/*
 * Parameters for the unattended-fault request; like the fault list ones, they add hojin_id to the
 * base values.
 */
using System.ComponentModel.DataAnnotations;

namespace DalveRia.Json
{
    public class FaultUnattendedParameter: OfficeParameterBase
	{
        public string hojin_id { get; set; }    // 法人ID

        public FaultUnattendedParameter(string accessToken, string jigyoshoId) : base(accessToken, jigyoshoId)
		{
		}
	}
}
