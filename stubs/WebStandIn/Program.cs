// Start of the web-services stand-in: WebStandIn.exe [--port 18080] [--data folder] [--tls-port 443 --cert file.pfx]
using System;
using System.IO;
using System.Threading;

namespace WebStandIn
{
    internal static class Program
    {
        private static void Main(string[] args)
        {
            int port = 18080;
            string data = Path.Combine(Path.GetTempPath(), "webstandin");
            int tlsPort = 0;
            string cert = null;
            for (int i = 0; i + 1 < args.Length; i += 2)
            {
                if (args[i] == "--port") port = int.Parse(args[i + 1]);
                else if (args[i] == "--data") data = args[i + 1];
                else if (args[i] == "--tls-port") tlsPort = int.Parse(args[i + 1]);
                else if (args[i] == "--cert") cert = args[i + 1];
            }
            using (var server = new WebStandInServer(port, data))
            {
                server.Start();
                if (tlsPort > 0) new TlsFront(tlsPort, cert, port).Start();
                Console.WriteLine($"web stand-in at {server.BaseUrl}, data in {data}");
                Thread.Sleep(Timeout.Infinite);
            }
        }
    }
}
