// Stand-in for the medicine-notebook (お薬手帳) web API that 010 FcDalriroMedicineNoteProvider's EmnApiClient calls at
// /emn/... (the Api* paths of its Settings): token, family-member add/delete, my-pharmacy add/remove, the import
// application (add, delete, status), the yearly report list, the report detail and the medicine leaflet.
// POSTs are form-encoded, GETs carry query strings; every answer is JSON, errors as {error_code, error_message}.
// What it holds, in the store's "medicinenote" folder:
//   account-<email>.json   {password, client_code}        an office's login (put there beforehand)
//   shop-<shop_id>.json    {name}                          a pharmacy that takes part (put there beforehand)
//   report-<id>.json       a report detail as the detail API answers it, with user_id and dosage_date
//                          (what a pharmacy has sent; put there beforehand)
//   siori-<type>-<code>.json  {jp, img}                    a medicine leaflet (put there beforehand)
//   token-<token>.json, user-<id>.json, mydrugstore-<user>-<shop>.json, application-<id>.json
//                          kept from what is posted; a deleted user or application is marked "deleted".
// Error codes: 4001 bad or missing value, 4003 unknown login or token, 4004 wrong client code, 1530200 unknown
// pharmacy, 4009 already registered (409), 4040 unknown user (404), 4802 no leaflet.
using System;
using System.Collections.Specialized;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Web;
using Newtonsoft.Json.Linq;

namespace WebStandIn
{
    public sealed class MedicineNoteService : IService
    {
        private const string Name = "medicinenote";
        private static readonly object gate = new object();

        public bool Claims(HttpListenerRequest request) =>
            request.Url.AbsolutePath.StartsWith("/emn/", StringComparison.OrdinalIgnoreCase);

        private sealed class ApiError : Exception
        {
            public readonly int Status;
            public readonly string Code;
            public ApiError(int status, string code, string message) : base(message) { Status = status; Code = code; }
        }

        public void Handle(HttpListenerContext context, Store store)
        {
            var path = context.Request.Url.AbsolutePath.TrimEnd('/').Substring("/emn".Length);
            var p = context.Request.HttpMethod == "POST"
                ? HttpUtility.ParseQueryString(WebStandInServer.ReadBody(context.Request))
                : HttpUtility.ParseQueryString(context.Request.Url.Query);
            try
            {
                lock (gate)
                {
                    if (path == "/token") { Reply(context, 200, Token(store, p)); return; }
                    var email = Authorize(store, p);
                    switch (path)
                    {
                        case "/user/add": Reply(context, 200, AddUser(store, email, p)); return;
                        case "/user/delete": Reply(context, 200, DeleteUser(store, email, p)); return;
                        case "/mydrugstore/add": Reply(context, 200, AddMyDrugStore(store, email, p)); return;
                        case "/mydrugstore/remove": Reply(context, 200, RemoveMyDrugStore(store, email, p)); return;
                        case "/medicinereport/application": Reply(context, 200, Apply(store, email, p)); return;
                        case "/medicinereport/application/delete": Reply(context, 200, DeleteApplication(store, email, p)); return;
                        case "/medicinereport/application/status": Reply(context, 200, Status(store, email, p)); return;
                        case "/dosageandreport/list": Reply(context, 200, ReportList(store, email, p)); return;
                        case "/medicinereport": Reply(context, 200, ReportDetail(store, email, p)); return;
                        case "/medicinesiori": Reply(context, 200, Siori(store, p)); return;
                    }
                    throw new ApiError(404, "4040", "no such API: " + path);
                }
            }
            catch (ApiError e)
            {
                Reply(context, e.Status, new JObject { ["error_code"] = e.Code, ["error_message"] = e.Message });
            }
        }

        private static void Reply(HttpListenerContext context, int status, JObject body) =>
            WebStandInServer.Reply(context, status, "application/json; charset=utf-8", body.ToString());

        private static JObject Held(Store store, string entry)
        {
            var bytes = store.Get(Name, entry);
            return bytes == null ? null : JObject.Parse(Encoding.UTF8.GetString(bytes));
        }

        private static void Hold(Store store, string entry, JObject value) =>
            store.Put(Name, entry, Encoding.UTF8.GetBytes(value.ToString()));

        private static string Required(NameValueCollection p, string key)
        {
            var value = p[key];
            if (string.IsNullOrEmpty(value)) throw new ApiError(400, "4001", key + " is required");
            return value;
        }

        private static JObject Token(Store store, NameValueCollection p)
        {
            var email = Required(p, "email");
            var clientCode = Required(p, "client_code");
            var account = Held(store, "account-" + email + ".json");
            if (account == null || (string)account["password"] != (p["password"] ?? ""))
                throw new ApiError(401, "4003", "メールアドレスとパスワードの組み合わせが違います");
            if ((string)account["client_code"] != clientCode) throw new ApiError(401, "4004", "クライアントコードが違います");
            var token = Guid.NewGuid().ToString("N");
            Hold(store, "token-" + token + ".json", new JObject { ["email"] = email });
            return new JObject { ["access_token"] = token };
        }

        /// <summary>The account (email) of the access_token.</summary>
        private static string Authorize(Store store, NameValueCollection p)
        {
            var token = p["access_token"];
            var held = string.IsNullOrEmpty(token) ? null : Held(store, "token-" + token + ".json");
            if (held == null) throw new ApiError(401, "4003", "access_token is not valid");
            return (string)held["email"];
        }

        /// <summary>The account's living user of user_id, or a 400.</summary>
        private static JObject User(Store store, string email, NameValueCollection p)
        {
            var userId = Required(p, "user_id");
            var user = Held(store, "user-" + userId + ".json");
            if (user == null || (string)user["email"] != email || (bool?)user["deleted"] == true)
                throw new ApiError(400, "4001", "user_id " + userId + " is not a member of this account");
            return user;
        }

        private static JObject AddUser(Store store, string email, NameValueCollection p)
        {
            var user = new JObject { ["email"] = email };
            foreach (var key in new[] { "last_name", "first_name", "last_name_kana", "first_name_kana", "gender", "birthday" })
                user[key] = Required(p, key);
            if ((string)user["gender"] != "1" && (string)user["gender"] != "2") throw new ApiError(400, "4001", "gender must be 1 or 2");
            if (!DateTime.TryParseExact((string)user["birthday"], "yyyy-MM-dd", null, System.Globalization.DateTimeStyles.None, out _))
                throw new ApiError(400, "4001", "birthday must be yyyy-MM-dd");

            var users = store.List(Name).Where(n => n.StartsWith("user-")).Select(n => Held(store, n)).ToList();
            if (users.Any(u => (string)u["email"] == email && (bool?)u["deleted"] != true && (string)u["last_name"] == (string)user["last_name"]
                               && (string)u["first_name"] == (string)user["first_name"] && (string)u["birthday"] == (string)user["birthday"]))
                throw new ApiError(409, "4009", "the member is already registered");

            var userId = users.Count + 1;
            user["user_id"] = userId.ToString();
            user["member_id"] = "M" + userId.ToString("D8");
            Hold(store, "user-" + userId + ".json", user);
            return new JObject { ["user_id"] = user["user_id"], ["member_id"] = user["member_id"] };
        }

        private static JObject DeleteUser(Store store, string email, NameValueCollection p)
        {
            var userId = Required(p, "user_id");
            var user = Held(store, "user-" + userId + ".json");
            if (user == null || (string)user["email"] != email || (bool?)user["deleted"] == true)
                throw new ApiError(404, "4040", "user_id " + userId + " is not registered");
            user["deleted"] = true;
            Hold(store, "user-" + userId + ".json", user);
            return new JObject { ["user_id"] = userId };
        }

        private static JObject AddMyDrugStore(Store store, string email, NameValueCollection p)
        {
            var user = User(store, email, p);
            var shopId = Required(p, "shop_id");
            if (Held(store, "shop-" + shopId + ".json") == null) throw new ApiError(400, "1530200", "shop_id " + shopId + " is unknown");
            var entry = "mydrugstore-" + user["user_id"] + "-" + shopId + ".json";
            if (Held(store, entry) != null) throw new ApiError(409, "4009", "the pharmacy is already registered");
            Hold(store, entry, new JObject { ["user_id"] = user["user_id"], ["shop_id"] = shopId });
            return new JObject { ["shop_id"] = shopId };
        }

        private static JObject RemoveMyDrugStore(Store store, string email, NameValueCollection p)
        {
            var user = User(store, email, p);
            var shopId = Required(p, "shop_id");
            var file = Path.Combine(store.Folder, Name, "mydrugstore-" + user["user_id"] + "-" + shopId + ".json");
            if (!File.Exists(file)) throw new ApiError(400, "4001", "the pharmacy is not registered");
            File.Delete(file);
            return new JObject { ["shop_id"] = shopId };
        }

        private static JObject[] Applications(Store store) =>
            store.List(Name).Where(n => n.StartsWith("application-")).Select(n => Held(store, n)).ToArray();

        private static JObject Apply(Store store, string email, NameValueCollection p)
        {
            var user = User(store, email, p);
            var shopId = Required(p, "shop_id");
            var patientNumber = Required(p, "patient_number");
            if (Held(store, "mydrugstore-" + user["user_id"] + "-" + shopId + ".json") == null)
                throw new ApiError(400, "4001", "the pharmacy is not the member's pharmacy");
            var applications = Applications(store);
            if (applications.Any(a => (bool?)a["deleted"] != true && (string)a["user_id"] == (string)user["user_id"] && (string)a["shop_id"] == shopId))
                throw new ApiError(409, "4009", "an application to the pharmacy exists");
            var id = applications.Length + 1;
            Hold(store, "application-" + id + ".json", new JObject
            {
                ["id"] = id, ["user_id"] = user["user_id"], ["shop_id"] = shopId, ["patient_number"] = patientNumber, ["approval_status"] = 0,
            });
            return new JObject { ["application_id"] = id };
        }

        private static JObject DeleteApplication(Store store, string email, NameValueCollection p)
        {
            var id = Required(p, "application_id");
            var application = Held(store, "application-" + id + ".json");
            var user = application == null ? null : Held(store, "user-" + application["user_id"] + ".json");
            if (application == null || (bool?)application["deleted"] == true || (string)user?["email"] != email)
                throw new ApiError(400, "4001", "application_id " + id + " is unknown");
            application["deleted"] = true;
            Hold(store, "application-" + id + ".json", application);
            return new JObject { ["application_id"] = application["id"] };
        }

        private static JObject Status(Store store, string email, NameValueCollection p)
        {
            var user = User(store, email, p);
            var list = new JArray(Applications(store)
                .Where(a => (bool?)a["deleted"] != true && (string)a["user_id"] == (string)user["user_id"])
                .OrderBy(a => (int)a["id"])
                .Select(a => new JObject { ["id"] = a["id"], ["shop_id"] = a["shop_id"], ["patient_number"] = a["patient_number"], ["approval_status"] = a["approval_status"] }));
            return new JObject { ["application_status"] = new JObject { ["application_status_lists"] = list } };
        }

        private static JObject[] Reports(Store store) =>
            store.List(Name).Where(n => n.StartsWith("report-")).Select(n => Held(store, n)).ToArray();

        private static JObject ReportList(Store store, string email, NameValueCollection p)
        {
            var user = User(store, email, p);
            var year = Required(p, "dosage_year");
            if (year.Length != 4 || !year.All(char.IsDigit)) throw new ApiError(400, "4001", "dosage_year must be yyyy");
            var list = new JArray(Reports(store)
                .Where(r => (string)r["user_id"] == (string)user["user_id"] && ((DateTime)r["dosage_date"]).Year.ToString() == year)
                .OrderByDescending(r => (DateTime)r["dosage_date"])
                .Select(r => new JObject { ["medicine_report_id"] = r["medicine_report_id"], ["dosage_date"] = r["dosage_date"] }));
            return new JObject { ["medicine_reports"] = list };
        }

        private static JObject ReportDetail(Store store, string email, NameValueCollection p)
        {
            var id = Required(p, "medicine_report_id");
            var report = Held(store, "report-" + id + ".json");
            var user = report == null ? null : Held(store, "user-" + report["user_id"] + ".json");
            if (report == null || (string)user?["email"] != email) throw new ApiError(400, "4001", "medicine_report_id " + id + " is unknown");
            return report;
        }

        private static JObject Siori(Store store, NameValueCollection p)
        {
            foreach (var key in new[] { "medicine_report_id", "rp_no", "medicine_type", "medicine_code" }) Required(p, key);
            var siori = Held(store, "siori-" + p["medicine_type"] + "-" + p["medicine_code"] + ".json");
            if (siori == null) throw new ApiError(400, "4802", "no leaflet for the medicine");
            return new JObject { ["sioris"] = new JArray(siori) };
        }
    }
}
