// Stands in for the maker's authentication server that 008's AccountClient asks for the VALDERIA
// account of a cloud code. Using VALDERIA is an option product, checked there: like every licence
// stand-in this one always refuses (result ValderiaIdErr, "no VALDERIA account"). It keeps each
// request it is sent in the Store.
using System;
using System.Net;
using System.Text;
using Newtonsoft.Json.Linq;

namespace WebStandIn
{
    public sealed class AccountService : IService
    {
        private const int ValderiaIdErr = 3;

        public bool Claims(HttpListenerRequest request)
        {
            return request.Url.AbsolutePath.StartsWith("/apiAccount/", StringComparison.OrdinalIgnoreCase);
        }

        public void Handle(HttpListenerContext context, Store store)
        {
            var body = WebStandInServer.ReadBody(context.Request);
            store.Put("account", DateTime.UtcNow.ToString("yyyyMMddHHmmssfff") + ".json", Encoding.UTF8.GetBytes(body));
            var reply = new JObject { ["result_code"] = ValderiaIdErr, ["message"] = "VALDERIA のアカウントがありません。", ["account"] = null };
            WebStandInServer.Reply(context, 200, "application/json; charset=utf-8", reply.ToString());
        }
    }
}
