// Stand-in for the vendor's notice feed that 014's お知らせ screen reads (My.Settings GetJSonDataURL &
// GetJsonDataMax: <base>/notice/news.json?max=20): a JSON array of {date, title, content, link}, newest first,
// at most max entries (all when max is absent). It answers from the notices held in the store's "notice" folder,
// one file a notice (put there beforehand):
//   news-<anything>.json   {"date": "2023/04/01", "title": "...", "content": "<p>...</p>", "link": "https://..."}
// A max that is not a whole number of 1 or more is a 400.
using System;
using System.Globalization;
using System.Linq;
using System.Net;
using System.Text;
using Newtonsoft.Json.Linq;

namespace WebStandIn
{
    public sealed class NoticeService : IService
    {
        private const string Name = "notice";

        public bool Claims(HttpListenerRequest request) =>
            request.Url.AbsolutePath.Equals("/notice/news.json", StringComparison.OrdinalIgnoreCase);

        public void Handle(HttpListenerContext context, Store store)
        {
            var maxText = context.Request.QueryString["max"];
            int max = int.MaxValue;
            if (maxText != null && (!int.TryParse(maxText, NumberStyles.None, CultureInfo.InvariantCulture, out max) || max < 1))
            {
                WebStandInServer.Reply(context, 400, "text/plain", "max must be a whole number of 1 or more: " + maxText);
                return;
            }
            var notices = store.List(Name)
                .Where(n => n.StartsWith("news-", StringComparison.Ordinal) && n.EndsWith(".json", StringComparison.Ordinal))
                .Select(n => JObject.Parse(Encoding.UTF8.GetString(store.Get(Name, n))))
                .OrderByDescending(n => Date((string)n["date"]))
                .Take(max);
            WebStandInServer.Reply(context, 200, "application/json; charset=utf-8", new JArray(notices).ToString());
        }

        /// <summary>The notice's date for the order; one that is no date sorts last.</summary>
        private static DateTime Date(string text) =>
            DateTime.TryParse(text, CultureInfo.InvariantCulture, DateTimeStyles.None, out var d) ? d : DateTime.MinValue;
    }
}
