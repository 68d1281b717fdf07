// Stand-in for the vendors' web services (upload notice, mail, cert, VALDERIA, medicine notebook, fax,
// AssignPro, TMS, notices): a loopback HTTP server. Each service is a class of its own file that
// implements IService; the server hands every request to the first service that claims its path.
// What is posted is kept in a Store folder, and the services answer from what it holds.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Threading;

namespace WebStandIn
{
    public interface IService
    {
        /// <summary>True when this service serves the request's path.</summary>
        bool Claims(HttpListenerRequest request);
        void Handle(HttpListenerContext context, Store store);
    }

    public sealed class WebStandInServer : IDisposable
    {
        private readonly HttpListener listener = new HttpListener();
        private readonly List<IService> services;
        private Thread thread;

        public Store Store { get; }
        public string BaseUrl { get; }

        public WebStandInServer(int port, string dataFolder)
        {
            BaseUrl = $"http://127.0.0.1:{port}/";
            listener.Prefixes.Add(BaseUrl);
            Store = new Store(dataFolder);
            services = typeof(IService).Assembly.GetTypes()
                .Where(t => typeof(IService).IsAssignableFrom(t) && !t.IsAbstract && !t.IsInterface)
                .Select(t => (IService)Activator.CreateInstance(t)).ToList();
        }

        public void Start()
        {
            listener.Start();
            thread = new Thread(Loop) { IsBackground = true };
            thread.Start();
        }

        private void Loop()
        {
            while (listener.IsListening)
            {
                HttpListenerContext context;
                try { context = listener.GetContext(); }
                catch (HttpListenerException) { return; }
                catch (ObjectDisposedException) { return; }
                ThreadPool.QueueUserWorkItem(_ => Serve(context));
            }
        }

        private void Serve(HttpListenerContext context)
        {
            try
            {
                var service = services.FirstOrDefault(s => s.Claims(context.Request));
                if (service == null) Reply(context, 404, "text/plain", "no service at " + context.Request.Url.AbsolutePath);
                else service.Handle(context, Store);
            }
            catch (Exception ex)
            {
                try { Reply(context, 500, "text/plain", ex.ToString()); } catch (Exception) { }
            }
        }

        public static string ReadBody(HttpListenerRequest request)
        {
            using (var reader = new StreamReader(request.InputStream, request.ContentEncoding ?? Encoding.UTF8))
                return reader.ReadToEnd();
        }

        public static void Reply(HttpListenerContext context, int status, string contentType, string body)
        {
            Reply(context, status, contentType, Encoding.UTF8.GetBytes(body));
        }

        public static void Reply(HttpListenerContext context, int status, string contentType, byte[] body)
        {
            context.Response.StatusCode = status;
            context.Response.ContentType = contentType;
            context.Response.ContentLength64 = body.Length;
            context.Response.OutputStream.Write(body, 0, body.Length);
            context.Response.Close();
        }

        public void Dispose()
        {
            if (listener.IsListening) listener.Stop();
            listener.Close();
        }
    }

    /// <summary>Keeps what the services are sent: one folder a service, one file an entry.</summary>
    public sealed class Store
    {
        public string Folder { get; }

        public Store(string folder)
        {
            Folder = folder;
            Directory.CreateDirectory(folder);
        }

        public string Put(string service, string name, byte[] content)
        {
            var dir = Path.Combine(Folder, service);
            Directory.CreateDirectory(dir);
            var path = Path.Combine(dir, name);
            File.WriteAllBytes(path, content);
            return path;
        }

        public byte[] Get(string service, string name)
        {
            var path = Path.Combine(Folder, service, name);
            return File.Exists(path) ? File.ReadAllBytes(path) : null;
        }

        public IEnumerable<string> List(string service)
        {
            var dir = Path.Combine(Folder, service);
            return Directory.Exists(dir) ? Directory.GetFiles(dir).Select(Path.GetFileName).OrderBy(n => n) : Enumerable.Empty<string>();
        }
    }
}
