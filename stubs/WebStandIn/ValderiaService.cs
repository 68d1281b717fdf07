// Stands in for the VALDERIA claim-transmission REST API (used by 008_DalveRia / 007_SeltaLor):
// login, claim send, progress lists and downloads, notices, faults (過誤), refunds (返戻) and service
// end. Every answer is the API's envelope {response_code, messages, data}; what is posted (claim
// files, cancels, status edits, tokens) is kept in the Store, and lists and downloads are answered
// from what the Store holds (accounts, notices, fault/refund/service-end lists and documents put
// there beforehand, see the file names below).
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Net.Http.Headers;
using System.Text;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace WebStandIn
{
    /// <summary>
    /// Store "valderia" entries:
    /// account-{hojin}-{login}.json {password, jigyosho_list:[{jigyosho_id, jigyosho_number, jigyosho_name}]};
    /// token-{token}.json {hojin_id, login_id, jigyosho_ids, jigyosho_list, expires (unix ms)};
    /// claims-{jigyosho_id}.json [valderia_map records]; claimfile-{id} (sent CSV);
    /// notices-{jigyosho_id}.json [notice records]; noticefile-{no}-{file_name};
    /// kago-{jigyosho_id}.json / henrei-{jigyosho_id}.json [records]; servicecancel-{jigyosho_id}.json [records];
    /// servicecancelfile-{data_id}-{file_type}.{csv|pdf}; pull-{api}-{kind}-{jigyosho_id}.json (last refresh request); document-{tsuchibunsho_number}-{document_kind}.{csv|pdf};
    /// errorcsv-{id}.csv; precheck-{id}.json; {listReviewResultWithDate|listPaymentWithDate|...PartWithDate}-{shinsashori_nengetsu}.json
    /// (review and payment results come from the federation, so they are answered from what is put there).
    /// </summary>
    public sealed class ValderiaService : IService
    {
        private const string Name = "valderia";
        private const int PageLimit = 10;
        private static readonly TimeSpan TokenLifetime = TimeSpan.FromMinutes(30);
        private static readonly object gate = new object();

        private static readonly string[] Prefixes = { "/apiLogin/", "/apiSend/", "/apiViewResult/", "/apiNotify/", "/apiKago/", "/apiHenrei/", "/apiServiceCancel/" };

        public bool Claims(HttpListenerRequest request)
        {
            var path = request.Url.AbsolutePath;
            return Prefixes.Any(p => path.StartsWith(p, StringComparison.OrdinalIgnoreCase) || path + "/" == p);
        }

        public void Handle(HttpListenerContext context, Store store)
        {
            var path = context.Request.Url.AbsolutePath.TrimEnd('/');
            try
            {
                lock (gate)
                {
                    if (path == "/apiLogin") { Login(context, store); return; }
                    if (path == "/apiSend/doSend") { Send(context, store); return; }

                    var p = JObject.Parse(WebStandInServer.ReadBody(context.Request));
                    var token = Authorize(store, p);
                    switch (path)
                    {
                        case "/apiViewResult/list": OfficeLists(context, store, p); return;
                        case "/apiViewResult/listSend": CorpClaimList(context, store, token, p); return;
                        case "/apiViewResult/listReviewResultWithDate":
                        case "/apiViewResult/listPaymentWithDate":
                        case "/apiViewResult/listReviewResultPartWithDate":
                        case "/apiViewResult/listPaymentPartWithDate":
                            Ok(context, Held(store, path.Substring(path.LastIndexOf('/') + 1) + "-" + (string)p["shinsashori_nengetsu"] + ".json")
                                        ?? new JObject { ["shinsa_nengetsu"] = p["shinsashori_nengetsu"] });
                            return;
                        case "/apiViewResult/detail": ClaimDetail(context, store, p); return;
                        case "/apiViewResult/valderiaPreCheck":
                            Ok(context, Held(store, "precheck-" + (int)p["kokuhoseikyu_data_id"] + ".json") ?? new JObject { ["error_info_list"] = new JArray() });
                            return;
                        case "/apiViewResult/cancelRequest": CancelClaim(context, store, p); return;
                        case "/apiViewResult/downloadKokuhoseikyudata": DownloadClaim(context, store, p); return;
                        case "/apiViewResult/downloadErrorCsv": File(context, store, "errorcsv-" + (int)p["kokuhoseikyu_data_id"] + ".csv", null); return;
                        case "/apiViewResult/downloadCsv":
                            File(context, store, "document-" + p["tsuchibunsho_number"] + "-" + p["document_kind"] + ".csv", null); return;
                        case "/apiViewResult/downloadPdf":
                            File(context, store, "document-" + p["tsuchibunsho_number"] + "-" + p["document_kind"] + ".pdf", null); return;
                        case "/apiViewResult/receive":
                        case "/apiNotify/pulln":
                        case "/apiNotify/pullf":
                        case "/apiServiceCancel/updateInfo":
                            // The pull request itself is what is kept: pull-{api}-{kind}-{jigyosho_id}.json holds the last one.
                            Put(store, "pull-" + path.Split('/')[1] + "-" + path.Split('/')[2] + "-" + Office(token, p) + ".json", p);
                            Ok(context, "success");
                            return;
                        case "/apiNotify/list": Page(context, store, "notices-" + Office(token, p) + ".json", "oshirase_list", (int?)p["offset"] ?? 0); return;
                        case "/apiNotify/detail": NoticeDetail(context, store, token, p); return;
                        case "/apiNotify/fdown": File(context, store, "noticefile-" + p["oshirase_no"] + "-" + p["file_name"], (string)p["file_name"]); return;
                        case "/apiKago/list": List(context, store, "kago-" + Office(token, p) + ".json", "kago_kanri_info_list"); return;
                        case "/apiKago/doEdit": Edit(context, store, "kago-" + Office(token, p) + ".json", p); return;
                        case "/apiKago/unsupported": Unattended(context, store, "kago-" + Office(token, p) + ".json", "kago_mitaiou_info_result_list", "kago_mitaiou_info_list"); return;
                        case "/apiHenrei/list": List(context, store, "henrei-" + Office(token, p) + ".json", "henrei_kanri_info_list"); return;
                        case "/apiHenrei/doEdit": Edit(context, store, "henrei-" + Office(token, p) + ".json", p); return;
                        case "/apiHenrei/unsupported": Unattended(context, store, "henrei-" + Office(token, p) + ".json", "henrei_mitaiou_info_result_list", "henrei_mitaiou_info_list"); return;
                        case "/apiServiceCancel/list": Page(context, store, "servicecancel-" + Office(token, p) + ".json", "service_cancel_info_list", (int?)p["offset"] ?? 0); return;
                        case "/apiServiceCancel/csvDownload":
                        case "/apiServiceCancel/pdfDownload":
                            File(context, store, "servicecancelfile-" + p["data_id"] + "-" + p["file_type"] + (path.EndsWith("csvDownload") ? ".csv" : ".pdf"), null); return;
                    }
                    throw new Failure(404, "DK400", "no such API: " + path);
                }
            }
            catch (Failure f)
            {
                Reply(context, f.Status, new JObject { ["response_code"] = f.Code, ["messages"] = new JArray(f.Message), ["data"] = null });
            }
            catch (JsonException ex)
            {
                Reply(context, 400, new JObject { ["response_code"] = "DK400", ["messages"] = new JArray(ex.Message), ["data"] = null });
            }
        }

        private sealed class Failure : Exception
        {
            public int Status { get; }
            public string Code { get; }
            public Failure(int status, string code, string message) : base(message) { Status = status; Code = code; }
        }

        // ---- login and tokens

        private static void Login(HttpListenerContext context, Store store)
        {
            var p = JObject.Parse(WebStandInServer.ReadBody(context.Request));
            var account = Held(store, "account-" + p["hojin_id"] + "-" + p["login_id"] + ".json") as JObject;
            if (account == null || (string)account["password"] != (string)p["password"])
                throw new Failure(401, "DK410", "法人ID、ログインIDまたはパスワードが違います。");

            var offices = (JArray)account["jigyosho_list"] ?? new JArray();
            var token = Guid.NewGuid().ToString("N");
            Put(store, "token-" + token + ".json", new JObject
            {
                ["hojin_id"] = p["hojin_id"],
                ["login_id"] = p["login_id"],
                ["jigyosho_ids"] = new JArray(offices.Select(o => o["jigyosho_id"])),
                ["jigyosho_list"] = offices,
                ["expires"] = UnixMs(DateTime.UtcNow + TokenLifetime),
            });
            Ok(context, new JObject { ["access_token"] = token, ["jigyosho_list"] = offices });
        }

        private static JObject Authorize(Store store, JObject p)
        {
            var token = Held(store, "token-" + Safe((string)p["access_token"]) + ".json") as JObject;
            if (token == null) throw new Failure(401, "DK401", "アクセストークンが正しくありません。");
            if ((long)token["expires"] < UnixMs(DateTime.UtcNow)) throw new Failure(401, "DK402", "アクセストークンの有効期限が切れています。");
            return token;
        }

        /// <summary>The office the request names, which must be one the token's user may use.</summary>
        private static string Office(JObject token, JObject p)
        {
            var office = (string)p["jigyosho_id"];
            if (office == null || !token["jigyosho_ids"].Values<string>().Contains(office))
                throw new Failure(400, "DK400", "事業所IDが正しくありません: " + office);
            return office;
        }

        // ---- claims

        private static void Send(HttpListenerContext context, Store store)
        {
            var content = new StreamContent(context.Request.InputStream);
            content.Headers.ContentType = MediaTypeHeaderValue.Parse(context.Request.ContentType);
            var parts = content.ReadAsMultipartAsync().Result.Contents;
            string Field(string name) => parts.FirstOrDefault(c => c.Headers.ContentDisposition?.Name?.Trim('"') == name)?.ReadAsStringAsync().Result;

            var token = Authorize(store, new JObject { ["access_token"] = Field("access_token") });
            var office = Office(token, new JObject { ["jigyosho_id"] = Field("jigyosho_id") });
            var files = parts.Where(c => (c.Headers.ContentDisposition?.Name ?? "").Trim('"').StartsWith("valderia_file[")).ToList();
            if (files.Count == 0) throw new Failure(400, "DK400", "請求ファイルがありません。");

            var claims = (Held(store, "claims-" + office + ".json") as JArray) ?? new JArray();
            var nextId = store.List(Name).Count(n => n.StartsWith("claimfile-")) + 1;
            foreach (var file in files)
            {
                var id = nextId++;
                var fileName = (file.Headers.ContentDisposition.FileNameStar ?? file.Headers.ContentDisposition.FileName ?? "").Trim('"');
                store.Put(Name, "claimfile-" + id, file.ReadAsByteArrayAsync().Result);
                claims.Add(new JObject
                {
                    ["kokuhoseikyu_data_id"] = id,
                    ["jigyosho_id"] = office,
                    ["valderia_file_name"] = fileName,
                    ["created_date"] = UnixMs(DateTime.UtcNow),
                    ["soshin_date"] = UnixMs(DateTime.UtcNow),
                    ["shinsashori_nengetsu"] = DateTime.Now.ToString("yyyyMM"),
                    ["shomeisoshin_kihon_status_code"] = "",
                    ["torikeshi_flg"] = false,
                });
            }
            Put(store, "claims-" + office + ".json", claims);
            Ok(context, null);
        }

        private static void OfficeLists(HttpListenerContext context, Store store, JObject p)
        {
            var token = Authorize(store, p);
            var office = Office(token, p);
            var month = (string)p["shinsashori_nengetsu"];
            var claims = ((Held(store, "claims-" + office + ".json") as JArray) ?? new JArray()).Cast<JObject>().ToList();
            var ofMonth = claims.Where(c => month == null || (string)c["shinsashori_nengetsu"] == month).ToList();
            var months = claims.Select(c => (string)c["shinsashori_nengetsu"]).Concat(month == null ? new string[0] : new[] { month })
                .Distinct().OrderByDescending(m => m);
            Ok(context, new JArray(new JObject
            {
                ["hyoji_shinsa_nengetsu"] = month,
                ["valderia_map_list"] = new JArray(ofMonth),
                ["densojokyo_saishujushin_date"] = ofMonth.Select(c => (long?)c["soshin_date"]).Max(),
                ["soshin_kensu_total"] = ofMonth.Count,
                ["soshin_kingaku_total"] = ofMonth.Sum(c => (int?)c["svchiyo_seikyugaku"] ?? 0),
                ["shinsa_nengetsu_list"] = new JArray(months),
                ["shiharai_tsuchi_list"] = new JArray(),
                ["shinsa_kekka_list"] = new JArray(),
            }));
        }

        /// <summary>The sent claims of the month, per office of the token's user.</summary>
        private static void CorpClaimList(HttpListenerContext context, Store store, JObject token, JObject p)
        {
            var month = (string)p["shinsashori_nengetsu"];
            var months = new SortedSet<string>();
            if (month != null) months.Add(month);
            var records = new JArray();
            int count = 0, amount = 0;
            foreach (var office in ((JArray)token["jigyosho_list"] ?? new JArray()).Cast<JObject>())
            {
                var claims = ((Held(store, "claims-" + office["jigyosho_id"] + ".json") as JArray) ?? new JArray()).Cast<JObject>().ToList();
                foreach (var c in claims) months.Add((string)c["shinsashori_nengetsu"]);
                var ofMonth = claims.Where(c => (string)c["shinsashori_nengetsu"] == month).ToList();
                var sum = ofMonth.Sum(c => (int?)c["soseikyugaku_total"] ?? 0);
                count += ofMonth.Count;
                amount += sum;
                records.Add(new JObject
                {
                    ["jigyosho_id"] = office["jigyosho_id"],
                    ["jigyosho_number"] = office["jigyosho_number"],
                    ["jigyosho_name"] = office["jigyosho_name"],
                    ["bunrui_list"] = new JArray(new JObject { ["bunrui"] = 1, ["soshin_kensu_total"] = ofMonth.Count, ["soshin_kingaku_total"] = sum, ["soshin_status"] = ofMonth.Count > 0 ? 1 : 0 }),
                });
            }
            Ok(context, new JObject
            {
                ["shinsa_nengetsu"] = month,
                ["jigyosho_soshin_record_info_list"] = records,
                ["shinsa_nengetsu_list"] = new JArray(months.Reverse()),
                ["soshin_kensu_total_all_jigyosho"] = count,
                ["soshin_kingaku_total_all_jigyosho"] = amount,
            });
        }

        private static JObject FindClaim(Store store, JObject p, out string office)
        {
            office = Office(Authorize(store, p), p);
            var id = (int)p["kokuhoseikyu_data_id"];
            var claim = ((Held(store, "claims-" + office + ".json") as JArray) ?? new JArray()).Cast<JObject>()
                .FirstOrDefault(c => (int)c["kokuhoseikyu_data_id"] == id);
            if (claim == null) throw new Failure(400, "DK400", "請求がありません: " + id);
            return claim;
        }

        private static void ClaimDetail(HttpListenerContext context, Store store, JObject p)
        {
            Ok(context, FindClaim(store, p, out _));
        }

        private static void CancelClaim(HttpListenerContext context, Store store, JObject p)
        {
            var claims = (JArray)Held(store, "claims-" + Office(Authorize(store, p), p) + ".json");
            var claim = FindClaim(store, p, out var office);
            var stored = claims.Cast<JObject>().First(c => (int)c["kokuhoseikyu_data_id"] == (int)claim["kokuhoseikyu_data_id"]);
            stored["torikeshi_flg"] = true;
            stored["torikeshi_shori_date"] = UnixMs(DateTime.UtcNow);
            Put(store, "claims-" + office + ".json", claims);
            Ok(context, "success");
        }

        private static void DownloadClaim(HttpListenerContext context, Store store, JObject p)
        {
            var claim = FindClaim(store, p, out _);
            File(context, store, "claimfile-" + claim["kokuhoseikyu_data_id"], (string)claim["valderia_file_name"]);
        }

        // ---- notices, faults, refunds, service end

        private static void Page(HttpListenerContext context, Store store, string entry, string listName, int offset)
        {
            var all = (Held(store, entry) as JArray) ?? new JArray();
            Ok(context, new JObject
            {
                ["latest_receive_date"] = all.Select(n => (long?)n["jushin_date"]).Max(),
                [listName] = new JArray(all.Skip(offset).Take(PageLimit)),
                ["pager_condition"] = new JObject { ["offset"] = offset, ["limit"] = PageLimit, ["total_count"] = all.Count },
            });
        }

        private static void NoticeDetail(HttpListenerContext context, Store store, JObject token, JObject p)
        {
            var all = (Held(store, "notices-" + Office(token, p) + ".json") as JArray) ?? new JArray();
            var notice = all.FirstOrDefault(n => (string)n["oshirase_no"] == (string)p["oshirase_no"]);
            if (notice == null) throw new Failure(400, "DK400", "お知らせがありません: " + p["oshirase_no"]);
            Ok(context, notice);
        }

        private static void List(HttpListenerContext context, Store store, string entry, string listName)
        {
            var all = (Held(store, entry) as JArray) ?? new JArray();
            Ok(context, new JObject
            {
                ["total_kensu"] = all.Count,
                ["total_tanisu"] = all.Sum(r => (int?)r["tanisu"] ?? 0),
                ["total_kingaku"] = all.Sum(r => (int?)r["kingaku"] ?? 0),
                [listName] = all,
            });
        }

        /// <summary>Stores the posted status and comment on the record the target names.</summary>
        private static void Edit(HttpListenerContext context, Store store, string entry, JObject p)
        {
            var all = (Held(store, entry) as JArray) ?? new JArray();
            var record = all.Cast<JObject>().FirstOrDefault(r => (int?)r["target_table"] == (int)p["target_table"] && (int?)r["target_id"] == (int)p["target_id"]);
            if (record == null) throw new Failure(400, "DK400", "対象がありません: " + p["target_table"] + "/" + p["target_id"]);
            record["status"] = p["status"];
            record["comment"] = p["comment"];
            Put(store, entry, all);
            Ok(context, null);
        }

        /// <summary>Totals of the records still to be confirmed (status 0), as one group.</summary>
        private static void Unattended(HttpListenerContext context, Store store, string entry, string groupsName, string listName)
        {
            var open = ((Held(store, entry) as JArray) ?? new JArray()).Where(r => ((int?)r["status"] ?? 0) == 0).ToList();
            JObject Totals(JObject o)
            {
                o["total_kensu"] = open.Count;
                o["total_tanisu"] = open.Sum(r => (int?)r["tanisu"] ?? 0);
                o["total_kingaku"] = open.Sum(r => (int?)r["kingaku"] ?? 0);
                return o;
            }
            Ok(context, Totals(new JObject { [groupsName] = new JArray(Totals(new JObject { [listName] = new JArray(open) })) }));
        }

        // ---- replies and store

        private static void File(HttpListenerContext context, Store store, string entry, string fileName)
        {
            var bytes = store.Get(Name, Safe(entry));
            if (bytes == null) throw new Failure(404, "DK412", "ファイルがありません: " + entry);
            var disposition = new ContentDispositionHeaderValue("attachment") { FileNameStar = fileName ?? entry };
            context.Response.AddHeader("Content-Disposition", disposition.ToString());
            WebStandInServer.Reply(context, 200, "application/octet-stream", bytes);
        }

        private static void Ok(HttpListenerContext context, JToken data)
        {
            Reply(context, 200, new JObject { ["response_code"] = "DK200", ["messages"] = new JArray(), ["data"] = data });
        }

        private static void Reply(HttpListenerContext context, int status, JObject body)
        {
            WebStandInServer.Reply(context, status, "application/json; charset=utf-8", body.ToString(Formatting.None));
        }

        private static JToken Held(Store store, string entry)
        {
            var bytes = store.Get(Name, Safe(entry));
            return bytes == null ? null : JToken.Parse(Encoding.UTF8.GetString(bytes));
        }

        private static void Put(Store store, string entry, JToken value)
        {
            store.Put(Name, Safe(entry), Encoding.UTF8.GetBytes(value.ToString(Formatting.Indented)));
        }

        private static string Safe(string entry)
        {
            return string.Concat((entry ?? "").Select(c => Path.GetInvalidFileNameChars().Contains(c) ? '_' : c));
        }

        private static long UnixMs(DateTime utc)
        {
            return (long)(utc - new DateTime(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc)).TotalMilliseconds;
        }
    }
}
