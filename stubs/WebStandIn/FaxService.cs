// Stand-in for the fax-sending SOAP service that 011 FcFaxProvider's proxy (faximoAPIFS, urn:faximoAPI,
// RPC/literal) calls at /soapapi-sv/...: doSendRequest, the one operation its provider calls.
// The Attestation header must carry a user id and a password. Each SendData is checked (destination
// numbers: 10 or 11 digits starting with 0, hyphens allowed; at least one attachment with data), and
// an accepted one is kept in the store as fax/<idxcnt>.xml with its attachments beside it as
// fax/<idxcnt>_<name>. Result codes: 0 accepted, 1 some SendData refused, 101 bad destination
// number, 102 no attachment. A missing account or an operation other than doSendRequest gets a SOAP fault.
using System;
using System.Linq;
using System.Net;
using System.Text;
using System.Text.RegularExpressions;
using System.Xml.Linq;

namespace WebStandIn
{
    public sealed class FaxService : IService
    {
        private static readonly XNamespace Soap = "http://schemas.xmlsoap.org/soap/envelope/";
        private static readonly XNamespace Api = "urn:faximoAPI";
        private static readonly object Gate = new object();

        public bool Claims(HttpListenerRequest request) =>
            request.Url.AbsolutePath.StartsWith("/soapapi-sv/", StringComparison.Ordinal);

        public void Handle(HttpListenerContext context, Store store)
        {
            if (context.Request.HttpMethod != "POST")
            {
                WebStandInServer.Reply(context, 405, "text/plain", "SOAP endpoint: POST only");
                return;
            }
            var envelope = XDocument.Parse(WebStandInServer.ReadBody(context.Request));
            var attestation = envelope.Descendants(Api + "Attestation").FirstOrDefault();
            var userId = (string)attestation?.Element(Api + "userid");
            if (string.IsNullOrEmpty(userId) || string.IsNullOrEmpty((string)attestation.Element(Api + "password")))
            {
                Fault(context, "認証に失敗しました。");
                return;
            }
            var operation = envelope.Root.Element(Soap + "Body").Elements().First();
            if (operation.Name != Api + "doSendRequest")
            {
                Fault(context, "この操作には応答しません: " + operation.Name.LocalName);
                return;
            }

            var answers = new XElement("FAXSendResponse");
            var all = true;
            foreach (var sendData in operation.Descendants(Api + "SendData"))
            {
                var result = Check(sendData);
                var idxcnt = "";
                var acceptTime = DateTime.Now;
                if (result == "0") idxcnt = Keep(store, sendData, userId, acceptTime);
                else all = false;
                answers.Add(new XElement(Api + "SendDataResponse",
                    new XElement(Api + "result", result),
                    new XElement(Api + "idxcnt", idxcnt),
                    new XElement(Api + "accepttime", acceptTime.ToString("s"))));
            }
            answers.AddFirst(new XElement(Api + "result", all ? "0" : "1"));
            Reply(context, 200, new XElement(Api + "doSendRequestResponse", answers));
        }

        private static string Check(XElement sendData)
        {
            var numbers = sendData.Elements(Api + "sendto").Select(e => e.Value.Replace("-", "")).ToList();
            if (numbers.Count == 0 || numbers.Any(n => !Regex.IsMatch(n, "^0[0-9]{9,10}$"))) return "101";
            if (!sendData.Elements(Api + "Attachment").Any(a => ((string)a.Element(Api + "attachmentdata") ?? "").Length > 0)) return "102";
            return "0";
        }

        private static string Keep(Store store, XElement sendData, string userId, DateTime acceptTime)
        {
            lock (Gate)
            {
                var idxcnt = (store.List("fax").Count(n => n.EndsWith(".xml")) + 1).ToString("D6");
                var kept = new XElement("fax", new XAttribute("idxcnt", idxcnt), new XAttribute("userid", userId),
                    new XAttribute("accepttime", acceptTime.ToString("s")), sendData);
                store.Put("fax", idxcnt + ".xml", Encoding.UTF8.GetBytes(kept.ToString()));
                foreach (var a in sendData.Elements(Api + "Attachment"))
                    store.Put("fax", idxcnt + "_" + System.IO.Path.GetFileName((string)a.Element(Api + "attachmentname")),
                        Convert.FromBase64String((string)a.Element(Api + "attachmentdata") ?? ""));
                return idxcnt;
            }
        }

        private static void Fault(HttpListenerContext context, string message) =>
            Reply(context, 500, new XElement(Soap + "Fault",
                new XElement("faultcode", "soap:Client"), new XElement("faultstring", message)));

        private static void Reply(HttpListenerContext context, int status, XElement content)
        {
            var envelope = new XElement(Soap + "Envelope", new XAttribute(XNamespace.Xmlns + "soap", Soap.NamespaceName),
                new XElement(Soap + "Body", content));
            WebStandInServer.Reply(context, status, "text/xml; charset=utf-8",
                "<?xml version=\"1.0\" encoding=\"utf-8\"?>" + envelope.ToString(SaveOptions.DisableFormatting));
        }
    }
}
