/*
 * Uploads claim files to /apiSend/doSend/ as one multipart form, with the access token and
 * jigyosho_id as text fields and each file as an indexed part named after its CsvFileName. If the
 * call throws ValderiaResponseException and LoginOnTokenExpired returns true, the whole form is
 * rebuilt and sent once more with retrying off, so a second failure reaches the caller.
 */
using DalveRia.Json;
using DalveRia.Trace;
using DalveRia.Utilities;
using Newtonsoft.Json.Linq;
using System;
using System.Linq;
using System.Net.Http;
using System.Web;

namespace DalveRia.Transmission
{
    public class ClaimPost : PostBase
    {
        public void Send(ClaimParameter parameter)
        {
            this.Send(parameter, true);
        }

        private void Send(ClaimParameter parameter, bool retryOnError)
        {
            // A null parameter, or more than ClaimParameter.MaxFileCount entries, is rejected
            // before any content is built.
            System.Diagnostics.Contracts.Contract.Requires<System.ArgumentNullException>(parameter != null);
            System.Diagnostics.Contracts.Contract.Requires<System.ArgumentOutOfRangeException>(parameter.ClaimFileEntries.Count <= ClaimParameter.MaxFileCount);
            using (var request = new MultipartFormDataContent())
            {
                request.Add(new StringContent(parameter.access_token), ReflectionUtility.GetPropertyName(() => parameter.access_token));
                request.Add(new StringContent(parameter.jigyosho_id), ReflectionUtility.GetPropertyName(() => parameter.jigyosho_id));

                // The array lets streams[i] pair with ClaimFileEntries[i], so the enumeration must
                // yield one stream per entry, in entry order.
                var streams = parameter.EnumerateClaimFileStreams().ToArray();
                for (var i = 0; i < parameter.ClaimFileEntries.Count; i++)
                {
                    // Form field names carry the zero-based index, e.g. valderia_file[0],
                    // valderia_file[1], for the files in entry order.
                    var name = string.Format("valderia_file[{0}]", i);
                    var fileName = parameter.ClaimFileEntries[i].CsvFileName;
                    request.Add(new StreamContent(streams[i]), name, fileName);
                }

                try
                {
                    this.RequestAsFormData<object>("/apiSend/doSend/", request);
                }
                catch (ValderiaResponseException e)
                {
                    if (retryOnError && LoginOnTokenExpired(e, parameter))
                    {
                        this.Send(parameter, false);
                        return;
                    }

                    throw;
                }
            }
        }
    }
}
