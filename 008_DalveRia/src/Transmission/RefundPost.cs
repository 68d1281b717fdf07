/*
 * Client for the /apiHenrei/ endpoints, shaped like the other PostBase clients. GetList and
 * GetUnattendedInfo post their parameter through RequestAsJson and return the response's data
 * member. Update posts without using the reply.
 */
using System;
using System.Diagnostics.Contracts;
using DalveRia.Json;
using DalveRia.Utilities;

namespace DalveRia.Transmission
{
	public class RefundPost : PostBase
	{
		#region Methods

		public RefundListResult GetList(RefundListParameter parameter)
		{
			// Each method requires a non-null parameter before any request is sent.
			Contract.Requires<ArgumentNullException>(parameter != null);

			var response = RequestAsJson<RefundListParameter, RefundListResult>("/apiHenrei/list/", parameter);
			return response.data;
		}

		public void Update(RefundUpdateParameter parameter)
		{
			Contract.Requires<ArgumentNullException>(parameter != null);

			RequestAsJson<RefundUpdateParameter, object>("/apiHenrei/doEdit/", parameter);
		}

		public RefundUnattendedResult GetUnattendedInfo(RefundUnattendedParameter parameter)
		{
			Contract.Requires<ArgumentNullException>(parameter != null);

			var response = RequestAsJson<RefundUnattendedParameter, RefundUnattendedResult>("/apiHenrei/unsupported/", parameter);
			return response.data;
		}

		#endregion
	}
}
