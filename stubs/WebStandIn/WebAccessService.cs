// Stand-in for the vendor's web-access service that 013 FCWebAccess and 003 FcMireTra post to (URLs from
// MainAction.ReadUploadURL): the backup-upload notice (multipart jn, ci, fs, ver, userfile), the mail address
// get/set forms and the cloud login form. What is posted is kept in the store under "webaccess"; each answer is
// the last line of the reply body, as the callers read it.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;

namespace WebStandIn
{
    public sealed class WebAccessService : IService
    {
        private const string Name = "webaccess";
        private const string Root = "/fcweb/";

        public bool Claims(HttpListenerRequest request) => request.Url.AbsolutePath.StartsWith(Root, StringComparison.Ordinal);

        public void Handle(HttpListenerContext context, Store store)
        {
            var request = context.Request;
            byte[] body;
            using (var buffer = new MemoryStream()) { request.InputStream.CopyTo(buffer); body = buffer.ToArray(); }
            context.Response.KeepAlive = false; // the callers read until the server closes the connection
            var action = request.Url.AbsolutePath.Substring(Root.Length);
            string answer;
            switch (action)
            {
                case "backup_upload": answer = Notice(store, Multipart(request.ContentType, body)); break;
                case "mail_get": answer = MailGet(store, Form(body)); break;
                case "mail_set": answer = MailSet(store, Form(body)); break;
                case "login": answer = Login(store, Form(body)); break;
                default: WebStandInServer.Reply(context, 404, "text/plain", "no action " + action); return;
            }
            WebStandInServer.Reply(context, 200, "text/plain; charset=utf-8", answer);
        }

        /// <summary>Keeps a backup notice: "0000" when stored, 9001 without office/cloud id, 9002 when fs is not the file's size.</summary>
        private static string Notice(Store store, Dictionary<string, byte[]> parts)
        {
            string jn = Text(parts, "jn"), ci = Text(parts, "ci"), fs = Text(parts, "fs");
            if (jn == "" || ci == "") return "9001";
            parts.TryGetValue("userfile", out var file);
            if (file == null || fs != file.Length.ToString()) return "9002";
            var entry = string.Join("\n", "jn=" + jn, "ci=" + ci, "fs=" + fs, "ver=" + Text(parts, "ver"),
                "filename=" + Text(parts, "userfile.filename")) + "\n";
            store.Put(Name, $"notice-{jn}-{ci}-{DateTime.Now:yyyyMMddHHmmssfff}.txt", Encoding.UTF8.GetBytes(entry));
            Register(store, jn, ci);
            return "0000";
        }

        /// <summary>"flag,address": 1 and the address held for the office, or 0 and nothing.</summary>
        private static string MailGet(Store store, Dictionary<string, string> form)
        {
            var held = store.Get(Name, $"mail-{Get(form, "jn")}-{Get(form, "ci")}.txt");
            return held == null ? "0," : "1," + Encoding.UTF8.GetString(held);
        }

        /// <summary>Holds (or, with an empty address, drops) the office's mail address; answers the count held (0 or 1).</summary>
        private static string MailSet(Store store, Dictionary<string, string> form)
        {
            string jn = Get(form, "jn"), ci = Get(form, "ci"), ma = Get(form, "ma");
            if (jn == "" || ci == "") return "9001";
            var path = Path.Combine(store.Folder, Name, $"mail-{jn}-{ci}.txt");
            if (ma == "") { if (File.Exists(path)) File.Delete(path); return "0"; }
            store.Put(Name, $"mail-{jn}-{ci}.txt", Encoding.UTF8.GetBytes(ma));
            return "1";
        }

        /// <summary>Cloud login of an office: 0000 for the cloud id held for it, 0001 on first contact (held from then on), 9003 for another id.</summary>
        private static string Login(Store store, Dictionary<string, string> form)
        {
            string jn = Get(form, "jn"), ci = Get(form, "ci");
            if (jn == "" || ci == "") return "9001";
            var held = store.Get(Name, $"office-{jn}.txt");
            if (held == null) { Register(store, jn, ci); return "0001"; }
            return Encoding.UTF8.GetString(held) == ci ? "0000" : "9003";
        }

        private static void Register(Store store, string jn, string ci)
        {
            if (store.Get(Name, $"office-{jn}.txt") == null) store.Put(Name, $"office-{jn}.txt", Encoding.UTF8.GetBytes(ci));
        }

        private static string Get(Dictionary<string, string> form, string key) => form.TryGetValue(key, out var v) ? v : "";

        private static string Text(Dictionary<string, byte[]> parts, string key) =>
            parts.TryGetValue(key, out var v) ? Encoding.UTF8.GetString(v) : "";

        private static Dictionary<string, string> Form(byte[] body)
        {
            var form = new Dictionary<string, string>();
            foreach (var pair in Encoding.UTF8.GetString(body).Trim().Split('&').Where(p => p != ""))
            {
                var i = pair.IndexOf('=');
                var key = WebUtility.UrlDecode(i < 0 ? pair : pair.Substring(0, i));
                form[key] = i < 0 ? "" : WebUtility.UrlDecode(pair.Substring(i + 1));
            }
            return form;
        }

        /// <summary>multipart/form-data parts by field name; a file part also gives "name.filename".</summary>
        private static Dictionary<string, byte[]> Multipart(string contentType, byte[] body)
        {
            var parts = new Dictionary<string, byte[]>();
            var b = (contentType ?? "").Split(';').Select(s => s.Trim()).FirstOrDefault(s => s.StartsWith("boundary=", StringComparison.OrdinalIgnoreCase));
            if (b == null) return parts;
            var boundary = "--" + b.Substring("boundary=".Length).Trim('"');
            var latin = Encoding.GetEncoding("ISO-8859-1");
            var text = latin.GetString(body); // one char a byte, so binary content survives the split
            foreach (var part in text.Split(new[] { boundary }, StringSplitOptions.None).Skip(1))
            {
                if (part.StartsWith("--")) break;
                var split = part.IndexOf("\r\n\r\n", StringComparison.Ordinal);
                if (split < 0) continue;
                var headers = part.Substring(0, split);
                var content = part.Substring(split + 4);
                if (content.EndsWith("\r\n")) content = content.Substring(0, content.Length - 2);
                var name = Attribute(headers, "name");
                if (name == null) continue;
                parts[name] = latin.GetBytes(content);
                var filename = Attribute(headers, "filename");
                if (filename != null) parts[name + ".filename"] = latin.GetBytes(filename);
            }
            return parts;
        }

        private static string Attribute(string headers, string attribute)
        {
            var key = " " + attribute + "=\"";
            var i = headers.IndexOf(key, StringComparison.Ordinal);
            if (i < 0) return null;
            var start = i + key.Length;
            return headers.Substring(start, headers.IndexOf('"', start) - start);
        }
    }
}
