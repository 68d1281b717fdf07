/*
 * Client for the /apiKago/ endpoints, built on PostBase. GetList and GetUnattendedInfo each post
 * their parameter through the inherited RequestAsJson and return only the data member of the typed
 * response. Update posts the same way but ignores the reply.
 */
using System;
using System.Diagnostics.Contracts;
using DalveRia.Json;
using DalveRia.Utilities;

namespace DalveRia.Transmission
{
	public class FaultPost : PostBase
	{
		#region Methods

		public FaultListResult GetList(FaultListParameter parameter)
		{
			Contract.Requires<ArgumentNullException>(parameter != null);

			var response = RequestAsJson<FaultListParameter, FaultListResult>("/apiKago/list/", parameter);
			return response.data;
		}

		public void Update(FaultUpdateParameter parameter)
		{
			Contract.Requires<ArgumentNullException>(parameter != null);

			// The reply is typed as object because it is never read.
			RequestAsJson<FaultUpdateParameter, object>("/apiKago/doEdit/", parameter);
		}

		public FaultUnattendedResult GetUnattendedInfo(FaultUnattendedParameter parameter)
		{
			Contract.Requires<ArgumentNullException>(parameter != null);

			var response = RequestAsJson<FaultUnattendedParameter, FaultUnattendedResult>("/apiKago/unsupported/", parameter);
			return response.data;
		}

		#endregion
	}
}
