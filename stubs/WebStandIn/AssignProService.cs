// Stands in for the AssignPro link API that 014's アサインPro classes (cアサインPro_連携基本.GetResponse and
// GetDownloadResponse) call at My.Settings.AssignPro_BaseUri + "api/<name>" (default http://127.0.0.1:18080/assignpro/):
//   GET  api/ConfirmCloudCode?cloudCode=X    is the office of cloud code X a member of the service ("true"/"false")
//   GET  api/GetTokenKeyFromFC?cloudCode=X   a new access key for a member office
//   POST api/SyncData<set>                   one data set {"value":[rows]} (users, staff, offices, plans...), with the
//                                            header "Authorization: SyncFC <key>"; kept as it is posted
//   GET  api/Download<set>[?pLastTimeSync=]  rows the service holds for the office: the records the helper app sent
//                                            (DownloadRC*, DownloadPhoto) newer than pLastTimeSync, or the selection
//                                            items added at the service's side (DownloadMRecordSettingSelectItem)
// Every answer is {errorCode, data, errorMsg}: code 0 OK, 1 refused (unknown office or key, bad body), 2 nothing to
// download. What it holds, in the store's "assignpro" folder:
//   cloud-<code>.json                 {name}  an office that takes part (put there beforehand)
//   key-<key>.json                    {cloudCode, issued}  a key handed out
//   sync-<code>-<set>-<time>.json     a data set as it was posted
//   record-<code>-<set>-<name>.json   [rows] records the helper app sent for a Download set (put there beforehand;
//                                     the file's time is when they were sent)
using System;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using Newtonsoft.Json.Linq;

namespace WebStandIn
{
    public sealed class AssignProService : IService
    {
        private const string Name = "assignpro";
        private const string ApiRoot = "/assignpro/api/";
        private const int OK = 0, Refused = 1, NoDownloadData = 2;
        private static readonly object gate = new object();

        public bool Claims(HttpListenerRequest request) =>
            request.Url.AbsolutePath.StartsWith(ApiRoot, StringComparison.OrdinalIgnoreCase);

        public void Handle(HttpListenerContext context, Store store)
        {
            var request = context.Request;
            var api = request.Url.AbsolutePath.Substring(ApiRoot.Length).Trim('/');
            lock (gate)
            {
                if (api == "ConfirmCloudCode")
                {
                    var member = IsMember(store, request.QueryString["cloudCode"]);
                    Reply(context, OK, new JObject { ["value"] = member ? "true" : "false" }, "");
                }
                else if (api == "GetTokenKeyFromFC")
                {
                    var code = request.QueryString["cloudCode"];
                    if (!IsMember(store, code)) { Reply(context, Refused, new JObject(), "クラウドコード " + code + " はアサインProサービスに登録されていません。"); return; }
                    var key = Guid.NewGuid().ToString("N");
                    Hold(store, "key-" + key + ".json", new JObject { ["cloudCode"] = code, ["issued"] = DateTime.Now.ToString("s") });
                    Reply(context, OK, new JObject { ["value"] = key }, "");
                }
                else
                {
                    var code = Office(store, request.Headers["Authorization"]);
                    if (code == null) { Reply(context, Refused, api.StartsWith("Download") ? (JToken)new JArray() : new JObject(), "認証キーが正しくありません。"); return; }
                    if (request.HttpMethod == "POST" && api.StartsWith("SyncData")) Sync(context, store, code, api);
                    else if (request.HttpMethod == "GET" && api.StartsWith("Download")) Download(context, store, code, api, request.QueryString["pLastTimeSync"]);
                    else WebStandInServer.Reply(context, 404, "text/plain", "no such API: " + api);
                }
            }
        }

        private static bool IsMember(Store store, string code) =>
            !string.IsNullOrEmpty(code) && store.Get(Name, "cloud-" + code + ".json") != null;

        /// <summary>The cloud code of the key in "SyncFC &lt;key&gt;", or null for an unknown key.</summary>
        private static string Office(Store store, string authorization)
        {
            const string scheme = "SyncFC ";
            if (authorization == null || !authorization.StartsWith(scheme)) return null;
            var held = store.Get(Name, "key-" + authorization.Substring(scheme.Length).Trim() + ".json");
            return held == null ? null : (string)JObject.Parse(Encoding.UTF8.GetString(held))["cloudCode"];
        }

        private static void Sync(HttpListenerContext context, Store store, string code, string api)
        {
            var body = WebStandInServer.ReadBody(context.Request);
            JArray rows;
            try { rows = JObject.Parse(body)["value"] as JArray; }
            catch (Exception) { rows = null; }
            if (rows == null) { Reply(context, Refused, new JObject(), api + ": the body is not {\"value\":[...]}"); return; }
            store.Put(Name, "sync-" + code + "-" + api + "-" + DateTime.Now.ToString("yyyyMMddHHmmssfff") + ".json", Encoding.UTF8.GetBytes(body));
            Reply(context, OK, new JObject { ["value"] = rows.Count.ToString() }, "");
        }

        private static void Download(HttpListenerContext context, Store store, string code, string api, string lastTimeSync)
        {
            var since = DateTime.MinValue;
            if (!string.IsNullOrEmpty(lastTimeSync))
                DateTime.TryParseExact(lastTimeSync, "yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture, DateTimeStyles.None, out since);
            var prefix = "record-" + code + "-" + api + "-";
            var rows = new JArray();
            foreach (var entry in store.List(Name).Where(n => n.StartsWith(prefix)))
            {
                if (File.GetLastWriteTime(Path.Combine(store.Folder, Name, entry)) <= since) continue;
                foreach (var row in JArray.Parse(Encoding.UTF8.GetString(store.Get(Name, entry)))) rows.Add(row);
            }
            if (rows.Count == 0) Reply(context, NoDownloadData, new JArray(), "ダウンロードデータはありません。");
            else Reply(context, OK, rows, "");
        }

        private static void Hold(Store store, string entry, JObject value) =>
            store.Put(Name, entry, Encoding.UTF8.GetBytes(value.ToString()));

        private static void Reply(HttpListenerContext context, int errorCode, JToken data, string errorMsg) =>
            WebStandInServer.Reply(context, 200, "application/json; charset=utf-8",
                new JObject { ["errorCode"] = errorCode, ["data"] = data, ["errorMsg"] = errorMsg }.ToString());
    }
}
